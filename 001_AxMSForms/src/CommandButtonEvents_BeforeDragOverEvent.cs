using MSForms;

namespace AxMSForms
{
    /// <summary>
    /// Argument object for a drag-over event; it holds the cancel and effect holders as passed in,
    /// with the data, pointer position, drag state and shift state.
    /// </summary>
    public class CommandButtonEvents_BeforeDragOverEvent
    {
        public ReturnBoolean cancel;
        public DataObject data;
        public float x;
        public float y;
        public fmDragState dragState;
        public ReturnEffect effect;
        public short shift;

        public CommandButtonEvents_BeforeDragOverEvent(ReturnBoolean cancel, DataObject data, float x, float y, fmDragState dragState, ReturnEffect effect, short shift)
        {
            this.cancel = cancel;
            this.data = data;
            this.x = x;
            this.y = y;
            this.dragState = dragState;
            this.effect = effect;
            this.shift = shift;
        }

    }
}
