/*
 * Packs button, shift and the x and y values from the multicaster's MouseUp into one object for
 * the parent's RaiseOnMouseUpEvent.
 */
using System;
using MSForms;

namespace AxMSForms
{
    public class CommandButtonEvents_MouseUpEvent
    {
        public short button;
        public short shift;
        public Single x;
        public Single y;

        public CommandButtonEvents_MouseUpEvent(short button, short shift, Single x, Single y)
        {
            this.button = button;
            this.shift = shift;
            this.x = x;
            this.y = y;
        }

    }
}
