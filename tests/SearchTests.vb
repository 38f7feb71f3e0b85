''' <summary>
''' Checks the search window, reached through the main window's search picture, which lists the
''' modules that answer on the loopback and lets chosen ones be saved as grid rows. In the full run,
''' the WhenShown hook reads the list, sorts it for a stable comparison, selects each IP in turn,
''' names its group, saves it and then closes the window; after that the main window's rows, and a
''' status read on them, are checked. The saved rows take their filter and lamp limits from the
''' defaults written by UseDefaults, 800 and 1500. The second module is given the ServerForm's
''' Set_Port value as model ID and listens on port 9761, so the status read reaches it only through
''' that port and shows "standby" for its power "800". With no module listening, a direct search
''' leaves the list empty and saving adds no row.
''' </summary>
Public Class SearchTests

    <Fact>
    Public Sub SearchListsTheModulesAndSaveAddsThemToTheList()
        Dim setPort As String = Nothing
        Run(Sub() setPort = Global.TalsaRel.My.MyProject.Forms.ServerForm.Set_Port)
        Dim first As ProjectorDevice = StartProjector("127.0.0.2", Sub(p) p.HostName = "PJ-A")
        Dim second As ProjectorDevice = StartProjector("127.0.0.3", Sub(p)
                                                                          p.HostName = "PJ-B"
                                                                          p.Power = "800"
                                                                          p.Port = 9761
                                                                          p.ModelID = setPort
                                                                      End Sub)
        Try
            Run(Sub()
                    Dim form As Form1 = StartApp()
                    UseDefaults(form, "filteralarm=800", "lampalarm=1500")
                    Dim listed As New List(Of String)
                    WhenShown("ServerForm", Sub(window)
                                                Dim search As ServerForm = window
                                                For Each found As ListViewItem In search.ModuleListView.Items
                                                    listed.Add(String.Join("@", found.SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(s) s.Text)))
                                                Next
                                                listed.Sort()
                                                For Each ip As String In {"127.0.0.2", "127.0.0.3"}
                                                    search.ModuleListView.Items.Cast(Of ListViewItem).First(Function(i) i.Text = ip).Selected = True
                                                    search.GroupNameTextBox.Text = "Room " & ip
                                                    Click(search.SaveSettingPicture)
                                                Next
                                                Click(search.PictureBox1)
                                            End Sub)
                    Click(form.SearchIPPicture)
                    Assert.Equal({"127.0.0.2@PJ-A@00-60-E9-00-00-02@127.0.0.254@255.0.0.0@OFF@1", "127.0.0.3@PJ-B@00-60-E9-00-00-03@127.0.0.254@255.0.0.0@OFF@2"}, listed)
                    Assert.True(form.Visible)
                    Dim grid As DataGridView = form.ServerDataGridView
                    Assert.Equal(2, grid.Rows.Count)
                    Assert.Equal({"True", "Room 127.0.0.3", "127.0.0.3", "PJ-B", "00-60-E9-00-00-03", "127.0.0.254", "255.0.0.0", "800", "1500", "OFF", "2"},
                                 {"Column1", "Column2", "Column3", "Column4", "Column5", "Column6", "Column7", "Column8", "Column15", "Column16", "Column17"}.Select(Function(c) CStr(grid(c, 1).Value)))
                    Click(form.GetPicture)
                    Assert.Equal({"power", "standby"}, {ImageName(grid("Column9", 0).Value), ImageName(grid("Column9", 1).Value)})
                End Sub)
        Finally
            first.Stop()
            second.Stop()
        End Try
    End Sub

    <Fact>
    Public Sub WithNoModuleThereIsNothingToListOrSave()
        Run(Sub()
                Dim form As Form1 = StartApp()
                Dim search As ServerForm = Global.TalsaRel.My.MyProject.Forms.ServerForm
                search.SearchModules()
                Assert.Equal(0, search.ModuleListView.Items.Count)
                search.SaveProjector()
                Assert.Equal(0, form.ServerDataGridView.Rows.Count)
            End Sub)
    End Sub
End Class
