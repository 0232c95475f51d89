using System;
using AxMSForms;
using MSForms;

namespace AxMSForms
{
	/// <summary>
	/// Arguments for the KeyUp event.
	/// </summary>
	public class OptionFrameEvents_KeyUpEvent
	{
        /// <summary>
        /// keyCode is a parameter of the original System.Void event.
        /// </summary>
        public ReturnInteger keyCode;

        /// <summary>
        /// shift is a parameter of the original System.Void event.
        /// </summary>
        public short shift;

		/// <summary>
		/// keyCode is a return wrapper and shift a copy, the same as for KeyDown.
		/// </summary>
		public OptionFrameEvents_KeyUpEvent(ReturnInteger keyCode, short shift)
		{
			this.keyCode = keyCode;
            this.shift = shift;
		}
	}
}
