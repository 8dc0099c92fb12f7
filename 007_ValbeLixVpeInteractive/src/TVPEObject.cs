using System;

namespace ValbeLix.VpeInteractive {
	/// <summary>
	/// An object of a document (a control, a line, a polygon ...), by its native handle.
	/// </summary>
	public class TVPEObject {
		protected IntPtr hObject;

		public TVPEObject(IntPtr hObj) {
			hObject = hObj;
		}

		public IntPtr ObjectHandle {
			get { return hObject; }
		}
	}
}
