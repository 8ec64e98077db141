/*
 * Receives event callbacks from two controls' event interfaces and turns each one into an event on
 * the wrapper object that owns the receiver. Each callback packs its arguments into an event
 * object and calls the owner's matching Raise method with the owner as sender. For key callbacks
 * passed by reference, it writes the possibly changed value back after the handlers run. The owner
 * is set once in the constructor and shared by all callbacks, so it must exist before any event
 * arrives.
 */
namespace AxADUILib
{
    /// <summary>
    /// Because no class interface is generated, COM callers reach this object only through the
    /// event interface it implements.
    /// </summary>
    [System.Runtime.InteropServices.ClassInterfaceAttribute(System.Runtime.InteropServices.ClassInterfaceType.None)]
    public class AxD7SegmentEventMulticaster : BelbeLia._DD7SegmentEvents
    {
        /// <summary>
        /// Every callback dereferences this field, so a null owner makes the first callback throw a
        /// NullReferenceException.
        /// </summary>
        private AxD7Segment parent;
        public AxD7SegmentEventMulticaster(AxD7Segment parent)
        {
            this.parent = parent;
        }
        public virtual void Overflow()
        {
            // Callbacks without arguments still build a fresh EventArgs, so each raise gets its
            // own object.
            System.EventArgs e = new System.EventArgs();
            parent.RaiseOnOverflow(parent, e);
        }
        public virtual void Click()
        {
            System.EventArgs e = new System.EventArgs();
            parent.RaiseOnClickEvent(parent, e);
        }
        public virtual void DblClick()
        {
            System.EventArgs e = new System.EventArgs();
            parent.RaiseOnDblClick(parent, e);
        }
        public virtual void KeyDown(ref short keyCode, short shift)
        {
            _DD7SegmentEvents_KeyDownEvent e = new _DD7SegmentEvents_KeyDownEvent(keyCode, shift);
            parent.RaiseOnKeyDownEvent(parent, e);
            // Copying back after the raise lets a handler change e.keyCode and have the caller
            // receive the new value; reading it before the raise would return the original code.
            keyCode = e.keyCode;
        }
        public virtual void KeyPress(ref short keyAscii)
        {
            _DD7SegmentEvents_KeyPressEvent e = new _DD7SegmentEvents_KeyPressEvent(keyAscii);
            parent.RaiseOnKeyPressEvent(parent, e);
            // The character code is copied back the same way, so a handler's change to e.keyAscii
            // reaches the caller.
            keyAscii = e.keyAscii;
        }
        public virtual void KeyUp(ref short keyCode, short shift)
        {
            _DD7SegmentEvents_KeyUpEvent e = new _DD7SegmentEvents_KeyUpEvent(keyCode, shift);
            parent.RaiseOnKeyUpEvent(parent, e);
            // Only the key code is copied back; shift is passed by value, so any change to it is
            // dropped.
            keyCode = e.keyCode;
        }
        public virtual void MouseDown(short button, short shift, int x, int y)
        {
            // Mouse callbacks take plain values, so nothing flows back to the caller.
            _DD7SegmentEvents_MouseDownEvent e = new _DD7SegmentEvents_MouseDownEvent(button, shift, x, y);
            parent.RaiseOnMouseDownEvent(parent, e);
        }
        public virtual void MouseMove(short button, short shift, int x, int y)
        {
            _DD7SegmentEvents_MouseMoveEvent e = new _DD7SegmentEvents_MouseMoveEvent(button, shift, x, y);
            parent.RaiseOnMouseMoveEvent(parent, e);
        }
        public virtual void MouseUp(short button, short shift, int x, int y)
        {
            _DD7SegmentEvents_MouseUpEvent e = new _DD7SegmentEvents_MouseUpEvent(button, shift, x, y);
            parent.RaiseOnMouseUpEvent(parent, e);
        }
        public virtual void ReadyStateChange()
        {
            System.EventArgs e = new System.EventArgs();
            parent.RaiseOnReadyStateChange(parent, e);
        }
        public virtual void LinkClose()
        {
            System.EventArgs e = new System.EventArgs();
            parent.RaiseOnLinkClose(parent, e);
        }
        public virtual void LinkError(short linkerr)
        {
            _DD7SegmentEvents_LinkErrorEvent e = new _DD7SegmentEvents_LinkErrorEvent(linkerr);
            parent.RaiseOnLinkError(parent, e);
        }
        public virtual void LinkNotify()
        {
            System.EventArgs e = new System.EventArgs();
            parent.RaiseOnLinkNotify(parent, e);
        }
        public virtual void LinkOpen(short cancel)
        {
            _DD7SegmentEvents_LinkOpenEvent e = new _DD7SegmentEvents_LinkOpenEvent(cancel);
            // The cancel value goes in by value and is not read back from e after the raise.
            parent.RaiseOnLinkOpen(parent, e);
        }
    }
    /// <summary>
    /// Only the four link callbacks are forwarded here, each built like the matching ones above but
    /// with this control's own event types.
    /// </summary>
    [System.Runtime.InteropServices.ClassInterfaceAttribute(System.Runtime.InteropServices.ClassInterfaceType.None)]
    public class AxDLEDMeterEventMulticaster : BelbeLia._DDLEDMeterEvents
    {
        private AxDLEDMeter parent;
        public AxDLEDMeterEventMulticaster(AxDLEDMeter parent)
        {
            this.parent = parent;
        }
        public virtual void LinkClose()
        {
            System.EventArgs e = new System.EventArgs();
            parent.RaiseOnLinkClose(parent, e);
        }
        public virtual void LinkError(short linkerr)
        {
            _DDLEDMeterEvents_LinkErrorEvent e = new _DDLEDMeterEvents_LinkErrorEvent(linkerr);
            parent.RaiseOnLinkError(parent, e);
        }
        public virtual void LinkNotify()
        {
            System.EventArgs e = new System.EventArgs();
            parent.RaiseOnLinkNotify(parent, e);
        }
        public virtual void LinkOpen(short cancel)
        {
            _DDLEDMeterEvents_LinkOpenEvent e = new _DDLEDMeterEvents_LinkOpenEvent(cancel);
            parent.RaiseOnLinkOpen(parent, e);
        }
    }
}
