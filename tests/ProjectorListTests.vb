Imports System.IO

''' <summary>
''' Each test starts from the shared main window with an emptied grid, so rows loaded by one test
''' never reach the next; every window action runs inside Run on the single window thread.
''' </summary>
Public Class ProjectorListTests
    ''' <summary>
    ''' Two list rows in the file's field order, the same order ListRow uses: monitored flag, group,
    ''' IP, host, MAC, two network addresses, filter and lamp limits, the ON/OFF flag shown in
    ''' Column16, and model ID; Row1 is monitored and Row2 is not.
    ''' </summary>
    Private Const Row1 As String = "ON" & vbTab & "Hall" & vbTab & "127.0.0.2" & vbTab & "PJ-A" & vbTab & "00-60-E9-00-00-0A" & vbTab & "127.0.0.254" & vbTab & "255.0.0.0" & vbTab & "300" & vbTab & "1000" & vbTab & "OFF" & vbTab & "1"
    Private Const Row2 As String = "OFF" & vbTab & "Lab" & vbTab & "127.0.0.3" & vbTab & "PJ-B" & vbTab & "00-60-E9-00-00-0B" & vbTab & "127.0.0.254" & vbTab & "255.0.0.0" & vbTab & "500" & vbTab & "1500" & vbTab & "ON" & vbTab & "2"

    <Fact>
    Public Sub StartShowsTheTitledGridTheTrayIconAndTooltips()
        Run(Sub()
                Dim form As Form1 = StartApp()
                Assert.True(form.Visible)
                Assert.Equal(16, form.ServerDataGridView.Columns.Cast(Of DataGridViewColumn).Count(Function(c) c.Visible))
                ' Header and tooltip texts are compared with the program's own language strings
                ' through Text, so these checks hold in whatever language the resources give.
                Assert.Equal(Text("powerstatus"), form.ServerDataGridView.Columns("Column9").HeaderText)
                Assert.Equal(Text("editmode"), form.ServerDataGridView.Columns("Column2").ToolTipText)
                Assert.Equal("Network Control", form.NotifyIcon1.Text)
                Assert.Equal(Text("openprogram") & " Network Control(&O)", form.MenuItem1.Text)
                Assert.Equal(Text("delete"), form.ServerDataGridView.Columns("Column1").ContextMenuStrip.Items(0).Text)
                ' Reaching ServerForm through My.Forms creates that window on the window thread,
                ' which is why this line sits inside Run.
                Assert.Equal(Text("monitor"), Global.TalsaRel.My.MyProject.Forms.ServerForm.monitorflag.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub LoadFillsOneRowAProjector()
        Run(Sub()
                Dim form As Form1 = StartApp()
                form.LoadFile(ListFile(Row1, Row2))
                Dim grid As DataGridView = form.ServerDataGridView
                Assert.Equal(2, grid.Rows.Count)
                ' The first field's "ON" and "OFF" become a Boolean in the check-box column, True
                ' for Row1 and False for Row2.
                Assert.Equal(True, grid("Column1", 0).Value)
                Assert.Equal(False, grid("Column1", 1).Value)
                ' Row2's fields are expected in these columns: the group, IP, host and MAC in
                ' Column2 to Column5, the limits 500 and 1500 in Column8 and Column15, then the
                ' flag and model ID; the two address fields are not checked here.
                Assert.Equal({"Lab", "127.0.0.3", "PJ-B", "00-60-E9-00-00-0B", "500", "1500", "ON", "2"},
                             {"Column2", "Column3", "Column4", "Column5", "Column8", "Column15", "Column16", "Column17"}.Select(Function(c) CStr(grid(c, 1).Value)))
                ' A freshly loaded row shows the "white9030" image in the status column before any
                ' status has been read.
                Assert.Equal("white9030", ImageName(grid("Column9", 0).Value))
            End Sub)
    End Sub

    <Fact>
    Public Sub LoadOfAnotherFileSaysSoAndKeepsTheList()
        Run(Sub()
                Dim form As Form1 = StartApp()
                form.LoadFile(ListFile(Row1))
                Dim other As String = Path.GetTempFileName()
                ' A file that holds only a "[Start]" line and no rows is expected to be rejected.
                File.WriteAllText(other, "[Start]" & vbCrLf)
                ' The hook must be set before LoadFile, because the message box is modal and
                ' LoadFile does not return until the hook answers it from inside that box's loop.
                Dim message As Func(Of String) = AnswerMessage(DialogResult.OK)
                form.LoadFile(other)
                Assert.Equal("Not data File", message())
                ' The rejected file leaves the list loaded from the first file in place.
                Assert.Equal("Hall", form.ServerDataGridView("Column2", 0).Value)
            End Sub)
    End Sub

    <Fact>
    Public Sub SaveWritesWhatLoadReadsBack()
        Run(Sub()
                Dim form As Form1 = StartApp()
                form.LoadFile(ListFile(Row1, Row2))
                form.ServerDataGridView("Column2", 0).Value = "Hall 2"
                Dim saved As String = Path.GetTempFileName()
                form.SaveFile(saved)
                ' Clearing the rows before reloading makes the later checks prove that the values
                ' came back from the saved file and not from the grid.
                form.ServerDataGridView.Rows.Clear()
                form.LoadFile(saved)
                Assert.Equal(2, form.ServerDataGridView.Rows.Count)
                Assert.Equal("Hall 2", form.ServerDataGridView("Column2", 0).Value)
                Assert.Equal("2", form.ServerDataGridView("Column17", 1).Value)
            End Sub)
    End Sub

    <Fact>
    Public Sub SaveOfAnEmptyListSaysThereIsNothingToSave()
        Run(Sub()
                Dim form As Form1 = StartApp()
                Dim message As Func(Of String) = AnswerMessage(DialogResult.OK)
                ' StartApp has emptied the grid, so clicking save should only raise the
                ' "nodatasave" message.
                Click(form.SavePicture)
                Assert.Equal(Text("nodatasave"), message())
                ' No file name ending in .ncp is expected, so the save is expected to stop at the
                ' message.
                Assert.False(form.SaveFileDialog.FileName.EndsWith(".ncp"))
            End Sub)
    End Sub

    <Fact>
    Public Sub DeleteAsksAndRemovesTheRowOnlyOnOk()
        Run(Sub()
                Dim form As Form1 = StartApp()
                form.LoadFile(ListFile(Row1, Row2))
                Dim delete As ToolStripItem = form.ServerDataGridView.Columns("Column1").ContextMenuStrip.Items(0)
                ' The delete item acts on clickedCell, so setting it by hand picks row 0 as if it
                ' had been right-clicked.
                form.clickedCell = form.ServerDataGridView("Column2", 0)
                Dim message As Func(Of String) = AnswerMessage(DialogResult.Cancel)
                delete.PerformClick()
                ' Cancel answers the "sure" question, and both rows must remain.
                Assert.Equal(Text("sure"), message())
                Assert.Equal(2, form.ServerDataGridView.Rows.Count)
                ' The returned text function is ignored here; only the OK answer matters, and with
                ' it row 0 is removed and "Lab" moves up to index 0.
                AnswerMessage(DialogResult.OK)
                delete.PerformClick()
                Assert.Equal(1, form.ServerDataGridView.Rows.Count)
                Assert.Equal("Lab", form.ServerDataGridView("Column2", 0).Value)
            End Sub)
    End Sub

    <Fact>
    Public Sub RightClickOnACellOpensTheRowMenuForItsRow()
        Run(Sub()
                Dim form As Form1 = StartApp()
                form.LoadFile(ListFile(Row1, Row2))
                Dim grid As DataGridView = form.ServerDataGridView
                Dim cell As Rectangle = grid.GetCellDisplayRectangle(grid.Columns("Column3").Index, 1, False)
                ' OnMouseDown is protected, so it is called through reflection with a right-button
                ' press 5 pixels inside the cell at row 1 of Column3, the same path a real click
                ' takes.
                GetType(Control).GetMethod("OnMouseDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(grid, New Object() {New MouseEventArgs(MouseButtons.Right, 1, cell.X + 5, cell.Y + 5, 0)})
                Dim menu As ContextMenuStrip = grid.Columns("Column3").ContextMenuStrip
                ' The menu opens asynchronously, so the window loop is pumped until it is visible;
                ' it is closed before the row check so that it stays open in no later test.
                Assert.True(Pump(Function() menu.Visible))
                menu.Close()
                Assert.Equal(1, form.clickedCell.RowIndex)
            End Sub)
    End Sub
End Class
