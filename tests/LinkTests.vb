Imports System.Net
Imports System.Net.Sockets
Imports System.Text
Imports System.Threading

Public Class LinkTests

    <Fact>
    Public Sub LinkDrivesTheProjectorFromTheRemoteControlWindow()
        ' The projector starts in standby, so power-on is the first step. Its 6000 lamp minutes
        ' are expected to show as 100, and a 1.5 second cooling keeps the wait for standby short.
        Dim projector As ProjectorDevice = StartProjector("127.0.0.2", Sub(p)
                                                                             p.Power = "800"
                                                                             p.LampMinutes = 6000
                                                                             p.CoolingMilliseconds = 1500
                                                                         End Sub)
        Try
            Run(Sub()
                    Dim form As Form1 = StartApp()
                    ' The row's IP matches the projector's address, so linking this row reaches
                    ' it.
                    form.LoadFile(ListFile(ListRow("ON", "127.0.0.2", "300", "1000", "1")))
                    ' The context-menu commands act on the row of clickedCell.
                    form.clickedCell = form.ServerDataGridView("Column2", 0)
                    Dim seen As New List(Of String)
                    ' The callback is registered before the menu click because the remote window
                    ' opens while that click is being handled.
                    WhenShown("ControlForm", Sub(window)
                                                 Dim remote As ControlForm = window
                                                 ' Each press clicks, then pumps messages until
                                                 ' TextBox5 shows the expected text, and records
                                                 ' whatever it shows. If the wait runs out, the
                                                 ' actual text lands in seen and the final assertion
                                                 ' shows the difference.
                                                 Dim press As Action(Of PictureBox, String) = Sub(picture, expected)
                                                                                                  If picture IsNot Nothing Then Click(picture)
                                                                                                  Pump(Function() remote.TextBox5.Text = expected)
                                                                                                  seen.Add(remote.TextBox5.Text)
                                                                                              End Sub
                                                 seen.Add(remote.MACAddress.Text)
                                                 ' The projector sets its power to on and answers C00
                                                 ' with an acknowledge.
                                                 press(remote.PowerOnPicture, "< " & Text("poweron") & " >" & Text("commandack"))
                                                 press(remote.PowerStatusPicture, Text("systemstatus") & ":" & Text("projectoron"))
                                                 ' The projector takes an input change only while it
                                                 ' is on, so this step relies on the power-on above.
                                                 press(remote.SVideoPicture, "< " & Text("svideo") & " >" & Text("commandack"))
                                                 seen.Add(ImageName(remote.SVideoPicture.Image))
                                                 press(remote.SourceStatusPicture, Text("inputstatus") & ":" & Text("svideo"))
                                                 press(remote.LampTimerPicture, Text("lamptime") & ": 100")
                                                 ' Power-off puts the projector into cooling and
                                                 ' answers with a single zero byte. It moves to
                                                 ' standby after CoolingMilliseconds.
                                                 press(remote.PowerOffPicture, Text("systemstatus") & ":" & Text("cooling"))
                                                 ' Nothing is clicked here. The step only waits for
                                                 ' the cooling to end and the status to read standby.
                                                 press(Nothing, Text("systemstatus") & ":" & Text("standby"))
                                                 ' In standby, choosing an input is expected to end
                                                 ' in the power-on-first message.
                                                 press(remote.VGA1Picture, Text("poweronfirst"))
                                                 Click(remote.closePicture)
                                             End Sub)
                    ' The whole callback runs inside this click, so seen is complete once the
                    ' click returns.
                    form.ServerDataGridView.Columns("Column1").ContextMenuStrip.Items(2).PerformClick()
                    Assert.Equal({"00-60-E9-00-00-02", "< Power on > command accepted", "System Status:Projector on", "< S-Video > command accepted", "S_Video_hilight",
                                  "Input Status:S-Video", "Lamp Timer: 100", "System Status:Cooling", "System Status:Standby", "Please power on the projector first."}, seen)
                    ' Closing the remote window is expected to bring the main window back.
                    Assert.True(form.Visible)
                End Sub)
        Finally
            ' Stopping frees the projector's TCP port and the shared UDP port for the next test.
            projector.Stop()
        End Try
    End Sub

    <Fact>
    Public Sub ALinkMadeWhileTheConnectTimerRunsReturnsWithoutTheWindow()
        Dim projector As ProjectorDevice = StartProjector("127.0.0.2", Sub(p) p.Power = "800")
        Try
            Run(Sub()
                    Dim form As Form1 = StartApp()
                    form.LoadFile(ListFile(ListRow("ON", "127.0.0.2", "300", "1000", "1")))
                    form.clickedCell = form.ServerDataGridView("Column2", 0)
                    ' Should the link never return, this lets it leave through its failure branch.
                    Dim stuck As Boolean = False
                    ' If the link never returns, the watchdog fires after five seconds. It marks
                    ' the run as stuck, answers the next message box with OK, and sets Form1's
                    ' private tmpstr to "Closed".
                    Dim watchdog As New Windows.Forms.Timer With {.Interval = 5000}
                    AddHandler watchdog.Tick, Sub()
                                                  watchdog.Dispose()
                                                  stuck = True
                                                  AnswerMessage(DialogResult.OK)
                                                  GetType(Form1).GetField("tmpstr", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).SetValue(form, "Closed")
                                              End Sub
                    watchdog.Start()
                    ' With Timer5 running, the link is expected to return at once without opening
                    ' the remote window.
                    form.Timer5.Enabled = True
                    form.ServerDataGridView.Columns("Column1").ContextMenuStrip.Items(2).PerformClick()
                    ' Disposing the watchdog before the assertions stops it from firing after the
                    ' test has decided.
                    watchdog.Dispose()
                    Assert.False(stuck)
                    Assert.False(Global.TalsaRel.My.MyProject.Forms.ControlForm.Visible)
                    ' The link must leave both connecttimerflag and selected cleared.
                    Assert.False(form.connecttimerflag Or form.selected)
                End Sub)
        Finally
            projector.Stop()
        End Try
    End Sub

    <Fact>
    Public Sub LinkToAProjectorThatDoesNotListenSaysSo()
        Run(Sub()
                Dim form As Form1 = StartApp()
                form.LoadFile(ListFile(ListRow("ON", "127.0.0.3", "300", "1000", "1")))
                form.clickedCell = form.ServerDataGridView("Column2", 0)
                ' The message box is answered with OK, and the returned function later gives the
                ' text that box showed.
                Dim message As Func(Of String) = AnswerMessage(DialogResult.OK)
                form.ServerDataGridView.Columns("Column1").ContextMenuStrip.Items(2).PerformClick()
                Assert.Equal(Text("notlink"), message())
            End Sub)
    End Sub

    <Fact>
    Public Sub AskAgainResendsThePendingQuery()
        Run(Sub()
                Dim form As Form1 = StartApp()
                Using peer As New ScriptedPeer(form)
                    ' A reply of two bare carriage returns to a power query is expected to keep
                    ' Timer3 running and ask again.
                    Answer(form, peer, 0, ChrW(13) & ChrW(13))
                    Assert.True(form.Timer3.Enabled)
                    Assert.True(Pump(Function() peer.Heard.StartsWith("CR0")))
                    ' Timer3 is stopped here so it does not keep polling after the peer closes.
                    form.Timer3.Enabled = False
                End Using
            End Sub)
    End Sub

    <Fact>
    Public Sub ADoubledPowerReplyCountsOnlyWhenItsHalvesMatch()
        Run(Sub()
                Dim form As Form1 = StartApp()
                Dim remote As ControlForm = Global.TalsaRel.My.MyProject.Forms.ControlForm
                Using peer As New ScriptedPeer(form)
                    remote.TextBox5.Text = ""
                    ' The eight characters are read as two halves, "8000" and "0000". They differ,
                    ' so no status is shown and Timer3 stops.
                    Answer(form, peer, 0, "80000000")
                    Assert.Equal("", remote.TextBox5.Text)
                    Assert.False(form.Timer3.Enabled)
                    ' Both halves read "8000", so the reply counts and is shown as standby.
                    Answer(form, peer, 0, "80008000")
                    Assert.Equal(Text("systemstatus") & ":" & Text("standby"), remote.TextBox5.Text)
                End Using
            End Sub)
    End Sub

    <Fact>
    Public Sub AnAcknowledgedPowerOnReleasesThePinOnce()
        Run(Sub()
                Dim form As Form1 = StartApp()
                Dim remote As ControlForm = Global.TalsaRel.My.MyProject.Forms.ControlForm
                Using peer As New ScriptedPeer(form)
                    remote.PINLOCKflag = True
                    ' An acknowledge to query kind 5 while PINLOCKflag is set is expected to send
                    ' the PIN release.
                    Answer(form, peer, 5, ChrW(6) & ChrW(13))
                    ' Equality with the whole heard text proves the release went out once and
                    ' nothing else was sent.
                    Assert.True(Pump(Function() peer.Heard = "PD0999999998"))
                    Assert.False(remote.PINLOCKflag)
                End Using
            End Sub)
    End Sub

    <Fact>
    Public Sub APowerOffByteHandsOverToThePowerOffTimer()
        Run(Sub()
                Dim form As Form1 = StartApp()
                Dim remote As ControlForm = Global.TalsaRel.My.MyProject.Forms.ControlForm
                Using peer As New ScriptedPeer(form)
                    ' A single zero byte, which is what the projector sends after power-off, is
                    ' expected to start PowerOffTimer.
                    Answer(form, peer, 3, ChrW(0))
                    Assert.True(remote.PowerOffTimer.Enabled)
                    remote.PowerOffTimer.Enabled = False
                End Using
            End Sub)
    End Sub

    ''' <summary>
    ''' Lets the peer send reply to a query of the given kind, then lets Timer3 read it.
    ''' </summary>
    Private Sub Answer(ByVal form As Form1, ByVal peer As ScriptedPeer, ByVal flag As Integer, ByVal reply As String)
        ' flag_function tells Timer3 which kind of query the reply answers, and messagebuffer
        ' starts empty so that only this reply is in it.
        form.flag_function = flag
        form.messagebuffer = ""
        peer.Send(reply)
        ' The wait lasts until all of the reply's characters have reached messagebuffer, so Timer3
        ' never sees part of a reply.
        Assert.True(Pump(Function() form.messagebuffer.Length = reply.Length))
        form.Timer3.Enabled = True
        ' There is no assertion here. Timer3 may stay enabled, as it does when the query is asked
        ' again, and then this wait simply times out after a second.
        Pump(Function() Not form.Timer3.Enabled, 1000)
    End Sub

    ''' <summary>
    ''' A TCP peer that Form1.Winsock connects to, which sends what a test gives it and keeps what
    ''' it hears.
    ''' </summary>
    Private Class ScriptedPeer
        Implements IDisposable
        ''' <summary>
        ''' Port 0 lets the system pick a free port, which is read back before the form connects.
        ''' </summary>
        Private ReadOnly listener As New TcpListener(IPAddress.Loopback, 0)
        Private ReadOnly client As TcpClient
        Private ReadOnly received As New StringBuilder

        Public Sub New(ByVal form As Form1)
            listener.Start()
            ' Closing first drops any earlier connection, whose reader then ends without raising
            ' events.
            form.Winsock.Close()
            form.Winsock.RemoteIP = "127.0.0.1"
            form.Winsock.RemotePort = CType(listener.LocalEndpoint, IPEndPoint).Port
            form.Winsock.Connect()
            ' This blocks until Winsock's background connect reaches the listener.
            client = listener.AcceptTcpClient()
            ' The reader thread collects what the form sends until the stream closes or fails. The
            ' lock is needed because Heard reads the same buffer from the test thread.
            Dim reader As New Thread(Sub()
                                         Dim buffer(255) As Byte
                                         Try
                                             Do
                                                 Dim count As Integer = client.GetStream.Read(buffer, 0, buffer.Length)
                                                 If count = 0 Then Exit Do
                                                 SyncLock received
                                                     received.Append(Encoding.ASCII.GetString(buffer, 0, count))
                                                 End SyncLock
                                             Loop
                                         Catch ex As Exception
                                         End Try
                                     End Sub)
            reader.IsBackground = True
            reader.Start()
        End Sub

        Public Function Heard() As String
            SyncLock received
                Return received.ToString
            End SyncLock
        End Function

        Public Sub Send(ByVal text As String)
            ' Each character goes out as one byte, the same way Winsock turns received bytes back
            ' into characters.
            Dim bytes() As Byte = text.Select(Function(c) CByte(AscW(c))).ToArray
            client.GetStream.Write(bytes, 0, bytes.Length)
        End Sub

        ''' <summary>
        ''' Closing the client makes Winsock's read return zero, which it reports as Closed.
        ''' </summary>
        Public Sub Dispose() Implements IDisposable.Dispose
            client.Close()
            listener.Stop()
        End Sub
    End Class
End Class
