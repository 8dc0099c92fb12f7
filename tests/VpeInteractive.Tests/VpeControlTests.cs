/*
 * Gives each test a freshly opened VpeControl document through the abstract OpenDocument base,
 * which xUnit constructs anew for each test and disposes afterwards. The tests cover opening and
 * closing, interactive controls and focus, properties read back as set, templates, character sets
 * and code pages, version and edition, and the preview window. Tests run one at a time because of
 * the assembly attribute below. Many of them close the document first, to show which members then
 * throw InvalidOperationException.
 */
using System;
using System.Drawing;
using System.IO;
using System.Runtime.InteropServices;
using System.Windows.Forms;
using ValbeLix.VpeInteractive;
using Xunit;

[assembly: CollectionBehavior(DisableTestParallelization = true)]

/// <summary>
/// A new VpeControl, as a program puts it on a form, whose document is open for each test; the engine
/// is its stand-in.
/// </summary>
public abstract class OpenDocument : IDisposable
{
    /// <summary>
    /// Created with the fixture, so each test gets its own control.
    /// </summary>
    protected readonly VpeControl _Vpe = new VpeControl();

    protected OpenDocument()
    {
        _Vpe.OpenDoc();
    }

    public void Dispose()
    {
        // CloseDoc throws when no document is open, and many tests close it themselves. The check
        // keeps cleanup from throwing.
        if (_Vpe.IsOpen())
            _Vpe.CloseDoc();
        _Vpe.Dispose();
    }
}

public class VpeControlTests : OpenDocument
{
    [Fact]
    public void ADocumentOpensOnceAndCloses()
    {
        Assert.True(_Vpe.IsOpen());
        // A second OpenDoc while a document is open throws; reopening works only after CloseDoc.
        Assert.Throws<InvalidOperationException>(() => _Vpe.OpenDoc());

        _Vpe.CloseDoc();
        Assert.False(_Vpe.IsOpen());
        _Vpe.OpenDoc();
        Assert.True(_Vpe.IsOpen());
    }

    [Fact]
    public void MembersThrowWhenNoDocumentIsOpen()
    {
        _Vpe.CloseDoc();

        Assert.Throws<InvalidOperationException>(() => _Vpe.CloseDoc());
        Assert.Throws<InvalidOperationException>(() => _Vpe.CharSet);
        Assert.Throws<InvalidOperationException>(() => _Vpe.Checkbox(1, 1, 2, 2));
        Assert.Throws<InvalidOperationException>(() => _Vpe.DividerStyle = DividerStyle.Dot);
        Assert.Throws<InvalidOperationException>(() => _Vpe.CenterPreview(400, 300, true));
        // Among these calls, only Refresh works without a document.
        _Vpe.Refresh();
    }

    [Fact]
    public void InteractiveControlsAreAddedInOrderAndTakeTheFocus()
    {
        // ContainsControls is false in the empty document and true once the checkbox, radio
        // buttons and form field are added.
        Assert.False(_Vpe.ContainsControls);
        TVPEObject checkbox = _Vpe.Checkbox(1, 1, 1.5, 1.5);
        TVPEObject group = _Vpe.RadioButtonGroup(1);
        _Vpe.RadioButton(group, 1, 2, 1.5, 2.5, 1);
        TVPEObject second = _Vpe.RadioButton(group, 1, 3, 1.5, 3.5, 2);
        TVPEObject field = _Vpe.FormFieldControl(1, 4, 8, 4.5, "Station 1");
        Assert.True(_Vpe.ContainsControls);
        Assert.Equal(checkbox.ObjectHandle, _Vpe.FirstObject.ObjectHandle);

        Assert.True(_Vpe.SetFocusToFirstControl());
        Assert.Equal(checkbox.ObjectHandle, _Vpe.GetFocusControl().ObjectHandle);
        Assert.True(_Vpe.SetFocusControl(second));
        Assert.Equal(second.ObjectHandle, _Vpe.GetFocusControl().ObjectHandle);
        Assert.True(_Vpe.SetFocusControl(field));
        // The group object cannot take focus, and focusing by a name the loaded template does not
        // hold fails too; both return false.
        Assert.False(_Vpe.SetFocusControl(group));
        Assert.False(_Vpe.SetFocusControlByName(_Vpe.LoadTemplate(typeof(VpeControl).Assembly.Location), "Station"));

        // Deleting the focused field leaves no focus control. Deleting the checkbox makes the
        // group, created next, the first object.
        _Vpe.DeleteObject(field);
        Assert.Null(_Vpe.GetFocusControl());
        _Vpe.DeleteObject(checkbox);
        Assert.Equal(group.ObjectHandle, _Vpe.FirstObject.ObjectHandle);
    }

    [Fact]
    public void ZeroHandlesGiveNullOrAnExceptionAsEachMemberSays()
    {
        // In an empty document, FirstObject and GetFocusControl return null and
        // SetFocusToFirstControl returns false, while ClickedObject throws.
        Assert.Null(_Vpe.FirstObject);
        Assert.Null(_Vpe.GetFocusControl());
        Assert.False(_Vpe.SetFocusToFirstControl());
        Assert.Throws<InvalidOperationException>(() => _Vpe.ClickedObject);
        TVPEObject notAGroup = _Vpe.Checkbox(1, 1, 1.5, 1.5);
        // RadioButton refuses a parent that is not a radio button group.
        Assert.Throws<InvalidOperationException>(() => _Vpe.RadioButton(notAGroup, 1, 2, 1.5, 2.5, 1));
        Assert.Throws<InvalidOperationException>(() => _Vpe.LoadTemplate("no such template.tpl"));
    }

    [Fact]
    public void BooleansFlagsAndColoursCrossAsSet()
    {
        Assert.False(_Vpe.Interaction);
        _Vpe.Interaction = true;
        _Vpe.ControlsModified = true;
        _Vpe.DateTimeIsUTC = true;
        _Vpe.FormFieldFlags = (FormFieldFlags)3;
        _Vpe.CheckmarkColor = Color.FromArgb(0x12, 0x34, 0x56);
        Assert.True(_Vpe.Interaction);
        Assert.True(_Vpe.ControlsModified);
        Assert.True(_Vpe.DateTimeIsUTC);
        Assert.Equal((FormFieldFlags)3, _Vpe.FormFieldFlags);
        // Colours are compared by ToArgb because Color equality also compares how the colour was
        // named, not only its value.
        Assert.Equal(Color.FromArgb(0x12, 0x34, 0x56).ToArgb(), _Vpe.CheckmarkColor.ToArgb());

        // Setting the flag back to false must read back false as well.
        _Vpe.ControlsModified = false;
        Assert.False(_Vpe.ControlsModified);
    }

    [Fact]
    public void DividersReadBackAsSet()
    {
        _Vpe.AltDividerNPosition = 3;
        _Vpe.AltDividerPenSize = 0.5;
        _Vpe.AltDividerPenColor = Color.Navy;
        _Vpe.BottomLinePenSize = 0.25;
        _Vpe.BottomLinePenColor = Color.Red;
        _Vpe.DividerStyle = DividerStyle.Dot;
        _Vpe.AltDividerStyle = DividerStyle.Dash;

        Assert.Equal(3, _Vpe.AltDividerNPosition);
        Assert.Equal(0.5, _Vpe.AltDividerPenSize);
        Assert.Equal(Color.Navy.ToArgb(), _Vpe.AltDividerPenColor.ToArgb());
        Assert.Equal(0.25, _Vpe.BottomLinePenSize);
        Assert.Equal(Color.Red.ToArgb(), _Vpe.BottomLinePenColor.ToArgb());
        Assert.Equal(DividerStyle.Dot, _Vpe.DividerStyle);
        Assert.Equal(DividerStyle.Dash, _Vpe.AltDividerStyle);
    }

    [Fact]
    public void ALoadedTemplatesMarginsAndSettingsCanBeUsed()
    {
        // GetTempFileName creates an empty file that LoadTemplate accepts. The finally block
        // removes the file even when an assertion fails.
        string file = Path.GetTempFileName();
        try
        {
            TVPETemplate template = _Vpe.LoadTemplate(file);
            _Vpe.UseTemplateMargins(template, 0);
            _Vpe.UseTemplateSettings(template, 0);

            _Vpe.CloseDoc();
            // A template loaded earlier can no longer be applied once the document is closed.
            Assert.Throws<InvalidOperationException>(() => _Vpe.UseTemplateMargins(template, 0));
        }
        finally
        {
            File.Delete(file);
        }
    }

    [Fact]
    public void CharSetSetsTheCodePageForText()
    {
        // A new document starts at code page 1252. Setting CharSet changes Codepage with it, and
        // the test expects 1251 for character set 204.
        Assert.Equal(1252u, _Vpe.Codepage);
        _Vpe.CharSet = (CharSet)204;
        Assert.Equal((CharSet)204, _Vpe.CharSet);
        Assert.Equal(1251u, _Vpe.Codepage);

        // Characters of two bytes each in a double-byte code page (GB2312's 936) reach the engine
        // whole, not cut to the length of the text.
        _Vpe.CharSet = (CharSet)134;
        // Two characters at 0.2 each give 0.4; a width of 0.2 would mean that only one character
        // reached the engine.
        Assert.Equal(2 * 0.2, _Vpe.CreateTextBlock("木目").Width, 9);

        // A character set the system does not know leaves the code page at 0.
        _Vpe.CharSet = (CharSet)77;
        Assert.Equal(0u, _Vpe.Codepage);
    }

    [Fact]
    public void VersionAndEditionComeFromTheEngineWithoutADocument()
    {
        _Vpe.CloseDoc();
        // Version and edition are read without a document open, so they must not throw after
        // CloseDoc.
        Assert.Equal(3.40, _Vpe.VpeVersion);
        Assert.Equal(0, (int)_Vpe.Edition);
    }

    [Fact]
    public void ThePreviewCentresOverItsParentOrTheScreenAndRefreshes()
    {
        Assert.NotEqual(IntPtr.Zero, _Vpe.PreviewWindow.Handle);
        // With false, the preview centres over the parent, so the call throws while the control
        // has none; with true, it centres on the screen.
        Assert.Throws<NullReferenceException>(() => _Vpe.CenterPreview(400, 300, false));
        using (Form form = new Form())
        {
            form.Controls.Add(_Vpe);
            _Vpe.CenterPreview(400, 300, false);
        }
        _Vpe.CenterPreview(400, 300, true);
        _Vpe.Refresh();

        _Vpe.CloseDoc();
        // Closing the document releases the preview window, so its Handle reads zero afterwards.
        Assert.Equal(IntPtr.Zero, _Vpe.PreviewWindow.Handle);
    }
}
