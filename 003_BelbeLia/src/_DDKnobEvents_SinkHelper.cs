/*
 * Receives the knob events declared by _DDKnobEvents and hands each one to the delegate stored in
 * the public field of the same name. Outside code assigns the fields it wants. Each event method
 * checks its field and calls it with the arguments unchanged, so an event whose field is null is
 * silently dropped. Arguments passed by ref travel both ways, letting a handler change a value
 * that the caller then sees. The only state is the delegate fields and the integer m_dwCookie,
 * which this class only sets to zero.
 */
using System.Runtime.InteropServices;

namespace BelbeLia
{
    /// <summary>
    /// ClassInterfaceType.None stops COM from generating a class interface, so callers reach the
    /// object only through the interfaces it implements, and FHidden marks the type as hidden in
    /// the type library.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None)]
    [TypeLibType(TypeLibTypeFlags.FHidden)]
    public sealed class _DDKnobEvents_SinkHelper : _DDKnobEvents
    {
        /// <summary>
        /// Each delegate field stays null until outside code assigns it, and while it is null the
        /// matching event method does nothing.
        /// </summary>
        public _DDKnobEvents_ClickEventHandler m_ClickDelegate;
        
        public _DDKnobEvents_DblClickEventHandler m_DblClickDelegate;
        
        public _DDKnobEvents_KeyDownEventHandler m_KeyDownDelegate;
        
        public _DDKnobEvents_KeyPressEventHandler m_KeyPressDelegate;
        
        public _DDKnobEvents_KeyUpEventHandler m_KeyUpDelegate;
        
        public _DDKnobEvents_MouseDownEventHandler m_MouseDownDelegate;
        
        public _DDKnobEvents_MouseMoveEventHandler m_MouseMoveDelegate;
        
        public _DDKnobEvents_MouseUpEventHandler m_MouseUpDelegate;
        
        public _DDKnobEvents_ReadyStateChangeEventHandler m_ReadyStateChangeDelegate;
        
        public _DDKnobEvents_ChangeEventHandler m_ChangeDelegate;
        
        public _DDKnobEvents_LinkCloseEventHandler m_LinkCloseDelegate;
        
        public _DDKnobEvents_LinkErrorEventHandler m_LinkErrorDelegate;
        
        public _DDKnobEvents_LinkNotifyEventHandler m_LinkNotifyDelegate;
        
        public _DDKnobEvents_LinkOpenEventHandler m_LinkOpenDelegate;
        
        /// <summary>
        /// Starts at zero and is public so that code outside the class can store and read it;
        /// nothing in this class changes it afterwards.
        /// </summary>
        public int m_dwCookie;

        public void Click()
        {
            if (m_ClickDelegate != null)
            {
                m_ClickDelegate();
            }
        }

        public void DblClick()
        {
            if (m_DblClickDelegate != null)
            {
                m_DblClickDelegate();
            }
        }

        /// <summary>
        /// The first argument is passed by ref to the delegate. If the handler sets it to, say, 0,
        /// the caller sees 0 after KeyDown returns rather than the value it passed in.
        /// </summary>
        public void KeyDown(ref short a, short b)
        {
            if (m_KeyDownDelegate != null)
            {
                m_KeyDownDelegate(ref a, b);
            }
        }

        /// <summary>
        /// As with KeyDown, a handler can rewrite a, and the caller sees the new value.
        /// </summary>
        public void KeyPress(ref short a)
        {
            if (m_KeyPressDelegate != null)
            {
                m_KeyPressDelegate(ref a);
            }
        }

        public void KeyUp(ref short a, short b)
        {
            if (m_KeyUpDelegate != null)
            {
                m_KeyUpDelegate(ref a, b);
            }
        }

        public void MouseDown(short a, short b, int c, int d)
        {
            if (m_MouseDownDelegate != null)
            {
                m_MouseDownDelegate(a, b, c, d);
            }
        }

        public void MouseMove(short a, short b, int c, int d)
        {
            if (m_MouseMoveDelegate != null)
            {
                m_MouseMoveDelegate(a, b, c, d);
            }
        }

        public void MouseUp(short a, short b, int c, int d)
        {
            if (m_MouseUpDelegate != null)
            {
                m_MouseUpDelegate(a, b, c, d);
            }
        }

        public void ReadyStateChange()
        {
            if (m_ReadyStateChangeDelegate != null)
            {
                m_ReadyStateChangeDelegate();
            }
        }

        /// <summary>
        /// b is typed object, so the delegate receives exactly what the caller passed, with no
        /// conversion or checking here.
        /// </summary>
        public void Change(short a, object b)
        {
            if (m_ChangeDelegate != null)
            {
                m_ChangeDelegate(a, b);
            }
        }

        public void LinkClose(short a)
        {
            if (m_LinkCloseDelegate != null)
            {
                m_LinkCloseDelegate(a);
            }
        }

        public void LinkError(short a, short b)
        {
            if (m_LinkErrorDelegate != null)
            {
                m_LinkErrorDelegate(a, b);
            }
        }

        public void LinkNotify(short a)
        {
            if (m_LinkNotifyDelegate != null)
            {
                m_LinkNotifyDelegate(a);
            }
        }

        public void LinkOpen(short a, short b)
        {
            if (m_LinkOpenDelegate != null)
            {
                m_LinkOpenDelegate(a, b);
            }
        }

        /// <summary>
        /// Being internal, only code in this assembly can create a helper. The explicit assignments
        /// repeat the default values, so every event stays unhandled and the cookie stays at zero
        /// until something outside sets them.
        /// </summary>
        internal _DDKnobEvents_SinkHelper()
        {
            this.m_dwCookie = 0;
            this.m_ClickDelegate = null;
            this.m_DblClickDelegate = null;
            this.m_KeyDownDelegate = null;
            this.m_KeyPressDelegate = null;
            this.m_KeyUpDelegate = null;
            this.m_MouseDownDelegate = null;
            this.m_MouseMoveDelegate = null;
            this.m_MouseUpDelegate = null;
            this.m_ReadyStateChangeDelegate = null;
            this.m_ChangeDelegate = null;
            this.m_LinkCloseDelegate = null;
            this.m_LinkErrorDelegate = null;
            this.m_LinkNotifyDelegate = null;
            this.m_LinkOpenDelegate = null;
        }
    }
}
