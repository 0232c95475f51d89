/*
 * Holds the seven BeforeDropOrPaste arguments in public fields so the multicaster can hand them to
 * handlers as one object.
 */
using System.Windows.Forms;

namespace AxMSForms {
  // Event class for event BeforeDropOrPaste
  public class MdcComboEvents_BeforeDropOrPasteEvent {
    public MSForms.ReturnBoolean cancel;
    /// <summary>
    /// Stores an fmAction alongside the data, where the drag-over object keeps an fmDragState
    /// instead.
    /// </summary>
    public MSForms.fmAction action;
    public MSForms.DataObject data;
    public float x;
    public float y;
    public MSForms.ReturnEffect effect;
    public short shift;

    public MdcComboEvents_BeforeDropOrPasteEvent(
                MSForms.ReturnBoolean cancel,
                MSForms.fmAction action,
                MSForms.DataObject data,
                float x,
                float y,
                MSForms.ReturnEffect effect,
                short shift) {
      this.cancel = cancel;
      this.action = action;
      this.data = data;
      this.x = x;
      this.y = y;
      this.effect = effect;
      this.shift = shift;
    }
  }
}
