/*
 * Turns callbacks from an MSForms list box, arriving through the MdcListEvents interface, into
 * .NET-style events on an AxListBox wrapper. The multicaster is built around one AxListBox. Each
 * callback packs its arguments into a small holder class from the top of the file, or a bare
 * EventArgs when there are none. It then calls the matching RaiseOn method on that wrapper,
 * passing the wrapper as the sender. No state is kept between calls except the parent reference.
 */
using System;
using System.Windows.Forms;
using System.Windows.Forms.Design;
using System.Drawing.Design;
using System.ComponentModel;
using System.Runtime.InteropServices;
using MSForms;

namespace AxMSForms {
  /// <summary>
  /// Argument holder for BeforeDragOver, with fields named after and filled in the same order as
  /// the callback's parameters.
  /// </summary>
  public class MdcListEvents_BeforeDragOverEvent {
    /// <summary>
    /// Holds the ReturnBoolean argument itself rather than a plain bool, so a handler reaches the
    /// object the control supplied.
    /// </summary>
    public MSForms.ReturnBoolean  cancel ;
    public MSForms.DataObject     data ;
    public System.Single          x ;
    public System.Single          y ;
    public MSForms.fmDragState    dragState ;
    public MSForms.ReturnEffect   effect ;
    /// <summary>
    /// Modifier-key state, kept as the raw Int16 the control sent with no decoding.
    /// </summary>
    public System.Int16           shift ;
    public MdcListEvents_BeforeDragOverEvent (
      MSForms.ReturnBoolean  cancel ,
      MSForms.DataObject     data ,
      System.Single          x ,
      System.Single          y ,
      MSForms.fmDragState    dragState ,
      MSForms.ReturnEffect   effect ,
      System.Int16           shift) {
      this.cancel = cancel;
      this.data = data;
      this.x = x;
      this.y = y;
      this.dragState = dragState;
      this.effect = effect;
      this.shift = shift;
    }
  }
  /// <summary>
  /// Argument holder for BeforeDropOrPaste; it matches the drag-over holder except that an fmAction
  /// replaces the fmDragState.
  /// </summary>
  public class MdcListEvents_BeforeDropOrPasteEvent {
    public MSForms.ReturnBoolean  cancel ;
    public MSForms.fmAction       action ;
    public MSForms.DataObject     data ;
    public System.Single          x ;
    public System.Single          y ;
    public MSForms.ReturnEffect   effect ;
    public System.Int16           shift ;
    public MdcListEvents_BeforeDropOrPasteEvent (
      MSForms.ReturnBoolean  cancel ,
      MSForms.fmAction       action ,
      MSForms.DataObject     data ,
      System.Single          x ,
      System.Single          y ,
      MSForms.ReturnEffect   effect ,
      System.Int16           shift) {
      this.cancel = cancel;
      this.action = action;
      this.data = data;
      this.x = x;
      this.y = y;
      this.effect = effect;
      this.shift = shift;
    }
  }
  /// <summary>
  /// Argument holder for DblClick, whose only content is the cancel object.
  /// </summary>
  public class MdcListEvents_DblClickEvent {
    public MSForms.ReturnBoolean  cancel ;
    public MdcListEvents_DblClickEvent (
      MSForms.ReturnBoolean  cancel) {
      this.cancel = cancel;
    }
  }
  /// <summary>
  /// Argument holder for Error, with every value stored exactly as the control reported it.
  /// </summary>
  public class MdcListEvents_ErrorEvent {
    public System.Int16           number ;
    /// <summary>
    /// A ReturnString rather than a String, unlike source and helpFile, so it is kept as the object
    /// passed in.
    /// </summary>
    public MSForms.ReturnString   description ;
    public System.Int32           sCode ;
    public System.String          source ;
    public System.String          helpFile ;
    public System.Int32           helpContext ;
    public MSForms.ReturnBoolean  cancelDisplay ;
    public MdcListEvents_ErrorEvent (
      System.Int16           number ,
      MSForms.ReturnString   description ,
      System.Int32           sCode ,
      System.String          source ,
      System.String          helpFile ,
      System.Int32           helpContext ,
      MSForms.ReturnBoolean  cancelDisplay) {
      this.number = number;
      this.description = description;
      this.sCode = sCode;
      this.source = source;
      this.helpFile = helpFile;
      this.helpContext = helpContext;
      this.cancelDisplay = cancelDisplay;
    }
  }
  /// <summary>
  /// Argument holder for KeyDown; KeyUp below has the same shape.
  /// </summary>
  public class MdcListEvents_KeyDownEvent {
    public MSForms.ReturnInteger  keyCode ;
    public System.Int16           shift ;
    public MdcListEvents_KeyDownEvent (
      MSForms.ReturnInteger  keyCode ,
      System.Int16           shift) {
      this.keyCode = keyCode;
      this.shift = shift;
    }
  }
  /// <summary>
  /// Argument holder for KeyPress, carrying only the ReturnInteger key value.
  /// </summary>
  public class MdcListEvents_KeyPressEvent {
    public MSForms.ReturnInteger  keyAscii ;
    public MdcListEvents_KeyPressEvent (
      MSForms.ReturnInteger  keyAscii) {
      this.keyAscii = keyAscii;
    }
  }
  public class MdcListEvents_KeyUpEvent {
    public MSForms.ReturnInteger  keyCode ;
    public System.Int16           shift ;
    public MdcListEvents_KeyUpEvent (
      MSForms.ReturnInteger  keyCode ,
      System.Int16           shift) {
      this.keyCode = keyCode;
      this.shift = shift;
    }
  }
  /// <summary>
  /// Argument holder for MouseDown; MouseMove and MouseUp below use the same four fields in the
  /// same order.
  /// </summary>
  public class MdcListEvents_MouseDownEvent {
    public System.Int16           button ;
    public System.Int16           shift ;
    public System.Single          x ;
    public System.Single          y ;
    public MdcListEvents_MouseDownEvent (
      System.Int16           button ,
      System.Int16           shift ,
      System.Single          x ,
      System.Single          y) {
      this.button = button;
      this.shift = shift;
      this.x = x;
      this.y = y;
    }
  }
  public class MdcListEvents_MouseMoveEvent {
    public System.Int16           button ;
    public System.Int16           shift ;
    public System.Single          x ;
    public System.Single          y ;
    public MdcListEvents_MouseMoveEvent (
      System.Int16           button ,
      System.Int16           shift ,
      System.Single          x ,
      System.Single          y) {
      this.button = button;
      this.shift = shift;
      this.x = x;
      this.y = y;
    }
  }
  public class MdcListEvents_MouseUpEvent {
    public System.Int16           button ;
    public System.Int16           shift ;
    public System.Single          x ;
    public System.Single          y ;
    public MdcListEvents_MouseUpEvent (
      System.Int16           button ,
      System.Int16           shift ,
      System.Single          x ,
      System.Single          y) {
      this.button = button;
      this.shift = shift;
      this.x = x;
      this.y = y;
    }
  }

  /// <summary>
  /// With no class interface generated, COM clients see this type only through the interfaces it
  /// implements, here MdcListEvents.
  /// </summary>
  [ClassInterface(ClassInterfaceType.None)]
  public class AxListBoxEventMulticaster : MSForms.MdcListEvents {

    /// <summary>
    /// The wrapper that every callback forwards to; it is set once in the constructor.
    /// </summary>
    private AxMSForms.AxListBox parent;

    /// <summary>
    /// No null check is made, so a null parent makes the first callback that arrives fail when it
    /// calls a RaiseOn method.
    /// </summary>
    public AxListBoxEventMulticaster(AxMSForms.AxListBox parent) {
      this.parent = parent;
    }

    /// <summary>
    /// The holder is built in the same parameter order the callback receives, so a new field must
    /// be added in matching positions in both the holder constructor and this call.
    /// </summary>
    public virtual void BeforeDragOver (
      MSForms.ReturnBoolean  cancel ,
      MSForms.DataObject     data ,
      System.Single          x ,
      System.Single          y ,
      MSForms.fmDragState    dragState ,
      MSForms.ReturnEffect   effect ,
      System.Int16           shift) {
      MdcListEvents_BeforeDragOverEvent e = new MdcListEvents_BeforeDragOverEvent (cancel, data, x, y, dragState, effect, shift);
      parent.RaiseOnBeforeDragOver(parent, e);
    }
    public virtual void BeforeDropOrPaste (
      MSForms.ReturnBoolean  cancel ,
      MSForms.fmAction       action ,
      MSForms.DataObject     data ,
      System.Single          x ,
      System.Single          y ,
      MSForms.ReturnEffect   effect ,
      System.Int16           shift) {
      MdcListEvents_BeforeDropOrPasteEvent e = new MdcListEvents_BeforeDropOrPasteEvent (cancel, action, data, x, y, effect, shift);
      parent.RaiseOnBeforeDropOrPaste(parent, e);
    }
    /// <summary>
    /// Change and Click carry no data, so they send a new EventArgs instead of a holder class.
    /// </summary>
    public virtual void Change () {
      EventArgs e = new EventArgs ();
      parent.RaiseOnChange(parent, e);
    }
    /// <summary>
    /// Forwards to RaiseOnClickEvent, whose name differs in form from RaiseOnChange; any rename has
    /// to follow the wrapper's method names.
    /// </summary>
    public virtual void Click () {
      EventArgs e = new EventArgs ();
      parent.RaiseOnClickEvent(parent, e);
    }
    /// <summary>
    /// Only the cancel object is passed through; a handler's answer reaches the control only
    /// through that object.
    /// </summary>
    public virtual void DblClick (
      MSForms.ReturnBoolean  cancel) {
      MdcListEvents_DblClickEvent e = new MdcListEvents_DblClickEvent (cancel);
      parent.RaiseOnDblClick(parent, e);
    }
    /// <summary>
    /// All seven error values go into one holder, so handlers see them together, in the order the
    /// callback declares them.
    /// </summary>
    public virtual void Error (
      System.Int16           number ,
      MSForms.ReturnString   description ,
      System.Int32           sCode ,
      System.String          source ,
      System.String          helpFile ,
      System.Int32           helpContext ,
      MSForms.ReturnBoolean  cancelDisplay) {
      MdcListEvents_ErrorEvent e = new MdcListEvents_ErrorEvent (number, description, sCode, source, helpFile, helpContext, cancelDisplay);
      parent.RaiseOnError(parent, e);
    }
    /// <summary>
    /// Uses RaiseOnKeyDownEvent, following the same Event-suffixed naming as the other key and
    /// mouse forwards.
    /// </summary>
    public virtual void KeyDown (
      MSForms.ReturnInteger  keyCode ,
      System.Int16           shift) {
      MdcListEvents_KeyDownEvent e = new MdcListEvents_KeyDownEvent (keyCode, shift);
      parent.RaiseOnKeyDownEvent(parent, e);
    }
    /// <summary>
    /// KeyPress passes only the key value, with no shift state, unlike KeyDown and KeyUp.
    /// </summary>
    public virtual void KeyPress (
      MSForms.ReturnInteger  keyAscii) {
      MdcListEvents_KeyPressEvent e = new MdcListEvents_KeyPressEvent (keyAscii);
      parent.RaiseOnKeyPressEvent(parent, e);
    }
    public virtual void KeyUp (
      MSForms.ReturnInteger  keyCode ,
      System.Int16           shift) {
      MdcListEvents_KeyUpEvent e = new MdcListEvents_KeyUpEvent (keyCode, shift);
      parent.RaiseOnKeyUpEvent(parent, e);
    }
    /// <summary>
    /// Button and shift arrive as raw Int16 values and x and y as Single, and they are forwarded
    /// unchanged in that order.
    /// </summary>
    public virtual void MouseDown (
      System.Int16           button ,
      System.Int16           shift ,
      System.Single          x ,
      System.Single          y) {
      MdcListEvents_MouseDownEvent e = new MdcListEvents_MouseDownEvent (button, shift, x, y);
      parent.RaiseOnMouseDownEvent(parent, e);
    }
    /// <summary>
    /// Builds a new holder object for each callback and keeps none between calls.
    /// </summary>
    public virtual void MouseMove (
      System.Int16           button ,
      System.Int16           shift ,
      System.Single          x ,
      System.Single          y) {
      MdcListEvents_MouseMoveEvent e = new MdcListEvents_MouseMoveEvent (button, shift, x, y);
      parent.RaiseOnMouseMoveEvent(parent, e);
    }
    /// <summary>
    /// Last of the mouse forwards; like the others, it passes the parent rather than this
    /// multicaster as the sender.
    /// </summary>
    public virtual void MouseUp (
      System.Int16           button ,
      System.Int16           shift ,
      System.Single          x ,
      System.Single          y) {
      MdcListEvents_MouseUpEvent e = new MdcListEvents_MouseUpEvent (button, shift, x, y);
      parent.RaiseOnMouseUpEvent(parent, e);
    }
  }
}
