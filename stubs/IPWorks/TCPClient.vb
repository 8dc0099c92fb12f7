' Stand-in for the TCP client of the IPWorks library (not to be had here): the members the gauges
' call, doing real TCP over System.Net.Sockets and raising OnDataIn once per line received.
Imports System.ComponentModel
Imports System.IO
Imports System.Net
Imports System.Threading

Public Class TCPClientDataInEventArgs
    Inherits EventArgs

    Public Sub New(text As String)
        Me.Text = text
    End Sub

    ''' <summary>One line as the server sent it, without its line end.</summary>
    Public ReadOnly Property Text As String
End Class

Public Class TCPClient
    Inherits Component

    Private _Client As Sockets.TcpClient

    Public Event OnDataIn(sender As Object, e As TCPClientDataInEventArgs)

    Public Sub New(container As IContainer)
        container.Add(Me)
    End Sub

    Public Property About As String

    Public ReadOnly Property Connected As Boolean
        Get
            Return _Client IsNot Nothing AndAlso _Client.Connected
        End Get
    End Property

    ''' <summary>
    ''' Connects to host:port and starts a reader thread that raises OnDataIn for each line.
    ''' </summary>
    Public Sub ConnectTo(host As String, port As Integer)
        Disconnect()
        Dim client As New Sockets.TcpClient()
        client.Connect(host, port)
        _Client = client
        Dim reader As New Thread(Sub() ReadLines(client)) With {.IsBackground = True}
        reader.Start()
    End Sub

    Private Sub ReadLines(client As Sockets.TcpClient)
        Try
            Using lines As New StreamReader(client.GetStream())
                Dim line As String = lines.ReadLine()
                ' Stops raising events as soon as Disconnect has dropped this connection.
                While line IsNot Nothing AndAlso _Client Is client
                    RaiseEvent OnDataIn(Me, New TCPClientDataInEventArgs(line))
                    line = lines.ReadLine()
                End While
            End Using
        Catch ex As Exception When TypeOf ex Is IOException OrElse TypeOf ex Is ObjectDisposedException
            ' The connection was closed by Disconnect or by the server.
        End Try
    End Sub

    Public Sub Disconnect()
        If _Client IsNot Nothing Then
            _Client.Close()
            _Client = Nothing
        End If
    End Sub

    ''' <summary>Lets events waiting on the calling (UI) thread run.</summary>
    Public Sub DoEvents()
        System.Windows.Forms.Application.DoEvents()
    End Sub

    Protected Overrides Sub Dispose(disposing As Boolean)
        If disposing Then Disconnect()
        MyBase.Dispose(disposing)
    End Sub
End Class
