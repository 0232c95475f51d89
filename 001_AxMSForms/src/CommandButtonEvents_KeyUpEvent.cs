/*
 * Carries the key code and shift value from the multicaster's KeyUp to the parent's
 * RaiseOnKeyUpEvent.
 */
using MSForms;

namespace AxMSForms
{
    public class CommandButtonEvents_KeyUpEvent
    {
        public ReturnInteger keyCode;
        public short shift;

        public CommandButtonEvents_KeyUpEvent(ReturnInteger keyCode, short shift)
        {
            this.keyCode = keyCode;
            this.shift = shift;
        }

    }
}
