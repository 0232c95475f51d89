/*
 * Relays the combo box control's event callbacks to the AxComboBox that owns it. Each interface
 * method bundles its arguments into the matching MdcComboEvents_* object, or a new empty EventArgs
 * for events with no arguments. It then passes that object to one Raise method on parent, with
 * parent as the sender. The relay holds no state beyond parent and adds no logic, so handlers get
 * the arguments exactly as they arrived.
 */
using System;
using System.Runtime.InteropServices;
using System.Windows.Forms;

namespace AxMSForms {
  /// <summary>
  /// ClassInterfaceType.None stops COM from generating a class interface, so COM callers reach this
  /// object only through MdcComboEvents.
  /// </summary>
  [ClassInterface(ClassInterfaceType.None)]
  public class AxComboBoxEventMulticaster : MSForms.MdcComboEvents {
    /// <summary>
    /// Set once in the constructor and never checked; if it is null, every event method throws
    /// NullReferenceException.
    /// </summary>
    private AxComboBox parent;

    public AxComboBoxEventMulticaster(AxComboBox parent) {
      this.parent = parent;
    }

    /// <summary>
    /// The Return* arguments are stored as given rather than read into plain values, so handlers
    /// receive those same objects.
    /// </summary>
    public virtual void BeforeDragOver(MSForms.ReturnBoolean cancel, MSForms.DataObject data, float x, float y, MSForms.fmDragState dragState, MSForms.ReturnEffect effect, short shift) {
      MdcComboEvents_BeforeDragOverEvent e = new MdcComboEvents_BeforeDragOverEvent(cancel,data,x,y,dragState,effect,shift);
      parent.RaiseOnBeforeDragOver(parent, e);
    }

    public virtual void BeforeDropOrPaste(MSForms.ReturnBoolean cancel, MSForms.fmAction action, MSForms.DataObject data, float x, float y, MSForms.ReturnEffect effect, short shift) {
      MdcComboEvents_BeforeDropOrPasteEvent e = new MdcComboEvents_BeforeDropOrPasteEvent(cancel,action,data,x,y,effect,shift);
      parent.RaiseOnBeforeDropOrPaste(parent, e);
    }

    /// <summary>
    /// Change, Click and DropButtonClick carry no data, so each call builds a fresh empty
    /// EventArgs.
    /// </summary>
    public virtual void Change() {
      EventArgs e = new EventArgs();
      parent.RaiseOnChange(parent, e);
    }

    public virtual void Click() {
      EventArgs e = new EventArgs();
      parent.RaiseOnClickEvent(parent, e);
    }

    public virtual void DblClick(MSForms.ReturnBoolean cancel) {
      MdcComboEvents_DblClickEvent e = new MdcComboEvents_DblClickEvent(cancel);
      parent.RaiseOnDblClick(parent, e);
    }

    public virtual void DropButtonClick() {
      EventArgs e = new EventArgs();
      parent.RaiseOnDropButtonClick(parent, e);
    }

    /// <summary>
    /// All seven error arguments, including the help file and context, go into one event object in
    /// the order they were received.
    /// </summary>
    public virtual void Error(short number, MSForms.ReturnString description, int sCode, string source, string helpFile, int helpContext, MSForms.ReturnBoolean cancelDisplay) {
      MdcComboEvents_ErrorEvent e = new MdcComboEvents_ErrorEvent(number,description,sCode,source,helpFile,helpContext,cancelDisplay);
      parent.RaiseOnError(parent, e);
    }

    public virtual void KeyDown(MSForms.ReturnInteger keyCode, short shift) {
      MdcComboEvents_KeyDownEvent e = new MdcComboEvents_KeyDownEvent(keyCode,shift);
      parent.RaiseOnKeyDownEvent(parent, e);
    }

    public virtual void KeyPress(MSForms.ReturnInteger keyAscii) {
      MdcComboEvents_KeyPressEvent e = new MdcComboEvents_KeyPressEvent(keyAscii);
      parent.RaiseOnKeyPressEvent(parent, e);
    }

    public virtual void KeyUp(MSForms.ReturnInteger keyCode, short shift) {
      MdcComboEvents_KeyUpEvent e = new MdcComboEvents_KeyUpEvent(keyCode,shift);
      parent.RaiseOnKeyUpEvent(parent, e);
    }

    public virtual void MouseDown(short button, short shift, float x, float y) {
      MdcComboEvents_MouseDownEvent e = new MdcComboEvents_MouseDownEvent(button,shift,x,y);
      parent.RaiseOnMouseDownEvent(parent, e);
    }

    public virtual void MouseMove(short button, short shift, float x, float y) {
      MdcComboEvents_MouseMoveEvent e = new MdcComboEvents_MouseMoveEvent(button,shift,x,y);
      parent.RaiseOnMouseMoveEvent(parent, e);
    }

    public virtual void MouseUp(short button, short shift, float x, float y) {
      MdcComboEvents_MouseUpEvent e = new MdcComboEvents_MouseUpEvent(button,shift,x,y);
      parent.RaiseOnMouseUpEvent(parent, e);
    }
  }
}
