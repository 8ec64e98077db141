/*
 * Wraps one ActiveX LED meter in a Windows Forms AxHost. AttachInterfaces stores the control's
 * interface in ocx, and Value reads and writes through it. CreateSink connects an event sink to
 * the control so that its calls reach the Raise methods and then the public events, and DetachSink
 * breaks that link. CreateSink hands ocx to the cookie, so it relies on AttachInterfaces having
 * stored it first.
 */
namespace AxADUILib
{
    using System;
    using System.ComponentModel;

    /// <summary>
    /// Hosts the LED meter control (coclass DLEDMeterClass). It offers the meter's Value and the
    /// data-link events its multicaster, AxDLEDMeterEventMulticaster, raises.
    /// </summary>
    [AxHost.ClsidAttribute("{112e501a-79ce-11d5-bb68-0060976fed15}")]
    [DesignTimeVisible(true)]
    public class AxDLEDMeter : AxHost
    {
        /// <summary>
        /// Null until the cast in AttachInterfaces succeeds; while it is null, both accessors of
        /// Value throw InvalidActiveXStateException instead of calling the control.
        /// </summary>
        private BelbeLia._DDLEDMeter ocx;

        private AxDLEDMeterEventMulticaster eventMulticaster;

        /// <summary>
        /// Holds the connection that DetachSink breaks; it stays null if CreateSink failed.
        /// </summary>
        private AxHost.ConnectionPointCookie cookie;

        public AxDLEDMeter() :
                base("112e501a-79ce-11d5-bb68-0060976fed15")
        {
        }

        /// <summary>
        /// LinkClose and LinkNotify carry plain EventArgs, while LinkError and LinkOpen carry the
        /// meter's own argument classes.
        /// </summary>
        public event EventHandler LinkClose;
        public event _DDLEDMeterEvents_LinkErrorEventHandler LinkError;
        public event EventHandler LinkNotify;
        public event _DDLEDMeterEvents_LinkOpenEventHandler LinkOpen;

        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual object Value
        {
            get
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("Value", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.Value;
            }
            set
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("Value", AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.Value = value;
            }
        }

        protected override void CreateSink()
        {
            try
            {
                eventMulticaster = new AxDLEDMeterEventMulticaster(this);
                cookie = new AxHost.ConnectionPointCookie(ocx, eventMulticaster, typeof(BelbeLia._DDLEDMeterEvents));
            }
            catch (Exception)
            {
            }
        }

        protected override void DetachSink()
        {
            try
            {
                // If the cookie was never set, this call throws, and the catch swallows it, so
                // detaching never fails outward.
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
                ocx = (BelbeLia._DDLEDMeter)GetOcx();
            }
            catch (Exception)
            {
            }
        }

        /// <summary>
        /// Each Raise method does nothing when no handler is attached and otherwise calls the
        /// handlers with the sender it was given.
        /// </summary>
        internal void RaiseOnLinkClose(object sender, EventArgs e) { if (LinkClose != null) LinkClose(sender, e); }
        internal void RaiseOnLinkError(object sender, _DDLEDMeterEvents_LinkErrorEvent e) { if (LinkError != null) LinkError(sender, e); }
        internal void RaiseOnLinkNotify(object sender, EventArgs e) { if (LinkNotify != null) LinkNotify(sender, e); }
        internal void RaiseOnLinkOpen(object sender, _DDLEDMeterEvents_LinkOpenEvent e) { if (LinkOpen != null) LinkOpen(sender, e); }
    }
}
