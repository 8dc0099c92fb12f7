using System;
using System.Windows.Forms;

namespace ValbeLix.VpeInteractive {
	/// <summary>
	/// The preview window of a control's open document, as a window that dialogs can be owned by.
	/// </summary>
	public class PreviewHandle : IWin32Window {
		readonly VpeControl vpe;

		public PreviewHandle(VpeControl Control) {
			vpe = Control;
		}

		/// <summary>The engine's preview window of the open document; zero while none is open.</summary>
		public IntPtr Handle {
			get { return vpe.IsOpen() ? VPEDLL.VpeGetWindowHandle(vpe.hDocument) : IntPtr.Zero; }
		}
	}
}
