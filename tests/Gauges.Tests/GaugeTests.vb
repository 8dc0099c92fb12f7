Imports System.Net
Imports System.Net.Sockets
Imports Microsoft.Win32

Public Class GaugeTests
    ''' <summary>
    ''' One full server line; the expected titles, gauge values and the CF of 1.03 in these tests
    ''' all follow from ABP 29.92, Temp 77 and RH 50.
    ''' </summary>
    Private Const Reading As String = "ABP=29.92 Temp=77 RH=50 WD=90 WS=5.5 WG=9 AL=0"

    ''' <summary>
    ''' The five gauge programs; each theory over Forms runs once per form type.
    ''' </summary>
    Public Shared ReadOnly Property Forms As New TheoryData(Of Type) From {
        GetType(Temp.Temperature), GetType(CorrectionFactor.CorrectionFactor), GetType(ABP.ABP),
        GetType(RelativeHumidity.RelativeHumidity), GetType(Wind.Wind)}

    ''' <summary>
    ''' Station writes its own random port under registry values "6" and "7", so a pending
    ''' connection proves the gauge used the registry rather than the default localhost:5555.
    ''' </summary>
    <Theory, MemberData(NameOf(Forms))>
    Public Sub StartOpensTheSavedWindowAndConnectsToTheServerInTheRegistry(form As Type)
        Using station As New Station(form)
            station.Settings("Left") = 40
            station.Settings("Top") = 30
            station.Settings("Width") = 300
            station.Settings("Height") = 200
            station.Settings("TopMost") = False
            station.Open()

            ' Left 40, Top 30, Width 300 and Height 200 become the bounds, so each gauge must
            ' apply its own Width and Height settings as well as the shared position.
            Assert.Equal(New Rectangle(40, 30, 300, 200), station.Form.Bounds)
            Assert.False(station.Form.TopMost)
            ' Connect is disabled once the start-up connection succeeds.
            Assert.False(station.Menu("mnuConnect").Enabled)
            Assert.True(station.Listener.Pending())
        End Using
    End Sub

    <Fact>
    Public Sub WithoutTheRegistryKeyStartConnectsToTheSavedServer()
        Using station As New Station(GetType(Wind.Wind))
            ' Removing the key Station just wrote forces the fallback to RemoteHost and
            ' RemotePort; Station.Dispose restores whatever values were there before.
            Registry.CurrentUser.DeleteSubKeyTree(Station.RegistryPath)
            station.Settings("RemoteHost") = "127.0.0.1"
            station.Settings("RemotePort") = station.Port
            station.Open()

            Assert.False(station.Menu("mnuConnect").Enabled)
            Assert.True(station.Listener.Pending())
        End Using
    End Sub

    <Fact>
    Public Sub WithoutTheRegistryKeyTheDefaultServerIsSavedOnExitAndUsedAgain()
        ' The test listens on 5555 itself, because the defaults point the gauge at localhost:5555;
        ' the port must be free.
        Dim server As New TcpListener(IPAddress.Loopback, 5555)
        server.Start()
        Try
            ' Start 1 runs with the server settings at their defaults; start 2 must connect using
            ' what start 1's exit saved.
            For Each start As Integer In {1, 2}
                Using station As New Station(GetType(Temp.Temperature))
                    Registry.CurrentUser.DeleteSubKeyTree(Station.RegistryPath)
                    If start = 1 Then
                        ' Reading loads the saved settings; a setting with no saved text holds its default, as
                        ' before the first save.
                        For Each name As String In {"RemoteHost", "RemotePort"}
                            Dim saved As Object = station.Settings(name)
                            station.Settings.PropertyValues(name).SerializedValue = Nothing
                        Next
                    End If
                    station.Open()
                    Assert.True(server.Pending(), $"Start {start} did not connect to localhost:5555.")
                    ' Accepting and closing the connection clears Pending, so start 2's check
                    ' needs a new connection.
                    server.AcceptTcpClient().Close()

                    ' Exit saves the settings; Reload then discards the in-memory values and reads
                    ' back what was written.
                    station.Menu("mnuExit").PerformClick()
                    station.Settings.Reload()
                    Assert.Equal("localhost", station.Settings("RemoteHost"))
                    Assert.Equal(5555, station.Settings("RemotePort"))
                End Using
            Next
        Finally
            server.Stop()
        End Try
    End Sub

    ''' <summary>
    ''' Per form: the main gauge value and the window title expected after Reading.
    ''' </summary>
    Public Shared ReadOnly Property Shown As New TheoryData(Of Type, Double, String) From {
        {GetType(Temp.Temperature), 77, "Temp: 77"},
        {GetType(CorrectionFactor.CorrectionFactor), 1.03, "CF: 1.03"},
        {GetType(ABP.ABP), 29.92, "ABP: 29.92"},
        {GetType(RelativeHumidity.RelativeHumidity), 50, "RH: 50"},
        {GetType(Wind.Wind), 90, "WS: 5.5 Gust: 9"}}

    <Theory, MemberData(NameOf(Shown))>
    Public Sub EachLineFromTheServerUpdatesTheGaugeAndTitle(form As Type, value As Double, title As String)
        Using station As New Station(form)
            station.Open()
            station.Send(Reading)

            ' The line arrives on the TCP client's reader thread, so WaitFor pumps messages until
            ' the title changes; on failure the actual title is shown.
            Assert.True(Station.WaitFor(Function() station.Form.Text = title), station.Form.Text)
            Assert.Equal(value, station.Gauge.MainValue, 5)
            If TypeOf station.Form Is Wind.Wind Then
                ' The wind form's inner panel holds 6.0 for the line's WS=5.5.
                Assert.Equal(6.0, CDbl(CType(station.Form, Wind.Wind).WindSpeed.DigitalPanel.Value))
            End If
        End Using
    End Sub

    <Theory, MemberData(NameOf(Forms))>
    Public Sub ConnectIsEnabledOnlyWhileNotConnectedAndReconnects(form As Type)
        ' With listening False the port is free when the gauge starts, so its first connect fails
        ' and Connect stays enabled.
        Using station As New Station(form, listening:=False)
            station.Open()
            Dim connect As ToolStripItem = station.Menu("mnuConnect")
            Assert.True(connect.Enabled)

            ' Restarting the listener on the same port lets the menu's reconnect succeed.
            station.Listener.Start()
            connect.PerformClick()
            Assert.False(connect.Enabled)
            station.Send(Reading)
            ' Any title containing a colon shows that a reading came through the new connection.
            Assert.True(Station.WaitFor(Function() station.Form.Text.Contains(":")))
        End Using
    End Sub

    <Theory, MemberData(NameOf(Forms))>
    Public Sub KeepOnTopTogglesTopMostAndItsCheck(form As Type)
        Using station As New Station(form)
            ' Starting from True means the first click turns TopMost off and clears the check.
            station.Settings("TopMost") = True
            station.Open()
            Dim keepOnTop As ToolStripMenuItem = CType(station.Menu("mnuKeepOnTop"), ToolStripMenuItem)

            keepOnTop.PerformClick()
            Assert.False(station.Form.TopMost)
            Assert.False(keepOnTop.Checked)
            keepOnTop.PerformClick()
            Assert.True(station.Form.TopMost)
            Assert.True(keepOnTop.Checked)
        End Using
    End Sub

    ''' <summary>
    ''' Only these two gauges have the txtMin and txtMax boxes.
    ''' </summary>
    <Theory, InlineData(GetType(Temp.Temperature)), InlineData(GetType(CorrectionFactor.CorrectionFactor))>
    Public Sub MinMaxBoxesSetTheScaleIgnoreTextAndShowTheLiveLimits(form As Type)
        Using station As New Station(form)
            station.Open()
            Dim scale As ChartFX.WinForms.Gauge.Scale = station.Gauge.MainScale
            Dim txtMin As ToolStripTextBox = CType(station.Menu("txtMin"), ToolStripTextBox)
            Dim txtMax As ToolStripTextBox = CType(station.Menu("txtMax"), ToolStripTextBox)
            Dim max As Double = scale.Max

            txtMin.Text = "10"
            ' Raise calls the protected OnLostFocus directly, since the test never focuses the
            ' box; the boxes apply their text on losing focus.
            Station.Raise(txtMin, "OnLostFocus", EventArgs.Empty)
            txtMax.Text = "abc"
            Station.Raise(txtMax, "OnLostFocus", EventArgs.Empty)
            Assert.Equal(10.0, scale.Min)
            ' "abc" is not a number, so Max keeps its old value.
            Assert.Equal(max, scale.Max)

            scale.Max = 90
            ' Opening the menu refills both boxes from the live scale, so a Max of 90 set in code
            ' shows as "90".
            Station.Raise(station.Form.ContextMenuStrip, "OnOpened", EventArgs.Empty)
            Assert.Equal("10", txtMin.Text)
            Assert.Equal("90", txtMax.Text)
        End Using
    End Sub

    <Theory, InlineData(GetType(Temp.Temperature)), InlineData(GetType(CorrectionFactor.CorrectionFactor))>
    Public Sub DisposingTheGaugeDisposesItsMinMaxBoxes(form As Type)
        Using station As New Station(form)
            station.Open()
            Dim boxes() As ToolStripItem = {station.Menu("txtMin"), station.Menu("txtMax")}

            ' Disposing the form must also dispose the two boxes it owns.
            station.Form.Dispose()
            Assert.All(boxes, Sub(box) Assert.True(box.IsDisposed, box.Name))
        End Using
    End Sub

    <Theory, MemberData(NameOf(Forms))>
    Public Sub DraggingTheGaugeMovesTheWindowAndDoubleClickTogglesTheBorder(form As Type)
        Using station As New Station(form)
            station.Settings("Left") = 100
            station.Settings("Top") = 100
            station.Open()

            ' Mouse down at (10, 20), then a move to (15, 18): an offset of (+5, -2) moves the
            ' window from (100, 100) to (105, 98).
            Station.Raise(station.Gauge, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 10, 20, 0))
            Station.Raise(station.Gauge, "OnMouseMove", New MouseEventArgs(MouseButtons.Left, 0, 15, 18, 0))
            Assert.Equal(New Point(105, 98), station.Form.Location)

            ' Each double click toggles the border: None becomes Sizable, and Sizable becomes None
            ' again.
            Station.Raise(station.Gauge, "OnMouseDoubleClick", New MouseEventArgs(MouseButtons.Left, 2, 10, 10, 0))
            Assert.Equal(FormBorderStyle.Sizable, station.Form.FormBorderStyle)
            Station.Raise(station.Gauge, "OnMouseDoubleClick", New MouseEventArgs(MouseButtons.Left, 2, 10, 10, 0))
            Assert.Equal(FormBorderStyle.None, station.Form.FormBorderStyle)
        End Using
    End Sub

    ''' <summary>
    ''' True for the forms whose main scale limits are saved and restored.
    ''' </summary>
    Public Shared ReadOnly Property Restored As New TheoryData(Of Type, Boolean) From {
        {GetType(Temp.Temperature), True}, {GetType(CorrectionFactor.CorrectionFactor), True}, {GetType(ABP.ABP), False},
        {GetType(RelativeHumidity.RelativeHumidity), False}, {GetType(Wind.Wind), False}}

    <Theory, MemberData(NameOf(Restored))>
    Public Sub ExitDisconnectsAndTheNextStartRestoresTheWindow(form As Type, restoresLimits As Boolean)
        Using station As New Station(form)
            station.Open()
            station.Form.Bounds = New Rectangle(60, 70, 320, 240)
            station.Form.TopMost = False
            If restoresLimits Then station.Gauge.MainScale.Min = 0.5

            station.Menu("mnuExit").PerformClick()
            Assert.True(station.Form.IsDisposed)
            ' ReadByte gives -1 once the gauge has closed its end; the timeout keeps a still-open
            ' link from blocking the test.
            station.Link.ReadTimeout = 5000
            Assert.Equal(-1, station.Link.ReadByte())
            ' Reloading shows that the next start gets the values that were saved, not the ones
            ' the shared settings object still holds.
            station.Settings.Reload()
        End Using

        Using station As New Station(form)
            station.Open()
            Assert.Equal(New Rectangle(60, 70, 320, 240), station.Form.Bounds)
            Assert.False(station.Form.TopMost)
            If restoresLimits Then Assert.Equal(0.5, station.Gauge.MainScale.Min)
        End Using
    End Sub

    <Fact>
    Public Sub ProcessMessageReadsTheKeysAndWorksOutTheRestFromAbpTempAndRh()
        ' The lowercase "abp" still matches (case ignored), VP=9 is replaced by the calculated
        ' value, and Unknown is skipped.
        Dim weather As ABP.Weather = ABP.Communications.ProcessMessage("abp=29.92 Temp=77 RH=50 VP=9 Unknown=3 WD=90")

        Assert.Equal(29.92F, weather.ABP)
        Assert.Equal(77.0F, weather.TEMP)
        Assert.Equal(90.0F, weather.WD)
        ' VP comes out near 0.47, not the 9 sent, and DP near 57.
        Assert.Equal(0.47, weather.VP, 2)
        Assert.Equal(57.0, weather.DP, 0)
        Assert.Equal(1.03, weather.CF, 2)
    End Sub

    <Fact>
    Public Sub ProcessMessageRefusesALineWithoutNumericAbpTempAndRhOrWithAbpZero()
        ' No RH, a non-numeric Temp, and ABP 0 (caught in the calculation) each give Nothing,
        ' whichever gauge program's Communications is called.
        Assert.Null(ABP.Communications.ProcessMessage("ABP=29.92 Temp=77 WD=90"))
        Assert.Null(ABP.Communications.ProcessMessage("ABP=29.92 Temp=warm RH=50"))
        Assert.Null(CorrectionFactor.Communications.ProcessMessage("ABP=0 Temp=77 RH=50"))
    End Sub
End Class
