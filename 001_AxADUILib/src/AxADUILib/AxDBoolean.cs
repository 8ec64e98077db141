/*
 * Wraps an ActiveX control, identified by its CLSID, as a Windows Forms control through AxHost.
 * Almost every property and method forwards to the COM interface stored in ocx and throws
 * InvalidActiveXStateException while that field is null. The exceptions are BackColor and Font,
 * which fall back to the inherited Control values. AxHost calls AttachInterfaces to fill ocx,
 * CreateSink to connect an event sink to the control's event interface, and DetachSink to
 * disconnect it again. Public events keep their subscribers in private delegate fields, and
 * internal RaiseOn* methods invoke those subscribers.
 */
namespace AxADUILib
{
    using BelbeLia;
    using stdole;
    using Font = System.Drawing.Font;
    using System;
    using System.ComponentModel;
    using System.Drawing;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    using System.Windows.Forms;
    
    
    /// <summary>
    /// ButtonClick is the event the designer wires up by default. The CLSID here must match the
    /// string passed to the base constructor below, because both identify the same COM class.
    /// </summary>
    [DefaultEvent("ButtonClick")]
    [ClsidAttribute("{112e5014-79ce-11d5-bb68-0060976fed15}")]
    [DesignTimeVisible(true)]
    public class AxDBoolean : AxHost
    {
        
        /// <summary>
        /// The live COM interface of the hosted control. It stays null until AttachInterfaces
        /// succeeds, and every accessor below checks it before forwarding a call.
        /// </summary>
        private BelbeLia._DDBoolean ocx;
        
        /// <summary>
        /// Sink object passed to the connection point in CreateSink. It is held here for as long as
        /// that connection exists.
        /// </summary>
        private AxDBooleanEventMulticaster eventMulticaster;
        
        /// <summary>
        /// Handle for the event connection made in CreateSink; DetachSink uses it to disconnect. It
        /// remains null if CreateSink failed before the connection was made.
        /// </summary>
        private AxHost.ConnectionPointCookie cookie;

        /// <summary>
        /// Combined delegate list behind the ButtonClick event. It is null when nobody has
        /// subscribed, and the matching RaiseOn method checks for that.
        /// </summary>
        private _DDBooleanEvents_ButtonClickEventHandler buttonClickHandler;
        
        /// <summary>
        /// Subscribers of ClickEvent; this field is separate from anything stored by the inherited
        /// Control.Click event.
        /// </summary>
        private EventHandler clickHandler;
        
        /// <summary>
        /// Subscribers of DblClick, invoked with plain EventArgs.
        /// </summary>
        private EventHandler dblClickHandler;
        
        /// <summary>
        /// Subscribers of KeyDownEvent, which carries the control's own key-down event-args type.
        /// </summary>
        private _DDBooleanEvents_KeyDownEventHandler keyDownHandler;
        
        /// <summary>
        /// Subscribers of KeyPressEvent.
        /// </summary>
        private _DDBooleanEvents_KeyPressEventHandler keyPressHandler;
        
        /// <summary>
        /// Subscribers of KeyUpEvent.
        /// </summary>
        private _DDBooleanEvents_KeyUpEventHandler keyUpHandler;
        
        /// <summary>
        /// Subscribers of MouseDownEvent, which carries the control's own mouse event-args type
        /// rather than MouseEventArgs.
        /// </summary>
        private _DDBooleanEvents_MouseDownEventHandler mouseDownHandler;
        
        /// <summary>
        /// Subscribers of MouseMoveEvent.
        /// </summary>
        private _DDBooleanEvents_MouseMoveEventHandler mouseMoveHandler;
        
        /// <summary>
        /// Subscribers of MouseUpEvent.
        /// </summary>
        private _DDBooleanEvents_MouseUpEventHandler mouseUpHandler;
        
        /// <summary>
        /// Subscribers of ReadyStateChange.
        /// </summary>
        private EventHandler readyStateChangeHandler;
        
        /// <summary>
        /// Subscribers of LinkClose, which takes no event-specific data.
        /// </summary>
        private EventHandler linkCloseHandler;
        
        /// <summary>
        /// Subscribers of LinkNotify.
        /// </summary>
        private EventHandler linkNotifyHandler;
        
        /// <summary>
        /// Subscribers of LinkOpen, invoked with the control's own event-args type.
        /// </summary>
        private _DDBooleanEvents_LinkOpenEventHandler linkOpenHandler;
        
        /// <summary>
        /// Subscribers of LinkError, invoked with the control's own event-args type.
        /// </summary>
        private _DDBooleanEvents_LinkErrorEventHandler linkErrorHandler;
        
        /// <summary>
        /// Passes the CLSID to AxHost, which uses it to create the COM object when the control's
        /// handle is created. Constructing this class does not yet touch ocx.
        /// </summary>
        public AxDBoolean() : 
                base("112e5014-79ce-11d5-bb68-0060976fed15")
        {
            // Registers AboutBox so AxHost can offer it as the control's about action. If the COM
            // object has not been attached, AboutBox itself throws.
            SetAboutBoxDelegate(new AboutBoxDelegate(AboutBox));
        }
        
        /// <summary>
        /// Hidden from designer serialization, so no designer code is generated for Caption. Each
        /// get or set goes straight to the live control.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(-518)]
        public virtual string Caption
        {
            get
            {
                // Before the COM object is attached there is nothing to read from. The exception
                // names the property and the kind of access, so the caller can tell which call
                // came too early.
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("Caption", AxHost.ActiveXInvokeKind.PropertyGet);
                }
// The string is returned exactly as the control reports it; there is no caching on the .NET side.
return this.ocx.Caption;
            }
            set
            {
                // Writes follow the same rule as reads: without an attached control the value is
                // rejected, not stored for later.
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("Caption", AxHost.ActiveXInvokeKind.PropertySet);
                }
#pragma warning disable CS0252
                this.ocx.Caption = value;
#pragma warning restore CS0252
            }
        }
        
        /// <summary>
        /// Overrides Control.BackColor and stays visible in the property grid. Unlike the
        /// control-specific properties, it never throws when ocx is null.
        /// </summary>
        [BrowsableAttribute(true)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(-501)]
        [ComAliasName("System.UInt32")]
        public override Color BackColor
        {
            get
            {
                // The native colour is read only when the control is attached and AxHost reports
                // its property state as valid. In every other case the inherited Control value is
                // returned.
                if (((this.ocx != null) 
                            && this.PropsValid()))
                {
                    // Converts the control's OLE colour number into a Color. For example, the OLE
                    // value 255 (0x000000FF, laid out as 0x00BBGGRR) comes back as red.
                    return GetColorFromOleColor(this.ocx.BackColor);
                }
                return base.BackColor;
            }
            set
            {
                // The inherited value is set first, before the null check. A colour assigned
                // before the control exists is therefore kept and returned by the getter's
                // fallback.
                base.BackColor = value;
                if ((this.ocx != null))
                {
                    // Forwards the change only when the control is attached, converting back to an
                    // OLE colour; Color.Red, for instance, becomes 255.
                    this.ocx.BackColor = GetOleColorFromColor(value);
                }
            }
        }
        
        /// <summary>
        /// Overrides Control.Font with the same fallback pattern as BackColor. In this file, Font
        /// means System.Drawing.Font through the using alias.
        /// </summary>
        [BrowsableAttribute(true)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(-512)]
        [ComAliasName("stdole.StdFont")]
        public override Font Font
        {
            get
            {
                // Native font is used only when the control is attached and its property state is
                // valid; otherwise the inherited font is used.
                if (((this.ocx != null) 
                            && this.PropsValid()))
                {
                    // GetFontFromIFont turns the control's COM font object into a
                    // System.Drawing.Font.
                    return ((Font)(GetFontFromIFont(this.ocx.Font)));
                }
                return base.Font;
            }
            set
            {
                // Stored on the base first, so a font set before the control exists is still
                // returned by the getter's fallback.
                base.Font = value;
                if ((this.ocx != null))
                {
#pragma warning disable CS0252
                    // The converted COM font is cast to StdFont because the interface property is
                    // typed that way.
                    this.ocx.Font = ((StdFont)(GetIFontFromFont(value)));
#pragma warning restore CS0252
                }
            }
        }
        
        /// <summary>
        /// A colour property the control defines itself. Unlike BackColor it has no fallback value
        /// and throws while ocx is null.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(1)]
        [ComAliasName("System.UInt32")]
        public virtual Color CaptionColor
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("CaptionColor", AxHost.ActiveXInvokeKind.PropertyGet);
                }
// Converted from the control's OLE colour on every read, so the Color returned reflects the
// control's current value.
return GetColorFromOleColor(this.ocx.CaptionColor);
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("CaptionColor", AxHost.ActiveXInvokeKind.PropertySet);
                }
#pragma warning disable CS0252
                // Converted to an OLE colour on every write; the Color itself is never stored on
                // the .NET side.
                this.ocx.CaptionColor = GetOleColorFromColor(value);
#pragma warning restore CS0252
            }
        }
        
        /// <summary>
        /// An int property passed straight through, with no range check in this wrapper. Any limits
        /// are left to the control.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(2)]
        public virtual int Distance
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("Distance", AxHost.ActiveXInvokeKind.PropertyGet);
                }
// Returned as the control reports it.
return this.ocx.Distance;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("Distance", AxHost.ActiveXInvokeKind.PropertySet);
                }
#pragma warning disable CS0252
                this.ocx.Distance = value;
#pragma warning restore CS0252
            }
        }
        
        /// <summary>
        /// Uses an enumeration type declared by the control's type library, so only values of that
        /// enum type can be passed.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(3)]
        public virtual BelbeLia.enumDirection Orientation
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("Orientation", AxHost.ActiveXInvokeKind.PropertyGet);
                }
// The enum value is passed through without conversion.
return this.ocx.Orientation;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("Orientation", AxHost.ActiveXInvokeKind.PropertySet);
                }
#pragma warning disable CS0252
                this.ocx.Orientation = value;
#pragma warning restore CS0252
            }
        }
        
        /// <summary>
        /// A short passed through without a range check here; an out-of-range value reaches the
        /// control unchanged.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(4)]
        public virtual short Style
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("Style", AxHost.ActiveXInvokeKind.PropertyGet);
                }
return this.ocx.Style;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("Style", AxHost.ActiveXInvokeKind.PropertySet);
                }
#pragma warning disable CS0252
                this.ocx.Style = value;
#pragma warning restore CS0252
            }
        }
        
        /// <summary>
        /// Uses the same enumeration type as Orientation but is a separate property of the control.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(5)]
        public virtual BelbeLia.enumDirection SwitchOrientation
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("SwitchOrientation", AxHost.ActiveXInvokeKind.PropertyGet);
                }
// Returned without conversion.
return this.ocx.SwitchOrientation;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("SwitchOrientation", AxHost.ActiveXInvokeKind.PropertySet);
                }
#pragma warning disable CS0252
                this.ocx.SwitchOrientation = value;
#pragma warning restore CS0252
            }
        }
        
        /// <summary>
        /// Another OLE colour property, converted in both directions like CaptionColor.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(6)]
        [ComAliasName("System.UInt32")]
        public virtual Color TextColor
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("TextColor", AxHost.ActiveXInvokeKind.PropertyGet);
                }
// Read result converted from OLE colour to Color.
return GetColorFromOleColor(this.ocx.TextColor);
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("TextColor", AxHost.ActiveXInvokeKind.PropertySet);
                }
#pragma warning disable CS0252
                // Written value converted from Color to OLE colour.
                this.ocx.TextColor = GetOleColorFromColor(value);
#pragma warning restore CS0252
            }
        }
        
        /// <summary>
        /// A short forwarded as is; the wrapper applies no range check.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(7)]
        public virtual short ButtonNum
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("ButtonNum", AxHost.ActiveXInvokeKind.PropertyGet);
                }
return this.ocx.ButtonNum;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("ButtonNum", AxHost.ActiveXInvokeKind.PropertySet);
                }
#pragma warning disable CS0252
                this.ocx.ButtonNum = value;
#pragma warning restore CS0252
            }
        }
        
        /// <summary>
        /// A bool forwarded as is.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(8)]
        public virtual bool StateText
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("StateText", AxHost.ActiveXInvokeKind.PropertyGet);
                }
return this.ocx.StateText;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("StateText", AxHost.ActiveXInvokeKind.PropertySet);
                }
#pragma warning disable CS0252
                this.ocx.StateText = value;
#pragma warning restore CS0252
            }
        }
        
        /// <summary>
        /// Another bool forwarded without change.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(9)]
        public virtual bool IndexText
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("IndexText", AxHost.ActiveXInvokeKind.PropertyGet);
                }
return this.ocx.IndexText;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("IndexText", AxHost.ActiveXInvokeKind.PropertySet);
                }
#pragma warning disable CS0252
                this.ocx.IndexText = value;
#pragma warning restore CS0252
            }
        }
        
        /// <summary>
        /// A short forwarded as is, with any limits left to the control.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(10)]
        public virtual short IndexPosition
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("IndexPosition", AxHost.ActiveXInvokeKind.PropertyGet);
                }
return this.ocx.IndexPosition;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("IndexPosition", AxHost.ActiveXInvokeKind.PropertySet);
                }
#pragma warning disable CS0252
                this.ocx.IndexPosition = value;
#pragma warning restore CS0252
            }
        }
        
        /// <summary>
        /// Uses an enumeration from the control's type library.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(11)]
        public virtual BelbeLia.enumCtrlMode ControlMode
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("ControlMode", AxHost.ActiveXInvokeKind.PropertyGet);
                }
return this.ocx.ControlMode;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("ControlMode", AxHost.ActiveXInvokeKind.PropertySet);
                }
#pragma warning disable CS0252
                this.ocx.ControlMode = value;
#pragma warning restore CS0252
            }
        }
        
        /// <summary>
        /// Uses an enumeration from the control's type library.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(12)]
        public virtual BelbeLia.enumIndexDir IndexSequence
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("IndexSequence", AxHost.ActiveXInvokeKind.PropertyGet);
                }
return this.ocx.IndexSequence;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("IndexSequence", AxHost.ActiveXInvokeKind.PropertySet);
                }
#pragma warning disable CS0252
                this.ocx.IndexSequence = value;
#pragma warning restore CS0252
            }
        }
        
        /// <summary>
        /// A bool forwarded without change.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(13)]
        public virtual bool RadioButton
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("RadioButton", AxHost.ActiveXInvokeKind.PropertyGet);
                }
return this.ocx.RadioButton;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("RadioButton", AxHost.ActiveXInvokeKind.PropertySet);
                }
#pragma warning disable CS0252
                this.ocx.RadioButton = value;
#pragma warning restore CS0252
            }
        }
        
        /// <summary>
        /// String property, forwarded unchanged in both directions.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(14)]
        public virtual string OnText
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("OnText", AxHost.ActiveXInvokeKind.PropertyGet);
                }
return this.ocx.OnText;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("OnText", AxHost.ActiveXInvokeKind.PropertySet);
                }
#pragma warning disable CS0252
                this.ocx.OnText = value;
#pragma warning restore CS0252
            }
        }
        
        /// <summary>
        /// String property that pairs with OnText and is forwarded the same way.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(15)]
        public virtual string OffText
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("OffText", AxHost.ActiveXInvokeKind.PropertyGet);
                }
return this.ocx.OffText;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("OffText", AxHost.ActiveXInvokeKind.PropertySet);
                }
#pragma warning disable CS0252
                this.ocx.OffText = value;
#pragma warning restore CS0252
            }
        }
        
        /// <summary>
        /// OLE colour property, converted in both directions.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(16)]
        [ComAliasName("System.UInt32")]
        public virtual Color OnTextColor
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("OnTextColor", AxHost.ActiveXInvokeKind.PropertyGet);
                }
// Converted on each read.
return GetColorFromOleColor(this.ocx.OnTextColor);
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("OnTextColor", AxHost.ActiveXInvokeKind.PropertySet);
                }
#pragma warning disable CS0252
                // Converted on each write.
                this.ocx.OnTextColor = GetOleColorFromColor(value);
#pragma warning restore CS0252
            }
        }
        
        /// <summary>
        /// OLE colour property, converted in both directions like OnTextColor.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(17)]
        [ComAliasName("System.UInt32")]
        public virtual Color OffTextColor
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("OffTextColor", AxHost.ActiveXInvokeKind.PropertyGet);
                }
return GetColorFromOleColor(this.ocx.OffTextColor);
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("OffTextColor", AxHost.ActiveXInvokeKind.PropertySet);
                }
#pragma warning disable CS0252
                this.ocx.OffTextColor = GetOleColorFromColor(value);
#pragma warning restore CS0252
            }
        }
        
        /// <summary>
        /// Uses an enumeration from the control's type library.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(18)]
        public virtual BelbeLia.enumBackStyle BackStyle
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("BackStyle", AxHost.ActiveXInvokeKind.PropertyGet);
                }
return this.ocx.BackStyle;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("BackStyle", AxHost.ActiveXInvokeKind.PropertySet);
                }
#pragma warning disable CS0252
                this.ocx.BackStyle = value;
#pragma warning restore CS0252
            }
        }
        
        /// <summary>
        /// OLE colour property, converted in both directions.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(19)]
        [ComAliasName("System.UInt32")]
        public virtual Color TopColor
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("TopColor", AxHost.ActiveXInvokeKind.PropertyGet);
                }
return GetColorFromOleColor(this.ocx.TopColor);
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("TopColor", AxHost.ActiveXInvokeKind.PropertySet);
                }
#pragma warning disable CS0252
                this.ocx.TopColor = GetOleColorFromColor(value);
#pragma warning restore CS0252
            }
        }
        
        /// <summary>
        /// Typed as object, so whatever variant the control returns is handed back without
        /// conversion or validation.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(20)]
        public virtual object Value
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("Value", AxHost.ActiveXInvokeKind.PropertyGet);
                }
// The result may be of any type the control chooses; callers must check or cast it themselves.
return this.ocx.Value;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("Value", AxHost.ActiveXInvokeKind.PropertySet);
                }
#pragma warning disable CS0252
                // The object is handed to the control as is; this wrapper does no type checking.
                this.ocx.Value = value;
#pragma warning restore CS0252
            }
        }
        
        /// <summary>
        /// A control font property. Reads and writes use the same conversions as Font, but there is
        /// no fallback and it throws while ocx is null.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(21)]
        [ComAliasName("stdole.StdFont")]
        public virtual Font OnFont
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("OnFont", AxHost.ActiveXInvokeKind.PropertyGet);
                }
// Converted from the control's COM font object to a System.Drawing.Font on each read.
return ((Font)(GetFontFromIFont(this.ocx.OnFont)));
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("OnFont", AxHost.ActiveXInvokeKind.PropertySet);
                }
#pragma warning disable CS0252
                // Converted to a COM font and cast to StdFont for the interface on each write.
                this.ocx.OnFont = ((StdFont)(GetIFontFromFont(value)));
#pragma warning restore CS0252
            }
        }
        
        /// <summary>
        /// Same conversions and rules as OnFont.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(22)]
        [ComAliasName("stdole.StdFont")]
        public virtual Font OffFont
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("OffFont", AxHost.ActiveXInvokeKind.PropertyGet);
                }
// Converted on each read.
return ((Font)(GetFontFromIFont(this.ocx.OffFont)));
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("OffFont", AxHost.ActiveXInvokeKind.PropertySet);
                }
#pragma warning disable CS0252
                // Converted and cast on each write.
                this.ocx.OffFont = ((StdFont)(GetIFontFromFont(value)));
#pragma warning restore CS0252
            }
        }
        
        /// <summary>
        /// String property forwarded unchanged in both directions.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(23)]
        public virtual string LinkItem
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("LinkItem", AxHost.ActiveXInvokeKind.PropertyGet);
                }
return this.ocx.LinkItem;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("LinkItem", AxHost.ActiveXInvokeKind.PropertySet);
                }
#pragma warning disable CS0252
                this.ocx.LinkItem = value;
#pragma warning restore CS0252
            }
        }
        
        /// <summary>
        /// Uses an enumeration from the control's type library.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(24)]
        public virtual BelbeLia.enumLinkMode LinkMode
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("LinkMode", AxHost.ActiveXInvokeKind.PropertyGet);
                }
return this.ocx.LinkMode;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("LinkMode", AxHost.ActiveXInvokeKind.PropertySet);
                }
#pragma warning disable CS0252
                this.ocx.LinkMode = value;
#pragma warning restore CS0252
            }
        }
        
        /// <summary>
        /// An int forwarded without a range check.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(25)]
        public virtual int LinkTimeout
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("LinkTimeout", AxHost.ActiveXInvokeKind.PropertyGet);
                }
return this.ocx.LinkTimeout;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("LinkTimeout", AxHost.ActiveXInvokeKind.PropertySet);
                }
#pragma warning disable CS0252
                this.ocx.LinkTimeout = value;
#pragma warning restore CS0252
            }
        }
        
        /// <summary>
        /// String property forwarded unchanged.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(26)]
        public virtual string LinkTopic
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("LinkTopic", AxHost.ActiveXInvokeKind.PropertyGet);
                }
return this.ocx.LinkTopic;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("LinkTopic", AxHost.ActiveXInvokeKind.PropertySet);
                }
#pragma warning disable CS0252
                this.ocx.LinkTopic = value;
#pragma warning restore CS0252
            }
        }
        
        /// <summary>
        /// An int forwarded without a range check. Its DispId is 31, so the ids in this class are
        /// not contiguous.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(31)]
        public virtual int UpdateInterval
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("UpdateInterval", AxHost.ActiveXInvokeKind.PropertyGet);
                }
return this.ocx.UpdateInterval;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("UpdateInterval", AxHost.ActiveXInvokeKind.PropertySet);
                }
#pragma warning disable CS0252
                this.ocx.UpdateInterval = value;
#pragma warning restore CS0252
            }
        }
        
        /// <summary>
        /// Hidden from the property grid as well as from designer serialization, so it can only be
        /// set in code.
        /// </summary>
        [BrowsableAttribute(false)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(32)]
        public virtual BelbeLia.TagBroker TagBroker
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("TagBroker", AxHost.ActiveXInvokeKind.PropertyGet);
                }
// Returns the object the control hands back, typed by the control's library.
return this.ocx.TagBroker;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("TagBroker", AxHost.ActiveXInvokeKind.PropertySet);
                }
#pragma warning disable CS0252
                // The object is handed to the control as is.
                this.ocx.TagBroker = value;
#pragma warning restore CS0252
            }
        }
        
        /// <summary>
        /// A bool forwarded without change.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(33)]
        public virtual bool TagEnable
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("TagEnable", AxHost.ActiveXInvokeKind.PropertyGet);
                }
return this.ocx.TagEnable;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("TagEnable", AxHost.ActiveXInvokeKind.PropertySet);
                }
#pragma warning disable CS0252
                this.ocx.TagEnable = value;
#pragma warning restore CS0252
            }
        }
        
        /// <summary>
        /// Custom add and remove accessors keep subscribers in buttonClickHandler. Because the
        /// accessors are Synchronized, they lock on this instance, so concurrent subscribe and
        /// unsubscribe calls cannot overwrite each other's update.
        /// </summary>
        public event _DDBooleanEvents_ButtonClickEventHandler ButtonClick
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                // Delegate.Combine with a null list returns the new handler itself. Adding the
                // same handler twice stores it twice, and it then runs twice per event.
                this.buttonClickHandler = ((_DDBooleanEvents_ButtonClickEventHandler)(System.Delegate.Combine(this.buttonClickHandler, value)));
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                // Delegate.Remove takes out the last matching occurrence and leaves the list
                // unchanged if the handler is absent. Removing the only handler sets the field
                // back to null.
                this.buttonClickHandler = ((_DDBooleanEvents_ButtonClickEventHandler)(System.Delegate.Remove(this.buttonClickHandler, value)));
            }
        }
        
        /// <summary>
        /// This event is distinct from the inherited Control.Click. Subscribing to one does not
        /// subscribe to the other, and RaiseOnClickEvent invokes only this list.
        /// </summary>
        public event EventHandler ClickEvent
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                this.clickHandler = ((EventHandler)(System.Delegate.Combine(this.clickHandler, value)));
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                this.clickHandler = ((EventHandler)(System.Delegate.Remove(this.clickHandler, value)));
            }
        }
        
        /// <summary>
        /// Stores DblClick subscribers with the same synchronized combine and remove pattern.
        /// </summary>
        public event EventHandler DblClick
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                this.dblClickHandler = ((EventHandler)(System.Delegate.Combine(this.dblClickHandler, value)));
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                this.dblClickHandler = ((EventHandler)(System.Delegate.Remove(this.dblClickHandler, value)));
            }
        }
        
        /// <summary>
        /// Distinct from Control.KeyDown, and its handlers receive the control's own event-args
        /// type.
        /// </summary>
        public event _DDBooleanEvents_KeyDownEventHandler KeyDownEvent
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                this.keyDownHandler = ((_DDBooleanEvents_KeyDownEventHandler)(System.Delegate.Combine(this.keyDownHandler, value)));
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                this.keyDownHandler = ((_DDBooleanEvents_KeyDownEventHandler)(System.Delegate.Remove(this.keyDownHandler, value)));
            }
        }
        
        /// <summary>
        /// Distinct from Control.KeyPress; the handlers get the control's own event-args type.
        /// </summary>
        public event _DDBooleanEvents_KeyPressEventHandler KeyPressEvent
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                this.keyPressHandler = ((_DDBooleanEvents_KeyPressEventHandler)(System.Delegate.Combine(this.keyPressHandler, value)));
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                this.keyPressHandler = ((_DDBooleanEvents_KeyPressEventHandler)(System.Delegate.Remove(this.keyPressHandler, value)));
            }
        }
        
        /// <summary>
        /// Distinct from Control.KeyUp.
        /// </summary>
        public event _DDBooleanEvents_KeyUpEventHandler KeyUpEvent
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                this.keyUpHandler = ((_DDBooleanEvents_KeyUpEventHandler)(System.Delegate.Combine(this.keyUpHandler, value)));
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                this.keyUpHandler = ((_DDBooleanEvents_KeyUpEventHandler)(System.Delegate.Remove(this.keyUpHandler, value)));
            }
        }
        
        /// <summary>
        /// Distinct from Control.MouseDown; handlers receive the control's own event data, not
        /// MouseEventArgs.
        /// </summary>
        public event _DDBooleanEvents_MouseDownEventHandler MouseDownEvent
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                this.mouseDownHandler = ((_DDBooleanEvents_MouseDownEventHandler)(System.Delegate.Combine(this.mouseDownHandler, value)));
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                this.mouseDownHandler = ((_DDBooleanEvents_MouseDownEventHandler)(System.Delegate.Remove(this.mouseDownHandler, value)));
            }
        }
        
        /// <summary>
        /// Distinct from Control.MouseMove.
        /// </summary>
        public event _DDBooleanEvents_MouseMoveEventHandler MouseMoveEvent
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                this.mouseMoveHandler = ((_DDBooleanEvents_MouseMoveEventHandler)(System.Delegate.Combine(this.mouseMoveHandler, value)));
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                this.mouseMoveHandler = ((_DDBooleanEvents_MouseMoveEventHandler)(System.Delegate.Remove(this.mouseMoveHandler, value)));
            }
        }
        
        /// <summary>
        /// Distinct from Control.MouseUp.
        /// </summary>
        public event _DDBooleanEvents_MouseUpEventHandler MouseUpEvent
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                this.mouseUpHandler = ((_DDBooleanEvents_MouseUpEventHandler)(System.Delegate.Combine(this.mouseUpHandler, value)));
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                this.mouseUpHandler = ((_DDBooleanEvents_MouseUpEventHandler)(System.Delegate.Remove(this.mouseUpHandler, value)));
            }
        }
        
        /// <summary>
        /// Stores ReadyStateChange subscribers, which take plain EventArgs.
        /// </summary>
        public event EventHandler ReadyStateChange
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                this.readyStateChangeHandler = ((EventHandler)(System.Delegate.Combine(this.readyStateChangeHandler, value)));
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                this.readyStateChangeHandler = ((EventHandler)(System.Delegate.Remove(this.readyStateChangeHandler, value)));
            }
        }
        
        /// <summary>
        /// Stores LinkClose subscribers, which take plain EventArgs.
        /// </summary>
        public event EventHandler LinkClose
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                this.linkCloseHandler = ((EventHandler)(System.Delegate.Combine(this.linkCloseHandler, value)));
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                this.linkCloseHandler = ((EventHandler)(System.Delegate.Remove(this.linkCloseHandler, value)));
            }
        }
        
        /// <summary>
        /// Stores LinkNotify subscribers, which take plain EventArgs.
        /// </summary>
        public event EventHandler LinkNotify
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                this.linkNotifyHandler = ((EventHandler)(System.Delegate.Combine(this.linkNotifyHandler, value)));
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                this.linkNotifyHandler = ((EventHandler)(System.Delegate.Remove(this.linkNotifyHandler, value)));
            }
        }
        
        /// <summary>
        /// Stores LinkOpen subscribers, which take the control's own event-args type.
        /// </summary>
        public event _DDBooleanEvents_LinkOpenEventHandler LinkOpen
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                this.linkOpenHandler = ((_DDBooleanEvents_LinkOpenEventHandler)(System.Delegate.Combine(this.linkOpenHandler, value)));
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                this.linkOpenHandler = ((_DDBooleanEvents_LinkOpenEventHandler)(System.Delegate.Remove(this.linkOpenHandler, value)));
            }
        }
        
        /// <summary>
        /// Stores LinkError subscribers, which take the control's own event-args type.
        /// </summary>
        public event _DDBooleanEvents_LinkErrorEventHandler LinkError
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                this.linkErrorHandler = ((_DDBooleanEvents_LinkErrorEventHandler)(System.Delegate.Combine(this.linkErrorHandler, value)));
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                this.linkErrorHandler = ((_DDBooleanEvents_LinkErrorEventHandler)(System.Delegate.Remove(this.linkErrorHandler, value)));
            }
        }
        
        /// <summary>
        /// Forwards both shorts to the control unchanged. The wrapper does no bounds check on
        /// index, so any limits are enforced, or not, by the control.
        /// </summary>
        public virtual void SetState(short index, short state)
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("SetState", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // Passed straight to the COM method; any failure the control reports surfaces as an
            // exception from this call.
            this.ocx.SetState(index, state);
        }
        
        /// <summary>
        /// Returns whatever short the control reports for the given index; the wrapper does not
        /// cache it.
        /// </summary>
        public virtual short GetState(short index)
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("GetState", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetState(index);
        }
        
        /// <summary>
        /// Forwards a call with no arguments. The exception uses MethodInvoke as its kind, which
        /// tells it apart from a property access.
        /// </summary>
        public virtual void LinkRequest()
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("LinkRequest", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.LinkRequest();
        }
        
        /// <summary>
        /// The short argument goes to the control unchanged.
        /// </summary>
        public virtual void LinkPoke(short datatype)
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("LinkPoke", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.LinkPoke(datatype);
        }
        
        /// <summary>
        /// Forwards the int argument unchanged to the control's method of the same name.
        /// </summary>
        public virtual void InternalTest(int aDLINK)
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("InternalTest", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.InternalTest(aDLINK);
        }
        
        /// <summary>
        /// Also reached through the delegate registered in the constructor. It throws if called
        /// before the control is attached.
        /// </summary>
        public virtual void AboutBox()
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("AboutBox", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.AboutBox();
        }
        
        /// <summary>
        /// Called by AxHost to start receiving the control's events. It relies on ocx already being
        /// set, because ocx is the connection source.
        /// </summary>
        protected override void CreateSink()
        {
            try
            {
                // The multicaster gets a reference to this wrapper. It is the object handed to the
                // connection point as the sink for the control's event interface.
                this.eventMulticaster = new AxDBooleanEventMulticaster(this);
                // Connects the sink to the control's _DDBooleanEvents connection point. The
                // returned cookie is what DetachSink later needs to disconnect.
                this.cookie = new AxHost.ConnectionPointCookie(this.ocx, this.eventMulticaster, typeof(_DDBooleanEvents));
            }
            catch (System.Exception exc)
            {
                // A connection failure is only written to debug output. The control stays usable,
                // but none of its events reach the .NET subscribers.
                System.Diagnostics.Debug.WriteLine(("Exception occurred trying to making the connection. HResult:" 
                                + exc.ToString()));
            }
        }
        
        /// <summary>
        /// Called by AxHost to stop event delivery by disconnecting the sink registered in
        /// CreateSink.
        /// </summary>
        protected override void DetachSink()
        {
            try
            {
                // If CreateSink never set cookie, this dereference throws. The exception lands in
                // the catch below and is only logged.
                this.cookie.Disconnect();
            }
            catch (System.Exception exc)
            {
                // Disconnect errors are swallowed after logging, so teardown carries on either
                // way.
                System.Diagnostics.Debug.WriteLine(("Exception occured trying to release the connection HResult:" 
                                + exc.ToString()));
            }
        }
        
        /// <summary>
        /// Called by AxHost once the COM object exists, to fetch the typed interface that every
        /// forwarding member uses.
        /// </summary>
        protected override void AttachInterfaces()
        {
            try
            {
                // GetOcx returns the underlying COM object. The cast fails if that object does not
                // implement _DDBoolean.
                this.ocx = ((BelbeLia._DDBoolean)(this.GetOcx()));
            }
            catch (System.Exception exc)
            {
                // If the cast fails, ocx stays null. Every control-specific member then throws
                // InvalidActiveXStateException, while BackColor and Font fall back to their
                // inherited values.
                System.Diagnostics.Debug.WriteLine(("Exception occurred in ocx_attach. HResult:" 
                                + exc.Message));
            }
        }
        
        /// <summary>
        /// Internal entry point that passes a ButtonClick occurrence to subscribers; nothing in
        /// this class calls it. With no subscribers it does nothing.
        /// </summary>
        internal void RaiseOnButtonClick(object sender, _DDBooleanEvents_ButtonClickEvent e)
        {
            if ((this.buttonClickHandler != null))
            {
                // Invokes every subscriber in the order they were added, with the sender and event
                // data passed through unchanged. An exception from one handler stops the rest.
                this.buttonClickHandler(sender, e);
            }
        }
        
        /// <summary>
        /// Passes a click to ClickEvent subscribers only, not to handlers of the inherited
        /// Control.Click.
        /// </summary>
        internal void RaiseOnClickEvent(object sender, System.EventArgs e)
        {
            if ((this.clickHandler != null))
            {
                this.clickHandler(sender, e);
            }
        }
        
        /// <summary>
        /// Does nothing when DblClick has no subscribers.
        /// </summary>
        internal void RaiseOnDblClick(object sender, System.EventArgs e)
        {
            if ((this.dblClickHandler != null))
            {
                this.dblClickHandler(sender, e);
            }
        }
        
        /// <summary>
        /// Passes the control's key-down data through unchanged.
        /// </summary>
        internal void RaiseOnKeyDownEvent(object sender, _DDBooleanEvents_KeyDownEvent e)
        {
            if ((this.keyDownHandler != null))
            {
                this.keyDownHandler(sender, e);
            }
        }
        
        /// <summary>
        /// Passes the control's key-press data through unchanged.
        /// </summary>
        internal void RaiseOnKeyPressEvent(object sender, _DDBooleanEvents_KeyPressEvent e)
        {
            if ((this.keyPressHandler != null))
            {
                this.keyPressHandler(sender, e);
            }
        }
        
        /// <summary>
        /// Passes the control's key-up data through unchanged.
        /// </summary>
        internal void RaiseOnKeyUpEvent(object sender, _DDBooleanEvents_KeyUpEvent e)
        {
            if ((this.keyUpHandler != null))
            {
                this.keyUpHandler(sender, e);
            }
        }
        
        /// <summary>
        /// Passes the control's mouse-down data through unchanged.
        /// </summary>
        internal void RaiseOnMouseDownEvent(object sender, _DDBooleanEvents_MouseDownEvent e)
        {
            if ((this.mouseDownHandler != null))
            {
                this.mouseDownHandler(sender, e);
            }
        }
        
        /// <summary>
        /// Passes the control's mouse-move data through unchanged; this can fire many times in a
        /// row.
        /// </summary>
        internal void RaiseOnMouseMoveEvent(object sender, _DDBooleanEvents_MouseMoveEvent e)
        {
            if ((this.mouseMoveHandler != null))
            {
                this.mouseMoveHandler(sender, e);
            }
        }
        
        /// <summary>
        /// Passes the control's mouse-up data through unchanged.
        /// </summary>
        internal void RaiseOnMouseUpEvent(object sender, _DDBooleanEvents_MouseUpEvent e)
        {
            if ((this.mouseUpHandler != null))
            {
                this.mouseUpHandler(sender, e);
            }
        }
        
        /// <summary>
        /// Does nothing when ReadyStateChange has no subscribers.
        /// </summary>
        internal void RaiseOnReadyStateChange(object sender, System.EventArgs e)
        {
            if ((this.readyStateChangeHandler != null))
            {
                this.readyStateChangeHandler(sender, e);
            }
        }
        
        /// <summary>
        /// Does nothing when LinkClose has no subscribers.
        /// </summary>
        internal void RaiseOnLinkClose(object sender, System.EventArgs e)
        {
            if ((this.linkCloseHandler != null))
            {
                this.linkCloseHandler(sender, e);
            }
        }
        
        /// <summary>
        /// Does nothing when LinkNotify has no subscribers.
        /// </summary>
        internal void RaiseOnLinkNotify(object sender, System.EventArgs e)
        {
            if ((this.linkNotifyHandler != null))
            {
                this.linkNotifyHandler(sender, e);
            }
        }
        
        /// <summary>
        /// Passes the control's LinkOpen data through unchanged.
        /// </summary>
        internal void RaiseOnLinkOpen(object sender, _DDBooleanEvents_LinkOpenEvent e)
        {
            if ((this.linkOpenHandler != null))
            {
                this.linkOpenHandler(sender, e);
            }
        }
        
        /// <summary>
        /// Passes the control's LinkError data through unchanged.
        /// </summary>
        internal void RaiseOnLinkError(object sender, _DDBooleanEvents_LinkErrorEvent e)
        {
            if ((this.linkErrorHandler != null))
            {
                this.linkErrorHandler(sender, e);
            }
        }
    }
}
