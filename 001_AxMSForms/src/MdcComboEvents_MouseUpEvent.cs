/*
 * Carries the MouseUp arguments with the same fields as the MouseDown and MouseMove objects;
 * button, shift, x and y are stored unaltered.
 */
using System.Windows.Forms;

namespace AxMSForms {
  // Event class for event MouseUp
  public class MdcComboEvents_MouseUpEvent {
    public short button;
    public short shift;
    public float x;
    public float y;

    public MdcComboEvents_MouseUpEvent(
                short button,
                short shift,
                float x,
                float y) {
      this.button = button;
      this.shift = shift;
      this.x = x;
      this.y = y;
    }
  }
}
