using MSForms;

namespace AxMSForms
{
    /// <summary>
    /// Argument object for a drop-or-paste event; it holds the cancel and effect holders as passed
    /// in, with the action, data, pointer position and shift state.
    /// </summary>
    public class CommandButtonEvents_BeforeDropOrPasteEvent
    {
        public ReturnBoolean cancel;
        public fmAction action;
        public DataObject data;
        public float x;
        public float y;
        public ReturnEffect effect;
        public short shift;

        public CommandButtonEvents_BeforeDropOrPasteEvent(ReturnBoolean cancel, fmAction action, DataObject data, float x, float y, ReturnEffect effect, short shift)
        {
            this.cancel = cancel;
            this.action = action;
            this.data = data;
            this.x = x;
            this.y = y;
            this.effect = effect;
            this.shift = shift;
        }

    }
}
