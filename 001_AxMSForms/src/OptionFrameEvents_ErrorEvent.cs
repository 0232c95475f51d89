using System;
using AxMSForms;
using MSForms;

namespace AxMSForms
{
	/// <summary>
	/// Arguments for the Error event.
	/// </summary>
	public class OptionFrameEvents_ErrorEvent
	{
        /// <summary>
        /// number is a parameter of the original System.Void event.
        /// </summary>
        public short number;

        /// <summary>
        /// description is a parameter of the original System.Void event.
        /// </summary>
        public ReturnString description;

        /// <summary>
        /// sCode is a parameter of the original System.Void event.
        /// </summary>
        public int sCode;

        /// <summary>
        /// source is a parameter of the original System.Void event.
        /// </summary>
        public string source;

        /// <summary>
        /// helpFile is a parameter of the original System.Void event.
        /// </summary>
        public string helpFile;

        /// <summary>
        /// helpContext is a parameter of the original System.Void event.
        /// </summary>
        public int helpContext;

        /// <summary>
        /// cancelDisplay is a parameter of the original System.Void event.
        /// </summary>
        public ReturnBoolean cancelDisplay;

		/// <summary>
		/// Only description and cancelDisplay are return wrappers; the other values are copies, so
		/// changing them in a handler sends nothing back to the control.
		/// </summary>
		public OptionFrameEvents_ErrorEvent(short number, ReturnString description, int sCode, string source, string helpFile, int helpContext, ReturnBoolean cancelDisplay)
		{
			// Fields are stored in the order the control supplies them; number and sCode are kept
			// as given, with no check on their range.
			this.number = number;
            this.description = description;
            this.sCode = sCode;
            this.source = source;
            this.helpFile = helpFile;
            this.helpContext = helpContext;
            this.cancelDisplay = cancelDisplay;
		}
	}
}
