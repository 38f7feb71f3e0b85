''' <summary>
''' Edits one projector row of Form1.ServerDataGridView. Before showing the dialog, the caller fills
''' the fields and sets ServerForm.selectprojector and the old IP, gateway and mask values. Load
''' only sets localized labels, tooltips and button images. Saving writes every field back to that
''' row and resets the LAN module when the address, mask, gateway or hostname changed. Cancel and
''' close write nothing.
''' </summary>
Public Class EditSettingForm

    Private Sub EditSettingForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        GroupnameLabel.Text = Form1.rm.GetString("groupneme")
        IPLabel.Text = Form1.rm.GetString("ip")
        HostnameLabel.Text = Form1.rm.GetString("hostname")
        MACLabel.Text = Form1.rm.GetString("mac")
        gatewayLabel.Text = Form1.rm.GetString("gateway")
        MaskLabel.Text = Form1.rm.GetString("mask")
        FiltertimerLabel.Text = Form1.rm.GetString("filteralarm")
        LamptimerLabel.Text = Form1.rm.GetString("lampalarm")
        DHCPflag.Text = Form1.rm.GetString("dhcp")
        monitorflag.Text = Form1.rm.GetString("monitor")
        newtooltip.SetToolTip(SaveSettingPicture, Form1.rm.GetString("saveyes"))
        newtooltip.SetToolTip(CancelSavePicture, Form1.rm.GetString("saveno"))
        newtooltip.SetToolTip(closePicture, Form1.rm.GetString("close"))
        HookPictureButton(SaveSettingPicture, My.Resources.ICONResource.save_move, My.Resources.ICONResource.save_down)
        HookPictureButton(CancelSavePicture, My.Resources.ICONResource.cancel_move, My.Resources.ICONResource.cancel_down)
        HookPictureButton(closePicture, My.Resources.ICONResource.windows_off_move, My.Resources.ICONResource.windows_off_down)
    End Sub

    ''' <summary>
    ''' With DHCP on, the module gets its address by itself, so the address fields are locked.
    ''' </summary>
    Private Sub DHCPflag_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DHCPflag.CheckedChanged
        IPText.Enabled = Not DHCPflag.Checked
        MaskText.Enabled = Not DHCPflag.Checked
        GatewayText.Enabled = Not DHCPflag.Checked
    End Sub

    ''' <summary>
    ''' Writes the dialog's values into row ServerForm.selectprojector, then pushes the network
    ''' values to the LAN module when any of them changed.
    ''' </summary>
    Public Sub SaveSetting()
        Dim row As Integer = ServerForm.selectprojector
        With Form1.ServerDataGridView
            ' The hostname is read before Column4 is overwritten, because the change test below
            ' needs the old value. IP, gateway and mask are compared with the copies kept in
            ' ServerForm instead.
            Dim oldhostname As String = .Item("Column4", row).Value
            ' Column1 gets a Boolean, which the menu handler reads back as "True" alongside "ON".
            .Item("Column1", row).Value = monitorflag.Checked
            .Item("Column2", row).Value = GroupNameTextBox.Text
            .Item("Column3", row).Value = IPText.Text
            .Item("Column4", row).Value = newhostname.Text
            .Item("Column6", row).Value = GatewayText.Text
            .Item("Column7", row).Value = MaskText.Text
            ' Both combos need a selection here, because ToString on a Nothing SelectedItem
            ' throws.
            .Item("Column8", row).Value = FilterTimerComboBox.SelectedItem.ToString
            .Item("Column15", row).Value = LampTimerComboBox.SelectedItem.ToString
            .Item("Column16", row).Value = If(DHCPflag.Checked, "ON", "OFF")
            ' Or evaluates every comparison. A single difference, for example only the hostname,
            ' is enough to reset the module, and the row already holds the new values when the
            ' reset is called.
            If IPText.Text <> ServerForm.oldipstr Or GatewayText.Text <> ServerForm.oldgatewaystr Or MaskText.Text <> ServerForm.oldMask Or newhostname.Text <> oldhostname Then
                Form1.ResetLANModule(row)
            End If
        End With
    End Sub

    Private Sub SaveSettingPicture_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SaveSettingPicture.Click
        SaveSetting()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Neither button writes back, so the grid row keeps its earlier values.
    ''' </summary>
    Private Sub CancelSavePicture_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CancelSavePicture.Click, closePicture.Click
        Me.Close()
    End Sub
End Class
