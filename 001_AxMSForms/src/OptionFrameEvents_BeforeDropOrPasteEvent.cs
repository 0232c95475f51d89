using System;
using AxMSForms;
using MSForms;

namespace AxMSForms
{
	/// <summary>
	/// Arguments for the BeforeDropOrPaste event.
	/// </summary>
	public class OptionFrameEvents_BeforeDropOrPasteEvent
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
        /// action is a parameter of the original System.Void event.
        /// </summary>
        public fmAction action;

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
        /// effect is a parameter of the original System.Void event.
        /// </summary>
        public ReturnEffect effect;

        /// <summary>
        /// shift is a parameter of the original System.Void event.
        /// </summary>
        public short shift;

		/// <summary>
		/// The cancel and effect wrappers let handlers veto the drop or paste or change its effect,
		/// and the control reads the answer back from them.
		/// </summary>
		public OptionFrameEvents_BeforeDropOrPasteEvent(ReturnBoolean cancel, Control control, fmAction action, DataObject data, float x, float y, ReturnEffect effect, short shift)
		{
			// Only references are stored here, so a handler that assigns a new wrapper to a field
			// has no effect on the control.
			this.cancel = cancel;
            this.control = control;
            this.action = action;
            this.data = data;
            this.x = x;
            this.y = y;
            this.effect = effect;
            this.shift = shift;
		}
	}
}
