Imports System.Configuration
Imports System.Net
Imports System.Net.Sockets
Imports System.Reflection
Imports System.Threading
Imports ChartFX.WinForms.Gauge
Imports Microsoft.Win32

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Plays the weather server for one gauge: listens on the loopback, points the gauge at it through the
''' registry values the gauges read at start, and opens the gauge's window as its program does.
''' </summary>
Public NotInheritable Class Station
    Implements IDisposable

    Public Const RegistryPath As String = "SOFTWARE\NorlaVik\SerialPort\"

    Public Listener As New TcpListener(IPAddress.Loopback, 0)
    Public ReadOnly Form As Form
    Private ReadOnly _SavedValues As New Dictionary(Of String, Object)
    Private _Client As TcpClient

    Public Sub New(formType As Type, Optional listening As Boolean = True)
        Listener.Start()
        Port = CType(Listener.LocalEndpoint, IPEndPoint).Port
        If Not listening Then
            ' Stopped, ready to start again on the same port.
            Listener.Stop()
            Listener = New TcpListener(IPAddress.Loopback, Port)
        End If
        Using key As RegistryKey = Registry.CurrentUser.CreateSubKey(RegistryPath)
            For Each name As String In key.GetValueNames()
                _SavedValues(name) = key.GetValue(name)
            Next
            key.SetValue("6", "127.0.0.1")
            key.SetValue("7", Port)
        End Using
        Form = CType(Activator.CreateInstance(formType), Form)
    End Sub

    Public ReadOnly Property Port As Integer

    ''' <summary>Shows the window, which loads its settings and connects.</summary>
    Public Sub Open()
        Form.Show()
        Application.DoEvents()
    End Sub

    ''' <summary>The server's end of the gauge's connection, accepted on first use.</summary>
    Public ReadOnly Property Link As NetworkStream
        Get
            If _Client Is Nothing Then
                Assert.True(WaitFor(AddressOf Listener.Pending), "The gauge did not connect.")
                _Client = Listener.AcceptTcpClient()
            End If
            Return _Client.GetStream()
        End Get
    End Property

    Public Sub Send(line As String)
        Dim bytes() As Byte = Text.Encoding.ASCII.GetBytes(line & vbLf)
        Link.Write(bytes, 0, bytes.Length)
    End Sub

    Public ReadOnly Property Gauge As BaseGauge
        Get
            Return Form.Controls.OfType(Of BaseGauge)().Single()
        End Get
    End Property

    Public Function Menu(name As String) As ToolStripItem
        Return Form.ContextMenuStrip.Items(name)
    End Function

    ''' <summary>The gauge program's own My.Settings.</summary>
    Public ReadOnly Property Settings As ApplicationSettingsBase
        Get
            Dim formType As Type = Form.GetType()
            Dim settingsType As Type = formType.Assembly.GetType(formType.Namespace & ".My.MySettings")
            Return CType(settingsType.GetProperty("Default").GetValue(Nothing), ApplicationSettingsBase)
        End Get
    End Property

    ''' <summary>Runs the window's pending messages until the condition holds, for 5 seconds at most.</summary>
    Public Shared Function WaitFor(condition As Func(Of Boolean)) As Boolean
        Dim deadline As Date = Date.Now.AddSeconds(5)
        Do
            Application.DoEvents()
            If condition() Then Return True
            Thread.Sleep(10)
        Loop While Date.Now < deadline
        Return False
    End Function

    ''' <summary>Calls a control's protected On... method, as the user's input would.</summary>
    Public Shared Sub Raise(target As Object, method As String, e As EventArgs)
        target.GetType().GetMethod(method, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(target, {e})
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Form.Dispose()
        _Client?.Close()
        Listener.Stop()
        Registry.CurrentUser.DeleteSubKeyTree(RegistryPath, False)
        If _SavedValues.Count > 0 Then
            Using key As RegistryKey = Registry.CurrentUser.CreateSubKey(RegistryPath)
                For Each saved As KeyValuePair(Of String, Object) In _SavedValues
                    key.SetValue(saved.Key, saved.Value)
                Next
            End Using
        End If
    End Sub
End Class
