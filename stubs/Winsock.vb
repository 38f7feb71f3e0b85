' Stand-in for the third-party Winsock_Control TCP client control, which no registry serves: a
' small working TCP client over System.Net.Sockets with only the members the program calls. Its
' events are raised on the socket's own thread, as the program expects.
Imports System.Net
Imports System.Net.Sockets
Imports System.Text
Imports System.Threading

Namespace Winsock_Control

    Public Enum WinsockStates
        DataInvalid = -3
        No_TCPCreatedYet = -2
        DeviceIDinvalid = -1
        Closed = 0
        Open = 1
        Listening = 2
        ConnectionPending = 3
        ResolvingHost = 4
        HostResolved = 5
        Connecting = 6
        Connected = 7
        ClosingConnection = 8
        Error_ = 9
        Unknown = 10
    End Enum

    Public Class Winsock
        Implements IDisposable

        Public Event StateChanged(ByVal sender As Winsock, ByVal state As WinsockStates)
        Public Event DataArrival(ByVal sender As Winsock, ByVal BytesTotal As Integer)
        Public Event HandleError(ByVal sender As Winsock, ByVal Description As String, ByVal Method As String, ByVal myEx As String)

        Public Property LocalPort As Integer
        Public Property RemoteIP As String
        Public Property RemotePort As Integer

        Private client As TcpClient
        Private ReadOnly received As New StringBuilder

        ''' <summary>
        ''' Connects in the background: StateChanged reports Connecting, then Connected or Error_.
        ''' </summary>
        Public Sub Connect()
            Close()
            Dim socket As New TcpClient(AddressFamily.InterNetwork)
            socket.Client.Bind(New IPEndPoint(IPAddress.Any, LocalPort))
            client = socket
            Dim ip As String = RemoteIP, port As Integer = RemotePort
            Dim worker As New Thread(Sub() Run(socket, ip, port))
            worker.IsBackground = True
            worker.Start()
        End Sub

        Private Sub Run(ByVal socket As TcpClient, ByVal ip As String, ByVal port As Integer)
            RaiseEvent StateChanged(Me, WinsockStates.Connecting)
            Try
                socket.Connect(ip, port)
            Catch ex As Exception
                If socket Is client Then
                    RaiseEvent StateChanged(Me, WinsockStates.Error_)
                    RaiseEvent HandleError(Me, ex.Message, "Connect", ex.ToString)
                End If
                Return
            End Try
            If socket IsNot client Then Return
            RaiseEvent StateChanged(Me, WinsockStates.Connected)
            Dim buffer(1023) As Byte
            Do
                Dim count As Integer
                Try
                    count = socket.GetStream.Read(buffer, 0, buffer.Length)
                Catch
                    count = 0
                End Try
                ' A socket closed by this side ends quietly; a peer that closes reports Closed.
                If socket IsNot client Then Return
                If count <= 0 Then
                    RaiseEvent StateChanged(Me, WinsockStates.Closed)
                    Return
                End If
                SyncLock received
                    For i As Integer = 0 To count - 1
                        received.Append(ChrW(buffer(i)))
                    Next
                End SyncLock
                RaiseEvent DataArrival(Me, count)
            Loop
        End Sub

        ''' <summary>
        ''' Sends each character as one byte.
        ''' </summary>
        Public Sub Send(ByVal data As String)
            Try
                Dim bytes(data.Length - 1) As Byte
                For i As Integer = 0 To data.Length - 1
                    bytes(i) = CByte(AscW(data(i)) And &HFF)
                Next
                client.GetStream.Write(bytes, 0, bytes.Length)
            Catch ex As Exception
                RaiseEvent HandleError(Me, ex.Message, "Send", ex.ToString)
            End Try
        End Sub

        ''' <summary>
        ''' Adds the bytes received since the last call to data, one character a byte.
        ''' </summary>
        Public Sub GetData(ByRef data As String)
            SyncLock received
                data &= received.ToString
                received.Length = 0
            End SyncLock
        End Sub

        Public Sub Close()
            Dim socket As TcpClient = client
            client = Nothing
            If socket IsNot Nothing Then socket.Close()
            SyncLock received
                received.Length = 0
            End SyncLock
        End Sub

        ''' <summary>
        ''' Closes the connection; the same instance can be given new ports and connected again.
        ''' </summary>
        Public Sub Dispose() Implements IDisposable.Dispose
            Close()
        End Sub
    End Class
End Namespace
