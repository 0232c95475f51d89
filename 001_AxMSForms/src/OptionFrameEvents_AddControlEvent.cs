using System;
using AxMSForms;
using MSForms;

namespace AxMSForms
{
	/// <summary>
	/// Arguments for the AddControl event.
	/// </summary>
	public class OptionFrameEvents_AddControlEvent
	{
        /// <summary>
        /// control is a parameter of the original System.Void event.
        /// </summary>
        public Control control;

		/// <summary>
		/// Holds the child control passed by the frame so handlers of the AddControl event can
		/// inspect it.
		/// </summary>
		public OptionFrameEvents_AddControlEvent(Control control)
		{
			this.control = control;
		}
	}
}
