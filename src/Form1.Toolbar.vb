' Runs the main form's picture-box toolbar and its server grid. Each picture box works as a
' button: Click does the action, while MouseEnter, MouseDown, MouseLeave and MouseUp swap its
' image, with SyvomexVersion = 1 picking the ICONResource2 set and any other value the
' ICONResource set. Auto mode is shared state across AutoPicture_Click, tMyTimer_Tick and
' Stopscan: tMyTimer.Enabled says whether it is on, inprocess and the disabled Get/Load/Search
' buttons lock out other actions, and autoupdatecounter counts ticks up to a threshold built from
' autochecktimer and ratio, after which CheckStatus runs. Load and Save go through the file
' dialogs into savefilename and then LoadFile or SaveFile.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Any exception from the dialog, Stopscan or LoadFile is shown to the user.
    ''' </summary>
    Private Sub LoadPicture_Click(ByVal sender As Object, ByVal e As EventArgs) Handles LoadPicture.Click
        ' The dialog opens in the application's folder each time and is cleared of the last name,
        ' so a cancelled or empty choice never reaches LoadFile.
        Try
            With OpenFileDialog
                .InitialDirectory = My.Application.Info.DirectoryPath
                .CheckFileExists = True
                .FileName = ""
                .Filter = "Network Control files (*.ncp)|*.ncp|All files (*.*)|*.*"
                If .ShowDialog() = DialogResult.OK Then
                    savefilename = .FileName
                    If savefilename = "" Then
                        Exit Sub
                    End If
                    ' Auto mode is stopped before loading, so the timer cannot call CheckStatus
                    ' while the grid is being refilled and the toolbar is unlocked afterwards.
                    Stopscan()
                    LoadFile(savefilename)

                End If
            End With
        Catch ex As Exception
            MessageBox.Show(ex.Message, rm.GetString("info"), MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try
    End Sub

    ''' <summary>
    ''' Returns the form to idle: it undoes everything the start branch of AutoPicture_Click set up,
    ''' matching its stop branch, and is also called from LoadPicture_Click.
    ''' </summary>
    Public Sub Stopscan()
        ServerDataGridView.Enabled = True
        inprocess = False
        If SyvomexVersion = 1 Then
            GetPicture.Image = My.Resources.ICONResource2._50x39_Get_Status
            AutoPicture.Image = My.Resources.ICONResource2._50x39_Auto
            LoadPicture.Image = My.Resources.ICONResource2._50x39_Load_File
            SearchIPPicture.Image = My.Resources.ICONResource2._50x39_Search_IP
        Else
            GetPicture.Image = My.Resources.ICONResource.Get_on
            AutoPicture.Image = My.Resources.ICONResource.auto_on
            LoadPicture.Image = My.Resources.ICONResource.load_on
            SearchIPPicture.Image = My.Resources.ICONResource.search_on
        End If
        GetPicture.Enabled = True
        LoadPicture.Enabled = True
        SearchIPPicture.Enabled = True
        ' Zeroing the counter together with disabling tMyTimer means the next start in
        ' AutoPicture_Click sets its own value and is not affected by ticks counted before.
        autoupdatecounter = 0
        tMyTimer.Enabled = False
        ServerDataGridView.Enabled = True
        newtooltip.SetToolTip(AutoPicture, rm.GetString("autogate"))
    End Sub

    ''' <summary>
    ''' All toolbar image handlers follow one pattern: the larger 60x47 (or _down/_move) image while
    ''' pressed or hovered, the 50x39 (or _on) image at rest.
    ''' </summary>
    Private Sub LoadPicture_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles LoadPicture.MouseDown
        If SyvomexVersion = 1 Then
            LoadPicture.Image = My.Resources.ICONResource2._60x47_Load_File_Yellow_line
        Else
            LoadPicture.Image = My.Resources.ICONResource.load_down
        End If
    End Sub

    Private Sub LoadPicture_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles LoadPicture.MouseEnter
        If SyvomexVersion = 1 Then
            LoadPicture.Image = My.Resources.ICONResource2._60x47_Load_File
        Else
            LoadPicture.Image = My.Resources.ICONResource.load_move
        End If
    End Sub

    Private Sub LoadPicture_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles LoadPicture.MouseLeave
        If SyvomexVersion = 1 Then
            LoadPicture.Image = My.Resources.ICONResource2._50x39_Load_File
        Else
            LoadPicture.Image = My.Resources.ICONResource.load_on
        End If
    End Sub

    Private Sub LoadPicture_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles LoadPicture.MouseUp
        If SyvomexVersion = 1 Then
            LoadPicture.Image = My.Resources.ICONResource2._50x39_Load_File
        Else
            LoadPicture.Image = My.Resources.ICONResource.load_on
        End If
    End Sub

    ''' <summary>
    ''' Saving needs at least one grid row; with none, the user gets the "nodatasave" message and no
    ''' dialog opens.
    ''' </summary>
    Private Sub SavePicture_Click(ByVal sender As Object, ByVal e As EventArgs) Handles SavePicture.Click
        If ServerDataGridView.Rows.Count = 0 Then
            MessageBox.Show(rm.GetString("nodatasave"), rm.GetString("info"), MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
            Exit Sub
        End If
        With SaveFileDialog
            .InitialDirectory = My.Application.Info.DirectoryPath
            .FileName = " "
            .Filter = "Network Control files (*.ncp)|*.ncp|All files (*.*)|*.*"
            If .ShowDialog() = DialogResult.OK Then
                savefilename = .FileName
                SaveFile(savefilename)
            End If
        End With
    End Sub

    Private Sub SavePicture_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles SavePicture.MouseDown
        If SyvomexVersion = 1 Then
            SavePicture.Image = My.Resources.ICONResource2._60x47_Save_File_Yellow_line
        Else
            SavePicture.Image = My.Resources.ICONResource.save_down
        End If
    End Sub

    Private Sub SavePicture_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles SavePicture.MouseEnter
        If SyvomexVersion = 1 Then
            SavePicture.Image = My.Resources.ICONResource2._60x47_Save_File
        Else
            SavePicture.Image = My.Resources.ICONResource.save_move
        End If
    End Sub

    Private Sub SavePicture_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles SavePicture.MouseLeave
        If SyvomexVersion = 1 Then
            SavePicture.Image = My.Resources.ICONResource2._50x39_Save_File
        Else
            SavePicture.Image = My.Resources.ICONResource.save_on
        End If
    End Sub

    Private Sub SavePicture_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles SavePicture.MouseUp
        If SyvomexVersion = 1 Then
            SavePicture.Image = My.Resources.ICONResource2._50x39_Save_File
        Else
            SavePicture.Image = My.Resources.ICONResource.save_on
        End If
    End Sub

    ''' <summary>
    ''' The End statement after Close and Dispose stops the whole process at once, so no other open
    ''' form keeps the application running.
    ''' </summary>
    Private Sub ExitPicture_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ExitPicture.Click
        Me.Close()
        Me.Dispose()
        End
    End Sub

    Private Sub ExitPicture_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles ExitPicture.MouseDown
        If SyvomexVersion = 1 Then
            ExitPicture.Image = My.Resources.ICONResource2._60x47_Exit_Yellow_line
        Else
            ExitPicture.Image = My.Resources.ICONResource.exit_down
        End If
    End Sub

    Private Sub ExitPicture_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles ExitPicture.MouseEnter
        If SyvomexVersion = 1 Then
            ExitPicture.Image = My.Resources.ICONResource2._60x47_Exit
        Else
            ExitPicture.Image = My.Resources.ICONResource.exit_move
        End If
    End Sub

    Private Sub ExitPicture_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles ExitPicture.MouseLeave
        If SyvomexVersion = 1 Then
            ExitPicture.Image = My.Resources.ICONResource2._50x39_Exit
        Else
            ExitPicture.Image = My.Resources.ICONResource.exit_on
        End If
    End Sub

    ''' <summary>
    ''' Unlike the Load and Save buttons, releasing Exit returns to the hover image rather than the
    ''' resting one, since the pointer is still over it.
    ''' </summary>
    Private Sub ExitPicture_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles ExitPicture.MouseUp
        If SyvomexVersion = 1 Then
            ExitPicture.Image = My.Resources.ICONResource2._60x47_Exit
        Else
            ExitPicture.Image = My.Resources.ICONResource.exit_move
        End If
    End Sub

    ''' <summary>
    ''' Form1 is hidden before the modal ServerForm opens; ShowDialog blocks here until that form
    ''' closes, and this handler does nothing to show Form1 again.
    ''' </summary>
    Private Sub SearchIPPicture_Click(ByVal sender As Object, ByVal e As EventArgs) Handles SearchIPPicture.Click
        Me.Hide()
        ServerForm.ShowDialog()
    End Sub

    Private Sub SearchIPPicture_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles SearchIPPicture.MouseDown
        If SyvomexVersion = 1 Then
            SearchIPPicture.Image = My.Resources.ICONResource2._60x47_Search_IP_Yellow_line
        Else
            SearchIPPicture.Image = My.Resources.ICONResource.search_down
        End If
    End Sub

    Private Sub SearchIPPicture_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles SearchIPPicture.MouseEnter
        If SyvomexVersion = 1 Then
            SearchIPPicture.Image = My.Resources.ICONResource2._60x47_Search_IP
        Else
            SearchIPPicture.Image = My.Resources.ICONResource.search_move
        End If
    End Sub

    Private Sub SearchIPPicture_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles SearchIPPicture.MouseLeave
        If SyvomexVersion = 1 Then
            SearchIPPicture.Image = My.Resources.ICONResource2._50x39_Search_IP
        Else
            SearchIPPicture.Image = My.Resources.ICONResource.search_on
        End If
    End Sub

    Private Sub SearchIPPicture_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles SearchIPPicture.MouseUp
        If SyvomexVersion = 1 Then
            SearchIPPicture.Image = My.Resources.ICONResource2._50x39_Search_IP
        Else
            SearchIPPicture.Image = My.Resources.ICONResource.search_on
        End If
    End Sub

    ''' <summary>
    ''' AboutBox and, below, SettingForm open modelessly with Show, so Form1 stays usable while they
    ''' are open.
    ''' </summary>
    Private Sub AboutPicture_Click(ByVal sender As Object, ByVal e As EventArgs) Handles AboutPicture.Click
        AboutBox.Show()
    End Sub

    Private Sub AboutPicture_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles AboutPicture.MouseDown
        If SyvomexVersion = 1 Then
            AboutPicture.Image = My.Resources.ICONResource2._60x47_About_Yellow_line
        Else
            AboutPicture.Image = My.Resources.ICONResource.about_down
        End If
    End Sub

    Private Sub AboutPicture_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles AboutPicture.MouseEnter
        If SyvomexVersion = 1 Then
            AboutPicture.Image = My.Resources.ICONResource2._60x47_About
        Else
            AboutPicture.Image = My.Resources.ICONResource.about_move
        End If
    End Sub

    Private Sub AboutPicture_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles AboutPicture.MouseLeave
        If SyvomexVersion = 1 Then
            AboutPicture.Image = My.Resources.ICONResource2._50x39_About
        Else
            AboutPicture.Image = My.Resources.ICONResource.about_on
        End If
    End Sub

    Private Sub AboutPicture_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles AboutPicture.MouseUp
        If SyvomexVersion = 1 Then
            AboutPicture.Image = My.Resources.ICONResource2._50x39_About
        Else
            AboutPicture.Image = My.Resources.ICONResource.about_on
        End If
    End Sub

    Private Sub SettingPicture_Click(ByVal sender As Object, ByVal e As EventArgs) Handles SettingPicture.Click
        SettingForm.Show()
    End Sub

    Private Sub SettingPicture_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles SettingPicture.MouseDown
        If SyvomexVersion = 1 Then
            SettingPicture.Image = My.Resources.ICONResource2._60x47_Seting_Yellow_line
        Else
            SettingPicture.Image = My.Resources.ICONResource.messing_setting_down
        End If
    End Sub

    Private Sub SettingPicture_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles SettingPicture.MouseEnter
        If Me.SyvomexVersion = 1 Then
            SettingPicture.Image = My.Resources.ICONResource2._60x47_Seting
        Else
            SettingPicture.Image = My.Resources.ICONResource.messing_setting_move
        End If
    End Sub

    Private Sub SettingPicture_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles SettingPicture.MouseLeave
        If SyvomexVersion = 1 Then
            SettingPicture.Image = My.Resources.ICONResource2._50x39_Seting
        Else
            SettingPicture.Image = My.Resources.ICONResource.messing_setting_on
        End If
    End Sub

    Private Sub SettingPicture_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles SettingPicture.MouseUp
        If SyvomexVersion = 1 Then
            SettingPicture.Image = My.Resources.ICONResource2._50x39_Seting
        Else
            SettingPicture.Image = My.Resources.ICONResource.messing_setting_on
        End If
    End Sub

    ''' <summary>
    ''' Toggles auto mode, using tMyTimer.Enabled as the on/off state; nothing happens when the grid
    ''' has no rows. Exceptions are caught without any message, unlike LoadPicture_Click.
    ''' </summary>
    Private Sub AutoPicture_Click(ByVal sender As Object, ByVal e As EventArgs) Handles AutoPicture.Click
        Try
            ' The start branch locks out Get, Load and Search and the grid so they cannot run
            ' against the rows while the timer checks them.
            If ServerDataGridView.Rows.Count > 0 Then
                If tMyTimer.Enabled = False Then
                    inprocess = True
                    If SyvomexVersion = 1 Then
                        GetPicture.Image = My.Resources.ICONResource2._50x39_Get_Status_bule_color
                        LoadPicture.Image = My.Resources.ICONResource2._50x39_Load_File_bule_color
                        SearchIPPicture.Image = My.Resources.ICONResource2._50x39_Search_IP_bule_color
                    Else
                        GetPicture.Image = My.Resources.ICONResource.Get_no
                        LoadPicture.Image = My.Resources.ICONResource.load_no
                        SearchIPPicture.Image = My.Resources.ICONResource.search_no
                    End If
                    GetPicture.Enabled = False
                    LoadPicture.Enabled = False
                    SearchIPPicture.Enabled = False
                    ' The counter starts at the same threshold tMyTimer_Tick compares against, so
                    ' the first tick already passes it: e.g. autochecktimer 3 with 100 rows gives
                    ' 3 × 2 × 20 = 120, the tick raises it to 121 and CheckStatus runs at once.
                    autoupdatecounter = Val(autochecktimer) * ratio(ServerDataGridView.Rows.Count) * 20
                    tMyTimer.Enabled = True
                    ServerDataGridView.Enabled = False
                    If SyvomexVersion = 1 Then
                        AutoPicture.Image = My.Resources.ICONResource2._50x39_Stop
                    Else
                        AutoPicture.Image = My.Resources.ICONResource.stop_on
                    End If
                    ' The button now stops the scan, so its image and tooltip switch to the stop
                    ' versions until the next click.
                    newtooltip.SetToolTip(AutoPicture, rm.GetString("autogatestop"))
                Else
                    ' The stop branch repeats what Stopscan does.
                    inprocess = False
                    If SyvomexVersion = 1 Then
                        GetPicture.Image = My.Resources.ICONResource2._50x39_Get_Status
                        LoadPicture.Image = My.Resources.ICONResource2._50x39_Load_File
                        SearchIPPicture.Image = My.Resources.ICONResource2._50x39_Search_IP
                    Else
                        GetPicture.Image = My.Resources.ICONResource.Get_on
                        LoadPicture.Image = My.Resources.ICONResource.load_on
                        SearchIPPicture.Image = My.Resources.ICONResource.search_on
                    End If
                    GetPicture.Enabled = True
                    LoadPicture.Enabled = True
                    SearchIPPicture.Enabled = True
                    autoupdatecounter = 0
                    tMyTimer.Enabled = False
                    ServerDataGridView.Enabled = True
                    If SyvomexVersion = 1 Then
                        AutoPicture.Image = My.Resources.ICONResource2._50x39_Auto
                    Else
                        AutoPicture.Image = My.Resources.ICONResource.auto_on
                    End If
                    newtooltip.SetToolTip(AutoPicture, rm.GetString("autogate"))
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' The Auto button's images depend on tMyTimer.Enabled, so hover and press show start art while
    ''' idle and stop art while auto mode runs.
    ''' </summary>
    Private Sub AutoPicture_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles AutoPicture.MouseDown
        If tMyTimer.Enabled = False Then
            If SyvomexVersion = 1 Then
                AutoPicture.Image = My.Resources.ICONResource2._60x47_Auto_Yellow_line
            Else
                AutoPicture.Image = My.Resources.ICONResource.auto_scan_start_down
            End If
        Else
            If SyvomexVersion = 1 Then
                AutoPicture.Image = My.Resources.ICONResource2._60x47_Stop_Yellow_line
            Else
                AutoPicture.Image = My.Resources.ICONResource.auto_scan_stop_down
            End If

        End If
    End Sub

    Private Sub AutoPicture_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles AutoPicture.MouseEnter
        If tMyTimer.Enabled = False Then
            If SyvomexVersion = 1 Then
                AutoPicture.Image = My.Resources.ICONResource2._60x47_Auto
            Else
                AutoPicture.Image = My.Resources.ICONResource.auto_scan_start_move
            End If
        Else
            If SyvomexVersion = 1 Then
                AutoPicture.Image = My.Resources.ICONResource2._60x47_Stop
            Else
                AutoPicture.Image = My.Resources.ICONResource.auto_scan_stop_move
            End If
        End If
    End Sub

    Private Sub AutoPicture_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles AutoPicture.MouseLeave
        If tMyTimer.Enabled = False Then
            If SyvomexVersion = 1 Then
                AutoPicture.Image = My.Resources.ICONResource2._50x39_Auto
            Else
                AutoPicture.Image = My.Resources.ICONResource.auto_scan_start_on
            End If
        Else
            If SyvomexVersion = 1 Then
                AutoPicture.Image = My.Resources.ICONResource2._50x39_Stop
            Else
                AutoPicture.Image = My.Resources.ICONResource.auto_scan_stop_on
            End If
        End If
    End Sub

    ''' <summary>
    ''' MouseUp picks the hover image because the pointer is still over the button; the Click that
    ''' follows then sets the resting image for the new state.
    ''' </summary>
    Private Sub AutoPicture_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles AutoPicture.MouseUp
        If tMyTimer.Enabled = False Then
            If SyvomexVersion = 1 Then
                AutoPicture.Image = My.Resources.ICONResource2._60x47_Auto
            Else
                AutoPicture.Image = My.Resources.ICONResource.auto_scan_start_move
            End If
        Else
            If SyvomexVersion = 1 Then
                AutoPicture.Image = My.Resources.ICONResource2._60x47_Stop
            Else
                AutoPicture.Image = My.Resources.ICONResource.auto_scan_stop_move
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same shutdown as ExitPicture_Click, ending the process after closing the form.
    ''' </summary>
    Private Sub ClosePicture_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ClosePicture.Click
        Me.Close()
        Me.Dispose()
        End
    End Sub

    ''' <summary>
    ''' ClosePicture uses 12x12 images in the version-1 set: C when pressed, B when hovered or
    ''' released, A at rest.
    ''' </summary>
    Private Sub ClosePicture_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles ClosePicture.MouseDown
        If SyvomexVersion = 1 Then
            ClosePicture.Image = My.Resources.ICONResource2._12x12_close_C
        Else
            ClosePicture.Image = My.Resources.ICONResource.windows_off_down
        End If
    End Sub

    Private Sub ClosePicture_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles ClosePicture.MouseEnter
        If SyvomexVersion = 1 Then
            ClosePicture.Image = My.Resources.ICONResource2._12x12_close_B
        Else
            ClosePicture.Image = My.Resources.ICONResource.windows_off_move
        End If
    End Sub

    Private Sub ClosePicture_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles ClosePicture.MouseLeave
        If SyvomexVersion = 1 Then
            ClosePicture.Image = My.Resources.ICONResource2._12x12_close_A
        Else
            ClosePicture.Image = My.Resources.ICONResource.windows_off_on
        End If
    End Sub

    Private Sub ClosePicture_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles ClosePicture.MouseUp
        If SyvomexVersion = 1 Then
            ClosePicture.Image = My.Resources.ICONResource2._12x12_close_B
        Else
            ClosePicture.Image = My.Resources.ICONResource.windows_off_move
        End If
    End Sub

    ''' <summary>
    ''' Dragging only starts with the left button while inprocess is True; the press position is
    ''' kept in lCurX and lCurY, and tTimer runs until Form1_MouseUp turns it and IsDragging off.
    ''' </summary>
    Private Sub Form1_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs)
        If inprocess = True And e.Button = Windows.Forms.MouseButtons.Left Then
            lCurX = e.X
            lCurY = e.Y
            IsDragging = True
            tTimer.Enabled = True
        End If
    End Sub

    Private Sub Form1_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs)
        IsDragging = False
        tTimer.Enabled = False
    End Sub

    ''' <summary>
    ''' Runs one status check by hand, only when there are rows and no other process holds
    ''' inprocess; a click while inprocess is True just clears the flag instead.
    ''' </summary>
    Private Sub GetPicture_Click(ByVal sender As Object, ByVal e As EventArgs) Handles GetPicture.Click
        Try
            If ServerDataGridView.Rows.Count > 0 Then
                If inprocess = False Then
                    ' Winsock is closed and disposed and Timer5 stopped before checking, so
                    ' CheckStatus runs without them.
                    Winsock.Close()
                    Winsock.Dispose()
                    Timer5.Enabled = False
                    ServerDataGridView.Enabled = False
                    GetPicture.Enabled = False
                    If SyvomexVersion = 1 Then
                        GetPicture.Image = My.Resources.ICONResource2._50x39_Get_Status
                    Else
                        GetPicture.Image = My.Resources.ICONResource.Get_on
                    End If
                    ' inprocess is True only for the length of the CheckStatus call, then reset
                    ' together with re-enabling the grid.
                    inprocess = True
                    GetPicture.Enabled = True
                    CheckStatus()
                    ServerDataGridView.Enabled = True
                    inprocess = False
                Else
                    inprocess = False
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub GetPicture_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles GetPicture.MouseDown
        Try
            If SyvomexVersion = 1 Then
                GetPicture.Image = My.Resources.ICONResource2._60x47_Get_Status_Yellow_line
            Else
                GetPicture.Image = My.Resources.ICONResource.Get_down
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub GetPicture_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles GetPicture.MouseEnter
        If SyvomexVersion = 1 Then
            GetPicture.Image = My.Resources.ICONResource2._60x47_Get_Status
        Else
            GetPicture.Image = My.Resources.ICONResource.Get_move
        End If
    End Sub

    Private Sub GetPicture_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles GetPicture.MouseLeave
        If SyvomexVersion = 1 Then
            GetPicture.Image = My.Resources.ICONResource2._50x39_Get_Status
        Else
            GetPicture.Image = My.Resources.ICONResource.Get_on
        End If
    End Sub

    Private Sub GetPicture_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles GetPicture.MouseUp
        If SyvomexVersion = 1 Then
            GetPicture.Image = My.Resources.ICONResource2._50x39_Get_Status
        Else
            GetPicture.Image = My.Resources.ICONResource.Get_on
        End If
    End Sub

    Private Sub ServerDataGridView_CellContentDoubleClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles ServerDataGridView.CellContentDoubleClick

    End Sub


    ''' <summary>
    ''' Cancels every row deletion the user starts in the grid, so rows can only be removed by code.
    ''' </summary>
    Private Sub UserDeletingRow(ByVal sender As Object, ByVal e As DataGridViewRowCancelEventArgs) Handles ServerDataGridView.UserDeletingRow
        e.Cancel = True
    End Sub

    Private Sub ServerDataGridView_CellMouseEnter1(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles ServerDataGridView.CellMouseEnter
        ServerDataGridView.Cursor = Cursors.Hand
    End Sub

    ''' <summary>
    ''' Commits any pending cell edit as soon as the mouse button is released, instead of waiting
    ''' for the cell to lose focus.
    ''' </summary>
    Private Sub ServerDataGridView_CellMouseUp1(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles ServerDataGridView.CellMouseUp
        ServerDataGridView.EndEdit()
    End Sub

    ''' <summary>
    ''' On a right-click over a cell, the cell is stored in the form field clickedCell so the
    ''' column's menu items can act on it; clicks on headers or empty space leave clickedCell
    ''' unchanged.
    ''' </summary>
    Private Sub ServerDataGridView_MouseDown1(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ServerDataGridView.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Dim hti As DataGridView.HitTestInfo = ServerDataGridView.HitTest(e.X, e.Y)
            If hti.Type = DataGridViewHitTestType.Cell Then
                clickedCell = ServerDataGridView.Rows(hti.RowIndex).Cells(hti.ColumnIndex)
                ' Mono's grid does not open a column's menu by itself.
                If clickedCell.OwningColumn.ContextMenuStrip IsNot Nothing Then clickedCell.OwningColumn.ContextMenuStrip.Show(ServerDataGridView, e.Location)
            End If
        End If
    End Sub

    Private Sub ServerDataGridView_CellContentClick_1(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles ServerDataGridView.CellContentClick
    End Sub

    ''' <summary>
    ''' Fires repeatedly while auto mode is on; each tick adds one, and when the counter reaches the
    ''' threshold it resets to zero and runs CheckStatus.
    ''' </summary>
    Private Sub tMyTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tMyTimer.Tick
        Try
            autoupdatecounter = autoupdatecounter + 1

            ' The threshold is recomputed on every tick from the current autochecktimer and row
            ' count, so changes to either take effect without restarting auto mode.
            If autoupdatecounter >= Val(autochecktimer) * ratio(ServerDataGridView.Rows.Count) * 20 Then

                autoupdatecounter = 0
                CheckStatus()
                ' TextBox10 counts completed automatic checks: Val reads the text as a number, and
                ' Str writes it back with a leading space for non-negative values, e.g. "5"
                ' becomes " 6".
                TextBox10.Text = Str(Val(TextBox10.Text) + 1)

            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Returns a multiplier that grows with the row count, so larger grids are checked less often:
    ''' roughly 1 + number / (18 × autochecktimer), truncated.
    ''' </summary>
    Public Function ratio(ByVal number As Integer)
        ' An empty grid gives 1, which keeps the threshold above zero when there are no rows.
        If number = 0 Then
            Return 1
        End If
        Dim ra As Integer
        ' Only autochecktimer values 1, 3, 5 and 10 set ra; the divisor is 18 times that value in
        ' each case. For any other value ra keeps its default of 0.
        Select Case autochecktimer
            Case 1
                ' Example: 40 rows gives 40 / 18 + 1 ≈ 3.22, and Int truncates it to 3, so with
                ' autochecktimer 1 the tick threshold is 1 × 3 × 20 = 60.
                ra = Int(number / 18 + 1)
            Case 3
                ra = Int(number / 54 + 1)
            Case 5
                ra = Int(number / 90 + 1)
            Case 10
                ra = Int(number / 180 + 1)
        End Select
        Return ra
    End Function

End Class
