/*
 * Binds several hundred functions of the native library vpei3273.dll to static extern methods on
 * one internal partial class, each one resolved by export ordinal rather than by name and marked
 * to skip the per-call unmanaged-code security check. An IntPtr document handle returned by an
 * open call is passed as hDoc to the page, drawing, text, export, device, mail, chart, template
 * and control calls. Further IntPtr handles for polylines, text blocks, memory streams, chart
 * data, templates, fields, objects and controls are returned by some calls and passed into others.
 * No state is kept on the managed side, so anything one call sets can only be seen through later
 * calls on the same native handle. Declarations without a CharSet send strings as ANSI text in the
 * system code page and those with CharSet.Unicode send UTF-16, so the attribute, not the method
 * name, decides the encoding.
 */
namespace ValbeLix.VpeInteractive
{
using System;
using System.Text;
using System.Security;
using System.Runtime.InteropServices;

internal partial class VPEDLL
{

//////////////////////////////////////
// Advanced Dispatch Functions 
//////////////////////////////////////

[DllImport("vpei3273.dll", EntryPoint="#2"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSFNH( IntPtr hDoc, IntPtr  hook_proc, int lParam ) ;

/// <summary>
/// SuppressUnmanagedCodeSecurity, present on every declaration here, makes .NET Framework skip the
/// caller stack walk for unmanaged-code permission on each call; on .NET Core and later it has no
/// effect. Both serial strings are marshaled as null-terminated ANSI text because no CharSet is
/// set, and a null string reaches native code as a null pointer. The call returns void, so the
/// managed caller gets no result from it.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#50"), SuppressUnmanagedCodeSecurity]
public static extern void VpeLicense( IntPtr hDoc, String  serial1, String  serial2 ) ;

///////////////////////////////////////
// General Functions 
///////////////////////////////////////

[DllImport("vpei3273.dll", EntryPoint="#51"), SuppressUnmanagedCodeSecurity]
public static extern int VpeGetVersion() ;

/// <summary>
/// EntryPoint "#52" binds this method to export ordinal 52 of the library instead of to an exported
/// name, so the C# method name can change freely but the ordinal must keep matching the library's
/// export table. It takes no handle, so it can be called before any document exists.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#52"), SuppressUnmanagedCodeSecurity]
public static extern int VpeGetReleaseNumber() ;

/// <summary>
/// Like the other handle-free queries it needs no open document. No declaration in this class sets
/// SetLastError, so Marshal.GetLastWin32Error carries nothing meaningful after any of these calls.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#53"), SuppressUnmanagedCodeSecurity]
public static extern int VpeGetBuildNumber() ;

/// <summary>
/// Returns a raw int with no enum mapping on the managed side, so callers compare the number
/// itself.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#54"), SuppressUnmanagedCodeSecurity]
public static extern int VpeGetEdition() ;

/// <summary>
/// The returned IntPtr is opaque to managed code and pointer-sized, 8 bytes in a 64-bit process and
/// 4 in a 32-bit one, so it has to be kept as IntPtr and never narrowed to int. Nothing here wraps
/// it in a SafeHandle, so giving it back is left to an explicit later call such as VpeCloseDoc. The
/// parent window handle passes through unchanged and the title goes as ANSI.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#55"), SuppressUnmanagedCodeSecurity]
public static extern IntPtr  VpeOpenDoc( IntPtr  hWndParent, String  title, int flags) ;

/// <summary>
/// Adds a file_name string ahead of the title; both travel as ANSI, and characters missing from the
/// system code page are replaced during that conversion, so names containing them need
/// VpeOpenDocFileU, which sends UTF-16 unchanged.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#56"), SuppressUnmanagedCodeSecurity]
public static extern IntPtr  VpeOpenDocFile( IntPtr  hWndParent, String  file_name, String  title, int flags ) ;

/// <summary>
/// hDoc is passed by value, so this call cannot clear the caller's copy of the handle; keeping that
/// IntPtr out of any later call once this returns is the caller's job. The int result is returned
/// as-is.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#57"), SuppressUnmanagedCodeSecurity]
public static extern int VpeCloseDoc( IntPtr  hDoc) ;

///////////////////////////////////////
// Formatting/Output Control Functions 
///////////////////////////////////////

[DllImport("vpei3273.dll", EntryPoint="#58"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetPageFormat( IntPtr  hDoc , int page_dimension) ;

/// <summary>
/// Read side of the page-format setting declared just above; the int comes back unmapped.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#59"), SuppressUnmanagedCodeSecurity]
public static extern int VpeGetPageFormat( IntPtr  hDoc) ;

/// <summary>
/// The width is a double passed by value; no unit scaling happens on the managed side, so the
/// number reaches native code exactly as given.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#60"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetPageWidth( IntPtr  hDoc , double page_width) ;

/// <summary>
/// Height counterpart of VpeSetPageWidth, with the same by-value double and no managed-side
/// scaling.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#61"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetPageHeight( IntPtr  hDoc , double page_height) ;

/// <summary>
/// The width comes back directly as the double return value, with no out parameter.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#62"), SuppressUnmanagedCodeSecurity]
public static extern double VpeGetPageWidth( IntPtr  hDoc ) ;

/// <summary>
/// Returns the height the same way VpeGetPageWidth returns the width.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#63"), SuppressUnmanagedCodeSecurity]
public static extern double VpeGetPageHeight( IntPtr  hDoc ) ;

/// <summary>
/// Orientation is a raw int; no enum guards the value, so any int the caller passes reaches the
/// native side.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#64"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetPageOrientation( IntPtr  hDoc , int orientation) ;

/// <summary>
/// Paired by type with VpeSetPageOrientation; the int is returned unmapped.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#65"), SuppressUnmanagedCodeSecurity]
public static extern int VpeGetPageOrientation( IntPtr  hDoc) ;

/// <summary>
/// The bin number goes across as a plain int, with no check on the managed side.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#66"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetPaperBin( IntPtr  hDoc , int bin) ;

/// <summary>
/// Reads back the bin as an int, the type VpeSetPaperBin takes.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#67"), SuppressUnmanagedCodeSecurity]
public static extern int VpeGetPaperBin( IntPtr  hDoc) ;

/// <summary>
/// Four doubles give two corners, x, y and x2, y2, the order also used by VpeSetOutRect, VpeLine,
/// VpeBox and the text and barcode calls below; they are passed by value in declaration order.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#68"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetDefOutRect( IntPtr  hDoc  , double x , double y , double x2 , double y2 ) ;

/// <summary>
/// Same four-double rectangle shape as VpeSetDefOutRect but bound to ordinal 69, a separate export,
/// so the two are distinct native functions.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#69"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetOutRect( IntPtr  hDoc  , double x , double y , double x2 , double y2 ) ;

/// <summary>
/// The selector is a double rather than an int, so an integral key is widened on the way in; a
/// double holds every integer up to 2^53 exactly, so keys in that range arrive unchanged. The
/// result is also returned as a double.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#70"), SuppressUnmanagedCodeSecurity]
public static extern double VpeGet( IntPtr  hDoc , double what) ;

/// <summary>
/// Setter matching VpeGet: selector and value are both doubles, so an int such as 3 goes over as
/// 3.0, and a fractional value passes through without rounding.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#71"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSet( IntPtr  hDoc , double what , double value ) ;

/// <summary>
/// Takes only the handle, so whatever it records lives on the native side; the managed code keeps
/// nothing that VpeRestorePos could read.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#72"), SuppressUnmanagedCodeSecurity]
public static extern void VpeStorePos( IntPtr  hDoc ) ;

/// <summary>
/// Counterpart of VpeStorePos, again taking only hDoc, so to reach what was stored it has to
/// receive that same handle.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#73"), SuppressUnmanagedCodeSecurity]
public static extern void VpeRestorePos( IntPtr  hDoc ) ;

///////////////////////////////////////////////////////////
// Drawing Functions 
///////////////////////////////////////////////////////////

[DllImport("vpei3273.dll", EntryPoint="#74"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetPen( IntPtr  hDoc , double pen_size , int pen_style , int  color ) ;

/// <summary>
/// Pen size is a double passed by value.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#75"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetPenSize( IntPtr  hDoc , double pen_size ) ;

/// <summary>
/// Returns the pen size as a double, the same type VpeSetPenSize takes.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#76"), SuppressUnmanagedCodeSecurity]
public static extern double VpeGetPenSize( IntPtr  hDoc ) ;

/// <summary>
/// Same parameter list as VpeSetPenSize but bound to ordinal 77, a separate export; nothing in
/// these declarations links the two.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#77"), SuppressUnmanagedCodeSecurity]
public static extern void VpePenSize( IntPtr  hDoc , double pen_size ) ;

/// <summary>
/// Pen style is a plain int with no enum on the managed side.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#78"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetPenStyle( IntPtr  hDoc , int pen_style ) ;

/// <summary>
/// Same shape as VpeSetPenStyle but a separate export, ordinal 79.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#79"), SuppressUnmanagedCodeSecurity]
public static extern void VpePenStyle( IntPtr  hDoc , int pen_style ) ;

/// <summary>
/// The color is an int passed by value; no conversion from a managed color type happens here, so
/// the caller must already hold it in the layout native code reads.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#80"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetPenColor( IntPtr  hDoc , int color ) ;

/// <summary>
/// Same shape as VpeSetPenColor, bound to ordinal 81.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#81"), SuppressUnmanagedCodeSecurity]
public static extern void VpePenColor( IntPtr  hDoc , int color ) ;

/// <summary>
/// Takes only the document handle and no value, unlike every other pen call around it.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#82"), SuppressUnmanagedCodeSecurity]
public static extern void VpeNoPen( IntPtr  hDoc ) ;

/// <summary>
/// One segment from x, y to x2, y2, all four doubles passed by value.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#83"), SuppressUnmanagedCodeSecurity]
public static extern void VpeLine( IntPtr  hDoc  , double x , double y , double x2 , double y2 ) ;

/// <summary>
/// Returns an IntPtr of the type VpeAddPolyPoint takes as p; size is the only other input, so the
/// points themselves are supplied by later calls, one x, y pair per call.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#84"), SuppressUnmanagedCodeSecurity]
public static extern IntPtr  VpePolyLine( IntPtr  hDoc  , int size ) ;

/// <summary>
/// Needs both hDoc and the p pointer from VpePolyLine. Managed code neither checks p nor counts
/// these calls against the size given to VpePolyLine.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#85"), SuppressUnmanagedCodeSecurity]
public static extern void VpeAddPolyPoint( IntPtr  hDoc , IntPtr  p , double x , double y ) ;

/// <summary>
/// Polygon counterpart of VpePolyLine: an int size in and an IntPtr out, which is the type
/// VpeAddPolygonPoint takes as p.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#86"), SuppressUnmanagedCodeSecurity]
public static extern IntPtr  VpePolygon( IntPtr  hDoc  , int size ) ;

/// <summary>
/// Passes one x, y pair through the pointer from VpePolygon; as with VpeAddPolyPoint, nothing on
/// the managed side validates the pointer or the number of calls.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#87"), SuppressUnmanagedCodeSecurity]
public static extern void VpeAddPolygonPoint( IntPtr  hDoc , IntPtr  p , double x , double y ) ;

/// <summary>
/// Background color as a raw int passed by value.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#88"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetBkgColor( IntPtr  hDoc , int color ) ;

/// <summary>
/// Start color of the gradient as a raw int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#89"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetBkgGradientStartColor( IntPtr  hDoc , int color_start ) ;

/// <summary>
/// End color of the gradient, the partner of VpeSetBkgGradientStartColor.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#90"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetBkgGradientEndColor( IntPtr  hDoc , int color_end ) ;

/// <summary>
/// The angle is an int, so a fractional angle cannot be expressed through this declaration.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#91"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetBkgGradientRotation( IntPtr  hDoc , int angle ) ;

/// <summary>
/// Mode is a raw int with no managed enum.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#92"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetBkgGradientPrint( IntPtr  hDoc , int mode ) ;

/// <summary>
/// Another raw int color passed by value.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#93"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetBkgGradientPrintSolidColor( IntPtr  hDoc , int color ) ;

/// <summary>
/// on_off is an int, not a bool, so a C# bool must be converted first, for example flag ? 1 : 0,
/// since C# has no implicit bool-to-int conversion.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#94"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetTransparentMode( IntPtr  hDoc , int on_off ) ;

/// <summary>
/// Mode as a raw int; VpeGetBkgMode reads it back.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#95"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetBkgMode( IntPtr  hDoc , int mode) ;

/// <summary>
/// Hatch style as a raw int; VpeGetHatchStyle reads it back.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#96"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetHatchStyle( IntPtr  hDoc , int style) ;

/// <summary>
/// Hatch color as a raw int; VpeGetHatchColor reads it back.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#97"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetHatchColor( IntPtr  hDoc , int color) ;

/// <summary>
/// Rectangle given by the x, y, x2, y2 corners as doubles.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#98"), SuppressUnmanagedCodeSecurity]
public static extern void VpeBox( IntPtr  hDoc  , double x , double y , double x2 , double y2 ) ;

/// <summary>
/// Same four-double bounding rectangle as VpeBox, bound to its own ordinal.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#99"), SuppressUnmanagedCodeSecurity]
public static extern void VpeEllipse( IntPtr  hDoc  , double x , double y , double x2 , double y2 ) ;

/// <summary>
/// Adds begin_angle and end_angle after the bounding rectangle; the angles are ints while the
/// rectangle is doubles.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#100"), SuppressUnmanagedCodeSecurity]
public static extern void VpePie( IntPtr  hDoc  , double x , double y , double x2 , double y2 , int begin_angle , int end_angle ) ;

/// <summary>
/// Sets main_text and add_text together in one call; VpeSetBarcodeMainTextParms and
/// VpeSetBarcodeAddTextParms further down take the same two values one at a time.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#101"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetBarcodeParms( IntPtr  hDoc, int main_text , int add_text) ;

/// <summary>
/// Alignment as a raw int; VpeGetBarcodeAlignment reads it back.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#102"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetBarcodeAlignment( IntPtr  hDoc , int alignment) ;

/// <summary>
/// code and add_code travel as ANSI strings, and a null add_code reaches native code as a null
/// pointer rather than an empty string. code_type is a raw int chosen by the caller. VpeBarcodeU is
/// the UTF-16 form.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#103"), SuppressUnmanagedCodeSecurity]
public static extern void VpeBarcode( IntPtr  hDoc  , double x , double y , double x2 , double y2, int code_type , String   code , String   add_code ) ;

/// <summary>
/// [Out] on the StringBuilder makes the marshaler give native code a buffer sized from the
/// builder's Capacity and copy its text back after the call, without copying the builder's current
/// contents in. The MarshalAs LPTStr on this parameter takes precedence over the declaration's
/// character set. size is passed separately and is not checked against Capacity, so a builder
/// created with capacity 256 should go with a size no larger than 256.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#104"), SuppressUnmanagedCodeSecurity]
public static extern void VpeGetPictureTypes( IntPtr  hDoc  , [MarshalAs(UnmanagedType.LPTStr), Out] StringBuilder  s, int size ) ;

/// <summary>
/// Returns a double, unlike VpeBox and the other shape calls, which return nothing; file_name goes
/// as ANSI, with VpePictureU as the UTF-16 form.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#105"), SuppressUnmanagedCodeSecurity]
public static extern double VpePicture( IntPtr  hDoc  , double x , double y , double x2 , double y2 , String  file_name ) ;

///////////////////////////////////////////
// Character/Text Output Functions 
///////////////////////////////////////////

[DllImport("vpei3273.dll", EntryPoint="#106"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetFont( IntPtr  hDoc , String  name , int size) ;

/// <summary>
/// Same parameters as VpeSetFont, a name string and an int size, bound to a separate export,
/// ordinal 107.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#107"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSelectFont( IntPtr  hDoc , String  name , int size) ;

/// <summary>
/// Font name as an ANSI string; VpeSetFontNameU is the UTF-16 form.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#108"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetFontName( IntPtr  hDoc , String  name) ;

/// <summary>
/// Size is an int, so a fractional size cannot be passed through this declaration.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#109"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetFontSize( IntPtr  hDoc , int size) ;

/// <summary>
/// Charset as a raw int; VpeGetCharset reads it back.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#110"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetCharset( IntPtr  hDoc , int charset) ;

/// <summary>
/// Five ints in one call: alignment, bold, underlined, italic and strikeout. The last four are int
/// flags, so C# bools need converting to 1 or 0; the single-attribute setters below take the same
/// values one at a time.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#111"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetFontAttr( IntPtr  hDoc , int alignment , int bold , int underlined , int italic , int strikeout ) ;

/// <summary>
/// Alignment as a raw int, the same parameter VpeSetFontAttr takes first.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#112"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetTextAlignment( IntPtr  hDoc , int alignment) ;

/// <summary>
/// Same shape as VpeSetTextAlignment but a separate export, ordinal 113.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#113"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetAlign( IntPtr  hDoc , int alignment) ;

/// <summary>
/// Bold flag as an int; a C# bool needs converting to 1 or 0.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#114"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetBold( IntPtr  hDoc , int bold) ;

/// <summary>
/// Underlined flag as an int; VpeSetUnderline further down is a different export, ordinal 192
/// against this one's 115.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#115"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetUnderlined( IntPtr  hDoc , int underlined) ;

/// <summary>
/// Strikeout flag as an int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#116"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetStrikeOut( IntPtr  hDoc , int strikeout) ;

/// <summary>
/// Italic flag as an int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#117"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetItalic( IntPtr  hDoc , int italic) ;

/// <summary>
/// Text color as a raw int, separate from the pen, hatch and background colors.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#118"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetTextColor( IntPtr  hDoc , int color) ;

/// <summary>
/// Takes a position and an ANSI string s and returns a double; VpePrintU sends the same text as
/// UTF-16 for characters outside the system code page.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#119"), SuppressUnmanagedCodeSecurity]
public static extern double VpePrint( IntPtr  hDoc  , double x , double y , String   s ) ;

/// <summary>
/// Same inputs as VpePrint, a position and an ANSI string, returning a double from a separate
/// export.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#120"), SuppressUnmanagedCodeSecurity]
public static extern double VpePrintBox( IntPtr  hDoc  , double x , double y , String   s ) ;

/// <summary>
/// Takes a full rectangle rather than a single point, plus an ANSI string, and returns a double.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#121"), SuppressUnmanagedCodeSecurity]
public static extern double VpeWrite( IntPtr  hDoc  , double x , double y , double x2 , double y2 , String   s ) ;

/// <summary>
/// Same rectangle-plus-string shape as VpeWrite, bound to ordinal 122.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#122"), SuppressUnmanagedCodeSecurity]
public static extern double VpeWriteBox( IntPtr  hDoc  , double x , double y , double x2 , double y2 , String   s ) ;

//////////////////////////////////////////////////
// Header/Footer Output Functions 
//////////////////////////////////////////////////

[DllImport("vpei3273.dll", EntryPoint="#123"), SuppressUnmanagedCodeSecurity]
public static extern void VpeDefineHeader( IntPtr  hDoc  , double x , double y , double x2 , double y2 , String   s ) ;

/// <summary>
/// Same rectangle-plus-ANSI-string shape as VpeDefineHeader, returning nothing; VpeDefineFooterU is
/// the UTF-16 form.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#124"), SuppressUnmanagedCodeSecurity]
public static extern void VpeDefineFooter( IntPtr  hDoc  , double x , double y , double x2 , double y2 , String   s ) ;

//////////////////////////////////////////////////
// Embedded Commands (Flags) Functions 
//////////////////////////////////////////////////

[DllImport("vpei3273.dll", EntryPoint="#125"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetEmbeddedFlagParser( IntPtr  hDoc , int on_off) ;

/// <summary>
/// Reads back, as an int, the flag set through VpeSetEmbeddedFlagParser.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#126"), SuppressUnmanagedCodeSecurity]
public static extern int VpeGetEmbeddedFlagParser( IntPtr  hDoc) ;

/// <summary>
/// Takes only the handle and returns an int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#127"), SuppressUnmanagedCodeSecurity]
public static extern int VpePageBreak( IntPtr  hDoc) ;

/// <summary>
/// Returns the count as a plain int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#128"), SuppressUnmanagedCodeSecurity]
public static extern int VpeGetPageCount( IntPtr  hDoc) ;

/// <summary>
/// Returns an int with no adjustment by the managed side.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#129"), SuppressUnmanagedCodeSecurity]
public static extern int VpeGetCurrentPage( IntPtr  hDoc) ;

/// <summary>
/// Takes a page number as an int and returns an int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#130"), SuppressUnmanagedCodeSecurity]
public static extern int VpeGotoPage( IntPtr  hDoc , int page) ;

/// <summary>
/// id is an int key; VpeUseSet and VpeRemoveSet take the same int, so the three calls relate to
/// each other only through that value.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#131"), SuppressUnmanagedCodeSecurity]
public static extern void VpeStoreSet( IntPtr  hDoc , int id) ;

/// <summary>
/// Takes the same int id that VpeStoreSet was given.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#132"), SuppressUnmanagedCodeSecurity]
public static extern void VpeUseSet( IntPtr  hDoc , int id) ;

/// <summary>
/// Third call keyed by the same int id as VpeStoreSet and VpeUseSet.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#133"), SuppressUnmanagedCodeSecurity]
public static extern void VpeRemoveSet( IntPtr  hDoc , int id) ;

/// <summary>
/// Mode as a raw int; VpeGetAutoBreak reads it back.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#134"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetAutoBreak( IntPtr  hDoc , int mode) ;

//////////////////////////////////////////////////////////
// Picture/Document Import & Export Functions 
//////////////////////////////////////////////////////////

[DllImport("vpei3273.dll", EntryPoint="#135"), SuppressUnmanagedCodeSecurity]
public static extern int VpeWriteDoc( IntPtr  hDoc  , String  file_name ) ;

/// <summary>
/// Same shape as VpeWriteDoc, an ANSI file name in and an int out; VpeReadDocU sends the name as
/// UTF-16.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#136"), SuppressUnmanagedCodeSecurity]
public static extern int VpeReadDoc( IntPtr  hDoc  , String  file_name ) ;

//////////////////////////////////////////////////////////
// Performance/Memory Functions 
//////////////////////////////////////////////////////////

[DllImport("vpei3273.dll", EntryPoint="#137"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetRotation( IntPtr  hDoc , int angle ) ;

/// <summary>
/// Takes no document handle, so the value cannot be scoped to any one hDoc through this call.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#138"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetPictureCacheSize(int  size) ;

/// <summary>
/// Same single-int, handle-free shape as VpeSetPictureCacheSize, bound to ordinal 139.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#139"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetPicCacheSize( int size) ;

/// <summary>
/// Handle-free int query with no document needed.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#140"), SuppressUnmanagedCodeSecurity]
public static extern int VpeGetPictureCacheSize() ;

/// <summary>
/// Same shape as VpeGetPictureCacheSize, separate export ordinal 141.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#141"), SuppressUnmanagedCodeSecurity]
public static extern int VpeGetPicCacheSize() ;

/// <summary>
/// Handle-free int query.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#142"), SuppressUnmanagedCodeSecurity]
public static extern int VpeGetPictureCacheUsed() ;

/// <summary>
/// Same shape as VpeGetPictureCacheUsed, separate export ordinal 143.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#143"), SuppressUnmanagedCodeSecurity]
public static extern int VpeGetPicCacheUsed() ;

/////////////////////////////////////////////
// High Resolution Output (IPE VPE-PRO only) 
/////////////////////////////////////////////

[DllImport("vpei3273.dll", EntryPoint="#144"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetPrintOffset( IntPtr  hDoc , double offset_x , double offset_y ) ;

/// <summary>
/// Sets only the X offset, whereas VpeSetPrintOffset takes both in one call.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#145"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetPrintOffsetX( IntPtr  hDoc , double offset_x) ;

/// <summary>
/// Y counterpart of VpeSetPrintOffsetX.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#146"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetPrintOffsetY( IntPtr  hDoc , double offset_y) ;

/// <summary>
/// Returns the X offset as a double.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#147"), SuppressUnmanagedCodeSecurity]
public static extern double VpeGetPrintOffsetX( IntPtr  hDoc ) ;

/// <summary>
/// Returns the Y offset as a double.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#148"), SuppressUnmanagedCodeSecurity]
public static extern double VpeGetPrintOffsetY( IntPtr  hDoc ) ;

/// <summary>
/// Returns an int from the native side; it is separate from the Win32 last-error value, which these
/// imports do not capture because SetLastError is not set.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#149"), SuppressUnmanagedCodeSecurity]
public static extern int VpeGetLastError( IntPtr  hDoc ) ;

/// <summary>
/// Same inputs as VpePrint but returns an int rather than a double, and is bound to its own export.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#150"), SuppressUnmanagedCodeSecurity]
public static extern int VpeRenderPrint( IntPtr  hDoc  , double x , double y , String   s ) ;

/// <summary>
/// int-returning counterpart of VpePrintBox with the same position and ANSI string.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#151"), SuppressUnmanagedCodeSecurity]
public static extern int VpeRenderPrintBox( IntPtr  hDoc  , double x , double y , String   s ) ;

/// <summary>
/// int-returning counterpart of VpeWrite, with the same rectangle and ANSI string.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#152"), SuppressUnmanagedCodeSecurity]
public static extern int VpeRenderWrite( IntPtr  hDoc  , double x , double y , double x2 , double y2 , String   s ) ; 

/// <summary>
/// int-returning counterpart of VpeWriteBox.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#153"), SuppressUnmanagedCodeSecurity]
public static extern int VpeRenderWriteBox( IntPtr  hDoc  , double x , double y , double x2 , double y2 , String   s ) ;

/// <summary>
/// Takes a width and height rather than a full rectangle, plus an ANSI file name, and returns
/// nothing.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#154"), SuppressUnmanagedCodeSecurity]
public static extern void VpeRenderPicture( IntPtr  hDoc  , double width , double height , String  file_name ) ;

/// <summary>
/// ANSI file name in, int count out; VpeGetPicturePageCountU is the UTF-16 form.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#155"), SuppressUnmanagedCodeSecurity]
public static extern int VpeGetPicturePageCount( IntPtr  hDoc  , String  file_name ) ;

/// <summary>
/// Page number as an int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#156"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetPicturePage( IntPtr  hDoc , int page_no ) ;

/// <summary>
/// Returns the int set by VpeSetPicturePage.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#157"), SuppressUnmanagedCodeSecurity]
public static extern int VpeGetPicturePage( IntPtr  hDoc ) ;

/// <summary>
/// Picture type as a raw int; VpeGetPictureType reads it back.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#158"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetPictureType( IntPtr  hDoc , int picture_type ) ;

/// <summary>
/// yes_no is an int flag, so a C# bool needs converting to 1 or 0.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#159"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetDocFileReadOnly( IntPtr  hDoc , int yes_no ) ;


/////////////////////////////////////////////
// Functions To Obtain Silent Parameters 
/////////////////////////////////////////////

[DllImport("vpei3273.dll", EntryPoint="#160"), SuppressUnmanagedCodeSecurity]
public static extern int VpeGetPenStyle( IntPtr  hDoc) ;

/// <summary>
/// Returns the pen color int, the type VpeSetPenColor takes.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#161"), SuppressUnmanagedCodeSecurity]
public static extern int VpeGetPenColor( IntPtr  hDoc) ;

/// <summary>
/// Returns the background mode int set through VpeSetBkgMode.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#162"), SuppressUnmanagedCodeSecurity]
public static extern int VpeGetBkgMode( IntPtr  hDoc) ;

/// <summary>
/// Returns the background color int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#163"), SuppressUnmanagedCodeSecurity]
public static extern int VpeGetBkgColor( IntPtr  hDoc) ;

/// <summary>
/// Returns the hatch style int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#164"), SuppressUnmanagedCodeSecurity]
public static extern int VpeGetHatchStyle( IntPtr  hDoc) ;

/// <summary>
/// Returns the hatch color int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#165"), SuppressUnmanagedCodeSecurity]
public static extern int VpeGetHatchColor( IntPtr  hDoc) ;

/// <summary>
/// Returns the gradient start color int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#166"), SuppressUnmanagedCodeSecurity]
public static extern int VpeGetBkgGradientStartColor( IntPtr  hDoc) ;

/// <summary>
/// Returns the gradient end color int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#167"), SuppressUnmanagedCodeSecurity]
public static extern int VpeGetBkgGradientEndColor( IntPtr  hDoc) ;

/// <summary>
/// Returns the gradient rotation as an int, matching the int angle VpeSetBkgGradientRotation takes.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#168"), SuppressUnmanagedCodeSecurity]
public static extern int VpeGetBkgGradientRotation( IntPtr  hDoc) ;

/// <summary>
/// Besides the [Out] StringBuilder, size is passed by ref, so native code receives a pointer to the
/// caller's uint and can change it, and the caller reads the new value after the call. ref requires
/// size to be assigned first, for example to 64 when the builder was created with new
/// StringBuilder(64).
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#169"), SuppressUnmanagedCodeSecurity]
public static extern void VpeGetFontName( IntPtr  hDoc , [MarshalAs(UnmanagedType.LPTStr), Out] StringBuilder value , ref uint size ) ;

/// <summary>
/// Returns the font size as an int, as VpeSetFontSize takes it.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#170"), SuppressUnmanagedCodeSecurity]
public static extern int VpeGetFontSize( IntPtr  hDoc) ;

/// <summary>
/// Returns the charset int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#171"), SuppressUnmanagedCodeSecurity]
public static extern int VpeGetCharset( IntPtr  hDoc) ;

/// <summary>
/// Returns the text alignment int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#172"), SuppressUnmanagedCodeSecurity]
public static extern int VpeGetTextAlignment( IntPtr  hDoc) ;

/// <summary>
/// Returns the bold flag as an int; compare with 0 rather than cast to bool.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#173"), SuppressUnmanagedCodeSecurity]
public static extern int VpeGetBold( IntPtr  hDoc) ;

/// <summary>
/// Returns the underlined flag as an int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#174"), SuppressUnmanagedCodeSecurity]
public static extern int VpeGetUnderlined( IntPtr  hDoc) ;

/// <summary>
/// Returns the strikeout flag as an int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#175"), SuppressUnmanagedCodeSecurity]
public static extern int VpeGetStrikeOut( IntPtr  hDoc) ;

/// <summary>
/// Returns the italic flag as an int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#176"), SuppressUnmanagedCodeSecurity]
public static extern int VpeGetItalic( IntPtr  hDoc) ;

/// <summary>
/// Returns the text color int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#177"), SuppressUnmanagedCodeSecurity]
public static extern int VpeGetTextColor( IntPtr  hDoc) ;

/// <summary>
/// Returns the rotation int set through VpeSetRotation.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#178"), SuppressUnmanagedCodeSecurity]
public static extern int VpeGetRotation( IntPtr  hDoc ) ;

/// <summary>
/// Sets only the main_text value that VpeSetBarcodeParms takes first.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#179"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetBarcodeMainTextParms( IntPtr  hDoc , int main_text ) ;

/// <summary>
/// Returns the main_text int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#180"), SuppressUnmanagedCodeSecurity]
public static extern int VpeGetBarcodeMainTextParms( IntPtr  hDoc) ;

/// <summary>
/// Sets only the add_text value that VpeSetBarcodeParms takes second.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#181"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetBarcodeAddTextParms( IntPtr  hDoc , int add_text) ;

/// <summary>
/// Returns the add_text int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#182"), SuppressUnmanagedCodeSecurity]
public static extern int VpeGetBarcodeAddTextParms( IntPtr  hDoc) ;

/// <summary>
/// Reads the int written by VpeSetBarcodeAlignment.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#183"), SuppressUnmanagedCodeSecurity]
public static extern int VpeGetBarcodeAlignment( IntPtr  hDoc) ;

/// <summary>
/// yes_no as an int flag.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#184"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetBarcodeAutoChecksum( IntPtr  hDoc , int yes_no ) ;

/// <summary>
/// Returns the checksum flag as an int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#185"), SuppressUnmanagedCodeSecurity]
public static extern int VpeGetBarcodeAutoChecksum( IntPtr  hDoc) ;

/// <summary>
/// n is a plain int passed by value.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#186"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetBarcodeThinBar( IntPtr  hDoc , int n ) ;

/// <summary>
/// Returns the int given to VpeSetBarcodeThinBar.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#187"), SuppressUnmanagedCodeSecurity]
public static extern int VpeGetBarcodeThinBar( IntPtr  hDoc) ;

/// <summary>
/// n is a plain int passed by value.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#188"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetBarcodeThickBar( IntPtr  hDoc , int n ) ;

/// <summary>
/// Returns the int given to VpeSetBarcodeThickBar.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#189"), SuppressUnmanagedCodeSecurity]
public static extern int VpeGetBarcodeThickBar( IntPtr  hDoc) ;

/// <summary>
/// Returns the int set by VpeSetPictureType.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#190"), SuppressUnmanagedCodeSecurity]
public static extern int VpeGetPictureType( IntPtr  hDoc) ;

/// <summary>
/// Returns the int set by VpeSetTransparentMode.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#191"), SuppressUnmanagedCodeSecurity]
public static extern int VpeGetTransparentMode( IntPtr  hDoc) ;

/// <summary>
/// Separate export from VpeSetUnderlined, ordinal 192 against 115, taking an int named underline.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#192"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetUnderline( IntPtr  hDoc , int underline) ;

/// <summary>
/// Returns the int given to VpeSetUnderline.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#193"), SuppressUnmanagedCodeSecurity]
public static extern int VpeGetUnderline( IntPtr  hDoc) ;

/// <summary>
/// Returns the int set by VpeSetAutoBreak.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#194"), SuppressUnmanagedCodeSecurity]
public static extern int VpeGetAutoBreak( IntPtr  hDoc) ;

/// <summary>
/// Returns the quality as an int, paired with VpeSetDocExportPictureQuality.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#195"), SuppressUnmanagedCodeSecurity]
public static extern int VpeGetDocExportPictureQuality( IntPtr  hDoc ) ;

/// <summary>
/// Quality as a raw int passed by value.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#196"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetDocExportPictureQuality( IntPtr  hDoc , int quality ) ;

/// <summary>
/// doc_type as a raw int with no managed enum.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#197"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetDocExportType( IntPtr  hDoc , int doc_type) ;

/// <summary>
/// Returns the int set by VpeSetDocExportType.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#198"), SuppressUnmanagedCodeSecurity]
public static extern int VpeGetDocExportType( IntPtr  hDoc) ;

/// <summary>
/// Returns the resolution as an int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#199"), SuppressUnmanagedCodeSecurity]
public static extern int VpeGetDocExportPictureResolution( IntPtr  hDoc ) ;

/// <summary>
/// dpi_resolution as an int, so fractional resolutions cannot be passed.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#200"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetDocExportPictureResolution( IntPtr  hDoc , int dpi_resolution ) ;

/// <summary>
/// Returns the flag as an int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#201"), SuppressUnmanagedCodeSecurity]
public static extern int VpeGetFastWebView( IntPtr  hDoc) ;

/// <summary>
/// yes_no int flag.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#202"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetFastWebView( IntPtr  hDoc , int yes_no) ;

/// <summary>
/// Returns the flag as an int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#203"), SuppressUnmanagedCodeSecurity]
public static extern int VpeGetUseTempFiles( IntPtr  hDoc) ;

/// <summary>
/// yes_no int flag.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#204"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetUseTempFiles( IntPtr  hDoc , int yes_no) ;

/// <summary>
/// Returns the compression int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#205"), SuppressUnmanagedCodeSecurity]
public static extern int VpeGetCompression( IntPtr  hDoc) ;

/// <summary>
/// Compression as a raw int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#206"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetCompression( IntPtr  hDoc , int compression) ;

/// <summary>
/// Returns the flag as an int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#207"), SuppressUnmanagedCodeSecurity]
public static extern int VpeGetEmbedAllFonts( IntPtr  hDoc) ;

/// <summary>
/// yes_no int flag.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#208"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetEmbedAllFonts( IntPtr  hDoc , int yes_no) ;

/// <summary>
/// Returns the flag as an int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#209"), SuppressUnmanagedCodeSecurity]
public static extern int VpeGetSubsetAllFonts( IntPtr  hDoc) ;

/// <summary>
/// yes_no int flag.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#210"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetSubsetAllFonts( IntPtr  hDoc , int yes_no) ;

/// <summary>
/// Two ANSI strings and two int flags; a null subst_font_name arrives as a null pointer.
/// VpeSetFontControlU sends the names as UTF-16.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#211"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetFontControl( IntPtr  hDoc  , String  font_name , String  subst_font_name ,  int  do_embed , int do_subset) ;

/// <summary>
/// Takes only the handle and no arguments.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#212"), SuppressUnmanagedCodeSecurity]
public static extern void VpeResetFontControl( IntPtr  hDoc ) ;

/// <summary>
/// Returns the protection flags as one int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#213"), SuppressUnmanagedCodeSecurity]
public static extern int VpeGetProtection( IntPtr  hDoc ) ;

/// <summary>
/// protection_flags is a single int, so several flag values are combined with | before the call.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#214"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetProtection( IntPtr  hDoc , int protection_flags ) ;

/// <summary>
/// Returns the encryption type int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#215"), SuppressUnmanagedCodeSecurity]
public static extern int VpeGetEncryption( IntPtr  hDoc ) ;

/// <summary>
/// enc_type as a raw int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#216"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetEncryption( IntPtr  hDoc , int enc_type ) ;

/// <summary>
/// Returns the key length as an int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#217"), SuppressUnmanagedCodeSecurity]
public static extern int VpeGetEncryptionKeyLength( IntPtr  hDoc ) ;

/// <summary>
/// key_length as a plain int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#218"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetEncryptionKeyLength( IntPtr  hDoc , int key_length ) ;

/// <summary>
/// The password goes as ANSI text; VpeSetUserPasswordU is the UTF-16 form.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#219"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetUserPassword( IntPtr  hDoc , String  user_password ) ;

/// <summary>
/// Same ANSI marshaling as VpeSetUserPassword; VpeSetOwnerPasswordU is the UTF-16 form.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#220"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetOwnerPassword( IntPtr  hDoc , String  owner_password ) ;

/// <summary>
/// ANSI string; VpeSetAuthorU is the UTF-16 form.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#221"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetAuthor( IntPtr  hDoc , String  author ) ;

/// <summary>
/// ANSI string; VpeSetTitleU is the UTF-16 form.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#222"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetTitle( IntPtr  hDoc , String  title ) ;

/// <summary>
/// ANSI string; VpeSetSubjectU is the UTF-16 form.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#223"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetSubject( IntPtr  hDoc , String  subject ) ;

/// <summary>
/// ANSI string; VpeSetKeywordsU is the UTF-16 form.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#224"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetKeywords( IntPtr  hDoc , String  keywords ) ;

/// <summary>
/// ANSI string; VpeSetCreatorU is the UTF-16 form.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#225"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetCreator( IntPtr  hDoc , String  creator ) ;

/// <summary>
/// yes_no int flag.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#226"), SuppressUnmanagedCodeSecurity]
public static extern void VpeEnableMultiThreading( IntPtr  hDoc , int yes_no ) ;

/// <summary>
/// Returns the version as an int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#227"), SuppressUnmanagedCodeSecurity]
public static extern int VpeGetPDFVersion( IntPtr  hDoc ) ;

/// <summary>
/// version as a raw int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#228"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetPDFVersion( IntPtr  hDoc , int version ) ;

/// <summary>
/// bkm_type int, then four doubles named left, top, right and bottom, a different naming from the
/// x, y, x2, y2 calls, and a double zoom_factor, all passed by value in that order.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#229"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetBookmarkDestination( IntPtr  hDoc , int bkm_type , double left , double top , double right , double bottom , double zoom_factor ) ;

/// <summary>
/// Returns the style int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#230"), SuppressUnmanagedCodeSecurity]
public static extern int VpeGetBookmarkStyle( IntPtr  hDoc ) ;

/// <summary>
/// style as a raw int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#231"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetBookmarkStyle( IntPtr  hDoc , int style ) ;

/// <summary>
/// Returns the color int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#232"), SuppressUnmanagedCodeSecurity]
public static extern int VpeGetBookmarkColor( IntPtr  hDoc ) ;

/// <summary>
/// color as a raw int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#233"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetBookmarkColor( IntPtr  hDoc , int color ) ;

/// <summary>
/// parent has the same IntPtr type this call returns, so results can be passed back in as parents
/// to build nested entries. title is ANSI; VpeAddBookmarkU sends it as UTF-16.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#234"), SuppressUnmanagedCodeSecurity]
public static extern IntPtr  VpeAddBookmark( IntPtr  hDoc , IntPtr  parent , String  title ) ;

/// <summary>
/// Three ints in, one int out, bound to ordinal 235.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#235"), SuppressUnmanagedCodeSecurity]
public static extern int VpeExtIntDA( IntPtr  hDoc , int i , int s ) ;

/// <summary>
/// on_off int flag; convert a C# bool to 1 or 0.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#236"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetPictureCache( IntPtr  hDoc , int on_off ) ;

/// <summary>
/// Returns the flag as an int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#237"), SuppressUnmanagedCodeSecurity]
public static extern int VpeGetPictureCache( IntPtr  hDoc ) ;

/// <summary>
/// on_off int flag.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#238"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetPictureX2YResolution( IntPtr  hDoc , int on_off ) ;

/// <summary>
/// Returns the flag as an int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#239"), SuppressUnmanagedCodeSecurity]
public static extern int VpeGetPictureX2YResolution( IntPtr  hDoc ) ;

/// <summary>
/// on_off int flag.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#240"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetPictureBestFit( IntPtr  hDoc , int on_off ) ;

/// <summary>
/// Returns the flag as an int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#241"), SuppressUnmanagedCodeSecurity]
public static extern int VpeGetPictureBestFit( IntPtr  hDoc ) ;

/// <summary>
/// on_off int flag.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#242"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetPictureEmbedInDoc( IntPtr  hDoc , int on_off ) ;

/// <summary>
/// Returns the flag as an int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#243"), SuppressUnmanagedCodeSecurity]
public static extern int VpeGetPictureEmbedInDoc( IntPtr  hDoc ) ;

/// <summary>
/// on_off int flag.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#244"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetPictureDrawExact( IntPtr  hDoc , int on_off ) ;

/// <summary>
/// Returns the flag as an int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#245"), SuppressUnmanagedCodeSecurity]
public static extern int VpeGetPictureDrawExact( IntPtr  hDoc ) ;

/// <summary>
/// on_off int flag.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#246"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetPictureKeepAspect( IntPtr  hDoc , int on_off ) ;

/// <summary>
/// Returns the flag as an int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#247"), SuppressUnmanagedCodeSecurity]
public static extern int VpeGetPictureKeepAspect( IntPtr  hDoc ) ;

/// <summary>
/// Two separate ints, dpix and dpiy, so horizontal and vertical values can differ.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#248"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetPictureDefaultDPI( IntPtr  hDoc , int dpix , int dpiy ) ;

/// <summary>
/// Radius as a double passed by value.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#249"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetCornerRadius( IntPtr  hDoc , double radius ) ;

/// <summary>
/// Returns the radius as a double.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#250"), SuppressUnmanagedCodeSecurity]
public static extern double VpeGetCornerRadius( IntPtr  hDoc ) ;

/// <summary>
/// A double factor; the managed side applies it to nothing, so every coordinate double in this
/// class reaches native code unscaled.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#251"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetUnitTransformation( IntPtr  hDoc , double factor ) ;

/// <summary>
/// Returns the factor as a double.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#252"), SuppressUnmanagedCodeSecurity]
public static extern double VpeGetUnitTransformation( IntPtr  hDoc ) ;

/// <summary>
/// on_off int flag.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#253"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetBkgGradientTriColor( IntPtr  hDoc , int on_off ) ;

/// <summary>
/// Returns the flag as an int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#254"), SuppressUnmanagedCodeSecurity]
public static extern int VpeGetBkgGradientTriColor( IntPtr  hDoc ) ;

/// <summary>
/// color_middle as a raw int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#255"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetBkgGradientMiddleColor( IntPtr  hDoc , int color_middle ) ;

/// <summary>
/// Returns the middle color int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#256"), SuppressUnmanagedCodeSecurity]
public static extern int VpeGetBkgGradientMiddleColor( IntPtr  hDoc ) ;

/// <summary>
/// position as a plain int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#257"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetBkgGradientMiddleColorPosition( IntPtr  hDoc , int position ) ;

/// <summary>
/// Returns the position int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#258"), SuppressUnmanagedCodeSecurity]
public static extern int VpeGetBkgGradientMiddleColorPosition( IntPtr  hDoc ) ;

/// <summary>
/// callback is a delegate of type VPE_MSG_CALLBACK, turned into a native function pointer for this
/// call. The marshaler does not keep the delegate alive afterwards, so if native code keeps the
/// pointer and calls it later, the caller must hold a reference to the delegate, for example in a
/// field, for as long as it may be called; otherwise the garbage collector can reclaim it.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#259"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetMsgCallback( IntPtr  hDoc , VPE_MSG_CALLBACK  callback ) ;

/// <summary>
/// Two ANSI font names, original first; VpeSetFontSubstitutionU is the UTF-16 form.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#260"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetFontSubstitution( IntPtr  hDoc , String  original_font , String  subst_font ) ;

/// <summary>
/// Takes only the handle.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#261"), SuppressUnmanagedCodeSecurity]
public static extern void VpePurgeFontSubstitution( IntPtr  hDoc ) ;

/// <summary>
/// Returns an IntPtr of the type the hTextBlock parameters below take; text is ANSI, with
/// VpeCreateTextBlockU as the UTF-16 form. Nothing wraps the handle, so VpeTextBlockRelease is the
/// declaration that takes it back.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#262"), SuppressUnmanagedCodeSecurity]
public static extern IntPtr  VpeCreateTextBlock( IntPtr  hDoc , String  text ) ;

/// <summary>
/// First of the calls keyed on hTextBlock instead of hDoc; returns an int, so test it against 0.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#263"), SuppressUnmanagedCodeSecurity]
public static extern int VpeTextBlockHasText( IntPtr  hTextBlock ) ;

/// <summary>
/// Returns the width as a double.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#264"), SuppressUnmanagedCodeSecurity]
public static extern double VpeTextBlockGetWidth( IntPtr  hTextBlock ) ;

/// <summary>
/// width as a double passed by value.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#265"), SuppressUnmanagedCodeSecurity]
public static extern void VpeTextBlockSetWidth( IntPtr  hTextBlock , double width ) ;

/// <summary>
/// Returns the height as a double.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#266"), SuppressUnmanagedCodeSecurity]
public static extern double VpeTextBlockGetHeight( IntPtr  hTextBlock ) ;

/// <summary>
/// Returns the line count as an int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#267"), SuppressUnmanagedCodeSecurity]
public static extern int VpeTextBlockGetLineCount( IntPtr  hTextBlock ) ;

/// <summary>
/// nFirstLine and nLineCount are ints naming a range of lines; the height comes back as a double.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#268"), SuppressUnmanagedCodeSecurity]
public static extern double VpeTextBlockGetRangeHeight( IntPtr  hTextBlock , int nFirstLine , int nLineCount ) ;

/// <summary>
/// Takes only the text block handle.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#269"), SuppressUnmanagedCodeSecurity]
public static extern void VpeTextBlockReset( IntPtr  hTextBlock ) ;

/// <summary>
/// The handle is passed by value, so the caller's IntPtr is unchanged after this call and must not
/// be passed to the other text block calls afterwards.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#270"), SuppressUnmanagedCodeSecurity]
public static extern void VpeTextBlockRelease( IntPtr  hTextBlock ) ;

/// <summary>
/// Takes both hDoc and hTextBlock, a Left, Top position as doubles and an int nLineCount, and
/// returns a double.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#271"), SuppressUnmanagedCodeSecurity]
public static extern double VpeWriteTextBlock( IntPtr  hDoc , IntPtr  hTextBlock , double Left , double Top , int nLineCount ) ;

/// <summary>
/// Same two handles and line count as VpeWriteTextBlock, without a position.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#272"), SuppressUnmanagedCodeSecurity]
public static extern double VpeRenderTextBlock( IntPtr  hDoc , IntPtr  hTextBlock , int nLineCount ) ;

/// <summary>
/// ANSI text, a double width and an int mode in, an int out; VpeComputeSingleLineCharsU is the
/// UTF-16 form.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#273"), SuppressUnmanagedCodeSecurity]
public static extern int VpeComputeSingleLineChars( IntPtr  hDoc , String  text  , double width  , int  mode ) ;

/// <summary>
/// Same parameter shape as VpeLicense, bound to ordinal 274; each string arrives as a
/// null-terminated pointer, or as null for a null string.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#274"), SuppressUnmanagedCodeSecurity]
public static extern void VpeLicenseU( IntPtr  hDoc , String  serial1 , String  serial2 ) ;

/// <summary>
/// CharSet.Unicode sends title as UTF-16 with no code-page conversion, so characters outside the
/// system code page keep their values. Returns the same kind of IntPtr as VpeOpenDoc.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#275", CharSet=CharSet.Unicode), SuppressUnmanagedCodeSecurity]
public static extern IntPtr  VpeOpenDocU( IntPtr  hWndParent , String  title, int flags) ;

/// <summary>
/// UTF-16 form of VpeOpenDocFile; both strings go without conversion.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#276", CharSet=CharSet.Unicode), SuppressUnmanagedCodeSecurity]
public static extern IntPtr  VpeOpenDocFileU( IntPtr  hWndParent , String  file_name , String  title, int flags) ;

/// <summary>
/// UTF-16 form of VpeBarcode; a null add_code still arrives as a null pointer.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#277", CharSet=CharSet.Unicode), SuppressUnmanagedCodeSecurity]
public static extern void VpeBarcodeU( IntPtr  hDoc  , double x , double y , double x2 , double y2, int code_type , String   code, String   add_code ) ;

/// <summary>
/// UTF-16 counterpart of VpeGetPictureTypes; the same Capacity and size rule applies to the
/// StringBuilder.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#278", CharSet=CharSet.Unicode), SuppressUnmanagedCodeSecurity]
public static extern void VpeGetPictureTypesU( IntPtr  hDoc  , [MarshalAs(UnmanagedType.LPTStr), Out] StringBuilder  s, int size ) ;

/// <summary>
/// UTF-16 form of VpePicture, returning a double.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#279", CharSet=CharSet.Unicode), SuppressUnmanagedCodeSecurity]
public static extern double VpePictureU( IntPtr  hDoc  , double x , double y , double x2 , double y2 , String   file_name ) ;

/// <summary>
/// UTF-16 form of VpeSetFont.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#280", CharSet=CharSet.Unicode), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetFontU( IntPtr  hDoc , String  name, int size) ;

/// <summary>
/// UTF-16 form of VpeSelectFont.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#281", CharSet=CharSet.Unicode), SuppressUnmanagedCodeSecurity]
public static extern void VpeSelectFontU( IntPtr  hDoc , String  name, int size) ;

/// <summary>
/// UTF-16 form of VpeSetFontName.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#282", CharSet=CharSet.Unicode), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetFontNameU( IntPtr  hDoc , String  name) ;

/// <summary>
/// UTF-16 form of VpePrint, returning a double.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#283", CharSet=CharSet.Unicode), SuppressUnmanagedCodeSecurity]
public static extern double VpePrintU( IntPtr  hDoc  , double x , double y , String   s ) ;

/// <summary>
/// UTF-16 form of VpePrintBox.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#284", CharSet=CharSet.Unicode), SuppressUnmanagedCodeSecurity]
public static extern double VpePrintBoxU( IntPtr  hDoc  , double x , double y , String   s ) ;

/// <summary>
/// UTF-16 form of VpeWrite.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#285", CharSet=CharSet.Unicode), SuppressUnmanagedCodeSecurity]
public static extern double VpeWriteU( IntPtr  hDoc  , double x , double y , double x2 , double y2 , String   s ) ;

/// <summary>
/// UTF-16 form of VpeWriteBox.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#286", CharSet=CharSet.Unicode), SuppressUnmanagedCodeSecurity]
public static extern double VpeWriteBoxU( IntPtr  hDoc  , double x , double y , double x2 , double y2 , String   s ) ;

/// <summary>
/// UTF-16 form of VpeDefineHeader.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#287", CharSet=CharSet.Unicode), SuppressUnmanagedCodeSecurity]
public static extern void VpeDefineHeaderU( IntPtr  hDoc  , double x , double y , double x2 , double y2 , String   s ) ;

/// <summary>
/// UTF-16 form of VpeDefineFooter.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#288", CharSet=CharSet.Unicode), SuppressUnmanagedCodeSecurity]
public static extern void VpeDefineFooterU( IntPtr  hDoc  , double x , double y , double x2 , double y2 , String   s ) ;

/// <summary>
/// UTF-16 file name, int result, mirroring VpeWriteDoc.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#289", CharSet=CharSet.Unicode), SuppressUnmanagedCodeSecurity]
public static extern int VpeWriteDocU( IntPtr  hDoc  , String  file_name ) ;

/// <summary>
/// UTF-16 file name, int result, mirroring VpeReadDoc.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#290", CharSet=CharSet.Unicode), SuppressUnmanagedCodeSecurity]
public static extern int VpeReadDocU( IntPtr  hDoc  , String  file_name ) ;

/// <summary>
/// UTF-16 form of VpeRenderPrint, returning an int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#291", CharSet=CharSet.Unicode), SuppressUnmanagedCodeSecurity]
public static extern int VpeRenderPrintU( IntPtr  hDoc  , double x , double y , String   s ) ;

/// <summary>
/// UTF-16 form of VpeRenderPrintBox.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#292", CharSet=CharSet.Unicode), SuppressUnmanagedCodeSecurity]
public static extern int VpeRenderPrintBoxU( IntPtr  hDoc  , double x , double y , String   s ) ;

/// <summary>
/// UTF-16 form of VpeRenderWrite.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#293", CharSet=CharSet.Unicode), SuppressUnmanagedCodeSecurity]
public static extern int VpeRenderWriteU( IntPtr  hDoc  , double x , double y , double x2 , double y2 , String   s ) ; 

/// <summary>
/// UTF-16 form of VpeRenderWriteBox.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#294", CharSet=CharSet.Unicode), SuppressUnmanagedCodeSecurity]
public static extern int VpeRenderWriteBoxU( IntPtr  hDoc  , double x , double y , double x2 , double y2 , String   s ) ;

/// <summary>
/// UTF-16 form of VpeRenderPicture.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#295", CharSet=CharSet.Unicode), SuppressUnmanagedCodeSecurity]
public static extern void VpeRenderPictureU( IntPtr  hDoc  , double width , double height , String  file_name ) ;

/// <summary>
/// UTF-16 form of VpeGetPicturePageCount.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#296", CharSet=CharSet.Unicode), SuppressUnmanagedCodeSecurity]
public static extern int VpeGetPicturePageCountU( IntPtr  hDoc  , String  file_name ) ;

/// <summary>
/// UTF-16 counterpart of VpeGetFontName; size is again by ref and must be assigned before the call.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#297", CharSet=CharSet.Unicode), SuppressUnmanagedCodeSecurity]
public static extern void VpeGetFontNameU( IntPtr  hDoc , [MarshalAs(UnmanagedType.LPTStr), Out] StringBuilder value , ref uint size ) ;

/// <summary>
/// UTF-16 form of VpeSetFontControl.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#298", CharSet=CharSet.Unicode), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetFontControlU( IntPtr  hDoc , String font_name , String  subst_font_name , int do_embed , int do_subset) ;

/// <summary>
/// UTF-16 form of VpeSetUserPassword.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#299", CharSet=CharSet.Unicode), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetUserPasswordU( IntPtr  hDoc , String  user_password ) ;

/// <summary>
/// UTF-16 form of VpeSetOwnerPassword.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#300", CharSet=CharSet.Unicode), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetOwnerPasswordU( IntPtr  hDoc , String  owner_password ) ;

/// <summary>
/// UTF-16 form of VpeSetAuthor.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#301", CharSet=CharSet.Unicode), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetAuthorU( IntPtr  hDoc , String  author ) ;

/// <summary>
/// UTF-16 form of VpeSetTitle.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#302", CharSet=CharSet.Unicode), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetTitleU( IntPtr  hDoc , String  title ) ;

/// <summary>
/// UTF-16 form of VpeSetSubject.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#303", CharSet=CharSet.Unicode), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetSubjectU( IntPtr  hDoc , String  subject ) ;

/// <summary>
/// UTF-16 form of VpeSetKeywords.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#304", CharSet=CharSet.Unicode), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetKeywordsU( IntPtr  hDoc , String  keywords ) ;

/// <summary>
/// UTF-16 form of VpeSetCreator.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#305", CharSet=CharSet.Unicode), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetCreatorU( IntPtr  hDoc , String  creator ) ;

/// <summary>
/// UTF-16 form of VpeAddBookmark; the result can again be passed as parent.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#306", CharSet=CharSet.Unicode), SuppressUnmanagedCodeSecurity]
public static extern IntPtr  VpeAddBookmarkU( IntPtr  hDoc , IntPtr  parent , String  title ) ;

/// <summary>
/// UTF-16 form of VpeSetFontSubstitution.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#307", CharSet=CharSet.Unicode), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetFontSubstitutionU( IntPtr  hDoc , String  original_font , String  subst_font ) ;

/// <summary>
/// UTF-16 form of VpeCreateTextBlock; the returned handle is of the same kind.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#308", CharSet=CharSet.Unicode), SuppressUnmanagedCodeSecurity]
public static extern IntPtr  VpeCreateTextBlockU( IntPtr  hDoc , String  text ) ;

/// <summary>
/// UTF-16 form of VpeComputeSingleLineChars.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#309", CharSet=CharSet.Unicode), SuppressUnmanagedCodeSecurity]
public static extern int VpeComputeSingleLineCharsU( IntPtr  hDoc , String  text  , double width  , int  mode ) ;

/////////////////////////////////////////////
// Print Setup Functions 
/////////////////////////////////////////////

[DllImport("vpei3273.dll", EntryPoint="#310"), SuppressUnmanagedCodeSecurity]
public static extern IntPtr VpeGetWindowHandle( IntPtr  hDoc ) ;

/// <summary>
/// Same shape as VpeGetWindowHandle, hDoc in and an IntPtr out, but bound to ordinal 311.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#311"), SuppressUnmanagedCodeSecurity]
public static extern IntPtr VpeWindowHandle( IntPtr  hDoc ) ;

/// <summary>
/// enabled is an int flag.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#312"), SuppressUnmanagedCodeSecurity]
public static extern void VpeEnablePrintSetupDialog( IntPtr  hDoc , int enabled) ;

/// <summary>
/// in_foreground is an int flag.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#313"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetGridMode( IntPtr  hDoc , int in_foreground) ;

/// <summary>
/// yes_no int flag.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#314"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetGridVisible( IntPtr  hDoc , int yes_no) ;

/// <summary>
/// enabled int flag.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#315"), SuppressUnmanagedCodeSecurity]
public static extern void VpeEnableMailButton( IntPtr  hDoc , int enabled) ;

/// <summary>
/// enabled int flag.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#316"), SuppressUnmanagedCodeSecurity]
public static extern void VpeEnableCloseButton( IntPtr  hDoc , int enabled) ;

/// <summary>
/// enabled int flag.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#317"), SuppressUnmanagedCodeSecurity]
public static extern void VpeEnableHelpRouting( IntPtr  hDoc , int enabled) ;

/// <summary>
/// yes_no int flag.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#318"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetPreviewWithScrollers( IntPtr  hDoc , int yes_no) ;

/// <summary>
/// on_off int flag.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#319"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetPaperView( IntPtr  hDoc , int on_off) ;

/// <summary>
/// Scale as a double; VpeSetScalePercent below takes an int instead.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#320"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetScale( IntPtr  hDoc , double scale) ;

/// <summary>
/// Returns the scale as a double.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#321"), SuppressUnmanagedCodeSecurity]
public static extern double VpeGetScale( IntPtr  hDoc ) ;

/// <summary>
/// Percent as an int, so it cannot carry a fraction.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#322"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetScalePercent( IntPtr  hDoc , int scale) ;

/// <summary>
/// Returns the percent as an int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#323"), SuppressUnmanagedCodeSecurity]
public static extern int VpeGetScalePercent( IntPtr  hDoc ) ;

/// <summary>
/// rulers_measure as a raw int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#324"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetRulersMeasure( IntPtr  hDoc , int rulers_measure) ;

/// <summary>
/// ANSI file name plus int dialog_control, int result; VpeSetupPrinterU sends the name as UTF-16.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#325"), SuppressUnmanagedCodeSecurity]
public static extern int VpeSetupPrinter( IntPtr  hDoc , String file_name, int dialog_control ) ;

/// <summary>
/// flags as one int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#326"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetPrintOptions( IntPtr  hDoc , int flags) ;

/// <summary>
/// with_setup is an int flag.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#327"), SuppressUnmanagedCodeSecurity]
public static extern void VpePrintDoc( IntPtr  hDoc , int with_setup) ;

/// <summary>
/// Returns an int; test it against 0.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#328"), SuppressUnmanagedCodeSecurity]
public static extern int VpeIsPrinting( IntPtr  hDoc ) ;

/// <summary>
/// rc is passed by ref, so native code gets a pointer to the caller's RECT and may write it back;
/// that struct's field layout must match what native code reads. show_hide is an int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#329"), SuppressUnmanagedCodeSecurity]
public static extern void VpePreviewDoc( IntPtr  hDoc , ref RECT  rc , int show_hide ) ;

/// <summary>
/// Takes the rectangle as four ints by value where VpePreviewDoc takes a RECT by reference;
/// show_hide is the same int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#330"), SuppressUnmanagedCodeSecurity]
public static extern void VpePreviewDocSP( IntPtr  hDoc , int x , int y , int x2 , int y2, int show_hide ) ;

/// <summary>
/// width and height are ints here, unlike the double sizes elsewhere; parent_window is an IntPtr
/// passed unchanged.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#331"), SuppressUnmanagedCodeSecurity]
public static extern void VpeCenterPreview( IntPtr  hDoc , int width , int height , IntPtr parent_window ) ;

/// <summary>
/// Takes only the handle.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#332"), SuppressUnmanagedCodeSecurity]
public static extern void VpeBringPreviewToTop( IntPtr  hDoc ) ;

/// <summary>
/// Takes only the handle.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#333"), SuppressUnmanagedCodeSecurity]
public static extern void VpeRefreshDoc( IntPtr  hDoc ) ;

/// <summary>
/// hDIB is a raw IntPtr; the declaration neither copies nor frees what it points to, so ownership
/// stays with the caller.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#334"), SuppressUnmanagedCodeSecurity]
public static extern double VpePictureDIB( IntPtr  hDoc  , double x , double y , double x2 , double y2 , IntPtr  hDIB ) ;

/// <summary>
/// hInstance as an IntPtr plus an int res_id; returns a double like VpePicture.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#335"), SuppressUnmanagedCodeSecurity]
public static extern double VpePictureResID( IntPtr  hDoc  , double x , double y , double x2 , double y2 , IntPtr  hInstance , int res_id ) ;

/// <summary>
/// res_name is ANSI; VpePictureResNameU sends it as UTF-16.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#336"), SuppressUnmanagedCodeSecurity]
public static extern double VpePictureResName( IntPtr  hDoc  , double x , double y , double x2 , double y2 , IntPtr  hInstance , String  res_name ) ;

/// <summary>
/// mode as a raw int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#337"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetPrintPosMode( IntPtr  hDoc , int mode ) ;

/// <summary>
/// on_off int flag.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#338"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetPageScrollerTracking( IntPtr  hDoc , int on_off ) ;

/// <summary>
/// ANSI text; VpeWriteStatusbarU sends it as UTF-16.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#339"), SuppressUnmanagedCodeSecurity]
public static extern void VpeWriteStatusbar( IntPtr  hDoc , String  text ) ;

/// <summary>
/// Takes only the handle.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#340"), SuppressUnmanagedCodeSecurity]
public static extern void VpeOpenProgressBar( IntPtr  hDoc ) ;

/// <summary>
/// percent as an int, so 50 means a whole number and fractions cannot be passed.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#341"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetProgressBar( IntPtr  hDoc , int percent ) ;

/// <summary>
/// Takes only the handle.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#342"), SuppressUnmanagedCodeSecurity]
public static extern void VpeCloseProgressBar( IntPtr  hDoc ) ;

/// <summary>
/// Width, height and a raw hDIB IntPtr; ownership of the pointer stays with the caller.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#343"), SuppressUnmanagedCodeSecurity]
public static extern void VpeRenderPictureDIB( IntPtr  hDoc  , double width , double height , IntPtr  hDIB ) ;

/// <summary>
/// Width, height, hInstance and an int res_id.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#344"), SuppressUnmanagedCodeSecurity]
public static extern void VpeRenderPictureResID( IntPtr  hDoc  , double width , double height , IntPtr  hInstance , int res_id ) ;

/// <summary>
/// ANSI res_name; VpeRenderPictureResNameU is the UTF-16 form.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#345"), SuppressUnmanagedCodeSecurity]
public static extern void VpeRenderPictureResName( IntPtr  hDoc  , double width , double height , IntPtr  hInstance , String  res_name ) ;

/// <summary>
/// ANSI device name, int result; VpeSetDeviceU sends the name as UTF-16.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#346"), SuppressUnmanagedCodeSecurity]
public static extern int VpeSetDevice( IntPtr  hDoc , String  device ) ;

///////////////////////////////////////
// Device Related Functions 
///////////////////////////////////////

[DllImport("vpei3273.dll", EntryPoint="#347"), SuppressUnmanagedCodeSecurity]
public static extern void VpeGetDevice( IntPtr  hDoc , [MarshalAs(UnmanagedType.LPTStr), Out] StringBuilder device, int size ) ;

/// <summary>
/// Returns an int; by signature it pairs with the int index that VpeGetDevEntry takes.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#348"), SuppressUnmanagedCodeSecurity]
public static extern int VpeDevEnum( IntPtr  hDoc) ;

/// <summary>
/// An int index plus an [Out] StringBuilder with a separate int size, so Capacity and size must
/// agree as with the other buffer calls.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#349"), SuppressUnmanagedCodeSecurity]
public static extern void VpeGetDevEntry( IntPtr  hDoc , int index , [MarshalAs(UnmanagedType.LPTStr), Out] StringBuilder device , int size ) ;

/// <summary>
/// Returns an int even though it is a setter.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#350"), SuppressUnmanagedCodeSecurity]
public static extern int VpeSetDevOrientation( IntPtr  hDoc , int orientation) ;

/// <summary>
/// Returns the orientation int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#351"), SuppressUnmanagedCodeSecurity]
public static extern int VpeGetDevOrientation( IntPtr  hDoc) ;

/// <summary>
/// format as a raw int; returns an int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#352"), SuppressUnmanagedCodeSecurity]
public static extern int VpeSetDevPaperFormat( IntPtr  hDoc , int format) ;

/// <summary>
/// Returns the format int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#353"), SuppressUnmanagedCodeSecurity]
public static extern int VpeGetDevPaperFormat( IntPtr  hDoc) ;

/// <summary>
/// Width as a double; returns an int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#354"), SuppressUnmanagedCodeSecurity]
public static extern int VpeSetDevPaperWidth( IntPtr  hDoc , double width) ;

/// <summary>
/// Returns the width as a double.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#355"), SuppressUnmanagedCodeSecurity]
public static extern double VpeGetDevPaperWidth( IntPtr  hDoc) ;

/// <summary>
/// Height as a double; returns an int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#356"), SuppressUnmanagedCodeSecurity]
public static extern int VpeSetDevPaperHeight( IntPtr  hDoc , double height) ;

/// <summary>
/// Returns the height as a double.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#357"), SuppressUnmanagedCodeSecurity]
public static extern double VpeGetDevPaperHeight( IntPtr  hDoc) ;

/// <summary>
/// scale as an int; returns an int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#358"), SuppressUnmanagedCodeSecurity]
public static extern int VpeSetDevScalePercent( IntPtr  hDoc , int scale) ;

/// <summary>
/// Returns the scale int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#359"), SuppressUnmanagedCodeSecurity]
public static extern int VpeGetDevScalePercent( IntPtr  hDoc) ;

/// <summary>
/// quality as a raw int; returns an int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#360"), SuppressUnmanagedCodeSecurity]
public static extern int VpeSetDevPrintQuality( IntPtr  hDoc , int quality) ;

/// <summary>
/// Returns the quality int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#361"), SuppressUnmanagedCodeSecurity]
public static extern int VpeGetDevPrintQuality( IntPtr  hDoc) ;

/// <summary>
/// yres as an int; returns an int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#362"), SuppressUnmanagedCodeSecurity]
public static extern int VpeSetDevYResolution( IntPtr  hDoc , int yres) ;

/// <summary>
/// Returns the resolution int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#363"), SuppressUnmanagedCodeSecurity]
public static extern int VpeGetDevYResolution( IntPtr  hDoc) ;

/// <summary>
/// color as a raw int; returns an int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#364"), SuppressUnmanagedCodeSecurity]
public static extern int VpeSetDevColor( IntPtr  hDoc , int color) ;

/// <summary>
/// Returns the color int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#365"), SuppressUnmanagedCodeSecurity]
public static extern int VpeGetDevColor( IntPtr  hDoc) ;

/// <summary>
/// duplex as a raw int; returns an int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#366"), SuppressUnmanagedCodeSecurity]
public static extern int VpeSetDevDuplex( IntPtr  hDoc , int duplex) ;

/// <summary>
/// Returns the duplex int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#367"), SuppressUnmanagedCodeSecurity]
public static extern int VpeGetDevDuplex( IntPtr  hDoc) ;

/// <summary>
/// option as a raw int; returns an int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#368"), SuppressUnmanagedCodeSecurity]
public static extern int VpeSetDevTTOption( IntPtr  hDoc , int option) ;

/// <summary>
/// Returns the option int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#369"), SuppressUnmanagedCodeSecurity]
public static extern int VpeGetDevTTOption( IntPtr  hDoc ) ;

/// <summary>
/// Returns an int; by signature it pairs with the int index of VpeGetDevPaperBinName and
/// VpeGetDevPaperBinID.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#370"), SuppressUnmanagedCodeSecurity]
public static extern int VpeDevEnumPaperBins( IntPtr  hDoc ) ;

/// <summary>
/// Index plus an [Out] StringBuilder with separate int size.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#371"), SuppressUnmanagedCodeSecurity]
public static extern void VpeGetDevPaperBinName( IntPtr  hDoc , int index , [MarshalAs(UnmanagedType.LPTStr), Out] StringBuilder bin_name , int size ) ;

/// <summary>
/// Index in, int out.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#372"), SuppressUnmanagedCodeSecurity]
public static extern int VpeGetDevPaperBinID( IntPtr  hDoc , int index ) ;

/// <summary>
/// bin_id as an int; returns an int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#373"), SuppressUnmanagedCodeSecurity]
public static extern int VpeSetDevPaperBin( IntPtr  hDoc , int bin_id) ;

/// <summary>
/// Returns the bin id as an int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#374"), SuppressUnmanagedCodeSecurity]
public static extern int VpeGetDevPaperBin( IntPtr  hDoc ) ;

/// <summary>
/// copies as a plain int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#375"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetDevCopies( IntPtr  hDoc , int copies) ;

/// <summary>
/// Returns the copies int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#376"), SuppressUnmanagedCodeSecurity]
public static extern int VpeGetDevCopies( IntPtr  hDoc ) ;

/// <summary>
/// collate as an int flag.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#377"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetDevCollate( IntPtr  hDoc , int collate ) ;

/// <summary>
/// Returns the collate flag as an int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#378"), SuppressUnmanagedCodeSecurity]
public static extern int VpeGetDevCollate(IntPtr hDoc ) ;

/// <summary>
/// Returns a double.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#379"), SuppressUnmanagedCodeSecurity]
public static extern double VpeGetDevPrinterOffsetX(IntPtr hDoc ) ;

/// <summary>
/// Returns a double.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#380"), SuppressUnmanagedCodeSecurity]
public static extern double VpeGetDevPrinterOffsetY(IntPtr hDoc ) ;

/// <summary>
/// Returns a double.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#381"), SuppressUnmanagedCodeSecurity]
public static extern double VpeGetDevPhysPageWidth(IntPtr hDoc ) ;

/// <summary>
/// Returns a double.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#382"), SuppressUnmanagedCodeSecurity]
public static extern double VpeGetDevPhysPageHeight(IntPtr hDoc ) ;

/// <summary>
/// Returns a double.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#383"), SuppressUnmanagedCodeSecurity]
public static extern double VpeGetDevPrintableWidth(IntPtr hDoc ) ;

/// <summary>
/// Returns a double.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#384"), SuppressUnmanagedCodeSecurity]
public static extern double VpeGetDevPrintableHeight(IntPtr hDoc ) ;

/// <summary>
/// from_page as an int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#385"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetDevFromPage( IntPtr  hDoc , int from_page) ;

/// <summary>
/// Returns the from page int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#386"), SuppressUnmanagedCodeSecurity]
public static extern int VpeGetDevFromPage( IntPtr  hDoc) ;

/// <summary>
/// to_page as an int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#387"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetDevToPage( IntPtr  hDoc , int to_page) ;

/// <summary>
/// Returns the to page int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#388"), SuppressUnmanagedCodeSecurity]
public static extern int VpeGetDevToPage( IntPtr  hDoc ) ;

/// <summary>
/// to_file as an int flag.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#389"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetDevToFile( IntPtr  hDoc , int to_file) ;

/// <summary>
/// Returns the flag as an int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#390"), SuppressUnmanagedCodeSecurity]
public static extern int VpeGetDevToFile( IntPtr  hDoc ) ;

/// <summary>
/// ANSI file name; VpeSetDevFileNameU is the UTF-16 form.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#391"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetDevFileName( IntPtr  hDoc , String  file_name) ;

/// <summary>
/// [Out] StringBuilder with a separate int size.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#392"), SuppressUnmanagedCodeSecurity]
public static extern void VpeGetDevFileName( IntPtr  hDoc , [MarshalAs(UnmanagedType.LPTStr), Out] StringBuilder file_name ,  int size ) ;

/// <summary>
/// ANSI job name; VpeSetDevJobNameU is the UTF-16 form.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#393"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetDevJobName( IntPtr  hDoc , String  job_name ) ;

/// <summary>
/// Unlike its neighbours this StringBuilder has no [Out] attribute, so the marshaler uses the
/// StringBuilder default of copying both ways: the builder's current text goes into the native
/// buffer before the call and the buffer comes back afterwards.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#394"), SuppressUnmanagedCodeSecurity]
public static extern void VpeGetDevJobName( IntPtr  hDoc , [MarshalAs(UnmanagedType.LPTStr)] StringBuilder job_name,  int size ) ;

/// <summary>
/// data goes as an ANSI string while size is a separate int. If size is meant as a byte count, it
/// can differ from data.Length: a string of 3 characters that each take 2 bytes in a double-byte
/// code page becomes 6 bytes.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#395"), SuppressUnmanagedCodeSecurity]
public static extern int VpeDevSendData( IntPtr  hDoc  , String  data , int size ) ;

/// <summary>
/// ANSI file name, int result; VpeReadPrinterSetupU is the UTF-16 form.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#396"), SuppressUnmanagedCodeSecurity]
public static extern int VpeReadPrinterSetup( IntPtr  hDoc  , String  file_name ) ;

/// <summary>
/// ANSI file name, int result; VpeWritePrinterSetupU is the UTF-16 form.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#397"), SuppressUnmanagedCodeSecurity]
public static extern int VpeWritePrinterSetup( IntPtr  hDoc  , String  file_name ) ;

/////////////////////////////////////////////
// Event Routing Functions 
/////////////////////////////////////////////

[DllImport("vpei3273.dll", EntryPoint="#398"), SuppressUnmanagedCodeSecurity]
public static extern void VpeDefineKey(IntPtr  hDoc , int gui_function , int key_code , int add_key_code1 , int add_key_code2) ;

/// <summary>
/// vkey as a plain int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#399"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSendKey(IntPtr  hDoc , int vkey ) ;

/// <summary>
/// language as a raw int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#400"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetGUILanguage(IntPtr  hDoc , int language ) ;

/// <summary>
/// setting as a raw int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#401"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetPreviewCtrl(IntPtr  hDoc , int setting ) ;

/// <summary>
/// yes_no int flag.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#402"), SuppressUnmanagedCodeSecurity]
public static extern void VpeEnableAutoDelete( IntPtr  hDoc , int yes_no) ;

/// <summary>
/// Takes only the handle.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#403"), SuppressUnmanagedCodeSecurity]
public static extern void VpeClosePreview( IntPtr  hDoc ) ;

/// <summary>
/// Returns an int; test it against 0.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#404"), SuppressUnmanagedCodeSecurity]
public static extern int VpeIsPreviewVisible( IntPtr  hDoc ) ;

/// <summary>
/// Separate export from VpeGotoPage, with the same int-in, int-out shape.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#405"), SuppressUnmanagedCodeSecurity]
public static extern int VpeGotoVisualPage( IntPtr  hDoc , int page_no ) ;

/// <summary>
/// Returns the page int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#406"), SuppressUnmanagedCodeSecurity]
public static extern int VpeGetVisualPage( IntPtr  hDoc ) ;

/// <summary>
/// Takes only the handle and returns an int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#407"), SuppressUnmanagedCodeSecurity]
public static extern int VpeDispatchAllMessages( IntPtr  hDoc ) ;

/// <summary>
/// visible as an int flag.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#408"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetBusyProgressBar( IntPtr  hDoc , int visible ) ;

///////////////////////////////////////
// MAPI Related Functions 
///////////////////////////////////////

[DllImport("vpei3273.dll", EntryPoint="#409"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetMailWithDialog( IntPtr  hDoc , int yes_no ) ;

/// <summary>
/// ANSI subject; VpeSetMailSubjectU is the UTF-16 form.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#410"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetMailSubject( IntPtr  hDoc , String  subject ) ;

/// <summary>
/// ANSI text; VpeSetMailTextU is the UTF-16 form.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#411"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetMailText( IntPtr  hDoc , String  text ) ;

/// <summary>
/// ANSI sender; VpeSetMailSenderU is the UTF-16 form.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#412"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetMailSender( IntPtr  hDoc , String  sender ) ;

/// <summary>
/// ANSI receiver plus an int recip_class; VpeAddMailReceiverU is the UTF-16 form.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#413"), SuppressUnmanagedCodeSecurity]
public static extern void VpeAddMailReceiver( IntPtr  hDoc , String  receiver , int recip_class ) ;

/// <summary>
/// Takes only the handle.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#414"), SuppressUnmanagedCodeSecurity]
public static extern void VpeClearMailReceivers( IntPtr  hDoc ) ;

/// <summary>
/// path and file_name are two separate ANSI strings; VpeAddMailAttachmentU is the UTF-16 form.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#415"), SuppressUnmanagedCodeSecurity]
public static extern void VpeAddMailAttachment( IntPtr  hDoc , String  path , String  file_name ) ;

/// <summary>
/// Takes only the handle.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#416"), SuppressUnmanagedCodeSecurity]
public static extern void VpeClearMailAttachments( IntPtr  hDoc ) ;

/// <summary>
/// doc_type as a raw int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#417"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetMailAutoAttachDocType( IntPtr  hDoc , int doc_type ) ;

/// <summary>
/// Returns the int set by VpeSetMailAutoAttachDocType.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#418"), SuppressUnmanagedCodeSecurity]
public static extern int VpeGetMailAutoAttachDocType( IntPtr  hDoc ) ;

/// <summary>
/// Returns an int; test it against 0.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#419"), SuppressUnmanagedCodeSecurity]
public static extern int VpeIsMAPIInstalled( IntPtr  hDoc ) ;

/// <summary>
/// Returns the type int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#420"), SuppressUnmanagedCodeSecurity]
public static extern int VpeGetMAPIType( IntPtr  hDoc ) ;

/// <summary>
/// mapi_type as a raw int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#421"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetMAPIType( IntPtr  hDoc , int mapi_type ) ;

/// <summary>
/// Takes only the handle and returns an int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint="#422"), SuppressUnmanagedCodeSecurity]
public static extern int VpeMailDoc( IntPtr  hDoc ) ;

///////////////////////////////////////
// Windows Zoom Functions
///////////////////////////////////////

[DllImport("vpei3273.dll", EntryPoint = "#423"), SuppressUnmanagedCodeSecurity]
public static extern UInt32 VpeMapMessage(IntPtr hDoc, UInt32 message);

/// <summary>
/// Double form of the lower limit; the next declaration takes an int percent instead.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#424"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetMinScale(IntPtr hDoc, double min_scale);

/// <summary>
/// Int percent, so it cannot carry a fraction.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#425"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetMinScalePercent(IntPtr hDoc, int min_scale_percent);

/// <summary>
/// Double form of the upper limit.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#426"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetMaxScale(IntPtr hDoc, double max_scale);

/// <summary>
/// Int percent form of the upper limit.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#427"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetMaxScalePercent(IntPtr hDoc, int max_scale_percent);

/// <summary>
/// resource_id as an int and text as ANSI; VpeSetResourceStringU is the UTF-16 form.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#428"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetResourceString(IntPtr hDoc, int resource_id, string text);

/// <summary>
/// theme as a raw int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#429"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetGUITheme(IntPtr hDoc, int theme);

/// <summary>
/// Returns the theme int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#430"), SuppressUnmanagedCodeSecurity]
public static extern int VpeGetGUITheme(IntPtr hDoc);

/// <summary>
/// mode as a raw int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#431"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetScaleMode(IntPtr hDoc, int mode);

/// <summary>
/// Returns the mode int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#432"), SuppressUnmanagedCodeSecurity]
public static extern int VpeGetScaleMode(IntPtr hDoc);

/// <summary>
/// Four ints named left, top, right and bottom, passed by value in that order.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#433"), SuppressUnmanagedCodeSecurity]
public static extern void VpeZoomPreview(IntPtr hDoc, int left, int top, int right, int bottom);

/// <summary>
/// left and top as ints.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#434"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetPreviewPosition(IntPtr hDoc, int left, int top);

/// <summary>
/// Takes only the handle.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#435"), SuppressUnmanagedCodeSecurity]
public static extern void VpeZoomIn(IntPtr hDoc);

/// <summary>
/// Takes only the handle.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#436"), SuppressUnmanagedCodeSecurity]
public static extern void VpeZoomOut(IntPtr hDoc);

/// <summary>
/// Returns an int alongside an [Out] StringBuilder and a ref uint size; size must be assigned
/// before the call because of ref and may hold a different value after it.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#437"), SuppressUnmanagedCodeSecurity]
public static extern int VpeGetOpenFileName(IntPtr hDoc, [MarshalAs(UnmanagedType.LPTStr), Out] StringBuilder file_name, ref uint size);

/// <summary>
/// ANSI file name; VpeSetOpenFileNameU is the UTF-16 form.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#438"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetOpenFileName(IntPtr hDoc, string file_name);

/// <summary>
/// Same int result, [Out] StringBuilder and ref uint size pattern as VpeGetOpenFileName.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#439"), SuppressUnmanagedCodeSecurity]
public static extern int VpeGetSaveFileName(IntPtr hDoc, [MarshalAs(UnmanagedType.LPTStr), Out] StringBuilder file_name, ref uint size);

/// <summary>
/// ANSI file name; VpeSetSaveFileNameU is the UTF-16 form.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#440"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetSaveFileName(IntPtr hDoc, string file_name);

/// <summary>
/// Takes only the handle.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#441"), SuppressUnmanagedCodeSecurity]
public static extern void VpeOpenFileDialog(IntPtr hDoc);

/// <summary>
/// Takes only the handle.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#442"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSaveFileDialog(IntPtr hDoc);

/// <summary>
/// mode as a raw int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#443"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetEngineRenderMode(IntPtr hDoc, int mode);

/// <summary>
/// Returns the mode int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#444"), SuppressUnmanagedCodeSecurity]
public static extern int VpeGetEngineRenderMode(IntPtr hDoc);

/// <summary>
/// UTF-16 form of VpeSetupPrinter.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#445", CharSet = CharSet.Unicode), SuppressUnmanagedCodeSecurity]
public static extern int VpeSetupPrinterU(IntPtr hDoc, string file_name, int dialog_control);

/// <summary>
/// UTF-16 form of VpePictureResName.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#446", CharSet = CharSet.Unicode), SuppressUnmanagedCodeSecurity]
public static extern double VpePictureResNameU(IntPtr hDoc, double x, double y, double x2, double y2, IntPtr hInstance, string res_name);

/// <summary>
/// UTF-16 form of VpeWriteStatusbar.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#447", CharSet = CharSet.Unicode), SuppressUnmanagedCodeSecurity]
public static extern void VpeWriteStatusbarU(IntPtr hDoc, string text);

/// <summary>
/// UTF-16 form of VpeRenderPictureResName.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#448", CharSet = CharSet.Unicode), SuppressUnmanagedCodeSecurity]
public static extern void VpeRenderPictureResNameU(IntPtr hDoc, double width, double height, IntPtr hInstance, string res_name);

/// <summary>
/// UTF-16 form of VpeSetDevice.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#449", CharSet = CharSet.Unicode), SuppressUnmanagedCodeSecurity]
public static extern int VpeSetDeviceU(IntPtr hDoc, string device);

///////////////////////////////////////
// Device Related Functions

[DllImport("vpei3273.dll", EntryPoint = "#450", CharSet = CharSet.Unicode), SuppressUnmanagedCodeSecurity]
public static extern void VpeGetDeviceU(IntPtr hDoc, [MarshalAs(UnmanagedType.LPTStr), Out] StringBuilder device, int size);

/// <summary>
/// UTF-16 form of VpeGetDevEntry with the same index and buffer parameters.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#451", CharSet = CharSet.Unicode), SuppressUnmanagedCodeSecurity]
public static extern void VpeGetDevEntryU(IntPtr hDoc, int index, [MarshalAs(UnmanagedType.LPTStr), Out] StringBuilder device, int size);

/// <summary>
/// UTF-16 form of VpeGetDevPaperBinName.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#452", CharSet = CharSet.Unicode), SuppressUnmanagedCodeSecurity]
public static extern void VpeGetDevPaperBinNameU(IntPtr hDoc, int index, [MarshalAs(UnmanagedType.LPTStr), Out] StringBuilder bin_name, int size);

/// <summary>
/// UTF-16 form of VpeSetDevFileName.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#453", CharSet = CharSet.Unicode), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetDevFileNameU(IntPtr hDoc, string file_name);

/// <summary>
/// UTF-16 form of VpeGetDevFileName.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#454", CharSet = CharSet.Unicode), SuppressUnmanagedCodeSecurity]
public static extern void VpeGetDevFileNameU(IntPtr hDoc, [MarshalAs(UnmanagedType.LPTStr), Out] StringBuilder file_name, int size);

/// <summary>
/// UTF-16 form of VpeSetDevJobName.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#455", CharSet = CharSet.Unicode), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetDevJobNameU(IntPtr hDoc, string job_name);

/// <summary>
/// UTF-16 form of VpeGetDevJobName, but with an [Out] attribute, so here the builder's current text
/// is not copied in.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#456", CharSet = CharSet.Unicode), SuppressUnmanagedCodeSecurity]
public static extern void VpeGetDevJobNameU(IntPtr hDoc, [MarshalAs(UnmanagedType.LPTStr), Out] StringBuilder job_name, int size);

/// <summary>
/// UTF-16 form of VpeDevSendData; data is now two bytes per UTF-16 code unit, so a 5-character
/// ASCII string occupies 10 bytes.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#457", CharSet = CharSet.Unicode), SuppressUnmanagedCodeSecurity]
public static extern int VpeDevSendDataU(IntPtr hDoc, string data, int size);

/// <summary>
/// UTF-16 form of VpeReadPrinterSetup.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#458", CharSet = CharSet.Unicode), SuppressUnmanagedCodeSecurity]
public static extern int VpeReadPrinterSetupU(IntPtr hDoc, string file_name);

/// <summary>
/// UTF-16 form of VpeWritePrinterSetup.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#459", CharSet = CharSet.Unicode), SuppressUnmanagedCodeSecurity]
public static extern int VpeWritePrinterSetupU(IntPtr hDoc, string file_name);

///////////////////////////////////////
// MAPI Related Functions

[DllImport("vpei3273.dll", EntryPoint = "#460", CharSet = CharSet.Unicode), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetMailSubjectU(IntPtr hDoc, string subject);

/// <summary>
/// UTF-16 form of VpeSetMailText.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#461", CharSet = CharSet.Unicode), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetMailTextU(IntPtr hDoc, string text);

/// <summary>
/// UTF-16 form of VpeSetMailSender.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#462", CharSet = CharSet.Unicode), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetMailSenderU(IntPtr hDoc, string sender);

/// <summary>
/// UTF-16 form of VpeAddMailReceiver.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#463", CharSet = CharSet.Unicode), SuppressUnmanagedCodeSecurity]
public static extern void VpeAddMailReceiverU(IntPtr hDoc, string receiver, int recip_class);

/// <summary>
/// UTF-16 form of VpeAddMailAttachment.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#464", CharSet = CharSet.Unicode), SuppressUnmanagedCodeSecurity]
public static extern void VpeAddMailAttachmentU(IntPtr hDoc, string path, string file_name);

/// <summary>
/// UTF-16 form of VpeSetResourceString.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#465", CharSet = CharSet.Unicode), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetResourceStringU(IntPtr hDoc, int resource_id, string text);

/// <summary>
/// UTF-16 form of VpeGetOpenFileName with the same ref uint size rule.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#466", CharSet = CharSet.Unicode), SuppressUnmanagedCodeSecurity]
public static extern int VpeGetOpenFileNameU(IntPtr hDoc, [MarshalAs(UnmanagedType.LPTStr), Out] StringBuilder file_name, ref uint size);

/// <summary>
/// UTF-16 form of VpeSetOpenFileName.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#467", CharSet = CharSet.Unicode), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetOpenFileNameU(IntPtr hDoc, string file_name);

/// <summary>
/// UTF-16 form of VpeGetSaveFileName.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#468", CharSet = CharSet.Unicode), SuppressUnmanagedCodeSecurity]
public static extern int VpeGetSaveFileNameU(IntPtr hDoc, [MarshalAs(UnmanagedType.LPTStr), Out] StringBuilder file_name, ref uint size);

/// <summary>
/// UTF-16 form of VpeSetSaveFileName.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#469", CharSet = CharSet.Unicode), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetSaveFileNameU(IntPtr hDoc, string file_name);

/// <summary>
/// yes_no int flag; VpeGetViewable reads it back.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1000"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetViewable(IntPtr hDoc, int yes_no);

/// <summary>
/// yes_no int flag; VpeGetPrintable reads it back.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1001"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetPrintable(IntPtr hDoc, int yes_no);

/// <summary>
/// yes_no int flag; VpeGetStreamable reads it back.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1002"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetStreamable(IntPtr hDoc, int yes_no);

/// <summary>
/// yes_no int flag; VpeGetShadowed reads it back.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1003"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetShadowed(IntPtr hDoc, int yes_no);

///////////////////////////////////////////
// RTF Text Output Functions 

[DllImport("vpei3273.dll", EntryPoint = "#1004"), SuppressUnmanagedCodeSecurity]
public static extern double VpeWriteRTF(IntPtr hDoc, double x, double y, double x2, double y2, string s);

/// <summary>
/// Same rectangle and ANSI string as VpeWriteRTF, bound to ordinal 1005; VpeWriteBoxRTFU is the
/// UTF-16 form.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1005"), SuppressUnmanagedCodeSecurity]
public static extern double VpeWriteBoxRTF(IntPtr hDoc, double x, double y, double x2, double y2, string s);

/// <summary>
/// file_name is passed as an ANSI path string rather than the content itself; VpeWriteRTFFileU is
/// the UTF-16 form.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1006"), SuppressUnmanagedCodeSecurity]
public static extern double VpeWriteRTFFile(IntPtr hDoc, double x, double y, double x2, double y2, string file_name);

/// <summary>
/// Box form of VpeWriteRTFFile; VpeWriteBoxRTFFileU is the UTF-16 form.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1007"), SuppressUnmanagedCodeSecurity]
public static extern double VpeWriteBoxRTFFile(IntPtr hDoc, double x, double y, double x2, double y2, string file_name);

/// <summary>
/// indent as a double.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1008"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetFirstIndent(IntPtr hDoc, double indent);

/// <summary>
/// indent as a double.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1009"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetLeftIndent(IntPtr hDoc, double indent);

/// <summary>
/// indent as a double.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1010"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetRightIndent(IntPtr hDoc, double indent);

/// <summary>
/// space as a double.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1011"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetSpaceBefore(IntPtr hDoc, double space);

/// <summary>
/// space as a double.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1012"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetSpaceAfter(IntPtr hDoc, double space);

/// <summary>
/// space as a double.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1013"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetSpaceBetween(IntPtr hDoc, double space);

/// <summary>
/// default_tab_size as a double.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1014"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetDefaultTabSize(IntPtr hDoc, double default_tab_size);

/// <summary>
/// reserved is an int passed through untouched; the managed side gives it no meaning.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1015"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetTab(IntPtr hDoc, double tab_position, int reserved);

/// <summary>
/// tab_position as a double, the same type VpeSetTab took.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1016"), SuppressUnmanagedCodeSecurity]
public static extern void VpeClearTab(IntPtr hDoc, double tab_position);

/// <summary>
/// Takes only the handle.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1017"), SuppressUnmanagedCodeSecurity]
public static extern void VpeClearAllTabs(IntPtr hDoc);

/// <summary>
/// yes_no int flag.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1018"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetKeepLines(IntPtr hDoc, int yes_no);

/// <summary>
/// yes_no int flag.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1019"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetKeepNextParagraph(IntPtr hDoc, int yes_no);

/// <summary>
/// yes_no int flag.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1020"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetParagraphControl(IntPtr hDoc, int yes_no);

/// <summary>
/// Takes only the handle.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1021"), SuppressUnmanagedCodeSecurity]
public static extern void VpeResetParagraph(IntPtr hDoc);

/// <summary>
/// int ID plus an ANSI font name; VpeSetRTFFontU is the UTF-16 form.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1022"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetRTFFont(IntPtr hDoc, int ID, string name);

/// <summary>
/// int ID plus a raw int color.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1023"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetRTFColor(IntPtr hDoc, int ID, int color);

/// <summary>
/// Same inputs as VpeWriteRTF but returns an int rather than a double.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1024"), SuppressUnmanagedCodeSecurity]
public static extern int VpeRenderRTF(IntPtr hDoc, double x, double y, double x2, double y2, string s);

/// <summary>
/// int-returning form of VpeWriteBoxRTF.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1025"), SuppressUnmanagedCodeSecurity]
public static extern int VpeRenderBoxRTF(IntPtr hDoc, double x, double y, double x2, double y2, string s);

/// <summary>
/// int-returning form of VpeWriteRTFFile; here the string parameter is named s.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1026"), SuppressUnmanagedCodeSecurity]
public static extern int VpeRenderRTFFile(IntPtr hDoc, double x, double y, double x2, double y2, string s);

/// <summary>
/// int-returning form of VpeWriteBoxRTFFile.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1027"), SuppressUnmanagedCodeSecurity]
public static extern int VpeRenderBoxRTFFile(IntPtr hDoc, double x, double y, double x2, double y2, string s);

/// <summary>
/// distance as a double.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1028"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetCharPlacement(IntPtr hDoc, double distance);

///////////////////////////////////////////
// Chart/Diagram Functions 

[DllImport("vpei3273.dll", EntryPoint = "#1029"), SuppressUnmanagedCodeSecurity]
public static extern IntPtr VpeChartDataCreate(IntPtr hDoc, int columns, int rows);

/// <summary>
/// hChartData is the IntPtr returned by VpeChartDataCreate above; both it and hDoc are passed on
/// every chart data call.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1030"), SuppressUnmanagedCodeSecurity]
public static extern void VpeChartDataAddRow(IntPtr hDoc, IntPtr hChartData);

/// <summary>
/// Same two handles as VpeChartDataAddRow, no other input.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1031"), SuppressUnmanagedCodeSecurity]
public static extern void VpeChartDataAddColumn(IntPtr hDoc, IntPtr hChartData);

/// <summary>
/// int column plus a double value.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1032"), SuppressUnmanagedCodeSecurity]
public static extern void VpeChartDataAddValue(IntPtr hDoc, IntPtr hChartData, int column, double value);

/// <summary>
/// int column only.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1033"), SuppressUnmanagedCodeSecurity]
public static extern void VpeChartDataAddGap(IntPtr hDoc, IntPtr hChartData, int column);

/// <summary>
/// ANSI legend; VpeChartDataAddLegendU is the UTF-16 form.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1034"), SuppressUnmanagedCodeSecurity]
public static extern void VpeChartDataAddLegend(IntPtr hDoc, IntPtr hChartData, string legend);

/// <summary>
/// ANSI xlabel; VpeChartDataAddXLabelU is the UTF-16 form.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1035"), SuppressUnmanagedCodeSecurity]
public static extern void VpeChartDataAddXLabel(IntPtr hDoc, IntPtr hChartData, string xlabel);

/// <summary>
/// ANSI ylabel; VpeChartDataAddYLabelU is the UTF-16 form.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1036"), SuppressUnmanagedCodeSecurity]
public static extern void VpeChartDataAddYLabel(IntPtr hDoc, IntPtr hChartData, string ylabel);

/// <summary>
/// ANSI title; VpeChartDataSetXAxisTitleU is the UTF-16 form.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1037"), SuppressUnmanagedCodeSecurity]
public static extern void VpeChartDataSetXAxisTitle(IntPtr hDoc, IntPtr hChartData, string x_axis_title);

/// <summary>
/// ANSI title; VpeChartDataSetYAxisTitleU is the UTF-16 form.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1038"), SuppressUnmanagedCodeSecurity]
public static extern void VpeChartDataSetYAxisTitle(IntPtr hDoc, IntPtr hChartData, string y_axis_title);

/// <summary>
/// int column plus raw int color.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1039"), SuppressUnmanagedCodeSecurity]
public static extern void VpeChartDataSetColor(IntPtr hDoc, IntPtr hChartData, int column, int color);

/// <summary>
/// int column plus pen_style int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1040"), SuppressUnmanagedCodeSecurity]
public static extern void VpeChartDataSetLineStyle(IntPtr hDoc, IntPtr hChartData, int column, int pen_style);

/// <summary>
/// int column plus style int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1041"), SuppressUnmanagedCodeSecurity]
public static extern void VpeChartDataSetHatchStyle(IntPtr hDoc, IntPtr hChartData, int column, int style);

/// <summary>
/// int column plus pointtype int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1042"), SuppressUnmanagedCodeSecurity]
public static extern void VpeChartDataSetPointType(IntPtr hDoc, IntPtr hChartData, int column, int pointtype);

/// <summary>
/// maximum as a double.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1043"), SuppressUnmanagedCodeSecurity]
public static extern void VpeChartDataSetMaximum(IntPtr hDoc, IntPtr hChartData, double maximum);

/// <summary>
/// minimum as a double.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1044"), SuppressUnmanagedCodeSecurity]
public static extern void VpeChartDataSetMinimum(IntPtr hDoc, IntPtr hChartData, double minimum);

/// <summary>
/// Takes hDoc only, not hChartData; title is ANSI, with VpeSetChartTitleU as the UTF-16 form.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1045"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetChartTitle(IntPtr hDoc, string title);

/// <summary>
/// ANSI subtitle; VpeSetChartSubTitleU is the UTF-16 form.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1046"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetChartSubTitle(IntPtr hDoc, string subtitle);

/// <summary>
/// ANSI footnote; VpeSetChartFootNoteU is the UTF-16 form.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1047"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetChartFootNote(IntPtr hDoc, string footnote);

/// <summary>
/// row as an int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1048"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetChartRow(IntPtr hDoc, int row);

/// <summary>
/// bkgcolor as a raw int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1049"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetChartGridBkgColor(IntPtr hDoc, int bkgcolor);

/// <summary>
/// mode as a raw int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1050"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetChartGridBkgMode(IntPtr hDoc, int mode);

/// <summary>
/// gridtype as a raw int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1051"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetChartGridType(IntPtr hDoc, int gridtype);

/// <summary>
/// gridcolor as a raw int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1052"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetChartGridColor(IntPtr hDoc, int gridcolor);

/// <summary>
/// The X step is an int while VpeSetChartYGridStep takes a double.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1053"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetChartXGridStep(IntPtr hDoc, int gridstepx);

/// <summary>
/// The Y step is a double, unlike the int X step.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1054"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetChartYGridStep(IntPtr hDoc, double gridstepy);

/// <summary>
/// Takes only the handle.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1055"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetChartYAutoGridStep(IntPtr hDoc);

/// <summary>
/// legendpos as a raw int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1056"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetChartLegendPosition(IntPtr hDoc, int legendpos);

/// <summary>
/// legendborderstat as a raw int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1057"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetChartLegendBorderStat(IntPtr hDoc, int legendborderstat);

/// <summary>
/// xlabelstate as a raw int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1058"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetChartXLabelState(IntPtr hDoc, int xlabelstate);

/// <summary>
/// xlabelangle as an int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1059"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetChartXLabelAngle(IntPtr hDoc, int xlabelangle);

/// <summary>
/// ylabelstate as a raw int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1060"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetChartYLabelState(IntPtr hDoc, int ylabelstate);

/// <summary>
/// xlabelstartvalue as an int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1061"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetChartXLabelStartValue(IntPtr hDoc, int xlabelstartvalue);

/// <summary>
/// xlabelstep as an int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1062"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetChartXLabelStep(IntPtr hDoc, int xlabelstep);

/// <summary>
/// ylabelstep as an int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1063"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetChartYLabelStep(IntPtr hDoc, int ylabelstep);

/// <summary>
/// ylabeldivisor as a double.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1064"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetChartYLabelDivisor(IntPtr hDoc, double ylabeldivisor);

/// <summary>
/// axisangle as an int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1065"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetChartGridRotation(IntPtr hDoc, int axisangle);

/// <summary>
/// angleyzaxis as an int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1066"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetChartYAxisAngle(IntPtr hDoc, int angleyzaxis);

/// <summary>
/// anglexzaxis as an int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1067"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetChartXAxisAngle(IntPtr hDoc, int anglexzaxis);

/// <summary>
/// ANSI font name; VpeSetChartTitleFontNameU is the UTF-16 form.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1068"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetChartTitleFontName(IntPtr hDoc, string font_name);

/// <summary>
/// ANSI font name; VpeSetChartFootNoteFontNameU is the UTF-16 form.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1069"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetChartFootNoteFontName(IntPtr hDoc, string font_name);

/// <summary>
/// ANSI font name; VpeSetChartLegendFontNameU is the UTF-16 form.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1070"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetChartLegendFontName(IntPtr hDoc, string font_name);

/// <summary>
/// ANSI font name; VpeSetChartLabelsFontNameU is the UTF-16 form.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1071"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetChartLabelsFontName(IntPtr hDoc, string font_name);

/// <summary>
/// ANSI font name; VpeSetChartAxesFontNameU is the UTF-16 form.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1072"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetChartAxesFontName(IntPtr hDoc, string font_name);

/// <summary>
/// Takes the hChartData handle together with the rectangle and an int chart_type; the declaration
/// neither copies nor releases the chart data.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1073"), SuppressUnmanagedCodeSecurity]
public static extern void VpeChart(IntPtr hDoc, double x, double y, double x2, double y2, IntPtr hChartData, int chart_type);

/// <summary>
/// factor as a double.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1074"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetChartBarWidthFactor(IntPtr hDoc, double factor);

/// <summary>
/// factor as a double.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1075"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetChartLineWidthFactor(IntPtr hDoc, double factor);

/// <summary>
/// factor as a double.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1076"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetChartLegendFontSizeFactor(IntPtr hDoc, double factor);

/// <summary>
/// factor as a double.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1077"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetChartXLabelFontSizeFactor(IntPtr hDoc, double factor);

/// <summary>
/// factor as a double.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1078"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetChartYLabelFontSizeFactor(IntPtr hDoc, double factor);

/// <summary>
/// factor as a double.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1079"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetChartTitleFontSizeFactor(IntPtr hDoc, double factor);

/// <summary>
/// factor as a double.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1080"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetChartSubTitleFontSizeFactor(IntPtr hDoc, double factor);

/// <summary>
/// factor as a double.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1081"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetChartFootNoteFontSizeFactor(IntPtr hDoc, double factor);

/// <summary>
/// factor as a double.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1082"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetChartAxisTitleFontSizeFactor(IntPtr hDoc, double factor);

/// <summary>
/// yes_no int flag.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1083"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetChartPieLegendWithPercent(IntPtr hDoc, int yes_no);

/// <summary>
/// label_type as a raw int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1084"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetChartPieLabelType(IntPtr hDoc, int label_type);

///////////////////////////////////////////
// Document Properties Functions 

[DllImport("vpei3273.dll", EntryPoint = "#1085"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetEditProtection(IntPtr hDoc, int reserved);

/// <summary>
/// Returns the int given to VpeSetEditProtection.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1086"), SuppressUnmanagedCodeSecurity]
public static extern int VpeGetEditProtection(IntPtr hDoc);

/// <summary>
/// Returns the int set by VpeSetViewable.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1087"), SuppressUnmanagedCodeSecurity]
public static extern int VpeGetViewable(IntPtr hDoc);

/// <summary>
/// Returns the int set by VpeSetPrintable.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1088"), SuppressUnmanagedCodeSecurity]
public static extern int VpeGetPrintable(IntPtr hDoc);

/// <summary>
/// Returns the int set by VpeSetStreamable.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1089"), SuppressUnmanagedCodeSecurity]
public static extern int VpeGetStreamable(IntPtr hDoc);

/// <summary>
/// Returns the int set by VpeSetShadowed.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1090"), SuppressUnmanagedCodeSecurity]
public static extern int VpeGetShadowed(IntPtr hDoc);

/// <summary>
/// yes_no int flag.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1091"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetExportNonPrintableObjects(IntPtr hDoc, int yes_no);

/// <summary>
/// Returns the flag as an int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1092"), SuppressUnmanagedCodeSecurity]
public static extern int VpeGetExportNonPrintableObjects(IntPtr hDoc);

///////////////////////////////////////////
// Line, Fill and Text Properties Functions 

[DllImport("vpei3273.dll", EntryPoint = "#1093"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetBar2DAlignment(IntPtr hDoc, int alignment);

/// <summary>
/// Returns the alignment int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1094"), SuppressUnmanagedCodeSecurity]
public static extern int VpeGetBar2DAlignment(IntPtr hDoc);

///////////////////////////////////////////
// Picture/Document Import & Export Functions 

[DllImport("vpei3273.dll", EntryPoint = "#1095"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetDataMatrixEncodingFormat(IntPtr hDoc, int format);

/// <summary>
/// Returns the format int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1096"), SuppressUnmanagedCodeSecurity]
public static extern int VpeGetDataMatrixEncodingFormat(IntPtr hDoc);

/// <summary>
/// ecc_type as a raw int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1097"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetDataMatrixEccType(IntPtr hDoc, int ecc_type);

/// <summary>
/// Returns the ecc type int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1098"), SuppressUnmanagedCodeSecurity]
public static extern int VpeGetDataMatrixEccType(IntPtr hDoc);

/// <summary>
/// rows as an int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1099"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetDataMatrixRows(IntPtr hDoc, int rows);

/// <summary>
/// Returns the rows int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1100"), SuppressUnmanagedCodeSecurity]
public static extern int VpeGetDataMatrixRows(IntPtr hDoc);

/// <summary>
/// columns as an int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1101"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetDataMatrixColumns(IntPtr hDoc, int columns);

/// <summary>
/// Returns the columns int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1102"), SuppressUnmanagedCodeSecurity]
public static extern int VpeGetDataMatrixColumns(IntPtr hDoc);

/// <summary>
/// mirror as an int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1103"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetDataMatrixMirror(IntPtr hDoc, int mirror);

/// <summary>
/// Returns the mirror int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1104"), SuppressUnmanagedCodeSecurity]
public static extern int VpeGetDataMatrixMirror(IntPtr hDoc);

/// <summary>
/// border as an int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1105"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetDataMatrixBorder(IntPtr hDoc, int border);

/// <summary>
/// Returns the border int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1106"), SuppressUnmanagedCodeSecurity]
public static extern int VpeGetDataMatrixBorder(IntPtr hDoc);

/// <summary>
/// Rectangle plus ANSI lpszText; VpeDataMatrixU is the UTF-16 form.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1107"), SuppressUnmanagedCodeSecurity]
public static extern void VpeDataMatrix(IntPtr hDoc, double x, double y, double x2, double y2, string lpszText);

/// <summary>
/// ANSI text, then nWidth, nHeight and nModuleWidth as doubles despite their n prefix;
/// VpeRenderDataMatrixU is the UTF-16 form.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1108"), SuppressUnmanagedCodeSecurity]
public static extern void VpeRenderDataMatrix(IntPtr hDoc, string lpszText, double nWidth, double nHeight, double nModuleWidth);

/// <summary>
/// Rectangle plus ANSI lpszText; VpeMaxiCodeU is the UTF-16 form.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1109"), SuppressUnmanagedCodeSecurity]
public static extern void VpeMaxiCode(IntPtr hDoc, double x, double y, double x2, double y2, string lpszText);

/// <summary>
/// Takes only the ANSI text, without sizes.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1110"), SuppressUnmanagedCodeSecurity]
public static extern void VpeRenderMaxiCode(IntPtr hDoc, string lpszText);

/// <summary>
/// Long parameter list: rectangle, int nMode, ANSI lpszZip, int nCountryCode, int nServiceClass,
/// ANSI lpszMessage, then ints nSymbolNumber and nSymbolCount, all passed by value in that order.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1111"), SuppressUnmanagedCodeSecurity]
public static extern void VpeMaxiCodeEx(IntPtr hDoc, double x, double y, double x2, double y2, int nMode, string lpszZip, int nCountryCode, int nServiceClass, string lpszMessage, int nSymbolNumber, int nSymbolCount);

/// <summary>
/// Same list as VpeMaxiCodeEx without the rectangle.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1112"), SuppressUnmanagedCodeSecurity]
public static extern void VpeRenderMaxiCodeEx(IntPtr hDoc, int nMode, string lpszZip, int nCountryCode, int nServiceClass, string lpszMessage, int nSymbolNumber, int nSymbolCount);

/// <summary>
/// level as an int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1113"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetPDF417ErrorLevel(IntPtr hDoc, int level);

/// <summary>
/// Returns the level int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1114"), SuppressUnmanagedCodeSecurity]
public static extern int VpeGetPDF417ErrorLevel(IntPtr hDoc);

/// <summary>
/// rows as an int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1115"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetPDF417Rows(IntPtr hDoc, int rows);

/// <summary>
/// Returns the rows int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1116"), SuppressUnmanagedCodeSecurity]
public static extern int VpeGetPDF417Rows(IntPtr hDoc);

/// <summary>
/// columns as an int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1117"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetPDF417Columns(IntPtr hDoc, int columns);

/// <summary>
/// Returns the columns int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1118"), SuppressUnmanagedCodeSecurity]
public static extern int VpeGetPDF417Columns(IntPtr hDoc);

/// <summary>
/// Rectangle plus ANSI lpszText; VpePDF417U is the UTF-16 form.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1119"), SuppressUnmanagedCodeSecurity]
public static extern void VpePDF417(IntPtr hDoc, double x, double y, double x2, double y2, string lpszText);

/// <summary>
/// ANSI text plus three doubles; VpeRenderPDF417U is the UTF-16 form.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1120"), SuppressUnmanagedCodeSecurity]
public static extern void VpeRenderPDF417(IntPtr hDoc, string lpszText, double nWidth, double nHeight, double nModuleWidth);

/// <summary>
/// flags as one int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1121"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetAztecFlags(IntPtr hDoc, int flags);

/// <summary>
/// Returns the flags int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1122"), SuppressUnmanagedCodeSecurity]
public static extern int VpeGetAztecFlags(IntPtr hDoc);

/// <summary>
/// control as a raw int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1123"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetAztecControl(IntPtr hDoc, int control);

/// <summary>
/// Returns the control int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1124"), SuppressUnmanagedCodeSecurity]
public static extern int VpeGetAztecControl(IntPtr hDoc);

/// <summary>
/// yes_no int flag.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1125"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetAztecMenu(IntPtr hDoc, int yes_no);

/// <summary>
/// Returns the flag as an int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1126"), SuppressUnmanagedCodeSecurity]
public static extern int VpeGetAztecMenu(IntPtr hDoc);

/// <summary>
/// count as an int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1127"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetAztecMultipleSymbols(IntPtr hDoc, int count);

/// <summary>
/// Returns the count int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1128"), SuppressUnmanagedCodeSecurity]
public static extern int VpeGetAztecMultipleSymbols(IntPtr hDoc);

/// <summary>
/// ANSI id string; VpeSetAztecIDU is the UTF-16 form.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1129"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetAztecID(IntPtr hDoc, string id);

/// <summary>
/// Rectangle plus ANSI lpszText; VpeAztecU is the UTF-16 form.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1130"), SuppressUnmanagedCodeSecurity]
public static extern void VpeAztec(IntPtr hDoc, double x, double y, double x2, double y2, string lpszText);

/// <summary>
/// ANSI text plus three doubles; VpeRenderAztecU is the UTF-16 form.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1131"), SuppressUnmanagedCodeSecurity]
public static extern void VpeRenderAztec(IntPtr hDoc, string lpszText, double nWidth, double nHeight, double nModuleWidth);

/// <summary>
/// version as an int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1132"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetQRCodeVersion(IntPtr hDoc, int version);

/// <summary>
/// Returns the version int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1133"), SuppressUnmanagedCodeSecurity]
public static extern int VpeGetQRCodeVersion(IntPtr hDoc);

/// <summary>
/// ecc_level as an int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1134"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetQRCodeEccLevel(IntPtr hDoc, int ecc_level);

/// <summary>
/// Returns the level int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1135"), SuppressUnmanagedCodeSecurity]
public static extern int VpeGetQRCodeEccLevel(IntPtr hDoc);

/// <summary>
/// mode as a raw int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1136"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetQRCodeMode(IntPtr hDoc, int mode);

/// <summary>
/// Returns the mode int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1137"), SuppressUnmanagedCodeSecurity]
public static extern int VpeGetQRCodeMode(IntPtr hDoc);

/// <summary>
/// border as an int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1138"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetQRCodeBorder(IntPtr hDoc, int border);

/// <summary>
/// Returns the border int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1139"), SuppressUnmanagedCodeSecurity]
public static extern int VpeGetQRCodeBorder(IntPtr hDoc);

/// <summary>
/// Rectangle plus ANSI lpszText; VpeQRCodeU is the UTF-16 form.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1140"), SuppressUnmanagedCodeSecurity]
public static extern void VpeQRCode(IntPtr hDoc, double x, double y, double x2, double y2, string lpszText);

/// <summary>
/// ANSI text plus three doubles; VpeRenderQRCodeU is the UTF-16 form.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1141"), SuppressUnmanagedCodeSecurity]
public static extern void VpeRenderQRCode(IntPtr hDoc, string lpszText, double nWidth, double nHeight, double nModuleWidth);

/// <summary>
/// on_off int flag.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1142"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetPictureScale2Gray(IntPtr hDoc, int on_off);

/// <summary>
/// Returns the flag as an int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1143"), SuppressUnmanagedCodeSecurity]
public static extern int VpeGetPictureScale2Gray(IntPtr hDoc);

/// <summary>
/// on_off int flag.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1144"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetPictureScale2GrayFloat(IntPtr hDoc, int on_off);

/// <summary>
/// Returns the flag as an int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1145"), SuppressUnmanagedCodeSecurity]
public static extern int VpeGetPictureScale2GrayFloat(IntPtr hDoc);

/// <summary>
/// Returns an IntPtr of the type the hStream parameters below take; chunk_size is an int. The
/// handle has no managed owner, so VpeCloseStream is the declaration that takes it back.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1146"), SuppressUnmanagedCodeSecurity]
public static extern IntPtr VpeCreateMemoryStream(IntPtr hDoc, int chunk_size);

/// <summary>
/// buffer is a byte array, which is blittable, so the marshaler pins it and passes a pointer to
/// element 0, and native writes land straight in the array. size is not checked against
/// buffer.Length, so a 4096-byte array should go with a size of at most 4096.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1147"), SuppressUnmanagedCodeSecurity]
public static extern int VpeStreamRead(IntPtr hStream, byte[] buffer, int size);

/// <summary>
/// Same pinning as VpeStreamRead, with native code reading from the array instead; since nothing
/// here compares size with buffer.Length, size must not exceed it.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1148"), SuppressUnmanagedCodeSecurity]
public static extern int VpeStreamWrite(IntPtr hStream, byte[] buffer, int size);

/// <summary>
/// Takes hStream, not hDoc, and returns an int, so sizes beyond int.MaxValue cannot be reported
/// through it.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1149"), SuppressUnmanagedCodeSecurity]
public static extern int VpeGetStreamSize(IntPtr hStream);

/// <summary>
/// Returns an int; test it against 0.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1150"), SuppressUnmanagedCodeSecurity]
public static extern int VpeStreamIsEof(IntPtr hStream);

/// <summary>
/// Returns the state int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1151"), SuppressUnmanagedCodeSecurity]
public static extern int VpeGetStreamState(IntPtr hStream);

/// <summary>
/// Returns the position as an int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1152"), SuppressUnmanagedCodeSecurity]
public static extern int VpeGetStreamPosition(IntPtr hStream);

/// <summary>
/// pos as an int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1153"), SuppressUnmanagedCodeSecurity]
public static extern void VpeStreamSeek(IntPtr hStream, int pos);

/// <summary>
/// pos as an int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1154"), SuppressUnmanagedCodeSecurity]
public static extern void VpeStreamSeekEnd(IntPtr hStream, int pos);

/// <summary>
/// offset is an int, so a negative value such as -16 can be passed.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1155"), SuppressUnmanagedCodeSecurity]
public static extern void VpeStreamSeekRel(IntPtr hStream, int offset);

/// <summary>
/// hStream is passed by value, so the caller's IntPtr is unchanged after this call and must not be
/// used on the stream calls again.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1156"), SuppressUnmanagedCodeSecurity]
public static extern void VpeCloseStream(IntPtr hStream);

/// <summary>
/// Takes both hDoc and hStream plus a rectangle, and returns a double.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1157"), SuppressUnmanagedCodeSecurity]
public static extern double VpeWriteRTFStream(IntPtr hDoc, IntPtr hStream, double x, double y, double x2, double y2);

/// <summary>
/// Box form of VpeWriteRTFStream with the same two handles.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1158"), SuppressUnmanagedCodeSecurity]
public static extern double VpeWriteBoxRTFStream(IntPtr hDoc, IntPtr hStream, double x, double y, double x2, double y2);

/// <summary>
/// int-returning form of VpeWriteRTFStream.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1159"), SuppressUnmanagedCodeSecurity]
public static extern int VpeRenderRTFStream(IntPtr hDoc, IntPtr hStream, double x, double y, double x2, double y2);

/// <summary>
/// int-returning form of VpeWriteBoxRTFStream.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1160"), SuppressUnmanagedCodeSecurity]
public static extern int VpeRenderBoxRTFStream(IntPtr hDoc, IntPtr hStream, double x, double y, double x2, double y2);

/// <summary>
/// hStream plus rectangle and an ANSI identifier; VpePictureStreamU is the UTF-16 form.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1161"), SuppressUnmanagedCodeSecurity]
public static extern double VpePictureStream(IntPtr hDoc, IntPtr hStream, double x, double y, double x2, double y2, string identifier);

/// <summary>
/// Width and height instead of a rectangle; VpeRenderPictureStreamU is the UTF-16 form.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1162"), SuppressUnmanagedCodeSecurity]
public static extern void VpeRenderPictureStream(IntPtr hDoc, IntPtr hStream, double width, double height, string identifier);

/// <summary>
/// Takes hDoc and hStream and returns an int count.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1163"), SuppressUnmanagedCodeSecurity]
public static extern int VpeGetPicturePageCountStream(IntPtr hDoc, IntPtr hStream);

/// <summary>
/// Takes hDoc and hStream and returns an int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1164"), SuppressUnmanagedCodeSecurity]
public static extern int VpeWriteDocStream(IntPtr hDoc, IntPtr hStream);

/// <summary>
/// Adds from_page and to_page ints to VpeWriteDocStream's parameters.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1165"), SuppressUnmanagedCodeSecurity]
public static extern int VpeWriteDocStreamPageRange(IntPtr hDoc, IntPtr hStream, int from_page, int to_page);

/// <summary>
/// ANSI file name plus page range; VpeWriteDocPageRangeU is the UTF-16 form.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1166"), SuppressUnmanagedCodeSecurity]
public static extern int VpeWriteDocPageRange(IntPtr hDoc, string file_name, int from_page, int to_page);

/// <summary>
/// Takes hDoc and hStream and returns an int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1167"), SuppressUnmanagedCodeSecurity]
public static extern int VpeReadDocStream(IntPtr hDoc, IntPtr hStream);

/// <summary>
/// Adds from_page and to_page ints to VpeReadDocStream's parameters.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1168"), SuppressUnmanagedCodeSecurity]
public static extern int VpeReadDocStreamPageRange(IntPtr hDoc, IntPtr hStream, int from_page, int to_page);

/// <summary>
/// ANSI file name plus page range; VpeReadDocPageRangeU is the UTF-16 form.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1169"), SuppressUnmanagedCodeSecurity]
public static extern int VpeReadDocPageRange(IntPtr hDoc, string file_name, int from_page, int to_page);

/// <summary>
/// scale as a double.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1170"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetHtmlScale(IntPtr hDoc, double scale);

/// <summary>
/// Returns the scale as a double.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1171"), SuppressUnmanagedCodeSecurity]
public static extern double VpeGetHtmlScale(IntPtr hDoc);

/// <summary>
/// word_spacing as a double.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1172"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetHtmlWordSpacing(IntPtr hDoc, double word_spacing);

/// <summary>
/// Returns the spacing as a double.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1173"), SuppressUnmanagedCodeSecurity]
public static extern double VpeGetHtmlWordSpacing(IntPtr hDoc);

/// <summary>
/// yes_no int flag.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1174"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetHtmlRtfLineSpacing(IntPtr hDoc, int yes_no);

/// <summary>
/// Returns the flag as an int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1175"), SuppressUnmanagedCodeSecurity]
public static extern int VpeGetHtmlRtfLineSpacing(IntPtr hDoc);

/// <summary>
/// yes_no int flag.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1176"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetHtmlCopyImages(IntPtr hDoc, int yes_no);

/// <summary>
/// Returns the flag as an int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1177"), SuppressUnmanagedCodeSecurity]
public static extern int VpeGetHtmlCopyImages(IntPtr hDoc);

/// <summary>
/// yes_no int flag.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1178"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetHtmlPageBorders(IntPtr hDoc, int yes_no);

/// <summary>
/// Returns the flag as an int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1179"), SuppressUnmanagedCodeSecurity]
public static extern int VpeGetHtmlPageBorders(IntPtr hDoc);

/// <summary>
/// yes_no int flag.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1180"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetHtmlPageSeparators(IntPtr hDoc, int yes_no);

/// <summary>
/// Returns the flag as an int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1181"), SuppressUnmanagedCodeSecurity]
public static extern int VpeGetHtmlPageSeparators(IntPtr hDoc);

/// <summary>
/// yes_no int flag.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1182"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetXmlPictureExport(IntPtr hDoc, int yes_no);

/// <summary>
/// Returns the flag as an int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1183"), SuppressUnmanagedCodeSecurity]
public static extern int VpeGetXmlPictureExport(IntPtr hDoc);

/// <summary>
/// scale as a double.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1184"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetOdtTextWidthScale(IntPtr hDoc, double scale);

/// <summary>
/// Returns the scale as a double.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1185"), SuppressUnmanagedCodeSecurity]
public static extern double VpeGetOdtTextWidthScale(IntPtr hDoc);

/// <summary>
/// scale as a double.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1186"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetOdtTextPtSizeScale(IntPtr hDoc, double scale);

/// <summary>
/// Returns the scale as a double.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1187"), SuppressUnmanagedCodeSecurity]
public static extern double VpeGetOdtTextPtSizeScale(IntPtr hDoc);

/// <summary>
/// line_height as a double.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1188"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetOdtLineHeight(IntPtr hDoc, double line_height);

/// <summary>
/// Returns the line height as a double.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1189"), SuppressUnmanagedCodeSecurity]
public static extern double VpeGetOdtLineHeight(IntPtr hDoc);

/// <summary>
/// yes_no int flag.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1190"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetOdtAutoTextboxHeight(IntPtr hDoc, int yes_no);

/// <summary>
/// Returns the flag as an int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1191"), SuppressUnmanagedCodeSecurity]
public static extern int VpeGetOdtAutoTextboxHeight(IntPtr hDoc);

/// <summary>
/// yes_no int flag.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1192"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetOdtPositionProtect(IntPtr hDoc, int yes_no);

/// <summary>
/// Returns the flag as an int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1193"), SuppressUnmanagedCodeSecurity]
public static extern int VpeGetOdtPositionProtect(IntPtr hDoc);

/// <summary>
/// Takes only the handle.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1194"), SuppressUnmanagedCodeSecurity]
public static extern void VpeClearPage(IntPtr hDoc);

/// <summary>
/// Takes only the handle.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1195"), SuppressUnmanagedCodeSecurity]
public static extern void VpeRemovePage(IntPtr hDoc);

/// <summary>
/// Takes only the handle.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1196"), SuppressUnmanagedCodeSecurity]
public static extern void VpeInsertPage(IntPtr hDoc);

/// <summary>
/// yes_no int flag.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1197"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetInsertAtBottomZOrder(IntPtr hDoc, int yes_no);

/// <summary>
/// Returns the flag as an int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1198"), SuppressUnmanagedCodeSecurity]
public static extern int VpeGetInsertAtBottomZOrder(IntPtr hDoc);

///////////////////////////////////////
// Font Attributes Functions 

[DllImport("vpei3273.dll", EntryPoint = "#1199"), SuppressUnmanagedCodeSecurity]
public static extern double VpeGetFontAscent(IntPtr hDoc);

/// <summary>
/// Returns a double, like VpeGetFontAscent above.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1200"), SuppressUnmanagedCodeSecurity]
public static extern double VpeGetFontDescent(IntPtr hDoc);

/// <summary>
/// Returns a double.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1201"), SuppressUnmanagedCodeSecurity]
public static extern double VpeGetFontInternalLeading(IntPtr hDoc);

/// <summary>
/// Returns a double.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1202"), SuppressUnmanagedCodeSecurity]
public static extern double VpeGetFontExternalLeading(IntPtr hDoc);

/// <summary>
/// Returns the same IntPtr type as VpeCreateTextBlock, from ANSI text; VpeCreateTextBlockRTFU is
/// the UTF-16 form.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1203"), SuppressUnmanagedCodeSecurity]
public static extern IntPtr VpeCreateTextBlockRTF(IntPtr hDoc, string text);

/// <summary>
/// level as an int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1204"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetPDFALevel(IntPtr hDoc, int level);

/// <summary>
/// Returns the level int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1205"), SuppressUnmanagedCodeSecurity]
public static extern int VpeGetPDFALevel(IntPtr hDoc);

/// <summary>
/// Six ANSI strings in fixed order: Subtype, OutputCondition, OutputConditionIdentifier,
/// RegistryName, Info and FileName; swapping any two changes what native code receives.
/// VpeAddColorProfileU is the UTF-16 form.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1206"), SuppressUnmanagedCodeSecurity]
public static extern void VpeAddColorProfile(IntPtr hDoc, string Subtype, string OutputCondition, string OutputConditionIdentifier, string RegistryName, string Info, string FileName);

/// <summary>
/// UTF-16 form of VpeWriteRTF.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1207", CharSet = CharSet.Unicode), SuppressUnmanagedCodeSecurity]
public static extern double VpeWriteRTFU(IntPtr hDoc, double x, double y, double x2, double y2, string s);

/// <summary>
/// UTF-16 form of VpeWriteBoxRTF.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1208", CharSet = CharSet.Unicode), SuppressUnmanagedCodeSecurity]
public static extern double VpeWriteBoxRTFU(IntPtr hDoc, double x, double y, double x2, double y2, string s);

/// <summary>
/// UTF-16 form of VpeWriteRTFFile.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1209", CharSet = CharSet.Unicode), SuppressUnmanagedCodeSecurity]
public static extern double VpeWriteRTFFileU(IntPtr hDoc, double x, double y, double x2, double y2, string file_name);

/// <summary>
/// UTF-16 form of VpeWriteBoxRTFFile.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1210", CharSet = CharSet.Unicode), SuppressUnmanagedCodeSecurity]
public static extern double VpeWriteBoxRTFFileU(IntPtr hDoc, double x, double y, double x2, double y2, string file_name);

/// <summary>
/// UTF-16 form of VpeSetRTFFont.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1211", CharSet = CharSet.Unicode), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetRTFFontU(IntPtr hDoc, int ID, string name);

/// <summary>
/// UTF-16 form of VpeRenderRTF.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1212", CharSet = CharSet.Unicode), SuppressUnmanagedCodeSecurity]
public static extern int VpeRenderRTFU(IntPtr hDoc, double x, double y, double x2, double y2, string s);

/// <summary>
/// UTF-16 form of VpeRenderBoxRTF.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1213", CharSet = CharSet.Unicode), SuppressUnmanagedCodeSecurity]
public static extern int VpeRenderBoxRTFU(IntPtr hDoc, double x, double y, double x2, double y2, string s);

/// <summary>
/// UTF-16 form of VpeRenderRTFFile.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1214", CharSet = CharSet.Unicode), SuppressUnmanagedCodeSecurity]
public static extern int VpeRenderRTFFileU(IntPtr hDoc, double x, double y, double x2, double y2, string s);

/// <summary>
/// UTF-16 form of VpeRenderBoxRTFFile.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1215", CharSet = CharSet.Unicode), SuppressUnmanagedCodeSecurity]
public static extern int VpeRenderBoxRTFFileU(IntPtr hDoc, double x, double y, double x2, double y2, string s);

///////////////////////////////////////////
// Chart/Diagram Functions 

[DllImport("vpei3273.dll", EntryPoint = "#1216", CharSet = CharSet.Unicode), SuppressUnmanagedCodeSecurity]
public static extern void VpeChartDataAddLegendU(IntPtr hDoc, IntPtr hChartData, string legend);

/// <summary>
/// UTF-16 form of VpeChartDataAddXLabel, with the same two handles.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1217", CharSet = CharSet.Unicode), SuppressUnmanagedCodeSecurity]
public static extern void VpeChartDataAddXLabelU(IntPtr hDoc, IntPtr hChartData, string xlabel);

/// <summary>
/// UTF-16 form of VpeChartDataAddYLabel.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1218", CharSet = CharSet.Unicode), SuppressUnmanagedCodeSecurity]
public static extern void VpeChartDataAddYLabelU(IntPtr hDoc, IntPtr hChartData, string ylabel);

/// <summary>
/// UTF-16 form of VpeChartDataSetXAxisTitle.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1219", CharSet = CharSet.Unicode), SuppressUnmanagedCodeSecurity]
public static extern void VpeChartDataSetXAxisTitleU(IntPtr hDoc, IntPtr hChartData, string x_axis_title);

/// <summary>
/// UTF-16 form of VpeChartDataSetYAxisTitle.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1220", CharSet = CharSet.Unicode), SuppressUnmanagedCodeSecurity]
public static extern void VpeChartDataSetYAxisTitleU(IntPtr hDoc, IntPtr hChartData, string y_axis_title);

/// <summary>
/// UTF-16 form of VpeSetChartTitle.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1221", CharSet = CharSet.Unicode), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetChartTitleU(IntPtr hDoc, string title);

/// <summary>
/// UTF-16 form of VpeSetChartSubTitle.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1222", CharSet = CharSet.Unicode), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetChartSubTitleU(IntPtr hDoc, string subtitle);

/// <summary>
/// UTF-16 form of VpeSetChartFootNote.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1223", CharSet = CharSet.Unicode), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetChartFootNoteU(IntPtr hDoc, string footnote);

/// <summary>
/// UTF-16 form of VpeSetChartTitleFontName.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1224", CharSet = CharSet.Unicode), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetChartTitleFontNameU(IntPtr hDoc, string font_name);

/// <summary>
/// UTF-16 form of VpeSetChartFootNoteFontName.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1225", CharSet = CharSet.Unicode), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetChartFootNoteFontNameU(IntPtr hDoc, string font_name);

/// <summary>
/// UTF-16 form of VpeSetChartLegendFontName.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1226", CharSet = CharSet.Unicode), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetChartLegendFontNameU(IntPtr hDoc, string font_name);

/// <summary>
/// UTF-16 form of VpeSetChartLabelsFontName.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1227", CharSet = CharSet.Unicode), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetChartLabelsFontNameU(IntPtr hDoc, string font_name);

/// <summary>
/// UTF-16 form of VpeSetChartAxesFontName.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1228", CharSet = CharSet.Unicode), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetChartAxesFontNameU(IntPtr hDoc, string font_name);

///////////////////////////////////////////
// Picture/Document Import & Export Functions 

[DllImport("vpei3273.dll", EntryPoint = "#1229", CharSet = CharSet.Unicode), SuppressUnmanagedCodeSecurity]
public static extern void VpeDataMatrixU(IntPtr hDoc, double x, double y, double x2, double y2, string lpszText);

/// <summary>
/// UTF-16 form of VpeRenderDataMatrix.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1230", CharSet = CharSet.Unicode), SuppressUnmanagedCodeSecurity]
public static extern void VpeRenderDataMatrixU(IntPtr hDoc, string lpszText, double nWidth, double nHeight, double nModuleWidth);

/// <summary>
/// UTF-16 form of VpeMaxiCode.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1231", CharSet = CharSet.Unicode), SuppressUnmanagedCodeSecurity]
public static extern void VpeMaxiCodeU(IntPtr hDoc, double x, double y, double x2, double y2, string lpszText);

/// <summary>
/// UTF-16 form of VpeRenderMaxiCode.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1232", CharSet = CharSet.Unicode), SuppressUnmanagedCodeSecurity]
public static extern void VpeRenderMaxiCodeU(IntPtr hDoc, string lpszText);

/// <summary>
/// UTF-16 form of VpeMaxiCodeEx; both lpszZip and lpszMessage go as UTF-16.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1233", CharSet = CharSet.Unicode), SuppressUnmanagedCodeSecurity]
public static extern void VpeMaxiCodeExU(IntPtr hDoc, double x, double y, double x2, double y2, int nMode, string lpszZip, int nCountryCode, int nServiceClass, string lpszMessage, int nSymbolNumber, int nSymbolCount);

/// <summary>
/// UTF-16 form of VpeRenderMaxiCodeEx.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1234", CharSet = CharSet.Unicode), SuppressUnmanagedCodeSecurity]
public static extern void VpeRenderMaxiCodeExU(IntPtr hDoc, int nMode, string lpszZip, int nCountryCode, int nServiceClass, string lpszMessage, int nSymbolNumber, int nSymbolCount);

/// <summary>
/// UTF-16 form of VpePDF417.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1235", CharSet = CharSet.Unicode), SuppressUnmanagedCodeSecurity]
public static extern void VpePDF417U(IntPtr hDoc, double x, double y, double x2, double y2, string lpszText);

/// <summary>
/// UTF-16 form of VpeRenderPDF417.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1236", CharSet = CharSet.Unicode), SuppressUnmanagedCodeSecurity]
public static extern void VpeRenderPDF417U(IntPtr hDoc, string lpszText, double nWidth, double nHeight, double nModuleWidth);

/// <summary>
/// UTF-16 form of VpeSetAztecID.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1237", CharSet = CharSet.Unicode), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetAztecIDU(IntPtr hDoc, string id);

/// <summary>
/// UTF-16 form of VpeAztec.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1238", CharSet = CharSet.Unicode), SuppressUnmanagedCodeSecurity]
public static extern void VpeAztecU(IntPtr hDoc, double x, double y, double x2, double y2, string lpszText);

/// <summary>
/// UTF-16 form of VpeRenderAztec.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1239", CharSet = CharSet.Unicode), SuppressUnmanagedCodeSecurity]
public static extern void VpeRenderAztecU(IntPtr hDoc, string lpszText, double nWidth, double nHeight, double nModuleWidth);

/// <summary>
/// UTF-16 form of VpeQRCode.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1240", CharSet = CharSet.Unicode), SuppressUnmanagedCodeSecurity]
public static extern void VpeQRCodeU(IntPtr hDoc, double x, double y, double x2, double y2, string lpszText);

/// <summary>
/// UTF-16 form of VpeRenderQRCode.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1241", CharSet = CharSet.Unicode), SuppressUnmanagedCodeSecurity]
public static extern void VpeRenderQRCodeU(IntPtr hDoc, string lpszText, double nWidth, double nHeight, double nModuleWidth);

/// <summary>
/// UTF-16 form of VpePictureStream.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1242", CharSet = CharSet.Unicode), SuppressUnmanagedCodeSecurity]
public static extern double VpePictureStreamU(IntPtr hDoc, IntPtr hStream, double x, double y, double x2, double y2, string identifier);

/// <summary>
/// UTF-16 form of VpeRenderPictureStream.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1243", CharSet = CharSet.Unicode), SuppressUnmanagedCodeSecurity]
public static extern void VpeRenderPictureStreamU(IntPtr hDoc, IntPtr hStream, double width, double height, string identifier);

/// <summary>
/// UTF-16 form of VpeWriteDocPageRange.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1244", CharSet = CharSet.Unicode), SuppressUnmanagedCodeSecurity]
public static extern int VpeWriteDocPageRangeU(IntPtr hDoc, string file_name, int from_page, int to_page);

/// <summary>
/// UTF-16 form of VpeReadDocPageRange.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1245", CharSet = CharSet.Unicode), SuppressUnmanagedCodeSecurity]
public static extern int VpeReadDocPageRangeU(IntPtr hDoc, string file_name, int from_page, int to_page);

///////////////////////////////////////
// Font Attributes Functions 

[DllImport("vpei3273.dll", EntryPoint = "#1246", CharSet = CharSet.Unicode), SuppressUnmanagedCodeSecurity]
public static extern IntPtr VpeCreateTextBlockRTFU(IntPtr hDoc, string text);

///////////////////////////////////////////
// Misc Document Access Functions 

[DllImport("vpei3273.dll", EntryPoint = "#1247", CharSet = CharSet.Unicode), SuppressUnmanagedCodeSecurity]
public static extern void VpeAddColorProfileU(IntPtr hDoc, string Subtype, string OutputCondition, string OutputConditionIdentifier, string RegistryName, string Info, string FileName);

/// <summary>
/// options as a single int, so flag values are combined with | before the call.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1248", CharSet = CharSet.Unicode), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetJpegExportOptions(IntPtr hDoc, int options);

/// <summary>
/// Returns the options int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1249", CharSet = CharSet.Unicode), SuppressUnmanagedCodeSecurity]
public static extern int VpeGetJpegExportOptions(IntPtr hDoc);

/// <summary>
/// options as a single int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1250", CharSet = CharSet.Unicode), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetTiffExportOptions(IntPtr hDoc, int options);

/// <summary>
/// Returns the options int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1251", CharSet = CharSet.Unicode), SuppressUnmanagedCodeSecurity]
public static extern int VpeGetTiffExportOptions(IntPtr hDoc);

/// <summary>
/// options as a single int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1252", CharSet = CharSet.Unicode), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetGifExportOptions(IntPtr hDoc, int options);

/// <summary>
/// Returns the options int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1253", CharSet = CharSet.Unicode), SuppressUnmanagedCodeSecurity]
public static extern int VpeGetGifExportOptions(IntPtr hDoc);

/// <summary>
/// options as a single int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1254", CharSet = CharSet.Unicode), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetBmpExportOptions(IntPtr hDoc, int options);

/// <summary>
/// Returns the options int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1255", CharSet = CharSet.Unicode), SuppressUnmanagedCodeSecurity]
public static extern int VpeGetBmpExportOptions(IntPtr hDoc);

/// <summary>
/// options as a single int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1256", CharSet = CharSet.Unicode), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetPnmExportOptions(IntPtr hDoc, int options);

/// <summary>
/// Returns the options int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1257", CharSet = CharSet.Unicode), SuppressUnmanagedCodeSecurity]
public static extern int VpeGetPnmExportOptions(IntPtr hDoc);

/// <summary>
/// depth as an int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1258", CharSet = CharSet.Unicode), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetPictureExportColorDepth(IntPtr hDoc, int depth);

/// <summary>
/// dither as an int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1259", CharSet = CharSet.Unicode), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetPictureExportDither(IntPtr hDoc, int dither);

/// <summary>
/// UTF-16 file name, int page_no, int result.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1260", CharSet = CharSet.Unicode), SuppressUnmanagedCodeSecurity]
public static extern int VpePictureExportPage(IntPtr hDoc, string file_name, int page_no);

/// <summary>
/// Adds a four-double rectangle to VpePictureExportPage's parameters.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1261", CharSet = CharSet.Unicode), SuppressUnmanagedCodeSecurity]
public static extern int VpePictureExport(IntPtr hDoc, string file_name, int page_no, double x, double y, double x2, double y2);

/// <summary>
/// Stream form of VpePictureExportPage: hStream replaces the file name.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1262", CharSet = CharSet.Unicode), SuppressUnmanagedCodeSecurity]
public static extern int VpePictureExportPageStream(IntPtr hDoc, IntPtr hStream, int page_no);

/// <summary>
/// Stream form of VpePictureExport with the same rectangle.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1263", CharSet = CharSet.Unicode), SuppressUnmanagedCodeSecurity]
public static extern int VpePictureExportStream(IntPtr hDoc, IntPtr hStream, int page_no, double x, double y, double x2, double y2);

/// <summary>
/// s goes as UTF-16 and a double comes back.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1264", CharSet = CharSet.Unicode), SuppressUnmanagedCodeSecurity]
public static extern double VpeGetCharacterHeight(IntPtr hDoc, string s);

///////////////////////////////////////////
// Event Routing Functions 
[DllImport("vpei3273.dll", EntryPoint = "#1265"), SuppressUnmanagedCodeSecurity]
public static extern void VpeEnableClickEvents(IntPtr hDoc, int yes_no);

/// <summary>
/// id as an int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1266"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetObjectID(IntPtr hDoc, int id);

/// <summary>
/// Returns the id int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1267"), SuppressUnmanagedCodeSecurity]
public static extern int VpeGetObjectID(IntPtr hDoc);

/// <summary>
/// lParam is an int, 32 bits on every platform, so it cannot carry a pointer-sized value in a
/// 64-bit process; VpeGetUDOlParam reads it back.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1268"), SuppressUnmanagedCodeSecurity]
public static extern void VpeCreateUDO(IntPtr hDoc, double x, double y, double x2, double y2, int lParam);

/// <summary>
/// Returns the int lParam.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1269"), SuppressUnmanagedCodeSecurity]
public static extern int VpeGetUDOlParam(IntPtr hDoc);

/// <summary>
/// Returns an opaque IntPtr; nothing here releases or wraps it.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1270"), SuppressUnmanagedCodeSecurity]
public static extern IntPtr VpeGetUDODC(IntPtr hDoc);

/// <summary>
/// rc is passed by ref, so the caller must initialise a RECT first and reads the values native code
/// wrote into it after the call.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1271"), SuppressUnmanagedCodeSecurity]
public static extern void VpeGetUDODrawRect(IntPtr hDoc, ref RECT rc);

/// <summary>
/// Returns an int; test it against 0.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1272"), SuppressUnmanagedCodeSecurity]
public static extern int VpeGetUDOIsPrinting(IntPtr hDoc);

/// <summary>
/// Returns an int; test it against 0.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1273"), SuppressUnmanagedCodeSecurity]
public static extern int VpeGetUDOIsExporting(IntPtr hDoc);

/// <summary>
/// Returns the X value as an int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1274"), SuppressUnmanagedCodeSecurity]
public static extern int VpeGetUDODpiX(IntPtr hDoc);

/// <summary>
/// Returns the Y value as an int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1275"), SuppressUnmanagedCodeSecurity]
public static extern int VpeGetUDODpiY(IntPtr hDoc);

/// <summary>
/// scale as a double.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1276"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetPrintScale(IntPtr hDoc, double scale);

/// <summary>
/// Returns the scale as a double.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1277"), SuppressUnmanagedCodeSecurity]
public static extern double VpeGetPrintScale(IntPtr hDoc);

/// <summary>
/// Same UTF-16 file name, int page_no and int result as VpePictureExportPage, bound to ordinal
/// 1278.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1278", CharSet = CharSet.Unicode), SuppressUnmanagedCodeSecurity]
public static extern int VpePictureExportPageU(IntPtr hDoc, string file_name, int page_no);

/// <summary>
/// Same parameters as VpePictureExport, bound to ordinal 1279.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1279", CharSet = CharSet.Unicode), SuppressUnmanagedCodeSecurity]
public static extern int VpePictureExportU(IntPtr hDoc, string file_name, int page_no, double x, double y, double x2, double y2);

/// <summary>
/// Same UTF-16 string and double result as VpeGetCharacterHeight, bound to ordinal 1280.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#1280", CharSet = CharSet.Unicode), SuppressUnmanagedCodeSecurity]
public static extern double VpeGetCharacterHeightU(IntPtr hDoc, string s);

///////////////////////////////////////////
// Template Usage Functions

[DllImport("vpei3273.dll", EntryPoint = "#2000"), SuppressUnmanagedCodeSecurity]
public static extern IntPtr VpeLoadTemplate(IntPtr hDoc, string file_name);

/// <summary>
/// Four int keys follow the ANSI file name and pass by value unchanged; returns the same IntPtr
/// type as VpeLoadTemplate. VpeLoadTemplateAuthKeyU is the UTF-16 form.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#2001"), SuppressUnmanagedCodeSecurity]
public static extern IntPtr VpeLoadTemplateAuthKey(IntPtr hDoc, string file_name, int key1, int key2, int key3, int key4);

/// <summary>
/// hTemplate is the IntPtr from VpeLoadTemplate; page is an int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#2002"), SuppressUnmanagedCodeSecurity]
public static extern void VpeUseTemplateSettings(IntPtr hDoc, IntPtr hTemplate, int page);

/// <summary>
/// Same hDoc, hTemplate and page inputs as VpeUseTemplateSettings.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#2003"), SuppressUnmanagedCodeSecurity]
public static extern void VpeUseTemplateMargins(IntPtr hDoc, IntPtr hTemplate, int page);

/// <summary>
/// yes_no int flag.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#2004"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetDateTimeIsUTC(IntPtr hDoc, int yes_no);

/// <summary>
/// Returns the flag as an int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#2005"), SuppressUnmanagedCodeSecurity]
public static extern int VpeGetDateTimeIsUTC(IntPtr hDoc);

/// <summary>
/// Takes hDoc and hTemplate and returns an int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#2006"), SuppressUnmanagedCodeSecurity]
public static extern int VpeDumpTemplate(IntPtr hDoc, IntPtr hTemplate);

/// <summary>
/// Adds an int page to VpeDumpTemplate's parameters.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#2007"), SuppressUnmanagedCodeSecurity]
public static extern int VpeDumpTemplatePage(IntPtr hDoc, IntPtr hTemplate, int page);

/// <summary>
/// Returns an IntPtr of the type that the hObject parameters, as in VpeDeleteObject and
/// VpeSetUDOlParam, take.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#2008"), SuppressUnmanagedCodeSecurity]
public static extern IntPtr VpeGetLastInsertedObject(IntPtr hDoc);

/// <summary>
/// Despite having no U suffix, CharSet.Unicode sends s as UTF-16; returns a double.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#2009", CharSet = CharSet.Unicode), SuppressUnmanagedCodeSecurity]
public static extern double VpeFormField(IntPtr hDoc, double x, double y, double x2, double y2, string s);

/// <summary>
/// Same UTF-16 inputs as VpeFormField, returning an int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#2010", CharSet = CharSet.Unicode), SuppressUnmanagedCodeSecurity]
public static extern int VpeRenderFormField(IntPtr hDoc, double x, double y, double x2, double y2, string s);

/// <summary>
/// count as an int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#2011"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetCharCount(IntPtr hDoc, int count);

/// <summary>
/// Returns the count int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#2012"), SuppressUnmanagedCodeSecurity]
public static extern int VpeGetCharCount(IntPtr hDoc);

/// <summary>
/// pen_size as a double.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#2013"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetDividerPenSize(IntPtr hDoc, double pen_size);

/// <summary>
/// Returns the size as a double.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#2014"), SuppressUnmanagedCodeSecurity]
public static extern double VpeGetDividerPenSize(IntPtr hDoc);

/// <summary>
/// pen_color as a raw int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#2015"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetDividerPenColor(IntPtr hDoc, int pen_color);

/// <summary>
/// Returns the color int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#2016"), SuppressUnmanagedCodeSecurity]
public static extern int VpeGetDividerPenColor(IntPtr hDoc);

/// <summary>
/// position as an int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#2017"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetAltDividerNPosition(IntPtr hDoc, int position);

/// <summary>
/// Returns the position int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#2018"), SuppressUnmanagedCodeSecurity]
public static extern int VpeGetAltDividerNPosition(IntPtr hDoc);

/// <summary>
/// pen_size as a double.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#2019"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetAltDividerPenSize(IntPtr hDoc, double pen_size);

/// <summary>
/// Returns the size as a double.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#2020"), SuppressUnmanagedCodeSecurity]
public static extern double VpeGetAltDividerPenSize(IntPtr hDoc);

/// <summary>
/// pen_color as a raw int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#2021"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetAltDividerPenColor(IntPtr hDoc, int pen_color);

/// <summary>
/// Returns the color int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#2022"), SuppressUnmanagedCodeSecurity]
public static extern int VpeGetAltDividerPenColor(IntPtr hDoc);

/// <summary>
/// pen_size as a double.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#2023"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetBottomLinePenSize(IntPtr hDoc, double pen_size);

/// <summary>
/// Returns the size as a double.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#2024"), SuppressUnmanagedCodeSecurity]
public static extern double VpeGetBottomLinePenSize(IntPtr hDoc);

/// <summary>
/// pen_color as a raw int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#2025"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetBottomLinePenColor(IntPtr hDoc, int pen_color);

/// <summary>
/// Returns the color int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#2026"), SuppressUnmanagedCodeSecurity]
public static extern int VpeGetBottomLinePenColor(IntPtr hDoc);

/// <summary>
/// style as a raw int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#2027"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetDividerStyle(IntPtr hDoc, int style);

/// <summary>
/// Returns the style int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#2028"), SuppressUnmanagedCodeSecurity]
public static extern int VpeGetDividerStyle(IntPtr hDoc);

/// <summary>
/// style as a raw int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#2029"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetAltDividerStyle(IntPtr hDoc, int style);

/// <summary>
/// Returns the style int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#2030"), SuppressUnmanagedCodeSecurity]
public static extern int VpeGetAltDividerStyle(IntPtr hDoc);

/// <summary>
/// flags as a single int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#2031"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetFormFieldFlags(IntPtr hDoc, int flags);

/// <summary>
/// Returns the flags int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#2032"), SuppressUnmanagedCodeSecurity]
public static extern int VpeGetFormFieldFlags(IntPtr hDoc);

/// <summary>
/// Takes hObject rather than hDoc; lParam is again a 32-bit int on every platform.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#2033"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetUDOlParam(IntPtr hObject, int lParam);

/////////////////////////////////////////////////////////////////
// Functions to work with previously inserted template objects

[DllImport("vpei3273.dll", EntryPoint = "#2034"), SuppressUnmanagedCodeSecurity]
public static extern void VpeDeleteObject(IntPtr hDoc, IntPtr hObject);

/// <summary>
/// Returns an IntPtr of the type VpeGetNextObject takes, so by signature the two can walk a
/// sequence of objects.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#2035"), SuppressUnmanagedCodeSecurity]
public static extern IntPtr VpeGetFirstObject(IntPtr hDoc);

/// <summary>
/// Returns the same object IntPtr type.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#2036"), SuppressUnmanagedCodeSecurity]
public static extern IntPtr VpeGetClickedObject(IntPtr hDoc);

//////////////////////////////////////////////////
// Functions to work with the template structure

[DllImport("vpei3273.dll", EntryPoint = "#2037"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetTplMaster(IntPtr hTemplate, int yes_no);

/// <summary>
/// Takes hTemplate only.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#2038"), SuppressUnmanagedCodeSecurity]
public static extern void VpeClearTplFields(IntPtr hTemplate);

/// <summary>
/// Two UTF-16 strings select the field by data_source_prefix and field_name; the value comes back
/// in the [Out] StringBuilder with a ref uint size, and an int result is returned alongside.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#2039", CharSet = CharSet.Unicode), SuppressUnmanagedCodeSecurity]
public static extern int VpeGetTplFieldAsString(IntPtr hTemplate, string data_source_prefix, string field_name, [MarshalAs(UnmanagedType.LPTStr), Out] StringBuilder value, ref uint size);

/// <summary>
/// Same two selector strings plus a UTF-16 value.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#2040", CharSet = CharSet.Unicode), SuppressUnmanagedCodeSecurity]
public static extern int VpeSetTplFieldAsString(IntPtr hTemplate, string data_source_prefix, string field_name, string value);

/// <summary>
/// value is a ref int, so it must be assigned before the call and holds what native code wrote
/// afterwards.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#2041", CharSet = CharSet.Unicode), SuppressUnmanagedCodeSecurity]
public static extern int VpeGetTplFieldAsInteger(IntPtr hTemplate, string data_source_prefix, string field_name, ref int value);

/// <summary>
/// value as an int by value.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#2042", CharSet = CharSet.Unicode), SuppressUnmanagedCodeSecurity]
public static extern int VpeSetTplFieldAsInteger(IntPtr hTemplate, string data_source_prefix, string field_name, int value);

/// <summary>
/// value is a ref double, assigned before the call and read after it.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#2043", CharSet = CharSet.Unicode), SuppressUnmanagedCodeSecurity]
public static extern int VpeGetTplFieldAsNumber(IntPtr hTemplate, string data_source_prefix, string field_name, ref double value);

/// <summary>
/// value as a double by value.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#2044", CharSet = CharSet.Unicode), SuppressUnmanagedCodeSecurity]
public static extern int VpeSetTplFieldAsNumber(IntPtr hTemplate, string data_source_prefix, string field_name, double value);

/// <summary>
/// Seven ints by ref: year, month, day, hour, minute, second and msec; each must be assigned before
/// the call because of ref, and each may hold a new value afterwards.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#2045", CharSet = CharSet.Unicode), SuppressUnmanagedCodeSecurity]
public static extern int VpeGetTplFieldAsDateTime(IntPtr hTemplate, string data_source_prefix, string field_name, ref int year, ref int month, ref int day, ref int hour, ref int minute, ref int second, ref int msec);

/// <summary>
/// The same seven ints passed by value in the same order.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#2046", CharSet = CharSet.Unicode), SuppressUnmanagedCodeSecurity]
public static extern int VpeSetTplFieldAsDateTime(IntPtr hTemplate, string data_source_prefix, string field_name, int year, int month, int day, int hour, int minute, int second, int msec);

/// <summary>
/// value is a ref double.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#2047", CharSet = CharSet.Unicode), SuppressUnmanagedCodeSecurity]
public static extern int VpeGetTplFieldAsOleDateTime(IntPtr hTemplate, string data_source_prefix, string field_name, ref double value);

/// <summary>
/// value as a double by value.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#2048", CharSet = CharSet.Unicode), SuppressUnmanagedCodeSecurity]
public static extern int VpeSetTplFieldAsOleDateTime(IntPtr hTemplate, string data_source_prefix, string field_name, double value);

/// <summary>
/// value is a ref double.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#2049", CharSet = CharSet.Unicode), SuppressUnmanagedCodeSecurity]
public static extern int VpeGetTplFieldAsJavaDateTime(IntPtr hTemplate, string data_source_prefix, string field_name, ref double value);

/// <summary>
/// value as a double by value.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#2050", CharSet = CharSet.Unicode), SuppressUnmanagedCodeSecurity]
public static extern int VpeSetTplFieldAsJavaDateTime(IntPtr hTemplate, string data_source_prefix, string field_name, double value);

/// <summary>
/// The boolean is a ref int; compare it with 0 rather than cast it.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#2051", CharSet = CharSet.Unicode), SuppressUnmanagedCodeSecurity]
public static extern int VpeGetTplFieldAsBoolean(IntPtr hTemplate, string data_source_prefix, string field_name, ref int value);

/// <summary>
/// The boolean is an int, so a C# bool becomes 1 or 0 first.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#2052", CharSet = CharSet.Unicode), SuppressUnmanagedCodeSecurity]
public static extern int VpeSetTplFieldAsBoolean(IntPtr hTemplate, string data_source_prefix, string field_name, int value);

/// <summary>
/// Returns an int; test it against 0.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#2053", CharSet = CharSet.Unicode), SuppressUnmanagedCodeSecurity]
public static extern int VpeGetTplFieldIsNull(IntPtr hTemplate, string data_source_prefix, string field_name);

/// <summary>
/// Takes only the selectors and returns an int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#2054", CharSet = CharSet.Unicode), SuppressUnmanagedCodeSecurity]
public static extern int VpeSetTplFieldToNull(IntPtr hTemplate, string data_source_prefix, string field_name);

/// <summary>
/// Same [Out] StringBuilder and ref uint size pattern as VpeGetTplFieldAsString.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#2055", CharSet = CharSet.Unicode), SuppressUnmanagedCodeSecurity]
public static extern int VpeGetTplFieldNullValueText(IntPtr hTemplate, string data_source_prefix, string field_name, [MarshalAs(UnmanagedType.LPTStr), Out] StringBuilder text, ref uint size);

/// <summary>
/// Selectors plus a UTF-16 text.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#2056", CharSet = CharSet.Unicode), SuppressUnmanagedCodeSecurity]
public static extern int VpeSetTplFieldNullValueText(IntPtr hTemplate, string data_source_prefix, string field_name, string text);

/// <summary>
/// Returns the page count as an int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#2057"), SuppressUnmanagedCodeSecurity]
public static extern int VpeGetTplPageCount(IntPtr hTemplate);

/// <summary>
/// int page in, double out.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#2058"), SuppressUnmanagedCodeSecurity]
public static extern double VpeGetTplPageWidth(IntPtr hTemplate, int page);

/// <summary>
/// int page plus double width.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#2059"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetTplPageWidth(IntPtr hTemplate, int page, double width);

/// <summary>
/// int page in, double out.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#2060"), SuppressUnmanagedCodeSecurity]
public static extern double VpeGetTplPageHeight(IntPtr hTemplate, int page);

/// <summary>
/// int page plus double height.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#2061"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetTplPageHeight(IntPtr hTemplate, int page, double height);

/// <summary>
/// int page in, int out.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#2062"), SuppressUnmanagedCodeSecurity]
public static extern int VpeGetTplPageOrientation(IntPtr hTemplate, int page);

/// <summary>
/// int page plus int orientation.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#2063"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetTplPageOrientation(IntPtr hTemplate, int page, int orientation);

/// <summary>
/// int page in, int out.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#2064"), SuppressUnmanagedCodeSecurity]
public static extern int VpeGetTplPaperBin(IntPtr hTemplate, int page);

/// <summary>
/// int page plus int bin.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#2065"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetTplPaperBin(IntPtr hTemplate, int page, int bin);

/// <summary>
/// int page in, double out.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#2066"), SuppressUnmanagedCodeSecurity]
public static extern double VpeGetTplLeftMargin(IntPtr hTemplate, int page);

/// <summary>
/// int page plus double margin.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#2067"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetTplLeftMargin(IntPtr hTemplate, int page, double margin);

/// <summary>
/// int page in, double out.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#2068"), SuppressUnmanagedCodeSecurity]
public static extern double VpeGetTplRightMargin(IntPtr hTemplate, int page);

/// <summary>
/// int page plus double margin.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#2069"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetTplRightMargin(IntPtr hTemplate, int page, double margin);

/// <summary>
/// int page in, double out.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#2070"), SuppressUnmanagedCodeSecurity]
public static extern double VpeGetTplTopMargin(IntPtr hTemplate, int page);

/// <summary>
/// int page plus double margin.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#2071"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetTplTopMargin(IntPtr hTemplate, int page, double margin);

/// <summary>
/// int page in, double out.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#2072"), SuppressUnmanagedCodeSecurity]
public static extern double VpeGetTplBottomMargin(IntPtr hTemplate, int page);

/// <summary>
/// int page plus double margin.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#2073"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetTplBottomMargin(IntPtr hTemplate, int page, double margin);

/// <summary>
/// Returns an int count; by signature it pairs with the data_source_index parameters below.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#2074"), SuppressUnmanagedCodeSecurity]
public static extern int VpeGetTplDataSourceCount(IntPtr hTemplate);

/// <summary>
/// data_source_index in; returns an IntPtr of the type the hDataSource parameters take.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#2075"), SuppressUnmanagedCodeSecurity]
public static extern IntPtr VpeGetTplDataSourceObject(IntPtr hTemplate, int data_source_index);

/// <summary>
/// Index plus [Out] StringBuilder and ref uint size; strings here use the default ANSI setting,
/// with a U form below.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#2076"), SuppressUnmanagedCodeSecurity]
public static extern void VpeGetTplDataSourceFileName(IntPtr hTemplate, int data_source_index, [MarshalAs(UnmanagedType.LPTStr), Out] StringBuilder value, ref uint size);

/// <summary>
/// Same buffer pattern as VpeGetTplDataSourceFileName.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#2077"), SuppressUnmanagedCodeSecurity]
public static extern void VpeGetTplDataSourcePrefix(IntPtr hTemplate, int data_source_index, [MarshalAs(UnmanagedType.LPTStr), Out] StringBuilder value, ref uint size);

/// <summary>
/// Same buffer pattern as VpeGetTplDataSourceFileName.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#2078"), SuppressUnmanagedCodeSecurity]
public static extern void VpeGetTplDataSourceDescription(IntPtr hTemplate, int data_source_index, [MarshalAs(UnmanagedType.LPTStr), Out] StringBuilder value, ref uint size);

/// <summary>
/// Returns an int count of fields for one data_source_index.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#2079"), SuppressUnmanagedCodeSecurity]
public static extern int VpeGetTplFieldCount(IntPtr hTemplate, int data_source_index);

/// <summary>
/// Two indexes in; returns an IntPtr of the type the hField parameters take.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#2080"), SuppressUnmanagedCodeSecurity]
public static extern IntPtr VpeGetTplFieldObject(IntPtr hTemplate, int data_source_index, int field_index);

/// <summary>
/// Two indexes plus the StringBuilder and ref uint size.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#2081"), SuppressUnmanagedCodeSecurity]
public static extern void VpeGetTplFieldName(IntPtr hTemplate, int data_source_index, int field_index, [MarshalAs(UnmanagedType.LPTStr), Out] StringBuilder value, ref uint size);

/// <summary>
/// Two indexes plus the StringBuilder and ref uint size.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#2082"), SuppressUnmanagedCodeSecurity]
public static extern void VpeGetTplFieldDescription(IntPtr hTemplate, int data_source_index, int field_index, [MarshalAs(UnmanagedType.LPTStr), Out] StringBuilder value, ref uint size);

/// <summary>
/// Both selector strings go as ANSI here; VpeFindTplFieldObjectU sends them as UTF-16. Returns a
/// field IntPtr.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#2083"), SuppressUnmanagedCodeSecurity]
public static extern IntPtr VpeFindTplFieldObject(IntPtr hTemplate, string data_source_prefix, string field_name);

/// <summary>
/// int page in, int count out.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#2084"), SuppressUnmanagedCodeSecurity]
public static extern int VpeGetTplVpeObjectCount(IntPtr hTemplate, int page);

/// <summary>
/// int page and int index in, an object IntPtr out.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#2085"), SuppressUnmanagedCodeSecurity]
public static extern IntPtr VpeGetTplVpeObject(IntPtr hTemplate, int page, int index);

/// <summary>
/// ANSI object_name; VpeFindTplVpeObjectU is the UTF-16 form.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#2086"), SuppressUnmanagedCodeSecurity]
public static extern IntPtr VpeFindTplVpeObject(IntPtr hTemplate, string object_name);

///////////////////////////////////////
// Functions to work with template fields

[DllImport("vpei3273.dll", EntryPoint = "#2087"), SuppressUnmanagedCodeSecurity]
public static extern int VpeGetFieldAsString(IntPtr hField, [MarshalAs(UnmanagedType.LPTStr), Out] StringBuilder value, ref uint size);

/// <summary>
/// CharSet.Unicode sends value as UTF-16 though the name has no U suffix; returns an int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#2088", CharSet = CharSet.Unicode), SuppressUnmanagedCodeSecurity]
public static extern int VpeSetFieldAsString(IntPtr hField, string value);

/// <summary>
/// value is a ref int, assigned before the call.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#2089"), SuppressUnmanagedCodeSecurity]
public static extern int VpeGetFieldAsInteger(IntPtr hField, ref int value);

/// <summary>
/// value as an int by value.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#2090"), SuppressUnmanagedCodeSecurity]
public static extern int VpeSetFieldAsInteger(IntPtr hField, int value);

/// <summary>
/// value is a ref double.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#2091"), SuppressUnmanagedCodeSecurity]
public static extern int VpeGetFieldAsNumber(IntPtr hField, ref double value);

/// <summary>
/// value as a double by value.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#2092"), SuppressUnmanagedCodeSecurity]
public static extern int VpeSetFieldAsNumber(IntPtr hField, double value);

/// <summary>
/// Seven ref ints in year, month, day, hour, minute, second, msec order, each assigned before the
/// call.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#2093"), SuppressUnmanagedCodeSecurity]
public static extern int VpeGetFieldAsDateTime(IntPtr hField, ref int year, ref int month, ref int day, ref int hour, ref int minute, ref int second, ref int msec);

/// <summary>
/// The same seven ints by value.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#2094"), SuppressUnmanagedCodeSecurity]
public static extern int VpeSetFieldAsDateTime(IntPtr hField, int year, int month, int day, int hour, int minute, int second, int msec);

/// <summary>
/// value is a ref double.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#2095"), SuppressUnmanagedCodeSecurity]
public static extern int VpeGetFieldAsOleDateTime(IntPtr hField, ref double value);

/// <summary>
/// value as a double by value.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#2096"), SuppressUnmanagedCodeSecurity]
public static extern int VpeSetFieldAsOleDateTime(IntPtr hField, double value);

/// <summary>
/// value is a ref double.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#2097"), SuppressUnmanagedCodeSecurity]
public static extern int VpeGetFieldAsJavaDateTime(IntPtr hField, ref double value);

/// <summary>
/// value as a double by value.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#2098"), SuppressUnmanagedCodeSecurity]
public static extern int VpeSetFieldAsJavaDateTime(IntPtr hField, double value);

/// <summary>
/// The boolean is a ref int; compare with 0.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#2099"), SuppressUnmanagedCodeSecurity]
public static extern int VpeGetFieldAsBoolean(IntPtr hField, ref int value);

/// <summary>
/// The boolean is an int; pass 1 or 0.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#2100"), SuppressUnmanagedCodeSecurity]
public static extern int VpeSetFieldAsBoolean(IntPtr hField, int value);

/// <summary>
/// Returns an int; test it against 0.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#2101"), SuppressUnmanagedCodeSecurity]
public static extern int VpeGetFieldIsNull(IntPtr hField);

/// <summary>
/// Takes only hField and returns an int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#2102"), SuppressUnmanagedCodeSecurity]
public static extern int VpeSetFieldToNull(IntPtr hField);

/// <summary>
/// [Out] StringBuilder with ref uint size.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#2103"), SuppressUnmanagedCodeSecurity]
public static extern int VpeGetFieldNullValueText(IntPtr hField, [MarshalAs(UnmanagedType.LPTStr), Out] StringBuilder text, ref uint size);

/// <summary>
/// UTF-16 text via CharSet.Unicode.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#2104", CharSet = CharSet.Unicode), SuppressUnmanagedCodeSecurity]
public static extern int VpeSetFieldNullValueText(IntPtr hField, string text);

/// <summary>
/// [Out] StringBuilder with ref uint size.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#2105"), SuppressUnmanagedCodeSecurity]
public static extern void VpeGetFieldName(IntPtr hField, [MarshalAs(UnmanagedType.LPTStr), Out] StringBuilder value, ref uint size);

/// <summary>
/// [Out] StringBuilder with ref uint size.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#2106"), SuppressUnmanagedCodeSecurity]
public static extern void VpeGetFieldDescription(IntPtr hField, [MarshalAs(UnmanagedType.LPTStr), Out] StringBuilder value, ref uint size);

/// <summary>
/// Returns an IntPtr of the type the hDataSource parameters take.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#2107"), SuppressUnmanagedCodeSecurity]
public static extern IntPtr VpeGetFieldDataSourceObject(IntPtr hField);

/// <summary>
/// hDataSource plus [Out] StringBuilder and ref uint size.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#2108"), SuppressUnmanagedCodeSecurity]
public static extern void VpeGetDataSourceFileName(IntPtr hDataSource, [MarshalAs(UnmanagedType.LPTStr), Out] StringBuilder value, ref uint size);

/// <summary>
/// Same buffer pattern as VpeGetDataSourceFileName.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#2109"), SuppressUnmanagedCodeSecurity]
public static extern void VpeGetDataSourcePrefix(IntPtr hDataSource, [MarshalAs(UnmanagedType.LPTStr), Out] StringBuilder value, ref uint size);

/// <summary>
/// Same buffer pattern as VpeGetDataSourceFileName.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#2110"), SuppressUnmanagedCodeSecurity]
public static extern void VpeGetDataSourceDescription(IntPtr hDataSource, [MarshalAs(UnmanagedType.LPTStr), Out] StringBuilder value, ref uint size);

/// <summary>
/// Returns an int field count for one data source.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#2111"), SuppressUnmanagedCodeSecurity]
public static extern int VpeGetDataSourceFieldCount(IntPtr hDataSource);

/// <summary>
/// int field_index in, field IntPtr out.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#2112"), SuppressUnmanagedCodeSecurity]
public static extern IntPtr VpeGetDataSourceFieldObject(IntPtr hDataSource, int field_index);

/// <summary>
/// Takes hTplVpeObject and returns an int count; by signature it pairs with the index of the next
/// two calls.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#2113"), SuppressUnmanagedCodeSecurity]
public static extern int VpeGetInsertedVpeObjectCount(IntPtr hTplVpeObject);

/// <summary>
/// int index in, object IntPtr out.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#2114"), SuppressUnmanagedCodeSecurity]
public static extern IntPtr VpeGetInsertedVpeObject(IntPtr hTplVpeObject, int index);

/// <summary>
/// int index in, int page number out.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#2115"), SuppressUnmanagedCodeSecurity]
public static extern int VpeGetInsertedVpeObjectPageNo(IntPtr hTplVpeObject, int index);

///////////////////////////////////////
// Functions to work with Vpe objects in templates

[DllImport("vpei3273.dll", EntryPoint = "#2116"), SuppressUnmanagedCodeSecurity]
public static extern void VpeGetObjName(IntPtr hObject, [MarshalAs(UnmanagedType.LPTStr), Out] StringBuilder value, ref uint size);

/// <summary>
/// Takes an object handle and returns another IntPtr.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#2117"), SuppressUnmanagedCodeSecurity]
public static extern IntPtr VpeGetObjTemplateObject(IntPtr hObject);

/// <summary>
/// Returns an int kind code; no managed enum maps it.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#2118"), SuppressUnmanagedCodeSecurity]
public static extern int VpeGetObjKind(IntPtr hObject);

/// <summary>
/// [Out] StringBuilder with ref uint size.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#2119"), SuppressUnmanagedCodeSecurity]
public static extern void VpeGetObjText(IntPtr hObject, [MarshalAs(UnmanagedType.LPTStr), Out] StringBuilder value, ref uint size);

/// <summary>
/// Same buffer pattern as VpeGetObjText, bound to ordinal 2120.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#2120"), SuppressUnmanagedCodeSecurity]
public static extern void VpeGetObjResolvedText(IntPtr hObject, [MarshalAs(UnmanagedType.LPTStr), Out] StringBuilder value, ref uint size);

/// <summary>
/// Returns a double.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#2121"), SuppressUnmanagedCodeSecurity]
public static extern double VpeGetObjLeft(IntPtr hObject);

/// <summary>
/// Returns a double.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#2122"), SuppressUnmanagedCodeSecurity]
public static extern double VpeGetObjTop(IntPtr hObject);

/// <summary>
/// Returns a double.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#2123"), SuppressUnmanagedCodeSecurity]
public static extern double VpeGetObjRight(IntPtr hObject);

/// <summary>
/// Returns a double.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#2124"), SuppressUnmanagedCodeSecurity]
public static extern double VpeGetObjBottom(IntPtr hObject);

/// <summary>
/// [Out] StringBuilder with ref uint size.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#2125"), SuppressUnmanagedCodeSecurity]
public static extern void VpeGetObjPictureFileName(IntPtr hObject, [MarshalAs(UnmanagedType.LPTStr), Out] StringBuilder value, ref uint size);

/// <summary>
/// UTF-16 value via CharSet.Unicode despite no U suffix.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#2126", CharSet = CharSet.Unicode), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetObjPictureFileName(IntPtr hObject, string value);

/// <summary>
/// Takes an object handle and returns another of the same type, so results can be fed back in one
/// after another, starting from VpeGetFirstObject.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#2127"), SuppressUnmanagedCodeSecurity]
public static extern IntPtr VpeGetNextObject(IntPtr hObject);

///////////////////////////////////////
// Functions to work with template pages

[DllImport("vpei3273.dll", EntryPoint = "#2128"), SuppressUnmanagedCodeSecurity]
public static extern IntPtr VpeGetTplPageObject(IntPtr hTemplate, int index);

/// <summary>
/// Takes hPage and returns a double.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#2129"), SuppressUnmanagedCodeSecurity]
public static extern double VpeGetTplPageObjWidth(IntPtr hPage);

/// <summary>
/// width as a double.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#2130"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetTplPageObjWidth(IntPtr hPage, double width);

/// <summary>
/// Returns a double.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#2131"), SuppressUnmanagedCodeSecurity]
public static extern double VpeGetTplPageObjHeight(IntPtr hPage);

/// <summary>
/// height as a double.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#2132"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetTplPageObjHeight(IntPtr hPage, double height);

/// <summary>
/// Returns an int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#2133"), SuppressUnmanagedCodeSecurity]
public static extern int VpeGetTplPageObjOrientation(IntPtr hPage);

/// <summary>
/// orientation as an int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#2134"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetTplPageObjOrientation(IntPtr hPage, int orientation);

/// <summary>
/// Returns an int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#2135"), SuppressUnmanagedCodeSecurity]
public static extern int VpeGetTplPageObjPaperBin(IntPtr hPage);

/// <summary>
/// bin as an int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#2136"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetTplPageObjPaperBin(IntPtr hPage, int bin);

/// <summary>
/// Returns a double.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#2137"), SuppressUnmanagedCodeSecurity]
public static extern double VpeGetTplPageObjLeftMargin(IntPtr hPage);

/// <summary>
/// margin as a double.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#2138"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetTplPageObjLeftMargin(IntPtr hPage, double margin);

/// <summary>
/// Returns a double.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#2139"), SuppressUnmanagedCodeSecurity]
public static extern double VpeGetTplPageObjRightMargin(IntPtr hPage);

/// <summary>
/// margin as a double.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#2140"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetTplPageObjRightMargin(IntPtr hPage, double margin);

/// <summary>
/// Returns a double.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#2141"), SuppressUnmanagedCodeSecurity]
public static extern double VpeGetTplPageObjTopMargin(IntPtr hPage);

/// <summary>
/// margin as a double.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#2142"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetTplPageObjTopMargin(IntPtr hPage, double margin);

/// <summary>
/// Returns a double.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#2143"), SuppressUnmanagedCodeSecurity]
public static extern double VpeGetTplPageObjBottomMargin(IntPtr hPage);

/// <summary>
/// margin as a double.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#2144"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetTplPageObjBottomMargin(IntPtr hPage, double margin);

/// <summary>
/// Returns an int count; by signature it pairs with the index of VpeGetTplPageObjVpeObject.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#2145"), SuppressUnmanagedCodeSecurity]
public static extern int VpeGetTplPageObjVpeObjectCount(IntPtr hPage);

/// <summary>
/// int index in, object IntPtr out.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#2146"), SuppressUnmanagedCodeSecurity]
public static extern IntPtr VpeGetTplPageObjVpeObject(IntPtr hPage, int index);

///////////////////////////////////////
// Functions to work with Unicode text elements

[DllImport("vpei3273.dll", EntryPoint = "#2147", CharSet = CharSet.Unicode), SuppressUnmanagedCodeSecurity]
public static extern IntPtr VpeLoadTemplateU(IntPtr hDoc, string file_name);

/// <summary>
/// UTF-16 form of VpeLoadTemplateAuthKey, with the same four int keys.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#2148", CharSet = CharSet.Unicode), SuppressUnmanagedCodeSecurity]
public static extern IntPtr VpeLoadTemplateAuthKeyU(IntPtr hDoc, string file_name, int key1, int key2, int key3, int key4);

/// <summary>
/// Same inputs as VpeFormField, bound to ordinal 2149.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#2149", CharSet = CharSet.Unicode), SuppressUnmanagedCodeSecurity]
public static extern double VpeFormFieldU(IntPtr hDoc, double x, double y, double x2, double y2, string s);

/// <summary>
/// Same inputs as VpeRenderFormField, bound to ordinal 2150.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#2150", CharSet = CharSet.Unicode), SuppressUnmanagedCodeSecurity]
public static extern int VpeRenderFormFieldU(IntPtr hDoc, double x, double y, double x2, double y2, string s);

/// <summary>
/// Same UTF-16 selectors and buffer pattern as VpeGetTplFieldAsString, bound to ordinal 2151.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#2151", CharSet = CharSet.Unicode), SuppressUnmanagedCodeSecurity]
public static extern int VpeGetTplFieldAsStringU(IntPtr hTemplate, string data_source_prefix, string field_name, [MarshalAs(UnmanagedType.LPTStr), Out] StringBuilder value, ref uint size);

/// <summary>
/// Same shape as VpeSetTplFieldAsString.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#2152", CharSet = CharSet.Unicode), SuppressUnmanagedCodeSecurity]
public static extern int VpeSetTplFieldAsStringU(IntPtr hTemplate, string data_source_prefix, string field_name, string value);

/// <summary>
/// ref int value, assigned before the call.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#2153", CharSet = CharSet.Unicode), SuppressUnmanagedCodeSecurity]
public static extern int VpeGetTplFieldAsIntegerU(IntPtr hTemplate, string data_source_prefix, string field_name, ref int value);

/// <summary>
/// int value by value.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#2154", CharSet = CharSet.Unicode), SuppressUnmanagedCodeSecurity]
public static extern int VpeSetTplFieldAsIntegerU(IntPtr hTemplate, string data_source_prefix, string field_name, int value);

/// <summary>
/// ref double value.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#2155", CharSet = CharSet.Unicode), SuppressUnmanagedCodeSecurity]
public static extern int VpeGetTplFieldAsNumberU(IntPtr hTemplate, string data_source_prefix, string field_name, ref double value);

/// <summary>
/// double value by value.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#2156", CharSet = CharSet.Unicode), SuppressUnmanagedCodeSecurity]
public static extern int VpeSetTplFieldAsNumberU(IntPtr hTemplate, string data_source_prefix, string field_name, double value);

/// <summary>
/// Seven ref ints, each assigned before the call.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#2157", CharSet = CharSet.Unicode), SuppressUnmanagedCodeSecurity]
public static extern int VpeGetTplFieldAsDateTimeU(IntPtr hTemplate, string data_source_prefix, string field_name, ref int year, ref int month, ref int day, ref int hour, ref int minute, ref int second, ref int msec);

/// <summary>
/// Seven ints by value.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#2158", CharSet = CharSet.Unicode), SuppressUnmanagedCodeSecurity]
public static extern int VpeSetTplFieldAsDateTimeU(IntPtr hTemplate, string data_source_prefix, string field_name, int year, int month, int day, int hour, int minute, int second, int msec);

/// <summary>
/// ref double value.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#2159", CharSet = CharSet.Unicode), SuppressUnmanagedCodeSecurity]
public static extern int VpeGetTplFieldAsOleDateTimeU(IntPtr hTemplate, string data_source_prefix, string field_name, ref double value);

/// <summary>
/// double value by value.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#2160", CharSet = CharSet.Unicode), SuppressUnmanagedCodeSecurity]
public static extern int VpeSetTplFieldAsOleDateTimeU(IntPtr hTemplate, string data_source_prefix, string field_name, double value);

/// <summary>
/// ref double value.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#2161", CharSet = CharSet.Unicode), SuppressUnmanagedCodeSecurity]
public static extern int VpeGetTplFieldAsJavaDateTimeU(IntPtr hTemplate, string data_source_prefix, string field_name, ref double value);

/// <summary>
/// double value by value.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#2162", CharSet = CharSet.Unicode), SuppressUnmanagedCodeSecurity]
public static extern int VpeSetTplFieldAsJavaDateTimeU(IntPtr hTemplate, string data_source_prefix, string field_name, double value);

/// <summary>
/// ref int boolean; compare with 0.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#2163", CharSet = CharSet.Unicode), SuppressUnmanagedCodeSecurity]
public static extern int VpeGetTplFieldAsBooleanU(IntPtr hTemplate, string data_source_prefix, string field_name, ref int value);

/// <summary>
/// int boolean; pass 1 or 0.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#2164", CharSet = CharSet.Unicode), SuppressUnmanagedCodeSecurity]
public static extern int VpeSetTplFieldAsBooleanU(IntPtr hTemplate, string data_source_prefix, string field_name, int value);

/// <summary>
/// Returns an int; test it against 0.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#2165", CharSet = CharSet.Unicode), SuppressUnmanagedCodeSecurity]
public static extern int VpeGetTplFieldIsNullU(IntPtr hTemplate, string data_source_prefix, string field_name);

/// <summary>
/// Returns an int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#2166", CharSet = CharSet.Unicode), SuppressUnmanagedCodeSecurity]
public static extern int VpeSetTplFieldToNullU(IntPtr hTemplate, string data_source_prefix, string field_name);

/// <summary>
/// [Out] StringBuilder with ref uint size.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#2167", CharSet = CharSet.Unicode), SuppressUnmanagedCodeSecurity]
public static extern int VpeGetTplFieldNullValueTextU(IntPtr hTemplate, string data_source_prefix, string field_name, [MarshalAs(UnmanagedType.LPTStr), Out] StringBuilder text, ref uint size);

/// <summary>
/// UTF-16 text.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#2168", CharSet = CharSet.Unicode), SuppressUnmanagedCodeSecurity]
public static extern int VpeSetTplFieldNullValueTextU(IntPtr hTemplate, string data_source_prefix, string field_name, string text);

/// <summary>
/// UTF-16 form of VpeGetTplDataSourceFileName.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#2169", CharSet = CharSet.Unicode), SuppressUnmanagedCodeSecurity]
public static extern void VpeGetTplDataSourceFileNameU(IntPtr hTemplate, int data_source_index, [MarshalAs(UnmanagedType.LPTStr), Out] StringBuilder value, ref uint size);

/// <summary>
/// UTF-16 form of VpeGetTplDataSourcePrefix.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#2170", CharSet = CharSet.Unicode), SuppressUnmanagedCodeSecurity]
public static extern void VpeGetTplDataSourcePrefixU(IntPtr hTemplate, int data_source_index, [MarshalAs(UnmanagedType.LPTStr), Out] StringBuilder value, ref uint size);

/// <summary>
/// UTF-16 form of VpeGetTplDataSourceDescription.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#2171", CharSet = CharSet.Unicode), SuppressUnmanagedCodeSecurity]
public static extern void VpeGetTplDataSourceDescriptionU(IntPtr hTemplate, int data_source_index, [MarshalAs(UnmanagedType.LPTStr), Out] StringBuilder value, ref uint size);

/// <summary>
/// UTF-16 form of VpeGetTplFieldName.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#2172", CharSet = CharSet.Unicode), SuppressUnmanagedCodeSecurity]
public static extern void VpeGetTplFieldNameU(IntPtr hTemplate, int data_source_index, int field_index, [MarshalAs(UnmanagedType.LPTStr), Out] StringBuilder value, ref uint size);

/// <summary>
/// UTF-16 form of VpeGetTplFieldDescription.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#2173", CharSet = CharSet.Unicode), SuppressUnmanagedCodeSecurity]
public static extern void VpeGetTplFieldDescriptionU(IntPtr hTemplate, int data_source_index, int field_index, [MarshalAs(UnmanagedType.LPTStr), Out] StringBuilder value, ref uint size);

/// <summary>
/// UTF-16 form of VpeFindTplFieldObject.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#2174", CharSet = CharSet.Unicode), SuppressUnmanagedCodeSecurity]
public static extern IntPtr VpeFindTplFieldObjectU(IntPtr hTemplate, string data_source_prefix, string field_name);

/// <summary>
/// UTF-16 form of VpeFindTplVpeObject.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#2175", CharSet = CharSet.Unicode), SuppressUnmanagedCodeSecurity]
public static extern IntPtr VpeFindTplVpeObjectU(IntPtr hTemplate, string object_name);

/// <summary>
/// UTF-16 form of VpeGetFieldAsString.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#2176", CharSet = CharSet.Unicode), SuppressUnmanagedCodeSecurity]
public static extern int VpeGetFieldAsStringU(IntPtr hField, [MarshalAs(UnmanagedType.LPTStr), Out] StringBuilder value, ref uint size);

/// <summary>
/// Same UTF-16 value as VpeSetFieldAsString, bound to ordinal 2177.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#2177", CharSet = CharSet.Unicode), SuppressUnmanagedCodeSecurity]
public static extern int VpeSetFieldAsStringU(IntPtr hField, string value);

/// <summary>
/// UTF-16 form of VpeGetFieldName.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#2178", CharSet = CharSet.Unicode), SuppressUnmanagedCodeSecurity]
public static extern void VpeGetFieldNameU(IntPtr hField, [MarshalAs(UnmanagedType.LPTStr), Out] StringBuilder value, ref uint size);

/// <summary>
/// UTF-16 form of VpeGetFieldDescription.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#2179", CharSet = CharSet.Unicode), SuppressUnmanagedCodeSecurity]
public static extern void VpeGetFieldDescriptionU(IntPtr hField, [MarshalAs(UnmanagedType.LPTStr), Out] StringBuilder value, ref uint size);

/// <summary>
/// UTF-16 form of VpeGetFieldNullValueText.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#2180", CharSet = CharSet.Unicode), SuppressUnmanagedCodeSecurity]
public static extern int VpeGetFieldNullValueTextU(IntPtr hField, [MarshalAs(UnmanagedType.LPTStr), Out] StringBuilder text, ref uint size);

/// <summary>
/// Same UTF-16 text as VpeSetFieldNullValueText, bound to ordinal 2181.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#2181", CharSet = CharSet.Unicode), SuppressUnmanagedCodeSecurity]
public static extern int VpeSetFieldNullValueTextU(IntPtr hField, string text);

/// <summary>
/// UTF-16 form of VpeGetDataSourceFileName.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#2182", CharSet = CharSet.Unicode), SuppressUnmanagedCodeSecurity]
public static extern void VpeGetDataSourceFileNameU(IntPtr hDataSource, [MarshalAs(UnmanagedType.LPTStr), Out] StringBuilder value, ref uint size);

/// <summary>
/// UTF-16 form of VpeGetDataSourcePrefix.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#2183", CharSet = CharSet.Unicode), SuppressUnmanagedCodeSecurity]
public static extern void VpeGetDataSourcePrefixU(IntPtr hDataSource, [MarshalAs(UnmanagedType.LPTStr), Out] StringBuilder value, ref uint size);

/// <summary>
/// UTF-16 form of VpeGetDataSourceDescription.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#2184", CharSet = CharSet.Unicode), SuppressUnmanagedCodeSecurity]
public static extern void VpeGetDataSourceDescriptionU(IntPtr hDataSource, [MarshalAs(UnmanagedType.LPTStr), Out] StringBuilder value, ref uint size);

/// <summary>
/// UTF-16 form of VpeGetObjName.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#2185", CharSet = CharSet.Unicode), SuppressUnmanagedCodeSecurity]
public static extern void VpeGetObjNameU(IntPtr hObject, [MarshalAs(UnmanagedType.LPTStr), Out] StringBuilder value, ref uint size);

/// <summary>
/// UTF-16 form of VpeGetObjText.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#2186", CharSet = CharSet.Unicode), SuppressUnmanagedCodeSecurity]
public static extern void VpeGetObjTextU(IntPtr hObject, [MarshalAs(UnmanagedType.LPTStr), Out] StringBuilder value, ref uint size);

/// <summary>
/// UTF-16 form of VpeGetObjResolvedText.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#2187", CharSet = CharSet.Unicode), SuppressUnmanagedCodeSecurity]
public static extern void VpeGetObjResolvedTextU(IntPtr hObject, [MarshalAs(UnmanagedType.LPTStr), Out] StringBuilder value, ref uint size);

/// <summary>
/// UTF-16 form of VpeGetObjPictureFileName.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#2188", CharSet = CharSet.Unicode), SuppressUnmanagedCodeSecurity]
public static extern void VpeGetObjPictureFileNameU(IntPtr hObject, [MarshalAs(UnmanagedType.LPTStr), Out] StringBuilder value, ref uint size);

/// <summary>
/// Same UTF-16 value as VpeSetObjPictureFileName, bound to ordinal 2189.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#2189", CharSet = CharSet.Unicode), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetObjPictureFileNameU(IntPtr hObject, string value);

///////////////////////////////////////
// GUI Mode Functions

[DllImport("vpei3273.dll", EntryPoint = "#3000"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetCheckmarkColor( IntPtr hDoc, int color ) ;

/// <summary>
/// Returns the color int set through VpeSetCheckmarkColor.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#3001"), SuppressUnmanagedCodeSecurity]
public static extern int VpeGetCheckmarkColor( IntPtr hDoc ) ;

/// <summary>
/// Rectangle in; returns an IntPtr of the type the hControl parameters take.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#3002"), SuppressUnmanagedCodeSecurity]
public static extern IntPtr VpeCheckbox(IntPtr hDoc, double x, double y, double x2, double y2);

/// <summary>
/// default_value as an int; returns an IntPtr that VpeRadioButton takes as
/// hControlRadioButtonGroup.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#3003"), SuppressUnmanagedCodeSecurity]
public static extern IntPtr VpeRadioButtonGroup(IntPtr hDoc, int default_value);

/// <summary>
/// Group handle from VpeRadioButtonGroup plus a rectangle and an int value; returns a control
/// IntPtr.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#3004"), SuppressUnmanagedCodeSecurity]
public static extern IntPtr VpeRadioButton(IntPtr hDoc, IntPtr hControlRadioButtonGroup, double x, double y, double x2, double y2, int value);

/// <summary>
/// s is ANSI; VpeFormFieldControlU sends it as UTF-16. Returns a control IntPtr.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#3005"), SuppressUnmanagedCodeSecurity]
public static extern IntPtr VpeFormFieldControl(IntPtr hDoc, double x, double y, double x2, double y2, string s);

/// <summary>
/// Returns an int; test it against 0.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#3006"), SuppressUnmanagedCodeSecurity]
public static extern int VpeGetDocContainsControls(IntPtr hDoc);

/// <summary>
/// yes_no int flag.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#3007"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetControlsModified(IntPtr hDoc, int yes_no);

/// <summary>
/// Returns the flag as an int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#3008"), SuppressUnmanagedCodeSecurity]
public static extern int VpeGetControlsModified(IntPtr hDoc);

/// <summary>
/// yes_no int flag; returns an int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#3009"), SuppressUnmanagedCodeSecurity]
public static extern int VpeEnableInteraction(IntPtr hDoc, int yes_no);

/// <summary>
/// Returns an int; test it against 0.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#3010"), SuppressUnmanagedCodeSecurity]
public static extern int VpeIsInteractionEnabled(IntPtr hDoc);

/// <summary>
/// Takes only hDoc and returns an int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#3011"), SuppressUnmanagedCodeSecurity]
public static extern int VpeSetFocusToFirstControl(IntPtr hDoc);

/// <summary>
/// Takes both hDoc and hTemplate plus an ANSI name; VpeSetFocusControlByNameU is the UTF-16 form.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#3012"), SuppressUnmanagedCodeSecurity]
public static extern int VpeSetFocusControlByName(IntPtr hDoc, IntPtr hTemplate, string name);

/// <summary>
/// hControl plus hDoc; returns an int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#3013"), SuppressUnmanagedCodeSecurity]
public static extern int VpeSetFocusControl(IntPtr hDoc, IntPtr hControl);

/// <summary>
/// Returns a control IntPtr.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#3014"), SuppressUnmanagedCodeSecurity]
public static extern IntPtr VpeGetFocusControl(IntPtr hDoc);

/// <summary>
/// Takes hTemplate, not hDoc, and an ANSI name; VpeFindControlU is the UTF-16 form.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#3015"), SuppressUnmanagedCodeSecurity]
public static extern IntPtr VpeFindControl(IntPtr hTemplate, string name);

/// <summary>
/// yes_no int flag on one control.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#3016"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetControlEnabled(IntPtr hControl, int yes_no);

/// <summary>
/// Returns the flag as an int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#3017"), SuppressUnmanagedCodeSecurity]
public static extern int VpeGetControlEnabled(IntPtr hControl);

/// <summary>
/// Returns the tab index int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#3018"), SuppressUnmanagedCodeSecurity]
public static extern int VpeGetControlTabIndex(IntPtr hControl);

/// <summary>
/// tab_index as an int.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#3019"), SuppressUnmanagedCodeSecurity]
public static extern void VpeSetControlTabIndex(IntPtr hControl, int tab_index);

/// <summary>
/// Returns an IntPtr, the same type VpeRadioButtonGroup returns.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#3020"), SuppressUnmanagedCodeSecurity]
public static extern IntPtr VpeGetControlGroupObject(IntPtr hControl);

/// <summary>
/// Returns an IntPtr of the type the hField parameters take.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#3021"), SuppressUnmanagedCodeSecurity]
public static extern IntPtr VpeGetControlFieldObject(IntPtr hControl);

/// <summary>
/// Returns an IntPtr of the type the hTplVpeObject parameter takes.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#3022"), SuppressUnmanagedCodeSecurity]
public static extern IntPtr VpeGetControlTplVpeObject(IntPtr hControl);

/// <summary>
/// value is a ref int, assigned before the call.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#3023"), SuppressUnmanagedCodeSecurity]
public static extern int VpeGetControlAsInteger(IntPtr hControl, ref int value);

/// <summary>
/// value as an int by value.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#3024"), SuppressUnmanagedCodeSecurity]
public static extern int VpeSetControlAsInteger(IntPtr hControl, int value);

/// <summary>
/// [Out] StringBuilder with ref uint size; VpeGetControlAsStringU is the UTF-16 form.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#3025"), SuppressUnmanagedCodeSecurity]
public static extern int VpeGetControlAsString(IntPtr hControl, [MarshalAs(UnmanagedType.LPTStr), Out] StringBuilder value, ref uint size);

/// <summary>
/// value as ANSI; VpeSetControlAsStringU is the UTF-16 form.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#3026"), SuppressUnmanagedCodeSecurity]
public static extern int VpeSetControlAsString(IntPtr hControl, string value);

///////////////////////////////////////
// Unicode Functions

[DllImport("vpei3273.dll", EntryPoint = "#3027", CharSet = CharSet.Unicode), SuppressUnmanagedCodeSecurity]
public static extern IntPtr VpeFormFieldControlU(IntPtr hDoc, double x, double y, double x2, double y2, string  s);

/// <summary>
/// UTF-16 form of VpeSetFocusControlByName.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#3028", CharSet = CharSet.Unicode), SuppressUnmanagedCodeSecurity]
public static extern int VpeSetFocusControlByNameU(IntPtr hDoc, IntPtr hTemplate, string name);

/// <summary>
/// UTF-16 form of VpeFindControl.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#3029", CharSet = CharSet.Unicode), SuppressUnmanagedCodeSecurity]
public static extern IntPtr VpeFindControlU(IntPtr hTemplate, string name);

/// <summary>
/// UTF-16 form of VpeGetControlAsString, with the same ref uint size rule.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#3030", CharSet = CharSet.Unicode), SuppressUnmanagedCodeSecurity]
public static extern int VpeGetControlAsStringU(IntPtr hControl, [MarshalAs(UnmanagedType.LPTStr), Out] StringBuilder value, ref uint size);

/// <summary>
/// UTF-16 form of VpeSetControlAsString.
/// </summary>
[DllImport("vpei3273.dll", EntryPoint = "#3031", CharSet = CharSet.Unicode), SuppressUnmanagedCodeSecurity]
public static extern int VpeSetControlAsStringU(IntPtr hControl, string value);

}
}
