using System;

namespace ValbeLix.VpeInteractive {
	/// <summary>
	/// Summary description for VPEPolyLine.
	/// </summary>
	public class TVPEPolyLine {
		protected IntPtr hDocument;
		protected IntPtr hPolyLine;

		/// <summary>
		/// Both handles are kept because the native call needs the owning document as well as the
		/// polyline.
		/// </summary>
		public TVPEPolyLine(IntPtr hDoc, IntPtr hObj) {
			hDocument = hDoc;
			hPolyLine = hObj;
		}

		/// <summary>
		/// Adds a new line segment.
		/// </summary>
		public void AddPoint(double x, double y) {
			VPEDLL.VpeAddPolyPoint(hDocument, hPolyLine, x, y);
		}
	}
}
