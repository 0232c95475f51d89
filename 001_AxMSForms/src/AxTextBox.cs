/*
 * Wraps an ActiveX control in an AxHost and exposes its MdcTextEvents COM events as .NET events.
 * The order is fixed: AxHost creates the control, CreateSink attaches a new multicaster to the
 * connection point, the multicaster calls the internal RaiseOn methods, and DetachSink releases
 * the connection through the stored cookie. Each RaiseOn method forwards its arguments unchanged
 * to the public event of the same name.
 */
namespace AxMSForms
{
    using System;
    using System.Windows.Forms;

    /// <summary>
    /// Wrapper for the Microsoft Forms 2.0 TextBox ActiveX control. AxTextBoxEventMulticaster
    /// receives the control's COM events and raises them here as .NET events, with this wrapper as
    /// sender.
    /// </summary>
    public class AxTextBox : AxHost
    {
        /// <summary>
        /// Set anew on every CreateSink. It keeps a reference to this wrapper so it can call back
        /// into the RaiseOn methods.
        /// </summary>
        private AxTextBoxEventMulticaster eventMulticaster;

        /// <summary>
        /// Holds the live connection. It is null before the first CreateSink and after every
        /// DetachSink.
        /// </summary>
        private AxHost.ConnectionPointCookie cookie;

        /// <summary>
        /// The class ID string tells AxHost which ActiveX control to create. Event wiring waits
        /// until CreateSink.
        /// </summary>
        public AxTextBox() : base("8bd21d10-ec42-11ce-9e0d-00aa006002f3")
        {
        }

        public event MdcTextEvents_BeforeDragOverEventHandler BeforeDragOver;

        public event MdcTextEvents_BeforeDropOrPasteEventHandler BeforeDropOrPaste;

        /// <summary>
        /// Change and DropButtonClick carry only EventArgs, matching multicaster methods that take
        /// no arguments.
        /// </summary>
        public event EventHandler Change;

        public event MdcTextEvents_DblClickEventHandler DblClick;

        public event EventHandler DropButtonClick;

        public event MdcTextEvents_ErrorEventHandler Error;

        /// <summary>
        /// The key and mouse events end in Event so they do not collide with the KeyDown, KeyPress,
        /// KeyUp, MouseDown, MouseMove and MouseUp events AxHost inherits from Control.
        /// </summary>
        public event MdcTextEvents_KeyDownEventHandler KeyDownEvent;

        public event MdcTextEvents_KeyPressEventHandler KeyPressEvent;

        public event MdcTextEvents_KeyUpEventHandler KeyUpEvent;

        public event MdcTextEvents_MouseDownEventHandler MouseDownEvent;

        public event MdcTextEvents_MouseMoveEventHandler MouseMoveEvent;

        public event MdcTextEvents_MouseUpEventHandler MouseUpEvent;

        /// <summary>
        /// Connects this wrapper's multicaster to the control, so that the control's events reach
        /// the handlers.
        /// </summary>
        protected override void CreateSink()
        {
            this.eventMulticaster = new AxTextBoxEventMulticaster(this);
            // Passing typeof(MSForms.MdcTextEvents) selects the connection point. The cookie
            // returned is what DetachSink later disconnects.
            this.cookie = new AxHost.ConnectionPointCookie(this.GetOcx(), this.eventMulticaster, typeof(MSForms.MdcTextEvents));
        }

        /// <summary>
        /// Disconnects the multicaster, so that a recreated handle does not connect it twice.
        /// </summary>
        protected override void DetachSink()
        {
            // Without this check, a DetachSink with no prior CreateSink, or a repeated one, would
            // call Disconnect on null. Nulling the field afterwards keeps a repeat call from
            // disconnecting twice.
            if (this.cookie != null)
            {
                this.cookie.Disconnect();
                this.cookie = null;
            }
        }

        /// <summary>
        /// Every RaiseOn method skips the call when no handler is attached, so an event nobody
        /// listens to raises no exception. Attached handlers run in subscription order on the same
        /// argument object.
        /// </summary>
        internal void RaiseOnBeforeDragOver(object sender, MdcTextEvents_BeforeDragOverEvent e)
        {
            if (this.BeforeDragOver != null)
            {
                this.BeforeDragOver(sender, e);
            }
        }

        internal void RaiseOnBeforeDropOrPaste(object sender, MdcTextEvents_BeforeDropOrPasteEvent e)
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

        internal void RaiseOnDblClick(object sender, MdcTextEvents_DblClickEvent e)
        {
            if (this.DblClick != null)
            {
                this.DblClick(sender, e);
            }
        }

        /// <summary>
        /// There is no click event on this wrapper; DropButtonClick is the only argument-free event
        /// besides Change.
        /// </summary>
        internal void RaiseOnDropButtonClick(object sender, EventArgs e)
        {
            if (this.DropButtonClick != null)
            {
                this.DropButtonClick(sender, e);
            }
        }

        /// <summary>
        /// The description and cancelDisplay objects in the argument are the ones the control
        /// passed, so handler writes to them reach the control.
        /// </summary>
        internal void RaiseOnError(object sender, MdcTextEvents_ErrorEvent e)
        {
            if (this.Error != null)
            {
                this.Error(sender, e);
            }
        }

        internal void RaiseOnKeyDownEvent(object sender, MdcTextEvents_KeyDownEvent e)
        {
            if (this.KeyDownEvent != null)
            {
                this.KeyDownEvent(sender, e);
            }
        }

        internal void RaiseOnKeyPressEvent(object sender, MdcTextEvents_KeyPressEvent e)
        {
            if (this.KeyPressEvent != null)
            {
                this.KeyPressEvent(sender, e);
            }
        }

        internal void RaiseOnKeyUpEvent(object sender, MdcTextEvents_KeyUpEvent e)
        {
            if (this.KeyUpEvent != null)
            {
                this.KeyUpEvent(sender, e);
            }
        }

        internal void RaiseOnMouseDownEvent(object sender, MdcTextEvents_MouseDownEvent e)
        {
            if (this.MouseDownEvent != null)
            {
                this.MouseDownEvent(sender, e);
            }
        }

        internal void RaiseOnMouseMoveEvent(object sender, MdcTextEvents_MouseMoveEvent e)
        {
            if (this.MouseMoveEvent != null)
            {
                this.MouseMoveEvent(sender, e);
            }
        }

        internal void RaiseOnMouseUpEvent(object sender, MdcTextEvents_MouseUpEvent e)
        {
            if (this.MouseUpEvent != null)
            {
                this.MouseUpEvent(sender, e);
            }
        }
    }
}
