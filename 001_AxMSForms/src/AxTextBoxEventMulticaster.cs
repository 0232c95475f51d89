/*
 * Relays events from an MSForms text box COM control to its AxTextBox wrapper.
 * AxTextBoxEventMulticaster implements the MdcTextEvents callback interface. Each callback packs
 * its parameters into the matching event class declared here, or into a bare EventArgs when there
 * are none. It then passes that object, with the parent as sender, to the parent's Raise method.
 * The only shared state is the parent reference fixed at construction, and the event classes
 * simply expose fields set once in their constructors.
 */
namespace AxMSForms
{
    using System;
    using System.ComponentModel;
    using System.Windows.Forms;
    using System.Runtime.InteropServices;
    using MSForms;

    /// <summary>
    /// Holds the arguments of a BeforeDragOver callback; cancel and effect are stored exactly as
    /// received from the control, alongside the plain coordinate and key-state values.
    /// </summary>
    public class MdcTextEvents_BeforeDragOverEvent
    {
        public MSForms.ReturnBoolean cancel;
        public MSForms.DataObject data;
        public float x;
        public float y;
        public MSForms.fmDragState dragState;
        public MSForms.ReturnEffect effect;
        public short shift;
        public MdcTextEvents_BeforeDragOverEvent(MSForms.ReturnBoolean cancel, MSForms.DataObject data, float x, float y, MSForms.fmDragState dragState, MSForms.ReturnEffect effect, short shift)
        {
            this.cancel = cancel;
            this.data = data;
            this.x = x;
            this.y = y;
            this.dragState = dragState;
            this.effect = effect;
            this.shift = shift;
        }
    }

    /// <summary>
    /// Shaped like the drag-over arguments, but it adds action and has no drag state; the
    /// constructor mirrors the BeforeDropOrPaste parameter order field for field.
    /// </summary>
    public class MdcTextEvents_BeforeDropOrPasteEvent
    {
        public MSForms.ReturnBoolean cancel;
        public MSForms.fmAction action;
        public MSForms.DataObject data;
        public float x;
        public float y;
        public MSForms.ReturnEffect effect;
        public short shift;
        public MdcTextEvents_BeforeDropOrPasteEvent(MSForms.ReturnBoolean cancel, MSForms.fmAction action, MSForms.DataObject data, float x, float y, MSForms.ReturnEffect effect, short shift)
        {
            this.cancel = cancel;
            this.action = action;
            this.data = data;
            this.x = x;
            this.y = y;
            this.effect = effect;
            this.shift = shift;
        }
    }

    /// <summary>
    /// Wraps only the cancel holder, the single parameter of DblClick.
    /// </summary>
    public class MdcTextEvents_DblClickEvent
    {
        public MSForms.ReturnBoolean cancel;
        public MdcTextEvents_DblClickEvent(MSForms.ReturnBoolean cancel)
        {
            this.cancel = cancel;
        }
    }

    /// <summary>
    /// Mirrors all seven Error parameters; description and cancelDisplay keep the Return-typed
    /// objects passed in, while number, sCode, source, helpFile and helpContext are plain values.
    /// </summary>
    public class MdcTextEvents_ErrorEvent
    {
        public short number;
        public MSForms.ReturnString description;
        public int sCode;
        public string source;
        public string helpFile;
        public int helpContext;
        public MSForms.ReturnBoolean cancelDisplay;
        public MdcTextEvents_ErrorEvent(short number, MSForms.ReturnString description, int sCode, string source, string helpFile, int helpContext, MSForms.ReturnBoolean cancelDisplay)
        {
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
    /// KeyDown and KeyUp carry identical fields but get separate types, so each event has its own
    /// argument class; keyCode keeps the ReturnInteger object as received.
    /// </summary>
    public class MdcTextEvents_KeyDownEvent
    {
        public MSForms.ReturnInteger keyCode;
        public short shift;
        public MdcTextEvents_KeyDownEvent(MSForms.ReturnInteger keyCode, short shift)
        {
            this.keyCode = keyCode;
            this.shift = shift;
        }
    }

    /// <summary>
    /// Holds only the keyAscii object; unlike KeyDown and KeyUp there is no shift value.
    /// </summary>
    public class MdcTextEvents_KeyPressEvent
    {
        public MSForms.ReturnInteger keyAscii;
        public MdcTextEvents_KeyPressEvent(MSForms.ReturnInteger keyAscii)
        {
            this.keyAscii = keyAscii;
        }
    }

    public class MdcTextEvents_KeyUpEvent
    {
        public MSForms.ReturnInteger keyCode;
        public short shift;
        public MdcTextEvents_KeyUpEvent(MSForms.ReturnInteger keyCode, short shift)
        {
            this.keyCode = keyCode;
            this.shift = shift;
        }
    }

    /// <summary>
    /// MouseDown, MouseMove and MouseUp each get a structurally identical class with button, shift
    /// and float coordinates, all passed through unchanged.
    /// </summary>
    public class MdcTextEvents_MouseDownEvent
    {
        public short button;
        public short shift;
        public float x;
        public float y;
        public MdcTextEvents_MouseDownEvent(short button, short shift, float x, float y)
        {
            this.button = button;
            this.shift = shift;
            this.x = x;
            this.y = y;
        }
    }

    public class MdcTextEvents_MouseMoveEvent
    {
        public short button;
        public short shift;
        public float x;
        public float y;
        public MdcTextEvents_MouseMoveEvent(short button, short shift, float x, float y)
        {
            this.button = button;
            this.shift = shift;
            this.x = x;
            this.y = y;
        }
    }

    public class MdcTextEvents_MouseUpEvent
    {
        public short button;
        public short shift;
        public float x;
        public float y;
        public MdcTextEvents_MouseUpEvent(short button, short shift, float x, float y)
        {
            this.button = button;
            this.shift = shift;
            this.x = x;
            this.y = y;
        }
    }

    /// <summary>
    /// With ClassInterfaceType.None no class interface is generated for COM, so COM clients reach
    /// this object only through the MdcTextEvents interface it implements.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None)]
    public class AxTextBoxEventMulticaster : MSForms.MdcTextEvents
    {
        /// <summary>
        /// Set once in the constructor and used as both target and sender of every raised event; a
        /// null parent makes each callback throw NullReferenceException at its Raise call.
        /// </summary>
        private AxTextBox parent;
        public AxTextBoxEventMulticaster(AxTextBox parent)
        {
            this.parent = parent;
        }
        /// <summary>
        /// Parameters go into the argument constructor in the same order they arrive; because x and
        /// y share a type, swapping them here would compile and silently transpose the coordinates.
        /// </summary>
        public virtual void BeforeDragOver(MSForms.ReturnBoolean cancel, MSForms.DataObject data, float x, float y, MSForms.fmDragState dragState, MSForms.ReturnEffect effect, short shift)
        {
            MdcTextEvents_BeforeDragOverEvent e = new MdcTextEvents_BeforeDragOverEvent(cancel, data, x, y, dragState, effect, shift);
            parent.RaiseOnBeforeDragOver(parent, e);
        }
        /// <summary>
        /// Here cancel comes before action and effect follows y, matching the argument class
        /// constructor rather than the drag-over layout.
        /// </summary>
        public virtual void BeforeDropOrPaste(MSForms.ReturnBoolean cancel, MSForms.fmAction action, MSForms.DataObject data, float x, float y, MSForms.ReturnEffect effect, short shift)
        {
            MdcTextEvents_BeforeDropOrPasteEvent e = new MdcTextEvents_BeforeDropOrPasteEvent(cancel, action, data, x, y, effect, shift);
            parent.RaiseOnBeforeDropOrPaste(parent, e);
        }
        /// <summary>
        /// Change carries no data, so each call raises a fresh empty EventArgs instead of a
        /// dedicated argument class.
        /// </summary>
        public virtual void Change()
        {
            System.EventArgs e = new System.EventArgs();
            parent.RaiseOnChange(parent, e);
        }
        public virtual void DblClick(MSForms.ReturnBoolean cancel)
        {
            MdcTextEvents_DblClickEvent e = new MdcTextEvents_DblClickEvent(cancel);
            parent.RaiseOnDblClick(parent, e);
        }
        /// <summary>
        /// Like Change, DropButtonClick has no parameters and raises a fresh empty EventArgs.
        /// </summary>
        public virtual void DropButtonClick()
        {
            System.EventArgs e = new System.EventArgs();
            parent.RaiseOnDropButtonClick(parent, e);
        }
        /// <summary>
        /// sCode and helpContext are both int, so reordering them in this call would compile yet
        /// mislabel the values handlers read.
        /// </summary>
        public virtual void Error(short number, MSForms.ReturnString description, int sCode, string source, string helpFile, int helpContext, MSForms.ReturnBoolean cancelDisplay)
        {
            MdcTextEvents_ErrorEvent e = new MdcTextEvents_ErrorEvent(number, description, sCode, source, helpFile, helpContext, cancelDisplay);
            parent.RaiseOnError(parent, e);
        }
        /// <summary>
        /// The key and mouse callbacks call the Raise…Event variants on the parent, unlike the
        /// earlier callbacks whose Raise names lack that suffix; each name must match the parent's
        /// method exactly.
        /// </summary>
        public virtual void KeyDown(MSForms.ReturnInteger keyCode, short shift)
        {
            MdcTextEvents_KeyDownEvent e = new MdcTextEvents_KeyDownEvent(keyCode, shift);
            parent.RaiseOnKeyDownEvent(parent, e);
        }
        public virtual void KeyPress(MSForms.ReturnInteger keyAscii)
        {
            MdcTextEvents_KeyPressEvent e = new MdcTextEvents_KeyPressEvent(keyAscii);
            parent.RaiseOnKeyPressEvent(parent, e);
        }
        public virtual void KeyUp(MSForms.ReturnInteger keyCode, short shift)
        {
            MdcTextEvents_KeyUpEvent e = new MdcTextEvents_KeyUpEvent(keyCode, shift);
            parent.RaiseOnKeyUpEvent(parent, e);
        }
        /// <summary>
        /// No coordinate conversion happens here, so handlers get the control's own float x and y
        /// values.
        /// </summary>
        public virtual void MouseDown(short button, short shift, float x, float y)
        {
            MdcTextEvents_MouseDownEvent e = new MdcTextEvents_MouseDownEvent(button, shift, x, y);
            parent.RaiseOnMouseDownEvent(parent, e);
        }
        public virtual void MouseMove(short button, short shift, float x, float y)
        {
            MdcTextEvents_MouseMoveEvent e = new MdcTextEvents_MouseMoveEvent(button, shift, x, y);
            parent.RaiseOnMouseMoveEvent(parent, e);
        }
        /// <summary>
        /// MouseUp follows the same build-then-raise pattern as every other MdcTextEvents member
        /// implemented in this class.
        /// </summary>
        public virtual void MouseUp(short button, short shift, float x, float y)
        {
            MdcTextEvents_MouseUpEvent e = new MdcTextEvents_MouseUpEvent(button, shift, x, y);
            parent.RaiseOnMouseUpEvent(parent, e);
        }
    }
}
