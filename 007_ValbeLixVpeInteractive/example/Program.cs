// Puts a VpeControl on a form, builds an interactive document through it, fills the helper objects
// and prints what the control reads back. Run it under a display (or xvfb-run).
using System;
using System.Drawing;
using System.IO;
using System.Linq;
using System.Runtime.InteropServices;
using System.Windows.Forms;
using ValbeLix.VpeInteractive;

static class Program
{
    /// <summary>
    /// Windows Forms needs a single-threaded apartment on the thread that creates its forms and
    /// controls.
    /// </summary>
    [STAThread]
    static void Main()
    {
        // OpenDoc passes the control's window Handle to the engine, and Deliver sends messages to
        // it, so the control is placed on a shown form before any document call.
        Form form = new Form();
        EngineMessages vpe = new EngineMessages { Dock = DockStyle.Fill };
        form.Controls.Add(vpe);
        form.Show();

        // Every later document call checks that a document is open, so this call comes first. It
        // throws if a document is already open, and throws InvalidOperationException when the
        // engine returns a zero handle.
        vpe.OpenDoc();
        Console.WriteLine("IsOpen: {0}, VpeVersion: {1}, Edition: {2}", vpe.IsOpen(), vpe.VpeVersion, vpe.Edition);
        vpe.CharSet = (CharSet)238;
        Console.WriteLine("CharSet: {0}", (int)vpe.CharSet);

        vpe.Interaction = true;
        TVPEObject checkbox = vpe.Checkbox(1, 1, 1.5, 1.5);
        TVPEObject group = vpe.RadioButtonGroup(1);
        vpe.RadioButton(group, 1, 2, 1.5, 2.5, 1);
        TVPEObject second = vpe.RadioButton(group, 1, 3, 1.5, 3.5, 2);
        TVPEObject field = vpe.FormFieldControl(1, 4, 8, 4.5, "Station 1");
        // Each call returns a new TVPEObject wrapper, and these compare by reference. Identity is
        // therefore checked through ObjectHandle here and in the focus checks below.
        Console.WriteLine("ContainsControls: {0}, Interaction: {1}, first object is the checkbox: {2}",
            vpe.ContainsControls, vpe.Interaction, vpe.FirstObject.ObjectHandle == checkbox.ObjectHandle);

        vpe.SetFocusToFirstControl();
        Console.WriteLine("Focus on the checkbox: {0}", vpe.GetFocusControl().ObjectHandle == checkbox.ObjectHandle);
        vpe.SetFocusControl(second);
        Console.WriteLine("Focus on the second radio button: {0}", vpe.GetFocusControl().ObjectHandle == second.ObjectHandle);
        vpe.SetFocusControl(field);
        vpe.ControlsModified = true;
        Console.WriteLine("Focus on the form field: {0}, ControlsModified: {1}",
            vpe.GetFocusControl().ObjectHandle == field.ObjectHandle, vpe.ControlsModified);

        vpe.AltDividerNPosition = 3;
        vpe.AltDividerPenSize = 0.5;
        vpe.AltDividerPenColor = Color.Navy;
        vpe.BottomLinePenSize = 0.25;
        vpe.BottomLinePenColor = Color.Red;
        vpe.DividerStyle = DividerStyle.Dot;
        vpe.AltDividerStyle = DividerStyle.Dash;
        vpe.CheckmarkColor = Color.Green;
        vpe.DateTimeIsUTC = true;
        Console.WriteLine("AltDividerNPosition: {0}, AltDividerPenSize: {1}, AltDividerPenColor: {2}",
            vpe.AltDividerNPosition, vpe.AltDividerPenSize, vpe.AltDividerPenColor);
        Console.WriteLine("BottomLinePenSize: {0}, BottomLinePenColor: {1}, DividerStyle: {2}, AltDividerStyle: {3}",
            vpe.BottomLinePenSize, vpe.BottomLinePenColor, vpe.DividerStyle, vpe.AltDividerStyle);
        Console.WriteLine("CheckmarkColor: {0}, DateTimeIsUTC: {1}", vpe.CheckmarkColor, vpe.DateTimeIsUTC);

        // Eight bytes, 11, 22, ... 88 (i times 11 for i from 1 to 8), so a lost or reordered byte
        // shows in the printed hex and in the equality check.
        byte[] written = Enumerable.Range(1, 8).Select(i => (byte)(i * 11)).ToArray();
        MemoryStream copy = new MemoryStream();
        // The chunk size is how many bytes the stream grows by at a time; the using block disposes
        // the stream after its contents are copied out.
        using (TVPEStream stream = vpe.CreateMemoryStream(4096))
        {
            stream.Write(written, 0, written.Length);
            stream.WriteTo(copy);
            Console.WriteLine("Stream: wrote {0}, read back {1}, equal: {2}, Length: {3}",
                BitConverter.ToString(written), BitConverter.ToString(copy.ToArray()), written.SequenceEqual(copy.ToArray()), stream.Length);
        }

        // One column (series) and three rows, matching the three pressures added to series 0.
        TVPEChartData series = vpe.ChartDataCreate(1, 3);
        series.AddLegend("ABP");
        foreach (double abp in new[] { 29.92, 30.01, 29.87 })
            series.AddValue(0, abp);
        series.SetColor(0, Color.Blue);
        series.SetLineStyle(0, PenStyle.Dash);

        PointF[] points = { new PointF(1, 6), new PointF(3, 5), new PointF(5, 6.5f) };
        // Makes room for as many points as the array holds; each point is then added with
        // AddPoint.
        TVPEPolyLine line = vpe.PolyLine(points.Length);
        foreach (PointF point in points)
            line.AddPoint(point.X, point.Y);
        Console.WriteLine("Polyline: {0} points {1}", points.Length, string.Join(" ", points.Select(p => "(" + p.X + ", " + p.Y + ")")));
        TVPETextBlock block = vpe.CreateTextBlock("Temp 77\nRH 50\nABP 29.92");
        Console.WriteLine("Text block: {0} lines, {1} wide, {2} high", block.LineCount, block.Width, block.Height);
        // Setting Width to 1 reprints LineCount and Height at that narrower width, and Delete
        // releases the block afterwards.
        block.Width = 1;
        Console.WriteLine("Text block at width 1: {0} lines, {1} high", block.LineCount, block.Height);
        block.Delete();

        // The handler is attached first because Deliver calls WndProc directly, so the event is
        // raised before Deliver returns; wParam 7 comes back as ObjectID 7.
        vpe.ObjectClicked += (sender, e) => Console.WriteLine("ObjectClicked raised: ObjectID {0}", e.ObjectID);
        vpe.Deliver("VpeObjectClicked", 7);

        // CloseDoc sets the document handle to 0, and IsOpen is printed again afterwards.
        vpe.CloseDoc();
        Console.WriteLine("IsOpen: {0}", vpe.IsOpen());
        form.Close();
    }
}

/// <summary>
/// Plays the engine's part for a message: registers it by name, as the engine does, and delivers it
/// to the control's window procedure.
/// </summary>
class EngineMessages : VpeControl
{
    [DllImport("libvpei3273.so")]
    static extern int RegisterWindowMessage(string name);

    /// <summary>
    /// Builds a message for this control's window with the registered number, the given wParam and
    /// a zero lParam, then runs it through WndProc synchronously. It reaches a WndProc branch only
    /// when the number equals one the control registered.
    /// </summary>
    public void Deliver(string name, int wParam)
    {
        Message m = Message.Create(Handle, RegisterWindowMessage(")/$%!" + name), (IntPtr)wParam, IntPtr.Zero);
        WndProc(ref m);
    }
}
