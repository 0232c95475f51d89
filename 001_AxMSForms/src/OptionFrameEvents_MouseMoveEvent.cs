using System;
using AxMSForms;
using MSForms;

namespace AxMSForms
{
	/// <summary>
	/// Arguments for the MouseMove event.
	/// </summary>
	public class OptionFrameEvents_MouseMoveEvent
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
		/// All values are copies and nothing is returned; mouse moves can fire often, and each one
		/// allocates this object.
		/// </summary>
		public OptionFrameEvents_MouseMoveEvent(short button, short shift, float x, float y)
		{
			this.button = button;
            this.shift = shift;
            this.x = x;
            this.y = y;
		}
	}
}
