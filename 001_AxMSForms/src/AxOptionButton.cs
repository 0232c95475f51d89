/*
 * Hosts an ActiveX control in a Windows Forms AxHost and turns its COM events into .NET events.
 * Once AxHost has the control, CreateSink builds a multicaster bound to this wrapper and attaches
 * it to the MdcOptionButtonEvents connection point. From then on, each incoming COM event reaches
 * one internal RaiseOn method, which hands the sender and the argument object to the public event
 * of the same name. DetachSink ends that connection, and the next CreateSink starts a new one with
 * a new multicaster.
 */
namespace AxMSForms
{
    using System;
    using System.Windows.Forms;

    /// <summary>
    /// Wrapper for the Microsoft Forms 2.0 OptionButton ActiveX control.
    /// AxOptionButtonEventMulticaster receives the control's COM events and raises them here as
    /// .NET events, with this wrapper as sender.
    /// </summary>
    public class AxOptionButton : AxHost
    {
        /// <summary>
        /// Replaced by a new instance on every CreateSink. The multicaster holds this wrapper and
        /// calls its RaiseOn methods.
        /// </summary>
        private AxOptionButtonEventMulticaster eventMulticaster;

        /// <summary>
        /// Non-null only from CreateSink until DetachSink. A null here tells DetachSink that
        /// nothing is connected.
        /// </summary>
        private AxHost.ConnectionPointCookie cookie;

        /// <summary>
        /// AxHost uses this class ID string to create the ActiveX control. No events are connected
        /// at construction; that happens later, in CreateSink.
        /// </summary>
        public AxOptionButton() : base("8bd21d50-ec42-11ce-9e0d-00aa006002f3")
        {
        }

        public event MdcOptionButtonEvents_BeforeDragOverEventHandler BeforeDragOver;

        public event MdcOptionButtonEvents_BeforeDropOrPasteEventHandler BeforeDropOrPaste;

        /// <summary>
        /// Change and ClickEvent use plain EventHandler because the multicaster's Change and Click
        /// methods take no arguments.
        /// </summary>
        public event EventHandler Change;

        /// <summary>
        /// The Event suffix on this and the key and mouse events keeps them apart from the Click,
        /// KeyDown, KeyPress, KeyUp, MouseDown, MouseMove and MouseUp events that AxHost inherits
        /// from Control.
        /// </summary>
        public event EventHandler ClickEvent;

        public event MdcOptionButtonEvents_DblClickEventHandler DblClick;

        public event MdcOptionButtonEvents_ErrorEventHandler Error;

        public event MdcOptionButtonEvents_KeyDownEventHandler KeyDownEvent;

        public event MdcOptionButtonEvents_KeyPressEventHandler KeyPressEvent;

        public event MdcOptionButtonEvents_KeyUpEventHandler KeyUpEvent;

        public event MdcOptionButtonEvents_MouseDownEventHandler MouseDownEvent;

        public event MdcOptionButtonEvents_MouseMoveEventHandler MouseMoveEvent;

        public event MdcOptionButtonEvents_MouseUpEventHandler MouseUpEvent;

        /// <summary>
        /// Connects this wrapper's multicaster to the control, so that the control's events reach
        /// the handlers.
        /// </summary>
        protected override void CreateSink()
        {
            this.eventMulticaster = new AxOptionButtonEventMulticaster(this);
            // The interface type picks which connection point of the control to join. The
            // multicaster is passed as the object implementing that interface, and the returned
            // cookie is the only handle for disconnecting later.
            this.cookie = new AxHost.ConnectionPointCookie(this.GetOcx(), this.eventMulticaster, typeof(MSForms.MdcOptionButtonEvents));
        }

        /// <summary>
        /// Disconnects the multicaster, so that a recreated handle does not connect it twice.
        /// </summary>
        protected override void DetachSink()
        {
            // DetachSink may run before any CreateSink or more than once. The null check makes
            // those calls do nothing.
            if (this.cookie != null)
            {
                this.cookie.Disconnect();
                // Clearing the field after Disconnect means a second DetachSink does not
                // disconnect again.
                this.cookie = null;
            }
        }

        /// <summary>
        /// Every RaiseOn method follows this pattern. With no handler attached, the event is
        /// dropped and nothing is thrown. With several handlers, they run in the order they were
        /// attached, and all of them receive the same argument object.
        /// </summary>
        internal void RaiseOnBeforeDragOver(object sender, MdcOptionButtonEvents_BeforeDragOverEvent e)
        {
            if (this.BeforeDragOver != null)
            {
                this.BeforeDragOver(sender, e);
            }
        }

        internal void RaiseOnBeforeDropOrPaste(object sender, MdcOptionButtonEvents_BeforeDropOrPasteEvent e)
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

        internal void RaiseOnDblClick(object sender, MdcOptionButtonEvents_DblClickEvent e)
        {
            if (this.DblClick != null)
            {
                this.DblClick(sender, e);
            }
        }

        /// <summary>
        /// The argument object holds the same description and cancelDisplay objects the control
        /// passed in. A handler that sets their values therefore changes what the control reads
        /// back.
        /// </summary>
        internal void RaiseOnError(object sender, MdcOptionButtonEvents_ErrorEvent e)
        {
            if (this.Error != null)
            {
                this.Error(sender, e);
            }
        }

        internal void RaiseOnKeyDownEvent(object sender, MdcOptionButtonEvents_KeyDownEvent e)
        {
            if (this.KeyDownEvent != null)
            {
                this.KeyDownEvent(sender, e);
            }
        }

        internal void RaiseOnKeyPressEvent(object sender, MdcOptionButtonEvents_KeyPressEvent e)
        {
            if (this.KeyPressEvent != null)
            {
                this.KeyPressEvent(sender, e);
            }
        }

        internal void RaiseOnKeyUpEvent(object sender, MdcOptionButtonEvents_KeyUpEvent e)
        {
            if (this.KeyUpEvent != null)
            {
                this.KeyUpEvent(sender, e);
            }
        }

        /// <summary>
        /// The mouse events carry button, shift and x, y exactly as the multicaster received them;
        /// no conversion happens here.
        /// </summary>
        internal void RaiseOnMouseDownEvent(object sender, MdcOptionButtonEvents_MouseDownEvent e)
        {
            if (this.MouseDownEvent != null)
            {
                this.MouseDownEvent(sender, e);
            }
        }

        internal void RaiseOnMouseMoveEvent(object sender, MdcOptionButtonEvents_MouseMoveEvent e)
        {
            if (this.MouseMoveEvent != null)
            {
                this.MouseMoveEvent(sender, e);
            }
        }

        internal void RaiseOnMouseUpEvent(object sender, MdcOptionButtonEvents_MouseUpEvent e)
        {
            if (this.MouseUpEvent != null)
            {
                this.MouseUpEvent(sender, e);
            }
        }
    }
}
