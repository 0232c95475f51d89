/*
 * Wraps a Forms 2.0 CheckBox ActiveX control so that its COM events arrive as ordinary .NET
 * events. AxCheckBox hosts the control through AxHost. When AxHost calls CreateSink, AxCheckBox
 * builds an AxCheckBoxEventMulticaster and attaches it to the control's MdcCheckBoxEvents
 * connection point. Each COM callback then packs its arguments into one of the small argument
 * classes and calls back into AxCheckBox. AxCheckBox invokes whichever handlers are subscribed,
 * passing itself as sender. DetachSink breaks that connection, and CreateSink builds a new
 * multicaster and cookie on each call.
 */
namespace AxMSForms
{
    using System;
    using System.Runtime.InteropServices;
    
    /// <summary>
    /// ClassInterfaceType.None means COM sees no generated class interface, only the implemented
    /// MdcCheckBoxEvents sink interface, which is what the connection point calls through.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None)]
    public class AxCheckBoxEventMulticaster : MSForms.MdcCheckBoxEvents
    {
        /// <summary>
        /// Set once by the constructor and never changed. Every callback forwards through it, so a
        /// multicaster built with a null parent fails on its first event.
        /// </summary>
        private AxCheckBox parent;
        
        /// <summary>
        /// Only AxCheckBox.CreateSink constructs this class in the code shown, always passing
        /// itself.
        /// </summary>
        public AxCheckBoxEventMulticaster(AxCheckBox parent)
        {
            this.parent = parent;
        }
        
        /// <summary>
        /// Argument objects such as cancel and effect are stored by reference, so handlers receive
        /// the very objects the control supplied, not copies. The parent is passed as sender, so
        /// handlers see the AxCheckBox rather than this multicaster.
        /// </summary>
        public virtual void BeforeDragOver(MSForms.ReturnBoolean cancel, MSForms.DataObject data, float x, float y, MSForms.fmDragState dragState, MSForms.ReturnEffect effect, short shift)
        {
            MdcCheckBoxEvents_BeforeDragOverEvent e = new MdcCheckBoxEvents_BeforeDragOverEvent(cancel, data, x, y, dragState, effect, shift);
            this.parent.RaiseOnBeforeDragOver(parent, e);
        }
        
        public virtual void BeforeDropOrPaste(MSForms.ReturnBoolean cancel, MSForms.fmAction action, MSForms.DataObject data, float x, float y, MSForms.ReturnEffect effect, short shift)
        {
            MdcCheckBoxEvents_BeforeDropOrPasteEvent e = new MdcCheckBoxEvents_BeforeDropOrPasteEvent(cancel, action, data, x, y, effect, shift);
            this.parent.RaiseOnBeforeDropOrPaste(parent, e);
        }
        
        /// <summary>
        /// Change and Click carry no data, so a fresh empty EventArgs is created for each call.
        /// </summary>
        public virtual void Change()
        {
            EventArgs e = new EventArgs();
            this.parent.RaiseOnChange(parent, e);
        }
        
        public virtual void Click()
        {
            EventArgs e = new EventArgs();
            this.parent.RaiseOnClickEvent(parent, e);
        }
        
        /// <summary>
        /// Only the cancel object is passed on. A handler that wants to act on the double click
        /// works through that same object.
        /// </summary>
        public virtual void DblClick(MSForms.ReturnBoolean cancel)
        {
            MdcCheckBoxEvents_DblClickEvent e = new MdcCheckBoxEvents_DblClickEvent(cancel);
            this.parent.RaiseOnDblClick(parent, e);
        }
        
        /// <summary>
        /// All seven error values are copied into one argument object, in the same order as the COM
        /// signature. Description and cancelDisplay stay as the control's own objects.
        /// </summary>
        public virtual void Error(short number, MSForms.ReturnString description, int sCode, string source, string helpFile, int helpContext, MSForms.ReturnBoolean cancelDisplay)
        {
            MdcCheckBoxEvents_ErrorEvent e = new MdcCheckBoxEvents_ErrorEvent(number, description, sCode, source, helpFile, helpContext, cancelDisplay);
            this.parent.RaiseOnError(parent, e);
        }
        
        /// <summary>
        /// Raised through KeyDownEvent, not a member named KeyDown. This keeps it separate from the
        /// KeyDown event that AxHost inherits from Control, so handlers attached to the inherited
        /// event are not reached by this path.
        /// </summary>
        public virtual void KeyDown(MSForms.ReturnInteger keyCode, short shift)
        {
            MdcCheckBoxEvents_KeyDownEvent e = new MdcCheckBoxEvents_KeyDownEvent(keyCode, shift);
            this.parent.RaiseOnKeyDownEvent(parent, e);
        }
        
        public virtual void KeyPress(MSForms.ReturnInteger keyAscii)
        {
            MdcCheckBoxEvents_KeyPressEvent e = new MdcCheckBoxEvents_KeyPressEvent(keyAscii);
            this.parent.RaiseOnKeyPressEvent(parent, e);
        }
        
        public virtual void KeyUp(MSForms.ReturnInteger keyCode, short shift)
        {
            MdcCheckBoxEvents_KeyUpEvent e = new MdcCheckBoxEvents_KeyUpEvent(keyCode, shift);
            this.parent.RaiseOnKeyUpEvent(parent, e);
        }
        
        /// <summary>
        /// The three mouse callbacks share one shape: button and shift as short flags, and x and y
        /// as float coordinates exactly as the control reported them. No unit conversion happens
        /// here.
        /// </summary>
        public virtual void MouseDown(short button, short shift, float x, float y)
        {
            MdcCheckBoxEvents_MouseDownEvent e = new MdcCheckBoxEvents_MouseDownEvent(button, shift, x, y);
            this.parent.RaiseOnMouseDownEvent(parent, e);
        }
        
        public virtual void MouseMove(short button, short shift, float x, float y)
        {
            MdcCheckBoxEvents_MouseMoveEvent e = new MdcCheckBoxEvents_MouseMoveEvent(button, shift, x, y);
            this.parent.RaiseOnMouseMoveEvent(parent, e);
        }
        
        public virtual void MouseUp(short button, short shift, float x, float y)
        {
            MdcCheckBoxEvents_MouseUpEvent e = new MdcCheckBoxEvents_MouseUpEvent(button, shift, x, y);
            this.parent.RaiseOnMouseUpEvent(parent, e);
        }
    }
    
    /// <summary>
    /// The argument classes are plain holders with public fields. They do not derive from
    /// EventArgs, and each is filled only by its constructor.
    /// </summary>
    public class MdcCheckBoxEvents_MouseUpEvent
    {
        public short button;
        
        public short shift;
        
        public float x;
        
        public float y;
        
        public MdcCheckBoxEvents_MouseUpEvent(short button, short shift, float x, float y)
        {
            this.button = button;
            this.shift = shift;
            this.x = x;
            this.y = y;
        }
    }
    
    public class MdcCheckBoxEvents_MouseMoveEvent
    {
        public short button;
        
        public short shift;
        
        public float x;
        
        public float y;
        
        public MdcCheckBoxEvents_MouseMoveEvent(short button, short shift, float x, float y)
        {
            this.button = button;
            this.shift = shift;
            this.x = x;
            this.y = y;
        }
    }
    
    public class MdcCheckBoxEvents_MouseDownEvent
    {
        public short button;
        
        public short shift;
        
        public float x;
        
        public float y;
        
        public MdcCheckBoxEvents_MouseDownEvent(short button, short shift, float x, float y)
        {
            this.button = button;
            this.shift = shift;
            this.x = x;
            this.y = y;
        }
    }
    
    /// <summary>
    /// keyCode is the control's ReturnInteger object, not a copied number, so all handlers of one
    /// key event share it.
    /// </summary>
    public class MdcCheckBoxEvents_KeyUpEvent
    {
        public MSForms.ReturnInteger keyCode;
        
        public short shift;
        
        public MdcCheckBoxEvents_KeyUpEvent(MSForms.ReturnInteger keyCode, short shift)
        {
            this.keyCode = keyCode;
            this.shift = shift;
        }
    }
    
    public class MdcCheckBoxEvents_KeyPressEvent
    {
        public MSForms.ReturnInteger keyAscii;
        
        public MdcCheckBoxEvents_KeyPressEvent(MSForms.ReturnInteger keyAscii)
        {
            this.keyAscii = keyAscii;
        }
    }
    
    public class MdcCheckBoxEvents_KeyDownEvent
    {
        public MSForms.ReturnInteger keyCode;
        
        public short shift;
        
        public MdcCheckBoxEvents_KeyDownEvent(MSForms.ReturnInteger keyCode, short shift)
        {
            this.keyCode = keyCode;
            this.shift = shift;
        }
    }
    
    /// <summary>
    /// sCode, source, helpFile and helpContext are plain copies. Only description and cancelDisplay
    /// are object references shared with the control.
    /// </summary>
    public class MdcCheckBoxEvents_ErrorEvent
    {
        public short number;
        
        public MSForms.ReturnString description;
        
        public int sCode;
        
        public string source;
        
        public string helpFile;
        
        public int helpContext;
        
        public MSForms.ReturnBoolean cancelDisplay;
        
        public MdcCheckBoxEvents_ErrorEvent(short number, MSForms.ReturnString description, int sCode, string source, string helpFile, int helpContext, MSForms.ReturnBoolean cancelDisplay)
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
    /// Holds just the cancel object that the DblClick callback received.
    /// </summary>
    public class MdcCheckBoxEvents_DblClickEvent
    {
        public MSForms.ReturnBoolean cancel;
        
        public MdcCheckBoxEvents_DblClickEvent(MSForms.ReturnBoolean cancel)
        {
            this.cancel = cancel;
        }
    }
    
    /// <summary>
    /// Field order follows the constructor, which follows the COM callback signature. Here action
    /// comes second, before data.
    /// </summary>
    public class MdcCheckBoxEvents_BeforeDropOrPasteEvent
    {
        public MSForms.ReturnBoolean cancel;
        
        public MSForms.fmAction action;
        
        public MSForms.DataObject data;
        
        public float x;
        
        public float y;
        
        public MSForms.ReturnEffect effect;
        
        public short shift;
        
        public MdcCheckBoxEvents_BeforeDropOrPasteEvent(MSForms.ReturnBoolean cancel, MSForms.fmAction action, MSForms.DataObject data, float x, float y, MSForms.ReturnEffect effect, short shift)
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
    /// Unlike the drop or paste arguments, this one carries dragState and has no action.
    /// </summary>
    public class MdcCheckBoxEvents_BeforeDragOverEvent
    {
        public MSForms.ReturnBoolean cancel;
        
        public MSForms.DataObject data;
        
        public float x;
        
        public float y;
        
        public MSForms.fmDragState dragState;
        
        public MSForms.ReturnEffect effect;
        
        public short shift;
        
        public MdcCheckBoxEvents_BeforeDragOverEvent(MSForms.ReturnBoolean cancel, MSForms.DataObject data, float x, float y, MSForms.fmDragState dragState, MSForms.ReturnEffect effect, short shift)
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
    /// Wrapper for the Microsoft Forms 2.0 CheckBox ActiveX control. AxCheckBoxEventMulticaster
    /// receives the control's COM events and raises them here as .NET events, with this wrapper as
    /// sender.
    /// </summary>
    public class AxCheckBox : System.Windows.Forms.AxHost
    {
        /// <summary>
        /// Replaced on every CreateSink call. It stays referenced here for as long as the wrapper
        /// is alive.
        /// </summary>
        private AxCheckBoxEventMulticaster eventMulticaster;

        /// <summary>
        /// Null before the first CreateSink and after DetachSink. DetachSink uses that null as its
        /// test for whether a connection exists.
        /// </summary>
        private System.Windows.Forms.AxHost.ConnectionPointCookie cookie;

        /// <summary>
        /// The string passed to AxHost is the class identifier of the ActiveX control that this
        /// wrapper creates and hosts.
        /// </summary>
        public AxCheckBox() : base("8bd21d40-ec42-11ce-9e0d-00aa006002f3")
        {
        }

        /// <summary>
        /// Each event is raised only through its matching internal Raise method. The multicaster
        /// calls those methods.
        /// </summary>
        public event MdcCheckBoxEvents_BeforeDragOverEventHandler BeforeDragOver;

        public event MdcCheckBoxEvents_BeforeDropOrPasteEventHandler BeforeDropOrPaste;

        public event EventHandler Change;

        /// <summary>
        /// Named ClickEvent so it does not hide the Click event inherited from Control, which this
        /// path never raises.
        /// </summary>
        public event EventHandler ClickEvent;

        public event MdcCheckBoxEvents_DblClickEventHandler DblClick;

        public event MdcCheckBoxEvents_ErrorEventHandler Error;

        public event MdcCheckBoxEvents_KeyDownEventHandler KeyDownEvent;

        public event MdcCheckBoxEvents_KeyPressEventHandler KeyPressEvent;

        public event MdcCheckBoxEvents_KeyUpEventHandler KeyUpEvent;

        public event MdcCheckBoxEvents_MouseDownEventHandler MouseDownEvent;

        public event MdcCheckBoxEvents_MouseMoveEventHandler MouseMoveEvent;

        public event MdcCheckBoxEvents_MouseUpEventHandler MouseUpEvent;

        /// <summary>
        /// Connects this wrapper's multicaster to the control, so that the control's events reach
        /// the handlers.
        /// </summary>
        protected override void CreateSink()
        {
            // A new multicaster is built on every call. It holds this wrapper, so events after
            // reconnection still reach the same handlers.
            this.eventMulticaster = new AxCheckBoxEventMulticaster(this);
            // The cookie connects the multicaster to the control's MdcCheckBoxEvents connection
            // point. It needs the control already created, since it reads GetOcx.
            this.cookie = new System.Windows.Forms.AxHost.ConnectionPointCookie(this.GetOcx(), this.eventMulticaster, typeof(MSForms.MdcCheckBoxEvents));
        }

        /// <summary>
        /// Disconnects the multicaster, so that a recreated handle does not connect it twice.
        /// </summary>
        protected override void DetachSink()
        {
            // Disconnect runs only when a cookie exists. A second call, or a call before any
            // CreateSink, does nothing.
            if (this.cookie != null)
            {
                this.cookie.Disconnect();
                this.cookie = null;
            }
        }

        /// <summary>
        /// The null check lets events raised with no subscribers pass silently, instead of invoking
        /// a null delegate.
        /// </summary>
        internal void RaiseOnBeforeDragOver(object sender, MdcCheckBoxEvents_BeforeDragOverEvent e)
        {
            if (this.BeforeDragOver != null)
            {
                this.BeforeDragOver(sender, e);
            }
        }

        internal void RaiseOnBeforeDropOrPaste(object sender, MdcCheckBoxEvents_BeforeDropOrPasteEvent e)
        {
            if (this.BeforeDropOrPaste != null)
            {
                this.BeforeDropOrPaste(sender, e);
            }
        }

        /// <summary>
        /// The sender from the multicaster is the AxCheckBox itself, and it is handed on unchanged.
        /// </summary>
        internal void RaiseOnChange(object sender, EventArgs e)
        {
            if (this.Change != null)
            {
                this.Change(sender, e);
            }
        }

        internal void RaiseOnClickEvent(object sender, EventArgs e)
        {
            if (this.ClickEvent != null)
            {
                this.ClickEvent(sender, e);
            }
        }

        internal void RaiseOnDblClick(object sender, MdcCheckBoxEvents_DblClickEvent e)
        {
            if (this.DblClick != null)
            {
                this.DblClick(sender, e);
            }
        }

        internal void RaiseOnError(object sender, MdcCheckBoxEvents_ErrorEvent e)
        {
            if (this.Error != null)
            {
                this.Error(sender, e);
            }
        }

        internal void RaiseOnKeyDownEvent(object sender, MdcCheckBoxEvents_KeyDownEvent e)
        {
            if (this.KeyDownEvent != null)
            {
                this.KeyDownEvent(sender, e);
            }
        }

        internal void RaiseOnKeyPressEvent(object sender, MdcCheckBoxEvents_KeyPressEvent e)
        {
            if (this.KeyPressEvent != null)
            {
                this.KeyPressEvent(sender, e);
            }
        }

        internal void RaiseOnKeyUpEvent(object sender, MdcCheckBoxEvents_KeyUpEvent e)
        {
            if (this.KeyUpEvent != null)
            {
                this.KeyUpEvent(sender, e);
            }
        }

        internal void RaiseOnMouseDownEvent(object sender, MdcCheckBoxEvents_MouseDownEvent e)
        {
            if (this.MouseDownEvent != null)
            {
                this.MouseDownEvent(sender, e);
            }
        }

        internal void RaiseOnMouseMoveEvent(object sender, MdcCheckBoxEvents_MouseMoveEvent e)
        {
            if (this.MouseMoveEvent != null)
            {
                this.MouseMoveEvent(sender, e);
            }
        }

        /// <summary>
        /// Like every Raise method here, this calls subscribers in order on whatever thread the
        /// control fires on. No marshaling is done.
        /// </summary>
        internal void RaiseOnMouseUpEvent(object sender, MdcCheckBoxEvents_MouseUpEvent e)
        {
            if (this.MouseUpEvent != null)
            {
                this.MouseUpEvent(sender, e);
            }
        }
    }
}
