' Reads replies from a remote device on each Timer3 tick and turns them into status shown on
' ControlForm. The handler takes cnt, messagebuffer and flag_function, which other code sets, and
' chooses how to decode the reply: cnt picks the reply shape and flag_function names the pending
' query (0 power status, 1 input source, 2 lamp time, 3 power off, 4 filter time). Decoded results
' go to ControlForm's status text, icons and state fields, and to receivedata and receivedataflag.
' Each tick either ends the exchange by clearing messagebuffer, setting flag_function to &HFF and
' disabling Timer3, or leaves Timer3 running, sometimes after sending the matching CR query again,
' so a later tick reads the next answer.
Imports System
Imports System.Resources
Imports System.Drawing
Imports System.Data.OleDb
Imports System.Text

Partial Public Class Form1
    Inherits System.Windows.Forms.Form


#Region "Machine communication process"
   
    ''' <summary>
    ''' Branches on cnt first and on flag_function second. cnt 1 is a power-off reply, cnt 2 is a
    ''' one-character control code, and cnt 4 to 8 is a data reply. Any other cnt value sends the
    ''' pending query again. The shared state is reset at the end of a data reply, after an ACK or
    ''' NAK, and whenever an exception is caught.
    ''' </summary>
    Private Sub Timer3_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer3.Tick
        Try
            ' This only clears selected. A cnt of 0 matches none of the later branches, so it
            ' still falls through to the final Else and sends the pending query again.
            If cnt = 0 And ControlForm.Poweronreturn = False Then
                selected = False
            End If
            ' Under flag_function 3, only a reply whose first character code is 0 ends the
            ' exchange. Any other value empties the buffer and leaves Timer3 running, so a later
            ' tick handles whatever arrives next.
            If cnt = 1 Then
                ''poweroff
                If flag_function = 3 Then
                    Dim powerstate As Integer
                    ' An empty messagebuffer makes Substring throw here, and the Catch block then
                    ' ends the exchange.
                    powerstate = Asc(messagebuffer.Substring(0, 1))
                    If powerstate = 0 Then
                        Timer3.Enabled = False
                        flag_function = &HFF
                        ControlForm.PowerOffTimer.Enabled = True
                    End If
                Else
                    ' For any flag_function other than 3, a cnt of 1 ends the exchange and starts
                    ' PowerOffTimer without looking at the reply.
                    Timer3.Enabled = False
                    flag_function = &HFF
                    ControlForm.PowerOffTimer.Enabled = True
                End If
                ' The buffer is emptied on both sub-branches, including the one where Timer3 stays
                ' enabled.
                messagebuffer = ""
            ElseIf cnt = 2 Then
                Dim responseCode As Integer
                ' The first character's code is the response. Codes 6, 13 and 21 are ASCII ACK, CR
                ' and NAK. Any other code matches no case, so the buffer is already cleared but
                ' Timer3 keeps running.
                responseCode = Asc(messagebuffer.Substring(0, 1))
                messagebuffer = ""
                Select Case responseCode
                    ' ACK means the command was accepted. The exchange ends and the
                    ' acknowledgement text is shown.
                    Case 6
                        ''16 binary ok
                        If ControlForm.Poweronreturn = False Then
                            ' The message-clearing timer is started only when Poweronreturn is
                            ' False. Otherwise the acknowledgement text stays on screen.
                            ControlForm.ClearMessageTimer.Enabled = True
                        End If

                        ' The text wraps the pending command name in angle brackets ahead of the
                        ' localized acknowledgement. For example, commanditem "X" gives "< X >"
                        ' followed by the commandack string.
                        ControlForm.TextBox5.Text = "< " & ControlForm.commanditem & " >" & rm.GetString("commandack")
                        flag_function = &HFF
                        Timer3.Enabled = False
                        ' The PIN lock step runs at most once per request because the flag is
                        ' cleared right after PINLOCKTimer is started. A later ACK will not start
                        ' it again.
                        If ControlForm.PINLOCKflag = True Then
                            ''ok     "PD0999999998" removing pin
                            ControlForm.PINLOCKTimer.Enabled = True
                            ControlForm.PINLOCKflag = False
                        End If
                    ' A bare CR sends the query again and keeps Timer3 enabled. flag_function 4
                    ' sends CR3, not CR4. flag_function 3, 5 and &HFF send nothing and simply
                    ' wait.
                    Case 13
                        Select Case flag_function
                            Case 0
                                Winsock.Send("CR0")
                            Case 1
                                Winsock.Send("CR1")
                            Case 2
                                Winsock.Send("CR2")
                            Case 4
                                Winsock.Send("CR3")
                        End Select
                    ' NAK shows the localized "power on first" message and ends the exchange
                    ' without a retry.
                    Case 21
                        ControlForm.TextBox5.Text = rm.GetString("poweronfirst")
                        ControlForm.ClearMessageTimer.Enabled = True
                        flag_function = &HFF
                        Timer3.Enabled = False
                End Select
            ElseIf cnt > 3 And cnt < 9 Then
                Select Case flag_function
                    ' Power status reply. Codes 0 and 500 count as on, 800 as standby and 200 as
                    ' cooling.
                    Case 0
                        ' With cnt 4 only the first three characters are read. Val returns 0 when
                        ' the text has no leading digits, so such a reply takes the Case 0 branch.
                        ' A buffer shorter than three characters makes Substring throw into the
                        ' Catch.
                        If cnt = 4 Then
                            Dim MyPowerStatus As Double
                            ' Example: a buffer starting "800" gives 800, which selects standby.
                            ' "000" gives 0, which selects on.
                            MyPowerStatus = Val(messagebuffer.Substring(0, 3))
                            messagebuffer = ""
                            Select Case MyPowerStatus
                                ' The projector is on. MyPowerStatus is stored as "255", not as
                                ' the received code. receivedata "000" later lets the PIN lock
                                ' step at the tail start PINLOCKTimer.
                                Case 0

                                    ControlForm.TextBox5.Text = rm.GetString("systemstatus") & ":" & rm.GetString("projectoron")
                                    ControlForm.ClearMessageTimer.Enabled = True

                                    ControlForm.MyPowerStatus = "255"
                                    ControlForm.PowerOnPicture.Image = My.Resources.ICONResource.on_hilight()
                                    ControlForm.PowerOffPicture.Image = My.Resources.ICONResource.off_on()
                                    receivedata = "000"
                                    receivedataflag = True

                                ' Standby resets every source icon to its unselected image and
                                ' sets SourceStatus to 0. Clearing PINLOCKflag drops any pending
                                ' PIN removal, because the tail check would no longer run.
                                Case 800
                                    ControlForm.PINLOCKflag = False
                                    ControlForm.TextBox5.Text = rm.GetString("systemstatus") & ":" & rm.GetString("standby")
                                    ControlForm.ClearMessageTimer.Enabled = True
                                    ControlForm.MyPowerStatus = "800"
                                    ControlForm.PowerOnPicture.Image = My.Resources.ICONResource.on_on()
                                    ControlForm.PowerOffPicture.Image = My.Resources.ICONResource.off_hilight()
                                    ControlForm.VGA1Picture.Image = My.Resources.ICONResource.VGA_1_on()
                                    ControlForm.VGA2Picture.Image = My.Resources.ICONResource.VGA_2_on()
                                    ControlForm.VideoPicture.Image = My.Resources.ICONResource.Video_on()
                                    ControlForm.SVideoPicture.Image = My.Resources.ICONResource.S_Video_on()
                                    ControlForm.DVIPicture.Image = My.Resources.ICONResource.DVI_on()
                                    ControlForm.YPBPRPicture.Image = My.Resources.ICONResource.YPbPr_on()
                                    ControlForm.SourceStatus = 0
                                    receivedata = "800"
                                    receivedataflag = True

                                ' Cooling is handled like standby but with its own text.
                                ' MyPowerStatus and receivedata are set to "200".
                                Case 200
                                    ControlForm.PINLOCKflag = False
                                    ControlForm.TextBox5.Text = rm.GetString("systemstatus") & ":" & rm.GetString("cooling")
                                    ControlForm.ClearMessageTimer.Enabled = True
                                    ControlForm.MyPowerStatus = "200"
                                    ControlForm.PowerOnPicture.Image = My.Resources.ICONResource.on_on()
                                    ControlForm.PowerOffPicture.Image = My.Resources.ICONResource.off_hilight()
                                    ControlForm.VGA1Picture.Image = My.Resources.ICONResource.VGA_1_on()
                                    ControlForm.VGA2Picture.Image = My.Resources.ICONResource.VGA_2_on()
                                    ControlForm.VideoPicture.Image = My.Resources.ICONResource.Video_on()
                                    ControlForm.SVideoPicture.Image = My.Resources.ICONResource.S_Video_on()
                                    ControlForm.DVIPicture.Image = My.Resources.ICONResource.DVI_on()
                                    ControlForm.YPBPRPicture.Image = My.Resources.ICONResource.YPbPr_on()
                                    ControlForm.SourceStatus = 0
                                    receivedata = "200"
                                    receivedataflag = True

                                ' Code 500 gets exactly the same display and state as code 0,
                                ' including MyPowerStatus "255" and receivedata "000".
                                Case 500
                                    ControlForm.TextBox5.Text = rm.GetString("systemstatus") & ":" & rm.GetString("projectoron")
                                    ControlForm.ClearMessageTimer.Enabled = True
                                    ControlForm.MyPowerStatus = "255"
                                    ControlForm.PowerOnPicture.Image = My.Resources.ICONResource.on_hilight()
                                    ControlForm.PowerOffPicture.Image = My.Resources.ICONResource.off_on()
                                    receivedata = "000"
                                    receivedataflag = True

                            End Select
                        ElseIf (messagebuffer.Length = 8) Then
                            ' For an 8-character buffer, the reply is accepted only when both
                            ' 4-character halves are identical. For example, "80008000" splits
                            ' into "8000" and "8000", and Val of "800" gives standby. When the
                            ' halves differ nothing is displayed, but the exchange still ends
                            ' below.
                            If messagebuffer.Substring(0, 4) = messagebuffer.Substring(4, 4) Then
                                Select Case Val(messagebuffer.Substring(0, 3))
                                    ' Each case in this Select repeats the matching cnt 4 case
                                    ' above. A change to one copy has to be made to the other as
                                    ' well.
                                    Case 0

                                        ControlForm.TextBox5.Text = rm.GetString("systemstatus") & ":" & rm.GetString("projectoron")
                                        ControlForm.ClearMessageTimer.Enabled = True
                                        ControlForm.MyPowerStatus = "255"
                                        ControlForm.PowerOnPicture.Image = My.Resources.ICONResource.on_hilight()
                                        ControlForm.PowerOffPicture.Image = My.Resources.ICONResource.off_on()
                                        receivedata = "000"
                                        receivedataflag = True

                                    Case 800
                                        ControlForm.PINLOCKflag = False
                                        ControlForm.TextBox5.Text = rm.GetString("systemstatus") & ":" & rm.GetString("standby")
                                        ControlForm.ClearMessageTimer.Enabled = True
                                        ControlForm.MyPowerStatus = "800"
                                        ControlForm.PowerOnPicture.Image = My.Resources.ICONResource.on_on()
                                        ControlForm.PowerOffPicture.Image = My.Resources.ICONResource.off_hilight()
                                        ControlForm.VGA1Picture.Image = My.Resources.ICONResource.VGA_1_on()
                                        ControlForm.VGA2Picture.Image = My.Resources.ICONResource.VGA_2_on()
                                        ControlForm.VideoPicture.Image = My.Resources.ICONResource.Video_on()
                                        ControlForm.SVideoPicture.Image = My.Resources.ICONResource.S_Video_on()
                                        ControlForm.DVIPicture.Image = My.Resources.ICONResource.DVI_on()
                                        ControlForm.YPBPRPicture.Image = My.Resources.ICONResource.YPbPr_on()
                                        ControlForm.SourceStatus = 0
                                        receivedata = "800"
                                        receivedataflag = True

                                    Case 200
                                        ControlForm.PINLOCKflag = False
                                        ControlForm.TextBox5.Text = rm.GetString("systemstatus") & ":" & rm.GetString("cooling")
                                        ControlForm.ClearMessageTimer.Enabled = True
                                        ControlForm.MyPowerStatus = "200"
                                        ControlForm.PowerOnPicture.Image = My.Resources.ICONResource.on_on()
                                        ControlForm.PowerOffPicture.Image = My.Resources.ICONResource.off_hilight()
                                        ControlForm.VGA1Picture.Image = My.Resources.ICONResource.VGA_1_on()
                                        ControlForm.VGA2Picture.Image = My.Resources.ICONResource.VGA_2_on()
                                        ControlForm.VideoPicture.Image = My.Resources.ICONResource.Video_on()
                                        ControlForm.SVideoPicture.Image = My.Resources.ICONResource.S_Video_on()
                                        ControlForm.DVIPicture.Image = My.Resources.ICONResource.DVI_on()
                                        ControlForm.YPBPRPicture.Image = My.Resources.ICONResource.YPbPr_on()
                                        ControlForm.SourceStatus = 0
                                        receivedata = "200"
                                        receivedataflag = True

                                    Case 500
                                        ControlForm.TextBox5.Text = rm.GetString("systemstatus") & ":" & rm.GetString("projectoron")
                                        ControlForm.ClearMessageTimer.Enabled = True
                                        ControlForm.MyPowerStatus = "255"
                                        ControlForm.PowerOnPicture.Image = My.Resources.ICONResource.on_hilight()
                                        ControlForm.PowerOffPicture.Image = My.Resources.ICONResource.off_on()
                                        receivedata = "000"
                                        receivedataflag = True

                                End Select
                            End If
                        End If

                    ' Input source reply. The three-digit code chooses which source icon is
                    ' highlighted, and all the other icons are reset to their unselected images.
                    Case 1
                        If cnt = 4 Then
                            ' Codes 1, 2, 3, 4, 10 and 20 are recognised. Any other value,
                            ' including text that Val turns into 0, leaves the display and
                            ' SourceStatus unchanged.
                            Select Case Val(messagebuffer.Substring(0, 3))
                                Case 1
                                    ControlForm.TextBox5.Text = rm.GetString("inputstatus") & ":" & rm.GetString("rgb1")
                                    ControlForm.ClearMessageTimer.Enabled = True

                                    ' SourceStatus takes the reply code itself, except for code 3
                                    ' when SyvomexVersion is 1, which stores 2.
                                    ControlForm.SourceStatus = 1
                                    ControlForm.VGA1Picture.Image = My.Resources.ICONResource.VGA_1_hilight()
                                    ControlForm.VGA2Picture.Image = My.Resources.ICONResource.VGA_2_on()
                                    ControlForm.VideoPicture.Image = My.Resources.ICONResource.Video_on()
                                    ControlForm.SVideoPicture.Image = My.Resources.ICONResource.S_Video_on()
                                    ControlForm.DVIPicture.Image = My.Resources.ICONResource.DVI_on()
                                    ControlForm.YPBPRPicture.Image = My.Resources.ICONResource.YPbPr_on()
                                Case 2
                                    ControlForm.TextBox5.Text = rm.GetString("inputstatus") & ":" & rm.GetString("dvi")
                                    ControlForm.ClearMessageTimer.Enabled = True

                                    ControlForm.SourceStatus = 2
                                    ControlForm.VGA1Picture.Image = My.Resources.ICONResource.VGA_1_on()
                                    ControlForm.VGA2Picture.Image = My.Resources.ICONResource.VGA_2_on()
                                    ControlForm.VideoPicture.Image = My.Resources.ICONResource.Video_on()
                                    ControlForm.SVideoPicture.Image = My.Resources.ICONResource.S_Video_on()
                                    ControlForm.DVIPicture.Image = My.Resources.ICONResource.DVI_hilight()
                                    ControlForm.YPBPRPicture.Image = My.Resources.ICONResource.YPbPr_on()
                                Case 3
                                    ' When SyvomexVersion is 1, code 3 is shown as DVI with
                                    ' SourceStatus 2, the same as code 2. Only otherwise is it
                                    ' RGB2 with SourceStatus 3.
                                    If SyvomexVersion = 1 Then
                                        ControlForm.TextBox5.Text = rm.GetString("inputstatus") & ":" & rm.GetString("dvi")
                                        ControlForm.SourceStatus = 2
                                        ControlForm.VGA1Picture.Image = My.Resources.ICONResource.VGA_1_on()
                                        ControlForm.VGA2Picture.Image = My.Resources.ICONResource.VGA_2_on()
                                        ControlForm.VideoPicture.Image = My.Resources.ICONResource.Video_on()
                                        ControlForm.SVideoPicture.Image = My.Resources.ICONResource.S_Video_on()
                                        ControlForm.DVIPicture.Image = My.Resources.ICONResource.DVI_hilight()
                                        ControlForm.YPBPRPicture.Image = My.Resources.ICONResource.YPbPr_on()
                                    Else
                                        ControlForm.TextBox5.Text = rm.GetString("inputstatus") & ":" & rm.GetString("rgb2")
                                        ControlForm.SourceStatus = 3
                                        ControlForm.VGA2Picture.Image = My.Resources.ICONResource.VGA_2_hilight()
                                        ControlForm.DVIPicture.Image = My.Resources.ICONResource.DVI_on()
                                        ControlForm.VGA1Picture.Image = My.Resources.ICONResource.VGA_1_on()
                                        ControlForm.VideoPicture.Image = My.Resources.ICONResource.Video_on()
                                        ControlForm.SVideoPicture.Image = My.Resources.ICONResource.S_Video_on()
                                        ControlForm.YPBPRPicture.Image = My.Resources.ICONResource.YPbPr_on()

                                    End If

                                    ' This is placed after the If so that both SyvomexVersion
                                    ' outcomes schedule the message clearing.
                                    ControlForm.ClearMessageTimer.Enabled = True

                                Case 10
                                    ControlForm.TextBox5.Text = rm.GetString("inputstatus") & ":" & rm.GetString("video")
                                    ControlForm.ClearMessageTimer.Enabled = True

                                    ControlForm.SourceStatus = 10
                                    ControlForm.VGA1Picture.Image = My.Resources.ICONResource.VGA_1_on()
                                    ControlForm.VGA2Picture.Image = My.Resources.ICONResource.VGA_2_on()
                                    ControlForm.VideoPicture.Image = My.Resources.ICONResource.Video_hilight()
                                    ControlForm.SVideoPicture.Image = My.Resources.ICONResource.S_Video_on()
                                    ControlForm.DVIPicture.Image = My.Resources.ICONResource.DVI_on()
                                    ControlForm.YPBPRPicture.Image = My.Resources.ICONResource.YPbPr_on()
                                Case 20
                                    ControlForm.TextBox5.Text = rm.GetString("inputstatus") & ":" & rm.GetString("svideo")
                                    ControlForm.ClearMessageTimer.Enabled = True

                                    ControlForm.SourceStatus = 20
                                    ControlForm.VGA1Picture.Image = My.Resources.ICONResource.VGA_1_on()
                                    ControlForm.VGA2Picture.Image = My.Resources.ICONResource.VGA_2_on()
                                    ControlForm.VideoPicture.Image = My.Resources.ICONResource.Video_on()
                                    ControlForm.SVideoPicture.Image = My.Resources.ICONResource.S_Video_hilight()
                                    ControlForm.DVIPicture.Image = My.Resources.ICONResource.DVI_on()
                                    ControlForm.YPBPRPicture.Image = My.Resources.ICONResource.YPbPr_on()
                                Case 4
                                    ControlForm.TextBox5.Text = rm.GetString("inputstatus") & ":" & rm.GetString("ypbpr")
                                    ControlForm.ClearMessageTimer.Enabled = True

                                    ControlForm.SourceStatus = 4
                                    ControlForm.VGA1Picture.Image = My.Resources.ICONResource.VGA_1_on()
                                    ControlForm.VGA2Picture.Image = My.Resources.ICONResource.VGA_2_on()
                                    ControlForm.VideoPicture.Image = My.Resources.ICONResource.Video_on()
                                    ControlForm.SVideoPicture.Image = My.Resources.ICONResource.S_Video_on()
                                    ControlForm.DVIPicture.Image = My.Resources.ICONResource.DVI_on()
                                    ControlForm.YPBPRPicture.Image = My.Resources.ICONResource.YPbPr_hilight()
                            End Select
                        ElseIf (messagebuffer.Length = 8) Then
                            ' Unlike the power status branch, the 8-character path here does not
                            ' compare the two halves. Only the first three characters decide the
                            ' source.
                            Select Case Val(messagebuffer.Substring(0, 3))
                                Case 1
                                    ControlForm.TextBox5.Text = rm.GetString("inputstatus") & ":" & rm.GetString("rgb1")
                                    ControlForm.ClearMessageTimer.Enabled = True

                                    ControlForm.SourceStatus = 1
                                    ControlForm.VGA1Picture.Image = My.Resources.ICONResource.VGA_1_hilight()
                                    ControlForm.VGA2Picture.Image = My.Resources.ICONResource.VGA_2_on()
                                    ControlForm.VideoPicture.Image = My.Resources.ICONResource.Video_on()
                                    ControlForm.SVideoPicture.Image = My.Resources.ICONResource.S_Video_on()
                                    ControlForm.DVIPicture.Image = My.Resources.ICONResource.DVI_on()
                                    ControlForm.YPBPRPicture.Image = My.Resources.ICONResource.YPbPr_on()
                                Case 2
                                    ControlForm.TextBox5.Text = rm.GetString("inputstatus") & ":" & rm.GetString("dvi")
                                    ControlForm.ClearMessageTimer.Enabled = True

                                    ControlForm.SourceStatus = 2
                                    ControlForm.VGA1Picture.Image = My.Resources.ICONResource.VGA_1_on()
                                    ControlForm.VGA2Picture.Image = My.Resources.ICONResource.VGA_2_on()
                                    ControlForm.VideoPicture.Image = My.Resources.ICONResource.Video_on()
                                    ControlForm.SVideoPicture.Image = My.Resources.ICONResource.S_Video_on()
                                    ControlForm.DVIPicture.Image = My.Resources.ICONResource.DVI_hilight()
                                    ControlForm.YPBPRPicture.Image = My.Resources.ICONResource.YPbPr_on()
                                Case 3
                                    ' The same SyvomexVersion rule as in the cnt 4 case applies:
                                    ' code 3 is treated as DVI when the version is 1 and as RGB2
                                    ' otherwise.
                                    If SyvomexVersion = 1 Then
                                        ControlForm.TextBox5.Text = rm.GetString("inputstatus") & ":" & rm.GetString("dvi")
                                        ControlForm.SourceStatus = 2
                                        ControlForm.VGA1Picture.Image = My.Resources.ICONResource.VGA_1_on()
                                        ControlForm.VGA2Picture.Image = My.Resources.ICONResource.VGA_2_on()
                                        ControlForm.VideoPicture.Image = My.Resources.ICONResource.Video_on()
                                        ControlForm.SVideoPicture.Image = My.Resources.ICONResource.S_Video_on()
                                        ControlForm.DVIPicture.Image = My.Resources.ICONResource.DVI_hilight()
                                        ControlForm.YPBPRPicture.Image = My.Resources.ICONResource.YPbPr_on()
                                    Else
                                        ControlForm.TextBox5.Text = rm.GetString("inputstatus") & ":" & rm.GetString("rgb2")
                                        ControlForm.SourceStatus = 3
                                        ControlForm.VGA2Picture.Image = My.Resources.ICONResource.VGA_2_hilight()
                                        ControlForm.DVIPicture.Image = My.Resources.ICONResource.DVI_on()
                                        ControlForm.VGA1Picture.Image = My.Resources.ICONResource.VGA_1_on()
                                        ControlForm.VideoPicture.Image = My.Resources.ICONResource.Video_on()
                                        ControlForm.SVideoPicture.Image = My.Resources.ICONResource.S_Video_on()
                                        ControlForm.YPBPRPicture.Image = My.Resources.ICONResource.YPbPr_on()
                                    End If
                                    ControlForm.ClearMessageTimer.Enabled = True

                                Case 10
                                    ControlForm.TextBox5.Text = rm.GetString("inputstatus") & ":" & rm.GetString("video")
                                    ControlForm.ClearMessageTimer.Enabled = True

                                    ControlForm.SourceStatus = 10
                                    ControlForm.VGA1Picture.Image = My.Resources.ICONResource.VGA_1_on()
                                    ControlForm.VGA2Picture.Image = My.Resources.ICONResource.VGA_2_on()
                                    ControlForm.VideoPicture.Image = My.Resources.ICONResource.Video_hilight()
                                    ControlForm.SVideoPicture.Image = My.Resources.ICONResource.S_Video_on()
                                    ControlForm.DVIPicture.Image = My.Resources.ICONResource.DVI_on()
                                    ControlForm.YPBPRPicture.Image = My.Resources.ICONResource.YPbPr_on()
                                Case 20
                                    ControlForm.TextBox5.Text = rm.GetString("inputstatus") & ":" & rm.GetString("svideo")
                                    ControlForm.ClearMessageTimer.Enabled = True

                                    ControlForm.SourceStatus = 20
                                    ControlForm.VGA1Picture.Image = My.Resources.ICONResource.VGA_1_on()
                                    ControlForm.VGA2Picture.Image = My.Resources.ICONResource.VGA_2_on()
                                    ControlForm.VideoPicture.Image = My.Resources.ICONResource.Video_on()
                                    ControlForm.SVideoPicture.Image = My.Resources.ICONResource.S_Video_hilight()
                                    ControlForm.DVIPicture.Image = My.Resources.ICONResource.DVI_on()
                                    ControlForm.YPBPRPicture.Image = My.Resources.ICONResource.YPbPr_on()
                                Case 4
                                    ControlForm.TextBox5.Text = rm.GetString("inputstatus") & ":" & rm.GetString("ypbpr")
                                    ControlForm.ClearMessageTimer.Enabled = True

                                    ControlForm.SourceStatus = 4
                                    ControlForm.VGA1Picture.Image = My.Resources.ICONResource.VGA_1_on()
                                    ControlForm.VGA2Picture.Image = My.Resources.ICONResource.VGA_2_on()
                                    ControlForm.VideoPicture.Image = My.Resources.ICONResource.Video_on()
                                    ControlForm.SVideoPicture.Image = My.Resources.ICONResource.S_Video_on()
                                    ControlForm.DVIPicture.Image = My.Resources.ICONResource.DVI_on()
                                    ControlForm.YPBPRPicture.Image = My.Resources.ICONResource.YPbPr_hilight()
                            End Select

                        End If
                    ' Lamp time reply, shown as the 8-digit count divided by 60.
                    Case 2
                        ' VB's And does not short-circuit, so Asc runs even when cnt is not 8, and
                        ' an empty buffer throws into the Catch. A code above 47 means the first
                        ' character is '0' or later in ASCII.
                        If cnt = 8 And Asc(messagebuffer.Substring(0, 1)) > 47 Then

                            If messagebuffer.Length = 16 Then
                                ' With 16 characters the second half is used. For example,
                                ' "0000300000003000" gives "00003000". Int converts it to 3000,
                                ' integer division by 60 gives 50, and Str returns " 50" with a
                                ' leading space. A non-numeric half makes Int throw into the
                                ' Catch.
                                ControlForm.TextBox5.Text = rm.GetString("lamptime") & ":" & Str(Int(messagebuffer.Substring(8, 8)) \ 60)
                            Else
                                ' Any length other than 16 uses the first eight characters. Fewer
                                ' than eight makes Substring throw.
                                ControlForm.TextBox5.Text = rm.GetString("lamptime") & ":" & Str(Int(messagebuffer.Substring(0, 8)) \ 60)
                            End If

                            ' Only Timer3 is stopped here. The buffer and flag_function are reset
                            ' at the shared tail below.
                            Timer3.Enabled = False



                        ElseIf messagebuffer.Length = 16 Then
                            ' When the cnt 8 test fails, a 16-character buffer is shown only if
                            ' its two 8-character halves match. Otherwise nothing is displayed,
                            ' though the exchange still ends.
                            If (messagebuffer.Substring(0, 8) = messagebuffer.Substring(8, 8)) Then
                                ControlForm.TextBox5.Text = rm.GetString("lamptime") & ":" & Str(Int(messagebuffer.Substring(0, 8)) \ 60)
                                Timer3.Enabled = False

                            End If
                        End If
                    ' Filter time reply. It is decoded the same way as lamp time, but its query is
                    ' sent as CR3.
                    Case 4
                        If cnt = 8 And Asc(messagebuffer.Substring(0, 1)) > 47 Then

                            If messagebuffer.Length = 16 Then
                                ControlForm.TextBox5.Text = rm.GetString("filtertime") & ":" & Str(Int(messagebuffer.Substring(8, 8)) \ 60)
                            Else
                                ControlForm.TextBox5.Text = rm.GetString("filtertime") & ":" & Str(Int(messagebuffer.Substring(0, 8)) \ 60)
                            End If
                            Timer3.Enabled = False


                        ElseIf messagebuffer.Length = 16 Then
                            If (messagebuffer.Substring(0, 8) = messagebuffer.Substring(8, 8)) Then
                                ControlForm.TextBox5.Text = rm.GetString("filtertime") & ":" & Str(Int(messagebuffer.Substring(0, 8)) \ 60)
                                Timer3.Enabled = False

                            End If
                        End If
                    ' flag_function 5 only schedules clearing of the status text and decodes
                    ' nothing.
                    Case 5
                        ControlForm.ClearMessageTimer.Enabled = True
                End Select

                ' receivedata is not reset in this method. A "000" stored by an earlier
                ' power-status reply therefore still passes this test after a different query.
                If ControlForm.PINLOCKflag = True And receivedata = "000" Then
                    '' pin code        "PD0999999998" removing pin
                    ControlForm.PINLOCKTimer.Enabled = True
                    ControlForm.PINLOCKflag = False
                End If

                ' This is the shared tail for every cnt 4 to 8 reply. It ends the exchange whether
                ' or not any case matched.
                messagebuffer = ""
                flag_function = &HFF
                Timer3.Enabled = False

            Else
                ' This branch is reached for cnt 0, 3, 9 and above, or a negative value. It sends
                ' the query again and leaves Timer3 enabled so a later tick checks for the answer.
                ' flag_function 4 maps to CR3, and flag_function 3, 5 and &HFF send nothing.
                Select Case flag_function
                    Case 0
                        Winsock.Send("CR0")
                    Case 1
                        Winsock.Send("CR1")
                    Case 2
                        Winsock.Send("CR2")
                    Case 4
                        Winsock.Send("CR3")

                End Select
            End If
            ' cnt is zeroed on every tick that finishes without an exception. If a Substring, Asc
            ' or Int call throws, the Catch ends the query as for a reply that is not understood.
            cnt = 0
        Catch ex As Exception
            ' These resets are repeated here because the reset of cnt at the end of the Try is
            ' skipped when an exception is thrown. The same state is reset and Timer3 is stopped
            ' so the query is not retried.
            messagebuffer = ""
            flag_function = &HFF
            Timer3.Enabled = False
            cnt = 0
        End Try

    End Sub


#End Region

End Class
