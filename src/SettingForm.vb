''' <summary>
''' A borderless settings dialog. On load it fills its combo boxes and check boxes from shared
''' values on Form1. On save it writes them back to Form1's fields and to an INI file, then copies
''' the chosen filter and lamp hours into every row of Form1's grid. Load runs languageset,
''' TooltipSetupInitial and initialsetting, in that order. Save runs Savesetting,
''' UpdateLampFilterTimer and Close, in that order. With no standard title bar, hit-test messages go
''' to a helper, and dragging the form body moves the window: a timer repositions it from the live
''' cursor position.
''' </summary>
Public Class SettingForm

    ''' <summary>
    ''' Rectangle handed to the hit-test helper with each WM_NCHITTEST message.
    ''' </summary>
    Private rcCaption As Rectangle

    Protected Overrides Sub WndProc(ByRef m As Message)
        Const WM_NCHITTEST As Int32 = &H84

        ' Hit-test messages go only to the helper, which gets m by reference, and skip the base
        ' handler. Every other message takes the normal path.
        If m.Msg = WM_NCHITTEST Then
            ApiHitTestHandling.FakeCaptionForCaptionlessWindow(Me, m, rcCaption)
        Else
            MyBase.WndProc(m)
        End If
    End Sub

    Private Sub SettingForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Text and tooltips are assigned first, then tooltip timing, then control values taken
        ' from Form1.
        languageset()
        TooltipSetupInitial()
        initialsetting()
    End Sub
    Public Sub TooltipSetupInitial()

        newtooltip.ToolTipTitle = "  "
        ' The tooltip shows at once on hover and hides after 3000 ms. ShowAlways lets it appear
        ' while the form is inactive.
        newtooltip.AutoPopDelay = 3000
        newtooltip.InitialDelay = 0
        newtooltip.ReshowDelay = 0
        newtooltip.ShowAlways = True


    End Sub
    Public Sub languageset()
        ' Every caption comes from the resource manager on Form1, so the displayed language
        ' follows whatever rm was loaded with.
        defaultGroup.Text = Form1.rm.GetString("defaultsetting")
        lampalarmLabel.Text = Form1.rm.GetString("lampalarm")
        filteralarmLabel.Text = Form1.rm.GetString("filteralarm")
        autotimerLabel.Text = Form1.rm.GetString("autotimer")
        MessageGroup.Text = Form1.rm.GetString("messagecheck")

        LampCheckBox.Text = Form1.rm.GetString("lampalarmcheck")
        ' This caption joins two resource strings with " / ", e.g. "<systemstatus> / <temp>".
        AlarmBox.Text = Form1.rm.GetString("systemstatus") + " / " + Form1.rm.GetString("temp")
        FilterCheckBox.Text = Form1.rm.GetString("filteralarmcheck")
        SourceCheckBox.Text = Form1.rm.GetString("source")

        newtooltip.SetToolTip(SaveSettingPicture, Form1.rm.GetString("saveyes"))
        newtooltip.SetToolTip(CancelSavePicture, Form1.rm.GetString("saveno"))
        newtooltip.SetToolTip(closePicture, Form1.rm.GetString("close"))

    End Sub
    ''' <summary>
    ''' Maps Form1's stored strings to list positions, the inverse of Savesetting. A value not in a
    ''' case list leaves that combo's SelectedIndex as it already was.
    ''' </summary>
    Public Sub initialsetting()
        Select Case Form1.autochecktimer
            Case "1"
                CheckComboBox.SelectedIndex = 0
            Case "3"
                CheckComboBox.SelectedIndex = 1
            Case "5"
                CheckComboBox.SelectedIndex = 2
            Case "10"
                CheckComboBox.SelectedIndex = 3
        End Select
        Select Case Form1.filterdefault
            ' For example, filterdefault "800" selects index 2. The order of these cases must
            ' match the item order in FilterTimerComboBox.
            Case "300"
                FilterTimerComboBox.SelectedIndex = 0
            Case "500"
                FilterTimerComboBox.SelectedIndex = 1
            Case "800"
                FilterTimerComboBox.SelectedIndex = 2
            Case "1000"
                FilterTimerComboBox.SelectedIndex = 3
            Case "1500"
                FilterTimerComboBox.SelectedIndex = 4

        End Select
        Select Case Form1.lampdefault
            ' Lamp hours have only three choices: "1000", "1500" and "2000" map to indexes 0 to 2.
            Case "1000"
                LampTimerComboBox.SelectedIndex = 0
            Case "1500"
                LampTimerComboBox.SelectedIndex = 1
            Case "2000"
                LampTimerComboBox.SelectedIndex = 2
        End Select

        ' Only the exact string "1" checks a box. Any other value, including "0", unchecks it.
        If Form1.alarmcheck = "1" Then
            AlarmBox.Checked = True
        Else
            AlarmBox.Checked = False
        End If
        If Form1.sourcecheck = "1" Then
            SourceCheckBox.Checked = True
        Else
            SourceCheckBox.Checked = False
        End If
        If Form1.filtercheck = "1" Then
            FilterCheckBox.Checked = True
        Else
            FilterCheckBox.Checked = False
        End If
        If Form1.lampcheck = "1" Then
            LampCheckBox.Checked = True
        Else
            LampCheckBox.Checked = False
        End If
    End Sub
    ''' <summary>
    ''' For each setting, the Form1 field is updated first, then written under the [defaults]
    ''' section. If a combo has no selection (index -1), no case matches: the Form1 field keeps its
    ''' old value, and that old value is written again.
    ''' </summary>
    Public Sub Savesetting()
        ' Write paths
        Dim mypath As String

        ' The INI file sits in the application's own directory, named defaultsetting.ini.
        mypath = My.Application.Info.DirectoryPath & "\" & "defaultsetting.ini"
        Select Case FilterTimerComboBox.SelectedIndex
            Case 0
                Form1.filterdefault = "300"
            Case 1
                Form1.filterdefault = "500"
            Case 2
                Form1.filterdefault = "800"
            Case 3
                Form1.filterdefault = "1000"
            Case 4
                Form1.filterdefault = "1500"
        End Select
        ' Key names differ from the Form1 field names. For example, filterdefault is stored under
        ' "filteralarm".
        WritePrivateProfileString("defaults", "filteralarm", Form1.filterdefault, mypath)

        Select Case LampTimerComboBox.SelectedIndex
            Case 0
                Form1.lampdefault = "1000"
            Case 1
                Form1.lampdefault = "1500"
            Case 2
                Form1.lampdefault = "2000"

        End Select
        WritePrivateProfileString("defaults", "lampalarm", Form1.lampdefault, mypath)

        ' Check boxes are stored as "1" or "0", the form initialsetting reads back.
        If AlarmBox.Checked = True Then
            Form1.alarmcheck = "1"
        Else
            Form1.alarmcheck = "0"
        End If
        WritePrivateProfileString("defaults", "alarmcheck", Form1.alarmcheck, mypath)

        If SourceCheckBox.Checked = True Then
            Form1.sourcecheck = "1"
        Else
            Form1.sourcecheck = "0"
        End If
        WritePrivateProfileString("defaults", "sourcecheck", Form1.sourcecheck, mypath)

        If FilterCheckBox.Checked = True Then
            Form1.filtercheck = "1"
        Else
            Form1.filtercheck = "0"
        End If
        WritePrivateProfileString("defaults", "filtercheck", Form1.filtercheck, mypath)

        If LampCheckBox.Checked = True Then
            Form1.lampcheck = "1"
        Else
            Form1.lampcheck = "0"
        End If
        WritePrivateProfileString("defaults", "lampcheck", Form1.lampcheck, mypath)

        ' For example, index 1 stores "3". The Form1 field autochecktimer is saved under the key
        ' "checktimer".
        Select Case CheckComboBox.SelectedIndex
            Case 0
                Form1.autochecktimer = "1"
            Case 1
                Form1.autochecktimer = "3"
            Case 2
                Form1.autochecktimer = "5"
            Case 3
                Form1.autochecktimer = "10"
        End Select
        WritePrivateProfileString("defaults", "checktimer", Form1.autochecktimer, mypath)
    End Sub

    Private Sub SaveSettingPicture_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SaveSettingPicture.MouseDown
        ' Each image button swaps pictures by mouse state. Press shows the down image, enter and
        ' release show the hover image, and leave restores the normal image.
        SaveSettingPicture.Image = Global.TalsaRel.My.Resources.ICONResource.save_down
    End Sub

    Private Sub SaveSettingPicture_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles SaveSettingPicture.MouseEnter
        SaveSettingPicture.Image = Global.TalsaRel.My.Resources.ICONResource.save_move
    End Sub

    Private Sub SaveSettingPicture_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles SaveSettingPicture.MouseLeave
        SaveSettingPicture.Image = Global.TalsaRel.My.Resources.ICONResource.save_on
    End Sub

    Private Sub SaveSettingPicture_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SaveSettingPicture.MouseUp
        SaveSettingPicture.Image = Global.TalsaRel.My.Resources.ICONResource.save_move
    End Sub

    Private Sub CancelSavePicture_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles CancelSavePicture.MouseDown
        ' Same press, hover and normal image cycle as the save button.
        CancelSavePicture.Image = Global.TalsaRel.My.Resources.ICONResource.cancel_down
    End Sub

    Private Sub CancelSavePicture_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles CancelSavePicture.MouseEnter
        CancelSavePicture.Image = Global.TalsaRel.My.Resources.ICONResource.cancel_move
    End Sub

    Private Sub CancelSavePicture_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles CancelSavePicture.MouseLeave
        CancelSavePicture.Image = Global.TalsaRel.My.Resources.ICONResource.cancel_on
    End Sub

    Private Sub CancelSavePicture_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles CancelSavePicture.MouseUp
        CancelSavePicture.Image = Global.TalsaRel.My.Resources.ICONResource.cancel_move

    End Sub
    Private Sub SaveSettingPicture_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SaveSettingPicture.Click
        ' Savesetting runs first so Form1's fields and the INI file hold the new values before the
        ' grid rows are updated and the form closes.
        Savesetting()
        UpdateLampFilterTimer()
        Me.Close()
    End Sub
    ''' <summary>
    ''' Copies the chosen thresholds into every device row, overwriting whatever each row held.
    ''' Column8 gets the filter hours and Column15 the lamp hours, as the item text, for example
    ''' "800". A combo box with no selection leaves its column as it was.
    ''' </summary>
    Public Sub UpdateLampFilterTimer()
        ' With no rows there is nothing to stamp, so the method returns early.
        If Form1.ServerDataGridView.Rows.Count <= 0 Then
            Exit Sub
        End If
        Dim rowIndex As Integer
        For rowIndex = 0 To Form1.ServerDataGridView.Rows.Count - 1
            If FilterTimerComboBox.SelectedItem IsNot Nothing Then Form1.ServerDataGridView.Item("Column8", rowIndex).Value = FilterTimerComboBox.SelectedItem.ToString
            If LampTimerComboBox.SelectedItem IsNot Nothing Then Form1.ServerDataGridView.Item("Column15", rowIndex).Value = LampTimerComboBox.SelectedItem.ToString
        Next
    End Sub


    Private Sub CancelSavePicture_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CancelSavePicture.Click
        ' Closes without touching Form1's fields or the INI file, since only Savesetting writes
        ' them.
        Me.Close()
    End Sub


    Private Sub closePicture_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles closePicture.Click
        ' The close button behaves like cancel: nothing is saved.
        Me.Close()
    End Sub

    Private Sub closePicture_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles closePicture.MouseDown
        ' Close-button images follow the same down, hover and normal cycle.
        closePicture.Image = Global.TalsaRel.My.Resources.ICONResource.windows_off_down
    End Sub

    Private Sub closePicture_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles closePicture.MouseEnter
        closePicture.Image = Global.TalsaRel.My.Resources.ICONResource.windows_off_move
    End Sub

    Private Sub closePicture_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles closePicture.MouseLeave
        closePicture.Image = Global.TalsaRel.My.Resources.ICONResource.windows_off_on
    End Sub

    Private Sub closePicture_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles closePicture.MouseUp
        closePicture.Image = Global.TalsaRel.My.Resources.ICONResource.windows_off_move
    End Sub

    ''' <summary>
    ''' Cursor offset inside the form at mouse-down. Each tick subtracts it from the screen cursor
    ''' position so the grab point stays under the pointer.
    ''' </summary>
    Dim lCurX As Long
    Dim lCurY As Long
    Dim IsDragging As Boolean
    ''' <summary>
    ''' A WinForms Timer raises Tick on the UI thread, so moving the form there needs no marshaling.
    ''' </summary>
    Dim WithEvents tTimer As New System.Windows.Forms.Timer
    Dim newtooltip As New MyTooltip
    Private Sub SettingForm_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown
        ' e.X and e.Y are client coordinates, so they give the grab point relative to the form.
        lCurX = e.X
        lCurY = e.Y
        IsDragging = True
        tTimer.Enabled = True
    End Sub

    Private Sub SettingForm_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove
        ' Moving with no button held disables the timer. The next mouse-down enables it again.
        If e.Button = Windows.Forms.MouseButtons.None Then tTimer.Enabled = False
    End Sub

    Private Sub SettingForm_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseUp
        ' Clearing the flag and the timer together ends the drag. A tick already queued still
        ' finds IsDragging False and stops.
        IsDragging = False
        tTimer.Enabled = False
    End Sub

    Private Sub tTimer_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tTimer.Tick
        If IsDragging Then
            ' Example: grabbed at (40, 10) with the cursor at screen (500, 300), the form moves to
            ' (460, 290).
            Me.SetDesktopLocation(System.Windows.Forms.Cursor.Position.X - lCurX, System.Windows.Forms.Cursor.Position.Y - lCurY)
        Else
            tTimer.Enabled = False
        End If
    End Sub


End Class
