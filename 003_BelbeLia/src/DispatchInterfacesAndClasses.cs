/*
 * Declares managed bindings for a set of COM automation controls and one creatable value-pairs
 * object, so .NET code can create and drive them. Each call through these types goes to the COM
 * server as an IDispatch invoke, matched by the DispId on the member rather than by its name or
 * position. The knob, LED meter and slide classes carry their class GUID, name their event source
 * interface in a double-null-terminated list, and take their members from the dispatch interfaces
 * they implement. The seven-segment event interface and the delegates at the end describe the
 * notifications that control raises, with one delegate per event method and matching parameters.
 */
namespace BelbeLia
{
	using System;
	using System.Runtime.CompilerServices;
	using System.Runtime.InteropServices;

	[ComImport, Guid("112E5012-79CE-11D5-BB68-0060976FED15"), InterfaceType(ComInterfaceType.InterfaceIsIDispatch), TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FDispatchable)]
	public partial interface _DDBoolean
	{
		/// <summary>
		/// InternalCall with no body leaves the call to the runtime, which turns it into an invoke
		/// of member 0x1b on the control. Renaming the method does no harm, but changing the DispId
		/// would reach a different member. Both arguments are shorts, so they travel as 16-bit
		/// integers.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(0x1b)]
		void SetState(short index, short state);
		/// <summary>
		/// The state comes back as a short under the same PreserveSig rule, and it is read per
		/// index just as SetState writes it.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(0x1c)]
		short GetState(short index);
		/// <summary>
		/// On this control LinkRequest and LinkPoke take no pointer index, unlike the knob and
		/// slide versions further down.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(0x1d)]
		void LinkRequest();
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(30)]
		void LinkPoke(short datatype);
		/// <summary>
		/// The DispIds here jump from 30 to 0x22. Gaps are allowed, because each number only has to
		/// equal the one the server assigns.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(0x22)]
		void InternalTest(int FENVEVIA);
		/// <summary>
		/// DispId -552 is the standard COM about-box identifier, and every control in this file
		/// uses it for AboutBox.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(-552)]
		void AboutBox();
	}

	[ComSourceInterfaces("BelbeLia._DDKnobEvents\0\0"), Guid("112E5011-79CE-11D5-BB68-0060976FED15"), TypeLibType(TypeLibTypeFlags.FCanCreate | TypeLibTypeFlags.FControl), ClassInterface(ClassInterfaceType.None), ComImport]
	public partial class DKnobClass : _DDKnob, DKnob, _DDKnobEvents_Event
	{
		// Methods
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x16)]
		public virtual extern void LinkRequest(short ptrIndex);
		/// <summary>
		/// Min and Max are passed as doubles. Like every setter here, this is its own dispatch call
		/// and returns nothing to check.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x17)]
		public virtual extern void SetNumericMinMax(double Min, double Max);
		/// <summary>
		/// IsLog is a plain 32-bit int rather than a bool, so the control receives the integer
		/// exactly as the caller passes it.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x18)]
		public virtual extern void SetNumericLog(int IsLog);
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x19)]
		public virtual extern void SetNumericInverted(int IsInverted);
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x1a)]
		public virtual extern void SetNumericMapping(int IsMapping, double MappingMin, double MappingMax);
		/// <summary>
		/// 0x1b is SetState on _DDBoolean but SetTickSpacing here. Each dispatch interface numbers
		/// its own members, so one DispId can name unrelated methods on different controls.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x1b)]
		public virtual extern void SetTickSpacing(short TickMode, double MajorNumber, double MinorNumber, double BaseNumber);
		[DispId(0x1c), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		public virtual extern void SetTickMark(int TopLeftTick, int BottomRightTick, int MajorTick, int MinorTick);
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x1d)]
		public virtual extern void SetTickLabel(int TopLeftLabel, int BottomRightLabel);
		/// <summary>
		/// DispId(30) is decimal, equal to 0x1e, so it fills the gap between 0x1d and 0x1f. The mix
		/// of decimal and hex does not change the value.
		/// </summary>
		[DispId(30), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		public virtual extern void SetPointerParam(short PointerNumber, short Mode, short FillStyle, short Style, int IsVisible);
		/// <summary>
		/// The format string is marshalled as a BSTR, the automation string type.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x1f)]
		public virtual extern void SetLabelFormat([MarshalAs(UnmanagedType.BStr)] string FormatString);
		/// <summary>
		/// Pointer values are addressed by a short PointerNumber, and GetPointerValue reads back by
		/// the same number.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x20)]
		public virtual extern void SetPointerValue(short PointerNumber, double Value);
		[DispId(0x21), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		public virtual extern double GetPointerValue(short PointerNumber);
		/// <summary>
		/// Both colors are passed as 32-bit OLE_COLOR values, which is why the parameters are uint
		/// rather than System.Drawing.Color.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x22)]
		public virtual extern void SetPointerColor(short PointerNumber, [ComAliasName("stdole.OLE_COLOR")] uint FillColor, [ComAliasName("stdole.OLE_COLOR")] uint PointerColor);
		/// <summary>
		/// Here LinkPoke takes the pointer index first and the data type second. On the LED meter
		/// it takes only the data type.
		/// </summary>
		[DispId(0x23), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		public virtual extern void LinkPoke(short ptrIndex, short datatype);
		/// <summary>
		/// The DispIds skip from 0x23 to 0x27, and the server's numbering must be kept exactly.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x27)]
		public virtual extern void InternalTest(int FENVEVIA);
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(-552)]
		public virtual extern void AboutBox();
	}

	[ComSourceInterfaces("BelbeLia._DDLEDMeterEvents\0\0"), Guid("112E501A-79CE-11D5-BB68-0060976FED15"), TypeLibType(TypeLibTypeFlags.FCanCreate | TypeLibTypeFlags.FControl), ComImport, ClassInterface(ClassInterfaceType.None)]
	public partial class DLEDMeterClass : _DDLEDMeter, DLEDMeter, _DDLEDMeterEvents_Event
	{
		// Methods
		[DispId(0x10), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		public virtual extern void LinkRequest();
		/// <summary>
		/// The LED meter's link methods take no pointer index, so datatype is the only argument.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x11)]
		public virtual extern void LinkPoke(short datatype);
		/// <summary>
		/// The DispId jumps from 0x11 to 0x15 and must match the server's number, not follow the
		/// order of declaration.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x15)]
		public virtual extern void InternalTest(int FENVEVIA);
		[DispId(-552), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		public virtual extern void AboutBox();
	}

	/// <summary>
	/// Unlike _DDBoolean, this dispatch interface is not flagged hidden. Its two accessors form a
	/// single indexed property.
	/// </summary>
	[ComImport, Guid("112E5005-79CE-11D5-BB68-0060976FED15"), TypeLibType(TypeLibTypeFlags.FDispatchable), InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
	public interface IDValuePairs
	{
		/// <summary>
		/// SpecialName, together with the DispId 4 shared with set_Value, makes this the getter of
		/// one indexed property. The result is marshalled from a VARIANT into an object.
		/// </summary>
		[DispId(4), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), SpecialName]
		[return: MarshalAs(UnmanagedType.Struct)]
		object get_Value(short index);
		/// <summary>
		/// The setter uses the same DispId as the getter, so the invoke's put flag tells the two
		/// apart. The value p1 is marshalled as a VARIANT.
		/// </summary>
		[DispId(4), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), SpecialName]
		void set_Value(short index, [MarshalAs(UnmanagedType.Struct)] object p1);
	}

	/// <summary>
	/// FCanCreate without FControl marks this as a creatable object rather than a control, and it
	/// names no event source.
	/// </summary>
	[ClassInterface(ClassInterfaceType.None), ComImport, TypeLibType(TypeLibTypeFlags.FCanCreate), Guid("112E5007-79CE-11D5-BB68-0060976FED15")]
	public class DValuePairsClass : IDValuePairs, DValuePairs
	{
		/// <summary>
		/// Each accessor must keep the same DispId and VARIANT marshalling as IDValuePairs, or
		/// calls through the class and through the interface would diverge.
		/// </summary>
		[DispId(4), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), SpecialName]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern object get_Value(short index);
		[SpecialName, MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(4)]
		public virtual extern void set_Value(short index, [MarshalAs(UnmanagedType.Struct)] object p1);
	}

	[ComImport, Guid("112E500E-79CE-11D5-BB68-0060976FED15"), ClassInterface(ClassInterfaceType.None), TypeLibType(TypeLibTypeFlags.FCanCreate | TypeLibTypeFlags.FControl), ComSourceInterfaces("BelbeLia._DDSlideEvents\0\0")]
	public partial class DSlideClass : _DDSlide, DSlide, _DDSlideEvents_Event
	{
		// Methods
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x12)]
		public virtual extern void LinkRequest(short ptrIndex);
		/// <summary>
		/// The slide numbers its methods differently from the knob: SetNumericMinMax is 0x17 on the
		/// knob but 0x13 here.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x13)]
		public virtual extern void SetNumericMinMax(double Min, double Max);
		/// <summary>
		/// DispId(20) is decimal, which is 0x14.
		/// </summary>
		[DispId(20), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		public virtual extern void SetNumericLog(int IsLog);
		[DispId(0x15), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		public virtual extern void SetNumericInverted(int IsInverted);
		[DispId(0x16), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		public virtual extern void SetNumericMapping(int IsMapping, double MappingMin, double MappingMax);
		[DispId(0x17), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		public virtual extern void SetTickSpacing(short TickMode, double MajorNumber, double MinorNumber, double BaseNumber);
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x18)]
		public virtual extern void SetTickMark(int TopLeftTick, int BottomRightTick, int MajorTick, int MinorTick);
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x19)]
		public virtual extern void SetTickLabel(int TopLeftLabel, int BottomRightLabel);
		[DispId(0x1a), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		public virtual extern void SetPointerParam(short PointerNumber, short Mode, short FillStyle, short Style, int IsVisible);
		/// <summary>
		/// SetPointerColor is 0x22 on the knob but 0x1b here, because the order diverges after
		/// SetPointerParam. Same-named methods therefore cannot share DispIds across the two
		/// classes.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x1b)]
		public virtual extern void SetPointerColor(short PointerNumber, [ComAliasName("stdole.OLE_COLOR")] uint FillColor, [ComAliasName("stdole.OLE_COLOR")] uint PointerColor);
		[DispId(0x1c), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		public virtual extern void SetLabelFormat([MarshalAs(UnmanagedType.BStr)] string FormatString);
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x1d)]
		public virtual extern void SetPointerValue(short PointerNumber, double Value);
		/// <summary>
		/// DispId(30) equals 0x1e and comes right after SetPointerValue at 0x1d.
		/// </summary>
		[DispId(30), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		public virtual extern double GetPointerValue(short PointerNumber);
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x1f)]
		public virtual extern void LinkPoke(short ptrIndex, short datatype);
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x23)]
		public virtual extern void InternalTest(int FENVEVIA);
		[DispId(-552), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		public virtual extern void AboutBox();
	}

	[Guid("112E5015-79CE-11D5-BB68-0060976FED15"), TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FDispatchable), InterfaceType(ComInterfaceType.InterfaceIsIDispatch), ComImport]
	public partial interface _DD7Segment
	{
		/// <summary>
		/// DispId 15 is 0x0f, so this control's link methods start lower than the LED meter's 0x10.
		/// </summary>
		[DispId(15), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		void LinkRequest();
		[DispId(0x10), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		void LinkPoke(short datatype);
		[DispId(0x14), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		void InternalTest(int FENVEVIA);
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(-552)]
		void AboutBox();
	}

	/// <summary>
	/// The control calls this sink interface on the client. DispIds -600 through -607 and -609 are
	/// the standard stock event identifiers, and 1 through 5 are the control's own events.
	/// </summary>
	[InterfaceType(ComInterfaceType.InterfaceIsIDispatch), TypeLibType(TypeLibTypeFlags.FDispatchable), Guid("112E5016-79CE-11D5-BB68-0060976FED15")]
	public interface _DD7SegmentEvents
	{
		[DispId(1), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		void Overflow();
		[DispId(-600), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		void Click();
		[DispId(-601), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		void DblClick();
		/// <summary>
		/// KeyCode is passed by reference, so a handler's change to it is seen by the caller. Shift
		/// is passed by value.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(-602)]
		void KeyDown(ref short KeyCode, short Shift);
		/// <summary>
		/// KeyAscii is passed by reference in the same way as KeyCode in KeyDown.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(-603)]
		void KeyPress(ref short KeyAscii);
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(-604)]
		void KeyUp(ref short KeyCode, short Shift);
		/// <summary>
		/// The x and y coordinates are ints carrying the pixel-position aliases, so they arrive in
		/// pixels.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(-605)]
		void MouseDown(short Button, short Shift, [ComAliasName("stdole.OLE_XPOS_PIXELS")] int x, [ComAliasName("stdole.OLE_YPOS_PIXELS")] int y);
		[DispId(-606), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		void MouseMove(short Button, short Shift, [ComAliasName("stdole.OLE_XPOS_PIXELS")] int x, [ComAliasName("stdole.OLE_YPOS_PIXELS")] int y);
		[DispId(-607), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		void MouseUp(short Button, short Shift, [ComAliasName("stdole.OLE_XPOS_PIXELS")] int x, [ComAliasName("stdole.OLE_YPOS_PIXELS")] int y);
		[DispId(-609), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		void ReadyStateChange();
		[DispId(2), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		void LinkClose();
		/// <summary>
		/// The error is reported as a short code, which this file does not interpret further.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(3)]
		void LinkError(short linkerr);
		[DispId(4), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		void LinkNotify();
		[DispId(5), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		void LinkOpen(short Cancel);
	}

	/// <summary>
	/// These delegates are hidden from COM. Each must keep exactly the signature of its matching
	/// _DD7SegmentEvents method.
	/// </summary>
	[ComVisible(false)]
	public delegate void _DD7SegmentEvents_OverflowEventHandler();

	[ComVisible(false)]
	public delegate void _DD7SegmentEvents_ClickEventHandler();

	[ComVisible(false)]
	public delegate void _DD7SegmentEvents_DblClickEventHandler();

	/// <summary>
	/// The ref on KeyCode mirrors the sink method, so a change made by a handler can flow back
	/// through the delegate.
	/// </summary>
	[ComVisible(false)]
	public delegate void _DD7SegmentEvents_KeyDownEventHandler(ref short KeyCode, short Shift);

	[ComVisible(false)]
	public delegate void _DD7SegmentEvents_KeyPressEventHandler(ref short KeyAscii);

	[ComVisible(false)]
	public delegate void _DD7SegmentEvents_KeyUpEventHandler(ref short KeyCode, short Shift);

	/// <summary>
	/// The parameter order Button, Shift, x, y must match MouseDown in the sink interface.
	/// </summary>
	[ComVisible(false)]
	public delegate void _DD7SegmentEvents_MouseDownEventHandler(short Button, short Shift, [ComAliasName("stdole.OLE_XPOS_PIXELS")] int x, [ComAliasName("stdole.OLE_YPOS_PIXELS")] int y);

	[ComVisible(false)]
	public delegate void _DD7SegmentEvents_MouseMoveEventHandler(short Button, short Shift, [ComAliasName("stdole.OLE_XPOS_PIXELS")] int x, [ComAliasName("stdole.OLE_YPOS_PIXELS")] int y);

	[ComVisible(false)]
	public delegate void _DD7SegmentEvents_MouseUpEventHandler(short Button, short Shift, [ComAliasName("stdole.OLE_XPOS_PIXELS")] int x, [ComAliasName("stdole.OLE_YPOS_PIXELS")] int y);

	[ComVisible(false)]
	public delegate void _DD7SegmentEvents_ReadyStateChangeEventHandler();

	[ComVisible(false)]
	public delegate void _DD7SegmentEvents_LinkCloseEventHandler();

	[ComVisible(false)]
	public delegate void _DD7SegmentEvents_LinkErrorEventHandler(short linkerr);

	[ComVisible(false)]
	public delegate void _DD7SegmentEvents_LinkNotifyEventHandler();

	/// <summary>
	/// This delegate mirrors LinkOpen in _DD7SegmentEvents and takes its short Cancel argument by
	/// value.
	/// </summary>
	[ComVisible(false)]
	public delegate void _DD7SegmentEvents_LinkOpenEventHandler(short Cancel);

}
