using System;
using AxMSForms;
using MSForms;

namespace AxMSForms
{
	/// <summary>
	/// Arguments for the BeforeDragOver event.
	/// </summary>
	public class OptionFrameEvents_BeforeDragOverEvent
	{
        /// <summary>
        /// cancel is a parameter of the original System.Void event.
        /// </summary>
        public ReturnBoolean cancel;

        /// <summary>
        /// control is a parameter of the original System.Void event.
        /// </summary>
        public Control control;

        /// <summary>
        /// data is a parameter of the original System.Void event.
        /// </summary>
        public DataObject data;

        /// <summary>
        /// x is a parameter of the original System.Void event.
        /// </summary>
        public float x;

        /// <summary>
        /// y is a parameter of the original System.Void event.
        /// </summary>
        public float y;

        /// <summary>
        /// state is a parameter of the original System.Void event.
        /// </summary>
        public fmDragState state;

        /// <summary>
        /// effect is a parameter of the original System.Void event.
        /// </summary>
        public ReturnEffect effect;

        /// <summary>
        /// shift is a parameter of the original System.Void event.
        /// </summary>
        public short shift;

		/// <summary>
		/// The cancel and effect arguments are return wrappers, so handlers answer the control by
		/// setting them rather than by replacing these fields.
		/// </summary>
		public OptionFrameEvents_BeforeDragOverEvent(ReturnBoolean cancel, Control control, DataObject data, float x, float y, fmDragState state, ReturnEffect effect, short shift)
		{
			// Only references are stored here; reassigning a field on this object later is never
			// seen by the control, but changes made through the wrapper objects are.
			this.cancel = cancel;
            this.control = control;
            this.data = data;
            this.x = x;
            this.y = y;
            this.state = state;
            this.effect = effect;
            this.shift = shift;
		}
	}
}
