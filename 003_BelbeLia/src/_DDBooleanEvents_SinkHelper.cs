/*
 * Receives events raised by a COM source through the _DDBooleanEvents interface and passes each
 * one to a matching public delegate field. Outside code assigns the delegates and the cookie. Each
 * interface method checks only its own field and quietly drops the event when that field is null.
 * The methods share no state beyond these fields.
 */
namespace BelbeLia
{
	using System;
	using System.Runtime.InteropServices;

	/// <summary>
	/// ClassInterfaceType.None stops COM from getting an automatic class interface, so callers
	/// reach the type only through _DDBooleanEvents; FHidden keeps it out of type library browsers.
	/// </summary>
	[ClassInterface(ClassInterfaceType.None)]
	[TypeLibType(TypeLibTypeFlags.FHidden)]
	public sealed class _DDBooleanEvents_SinkHelper : _DDBooleanEvents
	{
		/// <summary>
		/// Set to zero by the constructor; any later value comes from outside code, since no method
		/// here reads or writes it.
		/// </summary>
		public int m_dwCookie;

		#region _DDBooleanEvents sink implementation.
		/// <summary>
		/// Each delegate field pairs with the method just below it; while the field is null, that
		/// method does nothing.
		/// </summary>
		public _DDBooleanEvents_ButtonClickEventHandler m_ButtonClickDelegate;
		public void ButtonClick(
			Int16 index,
			Int16 button)
		{
			if (m_ButtonClickDelegate != null)
				m_ButtonClickDelegate(
					index,
					button);
		}

		public _DDBooleanEvents_ClickEventHandler m_ClickDelegate;
		public void Click()
		{
			if (m_ClickDelegate != null)
				m_ClickDelegate();
		}

		public _DDBooleanEvents_DblClickEventHandler m_DblClickDelegate;
		public void DblClick()
		{
			if (m_DblClickDelegate != null)
				m_DblClickDelegate();
		}

		public _DDBooleanEvents_KeyDownEventHandler m_KeyDownDelegate;
		/// <summary>
		/// keyCode is passed by ref, so a handler that changes it hands the new value back to the
		/// COM caller; with no handler the caller gets its original value back.
		/// </summary>
		public void KeyDown(
			ref Int16 keyCode,
			Int16 shift)
		{
			if (m_KeyDownDelegate != null)
				m_KeyDownDelegate(
					ref keyCode,
					shift);
		}

		public _DDBooleanEvents_KeyPressEventHandler m_KeyPressDelegate;
		/// <summary>
		/// keyCode uses the same ref pass-through as KeyDown.
		/// </summary>
		public void KeyPress(
			ref Int16 keyCode)
		{
			if (m_KeyPressDelegate != null)
				m_KeyPressDelegate(
					ref keyCode);
		}

		public _DDBooleanEvents_KeyUpEventHandler m_KeyUpDelegate;
		public void KeyUp(
			ref Int16 keyCode,
			Int16 shift)
		{
			if (m_KeyUpDelegate != null)
				m_KeyUpDelegate(
					ref keyCode,
					shift);
		}

		public _DDBooleanEvents_MouseDownEventHandler m_MouseDownDelegate;
		/// <summary>
		/// All four arguments are forwarded in the order they arrive, and MouseMove and MouseUp use
		/// the same shape.
		/// </summary>
		public void MouseDown(
			Int16 button,
			Int16 shift,
			int x,
			int y)
		{
			if (m_MouseDownDelegate != null)
				m_MouseDownDelegate(
					button,
					shift,
					x,
					y);
		}

		public _DDBooleanEvents_MouseMoveEventHandler m_MouseMoveDelegate;
		public void MouseMove(
			Int16 button,
			Int16 shift,
			int x,
			int y)
		{
			if (m_MouseMoveDelegate != null)
				m_MouseMoveDelegate(
					button,
					shift,
					x,
					y);
		}

		public _DDBooleanEvents_MouseUpEventHandler m_MouseUpDelegate;
		public void MouseUp(
			Int16 button,
			Int16 shift,
			int x,
			int y)
		{
			if (m_MouseUpDelegate != null)
				m_MouseUpDelegate(
					button,
					shift,
					x,
					y);
		}

		public _DDBooleanEvents_ReadyStateChangeEventHandler m_ReadyStateChangeDelegate;
		public void ReadyStateChange()
		{
			if (m_ReadyStateChangeDelegate != null)
				m_ReadyStateChangeDelegate();
		}

		public _DDBooleanEvents_LinkCloseEventHandler m_LinkCloseDelegate;
		public void LinkClose()
		{
			if (m_LinkCloseDelegate != null)
				m_LinkCloseDelegate();
		}

		public _DDBooleanEvents_LinkNotifyEventHandler m_LinkNotifyDelegate;
		public void LinkNotify()
		{
			if (m_LinkNotifyDelegate != null)
				m_LinkNotifyDelegate();
		}

		public _DDBooleanEvents_LinkOpenEventHandler m_LinkOpenDelegate;
		public void LinkOpen(
			Int16 cancel)
		{
			if (m_LinkOpenDelegate != null)
				m_LinkOpenDelegate(
					cancel);
		}

		public _DDBooleanEvents_LinkErrorEventHandler m_LinkErrorDelegate;
		public void LinkError(
			Int16 linkErr)
		{
			if (m_LinkErrorDelegate != null)
				m_LinkErrorDelegate(
					linkErr);
		}

		#endregion

		/// <summary>
		/// Internal, so only code in this assembly can create a sink; it sets every delegate to
		/// null and the cookie to zero, the same values the runtime already gives these fields.
		/// </summary>
		internal _DDBooleanEvents_SinkHelper()
		{
			m_dwCookie = 0;
			m_ButtonClickDelegate = null;
			m_ClickDelegate = null;
			m_DblClickDelegate = null;
			m_KeyDownDelegate = null;
			m_KeyPressDelegate = null;
			m_KeyUpDelegate = null;
			m_MouseDownDelegate = null;
			m_MouseMoveDelegate = null;
			m_MouseUpDelegate = null;
			m_ReadyStateChangeDelegate = null;
			m_LinkCloseDelegate = null;
			m_LinkNotifyDelegate = null;
			m_LinkOpenDelegate = null;
			m_LinkErrorDelegate = null;
		}
	}
}
