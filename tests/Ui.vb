' Runs the program's windows on one thread, as the program itself does, and drives them there.
Imports System.Collections.Concurrent
Imports System.Globalization
Imports System.Reflection
Imports System.Resources
Imports System.Runtime.ExceptionServices
Imports System.Threading
Imports TalsaRel

Module Ui
    Private ReadOnly work As New BlockingCollection(Of Action)
    Private uiThread As Thread
    Private started As Boolean

    ''' <summary>
    ''' Runs the action on the windows' thread and waits for it; its failure fails the test.
    ''' </summary>
    Public Sub Run(ByVal action As Action)
        SyncLock work
            If uiThread Is Nothing Then
                uiThread = New Thread(Sub()
                                          For Each item As Action In work.GetConsumingEnumerable()
                                              item()
                                          Next
                                      End Sub)
                uiThread.IsBackground = True
                uiThread.SetApartmentState(ApartmentState.STA)
                uiThread.Start()
            End If
        End SyncLock
        Dim failure As Exception = Nothing
        Using done As New ManualResetEventSlim
            work.Add(Sub()
                         Try
                             action()
                         Catch ex As Exception
                             failure = ex
                         End Try
                         done.Set()
                     End Sub)
            done.Wait()
        End Using
        If failure IsNot Nothing Then ExceptionDispatchInfo.Capture(failure).Throw()
    End Sub

    ''' <summary>
    ''' The program's main window with an empty list. It is started once, with every image resource
    ''' tagged with its name, so that a test can tell which icon a cell or button shows.
    ''' </summary>
    Public Function StartApp() As Form1
        If Not started Then
            started = True
            ' Every projector stand-in listens on the loopback.
            Environment.SetEnvironmentVariable("CFGAPI_ADDRESS", "127.255.255.255")
            For Each name As String In New String() {"Resources", "ICONResource", "ICONResource2"}
                GetType(Form1).Assembly.GetType("TalsaRel.My.Resources." & name).GetField("resourceMan", BindingFlags.NonPublic Or BindingFlags.Static).SetValue(Nothing, New NamedImages)
            Next
            Global.TalsaRel.My.MyProject.Forms.Form1.Show()
            Pump(Function() False, 200)
        End If
        Global.TalsaRel.My.MyProject.Forms.Form1.ServerDataGridView.Rows.Clear()
        Return Global.TalsaRel.My.MyProject.Forms.Form1
    End Function

    ''' <summary>
    ''' Writes a projector list file as SaveFile does: one tab-separated line of 11 fields a row.
    ''' </summary>
    Public Function ListFile(ByVal ParamArray rows() As String) As String
        Dim path As String = IO.Path.GetTempFileName()
        IO.File.WriteAllLines(path, New String() {"[Srart]", rows.Length.ToString}.Concat(rows).Concat(New String() {"[End]"}))
        Return path
    End Function

    ''' <summary>
    ''' Starts a projector stand-in at ip, set up by configure; the caller stops it.
    ''' </summary>
    Public Function StartProjector(ByVal ip As String, ByVal configure As Action(Of ProjectorDevice)) As ProjectorDevice
        Dim device As New ProjectorDevice With {.IP = ip, .MAC = MacOf(ip)}
        configure(device)
        device.Start()
        Return device
    End Function

    ''' <summary>
    ''' The MAC that the tests give the module at ip: its last number in the last place.
    ''' </summary>
    Public Function MacOf(ByVal ip As String) As String
        Return "00-60-E9-00-00-" & ip.Split("."c)(3).PadLeft(2, "0"c)
    End Function

    Public Function DefaultsFile() As String
        Return IO.Path.Combine(Global.TalsaRel.My.MyProject.Application.Info.DirectoryPath, "defaultsetting.ini")
    End Function

    ''' <summary>
    ''' Writes the default settings file with the given "key=value" entries and reads it back.
    ''' </summary>
    Public Sub UseDefaults(ByVal form As Form1, ByVal ParamArray entries() As String)
        IO.File.WriteAllText(DefaultsFile, "[defaults]" & vbCrLf & String.Join(vbCrLf, entries) & vbCrLf)
        form.initialdefaultsetting()
    End Sub

    ''' <summary>
    ''' One line of a projector list file: monitored, group, IP, host, MAC, limits and model ID.
    ''' </summary>
    Public Function ListRow(ByVal monitor As String, ByVal ip As String, ByVal filterLimit As String, ByVal lampLimit As String, ByVal modelId As String) As String
        Return String.Join(vbTab, monitor, "Group " & ip, ip, "PJ " & ip, MacOf(ip), "127.0.0.254", "255.0.0.0", filterLimit, lampLimit, "OFF", modelId)
    End Function

    Private Class NamedImages
        Inherits ResourceManager
        Public Overrides Function GetObject(ByVal name As String, ByVal culture As CultureInfo) As Object
            Return New Bitmap(1, 1) With {.Tag = name}
        End Function
        Public Overrides Function GetObject(ByVal name As String) As Object
            Return GetObject(name, Nothing)
        End Function
    End Class

    ''' <summary>
    ''' The resource name of the image a cell or picture shows.
    ''' </summary>
    Public Function ImageName(ByVal image As Object) As String
        Return CType(image, Image).Tag
    End Function

    ''' <summary>
    ''' Lets the windows work until the condition holds or the time is up; tells whether it held.
    ''' </summary>
    Public Function Pump(ByVal condition As Func(Of Boolean), Optional ByVal milliseconds As Integer = 5000) As Boolean
        Dim deadline As DateTime = DateTime.Now.AddMilliseconds(milliseconds)
        Do
            Application.DoEvents()
            If condition() Then Return True
            Thread.Sleep(10)
        Loop While DateTime.Now < deadline
        Return False
    End Function

    Public Sub Click(ByVal control As Control)
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(control, New Object() {EventArgs.Empty})
    End Sub

    ''' <summary>
    ''' Runs the action, from inside the modal loop that shows it, once a window whose type name is
    ''' typeName has been open for a while: Mono lets timers tick while it maps a window, before
    ''' that loop starts.
    ''' </summary>
    Public Sub WhenShown(ByVal typeName As String, ByVal action As Action(Of Form))
        Dim watch As New Windows.Forms.Timer With {.Interval = 50}
        Dim seen As Integer = 0
        AddHandler watch.Tick, Sub()
                                   For Each open As Form In Application.OpenForms
                                       If open.Visible AndAlso open.GetType.Name = typeName Then
                                           seen += 1
                                           If seen < 5 Then Exit For
                                           watch.Dispose()
                                           action(open)
                                           Exit For
                                       End If
                                   Next
                               End Sub
        watch.Start()
    End Sub

    ''' <summary>
    ''' Answers the next message box with the given button and returns a function that gives its
    ''' text, or Nothing while none was shown.
    ''' </summary>
    Public Function AnswerMessage(ByVal answer As DialogResult) As Func(Of String)
        Dim text As String = Nothing
        WhenShown("MessageBoxForm", Sub(box)
                                        text = box.GetType.GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(box)
                                        box.DialogResult = answer
                                    End Sub)
        Return Function() text
    End Function

    ''' <summary>
    ''' A language string of the program.
    ''' </summary>
    Public Function Text(ByVal key As String) As String
        Return Global.TalsaRel.My.MyProject.Forms.Form1.rm.GetString(key)
    End Function
End Module
