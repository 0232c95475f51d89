/*
 * Hosts a label ActiveX control through AxHost and relays its COM click, drag, drop, error and
 * mouse events to .NET handlers; it declares no key events. CreateSink, called by AxHost once the
 * control exists, binds a new multicaster to this wrapper and connects it to the
 * LabelControlEvents connection point, and DetachSink disconnects it. The control calls the
 * multicaster, which calls an internal RaiseOn method, which invokes the public event of the same
 * name.
 */
namespace AxMSForms
{
    using System;
    using System.Windows.Forms;

    /// <summary>
    /// Wrapper for the Microsoft Forms 2.0 Label ActiveX control. AxLabelEventMulticaster receives
    /// the control's COM events and raises them here as .NET events, with this wrapper as sender.
    /// </summary>
    public class AxLabel : AxHost
    {
        private AxLabelEventMulticaster eventMulticaster;

        /// <summary>
        /// Null unless connected; DetachSink depends on this to decide whether to disconnect.
        /// </summary>
        private AxHost.ConnectionPointCookie cookie;

        public AxLabel() : base("978c9e23-d4b0-11ce-bf2d-00aa003f40d0")
        {
        }

        public event LabelControlEvents_BeforeDragOverEventHandler BeforeDragOver;

        public event LabelControlEvents_BeforeDropOrPasteEventHandler BeforeDropOrPaste;

        /// <summary>
        /// ClickEvent and the mouse events carry the Event suffix because Control, the base of
        /// AxHost, already declares Click, MouseDown, MouseMove and MouseUp.
        /// </summary>
        public event EventHandler ClickEvent;

        public event LabelControlEvents_DblClickEventHandler DblClick;

        public event LabelControlEvents_ErrorEventHandler Error;

        public event LabelControlEvents_MouseDownEventHandler MouseDownEvent;

        public event LabelControlEvents_MouseMoveEventHandler MouseMoveEvent;

        public event LabelControlEvents_MouseUpEventHandler MouseUpEvent;

        /// <summary>
        /// Connects this wrapper's multicaster to the control, so that the control's events reach
        /// the handlers.
        /// </summary>
        protected override void CreateSink()
        {
            this.eventMulticaster = new AxLabelEventMulticaster(this);
            // Built after the multicaster, since this constructor connects it at once; the
            // multicaster must implement LabelControlEvents for that to succeed.
            this.cookie = new AxHost.ConnectionPointCookie(this.GetOcx(), this.eventMulticaster, typeof(MSForms.LabelControlEvents));
        }

        /// <summary>
        /// Disconnects the multicaster, so that a recreated handle does not connect it twice.
        /// </summary>
        protected override void DetachSink()
        {
            if (this.cookie != null)
            {
                // Clearing the field after Disconnect turns a repeated DetachSink into a no-op.
                this.cookie.Disconnect();
                this.cookie = null;
            }
        }

        /// <summary>
        /// The rule for all eight RaiseOn methods: with no handler there is no effect; otherwise
        /// handlers run in attach order with the same sender and e, and an exception skips later
        /// handlers and reaches the caller.
        /// </summary>
        internal void RaiseOnBeforeDragOver(object sender, LabelControlEvents_BeforeDragOverEvent e)
        {
            if (this.BeforeDragOver != null)
            {
                this.BeforeDragOver(sender, e);
            }
        }

        internal void RaiseOnBeforeDropOrPaste(object sender, LabelControlEvents_BeforeDropOrPasteEvent e)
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

        internal void RaiseOnDblClick(object sender, LabelControlEvents_DblClickEvent e)
        {
            if (this.DblClick != null)
            {
                this.DblClick(sender, e);
            }
        }

        internal void RaiseOnError(object sender, LabelControlEvents_ErrorEvent e)
        {
            if (this.Error != null)
            {
                this.Error(sender, e);
            }
        }

        internal void RaiseOnMouseDownEvent(object sender, LabelControlEvents_MouseDownEvent e)
        {
            if (this.MouseDownEvent != null)
            {
                this.MouseDownEvent(sender, e);
            }
        }

        internal void RaiseOnMouseMoveEvent(object sender, LabelControlEvents_MouseMoveEvent e)
        {
            if (this.MouseMoveEvent != null)
            {
                this.MouseMoveEvent(sender, e);
            }
        }

        internal void RaiseOnMouseUpEvent(object sender, LabelControlEvents_MouseUpEvent e)
        {
            if (this.MouseUpEvent != null)
            {
                this.MouseUpEvent(sender, e);
            }
        }
    }
}
