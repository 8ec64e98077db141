/*
 * Declares the managed view of several COM controls, so .NET code can call them and receive their
 * events through IDispatch. Three event source interfaces list the callbacks the controls fire,
 * each identified only by its DispId. The delegates repeat those callback signatures one for one,
 * so handlers can be attached as ordinary .NET events. Three control interfaces expose the methods
 * that set up scales, ticks, pointers and links, and each call is resolved by DispId at run time
 * rather than by vtable order. Nothing here holds state or runs logic; every body is supplied by
 * the COM object behind the interface.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace BelbeLia
{
    /// <summary>
    /// ComVisible(false) keeps these delegates out of any type library exported from the assembly,
    /// so they exist only for managed subscribers. Each matches, parameter for parameter, the
    /// method with the same event name on _DDBooleanEvents, so a sink can pass the control's
    /// arguments on unchanged.
    /// </summary>
    [ComVisible(false)]
    public delegate void _DDBooleanEvents_ButtonClickEventHandler(short ButtonNo, short state);

    [ComVisible(false)]
    public delegate void _DDBooleanEvents_ClickEventHandler();

    [ComVisible(false)]
    public delegate void _DDBooleanEvents_DblClickEventHandler();

    /// <summary>
    /// KeyCode is by reference, mirroring the ref parameter on the event interface, so a handler
    /// that assigns it hands the new value back to the control when the call returns.
    /// </summary>
    [ComVisible(false)]
    public delegate void _DDBooleanEvents_KeyDownEventHandler(ref short KeyCode, short Shift);

    /// <summary>
    /// KeyAscii is by reference for the same reason as KeyCode: an assignment in the handler is
    /// seen by the control after the handler returns.
    /// </summary>
    [ComVisible(false)]
    public delegate void _DDBooleanEvents_KeyPressEventHandler(ref short KeyAscii);

    [ComVisible(false)]
    public delegate void _DDBooleanEvents_KeyUpEventHandler(ref short KeyCode, short Shift);

    [ComVisible(false)]
    public delegate void _DDBooleanEvents_LinkCloseEventHandler();

    [ComVisible(false)]
    public delegate void _DDBooleanEvents_LinkErrorEventHandler(short linkerr);

    [ComVisible(false)]
    public delegate void _DDBooleanEvents_LinkNotifyEventHandler();

    /// <summary>
    /// Cancel is passed by value here and on the interface, so unlike KeyCode, a handler cannot
    /// send a value back through it.
    /// </summary>
    [ComVisible(false)]
    public delegate void _DDBooleanEvents_LinkOpenEventHandler(short Cancel);

    /// <summary>
    /// ComAliasName only records that x and y were declared with the stdole pixel-position types.
    /// It does not change marshaling, so they arrive as plain 32-bit integers.
    /// </summary>
    [ComVisible(false)]
    public delegate void _DDBooleanEvents_MouseDownEventHandler(short Button, short Shift, [ComAliasName("stdole.OLE_XPOS_PIXELS")] int x, [ComAliasName("stdole.OLE_YPOS_PIXELS")] int y);

    [ComVisible(false)]
    public delegate void _DDBooleanEvents_MouseMoveEventHandler(short Button, short Shift, [ComAliasName("stdole.OLE_XPOS_PIXELS")] int x, [ComAliasName("stdole.OLE_YPOS_PIXELS")] int y);

    [ComVisible(false)]
    public delegate void _DDBooleanEvents_MouseUpEventHandler(short Button, short Shift, [ComAliasName("stdole.OLE_XPOS_PIXELS")] int x, [ComAliasName("stdole.OLE_YPOS_PIXELS")] int y);

    [ComVisible(false)]
    public delegate void _DDBooleanEvents_ReadyStateChangeEventHandler();

    /// <summary>
    /// Value is an object marshaled as a VARIANT (UnmanagedType.Struct), so its runtime type is
    /// whatever the control puts in the variant. A handler should test or convert it rather than
    /// cast to one fixed type.
    /// </summary>
    [ComVisible(false)]
    public delegate void _DDKnobEvents_ChangeEventHandler(short PointerNo, [MarshalAs(UnmanagedType.Struct)] object Value);

    [ComVisible(false)]
    public delegate void _DDKnobEvents_ClickEventHandler();

    [ComVisible(false)]
    public delegate void _DDKnobEvents_DblClickEventHandler();

    [ComVisible(false)]
    public delegate void _DDKnobEvents_KeyDownEventHandler(ref short KeyCode, short Shift);

    [ComVisible(false)]
    public delegate void _DDKnobEvents_KeyPressEventHandler(ref short KeyAscii);

    [ComVisible(false)]
    public delegate void _DDKnobEvents_KeyUpEventHandler(ref short KeyCode, short Shift);

    /// <summary>
    /// Knob link events carry ptrIndex, unlike the Boolean and LED meter versions, so one handler
    /// can tell which pointer's link closed, failed, notified or opened.
    /// </summary>
    [ComVisible(false)]
    public delegate void _DDKnobEvents_LinkCloseEventHandler(short ptrIndex);

    [ComVisible(false)]
    public delegate void _DDKnobEvents_LinkErrorEventHandler(short ptrIndex, short linkerr);

    [ComVisible(false)]
    public delegate void _DDKnobEvents_LinkNotifyEventHandler(short ptrIndex);

    [ComVisible(false)]
    public delegate void _DDKnobEvents_LinkOpenEventHandler(short ptrIndex, short Cancel);

    [ComVisible(false)]
    public delegate void _DDKnobEvents_MouseDownEventHandler(short Button, short Shift, [ComAliasName("stdole.OLE_XPOS_PIXELS")] int x, [ComAliasName("stdole.OLE_YPOS_PIXELS")] int y);

    [ComVisible(false)]
    public delegate void _DDKnobEvents_MouseMoveEventHandler(short Button, short Shift, [ComAliasName("stdole.OLE_XPOS_PIXELS")] int x, [ComAliasName("stdole.OLE_YPOS_PIXELS")] int y);

    [ComVisible(false)]
    public delegate void _DDKnobEvents_MouseUpEventHandler(short Button, short Shift, [ComAliasName("stdole.OLE_XPOS_PIXELS")] int x, [ComAliasName("stdole.OLE_YPOS_PIXELS")] int y);

    [ComVisible(false)]
    public delegate void _DDKnobEvents_ReadyStateChangeEventHandler();

    /// <summary>
    /// The LED meter has only these four link delegates, matching the four methods of
    /// _DDLEDMeterEvents; it has no mouse, key or click delegates.
    /// </summary>
    [ComVisible(false)]
    public delegate void _DDLEDMeterEvents_LinkCloseEventHandler();

    [ComVisible(false)]
    public delegate void _DDLEDMeterEvents_LinkErrorEventHandler(short linkerr);

    [ComVisible(false)]
    public delegate void _DDLEDMeterEvents_LinkNotifyEventHandler();

    [ComVisible(false)]
    public delegate void _DDLEDMeterEvents_LinkOpenEventHandler(short Cancel);

    /// <summary>
    /// Event source dispinterface. Its Guid must equal the control's outgoing interface ID, because
    /// a connection point is looked up by that ID. A sink implementing this interface is called
    /// through IDispatch::Invoke with the DispIds below, so method names and declaration order do
    /// not matter, but each DispId must stay as it is.
    /// </summary>
    [ComImport, Guid("112E5013-79CE-11D5-BB68-0060976FED15"), InterfaceType(ComInterfaceType.InterfaceIsIDispatch), TypeLibType(TypeLibTypeFlags.FDispatchable)]
    public interface _DDBooleanEvents
    {
        [DispId(1), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void ButtonClick(short ButtonNo, short state);

        /// <summary>
        /// -600 through -609 are the standard OLE stock-event DISPIDs: click, double-click, key
        /// down, press and up, mouse down, move and up, and ready-state change. That is why they
        /// are negative and shared with _DDKnobEvents.
        /// </summary>
        [DispId(-600), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void Click();

        [DispId(-601), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void DblClick();

        [DispId(-602), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void KeyDown(ref short KeyCode, short Shift);

        [DispId(-603), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void KeyPress(ref short KeyAscii);

        [DispId(-604), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void KeyUp(ref short KeyCode, short Shift);

        /// <summary>
        /// Button and Shift arrive as shorts exactly as the control sends them; they are not
        /// converted to any .NET mouse or key enum here.
        /// </summary>
        [DispId(-605), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void MouseDown(short Button, short Shift, [ComAliasName("stdole.OLE_XPOS_PIXELS")] int x, [ComAliasName("stdole.OLE_YPOS_PIXELS")] int y);

        [DispId(-606), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void MouseMove(short Button, short Shift, [ComAliasName("stdole.OLE_XPOS_PIXELS")] int x, [ComAliasName("stdole.OLE_YPOS_PIXELS")] int y);

        [DispId(-607), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void MouseUp(short Button, short Shift, [ComAliasName("stdole.OLE_XPOS_PIXELS")] int x, [ComAliasName("stdole.OLE_YPOS_PIXELS")] int y);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(-609)]
        void ReadyStateChange();

        /// <summary>
        /// Link event DispIds differ from interface to interface. Here LinkClose, LinkNotify,
        /// LinkOpen and LinkError are 2 to 5. _DDLEDMeterEvents numbers them 1 to 4 with LinkError
        /// second, and _DDKnobEvents uses 2 to 5 with LinkError third. Copying an entry between
        /// interfaces without keeping its own DispId would route the call to the wrong event.
        /// </summary>
        [DispId(2), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void LinkClose();

        [DispId(3), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void LinkNotify();

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(4)]
        void LinkOpen(short Cancel);

        [DispId(5), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void LinkError(short linkerr);
    }

    /// <summary>
    /// The four link events of the LED meter, with no stock mouse or key events. Its Guid differs
    /// from the other event interfaces, so a sink for it must implement this interface and not
    /// _DDBooleanEvents.
    /// </summary>
    [ComImport, Guid("112E5019-79CE-11D5-BB68-0060976FED15"), InterfaceType(ComInterfaceType.InterfaceIsIDispatch), TypeLibType(TypeLibTypeFlags.FDispatchable)]
    public interface _DDLEDMeterEvents
    {
        [DispId(1), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void LinkClose();

        [DispId(2), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void LinkError(short linkerr);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(3)]
        void LinkNotify();

        [DispId(4), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void LinkOpen(short Cancel);
    }

    /// <summary>
    /// The knob's events: the same stock DISPIDs as _DDBooleanEvents, plus Change and the link
    /// events that take a pointer index.
    /// </summary>
    [ComImport, Guid("112E5010-79CE-11D5-BB68-0060976FED15"), TypeLibType(TypeLibTypeFlags.FDispatchable), InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface _DDKnobEvents
    {
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(-600)]
        void Click();

        [DispId(-601), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void DblClick();

        [DispId(-602), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void KeyDown(ref short KeyCode, short Shift);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(-603)]
        void KeyPress(ref short KeyAscii);

        [DispId(-604), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void KeyUp(ref short KeyCode, short Shift);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(-605)]
        void MouseDown(short Button, short Shift, [ComAliasName("stdole.OLE_XPOS_PIXELS")] int x, [ComAliasName("stdole.OLE_YPOS_PIXELS")] int y);

        [DispId(-606), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void MouseMove(short Button, short Shift, [ComAliasName("stdole.OLE_XPOS_PIXELS")] int x, [ComAliasName("stdole.OLE_YPOS_PIXELS")] int y);

        [DispId(-607), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void MouseUp(short Button, short Shift, [ComAliasName("stdole.OLE_XPOS_PIXELS")] int x, [ComAliasName("stdole.OLE_YPOS_PIXELS")] int y);

        [DispId(-609), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void ReadyStateChange();

        /// <summary>
        /// Change is the only event here that passes a VARIANT. PointerNo says which pointer moved,
        /// and Value carries the control's new value for it.
        /// </summary>
        [DispId(1), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void Change(short PointerNo, [MarshalAs(UnmanagedType.Struct)] object Value);

        [DispId(2), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void LinkClose(short ptrIndex);

        /// <summary>
        /// ptrIndex comes first and linkerr second. A handler shared with the Boolean version,
        /// which has only linkerr, cannot take the same delegate.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(3)]
        void LinkError(short ptrIndex, short linkerr);

        [DispId(4), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void LinkNotify(short ptrIndex);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(5)]
        void LinkOpen(short ptrIndex, short Cancel);
    }

    [ComImport, Guid("112E5018-79CE-11D5-BB68-0060976FED15"), InterfaceType(ComInterfaceType.InterfaceIsIDispatch), TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FDispatchable)]
    public partial interface _DDLEDMeter
    {
        /// <summary>
        /// LED meter methods. The interface is marked FHidden, which only hides it from type
        /// browsers; calls still dispatch normally by these DispIds.
        /// </summary>
        [DispId(16), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void LinkRequest();

        [DispId(17), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void LinkPoke(short datatype);

        /// <summary>
        /// InternalTest has the same name and int parameter on all three control interfaces, but
        /// its DispId is 21 here, 39 on _DDKnob and 35 on _DDSlide.
        /// </summary>
        [DispId(21), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void InternalTest(int ADLINK);

        /// <summary>
        /// -552 is the standard DISPID for AboutBox on ActiveX controls, and it is the same on
        /// _DDKnob and _DDSlide.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(-552)]
        void AboutBox();
    }

    [ComImport, Guid("112E500F-79CE-11D5-BB68-0060976FED15"), TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FDispatchable), InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public partial interface _DDKnob
    {
        /// <summary>
        /// LinkRequest takes a pointer index on the knob, whereas the LED meter's version takes no
        /// argument.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(22)]
        void LinkRequest(short ptrIndex);

        /// <summary>
        /// Min and Max go across as two doubles. Nothing on the managed side checks that Min is
        /// below Max.
        /// </summary>
        [DispId(23), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void SetNumericMinMax(double Min, double Max);

        /// <summary>
        /// IsLog, IsInverted, IsMapping and IsVisible are ints, not bools, so whatever integer the
        /// caller passes is what the control receives.
        /// </summary>
        [DispId(24), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void SetNumericLog(int IsLog);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(25)]
        void SetNumericInverted(int IsInverted);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(26)]
        void SetNumericMapping(int IsMapping, double MappingMin, double MappingMax);

        /// <summary>
        /// TickMode is a short and the three spacing numbers are doubles. All four are passed
        /// through without validation.
        /// </summary>
        [DispId(27), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void SetTickSpacing(short TickMode, double MajorNumber, double MinorNumber, double BaseNumber);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(28)]
        void SetTickMark(int TopLeftTick, int BottomRightTick, int MajorTick, int MinorTick);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(29)]
        void SetTickLabel(int TopLeftLabel, int BottomRightLabel);

        /// <summary>
        /// PointerNumber picks which pointer Mode, FillStyle, Style and IsVisible apply to; all are
        /// passed as plain integers.
        /// </summary>
        [DispId(30), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void SetPointerParam(short PointerNumber, short Mode, short FillStyle, short Style, int IsVisible);

        /// <summary>
        /// FormatString is marshaled as a BSTR, and a null string goes across as a null BSTR. Its
        /// contents are not examined here.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(31)]
        void SetLabelFormat([MarshalAs(UnmanagedType.BStr)] string FormatString);

        [DispId(32), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void SetPointerValue(short PointerNumber, double Value);

        /// <summary>
        /// The return value comes back from Invoke and is converted to double for the caller.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(33)]
        double GetPointerValue(short PointerNumber);

        /// <summary>
        /// Colors are declared uint (OLE_COLOR). ColorTranslator.ToOle returns int, so its result
        /// needs an unchecked cast before it is passed.
        /// </summary>
        [DispId(34), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void SetPointerColor(short PointerNumber, [ComAliasName("stdole.OLE_COLOR")] uint FillColor, [ComAliasName("stdole.OLE_COLOR")] uint PointerColor);

        /// <summary>
        /// LinkPoke takes the pointer index first, then datatype. The LED meter's version takes
        /// only datatype.
        /// </summary>
        [DispId(35), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void LinkPoke(short ptrIndex, short datatype);

        [DispId(39), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void InternalTest(int ADLINK);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(-552)]
        void AboutBox();
    }

    /// <summary>
    /// Same methods as _DDKnob, but with different DispIds and not a constant offset. LinkRequest
    /// is 18 here against 22, and SetPointerColor (27) comes before SetLabelFormat (28), while
    /// _DDKnob has SetLabelFormat at 31 and SetPointerColor at 34. Code shared between the two must
    /// call through each interface's own declaration.
    /// </summary>
    [ComImport, Guid("112E500C-79CE-11D5-BB68-0060976FED15"), TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FDispatchable), InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface _DDSlide
    {
        /// <summary>
        /// ptrIndex selects the pointer, as on _DDKnob, but the DispId is 18.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(18)]
        void LinkRequest(short ptrIndex);

        [DispId(19), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void SetNumericMinMax(double Min, double Max);

        [DispId(20), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void SetNumericLog(int IsLog);

        [DispId(21), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void SetNumericInverted(int IsInverted);

        [DispId(22), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void SetNumericMapping(int IsMapping, double MappingMin, double MappingMax);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(23)]
        void SetTickSpacing(short TickMode, double MajorNumber, double MinorNumber, double BaseNumber);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(24)]
        void SetTickMark(int TopLeftTick, int BottomRightTick, int MajorTick, int MinorTick);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(25)]
        void SetTickLabel(int TopLeftLabel, int BottomRightLabel);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(26)]
        void SetPointerParam(short PointerNumber, short Mode, short FillStyle, short Style, int IsVisible);

        /// <summary>
        /// SetPointerColor is at DispId 27 here, directly after SetPointerParam, unlike its
        /// position on _DDKnob.
        /// </summary>
        [DispId(27), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void SetPointerColor(short PointerNumber, [ComAliasName("stdole.OLE_COLOR")] uint FillColor, [ComAliasName("stdole.OLE_COLOR")] uint PointerColor);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(28)]
        void SetLabelFormat([MarshalAs(UnmanagedType.BStr)] string FormatString);

        [DispId(29), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void SetPointerValue(short PointerNumber, double Value);

        /// <summary>
        /// GetPointerValue reads back one pointer's value as a double, at DispId 30 rather than 33.
        /// </summary>
        [DispId(30), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        double GetPointerValue(short PointerNumber);

        [DispId(31), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void LinkPoke(short ptrIndex, short datatype);

        [DispId(35), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void InternalTest(int ADLINK);

        /// <summary>
        /// AboutBox keeps the standard -552 on every control interface, so it is the one method
        /// whose DispId is the same across all three.
        /// </summary>
        [DispId(-552), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void AboutBox();
    }
}
