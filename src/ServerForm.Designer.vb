<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ServerForm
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
        Me.ModuleListView = New System.Windows.Forms.ListView
        Me.GroupnameLabel = New System.Windows.Forms.Label
        Me.IPLabel = New System.Windows.Forms.Label
        Me.HostnameLabel = New System.Windows.Forms.Label
        Me.MACLabel = New System.Windows.Forms.Label
        Me.gatewayLabel = New System.Windows.Forms.Label
        Me.MaskLabel = New System.Windows.Forms.Label
        Me.FiltertimerLabel = New System.Windows.Forms.Label
        Me.LamptimerLabel = New System.Windows.Forms.Label
        Me.IDLabel = New System.Windows.Forms.Label
        Me.PasswordLabel = New System.Windows.Forms.Label
        Me.GroupNameTextBox = New System.Windows.Forms.TextBox
        Me.IPTextBox = New System.Windows.Forms.TextBox
        Me.HostnameTextBox = New System.Windows.Forms.TextBox
        Me.MACTextBox = New System.Windows.Forms.TextBox
        Me.GatewayTextBox = New System.Windows.Forms.TextBox
        Me.MaskTextBox = New System.Windows.Forms.TextBox
        Me.IDTextBox = New System.Windows.Forms.TextBox
        Me.PasswordTextBox = New System.Windows.Forms.TextBox
        Me.FilterTimerComboBox = New System.Windows.Forms.ComboBox
        Me.LampTimerComboBox = New System.Windows.Forms.ComboBox
        Me.monitorflag = New System.Windows.Forms.CheckBox
        Me.SearchPicture = New System.Windows.Forms.PictureBox
        Me.SaveSettingPicture = New System.Windows.Forms.PictureBox
        Me.CancelSavePicture = New System.Windows.Forms.PictureBox
        Me.LoginPicture = New System.Windows.Forms.PictureBox
        Me.CancelPicture = New System.Windows.Forms.PictureBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.SuspendLayout()
        '
        'ModuleListView
        '
        Me.ModuleListView.Columns.Add("IP", 100)
        Me.ModuleListView.Columns.Add("Host Name", 110)
        Me.ModuleListView.Columns.Add("MAC", 120)
        Me.ModuleListView.Columns.Add("Gateway", 90)
        Me.ModuleListView.Columns.Add("Mask", 90)
        Me.ModuleListView.Columns.Add("DHCP", 45)
        Me.ModuleListView.Columns.Add("Model ID", 60)
        Me.ModuleListView.FullRowSelect = True
        Me.ModuleListView.HideSelection = False
        Me.ModuleListView.MultiSelect = False
        Me.ModuleListView.View = System.Windows.Forms.View.Details
        Me.ModuleListView.Location = New System.Drawing.Point(8, 28)
        Me.ModuleListView.Name = "ModuleListView"
        Me.ModuleListView.Size = New System.Drawing.Size(624, 150)
        '
        'Labels and fields
        '
        Dim labels() As System.Windows.Forms.Label = {Me.GroupnameLabel, Me.IPLabel, Me.HostnameLabel, Me.MACLabel, Me.gatewayLabel, Me.MaskLabel}
        Dim fields() As System.Windows.Forms.TextBox = {Me.GroupNameTextBox, Me.IPTextBox, Me.HostnameTextBox, Me.MACTextBox, Me.GatewayTextBox, Me.MaskTextBox}
        For i As Integer = 0 To labels.Length - 1
            labels(i).AutoSize = True
            labels(i).Location = New System.Drawing.Point(8, 193 + 26 * i)
            fields(i).Location = New System.Drawing.Point(150, 190 + 26 * i)
            fields(i).Size = New System.Drawing.Size(150, 21)
            fields(i).ReadOnly = i > 0
        Next
        Me.GroupnameLabel.Text = "Group Name"
        Me.IPLabel.Text = "IP"
        Me.HostnameLabel.Text = "Host Name"
        Me.MACLabel.Text = "MAC"
        Me.gatewayLabel.Text = "Gateway"
        Me.MaskLabel.Text = "Subnet Mask"
        '
        'FiltertimerLabel, FilterTimerComboBox
        '
        Me.FiltertimerLabel.AutoSize = True
        Me.FiltertimerLabel.Location = New System.Drawing.Point(320, 193)
        Me.FiltertimerLabel.Text = "Filter Alarm Timer(Hours)"
        Me.FilterTimerComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.FilterTimerComboBox.Items.AddRange(New Object() {"300", "500", "800", "1000", "1500"})
        Me.FilterTimerComboBox.Location = New System.Drawing.Point(322, 210)
        Me.FilterTimerComboBox.Name = "FilterTimerComboBox"
        Me.FilterTimerComboBox.Size = New System.Drawing.Size(85, 21)
        '
        'LamptimerLabel, LampTimerComboBox
        '
        Me.LamptimerLabel.AutoSize = True
        Me.LamptimerLabel.Location = New System.Drawing.Point(320, 238)
        Me.LamptimerLabel.Text = "Lamp Alarm Timer (Hours)"
        Me.LampTimerComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.LampTimerComboBox.Items.AddRange(New Object() {"1000", "1500", "2000"})
        Me.LampTimerComboBox.Location = New System.Drawing.Point(322, 255)
        Me.LampTimerComboBox.Name = "LampTimerComboBox"
        Me.LampTimerComboBox.Size = New System.Drawing.Size(85, 21)
        '
        'monitorflag
        '
        Me.monitorflag.AutoSize = True
        Me.monitorflag.Checked = True
        Me.monitorflag.Location = New System.Drawing.Point(322, 285)
        Me.monitorflag.Name = "monitorflag"
        Me.monitorflag.Text = "Monitor"
        '
        'Login: IDLabel, IDTextBox, PasswordLabel, PasswordTextBox
        '
        Me.IDLabel.AutoSize = True
        Me.IDLabel.Location = New System.Drawing.Point(320, 315)
        Me.IDTextBox.Location = New System.Drawing.Point(400, 312)
        Me.IDTextBox.Name = "IDTextBox"
        Me.IDTextBox.Size = New System.Drawing.Size(100, 21)
        Me.PasswordLabel.AutoSize = True
        Me.PasswordLabel.Location = New System.Drawing.Point(320, 341)
        Me.PasswordTextBox.Location = New System.Drawing.Point(400, 338)
        Me.PasswordTextBox.Name = "PasswordTextBox"
        Me.PasswordTextBox.PasswordChar = "*"c
        Me.PasswordTextBox.Size = New System.Drawing.Size(100, 21)
        '
        'Pictures
        '
        Dim pictures() As System.Windows.Forms.PictureBox = {Me.LoginPicture, Me.CancelPicture, Me.SearchPicture, Me.SaveSettingPicture, Me.CancelSavePicture}
        Dim left() As Integer = {510, 572, 8, 510, 572}
        For i As Integer = 0 To pictures.Length - 1
            pictures(i).Location = New System.Drawing.Point(left(i), If(i < 2, 305, 365))
            pictures(i).Size = New System.Drawing.Size(60, 47)
            pictures(i).SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Next
        Me.LoginPicture.Image = Global.TalsaRel.My.Resources.ICONResource.login_on
        Me.CancelPicture.Image = Global.TalsaRel.My.Resources.ICONResource.login_cancel_on
        Me.SearchPicture.Image = Global.TalsaRel.My.Resources.ICONResource.searching_IP_on
        Me.SaveSettingPicture.Image = Global.TalsaRel.My.Resources.ICONResource.save_on
        Me.CancelSavePicture.Image = Global.TalsaRel.My.Resources.ICONResource.cancel_on
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = Global.TalsaRel.My.Resources.ICONResource.windows_off_on
        Me.PictureBox1.Location = New System.Drawing.Point(618, 6)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(14, 14)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'ServerForm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.MidnightBlue
        Me.ForeColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(640, 420)
        Me.Controls.Add(Me.ModuleListView)
        Me.Controls.AddRange(labels)
        Me.Controls.AddRange(fields)
        Me.Controls.AddRange(pictures)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.FiltertimerLabel, Me.FilterTimerComboBox, Me.LamptimerLabel, Me.LampTimerComboBox, Me.monitorflag, Me.IDLabel, Me.IDTextBox, Me.PasswordLabel, Me.PasswordTextBox, Me.PictureBox1})
        Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.ControlBox = False
        Me.Name = "ServerForm"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Search IP"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ModuleListView As System.Windows.Forms.ListView
    Friend WithEvents GroupnameLabel As System.Windows.Forms.Label
    Friend WithEvents IPLabel As System.Windows.Forms.Label
    Friend WithEvents HostnameLabel As System.Windows.Forms.Label
    Friend WithEvents MACLabel As System.Windows.Forms.Label
    Friend WithEvents gatewayLabel As System.Windows.Forms.Label
    Friend WithEvents MaskLabel As System.Windows.Forms.Label
    Friend WithEvents FiltertimerLabel As System.Windows.Forms.Label
    Friend WithEvents LamptimerLabel As System.Windows.Forms.Label
    Friend WithEvents IDLabel As System.Windows.Forms.Label
    Friend WithEvents PasswordLabel As System.Windows.Forms.Label
    Friend WithEvents GroupNameTextBox As System.Windows.Forms.TextBox
    Friend WithEvents IPTextBox As System.Windows.Forms.TextBox
    Friend WithEvents HostnameTextBox As System.Windows.Forms.TextBox
    Friend WithEvents MACTextBox As System.Windows.Forms.TextBox
    Friend WithEvents GatewayTextBox As System.Windows.Forms.TextBox
    Friend WithEvents MaskTextBox As System.Windows.Forms.TextBox
    Friend WithEvents IDTextBox As System.Windows.Forms.TextBox
    Friend WithEvents PasswordTextBox As System.Windows.Forms.TextBox
    Friend WithEvents FilterTimerComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents LampTimerComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents monitorflag As System.Windows.Forms.CheckBox
    Friend WithEvents SearchPicture As System.Windows.Forms.PictureBox
    Friend WithEvents SaveSettingPicture As System.Windows.Forms.PictureBox
    Friend WithEvents CancelSavePicture As System.Windows.Forms.PictureBox
    Friend WithEvents LoginPicture As System.Windows.Forms.PictureBox
    Friend WithEvents CancelPicture As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend newtooltip As MyTooltip
End Class
