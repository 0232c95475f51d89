using System;
using AxMSForms;
using MSForms;

namespace AxMSForms
{
	/// <summary>
	/// Arguments for the RemoveControl event.
	/// </summary>
	public class OptionFrameEvents_RemoveControlEvent
	{
        /// <summary>
        /// control is a parameter of the original System.Void event.
        /// </summary>
        public Control control;

		/// <summary>
		/// Holds the child control being removed, so handlers can react before it leaves the frame.
		/// </summary>
		public OptionFrameEvents_RemoveControlEvent(Control control)
		{
			this.control = control;
		}
	}
}
