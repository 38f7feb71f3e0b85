Public Class ControlForm

    ''' <summary>
    ''' Set by power on, whose answer stays on screen and is followed by the PIN release.
    ''' </summary>
    Public Poweronreturn As Boolean
    Public PINLOCKflag As Boolean
    ''' <summary>
    ''' The name of the last command, shown as "&lt; name &gt;" when the projector accepts it.
    ''' </summary>
    Public commanditem As String
    ''' <summary>
    ''' Written by Form1.Timer3_Tick: "255" on, "800" standby, "200" cooling; the source code shown.
    ''' </summary>
    Public MyPowerStatus As String
    Public SourceStatus As Integer

    Private Sub ControlForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim buttons() As PictureBox = {PowerOnPicture, PowerOffPicture, PowerStatusPicture, SourceStatusPicture, LampTimerPicture, FilterTimerPicture, VGA1Picture, VGA2Picture, VideoPicture, SVideoPicture, DVIPicture, YPBPRPicture, closePicture}
        Dim texts() As String = {"poweron", "poweroff", "powerstatus", "inputstatus", "lamptime", "filtertime", "rgb1", "rgb2", "video", "svideo", "dvi", "ypbpr", "close"}
        Dim images() As String = {"on", "off", "Power_status", "Source_Status", "Lamp_timer", "FILTER_TIMER", "VGA_1", "VGA_2", "Video", "S_Video", "DVI", "YPbPr", "windows_off"}
        For i As Integer = 0 To buttons.Length - 1
            buttons(i).Tag = images(i)
            newtooltip.SetToolTip(buttons(i), Form1.rm.GetString(texts(i)))
            HookPictureButton(buttons(i), My.Resources.ICONResource.ResourceManager.GetObject(images(i) & "_move"), My.Resources.ICONResource.ResourceManager.GetObject(images(i) & "_down"))
        Next
    End Sub

    ''' <summary>
    ''' Sends a command through the main window's socket. Form1.Timer3_Tick reads the reply as
    ''' flag says: 0 power, 1 input, 2 lamp, 4 filter, 3 power off, 5 an acknowledged command.
    ''' </summary>
    Private Sub SendCommand(ByVal command As String, ByVal flag As Integer, ByVal item As String)
        commanditem = Form1.rm.GetString(item)
        Poweronreturn = False
        Form1.messagebuffer = ""
        Form1.flag_function = flag
        Form1.Winsock.Send(command)
        Form1.Timer3.Enabled = True
    End Sub

    ''' <summary>
    ''' With the projector known to be on, the chosen input is shown at once.
    ''' </summary>
    Private Sub ChooseInput(ByVal picture As PictureBox, ByVal command As String, ByVal item As String)
        SendCommand(command, 5, item)
        If MyPowerStatus <> "255" Then Exit Sub
        For Each source As PictureBox In New PictureBox() {VGA1Picture, VGA2Picture, VideoPicture, SVideoPicture, DVIPicture, YPBPRPicture}
            source.Image = My.Resources.ICONResource.ResourceManager.GetObject(source.Tag & If(source Is picture, "_hilight", "_on"))
        Next
    End Sub

    Private Sub PowerOnPicture_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PowerOnPicture.Click
        SendCommand("C00", 5, "poweron")
        Poweronreturn = True
        PINLOCKflag = True
    End Sub

    Private Sub PowerOffPicture_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PowerOffPicture.Click
        MyPowerStatus = ""
        SendCommand("C01", 3, "poweroff")
    End Sub

    Private Sub PowerStatusPicture_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PowerStatusPicture.Click
        SendCommand("CR0", 0, "powerstatus")
    End Sub

    Private Sub SourceStatusPicture_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SourceStatusPicture.Click
        SendCommand("CR1", 1, "inputstatus")
    End Sub

    Private Sub LampTimerPicture_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LampTimerPicture.Click
        SendCommand("CR2", 2, "lamptime")
    End Sub

    Private Sub FilterTimerPicture_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles FilterTimerPicture.Click
        SendCommand("CR3", 4, "filtertime")
    End Sub

    Private Sub VGA1Picture_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles VGA1Picture.Click
        ChooseInput(VGA1Picture, "CS001", "rgb1")
    End Sub

    Private Sub VGA2Picture_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles VGA2Picture.Click
        ChooseInput(VGA2Picture, "CS003", "rgb2")
    End Sub

    Private Sub VideoPicture_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles VideoPicture.Click
        ChooseInput(VideoPicture, "CS010", "video")
    End Sub

    Private Sub SVideoPicture_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SVideoPicture.Click
        ChooseInput(SVideoPicture, "CS020", "svideo")
    End Sub

    Private Sub DVIPicture_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DVIPicture.Click
        ChooseInput(DVIPicture, "CS002", "dvi")
    End Sub

    Private Sub YPBPRPicture_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles YPBPRPicture.Click
        ChooseInput(YPBPRPicture, "CS004", "ypbpr")
    End Sub

    Private Sub ClearMessageTimer_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ClearMessageTimer.Tick
        ClearMessageTimer.Enabled = False
        TextBox5.Text = ""
    End Sub

    ''' <summary>
    ''' After a power-off reply, asks for the power status until the projector is in standby.
    ''' </summary>
    Private Sub PowerOffTimer_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles PowerOffTimer.Tick
        If MyPowerStatus = "800" Then
            PowerOffTimer.Enabled = False
        ElseIf Not Form1.Timer3.Enabled Then
            SendCommand("CR0", 0, "powerstatus")
        End If
    End Sub

    Private Sub PINLOCKTimer_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles PINLOCKTimer.Tick
        PINLOCKTimer.Enabled = False
        Form1.Winsock.Send("PD0999999998")
    End Sub

    Private Sub closePicture_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles closePicture.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Ends the link and shows the main window, which was hidden while this one was open.
    ''' </summary>
    Private Sub ControlForm_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles Me.FormClosed
        Form1.Timer3.Enabled = False
        PowerOffTimer.Enabled = False
        Form1.Winsock.Close()
        Form1.Show()
    End Sub
End Class
