/*
 * Hosts a multi-page ActiveX control through AxHost and relays its COM events to .NET handlers.
 * AxHost calls CreateSink once the control exists; it binds a new multicaster to this wrapper and
 * connects it to the MultiPageEvents connection point, and DetachSink ends the connection. The
 * control calls the multicaster, the multicaster calls an internal RaiseOn method, and that method
 * invokes the public event of the same name. Unlike the other wrappers, Click and Layout here
 * carry their own argument types.
 */
namespace AxMSForms
{
    using System;
    using System.Windows.Forms;

    /// <summary>
    /// Wrapper for the Microsoft Forms 2.0 MultiPage ActiveX control. AxMultiPageEventMulticaster
    /// receives the control's COM events and raises them here as .NET events, with this wrapper as
    /// sender.
    /// </summary>
    public class AxMultiPage : AxHost
    {
        /// <summary>
        /// Made anew by each CreateSink, so the connection uses a multicaster bound to this
        /// wrapper.
        /// </summary>
        private AxMultiPageEventMulticaster eventMulticaster;

        /// <summary>
        /// Null unless connected; DetachSink checks it so a call with no connection does nothing.
        /// </summary>
        private AxHost.ConnectionPointCookie cookie;

        public AxMultiPage() : base("46e31370-3f7a-11ce-bed6-00aa00611080")
        {
        }

        public event MultiPageEvents_AddControlEventHandler AddControl;

        public event MultiPageEvents_BeforeDragOverEventHandler BeforeDragOver;

        public event MultiPageEvents_BeforeDropOrPasteEventHandler BeforeDropOrPaste;

        public event EventHandler Change;

        /// <summary>
        /// Takes a MultiPageEvents_ClickEventHandler rather than EventHandler, so handlers receive
        /// an args object; the Event suffix, shared by the key, layout and mouse events, avoids the
        /// Click, KeyDown, KeyPress, KeyUp, Layout and mouse events that Control already has.
        /// </summary>
        public event MultiPageEvents_ClickEventHandler ClickEvent;

        public event MultiPageEvents_DblClickEventHandler DblClick;

        public event MultiPageEvents_ErrorEventHandler Error;

        public event MultiPageEvents_KeyDownEventHandler KeyDownEvent;

        public event MultiPageEvents_KeyPressEventHandler KeyPressEvent;

        public event MultiPageEvents_KeyUpEventHandler KeyUpEvent;

        public event MultiPageEvents_LayoutEventHandler LayoutEvent;

        public event MultiPageEvents_MouseDownEventHandler MouseDownEvent;

        public event MultiPageEvents_MouseMoveEventHandler MouseMoveEvent;

        public event MultiPageEvents_MouseUpEventHandler MouseUpEvent;

        public event MultiPageEvents_RemoveControlEventHandler RemoveControl;

        /// <summary>
        /// Scroll and Zoom need no suffix because Control declares no events with those names.
        /// </summary>
        public event MultiPageEvents_ScrollEventHandler Scroll;

        public event MultiPageEvents_ZoomEventHandler Zoom;

        /// <summary>
        /// Connects this wrapper's multicaster to the control, so that the control's events reach
        /// the handlers.
        /// </summary>
        protected override void CreateSink()
        {
            this.eventMulticaster = new AxMultiPageEventMulticaster(this);
            // The multicaster is created before the cookie because this constructor connects it at
            // once; it must implement MultiPageEvents, which picks the connection point.
            this.cookie = new AxHost.ConnectionPointCookie(this.GetOcx(), this.eventMulticaster, typeof(MSForms.MultiPageEvents));
        }

        /// <summary>
        /// Disconnects the multicaster, so that a recreated handle does not connect it twice.
        /// </summary>
        protected override void DetachSink()
        {
            if (this.cookie != null)
            {
                // Cuts the control off from the multicaster; nulling the field afterward makes a
                // repeated DetachSink a no-op.
                this.cookie.Disconnect();
                this.cookie = null;
            }
        }

        /// <summary>
        /// Each RaiseOn method drops the event when no handler is attached; otherwise handlers run
        /// in attach order, all with the same sender and e, and an exception from one skips the
        /// rest and reaches the caller.
        /// </summary>
        internal void RaiseOnAddControl(object sender, MultiPageEvents_AddControlEvent e)
        {
            if (this.AddControl != null)
            {
                this.AddControl(sender, e);
            }
        }

        internal void RaiseOnBeforeDragOver(object sender, MultiPageEvents_BeforeDragOverEvent e)
        {
            if (this.BeforeDragOver != null)
            {
                this.BeforeDragOver(sender, e);
            }
        }

        internal void RaiseOnBeforeDropOrPaste(object sender, MultiPageEvents_BeforeDropOrPasteEvent e)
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

        /// <summary>
        /// Forwards the args object unchanged, so a ClickEvent handler sees whatever values the
        /// multicaster placed in it.
        /// </summary>
        internal void RaiseOnClickEvent(object sender, MultiPageEvents_ClickEvent e)
        {
            if (this.ClickEvent != null)
            {
                this.ClickEvent(sender, e);
            }
        }

        internal void RaiseOnDblClick(object sender, MultiPageEvents_DblClickEvent e)
        {
            if (this.DblClick != null)
            {
                this.DblClick(sender, e);
            }
        }

        internal void RaiseOnError(object sender, MultiPageEvents_ErrorEvent e)
        {
            if (this.Error != null)
            {
                this.Error(sender, e);
            }
        }

        internal void RaiseOnKeyDownEvent(object sender, MultiPageEvents_KeyDownEvent e)
        {
            if (this.KeyDownEvent != null)
            {
                this.KeyDownEvent(sender, e);
            }
        }

        internal void RaiseOnKeyPressEvent(object sender, MultiPageEvents_KeyPressEvent e)
        {
            if (this.KeyPressEvent != null)
            {
                this.KeyPressEvent(sender, e);
            }
        }

        internal void RaiseOnKeyUpEvent(object sender, MultiPageEvents_KeyUpEvent e)
        {
            if (this.KeyUpEvent != null)
            {
                this.KeyUpEvent(sender, e);
            }
        }

        internal void RaiseOnLayoutEvent(object sender, MultiPageEvents_LayoutEvent e)
        {
            if (this.LayoutEvent != null)
            {
                this.LayoutEvent(sender, e);
            }
        }

        internal void RaiseOnMouseDownEvent(object sender, MultiPageEvents_MouseDownEvent e)
        {
            if (this.MouseDownEvent != null)
            {
                this.MouseDownEvent(sender, e);
            }
        }

        internal void RaiseOnMouseMoveEvent(object sender, MultiPageEvents_MouseMoveEvent e)
        {
            if (this.MouseMoveEvent != null)
            {
                this.MouseMoveEvent(sender, e);
            }
        }

        internal void RaiseOnMouseUpEvent(object sender, MultiPageEvents_MouseUpEvent e)
        {
            if (this.MouseUpEvent != null)
            {
                this.MouseUpEvent(sender, e);
            }
        }

        internal void RaiseOnRemoveControl(object sender, MultiPageEvents_RemoveControlEvent e)
        {
            if (this.RemoveControl != null)
            {
                this.RemoveControl(sender, e);
            }
        }

        internal void RaiseOnScroll(object sender, MultiPageEvents_ScrollEvent e)
        {
            if (this.Scroll != null)
            {
                this.Scroll(sender, e);
            }
        }

        /// <summary>
        /// Seventeen events and seventeen RaiseOn methods, one for one; RaiseOnScroll and
        /// RaiseOnZoom follow the unsuffixed event names.
        /// </summary>
        internal void RaiseOnZoom(object sender, MultiPageEvents_ZoomEvent e)
        {
            if (this.Zoom != null)
            {
                this.Zoom(sender, e);
            }
        }
    }
}
