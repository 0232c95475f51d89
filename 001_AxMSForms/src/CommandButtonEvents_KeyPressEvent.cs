/*
 * Wraps the keyAscii argument of KeyPress for the parent's RaiseOnKeyPressEvent call.
 */
using MSForms;

namespace AxMSForms
{
    public class CommandButtonEvents_KeyPressEvent
    {
        public ReturnInteger keyAscii;

        public CommandButtonEvents_KeyPressEvent(ReturnInteger keyAscii)
        {
            this.keyAscii = keyAscii;
        }

    }
}
