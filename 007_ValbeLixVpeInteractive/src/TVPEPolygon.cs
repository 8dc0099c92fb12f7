using System;

namespace ValbeLix.VpeInteractive {
	/// <summary>
	/// Summary description for VPEPolygon.
	/// </summary>
	public class TVPEPolygon {
		protected IntPtr hDocument;
		protected IntPtr hPolygon;

		/// <summary>
		/// Both handles are kept because the native call needs the owning document as well as the
		/// polygon.
		/// </summary>
		public TVPEPolygon(IntPtr hDoc, IntPtr hObj) {
			hDocument = hDoc;
			hPolygon = hObj;
		}

		/// <summary>
		/// Adds a new point to the Polygon
		/// </summary>
		public void AddPoint(double x, double y) {
			VPEDLL.VpeAddPolygonPoint(hDocument, hPolygon, x, y);
		}
	}
}
