using System;
using AxMSForms;
using MSForms;

namespace AxMSForms
{
	/// <summary>
	/// Arguments for the DblClick event.
	/// </summary>
	public class OptionFrameEvents_DblClickEvent
	{
        /// <summary>
        /// cancel is a parameter of the original System.Void event.
        /// </summary>
        public ReturnBoolean cancel;

		/// <summary>
		/// The cancel wrapper is the only channel a DblClick handler has to answer the control.
		/// </summary>
		public OptionFrameEvents_DblClickEvent(ReturnBoolean cancel)
		{
			this.cancel = cancel;
		}
	}
}
