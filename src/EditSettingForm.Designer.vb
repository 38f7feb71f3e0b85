<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EditSettingForm
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.newtooltip = New MyTooltip(Me.components)
        Me.GroupnameLabel = New System.Windows.Forms.Label
        Me.IPLabel = New System.Windows.Forms.Label
        Me.HostnameLabel = New System.Windows.Forms.Label
        Me.MACLabel = New System.Windows.Forms.Label
        Me.gatewayLabel = New System.Windows.Forms.Label
        Me.MaskLabel = New System.Windows.Forms.Label
        Me.FiltertimerLabel = New System.Windows.Forms.Label
        Me.LamptimerLabel = New System.Windows.Forms.Label
        Me.GroupNameTextBox = New System.Windows.Forms.TextBox
        Me.IPText = New System.Windows.Forms.TextBox
        Me.newhostname = New System.Windows.Forms.TextBox
        Me.macnumber = New System.Windows.Forms.TextBox
        Me.GatewayText = New System.Windows.Forms.TextBox
        Me.MaskText = New System.Windows.Forms.TextBox
        Me.FilterTimerComboBox = New System.Windows.Forms.ComboBox
        Me.LampTimerComboBox = New System.Windows.Forms.ComboBox
        Me.DHCPflag = New System.Windows.Forms.CheckBox
        Me.monitorflag = New System.Windows.Forms.CheckBox
        Me.SaveSettingPicture = New System.Windows.Forms.PictureBox
        Me.CancelSavePicture = New System.Windows.Forms.PictureBox
        Me.closePicture = New System.Windows.Forms.PictureBox
        Me.SuspendLayout()
        '
        'Labels and fields, one row each
        '
        Dim labels() As System.Windows.Forms.Label = {Me.GroupnameLabel, Me.IPLabel, Me.HostnameLabel, Me.MACLabel, Me.gatewayLabel, Me.MaskLabel, Me.FiltertimerLabel, Me.LamptimerLabel}
        Dim fields() As System.Windows.Forms.Control = {Me.GroupNameTextBox, Me.IPText, Me.newhostname, Me.macnumber, Me.GatewayText, Me.MaskText, Me.FilterTimerComboBox, Me.LampTimerComboBox}
        For i As Integer = 0 To labels.Length - 1
            labels(i).AutoSize = True
            labels(i).Location = New System.Drawing.Point(10, 33 + 27 * i)
            fields(i).Location = New System.Drawing.Point(180, 30 + 27 * i)
            fields(i).Size = New System.Drawing.Size(150, 21)
        Next
        Me.GroupNameTextBox.Name = "GroupNameTextBox"
        Me.IPText.Name = "IPText"
        Me.newhostname.Name = "newhostname"
        Me.macnumber.Name = "macnumber"
        Me.macnumber.ReadOnly = True
        Me.GatewayText.Name = "GatewayText"
        Me.MaskText.Name = "MaskText"
        Me.FilterTimerComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.FilterTimerComboBox.Items.AddRange(New Object() {"300", "500", "800", "1000", "1500"})
        Me.FilterTimerComboBox.Name = "FilterTimerComboBox"
        Me.FilterTimerComboBox.SelectedIndex = 0
        Me.LampTimerComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.LampTimerComboBox.Items.AddRange(New Object() {"1000", "1500", "2000"})
        Me.LampTimerComboBox.Name = "LampTimerComboBox"
        Me.LampTimerComboBox.SelectedIndex = 0
        '
        'DHCPflag, monitorflag
        '
        Me.DHCPflag.AutoSize = True
        Me.DHCPflag.Location = New System.Drawing.Point(12, 250)
        Me.DHCPflag.Name = "DHCPflag"
        Me.DHCPflag.Text = "DHCP"
        Me.monitorflag.AutoSize = True
        Me.monitorflag.Location = New System.Drawing.Point(120, 250)
        Me.monitorflag.Name = "monitorflag"
        Me.monitorflag.Text = "Monitor"
        '
        'SaveSettingPicture, CancelSavePicture, closePicture
        '
        Me.SaveSettingPicture.Image = Global.TalsaRel.My.Resources.ICONResource.save_on
        Me.SaveSettingPicture.Location = New System.Drawing.Point(204, 275)
        Me.SaveSettingPicture.Name = "SaveSettingPicture"
        Me.SaveSettingPicture.Size = New System.Drawing.Size(60, 47)
        Me.SaveSettingPicture.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.CancelSavePicture.Image = Global.TalsaRel.My.Resources.ICONResource.cancel_on
        Me.CancelSavePicture.Location = New System.Drawing.Point(270, 275)
        Me.CancelSavePicture.Name = "CancelSavePicture"
        Me.CancelSavePicture.Size = New System.Drawing.Size(60, 47)
        Me.CancelSavePicture.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.closePicture.Image = Global.TalsaRel.My.Resources.ICONResource.windows_off_on
        Me.closePicture.Location = New System.Drawing.Point(318, 6)
        Me.closePicture.Name = "closePicture"
        Me.closePicture.Size = New System.Drawing.Size(14, 14)
        Me.closePicture.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'EditSettingForm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.MidnightBlue
        Me.ForeColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(340, 330)
        Me.Controls.AddRange(labels)
        Me.Controls.AddRange(fields)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.DHCPflag, Me.monitorflag, Me.SaveSettingPicture, Me.CancelSavePicture, Me.closePicture})
        Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.ControlBox = False
        Me.Name = "EditSettingForm"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Projector Setting"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupnameLabel As System.Windows.Forms.Label
    Friend WithEvents IPLabel As System.Windows.Forms.Label
    Friend WithEvents HostnameLabel As System.Windows.Forms.Label
    Friend WithEvents MACLabel As System.Windows.Forms.Label
    Friend WithEvents gatewayLabel As System.Windows.Forms.Label
    Friend WithEvents MaskLabel As System.Windows.Forms.Label
    Friend WithEvents FiltertimerLabel As System.Windows.Forms.Label
    Friend WithEvents LamptimerLabel As System.Windows.Forms.Label
    Friend WithEvents GroupNameTextBox As System.Windows.Forms.TextBox
    Friend WithEvents IPText As System.Windows.Forms.TextBox
    Friend WithEvents newhostname As System.Windows.Forms.TextBox
    Friend WithEvents macnumber As System.Windows.Forms.TextBox
    Friend WithEvents GatewayText As System.Windows.Forms.TextBox
    Friend WithEvents MaskText As System.Windows.Forms.TextBox
    Friend WithEvents FilterTimerComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents LampTimerComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents DHCPflag As System.Windows.Forms.CheckBox
    Friend WithEvents monitorflag As System.Windows.Forms.CheckBox
    Friend WithEvents SaveSettingPicture As System.Windows.Forms.PictureBox
    Friend WithEvents CancelSavePicture As System.Windows.Forms.PictureBox
    Friend WithEvents closePicture As System.Windows.Forms.PictureBox
    Friend newtooltip As MyTooltip
End Class
