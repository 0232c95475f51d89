/*
 * Relays a label control's COM events to the AxLabel passed to the constructor. The class
 * implements MSForms.LabelControlEvents, so each callback declared there has a method here. Each
 * method wraps its arguments in an event object, or a plain EventArgs for Click. It then hands
 * that object to the matching Raise method on parent, with parent as the sender.
 */
using System;
using System.Runtime.InteropServices;

namespace AxMSForms
{
    /// <summary>
    /// ClassInterfaceType.None stops COM interop from generating a class interface, so COM clients
    /// reach this object only through the interfaces it implements, here the event interface.
    /// </summary>
    [ClassInterfaceAttribute(ClassInterfaceType.None)]
    public class AxLabelEventMulticaster : MSForms.LabelControlEvents
    {
        /// <summary>
        /// Target of every forwarded event, set once by the constructor; if it is null, each
        /// handler throws NullReferenceException when it calls a Raise method.
        /// </summary>
        private AxLabel parent;

        public AxLabelEventMulticaster(AxLabel parent)
        {
            this.parent = parent;
        }

        public virtual void BeforeDragOver(MSForms.ReturnBoolean cancel, MSForms.DataObject data, float x, float y, MSForms.fmDragState dragState, MSForms.ReturnEffect effect, short shift)
        {
            LabelControlEvents_BeforeDragOverEvent e = new LabelControlEvents_BeforeDragOverEvent(cancel, data, x, y, dragState, effect, shift);
            parent.RaiseOnBeforeDragOver(parent, e);
        }

        public virtual void BeforeDropOrPaste(MSForms.ReturnBoolean cancel, MSForms.fmAction action, MSForms.DataObject data, float x, float y, MSForms.ReturnEffect effect, short shift)
        {
            LabelControlEvents_BeforeDropOrPasteEvent e = new LabelControlEvents_BeforeDropOrPasteEvent(cancel, action, data, x, y, effect, shift);
            parent.RaiseOnBeforeDropOrPaste(parent, e);
        }

        /// <summary>
        /// Click brings no arguments, so a new plain EventArgs is raised.
        /// </summary>
        public virtual void Click()
        {
            EventArgs e = new EventArgs();
            parent.RaiseOnClickEvent(parent, e);
        }

        public virtual void DblClick(MSForms.ReturnBoolean cancel)
        {
            LabelControlEvents_DblClickEvent e = new LabelControlEvents_DblClickEvent(cancel);
            parent.RaiseOnDblClick(parent, e);
        }

        public virtual void Error(short number, MSForms.ReturnString description, int sCode, string source, string helpFile, int helpContext, MSForms.ReturnBoolean cancelDisplay)
        {
            LabelControlEvents_ErrorEvent e = new LabelControlEvents_ErrorEvent(number, description, sCode, source, helpFile, helpContext, cancelDisplay);
            parent.RaiseOnError(parent, e);
        }

        /// <summary>
        /// Down, move and up each get their own event type though their fields are the same, so the
        /// parent raises them through separate methods.
        /// </summary>
        public virtual void MouseDown(short button, short shift, float x, float y)
        {
            LabelControlEvents_MouseDownEvent e = new LabelControlEvents_MouseDownEvent(button, shift, x, y);
            parent.RaiseOnMouseDownEvent(parent, e);
        }

        public virtual void MouseMove(short button, short shift, float x, float y)
        {
            LabelControlEvents_MouseMoveEvent e = new LabelControlEvents_MouseMoveEvent(button, shift, x, y);
            parent.RaiseOnMouseMoveEvent(parent, e);
        }

        public virtual void MouseUp(short button, short shift, float x, float y)
        {
            LabelControlEvents_MouseUpEvent e = new LabelControlEvents_MouseUpEvent(button, shift, x, y);
            parent.RaiseOnMouseUpEvent(parent, e);
        }
    }
}
