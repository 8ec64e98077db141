/*
 * Receives events from the slide COM control through the _DDSlideEvents callback interface and
 * re-raises them as .NET events on the owning AxDSlide wrapper. Each callback packs its arguments
 * into an event-args object and passes it to a Raise method on parent, with parent as the sender.
 * For the key callbacks, whose arguments are ref, the value is read back from the event-args after
 * handlers run, so a handler's change reaches the control. The constructor must receive the
 * wrapper before any callback arrives, because every method dereferences it.
 */
namespace AxADUILib
{
    using System;
    using System.Drawing.Design;
    using System.Runtime.InteropServices;
    using System.Windows.Forms;
    using System.Windows.Forms.Design;

    /// <summary>
    /// ClassInterfaceType.None means COM sees no generated class interface, only the implemented
    /// event interface.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None)]
    public class AxDSlideEventMulticaster : BelbeLia._DDSlideEvents
    {

        /// <summary>
        /// Set once by the constructor; every callback dereferences it, so a null parent throws on
        /// the first event.
        /// </summary>
        AxDSlide parent;

        public AxDSlideEventMulticaster(AxDSlide parent)
        {
            this.parent = parent;
        }


        public virtual void Click()
        {
            System.EventArgs e = new System.EventArgs();
            parent.RaiseOnClickEvent(parent, e);
        }

        public virtual void KeyDown(ref short keyCode, short shift)
        {
            _DDSlideEvents_KeyDownEvent e = new _DDSlideEvents_KeyDownEvent(keyCode, shift);
            parent.RaiseOnKeyDownEvent(parent, e);
            // Copies the handlers' keyCode back to the caller through the ref parameter; shift is
            // passed by value, so it flows only one way.
            keyCode = e.keyCode;
        }

        public virtual void KeyPress(ref short keyAscii)
        {
            _DDSlideEvents_KeyPressEvent e = new _DDSlideEvents_KeyPressEvent(keyAscii);
            parent.RaiseOnKeyPressEvent(parent, e);
            // Same write-back for keyAscii, letting a handler replace the pressed character code.
            keyAscii = e.keyAscii;
        }

        public virtual void KeyUp(ref short keyCode, short shift)
        {
            _DDSlideEvents_KeyUpEvent e = new _DDSlideEvents_KeyUpEvent(keyCode, shift);
            parent.RaiseOnKeyUpEvent(parent, e);
            keyCode = e.keyCode;
        }

        public virtual void MouseDown(short button, short shift, int x, int y)
        {
            _DDSlideEvents_MouseDownEvent e = new _DDSlideEvents_MouseDownEvent(button, shift, x, y);
            // Mouse arguments are passed by value, so nothing is written back after raising.
            parent.RaiseOnMouseDownEvent(parent, e);
        }

        public virtual void MouseMove(short button, short shift, int x, int y)
        {
            _DDSlideEvents_MouseMoveEvent e = new _DDSlideEvents_MouseMoveEvent(button, shift, x, y);
            parent.RaiseOnMouseMoveEvent(parent, e);
        }

        public virtual void MouseUp(short button, short shift, int x, int y)
        {
            _DDSlideEvents_MouseUpEvent e = new _DDSlideEvents_MouseUpEvent(button, shift, x, y);
            parent.RaiseOnMouseUpEvent(parent, e);
        }

        public virtual void ReadyStateChange()
        {
            System.EventArgs e = new System.EventArgs();
            parent.RaiseOnReadyStateChange(parent, e);
        }

        public virtual void Change(short pointerNo, object value)
        {
            _DDSlideEvents_ChangeEvent e = new _DDSlideEvents_ChangeEvent(pointerNo, value);
            parent.RaiseOnChange(parent, e);
        }

        public virtual void LinkClose(short ptrIndex)
        {
            _DDSlideEvents_LinkCloseEvent e = new _DDSlideEvents_LinkCloseEvent(ptrIndex);
            parent.RaiseOnLinkClose(parent, e);
        }

        public virtual void LinkError(short ptrIndex, short linkerr)
        {
            _DDSlideEvents_LinkErrorEvent e = new _DDSlideEvents_LinkErrorEvent(ptrIndex, linkerr);
            parent.RaiseOnLinkError(parent, e);
        }

        public virtual void LinkNotify(short ptrIndex)
        {
            _DDSlideEvents_LinkNotifyEvent e = new _DDSlideEvents_LinkNotifyEvent(ptrIndex);
            parent.RaiseOnLinkNotify(parent, e);
        }

        public virtual void LinkOpen(short ptrIndex, short cancel)
        {
            _DDSlideEvents_LinkOpenEvent e = new _DDSlideEvents_LinkOpenEvent(ptrIndex, cancel);
            parent.RaiseOnLinkOpen(parent, e);
        }
    }
}
