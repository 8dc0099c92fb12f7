/*
 * Holds a native text-block handle and forwards each property and method to a VPEDLL function,
 * passing that handle unchanged. The handle is stored once by the constructor and is not checked
 * for zero here, so every call relies on the caller supplying a valid handle.
 */
using System;
using System.ComponentModel;
using System.Runtime.CompilerServices;

namespace ValbeLix.VpeInteractive {
	/// <summary>
	/// Summary description for VPETextBlock.
	/// </summary>
	public class TVPETextBlock {
		protected IntPtr hTextBlock;

		public TVPETextBlock(IntPtr hobj) {
			hTextBlock = hobj;
		}

		public IntPtr ObjectHandle {
			get { return hTextBlock; }
		}

		[Browsable(false)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public bool HasText {
			get {
				// The native call returns an int. Zero maps to false and any other value maps to
				// true.
				if (VPEDLL.VpeTextBlockHasText(hTextBlock) == 0) {
					return false;
				}
				return true;
			}
		}

		[Browsable(false)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public double Width {
			get { return VPEDLL.VpeTextBlockGetWidth(hTextBlock); }
			// Only Width has a setter. Height and LineCount are read back from native calls.
			set { VPEDLL.VpeTextBlockSetWidth(hTextBlock, value); }
		}

		[Browsable(false)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public double Height {
			get { return VPEDLL.VpeTextBlockGetHeight(hTextBlock); }
		}

		[Browsable(false)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public int LineCount {
			get { return VPEDLL.VpeTextBlockGetLineCount(hTextBlock); }
		}

		/// <summary>
		/// Computes the height of an area in text from the first specified line
		/// to the last specified line.
		/// </summary>
		public double GetRangeHeight(int nFirstLine, int nLineCount) {
			return VPEDLL.VpeTextBlockGetRangeHeight(hTextBlock, nFirstLine, nLineCount);
		}

		/// <summary>
		/// Removes all text.
		/// </summary>
		public void Reset() {
			VPEDLL.VpeTextBlockReset(hTextBlock);
		}

		public void Delete() {
			// Calls VpeTextBlockRelease instead of Reset's VpeTextBlockReset, and leaves the
			// hTextBlock field as it was.
			VPEDLL.VpeTextBlockRelease(hTextBlock);
		}
	}
}
