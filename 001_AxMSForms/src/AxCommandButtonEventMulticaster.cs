using System;
using MSForms;
using System.Runtime.InteropServices;


namespace AxMSForms
{
    /// <summary>
    /// No class interface is generated, so COM reaches these handlers only through the
    /// CommandButtonEvents source interface.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None)]
    public class AxCommandButtonEventMulticaster : MSForms.CommandButtonEvents
    {
        /// <summary>
        /// Every event is raised on this control, which is also passed as the sender.
        /// </summary>
        private AxMSForms.AxCommandButton parent;
        public AxCommandButtonEventMulticaster(AxMSForms.AxCommandButton parent)
        {
            this.parent = parent;
        }
	/// <summary>
	/// Fires before a drag/drop operation is completed.
	/// </summary>
	public virtual void BeforeDragOver(MSForms.ReturnBoolean cancel, MSForms.DataObject data, float x, float y, MSForms.fmDragState dragState, MSForms.ReturnEffect effect, short shift)
	{
		// The ReturnBoolean and ReturnEffect holders are passed by reference, so values a handler
		// sets in them reach the control.
		CommandButtonEvents_BeforeDragOverEvent e = new CommandButtonEvents_BeforeDragOverEvent(cancel, data, x, y, dragState, effect, shift);
		parent.RaiseOnBeforeDragOver(parent, e);

		
		return;
	}

	/// <summary>
	/// Fires when the user drops an object on to the object or pastes an object.
	/// </summary>
	public virtual void BeforeDropOrPaste(MSForms.ReturnBoolean cancel, MSForms.fmAction action, MSForms.DataObject data, float x, float y, MSForms.ReturnEffect effect, short shift)
	{
		// As with drag-over, the cancel and effect holders go into the argument object unchanged
		// so handler results flow back.
		CommandButtonEvents_BeforeDropOrPasteEvent e = new CommandButtonEvents_BeforeDropOrPasteEvent(cancel, action, data, x, y, effect, shift);
		parent.RaiseOnBeforeDropOrPaste(parent, e);

		
		return;
	}

	/// <summary>
	/// Fires when the user clicks the object.
	/// </summary>
	public virtual void Click()
	{
		// Click carries no values, so a plain EventArgs is enough.
		EventArgs e = new EventArgs();
		parent.RaiseOnClickEvent(parent, e);

		
		return;
	}

	/// <summary>
	/// Fires when the user presses and releases a mouse button twice over an object.
	/// </summary>
	public virtual void DblClick(MSForms.ReturnBoolean cancel)
	{
		// A handler may set the cancel holder to stop the double click from being processed
		// further.
		CommandButtonEvents_DblClickEvent e = new CommandButtonEvents_DblClickEvent(cancel);
		parent.RaiseOnDblClick(parent, e);

		
		return;
	}

	/// <summary>
	/// Fires when a run-time error occurs in an event procedure, but cannot be returned to the application.
	/// </summary>
	public virtual void Error(short number, MSForms.ReturnString description, int sCode, string source, string helpFile, int helpContext, MSForms.ReturnBoolean cancelDisplay)
	{
		// The description and cancelDisplay holders are shared with the control, so a handler can
		// change the message or hide it.
		CommandButtonEvents_ErrorEvent e = new CommandButtonEvents_ErrorEvent( number, description, sCode, source, helpFile, helpContext, cancelDisplay);
		parent.RaiseOnError(parent, e);

		
		return;
	}

	/// <summary>
	/// Fires when the user presses a key while an object has the focus.
	/// </summary>
	public virtual void KeyDown(MSForms.ReturnInteger keyCode, short shift)
	{
		// The keyCode holder is shared, so a handler can change or clear the key before the
		// control acts on it.
		CommandButtonEvents_KeyDownEvent e = new CommandButtonEvents_KeyDownEvent( keyCode,shift);
		parent.RaiseOnKeyDownEvent(parent, e);

		
		return;
	}

	/// <summary>
	/// Fires when the user presses and releases an ANSI key.
	/// </summary>
	public virtual void KeyPress(MSForms.ReturnInteger keyAscii)
	{
		// The keyAscii holder is shared, so a handler can replace or clear the typed character.
		CommandButtonEvents_KeyPressEvent e = new CommandButtonEvents_KeyPressEvent(keyAscii);
		parent.RaiseOnKeyPressEvent(parent, e);

		
		return;
	}

	/// <summary>
	/// Fires when the user releases a key while an object has the focus.
	/// </summary>
	public virtual void KeyUp(MSForms.ReturnInteger keyCode, short shift)
	{
		// The keyCode holder is shared, so a handler's changes reach the control.
		CommandButtonEvents_KeyUpEvent e = new CommandButtonEvents_KeyUpEvent( keyCode,shift);
		parent.RaiseOnKeyUpEvent(parent, e);

		
		return;
	}

	/// <summary>
	/// Occurs when the user presses a mouse button while the mouse pointer is over an object.
	/// </summary>
	public virtual void MouseDown(short button, short shift, float x, float y)
	{
		// These values are copied, so changes a handler makes do not reach the control.
		CommandButtonEvents_MouseDownEvent e = new CommandButtonEvents_MouseDownEvent( button,shift,x,y);
		parent.RaiseOnMouseDownEvent(parent, e);

		
		return;
	}

	/// <summary>
	/// Occurs when the user moves the mouse.
	/// </summary>
	public virtual void MouseMove(short button, short shift, float x, float y)
	{
		// This event can fire very often, so each call allocates one argument object.
		CommandButtonEvents_MouseMoveEvent e = new CommandButtonEvents_MouseMoveEvent( button,shift,x,y);
		parent.RaiseOnMouseMoveEvent(parent, e);

		
		return;
	}

	/// <summary>
	/// Occurs when the user releases a mouse button while the mouse pointer is over an object.
	/// </summary>
	public virtual void MouseUp(short button, short shift, float x, float y)
	{
		// These values are copied, so changes a handler makes do not reach the control.
		CommandButtonEvents_MouseUpEvent e = new CommandButtonEvents_MouseUpEvent( button,shift,x,y);
		parent.RaiseOnMouseUpEvent(parent, e);

		
		return;
	}

    }
}
