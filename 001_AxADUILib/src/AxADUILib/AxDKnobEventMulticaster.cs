/*
 * Turns each callback from the BelbeLia._DDKnobEvents interface into a .NET event on the AxDKnob
 * given at construction. Each method wraps its arguments in a new event-args object and passes it
 * to the matching Raise method, with that AxDKnob as the sender. For the key callbacks with ref
 * parameters, whatever value the handlers leave in the args is copied back to the caller, so a
 * handler can change the key.
 */
using System;
namespace AxADUILib
{
	/// <summary>
	/// With ClassInterfaceType.None, no class interface is generated, so COM reaches this object
	/// only through the interfaces it implements, such as _DDKnobEvents.
	/// </summary>
	[System.Runtime.InteropServices.ClassInterface(System.Runtime.InteropServices.ClassInterfaceType.None)]
	public class AxDKnobEventMulticaster : BelbeLia._DDKnobEvents {

		/// <summary>
		/// Set once in the constructor and used as both target and sender by every callback; if it
		/// is null, the first callback throws NullReferenceException.
		/// </summary>
		private AxDKnob parent;

		public AxDKnobEventMulticaster(AxDKnob parent) {
			this.parent = parent;
		}

		public virtual void Click() {
			EventArgs e = new EventArgs();
			parent.RaiseOnClickEvent(parent, e);
		}

		public virtual void DblClick() {
			EventArgs e = new EventArgs();
			parent.RaiseOnDblClick(parent, e);
		}

		public virtual void KeyDown(ref Int16 keyCode, Int16 shift) {
			_DDKnobEvents_KeyDownEvent e = new _DDKnobEvents_KeyDownEvent(keyCode, shift);
			// The raise must finish before the copy-back below, so that changes made by the
			// handlers are the ones returned.
			parent.RaiseOnKeyDownEvent(parent, e);
			// update any [in, out] params
			keyCode = e.keyCode;
		}

		public virtual void KeyPress(ref Int16 keyAscii) {
			_DDKnobEvents_KeyPressEvent e = new _DDKnobEvents_KeyPressEvent(keyAscii);
			parent.RaiseOnKeyPressEvent(parent, e);
			// update any [in, out] params
			keyAscii = e.keyAscii;
		}

		public virtual void KeyUp(ref Int16 keyCode, Int16 shift) {
			_DDKnobEvents_KeyUpEvent e = new _DDKnobEvents_KeyUpEvent(keyCode, shift);
			parent.RaiseOnKeyUpEvent(parent, e);
			// update any [in, out] params
			keyCode = e.keyCode;
		}

		public virtual void MouseDown(Int16 button, Int16 shift, Int32 x, Int32 y) {
			_DDKnobEvents_MouseDownEvent e = new _DDKnobEvents_MouseDownEvent(button, shift, x, y);
			parent.RaiseOnMouseDownEvent(parent, e);
		}

		public virtual void MouseMove(Int16 button, Int16 shift, Int32 x, Int32 y) {
			_DDKnobEvents_MouseMoveEvent e = new _DDKnobEvents_MouseMoveEvent(button, shift, x, y);
			parent.RaiseOnMouseMoveEvent(parent, e);
		}

		public virtual void MouseUp(Int16 button, Int16 shift, Int32 x, Int32 y) {
			_DDKnobEvents_MouseUpEvent e = new _DDKnobEvents_MouseUpEvent(button, shift, x, y);
			parent.RaiseOnMouseUpEvent(parent, e);
		}

		public virtual void ReadyStateChange() {
			EventArgs e = new EventArgs();
			parent.RaiseOnReadyStateChange(parent, e);
		}

		public virtual void Change(Int16 pointerNo, Object value) {
			// The Object value is passed through as received, with no conversion.
			_DDKnobEvents_ChangeEvent e = new _DDKnobEvents_ChangeEvent(pointerNo, value);
			parent.RaiseOnChange(parent, e);
		}

		public virtual void LinkClose(Int16 ptrIndex) {
			_DDKnobEvents_LinkCloseEvent e = new _DDKnobEvents_LinkCloseEvent(ptrIndex);
			parent.RaiseOnLinkClose(parent, e);
		}

		public virtual void LinkError(Int16 ptrIndex, Int16 linkerr) {
			_DDKnobEvents_LinkErrorEvent e = new _DDKnobEvents_LinkErrorEvent(ptrIndex, linkerr);
			parent.RaiseOnLinkError(parent, e);
		}

		public virtual void LinkNotify(Int16 ptrIndex) {
			_DDKnobEvents_LinkNotifyEvent e = new _DDKnobEvents_LinkNotifyEvent(ptrIndex);
			parent.RaiseOnLinkNotify(parent, e);
		}

		public virtual void LinkOpen(Int16 ptrIndex, Int16 cancel) {
			_DDKnobEvents_LinkOpenEvent e = new _DDKnobEvents_LinkOpenEvent(ptrIndex, cancel);
			parent.RaiseOnLinkOpen(parent, e);
		}
	}
}
