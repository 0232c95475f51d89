/*
 * Hosts a command button ActiveX control through AxHost and forwards the control's COM events to
 * .NET handlers. CreateSink, run by AxHost after it creates the control, pairs a new multicaster
 * with this wrapper and connects it to the CommandButtonEvents connection point; DetachSink
 * disconnects it. Calls from the control pass to the multicaster, then to an internal RaiseOn
 * method, then to the public event of the same name.
 */
namespace AxMSForms
{
    using System;
    using System.Windows.Forms;

    /// <summary>
    /// Wrapper for the Microsoft Forms 2.0 CommandButton ActiveX control.
    /// AxCommandButtonEventMulticaster receives the control's COM events and raises them here as
    /// .NET events, with this wrapper as sender.
    /// </summary>
    public class AxCommandButton : AxHost
    {
        /// <summary>
        /// Recreated on every CreateSink, so each connection uses a multicaster bound to this
        /// wrapper.
        /// </summary>
        private AxCommandButtonEventMulticaster eventMulticaster;

        /// <summary>
        /// Holds the live connection; null before CreateSink and after DetachSink, and DetachSink
        /// relies on that to skip work.
        /// </summary>
        private AxHost.ConnectionPointCookie cookie;

        /// <summary>
        /// The string is the class id AxHost creates the control from; the control is not created
        /// here, so no sink exists until AxHost later calls CreateSink.
        /// </summary>
        public AxCommandButton() : base("d7053240-ce69-11cd-a777-00dd01143c57")
        {
        }

        public event CommandButtonEvents_BeforeDragOverEventHandler BeforeDragOver;

        public event CommandButtonEvents_BeforeDropOrPasteEventHandler BeforeDropOrPaste;

        /// <summary>
        /// Suffixed with Event, as are the key and mouse events, to keep clear of the Click,
        /// KeyDown, KeyPress, KeyUp and mouse events that Control already declares.
        /// </summary>
        public event EventHandler ClickEvent;

        public event CommandButtonEvents_DblClickEventHandler DblClick;

        public event CommandButtonEvents_ErrorEventHandler Error;

        public event CommandButtonEvents_KeyDownEventHandler KeyDownEvent;

        public event CommandButtonEvents_KeyPressEventHandler KeyPressEvent;

        public event CommandButtonEvents_KeyUpEventHandler KeyUpEvent;

        public event CommandButtonEvents_MouseDownEventHandler MouseDownEvent;

        public event CommandButtonEvents_MouseMoveEventHandler MouseMoveEvent;

        public event CommandButtonEvents_MouseUpEventHandler MouseUpEvent;

        /// <summary>
        /// Connects this wrapper's multicaster to the control, so that the control's events reach
        /// the handlers.
        /// </summary>
        protected override void CreateSink()
        {
            this.eventMulticaster = new AxCommandButtonEventMulticaster(this);
            // Order matters: the multicaster has to exist before this constructor connects it, and
            // it must implement CommandButtonEvents for the connection to be made.
            this.cookie = new AxHost.ConnectionPointCookie(this.GetOcx(), this.eventMulticaster, typeof(MSForms.CommandButtonEvents));
        }

        /// <summary>
        /// Disconnects the multicaster, so that a recreated handle does not connect it twice.
        /// </summary>
        protected override void DetachSink()
        {
            if (this.cookie != null)
            {
                // After Disconnect the control stops calling the multicaster; nulling the field
                // keeps a second DetachSink from disconnecting again.
                this.cookie.Disconnect();
                this.cookie = null;
            }
        }

        /// <summary>
        /// Forwards one control event: nothing happens without a handler; otherwise handlers run in
        /// attach order with the same sender and e, and one that throws skips the later ones.
        /// </summary>
        internal void RaiseOnBeforeDragOver(object sender, CommandButtonEvents_BeforeDragOverEvent e)
        {
            if (this.BeforeDragOver != null)
            {
                this.BeforeDragOver(sender, e);
            }
        }

        internal void RaiseOnBeforeDropOrPaste(object sender, CommandButtonEvents_BeforeDropOrPasteEvent e)
        {
            if (this.BeforeDropOrPaste != null)
            {
                this.BeforeDropOrPaste(sender, e);
            }
        }

        internal void RaiseOnClickEvent(object sender, EventArgs e)
        {
            if (this.ClickEvent != null)
            {
                this.ClickEvent(sender, e);
            }
        }

        internal void RaiseOnDblClick(object sender, CommandButtonEvents_DblClickEvent e)
        {
            if (this.DblClick != null)
            {
                this.DblClick(sender, e);
            }
        }

        internal void RaiseOnError(object sender, CommandButtonEvents_ErrorEvent e)
        {
            if (this.Error != null)
            {
                this.Error(sender, e);
            }
        }

        internal void RaiseOnKeyDownEvent(object sender, CommandButtonEvents_KeyDownEvent e)
        {
            if (this.KeyDownEvent != null)
            {
                this.KeyDownEvent(sender, e);
            }
        }

        internal void RaiseOnKeyPressEvent(object sender, CommandButtonEvents_KeyPressEvent e)
        {
            if (this.KeyPressEvent != null)
            {
                this.KeyPressEvent(sender, e);
            }
        }

        internal void RaiseOnKeyUpEvent(object sender, CommandButtonEvents_KeyUpEvent e)
        {
            if (this.KeyUpEvent != null)
            {
                this.KeyUpEvent(sender, e);
            }
        }

        internal void RaiseOnMouseDownEvent(object sender, CommandButtonEvents_MouseDownEvent e)
        {
            if (this.MouseDownEvent != null)
            {
                this.MouseDownEvent(sender, e);
            }
        }

        internal void RaiseOnMouseMoveEvent(object sender, CommandButtonEvents_MouseMoveEvent e)
        {
            if (this.MouseMoveEvent != null)
            {
                this.MouseMoveEvent(sender, e);
            }
        }

        /// <summary>
        /// Eleven events and eleven RaiseOn methods, matched one for one; nothing else in this
        /// class raises them.
        /// </summary>
        internal void RaiseOnMouseUpEvent(object sender, CommandButtonEvents_MouseUpEvent e)
        {
            if (this.MouseUpEvent != null)
            {
                this.MouseUpEvent(sender, e);
            }
        }
    }
}
