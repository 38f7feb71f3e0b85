''' <summary>
''' Drives the edit window that is opened from the second item of the row menu, for the row that
''' clickedCell points at, and checks what it changes in the grid and on the network module. The
''' WhenShown hook is always set before PerformClick, because the edit window is modal and the click
''' returns only after the hook has filled the fields and pressed save or cancel inside that
''' window's loop. The tests that reach a module start a listener at a loopback address and stop it
''' in Finally even when an assertion fails. One test changes CFGAPI_ADDRESS and puts back the value
''' StartApp set; StartApp sets it only once per run, so later tests depend on that value being
''' restored. The expected limit values, 1500 for filter index 4 and 2000 for lamp index 2, follow
''' from which combo-box index is chosen.
''' </summary>
Public Class ProjectorSettingTests

    <Fact>
    Public Sub SavingChangesTheRowAndMovesTheModule()
        Dim projector As ProjectorDevice = StartProjector("127.0.0.2", Sub(p) p.HostName = "PJ 127.0.0.2")
        Try
            Run(Sub()
                    Dim form As Form1 = StartApp()
                    form.LoadFile(ListFile(ListRow("ON", "127.0.0.2", "300", "1000", "1"), ListRow("ON", "127.0.0.4", "300", "1000", "1")))
                    form.clickedCell = form.ServerDataGridView("Column2", 0)
                    WhenShown("EditSettingForm", Sub(window)
                                                     Dim edit As EditSettingForm = window
                                                     edit.GroupNameTextBox.Text = "Room 3"
                                                     edit.IPText.Text = "127.0.0.3"
                                                     edit.newhostname.Text = "PJ-NEW"
                                                     edit.FilterTimerComboBox.SelectedIndex = 4
                                                     Click(edit.SaveSettingPicture)
                                                 End Sub)
                    form.ServerDataGridView.Columns("Column1").ContextMenuStrip.Items(1).PerformClick()
                    Dim grid As DataGridView = form.ServerDataGridView
                    Assert.Equal({"Room 3", "127.0.0.3", "PJ-NEW", "1500"}, {"Column2", "Column3", "Column4", "Column8"}.Select(Function(c) CStr(grid(c, 0).Value)))
                    Assert.Equal({"Group 127.0.0.4", "127.0.0.4", "PJ 127.0.0.4", "300"}, {"Column2", "Column3", "Column4", "Column8"}.Select(Function(c) CStr(grid(c, 1).Value)))
                    Assert.True(Pump(Function() projector.IP = "127.0.0.3"))
                    Assert.Contains("127.0.0.3@PJ-NEW@00-60-E9-00-00-02@127.0.0.254@255.0.0.0@OFF@1", Atop.CFGAPI.SearchModules(500))
                    Click(form.GetPicture)
                    Assert.Equal({"power", "warning"}, {ImageName(grid("Column9", 0).Value), ImageName(grid("Column9", 1).Value)})
                End Sub)
        Finally
            projector.Stop()
        End Try
    End Sub

    <Fact>
    Public Sub OnlyChangedNetworkValuesArePushed()
        Dim projector As ProjectorDevice = StartProjector("127.0.0.2", Sub(p) p.HostName = "Named by the module")
        Try
            Run(Sub()
                    Dim form As Form1 = StartApp()
                    form.LoadFile(ListFile(ListRow("ON", "127.0.0.2", "300", "1000", "1")))
                    form.clickedCell = form.ServerDataGridView("Column2", 0)
                    WhenShown("EditSettingForm", Sub(window)
                                                     Dim edit As EditSettingForm = window
                                                     edit.GroupNameTextBox.Text = "Room 2"
                                                     edit.LampTimerComboBox.SelectedIndex = 2
                                                     Click(edit.SaveSettingPicture)
                                                 End Sub)
                    form.ServerDataGridView.Columns("Column1").ContextMenuStrip.Items(1).PerformClick()
                    Assert.Equal({"Room 2", "2000"}, {form.ServerDataGridView("Column2", 0).Value, form.ServerDataGridView("Column15", 0).Value})
                    Pump(Function() False, 500)
                    Assert.Equal("Named by the module", projector.HostName)
                End Sub)
        Finally
            projector.Stop()
        End Try
    End Sub

    <Fact>
    Public Sub AFailedPushToTheModuleIsReported()
        Run(Sub()
                Dim form As Form1 = StartApp()
                form.LoadFile(ListFile(ListRow("ON", "127.0.0.2", "300", "1000", "1")))
                Environment.SetEnvironmentVariable("CFGAPI_ADDRESS", "no module here")
                Try
                    Dim message As Func(Of String) = AnswerMessage(DialogResult.OK)
                    form.ResetLANModule(0)
                    Assert.NotNull(message())
                Finally
                    Environment.SetEnvironmentVariable("CFGAPI_ADDRESS", "127.255.255.255")
                End Try
            End Sub)
    End Sub

    <Fact>
    Public Sub DhcpLocksTheAddressFields()
        Run(Sub()
                Dim form As Form1 = StartApp()
                form.LoadFile(ListFile(ListRow("ON", "127.0.0.2", "300", "1000", "1").Replace("OFF", "ON")))
                form.clickedCell = form.ServerDataGridView("Column2", 0)
                Dim locked As New List(Of Boolean)
                WhenShown("EditSettingForm", Sub(window)
                                                 Dim edit As EditSettingForm = window
                                                 locked.Add(edit.IPText.Enabled Or edit.GatewayText.Enabled Or edit.MaskText.Enabled)
                                                 edit.DHCPflag.Checked = False
                                                 locked.Add(edit.IPText.Enabled And edit.GatewayText.Enabled And edit.MaskText.Enabled)
                                                 Click(edit.CancelSavePicture)
                                             End Sub)
                form.ServerDataGridView.Columns("Column1").ContextMenuStrip.Items(1).PerformClick()
                Assert.Equal({False, True}, locked)
                Assert.Equal("ON", form.ServerDataGridView("Column16", 0).Value)
            End Sub)
    End Sub
End Class
