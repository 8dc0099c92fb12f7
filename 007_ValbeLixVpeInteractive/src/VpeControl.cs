using System;
using System.ComponentModel;
using System.Runtime.InteropServices;
using System.Text;
using System.Windows.Forms;

namespace ValbeLix.VpeInteractive
{
    public partial class VpeControl
    {
        /// <summary>Required by the Windows.Forms Designer.</summary>
        private Container components = null;

        /// <summary>The licence the licence manager granted this control, if any.</summary>
        protected License LicenseObject;

        /// <summary>The licence key; "0000" when the licence manager found none.</summary>
        protected string LicenseKey;

        /// <summary>The preview window of the open document, handed out by PreviewWindow.</summary>
        protected PreviewHandle cPreviewWindow;

        // The window messages the engine sends to this control, registered by name in the constructor.
        protected int nVpeDestroyWindow, nVpePrint, nVpeAutoPageBreak, nVpePrintNewPage, nVpeHelp, nVpeCloseWindow,
            nVpeObjectClicked, nVpeUDOPaint, nVpeBeforeMail, nVpeAfterMail, nVpePrintDevData, nVpeCanClose,
            nVpeCtrlAfterEnter, nVpeCtrlCanExit, nVpeCtrlAfterExit, nVpeCtrlAfterChange, nVpeFieldAfterChange,
            nVpeBeforeOpenFile, nVpeAfterOpenFile, nVpeBeforeSaveFile, nVpeAfterSaveFile;

        private void InitializeComponent()
        {
            components = new Container();
        }

        [DllImport("user32.dll")]
        private static extern uint RegisterWindowMessage(string lpString);

        [DllImport("kernel32.dll")]
        private static extern int WideCharToMultiByte(uint CodePage, uint dwFlags, [MarshalAs(UnmanagedType.LPWStr)] string lpWideCharStr,
            int cchWideChar, StringBuilder lpMultiByteStr, int cbMultiByte, IntPtr lpDefaultChar, IntPtr lpUsedDefaultChar);

        /// <summary>A character set and its ANSI code page; the font signature (six DWORDs) follows unread.</summary>
        [StructLayout(LayoutKind.Sequential, Size = 32)]
        private struct CHARSETINFO
        {
            public uint ciCharset;
            public uint ciACP;
        }

        [DllImport("gdi32.dll")]
        private static extern bool TranslateCharsetInfo(uint lpSrc, ref CHARSETINFO lpCs, uint dwFlags);

        /// <summary>Opens a new document, which the engine shows in its own preview window.</summary>
        public void OpenDoc()
        {
            ValidateDocIsClosed();
            hDocument = NotZero(VPEDLL.VpeOpenDoc(Handle, Text, 0));
        }

        /// <summary>Closes the open document.</summary>
        public void CloseDoc()
        {
            ValidateDocIsOpen();
            VPEDLL.VpeCloseDoc(hDocument);
            hDocument = 0;
        }

        /// <summary>Loads a template file into the open document.</summary>
        public TVPETemplate LoadTemplate(string FileName)
        {
            ValidateDocIsOpen();
            return new TVPETemplate(NotZero(VPEDLL.VpeLoadTemplate(hDocument, FileName)));
        }

        /// <summary>Creates a stream in memory, growing by ChunkSize bytes at a time.</summary>
        public TVPEStream CreateMemoryStream(int ChunkSize)
        {
            ValidateDocIsOpen();
            return new TVPEStream(NotZero(VPEDLL.VpeCreateMemoryStream(hDocument, ChunkSize)));
        }

        /// <summary>Creates the data of a chart, with room for the given columns (series) and rows.</summary>
        public TVPEChartData ChartDataCreate(int Columns, int Rows)
        {
            ValidateDocIsOpen();
            return new TVPEChartData(NotZero(VPEDLL.VpeChartDataCreate(hDocument, Columns, Rows)));
        }

        /// <summary>Inserts a polyline of up to Size points; its points are added to it.</summary>
        public TVPEPolyLine PolyLine(int Size)
        {
            ValidateDocIsOpen();
            return new TVPEPolyLine(hDocument, NotZero(VPEDLL.VpePolyLine(hDocument, Size)));
        }

        /// <summary>Inserts a polygon of up to Size points; its points are added to it.</summary>
        public TVPEPolygon Polygon(int Size)
        {
            ValidateDocIsOpen();
            return new TVPEPolygon(hDocument, NotZero(VPEDLL.VpePolygon(hDocument, Size)));
        }

        /// <summary>Creates a block of text that can be measured before it is placed.</summary>
        public TVPETextBlock CreateTextBlock(string Text)
        {
            ValidateDocIsOpen();
            return new TVPETextBlock(NotZero(VPEDLL.VpeCreateTextBlock(hDocument, ConvertCodepage(Text))));
        }

        /// <summary>Adds a bookmark under Parent, or at the top level when Parent is null.</summary>
        public TVPEBookmark AddBookmark(TVPEBookmark Parent, string Title)
        {
            ValidateDocIsOpen();
            IntPtr hParent = Parent == null ? IntPtr.Zero : Parent.ObjectHandle;
            return new TVPEBookmark(NotZero(VPEDLL.VpeAddBookmark(hDocument, hParent, ConvertCodepage(Title))));
        }

        /// <summary>A zero handle from the engine means the call failed.</summary>
        private static nint NotZero(nint handle)
        {
            if (handle == 0)
            {
                throw new InvalidOperationException(ErrorMessages.APIFailed);
            }
            return handle;
        }

        /// <summary>
        /// Raises the event of each message the engine sends (registered in the constructor). The
        /// message's wParam carries a number (a print stage, a page, an ObjectID) and its lParam a
        /// handle (a control or a field); where the event can cancel, the message's result answers 1
        /// for cancelled, else 0. Every other message is passed on.
        /// </summary>
        protected override void WndProc(ref Message m)
        {
            int msg = m.Msg;
            if (msg == nVpeDestroyWindow)
            {
                hDocument = 0;
                AfterDestroyWindow?.Invoke(this, EventArgs.Empty);
            }
            else if (msg == nVpeCanClose)
                m.Result = Answer(new CancelEventArgs(), e => Closing?.Invoke(this, e));
            else if (msg == nVpeCloseWindow)
                AfterCloseWindow?.Invoke(this, EventArgs.Empty);
            else if (msg == nVpeHelp)
                HelpRequested?.Invoke(this, new HelpEventArgs(MousePosition));
            else if (msg == nVpeBeforeOpenFile)
                m.Result = Answer(new CancelEventArgs(), e => BeforeOpenFile?.Invoke(this, e));
            else if (msg == nVpeAfterOpenFile)
                AfterOpenFile?.Invoke(this, EventArgs.Empty);
            else if (msg == nVpeBeforeSaveFile)
                m.Result = Answer(new CancelEventArgs(), e => BeforeSaveFile?.Invoke(this, e));
            else if (msg == nVpeAfterSaveFile)
                AfterSaveFile?.Invoke(this, EventArgs.Empty);
            else if (msg == nVpeAutoPageBreak)
                AfterAutoPageBreak?.Invoke(this, EventArgs.Empty);
            else if (msg == nVpePrint)
                m.Result = Answer(new RequestPrintEventArgs((int)m.WParam), e => RequestPrint?.Invoke(this, e));
            else if (msg == nVpePrintNewPage)
                BeforePrintNewPage?.Invoke(this, new PrintEventArgs((int)m.WParam));
            else if (msg == nVpePrintDevData)
                PrintDevData?.Invoke(this, new PrintEventArgs((int)m.WParam));
            else if (msg == nVpeBeforeMail)
                m.Result = Answer(new CancelEventArgs(), e => BeforeMail?.Invoke(this, e));
            else if (msg == nVpeAfterMail)
                AfterMail?.Invoke(this, EventArgs.Empty);
            else if (msg == nVpeObjectClicked)
                ObjectClicked?.Invoke(this, new ObjectClickedEventArgs((int)m.WParam));
            else if (msg == nVpeUDOPaint)
                UDOPaint?.Invoke(this, EventArgs.Empty);
            else if (msg == nVpeCtrlAfterEnter)
                AfterControlEnter?.Invoke(this, new VPEObjectEventArgs(new TVPEObject(m.LParam)));
            else if (msg == nVpeCtrlCanExit)
                m.Result = Answer(new ControlExitEventArgs(new TVPEObject(m.LParam)), e => RequestControlExit?.Invoke(this, e));
            else if (msg == nVpeCtrlAfterExit)
                AfterControlExit?.Invoke(this, new VPEObjectEventArgs(new TVPEObject(m.LParam)));
            else if (msg == nVpeCtrlAfterChange)
                AfterControlChange?.Invoke(this, new VPEObjectEventArgs(new TVPEObject(m.LParam)));
            else if (msg == nVpeFieldAfterChange)
                AfterFieldChange?.Invoke(this, new VPEFieldEventArgs(m.LParam));
            else
                base.WndProc(ref m);
        }

        /// <summary>Raises a cancelable event; the answer to the engine is 1 when it was cancelled.</summary>
        private static IntPtr Answer<T>(T e, Action<T> raise) where T : CancelEventArgs
        {
            raise(e);
            return (IntPtr)(e.Cancel ? 1 : 0);
        }
    }
}
