using System;
using AxMSForms;
using MSForms;

namespace AxMSForms
{
	/// <summary>
	/// Arguments for the MouseDown event.
	/// </summary>
	public class OptionFrameEvents_MouseDownEvent
	{
        /// <summary>
        /// button is a parameter of the original System.Void event.
        /// </summary>
        public short button;

        /// <summary>
        /// shift is a parameter of the original System.Void event.
        /// </summary>
        public short shift;

        /// <summary>
        /// x is a parameter of the original System.Void event.
        /// </summary>
        public float x;

        /// <summary>
        /// y is a parameter of the original System.Void event.
        /// </summary>
        public float y;

		/// <summary>
		/// All four values are copies, so nothing a handler sets here goes back to the control.
		/// </summary>
		public OptionFrameEvents_MouseDownEvent(short button, short shift, float x, float y)
		{
			this.button = button;
            this.shift = shift;
            this.x = x;
            this.y = y;
		}
	}
}
