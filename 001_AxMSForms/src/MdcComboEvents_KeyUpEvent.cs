/*
 * Carries the KeyUp arguments in the same shape as the KeyDown object, with keyCode kept as a
 * ReturnInteger object.
 */
using System.Windows.Forms;

namespace AxMSForms {
  // Event class for event KeyUp
  public class MdcComboEvents_KeyUpEvent {
    public MSForms.ReturnInteger keyCode;
    public short shift;

    public MdcComboEvents_KeyUpEvent(
                MSForms.ReturnInteger keyCode,
                short shift) {
      this.keyCode = keyCode;
      this.shift = shift;
    }
  }
}
