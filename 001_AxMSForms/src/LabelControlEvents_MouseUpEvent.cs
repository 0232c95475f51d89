/*
 * Carries the button, shift, x and y values of a label MouseUp callback in public fields, which
 * AxLabelEventMulticaster fills through the constructor.
 */
namespace AxMSForms
{
    public class LabelControlEvents_MouseUpEvent
    {
        public short button;
        public short shift;
        public float x;
        public float y;
        public LabelControlEvents_MouseUpEvent(short button, short shift, float x, float y)
        {
            this.button = button;
            this.shift = shift;
            this.x = x;
            this.y = y;
        }
    }
}
