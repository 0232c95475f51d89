using System;
using AxMSForms;
using MSForms;

namespace AxMSForms
{
	/// <summary>
	/// Arguments for the KeyDown event.
	/// </summary>
	public class OptionFrameEvents_KeyDownEvent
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
		/// keyCode is a return wrapper, so a handler can change the key the control sees; shift is
		/// a plain copy.
		/// </summary>
		public OptionFrameEvents_KeyDownEvent(ReturnInteger keyCode, short shift)
		{
			this.keyCode = keyCode;
            this.shift = shift;
		}
	}
}
