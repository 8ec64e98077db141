/*
 * Receives callbacks through the _DDSlideEvents interface and forwards each one to a matching
 * delegate held in a public field, so managed code can react to events raised on the other side of
 * interop. Each callback method reads its own delegate field, and if one is set, invokes it with
 * the same arguments. The caller must store a handler in a field before the matching callback
 * arrives, or that callback is silently dropped. The m_dwCookie field is shared state kept
 * alongside the delegates but not used by any method here.
 */
namespace BelbeLia
{
    using System.Diagnostics.CodeAnalysis;
    using System.Runtime.InteropServices;



    /// <summary>
    /// ClassInterfaceType.None means no class interface is generated, so outside callers reach this
    /// object only through the _DDSlideEvents interface it implements.
    /// </summary>
    [TypeLibType(TypeLibTypeFlags.FHidden), ClassInterface(ClassInterfaceType.None)]
    public sealed class _DDSlideEvents_SinkHelper : _DDSlideEvents
    {
        /// <summary>
        /// Internal, so only code in this assembly can create the helper; every delegate starts
        /// null, so every callback is a no-op until a field is assigned.
        /// </summary>
        internal _DDSlideEvents_SinkHelper()
        {
            this.m_dwCookie = 0;
            this.m_ClickDelegate = null;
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

        /// <summary>
        /// The field is copied to a local before the null test because it is public and may be
        /// cleared between the check and the call; invoking the local avoids a
        /// NullReferenceException in that case.
        /// </summary>
        public void Click()
        {
            _DDSlideEvents_ClickEventHandler clickDelegate = this.m_ClickDelegate;
            if (clickDelegate != null)
            {
                clickDelegate();
            }
        }

        /// <summary>
        /// Because a is passed by ref, a handler that changes it hands the new value back to
        /// whoever raised KeyDown; b is passed by value and flows one way.
        /// </summary>
        public void KeyDown(ref short a, short b)
        {
            _DDSlideEvents_KeyDownEventHandler keyDownDelegate = this.m_KeyDownDelegate;
            if (keyDownDelegate != null)
            {
                keyDownDelegate(ref a, b);
            }
        }

        /// <summary>
        /// As with KeyDown, a handler can rewrite a and the caller sees the new value.
        /// </summary>
        public void KeyPress(ref short a)
        {
            _DDSlideEvents_KeyPressEventHandler keyPressDelegate = this.m_KeyPressDelegate;
            if (keyPressDelegate != null)
            {
                keyPressDelegate(ref a);
            }
        }

        public void KeyUp(ref short a, short b)
        {
            _DDSlideEvents_KeyUpEventHandler keyUpDelegate = this.m_KeyUpDelegate;
            if (keyUpDelegate != null)
            {
                keyUpDelegate(ref a, b);
            }
        }

        /// <summary>
        /// The four arguments are forwarded unchanged and in order to the handler.
        /// </summary>
        public void MouseDown(short a, short b, int c, int d)
        {
            _DDSlideEvents_MouseDownEventHandler mouseDownDelegate = this.m_MouseDownDelegate;
            if (mouseDownDelegate != null)
            {
                mouseDownDelegate(a, b, c, d);
            }
        }

        public void MouseMove(short a, short b, int c, int d)
        {
            _DDSlideEvents_MouseMoveEventHandler mouseMoveDelegate = this.m_MouseMoveDelegate;
            if (mouseMoveDelegate != null)
            {
                mouseMoveDelegate(a, b, c, d);
            }
        }

        public void MouseUp(short a, short b, int c, int d)
        {
            _DDSlideEvents_MouseUpEventHandler mouseUpDelegate = this.m_MouseUpDelegate;
            if (mouseUpDelegate != null)
            {
                mouseUpDelegate(a, b, c, d);
            }
        }

        /// <summary>
        /// Carries no arguments, so the handler learns only that the event happened.
        /// </summary>
        public void ReadyStateChange()
        {
            _DDSlideEvents_ReadyStateChangeEventHandler readyStateChangeDelegate = this.m_ReadyStateChangeDelegate;
            if (readyStateChangeDelegate != null)
            {
                readyStateChangeDelegate();
            }
        }

        /// <summary>
        /// b arrives as object, so the handler must check or cast its runtime type before use.
        /// </summary>
        public void Change(short a, object b)
        {
            _DDSlideEvents_ChangeEventHandler changeDelegate = this.m_ChangeDelegate;
            if (changeDelegate != null)
            {
                changeDelegate(a, b);
            }
        }

        public void LinkClose(short a)
        {
            _DDSlideEvents_LinkCloseEventHandler linkCloseDelegate = this.m_LinkCloseDelegate;
            if (linkCloseDelegate != null)
            {
                linkCloseDelegate(a);
            }
        }

        /// <summary>
        /// Same copy-then-check pattern; with no handler set the error notification is discarded
        /// rather than raised as an exception.
        /// </summary>
        public void LinkError(short a, short b)
        {
            _DDSlideEvents_LinkErrorEventHandler linkErrorDelegate = this.m_LinkErrorDelegate;
            if (linkErrorDelegate != null)
            {
                linkErrorDelegate(a, b);
            }
        }

        public void LinkNotify(short a)
        {
            _DDSlideEvents_LinkNotifyEventHandler linkNotifyDelegate = this.m_LinkNotifyDelegate;
            if (linkNotifyDelegate != null)
            {
                linkNotifyDelegate(a);
            }
        }

        public void LinkOpen(short a, short b)
        {
            _DDSlideEvents_LinkOpenEventHandler linkOpenDelegate = this.m_LinkOpenDelegate;
            if (linkOpenDelegate != null)
            {
                linkOpenDelegate(a, b);
            }
        }


        /// <summary>
        /// The fields are public so the owning code can assign and clear handlers directly; each
        /// holds one delegate per event.
        /// </summary>
        public _DDSlideEvents_ClickEventHandler m_ClickDelegate;
        public _DDSlideEvents_KeyDownEventHandler m_KeyDownDelegate;
        public _DDSlideEvents_KeyPressEventHandler m_KeyPressDelegate;
        public _DDSlideEvents_KeyUpEventHandler m_KeyUpDelegate;
        public _DDSlideEvents_MouseDownEventHandler m_MouseDownDelegate;
        public _DDSlideEvents_MouseMoveEventHandler m_MouseMoveDelegate;
        public _DDSlideEvents_MouseUpEventHandler m_MouseUpDelegate;
        public _DDSlideEvents_ReadyStateChangeEventHandler m_ReadyStateChangeDelegate;
        public _DDSlideEvents_ChangeEventHandler m_ChangeDelegate;
        public _DDSlideEvents_LinkCloseEventHandler m_LinkCloseDelegate;
        public _DDSlideEvents_LinkErrorEventHandler m_LinkErrorDelegate;
        public _DDSlideEvents_LinkNotifyEventHandler m_LinkNotifyDelegate;
        public _DDSlideEvents_LinkOpenEventHandler m_LinkOpenDelegate;
        /// <summary>
        /// Starts at 0 in the constructor and is otherwise only carried by this object, for code
        /// outside these methods to set and read.
        /// </summary>
        public int m_dwCookie;
    }
}
