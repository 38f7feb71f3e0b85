''' <summary>
''' Checks the status read that the get picture and automatic polling trigger on each monitored row,
''' which fills the status image columns and the two counter cells from listeners started at
''' loopback addresses. allChecks writes filter and lamp alarm defaults and turns every check on, so
''' each column is filled whenever a device answers. In the main case, a powered device with input
''' "003" and an alarm limit of 5 is expected to show "power SysOK VGA_2 Tlevel2", with the Column11
''' cell red and the Column10 cell black. A standby device leaves the other images as "notread", an
''' address with no device shows "warning", and an unmonitored row keeps its loaded image even
''' though a device answers at its address. Rows whose model ID equals Set_Port are reached on port
''' 9761. The auto picture turns polling on and off: while polling it disables the get, load and
''' search pictures and shows "stop_on", and it polls at once without waiting for a later tick.
''' </summary>
Public Class StatusTests
    Private ReadOnly allChecks() As String = {"filteralarm=300", "lampalarm=1000", "alarmcheck=1", "sourcecheck=1", "checktimer=1", "filtercheck=1", "lampcheck=1"}

    <Fact>
    Public Sub GetStatusFillsEachMonitoredRow()
        Dim projectorOn As ProjectorDevice = StartProjector("127.0.0.2", Sub(p)
                                                                               p.Input = "003"
                                                                               p.LampMinutes = 3000
                                                                               p.FilterMinutes = 600
                                                                           End Sub)
        Dim projectorStandby As ProjectorDevice = StartProjector("127.0.0.3", Sub(p) p.Power = "800")
        Dim projectorSkipped As ProjectorDevice = StartProjector("127.0.0.5", Sub(p) p.Power = "000")
        Try
            Run(Sub()
                    Dim form As Form1 = StartApp()
                    UseDefaults(form, allChecks)
                    form.LoadFile(ListFile(ListRow("ON", "127.0.0.2", "5", "1000", "1"), ListRow("ON", "127.0.0.3", "300", "1000", "1"),
                                           ListRow("ON", "127.0.0.4", "300", "1000", "1"), ListRow("OFF", "127.0.0.5", "300", "1000", "1")))
                    Click(form.GetPicture)
                    Dim grid As DataGridView = form.ServerDataGridView
                    Dim cells As Func(Of Integer, String) = Function(row) String.Join(" ", {"Column9", "Column12", "Column13", "Column14"}.Select(Function(c) ImageName(grid(c, row).Value)))
                    Assert.Equal("power SysOK VGA_2 Tlevel2", cells(0))
                    Assert.Equal({" 50", " 10"}, {grid("Column10", 0).Value, grid("Column11", 0).Value})
                    Assert.Equal(Color.Black, grid("Column10", 0).Style.ForeColor)
                    Assert.Equal(Color.Red, grid("Column11", 0).Style.ForeColor)
                    Assert.Equal("standby notread notread notread", cells(1))
                    Assert.Equal("warning", ImageName(grid("Column9", 2).Value))
                    Assert.Equal("white9030", ImageName(grid("Column9", 3).Value))
                End Sub)
        Finally
            projectorOn.Stop()
            projectorStandby.Stop()
            projectorSkipped.Stop()
        End Try
    End Sub

    <Fact>
    Public Sub RowsOfTheSetPortModelAreReachedOnPort9761()
        Dim projector As ProjectorDevice = StartProjector("127.0.0.2", Sub(p) p.Port = 9761)
        Try
            Run(Sub()
                    Dim form As Form1 = StartApp()
                    UseDefaults(form, allChecks)
                    form.LoadFile(ListFile(ListRow("ON", "127.0.0.2", "300", "1000", Global.TalsaRel.My.MyProject.Forms.ServerForm.Set_Port)))
                    Click(form.GetPicture)
                    Assert.Equal("power", ImageName(form.ServerDataGridView("Column9", 0).Value))
                End Sub)
        Finally
            projector.Stop()
        End Try
    End Sub

    <Fact>
    Public Sub AutoPollingStartsAtOnceAndStopsOnTheSecondClick()
        Dim projector As ProjectorDevice = StartProjector("127.0.0.2", Sub(p) p.Power = "800")
        Try
            Run(Sub()
                    Dim form As Form1 = StartApp()
                    UseDefaults(form, allChecks)
                    form.LoadFile(ListFile(ListRow("ON", "127.0.0.2", "300", "1000", "1")))
                    Click(form.AutoPicture)
                    Assert.Equal({False, False, False}, {form.GetPicture.Enabled, form.LoadPicture.Enabled, form.SearchIPPicture.Enabled})
                    Assert.Equal("stop_on", ImageName(form.AutoPicture.Image))
                    Assert.True(Pump(Function() ImageName(form.ServerDataGridView("Column9", 0).Value) = "standby", 10000))
                    Click(form.AutoPicture)
                    Assert.Equal({True, True, True}, {form.GetPicture.Enabled, form.LoadPicture.Enabled, form.SearchIPPicture.Enabled})
                    Assert.Equal("auto_on", ImageName(form.AutoPicture.Image))
                End Sub)
        Finally
            projector.Stop()
        End Try
    End Sub
End Class
