namespace AxMSForms
{
    /// <summary>
    /// Carries the argument of the label's DblClick COM event: the control's own cancel object.
    /// </summary>
    public class LabelControlEvents_DblClickEvent
    {
        public MSForms.ReturnBoolean cancel;
        public LabelControlEvents_DblClickEvent(MSForms.ReturnBoolean cancel)
        {
            this.cancel = cancel;
        }
    }
}
