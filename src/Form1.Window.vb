' Window behaviour for the main form: the minimize button's image states, hiding to the tray and
' restoring from it, moving the form while dragging, and helpers that send a gateway configuration
' built from one grid row and clear the ARP cache. SyvomexVersion picks which icon set the button
' handlers use. The drag timer reads IsDragging, inprocess, lCurX and lCurY, which are set
' elsewhere in the class. Restoring goes through RestoreWindow from both the tray menu and a tray
' double-click.
Imports System.Drawing.Drawing2D
Imports System.Reflection.Assembly

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "Global Variables"
#End Region

    Public Sub ResetLANModule(ByVal index As Integer)
        Atop.CFGAPI.DefaultAck(False)
        ' Any exception here, including one from an out-of-range index, is shown to the user, who
        ' then knows that the push did not happen.
        Try
            Atop.CFGAPI.DefaultAck(False)
            ' Builds eleven "@"-separated fields from the row at index: Column3, Column5, the
            ' literals "admin" and "7350", Column3 again, Column6, Column7, two empty fields,
            ' Column4, and a final empty field. Each cell value is joined as it stands, so a cell
            ' that itself holds "@" adds extra fields.
            Dim strConfig As String = ServerDataGridView.Item("Column3", index).Value + "@" + ServerDataGridView.Item("Column5", index).Value + "@" + "admin" + "@" + "7350" + "@" + ServerDataGridView.Item("Column3", index).Value + "@" + ServerDataGridView.Item("Column6", index).Value + "@" + ServerDataGridView.Item("Column7", index).Value + "@" + "" + "@" + "" + "@" + ServerDataGridView.Item("Column4", index).Value + "@" + ""

            Atop.CFGAPI.GWConfig(strConfig)
        Catch ex As Exception
            MessageBox.Show(ex.Message, rm.GetString("info"), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try


    End Sub

    Private Sub MinPicture_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MinPicture.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    ''' <summary>
    ''' SyvomexVersion 1 selects the ICONResource2 image set; any other value uses ICONResource.
    ''' </summary>
    Private Sub MinPicture_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MinPicture.MouseDown
        If SyvomexVersion = 1 Then
            Me.MinPicture.Image = My.Resources.ICONResource2._12x12_contraction_C
        Else
            Me.MinPicture.Image = My.Resources.ICONResource.window_Agent_down
        End If
    End Sub

    Private Sub MinPicture_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MinPicture.MouseEnter
        If SyvomexVersion = 1 Then
            Me.MinPicture.Image = My.Resources.ICONResource2._12x12_contraction_B
        Else
            Me.MinPicture.Image = My.Resources.ICONResource.window_Agent_move
        End If

    End Sub

    Private Sub MinPicture_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MinPicture.MouseLeave
        If SyvomexVersion = 1 Then
            Me.MinPicture.Image = My.Resources.ICONResource2._12x12_contraction_A
        Else
            Me.MinPicture.Image = My.Resources.ICONResource.window_Agent_on
        End If
    End Sub

    ''' <summary>
    ''' Under version 1 the button returns to the hover image set by MouseEnter; otherwise it
    ''' returns to the resting image that MouseLeave uses.
    ''' </summary>
    Private Sub MinPicture_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MinPicture.MouseUp
        If SyvomexVersion = 1 Then
            Me.MinPicture.Image = My.Resources.ICONResource2._12x12_contraction_B
        Else
            Me.MinPicture.Image = My.Resources.ICONResource.window_Agent_on
        End If
    End Sub

    Private Sub Form1_Resize(ByVal sender As Object, ByVal e As System.EventArgs)
        If WindowState = FormWindowState.Minimized Then
            ' The tray icon is shown before the form hides, so the tray still offers a way to
            ' restore it.
            NotifyIcon1.Visible = True
            Me.Hide()
        ElseIf WindowState = FormWindowState.Normal Then
            NotifyIcon1.Visible = False
        End If
    End Sub

    Private Sub RestoreWindow()
        ' The form was hidden on minimize. Its state is set back to Normal, and the window system
        ' has taken that, before it is shown; shown still minimized, Form1_Resize hides it again.
        WindowState = FormWindowState.Normal
        ' Application.DoEvents lets pending window messages run until the state change has been
        ' applied.
        Do While WindowState = FormWindowState.Minimized
            Application.DoEvents()
        Loop
        Me.Show()
        NotifyIcon1.Visible = False
        Me.Focus()
        Me.Visible = True
    End Sub

    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        RestoreWindow()
    End Sub
    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        ' Application.Exit is used rather than closing the form, so the exit works while the form
        ' is hidden.
        Application.Exit()
    End Sub

    Private Sub NotifyIcon1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles NotifyIcon1.DoubleClick
        RestoreWindow()
    End Sub
    Private Sub Winsock_HandleError(ByVal sender As Winsock_Control.Winsock, ByVal Description As String, ByVal Method As String, ByVal myEx As String) Handles Winsock.HandleError
    End Sub
#Region "Destcip"
    ''' <summary>
    ''' delete mac code
    ''' </summary>
    Sub DeleteAllMAC()
        ' Runs arp.exe with "-d" and no console window. The call blocks until the process exits
        ' and then releases the process handle.
        Dim objProcessStartInfo As New ProcessStartInfo()
        With objProcessStartInfo
            .FileName = "arp.exe" ' Set the program name
            .Arguments = "-d" ' Set the arguments
            .UseShellExecute = False
            .CreateNoWindow = True
            .RedirectStandardError = True
            .RedirectStandardInput = True
            .RedirectStandardOutput = False
        End With
        Dim objProcess As Process
        objProcess = System.Diagnostics.Process.Start(objProcessStartInfo)
        objProcess.WaitForExit()
        objProcess.Dispose()
    End Sub

    'Drag Form 

    Private Sub tTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tTimer.Tick
        If IsDragging = True And inprocess = True Then
            ' Keeps the cursor's offset inside the form fixed. For example, with the cursor at
            ' (500, 300) and offsets (20, 10), the form's top-left moves to (480, 290).
            Me.SetDesktopLocation(System.Windows.Forms.Cursor.Position.X - lCurX, System.Windows.Forms.Cursor.Position.Y - lCurY)
        Else
            ' Once dragging stops, the timer switches itself off, so later ticks do not move the
            ' form.
            tTimer.Enabled = False
        End If
    End Sub
#End Region
End Class
