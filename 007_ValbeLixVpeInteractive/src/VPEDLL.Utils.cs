using System;
using System.Drawing;
using System.Runtime.InteropServices;

#pragma warning disable 1591

namespace ValbeLix.VpeInteractive {
	/// <summary>
	/// Provides access to the vpedll.dll.
	/// </summary>
	/// <remarks>
	/// <para>This class should only be used internally in this assembly.
	/// All functions of this assembly use this class to communicate
	/// with the native vpedll.dll.</para>
	/// </remarks>
	partial class VPEDLL {
		public VPEDLL() {}
	}

	#region ErrorMessages class

	/// <summary>
	/// Common error messages for platform functions.
	/// </summary>
	class ErrorMessages {
		public const string NullHandle = "Invalid NULL handle.";
		public const string SetValue = "The value could not be set. Possible causes: Field/Control not found, Datatype conversion impossible or Out of Memory";
		public const string GetValue = "The value could not be retrieved. Possible causes: Field/Control not found, Datatype conversion impossible or Out of Memory.";
		public const string APIFailed = "An underlaying VPE API routine has failed. Possible causes: Invalid arguments, conversion of datatype impossible, Out of Memory, File not Found, etc.";

		public ErrorMessages() {}
	}

	#endregion

    #region Utils class

	/// <summary>
	/// Common VpeInteractive utility class.
	/// </summary>
	class Utils {
		/// <summary>
		/// Packs the colour as 0x00BBGGRR for the native engine, with red in the low byte and alpha
		/// dropped. Example: R=0x12, G=0x34, B=0x56 gives 0x563412.
		/// </summary>
		public static int ColorToInt(Color color) {
			return color.R | (color.G << 8) | (color.B << 16);
		}
		/// <summary>
		/// Reverses ColorToInt by swapping red and blue into the order Color.FromArgb(int) expects, as
		/// an opaque colour. Example: 0x563412 becomes 0xFF123456.
		/// </summary>
		public static Color IntToColor(int value) {
			int R = value & 0x00FF;
			int G = value & 0xFF00;
			int B = (value >> 16) & 0x00FF;
			return Color.FromArgb(unchecked((int)0xFF000000) | R << 16 | G | B);
		}
	}

	#endregion
}
