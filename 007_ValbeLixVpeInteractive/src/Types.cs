using System;
using System.Runtime.InteropServices;

namespace ValbeLix.VpeInteractive {
	/// <summary>A rectangle as the engine passes it: left, top, right, bottom.</summary>
	[StructLayout(LayoutKind.Sequential)]
	public struct RECT {
		public int left;
		public int top;
		public int right;
		public int bottom;
	}

	/// <summary>The engine's message callback for a document.</summary>
	public delegate void VPE_MSG_CALLBACK(IntPtr hDoc, int msg, IntPtr wParam, IntPtr lParam);

	/// <summary>One entry of the paper table: the format's number and its width and height.</summary>
	public struct PAPERFORMAT {
		public int Format;
		public double Width;
		public double Height;

		public PAPERFORMAT(int format, double width, double height) {
			Format = format;
			Width = width;
			Height = height;
		}
	}

	public enum PreviewCtrl { JumpTop }

	public enum GridMode { InForeground }

	public enum PageOrientation { Portrait }

	public enum PageFormat { A4 }

	/// <summary>The dash style of dividers, numbered as the system's pen styles.</summary>
	public enum DividerStyle { Dash = 1, Dot = 2 }

	/// <summary>Flags for filling out form fields during printing or previewing.</summary>
	[Flags]
	public enum FormFieldFlags { }

	/// <summary>The system's pen styles.</summary>
	public enum PenStyle { Solid = 0, Dash = 1, Dot = 2, DashDot = 3, DashDotDot = 4, Null = 5, InsideFrame = 6 }

	/// <summary>The system's hatch styles.</summary>
	public enum HatchStyle { Horizontal = 0, Vertical = 1, ForwardDiagonal = 2, BackwardDiagonal = 3, Cross = 4, DiagonalCross = 5 }

	/// <summary>The symbol drawn at the points of a chart series.</summary>
	public enum ChartSymbol { }

	/// <summary>The edition of the engine (Pro, non-Pro), as it reports it.</summary>
	public enum Edition { }
}
