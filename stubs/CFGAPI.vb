' Stand-in for the LAN module maker's configuration library (Atop.CFGAPI), which no registry
' serves. It does the real work over UDP: it sends its datagrams to the address in the
' CFGAPI_ADDRESS environment variable (the broadcast address when unset) on ModulePort, and reads
' the modules' answers.
Imports System.Net
Imports System.Net.Sockets
Imports System.Text

Namespace Atop

    Public Class CFGAPI
        Public Const ModulePort As Integer = 55954
        Private Shared waitForAck As Boolean

        Public Shared Sub DefaultAck(ByVal ack As Boolean)
            waitForAck = ack
        End Sub

        ''' <summary>
        ''' Sends the "@"-separated settings (address, MAC, id, password, new IP, gateway, mask, two
        ''' empty, host name, one empty) to the module whose MAC matches. With DefaultAck(True) it
        ''' waits for the module's answer and tells whether one came.
        ''' </summary>
        Public Shared Function GWConfig(ByVal config As String) As Boolean
            Using udp As UdpClient = Send("CONFIG@" & config)
                Return Not waitForAck OrElse Receive(udp, 1000).Count > 0
            End Using
        End Function

        ''' <summary>
        ''' Asks every module and returns each answer as "@"-separated fields: IP, host name, MAC,
        ''' gateway, mask, DHCP and model ID.
        ''' </summary>
        Public Shared Function SearchModules(ByVal waitMilliseconds As Integer) As String()
            Using udp As UdpClient = Send("SEARCH")
                Return Receive(udp, waitMilliseconds).ToArray
            End Using
        End Function

        Private Shared Function Send(ByVal text As String) As UdpClient
            Dim address As String = Environment.GetEnvironmentVariable("CFGAPI_ADDRESS")
            Dim target As IPAddress = If(String.IsNullOrEmpty(address), IPAddress.Broadcast, IPAddress.Parse(address))
            Dim udp As New UdpClient(0)
            udp.EnableBroadcast = True
            Dim data() As Byte = Encoding.UTF8.GetBytes(text)
            udp.Send(data, data.Length, New IPEndPoint(target, ModulePort))
            Return udp
        End Function

        Private Shared Function Receive(ByVal udp As UdpClient, ByVal waitMilliseconds As Integer) As List(Of String)
            Dim answers As New List(Of String)
            Dim deadline As DateTime = DateTime.Now.AddMilliseconds(waitMilliseconds)
            Do While DateTime.Now < deadline
                udp.Client.ReceiveTimeout = Math.Max(1, CInt((deadline - DateTime.Now).TotalMilliseconds))
                Try
                    Dim sender As IPEndPoint = Nothing
                    answers.Add(Encoding.UTF8.GetString(udp.Receive(sender)))
                Catch ex As SocketException
                    Exit Do
                End Try
            Loop
            Return answers
        End Function
    End Class
End Namespace
