' Sets up the main window: a captionless form that can be dragged by its body, a toolbar of
' picture buttons whose images depend on SyvomexVersion, localized tooltips and labels, the server
' grid with its row menu, and default options read from an ini file. Form1_Load runs these steps
' in a fixed order. The language step writes into grid columns, menus and ServerForm controls, so
' those must already exist when it runs. The row menu's link command opens a Winsock connection to
' the chosen row and pumps events until timer-driven flags report the outcome. It then either
' opens ControlForm or reports failure.
Option Explicit On
Imports System.Threading
Imports System.Resources
Imports System.Globalization
Imports System.Windows.Forms.DataGridView
Imports Microsoft.VisualBasic
Imports System.Text
Imports System.Net.Sockets
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports Winsock_Control
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' MouseMove clears this timer's Enabled when inprocess is True and no mouse button is held.
    ''' </summary>
    Private WithEvents tTimer As System.Windows.Forms.Timer
    ''' <summary>
    ''' Form1_Load gives this timer a 3000 ms interval but does not start it.
    ''' </summary>
    Private WithEvents tMyTimer As System.Windows.Forms.Timer

    ''' <summary>
    ''' Behaviour follows the inprocess flag. When it is False, a left-button drag anywhere on the
    ''' form moves the window. When it is True, moving with no button held switches tTimer off.
    ''' Other button states do nothing here.
    ''' </summary>
    Private Sub Form1_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs)
        If Not inprocess Then
            If e.Button = System.Windows.Forms.MouseButtons.Left Then
                Dim myMessage As New Message
                myMessage.HWnd = Me.Handle
                ' A left-button move passes message 161 with WParam HTCAPTION through this form's
                ' own WndProc. Mouse capture is released first so the form stops holding the mouse
                ' input.
                myMessage.Msg = 161
                myMessage.WParam = New IntPtr(HitTestResult.HTCAPTION)
                Me.Capture = False
                WndProc(myMessage)
            End If
        Else
            If e.Button = Windows.Forms.MouseButtons.None Then
                tTimer.Enabled = False
            End If
        End If
    End Sub
    Private Sub Form1_Paint(sender As Object, e As System.Windows.Forms.PaintEventArgs)

    End Sub

    ''' <summary>
    ''' WM_NCHITTEST goes only to ApiHitTestHandling with rcCaption and never reaches the base
    ''' class. Every other message, including the one raised from MouseMove, takes the default path.
    ''' </summary>
    Protected Overrides Sub WndProc(ByRef m As Message)
        If m.Msg = WM_NCHITTEST Then
            ApiHitTestHandling.FakeCaptionForCaptionlessWindow(Me, m, rcCaption)
        Else
            MyBase.WndProc(m)
        End If
    End Sub

    ''' <summary>
    ''' Order matters here. MultilanguageSet, through LanguageSet, writes header text to named grid
    ''' columns before SetupDataGridView sets ColumnCount, so those columns must already exist at
    ''' that point. The ini defaults are read last, after the grid and menus are ready.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs)
        UIChange()
        TooltipSetupInitial()
        MultilanguageSet()
        tMyTimer.Interval = 3000
        SetupDataGridView()
        InitialDataGridView()
        initialdefaultsetting()
    End Sub
    Public Sub UIChange()

        ' A SyvomexVersion of 1 selects the ICONResource2 image set and moves the minimize button
        ' from x=865 to x=868. Every other value uses ICONResource.
        If SyvomexVersion = 1 Then
            GetPicture.Image = My.Resources.ICONResource2._50x39_Get_Status

            AutoPicture.Image = My.Resources.ICONResource2._50x39_Auto

            SearchIPPicture.Image = My.Resources.ICONResource2._50x39_Search_IP

            LoadPicture.Image = My.Resources.ICONResource2._50x39_Load_File

            SavePicture.Image = My.Resources.ICONResource2._50x39_Save_File

            SettingPicture.Image = My.Resources.ICONResource2._50x39_Seting

            AboutPicture.Image = My.Resources.ICONResource2._50x39_About

            ExitPicture.Image = My.Resources.ICONResource2._50x39_Exit

            MinPicture.Image = My.Resources.ICONResource2._12x12_contraction_A

            ClosePicture.Image = My.Resources.ICONResource2._12x12_close_A

            ' In both branches the close button sits at x=882. The minimize button ends up 14 px
            ' to its left at y=4 for version 1 (868), and 17 px to its left at y=6 otherwise
            ' (865).
            MinPicture.Location = New Point(868, 4)

            ClosePicture.Location = New Point(882, 4)

        Else
            GetPicture.Image = My.Resources.ICONResource.Get_on

            AutoPicture.Image = My.Resources.ICONResource.auto_scan_start_on

            SearchIPPicture.Image = My.Resources.ICONResource.search_on

            LoadPicture.Image = My.Resources.ICONResource.load_on

            SavePicture.Image = My.Resources.ICONResource.save_on

            SettingPicture.Image = My.Resources.ICONResource.messing_setting_on

            AboutPicture.Image = My.Resources.ICONResource.about_on

            ExitPicture.Image = My.Resources.ICONResource.exit_on

            MinPicture.Image = My.Resources.ICONResource.window_Agent_on

            ClosePicture.Image = My.Resources.ICONResource.windows_off_on

            MinPicture.Location = New Point(865, 6)

            ClosePicture.Location = New Point(882, 6)
        End If
    End Sub

    Public Sub TooltipSetupInitial()
        ' One ToolTip serves all picture buttons. With InitialDelay and ReshowDelay at 0, tips
        ' appear at once. They vanish after 3000 ms, and ShowAlways lets them show while the form
        ' is not active.
        newtooltip.ToolTipTitle = " "
        newtooltip.AutoPopDelay = 3000
        newtooltip.InitialDelay = 0
        newtooltip.ReshowDelay = 0
        newtooltip.ShowAlways = True
    End Sub

    Public Sub MultilanguageSet()

        '/////////////////////// Language /////////////////////////////
        ci = New CultureInfo(CultureInfo.CurrentUICulture.LCID)
        Thread.CurrentThread.CurrentUICulture = ci

        ' Several LCIDs share one target. For example, 3079, 5127, 4103 and 2055 all become de-DE,
        ' and five LCIDs become fr-fr. Cases 1031, 1028 and 2052 keep the culture built from the
        ' current UI culture above.
        Select Case ci.LCID
            Case 1031
                LanguageSet()

            Case 3079
                ci = New CultureInfo("de-DE")
                Thread.CurrentThread.CurrentUICulture = ci
                LanguageSet()

            Case 5127
                ci = New CultureInfo("de-DE")
                Thread.CurrentThread.CurrentUICulture = ci
                LanguageSet()

            Case 4103
                ci = New CultureInfo("de-DE")
                Thread.CurrentThread.CurrentUICulture = ci
                LanguageSet()

            Case 2055
                ci = New CultureInfo("de-DE")
                Thread.CurrentThread.CurrentUICulture = ci
                LanguageSet()

            Case 1041
                ci = New CultureInfo("ja")
                Thread.CurrentThread.CurrentUICulture = ci
                LanguageSet()
                LanguageSet()

            Case 1042
                ci = New CultureInfo("ko")
                Thread.CurrentThread.CurrentUICulture = ci
                LanguageSet()

            Case 1036
                ci = New CultureInfo("fr-fr")
                Thread.CurrentThread.CurrentUICulture = ci
                LanguageSet()

            Case 2060
                ci = New CultureInfo("fr-fr")
                Thread.CurrentThread.CurrentUICulture = ci
                LanguageSet()

            Case 3084
                ci = New CultureInfo("fr-fr")
                Thread.CurrentThread.CurrentUICulture = ci
                LanguageSet()

            Case 5132
                ci = New CultureInfo("fr-fr")
                Thread.CurrentThread.CurrentUICulture = ci
                LanguageSet()

            Case 4108
                ci = New CultureInfo("fr-fr")
                Thread.CurrentThread.CurrentUICulture = ci
                LanguageSet()

            Case 1040
                ci = New CultureInfo("it-it")
                Thread.CurrentThread.CurrentUICulture = ci
                LanguageSet()

            Case 2064
                ci = New CultureInfo("it-it")
                Thread.CurrentThread.CurrentUICulture = ci
                LanguageSet()

            Case 2070
                ci = New CultureInfo("pt-br")
                Thread.CurrentThread.CurrentUICulture = ci
                LanguageSet()

            Case 1046
                ci = New CultureInfo("pt-br")
                Thread.CurrentThread.CurrentUICulture = ci
                LanguageSet()

            Case 1049
                ci = New CultureInfo("ru")
                Thread.CurrentThread.CurrentUICulture = ci
                LanguageSet()

            Case 2073
                ci = New CultureInfo("ru")
                Thread.CurrentThread.CurrentUICulture = ci
                LanguageSet()

            Case 1089
                ci = New CultureInfo("sw")
                Thread.CurrentThread.CurrentUICulture = ci
                LanguageSet()

            Case 1053
                ci = New CultureInfo("sv")
                Thread.CurrentThread.CurrentUICulture = ci
                LanguageSet()

            Case 2077
                ci = New CultureInfo("sv")
                Thread.CurrentThread.CurrentUICulture = ci
                LanguageSet()

            Case 1054
                ci = New CultureInfo("th")
                Thread.CurrentThread.CurrentUICulture = ci
                LanguageSet()


            Case 1043
                ci = New CultureInfo("nl-nl")
                Thread.CurrentThread.CurrentUICulture = ci
                LanguageSet()

            Case 2067

                ci = New CultureInfo("nl-nl")
                Thread.CurrentThread.CurrentUICulture = ci
                LanguageSet()

            Case 1045

                ci = New CultureInfo("pl")
                Thread.CurrentThread.CurrentUICulture = ci
                LanguageSet()

            Case 1058
                ci = New CultureInfo("uk")
                Thread.CurrentThread.CurrentUICulture = ci
                LanguageSet()

            Case 34
                ci = New CultureInfo("uk")
                Thread.CurrentThread.CurrentUICulture = ci
                LanguageSet()
            Case 1033
                ci = New CultureInfo("en-US")
                Thread.CurrentThread.CurrentUICulture = ci
                LanguageSet()
            Case 1035
                ci = New CultureInfo("fi-FI")
                Thread.CurrentThread.CurrentUICulture = ci
                LanguageSet()
            Case 1028
                Thread.CurrentThread.CurrentUICulture = ci
                LanguageSet()
            Case 2052
                LanguageSet()
            ' Any LCID not listed above becomes en-US, so LanguageSet runs either with a culture
            ' set explicitly here or with the one kept from the current UI culture.
            Case Else
                ci = New CultureInfo("en-US")
                Thread.CurrentThread.CurrentUICulture = ci
                LanguageSet()

        End Select


    End Sub
    ''' <summary>
    ''' Pushes localized text, looked up by key through rm.GetString, into the tooltips on Form1's
    ''' picture buttons, the grid's column headers, the row menu, ServerForm's labels and tooltips,
    ''' and the tray menu. Calling it again after a culture change refreshes all of those texts. The
    ''' "close" key serves the Exit and Close buttons, ServerForm.PictureBox1 and the tray's second
    ''' item.
    ''' </summary>
    Public Sub LanguageSet()
        newtooltip.SetToolTip(GetPicture, rm.GetString("gatedata"))
        newtooltip.SetToolTip(AutoPicture, rm.GetString("autogate"))
        newtooltip.SetToolTip(SearchIPPicture, rm.GetString("autosearch"))
        newtooltip.SetToolTip(LoadPicture, rm.GetString("loadfile"))
        newtooltip.SetToolTip(SavePicture, rm.GetString("savefile"))
        newtooltip.SetToolTip(SettingPicture, rm.GetString("messagesetting"))
        newtooltip.SetToolTip(AboutPicture, rm.GetString("about"))
        newtooltip.SetToolTip(ExitPicture, rm.GetString("close"))
        newtooltip.SetToolTip(ClosePicture, rm.GetString("close"))
        newtooltip.SetToolTip(MinPicture, rm.GetString("min"))

        ' Columns are found by name, so each header text follows its column wherever it is
        ' displayed. Column2 also gets the "editmode" tooltip, as it is one of the two columns
        ' SetupDataGridView leaves editable.
        With ServerDataGridView
            .Columns("Column1").HeaderText = rm.GetString("monitor")
            .Columns("Column2").HeaderText = rm.GetString("groupneme")
            .Columns("Column2").ToolTipText = rm.GetString("editmode")
            .Columns("Column3").HeaderText = rm.GetString("ip")
            .Columns("Column4").HeaderText = rm.GetString("hostname")
            .Columns("Column5").HeaderText = rm.GetString("mac")
            .Columns("Column6").HeaderText = rm.GetString("gateway")
            .Columns("Column7").HeaderText = rm.GetString("mask")
            .Columns("Column8").HeaderText = rm.GetString("filteralarm")
            .Columns("Column9").HeaderText = rm.GetString("powerstatus")
            .Columns("Column10").HeaderText = rm.GetString("lamptime")
            .Columns("Column11").HeaderText = rm.GetString("filtertime")
            .Columns("Column12").HeaderText = rm.GetString("systemstatus")
            .Columns("Column13").HeaderText = rm.GetString("source")
            .Columns("Column14").HeaderText = rm.GetString("temp")
            .Columns("Column15").HeaderText = rm.GetString("lampalarm")
        End With

        deleteMenuItem.Text = rm.GetString("delete")
        settingMenuItem.Text = rm.GetString("projectorsetting")
        linkMenuItem.Text = rm.GetString("link")

        ServerForm.GroupnameLabel.Text = rm.GetString("groupneme")
        ServerForm.IPLabel.Text = rm.GetString("ip")
        ServerForm.HostnameLabel.Text = rm.GetString("hostname")
        ServerForm.MACLabel.Text = rm.GetString("mac")
        ServerForm.gatewayLabel.Text = rm.GetString("gateway")
        ServerForm.MaskLabel.Text = rm.GetString("mask")
        ServerForm.FiltertimerLabel.Text = rm.GetString("filteralarm")
        ServerForm.LamptimerLabel.Text = rm.GetString("lampalarm")
        ServerForm.monitorflag.Text = rm.GetString("monitor")
        ServerForm.newtooltip.SetToolTip(ServerForm.SaveSettingPicture, rm.GetString("saveyes"))
        ServerForm.newtooltip.SetToolTip(ServerForm.CancelSavePicture, rm.GetString("saveno"))
        ServerForm.newtooltip.SetToolTip(ServerForm.PictureBox1, rm.GetString("close"))
        ServerForm.newtooltip.SetToolTip(ServerForm.SearchPicture, rm.GetString("research"))
        ServerForm.newtooltip.SetToolTip(ServerForm.LoginPicture, rm.GetString("loginok"))
        ServerForm.newtooltip.SetToolTip(ServerForm.CancelPicture, rm.GetString("logincancel"))

        ' The tray icon text is the product name and is not localized.
        NotifyIcon1.Text = My.Application.Info.ProductName
        ' The "&" before O and C marks each item's access key. ContextMenu1 needs at least two
        ' items, or Item(1) throws.
        ContextMenu1.MenuItems.Item(0).Text = rm.GetString("openprogram") + " " + My.Application.Info.ProductName + "(&O)"
        ContextMenu1.MenuItems.Item(1).Text = rm.GetString("close") + "(&C)"

    End Sub

    Public Sub LanChina()
    End Sub
    Public Sub LanEnglish()
    End Sub

    ''' <summary>
    ''' Reads seven keys from the [defaults] section of defaultsetting.ini, passing "NO" as the
    ''' fallback argument to each call. Any exception ends the reads. Fields assigned before it keep
    ''' their new values, and the rest keep what they held before.
    ''' </summary>
    Public Sub initialdefaultsetting()
        Try
            ' The path is built from the application directory, so the file is looked for next to
            ' the executable and not in the current working directory.
            Dim settingPathAndFileName As String = My.Application.Info.DirectoryPath & "\defaultsetting.ini"

            filterdefault = MyGetPrivateProFileString("defaults", "filteralarm", settingPathAndFileName, "NO")
            lampdefault = MyGetPrivateProFileString("defaults", "lampalarm", settingPathAndFileName, "NO")
            alarmcheck = MyGetPrivateProFileString("defaults", "alarmcheck", settingPathAndFileName, "NO")
            sourcecheck = MyGetPrivateProFileString("defaults", "sourcecheck", settingPathAndFileName, "NO")
            autochecktimer = MyGetPrivateProFileString("defaults", "checktimer", settingPathAndFileName, "NO")
            filtercheck = MyGetPrivateProFileString("defaults", "filtercheck", settingPathAndFileName, "NO")
            lampcheck = MyGetPrivateProFileString("defaults", "lampcheck", settingPathAndFileName, "NO")

        Catch ex As Exception

        End Try
    End Sub

    Private Sub SetupDataGridView()
        Dim cellStyle As New DataGridViewCellStyle()
        ' ColumnCount is set to ColumnNumber before any column is touched. The later lookups by
        ' name, up to Column17, need the grid to hold those names. The resize loop below walks
        ' exactly indices 0 to ColumnNumber - 1.
        ServerDataGridView.ColumnCount = ColumnNumber

        With ServerDataGridView.ColumnHeadersDefaultCellStyle
            .ForeColor = Color.White
            .Font = New Font(ServerDataGridView.Font, FontStyle.Regular)
        End With

        With ServerDataGridView
            .AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.DisplayedCellsExceptHeaders
            .CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Single
            .GridColor = Color.Black
            .RowHeadersVisible = True


            ' Only Column2 and Column4 get automatic sorting, where a header click sorts the grid.
            ' Every other column listed here is locked out of sorting, some by index and some by
            ' name.
            .Columns(0).SortMode = DataGridViewColumnSortMode.NotSortable
            .Columns("Column2").SortMode = DataGridViewColumnSortMode.Automatic
            .Columns(2).SortMode = DataGridViewColumnSortMode.NotSortable

            .Columns("Column4").SortMode = DataGridViewColumnSortMode.Automatic
            .Columns(4).SortMode = DataGridViewColumnSortMode.NotSortable
            .Columns(5).SortMode = DataGridViewColumnSortMode.NotSortable
            .Columns(6).SortMode = DataGridViewColumnSortMode.NotSortable
            .Columns(7).SortMode = DataGridViewColumnSortMode.NotSortable
            .Columns(8).SortMode = DataGridViewColumnSortMode.NotSortable
            .Columns(9).SortMode = DataGridViewColumnSortMode.NotSortable
            .Columns(10).SortMode = DataGridViewColumnSortMode.NotSortable
            .Columns(11).SortMode = DataGridViewColumnSortMode.NotSortable
            .Columns(12).SortMode = DataGridViewColumnSortMode.NotSortable
            .Columns("Column17").SortMode = DataGridViewColumnSortMode.NotSortable

            ' These widths are in pixels, and columns not listed keep their current width. The
            ' Resizable loop below stops users from changing any width.
            .Columns("Column1").Width = 50
            .Columns("Column9").Width = 90
            .Columns("Column12").Width = 90
            .Columns("Column13").Width = 90
            .Columns("Column14").Width = 90
            .Columns("Column10").Width = 92
            .Columns("Column11").Width = 93
            .Columns("Column5").Width = 120

            ' Full-row selection with MultiSelect off keeps at most one selected row at a time.
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
            .MultiSelect = False
            ' Only Column1 and Column2 are set editable. Column8 and Column15 are not set here and
            ' keep whatever ReadOnly value they had.
            .Columns("Column1").ReadOnly = False
            .Columns("Column2").ReadOnly = False
            .Columns("Column3").ReadOnly = True
            .Columns("Column4").ReadOnly = True
            .Columns("Column5").ReadOnly = True
            .Columns("Column6").ReadOnly = True
            .Columns("Column7").ReadOnly = True
            .Columns("Column9").ReadOnly = True
            .Columns("Column10").ReadOnly = True
            .Columns("Column11").ReadOnly = True
            .Columns("Column12").ReadOnly = True
            .Columns("Column13").ReadOnly = True
            .Columns("Column14").ReadOnly = True
            .Columns("Column17").ReadOnly = True

            For i = 0 To ColumnNumber - 1
                .Columns(i).Resizable = System.Windows.Forms.DataGridViewTriState.[False]
            Next

            ' With AllowUserToAddRows off, the grid shows no blank new-row line, so Rows.Count
            ' counts only real rows. That is the count linkMenuItem_Click compares RowIndex
            ' against. The RowHeadersVisible value set just below replaces the True set earlier.
            .AllowUserToAddRows = False
            .RowHeadersVisible = False
            .RowHeadersWidthSizeMode = DataGridViewRowHeadersWidthSizeMode.DisableResizing
        End With

    End Sub

    Private Sub InitialDataGridView()

        ' The three items are added on each call. rowMenu is attached only to Column1 through
        ' Column4, so cells in the other columns get no menu from here.
        rowMenu.Items.Add(deleteMenuItem)
        rowMenu.Items.Add(settingMenuItem)
        rowMenu.Items.Add(linkMenuItem)

        ServerDataGridView.Columns("Column1").ContextMenuStrip = rowMenu
        ServerDataGridView.Columns("Column2").ContextMenuStrip = rowMenu
        ServerDataGridView.Columns("Column3").ContextMenuStrip = rowMenu
        ServerDataGridView.Columns("Column4").ContextMenuStrip = rowMenu

    End Sub
   
    ''' <summary>
    ''' Removes the row of clickedCell only after the user confirms with OK. Cancel, or a
    ''' clickedCell of Nothing, leaves the grid unchanged.
    ''' </summary>
    Private Sub deleteMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs)

        If Not clickedCell Is Nothing Then
            Dim result As MsgBoxResult = MessageBox.Show(rm.GetString("sure"), rm.GetString("info"), System.Windows.Forms.MessageBoxButtons.OKCancel, System.Windows.Forms.MessageBoxIcon.Information)
            If result = MsgBoxResult.Ok Then
                ServerDataGridView.Rows.RemoveAt(clickedCell.RowIndex)
            End If
        End If


    End Sub
    ''' <summary>
    ''' Connects to the device in the clicked row, then blocks inside an event-pumping loop until
    ''' the connection outcome is known.
    ''' </summary>
    Private Sub linkMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs)

        If Not clickedCell Is Nothing Then
            ' Skips the link when RowIndex is past the last row, for example an index taken before
            ' rows were deleted.
            If clickedCell.RowIndex < ServerDataGridView.Rows.Count Then


                ' The previous socket is closed before the new target is set, so any earlier
                ' connection is dropped before reconnecting.
                Winsock.Close()
                Winsock.Dispose()
                Winsock.LocalPort = "0"
                Winsock.RemoteIP = ServerDataGridView("Column3", clickedCell.RowIndex).Value
                ' The remote port is 9761 when the row's Column17 value equals
                ' ServerForm.Set_Port, and 4660 otherwise. For example, a row whose Column17
                ' differs from Set_Port connects on 4660.
                If ServerDataGridView("Column17", clickedCell.RowIndex).Value = ServerForm.Set_Port Then
                    Winsock.RemotePort = 9761
                Else
                    Winsock.RemotePort = 4660
                End If
                Winsock.Connect()
                ' selected becomes True only when this call starts Timer5. If Timer5 was already
                ' running, selected keeps its earlier value, and that value decides below whether
                ' ControlForm opens.
                If Timer5.Enabled = False Then
                    Timer5.Enabled = True
                    selected = True
                End If
                ' Nothing inside this loop sets connecttimerflag, Timer5 or tmpstr. The loop ends
                ' only after event handlers, run through Application.DoEvents, switch Timer5 off
                ' and set connecttimerflag. tmpstr is then read as the result.
                While 1
                    Application.DoEvents()
                    If connecttimerflag = True And Timer5.Enabled = False Then

                        Select Case tmpstr
                            ' On success the main form hides and ControlForm opens modally, with
                            ' the row's Column5 value as MACAddress. This method continues only
                            ' after that dialog closes.
                            Case "projector is connected"
                                If selected = True Then
                                    Me.Hide()
                                    ControlForm.MACAddress.Text = ServerDataGridView("Column5", clickedCell.RowIndex).Value
                                    ControlForm.ShowDialog()
                                End If
                                ' Every exit path clears connecttimerflag and selected, so the
                                ' next click starts from a cleared state.
                                connecttimerflag = False
                                selected = False
                                Exit While
                            ' "Waiting to Connect" and any other status are handled the same way:
                            ' the socket is closed, a failure message is shown, the method pauses
                            ' 200 ms, and the flags are cleared.
                            Case "Waiting to Connect"
                                Winsock.Close()
                                Winsock.Dispose()
                                MessageBox.Show(rm.GetString("notlink"), rm.GetString("info"), MessageBoxButtons.OK, MessageBoxIcon.Information)
                                Thread.Sleep(200)
                                connecttimerflag = False
                                selected = False
                                Exit While
                            Case Else
                                Winsock.Close()
                                Winsock.Dispose()
                                MessageBox.Show(rm.GetString("notlink"), rm.GetString("info"), MessageBoxButtons.OK, MessageBoxIcon.Information)
                                Thread.Sleep(200)
                                connecttimerflag = False
                                selected = False
                                Exit While
                        End Select
                    End If
                End While
            End If
        End If
    End Sub
 
End Class
