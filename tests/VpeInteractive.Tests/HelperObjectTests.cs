/*
 * Tests the events a VpeControl raises and the helper objects it creates for the document that
 * OpenDocument opens before each test. These objects are streams, chart data, polylines and
 * polygons, text blocks and bookmarks. Events are driven by building a window message with the
 * registered message number and passing it to the control's non-public WndProc by reflection. Each
 * test then checks the handler's effect or the Result written back into the message. Several tests
 * close the document first, to show that creating or using a helper object then throws
 * InvalidOperationException.
 */
using System;
using System.IO;
using System.Linq;
using System.Reflection;
using System.Runtime.InteropServices;
using System.Windows.Forms;
using ValbeLix.VpeInteractive;
using Xunit;

/// <summary>
/// The control's events and the helper objects it creates for an open document.
/// </summary>
public class HelperObjectTests : OpenDocument
{
    /// <summary>The engine registers its messages by name, as the control does.</summary>
    [DllImport("libvpei3273.so")]
    static extern int RegisterWindowMessage(string name);

    /// <summary>Delivers one of the engine's messages to the control's window procedure.</summary>
    Message Deliver(string name, int wParam = 0, IntPtr lParam = default)
    {
        // The message number comes from registering the prefixed name, so it matches the number
        // the control registered. wParam and lParam carry the event's arguments, such as an object
        // ID or an object handle.
        object[] args = { Message.Create(_Vpe.Handle, RegisterWindowMessage(")/$%!" + name), (IntPtr)wParam, lParam) };
        // WndProc takes its Message by reference, so the message sits in an array that Invoke
        // writes back into. That array element is returned, carrying the Result the control set.
        typeof(VpeControl).GetMethod("WndProc", BindingFlags.Instance | BindingFlags.NonPublic).Invoke(_Vpe, args);
        return (Message)args[0];
    }

    /// <summary>
    /// Each row pairs a message name with the public event the control declares for it. One
    /// delivery must raise exactly that event, exactly once.
    /// </summary>
    [Theory]
    [InlineData("VpeDestroyWindow", "AfterDestroyWindow")]
    [InlineData("VpeCanClose", "Closing")]
    [InlineData("VpeCloseWindow", "AfterCloseWindow")]
    [InlineData("VpeHelp", "HelpRequested")]
    [InlineData("VpeBeforeOpenFile", "BeforeOpenFile")]
    [InlineData("VpeAfterOpenFile", "AfterOpenFile")]
    [InlineData("VpeBeforeSaveFile", "BeforeSaveFile")]
    [InlineData("VpeAfterSaveFile", "AfterSaveFile")]
    [InlineData("VpeAutoPageBreak", "AfterAutoPageBreak")]
    [InlineData("VpePrint", "RequestPrint")]
    [InlineData("VpePrintNewPage", "BeforePrintNewPage")]
    [InlineData("VpePrintDevData", "PrintDevData")]
    [InlineData("VpeBeforeMail", "BeforeMail")]
    [InlineData("VpeAfterMail", "AfterMail")]
    [InlineData("VpeObjectClicked", "ObjectClicked")]
    [InlineData("VpeUDOPaint", "UDOPaint")]
    [InlineData("VpeCtrlAfterEnter", "AfterControlEnter")]
    [InlineData("VpeCtrlCanExit", "RequestControlExit")]
    [InlineData("VpeCtrlAfterExit", "AfterControlExit")]
    [InlineData("VpeCtrlAfterChange", "AfterControlChange")]
    [InlineData("VpeFieldAfterChange", "AfterFieldChange")]
    public void EachRegisteredMessageRaisesItsEvent(string message, string name)
    {
        int raised = 0;
        // DeclaredOnly limits the lookup to events VpeControl declares itself, so an inherited
        // event of the same name is not picked up.
        EventInfo declared = typeof(VpeControl).GetEvent(name, BindingFlags.Instance | BindingFlags.Public | BindingFlags.DeclaredOnly);
        // Adds 1 when the sender is the control and 100 otherwise. A wrong sender or a second
        // raise therefore leaves the total at something other than 1.
        Action<object, EventArgs> count = (sender, e) => raised += sender == _Vpe ? 1 : 100;
        // Each event has its own handler type, so the lambda's target and method are rebound as a
        // delegate of that type before being attached.
        declared.AddEventHandler(_Vpe, Delegate.CreateDelegate(declared.EventHandlerType, count.Target, count.Method));

        Deliver(message);
        Assert.Equal(1, raised);
    }

    [Fact]
    public void EventsCarryTheMessagesArgumentsAndAnswerCancel()
    {
        // The checkbox supplies a real object handle, which the control messages below carry in
        // lParam.
        TVPEObject checkbox = _Vpe.Checkbox(1, 1, 1.5, 1.5);
        VPEObjectEventArgs entered = null;
        _Vpe.AfterControlEnter += (sender, e) => entered = e;
        // Cancel is set only for the checkbox's handle. So CanExit answers 1 for the checkbox and
        // 0 for the unknown handle 1.
        _Vpe.RequestControlExit += (sender, e) => e.Cancel = e.Object.ObjectHandle == checkbox.ObjectHandle;
        ObjectClickedEventArgs clicked = null;
        _Vpe.ObjectClicked += (sender, e) => clicked = e;

        Deliver("VpeCtrlAfterEnter", 0, checkbox.ObjectHandle);
        Assert.Equal(checkbox.ObjectHandle, entered.Object.ObjectHandle);
        Assert.Equal((IntPtr)1, Deliver("VpeCtrlCanExit", 0, checkbox.ObjectHandle).Result);
        Assert.Equal(IntPtr.Zero, Deliver("VpeCtrlCanExit", 0, (IntPtr)1).Result);
        // The clicked object's ID travels in wParam, so the 42 sent here must come back as
        // ObjectID.
        Deliver("VpeObjectClicked", 42);
        Assert.Equal(42, clicked.ObjectID);

        // Without a handler nothing is cancelled; the destroyed preview closes the document.
        Assert.Equal(IntPtr.Zero, Deliver("VpeCanClose").Result);
        Deliver("VpeDestroyWindow");
        Assert.False(_Vpe.IsOpen());
    }

    [Fact]
    public void AMemoryStreamKeepsWhatIsWrittenToIt()
    {
        // The argument 16 is well below the 100 bytes written next, and all of them must still be
        // kept.
        using (TVPEStream stream = _Vpe.CreateMemoryStream(16))
        {
            byte[] written = Enumerable.Range(0, 100).Select(i => (byte)i).ToArray();
            stream.Write(written, 0, written.Length);
            // After the write, Length and Position both equal the 100 bytes written, and IsEof
            // holds because the position is at the end.
            Assert.Equal(100, stream.Length);
            Assert.Equal(100, stream.Position);
            Assert.True(stream.IsEof);

            MemoryStream copy = new MemoryStream();
            // WriteTo copies the whole content although the position is at the end, which the
            // byte-for-byte comparison relies on.
            stream.WriteTo(copy);
            Assert.Equal(written, copy.ToArray());
        }
    }

    [Fact]
    public void StreamsReadAndWriteAtAnOffsetAndPastFourKilobytes()
    {
        using (TVPEStream stream = _Vpe.CreateMemoryStream(1024))
        {
            byte[] data = Enumerable.Range(0, 10000).Select(i => (byte)(i * 7)).ToArray();
            // Writes 9000 bytes taken from offset 3 of the source, more than twice four kilobytes.
            stream.Write(data, 3, 9000);

            byte[] read = new byte[9010];
            stream.Position = 0;
            // Asks for up to 9005 bytes at offset 5, but only 9000 exist, so Read returns 9000.
            // They land in read[5] to read[9004].
            Assert.Equal(9000, stream.Read(read, 5, 9005));
            Assert.Equal(data.Skip(3).Take(9000), read.Skip(5).Take(9000));
            // The position is now at the end, so a further Read returns 0.
            Assert.Equal(0, stream.Read(read, 0, 10));
        }
    }

    [Fact]
    public void StreamsSeekFromEachOriginAndRefuseSetLength()
    {
        using (TVPEStream stream = _Vpe.CreateMemoryStream(0))
        {
            stream.Write(new byte[] { 10, 20, 30, 40, 50 }, 0, 5);
            // On the 5-byte stream, Begin+1 gives 1 and Current+2 gives 3. Reading at 3 yields 40
            // and moves the position to 4. End-2 then gives 5-2=3.
            Assert.Equal(1, stream.Seek(1, SeekOrigin.Begin));
            Assert.Equal(3, stream.Seek(2, SeekOrigin.Current));
            Assert.Equal(40, stream.ReadByte());
            Assert.Equal(3, stream.Seek(-2, SeekOrigin.End));
            Assert.True(stream.State);

            // A seek to 3+10=13 lies past the 5-byte end. The position stays at 3 and State turns
            // false.
            Assert.Equal(3, stream.Seek(10, SeekOrigin.Current));
            Assert.False(stream.State);
            Assert.Throws<NotSupportedException>(() => stream.SetLength(2));
        }
    }

    [Fact]
    public void AClosedStreamReadsAsEmpty()
    {
        TVPEStream stream = _Vpe.CreateMemoryStream(64);
        stream.Write(new byte[] { 1, 2, 3 }, 0, 3);
        // Close is called without Dispose. The queries below then answer as for an empty stream
        // instead of throwing.
        stream.Close();

        Assert.Equal(0, stream.Read(new byte[3], 0, 3));
        Assert.Equal(0, stream.Length);
        Assert.True(stream.IsEof);
        Assert.False(stream.State);
    }

    [Fact]
    public void ChartDataTakesSeriesValuesLabelsAndStyles()
    {
        TVPEChartData data = _Vpe.ChartDataCreate(2, 3);
        data.AddColumn();
        data.AddRow();
        data.AddValue(0, 29.92);
        data.AddGap(1);
        data.AddValue(2, 77);
        data.AddLegend("ABP");
        data.AddXLabel("Mon");
        data.AddYLabel("in. Hg");
        data.XAxisTitle = "Day";
        data.YAxisTitle = "Pressure";
        data.SetColor(0, System.Drawing.Color.Blue);
        data.SetLineStyle(0, PenStyle.Dash);
        data.SetHatchStyle(1, HatchStyle.Cross);
        data.SetPointType(2, (ChartSymbol)1);
        data.Minimum = 24;
        data.Maximum = 32;
        // The setters above change the chart data in place, and the test asserts only that a
        // handle exists.
        Assert.NotEqual(IntPtr.Zero, data.ObjectHandle);

        _Vpe.CloseDoc();
        // Once the document is closed, no new chart data can be created.
        Assert.Throws<InvalidOperationException>(() => _Vpe.ChartDataCreate(1, 1));
    }

    [Fact]
    public void PolylinesAndPolygonsAreObjectsOfTheDocument()
    {
        TVPEPolyLine line = _Vpe.PolyLine(3);
        line.AddPoint(0, 0);
        line.AddPoint(1, 1);
        line.AddPoint(2, 0);
        // Only the polyline exists so far, so FirstObject is the polyline.
        TVPEObject first = _Vpe.FirstObject;
        TVPEPolygon polygon = _Vpe.Polygon(3);
        polygon.AddPoint(0, 0);
        polygon.AddPoint(1, 1);
        polygon.AddPoint(1, 0);

        // Deleting the polyline makes the polygon the first object. Deleting that too empties the
        // document, and FirstObject then returns null.
        _Vpe.DeleteObject(first);
        Assert.NotEqual(first.ObjectHandle, _Vpe.FirstObject.ObjectHandle);
        _Vpe.DeleteObject(_Vpe.FirstObject);
        Assert.Null(_Vpe.FirstObject);
    }

    [Fact]
    public void TextBlocksCountAndMeasureTheirLines()
    {
        // The newline splits the text into two lines.
        TVPETextBlock block = _Vpe.CreateTextBlock("Temp 77\nRH 50");
        Assert.True(block.HasText);
        Assert.Equal(2, block.LineCount);
        // The width fits the longer line, 7 characters at 0.2 each, which is 1.4. The height is
        // twice one line's height.
        Assert.Equal(1.4, block.Width, 9);
        Assert.Equal(2 * block.GetRangeHeight(0, 1), block.Height, 9);

        // A width of 1.0 holds 5 such characters, so "Temp 77" wraps and the block has three
        // lines. Ranges (0, 1) and (2, 5) must measure the same height.
        block.Width = 1.0;
        Assert.Equal(3, block.LineCount);
        Assert.Equal(block.GetRangeHeight(0, 1), block.GetRangeHeight(2, 5), 9);

        // Reset clears the text but keeps the block, which Delete then releases.
        block.Reset();
        Assert.False(block.HasText);
        Assert.Equal(0, block.LineCount);
        block.Delete();
    }

    [Fact]
    public void BookmarksNestUnderTheirParent()
    {
        // A null parent adds a top-level bookmark; passing that bookmark as parent nests the next
        // one under it.
        TVPEBookmark readings = _Vpe.AddBookmark(null, "Readings");
        TVPEBookmark temperature = _Vpe.AddBookmark(readings, "Temperature");

        Assert.NotEqual(IntPtr.Zero, readings.ObjectHandle);
        Assert.NotEqual(readings.ObjectHandle, temperature.ObjectHandle);
        _Vpe.CloseDoc();
        // After CloseDoc, even an existing bookmark cannot take children.
        Assert.Throws<InvalidOperationException>(() => _Vpe.AddBookmark(readings, "Wind"));
    }
}
