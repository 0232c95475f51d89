/*
 * Carries the single KeyPress argument, keyAscii, as the ReturnInteger object it arrived as.
 */
using System.Windows.Forms;

namespace AxMSForms {
  // Event class for event KeyPress
  public class MdcComboEvents_KeyPressEvent {
    public MSForms.ReturnInteger keyAscii;

    public MdcComboEvents_KeyPressEvent(MSForms.ReturnInteger keyAscii) {
      this.keyAscii = keyAscii;
    }
  }
}
