' Stand-in for a network projector and its LAN module, a device that is not rebuilt here: a console
' program that plays one projector on this machine. It answers the program's TCP queries and
' commands at IP:Port from its own state, and answers the LAN module's UDP search and settings on
' Atop.CFGAPI's port. Every public field can be set at its start, as "--name value".
Imports System.Net
Imports System.Net.Sockets
Imports System.Reflection
Imports System.Text
Imports System.Threading

Public Class ProjectorDevice
    Public Const ModulePort As Integer = 55954
    Public IP As String = "127.0.0.1"
    Public Port As Integer = 4660
    ''' <summary>Power code: 000 on, 800 standby, 200 cooling.</summary>
    Public Power As String = "000"
    ''' <summary>Input code: 001 RGB1, 002 DVI, 003 RGB2, 004 YPbPr, 010 video, 020 S-video.</summary>
    Public Input As String = "001"
    Public LampMinutes As Integer = 0
    Public FilterMinutes As Integer = 0
    ''' <summary>Alarm code: 0 OK, 1 lamp, 2 fan, 3 cover, 5 high temperature.</summary>
    Public Alarm As Integer = 0
    Public Temperature As Integer = 28
    Public CoolingMilliseconds As Integer = 3000
    Public HostName As String = "Projector"
    Public MAC As String = "00-60-E9-00-00-01"
    Public Gateway As String = "127.0.0.254"
    Public Mask As String = "255.0.0.0"
    Public DHCP As String = "OFF"
    Public ModelID As String = "1"

    Private listener As TcpListener
    Private udp As UdpClient

    Public Shared Sub Main(ByVal args() As String)
        Dim device As New ProjectorDevice
        For i As Integer = 0 To args.Length - 2 Step 2
            Dim field As FieldInfo = GetType(ProjectorDevice).GetField(args(i).TrimStart("-"c), BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase)
            field.SetValue(device, Convert.ChangeType(args(i + 1), field.FieldType))
        Next
        device.Start()
        Console.WriteLine("Projector {0} at {1}:{2}, MAC {3}", device.HostName, device.IP, device.Port, device.MAC)
        Thread.Sleep(Timeout.Infinite)
    End Sub

    Public Sub Start()
        udp = New UdpClient()
        udp.Client.SetSocketOption(SocketOptionLevel.Socket, SocketOptionName.ReuseAddress, True)
        udp.Client.Bind(New IPEndPoint(IPAddress.Any, ModulePort))
        Listen()
        Background(AddressOf AnswerModule)
    End Sub

    Public Sub [Stop]()
        listener.Stop()
        udp.Close()
    End Sub

    Private Sub Listen()
        Dim current As New TcpListener(IPAddress.Parse(IP), Port)
        current.Start()
        listener = current
        Background(Sub()
                       Try
                           Do
                               Dim client As TcpClient = current.AcceptTcpClient()
                               Background(Sub() Serve(client))
                           Loop
                       Catch ex As SocketException
                       Catch ex As ObjectDisposedException
                       End Try
                   End Sub)
    End Sub

    Private Shared Sub Background(ByVal work As ThreadStart)
        Dim worker As New Thread(work)
        worker.IsBackground = True
        worker.Start()
    End Sub

    ''' <summary>
    ''' Commands come without separators: "CRn" queries, "C00"/"C01" power on/off, "CSnnn" input,
    ''' "PD" and ten digits the PIN release.
    ''' </summary>
    Private Sub Serve(ByVal client As TcpClient)
        Using client
            Dim stream As NetworkStream = client.GetStream()
            Dim pending As String = ""
            Dim buffer(255) As Byte
            Do
                Dim count As Integer
                Try
                    count = stream.Read(buffer, 0, buffer.Length)
                Catch ex As Exception
                    Return
                End Try
                If count = 0 Then Return
                pending &= Encoding.ASCII.GetString(buffer, 0, count)
                Do While pending.Length > 0
                    Dim size As Integer = 1
                    If pending.StartsWith("CS") Then
                        size = 5
                    ElseIf pending.StartsWith("PD") Then
                        size = 12
                    ElseIf pending.StartsWith("C") Then
                        size = 3
                    End If
                    If pending.Length < size Then Exit Do
                    Dim reply As String = Answer(pending.Substring(0, size))
                    pending = pending.Substring(size)
                    If reply IsNot Nothing Then stream.Write(ToBytes(reply), 0, reply.Length)
                Loop
            Loop
        End Using
    End Sub

    Private Function Answer(ByVal command As String) As String
        Const Ack As String = ChrW(6) & vbCr
        SyncLock Me
            Select Case command
                Case "CR0"
                    Return Power & vbCr
                Case "CR1"
                    Return Input & vbCr
                Case "CR2"
                    Return LampMinutes.ToString("00000000")
                Case "CR3"
                    Return FilterMinutes.ToString("00000000")
                Case "CR9"
                    Return ChrW(0) & ChrW(Temperature) & ChrW(Alarm) & vbCr
                Case "C00"
                    Power = "000"
                    Return Ack
                Case "C01"
                    Power = "200"
                    Background(Sub()
                                   Thread.Sleep(CoolingMilliseconds)
                                   SyncLock Me
                                       If Power = "200" Then Power = "800"
                                   End SyncLock
                               End Sub)
                    Return ChrW(0)
                Case "PD0999999998"
                    Return Ack
            End Select
            If command.StartsWith("CS") Then
                ' An input change needs the projector on.
                If Power <> "000" Then Return ChrW(21) & vbCr
                Input = command.Substring(2)
                Return Ack
            End If
        End SyncLock
        Return Nothing
    End Function

    ''' <summary>
    ''' "SEARCH" is answered with IP, host name, MAC, gateway, mask, DHCP and model ID; "CONFIG"
    ''' with this module's MAC takes the new IP, gateway, mask and host name.
    ''' </summary>
    Private Sub AnswerModule()
        Do
            Dim sender As IPEndPoint = Nothing
            Dim fields() As String
            Try
                fields = Encoding.UTF8.GetString(udp.Receive(sender)).Split("@"c)
            Catch ex As Exception
                Return
            End Try
            Dim reply As String = Nothing
            SyncLock Me
                If fields(0) = "SEARCH" Then
                    reply = String.Join("@", IP, HostName, MAC, Gateway, Mask, DHCP, ModelID)
                ElseIf fields(0) = "CONFIG" AndAlso fields.Length > 10 AndAlso String.Equals(fields(2), MAC, StringComparison.OrdinalIgnoreCase) Then
                    Gateway = fields(6)
                    Mask = fields(7)
                    HostName = fields(10)
                    If fields(5) <> IP Then
                        IP = fields(5)
                        listener.Stop()
                        Listen()
                    End If
                    reply = "OK"
                End If
            End SyncLock
            If reply IsNot Nothing Then
                Dim data() As Byte = Encoding.UTF8.GetBytes(reply)
                udp.Send(data, data.Length, sender)
            End If
        Loop
    End Sub

    Private Shared Function ToBytes(ByVal text As String) As Byte()
        Dim bytes(text.Length - 1) As Byte
        For i As Integer = 0 To text.Length - 1
            bytes(i) = CByte(AscW(text(i)))
        Next
        Return bytes
    End Function
End Class
