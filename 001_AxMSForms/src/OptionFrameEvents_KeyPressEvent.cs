using System;
using AxMSForms;
using MSForms;

namespace AxMSForms
{
	/// <summary>
	/// Arguments for the KeyPress event.
	/// </summary>
	public class OptionFrameEvents_KeyPressEvent
	{
        /// <summary>
        /// keyAscii is a parameter of the original System.Void event.
        /// </summary>
        public ReturnInteger keyAscii;

		/// <summary>
		/// keyAscii is a return wrapper, so a handler can change or suppress the character through
		/// it.
		/// </summary>
		public OptionFrameEvents_KeyPressEvent(ReturnInteger keyAscii)
		{
			this.keyAscii = keyAscii;
		}
	}
}
