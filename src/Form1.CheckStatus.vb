' Handles the server grid's mouse and menu actions, and runs a status scan over the grid's rows. A
' right-click stores the cell under the pointer in clickedCell. The settings menu then fills
' EditSettingForm from that row, copies the old values into ServerForm and opens the dialog.
' CheckStatus walks the rows in order: for each monitored device it connects, waits on Timer5 and
' the MSGText status text, then sends up to four query commands with retries and writes status
' images into the row. It shares inprocess, connecttimerflag, GetDataFail, checkcounter,
' moduleindex and flag_function with ReadReply and the rest of the form.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Opens the edit dialog for the row of the last right-clicked cell. Nothing happens until
    ''' ServerDataGridView_MouseDown has set clickedCell, so a left click alone never opens it.
    ''' </summary>
    Private Sub settingMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If Not clickedCell Is Nothing Then
            ' The row index is stored first so ServerForm knows which device the dialog edits.
            ' Columns 2 to 7 of that row are copied into the matching dialog fields.
            ServerForm.selectprojector = clickedCell.RowIndex
            EditSettingForm.GroupNameTextBox.Text = ServerDataGridView.Item("Column2", clickedCell.RowIndex).Value
            EditSettingForm.IPText.Text = ServerDataGridView.Item("Column3", clickedCell.RowIndex).Value
            EditSettingForm.newhostname.Text = ServerDataGridView.Item("Column4", clickedCell.RowIndex).Value
            EditSettingForm.macnumber.Text = ServerDataGridView.Item("Column5", clickedCell.RowIndex).Value
            EditSettingForm.GatewayText.Text = ServerDataGridView.Item("Column6", clickedCell.RowIndex).Value
            EditSettingForm.MaskText.Text = ServerDataGridView.Item("Column7", clickedCell.RowIndex).Value

            ' These old values are taken from the dialog fields just filled, before the user can
            ' edit them, so ServerForm keeps the device's current IP, MAC, gateway and mask for
            ' comparison.
            ServerForm.oldipstr = EditSettingForm.IPText.Text
            ServerForm.macstr = EditSettingForm.macnumber.Text
            ServerForm.idstr = "admin"
            ServerForm.passwordstr = "PASSWORD_PLACEHOLDER"
            ServerForm.oldgatewaystr = EditSettingForm.GatewayText.Text
            ServerForm.oldMask = EditSettingForm.MaskText.Text

            ' When DHCP is "ON", the IP, mask and gateway boxes are disabled because the device
            ' gets those values itself. The Else branch only clears the checkbox and does not
            ' change whether the three boxes are enabled.
            If ServerDataGridView.Item("Column16", clickedCell.RowIndex).Value = "ON" Then
                EditSettingForm.DHCPflag.Checked = True
                EditSettingForm.IPText.Enabled = False
                EditSettingForm.MaskText.Enabled = False
                EditSettingForm.GatewayText.Enabled = False
            Else
                EditSettingForm.DHCPflag.Checked = False
            End If

            ' Column1 may hold "ON"/"OFF" or "True"/"False", so both spellings are accepted. Any
            ' other text leaves the checkbox as it was. A Nothing value throws on ToString.
            If ServerDataGridView.Item("Column1", clickedCell.RowIndex).Value.ToString = "ON" Or ServerDataGridView.Item("Column1", clickedCell.RowIndex).Value.ToString = "True" Then
                EditSettingForm.monitorflag.Checked = True
            ElseIf ServerDataGridView.Item("Column1", clickedCell.RowIndex).Value.ToString = "OFF" Or ServerDataGridView.Item("Column1", clickedCell.RowIndex).Value.ToString = "False" Then
                EditSettingForm.monitorflag.Checked = False
            End If

            ' The cell text is matched against ServerForm's filter timer items 0 to 4, and the
            ' same index is selected in the dialog. For example, text equal to item 3 selects
            ' index 3. If nothing matches, the selection stays unchanged. Reading Items.Item(n)
            ' throws if ServerForm's list has fewer than five items.
            Select Case ServerDataGridView.Item("Column8", clickedCell.RowIndex).Value.ToString
                Case ServerForm.FilterTimerComboBox.Items.Item(0).ToString
                    EditSettingForm.FilterTimerComboBox.SelectedIndex = 0
                Case ServerForm.FilterTimerComboBox.Items.Item(1).ToString
                    EditSettingForm.FilterTimerComboBox.SelectedIndex = 1
                Case ServerForm.FilterTimerComboBox.Items.Item(2).ToString
                    EditSettingForm.FilterTimerComboBox.SelectedIndex = 2
                Case ServerForm.FilterTimerComboBox.Items.Item(3).ToString
                    EditSettingForm.FilterTimerComboBox.SelectedIndex = 3
                Case ServerForm.FilterTimerComboBox.Items.Item(4).ToString
                    EditSettingForm.FilterTimerComboBox.SelectedIndex = 4
            End Select
            ' This works the same way as the filter timer, but with three lamp timer items,
            ' indexes 0 to 2.
            Select Case ServerDataGridView.Item("Column15", clickedCell.RowIndex).Value.ToString
                Case ServerForm.LampTimerComboBox.Items.Item(0).ToString
                    EditSettingForm.LampTimerComboBox.SelectedIndex = 0
                Case ServerForm.LampTimerComboBox.Items.Item(1).ToString
                    EditSettingForm.LampTimerComboBox.SelectedIndex = 1
                Case ServerForm.LampTimerComboBox.Items.Item(2).ToString
                    EditSettingForm.LampTimerComboBox.SelectedIndex = 2
            End Select

            ' ShowDialog is modal, so this handler does not return until the user closes the
            ' settings dialog.
            EditSettingForm.ShowDialog()

        End If

    End Sub

    Private Sub ServerDataGridView_CellMouseEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)
        ServerDataGridView.Cursor = Cursors.Hand
    End Sub

    Private Sub ServerDataGridView_CellMouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs)
        ' Commits the current edit as soon as the mouse is released, so a toggled cell takes its
        ' new value at once and does not wait for focus to leave the cell.
        ServerDataGridView.EndEdit()
    End Sub

    ''' <summary>
    ''' Only a right-click that lands on a cell updates clickedCell. Clicks on headers or empty
    ''' space keep the previous cell, and the settings menu uses that cell later.
    ''' </summary>
    Private Sub ServerDataGridView_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)

        If e.Button = Windows.Forms.MouseButtons.Right Then
            Dim hti As DataGridView.HitTestInfo = ServerDataGridView.HitTest(e.X, e.Y)
            If hti.Type = DataGridViewHitTestType.Cell Then
                clickedCell = ServerDataGridView.Rows(hti.RowIndex).Cells(hti.ColumnIndex)
            End If
        End If

    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub ToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        AboutBox.ShowDialog()
    End Sub

    Public Sub ClearData(ByVal index As Integer)
        ' Shows the reflash image in the row's Column9 status cell. CheckStatus calls this right
        ' after starting the connection to mark the row as being checked.
        ServerDataGridView.Item("Column9", index).Value = My.Resources.reflash
    End Sub

    ''' <summary>
    ''' Scans the grid row by row and queries each monitored device. The caller must set inprocess
    ''' to True first: if it is False when a row is reached, the scan stops there, so clearing
    ''' inprocess from elsewhere aborts the scan before the next row.
    ''' </summary>
    Public Sub CheckStatus()


        Try
            Timer2.Enabled = True

            If ServerDataGridView.Rows.Count > 0 Then
                ' Rows are handled one at a time in grid order, and each device's connection is
                ' closed before the next row opens its own.
                For i As Integer = 0 To ServerDataGridView.Rows.Count - 1

                    If inprocess = False Then
                        Exit For
                    End If

                    inprocess = True
                    ' Only rows whose monitor flag is "ON" or "True" are contacted. Other rows are
                    ' skipped without any change.
                    If ServerDataGridView.Item("Column1", i).Value.ToString = "ON" Or ServerDataGridView.Item("Column1", i).Value.ToString = "True" Then
                        ' The shared socket is closed and disposed, then the code pauses 200 ms
                        ' before it is reconfigured for this row's IP and port.
                        Winsock.Close()
                        Winsock.Dispose()
                        System.Threading.Thread.Sleep(200)
                        ' Shows the index of the row being checked.
                        TextBox1.Text = i.ToString

                        Winsock.LocalPort = "0"

                        Winsock.RemoteIP = ServerDataGridView.Item("Column3", i).Value

                        ' The remote port depends on the row's Column17 value. It is 9761 when
                        ' that value equals ServerForm.Set_Port, and 4660 otherwise.
                        If ServerDataGridView.Rows(i).Cells("Column17").Value = ServerForm.Set_Port Then
                            Winsock.RemotePort = 9761
                        Else
                            Winsock.RemotePort = 4660
                        End If

                        Winsock.Connect()
                        ClearData(i)

                        ServerDataGridView.Rows(i).Selected = True

                        ' Scrolls so the row before the current one is at the top, which keeps the
                        ' current row second in view. Row 0 cannot go further, so it is placed at
                        ' the top itself.
                        If i = 0 Then
                            ServerDataGridView.FirstDisplayedScrollingRowIndex = 0
                        Else
                            ServerDataGridView.FirstDisplayedScrollingRowIndex = i - 1
                        End If

                        ' Timer5 is started, or restarted if it is already running. On a restart
                        ' connecttimerflag is cleared first, so a flag left over from the previous
                        ' row cannot end the wait early.
                        If Timer5.Enabled = False Then
                            Timer5.Enabled = True
                        Else
                            connecttimerflag = False
                            Timer5.Enabled = False
                            Timer5.Enabled = True
                        End If

                        ' Waits, pumping UI messages, until connecttimerflag is True and Timer5
                        ' has stopped. Nothing in this loop changes either value, so the wait ends
                        ' only when code run through DoEvents changes them. MSGText then tells
                        ' which outcome to handle.
                        Do
                            Application.DoEvents()

                            If connecttimerflag = True And Timer5.Enabled = False Then
                                tmpstr = MSGText.Text

                                Select Case tmpstr
                                    ' The connection did not complete in time. The row gets the
                                    ' warning image, its text cells are blanked, and its three
                                    ' indicator cells are reset to white before the next row.
                                    Case "Waiting to Connect"
                                        Winsock.Close()
                                        Winsock.Dispose()

                                        ServerDataGridView.Item("Column9", i).Value = My.Resources.warning
                                        ServerDataGridView.Item("Column10", i).Value = ""
                                        ServerDataGridView.Item("Column11", i).Value = ""
                                        ServerDataGridView.Item("Column12", i).Value = My.Resources.white9030
                                        ServerDataGridView.Item("Column13", i).Value = My.Resources.white9030
                                        ServerDataGridView.Item("Column14", i).Value = My.Resources.white9030
                                        System.Threading.Thread.Sleep(readdelaytime)

                                        connecttimerflag = False
                                        Exit Do

                                    ' A socket state error is handled the same way as a timeout:
                                    ' warning image, blank text cells, and white indicators.
                                    Case "State error has occurred"
                                        Winsock.Close()
                                        Winsock.Dispose()

                                        ServerDataGridView.Item("Column9", i).Value = My.Resources.warning
                                        ServerDataGridView.Item("Column10", i).Value = ""
                                        ServerDataGridView.Item("Column11", i).Value = ""
                                        ServerDataGridView.Item("Column12", i).Value = My.Resources.white9030
                                        ServerDataGridView.Item("Column13", i).Value = My.Resources.white9030
                                        ServerDataGridView.Item("Column14", i).Value = My.Resources.white9030
                                        System.Threading.Thread.Sleep(readdelaytime)

                                        connecttimerflag = False
                                        Exit Do

                                    Case "projector is connected"
                                        ' Connected. The queries below run in a fixed order: CR0,
                                        ' then CR9 and CR1 only when poweronflag is set, then CR2
                                        ' and CR3. Each query is gated by its own check setting
                                        ' being "1".
                                        connecttimerflag = False

                                        'alarm 
                                        GetDataFail = True
                                        ' Sends the query up to 6 times. The 6th send exits before
                                        ' ReadReply, so ReadReply runs at most 5 times. The
                                        ' loop ends early once GetDataFail turns False.
                                        While GetDataFail = True
                                            Application.DoEvents()
                                            checkcounter += 1

                                            ' moduleindex and flag_function are set before every
                                            ' send and every ReadReply call, so this shared state
                                            ' always names the current row and query.
                                            moduleindex = i
                                            Winsock.Send("CR0")
                                            flag_function = 0

                                            System.Threading.Thread.Sleep(readdelaytime)

                                            If checkcounter >= 6 Then
                                                Exit While
                                            End If

                                            ReadReply()

                                        End While
                                        ' The counter is reset after each query loop so the next
                                        ' loop gets its full six tries.
                                        checkcounter = 0

                                        If alarmcheck = "1" Then
                                            ' The CR9 query runs only while poweronflag is True.
                                            ' When power is off, or alarm checking is off,
                                            ' Column12 and Column14 show notread instead.
                                            ' moduleindex equals i here because the CR0 loop
                                            ' always ran at least once.
                                            If poweronflag = True Then
                                                GetDataFail = True
                                                Do While GetDataFail = True
                                                    Application.DoEvents()
                                                    checkcounter += 1

                                                    moduleindex = i
                                                    Winsock.Send("CR9")
                                                    flag_function = 9

                                                    System.Threading.Thread.Sleep(readdelaytime)

                                                    ' These retries follow the same pattern as the CR0
                                                    ' loop: up to six sends, and at most five ReadReply
                                                    ' calls.
                                                    If checkcounter >= 6 Then
                                                        Exit Do
                                                    End If

                                                    ReadReply()

                                                Loop

                                                checkcounter = 0
                                            Else
                                                ServerDataGridView.Item("Column12", moduleindex).Value = My.Resources.notread
                                                ServerDataGridView.Item("Column14", moduleindex).Value = My.Resources.notread

                                            End If
                                        Else
                                            ServerDataGridView.Item("Column12", moduleindex).Value = My.Resources.notread
                                            ServerDataGridView.Item("Column14", moduleindex).Value = My.Resources.notread

                                        End If

                                        'source
                                        If sourcecheck = "1" Then
                                            ' The CR1 source query also depends on poweronflag.
                                            ' Otherwise Column13 shows notread.
                                            If poweronflag = True Then
                                                GetDataFail = True
                                                Do While GetDataFail = True
                                                    Application.DoEvents()
                                                    checkcounter += 1

                                                    moduleindex = i
                                                    Winsock.Send("CR1")
                                                    flag_function = 1

                                                    System.Threading.Thread.Sleep(readdelaytime)

                                                    If checkcounter >= 6 Then
                                                        Exit Do
                                                    End If

                                                    ReadReply()
                                                Loop

                                                checkcounter = 0
                                            Else

                                                ServerDataGridView.Item("Column13", moduleindex).Value = My.Resources.notread
                                            End If
                                        Else
                                            ServerDataGridView.Item("Column13", moduleindex).Value = My.Resources.notread

                                        End If

                                        'lamp
                                        If lampcheck = "1" Then
                                            ' Unlike the alarm and source queries, the lamp query
                                            ' does not check poweronflag.
                                            checkcounter = 0
                                            GetDataFail = True
                                            While GetDataFail = True
                                                Application.DoEvents()
                                                checkcounter += 1

                                                moduleindex = i
                                                Winsock.Send("CR2")
                                                flag_function = 2

                                                System.Threading.Thread.Sleep(readdelaytime)

                                                If checkcounter >= 6 Then
                                                    Exit While
                                                End If

                                                ReadReply()
                                            End While
                                            checkcounter = 0
                                        End If

                                        If filtercheck = "1" Then
                                            GetDataFail = True
                                            While GetDataFail = True
                                                Application.DoEvents()
                                                checkcounter += 1

                                                moduleindex = i
                                                Winsock.Send("CR3")
                                                ' The CR3 query sets flag_function to 4, not 3.
                                                ' ReadReply sees only this value, not the command
                                                ' text.
                                                flag_function = 4

                                                System.Threading.Thread.Sleep(readdelaytime)

                                                If checkcounter >= 6 Then
                                                    Exit While
                                                End If
                                                ReadReply()

                                            End While
                                            checkcounter = 0
                                        End If

                                        ' After all queries the socket is closed and the code
                                        ' waits readdelaytime before the loop goes on to the next
                                        ' row.
                                        Winsock.Close()
                                        Winsock.Dispose()
                                        System.Threading.Thread.Sleep(readdelaytime)

                                        Exit Do

                                    ' For a "Closed" status only the warning image is set. The
                                    ' socket is not closed here, and the next row closes it before
                                    ' reconnecting.
                                    Case "Closed"
                                        ServerDataGridView.Item("Column9", i).Value = My.Resources.warning
                                        System.Threading.Thread.Sleep(readdelaytime)
                                        connecttimerflag = False
                                        Exit Do

                                    ' Any other status text is treated as a failure: the socket is
                                    ' closed and the row gets the warning image.
                                    Case Else
                                        Winsock.Close()
                                        Winsock.Dispose()
                                        ServerDataGridView.Item("Column9", i).Value = My.Resources.warning
                                        System.Threading.Thread.Sleep(readdelaytime)
                                        connecttimerflag = False
                                        Exit Do

                                End Select

                            End If
                        Loop

                    End If

                Next
            End If


        Catch ex As Exception

        End Try

    End Sub

End Class
