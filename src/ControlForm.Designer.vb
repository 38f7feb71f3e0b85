<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ControlForm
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
        Me.PowerOffTimer = New System.Windows.Forms.Timer(Me.components)
        Me.ClearMessageTimer = New System.Windows.Forms.Timer(Me.components)
        Me.PINLOCKTimer = New System.Windows.Forms.Timer(Me.components)
        Me.MACAddress = New System.Windows.Forms.Label
        Me.TextBox5 = New System.Windows.Forms.TextBox
        Me.PowerOnPicture = New System.Windows.Forms.PictureBox
        Me.PowerOffPicture = New System.Windows.Forms.PictureBox
        Me.PowerStatusPicture = New System.Windows.Forms.PictureBox
        Me.SourceStatusPicture = New System.Windows.Forms.PictureBox
        Me.LampTimerPicture = New System.Windows.Forms.PictureBox
        Me.FilterTimerPicture = New System.Windows.Forms.PictureBox
        Me.VGA1Picture = New System.Windows.Forms.PictureBox
        Me.VGA2Picture = New System.Windows.Forms.PictureBox
        Me.VideoPicture = New System.Windows.Forms.PictureBox
        Me.SVideoPicture = New System.Windows.Forms.PictureBox
        Me.DVIPicture = New System.Windows.Forms.PictureBox
        Me.YPBPRPicture = New System.Windows.Forms.PictureBox
        Me.closePicture = New System.Windows.Forms.PictureBox
        Me.SuspendLayout()
        '
        'PowerOffTimer, ClearMessageTimer, PINLOCKTimer
        '
        Me.PowerOffTimer.Interval = 1000
        Me.ClearMessageTimer.Interval = 3000
        Me.PINLOCKTimer.Interval = 500
        '
        'MACAddress
        '
        Me.MACAddress.AutoSize = True
        Me.MACAddress.Location = New System.Drawing.Point(10, 8)
        Me.MACAddress.Name = "MACAddress"
        '
        'Buttons: two rows of six
        '
        Dim buttons() As System.Windows.Forms.PictureBox = {Me.PowerOnPicture, Me.PowerOffPicture, Me.PowerStatusPicture, Me.SourceStatusPicture, Me.LampTimerPicture, Me.FilterTimerPicture, Me.VGA1Picture, Me.VGA2Picture, Me.VideoPicture, Me.SVideoPicture, Me.DVIPicture, Me.YPBPRPicture}
        For i As Integer = 0 To buttons.Length - 1
            buttons(i).Location = New System.Drawing.Point(10 + 66 * (i Mod 6), 32 + 53 * (i \ 6))
            buttons(i).Size = New System.Drawing.Size(60, 47)
            buttons(i).SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Next
        Me.PowerOnPicture.Image = Global.TalsaRel.My.Resources.ICONResource.on_on
        Me.PowerOffPicture.Image = Global.TalsaRel.My.Resources.ICONResource.off_on
        Me.PowerStatusPicture.Image = Global.TalsaRel.My.Resources.ICONResource.Power_status_on
        Me.SourceStatusPicture.Image = Global.TalsaRel.My.Resources.ICONResource.Source_Status_on
        Me.LampTimerPicture.Image = Global.TalsaRel.My.Resources.ICONResource.Lamp_timer_on
        Me.FilterTimerPicture.Image = Global.TalsaRel.My.Resources.ICONResource.FILTER_TIMER_on
        Me.VGA1Picture.Image = Global.TalsaRel.My.Resources.ICONResource.VGA_1_on
        Me.VGA2Picture.Image = Global.TalsaRel.My.Resources.ICONResource.VGA_2_on
        Me.VideoPicture.Image = Global.TalsaRel.My.Resources.ICONResource.Video_on
        Me.SVideoPicture.Image = Global.TalsaRel.My.Resources.ICONResource.S_Video_on
        Me.DVIPicture.Image = Global.TalsaRel.My.Resources.ICONResource.DVI_on
        Me.YPBPRPicture.Image = Global.TalsaRel.My.Resources.ICONResource.YPbPr_on
        '
        'TextBox5
        '
        Me.TextBox5.Location = New System.Drawing.Point(10, 142)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.ReadOnly = True
        Me.TextBox5.Size = New System.Drawing.Size(390, 21)
        '
        'closePicture
        '
        Me.closePicture.Image = Global.TalsaRel.My.Resources.ICONResource.windows_off_on
        Me.closePicture.Location = New System.Drawing.Point(392, 6)
        Me.closePicture.Name = "closePicture"
        Me.closePicture.Size = New System.Drawing.Size(14, 14)
        Me.closePicture.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'ControlForm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.MidnightBlue
        Me.ForeColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(412, 172)
        Me.Controls.AddRange(buttons)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.MACAddress, Me.TextBox5, Me.closePicture})
        Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.ControlBox = False
        Me.Name = "ControlForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Remote Control"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PowerOffTimer As System.Windows.Forms.Timer
    Friend WithEvents ClearMessageTimer As System.Windows.Forms.Timer
    Friend WithEvents PINLOCKTimer As System.Windows.Forms.Timer
    Friend WithEvents MACAddress As System.Windows.Forms.Label
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents PowerOnPicture As System.Windows.Forms.PictureBox
    Friend WithEvents PowerOffPicture As System.Windows.Forms.PictureBox
    Friend WithEvents PowerStatusPicture As System.Windows.Forms.PictureBox
    Friend WithEvents SourceStatusPicture As System.Windows.Forms.PictureBox
    Friend WithEvents LampTimerPicture As System.Windows.Forms.PictureBox
    Friend WithEvents FilterTimerPicture As System.Windows.Forms.PictureBox
    Friend WithEvents VGA1Picture As System.Windows.Forms.PictureBox
    Friend WithEvents VGA2Picture As System.Windows.Forms.PictureBox
    Friend WithEvents VideoPicture As System.Windows.Forms.PictureBox
    Friend WithEvents SVideoPicture As System.Windows.Forms.PictureBox
    Friend WithEvents DVIPicture As System.Windows.Forms.PictureBox
    Friend WithEvents YPBPRPicture As System.Windows.Forms.PictureBox
    Friend WithEvents closePicture As System.Windows.Forms.PictureBox
    Friend newtooltip As MyTooltip
End Class
