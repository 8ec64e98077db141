/*
 * Declares the COM-facing surface of several controls: dispatch interfaces that list each property
 * with its dispatch ID, and coclass members marked extern and InternalCall, whose bodies the
 * runtime supplies by forwarding each call to the COM object. A late-bound call finds a member by
 * its DispId alone, so each number must equal the one the control exposes for that property.
 * Colours are unsigned 32-bit values tagged as OLE_COLOR, and fonts are stdole.StdFont objects.
 * Each Value is typed object, so any VARIANT the control holds passes through.
 */
namespace BelbeLia
{
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    /// <summary>
    /// Properties of the boolean indicator, by the DispIds its wrapper AxDBoolean declares. Colours are OLE_COLOR values.
    /// </summary>
    public partial interface _DDBoolean
    {
        /// <summary>
        /// Negative IDs are the standard OLE stock-property DISPIDs: -518 is caption, -501 back
        /// colour, -512 font and -513 fore colour.
        /// </summary>
        [DispId(-518)]
        string Caption { get; set; }
        /// <summary>
        /// With the high bit clear, an OLE_COLOR holds RGB as 0x00BBGGRR, so pure red is 0x000000FF
        /// and pure blue is 0x00FF0000; with the high bit set, the low bits select a system colour.
        /// Using uint keeps values from 0x80000000 up positive instead of wrapping to a negative
        /// int.
        /// </summary>
        [DispId(-501), ComAliasName("stdole.OLE_COLOR")]
        uint BackColor { get; set; }
        [DispId(-512)]
        stdole.StdFont Font { get; set; }
        [DispId(1), ComAliasName("stdole.OLE_COLOR")]
        uint CaptionColor { get; set; }
        [DispId(2)]
        int Distance { get; set; }
        /// <summary>
        /// Orientation and SwitchOrientation share the enumDirection type, so any value valid for
        /// one can be assigned to the other.
        /// </summary>
        [DispId(3)]
        enumDirection Orientation { get; set; }
        /// <summary>
        /// Style, ButtonNum and IndexPosition are 16-bit shorts, so assigning an int variable needs
        /// an explicit cast. An unchecked cast of a value above 32767 wraps, with 32768 becoming
        /// -32768.
        /// </summary>
        [DispId(4)]
        short Style { get; set; }
        [DispId(5)]
        enumDirection SwitchOrientation { get; set; }
        [DispId(6), ComAliasName("stdole.OLE_COLOR")]
        uint TextColor { get; set; }
        [DispId(7)]
        short ButtonNum { get; set; }
        /// <summary>
        /// By default, bool marshals as VARIANT_BOOL in COM interop, where true crosses as -1 and
        /// false as 0.
        /// </summary>
        [DispId(8)]
        bool StateText { get; set; }
        [DispId(9)]
        bool IndexText { get; set; }
        [DispId(10)]
        short IndexPosition { get; set; }
        [DispId(11)]
        enumCtrlMode ControlMode { get; set; }
        [DispId(12)]
        enumIndexDir IndexSequence { get; set; }
        [DispId(13)]
        bool RadioButton { get; set; }
        [DispId(14)]
        string OnText { get; set; }
        [DispId(15)]
        string OffText { get; set; }
        [DispId(16), ComAliasName("stdole.OLE_COLOR")]
        uint OnTextColor { get; set; }
        [DispId(17), ComAliasName("stdole.OLE_COLOR")]
        uint OffTextColor { get; set; }
        [DispId(18)]
        enumBackStyle BackStyle { get; set; }
        [DispId(19), ComAliasName("stdole.OLE_COLOR")]
        uint TopColor { get; set; }
        /// <summary>
        /// Value is typed object and crosses as a VARIANT, so whatever type the control stores
        /// comes back as-is, and the caller must check or convert it before use.
        /// </summary>
        [DispId(20)]
        object Value { get; set; }
        [DispId(21)]
        stdole.StdFont OnFont { get; set; }
        [DispId(22)]
        stdole.StdFont OffFont { get; set; }
        /// <summary>
        /// LinkItem, LinkMode, LinkTimeout and LinkTopic take IDs 23 to 26 here. On _DD7Segment the
        /// same four take 11 to 14, in the order LinkItem, LinkTopic, LinkTimeout, LinkMode, so
        /// their IDs cannot be copied from one interface to the other.
        /// </summary>
        [DispId(23)]
        string LinkItem { get; set; }
        [DispId(24)]
        enumLinkMode LinkMode { get; set; }
        [DispId(25)]
        int LinkTimeout { get; set; }
        [DispId(26)]
        string LinkTopic { get; set; }
        /// <summary>
        /// The IDs jump from 26 to 31; 27 to 30 are not declared on this interface, so calls
        /// through it cannot reach them.
        /// </summary>
        [DispId(31)]
        int UpdateInterval { get; set; }
        /// <summary>
        /// UpdateInterval, TagBroker and TagEnable close each property interface with three
        /// consecutive IDs: 31 to 33 here, 36 to 38 on _DDKnob and 17 to 19 on _DD7Segment.
        /// </summary>
        [DispId(32)]
        TagBroker TagBroker { get; set; }
        [DispId(33)]
        bool TagEnable { get; set; }
    }

    /// <summary>
    /// Properties of the knob, by the DispIds its wrapper AxDKnob declares. Colours are OLE_COLOR values.
    /// </summary>
    public partial interface _DDKnob
    {
        [DispId(-501), ComAliasName("stdole.OLE_COLOR")]
        uint BackColor { get; set; }
        [DispId(-518)]
        string Caption { get; set; }
        [DispId(-512)]
        stdole.StdFont Font { get; set; }
        /// <summary>
        /// Numbering restarts at 1 in each interface. DispId 1 is CaptionColor here and on
        /// _DDBoolean but Blink on _DD7Segment, so an ID identifies a property only together with
        /// its interface.
        /// </summary>
        [DispId(1), ComAliasName("stdole.OLE_COLOR")]
        uint CaptionColor { get; set; }
        [DispId(2)]
        short PatternType { get; set; }
        [DispId(3)]
        short Style { get; set; }
        /// <summary>
        /// The two Enable flags are separate members from the thresholds HighWarningValue and
        /// LowWarningValue at 20 and 21, which are typed object like Value.
        /// </summary>
        [DispId(4)]
        bool HighWarningEnable { get; set; }
        [DispId(5)]
        bool LowWarningEnable { get; set; }
        [DispId(6)]
        enumBackStyle BackStyle { get; set; }
        /// <summary>
        /// Border is a plain bool here, while _DD7Segment's Border at DispId 2 is an enumBorder, so
        /// values cannot be copied between the two controls' Border properties without conversion.
        /// </summary>
        [DispId(7)]
        bool Border { get; set; }
        [DispId(8)]
        bool DigitDisplay { get; set; }
        [DispId(9), ComAliasName("stdole.OLE_COLOR")]
        uint KnobColor { get; set; }
        /// <summary>
        /// Axis and the eight pointer properties return object references of the DAxis and DPointer
        /// types rather than scalar values.
        /// </summary>
        [DispId(10)]
        DAxis Axis { get; set; }
        /// <summary>
        /// Pointer1 to Pointer8 take consecutive IDs 11 to 18, so PointerN has DispId N + 10;
        /// Pointer5, for example, is 15.
        /// </summary>
        [DispId(11)]
        DPointer Pointer1 { get; set; }
        [DispId(12)]
        DPointer Pointer2 { get; set; }
        [DispId(13)]
        DPointer Pointer3 { get; set; }
        [DispId(14)]
        DPointer Pointer4 { get; set; }
        [DispId(15)]
        DPointer Pointer5 { get; set; }
        [DispId(16)]
        DPointer Pointer6 { get; set; }
        [DispId(17)]
        DPointer Pointer7 { get; set; }
        [DispId(18)]
        DPointer Pointer8 { get; set; }
        [DispId(19)]
        object Value { get; set; }
        [DispId(20)]
        object HighWarningValue { get; set; }
        [DispId(21)]
        object LowWarningValue { get; set; }
        /// <summary>
        /// The IDs skip from 21 to 36; 22 through 35 are not declared here.
        /// </summary>
        [DispId(36)]
        int UpdateInterval { get; set; }
        [DispId(37)]
        TagBroker TagBroker { get; set; }
        [DispId(38)]
        bool TagEnable { get; set; }
    }

    /// <summary>
    /// Properties of the seven-segment display, by the DispIds its wrapper AxD7Segment declares. Colours are OLE_COLOR values.
    /// </summary>
    public partial interface _DD7Segment
    {
        [DispId(-501), ComAliasName("stdole.OLE_COLOR")]
        uint BackColor { get; set; }
        /// <summary>
        /// Of the three property interfaces, only this one uses -513; _DDBoolean and _DDKnob have
        /// no ForeColor.
        /// </summary>
        [DispId(-513), ComAliasName("stdole.OLE_COLOR")]
        uint ForeColor { get; set; }
        [DispId(1)]
        bool Blink { get; set; }
        [DispId(2)]
        enumBorder Border { get; set; }
        [DispId(3)]
        bool Declined { get; set; }
        [DispId(4)]
        short DigitAfterPoint { get; set; }
        [DispId(5)]
        short DigitNumber { get; set; }
        [DispId(6)]
        bool PrefixedWithZero { get; set; }
        [DispId(7)]
        bool ShowUnusedSegment { get; set; }
        [DispId(8)]
        bool Signed { get; set; }
        [DispId(9)]
        bool TransparentBackground { get; set; }
        [DispId(10)]
        object Value { get; set; }
        [DispId(11)]
        string LinkItem { get; set; }
        [DispId(12)]
        string LinkTopic { get; set; }
        [DispId(13)]
        int LinkTimeout { get; set; }
        [DispId(14)]
        enumLinkMode LinkMode { get; set; }
        /// <summary>
        /// IDs 15 and 16 are not declared; UpdateInterval follows LinkMode at 17.
        /// </summary>
        [DispId(17)]
        int UpdateInterval { get; set; }
        [DispId(18)]
        TagBroker TagBroker { get; set; }
        [DispId(19)]
        bool TagEnable { get; set; }
    }

    /// <summary>
    /// The LED meter's value. Its DispId is not known from any caller, so none is given.
    /// </summary>
    public partial interface _DDLEDMeter
    {
        /// <summary>
        /// Value is the only member declared on this interface, and it is typed object like the
        /// other controls' Value properties.
        /// </summary>
        object Value { get; set; }
    }

    /// <summary>
    /// Members of the knob coclass that come from _DDKnob's properties and _DDKnobEvents_Event.
    /// </summary>
    public partial class DKnobClass
    {
        /// <summary>
        /// Each property repeats _DDKnob's declaration with the same DispId and type. A change made
        /// to one list has to be mirrored in the other for the two views of the knob to agree.
        /// </summary>
        [DispId(-501), ComAliasName("stdole.OLE_COLOR")]
        public virtual extern uint BackColor { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        /// <summary>
        /// Because the runtime supplies the accessor bodies, there is no place here to validate or
        /// transform a value before it reaches the control; any such check has to live in the
        /// calling code.
        /// </summary>
        [DispId(-518)]
        public virtual extern string Caption { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(-512)]
        public virtual extern stdole.StdFont Font { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(1), ComAliasName("stdole.OLE_COLOR")]
        public virtual extern uint CaptionColor { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(2)]
        public virtual extern short PatternType { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(3)]
        public virtual extern short Style { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(4)]
        public virtual extern bool HighWarningEnable { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(5)]
        public virtual extern bool LowWarningEnable { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(6)]
        public virtual extern enumBackStyle BackStyle { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(7)]
        public virtual extern bool Border { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(8)]
        public virtual extern bool DigitDisplay { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(9), ComAliasName("stdole.OLE_COLOR")]
        public virtual extern uint KnobColor { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(10)]
        public virtual extern DAxis Axis { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(11)]
        public virtual extern DPointer Pointer1 { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(12)]
        public virtual extern DPointer Pointer2 { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(13)]
        public virtual extern DPointer Pointer3 { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(14)]
        public virtual extern DPointer Pointer4 { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(15)]
        public virtual extern DPointer Pointer5 { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(16)]
        public virtual extern DPointer Pointer6 { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(17)]
        public virtual extern DPointer Pointer7 { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(18)]
        public virtual extern DPointer Pointer8 { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(19)]
        public virtual extern object Value { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(20)]
        public virtual extern object HighWarningValue { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(21)]
        public virtual extern object LowWarningValue { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(36)]
        public virtual extern int UpdateInterval { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(37)]
        public virtual extern TagBroker TagBroker { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(38)]
        public virtual extern bool TagEnable { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        /// <summary>
        /// The fourteen events, Click through LinkOpen, each use their own _DDKnobEvents_ delegate
        /// type and are declared extern, so their add and remove accessors have no C# bodies
        /// either.
        /// </summary>
        public virtual extern event _DDKnobEvents_ClickEventHandler Click;
        /// <summary>
        /// DSlideClass exposes the same events in the same order, Click through LinkOpen, except
        /// that it has no DblClick.
        /// </summary>
        public virtual extern event _DDKnobEvents_DblClickEventHandler DblClick;
        public virtual extern event _DDKnobEvents_KeyDownEventHandler KeyDown;
        public virtual extern event _DDKnobEvents_KeyPressEventHandler KeyPress;
        public virtual extern event _DDKnobEvents_KeyUpEventHandler KeyUp;
        public virtual extern event _DDKnobEvents_MouseDownEventHandler MouseDown;
        public virtual extern event _DDKnobEvents_MouseMoveEventHandler MouseMove;
        public virtual extern event _DDKnobEvents_MouseUpEventHandler MouseUp;
        public virtual extern event _DDKnobEvents_ReadyStateChangeEventHandler ReadyStateChange;
        public virtual extern event _DDKnobEvents_ChangeEventHandler Change;
        public virtual extern event _DDKnobEvents_LinkCloseEventHandler LinkClose;
        public virtual extern event _DDKnobEvents_LinkErrorEventHandler LinkError;
        public virtual extern event _DDKnobEvents_LinkNotifyEventHandler LinkNotify;
        public virtual extern event _DDKnobEvents_LinkOpenEventHandler LinkOpen;
    }

    /// <summary>
    /// The slider coclass's _DDSlideEvents_Event members.
    /// </summary>
    public partial class DSlideClass
    {
        /// <summary>
        /// The slider's events are declared as add_ and remove_ method pairs rather than as event
        /// members. A caller registers a handler by calling add_Click(handler) and unregisters it
        /// by passing the same handler to remove_Click.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)] public virtual extern void add_Click(_DDSlideEvents_ClickEventHandler d);
        [MethodImpl(MethodImplOptions.InternalCall)] public virtual extern void remove_Click(_DDSlideEvents_ClickEventHandler d);
        [MethodImpl(MethodImplOptions.InternalCall)] public virtual extern void add_KeyDown(_DDSlideEvents_KeyDownEventHandler d);
        [MethodImpl(MethodImplOptions.InternalCall)] public virtual extern void remove_KeyDown(_DDSlideEvents_KeyDownEventHandler d);
        [MethodImpl(MethodImplOptions.InternalCall)] public virtual extern void add_KeyPress(_DDSlideEvents_KeyPressEventHandler d);
        [MethodImpl(MethodImplOptions.InternalCall)] public virtual extern void remove_KeyPress(_DDSlideEvents_KeyPressEventHandler d);
        [MethodImpl(MethodImplOptions.InternalCall)] public virtual extern void add_KeyUp(_DDSlideEvents_KeyUpEventHandler d);
        [MethodImpl(MethodImplOptions.InternalCall)] public virtual extern void remove_KeyUp(_DDSlideEvents_KeyUpEventHandler d);
        [MethodImpl(MethodImplOptions.InternalCall)] public virtual extern void add_MouseDown(_DDSlideEvents_MouseDownEventHandler d);
        [MethodImpl(MethodImplOptions.InternalCall)] public virtual extern void remove_MouseDown(_DDSlideEvents_MouseDownEventHandler d);
        [MethodImpl(MethodImplOptions.InternalCall)] public virtual extern void add_MouseMove(_DDSlideEvents_MouseMoveEventHandler d);
        [MethodImpl(MethodImplOptions.InternalCall)] public virtual extern void remove_MouseMove(_DDSlideEvents_MouseMoveEventHandler d);
        [MethodImpl(MethodImplOptions.InternalCall)] public virtual extern void add_MouseUp(_DDSlideEvents_MouseUpEventHandler d);
        [MethodImpl(MethodImplOptions.InternalCall)] public virtual extern void remove_MouseUp(_DDSlideEvents_MouseUpEventHandler d);
        /// <summary>
        /// There are thirteen pairs in all, one per event, and each add_ method and its remove_
        /// partner take the same delegate type.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)] public virtual extern void add_ReadyStateChange(_DDSlideEvents_ReadyStateChangeEventHandler d);
        [MethodImpl(MethodImplOptions.InternalCall)] public virtual extern void remove_ReadyStateChange(_DDSlideEvents_ReadyStateChangeEventHandler d);
        [MethodImpl(MethodImplOptions.InternalCall)] public virtual extern void add_Change(_DDSlideEvents_ChangeEventHandler d);
        [MethodImpl(MethodImplOptions.InternalCall)] public virtual extern void remove_Change(_DDSlideEvents_ChangeEventHandler d);
        [MethodImpl(MethodImplOptions.InternalCall)] public virtual extern void add_LinkClose(_DDSlideEvents_LinkCloseEventHandler d);
        [MethodImpl(MethodImplOptions.InternalCall)] public virtual extern void remove_LinkClose(_DDSlideEvents_LinkCloseEventHandler d);
        [MethodImpl(MethodImplOptions.InternalCall)] public virtual extern void add_LinkError(_DDSlideEvents_LinkErrorEventHandler d);
        [MethodImpl(MethodImplOptions.InternalCall)] public virtual extern void remove_LinkError(_DDSlideEvents_LinkErrorEventHandler d);
        [MethodImpl(MethodImplOptions.InternalCall)] public virtual extern void add_LinkNotify(_DDSlideEvents_LinkNotifyEventHandler d);
        [MethodImpl(MethodImplOptions.InternalCall)] public virtual extern void remove_LinkNotify(_DDSlideEvents_LinkNotifyEventHandler d);
        [MethodImpl(MethodImplOptions.InternalCall)] public virtual extern void add_LinkOpen(_DDSlideEvents_LinkOpenEventHandler d);
        [MethodImpl(MethodImplOptions.InternalCall)] public virtual extern void remove_LinkOpen(_DDSlideEvents_LinkOpenEventHandler d);
    }

    /// <summary>
    /// The LED meter coclass's Value and _DDLEDMeterEvents_Event members.
    /// </summary>
    public partial class DLEDMeterClass
    {
        /// <summary>
        /// Like _DDLEDMeter.Value, this property carries no DispId, and its InternalCall accessors
        /// pass reads and writes straight to the COM object.
        /// </summary>
        public virtual extern object Value { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        /// <summary>
        /// On the LED meter, only the four Link events have accessor pairs, declared in the same
        /// add_/remove_ style as DSlideClass; there are no mouse, key, click or Change accessors
        /// here.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)] public virtual extern void add_LinkClose(_DDLEDMeterEvents_LinkCloseEventHandler d);
        [MethodImpl(MethodImplOptions.InternalCall)] public virtual extern void remove_LinkClose(_DDLEDMeterEvents_LinkCloseEventHandler d);
        [MethodImpl(MethodImplOptions.InternalCall)] public virtual extern void add_LinkError(_DDLEDMeterEvents_LinkErrorEventHandler d);
        [MethodImpl(MethodImplOptions.InternalCall)] public virtual extern void remove_LinkError(_DDLEDMeterEvents_LinkErrorEventHandler d);
        [MethodImpl(MethodImplOptions.InternalCall)] public virtual extern void add_LinkNotify(_DDLEDMeterEvents_LinkNotifyEventHandler d);
        [MethodImpl(MethodImplOptions.InternalCall)] public virtual extern void remove_LinkNotify(_DDLEDMeterEvents_LinkNotifyEventHandler d);
        [MethodImpl(MethodImplOptions.InternalCall)] public virtual extern void add_LinkOpen(_DDLEDMeterEvents_LinkOpenEventHandler d);
        [MethodImpl(MethodImplOptions.InternalCall)] public virtual extern void remove_LinkOpen(_DDLEDMeterEvents_LinkOpenEventHandler d);
    }
}
