using MSForms;

namespace AxMSForms
{
    /// <summary>
    /// Argument object for a double-click event; it holds the cancel holder as passed in.
    /// </summary>
    public class CommandButtonEvents_DblClickEvent
    {
        public ReturnBoolean cancel;

        public CommandButtonEvents_DblClickEvent(ReturnBoolean cancel)
        {
            this.cancel = cancel;
        }

    }
}
