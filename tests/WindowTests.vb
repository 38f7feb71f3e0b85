Imports System.IO

Public Class WindowTests

    <Fact>
    Public Sub SavedDefaultsAreWrittenUsedAndReadBack()
        Run(Sub()
                Dim form As Form1 = StartApp()
                File.Delete(DefaultsFile)
                form.initialdefaultsetting()
                Assert.Equal({"NO", "NO", "NO"}, {form.filterdefault, form.lampdefault, form.autochecktimer})
                form.LoadFile(ListFile(ListRow("ON", "127.0.0.2", "300", "1000", "1"), ListRow("ON", "127.0.0.3", "500", "2000", "1")))
                Click(form.SettingPicture)
                Dim settings As SettingForm = Global.TalsaRel.My.MyProject.Forms.SettingForm
                Assert.True(Pump(Function() settings.Visible))
                settings.FilterTimerComboBox.SelectedIndex = 2
                settings.LampTimerComboBox.SelectedIndex = 1
                settings.CheckComboBox.SelectedIndex = 1
                settings.AlarmBox.Checked = False
                settings.SourceCheckBox.Checked = True
                Click(settings.SaveSettingPicture)
                Assert.Equal({"[defaults]", "filteralarm=800", "lampalarm=1500", "alarmcheck=0", "sourcecheck=1", "filtercheck=0", "lampcheck=0", "checktimer=3"},
                             File.ReadAllText(DefaultsFile).Split({vbCrLf}, StringSplitOptions.RemoveEmptyEntries))
                Assert.Equal({"800", "1500", "800", "1500"}, {form.ServerDataGridView("Column8", 0).Value, form.ServerDataGridView("Column15", 0).Value, form.ServerDataGridView("Column8", 1).Value, form.ServerDataGridView("Column15", 1).Value})
                form.filterdefault = Nothing
                form.alarmcheck = Nothing
                form.initialdefaultsetting()
                Assert.Equal({"800", "1500", "0", "1", "3"}, {form.filterdefault, form.lampdefault, form.alarmcheck, form.sourcecheck, form.autochecktimer})
                Click(form.SettingPicture)
                settings = Global.TalsaRel.My.MyProject.Forms.SettingForm
                Assert.True(Pump(Function() settings.Visible))
                Assert.Equal({2, 1, 1}, {settings.FilterTimerComboBox.SelectedIndex, settings.LampTimerComboBox.SelectedIndex, settings.CheckComboBox.SelectedIndex})
                Assert.False(settings.AlarmBox.Checked)
                Click(settings.CancelSavePicture)
            End Sub)
    End Sub

    <Fact>
    Public Sub SavingDefaultsReplacesTheKeysOfAnExistingFileInPlace()
        Run(Sub()
                StartApp()
                File.WriteAllText(DefaultsFile, "[other]" & vbCrLf & "checktimer=9" & vbCrLf & "[defaults]" & vbCrLf & "lampalarm=1000" & vbCrLf & "checktimer=10" & vbCrLf & "[more]" & vbCrLf & "x=1" & vbCrLf)
                Dim settings As New SettingForm
                settings.FilterTimerComboBox.SelectedIndex = 0
                settings.LampTimerComboBox.SelectedIndex = 2
                settings.CheckComboBox.SelectedIndex = 0
                settings.Savesetting()
                Assert.Equal("[other]|checktimer=9|[defaults]|lampalarm=2000|checktimer=1|filteralarm=300|alarmcheck=1|sourcecheck=1|filtercheck=1|lampcheck=1|[more]|x=1|",
                             File.ReadAllText(DefaultsFile).Replace(vbCrLf, "|"))
            End Sub)
    End Sub

    <Fact>
    Public Sub DefaultsOfAnEmptySectionStayUnsetAndSaveWithoutALampChoice()
        Run(Sub()
                Dim form As Form1 = StartApp()
                File.WriteAllText(DefaultsFile, "[defaults]" & vbCrLf & "[more]" & vbCrLf & "lampalarm=2000" & vbCrLf)
                form.initialdefaultsetting()
                Assert.Equal("NO", form.lampdefault)
                form.LoadFile(ListFile(ListRow("ON", "127.0.0.2", "300", "1000", "1")))
                Click(form.SettingPicture)
                Dim settings As SettingForm = Global.TalsaRel.My.MyProject.Forms.SettingForm
                Assert.True(Pump(Function() settings.Visible))
                settings.FilterTimerComboBox.SelectedIndex = 2
                Click(settings.SaveSettingPicture)
                Assert.Equal({"800", "1000"}, {form.ServerDataGridView("Column8", 0).Value, form.ServerDataGridView("Column15", 0).Value})
                Assert.True(Pump(Function() Not settings.Visible))
            End Sub)
    End Sub

    <Fact>
    Public Sub AboutShowsTheProductAndCloses()
        Run(Sub()
                Dim form As Form1 = StartApp()
                Click(form.AboutPicture)
                Dim about As AboutBox = Global.TalsaRel.My.MyProject.Forms.AboutBox
                Assert.True(Pump(Function() about.Visible))
                Assert.Equal("Network Control", about.LabelProductName.Text)
                Click(about.OKButton)
                Assert.True(Pump(Function() Not about.Visible))
            End Sub)
    End Sub

    <Fact>
    Public Sub MinimizeHidesToTheTrayAndTheTrayMenuRestores()
        Run(Sub()
                Dim form As Form1 = StartApp()
                Click(form.MinPicture)
                Assert.True(Pump(Function() Not form.Visible))
                Assert.True(form.NotifyIcon1.Visible)
                form.MenuItem1.PerformClick()
                Assert.True(Pump(Function() form.Visible And form.WindowState = FormWindowState.Normal))
                Assert.False(form.NotifyIcon1.Visible)
            End Sub)
    End Sub
End Class
