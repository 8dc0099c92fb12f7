' Stand-in for the weather station's server (not to be had here): listens on 127.0.0.1 at the port
' given as the first argument (default 5555) and sends each line read from standard input to every
' connected client.
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Threading

Module Program
    Private ReadOnly Clients As New List(Of StreamWriter)

    Sub Main(args As String())
        Dim port As Integer = If(args.Length > 0, CInt(args(0)), 5555)
        Dim listener As New TcpListener(IPAddress.Loopback, port)
        listener.Start()
        Console.Error.WriteLine("Weather server listening on 127.0.0.1:{0}", port)
        Dim acceptor As New Thread(Sub() Accept(listener)) With {.IsBackground = True}
        acceptor.Start()

        Dim line As String = Console.ReadLine()
        While line IsNot Nothing
            SyncLock Clients
                For Each client As StreamWriter In Clients.ToArray()
                    Try
                        client.WriteLine(line)
                    Catch ex As IOException
                        Clients.Remove(client)
                    End Try
                Next
            End SyncLock
            line = Console.ReadLine()
        End While
        listener.Stop()
    End Sub

    Private Sub Accept(listener As TcpListener)
        Try
            While True
                Dim client As TcpClient = listener.AcceptTcpClient()
                SyncLock Clients
                    Clients.Add(New StreamWriter(client.GetStream()) With {.AutoFlush = True})
                End SyncLock
            End While
        Catch ex As SocketException
            ' The listener was stopped.
        End Try
    End Sub
End Module
