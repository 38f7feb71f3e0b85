Public Class ServerForm

    ''' <summary>
    ''' The model ID whose projectors listen on port 9761. Rows with another model ID use 4660.
    ''' </summary>
    Public Set_Port As String = "2"
    ''' <summary>
    ''' The row being edited in EditSettingForm, with its values before the edit.
    ''' </summary>
    Public selectprojector As Integer
    Public oldipstr As String
    Public macstr As String
    Public idstr As String
    Public passwordstr As String
    Public oldgatewaystr As String
    Public oldMask As String

    Private Sub ServerForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        IDLabel.Text = Form1.rm.GetString("id")
        PasswordLabel.Text = Form1.rm.GetString("password")
        HookPictureButton(SearchPicture, My.Resources.ICONResource.searching_IP_move, My.Resources.ICONResource.searching_IP_down)
        HookPictureButton(SaveSettingPicture, My.Resources.ICONResource.save_move, My.Resources.ICONResource.save_down)
        HookPictureButton(CancelSavePicture, My.Resources.ICONResource.cancel_move, My.Resources.ICONResource.cancel_down)
        HookPictureButton(LoginPicture, My.Resources.ICONResource.login_move, My.Resources.ICONResource.login_down)
        HookPictureButton(CancelPicture, My.Resources.ICONResource.login_cancel_move, My.Resources.ICONResource.login_cancel_down)
        HookPictureButton(PictureBox1, My.Resources.ICONResource.windows_off_move, My.Resources.ICONResource.windows_off_down)
    End Sub

    ''' <summary>
    ''' Each time the window opens, the alarm limits start from the default settings and the
    ''' modules are searched anew.
    ''' </summary>
    Private Sub ServerForm_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        If Not Visible Then Exit Sub
        FilterTimerComboBox.SelectedIndex = Math.Max(0, FilterTimerComboBox.Items.IndexOf(Form1.filterdefault))
        LampTimerComboBox.SelectedIndex = Math.Max(0, LampTimerComboBox.Items.IndexOf(Form1.lampdefault))
        SearchModules()
    End Sub

    ''' <summary>
    ''' Lists every LAN module that answers: IP, host name, MAC, gateway, mask, DHCP and model ID.
    ''' A new search replaces the list.
    ''' </summary>
    Public Sub SearchModules()
        Cursor = Cursors.WaitCursor
        CancelSave()
        ModuleListView.Items.Clear()
        For Each answer As String In Atop.CFGAPI.SearchModules(1000)
            ModuleListView.Items.Add(New ListViewItem(answer.Split("@"c)))
        Next
        Cursor = Cursors.Default
    End Sub

    Private Sub ModuleListView_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ModuleListView.SelectedIndexChanged
        If ModuleListView.SelectedItems.Count = 0 Then Exit Sub
        Dim found As ListViewItem = ModuleListView.SelectedItems(0)
        IPTextBox.Text = found.SubItems(0).Text
        HostnameTextBox.Text = found.SubItems(1).Text
        MACTextBox.Text = found.SubItems(2).Text
        GatewayTextBox.Text = found.SubItems(3).Text
        MaskTextBox.Text = found.SubItems(4).Text
    End Sub

    ''' <summary>
    ''' Adds the chosen module to the projector list, filling the row as LoadFile does. Nothing is
    ''' added while no module is chosen.
    ''' </summary>
    Public Sub SaveProjector()
        If ModuleListView.SelectedItems.Count = 0 Then Exit Sub
        Dim found As ListViewItem = ModuleListView.SelectedItems(0)
        With Form1.ServerDataGridView
            Dim row As Integer = .Rows.Add()
            .Item("Column1", row).Value = monitorflag.Checked
            .Item("Column2", row).Value = GroupNameTextBox.Text
            .Item("Column3", row).Value = IPTextBox.Text
            .Item("Column4", row).Value = HostnameTextBox.Text
            .Item("Column5", row).Value = MACTextBox.Text
            .Item("Column6", row).Value = GatewayTextBox.Text
            .Item("Column7", row).Value = MaskTextBox.Text
            .Item("Column8", row).Value = FilterTimerComboBox.SelectedItem.ToString
            .Item("Column15", row).Value = LampTimerComboBox.SelectedItem.ToString
            .Item("Column16", row).Value = found.SubItems(5).Text
            .Item("Column17", row).Value = found.SubItems(6).Text
            .Item("Column9", row).Value = Form1.WhiteBMP
            .Item("Column12", row).Value = Form1.WhiteBMP
            .Item("Column14", row).Value = Form1.WhiteBMP
            .Item("Column13", row).Value = Form1.WhiteBMP
        End With
    End Sub

    ''' <summary>
    ''' Drops the chosen module and what was typed for it.
    ''' </summary>
    Public Sub CancelSave()
        ModuleListView.SelectedItems.Clear()
        For Each field As TextBox In New TextBox() {GroupNameTextBox, IPTextBox, HostnameTextBox, MACTextBox, GatewayTextBox, MaskTextBox}
            field.Text = ""
        Next
    End Sub

    Private Sub SearchPicture_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SearchPicture.Click
        SearchModules()
    End Sub

    Private Sub SaveSettingPicture_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SaveSettingPicture.Click
        SaveProjector()
    End Sub

    Private Sub CancelSavePicture_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CancelSavePicture.Click
        CancelSave()
    End Sub

    Private Sub LoginPicture_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LoginPicture.Click
        idstr = IDTextBox.Text
        passwordstr = PasswordTextBox.Text
    End Sub

    Private Sub CancelPicture_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CancelPicture.Click
        IDTextBox.Text = idstr
        PasswordTextBox.Text = passwordstr
    End Sub

    Private Sub PictureBox1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The main window was hidden while this one was open.
    ''' </summary>
    Private Sub ServerForm_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles Me.FormClosed
        Form1.Show()
    End Sub
End Class
