/*
 * Forwards the four link events of _DDLEDMeterEvents to delegates held in public fields, calling
 * each one only when its field is not null and dropping the event otherwise. The delegates and
 * m_dwCookie start empty and are assigned from outside the class.
 */
using System.Runtime.InteropServices;

namespace BelbeLia
{
    [ClassInterface(ClassInterfaceType.None)]
    [TypeLibType(TypeLibTypeFlags.FHidden)]
    public sealed class _DDLEDMeterEvents_SinkHelper : _DDLEDMeterEvents
    {
        public _DDLEDMeterEvents_LinkCloseEventHandler m_LinkCloseDelegate;
        
        public _DDLEDMeterEvents_LinkErrorEventHandler m_LinkErrorDelegate;
        
        public _DDLEDMeterEvents_LinkNotifyEventHandler m_LinkNotifyDelegate;
        
        public _DDLEDMeterEvents_LinkOpenEventHandler m_LinkOpenDelegate;
        
        public int m_dwCookie;

        public void LinkClose()
        {
            if (m_LinkCloseDelegate != null)
            {
                m_LinkCloseDelegate();
            }
        }

        /// <summary>
        /// The single short argument reaches the handler unchanged; in this interface LinkError
        /// carries one value, where the knob version carries two.
        /// </summary>
        public void LinkError(short a)
        {
            if (m_LinkErrorDelegate != null)
            {
                m_LinkErrorDelegate(a);
            }
        }

        public void LinkNotify()
        {
            if (m_LinkNotifyDelegate != null)
            {
                m_LinkNotifyDelegate();
            }
        }

        public void LinkOpen(short a)
        {
            if (m_LinkOpenDelegate != null)
            {
                m_LinkOpenDelegate(a);
            }
        }

        /// <summary>
        /// Internal, so only this assembly can create it; each delegate starts null, so no link
        /// event reaches a handler until one is assigned.
        /// </summary>
        internal _DDLEDMeterEvents_SinkHelper()
        {
            this.m_dwCookie = 0;
            this.m_LinkCloseDelegate = null;
            this.m_LinkErrorDelegate = null;
            this.m_LinkNotifyDelegate = null;
            this.m_LinkOpenDelegate = null;
        }
    }
}
