/*
 * Wraps an ActiveX seven-segment display control as a Windows Forms control and defines small
 * event-argument classes that carry the raw values of key, mouse and link events. AxD7Segment
 * inherits AxHost, which creates the COM object from the CLSID given to its constructor. AxHost
 * then calls AttachInterfaces to store the object in ocx and CreateSink to connect an event sink.
 * Until ocx is set, every wrapped property and method throws InvalidActiveXStateException, except
 * BackColor and ForeColor, which fall back to the base control. Events raised through the internal
 * Raise methods reach whatever handlers were added through the public event accessors.
 */
namespace AxADUILib
{
	/// <summary>
	/// Carries a button number and state as two public shorts. The constructor copies them
	/// unchanged, and no range is checked.
	/// </summary>
	public class _DDBooleanEvents_ButtonClickEvent
	{
		public short buttonNo;
		public short state;
		
		public _DDBooleanEvents_ButtonClickEvent(short buttonNo, short state)
		{
			this.buttonNo = buttonNo;
			this.state = state;
		}
	}
	/// <summary>
	/// Holds a key code and shift state exactly as passed. Both are public fields, so a handler can
	/// read or overwrite them after construction.
	/// </summary>
	public class _DDBooleanEvents_KeyDownEvent
	{
		public short keyCode;
		public short shift;
		
		public _DDBooleanEvents_KeyDownEvent(short keyCode, short shift)
		{
			this.keyCode = keyCode;
			this.shift = shift;
		}
	}
	/// <summary>
	/// Holds a single key value as a short. No conversion to char is done, so handlers must cast it
	/// themselves.
	/// </summary>
	public class _DDBooleanEvents_KeyPressEvent
	{
		public short keyAscii;
		
		public _DDBooleanEvents_KeyPressEvent(short keyAscii)
		{
			this.keyAscii = keyAscii;
		}
	}
	public class _DDBooleanEvents_KeyUpEvent
	{
		public short keyCode;
		public short shift;
		
		public _DDBooleanEvents_KeyUpEvent(short keyCode, short shift)
		{
			this.keyCode = keyCode;
			this.shift = shift;
		}
	}
	/// <summary>
	/// Mouse arguments keep the button and shift values as shorts and the x and y coordinates as
	/// ints. The constructor copies them unchanged, and no unit conversion happens here.
	/// </summary>
	public class _DDBooleanEvents_MouseDownEvent
	{
		public short button;
		public short shift;
		public int x;
		public int y;
		
		public _DDBooleanEvents_MouseDownEvent(short button, short shift, int x, int y)
		{
			this.button = button;
			this.shift = shift;
			this.x = x;
			this.y = y;
		}
	}
	public class _DDBooleanEvents_MouseMoveEvent
	{
		public short button;
		public short shift;
		public int x;
		public int y;
		
		public _DDBooleanEvents_MouseMoveEvent(short button, short shift, int x, int y)
		{
			this.button = button;
			this.shift = shift;
			this.x = x;
			this.y = y;
		}
	}
	public class _DDBooleanEvents_MouseUpEvent
	{
		public short button;
		public short shift;
		public int x;
		public int y;
		
		public _DDBooleanEvents_MouseUpEvent(short button, short shift, int x, int y)
		{
			this.button = button;
			this.shift = shift;
			this.x = x;
			this.y = y;
		}
	}
	/// <summary>
	/// The cancel value is a public short field rather than a bool. A handler can overwrite it
	/// after construction, but nothing in this class reads it back.
	/// </summary>
	public class _DDBooleanEvents_LinkOpenEvent
	{
		public short cancel;
		
		public _DDBooleanEvents_LinkOpenEvent(short cancel)
		{
			this.cancel = cancel;
		}
	}
	/// <summary>
	/// Holds a link error code as a short, passed through without interpretation.
	/// </summary>
	public class _DDBooleanEvents_LinkErrorEvent
	{
		public short linkerr;
		
		public _DDBooleanEvents_LinkErrorEvent(short linkerr)
		{
			this.linkerr = linkerr;
		}
	}
	/// <summary>
	/// The GUID in ClsidAttribute must match the string passed to the base constructor, because
	/// both identify the same COM class. DefaultEvent makes the designer generate an Overflow
	/// handler when the control is double-clicked.
	/// </summary>
	[AxHost.ClsidAttribute("{112E5017-79CE-11D5-BB68-0060976FED15}"), System.ComponentModel.DefaultEvent("Overflow"), System.ComponentModel.DesignTimeVisible(true)]
	public class AxD7Segment : AxHost
	{
		/// <summary>
		/// The COM interface to the hosted control. It stays null until AttachInterfaces succeeds,
		/// and every wrapped member checks it before delegating.
		/// </summary>
		private BelbeLia._DD7Segment ocx = null;

		/// <summary>
		/// The sink object created in CreateSink and handed to the connection point, so COM events
		/// have a managed receiver tied to this control.
		/// </summary>
		private AxD7SegmentEventMulticaster eventMulticaster = null;
		/// <summary>
		/// Keeps the connection open so DetachSink can later disconnect it. It stays null if
		/// CreateSink failed before assignment.
		/// </summary>
		private AxHost.ConnectionPointCookie cookie = null;
		/// <summary>
		/// Delegate backing fields for the public events below. Each holds the combined handler
		/// list, and each is null when no handler is attached.
		/// </summary>
		private System.EventHandler OnOverflowEvent;
		private System.EventHandler ClickEventEvent;
		private System.EventHandler DblClickEvent;
		private _DD7SegmentEvents_KeyDownEventHandler KeyDownEventEvent;
		private _DD7SegmentEvents_KeyPressEventHandler KeyPressEventEvent;
		private _DD7SegmentEvents_KeyUpEventHandler KeyUpEventEvent;
		private _DD7SegmentEvents_MouseDownEventHandler MouseDownEventEvent;
		private _DD7SegmentEvents_MouseMoveEventHandler MouseMoveEventEvent;
		private _DD7SegmentEvents_MouseUpEventHandler MouseUpEventEvent;
		private System.EventHandler ReadyStateChangeEvent;
		private System.EventHandler LinkCloseEvent;
		private _DD7SegmentEvents_LinkErrorEventHandler LinkErrorEvent;
		private System.EventHandler LinkNotifyEvent;
		private _DD7SegmentEvents_LinkOpenEventHandler LinkOpenEvent;
		/// <summary>
		/// Passes the CLSID to AxHost, which uses it to create the ActiveX object. Registering
		/// AboutBox with SetAboutBoxDelegate lets AxHost's about-box action call the control's own
		/// dialog.
		/// </summary>
		public AxD7Segment():
				 base("112E5017-79CE-11D5-BB68-0060976FED15")
		{
			SetAboutBoxDelegate(new AxHost.AboutBoxDelegate(AboutBox));
		}
		
		#region Properties
	
		/// <summary>
		/// DispId -501 is the standard OLE back-colour dispatch id. The value crosses COM as an
		/// OLE_COLOR and is converted to and from System.Drawing.Color.
		/// </summary>
		[
		System.ComponentModel.Browsable(true), 
		System.Runtime.InteropServices.DispId(-501), 
		System.Runtime.InteropServices.ComAliasName("System.UInt32"), 
		System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)
		]
		public override System.Drawing.Color BackColor
		{
			get {
				// Reads the COM value only when the object exists and AxHost reports its
				// properties as valid. Otherwise it returns the colour stored in the base control,
				// so reading never throws.
				if ((ocx != null) && (PropsValid()))
				{
					return AxHost.GetColorFromOleColor(ocx.BackColor);
				}
				return base.BackColor;
			}
			set {
				// The base value is stored first so the colour is kept even while ocx is null. The
				// COM object receives the converted colour only when it already exists.
				base.BackColor = value;
				if (ocx != null)
				{
					ocx.BackColor = AxHost.GetOleColorFromColor(value);
				}
			}
		}
		/// <summary>
		/// Works like BackColor, using standard dispatch id -513. The base value is set first, and
		/// the OLE conversion happens only when ocx is present.
		/// </summary>
		[
		System.ComponentModel.Browsable(true), 
		System.Runtime.InteropServices.DispId(-513), 
		System.Runtime.InteropServices.ComAliasName("System.UInt32"), 
		System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)
		]
		public override System.Drawing.Color ForeColor
		{
			get {
				if ((ocx != null) && (PropsValid()))
				{
					return AxHost.GetColorFromOleColor(ocx.ForeColor);
				}
				return base.ForeColor;
			}
			set {
				base.ForeColor = value;
				if (ocx != null)
				{
					ocx.ForeColor = AxHost.GetOleColorFromColor(value);
				}
			}
		}
		/// <summary>
		/// Unlike the colour properties, this and every later wrapped property has no fallback.
		/// Reading or writing while ocx is null throws InvalidActiveXStateException, and the
		/// exception records the property name and whether it was a get or a set.
		/// </summary>
		[
		System.Runtime.InteropServices.DispId(1), 
		System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)
		]
		public virtual bool Blink
		{
			get {
				if (ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("Blink", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return ocx.Blink;
			}
			set {
				if (ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("Blink", AxHost.ActiveXInvokeKind.PropertySet);
				}
				ocx.Blink = value;
			}
		}
		/// <summary>
		/// The enumBorder value is passed straight to and from the COM object with no validation on
		/// the managed side.
		/// </summary>
		[
		System.Runtime.InteropServices.DispId(2), 
		System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)
		]
		public virtual BelbeLia.enumBorder Border
		{
			get {
				if (ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("Border", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return ocx.Border;
			}
			set {
				if (ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("Border", AxHost.ActiveXInvokeKind.PropertySet);
				}
				ocx.Border = value;
			}
		}
		[
		System.Runtime.InteropServices.DispId(3), 
		System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)
		]
		public virtual bool Declined
		{
			get {
				if (ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("Declined", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return ocx.Declined;
			}
			set {
				if (ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("Declined", AxHost.ActiveXInvokeKind.PropertySet);
				}
				ocx.Declined = value;
			}
		}
		/// <summary>
		/// The short is forwarded unchanged. Any limit on its range can only come from the COM
		/// control.
		/// </summary>
		[
		System.Runtime.InteropServices.DispId(4), 
		System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)
		]
		public virtual short DigitAfterPoint
		{
			get {
				if (ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("DigitAfterPoint", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return ocx.DigitAfterPoint;
			}
			set {
				if (ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("DigitAfterPoint", AxHost.ActiveXInvokeKind.PropertySet);
				}
				ocx.DigitAfterPoint = value;
			}
		}
		[
		System.Runtime.InteropServices.DispId(5), 
		System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)
		]
		public virtual short DigitNumber
		{
			get {
				if (ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("DigitNumber", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return ocx.DigitNumber;
			}
			set {
				if (ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("DigitNumber", AxHost.ActiveXInvokeKind.PropertySet);
				}
				ocx.DigitNumber = value;
			}
		}
		[
		System.Runtime.InteropServices.DispId(6), 
		System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)
		]
		public virtual bool PrefixedWithZero
		{
			get {
				if (ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("PrefixedWithZero", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return ocx.PrefixedWithZero;
			}
			set {
				if (ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("PrefixedWithZero", AxHost.ActiveXInvokeKind.PropertySet);
				}
				ocx.PrefixedWithZero = value;
			}
		}
		[
		System.Runtime.InteropServices.DispId(7), 
		System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)
		]
		public virtual bool ShowUnusedSegment
		{
			get {
				if (ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("ShowUnusedSegment", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return ocx.ShowUnusedSegment;
			}
			set {
				if (ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("ShowUnusedSegment", AxHost.ActiveXInvokeKind.PropertySet);
				}
				ocx.ShowUnusedSegment = value;
			}
		}
		[
		System.Runtime.InteropServices.DispId(8), 
		System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)
		]
		public virtual bool Signed
		{
			get {
				if (ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("Signed", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return ocx.Signed;
			}
			set {
				if (ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("Signed", AxHost.ActiveXInvokeKind.PropertySet);
				}
				ocx.Signed = value;
			}
		}
		[
		System.Runtime.InteropServices.DispId(9), 
		System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)
		]
		public virtual bool TransparentBackground
		{
			get {
				if (ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("TransparentBackground", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return ocx.TransparentBackground;
			}
			set {
				if (ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("TransparentBackground", AxHost.ActiveXInvokeKind.PropertySet);
				}
				ocx.TransparentBackground = value;
			}
		}
		/// <summary>
		/// Typed as object because the COM property is a variant. Whatever the caller assigns,
		/// whether a number, a string or null, is marshalled to the control as is.
		/// </summary>
		[
		System.Runtime.InteropServices.DispId(10), 
		System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)
		]
		public virtual object Value
		{
			get {
				if (ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("Value", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return ocx.Value;
			}
			set {
				if (ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("Value", AxHost.ActiveXInvokeKind.PropertySet);
				}
				ocx.Value = value;
			}
		}
		/// <summary>
		/// LinkItem, LinkTopic, LinkTimeout and LinkMode, together with the Link methods and
		/// events, forward to the control's link members without interpreting them.
		/// </summary>
		[
		System.Runtime.InteropServices.DispId(11), 
		System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)
		]
		public virtual System.String LinkItem
		{
			get {
				if (ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("LinkItem", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return ocx.LinkItem;
			}
			set {
				if (ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("LinkItem", AxHost.ActiveXInvokeKind.PropertySet);
				}
				ocx.LinkItem = value;
			}
		}
		[
		System.Runtime.InteropServices.DispId(12), 
		System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)
		]
		public virtual System.String LinkTopic
		{
			get {
				if (ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("LinkTopic", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return ocx.LinkTopic;
			}
			set {
				if (ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("LinkTopic", AxHost.ActiveXInvokeKind.PropertySet);
				}
				ocx.LinkTopic = value;
			}
		}
		[
		System.Runtime.InteropServices.DispId(13), 
		System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)
		]
		public virtual int LinkTimeout
		{
			get {
				if (ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("LinkTimeout", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return ocx.LinkTimeout;
			}
			set {
				if (ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("LinkTimeout", AxHost.ActiveXInvokeKind.PropertySet);
				}
				ocx.LinkTimeout = value;
			}
		}
		[
		System.Runtime.InteropServices.DispId(14), 
		System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)
		]
		public virtual BelbeLia.enumLinkMode LinkMode
		{
			get {
				if (ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("LinkMode", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return ocx.LinkMode;
			}
			set {
				if (ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("LinkMode", AxHost.ActiveXInvokeKind.PropertySet);
				}
				ocx.LinkMode = value;
			}
		}
		[
		System.Runtime.InteropServices.DispId(17), 
		System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)
		]
		public virtual int UpdateInterval
		{
			get {
				if (ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("UpdateInterval", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return ocx.UpdateInterval;
			}
			set {
				if (ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("UpdateInterval", AxHost.ActiveXInvokeKind.PropertySet);
				}
				ocx.UpdateInterval = value;
			}
		}
		/// <summary>
		/// Browsable(false) hides this object-valued property from the designer's property grid. It
		/// still delegates to ocx like the others.
		/// </summary>
		[
		System.Runtime.InteropServices.DispId(18), 
		System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden), 
		System.ComponentModel.Browsable(false)
		]
		public virtual BelbeLia.TagBroker TagBroker
		{
			get {
				if (ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("TagBroker", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return ocx.TagBroker;
			}
			set {
				if (ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("TagBroker", AxHost.ActiveXInvokeKind.PropertySet);
				}
				ocx.TagBroker = value;
			}
		}
		[
		System.Runtime.InteropServices.DispId(19), 
		System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)
		]
		public virtual bool TagEnable
		{
			get {
				if (ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("TagEnable", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return ocx.TagEnable;
			}
			set {
				if (ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("TagEnable", AxHost.ActiveXInvokeKind.PropertySet);
				}
				ocx.TagEnable = value;
			}
		}
		
		#endregion
	
		#region Events
	
		/// <summary>
		/// Add and remove are marked Synchronized, so on this instance method they lock the control
		/// instance. Two threads subscribing at once cannot lose a handler through the non-atomic
		/// delegate combine.
		/// </summary>
		public event System.EventHandler Overflow
		{
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			add
			{
				OnOverflowEvent += value;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			remove
			{
				OnOverflowEvent -= value;
			}
		}
		/// <summary>
		/// The public name is ClickEvent rather than Click, so it does not replace the
		/// Control.Click event that this class inherits. The same Event suffix appears on the key
		/// and mouse events below.
		/// </summary>
		public event System.EventHandler ClickEvent
		{
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			add
			{
				ClickEventEvent += value;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			remove
			{
				ClickEventEvent -= value;
			}
		}
		public event System.EventHandler DblClick
		{
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			add
			{
				DblClickEvent += value;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			remove
			{
				DblClickEvent -= value;
			}
		}
		/// <summary>
		/// The handler type receives _DD7SegmentEvents_KeyDownEvent, whose keyCode and shift fields
		/// are copied from the COM event.
		/// </summary>
		public event _DD7SegmentEvents_KeyDownEventHandler KeyDownEvent
		{
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			add
			{
				KeyDownEventEvent += value;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			remove
			{
				KeyDownEventEvent -= value;
			}
		}
		public event _DD7SegmentEvents_KeyPressEventHandler KeyPressEvent
		{
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			add
			{
				KeyPressEventEvent += value;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			remove
			{
				KeyPressEventEvent -= value;
			}
		}
		public event _DD7SegmentEvents_KeyUpEventHandler KeyUpEvent
		{
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			add
			{
				KeyUpEventEvent += value;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			remove
			{
				KeyUpEventEvent -= value;
			}
		}
		public event _DD7SegmentEvents_MouseDownEventHandler MouseDownEvent
		{
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			add
			{
				MouseDownEventEvent += value;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			remove
			{
				MouseDownEventEvent -= value;
			}
		}
		public event _DD7SegmentEvents_MouseMoveEventHandler MouseMoveEvent
		{
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			add
			{
				MouseMoveEventEvent += value;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			remove
			{
				MouseMoveEventEvent -= value;
			}
		}
		public event _DD7SegmentEvents_MouseUpEventHandler MouseUpEvent
		{
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			add
			{
				MouseUpEventEvent += value;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			remove
			{
				MouseUpEventEvent -= value;
			}
		}
		public event System.EventHandler ReadyStateChange
		{
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			add
			{
				ReadyStateChangeEvent += value;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			remove
			{
				ReadyStateChangeEvent -= value;
			}
		}
		public event System.EventHandler LinkClose
		{
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			add
			{
				LinkCloseEvent += value;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			remove
			{
				LinkCloseEvent -= value;
			}
		}
		public event _DD7SegmentEvents_LinkErrorEventHandler LinkError
		{
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			add
			{
				LinkErrorEvent += value;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			remove
			{
				LinkErrorEvent -= value;
			}
		}
		public event System.EventHandler LinkNotify
		{
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			add
			{
				LinkNotifyEvent += value;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			remove
			{
				LinkNotifyEvent -= value;
			}
		}
		public event _DD7SegmentEvents_LinkOpenEventHandler LinkOpen
		{
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			add
			{
				LinkOpenEvent += value;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			remove
			{
				LinkOpenEvent -= value;
			}
		}
		
		#endregion

		#region Methods
		/// <summary>
		/// Forwards the call to the COM object and throws the method-invoke form of
		/// InvalidActiveXStateException when ocx is null.
		/// </summary>
		public virtual void LinkRequest()
		{
			if (ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("LinkRequest", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			ocx.LinkRequest();
		}
		/// <summary>
		/// The datatype short is passed through unchanged to the control's LinkPoke.
		/// </summary>
		public virtual void LinkPoke(short datatype)
		{
			if (ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("LinkPoke", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			ocx.LinkPoke(datatype);
		}
		/// <summary>
		/// Forwards its int argument unchanged to the COM method of the same name, with the same
		/// null check as the other methods.
		/// </summary>
		public virtual void InternalTest(int fenveVia)
		{
			if (ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("InternalTest", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			ocx.InternalTest(fenveVia);
		}
		/// <summary>
		/// Also called by AxHost through the delegate registered in the constructor. If that
		/// happens before ocx is attached, it throws like any other wrapped call.
		/// </summary>
		public virtual void AboutBox()
		{
			if (ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("AboutBox", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			ocx.AboutBox();
		}
		#endregion

		#region Interface Stuff
		
		/// <summary>
		/// AxHost calls this to hook up COM events. The multicaster is given this control so
		/// received events can be routed to its Raise methods.
		/// </summary>
		protected override void CreateSink()
		{
			try
			{
				eventMulticaster = new AxD7SegmentEventMulticaster(this);
				// Connects the sink to the control's connection point for the _DD7SegmentEvents
				// interface. Any exception is caught and discarded, so the control still works but
				// its COM events are not delivered.
				cookie = new AxHost.ConnectionPointCookie(ocx, eventMulticaster, typeof(BelbeLia._DD7SegmentEvents));
			}
			catch (System.Exception)
			{
			}
		}
		
		/// <summary>
		/// Closes the connection made in CreateSink. Exceptions are discarded, which includes the
		/// case where cookie was never assigned.
		/// </summary>
		protected override void DetachSink()
		{
			try
			{
				cookie.Disconnect();
			}
			catch (System.Exception)
			{
			}
		}
		
		/// <summary>
		/// AxHost calls this once the ActiveX object exists. The cast gives typed access to the
		/// control's members, and if GetOcx or the cast throws, ocx stays null and the wrapped
		/// members keep throwing InvalidActiveXStateException.
		/// </summary>
		protected override void AttachInterfaces()
		{
			try
			{
				ocx = (BelbeLia._DD7Segment) GetOcx();
			}
			catch (System.Exception)
			{
			}
		}
		#endregion

		#region Event Invokers
		/// <summary>
		/// The Raise methods are internal, so only code in this assembly can fire the public
		/// events. Each checks for an empty handler list first, because invoking a null delegate
		/// would throw.
		/// </summary>
		internal void RaiseOnOverflow(object sender, System.EventArgs e)
		{
			if (OnOverflowEvent != null)
				OnOverflowEvent(sender, e);
		}
		internal void RaiseOnClickEvent(object sender, System.EventArgs e)
		{
			if (ClickEventEvent != null)
				ClickEventEvent(sender, e);
		}
		internal void RaiseOnDblClick(object sender, System.EventArgs e)
		{
			if (DblClickEvent != null)
				DblClickEvent(sender, e);
		}
		/// <summary>
		/// Passes the sender and argument object through unchanged. Any changes a handler makes to
		/// its public fields stay visible to later handlers in the same list.
		/// </summary>
		internal void RaiseOnKeyDownEvent(object sender, _DD7SegmentEvents_KeyDownEvent e)
		{
			if (KeyDownEventEvent != null)
				KeyDownEventEvent(sender, e);
		}
		internal void RaiseOnKeyPressEvent(object sender, _DD7SegmentEvents_KeyPressEvent e)
		{
			if (KeyPressEventEvent != null)
				KeyPressEventEvent(sender, e);
		}
		internal void RaiseOnKeyUpEvent(object sender, _DD7SegmentEvents_KeyUpEvent e)
		{
			if (KeyUpEventEvent != null)
				KeyUpEventEvent(sender, e);
		}
		internal void RaiseOnMouseDownEvent(object sender, _DD7SegmentEvents_MouseDownEvent e)
		{
			if (MouseDownEventEvent != null)
				MouseDownEventEvent(sender, e);
		}
		internal void RaiseOnMouseMoveEvent(object sender, _DD7SegmentEvents_MouseMoveEvent e)
		{
			if (MouseMoveEventEvent != null)
				MouseMoveEventEvent(sender, e);
		}
		internal void RaiseOnMouseUpEvent(object sender, _DD7SegmentEvents_MouseUpEvent e)
		{
			if (MouseUpEventEvent != null)
				MouseUpEventEvent(sender, e);
		}
		internal void RaiseOnReadyStateChange(object sender, System.EventArgs e)
		{
			if (ReadyStateChangeEvent != null)
				ReadyStateChangeEvent(sender, e);
		}
		internal void RaiseOnLinkClose(object sender, System.EventArgs e)
		{
			if (LinkCloseEvent != null)
				LinkCloseEvent(sender, e);
		}
		/// <summary>
		/// Passes the link error argument through unchanged. When no LinkError handler is attached,
		/// the call does nothing.
		/// </summary>
		internal void RaiseOnLinkError(object sender, _DD7SegmentEvents_LinkErrorEvent e)
		{
			if (LinkErrorEvent != null)
				LinkErrorEvent(sender, e);
		}
		internal void RaiseOnLinkNotify(object sender, System.EventArgs e)
		{
			if (LinkNotifyEvent != null)
				LinkNotifyEvent(sender, e);
		}
		internal void RaiseOnLinkOpen(object sender, _DD7SegmentEvents_LinkOpenEvent e)
		{
			if (LinkOpenEvent != null)
				LinkOpenEvent(sender, e);
		}
		#endregion
	}
	/// <summary>
	/// The argument type used by the KeyDownEvent handler of AxD7Segment. It has the same shape as
	/// the Boolean key-down class above: a key code and shift state, both copied unchanged.
	/// </summary>
	public class _DD7SegmentEvents_KeyDownEvent
	{
		public short keyCode;
		public short shift;
		
		public _DD7SegmentEvents_KeyDownEvent(short keyCode, short shift)
		{
			this.keyCode = keyCode;
			this.shift = shift;
		}
	}
}
