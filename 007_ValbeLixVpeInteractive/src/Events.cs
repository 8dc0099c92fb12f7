using System;
using System.ComponentModel;

namespace ValbeLix.VpeInteractive {
	/// <summary>The stage of printing the engine reports; setting Cancel stops the print job.</summary>
	public class RequestPrintEventArgs : CancelEventArgs {
		public RequestPrintEventArgs(int action) {
			Action = action;
		}

		public int Action { get; }
	}

	/// <summary>The page about to be printed.</summary>
	public class PrintEventArgs : EventArgs {
		public PrintEventArgs(int page) {
			Page = page;
		}

		public int Page { get; }
	}

	/// <summary>The ObjectID of the object that was clicked.</summary>
	public class ObjectClickedEventArgs : EventArgs {
		public ObjectClickedEventArgs(int objectID) {
			ObjectID = objectID;
		}

		public int ObjectID { get; }
	}

	/// <summary>The interactive control the event is about.</summary>
	public class VPEObjectEventArgs : EventArgs {
		public VPEObjectEventArgs(TVPEObject obj) {
			Object = obj;
		}

		public TVPEObject Object { get; }
	}

	/// <summary>The control that is about to lose the focus; setting Cancel keeps the focus on it.</summary>
	public class ControlExitEventArgs : CancelEventArgs {
		public ControlExitEventArgs(TVPEObject obj) {
			Object = obj;
		}

		public TVPEObject Object { get; }
	}

	/// <summary>The field whose value changed, by its native handle.</summary>
	public class VPEFieldEventArgs : EventArgs {
		public VPEFieldEventArgs(IntPtr field) {
			Field = field;
		}

		public IntPtr Field { get; }
	}

	public delegate void RequestPrintEventHandler(object sender, RequestPrintEventArgs e);
	public delegate void PrintEventHandler(object sender, PrintEventArgs e);
	public delegate void ObjectClickedEventHandler(object sender, ObjectClickedEventArgs e);
	public delegate void VPEObjectEventHandler(object sender, VPEObjectEventArgs e);
	public delegate void ControlExitEventHandler(object sender, ControlExitEventArgs e);
	public delegate void VPEFieldEventHandler(object sender, VPEFieldEventArgs e);
}
