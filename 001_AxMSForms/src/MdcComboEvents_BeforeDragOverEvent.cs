/*
 * Holds the seven BeforeDragOver arguments in public fields so one object can carry them from the
 * multicaster to handlers.
 */
using System.Windows.Forms;

namespace AxMSForms {
  // Event class for event BeforeDragOver
  public class MdcComboEvents_BeforeDragOverEvent {
    /// <summary>
    /// Kept as the ReturnBoolean object itself, not a bool, so its reference reaches handlers
    /// unchanged.
    /// </summary>
    public MSForms.ReturnBoolean cancel;
    public MSForms.DataObject data;
    public float x;
    public float y;
    public MSForms.fmDragState dragState;
    public MSForms.ReturnEffect effect;
    /// <summary>
    /// The raw short as passed; no bits are decoded here.
    /// </summary>
    public short shift;

    public MdcComboEvents_BeforeDragOverEvent(
                MSForms.ReturnBoolean cancel,
                MSForms.DataObject data,
                float x,
                float y,
                MSForms.fmDragState dragState,
                MSForms.ReturnEffect effect,
                short shift) {
      this.cancel = cancel;
      this.data = data;
      this.x = x;
      this.y = y;
      this.dragState = dragState;
      this.effect = effect;
      this.shift = shift;
    }
  }
}
