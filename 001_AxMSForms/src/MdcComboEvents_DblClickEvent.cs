/*
 * Wraps the single DblClick argument so it can travel to handlers as an object.
 */
using System.Windows.Forms;

namespace AxMSForms {
  // Event class for event DblClick
  public class MdcComboEvents_DblClickEvent {
    public MSForms.ReturnBoolean cancel;

    public MdcComboEvents_DblClickEvent(MSForms.ReturnBoolean cancel) {
      this.cancel = cancel;
    }
  }
}
