/*
 * Declares member-less event argument classes for five controls: Image (7 classes), ToggleButton
 * (10), Scrollbar (6), Spinbutton (6) and TabStrip (11). Each class name joins the control's event
 * interface name to an event name. Having no fields or constructor arguments, an instance tells a
 * handler nothing beyond its type.
 */
namespace AxMSForms
{
    /// <summary>
    /// Event data for the Image, ScrollBar, SpinButton, TabStrip and ToggleButton controls, which
    /// this library does not wrap. Only the handler delegates in AxMSForms.cs name these classes;
    /// nothing constructs or reads them, so they are declared with no members.
    /// </summary>
    public class ImageEvents_BeforeDragOverEvent
    {
    }

    public class ImageEvents_BeforeDropOrPasteEvent
    {
    }

    public class ImageEvents_DblClickEvent
    {
    }

    public class ImageEvents_ErrorEvent
    {
    }

    public class ImageEvents_MouseDownEvent
    {
    }

    public class ImageEvents_MouseMoveEvent
    {
    }

    public class ImageEvents_MouseUpEvent
    {
    }

    /// <summary>
    /// The ToggleButton classes use the Mdc prefix, like MdcOptionButtonEvents and MdcTextEvents on
    /// the wrapped controls. The other four groups use the plain Events suffix.
    /// </summary>
    public class MdcToggleButtonEvents_BeforeDragOverEvent
    {
    }

    public class MdcToggleButtonEvents_BeforeDropOrPasteEvent
    {
    }

    public class MdcToggleButtonEvents_DblClickEvent
    {
    }

    public class MdcToggleButtonEvents_ErrorEvent
    {
    }

    public class MdcToggleButtonEvents_KeyDownEvent
    {
    }

    public class MdcToggleButtonEvents_KeyPressEvent
    {
    }

    public class MdcToggleButtonEvents_KeyUpEvent
    {
    }

    public class MdcToggleButtonEvents_MouseDownEvent
    {
    }

    public class MdcToggleButtonEvents_MouseMoveEvent
    {
    }

    public class MdcToggleButtonEvents_MouseUpEvent
    {
    }

    /// <summary>
    /// Scrollbar and Spinbutton have the same six classes: drag, drop, error and the three key
    /// events, with no click, double-click or mouse class.
    /// </summary>
    public class ScrollbarEvents_BeforeDragOverEvent
    {
    }

    public class ScrollbarEvents_BeforeDropOrPasteEvent
    {
    }

    public class ScrollbarEvents_ErrorEvent
    {
    }

    public class ScrollbarEvents_KeyDownEvent
    {
    }

    public class ScrollbarEvents_KeyPressEvent
    {
    }

    public class ScrollbarEvents_KeyUpEvent
    {
    }

    public class SpinbuttonEvents_BeforeDragOverEvent
    {
    }

    public class SpinbuttonEvents_BeforeDropOrPasteEvent
    {
    }

    public class SpinbuttonEvents_ErrorEvent
    {
    }

    public class SpinbuttonEvents_KeyDownEvent
    {
    }

    public class SpinbuttonEvents_KeyPressEvent
    {
    }

    public class SpinbuttonEvents_KeyUpEvent
    {
    }

    /// <summary>
    /// TabStrip is the only group here with a ClickEvent argument class. It also has the full set
    /// of double-click, key and mouse classes.
    /// </summary>
    public class TabStripEvents_BeforeDragOverEvent
    {
    }

    public class TabStripEvents_BeforeDropOrPasteEvent
    {
    }

    public class TabStripEvents_ClickEvent
    {
    }

    public class TabStripEvents_DblClickEvent
    {
    }

    public class TabStripEvents_ErrorEvent
    {
    }

    public class TabStripEvents_KeyDownEvent
    {
    }

    public class TabStripEvents_KeyPressEvent
    {
    }

    public class TabStripEvents_KeyUpEvent
    {
    }

    public class TabStripEvents_MouseDownEvent
    {
    }

    public class TabStripEvents_MouseMoveEvent
    {
    }

    public class TabStripEvents_MouseUpEvent
    {
    }
}
