/*
 * Hosts an ActiveX knob control on Windows Forms by deriving from AxHost. Once the host has
 * created the COM object, AttachInterfaces stores its interface in ocx. From then on, every public
 * property and method forwards straight to it, converting Color and Font values on the way. While
 * ocx is null, most members throw InvalidActiveXStateException, but BackColor and Font fall back
 * to the base control. CreateSink connects an event sink for the _DDKnobEvents interface, and the
 * internal Raise methods pass events on to handlers subscribed through the public events.
 */
using System;
using System.Runtime.InteropServices;
using System.ComponentModel;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using System.Drawing;

namespace AxADUILib
{
	/// <summary>
	/// AxHost reads this class id to know which COM class to create; the same identifier string is
	/// passed to the base constructor below, so the two must stay in agreement. DefaultEvent makes
	/// the designer generate a Change handler when the control is double-clicked.
	/// </summary>
	[AxHost.ClsidAttribute("{112e5011-79ce-11d5-bb68-0060976fed15}")]
	[DesignTimeVisible(true)]
	[DefaultEvent("Change")]
	public class AxDKnob : AxHost
	{
		/// <summary>
		/// Interface of the hosted COM object. It stays null until AttachInterfaces succeeds, and
		/// every forwarding member below checks it before use.
		/// </summary>
		private BelbeLia._DDKnob ocx;
		/// <summary>
		/// Sink object handed to the connection point in CreateSink; it is built with a reference
		/// back to this wrapper.
		/// </summary>
		private AxDKnobEventMulticaster eventMulticaster;
		/// <summary>
		/// Connection returned when the sink is attached; DetachSink disconnects through it.
		/// </summary>
		private ConnectionPointCookie cookie;
		/// <summary>
		/// Backing delegates for the public events, one per event; each is null while nobody is
		/// subscribed.
		/// </summary>
		private EventHandler onClickEvent;
		private EventHandler onDblClick;
		private _DDKnobEvents_KeyDownEventHandler onKeyDownEvent;
		private _DDKnobEvents_KeyPressEventHandler onKeyPressEvent;
		private _DDKnobEvents_KeyUpEventHandler onKeyUpEvent;
		private _DDKnobEvents_MouseDownEventHandler onMouseDownEvent;
		private _DDKnobEvents_MouseMoveEventHandler onMouseMoveEvent;
		private _DDKnobEvents_MouseUpEventHandler onMouseUpEvent;
		private EventHandler onReadyStateChange;
		private _DDKnobEvents_ChangeEventHandler onChange;
		private _DDKnobEvents_LinkCloseEventHandler onLinkClose;
		private _DDKnobEvents_LinkErrorEventHandler onLinkError;
		private _DDKnobEvents_LinkNotifyEventHandler onLinkNotify;
		private _DDKnobEvents_LinkOpenEventHandler onLinkOpen;
		/// <summary>
		/// The Event suffix on ClickEvent, KeyDownEvent and the like keeps these from clashing with
		/// Click, KeyDown and the other events inherited from Control. Synchronized on an instance
		/// accessor locks this object, so two threads subscribing at once cannot lose each other's
		/// handler when the delegate is combined.
		/// </summary>
		public event EventHandler ClickEvent
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
			add
			{
				onClickEvent += value;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			remove
			{
				onClickEvent -= value;
			}
		}
		/// <summary>
		/// DblClick needs no suffix because the inherited event is named DoubleClick.
		/// </summary>
		public event EventHandler DblClick
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
			add
			{
				onDblClick += value;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			remove
			{
				onDblClick -= value;
			}
		}
		/// <summary>
		/// Handlers receive a _DDKnobEvents_KeyDownEvent argument rather than KeyEventArgs, so they
		/// are not interchangeable with ordinary Control key handlers.
		/// </summary>
		public event _DDKnobEvents_KeyDownEventHandler KeyDownEvent
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
			add
			{
				onKeyDownEvent += value;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			remove
			{
				onKeyDownEvent -= value;
			}
		}
		public event _DDKnobEvents_KeyPressEventHandler KeyPressEvent
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
			add
			{
				onKeyPressEvent += value;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			remove
			{
				onKeyPressEvent -= value;
			}
		}
		public event _DDKnobEvents_KeyUpEventHandler KeyUpEvent
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
			add
			{
				onKeyUpEvent += value;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			remove
			{
				onKeyUpEvent -= value;
			}
		}
		/// <summary>
		/// Mouse events follow the same pattern, each with its own _DDKnobEvents argument type.
		/// </summary>
		public event _DDKnobEvents_MouseDownEventHandler MouseDownEvent
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
			add
			{
				onMouseDownEvent += value;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			remove
			{
				onMouseDownEvent -= value;
			}
		}
		public event _DDKnobEvents_MouseMoveEventHandler MouseMoveEvent
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
			add
			{
				onMouseMoveEvent += value;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			remove
			{
				onMouseMoveEvent -= value;
			}
		}
		public event _DDKnobEvents_MouseUpEventHandler MouseUpEvent
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
			add
			{
				onMouseUpEvent += value;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			remove
			{
				onMouseUpEvent -= value;
			}
		}
		/// <summary>
		/// ReadyStateChange, like ClickEvent and DblClick, uses plain EventArgs.
		/// </summary>
		public event EventHandler ReadyStateChange
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
			add
			{
				onReadyStateChange += value;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			remove
			{
				onReadyStateChange -= value;
			}
		}
		/// <summary>
		/// Change is the class's DefaultEvent, so this is the handler the designer wires first.
		/// </summary>
		public event _DDKnobEvents_ChangeEventHandler Change
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
			add
			{
				onChange += value;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			remove
			{
				onChange -= value;
			}
		}
		/// <summary>
		/// The four Link events (close, error, notify, open) each have their own handler and
		/// argument types.
		/// </summary>
		public event _DDKnobEvents_LinkCloseEventHandler LinkClose
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
			add
			{
				onLinkClose += value;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			remove
			{
				onLinkClose -= value;
			}
		}
		public event _DDKnobEvents_LinkErrorEventHandler LinkError
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
			add
			{
				onLinkError += value;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			remove
			{
				onLinkError -= value;
			}
		}
		public event _DDKnobEvents_LinkNotifyEventHandler LinkNotify
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
			add
			{
				onLinkNotify += value;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			remove
			{
				onLinkNotify -= value;
			}
		}
		public event _DDKnobEvents_LinkOpenEventHandler LinkOpen
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
			add
			{
				onLinkOpen += value;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			remove
			{
				onLinkOpen -= value;
			}
		}
		/// <summary>
		/// The base constructor receives the class id string; AxHost uses it to create the COM
		/// object later, not here.
		/// </summary>
		public AxDKnob() : base("112e5011-79ce-11d5-bb68-0060976fed15")
		{
			// Registering AboutBox lets AxHost offer the control's about box. That call goes
			// through the method below, so it throws if ocx is still null.
			SetAboutBoxDelegate(new AboutBoxDelegate(AboutBox));
		}
		/// <summary>
		/// ComAliasName records that the COM side stores this color as a 32-bit unsigned value,
		/// while .NET callers see a Color. Hidden stops the designer from writing the property into
		/// generated code.
		/// </summary>
		[ComAliasName("System.UInt32")]
		[DispId(-501)]
		[Browsable(true)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public override Color BackColor
		{
			get
			{
				// Unlike most properties here, a missing ocx or a false PropsValid does not throw;
				// the getter falls back to the color kept by the base control.
				if (ocx != null)
				{
					if (PropsValid())
					{
						// The COM value is in OLE color form. For example, 0x000000FF has red in
						// the low byte and converts to Color.FromArgb(255, 0, 0).
						return GetColorFromOleColor(ocx.BackColor);
					}
				}
				return base.BackColor;
			}
			set
			{
				// The base control is updated first and always, so the color is kept even when no
				// COM object exists yet. The COM object only receives it when ocx is set.
				base.BackColor = value;
				if (ocx != null)
				{
					ocx.BackColor = GetOleColorFromColor(value);
				}
			}
		}
		/// <summary>
		/// Caption shows the pattern shared by nearly every property below: no fallback, and an
		/// InvalidActiveXStateException naming the property and the access kind when ocx is null.
		/// </summary>
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[DispId(-518)]
		public virtual string Caption
		{
			get
			{
				if (ocx == null)
				{
					throw new InvalidActiveXStateException("Caption", ActiveXInvokeKind.PropertyGet);
				}
				return ocx.Caption;
			}
			set
			{
				if (ocx == null)
				{
					throw new InvalidActiveXStateException("Caption", ActiveXInvokeKind.PropertySet);
				}
				ocx.Caption = value;
			}
		}
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[DispId(-512)]
		[ComAliasName("stdole.StdFont")]
		[Browsable(true)]
		public override Font Font
		{
			get
			{
				// As with BackColor, the getter falls back to the base Font when there is no COM
				// object or PropsValid is false.
				if (ocx != null)
				{
					if (PropsValid())
					{
						return GetFontFromIFont(ocx.Font);
					}
				}
				return base.Font;
			}
			set
			{
				base.Font = value;
				if (ocx != null)
				{
					// The font is converted to a COM font object and cast to stdole.StdFont, the
					// type the COM property expects. The base Font was already set above, so the
					// wrapper keeps the value either way.
					ocx.Font = (stdole.StdFont)GetIFontFromFont(value);
				}
			}
		}
		/// <summary>
		/// Converts in both directions like BackColor, but throws instead of falling back when ocx
		/// is null.
		/// </summary>
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[DispId(1)]
		[ComAliasName("System.UInt32")]
		public virtual Color CaptionColor
		{
			get
			{
				if (ocx == null)
				{
					throw new InvalidActiveXStateException("CaptionColor", ActiveXInvokeKind.PropertyGet);
				}
				return GetColorFromOleColor(ocx.CaptionColor);
			}
			set
			{
				if (ocx == null)
				{
					throw new InvalidActiveXStateException("CaptionColor", ActiveXInvokeKind.PropertySet);
				}
				ocx.CaptionColor = GetOleColorFromColor(value);
			}
		}
		/// <summary>
		/// The short is passed through unchanged; this wrapper checks no range, so accepted values
		/// are decided by the COM control.
		/// </summary>
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[DispId(2)]
		public virtual short PatternType
		{
			get
			{
				if (ocx == null)
				{
					throw new InvalidActiveXStateException("PatternType", ActiveXInvokeKind.PropertyGet);
				}
				return ocx.PatternType;
			}
			set
			{
				if (ocx == null)
				{
					throw new InvalidActiveXStateException("PatternType", ActiveXInvokeKind.PropertySet);
				}
				ocx.PatternType = value;
			}
		}
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[DispId(3)]
		public virtual short Style
		{
			get
			{
				if (ocx == null)
				{
					throw new InvalidActiveXStateException("Style", ActiveXInvokeKind.PropertyGet);
				}
				return ocx.Style;
			}
			set
			{
				if (ocx == null)
				{
					throw new InvalidActiveXStateException("Style", ActiveXInvokeKind.PropertySet);
				}
				ocx.Style = value;
			}
		}
		[DispId(4)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual bool HighWarningEnable
		{
			get
			{
				if (ocx == null)
				{
					throw new InvalidActiveXStateException("HighWarningEnable", ActiveXInvokeKind.PropertyGet);
				}
				return ocx.HighWarningEnable;
			}
			set
			{
				if (ocx == null)
				{
					throw new InvalidActiveXStateException("HighWarningEnable", ActiveXInvokeKind.PropertySet);
				}
				ocx.HighWarningEnable = value;
			}
		}
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[DispId(5)]
		public virtual bool LowWarningEnable
		{
			get
			{
				if (ocx == null)
				{
					throw new InvalidActiveXStateException("LowWarningEnable", ActiveXInvokeKind.PropertyGet);
				}
				return ocx.LowWarningEnable;
			}
			set
			{
				if (ocx == null)
				{
					throw new InvalidActiveXStateException("LowWarningEnable", ActiveXInvokeKind.PropertySet);
				}
				ocx.LowWarningEnable = value;
			}
		}
		/// <summary>
		/// The enumBackStyle value is passed through as is, with no conversion.
		/// </summary>
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[DispId(6)]
		public virtual BelbeLia.enumBackStyle BackStyle
		{
			get
			{
				if (ocx == null)
				{
					throw new InvalidActiveXStateException("BackStyle", ActiveXInvokeKind.PropertyGet);
				}
				return ocx.BackStyle;
			}
			set
			{
				if (ocx == null)
				{
					throw new InvalidActiveXStateException("BackStyle", ActiveXInvokeKind.PropertySet);
				}
				ocx.BackStyle = value;
			}
		}
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[DispId(7)]
		public virtual bool Border
		{
			get
			{
				if (ocx == null)
				{
					throw new InvalidActiveXStateException("Border", ActiveXInvokeKind.PropertyGet);
				}
				return ocx.Border;
			}
			set
			{
				if (ocx == null)
				{
					throw new InvalidActiveXStateException("Border", ActiveXInvokeKind.PropertySet);
				}
				ocx.Border = value;
			}
		}
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[DispId(8)]
		public virtual bool DigitDisplay
		{
			get
			{
				if (ocx == null)
				{
					throw new InvalidActiveXStateException("DigitDisplay", ActiveXInvokeKind.PropertyGet);
				}
				return ocx.DigitDisplay;
			}
			set
			{
				if (ocx == null)
				{
					throw new InvalidActiveXStateException("DigitDisplay", ActiveXInvokeKind.PropertySet);
				}
				ocx.DigitDisplay = value;
			}
		}
		/// <summary>
		/// KnobColor uses the same OLE color conversion as CaptionColor.
		/// </summary>
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[DispId(9)]
		[ComAliasName("System.UInt32")]
		public virtual Color KnobColor
		{
			get
			{
				if (ocx == null)
				{
					throw new InvalidActiveXStateException("KnobColor", ActiveXInvokeKind.PropertyGet);
				}
				return GetColorFromOleColor(ocx.KnobColor);
			}
			set
			{
				if (ocx == null)
				{
					throw new InvalidActiveXStateException("KnobColor", ActiveXInvokeKind.PropertySet);
				}
				ocx.KnobColor = GetOleColorFromColor(value);
			}
		}
		/// <summary>
		/// Browsable(false) keeps this COM object reference out of the property grid. The getter
		/// hands back the object the control itself returns, so changes made through it go to the
		/// control directly.
		/// </summary>
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[DispId(10)]
		[Browsable(false)]
		public virtual BelbeLia.DAxis Axis
		{
			get
			{
				if (ocx == null)
				{
					throw new InvalidActiveXStateException("Axis", ActiveXInvokeKind.PropertyGet);
				}
				return ocx.Axis;
			}
			set
			{
				if (ocx == null)
				{
					throw new InvalidActiveXStateException("Axis", ActiveXInvokeKind.PropertySet);
				}
				ocx.Axis = value;
			}
		}
		/// <summary>
		/// Pointer1 through Pointer8 are eight separate properties with DispIds 11 to 18, each
		/// hidden from the property grid. The Set and Get pointer methods further down address
		/// pointers by a short number instead.
		/// </summary>
		[Browsable(false)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[DispId(11)]
		public virtual BelbeLia.DPointer Pointer1
		{
			get
			{
				if (ocx == null)
				{
					throw new InvalidActiveXStateException("Pointer1", ActiveXInvokeKind.PropertyGet);
				}
				return ocx.Pointer1;
			}
			set
			{
				if (ocx == null)
				{
					throw new InvalidActiveXStateException("Pointer1", ActiveXInvokeKind.PropertySet);
				}
				ocx.Pointer1 = value;
			}
		}
		[DispId(12)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[Browsable(false)]
		public virtual BelbeLia.DPointer Pointer2
		{
			get
			{
				if (ocx == null)
				{
					throw new InvalidActiveXStateException("Pointer2", ActiveXInvokeKind.PropertyGet);
				}
				return ocx.Pointer2;
			}
			set
			{
				if (ocx == null)
				{
					throw new InvalidActiveXStateException("Pointer2", ActiveXInvokeKind.PropertySet);
				}
				ocx.Pointer2 = value;
			}
		}
		[DispId(13)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[Browsable(false)]
		public virtual BelbeLia.DPointer Pointer3
		{
			get
			{
				if (ocx == null)
				{
					throw new InvalidActiveXStateException("Pointer3", ActiveXInvokeKind.PropertyGet);
				}
				return ocx.Pointer3;
			}
			set
			{
				if (ocx == null)
				{
					throw new InvalidActiveXStateException("Pointer3", ActiveXInvokeKind.PropertySet);
				}
				ocx.Pointer3 = value;
			}
		}
		[Browsable(false)]
		[DispId(14)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual BelbeLia.DPointer Pointer4
		{
			get
			{
				if (ocx == null)
				{
					throw new InvalidActiveXStateException("Pointer4", ActiveXInvokeKind.PropertyGet);
				}
				return ocx.Pointer4;
			}
			set
			{
				if (ocx == null)
				{
					throw new InvalidActiveXStateException("Pointer4", ActiveXInvokeKind.PropertySet);
				}
				ocx.Pointer4 = value;
			}
		}
		[DispId(15)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[Browsable(false)]
		public virtual BelbeLia.DPointer Pointer5
		{
			get
			{
				if (ocx == null)
				{
					throw new InvalidActiveXStateException("Pointer5", ActiveXInvokeKind.PropertyGet);
				}
				return ocx.Pointer5;
			}
			set
			{
				if (ocx == null)
				{
					throw new InvalidActiveXStateException("Pointer5", ActiveXInvokeKind.PropertySet);
				}
				ocx.Pointer5 = value;
			}
		}
		[DispId(16)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[Browsable(false)]
		public virtual BelbeLia.DPointer Pointer6
		{
			get
			{
				if (ocx == null)
				{
					throw new InvalidActiveXStateException("Pointer6", ActiveXInvokeKind.PropertyGet);
				}
				return ocx.Pointer6;
			}
			set
			{
				if (ocx == null)
				{
					throw new InvalidActiveXStateException("Pointer6", ActiveXInvokeKind.PropertySet);
				}
				ocx.Pointer6 = value;
			}
		}
		[DispId(17)]
		[Browsable(false)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual BelbeLia.DPointer Pointer7
		{
			get
			{
				if (ocx == null)
				{
					throw new InvalidActiveXStateException("Pointer7", ActiveXInvokeKind.PropertyGet);
				}
				return ocx.Pointer7;
			}
			set
			{
				if (ocx == null)
				{
					throw new InvalidActiveXStateException("Pointer7", ActiveXInvokeKind.PropertySet);
				}
				ocx.Pointer7 = value;
			}
		}
		[DispId(18)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[Browsable(false)]
		public virtual BelbeLia.DPointer Pointer8
		{
			get
			{
				if (ocx == null)
				{
					throw new InvalidActiveXStateException("Pointer8", ActiveXInvokeKind.PropertyGet);
				}
				return ocx.Pointer8;
			}
			set
			{
				if (ocx == null)
				{
					throw new InvalidActiveXStateException("Pointer8", ActiveXInvokeKind.PropertySet);
				}
				ocx.Pointer8 = value;
			}
		}
		/// <summary>
		/// Value and the two warning values are typed object and passed through untouched. Any
		/// conversion or rejection of the value type happens in the COM control.
		/// </summary>
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[DispId(19)]
		public virtual object Value
		{
			get
			{
				if (ocx == null)
				{
					throw new InvalidActiveXStateException("Value", ActiveXInvokeKind.PropertyGet);
				}
				return ocx.Value;
			}
			set
			{
				if (ocx == null)
				{
					throw new InvalidActiveXStateException("Value", ActiveXInvokeKind.PropertySet);
				}
				ocx.Value = value;
			}
		}
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[DispId(20)]
		public virtual object HighWarningValue
		{
			get
			{
				if (ocx == null)
				{
					throw new InvalidActiveXStateException("HighWarningValue", ActiveXInvokeKind.PropertyGet);
				}
				return ocx.HighWarningValue;
			}
			set
			{
				if (ocx == null)
				{
					throw new InvalidActiveXStateException("HighWarningValue", ActiveXInvokeKind.PropertySet);
				}
				ocx.HighWarningValue = value;
			}
		}
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[DispId(21)]
		public virtual object LowWarningValue
		{
			get
			{
				if (ocx == null)
				{
					throw new InvalidActiveXStateException("LowWarningValue", ActiveXInvokeKind.PropertyGet);
				}
				return ocx.LowWarningValue;
			}
			set
			{
				if (ocx == null)
				{
					throw new InvalidActiveXStateException("LowWarningValue", ActiveXInvokeKind.PropertySet);
				}
				ocx.LowWarningValue = value;
			}
		}
		/// <summary>
		/// DispIds jump from 21 to 36 here; each DispId must match the COM interface, not follow a
		/// sequence.
		/// </summary>
		[DispId(36)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual int UpdateInterval
		{
			get
			{
				if (ocx == null)
				{
					throw new InvalidActiveXStateException("UpdateInterval", ActiveXInvokeKind.PropertyGet);
				}
				return ocx.UpdateInterval;
			}
			set
			{
				if (ocx == null)
				{
					throw new InvalidActiveXStateException("UpdateInterval", ActiveXInvokeKind.PropertySet);
				}
				ocx.UpdateInterval = value;
			}
		}
		/// <summary>
		/// Hidden from the property grid like Axis; the setter replaces the control's TagBroker
		/// reference with whatever object is given.
		/// </summary>
		[Browsable(false)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[DispId(37)]
		public virtual BelbeLia.TagBroker TagBroker
		{
			get
			{
				if (ocx == null)
				{
					throw new InvalidActiveXStateException("TagBroker", ActiveXInvokeKind.PropertyGet);
				}
				return ocx.TagBroker;
			}
			set
			{
				if (ocx == null)
				{
					throw new InvalidActiveXStateException("TagBroker", ActiveXInvokeKind.PropertySet);
				}
				ocx.TagBroker = value;
			}
		}
		/// <summary>
		/// TagEnable is a plain bool forwarded with the same null check as the other properties.
		/// </summary>
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[DispId(38)]
		public virtual bool TagEnable
		{
			get
			{
				if (ocx == null)
				{
					throw new InvalidActiveXStateException("TagEnable", ActiveXInvokeKind.PropertyGet);
				}
				return ocx.TagEnable;
			}
			set
			{
				if (ocx == null)
				{
					throw new InvalidActiveXStateException("TagEnable", ActiveXInvokeKind.PropertySet);
				}
				ocx.TagEnable = value;
			}
		}
		/// <summary>
		/// Each method below has the same shape: throw InvalidActiveXStateException with
		/// MethodInvoke when ocx is null, otherwise forward the arguments unchanged.
		/// </summary>
		public virtual void SetLabelFormat(string formatString)
		{
			if (ocx == null)
			{
				throw new InvalidActiveXStateException("SetLabelFormat", ActiveXInvokeKind.MethodInvoke);
			}
			ocx.SetLabelFormat(formatString);
		}
		/// <summary>
		/// Writes one pointer's value; GetPointerValue reads it back from the COM control, not from
		/// any copy held by this wrapper.
		/// </summary>
		public virtual void SetPointerValue(short pointerNumber, double value)
		{
			if (ocx == null)
			{
				throw new InvalidActiveXStateException("SetPointerValue", ActiveXInvokeKind.MethodInvoke);
			}
			ocx.SetPointerValue(pointerNumber, value);
		}
		public virtual double GetPointerValue(short pointerNumber)
		{
			if (ocx == null)
			{
				throw new InvalidActiveXStateException("GetPointerValue", ActiveXInvokeKind.MethodInvoke);
			}
			return ocx.GetPointerValue(pointerNumber);
		}
		/// <summary>
		/// Unlike the Color properties, the colors here are raw uint values with no conversion.
		/// Callers must supply OLE form themselves, for example
		/// (uint)ColorTranslator.ToOle(Color.Red), which gives 0x000000FF.
		/// </summary>
		public virtual void SetPointerColor(short pointerNumber, uint fillColor, uint pointerColor)
		{
			if (ocx == null)
			{
				throw new InvalidActiveXStateException("SetPointerColor", ActiveXInvokeKind.MethodInvoke);
			}
			ocx.SetPointerColor(pointerNumber, fillColor, pointerColor);
		}
		/// <summary>
		/// ptrIndex and datatype are forwarded as given; this wrapper does not check them against
		/// the eight pointers.
		/// </summary>
		public virtual void LinkPoke(short ptrIndex, short datatype)
		{
			if (ocx == null)
			{
				throw new InvalidActiveXStateException("LinkPoke", ActiveXInvokeKind.MethodInvoke);
			}
			ocx.LinkPoke(ptrIndex, datatype);
		}
		public virtual void InternalTest(int aDLINK)
		{
			if (ocx == null)
			{
				throw new InvalidActiveXStateException("InternalTest", ActiveXInvokeKind.MethodInvoke);
			}
			ocx.InternalTest(aDLINK);
		}
		/// <summary>
		/// Also called through the delegate registered in the constructor.
		/// </summary>
		public virtual void AboutBox()
		{
			if (ocx == null)
			{
				throw new InvalidActiveXStateException("AboutBox", ActiveXInvokeKind.MethodInvoke);
			}
			ocx.AboutBox();
		}
		/// <summary>
		/// LinkRequest, like LinkPoke, takes a pointer index and forwards it unchecked.
		/// </summary>
		public virtual void LinkRequest(short ptrIndex)
		{
			if (ocx == null)
			{
				throw new InvalidActiveXStateException("LinkRequest", ActiveXInvokeKind.MethodInvoke);
			}
			ocx.LinkRequest(ptrIndex);
		}
		/// <summary>
		/// min and max are not compared here; whether min greater than max is accepted depends on
		/// the COM control.
		/// </summary>
		public virtual void SetNumericMinMax(double min, double max)
		{
			if (ocx == null)
			{
				throw new InvalidActiveXStateException("SetNumericMinMax", ActiveXInvokeKind.MethodInvoke);
			}
			ocx.SetNumericMinMax(min, max);
		}
		/// <summary>
		/// The flag is an int, not a bool, and is sent as given; SetNumericInverted and
		/// SetNumericMapping take their flags the same way.
		/// </summary>
		public virtual void SetNumericLog(int isLog)
		{
			if (ocx == null)
			{
				throw new InvalidActiveXStateException("SetNumericLog", ActiveXInvokeKind.MethodInvoke);
			}
			ocx.SetNumericLog(isLog);
		}
		public virtual void SetNumericInverted(int isInverted)
		{
			if (ocx == null)
			{
				throw new InvalidActiveXStateException("SetNumericInverted", ActiveXInvokeKind.MethodInvoke);
			}
			ocx.SetNumericInverted(isInverted);
		}
		public virtual void SetNumericMapping(int isMapping, double mappingMin, double mappingMax)
		{
			if (ocx == null)
			{
				throw new InvalidActiveXStateException("SetNumericMapping", ActiveXInvokeKind.MethodInvoke);
			}
			ocx.SetNumericMapping(isMapping, mappingMin, mappingMax);
		}
		/// <summary>
		/// tickMode and the three numbers go to the COM control together in one call.
		/// </summary>
		public virtual void SetTickSpacing(short tickMode, double majorNumber, double minorNumber, double baseNumber)
		{
			if (ocx == null)
			{
				throw new InvalidActiveXStateException("SetTickSpacing", ActiveXInvokeKind.MethodInvoke);
			}
			ocx.SetTickSpacing(tickMode, majorNumber, minorNumber, baseNumber);
		}
		/// <summary>
		/// SetTickMark and SetTickLabel pass their int arguments through as given.
		/// </summary>
		public virtual void SetTickMark(int topLeftTick, int bottomRightTick, int majorTick, int minorTick)
		{
			if (ocx == null)
			{
				throw new InvalidActiveXStateException("SetTickMark", ActiveXInvokeKind.MethodInvoke);
			}
			ocx.SetTickMark(topLeftTick, bottomRightTick, majorTick, minorTick);
		}
		public virtual void SetTickLabel(int topLeftLabel, int bottomRightLabel)
		{
			if (ocx == null)
			{
				throw new InvalidActiveXStateException("SetTickLabel", ActiveXInvokeKind.MethodInvoke);
			}
			ocx.SetTickLabel(topLeftLabel, bottomRightLabel);
		}
		/// <summary>
		/// isVisible is an int flag like the SetNumeric flags, and the other four shorts are
		/// forwarded unchanged.
		/// </summary>
		public virtual void SetPointerParam(short pointerNumber, short mode, short fillStyle, short style, int isVisible)
		{
			if (ocx == null)
			{
				throw new InvalidActiveXStateException("SetPointerParam", ActiveXInvokeKind.MethodInvoke);
			}
			ocx.SetPointerParam(pointerNumber, mode, fillStyle, style, isVisible);
		}
		/// <summary>
		/// AxHost calls this after AttachInterfaces, so ocx is expected to be set here. Any
		/// exception is dropped, and the wrapper then simply raises no COM events.
		/// </summary>
		protected override void CreateSink()
		{
			try
			{
				eventMulticaster = new AxDKnobEventMulticaster(this);
				// Subscribes the sink to the _DDKnobEvents connection point of the COM object; the
				// cookie is kept so the subscription can be ended later.
				cookie = new ConnectionPointCookie(ocx, eventMulticaster, typeof(BelbeLia._DDKnobEvents));
			}
			catch (Exception)
			{
			}
		}
		/// <summary>
		/// Ends the event subscription made in CreateSink; any exception from Disconnect is
		/// swallowed.
		/// </summary>
		protected override void DetachSink()
		{
			try
			{
				cookie.Disconnect();
			}
			catch (Exception)
			{
			}
		}
		/// <summary>
		/// Fetches the COM object from AxHost and casts it to _DDKnob. If either step throws, the
		/// exception is dropped and ocx keeps its earlier value.
		/// </summary>
		protected override void AttachInterfaces()
		{
			try
			{
				ocx = (BelbeLia._DDKnob)GetOcx();
			}
			catch (Exception)
			{
			}
		}
		/// <summary>
		/// These Raise methods are internal, so only code in this assembly can fire the public
		/// events. With no subscribers each one does nothing, and none of them takes the lock used
		/// by the add and remove accessors.
		/// </summary>
		internal void RaiseOnClickEvent(object sender, EventArgs e)
		{
			if (onClickEvent != null)
			{
				onClickEvent(sender, e);
			}
		}
		internal void RaiseOnDblClick(object sender, EventArgs e)
		{
			if (onDblClick != null)
			{
				onDblClick(sender, e);
			}
		}
		internal void RaiseOnKeyDownEvent(object sender, _DDKnobEvents_KeyDownEvent e)
		{
			if (onKeyDownEvent != null)
			{
				onKeyDownEvent(sender, e);
			}
		}
		internal void RaiseOnKeyPressEvent(object sender, _DDKnobEvents_KeyPressEvent e)
		{
			if (onKeyPressEvent != null)
			{
				onKeyPressEvent(sender, e);
			}
		}
		internal void RaiseOnKeyUpEvent(object sender, _DDKnobEvents_KeyUpEvent e)
		{
			if (onKeyUpEvent != null)
			{
				onKeyUpEvent(sender, e);
			}
		}
		internal void RaiseOnMouseDownEvent(object sender, _DDKnobEvents_MouseDownEvent e)
		{
			if (onMouseDownEvent != null)
			{
				onMouseDownEvent(sender, e);
			}
		}
		internal void RaiseOnMouseMoveEvent(object sender, _DDKnobEvents_MouseMoveEvent e)
		{
			if (onMouseMoveEvent != null)
			{
				onMouseMoveEvent(sender, e);
			}
		}
		internal void RaiseOnMouseUpEvent(object sender, _DDKnobEvents_MouseUpEvent e)
		{
			if (onMouseUpEvent != null)
			{
				onMouseUpEvent(sender, e);
			}
		}
		internal void RaiseOnReadyStateChange(object sender, EventArgs e)
		{
			if (onReadyStateChange != null)
			{
				onReadyStateChange(sender, e);
			}
		}
		/// <summary>
		/// Raises the default Change event, passing sender and the _DDKnobEvents_ChangeEvent
		/// argument on unchanged.
		/// </summary>
		internal void RaiseOnChange(object sender, _DDKnobEvents_ChangeEvent e)
		{
			if (onChange != null)
			{
				onChange(sender, e);
			}
		}
		internal void RaiseOnLinkClose(object sender, _DDKnobEvents_LinkCloseEvent e)
		{
			if (onLinkClose != null)
			{
				onLinkClose(sender, e);
			}
		}
		internal void RaiseOnLinkError(object sender, _DDKnobEvents_LinkErrorEvent e)
		{
			if (onLinkError != null)
			{
				onLinkError(sender, e);
			}
		}
		internal void RaiseOnLinkNotify(object sender, _DDKnobEvents_LinkNotifyEvent e)
		{
			if (onLinkNotify != null)
			{
				onLinkNotify(sender, e);
			}
		}
		/// <summary>
		/// The four Link raisers each pass sender and their argument object on unchanged.
		/// </summary>
		internal void RaiseOnLinkOpen(object sender, _DDKnobEvents_LinkOpenEvent e)
		{
			if (onLinkOpen != null)
			{
				onLinkOpen(sender, e);
			}
		}
	}
}
