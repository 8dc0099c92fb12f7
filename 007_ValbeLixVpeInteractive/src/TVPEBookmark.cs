using System;

namespace ValbeLix.VpeInteractive {
	/// <summary>
	/// Summary description for VPEBookmark.
	/// </summary>
	public class TVPEBookmark {
		protected IntPtr hBookmark;

		/// <summary>
		/// Only holds the native handle; nothing is released when this object is dropped.
		/// </summary>
		public TVPEBookmark(IntPtr hObj) {
			hBookmark = hObj;
		}

		public IntPtr ObjectHandle {
			get { return hBookmark; }
		}
	}
}
