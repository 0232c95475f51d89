using System;
using AxMSForms;
using MSForms;

namespace AxMSForms
{
	/// <summary>
	/// Arguments for the MouseUp event.
	/// </summary>
	public class OptionFrameEvents_MouseUpEvent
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
		/// All four values are copies, so handlers can only read them.
		/// </summary>
		public OptionFrameEvents_MouseUpEvent(short button, short shift, float x, float y)
		{
			this.button = button;
            this.shift = shift;
            this.x = x;
            this.y = y;
		}
	}
}
