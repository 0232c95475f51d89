/*
 * Holds the seven Error arguments in public fields so the multicaster can pass them to handlers as
 * one object.
 */
using System.Windows.Forms;

namespace AxMSForms {
  // Event class for event Error
  public class MdcComboEvents_ErrorEvent {
    public short number;
    /// <summary>
    /// description and cancelDisplay stay Return* objects; the other fields are plain numbers and
    /// strings as passed.
    /// </summary>
    public MSForms.ReturnString description;
    public int sCode;
    public string source;
    public string helpFile;
    public int helpContext;
    public MSForms.ReturnBoolean cancelDisplay;

    public MdcComboEvents_ErrorEvent(
                short number,
                MSForms.ReturnString description,
                int sCode,
                string source,
                string helpFile,
                int helpContext,
                MSForms.ReturnBoolean cancelDisplay) {
      this.number = number;
      this.description = description;
      this.sCode = sCode;
      this.source = source;
      this.helpFile = helpFile;
      this.helpContext = helpContext;
      this.cancelDisplay = cancelDisplay;
    }
  }
}
