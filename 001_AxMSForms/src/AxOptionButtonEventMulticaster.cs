/*
 * Receives option button events from the MSForms control through the MdcOptionButtonEvents
 * interface and forwards each one to the owning AxOptionButton. Each callback packs its arguments
 * into a matching event object. Where there are no arguments it makes a fresh System.EventArgs
 * instead. It then calls one of the parent's Raise methods with the parent as sender, so handlers
 * see the wrapper control rather than this sink. The event classes below are plain holders whose
 * constructors copy their arguments into public fields of the same names. The sink keeps no state
 * besides the parent reference given at construction.
 */
namespace AxMSForms 
{
    /// <summary>
    /// With ClassInterfaceType.None no class interface is generated for COM, so COM callers reach
    /// this object only through the interfaces it implements, here the option button event
    /// interface.
    /// </summary>
    [System.Runtime.InteropServices.ClassInterface(System.Runtime.InteropServices.ClassInterfaceType.None)]
    public class AxOptionButtonEventMulticaster : MSForms.MdcOptionButtonEvents
    {
        /// <summary>
        /// Set once by the constructor and read by every callback; each callback dereferences it,
        /// so it must be non-null before the control fires any event.
        /// </summary>
        private AxOptionButton parent;
        
        /// <summary>
        /// Stores the reference as given, with no check, and does no other setup.
        /// </summary>
        public AxOptionButtonEventMulticaster(AxOptionButton parent)
        {
            this.parent = parent;
        }
        
        /// <summary>
        /// The arguments are passed on unchanged and in the same order, cancel, data, x, y,
        /// dragState, effect and shift. The cancel and effect wrappers are stored as received, so a
        /// handler works on the objects the control handed in.
        /// </summary>
        public virtual void BeforeDragOver(MSForms.ReturnBoolean cancel, MSForms.DataObject data, float x, float y, MSForms.fmDragState dragState, MSForms.ReturnEffect effect, short shift)
        {
            MdcOptionButtonEvents_BeforeDragOverEvent e = new MdcOptionButtonEvents_BeforeDragOverEvent(cancel, data, x, y, dragState, effect, shift);
            parent.RaiseOnBeforeDragOver(parent, e);
        }
        
        /// <summary>
        /// The argument order differs from BeforeDragOver: action comes second, after cancel, and
        /// there is no dragState.
        /// </summary>
        public virtual void BeforeDropOrPaste(MSForms.ReturnBoolean cancel, MSForms.fmAction action, MSForms.DataObject data, float x, float y, MSForms.ReturnEffect effect, short shift)
        {
            MdcOptionButtonEvents_BeforeDropOrPasteEvent e = new MdcOptionButtonEvents_BeforeDropOrPasteEvent(cancel, action, data, x, y, effect, shift);
            parent.RaiseOnBeforeDropOrPaste(parent, e);
        }
        
        /// <summary>
        /// Change carries no data, so a new empty EventArgs is made on each call rather than shared
        /// between calls.
        /// </summary>
        public virtual void Change()
        {
            System.EventArgs e = new System.EventArgs();
            parent.RaiseOnChange(parent, e);
        }
        
        /// <summary>
        /// This Raise method's name ends in Event, unlike RaiseOnChange above. The parent uses both
        /// naming styles, so each call here must match the parent's name exactly.
        /// </summary>
        public virtual void Click()
        {
            System.EventArgs e = new System.EventArgs();
            parent.RaiseOnClickEvent(parent, e);
        }
        
        /// <summary>
        /// Only the cancel wrapper is forwarded, stored as received in the event object.
        /// </summary>
        public virtual void DblClick(MSForms.ReturnBoolean cancel)
        {
            MdcOptionButtonEvents_DblClickEvent e = new MdcOptionButtonEvents_DblClickEvent(cancel);
            parent.RaiseOnDblClick(parent, e);
        }
        
        /// <summary>
        /// All seven arguments pass straight through. description and cancelDisplay are MSForms
        /// Return wrapper types, while number, sCode, source, helpFile and helpContext are plain
        /// values stored as given.
        /// </summary>
        public virtual void Error(short number, MSForms.ReturnString description, int sCode, string source, string helpFile, int helpContext, MSForms.ReturnBoolean cancelDisplay)
        {
            MdcOptionButtonEvents_ErrorEvent e = new MdcOptionButtonEvents_ErrorEvent(number, description, sCode, source, helpFile, helpContext, cancelDisplay);
            parent.RaiseOnError(parent, e);
        }
        
        /// <summary>
        /// KeyDown and KeyUp have the same shape, a keyCode wrapper plus shift, but each goes to
        /// its own event class and Raise method.
        /// </summary>
        public virtual void KeyDown(MSForms.ReturnInteger keyCode, short shift)
        {
            MdcOptionButtonEvents_KeyDownEvent e = new MdcOptionButtonEvents_KeyDownEvent(keyCode, shift);
            parent.RaiseOnKeyDownEvent(parent, e);
        }
        
        /// <summary>
        /// KeyPress forwards only the keyAscii wrapper, with no shift argument.
        /// </summary>
        public virtual void KeyPress(MSForms.ReturnInteger keyAscii)
        {
            MdcOptionButtonEvents_KeyPressEvent e = new MdcOptionButtonEvents_KeyPressEvent(keyAscii);
            parent.RaiseOnKeyPressEvent(parent, e);
        }
        
        public virtual void KeyUp(MSForms.ReturnInteger keyCode, short shift)
        {
            MdcOptionButtonEvents_KeyUpEvent e = new MdcOptionButtonEvents_KeyUpEvent(keyCode, shift);
            parent.RaiseOnKeyUpEvent(parent, e);
        }
        
        /// <summary>
        /// button and shift arrive as shorts and x and y as floats, all stored unchanged. MouseMove
        /// and MouseUp below follow the same pattern with their own classes.
        /// </summary>
        public virtual void MouseDown(short button, short shift, float x, float y)
        {
            MdcOptionButtonEvents_MouseDownEvent e = new MdcOptionButtonEvents_MouseDownEvent(button, shift, x, y);
            parent.RaiseOnMouseDownEvent(parent, e);
        }
        
        public virtual void MouseMove(short button, short shift, float x, float y)
        {
            MdcOptionButtonEvents_MouseMoveEvent e = new MdcOptionButtonEvents_MouseMoveEvent(button, shift, x, y);
            parent.RaiseOnMouseMoveEvent(parent, e);
        }
        
        public virtual void MouseUp(short button, short shift, float x, float y)
        {
            MdcOptionButtonEvents_MouseUpEvent e = new MdcOptionButtonEvents_MouseUpEvent(button, shift, x, y);
            parent.RaiseOnMouseUpEvent(parent, e);
        }
    }

    /// <summary>
    /// The event classes here declare no base type, and their fields are public and writable. Each
    /// constructor assigns its parameters to the same-named fields in parameter order.
    /// </summary>
    public class MdcOptionButtonEvents_BeforeDragOverEvent
    {
        public MSForms.ReturnBoolean cancel;
        public MSForms.DataObject data;
        public float x;
        public float y;
        public MSForms.fmDragState dragState;
        public MSForms.ReturnEffect effect;
        public short shift;
        
        public MdcOptionButtonEvents_BeforeDragOverEvent(MSForms.ReturnBoolean cancel, MSForms.DataObject data, float x, float y, MSForms.fmDragState dragState, MSForms.ReturnEffect effect, short shift)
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
    /// Same fields as the drag-over event except that action replaces dragState.
    /// </summary>
    public class MdcOptionButtonEvents_BeforeDropOrPasteEvent
    {
        public MSForms.ReturnBoolean cancel;
        public MSForms.fmAction action;
        public MSForms.DataObject data;
        public float x;
        public float y;
        public MSForms.ReturnEffect effect;
        public short shift;
        
        public MdcOptionButtonEvents_BeforeDropOrPasteEvent(MSForms.ReturnBoolean cancel, MSForms.fmAction action, MSForms.DataObject data, float x, float y, MSForms.ReturnEffect effect, short shift)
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
    
    public class MdcOptionButtonEvents_DblClickEvent
    {
        public MSForms.ReturnBoolean cancel;
        
        public MdcOptionButtonEvents_DblClickEvent(MSForms.ReturnBoolean cancel)
        {
            this.cancel = cancel;
        }
    }
    
    /// <summary>
    /// Carries the error number and code values alongside the description and cancelDisplay
    /// wrappers the control supplied.
    /// </summary>
    public class MdcOptionButtonEvents_ErrorEvent
    {
        public short number;
        public MSForms.ReturnString description;
        public int sCode;
        public string source;
        public string helpFile;
        public int helpContext;
        public MSForms.ReturnBoolean cancelDisplay;
        
        public MdcOptionButtonEvents_ErrorEvent(short number, MSForms.ReturnString description, int sCode, string source, string helpFile, int helpContext, MSForms.ReturnBoolean cancelDisplay)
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
    
    public class MdcOptionButtonEvents_KeyDownEvent
    {
        public MSForms.ReturnInteger keyCode;
        public short shift;
        
        public MdcOptionButtonEvents_KeyDownEvent(MSForms.ReturnInteger keyCode, short shift)
        {
            this.keyCode = keyCode;
            this.shift = shift;
        }
    }
    
    public class MdcOptionButtonEvents_KeyPressEvent
    {
        public MSForms.ReturnInteger keyAscii;
        
        public MdcOptionButtonEvents_KeyPressEvent(MSForms.ReturnInteger keyAscii)
        {
            this.keyAscii = keyAscii;
        }
    }
    
    public class MdcOptionButtonEvents_KeyUpEvent
    {
        public MSForms.ReturnInteger keyCode;
        public short shift;
        
        public MdcOptionButtonEvents_KeyUpEvent(MSForms.ReturnInteger keyCode, short shift)
        {
            this.keyCode = keyCode;
            this.shift = shift;
        }
    }
    
    /// <summary>
    /// The three mouse event classes share an identical field layout. Keeping them as separate
    /// types lets a handler's parameter type tell down, move and up apart.
    /// </summary>
    public class MdcOptionButtonEvents_MouseDownEvent
    {
        public short button;
        public short shift;
        public float x;
        public float y;
        
        public MdcOptionButtonEvents_MouseDownEvent(short button, short shift, float x, float y)
        {
            this.button = button;
            this.shift = shift;
            this.x = x;
            this.y = y;
        }
    }
    
    public class MdcOptionButtonEvents_MouseMoveEvent
    {
        public short button;
        public short shift;
        public float x;
        public float y;
        
        public MdcOptionButtonEvents_MouseMoveEvent(short button, short shift, float x, float y)
        {
            this.button = button;
            this.shift = shift;
            this.x = x;
            this.y = y;
        }
    }
    
    public class MdcOptionButtonEvents_MouseUpEvent
    {
        public short button;
        public short shift;
        public float x;
        public float y;
        
        public MdcOptionButtonEvents_MouseUpEvent(short button, short shift, float x, float y)
        {
            this.button = button;
            this.shift = shift;
            this.x = x;
            this.y = y;
        }
    }
}
