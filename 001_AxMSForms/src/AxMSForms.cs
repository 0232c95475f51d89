/*
 * Turns callbacks from the MSForms MultiPage control into .NET events. The control calls a method
 * on AxMultiPageEventMulticaster. That method packs the arguments into a new event object of the
 * matching MultiPageEvents class and hands it to the parent AxMultiPage's RaiseOn method, with the
 * parent as sender. The event classes are plain holders whose constructors only store their
 * arguments. Arguments of the MSForms Return types pass through as the same object, so a handler
 * answers the control by setting their values. Zoom is the one callback that reads a field back
 * from its event object after raising it.
 */
namespace AxMSForms
{
    using MSForms;
    using System;
    using System.ComponentModel;
    using System.Runtime.InteropServices;
    using System.Security.Permissions;
    using System.Windows.Forms;

    /// <summary>
    /// Event data for AddControl, holding the page index and the control that was added.
    /// </summary>
    public class MultiPageEvents_AddControlEvent
    {
        public MSForms.Control control;
        public int index;

        /// <summary>
        /// Parameters come in the callback's order, index then control. The fields are public and
        /// writable, but the multicaster never reads them back, so reassigning them in a handler
        /// has no effect on the control.
        /// </summary>
        public MultiPageEvents_AddControlEvent(int index, MSForms.Control control)
        {
            this.index = index;
            this.control = control;
        }
    }

    /// <summary>
    /// Event data for BeforeDragOver. cancel and effect are the control's return objects, so a
    /// handler answers the control through them; the other fields are copies.
    /// </summary>
    public class MultiPageEvents_BeforeDragOverEvent
    {
        /// <summary>
        /// To cancel, a handler sets the value held by this object. Assigning a different object to
        /// the field is not seen by the control, because the multicaster discards the event object
        /// once the raise returns.
        /// </summary>
        public MSForms.ReturnBoolean cancel;
        public MSForms.Control control;
        public MSForms.DataObject data;
        /// <summary>
        /// The same rule applies here as for cancel: set the value on the object the control passed
        /// in, rather than replacing the field.
        /// </summary>
        public MSForms.ReturnEffect effect;
        public int index;
        public short shift;
        /// <summary>
        /// Drag state is stored as the MSForms fmDragState value received, with no mapping to any
        /// .NET drag type.
        /// </summary>
        public fmDragState state;
        public float x;
        public float y;

        /// <summary>
        /// The parameter order follows the BeforeDragOver callback, with cancel second, state after
        /// the coordinates and effect next to last. The field declarations above are alphabetical,
        /// so they do not show this order.
        /// </summary>
        public MultiPageEvents_BeforeDragOverEvent(int index, MSForms.ReturnBoolean cancel, MSForms.Control control, MSForms.DataObject data, float x, float y, fmDragState state, MSForms.ReturnEffect effect, short shift)
        {
            this.index = index;
            this.cancel = cancel;
            this.control = control;
            this.data = data;
            this.x = x;
            this.y = y;
            this.state = state;
            this.effect = effect;
            this.shift = shift;
        }
    }

    /// <summary>
    /// Event data for BeforeDropOrPaste. cancel and effect are the control's return objects, as in
    /// BeforeDragOver; the other fields are copies.
    /// </summary>
    public class MultiPageEvents_BeforeDropOrPasteEvent
    {
        /// <summary>
        /// Unlike BeforeDragOver, this event carries an fmAction and has no fmDragState field.
        /// </summary>
        public fmAction action;
        public MSForms.ReturnBoolean cancel;
        public MSForms.Control control;
        public MSForms.DataObject data;
        public MSForms.ReturnEffect effect;
        public int index;
        public short shift;
        public float x;
        public float y;

        /// <summary>
        /// The order differs from BeforeDragOver: action sits between control and data, and there
        /// is no state before effect. Callers must match this signature, not the field list.
        /// </summary>
        public MultiPageEvents_BeforeDropOrPasteEvent(int index, MSForms.ReturnBoolean cancel, MSForms.Control control, fmAction action, MSForms.DataObject data, float x, float y, MSForms.ReturnEffect effect, short shift)
        {
            this.index = index;
            this.cancel = cancel;
            this.control = control;
            this.action = action;
            this.data = data;
            this.x = x;
            this.y = y;
            this.effect = effect;
            this.shift = shift;
        }
    }

    /// <summary>
    /// Carries only the index the callback reported. Click has no return object, so nothing a
    /// handler does here flows back to the control.
    /// </summary>
    public class MultiPageEvents_ClickEvent
    {
        public int index;

        public MultiPageEvents_ClickEvent(int index)
        {
            this.index = index;
        }
    }

    /// <summary>
    /// index is a value, while cancel is the shared return object, so only cancel can carry an
    /// answer back.
    /// </summary>
    public class MultiPageEvents_DblClickEvent
    {
        public MSForms.ReturnBoolean cancel;
        public int index;

        public MultiPageEvents_DblClickEvent(int index, MSForms.ReturnBoolean cancel)
        {
            this.index = index;
            this.cancel = cancel;
        }
    }

    /// <summary>
    /// Of its eight fields, description and cancelDisplay are return objects a handler can set.
    /// index, number, sCode, source, helpFile and helpContext are stored values.
    /// </summary>
    public class MultiPageEvents_ErrorEvent
    {
        public MSForms.ReturnBoolean cancelDisplay;
        public MSForms.ReturnString description;
        public int helpContext;
        public string helpFile;
        public int index;
        /// <summary>
        /// number is a 16-bit short while sCode is a 32-bit int. Both are kept exactly as received,
        /// with no widening or conversion between them.
        /// </summary>
        public short number;
        public int sCode;
        public string source;

        /// <summary>
        /// Argument order is index, number, description, sCode, source, helpFile, helpContext,
        /// cancelDisplay, which is the order the Error callback passes them in.
        /// </summary>
        public MultiPageEvents_ErrorEvent(int index, short number, MSForms.ReturnString description, int sCode, string source, string helpFile, int helpContext, MSForms.ReturnBoolean cancelDisplay)
        {
            this.index = index;
            this.number = number;
            this.description = description;
            this.sCode = sCode;
            this.source = source;
            this.helpFile = helpFile;
            this.helpContext = helpContext;
            this.cancelDisplay = cancelDisplay;
        }
    }

    /// <summary>
    /// There is no index field. The key callbacks supply only the key value holder and shift,
    /// unlike the mouse callbacks, which also supply an index.
    /// </summary>
    public class MultiPageEvents_KeyDownEvent
    {
        /// <summary>
        /// keyCode is the control's return object rather than a number, so a handler changes the
        /// key by setting its value, not by replacing the field.
        /// </summary>
        public MSForms.ReturnInteger keyCode;
        public short shift;

        public MultiPageEvents_KeyDownEvent(MSForms.ReturnInteger keyCode, short shift)
        {
            this.keyCode = keyCode;
            this.shift = shift;
        }
    }

    /// <summary>
    /// Holds the return object alone. KeyPress receives no shift argument, unlike KeyDown and
    /// KeyUp.
    /// </summary>
    public class MultiPageEvents_KeyPressEvent
    {
        public MSForms.ReturnInteger keyAscii;

        public MultiPageEvents_KeyPressEvent(MSForms.ReturnInteger keyAscii)
        {
            this.keyAscii = keyAscii;
        }
    }

    /// <summary>
    /// Same shape as the KeyDown event. It is a separate class so that each handler delegate names
    /// its own argument type.
    /// </summary>
    public class MultiPageEvents_KeyUpEvent
    {
        public MSForms.ReturnInteger keyCode;
        public short shift;

        public MultiPageEvents_KeyUpEvent(MSForms.ReturnInteger keyCode, short shift)
        {
            this.keyCode = keyCode;
            this.shift = shift;
        }
    }

    /// <summary>
    /// Layout carries only an index and no return object, so handlers can only observe it.
    /// </summary>
    public class MultiPageEvents_LayoutEvent
    {
        public int index;

        public MultiPageEvents_LayoutEvent(int index)
        {
            this.index = index;
        }
    }

    /// <summary>
    /// MouseDown, MouseMove and MouseUp share the same five fields and constructor order (index,
    /// button, shift, x, y), each stored as received.
    /// </summary>
    public class MultiPageEvents_MouseDownEvent
    {
        public short button;
        public int index;
        public short shift;
        public float x;
        public float y;

        public MultiPageEvents_MouseDownEvent(int index, short button, short shift, float x, float y)
        {
            this.index = index;
            this.button = button;
            this.shift = shift;
            this.x = x;
            this.y = y;
        }
    }

    /// <summary>
    /// Identical in layout to the MouseDown event, but a distinct type for its own delegate.
    /// </summary>
    public class MultiPageEvents_MouseMoveEvent
    {
        public short button;
        public int index;
        public short shift;
        public float x;
        public float y;

        public MultiPageEvents_MouseMoveEvent(int index, short button, short shift, float x, float y)
        {
            this.index = index;
            this.button = button;
            this.shift = shift;
            this.x = x;
            this.y = y;
        }
    }

    /// <summary>
    /// Identical in layout to the MouseDown and MouseMove events.
    /// </summary>
    public class MultiPageEvents_MouseUpEvent
    {
        public short button;
        public int index;
        public short shift;
        public float x;
        public float y;

        public MultiPageEvents_MouseUpEvent(int index, short button, short shift, float x, float y)
        {
            this.index = index;
            this.button = button;
            this.shift = shift;
            this.x = x;
            this.y = y;
        }
    }

    /// <summary>
    /// Mirrors the AddControl event, holding the index and control in the same parameter order.
    /// </summary>
    public class MultiPageEvents_RemoveControlEvent
    {
        public MSForms.Control control;
        public int index;

        public MultiPageEvents_RemoveControlEvent(int index, MSForms.Control control)
        {
            this.index = index;
            this.control = control;
        }
    }

    /// <summary>
    /// requestDx and requestDy are plain floats, while actualDx and actualDy are ReturnSingle
    /// objects. A handler can pass a result back only through the latter, since the multicaster
    /// reads nothing from this object after raising it.
    /// </summary>
    public class MultiPageEvents_ScrollEvent
    {
        public fmScrollAction actionX;
        public fmScrollAction actionY;
        public MSForms.ReturnSingle actualDx;
        public MSForms.ReturnSingle actualDy;
        public int index;
        public float requestDx;
        public float requestDy;

        /// <summary>
        /// Arguments arrive as index, the two actions, the two requested deltas, then the two
        /// actual-delta holders.
        /// </summary>
        public MultiPageEvents_ScrollEvent(int index, fmScrollAction actionX, fmScrollAction actionY, float requestDx, float requestDy, MSForms.ReturnSingle actualDx, MSForms.ReturnSingle actualDy)
        {
            this.index = index;
            this.actionX = actionX;
            this.actionY = actionY;
            this.requestDx = requestDx;
            this.requestDy = requestDy;
            this.actualDx = actualDx;
            this.actualDy = actualDy;
        }
    }

    /// <summary>
    /// percent is a plain short, not a return object. The value a handler leaves here is copied
    /// back to the control by the multicaster's Zoom method after the event is raised.
    /// </summary>
    public class MultiPageEvents_ZoomEvent
    {
        public int index;
        public short percent;

        public MultiPageEvents_ZoomEvent(int index, short percent)
        {
            this.index = index;
            this.percent = percent;
        }
    }
    /// <summary>
    /// With ClassInterfaceType.None, COM sees no generated class interface for this type, only the
    /// MultiPageEvents interface it implements. The control's callbacks therefore arrive through
    /// that interface's methods.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None)]
    public class AxMultiPageEventMulticaster : MSForms.MultiPageEvents
    {
        /// <summary>
        /// Each callback raises on this AxMultiPage and passes it as sender. It is set once in the
        /// constructor and never checked for null, so a multicaster built with null throws
        /// NullReferenceException on its first callback.
        /// </summary>
        private AxMultiPage parent;

        public AxMultiPageEventMulticaster(AxMultiPage parent)
        {
            this.parent = parent;
        }

        /// <summary>
        /// Every callback follows this shape: build a new event object from the arguments, then
        /// call the parent's matching RaiseOn method with the parent as sender. A fresh object per
        /// call means handlers never see one call's data in another.
        /// </summary>
        public virtual void AddControl(int index, MSForms.Control control)
        {
            MultiPageEvents_AddControlEvent e = new MultiPageEvents_AddControlEvent(index, control);
            this.parent.RaiseOnAddControl(this.parent, e);
        }

        /// <summary>
        /// cancel and effect are forwarded as the same objects received. Values a handler sets on
        /// them are already in the control's objects when this method returns.
        /// </summary>
        public virtual void BeforeDragOver(int index, MSForms.ReturnBoolean cancel, MSForms.Control control, MSForms.DataObject data, float x, float y, MSForms.fmDragState state, MSForms.ReturnEffect effect, short shift)
        {
            MultiPageEvents_BeforeDragOverEvent e = new MultiPageEvents_BeforeDragOverEvent(index, cancel, control, data, x, y, state, effect, shift);
            this.parent.RaiseOnBeforeDragOver(this.parent, e);
        }

        /// <summary>
        /// Arguments are passed to the event constructor in exactly the callback's order, including
        /// action before data, so the two signatures must stay aligned.
        /// </summary>
        public virtual void BeforeDropOrPaste(int index, MSForms.ReturnBoolean cancel, MSForms.Control control, MSForms.fmAction action, MSForms.DataObject data, float x, float y, MSForms.ReturnEffect effect, short shift)
        {
            MultiPageEvents_BeforeDropOrPasteEvent e = new MultiPageEvents_BeforeDropOrPasteEvent(index, cancel, control, action, data, x, y, effect, shift);
            this.parent.RaiseOnBeforeDropOrPaste(this.parent, e);
        }

        /// <summary>
        /// Change has no arguments, so a plain new EventArgs is raised instead of a MultiPage event
        /// class.
        /// </summary>
        public virtual void Change()
        {
            EventArgs e = new EventArgs();
            this.parent.RaiseOnChange(this.parent, e);
        }

        /// <summary>
        /// Index is the only data. The parent's method for this event is RaiseOnClickEvent, not
        /// RaiseOnClick.
        /// </summary>
        public virtual void Click(int index)
        {
            MultiPageEvents_ClickEvent e = new MultiPageEvents_ClickEvent(index);
            this.parent.RaiseOnClickEvent(this.parent, e);
        }

        /// <summary>
        /// The cancel holder reaches handlers unchanged, so cancelling a double-click happens
        /// through that object.
        /// </summary>
        public virtual void DblClick(int index, MSForms.ReturnBoolean cancel)
        {
            MultiPageEvents_DblClickEvent e = new MultiPageEvents_DblClickEvent(index, cancel);
            this.parent.RaiseOnDblClick(this.parent, e);
        }

        /// <summary>
        /// All eight arguments go into the event object in the same order. description and
        /// cancelDisplay remain the control's objects.
        /// </summary>
        public virtual void Error(int index, short number, MSForms.ReturnString description, int sCode, string source, string helpFile, int helpContext, MSForms.ReturnBoolean cancelDisplay)
        {
            MultiPageEvents_ErrorEvent e = new MultiPageEvents_ErrorEvent(index, number, description, sCode, source, helpFile, helpContext, cancelDisplay);
            this.parent.RaiseOnError(this.parent, e);
        }

        /// <summary>
        /// No index is passed for key callbacks. The event holds keyCode and shift only.
        /// </summary>
        public virtual void KeyDown(MSForms.ReturnInteger keyCode, short shift)
        {
            MultiPageEvents_KeyDownEvent e = new MultiPageEvents_KeyDownEvent(keyCode, shift);
            this.parent.RaiseOnKeyDownEvent(this.parent, e);
        }

        /// <summary>
        /// Only the key value holder is wrapped. Any change a handler makes goes through that
        /// object.
        /// </summary>
        public virtual void KeyPress(MSForms.ReturnInteger keyAscii)
        {
            MultiPageEvents_KeyPressEvent e = new MultiPageEvents_KeyPressEvent(keyAscii);
            this.parent.RaiseOnKeyPressEvent(this.parent, e);
        }

        /// <summary>
        /// Mirrors KeyDown, raising through RaiseOnKeyUpEvent.
        /// </summary>
        public virtual void KeyUp(MSForms.ReturnInteger keyCode, short shift)
        {
            MultiPageEvents_KeyUpEvent e = new MultiPageEvents_KeyUpEvent(keyCode, shift);
            this.parent.RaiseOnKeyUpEvent(this.parent, e);
        }

        /// <summary>
        /// Raises the Layout event with the index alone. Nothing is read back.
        /// </summary>
        public virtual void Layout(int index)
        {
            MultiPageEvents_LayoutEvent e = new MultiPageEvents_LayoutEvent(index);
            this.parent.RaiseOnLayoutEvent(this.parent, e);
        }

        /// <summary>
        /// button and shift are forwarded as raw shorts. No bits are decoded here, so handlers
        /// receive the control's values directly.
        /// </summary>
        public virtual void MouseDown(int index, short button, short shift, float x, float y)
        {
            MultiPageEvents_MouseDownEvent e = new MultiPageEvents_MouseDownEvent(index, button, shift, x, y);
            this.parent.RaiseOnMouseDownEvent(this.parent, e);
        }

        /// <summary>
        /// Same forwarding as MouseDown, raised through RaiseOnMouseMoveEvent.
        /// </summary>
        public virtual void MouseMove(int index, short button, short shift, float x, float y)
        {
            MultiPageEvents_MouseMoveEvent e = new MultiPageEvents_MouseMoveEvent(index, button, shift, x, y);
            this.parent.RaiseOnMouseMoveEvent(this.parent, e);
        }

        /// <summary>
        /// Same forwarding as MouseDown, raised through RaiseOnMouseUpEvent.
        /// </summary>
        public virtual void MouseUp(int index, short button, short shift, float x, float y)
        {
            MultiPageEvents_MouseUpEvent e = new MultiPageEvents_MouseUpEvent(index, button, shift, x, y);
            this.parent.RaiseOnMouseUpEvent(this.parent, e);
        }

        /// <summary>
        /// Mirrors AddControl: it wraps index and control and raises through RaiseOnRemoveControl.
        /// </summary>
        public virtual void RemoveControl(int index, MSForms.Control control)
        {
            MultiPageEvents_RemoveControlEvent e = new MultiPageEvents_RemoveControlEvent(index, control);
            this.parent.RaiseOnRemoveControl(this.parent, e);
        }

        /// <summary>
        /// The actual-delta holders pass through as the same objects, so a handler's values reach
        /// the control. The requested deltas are only informational copies.
        /// </summary>
        public virtual void Scroll(int index, MSForms.fmScrollAction actionX, MSForms.fmScrollAction actionY, float requestDx, float requestDy, MSForms.ReturnSingle actualDx, MSForms.ReturnSingle actualDy)
        {
            MultiPageEvents_ScrollEvent e = new MultiPageEvents_ScrollEvent(index, actionX, actionY, requestDx, requestDy, actualDx, actualDy);
            this.parent.RaiseOnScroll(this.parent, e);
        }

        /// <summary>
        /// The only callback with a ref parameter. percent is copied into the event object, the
        /// parent raises it, and e.percent is written back to the ref. For example, if percent
        /// arrives as 100 and a handler sets e.percent to 150, the caller sees 150. With no change,
        /// 100 is returned as it came in.
        /// </summary>
        public virtual void Zoom(int index, ref short percent)
        {
            MultiPageEvents_ZoomEvent e = new MultiPageEvents_ZoomEvent(index, percent);
            this.parent.RaiseOnZoom(this.parent, e);
            // Without this write-back, a handler's change would stay inside the discarded event
            // object and the control would keep its original percent.
            percent = e.percent;
        }
    }

    /// <summary>
    /// Each delegate below takes the raising object as sender plus one event object of its paired
    /// type. Every control group in this list uses this same two-parameter shape.
    /// </summary>
    public delegate void CommandButtonEvents_BeforeDragOverEventHandler(object sender, CommandButtonEvents_BeforeDragOverEvent e);

    public delegate void CommandButtonEvents_BeforeDropOrPasteEventHandler(object sender, CommandButtonEvents_BeforeDropOrPasteEvent e);

    public delegate void CommandButtonEvents_DblClickEventHandler(object sender, CommandButtonEvents_DblClickEvent e);

    public delegate void CommandButtonEvents_ErrorEventHandler(object sender, CommandButtonEvents_ErrorEvent e);

    public delegate void CommandButtonEvents_KeyDownEventHandler(object sender, CommandButtonEvents_KeyDownEvent e);

    public delegate void CommandButtonEvents_KeyPressEventHandler(object sender, CommandButtonEvents_KeyPressEvent e);

    public delegate void CommandButtonEvents_KeyUpEventHandler(object sender, CommandButtonEvents_KeyUpEvent e);

    public delegate void CommandButtonEvents_MouseDownEventHandler(object sender, CommandButtonEvents_MouseDownEvent e);

    public delegate void CommandButtonEvents_MouseMoveEventHandler(object sender, CommandButtonEvents_MouseMoveEvent e);

    public delegate void CommandButtonEvents_MouseUpEventHandler(object sender, CommandButtonEvents_MouseUpEvent e);

    /// <summary>
    /// The Image handlers listed here cover drag, drop, double-click, error and mouse events, with
    /// no key handlers.
    /// </summary>
    public delegate void ImageEvents_BeforeDragOverEventHandler(object sender, ImageEvents_BeforeDragOverEvent e);

    public delegate void ImageEvents_BeforeDropOrPasteEventHandler(object sender, ImageEvents_BeforeDropOrPasteEvent e);

    public delegate void ImageEvents_DblClickEventHandler(object sender, ImageEvents_DblClickEvent e);

    public delegate void ImageEvents_ErrorEventHandler(object sender, ImageEvents_ErrorEvent e);

    public delegate void ImageEvents_MouseDownEventHandler(object sender, ImageEvents_MouseDownEvent e);

    public delegate void ImageEvents_MouseMoveEventHandler(object sender, ImageEvents_MouseMoveEvent e);

    public delegate void ImageEvents_MouseUpEventHandler(object sender, ImageEvents_MouseUpEvent e);

    /// <summary>
    /// The Label handlers have the same seven kinds as the Image group.
    /// </summary>
    public delegate void LabelControlEvents_BeforeDragOverEventHandler(object sender, LabelControlEvents_BeforeDragOverEvent e);

    public delegate void LabelControlEvents_BeforeDropOrPasteEventHandler(object sender, LabelControlEvents_BeforeDropOrPasteEvent e);

    public delegate void LabelControlEvents_DblClickEventHandler(object sender, LabelControlEvents_DblClickEvent e);

    public delegate void LabelControlEvents_ErrorEventHandler(object sender, LabelControlEvents_ErrorEvent e);

    public delegate void LabelControlEvents_MouseDownEventHandler(object sender, LabelControlEvents_MouseDownEvent e);

    public delegate void LabelControlEvents_MouseMoveEventHandler(object sender, LabelControlEvents_MouseMoveEvent e);

    public delegate void LabelControlEvents_MouseUpEventHandler(object sender, LabelControlEvents_MouseUpEvent e);

    /// <summary>
    /// Each of the Mdc groups that follow has ten handlers: the Image set plus KeyDown, KeyPress
    /// and KeyUp.
    /// </summary>
    public delegate void MdcCheckBoxEvents_BeforeDragOverEventHandler(object sender, MdcCheckBoxEvents_BeforeDragOverEvent e);

    public delegate void MdcCheckBoxEvents_BeforeDropOrPasteEventHandler(object sender, MdcCheckBoxEvents_BeforeDropOrPasteEvent e);

    public delegate void MdcCheckBoxEvents_DblClickEventHandler(object sender, MdcCheckBoxEvents_DblClickEvent e);

    public delegate void MdcCheckBoxEvents_ErrorEventHandler(object sender, MdcCheckBoxEvents_ErrorEvent e);

    public delegate void MdcCheckBoxEvents_KeyDownEventHandler(object sender, MdcCheckBoxEvents_KeyDownEvent e);

    public delegate void MdcCheckBoxEvents_KeyPressEventHandler(object sender, MdcCheckBoxEvents_KeyPressEvent e);

    public delegate void MdcCheckBoxEvents_KeyUpEventHandler(object sender, MdcCheckBoxEvents_KeyUpEvent e);

    public delegate void MdcCheckBoxEvents_MouseDownEventHandler(object sender, MdcCheckBoxEvents_MouseDownEvent e);

    public delegate void MdcCheckBoxEvents_MouseMoveEventHandler(object sender, MdcCheckBoxEvents_MouseMoveEvent e);

    public delegate void MdcCheckBoxEvents_MouseUpEventHandler(object sender, MdcCheckBoxEvents_MouseUpEvent e);

    public delegate void MdcComboEvents_BeforeDragOverEventHandler(object sender, MdcComboEvents_BeforeDragOverEvent e);

    public delegate void MdcComboEvents_BeforeDropOrPasteEventHandler(object sender, MdcComboEvents_BeforeDropOrPasteEvent e);

    public delegate void MdcComboEvents_DblClickEventHandler(object sender, MdcComboEvents_DblClickEvent e);

    public delegate void MdcComboEvents_ErrorEventHandler(object sender, MdcComboEvents_ErrorEvent e);

    public delegate void MdcComboEvents_KeyDownEventHandler(object sender, MdcComboEvents_KeyDownEvent e);

    public delegate void MdcComboEvents_KeyPressEventHandler(object sender, MdcComboEvents_KeyPressEvent e);

    public delegate void MdcComboEvents_KeyUpEventHandler(object sender, MdcComboEvents_KeyUpEvent e);

    public delegate void MdcComboEvents_MouseDownEventHandler(object sender, MdcComboEvents_MouseDownEvent e);

    public delegate void MdcComboEvents_MouseMoveEventHandler(object sender, MdcComboEvents_MouseMoveEvent e);

    public delegate void MdcComboEvents_MouseUpEventHandler(object sender, MdcComboEvents_MouseUpEvent e);

    public delegate void MdcListEvents_BeforeDragOverEventHandler(object sender, MdcListEvents_BeforeDragOverEvent e);

    public delegate void MdcListEvents_BeforeDropOrPasteEventHandler(object sender, MdcListEvents_BeforeDropOrPasteEvent e);

    public delegate void MdcListEvents_DblClickEventHandler(object sender, MdcListEvents_DblClickEvent e);

    public delegate void MdcListEvents_ErrorEventHandler(object sender, MdcListEvents_ErrorEvent e);

    public delegate void MdcListEvents_KeyDownEventHandler(object sender, MdcListEvents_KeyDownEvent e);

    public delegate void MdcListEvents_KeyPressEventHandler(object sender, MdcListEvents_KeyPressEvent e);

    public delegate void MdcListEvents_KeyUpEventHandler(object sender, MdcListEvents_KeyUpEvent e);

    public delegate void MdcListEvents_MouseDownEventHandler(object sender, MdcListEvents_MouseDownEvent e);

    public delegate void MdcListEvents_MouseMoveEventHandler(object sender, MdcListEvents_MouseMoveEvent e);

    public delegate void MdcListEvents_MouseUpEventHandler(object sender, MdcListEvents_MouseUpEvent e);

    public delegate void MdcOptionButtonEvents_BeforeDragOverEventHandler(object sender, MdcOptionButtonEvents_BeforeDragOverEvent e);

    public delegate void MdcOptionButtonEvents_BeforeDropOrPasteEventHandler(object sender, MdcOptionButtonEvents_BeforeDropOrPasteEvent e);

    public delegate void MdcOptionButtonEvents_DblClickEventHandler(object sender, MdcOptionButtonEvents_DblClickEvent e);

    public delegate void MdcOptionButtonEvents_ErrorEventHandler(object sender, MdcOptionButtonEvents_ErrorEvent e);

    public delegate void MdcOptionButtonEvents_KeyDownEventHandler(object sender, MdcOptionButtonEvents_KeyDownEvent e);

    public delegate void MdcOptionButtonEvents_KeyPressEventHandler(object sender, MdcOptionButtonEvents_KeyPressEvent e);

    public delegate void MdcOptionButtonEvents_KeyUpEventHandler(object sender, MdcOptionButtonEvents_KeyUpEvent e);

    public delegate void MdcOptionButtonEvents_MouseDownEventHandler(object sender, MdcOptionButtonEvents_MouseDownEvent e);

    public delegate void MdcOptionButtonEvents_MouseMoveEventHandler(object sender, MdcOptionButtonEvents_MouseMoveEvent e);

    public delegate void MdcOptionButtonEvents_MouseUpEventHandler(object sender, MdcOptionButtonEvents_MouseUpEvent e);

    public delegate void MdcTextEvents_BeforeDragOverEventHandler(object sender, MdcTextEvents_BeforeDragOverEvent e);

    public delegate void MdcTextEvents_BeforeDropOrPasteEventHandler(object sender, MdcTextEvents_BeforeDropOrPasteEvent e);

    public delegate void MdcTextEvents_DblClickEventHandler(object sender, MdcTextEvents_DblClickEvent e);

    public delegate void MdcTextEvents_ErrorEventHandler(object sender, MdcTextEvents_ErrorEvent e);

    public delegate void MdcTextEvents_KeyDownEventHandler(object sender, MdcTextEvents_KeyDownEvent e);

    public delegate void MdcTextEvents_KeyPressEventHandler(object sender, MdcTextEvents_KeyPressEvent e);

    public delegate void MdcTextEvents_KeyUpEventHandler(object sender, MdcTextEvents_KeyUpEvent e);

    public delegate void MdcTextEvents_MouseDownEventHandler(object sender, MdcTextEvents_MouseDownEvent e);

    public delegate void MdcTextEvents_MouseMoveEventHandler(object sender, MdcTextEvents_MouseMoveEvent e);

    public delegate void MdcTextEvents_MouseUpEventHandler(object sender, MdcTextEvents_MouseUpEvent e);

    public delegate void MdcToggleButtonEvents_BeforeDragOverEventHandler(object sender, MdcToggleButtonEvents_BeforeDragOverEvent e);

    public delegate void MdcToggleButtonEvents_BeforeDropOrPasteEventHandler(object sender, MdcToggleButtonEvents_BeforeDropOrPasteEvent e);

    public delegate void MdcToggleButtonEvents_DblClickEventHandler(object sender, MdcToggleButtonEvents_DblClickEvent e);

    public delegate void MdcToggleButtonEvents_ErrorEventHandler(object sender, MdcToggleButtonEvents_ErrorEvent e);

    public delegate void MdcToggleButtonEvents_KeyDownEventHandler(object sender, MdcToggleButtonEvents_KeyDownEvent e);

    public delegate void MdcToggleButtonEvents_KeyPressEventHandler(object sender, MdcToggleButtonEvents_KeyPressEvent e);

    public delegate void MdcToggleButtonEvents_KeyUpEventHandler(object sender, MdcToggleButtonEvents_KeyUpEvent e);

    public delegate void MdcToggleButtonEvents_MouseDownEventHandler(object sender, MdcToggleButtonEvents_MouseDownEvent e);

    public delegate void MdcToggleButtonEvents_MouseMoveEventHandler(object sender, MdcToggleButtonEvents_MouseMoveEvent e);

    public delegate void MdcToggleButtonEvents_MouseUpEventHandler(object sender, MdcToggleButtonEvents_MouseUpEvent e);

    /// <summary>
    /// The MultiPage delegates pair one to one with the event classes above, and the multicaster
    /// builds objects of exactly these types.
    /// </summary>
    public delegate void MultiPageEvents_AddControlEventHandler(object sender, MultiPageEvents_AddControlEvent e);

    public delegate void MultiPageEvents_BeforeDragOverEventHandler(object sender, MultiPageEvents_BeforeDragOverEvent e);

    public delegate void MultiPageEvents_BeforeDropOrPasteEventHandler(object sender, MultiPageEvents_BeforeDropOrPasteEvent e);

    public delegate void MultiPageEvents_ClickEventHandler(object sender, MultiPageEvents_ClickEvent e);

    public delegate void MultiPageEvents_DblClickEventHandler(object sender, MultiPageEvents_DblClickEvent e);

    public delegate void MultiPageEvents_ErrorEventHandler(object sender, MultiPageEvents_ErrorEvent e);

    public delegate void MultiPageEvents_KeyDownEventHandler(object sender, MultiPageEvents_KeyDownEvent e);

    public delegate void MultiPageEvents_KeyPressEventHandler(object sender, MultiPageEvents_KeyPressEvent e);

    public delegate void MultiPageEvents_KeyUpEventHandler(object sender, MultiPageEvents_KeyUpEvent e);

    public delegate void MultiPageEvents_LayoutEventHandler(object sender, MultiPageEvents_LayoutEvent e);

    public delegate void MultiPageEvents_MouseDownEventHandler(object sender, MultiPageEvents_MouseDownEvent e);

    public delegate void MultiPageEvents_MouseMoveEventHandler(object sender, MultiPageEvents_MouseMoveEvent e);

    public delegate void MultiPageEvents_MouseUpEventHandler(object sender, MultiPageEvents_MouseUpEvent e);

    public delegate void MultiPageEvents_RemoveControlEventHandler(object sender, MultiPageEvents_RemoveControlEvent e);

    public delegate void MultiPageEvents_ScrollEventHandler(object sender, MultiPageEvents_ScrollEvent e);

    /// <summary>
    /// A handler of this type can set e.percent, and AxMultiPageEventMulticaster.Zoom returns that
    /// value to the control.
    /// </summary>
    public delegate void MultiPageEvents_ZoomEventHandler(object sender, MultiPageEvents_ZoomEvent e);

    /// <summary>
    /// The OptionFrame handlers have the same names as the MultiPage ones apart from Click and
    /// Layout.
    /// </summary>
    public delegate void OptionFrameEvents_AddControlEventHandler(object sender, OptionFrameEvents_AddControlEvent e);

    public delegate void OptionFrameEvents_BeforeDragOverEventHandler(object sender, OptionFrameEvents_BeforeDragOverEvent e);

    public delegate void OptionFrameEvents_BeforeDropOrPasteEventHandler(object sender, OptionFrameEvents_BeforeDropOrPasteEvent e);

    public delegate void OptionFrameEvents_DblClickEventHandler(object sender, OptionFrameEvents_DblClickEvent e);

    public delegate void OptionFrameEvents_ErrorEventHandler(object sender, OptionFrameEvents_ErrorEvent e);

    public delegate void OptionFrameEvents_KeyDownEventHandler(object sender, OptionFrameEvents_KeyDownEvent e);

    public delegate void OptionFrameEvents_KeyPressEventHandler(object sender, OptionFrameEvents_KeyPressEvent e);

    public delegate void OptionFrameEvents_KeyUpEventHandler(object sender, OptionFrameEvents_KeyUpEvent e);

    public delegate void OptionFrameEvents_MouseDownEventHandler(object sender, OptionFrameEvents_MouseDownEvent e);

    public delegate void OptionFrameEvents_MouseMoveEventHandler(object sender, OptionFrameEvents_MouseMoveEvent e);

    public delegate void OptionFrameEvents_MouseUpEventHandler(object sender, OptionFrameEvents_MouseUpEvent e);

    public delegate void OptionFrameEvents_RemoveControlEventHandler(object sender, OptionFrameEvents_RemoveControlEvent e);

    public delegate void OptionFrameEvents_ScrollEventHandler(object sender, OptionFrameEvents_ScrollEvent e);

    public delegate void OptionFrameEvents_ZoomEventHandler(object sender, OptionFrameEvents_ZoomEvent e);

    /// <summary>
    /// The Scrollbar handlers cover drag, drop, error and key events, with no mouse or double-click
    /// delegates.
    /// </summary>
    public delegate void ScrollbarEvents_BeforeDragOverEventHandler(object sender, ScrollbarEvents_BeforeDragOverEvent e);

    public delegate void ScrollbarEvents_BeforeDropOrPasteEventHandler(object sender, ScrollbarEvents_BeforeDropOrPasteEvent e);

    public delegate void ScrollbarEvents_ErrorEventHandler(object sender, ScrollbarEvents_ErrorEvent e);

    public delegate void ScrollbarEvents_KeyDownEventHandler(object sender, ScrollbarEvents_KeyDownEvent e);

    public delegate void ScrollbarEvents_KeyPressEventHandler(object sender, ScrollbarEvents_KeyPressEvent e);

    public delegate void ScrollbarEvents_KeyUpEventHandler(object sender, ScrollbarEvents_KeyUpEvent e);

    /// <summary>
    /// The Spinbutton handlers have the same six kinds as the Scrollbar group.
    /// </summary>
    public delegate void SpinbuttonEvents_BeforeDragOverEventHandler(object sender, SpinbuttonEvents_BeforeDragOverEvent e);

    public delegate void SpinbuttonEvents_BeforeDropOrPasteEventHandler(object sender, SpinbuttonEvents_BeforeDropOrPasteEvent e);

    public delegate void SpinbuttonEvents_ErrorEventHandler(object sender, SpinbuttonEvents_ErrorEvent e);

    public delegate void SpinbuttonEvents_KeyDownEventHandler(object sender, SpinbuttonEvents_KeyDownEvent e);

    public delegate void SpinbuttonEvents_KeyPressEventHandler(object sender, SpinbuttonEvents_KeyPressEvent e);

    public delegate void SpinbuttonEvents_KeyUpEventHandler(object sender, SpinbuttonEvents_KeyUpEvent e);

    /// <summary>
    /// The TabStrip handlers include Click like MultiPage but have no AddControl, RemoveControl,
    /// Layout, Scroll or Zoom delegates.
    /// </summary>
    public delegate void TabStripEvents_BeforeDragOverEventHandler(object sender, TabStripEvents_BeforeDragOverEvent e);

    public delegate void TabStripEvents_BeforeDropOrPasteEventHandler(object sender, TabStripEvents_BeforeDropOrPasteEvent e);

    public delegate void TabStripEvents_ClickEventHandler(object sender, TabStripEvents_ClickEvent e);

    public delegate void TabStripEvents_DblClickEventHandler(object sender, TabStripEvents_DblClickEvent e);

    public delegate void TabStripEvents_ErrorEventHandler(object sender, TabStripEvents_ErrorEvent e);

    public delegate void TabStripEvents_KeyDownEventHandler(object sender, TabStripEvents_KeyDownEvent e);

    public delegate void TabStripEvents_KeyPressEventHandler(object sender, TabStripEvents_KeyPressEvent e);

    public delegate void TabStripEvents_KeyUpEventHandler(object sender, TabStripEvents_KeyUpEvent e);

    public delegate void TabStripEvents_MouseDownEventHandler(object sender, TabStripEvents_MouseDownEvent e);

    public delegate void TabStripEvents_MouseMoveEventHandler(object sender, TabStripEvents_MouseMoveEvent e);

    public delegate void TabStripEvents_MouseUpEventHandler(object sender, TabStripEvents_MouseUpEvent e);
}
