using System;
using System.Runtime.InteropServices;
using System.ComponentModel;
using AxHost = System.Windows.Forms.AxHost;
using MSForms;
using AxMSForms;

namespace AxMSForms
{
	/// <summary>
	/// A class that implements the 'event' interface of 'OptionFrame'.
	/// </summary>
	[ClassInterface(ClassInterfaceType.None)]
    public class AxFrameEventMulticaster : OptionFrameEvents
    {
		/// <summary>
		/// The dispatcher of unhandled events from the wrapped control.
		/// </summary>
		private AxFrame parent;

		/// <summary>
		/// Create a new 'Frame' event multicaster object.
		/// </summary>
		/// <param name='parent'>The dispatcher of unhandled events from the wrapped control</param>
		public AxFrameEventMulticaster(AxFrame parent)
        {
			// Every event is forwarded to this parent, so it must be set before the control raises
			// events; a null parent makes every callback throw.
			this.parent = parent;
        }

		/// <summary>
		/// Called by the AxHost ActiveX proxy.
		/// </summary>
		public virtual void AddControl(Control control)
		{
			// The control argument is passed through unchanged and is not checked for null.
			OptionFrameEvents_AddControlEvent evt = new OptionFrameEvents_AddControlEvent(control);
			parent.RaiseOnAddControl(parent, evt);
		}

		/// <summary>
		/// Called by the AxHost ActiveX proxy.
		/// </summary>
		public virtual void BeforeDragOver(ReturnBoolean cancel, Control control, DataObject data, float x, float y, fmDragState state, ReturnEffect effect, short shift)
		{
			// The cancel and effect wrappers are passed by reference, so whatever handlers set on
			// them during RaiseOnBeforeDragOver is what the control sees when this method returns.
			OptionFrameEvents_BeforeDragOverEvent evt = new OptionFrameEvents_BeforeDragOverEvent(cancel, control, data, x, y, state, effect, shift);
			parent.RaiseOnBeforeDragOver(parent, evt);
		}

		/// <summary>
		/// Called by the AxHost ActiveX proxy.
		/// </summary>
		public virtual void BeforeDropOrPaste(ReturnBoolean cancel, Control control, fmAction action, DataObject data, float x, float y, ReturnEffect effect, short shift)
		{
			// The cancel and effect wrappers reach the control through the same objects, so
			// handler answers are visible once RaiseOnBeforeDropOrPaste returns.
			OptionFrameEvents_BeforeDropOrPasteEvent evt = new OptionFrameEvents_BeforeDropOrPasteEvent(cancel, control, action, data, x, y, effect, shift);
			parent.RaiseOnBeforeDropOrPaste(parent, evt);
		}

		/// <summary>
		/// Called by the AxHost ActiveX proxy.
		/// </summary>
		public virtual void Click()
		{
			// Click carries no arguments, so a plain EventArgs is raised instead of a dedicated
			// argument class.
			EventArgs evt = new EventArgs();
			parent.RaiseOnClickEvent(parent, evt);
		}

		/// <summary>
		/// Called by the AxHost ActiveX proxy.
		/// </summary>
		public virtual void DblClick(ReturnBoolean cancel)
		{
			// The cancel wrapper is shared with the control, so a handler can cancel the double
			// click.
			OptionFrameEvents_DblClickEvent evt = new OptionFrameEvents_DblClickEvent(cancel);
			parent.RaiseOnDblClick(parent, evt);
		}

		/// <summary>
		/// Called by the AxHost ActiveX proxy.
		/// </summary>
		public virtual void Error(short number, ReturnString description, int sCode, string source, string helpFile, int helpContext, ReturnBoolean cancelDisplay)
		{
			// The description and cancelDisplay wrappers let handlers replace the message text or
			// stop the control showing it.
			OptionFrameEvents_ErrorEvent evt = new OptionFrameEvents_ErrorEvent(number, description, sCode, source, helpFile, helpContext, cancelDisplay);
			parent.RaiseOnError(parent, evt);
		}

		/// <summary>
		/// Called by the AxHost ActiveX proxy.
		/// </summary>
		public virtual void KeyDown(ReturnInteger keyCode, short shift)
		{
			// A handler can change the key code through the shared keyCode wrapper before the
			// control acts on it.
			OptionFrameEvents_KeyDownEvent evt = new OptionFrameEvents_KeyDownEvent(keyCode, shift);
			parent.RaiseOnKeyDownEvent(parent, evt);
		}

		/// <summary>
		/// Called by the AxHost ActiveX proxy.
		/// </summary>
		public virtual void KeyPress(ReturnInteger keyAscii)
		{
			// The keyAscii wrapper is shared with the control, so handlers can change or cancel
			// the character.
			OptionFrameEvents_KeyPressEvent evt = new OptionFrameEvents_KeyPressEvent(keyAscii);
			parent.RaiseOnKeyPressEvent(parent, evt);
		}

		/// <summary>
		/// Called by the AxHost ActiveX proxy.
		/// </summary>
		public virtual void KeyUp(ReturnInteger keyCode, short shift)
		{
			OptionFrameEvents_KeyUpEvent evt = new OptionFrameEvents_KeyUpEvent(keyCode, shift);
			parent.RaiseOnKeyUpEvent(parent, evt);
		}

		/// <summary>
		/// Called by the AxHost ActiveX proxy.
		/// </summary>
		public virtual void Layout()
		{
			// Layout carries no arguments, so a plain EventArgs is raised.
			EventArgs evt = new EventArgs();
			parent.RaiseOnLayoutEvent(parent, evt);
		}

		/// <summary>
		/// Called by the AxHost ActiveX proxy.
		/// </summary>
		public virtual void MouseDown(short button, short shift, float x, float y)
		{
			OptionFrameEvents_MouseDownEvent evt = new OptionFrameEvents_MouseDownEvent(button, shift, x, y);
			parent.RaiseOnMouseDownEvent(parent, evt);
		}

		/// <summary>
		/// Called by the AxHost ActiveX proxy.
		/// </summary>
		public virtual void MouseMove(short button, short shift, float x, float y)
		{
			OptionFrameEvents_MouseMoveEvent evt = new OptionFrameEvents_MouseMoveEvent(button, shift, x, y);
			// Each mouse move allocates a new argument object before it is forwarded.
			parent.RaiseOnMouseMoveEvent(parent, evt);
		}

		/// <summary>
		/// Called by the AxHost ActiveX proxy.
		/// </summary>
		public virtual void MouseUp(short button, short shift, float x, float y)
		{
			OptionFrameEvents_MouseUpEvent evt = new OptionFrameEvents_MouseUpEvent(button, shift, x, y);
			parent.RaiseOnMouseUpEvent(parent, evt);
		}

		/// <summary>
		/// Called by the AxHost ActiveX proxy.
		/// </summary>
		public virtual void RemoveControl(Control control)
		{
			OptionFrameEvents_RemoveControlEvent evt = new OptionFrameEvents_RemoveControlEvent(control);
			// The control argument is forwarded unchanged to the RemoveControl handlers.
			parent.RaiseOnRemoveControl(parent, evt);
		}

		/// <summary>
		/// Called by the AxHost ActiveX proxy.
		/// </summary>
		public virtual void Scroll(fmScrollAction actionX, fmScrollAction actionY, float requestDx, float requestDy, ReturnSingle actualDx, ReturnSingle actualDy)
		{
			OptionFrameEvents_ScrollEvent evt = new OptionFrameEvents_ScrollEvent(actionX, actionY, requestDx, requestDy, actualDx, actualDy);
			// Handlers report the applied scroll through the actualDx and actualDy wrappers;
			// requestDx and requestDy are read-only copies.
			parent.RaiseOnScrollEvent(parent, evt);
		}

		/// <summary>
		/// Called by the AxHost ActiveX proxy.
		/// </summary>
		public virtual void Zoom(ref short percent)
		{
			// The short is copied into the argument object, because a ref parameter cannot be held
			// in a field.
			OptionFrameEvents_ZoomEvent evt = new OptionFrameEvents_ZoomEvent(percent);
			parent.RaiseOnZoomEvent(parent, evt);
			// This write-back is the only way a zoom handler's change reaches the control; without
			// it the ref argument would return unchanged. For example, if a handler sets
			// evt.percent from 100 to 150, the control receives 150.
			percent = evt.percent;
		}
	}
}
