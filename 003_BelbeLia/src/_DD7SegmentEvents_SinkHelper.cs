/*
 * Implements the _DD7SegmentEvents interface as a sink that forwards each event call to a matching
 * public delegate field. When a field is null, its event method returns without doing anything.
 * The field m_dwCookie is an int that starts at 0 and is not otherwise used inside this class.
 */
namespace BelbeLia
{
	using System.Runtime.CompilerServices;
	using System.Runtime.InteropServices;

	/// <summary>
	/// FHidden hides the type in the type library, and ClassInterfaceType.None generates no class
	/// interface, so COM callers reach it only through the interface it implements.
	/// </summary>
	[TypeLibType(TypeLibTypeFlags.FHidden), ClassInterface(ClassInterfaceType.None)]
	public sealed class _DD7SegmentEvents_SinkHelper : _DD7SegmentEvents
	{
		/// <summary>
		/// Code outside the class assigns these handler fields directly, and a null field means
		/// that event is ignored.
		/// </summary>
		public _DD7SegmentEvents_OverflowEventHandler m_OverflowDelegate;
		public _DD7SegmentEvents_ClickEventHandler m_ClickDelegate;
		public _DD7SegmentEvents_DblClickEventHandler m_DblClickDelegate;
		public _DD7SegmentEvents_KeyDownEventHandler m_KeyDownDelegate;
		public _DD7SegmentEvents_KeyPressEventHandler m_KeyPressDelegate;
		public _DD7SegmentEvents_KeyUpEventHandler m_KeyUpDelegate;
		public _DD7SegmentEvents_MouseDownEventHandler m_MouseDownDelegate;
		public _DD7SegmentEvents_MouseMoveEventHandler m_MouseMoveDelegate;
		public _DD7SegmentEvents_MouseUpEventHandler m_MouseUpDelegate;
		public _DD7SegmentEvents_ReadyStateChangeEventHandler m_ReadyStateChangeDelegate;
		public _DD7SegmentEvents_LinkCloseEventHandler m_LinkCloseDelegate;
		public _DD7SegmentEvents_LinkErrorEventHandler m_LinkErrorDelegate;
		public _DD7SegmentEvents_LinkNotifyEventHandler m_LinkNotifyDelegate;
		public _DD7SegmentEvents_LinkOpenEventHandler m_LinkOpenDelegate;
		/// <summary>
		/// The constructor sets m_dwCookie to 0, and no method here reads or changes it.
		/// </summary>
		public int m_dwCookie;

		public void Overflow()
		{
			if (m_OverflowDelegate != null)
			{
				m_OverflowDelegate();
			}
		}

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
		/// Argument a is passed by ref, so any change the handler makes reaches the caller after
		/// the call returns, while b is passed by value.
		/// </summary>
		public void KeyDown(ref short a, short b)
		{
			if (m_KeyDownDelegate != null)
			{
				m_KeyDownDelegate(ref a, b);
			}
		}

		/// <summary>
		/// As in KeyDown, a handler can change the caller's value through a.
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

		/// <summary>
		/// The four arguments go to the handler unchanged and in the same order, as they also do in
		/// MouseMove and MouseUp.
		/// </summary>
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

		public void LinkClose()
		{
			if (m_LinkCloseDelegate != null)
			{
				m_LinkCloseDelegate();
			}
		}

		/// <summary>
		/// The single short argument is forwarded as it is, and LinkOpen does the same.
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
		/// The constructor is internal, so only code in this assembly can create the sink, and it
		/// starts with every handler null and the cookie at 0.
		/// </summary>
		internal _DD7SegmentEvents_SinkHelper()
		{
			this.m_dwCookie = 0;
			this.m_OverflowDelegate = null;
			this.m_ClickDelegate = null;
			this.m_DblClickDelegate = null;
			this.m_KeyDownDelegate = null;
			this.m_KeyPressDelegate = null;
			this.m_KeyUpDelegate = null;
			this.m_MouseDownDelegate = null;
			this.m_MouseMoveDelegate = null;
			this.m_MouseUpDelegate = null;
			this.m_ReadyStateChangeDelegate = null;
			this.m_LinkCloseDelegate = null;
			this.m_LinkErrorDelegate = null;
			this.m_LinkNotifyDelegate = null;
			this.m_LinkOpenDelegate = null;
		}
	}
}
