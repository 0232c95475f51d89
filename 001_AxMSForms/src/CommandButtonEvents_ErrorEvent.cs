using MSForms;

namespace AxMSForms
{
    /// <summary>
    /// Argument object for an error event; it holds the description and cancelDisplay holders as
    /// passed in, with copies of the other values.
    /// </summary>
    public class CommandButtonEvents_ErrorEvent
    {
        public short number;
        public ReturnString description;
        public int sCode;
        public string source;
        public string helpFile;
        public int helpContext;
        public ReturnBoolean cancelDisplay;

        public CommandButtonEvents_ErrorEvent(short number, ReturnString description, int sCode, string source, string helpFile, int helpContext, ReturnBoolean cancelDisplay)
        {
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
