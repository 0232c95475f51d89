namespace AxMSForms
{
    /// <summary>
    /// Carries the arguments of the label's MouseDown COM event; same field layout as the mouse
    /// move event.
    /// </summary>
    public class LabelControlEvents_MouseDownEvent
    {
        public short button;
        public short shift;
        public float x;
        public float y;
        public LabelControlEvents_MouseDownEvent(short button, short shift, float x, float y)
        {
            this.button = button;
            this.shift = shift;
            this.x = x;
            this.y = y;
        }
    }
}
