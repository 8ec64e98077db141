/*
 * Declares the delegate types and argument objects through which the wrappers hand control events
 * to .NET code. A multicaster builds an argument object from the values the control passes, and a
 * wrapper's Raise method calls the matching delegate with it; the multicaster can then read fields
 * back. The Knob, 7Segment and Slide families get argument classes here, and the LED meter gets
 * only its link error and link open classes. Each class only stores its constructor arguments in
 * fields of the same names, with no checks and no conversion.
 */
namespace AxADUILib
{
    /// <summary>
    /// Event handlers and event-argument classes of the wrappers that no other file holds. Each handler
    /// takes the sending wrapper and the event's arguments; the argument fields are public and
    /// writable, so a handler can change a by-reference value the multicaster copies back.
    /// </summary>
    public delegate void _DDBooleanEvents_ButtonClickEventHandler(object sender, _DDBooleanEvents_ButtonClickEvent e);
    /// <summary>
    /// The Boolean multicaster copies keyCode and keyAscii back after these handlers run. For
    /// example, a KeyDown arriving with keyCode 65 whose handler sets e.keyCode to 0 hands 0 back
    /// to the control through the ref parameter.
    /// </summary>
    public delegate void _DDBooleanEvents_KeyDownEventHandler(object sender, _DDBooleanEvents_KeyDownEvent e);
    public delegate void _DDBooleanEvents_KeyPressEventHandler(object sender, _DDBooleanEvents_KeyPressEvent e);
    public delegate void _DDBooleanEvents_KeyUpEventHandler(object sender, _DDBooleanEvents_KeyUpEvent e);
    public delegate void _DDBooleanEvents_MouseDownEventHandler(object sender, _DDBooleanEvents_MouseDownEvent e);
    public delegate void _DDBooleanEvents_MouseMoveEventHandler(object sender, _DDBooleanEvents_MouseMoveEvent e);
    public delegate void _DDBooleanEvents_MouseUpEventHandler(object sender, _DDBooleanEvents_MouseUpEvent e);
    public delegate void _DDBooleanEvents_LinkOpenEventHandler(object sender, _DDBooleanEvents_LinkOpenEvent e);
    public delegate void _DDBooleanEvents_LinkErrorEventHandler(object sender, _DDBooleanEvents_LinkErrorEvent e);
    /// <summary>
    /// The Knob delegates cover the key, mouse, Change and four link events, each with its own
    /// argument class. A handler written for one family's event cannot be attached to another
    /// family's, even when the fields match.
    /// </summary>
    public delegate void _DDKnobEvents_KeyDownEventHandler(object sender, _DDKnobEvents_KeyDownEvent e);
    public delegate void _DDKnobEvents_KeyPressEventHandler(object sender, _DDKnobEvents_KeyPressEvent e);
    public delegate void _DDKnobEvents_KeyUpEventHandler(object sender, _DDKnobEvents_KeyUpEvent e);
    public delegate void _DDKnobEvents_MouseDownEventHandler(object sender, _DDKnobEvents_MouseDownEvent e);
    public delegate void _DDKnobEvents_MouseMoveEventHandler(object sender, _DDKnobEvents_MouseMoveEvent e);
    public delegate void _DDKnobEvents_MouseUpEventHandler(object sender, _DDKnobEvents_MouseUpEvent e);
    public delegate void _DDKnobEvents_ChangeEventHandler(object sender, _DDKnobEvents_ChangeEvent e);
    public delegate void _DDKnobEvents_LinkCloseEventHandler(object sender, _DDKnobEvents_LinkCloseEvent e);
    public delegate void _DDKnobEvents_LinkErrorEventHandler(object sender, _DDKnobEvents_LinkErrorEvent e);
    public delegate void _DDKnobEvents_LinkNotifyEventHandler(object sender, _DDKnobEvents_LinkNotifyEvent e);
    public delegate void _DDKnobEvents_LinkOpenEventHandler(object sender, _DDKnobEvents_LinkOpenEvent e);
    /// <summary>
    /// The 7Segment link handlers receive no pointer index: their argument classes hold only
    /// linkerr or cancel.
    /// </summary>
    public delegate void _DD7SegmentEvents_KeyDownEventHandler(object sender, _DD7SegmentEvents_KeyDownEvent e);
    public delegate void _DD7SegmentEvents_KeyPressEventHandler(object sender, _DD7SegmentEvents_KeyPressEvent e);
    public delegate void _DD7SegmentEvents_KeyUpEventHandler(object sender, _DD7SegmentEvents_KeyUpEvent e);
    public delegate void _DD7SegmentEvents_MouseDownEventHandler(object sender, _DD7SegmentEvents_MouseDownEvent e);
    public delegate void _DD7SegmentEvents_MouseMoveEventHandler(object sender, _DD7SegmentEvents_MouseMoveEvent e);
    public delegate void _DD7SegmentEvents_MouseUpEventHandler(object sender, _DD7SegmentEvents_MouseUpEvent e);
    public delegate void _DD7SegmentEvents_LinkErrorEventHandler(object sender, _DD7SegmentEvents_LinkErrorEvent e);
    public delegate void _DD7SegmentEvents_LinkOpenEventHandler(object sender, _DD7SegmentEvents_LinkOpenEvent e);
    /// <summary>
    /// AxDSlide declares its KeyDownEvent, KeyPressEvent, KeyUpEvent and Change events with these
    /// four types.
    /// </summary>
    public delegate void _DDSlideEvents_KeyDownEventHandler(object sender, _DDSlideEvents_KeyDownEvent e);
    public delegate void _DDSlideEvents_KeyPressEventHandler(object sender, _DDSlideEvents_KeyPressEvent e);
    public delegate void _DDSlideEvents_KeyUpEventHandler(object sender, _DDSlideEvents_KeyUpEvent e);
    public delegate void _DDSlideEvents_ChangeEventHandler(object sender, _DDSlideEvents_ChangeEvent e);
    /// <summary>
    /// AxDLEDMeter uses these two types for LinkError and LinkOpen and plain EventHandler for
    /// LinkClose and LinkNotify, so only these two of its link events carry arguments.
    /// </summary>
    public delegate void _DDLEDMeterEvents_LinkErrorEventHandler(object sender, _DDLEDMeterEvents_LinkErrorEvent e);
    public delegate void _DDLEDMeterEvents_LinkOpenEventHandler(object sender, _DDLEDMeterEvents_LinkOpenEvent e);

    /// <summary>
    /// keyCode and shift are both short and are stored in constructor order; a call with them
    /// swapped still compiles and gives handlers the wrong values.
    /// </summary>
    public class _DDKnobEvents_KeyDownEvent
    {
        public short keyCode;
        public short shift;

        public _DDKnobEvents_KeyDownEvent(short keyCode, short shift)
        {
            this.keyCode = keyCode;
            this.shift = shift;
        }
    }

    /// <summary>
    /// A handler may overwrite keyAscii, for example replacing 97 with 65. The change lives only in
    /// this object until the caller reads the field back, as the Boolean multicaster does for its
    /// own key press.
    /// </summary>
    public class _DDKnobEvents_KeyPressEvent
    {
        public short keyAscii;

        public _DDKnobEvents_KeyPressEvent(short keyAscii)
        {
            this.keyAscii = keyAscii;
        }
    }

    public class _DDKnobEvents_KeyUpEvent
    {
        public short keyCode;
        public short shift;

        public _DDKnobEvents_KeyUpEvent(short keyCode, short shift)
        {
            this.keyCode = keyCode;
            this.shift = shift;
        }
    }

    /// <summary>
    /// button and shift are short while x and y are int, the same types the Boolean multicaster's
    /// mouse methods receive; all four are stored as received, so negative coordinates pass
    /// through.
    /// </summary>
    public class _DDKnobEvents_MouseDownEvent
    {
        public short button;
        public short shift;
        public int x;
        public int y;

        public _DDKnobEvents_MouseDownEvent(short button, short shift, int x, int y)
        {
            this.button = button;
            this.shift = shift;
            this.x = x;
            this.y = y;
        }
    }

    public class _DDKnobEvents_MouseMoveEvent
    {
        public short button;
        public short shift;
        public int x;
        public int y;

        public _DDKnobEvents_MouseMoveEvent(short button, short shift, int x, int y)
        {
            this.button = button;
            this.shift = shift;
            this.x = x;
            this.y = y;
        }
    }

    public class _DDKnobEvents_MouseUpEvent
    {
        public short button;
        public short shift;
        public int x;
        public int y;

        public _DDKnobEvents_MouseUpEvent(short button, short shift, int x, int y)
        {
            this.button = button;
            this.shift = shift;
            this.x = x;
            this.y = y;
        }
    }

    /// <summary>
    /// pointerNo is stored as given, and value is typed as object, so a handler must cast or
    /// convert it; a null value is stored as it is.
    /// </summary>
    public class _DDKnobEvents_ChangeEvent
    {
        public short pointerNo;
        public object value;

        public _DDKnobEvents_ChangeEvent(short pointerNo, object value)
        {
            this.pointerNo = pointerNo;
            this.value = value;
        }
    }

    /// <summary>
    /// All four Knob link classes carry ptrIndex as their first field, unlike the 7Segment and LED
    /// meter link classes, which have none.
    /// </summary>
    public class _DDKnobEvents_LinkCloseEvent
    {
        public short ptrIndex;

        public _DDKnobEvents_LinkCloseEvent(short ptrIndex)
        {
            this.ptrIndex = ptrIndex;
        }
    }

    /// <summary>
    /// ptrIndex and linkerr are both short, so swapping them in the constructor call compiles
    /// without warning.
    /// </summary>
    public class _DDKnobEvents_LinkErrorEvent
    {
        public short ptrIndex;
        public short linkerr;

        public _DDKnobEvents_LinkErrorEvent(short ptrIndex, short linkerr)
        {
            this.ptrIndex = ptrIndex;
            this.linkerr = linkerr;
        }
    }

    public class _DDKnobEvents_LinkNotifyEvent
    {
        public short ptrIndex;

        public _DDKnobEvents_LinkNotifyEvent(short ptrIndex)
        {
            this.ptrIndex = ptrIndex;
        }
    }

    /// <summary>
    /// cancel is an ordinary field. A handler that changes it alters only this object unless the
    /// code that raised the event reads it back afterwards.
    /// </summary>
    public class _DDKnobEvents_LinkOpenEvent
    {
        public short ptrIndex;
        public short cancel;

        public _DDKnobEvents_LinkOpenEvent(short ptrIndex, short cancel)
        {
            this.ptrIndex = ptrIndex;
            this.cancel = cancel;
        }
    }

    /// <summary>
    /// Holds the same single field as the Knob and Slide key press classes, but it is a separate
    /// type with its own delegate.
    /// </summary>
    public class _DD7SegmentEvents_KeyPressEvent
    {
        public short keyAscii;

        public _DD7SegmentEvents_KeyPressEvent(short keyAscii)
        {
            this.keyAscii = keyAscii;
        }
    }

    /// <summary>
    /// The 7Segment key-up and mouse classes repeat the Knob shapes field for field.
    /// </summary>
    public class _DD7SegmentEvents_KeyUpEvent
    {
        public short keyCode;
        public short shift;

        public _DD7SegmentEvents_KeyUpEvent(short keyCode, short shift)
        {
            this.keyCode = keyCode;
            this.shift = shift;
        }
    }

    public class _DD7SegmentEvents_MouseDownEvent
    {
        public short button;
        public short shift;
        public int x;
        public int y;

        public _DD7SegmentEvents_MouseDownEvent(short button, short shift, int x, int y)
        {
            this.button = button;
            this.shift = shift;
            this.x = x;
            this.y = y;
        }
    }

    public class _DD7SegmentEvents_MouseMoveEvent
    {
        public short button;
        public short shift;
        public int x;
        public int y;

        public _DD7SegmentEvents_MouseMoveEvent(short button, short shift, int x, int y)
        {
            this.button = button;
            this.shift = shift;
            this.x = x;
            this.y = y;
        }
    }

    public class _DD7SegmentEvents_MouseUpEvent
    {
        public short button;
        public short shift;
        public int x;
        public int y;

        public _DD7SegmentEvents_MouseUpEvent(short button, short shift, int x, int y)
        {
            this.button = button;
            this.shift = shift;
            this.x = x;
            this.y = y;
        }
    }

    /// <summary>
    /// Carries only linkerr, so a handler cannot tell which pointer the error concerns.
    /// </summary>
    public class _DD7SegmentEvents_LinkErrorEvent
    {
        public short linkerr;

        public _DD7SegmentEvents_LinkErrorEvent(short linkerr)
        {
            this.linkerr = linkerr;
        }
    }

    /// <summary>
    /// Holds cancel alone, in the same way as the LED meter's link open class below.
    /// </summary>
    public class _DD7SegmentEvents_LinkOpenEvent
    {
        public short cancel;

        public _DD7SegmentEvents_LinkOpenEvent(short cancel)
        {
            this.cancel = cancel;
        }
    }

    /// <summary>
    /// Passed to handlers of AxDSlide.KeyDownEvent; keyCode comes first, then shift.
    /// </summary>
    public class _DDSlideEvents_KeyDownEvent
    {
        public short keyCode;
        public short shift;

        public _DDSlideEvents_KeyDownEvent(short keyCode, short shift)
        {
            this.keyCode = keyCode;
            this.shift = shift;
        }
    }

    /// <summary>
    /// Handlers of AxDSlide.KeyPressEvent receive this object and may overwrite keyAscii.
    /// </summary>
    public class _DDSlideEvents_KeyPressEvent
    {
        public short keyAscii;

        public _DDSlideEvents_KeyPressEvent(short keyAscii)
        {
            this.keyAscii = keyAscii;
        }
    }

    public class _DDSlideEvents_KeyUpEvent
    {
        public short keyCode;
        public short shift;

        public _DDSlideEvents_KeyUpEvent(short keyCode, short shift)
        {
            this.keyCode = keyCode;
            this.shift = shift;
        }
    }

    /// <summary>
    /// The Slide mouse classes store the same button, shift, x and y fields in the same order as
    /// those of the other families.
    /// </summary>
    public class _DDSlideEvents_MouseDownEvent
    {
        public short button;
        public short shift;
        public int x;
        public int y;

        public _DDSlideEvents_MouseDownEvent(short button, short shift, int x, int y)
        {
            this.button = button;
            this.shift = shift;
            this.x = x;
            this.y = y;
        }
    }

    public class _DDSlideEvents_MouseMoveEvent
    {
        public short button;
        public short shift;
        public int x;
        public int y;

        public _DDSlideEvents_MouseMoveEvent(short button, short shift, int x, int y)
        {
            this.button = button;
            this.shift = shift;
            this.x = x;
            this.y = y;
        }
    }

    public class _DDSlideEvents_MouseUpEvent
    {
        public short button;
        public short shift;
        public int x;
        public int y;

        public _DDSlideEvents_MouseUpEvent(short button, short shift, int x, int y)
        {
            this.button = button;
            this.shift = shift;
            this.x = x;
            this.y = y;
        }
    }

    /// <summary>
    /// Has the same shape as the Knob change class: pointerNo, then a value typed as object, which
    /// AxDSlide.Change handlers must convert themselves.
    /// </summary>
    public class _DDSlideEvents_ChangeEvent
    {
        public short pointerNo;
        public object value;

        public _DDSlideEvents_ChangeEvent(short pointerNo, object value)
        {
            this.pointerNo = pointerNo;
            this.value = value;
        }
    }

    /// <summary>
    /// Unlike the LED meter's LinkClose, which carries plain EventArgs, the Slide's link close
    /// hands handlers a ptrIndex.
    /// </summary>
    public class _DDSlideEvents_LinkCloseEvent
    {
        public short ptrIndex;

        public _DDSlideEvents_LinkCloseEvent(short ptrIndex)
        {
            this.ptrIndex = ptrIndex;
        }
    }

    public class _DDSlideEvents_LinkErrorEvent
    {
        public short ptrIndex;
        public short linkerr;

        public _DDSlideEvents_LinkErrorEvent(short ptrIndex, short linkerr)
        {
            this.ptrIndex = ptrIndex;
            this.linkerr = linkerr;
        }
    }

    public class _DDSlideEvents_LinkNotifyEvent
    {
        public short ptrIndex;

        public _DDSlideEvents_LinkNotifyEvent(short ptrIndex)
        {
            this.ptrIndex = ptrIndex;
        }
    }

    /// <summary>
    /// Stores ptrIndex before cancel; both are short, so the argument order in the constructor call
    /// matters.
    /// </summary>
    public class _DDSlideEvents_LinkOpenEvent
    {
        public short ptrIndex;
        public short cancel;

        public _DDSlideEvents_LinkOpenEvent(short ptrIndex, short cancel)
        {
            this.ptrIndex = ptrIndex;
            this.cancel = cancel;
        }
    }

    /// <summary>
    /// Carries only linkerr; the LED meter's link events have no pointer index, unlike the Slide
    /// and Knob link classes.
    /// </summary>
    public class _DDLEDMeterEvents_LinkErrorEvent
    {
        public short linkerr;

        public _DDLEDMeterEvents_LinkErrorEvent(short linkerr)
        {
            this.linkerr = linkerr;
        }
    }

    /// <summary>
    /// cancel is the only field, passed in through the constructor and then open for handlers to
    /// change.
    /// </summary>
    public class _DDLEDMeterEvents_LinkOpenEvent
    {
        public short cancel;

        public _DDLEDMeterEvents_LinkOpenEvent(short cancel)
        {
            this.cancel = cancel;
        }
    }
}
