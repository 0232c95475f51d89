/*
 * Hosts a list box ActiveX control through AxHost and relays its COM events to .NET handlers.
 * AxHost calls CreateSink after creating the control; it binds a new multicaster to this wrapper
 * and connects it to the MdcListEvents connection point, and DetachSink drops the connection. A
 * call from the control passes through the multicaster into an internal RaiseOn method and then to
 * the public event of the same name.
 */
namespace AxMSForms
{
    using System;
    using System.Windows.Forms;

    /// <summary>
    /// Wrapper for the Microsoft Forms 2.0 ListBox ActiveX control. AxListBoxEventMulticaster
    /// receives the control's COM events and raises them here as .NET events, with this wrapper as
    /// sender.
    /// </summary>
    public class AxListBox : AxHost
    {
        /// <summary>
        /// Each CreateSink makes a new one, so the connection uses a multicaster bound to this
        /// wrapper.
        /// </summary>
        private AxListBoxEventMulticaster eventMulticaster;

        /// <summary>
        /// Null before CreateSink and after DetachSink; DetachSink tests it so it can be called
        /// when nothing is connected.
        /// </summary>
        private AxHost.ConnectionPointCookie cookie;

        public AxListBox() : base("8bd21d20-ec42-11ce-9e0d-00aa006002f3")
        {
        }

        public event MdcListEvents_BeforeDragOverEventHandler BeforeDragOver;

        public event MdcListEvents_BeforeDropOrPasteEventHandler BeforeDropOrPaste;

        /// <summary>
        /// Change keeps its plain name since Control has no Change event, while ClickEvent and the
        /// key and mouse events take a suffix to avoid Control's Click, KeyDown, KeyPress, KeyUp
        /// and mouse events.
        /// </summary>
        public event EventHandler Change;

        public event EventHandler ClickEvent;

        public event MdcListEvents_DblClickEventHandler DblClick;

        public event MdcListEvents_ErrorEventHandler Error;

        public event MdcListEvents_KeyDownEventHandler KeyDownEvent;

        public event MdcListEvents_KeyPressEventHandler KeyPressEvent;

        public event MdcListEvents_KeyUpEventHandler KeyUpEvent;

        public event MdcListEvents_MouseDownEventHandler MouseDownEvent;

        public event MdcListEvents_MouseMoveEventHandler MouseMoveEvent;

        public event MdcListEvents_MouseUpEventHandler MouseUpEvent;

        /// <summary>
        /// Connects this wrapper's multicaster to the control, so that the control's events reach
        /// the handlers.
        /// </summary>
        protected override void CreateSink()
        {
            this.eventMulticaster = new AxListBoxEventMulticaster(this);
            // The multicaster is created first because this constructor connects it immediately,
            // and it must implement MdcListEvents, which selects the connection point.
            this.cookie = new AxHost.ConnectionPointCookie(this.GetOcx(), this.eventMulticaster, typeof(MSForms.MdcListEvents));
        }

        /// <summary>
        /// Disconnects the multicaster, so that a recreated handle does not connect it twice.
        /// </summary>
        protected override void DetachSink()
        {
            if (this.cookie != null)
            {
                // The control stops calling the multicaster here; the null that follows keeps
                // another DetachSink from repeating it.
                this.cookie.Disconnect();
                this.cookie = null;
            }
        }

        /// <summary>
        /// Every RaiseOn method follows this shape: without a handler the event is dropped; with
        /// handlers, each runs in attach order with the same sender and e, and one that throws
        /// skips those after it.
        /// </summary>
        internal void RaiseOnBeforeDragOver(object sender, MdcListEvents_BeforeDragOverEvent e)
        {
            if (this.BeforeDragOver != null)
            {
                this.BeforeDragOver(sender, e);
            }
        }

        internal void RaiseOnBeforeDropOrPaste(object sender, MdcListEvents_BeforeDropOrPasteEvent e)
        {
            if (this.BeforeDropOrPaste != null)
            {
                this.BeforeDropOrPaste(sender, e);
            }
        }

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

        internal void RaiseOnDblClick(object sender, MdcListEvents_DblClickEvent e)
        {
            if (this.DblClick != null)
            {
                this.DblClick(sender, e);
            }
        }

        internal void RaiseOnError(object sender, MdcListEvents_ErrorEvent e)
        {
            if (this.Error != null)
            {
                this.Error(sender, e);
            }
        }

        internal void RaiseOnKeyDownEvent(object sender, MdcListEvents_KeyDownEvent e)
        {
            if (this.KeyDownEvent != null)
            {
                this.KeyDownEvent(sender, e);
            }
        }

        internal void RaiseOnKeyPressEvent(object sender, MdcListEvents_KeyPressEvent e)
        {
            if (this.KeyPressEvent != null)
            {
                this.KeyPressEvent(sender, e);
            }
        }

        internal void RaiseOnKeyUpEvent(object sender, MdcListEvents_KeyUpEvent e)
        {
            if (this.KeyUpEvent != null)
            {
                this.KeyUpEvent(sender, e);
            }
        }

        internal void RaiseOnMouseDownEvent(object sender, MdcListEvents_MouseDownEvent e)
        {
            if (this.MouseDownEvent != null)
            {
                this.MouseDownEvent(sender, e);
            }
        }

        internal void RaiseOnMouseMoveEvent(object sender, MdcListEvents_MouseMoveEvent e)
        {
            if (this.MouseMoveEvent != null)
            {
                this.MouseMoveEvent(sender, e);
            }
        }

        /// <summary>
        /// Twelve public events and twelve RaiseOn methods, matched one for one; this class raises
        /// the events nowhere else.
        /// </summary>
        internal void RaiseOnMouseUpEvent(object sender, MdcListEvents_MouseUpEvent e)
        {
            if (this.MouseUpEvent != null)
            {
                this.MouseUpEvent(sender, e);
            }
        }
    }
}
