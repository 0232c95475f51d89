using System;
using AxMSForms;
using MSForms;

namespace AxMSForms
{
	/// <summary>
	/// Arguments for the Zoom event.
	/// </summary>
	public class OptionFrameEvents_ZoomEvent
	{
        /// <summary>
        /// percent is a parameter of the original System.Void event.
        /// </summary>
        public short percent;

		/// <summary>
		/// percent is a plain short here; the multicaster copies it back to the control's by-ref
		/// argument after the handlers run.
		/// </summary>
		public OptionFrameEvents_ZoomEvent(short percent)
		{
			this.percent = percent;
		}
	}
}
