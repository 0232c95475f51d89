using System;
using AxMSForms;
using MSForms;

namespace AxMSForms
{
	/// <summary>
	/// Arguments for the Scroll event.
	/// </summary>
	public class OptionFrameEvents_ScrollEvent
	{
        /// <summary>
        /// actionX is a parameter of the original System.Void event.
        /// </summary>
        public fmScrollAction actionX;

        /// <summary>
        /// actionY is a parameter of the original System.Void event.
        /// </summary>
        public fmScrollAction actionY;

        /// <summary>
        /// requestDx is a parameter of the original System.Void event.
        /// </summary>
        public float requestDx;

        /// <summary>
        /// requestDy is a parameter of the original System.Void event.
        /// </summary>
        public float requestDy;

        /// <summary>
        /// actualDx is a parameter of the original System.Void event.
        /// </summary>
        public ReturnSingle actualDx;

        /// <summary>
        /// actualDy is a parameter of the original System.Void event.
        /// </summary>
        public ReturnSingle actualDy;

		/// <summary>
		/// requestDx and requestDy are plain copies of the requested scroll, while actualDx and
		/// actualDy are return wrappers through which a handler can report the scroll it actually
		/// applied.
		/// </summary>
		public OptionFrameEvents_ScrollEvent(fmScrollAction actionX, fmScrollAction actionY, float requestDx, float requestDy, ReturnSingle actualDx, ReturnSingle actualDy)
		{
			// Only references to the wrappers are stored, so a handler has to write through them
			// instead of replacing these fields.
			this.actionX = actionX;
            this.actionY = actionY;
            this.requestDx = requestDx;
            this.requestDy = requestDy;
            this.actualDx = actualDx;
            this.actualDy = actualDy;
		}
	}
}
