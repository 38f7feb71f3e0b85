' Shows projector replies in the server grid, keeps the connection status text up to date, and
' saves or loads the grid's settings columns as a tab-separated file. Winsock_DataArrival stores
' the byte count in cnt and the reply in messagebuffer. ReadReply then reads those, using
' flag_function to pick the query being answered and moduleindex to pick the grid row to update.
' Winsock_StateChanged only writes a status string into tmpstr, and Timer2 later copies that
' string into MSGText and reacts to it. SaveFile and LoadFile share one layout: a header line, a
' row count, one line of 11 tab-separated fields per row, and an end marker.
Imports System.IO
Imports Winsock_Control.Winsock

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Picks one of two image sets in ReadReply. With 0, source code 3 shows VGA_2 and the lowest
    ''' and middle-high temperature bands show TempL1 and TempL3. With any other value, source 3
    ''' shows dvi. With exactly 1, those two bands show Tlevel1 and Tlevel3.
    ''' </summary>
    Public ViewsonicVersion As Integer

    ''' <summary>
    ''' Reads the reply already stored in messagebuffer and cnt and updates row moduleindex of the
    ''' grid. When a query case finishes, it clears the buffer and sets flag_function to 255 so the
    ''' same reply is not handled twice. Any exception is swallowed, including a buffer shorter than
    ''' a Substring needs or an empty first character for Asc. In that case the buffer and
    ''' flag_function keep their values. GetDataFail is only ever set to False here.
    ''' </summary>
    Public Sub ReadReply()
        Try


            ' Only replies of 4 to 8 bytes are parsed. Any other length goes to the checkcounter
            ' branch below.
            If cnt > 3 And cnt < 9 Then
                ' flag_function holds the query that was last sent. Cases 0, 1, 2, 4 and 9 parse a
                ' reply. Cases 3 and 5 to 8 do nothing and keep the buffer and the flag.
                Select Case flag_function
                    Case 0  '讀電源
                        ' A 4-byte reply is read directly. Longer replies must first pass the
                        ' length-8 duplicate check below.
                        If cnt = 4 Then
                            ' Val of the first three characters gives the numeric code, so "800x"
                            ' gives 800. Codes 0 and 200 set poweronflag to True. Code 800 and any
                            ' unrecognised code set it to False.
                            If Val(messagebuffer.Substring(0, 3)) = 0 Then
                                ServerDataGridView("Column9", moduleindex).Value = My.Resources.power  '轉換影像成字串
                                poweronflag = True
                                GetDataFail = False
                            ElseIf Val(messagebuffer.Substring(0, 3)) = 800 Then
                                ServerDataGridView("Column9", moduleindex).Value = My.Resources.standby
                                poweronflag = False
                                GetDataFail = False
                            ElseIf Val(messagebuffer.Substring(0, 3)) = 200 Then
                                ServerDataGridView("Column9", moduleindex).Value = My.Resources.cooling
                                poweronflag = True
                                GetDataFail = False
                            Else
                                ServerDataGridView("Column9", moduleindex).Value = My.Resources.notread
                                poweronflag = False
                                GetDataFail = False
                            End If
                        Else
                            ' An 8-byte reply is accepted only when its two 4-character halves are
                            ' identical, for example "000x000x". If the halves differ, the row is
                            ' left as it was, but the buffer is still cleared below.
                            If messagebuffer.Length = 8 Then
                                If messagebuffer.Substring(0, 4) = messagebuffer.Substring(4, 4) Then
                                    If Val(messagebuffer.Substring(0, 3)) = 0 Then
                                        ServerDataGridView("Column9", moduleindex).Value = My.Resources.power '轉換影像成字串
                                        poweronflag = True
                                        GetDataFail = False
                                    ElseIf Val(messagebuffer.Substring(0, 3)) = 800 Then
                                        ServerDataGridView("Column9", moduleindex).Value = My.Resources.standby
                                        poweronflag = False
                                        GetDataFail = False
                                    ElseIf Val(messagebuffer.Substring(0, 3)) = 200 Then
                                        ServerDataGridView("Column9", moduleindex).Value = My.Resources.cooling
                                        poweronflag = True
                                        GetDataFail = False
                                    Else
                                        ServerDataGridView("Column9", moduleindex).Value = My.Resources.notread
                                        poweronflag = False
                                        GetDataFail = False
                                    End If
                                End If
                            End If
                        End If
                        ' Clearing the buffer and setting flag_function to 255 sends later calls
                        ' to Case Else until a new query sets the flag again.
                        messagebuffer = ""
                        flag_function = 255
                    Case 1 '訊源
                        If cnt = 4 Then
                            ' Maps the source code to an image: 1 gives VGA_1, 2 gives dvi, 3
                            ' depends on the version field, 4 gives YPbPr, 10 gives video, and 20
                            ' gives s_video. Any other code leaves the cell as it was.
                            If Val(messagebuffer.Substring(0, 3)) = 1 Then
                                ServerDataGridView("Column13", moduleindex).Value = My.Resources.VGA_1
                                GetDataFail = False
                            ElseIf Val(messagebuffer.Substring(0, 3)) = 2 Then
                                ServerDataGridView("Column13", moduleindex).Value = My.Resources.dvi
                                GetDataFail = False
                            ElseIf Val(messagebuffer.Substring(0, 3)) = 3 Then
                                ' Source code 3 is the only code whose image depends on the
                                ' version field.
                                If ViewsonicVersion = 0 Then
                                    ServerDataGridView("Column13", moduleindex).Value = My.Resources.VGA_2
                                Else
                                    ServerDataGridView("Column13", moduleindex).Value = My.Resources.dvi

                                End If
                                GetDataFail = False

                            ElseIf Val(messagebuffer.Substring(0, 3)) = 10 Then
                                ServerDataGridView("Column13", moduleindex).Value = My.Resources.video
                                GetDataFail = False
                            ElseIf Val(messagebuffer.Substring(0, 3)) = 20 Then
                                ServerDataGridView("Column13", moduleindex).Value = My.Resources.s_video

                                GetDataFail = False
                            ElseIf Val(messagebuffer.Substring(0, 3)) = 4 Then
                                ServerDataGridView("Column13", moduleindex).Value = My.Resources.YPbPr
                                GetDataFail = False
                            End If
                        Else
                            ' This applies the same duplicate-halves rule as the power query: the
                            ' reply must be exactly 8 characters and its two 4-character halves
                            ' must match.
                            If messagebuffer.Length = 8 Then
                                If messagebuffer.Substring(0, 4) = messagebuffer.Substring(4, 4) Then
                                    If Val(messagebuffer.Substring(0, 3)) = 1 Then
                                        ServerDataGridView("Column13", moduleindex).Value = My.Resources.VGA_1
                                        GetDataFail = False
                                    ElseIf Val(messagebuffer.Substring(0, 3)) = 2 Then
                                        ServerDataGridView("Column13", moduleindex).Value = My.Resources.dvi
                                        GetDataFail = False
                                    ElseIf Val(messagebuffer.Substring(0, 3)) = 3 Then
                                        If ViewsonicVersion = 0 Then
                                            ServerDataGridView("Column13", moduleindex).Value = My.Resources.VGA_2
                                        Else
                                            ServerDataGridView("Column13", moduleindex).Value = My.Resources.dvi

                                        End If
                                        GetDataFail = False

                                    ElseIf Val(messagebuffer.Substring(0, 3)) = 10 Then
                                        ServerDataGridView("Column13", moduleindex).Value = My.Resources.video
                                        GetDataFail = False
                                    ElseIf Val(messagebuffer.Substring(0, 3)) = 20 Then
                                        ServerDataGridView("Column13", moduleindex).Value = My.Resources.s_video
                                        GetDataFail = False
                                    ElseIf Val(messagebuffer.Substring(0, 3)) = 4 Then
                                        ServerDataGridView("Column13", moduleindex).Value = My.Resources.YPbPr
                                        GetDataFail = False
                                    End If
                                End If
                            End If
                        End If
                        messagebuffer = ""
                        flag_function = 255
                    Case 2  '燈泡時間
                        ' A 16-character reply carries the lamp time in characters 8 to 15.
                        If messagebuffer.Length = 16 Then
                            ' Val reads the 8 digits, CLng converts them, and the result is
                            ' integer-divided by 60. For example, "00036000" gives 600. Str adds a
                            ' leading space, so the cell holds " 600".
                            ServerDataGridView("Column10", moduleindex).Value = Str(CLng(Val(messagebuffer.Substring(8, 8))) \ 60)
                            ServerDataGridView.Rows(moduleindex).Selected = False
                            ' The cell turns red when the value reaches or passes the limit in
                            ' Column15. Both values go through Val, so an empty limit counts as 0
                            ' and makes every value red.
                            If Val(ServerDataGridView("Column10", moduleindex).Value) >= Val(ServerDataGridView("Column15", moduleindex).Value) Then
                                ServerDataGridView.Rows(moduleindex).Cells("Column10").Style.ForeColor = Color.Red
                            Else
                                ServerDataGridView.Rows(moduleindex).Cells("Column10").Style.ForeColor = Color.Black
                            End If
                            GetDataFail = False
                        Else
                            ' On this path cnt must be 8 and the first character must be '0' or
                            ' higher. The buffer must still hold 16 characters whose two
                            ' 8-character halves match, and then the first half is read as the
                            ' time. A shorter buffer makes Substring throw, and the Catch skips
                            ' the update.
                            If cnt = 8 And (Asc(messagebuffer.Substring(0, 1)) > 47) Then  '最小的ASCII大於0
                                If messagebuffer.Substring(0, 8) = messagebuffer.Substring(8, 8) Then
                                    ServerDataGridView("Column10", moduleindex).Value = Str(CLng(Val(messagebuffer.Substring(0, 8))) \ 60)
                                    ServerDataGridView.Rows(moduleindex).Selected = False
                                    If Val(ServerDataGridView("Column10", moduleindex).Value) >= Val(ServerDataGridView("Column15", moduleindex).Value) Then
                                        ServerDataGridView.Rows(moduleindex).Cells("Column10").Style.ForeColor = Color.Red
                                    Else
                                        ServerDataGridView.Rows(moduleindex).Cells("Column10").Style.ForeColor = Color.Black
                                    End If
                                    GetDataFail = False
                                End If
                            End If
                        End If
                        messagebuffer = ""
                        flag_function = 255
                    ' Cases 3 and 5 to 8 do nothing, and they leave messagebuffer and
                    ' flag_function unchanged.
                    Case 3  'LampCheck
                    Case 4  '濾網時間
                        ' The filter time is parsed the same way as the lamp time. It is shown in
                        ' Column11 and compared against the limit in Column8.
                        If messagebuffer.Length = 16 Then
                            ServerDataGridView("Column11", moduleindex).Value = Str(CLng(Val(messagebuffer.Substring(8, 8))) \ 60)
                            ServerDataGridView.Rows(moduleindex).Selected = False
                            ' As with the lamp time, the cell turns red when the parsed value is
                            ' greater than or equal to the Column8 value.
                            If Val(ServerDataGridView("Column11", moduleindex).Value) >= Val(ServerDataGridView("Column8", moduleindex).Value) Then
                                ServerDataGridView.Rows(moduleindex).Cells("Column11").Style.ForeColor = Color.Red
                            Else
                                ServerDataGridView.Rows(moduleindex).Cells("Column11").Style.ForeColor = Color.Black
                            End If
                            GetDataFail = False
                        Else
                            If cnt = 8 And (Asc(messagebuffer.Substring(0, 1)) > 47) Then  '最小的ASCII大於0
                                If messagebuffer.Substring(0, 8) = messagebuffer.Substring(8, 8) Then
                                    ServerDataGridView("Column11", moduleindex).Value = Str(CLng(Val(messagebuffer.Substring(0, 8))) \ 60)
                                    ServerDataGridView.Rows(moduleindex).Selected = False
                                    If Val(ServerDataGridView("Column11", moduleindex).Value) >= Val(ServerDataGridView("Column8", moduleindex).Value) Then
                                        ServerDataGridView.Rows(moduleindex).Cells("Column11").Style.ForeColor = Color.Red
                                    Else
                                        ServerDataGridView.Rows(moduleindex).Cells("Column11").Style.ForeColor = Color.Black
                                    End If
                                    GetDataFail = False
                                End If
                            End If
                        End If
                        messagebuffer = ""
                        flag_function = 255
                    Case 5  '機體狀況
                    Case 6  '溫度
                    Case 7  '內建投影片
                    Case 8  '水平&垂直﨟塊
                    Case 9  '狀態查詢
                        ' Like all VB locals, bHasError starts as False on each call. Only an
                        ' unrecognised status code sets it to True.
                        Dim bHasError As Boolean
                        Dim statusChar As String
                        Dim temperatureChar As String
                        If cnt = 4 Then
                            ' Blocks the calling thread for readdelaytime milliseconds before
                            ' parsing the reply.
                            System.Threading.Thread.Sleep(readdelaytime)
                            ' On the 4-byte path the buffer is replaced by its characters 4 to 7.
                            ' This needs at least 8 characters, or Substring throws and the Catch
                            ' skips the update.
                            messagebuffer = messagebuffer.Substring(4, 4)
                            statusChar = messagebuffer.Substring(2, 1)
                            temperatureChar = messagebuffer.Substring(1, 1)
                            ' The status and temperature are raw character codes read with Asc,
                            ' not digits. Index 2 holds the status and index 1 holds the
                            ' temperature.
                            Select Case Asc(statusChar)
                                Case 0  'SysOK
                                    ServerDataGridView("Column12", moduleindex).Value = My.Resources.SysOK  '轉換影像成字串
                                Case 1  'LampOK
                                    ServerDataGridView("Column12", moduleindex).Value = My.Resources.Lamp  '轉換影像成字串
                                Case 2  'FanStatus
                                    ServerDataGridView("Column12", moduleindex).Value = My.Resources.Fan  '轉換影像成字串
                                Case 3  'CoverStatus
                                    ServerDataGridView("Column12", moduleindex).Value = My.Resources.Cover  '轉換影像成字串
                                Case 5  'TempHStatus
                                    ServerDataGridView("Column12", moduleindex).Value = My.Resources.HighT  '轉換影像成字串
                                Case Else
                                    ServerDataGridView("Column12", moduleindex).Value = My.Resources.notread  '轉換影像成字串
                                    bHasError = True
                            End Select
                            If Not bHasError Then
                                ' Temperature bands are: below 23, 23 to 30, 31 to 35, 36 to 40,
                                ' and 41 to 99. A value of 100 or more shows notread. For example,
                                ' Asc 33 falls in the third band, which shows Tlevel3 when the
                                ' version field is 1 and TempL3 otherwise.
                                If Asc(temperatureChar) < 23 Then
                                    If ViewsonicVersion = 1 Then
                                        ServerDataGridView("Column14", moduleindex).Value = My.Resources.Tlevel1  '轉換影像成字串
                                    Else
                                        ServerDataGridView("Column14", moduleindex).Value = My.Resources.TempL1   '轉換影像成字串

                                    End If
                                ElseIf Asc(temperatureChar) > 22 And Asc(temperatureChar) <= 30 Then
                                    ServerDataGridView("Column14", moduleindex).Value = My.Resources.Tlevel2  '轉換影像成字串

                                ElseIf Asc(temperatureChar) > 30 And Asc(temperatureChar) <= 35 Then
                                    If ViewsonicVersion = 1 Then
                                        ServerDataGridView("Column14", moduleindex).Value = My.Resources.Tlevel3  '轉換影像成字串
                                    Else
                                        ServerDataGridView("Column14", moduleindex).Value = My.Resources.TempL3   '轉換影像成字串

                                    End If
                                ElseIf Asc(temperatureChar) > 35 And Asc(temperatureChar) <= 40 Then
                                    ServerDataGridView("Column14", moduleindex).Value = My.Resources.Tlevel4   '轉換影像成字串
                                ElseIf Asc(temperatureChar) > 40 And Asc(temperatureChar) < 100 Then
                                    ServerDataGridView("Column14", moduleindex).Value = My.Resources.Tlevel5   '轉換影像成字串
                                Else
                                    ServerDataGridView("Column14", moduleindex).Value = My.Resources.notread   '轉換影像成字串
                                End If
                            Else
                                ServerDataGridView("Column14", moduleindex).Value = My.Resources.notread   '轉換影像成字串
                            End If
                            GetDataFail = False
                        Else
                            ' Replies longer than 4 bytes are parsed from the buffer as received,
                            ' without taking the 4-character slice.
                            If cnt > 4 Then
                                System.Threading.Thread.Sleep(readdelaytime)
                                statusChar = messagebuffer.Substring(2, 1)
                                temperatureChar = messagebuffer.Substring(1, 1)
                                Select Case Asc(statusChar)
                                    Case 0  'SysOK
                                        ServerDataGridView("Column12", moduleindex).Value = My.Resources.SysOK  '轉換影像成字串
                                    Case 1  'LampOK
                                        ServerDataGridView("Column12", moduleindex).Value = My.Resources.Lamp  '轉換影像成字串
                                    Case 2  'FanStatus
                                        ServerDataGridView("Column12", moduleindex).Value = My.Resources.Fan  '轉換影像成字串
                                    Case 3  'CoverStatus
                                        ServerDataGridView("Column12", moduleindex).Value = My.Resources.Cover  '轉換影像成字串
                                    Case 5  'TempHStatus
                                        ServerDataGridView("Column12", moduleindex).Value = My.Resources.HighT  '轉換影像成字串
                                    Case Else
                                        ServerDataGridView("Column12", moduleindex).Value = My.Resources.notread  '轉換影像成字串
                                        bHasError = True
                                End Select
                                If Not bHasError Then
                                    If Asc(temperatureChar) < 23 Then
                                        If ViewsonicVersion = 1 Then
                                            ServerDataGridView("Column14", moduleindex).Value = My.Resources.Tlevel1  '轉換影像成字串
                                        Else
                                            ServerDataGridView("Column14", moduleindex).Value = My.Resources.TempL1   '轉換影像成字串

                                        End If
                                    ElseIf Asc(temperatureChar) > 22 And Asc(temperatureChar) <= 30 Then
                                        ServerDataGridView("Column14", moduleindex).Value = My.Resources.Tlevel2  '轉換影像成字串

                                    ElseIf Asc(temperatureChar) > 30 And Asc(temperatureChar) <= 35 Then
                                        If ViewsonicVersion = 1 Then
                                            ServerDataGridView("Column14", moduleindex).Value = My.Resources.Tlevel3 '轉換影像成字串
                                        Else
                                            ServerDataGridView("Column14", moduleindex).Value = My.Resources.TempL3 '轉換影像成字串

                                        End If
                                    ElseIf Asc(temperatureChar) > 35 And Asc(temperatureChar) <= 40 Then
                                        ServerDataGridView("Column14", moduleindex).Value = My.Resources.Tlevel4  '轉換影像成字串
                                    ElseIf Asc(temperatureChar) > 40 And Asc(temperatureChar) < 100 Then
                                        ServerDataGridView("Column14", moduleindex).Value = My.Resources.Tlevel5    '轉換影像成字串
                                    Else
                                        ServerDataGridView("Column14", moduleindex).Value = My.Resources.notread  '轉換影像成字串
                                    End If
                                Else
                                    ServerDataGridView("Column14", moduleindex).Value = My.Resources.notread '轉換影像成字串
                                End If
                                GetDataFail = False
                            End If
                        End If
                        messagebuffer = ""
                        flag_function = 255
                    ' This branch is reached after a finished query has set flag_function to 255.
                    ' The buffer is left unchanged.
                    Case Else
                        Exit Select

                End Select
            Else
                ' Once checkcounter reaches LoopCounterMax without a usable reply length, status
                ' and temperature show notread.
                If checkcounter >= LoopCounterMax Then
                    ServerDataGridView("Column12", moduleindex).Value = My.Resources.notread
                    ServerDataGridView("Column14", moduleindex).Value = My.Resources.notread
                    GetDataFail = False
                End If
            End If
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Acts as a one-shot timer: each tick sets connecttimerflag to True and then disables Timer5.
    ''' </summary>
    Private Sub Timer5_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer5.Tick
        Try
            connecttimerflag = True
            Timer5.Enabled = False

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Shows the latest state text from Winsock_StateChanged by copying tmpstr into MSGText. The
    ''' Case labels compare against those exact strings, so changing the wording in one place needs
    ''' the same change in the other.
    ''' </summary>
    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        Try
            MSGText.Text = tmpstr
            Select Case MSGText.Text
                Case "projector is connected"
                'This process is successful
                Case "State error has occurred"
                Case "Closed"
                    ' On "Closed" the socket is closed and disposed, and connecttimerflag is
                    ' cleared. Any later use of Winsock must therefore work with a new or reopened
                    ' control.
                    Winsock.Close()
                    Winsock.Dispose()  '改過 
                    If connecttimerflag = True Then
                        connecttimerflag = False
                    End If
            End Select
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Stores the raw reply for ReadReply to parse. It does not parse anything itself. Errors from
    ''' GetData are swallowed, which leaves cnt at the new byte count.
    ''' </summary>
    Private Sub Winsock_DataArrival(ByVal sender As Winsock_Control.Winsock, ByVal BytesTotal As Integer) Handles Winsock.DataArrival '如果接收到資料
        Try
            ' cnt is taken from BytesTotal before GetData, so ReadReply can gate parsing on the
            ' reply length.
            cnt = BytesTotal
            sender.GetData(messagebuffer)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Turns each socket state into a display string in tmpstr. It does not touch the UI, which is
    ''' left to Timer2. Any state not listed gives "Unknown Error Code".
    ''' </summary>
    Private Sub Winsock_StateChanged(ByVal sender As Winsock_Control.Winsock, ByVal state As Winsock_Control.WinsockStates) Handles Winsock.StateChanged
        Select Case state
            Case Winsock_Control.WinsockStates.DataInvalid  '-3
                tmpstr = "Parameter data is error !"
            Case Winsock_Control.WinsockStates.DeviceIDinvalid  '-1
                tmpstr = "Device ID out of range !"
            Case Winsock_Control.WinsockStates.No_TCPCreatedYet  '-2
                tmpstr = "TCP is not created yet !"
            Case Winsock_Control.WinsockStates.Closed '0
                tmpstr = "Closed"
            Case Winsock_Control.WinsockStates.Open  '1
                tmpstr = "Open"
            Case Winsock_Control.WinsockStates.Listening  '2
                tmpstr = "Listening"
            Case Winsock_Control.WinsockStates.ConnectionPending '3
                tmpstr = "Connection is Pending"
            Case Winsock_Control.WinsockStates.ResolvingHost  '4
                tmpstr = "Resolving the host name"
            Case Winsock_Control.WinsockStates.HostResolved  '5
                tmpstr = "Host is Resolved"
            Case Winsock_Control.WinsockStates.Connecting  '6
                tmpstr = "Waiting to Connect"
            Case Winsock_Control.WinsockStates.Connected  '7
                ' Timer2 matches this exact string, as it does "State error has occurred" and
                ' "Closed".
                tmpstr = "projector is connected"
            Case Winsock_Control.WinsockStates.ClosingConnection '8
                tmpstr = "Connection is closing"
            Case Winsock_Control.WinsockStates.Error_ '9
                tmpstr = "State error has occurred"
            Case Winsock_Control.WinsockStates.Unknown '10
                tmpstr = "Connection state is undetermined"
            Case Else
                tmpstr = "Unknown Error Code"

        End Select

    End Sub

    ''' <summary>
    ''' This method has no Handles clause, so it only runs if it is wired up somewhere else.
    ''' </summary>
    Private Sub MenuStrip1_ItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs)

    End Sub

    ''' <summary>
    ''' A Tick of AutoTimer runs this empty Try block and has no effect.
    ''' </summary>
    Private Sub AutoTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AutoTimer.Tick
        Try

        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Writes the grid's settings columns to myfilename, overwriting any existing file. When the
    ''' grid has no rows, nothing is written and any existing file is left as it was.
    ''' </summary>
    Public Sub SaveFile(ByVal myfilename As String)
        Dim colcnt As Integer
        Dim mymessage As String
        mymessage = ""
        If ServerDataGridView.Rows.Count > 0 Then
            Dim sw As New StreamWriter(myfilename, False)
            ' LoadFile checks for this exact header spelling, so both methods must use the same
            ' text.
            sw.WriteLine("[Srart]")
            sw.WriteLine(ServerDataGridView.Rows.Count.ToString)
            For colcnt = 0 To ServerDataGridView.Rows.Count - 1
                ' Each row becomes 11 tab-separated fields in the order Column1 to Column8, then
                ' Column15, Column16 and Column17, which is the order LoadFile reads them back.
                ' Image and live reading columns are not saved. A tab inside a value would shift
                ' the fields when the file is loaded.
                mymessage = ServerDataGridView.Item("Column1", colcnt).Value & vbTab & ServerDataGridView.Item("Column2", colcnt).Value & vbTab & _
                        ServerDataGridView.Item("Column3", colcnt).Value & vbTab & ServerDataGridView.Item("Column4", colcnt).Value & vbTab & _
                        ServerDataGridView.Item("Column5", colcnt).Value & vbTab & ServerDataGridView.Item("Column6", colcnt).Value & vbTab & _
                        ServerDataGridView.Item("Column7", colcnt).Value & vbTab & ServerDataGridView.Item("Column8", colcnt).Value & vbTab & _
                        ServerDataGridView.Item("Column15", colcnt).Value & vbTab & ServerDataGridView.Item("Column16", colcnt).Value & vbTab & ServerDataGridView.Item("Column17", colcnt).Value '### 11 
                sw.WriteLine(mymessage)
            Next colcnt
            sw.WriteLine("[End]")
            sw.Close()
        End If

    End Sub
    ''' <summary>
    ''' Rebuilds the grid from a file written by SaveFile. Files that do not exist are ignored. A
    ''' wrong header shows a message and leaves the grid as it was. The row count on line two
    ''' decides how many lines are read, and the closing marker is never checked. There is no Catch,
    ''' so read or index errors go to the caller.
    ''' </summary>
    Public Sub LoadFile(ByVal myfilename As String)
        Dim colcnt As Integer
        ' This local tmpstr hides the tmpstr that the socket state handlers write to. Reading
        ' lines into it does not change the status text.
        Dim tmpstr As String
        Dim mydata(11) As String
        If System.IO.File.Exists(myfilename) Then
            Dim sr As IO.StreamReader = New IO.StreamReader(myfilename)
            tmpstr = sr.ReadLine()
            ' The grid is cleared only after the header matches, so a file with the wrong header
            ' leaves the grid unchanged.
            If tmpstr = "[Srart]" Then
                Dim tmpval As Integer
                ServerDataGridView.Rows.Clear()
                tmpstr = sr.ReadLine()
                ' Val reads the row count. A non-numeric line gives 0, and then no rows are added.
                tmpval = Val(tmpstr)
                For colcnt = 0 To tmpval - 1
                    ServerDataGridView.Rows.Add()
                    tmpstr = sr.ReadLine()
                    ' Split replaces the array declared above. A line with fewer than 11 fields
                    ' throws when a missing index is read.
                    mydata = tmpstr.Split(vbTab)

                    ' Either "True" or "ON" checks the box; anything else leaves it unchecked.
                    ' The grid was cleared above, so row colcnt is the row just added.
                    If mydata(0) = "True" Or mydata(0) = "ON" Then
                        ServerDataGridView.Item("Column1", colcnt).Value = True
                    Else
                        ServerDataGridView.Item("Column1", colcnt).Value = False
                    End If
                    ServerDataGridView.Item("Column2", colcnt).Value = mydata(1)
                    ServerDataGridView.Item("Column3", colcnt).Value = mydata(2)
                    ServerDataGridView.Item("Column4", colcnt).Value = mydata(3)
                    ServerDataGridView.Item("Column5", colcnt).Value = mydata(4)
                    ServerDataGridView.Item("Column6", colcnt).Value = mydata(5)
                    ServerDataGridView.Item("Column7", colcnt).Value = mydata(6)
                    ServerDataGridView.Item("Column8", colcnt).Value = mydata(7)
                    ServerDataGridView.Item("Column15", colcnt).Value = mydata(8)
                    ServerDataGridView.Item("Column16", colcnt).Value = mydata(9)
                    ServerDataGridView.Item("Column17", colcnt).Value = mydata(10)
                    ' The four image columns start with the WhiteBMP image until ReadReply writes
                    ' a value for that row.
                    ServerDataGridView.Item("Column9", colcnt).Value = WhiteBMP
                    ServerDataGridView.Item("Column12", colcnt).Value = WhiteBMP
                    ServerDataGridView.Item("Column14", colcnt).Value = WhiteBMP
                    ServerDataGridView.Item("Column13", colcnt).Value = WhiteBMP
                Next colcnt
                ' Deselects the first row and ends any pending edit. This line needs at least one
                ' row to exist.
                ServerDataGridView.Rows(0).Selected = False
                ServerDataGridView.EndEdit()
                sr.Close()
            Else  ' Not data File
                ' The grid is not changed here, because Clear is only called after a correct
                ' header.
                MsgBox("Not data File")
                sr.Close()
                Exit Sub
            End If

        End If
    End Sub

    Private Sub MSGText_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MSGText.TextChanged

    End Sub

    ''' <summary>
    ''' Like MenuStrip1_ItemClicked, this method has no Handles clause, so grid clicks reach it only
    ''' if it is wired up elsewhere.
    ''' </summary>
    Private Sub ServerDataGridView_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)

    End Sub
End Class
