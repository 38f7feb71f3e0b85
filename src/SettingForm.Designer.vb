<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SettingForm
    Inherits System.Windows.Forms.Form

    'Form 覆寫 Dispose 以清除元件清單。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    '為 Windows Form 設計工具的必要項
    Private components As System.ComponentModel.IContainer

    '注意: 以下為 Windows Form 設計工具所需的程序
    '可以使用 Windows Form 設計工具進行修改。
    '請不要使用程式碼編輯器進行修改。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SettingForm))
        Me.filteralarmLabel = New System.Windows.Forms.Label
        Me.lampalarmLabel = New System.Windows.Forms.Label
        Me.LampTimerComboBox = New System.Windows.Forms.ComboBox
        Me.FilterTimerComboBox = New System.Windows.Forms.ComboBox
        Me.defaultGroup = New System.Windows.Forms.GroupBox
        Me.CheckComboBox = New System.Windows.Forms.ComboBox
        Me.autotimerLabel = New System.Windows.Forms.Label
        Me.MessageGroup = New System.Windows.Forms.GroupBox
        Me.AlarmBox = New System.Windows.Forms.CheckBox
        Me.SourceCheckBox = New System.Windows.Forms.CheckBox
        Me.FilterCheckBox = New System.Windows.Forms.CheckBox
        Me.LampCheckBox = New System.Windows.Forms.CheckBox
        Me.CancelSavePicture = New System.Windows.Forms.PictureBox
        Me.SaveSettingPicture = New System.Windows.Forms.PictureBox
        Me.closePicture = New System.Windows.Forms.PictureBox
        Me.defaultGroup.SuspendLayout()
        Me.MessageGroup.SuspendLayout()
        CType(Me.CancelSavePicture, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SaveSettingPicture, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.closePicture, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'filteralarmLabel
        '
        Me.filteralarmLabel.AutoSize = True
        Me.filteralarmLabel.Location = New System.Drawing.Point(14, 23)
        Me.filteralarmLabel.Name = "filteralarmLabel"
        Me.filteralarmLabel.Size = New System.Drawing.Size(146, 15)
        Me.filteralarmLabel.TabIndex = 128
        Me.filteralarmLabel.Text = "Filter Alarm Timer(Hours)"
        '
        'lampalarmLabel
        '
        Me.lampalarmLabel.AutoSize = True
        Me.lampalarmLabel.Location = New System.Drawing.Point(14, 62)
        Me.lampalarmLabel.Name = "lampalarmLabel"
        Me.lampalarmLabel.Size = New System.Drawing.Size(154, 15)
        Me.lampalarmLabel.TabIndex = 127
        Me.lampalarmLabel.Text = "Lamp Alarm Timer (Hours)"
        '
        'LampTimerComboBox
        '
        Me.LampTimerComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.LampTimerComboBox.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.LampTimerComboBox.FormattingEnabled = True
        Me.LampTimerComboBox.Items.AddRange(New Object() {"1000", "1500", "2000"})
        Me.LampTimerComboBox.Location = New System.Drawing.Point(16, 77)
        Me.LampTimerComboBox.Name = "LampTimerComboBox"
        Me.LampTimerComboBox.Size = New System.Drawing.Size(85, 21)
        Me.LampTimerComboBox.TabIndex = 126
        '
        'FilterTimerComboBox
        '
        Me.FilterTimerComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.FilterTimerComboBox.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.FilterTimerComboBox.FormattingEnabled = True
        Me.FilterTimerComboBox.Items.AddRange(New Object() {"300", "500", "800", "1000", "1500"})
        Me.FilterTimerComboBox.Location = New System.Drawing.Point(16, 39)
        Me.FilterTimerComboBox.Name = "FilterTimerComboBox"
        Me.FilterTimerComboBox.Size = New System.Drawing.Size(85, 21)
        Me.FilterTimerComboBox.TabIndex = 129
        '
        'defaultGroup
        '
        Me.defaultGroup.BackColor = System.Drawing.Color.MidnightBlue
        Me.defaultGroup.Controls.Add(Me.CheckComboBox)
        Me.defaultGroup.Controls.Add(Me.autotimerLabel)
        Me.defaultGroup.Controls.Add(Me.FilterTimerComboBox)
        Me.defaultGroup.Controls.Add(Me.LampTimerComboBox)
        Me.defaultGroup.Controls.Add(Me.filteralarmLabel)
        Me.defaultGroup.Controls.Add(Me.lampalarmLabel)
        Me.defaultGroup.ForeColor = System.Drawing.Color.White
        Me.defaultGroup.Location = New System.Drawing.Point(3, 104)
        Me.defaultGroup.Name = "defaultGroup"
        Me.defaultGroup.Size = New System.Drawing.Size(202, 144)
        Me.defaultGroup.TabIndex = 130
        Me.defaultGroup.TabStop = False
        Me.defaultGroup.Text = "Default Setting"
        '
        'CheckComboBox
        '
        Me.CheckComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CheckComboBox.FormattingEnabled = True
        Me.CheckComboBox.Items.AddRange(New Object() {"1", "3", "5", "10"})
        Me.CheckComboBox.Location = New System.Drawing.Point(16, 116)
        Me.CheckComboBox.Name = "CheckComboBox"
        Me.CheckComboBox.Size = New System.Drawing.Size(85, 23)
        Me.CheckComboBox.TabIndex = 134
        Me.CheckComboBox.TabStop = False
        '
        'autotimerLabel
        '
        Me.autotimerLabel.AutoSize = True
        Me.autotimerLabel.Location = New System.Drawing.Point(14, 101)
        Me.autotimerLabel.Name = "autotimerLabel"
        Me.autotimerLabel.Size = New System.Drawing.Size(117, 15)
        Me.autotimerLabel.TabIndex = 135
        Me.autotimerLabel.Text = "Auto Timer(Minutes)"
        '
        'MessageGroup
        '
        Me.MessageGroup.BackColor = System.Drawing.Color.MidnightBlue
        Me.MessageGroup.Controls.Add(Me.AlarmBox)
        Me.MessageGroup.Controls.Add(Me.SourceCheckBox)
        Me.MessageGroup.Controls.Add(Me.FilterCheckBox)
        Me.MessageGroup.Controls.Add(Me.LampCheckBox)
        Me.MessageGroup.ForeColor = System.Drawing.Color.White
        Me.MessageGroup.Location = New System.Drawing.Point(3, 26)
        Me.MessageGroup.Name = "MessageGroup"
        Me.MessageGroup.Size = New System.Drawing.Size(330, 72)
        Me.MessageGroup.TabIndex = 132
        Me.MessageGroup.TabStop = False
        Me.MessageGroup.Text = "Message Setting"
        '
        'AlarmBox
        '
        Me.AlarmBox.AutoSize = True
        Me.AlarmBox.Checked = True
        Me.AlarmBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.AlarmBox.Location = New System.Drawing.Point(143, 19)
        Me.AlarmBox.Name = "AlarmBox"
        Me.AlarmBox.Size = New System.Drawing.Size(96, 19)
        Me.AlarmBox.TabIndex = 5
        Me.AlarmBox.Text = "Alarm Status"
        Me.AlarmBox.UseVisualStyleBackColor = True
        '
        'SourceCheckBox
        '
        Me.SourceCheckBox.AutoSize = True
        Me.SourceCheckBox.Checked = True
        Me.SourceCheckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.SourceCheckBox.Location = New System.Drawing.Point(143, 41)
        Me.SourceCheckBox.Name = "SourceCheckBox"
        Me.SourceCheckBox.Size = New System.Drawing.Size(103, 19)
        Me.SourceCheckBox.TabIndex = 4
        Me.SourceCheckBox.Text = "Source Status"
        Me.SourceCheckBox.UseVisualStyleBackColor = True
        '
        'FilterCheckBox
        '
        Me.FilterCheckBox.AutoSize = True
        Me.FilterCheckBox.Checked = True
        Me.FilterCheckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.FilterCheckBox.Location = New System.Drawing.Point(6, 39)
        Me.FilterCheckBox.Name = "FilterCheckBox"
        Me.FilterCheckBox.Size = New System.Drawing.Size(84, 19)
        Me.FilterCheckBox.TabIndex = 1
        Me.FilterCheckBox.Text = "Filter timer"
        Me.FilterCheckBox.UseVisualStyleBackColor = True
        '
        'LampCheckBox
        '
        Me.LampCheckBox.AutoSize = True
        Me.LampCheckBox.Checked = True
        Me.LampCheckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.LampCheckBox.Location = New System.Drawing.Point(6, 19)
        Me.LampCheckBox.Name = "LampCheckBox"
        Me.LampCheckBox.Size = New System.Drawing.Size(93, 19)
        Me.LampCheckBox.TabIndex = 0
        Me.LampCheckBox.Text = "Lamp Timer"
        Me.LampCheckBox.UseVisualStyleBackColor = True
        '
        'CancelSavePicture
        '
        Me.CancelSavePicture.BackColor = System.Drawing.Color.MidnightBlue
        Me.CancelSavePicture.Image = Global.TalsaRel.My.Resources.ICONResource.cancel_on
        Me.CancelSavePicture.Location = New System.Drawing.Point(277, 204)
        Me.CancelSavePicture.Name = "CancelSavePicture"
        Me.CancelSavePicture.Size = New System.Drawing.Size(60, 47)
        Me.CancelSavePicture.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.CancelSavePicture.TabIndex = 155
        Me.CancelSavePicture.TabStop = False
        '
        'SaveSettingPicture
        '
        Me.SaveSettingPicture.BackColor = System.Drawing.Color.MidnightBlue
        Me.SaveSettingPicture.Image = Global.TalsaRel.My.Resources.ICONResource.save_on
        Me.SaveSettingPicture.Location = New System.Drawing.Point(211, 205)
        Me.SaveSettingPicture.Name = "SaveSettingPicture"
        Me.SaveSettingPicture.Size = New System.Drawing.Size(60, 47)
        Me.SaveSettingPicture.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.SaveSettingPicture.TabIndex = 154
        Me.SaveSettingPicture.TabStop = False
        '
        'closePicture
        '
        Me.closePicture.Image = Global.TalsaRel.My.Resources.ICONResource.windows_off_on
        Me.closePicture.Location = New System.Drawing.Point(314, 6)
        Me.closePicture.Name = "closePicture"
        Me.closePicture.Size = New System.Drawing.Size(14, 14)
        Me.closePicture.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.closePicture.TabIndex = 156
        Me.closePicture.TabStop = False
        '
        'SettingForm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = New System.Drawing.Size(338, 259)
        Me.Controls.Add(Me.closePicture)
        Me.Controls.Add(Me.CancelSavePicture)
        Me.Controls.Add(Me.SaveSettingPicture)
        Me.Controls.Add(Me.MessageGroup)
        Me.Controls.Add(Me.defaultGroup)
        Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "SettingForm"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Setting"
        Me.TopMost = True
        Me.defaultGroup.ResumeLayout(False)
        Me.defaultGroup.PerformLayout()
        Me.MessageGroup.ResumeLayout(False)
        Me.MessageGroup.PerformLayout()
        CType(Me.CancelSavePicture, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SaveSettingPicture, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.closePicture, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents filteralarmLabel As System.Windows.Forms.Label
    Friend WithEvents lampalarmLabel As System.Windows.Forms.Label
    Friend WithEvents LampTimerComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents FilterTimerComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents defaultGroup As System.Windows.Forms.GroupBox
    Friend WithEvents MessageGroup As System.Windows.Forms.GroupBox
    Friend WithEvents FilterCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents LampCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents SourceCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents AlarmBox As System.Windows.Forms.CheckBox
    Friend WithEvents CheckComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents autotimerLabel As System.Windows.Forms.Label
    Friend WithEvents CancelSavePicture As System.Windows.Forms.PictureBox
    Friend WithEvents SaveSettingPicture As System.Windows.Forms.PictureBox
    Friend WithEvents closePicture As System.Windows.Forms.PictureBox
End Class
