/*
 * Hosts a frame ActiveX control through AxHost and relays its COM events to .NET handlers. After
 * AxHost creates the control it calls CreateSink, which binds a new multicaster to this wrapper
 * and connects it to the OptionFrameEvents connection point; DetachSink ends that connection. Each
 * call from the control goes through the multicaster into an internal RaiseOn method and on to the
 * matching public event, and values a handler writes into the args travel back the same way.
 */
namespace AxMSForms
{
    using System;
    using System.Windows.Forms;

    /// <summary>
    /// Wrapper for the Microsoft Forms 2.0 Frame ActiveX control. AxFrameEventMulticaster receives
    /// the control's COM events and raises them here as .NET events, with this wrapper as sender.
    /// </summary>
    public class AxFrame : AxHost
    {
        /// <summary>
        /// Replaced on each CreateSink, so the connection uses a multicaster bound to this wrapper.
        /// </summary>
        private AxFrameEventMulticaster eventMulticaster;

        /// <summary>
        /// Null except while connected; DetachSink checks it before disconnecting.
        /// </summary>
        private AxHost.ConnectionPointCookie cookie;

        public AxFrame() : base("6e182020-f460-11ce-9bcd-00aa00608e01")
        {
        }

        public event OptionFrameEvents_AddControlEventHandler AddControl;

        public event OptionFrameEvents_BeforeDragOverEventHandler BeforeDragOver;

        public event OptionFrameEvents_BeforeDropOrPasteEventHandler BeforeDropOrPaste;

        /// <summary>
        /// ClickEvent, KeyDownEvent, KeyPressEvent, KeyUpEvent, LayoutEvent and the mouse events
        /// take the Event suffix because Control, the base of AxHost, already has Click, KeyDown,
        /// KeyPress, KeyUp, Layout and mouse events.
        /// </summary>
        public event EventHandler ClickEvent;

        public event OptionFrameEvents_DblClickEventHandler DblClick;

        public event OptionFrameEvents_ErrorEventHandler Error;

        public event OptionFrameEvents_KeyDownEventHandler KeyDownEvent;

        public event OptionFrameEvents_KeyPressEventHandler KeyPressEvent;

        public event OptionFrameEvents_KeyUpEventHandler KeyUpEvent;

        public event EventHandler LayoutEvent;

        public event OptionFrameEvents_MouseDownEventHandler MouseDownEvent;

        public event OptionFrameEvents_MouseMoveEventHandler MouseMoveEvent;

        public event OptionFrameEvents_MouseUpEventHandler MouseUpEvent;

        public event OptionFrameEvents_RemoveControlEventHandler RemoveControl;

        public event OptionFrameEvents_ScrollEventHandler ScrollEvent;

        public event OptionFrameEvents_ZoomEventHandler ZoomEvent;

        /// <summary>
        /// Connects this wrapper's multicaster to the control, so that the control's events reach
        /// the handlers.
        /// </summary>
        protected override void CreateSink()
        {
            this.eventMulticaster = new AxFrameEventMulticaster(this);
            // The multicaster is created first because this constructor connects it immediately;
            // it must implement OptionFrameEvents, the interface that names the connection point.
            this.cookie = new AxHost.ConnectionPointCookie(this.GetOcx(), this.eventMulticaster, typeof(MSForms.OptionFrameEvents));
        }

        /// <summary>
        /// Disconnects the multicaster, so that a recreated handle does not connect it twice.
        /// </summary>
        protected override void DetachSink()
        {
            if (this.cookie != null)
            {
                // Stops the control's calls into the multicaster; clearing the field makes later
                // DetachSink calls no-ops.
                this.cookie.Disconnect();
                this.cookie = null;
            }
        }

        /// <summary>
        /// Each RaiseOn method drops the event when no handler is attached; otherwise handlers run
        /// in attach order with the same sender and e, and an exception from one skips the rest and
        /// returns to the caller.
        /// </summary>
        internal void RaiseOnAddControl(object sender, OptionFrameEvents_AddControlEvent e)
        {
            if (this.AddControl != null)
            {
                this.AddControl(sender, e);
            }
        }

        internal void RaiseOnBeforeDragOver(object sender, OptionFrameEvents_BeforeDragOverEvent e)
        {
            if (this.BeforeDragOver != null)
            {
                this.BeforeDragOver(sender, e);
            }
        }

        internal void RaiseOnBeforeDropOrPaste(object sender, OptionFrameEvents_BeforeDropOrPasteEvent e)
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

        internal void RaiseOnDblClick(object sender, OptionFrameEvents_DblClickEvent e)
        {
            if (this.DblClick != null)
            {
                this.DblClick(sender, e);
            }
        }

        internal void RaiseOnError(object sender, OptionFrameEvents_ErrorEvent e)
        {
            if (this.Error != null)
            {
                this.Error(sender, e);
            }
        }

        internal void RaiseOnKeyDownEvent(object sender, OptionFrameEvents_KeyDownEvent e)
        {
            if (this.KeyDownEvent != null)
            {
                this.KeyDownEvent(sender, e);
            }
        }

        internal void RaiseOnKeyPressEvent(object sender, OptionFrameEvents_KeyPressEvent e)
        {
            if (this.KeyPressEvent != null)
            {
                this.KeyPressEvent(sender, e);
            }
        }

        internal void RaiseOnKeyUpEvent(object sender, OptionFrameEvents_KeyUpEvent e)
        {
            if (this.KeyUpEvent != null)
            {
                this.KeyUpEvent(sender, e);
            }
        }

        internal void RaiseOnLayoutEvent(object sender, EventArgs e)
        {
            if (this.LayoutEvent != null)
            {
                this.LayoutEvent(sender, e);
            }
        }

        /// <summary>
        /// Passes e through unchanged, so handlers read exactly what the multicaster put in it: the
        /// example passes 1, 0, 12.5 and 30, and the handler prints button 1 at (12.5, 30).
        /// </summary>
        internal void RaiseOnMouseDownEvent(object sender, OptionFrameEvents_MouseDownEvent e)
        {
            if (this.MouseDownEvent != null)
            {
                this.MouseDownEvent(sender, e);
            }
        }

        internal void RaiseOnMouseMoveEvent(object sender, OptionFrameEvents_MouseMoveEvent e)
        {
            if (this.MouseMoveEvent != null)
            {
                this.MouseMoveEvent(sender, e);
            }
        }

        internal void RaiseOnMouseUpEvent(object sender, OptionFrameEvents_MouseUpEvent e)
        {
            if (this.MouseUpEvent != null)
            {
                this.MouseUpEvent(sender, e);
            }
        }

        internal void RaiseOnRemoveControl(object sender, OptionFrameEvents_RemoveControlEvent e)
        {
            if (this.RemoveControl != null)
            {
                this.RemoveControl(sender, e);
            }
        }

        internal void RaiseOnScrollEvent(object sender, OptionFrameEvents_ScrollEvent e)
        {
            if (this.ScrollEvent != null)
            {
                this.ScrollEvent(sender, e);
            }
        }

        /// <summary>
        /// A handler may change e and the change goes back to the control: the example calls Zoom
        /// with percent 100, its handler sets e.percent to 150, and the multicaster's ref argument
        /// comes back as 150.
        /// </summary>
        internal void RaiseOnZoomEvent(object sender, OptionFrameEvents_ZoomEvent e)
        {
            if (this.ZoomEvent != null)
            {
                this.ZoomEvent(sender, e);
            }
        }
    }
}
