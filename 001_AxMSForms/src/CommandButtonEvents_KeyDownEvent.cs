/*
 * Carries the key code and shift value from the multicaster's KeyDown to the parent's
 * RaiseOnKeyDownEvent.
 */
using MSForms;

namespace AxMSForms
{
    public class CommandButtonEvents_KeyDownEvent
    {
        public ReturnInteger keyCode;
        public short shift;

        public CommandButtonEvents_KeyDownEvent(ReturnInteger keyCode, short shift)
        {
            this.keyCode = keyCode;
            this.shift = shift;
        }

    }
}
