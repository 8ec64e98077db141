/*
 * Wraps the slider ActiveX control in an AxHost. AttachInterfaces caches the control's interface
 * in ocx, and SetPointerValue and GetPointerValue forward to it by pointer number. CreateSink
 * connects an AxDSlideEventMulticaster to the control's event interface so that the control's
 * events arrive at the Raise methods, which fire the public events. DetachSink breaks that
 * connection through the stored cookie. CreateSink passes ocx to the cookie, so it needs
 * AttachInterfaces to have succeeded first.
 */
namespace AxADUILib
{
    using System;
    using System.ComponentModel;

    /// <summary>
    /// Hosts the slider control (coclass DSlideClass). It offers the pointer value methods and the
    /// events its multicaster, AxDSlideEventMulticaster, raises.
    /// </summary>
    [AxHost.ClsidAttribute("{112e500e-79ce-11d5-bb68-0060976fed15}")]
    [DesignTimeVisible(true)]
    public class AxDSlide : AxHost
    {
        /// <summary>
        /// Stays null if the cast in AttachInterfaces fails; both pointer methods then throw
        /// InvalidActiveXStateException rather than calling into the control.
        /// </summary>
        private BelbeLia._DDSlide ocx;

        private AxDSlideEventMulticaster eventMulticaster;

        /// <summary>
        /// Set only when CreateSink connects successfully; DetachSink uses it to disconnect.
        /// </summary>
        private AxHost.ConnectionPointCookie cookie;

        public AxDSlide() :
                base("112e500e-79ce-11d5-bb68-0060976fed15")
        {
        }

        /// <summary>
        /// Control already declares Click, KeyDown and the mouse events, so the Event suffix keeps
        /// these apart from the inherited events; Change, ReadyStateChange and the link events have
        /// no inherited counterpart and keep their plain names.
        /// </summary>
        public event EventHandler ClickEvent;
        public event _DDSlideEvents_KeyDownEventHandler KeyDownEvent;
        public event _DDSlideEvents_KeyPressEventHandler KeyPressEvent;
        public event _DDSlideEvents_KeyUpEventHandler KeyUpEvent;
        public event _DDSlideEvents_MouseDownEventHandler MouseDownEvent;
        public event _DDSlideEvents_MouseMoveEventHandler MouseMoveEvent;
        public event _DDSlideEvents_MouseUpEventHandler MouseUpEvent;
        public event EventHandler ReadyStateChange;
        /// <summary>
        /// Change and the four link events use typed handlers, whose argument classes carry a
        /// pointer number or index along with the event's own values.
        /// </summary>
        public event _DDSlideEvents_ChangeEventHandler Change;
        public event _DDSlideEvents_LinkCloseEventHandler LinkClose;
        public event _DDSlideEvents_LinkErrorEventHandler LinkError;
        public event _DDSlideEvents_LinkNotifyEventHandler LinkNotify;
        public event _DDSlideEvents_LinkOpenEventHandler LinkOpen;

        /// <summary>
        /// Only the attachment is checked here: any pointer number and value go to the control
        /// unchanged.
        /// </summary>
        public virtual void SetPointerValue(short pointerNumber, double value)
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("SetPointerValue", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            ocx.SetPointerValue(pointerNumber, value);
        }

        /// <summary>
        /// Makes the same check and returns the control's double as it is.
        /// </summary>
        public virtual double GetPointerValue(short pointerNumber)
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("GetPointerValue", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.GetPointerValue(pointerNumber);
        }

        protected override void CreateSink()
        {
            try
            {
                eventMulticaster = new AxDSlideEventMulticaster(this);
                // If ocx is null or the connection fails, the exception is swallowed, the cookie
                // stays unset and no control event reaches the Raise methods.
                cookie = new AxHost.ConnectionPointCookie(ocx, eventMulticaster, typeof(BelbeLia._DDSlideEvents));
            }
            catch (Exception)
            {
            }
        }

        protected override void DetachSink()
        {
            try
            {
                // Swallows the exception thrown when no cookie was ever made, so teardown never
                // fails here.
                cookie.Disconnect();
            }
            catch (Exception)
            {
            }
        }

        protected override void AttachInterfaces()
        {
            try
            {
                // A failed cast is swallowed and leaves ocx null, so the error surfaces later as
                // InvalidActiveXStateException from the pointer methods.
                ocx = (BelbeLia._DDSlide)GetOcx();
            }
            catch (Exception)
            {
            }
        }

        /// <summary>
        /// Each Raise method passes sender on unchanged and does nothing when no handler is
        /// attached.
        /// </summary>
        internal void RaiseOnClickEvent(object sender, EventArgs e) { if (ClickEvent != null) ClickEvent(sender, e); }
        internal void RaiseOnKeyDownEvent(object sender, _DDSlideEvents_KeyDownEvent e) { if (KeyDownEvent != null) KeyDownEvent(sender, e); }
        internal void RaiseOnKeyPressEvent(object sender, _DDSlideEvents_KeyPressEvent e) { if (KeyPressEvent != null) KeyPressEvent(sender, e); }
        internal void RaiseOnKeyUpEvent(object sender, _DDSlideEvents_KeyUpEvent e) { if (KeyUpEvent != null) KeyUpEvent(sender, e); }
        internal void RaiseOnMouseDownEvent(object sender, _DDSlideEvents_MouseDownEvent e) { if (MouseDownEvent != null) MouseDownEvent(sender, e); }
        internal void RaiseOnMouseMoveEvent(object sender, _DDSlideEvents_MouseMoveEvent e) { if (MouseMoveEvent != null) MouseMoveEvent(sender, e); }
        internal void RaiseOnMouseUpEvent(object sender, _DDSlideEvents_MouseUpEvent e) { if (MouseUpEvent != null) MouseUpEvent(sender, e); }
        internal void RaiseOnReadyStateChange(object sender, EventArgs e) { if (ReadyStateChange != null) ReadyStateChange(sender, e); }
        /// <summary>
        /// Change handlers receive the pointer number together with a value typed as object, which
        /// they must cast themselves.
        /// </summary>
        internal void RaiseOnChange(object sender, _DDSlideEvents_ChangeEvent e) { if (Change != null) Change(sender, e); }
        internal void RaiseOnLinkClose(object sender, _DDSlideEvents_LinkCloseEvent e) { if (LinkClose != null) LinkClose(sender, e); }
        internal void RaiseOnLinkError(object sender, _DDSlideEvents_LinkErrorEvent e) { if (LinkError != null) LinkError(sender, e); }
        internal void RaiseOnLinkNotify(object sender, _DDSlideEvents_LinkNotifyEvent e) { if (LinkNotify != null) LinkNotify(sender, e); }
        internal void RaiseOnLinkOpen(object sender, _DDSlideEvents_LinkOpenEvent e) { if (LinkOpen != null) LinkOpen(sender, e); }
    }
}
