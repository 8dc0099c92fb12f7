using System;

namespace ValbeLix.VpeInteractive {
	/// <summary>
	/// A template loaded into a document, by its native handle.
	/// </summary>
	public class TVPETemplate {
		protected IntPtr hTemplate;

		public TVPETemplate(IntPtr hObj) {
			hTemplate = hObj;
		}

		public IntPtr ObjectHandle {
			get { return hTemplate; }
		}
	}
}
