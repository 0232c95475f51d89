/*
 * Hosts a combo box ActiveX control through AxHost and turns its COM events into .NET events on
 * this wrapper. Once AxHost has created the control it calls CreateSink, which binds a new
 * multicaster to this wrapper and connects it to the control's MdcComboEvents connection point;
 * DetachSink undoes that. While connected, each call from the control passes through the
 * multicaster into an internal RaiseOn method, which hands sender and args to the public event of
 * the same name.
 */
namespace AxMSForms
{
    using System;
    using System.Windows.Forms;

    /// <summary>
    /// Wrapper for the Microsoft Forms 2.0 ComboBox ActiveX control. AxComboBoxEventMulticaster
    /// receives the control's COM events and raises them here as .NET events, with this wrapper as
    /// sender.
    /// </summary>
    public class AxComboBox : AxHost
    {
        /// <summary>
        /// The sink the control calls into; CreateSink replaces it each time, so every connection
        /// gets a fresh multicaster bound to this wrapper.
        /// </summary>
        private AxComboBoxEventMulticaster eventMulticaster;

        /// <summary>
        /// Non-null only between CreateSink and DetachSink, which is how DetachSink tells whether
        /// there is a connection to end.
        /// </summary>
        private AxHost.ConnectionPointCookie cookie;

        public AxComboBox() : base("8bd21d30-ec42-11ce-9e0d-00aa006002f3")
        {
        }

        public event MdcComboEvents_BeforeDragOverEventHandler BeforeDragOver;

        public event MdcComboEvents_BeforeDropOrPasteEventHandler BeforeDropOrPaste;

        public event EventHandler Change;

        /// <summary>
        /// ClickEvent, KeyDownEvent, KeyPressEvent, KeyUpEvent and the three mouse events carry the
        /// Event suffix because Control, the base of AxHost, already has Click, KeyDown, KeyPress,
        /// KeyUp, MouseDown, MouseMove and MouseUp events.
        /// </summary>
        public event EventHandler ClickEvent;

        public event MdcComboEvents_DblClickEventHandler DblClick;

        public event EventHandler DropButtonClick;

        public event MdcComboEvents_ErrorEventHandler Error;

        public event MdcComboEvents_KeyDownEventHandler KeyDownEvent;

        public event MdcComboEvents_KeyPressEventHandler KeyPressEvent;

        public event MdcComboEvents_KeyUpEventHandler KeyUpEvent;

        public event MdcComboEvents_MouseDownEventHandler MouseDownEvent;

        public event MdcComboEvents_MouseMoveEventHandler MouseMoveEvent;

        public event MdcComboEvents_MouseUpEventHandler MouseUpEvent;

        /// <summary>
        /// Connects this wrapper's multicaster to the control, so that the control's events reach
        /// the handlers.
        /// </summary>
        protected override void CreateSink()
        {
            this.eventMulticaster = new AxComboBoxEventMulticaster(this);
            // The multicaster is built first because this constructor connects it at once; the
            // typeof argument selects the control's connection point, and the multicaster must
            // implement that interface for the connection to succeed.
            this.cookie = new AxHost.ConnectionPointCookie(this.GetOcx(), this.eventMulticaster, typeof(MSForms.MdcComboEvents));
        }

        /// <summary>
        /// Disconnects the multicaster, so that a recreated handle does not connect it twice.
        /// </summary>
        protected override void DetachSink()
        {
            if (this.cookie != null)
            {
                // Ends the control's calls into the multicaster; clearing the field then makes a
                // repeated DetachSink, or one before any CreateSink, do nothing.
                this.cookie.Disconnect();
                this.cookie = null;
            }
        }

        /// <summary>
        /// Every RaiseOn method works the same way: with no handler attached the event is dropped,
        /// otherwise handlers run in the order they were attached, all with the same sender and e,
        /// and an exception from one skips the rest and goes back to the caller.
        /// </summary>
        internal void RaiseOnBeforeDragOver(object sender, MdcComboEvents_BeforeDragOverEvent e)
        {
            if (this.BeforeDragOver != null)
            {
                this.BeforeDragOver(sender, e);
            }
        }

        internal void RaiseOnBeforeDropOrPaste(object sender, MdcComboEvents_BeforeDropOrPasteEvent e)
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

        internal void RaiseOnDblClick(object sender, MdcComboEvents_DblClickEvent e)
        {
            if (this.DblClick != null)
            {
                this.DblClick(sender, e);
            }
        }

        internal void RaiseOnDropButtonClick(object sender, EventArgs e)
        {
            if (this.DropButtonClick != null)
            {
                this.DropButtonClick(sender, e);
            }
        }

        internal void RaiseOnError(object sender, MdcComboEvents_ErrorEvent e)
        {
            if (this.Error != null)
            {
                this.Error(sender, e);
            }
        }

        internal void RaiseOnKeyDownEvent(object sender, MdcComboEvents_KeyDownEvent e)
        {
            if (this.KeyDownEvent != null)
            {
                this.KeyDownEvent(sender, e);
            }
        }

        internal void RaiseOnKeyPressEvent(object sender, MdcComboEvents_KeyPressEvent e)
        {
            if (this.KeyPressEvent != null)
            {
                this.KeyPressEvent(sender, e);
            }
        }

        internal void RaiseOnKeyUpEvent(object sender, MdcComboEvents_KeyUpEvent e)
        {
            if (this.KeyUpEvent != null)
            {
                this.KeyUpEvent(sender, e);
            }
        }

        internal void RaiseOnMouseDownEvent(object sender, MdcComboEvents_MouseDownEvent e)
        {
            if (this.MouseDownEvent != null)
            {
                this.MouseDownEvent(sender, e);
            }
        }

        internal void RaiseOnMouseMoveEvent(object sender, MdcComboEvents_MouseMoveEvent e)
        {
            if (this.MouseMoveEvent != null)
            {
                this.MouseMoveEvent(sender, e);
            }
        }

        /// <summary>
        /// Each of the thirteen public events above has exactly one RaiseOn method, and these
        /// methods are the only place in this class that invokes them.
        /// </summary>
        internal void RaiseOnMouseUpEvent(object sender, MdcComboEvents_MouseUpEvent e)
        {
            if (this.MouseUpEvent != null)
            {
                this.MouseUpEvent(sender, e);
            }
        }
    }
}
