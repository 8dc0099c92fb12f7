using System;
using System.ComponentModel;
using System.Runtime.InteropServices;
using System.Text;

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
            hDocument = VPEDLL.VpeOpenDoc(Handle, Text, 0);
            if (hDocument == 0)
            {
                throw new InvalidOperationException(ErrorMessages.APIFailed);
            }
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
            nint hTemplate = VPEDLL.VpeLoadTemplate(hDocument, FileName);
            if (hTemplate == 0)
            {
                throw new InvalidOperationException(ErrorMessages.APIFailed);
            }
            return new TVPETemplate(hTemplate);
        }
    }
}
