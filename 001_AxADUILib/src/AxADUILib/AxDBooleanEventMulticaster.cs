/*
 * Forwards events from the native Boolean control to its AxDBoolean wrapper, so .NET handlers can
 * subscribe to them as ordinary events. Each interface method packs its arguments into an
 * event-args object and calls the matching Raise method on the parent. The key methods copy the
 * possibly changed value from the args back into their ref parameter once the handlers have run.
 */
namespace AxADUILib
{
    using BelbeLia;
    using System;
    using System.Runtime.InteropServices;
    using System.Windows.Forms;

    /// <summary>
    /// With no class interface generated, COM callers reach this object only through the
    /// _DDBooleanEvents interface it implements.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None)]
    public class AxDBooleanEventMulticaster : _DDBooleanEvents
    {
        /// <summary>
        /// The wrapper set in the constructor is the target of every Raise call and also serves as
        /// the event sender.
        /// </summary>
        private AxDBoolean parent;

        public AxDBooleanEventMulticaster(AxDBoolean parent)
        {
            this.parent = parent;
        }

        public virtual void ButtonClick(short buttonNo, short state)
        {
            _DDBooleanEvents_ButtonClickEvent e = new _DDBooleanEvents_ButtonClickEvent(buttonNo, state);
            // Passing the parent as sender means subscribers see the wrapper control rather than
            // this forwarding object.
            this.parent.RaiseOnButtonClick(this.parent, e);
        }

        public virtual void Click()
        {
            EventArgs e = new EventArgs();
            // Events that carry no data are raised with a fresh, empty EventArgs.
            this.parent.RaiseOnClickEvent(this.parent, e);
        }

        public virtual void DblClick()
        {
            EventArgs e = new EventArgs();
            this.parent.RaiseOnDblClick(this.parent, e);
        }

        public virtual void KeyDown(ref short keyCode, short shift)
        {
            _DDBooleanEvents_KeyDownEvent e = new _DDBooleanEvents_KeyDownEvent(keyCode, shift);
            this.parent.RaiseOnKeyDownEvent(this.parent, e);
            // The copy-back happens after the handlers run, so a handler can change the key code
            // the caller receives. For example, a handler that sets keyCode to 0 makes the ref
            // argument come back as 0.
            keyCode = e.keyCode;
        }

        public virtual void KeyPress(ref short keyAscii)
        {
            _DDBooleanEvents_KeyPressEvent e = new _DDBooleanEvents_KeyPressEvent(keyAscii);
            this.parent.RaiseOnKeyPressEvent(this.parent, e);
            // A handler can replace or clear the typed character in the same way before it reaches
            // the caller.
            keyAscii = e.keyAscii;
        }

        public virtual void KeyUp(ref short keyCode, short shift)
        {
            _DDBooleanEvents_KeyUpEvent e = new _DDBooleanEvents_KeyUpEvent(keyCode, shift);
            this.parent.RaiseOnKeyUpEvent(this.parent, e);
            // The key-up path uses the same copy-back as KeyDown.
            keyCode = e.keyCode;
        }

        public virtual void MouseDown(short button, short shift, int x, int y)
        {
            // Mouse button, shift state and coordinates reach the handlers unchanged; nothing is
            // returned to the caller.
            _DDBooleanEvents_MouseDownEvent e = new _DDBooleanEvents_MouseDownEvent(button, shift, x, y);
            this.parent.RaiseOnMouseDownEvent(this.parent, e);
        }

        public virtual void MouseMove(short button, short shift, int x, int y)
        {
            _DDBooleanEvents_MouseMoveEvent e = new _DDBooleanEvents_MouseMoveEvent(button, shift, x, y);
            this.parent.RaiseOnMouseMoveEvent(this.parent, e);
        }

        public virtual void MouseUp(short button, short shift, int x, int y)
        {
            _DDBooleanEvents_MouseUpEvent e = new _DDBooleanEvents_MouseUpEvent(button, shift, x, y);
            this.parent.RaiseOnMouseUpEvent(this.parent, e);
        }

        public virtual void ReadyStateChange()
        {
            EventArgs e = new EventArgs();
            this.parent.RaiseOnReadyStateChange(this.parent, e);
        }

        public virtual void LinkClose()
        {
            EventArgs e = new EventArgs();
            this.parent.RaiseOnLinkClose(this.parent, e);
        }

        public virtual void LinkNotify()
        {
            EventArgs e = new EventArgs();
            this.parent.RaiseOnLinkNotify(this.parent, e);
        }

        public virtual void LinkOpen(short cancel)
        {
            _DDBooleanEvents_LinkOpenEvent e = new _DDBooleanEvents_LinkOpenEvent(cancel);
            this.parent.RaiseOnLinkOpen(this.parent, e);
        }

        public virtual void LinkError(short linkerr)
        {
            _DDBooleanEvents_LinkErrorEvent e = new _DDBooleanEvents_LinkErrorEvent(linkerr);
            this.parent.RaiseOnLinkError(this.parent, e);
        }
    }
}
