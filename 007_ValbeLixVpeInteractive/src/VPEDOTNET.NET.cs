using System;
using System.ComponentModel;
using System.Drawing;
using System.IO;
using System.Runtime.InteropServices;
using System.Text;
using System.Windows.Forms;
using VPEDLL = ValbeLix.VpeInteractive.VPEDLL;

namespace ValbeLix.VpeInteractive
{
    public partial class VpeControl : System.Windows.Forms.UserControl
    {
        /* #############################################################################
						Property - Laufzeit (lesen, schreiben)
        #############################################################################
        */
        /* VpeGetAltDividerNPosition/VpeSetAltDividerNPosition */
        /// <summary>The vertical position of the Nth divider of an alternating divider set.</summary>
        [Browsable(false)]
        [DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public int AltDividerNPosition
        {
            get
            {
                ValidateDocIsOpen();
                return VPEDLL.VpeGetAltDividerNPosition(hDocument);
            }
            set
            {
                ValidateDocIsOpen();
                VPEDLL.VpeSetAltDividerNPosition(hDocument, value);
            }
        }

        /* VpeGetAltDividerPenSize/VpeSetAltDividerPenSize */
        /// <summary>The pen size in points for dividers that are inserted in-between the current position and the bottom line. This pen is also used as default for dividers created by AddLine().</summary>
        [Browsable(false)]
        [DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public double AltDividerPenSize
        {
            get
            {
                ValidateDocIsOpen();
                return VPEDLL.VpeGetAltDividerPenSize(hDocument);
            }
            set
            {
                ValidateDocIsOpen();
                VPEDLL.VpeSetAltDividerPenSize(hDocument, value);
            }
        }

        /* VpeGetAltDividerPenColor/VpeSetAltDividerPenColor */
        /// <summary>The pen color for dividers that are inserted between the current position and the bottom line. This pen is also used as default for dividers created by AddLine().</summary>
        [Browsable(false)]
        [DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public Color AltDividerPenColor
        {
            get
            {
                ValidateDocIsOpen();
                // Colors cross the native boundary as integers and are converted on both get and
                // set.
                return Utils.IntToColor(VPEDLL.VpeGetAltDividerPenColor(hDocument));
            }
            set
            {
                ValidateDocIsOpen();
                VPEDLL.VpeSetAltDividerPenColor(hDocument, Utils.ColorToInt(value));
            }
        }

        /* VpeGetBottomLinePenSize/VpeSetBottomLinePenSize */

        /// <summary>The pen size in points for the last divider on the page, which is inserted at the bottom line.</summary>
        [Browsable(false)]
        [DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public double BottomLinePenSize
        {
            get
            {
                ValidateDocIsOpen();
                return VPEDLL.VpeGetBottomLinePenSize(hDocument);
            }
            set
            {
                ValidateDocIsOpen();
                VPEDLL.VpeSetBottomLinePenSize(hDocument, value);
            }
        }

        /* VpeGetBottomLinePenColor/VpeSetBottomLinePenColor */
        /// <summary>The pen color for the last divider on the page, which is inserted at the bottom line.</summary>
        [Browsable(false)]
        [DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public Color BottomLinePenColor
        {
            get
            {
                ValidateDocIsOpen();
                return Utils.IntToColor(VPEDLL.VpeGetBottomLinePenColor(hDocument));
            }
            set
            {
                ValidateDocIsOpen();
                VPEDLL.VpeSetBottomLinePenColor(hDocument, Utils.ColorToInt(value));
            }
        }

        /* VpeGetDividerStyle/VpeSetDividerStyle */
        /// <summary>The line dash style (e.g. dotted, dashed) for normal dividers.</summary>
        [Browsable(false)]
        [DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public DividerStyle DividerStyle
        {
            get
            {
                ValidateDocIsOpen();
                // The DLL's integer is cast straight to the enum; a value with no matching member
                // is still returned unchanged.
                return (DividerStyle)VPEDLL.VpeGetDividerStyle(hDocument);
            }
            set
            {
                ValidateDocIsOpen();
                VPEDLL.VpeSetDividerStyle(hDocument, (int)value);
            }
        }

        /* VpeGetAltDividerStyle/VpeSetAltDividerStyle */
        /// <summary>The line dash style (e.g. dotted, dashed) for alternating dividers.</summary>
        [Browsable(false)]
        [DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public DividerStyle AltDividerStyle
        {
            get
            {
                ValidateDocIsOpen();
                return (DividerStyle)VPEDLL.VpeGetAltDividerStyle(hDocument);
            }
            set
            {
                ValidateDocIsOpen();
                VPEDLL.VpeSetAltDividerStyle(hDocument, (int)value);
            }
        }

        /* VpeGetFormFieldFlags/VpeSetFormFieldFlags */
        /// <summary>Specifies whether form fields are filled-out during printing or previewing.</summary>
        [Browsable(false)]
        [DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public FormFieldFlags FormFieldFlags
        {
            get
            {
                ValidateDocIsOpen();
                // The flags integer is cast as a whole, so combined bits pass through as they are.
                return (FormFieldFlags)VPEDLL.VpeGetFormFieldFlags(hDocument);
            }
            set
            {
                ValidateDocIsOpen();
                VPEDLL.VpeSetFormFieldFlags(hDocument, (int)value);
            }
        }

        /* VpeDeleteObject */
        /// <summary>Deletes a VPE object which is not any longer required.</summary>
        public void DeleteObject(TVPEObject Obj)
        {
            ValidateDocIsOpen();
            // Only the native object is released; the wrapper passed in still holds the same
            // handle afterwards.
            VPEDLL.VpeDeleteObject(hDocument, Obj.ObjectHandle);
        }
        /* VpeGetFirstObject */
        /// <summary>Returns the object that has been pushed to the VPE as the first one, or null if there are no objects in the VPE.</summary>
        [Browsable(false)]
        [DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public TVPEObject FirstObject
        {
            get
            {
                ValidateDocIsOpen();
                nint hObj = VPEDLL.VpeGetFirstObject(hDocument);
                // A zero handle means the document holds no objects, so null is returned instead
                // of an exception.
                if (hObj == 0)
                {
                    return null;
                }
                else
                {
                    return new TVPEObject(hObj);
                }
            }
        }

        /* VpeGetClickedObject */
        /// <summary>Returns object that was clicked by the mouse. If the VPE preview is used, mouse messages are accepted and objects can be accessed.</summary>
        [Browsable(false)]
        [DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public TVPEObject ClickedObject
        {
            get
            {
                ValidateDocIsOpen();
                nint hObj = VPEDLL.VpeGetClickedObject(hDocument);
                // Unlike FirstObject and GetFocusControl, a zero handle here is treated as a
                // failure and throws, so callers must expect an exception when nothing was
                // clicked.
                if (hObj == 0)
                {
                    throw new InvalidOperationException(ErrorMessages.APIFailed);
                }
                return new TVPEObject(hObj);
            }
        }

        /* VpeUseTemplateMargins */
        /// <summary>Sets the page margins of the document to the page dimensions of the template.</summary>
        public void UseTemplateMargins(TVPETemplate objTemplate, int page)
        {
            ValidateDocIsOpen();
            VPEDLL.VpeUseTemplateMargins(hDocument, objTemplate.ObjectHandle, page);
        }

        /* VpeUseTemplateSettings */
        /// <summary>Sets some paper/printer relevant settings of the document to the corresponding ones of the template.</summary>
        public void UseTemplateSettings(TVPETemplate objTemplate, int page)
        {
            ValidateDocIsOpen();
            VPEDLL.VpeUseTemplateSettings(hDocument, objTemplate.ObjectHandle, page);
        }

        /* VpeGetDateTimeIsUTC/VpeSetDateTimeIsUTC */
        /// <summary>Specifies if the TDateTime values are written with UTC (GMT).</summary>
        [Browsable(false)]
        [DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public bool DateTimeIsUTC
        {
            get
            {
                ValidateDocIsOpen();
                // Any non-zero value from the DLL counts as true.
                if (VPEDLL.VpeGetDateTimeIsUTC(hDocument) == 0)
                {
                    return false;
                }
                else
                {
                    return true;
                }
            }
            set
            {
                ValidateDocIsOpen();
                // Booleans cross the native boundary as 1 or 0.
                VPEDLL.VpeSetDateTimeIsUTC(hDocument, value ? 1 : 0);
            }
        }

        /* VpeGetCheckmarkColor/VpeSetCheckmarkColor */
        /// <summary>The color of checkboxes and radio buttons.</summary>
        [Browsable(false)]
        [DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public Color CheckmarkColor
        {
            get
            {
                ValidateDocIsOpen();
                return Utils.IntToColor(VPEDLL.VpeGetCheckmarkColor(hDocument));
            }
            set
            {
                ValidateDocIsOpen();
                VPEDLL.VpeSetCheckmarkColor(hDocument, Utils.ColorToInt(value));
            }
        }

        /* VpeCheckbox */
        /// <summary>Inserts a checkbox to a page that is being created.</summary>
        public TVPEObject Checkbox(double Left, double Top, double Right, double Bottom)
        {
            ValidateDocIsOpen();
            // A zero handle from the DLL is reported as an exception rather than a null object.
            nint hObj = VPEDLL.VpeCheckbox(hDocument, Left, Top, Right, Bottom);
            if (hObj == 0)
            {
                throw new InvalidOperationException(ErrorMessages.APIFailed);
            }
            return new TVPEObject(hObj);
        }

        /* VpeRadioButtonGroup */
        /// <summary>Create a new radio button group receiving a default value for the group.</summary>
        public TVPEObject RadioButtonGroup(int DefaultValue)
        {
            ValidateDocIsOpen();
            // A zero handle means the group could not be created, and this is reported as an
            // exception.
            nint hObj = VPEDLL.VpeRadioButtonGroup(hDocument, DefaultValue);
            if (hObj == 0)
            {
                throw new InvalidOperationException(ErrorMessages.APIFailed);
            }
            return new TVPEObject(hObj);
        }

        /* VpeRadioButton */
        /// <summary>Inserts a radio button in a previously created radio button group. Multiple radio buttons can belong to a group of buttons from which only one can be active at a time.</summary>
        public TVPEObject RadioButton(TVPEObject Obj, double Left, double Top, double Right, double Bottom, int Value)
        {
            ValidateDocIsOpen();
            // The group handle comes from an earlier RadioButtonGroup call; a zero result from the
            // DLL throws.
            nint hObj = VPEDLL.VpeRadioButton(hDocument, Obj.ObjectHandle, Left, Top, Right, Bottom, Value);
            if (hObj == 0)
            {
                throw new InvalidOperationException(ErrorMessages.APIFailed);
            }
            return new TVPEObject(hObj);
        }

        /* VpeFormFieldControl */
        /// <summary>Inserts a single-line edit control, in which the user can enter text.</summary>
        public TVPEObject FormFieldControl(double Left, double Top, double Right, double Bottom, string Text)
        {
            ValidateDocIsOpen();
            // The initial text is converted to the current code page, which follows the last
            // CharSet assignment.
            nint hObj = VPEDLL.VpeFormFieldControl(hDocument, Left, Top, Right, Bottom, ConvertCodepage(Text));
            if (hObj == 0)
            {
                throw new InvalidOperationException(ErrorMessages.APIFailed);
            }
            return new TVPEObject(hObj);
        }

        /* VpeGetDocContainsControls */
        /// <summary>Indicates whether the document contains any interactive controls.</summary>
        [Browsable(false)]
        [DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public bool ContainsControls
        {
            get
            {
                ValidateDocIsOpen();
                if (VPEDLL.VpeGetDocContainsControls(hDocument) == 0)
                {
                    return false;
                }
                else
                {
                    return true;
                }
            }
        }

        /* VpeGetControlsModified/VpeSetControlsModified */
        /// <summary>Indicates whether any interactive control was modified.</summary>
        [Browsable(false)]
        [DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public bool ControlsModified
        {
            get
            {
                ValidateDocIsOpen();
                if (VPEDLL.VpeGetControlsModified(hDocument) == 0)
                {
                    return false;
                }
                else
                {
                    return true;
                }
            }
            set
            {
                ValidateDocIsOpen();
                VPEDLL.VpeSetControlsModified(hDocument, value ? 1 : 0);
            }
        }

        /* VpeIsInteractionEnabled/VpeEnableInteraction */
        /// <summary>Specifies whether the "VPE Interactive Server" functions are enabled.</summary>
        [Browsable(false)]
        [DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public bool Interaction
        {
            get
            {
                ValidateDocIsOpen();
                if (VPEDLL.VpeIsInteractionEnabled(hDocument) == 0)
                {
                    return false;
                }
                else
                {
                    return true;
                }
            }
            set
            {
                ValidateDocIsOpen();
                VPEDLL.VpeEnableInteraction(hDocument, value ? 1 : 0);
            }
        }

        /* VpeSetFocusToFirstControl */
        /// <summary>Sets the focus to the first interactive control in the document. Applications may call this function after the preview window is opened.</summary>
        public bool SetFocusToFirstControl()
        {
            ValidateDocIsOpen();
            // The DLL reports success as non-zero; false means no control could take the focus.
            if (VPEDLL.VpeSetFocusToFirstControl(hDocument) == 0)
            {
                return false;
            }
            else
            {
                return true;
            }
        }

        /* VpeSetFocusControl */
        /// <summary>Sets the focus to the specified interactive control.</summary>
        public bool SetFocusControl(TVPEObject Obj)
        {
            ValidateDocIsOpen();
            // Non-zero means the focus moved to the given control.
            if (VPEDLL.VpeSetFocusControl(hDocument, Obj.ObjectHandle) == 0)
            {
                return false;
            }
            else
            {
                return true;
            }
        }

        /* VpeGetFocusControl */
        /// <summary>Returns the currently focused interactive control.</summary>
        public TVPEObject GetFocusControl()
        {
            ValidateDocIsOpen();
            nint hObj = VPEDLL.VpeGetFocusControl(hDocument);
            // A zero handle means no control has the focus; null is returned rather than an
            // exception.
            if (hObj == 0)
            {
                return null;
            }
            else
            {
                return new TVPEObject(hObj);
            }
        }

        /* VpeSetFocusControlByName */
        /// <summary>Sets the focus to the specified interactive control with the specified name on the specified template page.</summary>
        public bool SetFocusControlByName(TVPETemplate Obj, string Name)
        {
            ValidateDocIsOpen();
            // The name is converted to the current code page before it is passed on, so it must be
            // representable in that code page to match.
            if (VPEDLL.VpeSetFocusControlByName(hDocument, Obj.ObjectHandle, ConvertCodepage(Name)) == 0)
            {
                return false;
            }
            else
            {
                return true;
            }
        }

        /* ------------------------------------------------------------------------------
						Events, die von der Steuerkomponente ausgelöst werden
        ------------------------------------------------------------------------------
        */
        /// <summary>Occurs when the preview window was destroyed - for example closed by the user - and AutoDelete is True. The document is also closed.</summary>
        [Description("Occurs when the preview window was destroyed - for example closed by the user - and AutoDelete is True. The document is also closed.")]
        [Category("Behavior")]
        public event EventHandler AfterDestroyWindow;

        /// <summary>Occurs when the preview window is closing (before it is closed).</summary>
        [Description("Occurs when the preview window is closing (before it is closed).")]
        [Category("Behavior")]
        public event CancelEventHandler Closing;

        /// <summary>Occurs when the preview window was closed - for example by the user - and AutoDelete is False (which means, that the document is not destroyed if the preview is closed).</summary>
        [Description("Occurs when the preview window was closed - for example by the user - and AutoDelete is False (which means, that the document is not destroyed if the preview is closed).")]
        [Category("Behavior")]
        public event EventHandler AfterCloseWindow;

        /// <summary>Occurs when the user requests help for the control.</summary>
        [Description("Occurs when the user requests help for the control.")]
        [Category("Behavior")]
        public event HelpEventHandler HelpRequested;

        /// <summary>Occurs when the user clicks onto the Open File toolbar button.</summary>
        [Description("Occurs when the user clicks onto the Open File toolbar button.")]
        [Category("Default")]
        public event CancelEventHandler BeforeOpenFile;

        /// <summary>Occurs after a file has been opened.</summary>
        [Description("Occurs after a file has been opened.")]
        [Category("Default")]
        public event EventHandler AfterOpenFile;

        /// <summary>Occurs when the user clicks onto the Save File toolbar button.</summary>
        [Description("Occurs when the user clicks onto the Save File toolbar button.")]
        [Category("Default")]
        public event CancelEventHandler BeforeSaveFile;

        /// <summary>Occurs after a file has been saved.</summary>
        [Description("Occurs after a file has been saved.")]
        [Category("Default")]
        public event EventHandler AfterSaveFile;

        /// <summary>Occurs after an Auto Page Break took place.</summary>
        [Description("Occurs after an Auto Page Break took place.")]
        [Category("Default")]
        public event EventHandler AfterAutoPageBreak;

        /// <summary>Occurs to inform the application about the several stages during the printing process.</summary>
        [Description("Occurs to inform the application about the several stages during the printing process.")]
        [Category("Default")]
        public event RequestPrintEventHandler RequestPrint;

        /// <summary>Occurs before a new page is printed (only during printing).</summary>
        [Description("Occurs before a new page is printed (only during printing).")]
        [Category("Default")]
        public event PrintEventHandler BeforePrintNewPage;

        /// <summary>Occurs only while printing, exactly before printing a new page and immediately after BeforePrintNewPage() has been sent. The only use for this event is to call DevSendData() in response.</summary>
        [Description("Occurs only while printing, exactly before printing a new page and immediately after BeforePrintNewPage() has been sent. The only use for this event is to call DevSendData() in response.")]
        [Category("Default")]
        public event PrintEventHandler PrintDevData;

        /// <summary>Occurs when the user clicked the eMail-button in the preview (or pushed the corresponding key).</summary>
        [Description("Occurs when the user clicked the eMail-button in the preview (or pushed the corresponding key).")]
        [Category("Default")]
        public event CancelEventHandler BeforeMail;

        /// <summary>Occurs after the e-mail has been sent.</summary>
        [Description("Occurs after the e-mail has been sent.")]
        [Category("Default")]
        public event EventHandler AfterMail;

        /// <summary>Occurs when a clickable object with an assigned ObjectID has been clicked with the mouse.</summary>
        [Description("Occurs when a clickable object with an assigned ObjectID has been clicked with the mouse.")]
        [Category("Default")]
        public event ObjectClickedEventHandler ObjectClicked;

        /// <summary>Occurs as a notification from a User Defined Object (UDO). The object needs to be painted to the output device.</summary>
        [Description("Occurs as a notification from a User Defined Object (UDO). The object needs to be painted to the output device.")]
        [Category("Default")]
        public event EventHandler UDOPaint;

        /// <summary>Occurs when an interactive Control received the focus.</summary>
        [Description("Occurs when an interactive Control received the focus.")]
        [Category("Default")]
        public event VPEObjectEventHandler AfterControlEnter;

        /// <summary>Occurs when the user wishes to remove the focus from the currently focused interactive Control.</summary>
        [Description("Occurs when the user wishes to remove the focus from the currently focused interactive Control.")]
        [Category("Default")]
        public event ControlExitEventHandler RequestControlExit;

        /// <summary>Occurs when the currently focused interactive Control lost the focus.</summary>
        [Description("Occurs when the currently focused interactive Control lost the focus.")]
        [Category("Default")]
        public event VPEObjectEventHandler AfterControlExit;

        /// <summary>Occurs when an interactive Control changed its value.</summary>
        [Description("Occurs when an interactive Control changed its value.")]
        [Category("Default")]
        public event VPEObjectEventHandler AfterControlChange;

        /// <summary>Occurs when a Field (not a Control!) changed its value, because the associated Control was edited by the user or the content of any associated Control was changed by code.</summary>
        [Description("Occurs when a Field (not a Control!) changed its value, because the associated Control was edited by the user or the content of any associated Control was changed by code.")]
        [Category("Default")]
        public event VPEFieldEventHandler AfterFieldChange;


        [Browsable(false)]
        [DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public PreviewHandle PreviewWindow
        {
            // The handle object is created once in the constructor and returned as the same
            // instance every time.
            get { return cPreviewWindow; }
        }

        // Forwards read access on DesignMode property, which is usually accessible from
        // within the class, but sometimes hidden in COM.
        internal bool IsInDesignMode
        {
            // This exposes the protected DesignMode flag for use elsewhere in the assembly.
            get { return DesignMode; }
        }


        /// <summary>
        /// Zero means no document is open; every accessor that calls into the DLL checks this first
        /// through ValidateDocIsOpen.
        /// </summary>
        internal nint hDocument = 0;

        /// <summary>
        /// The default 1252 applies until CharSet is set; after that it follows the chosen
        /// character set.
        /// </summary>
        internal uint Codepage = 1252u;

        protected bool bRulers = true;

        protected bool bStatusBar = true;

        protected bool bToolBar = true;

        protected bool btbAbout = true;

        protected bool btbClose = true;

        protected bool btbHelp = true;

        protected bool btbNavigate = true;

        protected bool btbPrint = true;

        protected bool btbScale = true;

        protected bool btbMail = true;

        protected bool btbOpen = true;

        protected bool btbSave = true;

        protected bool bPaperView = true;

        protected bool bPageScroller = true;

        protected bool bStatusSegment = true;

        protected PreviewCtrl enPreviewCtrl = PreviewCtrl.JumpTop;

        protected bool bPageScrollerTracking = true;

        protected bool bExternalWindow = true;

        protected GridMode enGridMode = GridMode.InForeground;

        protected bool btbPrintSetup = true;

        protected PageOrientation enPageOrientation = PageOrientation.Portrait;


        // no. / x Expansion / y expansion
        private PAPERFORMAT[] PaperFormat = new PAPERFORMAT[] { new PAPERFORMAT(0,		1,1),
								new PAPERFORMAT(-1,		21,29.7),
								new PAPERFORMAT(-2,		21.59,27.94),
								new PAPERFORMAT(-3,		21.59,35.56),
								new PAPERFORMAT(-4,		43.18,55.88),
								new PAPERFORMAT(-5,		55.88,86.36),
								new PAPERFORMAT(-6,		86.36,111.76),
								new PAPERFORMAT(-7,		21.59,27.94),
								new PAPERFORMAT(-8,		27.94,43.18),
								new PAPERFORMAT(-9,		43.18,27.94),
								new PAPERFORMAT(-10,	13.97,21.59),
								new PAPERFORMAT(-11,	18.42,26.67),
								new PAPERFORMAT(-12,	29.7,42),
								new PAPERFORMAT(-13,	21,29.7),
								new PAPERFORMAT(-14,	14.8,21),
								new PAPERFORMAT(-15,	25,35.4),
								new PAPERFORMAT(-16,	18.2,25.7),
								new PAPERFORMAT(-17,	21.59,33.02),
								new PAPERFORMAT(-18,	21.5,27.5),
								new PAPERFORMAT(-19,	25.4,35.56),
								new PAPERFORMAT(-20,	27.94,43.18),
								new PAPERFORMAT(-21,	21.59,27.94),
								new PAPERFORMAT(-22,	9.84,22.54),
								new PAPERFORMAT(-23,	10.48,24.13),
								new PAPERFORMAT(-24,	11.43,26.35),
								new PAPERFORMAT(-25,	12.07,27.94),
								new PAPERFORMAT(-26,	12.7,29.21),
								new PAPERFORMAT(-27,	11.1,22.2),
								new PAPERFORMAT(-28,	16.2,22.9),
								new PAPERFORMAT(-29,	32.4,45.8),
								new PAPERFORMAT(-30,	22.9,32.4),
								new PAPERFORMAT(-31,	11.4,16.2),
								new PAPERFORMAT(-32,	11.4,22.9),
								new PAPERFORMAT(-33,	25,35.3),
								new PAPERFORMAT(-34,	17.6,25),
								new PAPERFORMAT(-35,	17.6,12.5),
								new PAPERFORMAT(-36,	11.1,23),
								new PAPERFORMAT(-37,	9.84,19.05),
								new PAPERFORMAT(-38,	17.15,16.51),
								new PAPERFORMAT(-39,	37.78,27.94),
								new PAPERFORMAT(-40,	21.59,30.48),
								new PAPERFORMAT(-41,	21.59,33.02),
								new PAPERFORMAT(-42,	25,35.3),
								new PAPERFORMAT(-43,	10,14.8),
								new PAPERFORMAT(-44,	22.86,27.94),
								new PAPERFORMAT(-45,	25.4,27.94),
								new PAPERFORMAT(-46,	38.1,27.94),
								new PAPERFORMAT(-47,	22,22),
								new PAPERFORMAT(-48,	21,29.7),
								new PAPERFORMAT(-49,	21,29.7),
								new PAPERFORMAT(-50,	24.13,30.48),
								new PAPERFORMAT(-51,	24.13,38.1),
								new PAPERFORMAT(-52,	29.69,45.72),
								new PAPERFORMAT(-53,	23.55,32.23),
								new PAPERFORMAT(-54,	21.59,27.94),
								new PAPERFORMAT(-55,	21,29.7),
								new PAPERFORMAT(-56,	24.13,30.48),
								new PAPERFORMAT(-57,	22.7,35.6),
								new PAPERFORMAT(-58,	30.5,48.7),
								new PAPERFORMAT(-59,	21.59,32.23),
								new PAPERFORMAT(-60,	21,33),
								new PAPERFORMAT(-61,	14.8,21),
								new PAPERFORMAT(-62,	18.2,25.7),
								new PAPERFORMAT(-63,	32.2,44.5),
								new PAPERFORMAT(-64,	17.4,23.5),
								new PAPERFORMAT(-65,	20.1,27.6),
								new PAPERFORMAT(-66,	42,59.4),
								new PAPERFORMAT(-67,	29.7,42),
								new PAPERFORMAT(-68,	32.2,44.5),
								new PAPERFORMAT(-69,	20,14.8),
								new PAPERFORMAT(-70,	10.5,14.8),
								new PAPERFORMAT(-71,	24,33.2),
								new PAPERFORMAT(-72,	21.6,27.7),
								new PAPERFORMAT(-73,	12,23.5),
								new PAPERFORMAT(-74,	9,20.5),
								new PAPERFORMAT(-75,	27.94,21.59),
								new PAPERFORMAT(-76,	42,29.7),
								new PAPERFORMAT(-77,	29.7,21),
								new PAPERFORMAT(-78,	21,14.8),
								new PAPERFORMAT(-79,	36.4,25.7),
								new PAPERFORMAT(-80,	25.7,18.2),
								new PAPERFORMAT(-81,	14.8,10),
								new PAPERFORMAT(-82,	14.8,20),
								new PAPERFORMAT(-83,	14.8,10.5),
								new PAPERFORMAT(-84,	33.2,24),
								new PAPERFORMAT(-85,	27.7,21.6),
								new PAPERFORMAT(-86,	23.5,12),
								new PAPERFORMAT(-87,	20.5,9),
								new PAPERFORMAT(-88,	12.8,18.2),
								new PAPERFORMAT(-89,	18.2,12.8),
								new PAPERFORMAT(-90,	30.48,27.94),
								new PAPERFORMAT(-91,	23.5,10.5),
								new PAPERFORMAT(-92,	10.5,23.5),
								new PAPERFORMAT(-93,	14.6,21.5),
								new PAPERFORMAT(-94,	9.7,15.1),
								new PAPERFORMAT(-95,	9.7,15.1),
								new PAPERFORMAT(-96,	10.2,16.5),
								new PAPERFORMAT(-97,	10.2,17.6),
								new PAPERFORMAT(-98,	12.5,17.6),
								new PAPERFORMAT(-99,	11,20.8),
								new PAPERFORMAT(-100,	11,22),
								new PAPERFORMAT(-101,	12,23),
								new PAPERFORMAT(-102,	16,23),
								new PAPERFORMAT(-103,	12,30.9),
								new PAPERFORMAT(-104,	22.9,32.4),
								new PAPERFORMAT(-105,	32.4,45.8),
								new PAPERFORMAT(-106,	21.5,14.6),
								new PAPERFORMAT(-107,	15.1,9.7),
								new PAPERFORMAT(-108,	15.1,9.7),
								new PAPERFORMAT(-109,	16.5,10.2),
								new PAPERFORMAT(-110,	17.6,10.2),
								new PAPERFORMAT(-111,	17.6,12.5),
								new PAPERFORMAT(-112,	20.8,11),
								new PAPERFORMAT(-113,	22,11),
								new PAPERFORMAT(-114,	23,12),
								new PAPERFORMAT(-115,	23,16),
								new PAPERFORMAT(-116,	30.9,12),
								new PAPERFORMAT(-117,	32.4,22.9),
								new PAPERFORMAT(-118,	45.8,32.4)
							};


        protected PageFormat enPageFormat = PageFormat.A4;

        /// <summary>
        /// 21.0 by 29.7 matches the A4 entry in the paper table, keeping the defaults consistent
        /// with enPageFormat.
        /// </summary>
        protected double nPageWidth = 21.0;

        protected double nPageHeight = 29.7;

        public VpeControl()
        {
            // This call is required by the Windows.Forms Designer.
            InitializeComponent();

            // This control paints itself and should be redrawn on resize.
            SetStyle(ControlStyles.UserPaint | ControlStyles.ResizeRedraw | ControlStyles.AllPaintingInWmPaint | ControlStyles.DoubleBuffer, true);

            // Register the messages that are sent by the VPE DLL.
            // With these messages we are able to check events and WM_DESTROY for all VPE frames.
            nVpeDestroyWindow = (int)RegisterWindowMessage(")/$%!VpeDestroyWindow");
            // Each name is registered with the system so that the DLL and this control agree on
            // the same message number; the same string always yields the same number within a
            // session.
            nVpePrint = (int)RegisterWindowMessage(")/$%!VpePrint");
            nVpeAutoPageBreak = (int)RegisterWindowMessage(")/$%!VpeAutoPageBreak");
            nVpePrintNewPage = (int)RegisterWindowMessage(")/$%!VpePrintNewPage");
            nVpeHelp = (int)RegisterWindowMessage(")/$%!VpeHelp");
            nVpeCloseWindow = (int)RegisterWindowMessage(")/$%!VpeCloseWindow");
            nVpeObjectClicked = (int)RegisterWindowMessage(")/$%!VpeObjectClicked");
            nVpeUDOPaint = (int)RegisterWindowMessage(")/$%!VpeUDOPaint");
            nVpeBeforeMail = (int)RegisterWindowMessage(")/$%!VpeBeforeMail");
            nVpeAfterMail = (int)RegisterWindowMessage(")/$%!VpeAfterMail");
            nVpePrintDevData = (int)RegisterWindowMessage(")/$%!VpePrintDevData");
            nVpeCanClose = (int)RegisterWindowMessage(")/$%!VpeCanClose");
            nVpeCtrlAfterEnter = (int)RegisterWindowMessage(")/$%!VpeCtrlAfterEnter");
            nVpeCtrlCanExit = (int)RegisterWindowMessage(")/$%!VpeCtrlCanExit");
            nVpeCtrlAfterExit = (int)RegisterWindowMessage(")/$%!VpeCtrlAfterExit");
            nVpeCtrlAfterChange = (int)RegisterWindowMessage(")/$%!VpeCtrlAfterChange");
            nVpeFieldAfterChange = (int)RegisterWindowMessage(")/$%!VpeFieldAfterChange");
            // File events
            nVpeBeforeOpenFile = (int)RegisterWindowMessage(")/$%!VpeBeforeOpenFile");
            // File events use the same registration scheme as the preview messages above.
            nVpeAfterOpenFile = (int)RegisterWindowMessage(")/$%!VpeAfterOpenFile");
            nVpeBeforeSaveFile = (int)RegisterWindowMessage(")/$%!VpeBeforeSaveFile");
            nVpeAfterSaveFile = (int)RegisterWindowMessage(")/$%!VpeAfterSaveFile");

            // Make sure this control cannot be tabbed to.
            TabStop = false;

            // Init this control.
            cPreviewWindow = new PreviewHandle(this);

            // Get the Licence Object
            try
            {
                // Validation throws when no valid licence is found; the catch keeps construction
                // from failing and falls back to the fixed key.
                LicenseObject = System.ComponentModel.LicenseManager.Validate(typeof(VpeControl), this);
            }
            catch (Exception)
            {
                LicenseObject = null;
                LicenseKey = "0000";
            }
        }

        protected override void Dispose(bool disposing)
        {
            // The licence is released on both paths, whether disposing is true or false, before
            // the designer components.
            if (LicenseObject != null)
            {
                LicenseObject.Dispose();
                LicenseObject = null;
            }

            // Managed components are disposed only when called from Dispose(), not from the
            // finaliser.
            if (disposing && components != null)
            {
                components.Dispose();
            }

            base.Dispose(disposing);
        }

        private void ValidateDocIsOpen()
        {
            if (hDocument == 0)
            {
                throw new InvalidOperationException("The VPE document is not open. Call OpenDoc() first.");
            }
        }

        private void ValidateDocIsClosed()
        {
            if (hDocument != 0)
            {
                throw new InvalidOperationException("The VPE document is open. Call CloseDoc() first.");
            }
        }

        /// <summary>
        ///  Used internally to convert Unicode to MBCS.
        /// </summary>
        private String ConvertCodepage(String Text)
        {
            // Null is passed through unchanged so the native call receives a null pointer rather
            // than an empty string.
            if (Text == null)
            {
                return null;
            }
            // A first call with no buffer gives the size the text takes in the target code page,
            // terminator included, so a character that needs more than one byte still fits.
            int nSize = WideCharToMultiByte(Codepage, 0, Text, -1, null, 0, IntPtr.Zero, IntPtr.Zero);
            StringBuilder lpMultiByteStr = new StringBuilder(nSize);
            // A length of -1 makes the conversion run up to and including the terminating null, so
            // the output is null-terminated within the given size.
            WideCharToMultiByte(Codepage, 0, Text, -1, lpMultiByteStr, nSize, IntPtr.Zero, IntPtr.Zero);
            return lpMultiByteStr.ToString();
        }

        /// <summary>Returns if the control has an open Document or not.</summary>
        public bool IsOpen()
        {
            // This check reads the handle only and, unlike the properties, never throws.
            return (hDocument != 0);
        }

        /* ------------------------------------------------------------------------------
						VpeSetCharset
        ------------------------------------------------------------------------------
        */
        /// <summary>The current character set determines the presentation and translation of text during runtime.</summary>
        [Browsable(false)]
        [DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public CharSet CharSet
        {
            get
            {
                ValidateDocIsOpen();
                return (CharSet)VPEDLL.VpeGetCharset(hDocument);
            }
            set
            {
                ValidateDocIsOpen();
                VPEDLL.VpeSetCharset(hDocument, (int)value);
                /* determine the Codepage for the charset */
                CHARSETINFO csinfo = default(CHARSETINFO);
                // The character set is mapped to its ANSI code page so that later strings are
                // converted with the matching encoding; flag 1 means the source value is a
                // character set, not a code page.
                TranslateCharsetInfo((uint)value, ref csinfo, 0x00000001); /* TCI_SRCCHARSET */
                // If the translation call fails, the zero-initialised struct leaves the code page
                // at 0, and that value is then used for every later conversion.
                Codepage = csinfo.ciACP;
            }
        }

        /* ------------------------------------------------------------------------------
						VpeGetVersion
        ------------------------------------------------------------------------------
        */
        /// <summary>The VPE version number (returns for example 3,40 for VPE 3.40).</summary>
        [Browsable(false)]
        [DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public double VpeVersion
        {
            get
            {
                // The DLL packs the version as major in the high bits and minor in the low byte;
                // for example 0x0228 (552) gives 2 + 40/100 = 2.40. The native call is made twice,
                // once for each part.
                return (VPEDLL.VpeGetVersion() >> 8) + (VPEDLL.VpeGetVersion() & 255) / 100.0;
            }
        }


        /* ------------------------------------------------------------------------------
						VpeGetEdition
        ------------------------------------------------------------------------------
        */
        /// <summary>The Edition of VPE (Pro, non-Pro).</summary>
        [Browsable(false)]
        [DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public Edition Edition
        {
            get
            {
                // This reads global DLL information and needs no open document.
                return (Edition)VPEDLL.VpeGetEdition();
            }
        }

        /* ------------------------------------------------------------------------------
						VpeCenterPreview
        ------------------------------------------------------------------------------
        */
        /// <summary>Centers the preview window and sets its size and position according to the specified parameters.</summary>
        public void CenterPreview(int Width, int Height, bool OnScreen)
        {
            ValidateDocIsOpen();
            if (OnScreen == false)
            {
                // When not centred on screen, the preview is centred over the parent window; this
                // dereferences Parent and so requires the control to be placed in a container.
                VPEDLL.VpeCenterPreview(hDocument, Width, Height, Parent.Handle);
            }
            else
            {
                // A null parent handle makes the DLL centre the preview on the screen.
                VPEDLL.VpeCenterPreview(hDocument, Width, Height, IntPtr.Zero);
            }
        }
        /* ------------------------------------------------------------------------------
						VpeRefreshDoc
        ------------------------------------------------------------------------------
        */
        /// <summary>Redraws the control's content.</summary>
        public override void Refresh()
        {
            /* call base- Refresh() to assure all events get fired */
            base.Refresh();

            /* refresh the document, if open */
            if (hDocument != 0)
            {
                // The base refresh runs first so the control's own paint events fire; the document
                // is then redrawn only if one is open, so Refresh never throws when no document is
                // open.
                VPEDLL.VpeRefreshDoc(hDocument);
            }
        }
    }
}
