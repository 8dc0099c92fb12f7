// Puts a VpeControl on a form, builds an interactive document through it and prints what the control
// reads back. Run it under a display (or xvfb-run).
using System;
using System.Drawing;
using System.Runtime.InteropServices;
using System.Windows.Forms;
using ValbeLix.VpeInteractive;

static class Program
{
    [STAThread]
    static void Main()
    {
        Form form = new Form();
        VpeControl vpe = new VpeControl { Dock = DockStyle.Fill };
        form.Controls.Add(vpe);
        form.Show();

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

        vpe.CloseDoc();
        Console.WriteLine("IsOpen: {0}", vpe.IsOpen());
        form.Close();
    }
}
