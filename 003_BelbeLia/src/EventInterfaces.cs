/*
 * Declares the managed event surfaces of five controls' COM source interfaces. ComEventInterface
 * ties each one to a source interface and an event provider class, and ComVisible(false) hides
 * each one from COM, so only managed code reaches it. The knob's surface declares C# events, while
 * the other four spell out add_ and remove_ methods. C# compiles an event into accessor methods
 * with those same names, so both forms give one add/remove pair per event. Code using the method
 * form must call add_X and remove_X directly, because += works only on declared events.
 */
namespace BelbeLia
{
    using System.Runtime.InteropServices;

    /// <summary>
    /// Managed view of _DDBooleanEvents: one add_/remove_ pair per event, as _DDBooleanEvents_EventProvider implements them.
    /// </summary>
    [ComEventInterface(typeof(_DDBooleanEvents), typeof(_DDBooleanEvents_EventProvider)), TypeLibType(TypeLibTypeFlags.FHidden), ComVisible(false)]
    public interface _DDBooleanEvents_Event
    {
        /// <summary>
        /// ButtonClick appears only on the boolean indicator; none of the other four surfaces here
        /// has it.
        /// </summary>
        void add_ButtonClick(_DDBooleanEvents_ButtonClickEventHandler d);
        /// <summary>
        /// remove_ takes the handler to detach; pass the same delegate that was given to the
        /// matching add_.
        /// </summary>
        void remove_ButtonClick(_DDBooleanEvents_ButtonClickEventHandler d);
        void add_Click(_DDBooleanEvents_ClickEventHandler d);
        void remove_Click(_DDBooleanEvents_ClickEventHandler d);
        /// <summary>
        /// DblClick is offered here and on the knob and the seven-segment display, but not on the
        /// slider or the LED meter.
        /// </summary>
        void add_DblClick(_DDBooleanEvents_DblClickEventHandler d);
        void remove_DblClick(_DDBooleanEvents_DblClickEventHandler d);
        void add_KeyDown(_DDBooleanEvents_KeyDownEventHandler d);
        void remove_KeyDown(_DDBooleanEvents_KeyDownEventHandler d);
        void add_KeyPress(_DDBooleanEvents_KeyPressEventHandler d);
        void remove_KeyPress(_DDBooleanEvents_KeyPressEventHandler d);
        void add_KeyUp(_DDBooleanEvents_KeyUpEventHandler d);
        void remove_KeyUp(_DDBooleanEvents_KeyUpEventHandler d);
        void add_MouseDown(_DDBooleanEvents_MouseDownEventHandler d);
        void remove_MouseDown(_DDBooleanEvents_MouseDownEventHandler d);
        void add_MouseMove(_DDBooleanEvents_MouseMoveEventHandler d);
        void remove_MouseMove(_DDBooleanEvents_MouseMoveEventHandler d);
        void add_MouseUp(_DDBooleanEvents_MouseUpEventHandler d);
        void remove_MouseUp(_DDBooleanEvents_MouseUpEventHandler d);
        void add_ReadyStateChange(_DDBooleanEvents_ReadyStateChangeEventHandler d);
        void remove_ReadyStateChange(_DDBooleanEvents_ReadyStateChangeEventHandler d);
        void add_LinkClose(_DDBooleanEvents_LinkCloseEventHandler d);
        void remove_LinkClose(_DDBooleanEvents_LinkCloseEventHandler d);
        void add_LinkNotify(_DDBooleanEvents_LinkNotifyEventHandler d);
        void remove_LinkNotify(_DDBooleanEvents_LinkNotifyEventHandler d);
        void add_LinkOpen(_DDBooleanEvents_LinkOpenEventHandler d);
        /// <summary>
        /// Each surface has its own LinkOpen handler type, so a seven-segment LinkOpen delegate
        /// cannot be passed here, even with the same shape, because C# does not convert between
        /// delegate types.
        /// </summary>
        void remove_LinkOpen(_DDBooleanEvents_LinkOpenEventHandler d);
        void add_LinkError(_DDBooleanEvents_LinkErrorEventHandler d);
        void remove_LinkError(_DDBooleanEvents_LinkErrorEventHandler d);
    }

    /// <summary>
    /// Managed view of _DDKnobEvents as .NET events; _DDKnobEvents_EventProvider connects each handler to the control.
    /// </summary>
    [ComEventInterface(typeof(_DDKnobEvents), typeof(_DDKnobEvents_EventProvider)), TypeLibType(TypeLibTypeFlags.FHidden), ComVisible(false)]
    public interface _DDKnobEvents_Event
    {
        /// <summary>
        /// Declared as events, so callers subscribe with += and -=; each event still compiles to
        /// add_Click and remove_Click accessors, like the method pairs on the other surfaces.
        /// </summary>
        event _DDKnobEvents_ClickEventHandler Click;
        event _DDKnobEvents_DblClickEventHandler DblClick;
        event _DDKnobEvents_KeyDownEventHandler KeyDown;
        event _DDKnobEvents_KeyPressEventHandler KeyPress;
        event _DDKnobEvents_KeyUpEventHandler KeyUp;
        event _DDKnobEvents_MouseDownEventHandler MouseDown;
        event _DDKnobEvents_MouseMoveEventHandler MouseMove;
        event _DDKnobEvents_MouseUpEventHandler MouseUp;
        event _DDKnobEvents_ReadyStateChangeEventHandler ReadyStateChange;
        /// <summary>
        /// Change is shared with the slider but is absent from the boolean, LED-meter and
        /// seven-segment surfaces.
        /// </summary>
        event _DDKnobEvents_ChangeEventHandler Change;
        event _DDKnobEvents_LinkCloseEventHandler LinkClose;
        event _DDKnobEvents_LinkErrorEventHandler LinkError;
        event _DDKnobEvents_LinkNotifyEventHandler LinkNotify;
        /// <summary>
        /// The link events are the set all five surfaces share: LinkClose, LinkError, LinkNotify
        /// and LinkOpen appear on each one.
        /// </summary>
        event _DDKnobEvents_LinkOpenEventHandler LinkOpen;
    }

    /// <summary>
    /// Managed view of _DDSlideEvents: one add_/remove_ pair per event, as _DDSlideEvents_EventProvider implements them.
    /// </summary>
    [ComEventInterface(typeof(_DDSlideEvents), typeof(_DDSlideEvents_EventProvider)), TypeLibType(TypeLibTypeFlags.FHidden), ComVisible(false)]
    public interface _DDSlideEvents_Event
    {
        /// <summary>
        /// The slider has Click but no DblClick, so there is no double-click pair to hook here.
        /// </summary>
        void add_Click(_DDSlideEvents_ClickEventHandler d);
        void remove_Click(_DDSlideEvents_ClickEventHandler d);
        void add_KeyDown(_DDSlideEvents_KeyDownEventHandler d);
        void remove_KeyDown(_DDSlideEvents_KeyDownEventHandler d);
        void add_KeyPress(_DDSlideEvents_KeyPressEventHandler d);
        void remove_KeyPress(_DDSlideEvents_KeyPressEventHandler d);
        void add_KeyUp(_DDSlideEvents_KeyUpEventHandler d);
        void remove_KeyUp(_DDSlideEvents_KeyUpEventHandler d);
        void add_MouseDown(_DDSlideEvents_MouseDownEventHandler d);
        void remove_MouseDown(_DDSlideEvents_MouseDownEventHandler d);
        void add_MouseMove(_DDSlideEvents_MouseMoveEventHandler d);
        void remove_MouseMove(_DDSlideEvents_MouseMoveEventHandler d);
        void add_MouseUp(_DDSlideEvents_MouseUpEventHandler d);
        void remove_MouseUp(_DDSlideEvents_MouseUpEventHandler d);
        void add_ReadyStateChange(_DDSlideEvents_ReadyStateChangeEventHandler d);
        void remove_ReadyStateChange(_DDSlideEvents_ReadyStateChangeEventHandler d);
        void add_Change(_DDSlideEvents_ChangeEventHandler d);
        void remove_Change(_DDSlideEvents_ChangeEventHandler d);
        void add_LinkClose(_DDSlideEvents_LinkCloseEventHandler d);
        void remove_LinkClose(_DDSlideEvents_LinkCloseEventHandler d);
        void add_LinkError(_DDSlideEvents_LinkErrorEventHandler d);
        void remove_LinkError(_DDSlideEvents_LinkErrorEventHandler d);
        void add_LinkNotify(_DDSlideEvents_LinkNotifyEventHandler d);
        void remove_LinkNotify(_DDSlideEvents_LinkNotifyEventHandler d);
        void add_LinkOpen(_DDSlideEvents_LinkOpenEventHandler d);
        void remove_LinkOpen(_DDSlideEvents_LinkOpenEventHandler d);
    }

    /// <summary>
    /// Managed view of _DDLEDMeterEvents: one add_/remove_ pair per event, as _DDLEDMeterEvents_EventProvider implements them.
    /// </summary>
    [ComEventInterface(typeof(_DDLEDMeterEvents), typeof(_DDLEDMeterEvents_EventProvider)), TypeLibType(TypeLibTypeFlags.FHidden), ComVisible(false)]
    public interface _DDLEDMeterEvents_Event
    {
        /// <summary>
        /// The LED meter exposes only the four link events, with no click, key, mouse or
        /// ready-state pairs.
        /// </summary>
        void add_LinkClose(_DDLEDMeterEvents_LinkCloseEventHandler d);
        void remove_LinkClose(_DDLEDMeterEvents_LinkCloseEventHandler d);
        void add_LinkError(_DDLEDMeterEvents_LinkErrorEventHandler d);
        void remove_LinkError(_DDLEDMeterEvents_LinkErrorEventHandler d);
        void add_LinkNotify(_DDLEDMeterEvents_LinkNotifyEventHandler d);
        void remove_LinkNotify(_DDLEDMeterEvents_LinkNotifyEventHandler d);
        void add_LinkOpen(_DDLEDMeterEvents_LinkOpenEventHandler d);
        void remove_LinkOpen(_DDLEDMeterEvents_LinkOpenEventHandler d);
    }

    /// <summary>
    /// Managed view of _DD7SegmentEvents: one add_/remove_ pair per event, as _DD7SegmentEvents_EventProvider implements them.
    /// </summary>
    [ComEventInterface(typeof(_DD7SegmentEvents), typeof(_DD7SegmentEvents_EventProvider)), TypeLibType(TypeLibTypeFlags.FHidden), ComVisible(false)]
    public interface _DD7SegmentEvents_Event
    {
        /// <summary>
        /// Overflow is found only on the seven-segment display; its handler takes no arguments,
        /// matching _DD7SegmentEvents.Overflow.
        /// </summary>
        void add_Overflow(_DD7SegmentEvents_OverflowEventHandler d);
        void remove_Overflow(_DD7SegmentEvents_OverflowEventHandler d);
        void add_Click(_DD7SegmentEvents_ClickEventHandler d);
        void remove_Click(_DD7SegmentEvents_ClickEventHandler d);
        void add_DblClick(_DD7SegmentEvents_DblClickEventHandler d);
        void remove_DblClick(_DD7SegmentEvents_DblClickEventHandler d);
        /// <summary>
        /// The handler type keeps KeyCode as ref short and Shift by value, the same shape as
        /// _DD7SegmentEvents.KeyDown; KeyUp follows the same pattern.
        /// </summary>
        void add_KeyDown(_DD7SegmentEvents_KeyDownEventHandler d);
        void remove_KeyDown(_DD7SegmentEvents_KeyDownEventHandler d);
        /// <summary>
        /// KeyPress is separate from KeyDown and KeyUp: its handler receives a single ref short
        /// KeyAscii and no Shift.
        /// </summary>
        void add_KeyPress(_DD7SegmentEvents_KeyPressEventHandler d);
        void remove_KeyPress(_DD7SegmentEvents_KeyPressEventHandler d);
        void add_KeyUp(_DD7SegmentEvents_KeyUpEventHandler d);
        void remove_KeyUp(_DD7SegmentEvents_KeyUpEventHandler d);
        /// <summary>
        /// The mouse handlers receive Button, Shift, x and y in the same order the source event
        /// declares them.
        /// </summary>
        void add_MouseDown(_DD7SegmentEvents_MouseDownEventHandler d);
        void remove_MouseDown(_DD7SegmentEvents_MouseDownEventHandler d);
        void add_MouseMove(_DD7SegmentEvents_MouseMoveEventHandler d);
        void remove_MouseMove(_DD7SegmentEvents_MouseMoveEventHandler d);
        void add_MouseUp(_DD7SegmentEvents_MouseUpEventHandler d);
        void remove_MouseUp(_DD7SegmentEvents_MouseUpEventHandler d);
        void add_ReadyStateChange(_DD7SegmentEvents_ReadyStateChangeEventHandler d);
        void remove_ReadyStateChange(_DD7SegmentEvents_ReadyStateChangeEventHandler d);
        void add_LinkClose(_DD7SegmentEvents_LinkCloseEventHandler d);
        void remove_LinkClose(_DD7SegmentEvents_LinkCloseEventHandler d);
        /// <summary>
        /// The handler gets the control's linkerr value as a short, and nothing on the managed side
        /// translates it.
        /// </summary>
        void add_LinkError(_DD7SegmentEvents_LinkErrorEventHandler d);
        void remove_LinkError(_DD7SegmentEvents_LinkErrorEventHandler d);
        void add_LinkNotify(_DD7SegmentEvents_LinkNotifyEventHandler d);
        void remove_LinkNotify(_DD7SegmentEvents_LinkNotifyEventHandler d);
        /// <summary>
        /// Cancel reaches the handler as a short passed by value, as both the source event and the
        /// delegate declare it, so a change made inside the handler stays local to it.
        /// </summary>
        void add_LinkOpen(_DD7SegmentEvents_LinkOpenEventHandler d);
        void remove_LinkOpen(_DD7SegmentEvents_LinkOpenEventHandler d);
    }
}
