Imports System.Text.Encoding
Imports System.Web
Imports System.Runtime.InteropServices
Imports VB = Microsoft.VisualBasic
Imports Winsock_Control
Imports System.Threading
Imports System.Globalization
Imports System.Resources
Imports System.ComponentModel
Imports System.Data.SqlClient
Imports System.Data.SqlTypes



<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form1


    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Owns the timers, image list and tray icon made in InitializeComponent, plus the row menu and
    ''' both timers made in New, so one Dispose call releases them all.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Keys are set by position: index 0 is Search_off, 1 is Search_on and 2 is Search_off_s.
    ''' </summary>
    Friend WithEvents flashimageList As System.Windows.Forms.ImageList
    ''' <summary>
    ''' No timer here starts enabled. Timer5 ticks every 500 ms, AutoTimer every 1000 ms and Timer3
    ''' every 300 ms, while Timer2 keeps the default 100 ms.
    ''' </summary>
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    ''' <summary>
    ''' The designer gives it the loopback address and port 80 at both ends, so these are only the
    ''' values it starts with before any projector is targeted.
    ''' </summary>
    Friend WithEvents Winsock As Winsock_Control.Winsock
    Friend WithEvents Timer5 As System.Windows.Forms.Timer
    ''' <summary>
    ''' MSGText, TextBox10 and TextBox1 are all created hidden, and TextBox10 also starts disabled
    ''' with the text "0", so none of them show unless code changes Visible.
    ''' </summary>
    Friend WithEvents MSGText As System.Windows.Forms.TextBox
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    Friend WithEvents AutoTimer As System.Windows.Forms.Timer
    Friend WithEvents OpenFileDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents SaveFileDialog As System.Windows.Forms.SaveFileDialog
    Friend WithEvents Timer3 As System.Windows.Forms.Timer
    ''' <summary>
    ''' These 60x47 picture boxes act as the toolbar, all at y 35 and spaced 66 px apart from
    ''' GetPicture at x 374 to ExitPicture at x 834; TabStop is False on each, so the keyboard
    ''' cannot reach them.
    ''' </summary>
    Friend WithEvents LoadPicture As System.Windows.Forms.PictureBox
    Friend WithEvents ExitPicture As System.Windows.Forms.PictureBox
    Friend WithEvents SearchIPPicture As System.Windows.Forms.PictureBox
    Friend WithEvents SettingPicture As System.Windows.Forms.PictureBox
    Friend WithEvents AboutPicture As System.Windows.Forms.PictureBox
    Friend WithEvents AutoPicture As System.Windows.Forms.PictureBox
    Friend WithEvents GetPicture As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' ClosePicture and MinPicture are 12x12 images at the top right (x 882 and 865), placed where
    ''' title-bar buttons would sit on a form that has none.
    ''' </summary>
    Friend WithEvents ClosePicture As System.Windows.Forms.PictureBox
    Friend WithEvents SavePicture As System.Windows.Forms.PictureBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents MinPicture As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' Visible is set in InitializeComponent, so the tray icon appears as soon as the form is
    ''' built, not only when it is minimized; its menu is ContextMenu1 with MenuItem1 as the bold
    ''' default item.
    ''' </summary>
    Friend WithEvents NotifyIcon1 As System.Windows.Forms.NotifyIcon
    Friend WithEvents ContextMenu1 As System.Windows.Forms.ContextMenu
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' Created hidden.
    ''' </summary>
    Friend WithEvents Label1 As System.Windows.Forms.Label
    ''' <summary>
    ''' Columns are added in the order 1, 2, 3, 4, 9, 14, 12, 13, 10, 11, 5, 6, 7, 8, 15, 16, 17, so
    ''' a column's index differs from its name: Column9 is index 4 and Column5 is index 10. Users
    ''' may drag columns, which changes DisplayIndex only.
    ''' </summary>
    Friend WithEvents ServerDataGridView As System.Windows.Forms.DataGridView
    ''' <summary>
    ''' The check box stores the strings "ON" and "OFF" as its values, not Boolean values.
    ''' </summary>
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' The four image columns, indexes 4 to 7, show power status, temperature, alarm and source as
    ''' pictures rather than text.
    ''' </summary>
    Friend WithEvents Column9 As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents Column14 As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents Column12 As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents Column13 As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents Column10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column7 As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' Column8 and Column15 are the only read-only columns, and Column17 is hidden, so its value
    ''' stays in the row without being shown.
    ''' </summary>
    Friend WithEvents Column8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column15 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column16 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column17 As System.Windows.Forms.DataGridViewTextBoxColumn

    Private rcCaption As System.Drawing.Rectangle
    ''' <summary>
    ''' Assigned once in New; each read of a My.Resources property builds a new Bitmap, so keeping
    ''' this reference avoids reloading it.
    ''' </summary>
    Public WhiteBMP As System.Drawing.Bitmap
    Public MAXNUM As Integer
    ''' <summary>
    ''' Read in New after InitializeComponent, so it holds 17, the count of columns passed to
    ''' AddRange; it does not follow columns added later.
    ''' </summary>
    Public ColumnNumber As Integer
    Public searchtable As String(,)
    Public clickedCell As System.Windows.Forms.DataGridViewCell
    Public connecttimerflag As Boolean
    Private tmpstr As String
    Public messagebuffer As String
    Private cnt As Integer
    Public GetDataFail As Boolean
    Public checkcounter As Integer
    Public moduleindex As Integer
    Private Const LoopCounterMax As Integer = 5
    Private poweronflag As Boolean
    Public autoupdatecounter As Integer
    Private savefilename As String
    Public filterdefault As String
    Public lampdefault As String
    Public alarmcheck As String
    Public sourcecheck As String
    Public autochecktimer As String
    Public filtercheck As String
    Public lampcheck As String
    Public selected As Boolean
    Public flag_function As Integer
    Public receivedataflag As Boolean
    Private receivedata As String
    ''' <summary>
    ''' The form has no border or title bar, so code must handle moving the window.
    ''' </summary>
    Private lCurX As Long
    Private lCurY As Long
    Private IsDragging As Boolean
    Private deleteMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private settingMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private linkMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private rowMenu As System.Windows.Forms.ContextMenuStrip
    ''' <summary>
    ''' Built in New over the named resource set embedded in this assembly.
    ''' </summary>
    Public rm As System.Resources.ResourceManager
    Public ci As System.Globalization.CultureInfo
    Private inprocess As Boolean
    Private newtooltip As MyTooltip
    Private readdelaytime As Integer
    Public SyvomexVersion As Integer

    ''' <summary>
    ''' The ANSI entry point converts every string to the system code page, so characters outside it
    ''' do not survive the write.
    ''' </summary>
    Public Declare Function WritePrivateProfileString Lib "kernel32" Alias "WritePrivateProfileStringA" (ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal lpString As String, ByVal lpFileName As String) As Long

    ''' <summary>
    ''' The attribute makes the debugger step over this method.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' components stays Nothing if InitializeComponent never ran. When disposing is False, the
        ' call comes from the finalizer and managed objects must not be touched.
        If disposing AndAlso components IsNot Nothing Then
            ' This releases the timers, image list and tray icon created with this container,
            ' which also removes the icon from the tray.
            components.Dispose()
        End If
        ' Runs on both paths so the base form can release its window handle, and on the disposing
        ' path its child controls as well.
        MyBase.Dispose(disposing)
    End Sub

    ''' <summary>
    ''' InitializeComponent must run first: components, which the tooltip, row menu and timers are
    ''' added to, is created there, and the grid's column count is zero until its AddRange call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        ' The tooltip is passed the same container, tying it to the form's Dispose.
        newtooltip = New MyTooltip(components)
        rm = New System.Resources.ResourceManager("TalsaRel.Language", GetType(Form1).Assembly)
        rowMenu = New System.Windows.Forms.ContextMenuStrip(components)
        deleteMenuItem = New System.Windows.Forms.ToolStripMenuItem
        settingMenuItem = New System.Windows.Forms.ToolStripMenuItem
        linkMenuItem = New System.Windows.Forms.ToolStripMenuItem
        ' These items are built in code and are not WithEvents fields, so their Click handlers
        ' must be attached with AddHandler.
        AddHandler deleteMenuItem.Click, AddressOf deleteMenuItem_Click
        AddHandler settingMenuItem.Click, AddressOf settingMenuItem_Click
        AddHandler linkMenuItem.Click, AddressOf linkMenuItem_Click
        ' Both timers join components, so Dispose stops and releases them with the rest.
        tTimer = New System.Windows.Forms.Timer(components)
        tMyTimer = New System.Windows.Forms.Timer(components)
        WhiteBMP = My.Resources.white9030
        ColumnNumber = ServerDataGridView.ColumnCount
        ' Milliseconds a projector gets to answer a query before its reply is read.
        readdelaytime = 300
        ' Load cannot fire until the constructor has returned and the form is shown, so rm, the
        ' menus and the timers are already set up when Form1_Load runs.
        AddHandler Load, AddressOf Form1_Load
        AddHandler MouseDown, AddressOf Form1_MouseDown
        AddHandler MouseMove, AddressOf Form1_MouseMove
        AddHandler MouseUp, AddressOf Form1_MouseUp
        AddHandler Resize, AddressOf Form1_Resize
    End Sub

<System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        DataGridViewCellStyle1 = New System.Windows.Forms.DataGridViewCellStyle
        Me.flashimageList = New System.Windows.Forms.ImageList(Me.components)
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer5 = New System.Windows.Forms.Timer(Me.components)
        Me.MSGText = New System.Windows.Forms.TextBox
        Me.TextBox10 = New System.Windows.Forms.TextBox
        Me.AutoTimer = New System.Windows.Forms.Timer(Me.components)
        Me.OpenFileDialog = New System.Windows.Forms.OpenFileDialog
        Me.SaveFileDialog = New System.Windows.Forms.SaveFileDialog
        Me.Timer3 = New System.Windows.Forms.Timer(Me.components)
        Me.LoadPicture = New System.Windows.Forms.PictureBox
        Me.ExitPicture = New System.Windows.Forms.PictureBox
        Me.SearchIPPicture = New System.Windows.Forms.PictureBox
        Me.SettingPicture = New System.Windows.Forms.PictureBox
        Me.AboutPicture = New System.Windows.Forms.PictureBox
        Me.AutoPicture = New System.Windows.Forms.PictureBox
        Me.GetPicture = New System.Windows.Forms.PictureBox
        Me.SavePicture = New System.Windows.Forms.PictureBox
        Me.ClosePicture = New System.Windows.Forms.PictureBox
        Me.MinPicture = New System.Windows.Forms.PictureBox
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.NotifyIcon1 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.ContextMenu1 = New System.Windows.Forms.ContextMenu
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.Label1 = New System.Windows.Forms.Label
        Me.ServerDataGridView = New System.Windows.Forms.DataGridView
        Me.Column1 = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column9 = New System.Windows.Forms.DataGridViewImageColumn
        Me.Column14 = New System.Windows.Forms.DataGridViewImageColumn
        Me.Column12 = New System.Windows.Forms.DataGridViewImageColumn
        Me.Column13 = New System.Windows.Forms.DataGridViewImageColumn
        Me.Column10 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column11 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column7 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column8 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column15 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column16 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column17 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Winsock = New Winsock_Control.Winsock
        CType(Me.LoadPicture, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ExitPicture, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SearchIPPicture, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SettingPicture, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AboutPicture, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AutoPicture, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GetPicture, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SavePicture, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ClosePicture, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MinPicture, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ServerDataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'flashimageList
        '
        Me.flashimageList.ImageStream = CType(resources.GetObject("flashimageList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.flashimageList.TransparentColor = System.Drawing.Color.Transparent
        Me.flashimageList.Images.SetKeyName(0, "Search_off.png")
        Me.flashimageList.Images.SetKeyName(1, "Search_on.png")
        Me.flashimageList.Images.SetKeyName(2, "Search_off_s.png")
        '
        'Timer5
        '
        Me.Timer5.Interval = 500
        '
        'MSGText
        '
        Me.MSGText.Location = New System.Drawing.Point(161, 67)
        Me.MSGText.Name = "MSGText"
        Me.MSGText.Size = New System.Drawing.Size(168, 21)
        Me.MSGText.TabIndex = 13
        Me.MSGText.Visible = False
        '
        'TextBox10
        '
        Me.TextBox10.Enabled = False
        Me.TextBox10.Location = New System.Drawing.Point(271, 38)
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.Size = New System.Drawing.Size(29, 21)
        Me.TextBox10.TabIndex = 16
        Me.TextBox10.Text = "0"
        Me.TextBox10.Visible = False
        '
        'AutoTimer
        '
        Me.AutoTimer.Interval = 1000
        '
        'OpenFileDialog
        '
        Me.OpenFileDialog.FileName = "OpenFileDialog1"
        '
        'Timer3
        '
        Me.Timer3.Interval = 300
        '
        'LoadPicture
        '
        Me.LoadPicture.BackColor = System.Drawing.Color.Transparent
        Me.LoadPicture.Image = My.Resources.ICONResource2._50x39_Load_File
        Me.LoadPicture.Location = New System.Drawing.Point(571, 35)
        Me.LoadPicture.Name = "LoadPicture"
        Me.LoadPicture.Size = New System.Drawing.Size(60, 47)
        Me.LoadPicture.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.LoadPicture.TabIndex = 18
        Me.LoadPicture.TabStop = False
        '
        'ExitPicture
        '
        Me.ExitPicture.BackColor = System.Drawing.Color.Transparent
        Me.ExitPicture.Image = My.Resources.ICONResource2._50x39_Exit
        Me.ExitPicture.Location = New System.Drawing.Point(834, 35)
        Me.ExitPicture.Name = "ExitPicture"
        Me.ExitPicture.Size = New System.Drawing.Size(60, 47)
        Me.ExitPicture.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.ExitPicture.TabIndex = 20
        Me.ExitPicture.TabStop = False
        '
        'SearchIPPicture
        '
        Me.SearchIPPicture.BackColor = System.Drawing.Color.Transparent
        Me.SearchIPPicture.Image = My.Resources.ICONResource2._50x39_Search_IP
        Me.SearchIPPicture.Location = New System.Drawing.Point(505, 35)
        Me.SearchIPPicture.Name = "SearchIPPicture"
        Me.SearchIPPicture.Size = New System.Drawing.Size(60, 47)
        Me.SearchIPPicture.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.SearchIPPicture.TabIndex = 21
        Me.SearchIPPicture.TabStop = False
        '
        'SettingPicture
        '
        Me.SettingPicture.BackColor = System.Drawing.Color.Transparent
        Me.SettingPicture.Image = My.Resources.ICONResource2._50x39_Seting
        Me.SettingPicture.Location = New System.Drawing.Point(703, 35)
        Me.SettingPicture.Name = "SettingPicture"
        Me.SettingPicture.Size = New System.Drawing.Size(60, 47)
        Me.SettingPicture.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.SettingPicture.TabIndex = 22
        Me.SettingPicture.TabStop = False
        '
        'AboutPicture
        '
        Me.AboutPicture.BackColor = System.Drawing.Color.Transparent
        Me.AboutPicture.Image = My.Resources.ICONResource2._50x39_About
        Me.AboutPicture.Location = New System.Drawing.Point(769, 35)
        Me.AboutPicture.Name = "AboutPicture"
        Me.AboutPicture.Size = New System.Drawing.Size(60, 47)
        Me.AboutPicture.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.AboutPicture.TabIndex = 23
        Me.AboutPicture.TabStop = False
        '
        'AutoPicture
        '
        Me.AutoPicture.BackColor = System.Drawing.Color.Transparent
        Me.AutoPicture.Image = My.Resources.ICONResource2._50x39_Auto
        Me.AutoPicture.Location = New System.Drawing.Point(439, 35)
        Me.AutoPicture.Name = "AutoPicture"
        Me.AutoPicture.Size = New System.Drawing.Size(60, 47)
        Me.AutoPicture.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.AutoPicture.TabIndex = 24
        Me.AutoPicture.TabStop = False
        '
        'GetPicture
        '
        Me.GetPicture.BackColor = System.Drawing.Color.Transparent
        Me.GetPicture.Image = My.Resources.ICONResource2._50x39_Get_Status
        Me.GetPicture.Location = New System.Drawing.Point(374, 35)
        Me.GetPicture.Name = "GetPicture"
        Me.GetPicture.Size = New System.Drawing.Size(60, 47)
        Me.GetPicture.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.GetPicture.TabIndex = 25
        Me.GetPicture.TabStop = False
        '
        'SavePicture
        '
        Me.SavePicture.BackColor = System.Drawing.Color.Transparent
        Me.SavePicture.Image = My.Resources.ICONResource2._50x39_Save_File
        Me.SavePicture.Location = New System.Drawing.Point(637, 35)
        Me.SavePicture.Name = "SavePicture"
        Me.SavePicture.Size = New System.Drawing.Size(60, 47)
        Me.SavePicture.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.SavePicture.TabIndex = 19
        Me.SavePicture.TabStop = False
        '
        'ClosePicture
        '
        Me.ClosePicture.Image = My.Resources.ICONResource2._12x12_close_A
        Me.ClosePicture.Location = New System.Drawing.Point(882, 6)
        Me.ClosePicture.Name = "ClosePicture"
        Me.ClosePicture.Size = New System.Drawing.Size(12, 12)
        Me.ClosePicture.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.ClosePicture.TabIndex = 26
        Me.ClosePicture.TabStop = False
        '
        'MinPicture
        '
        Me.MinPicture.Image = My.Resources.ICONResource2._12x12_contraction_A
        Me.MinPicture.Location = New System.Drawing.Point(865, 6)
        Me.MinPicture.Name = "MinPicture"
        Me.MinPicture.Size = New System.Drawing.Size(12, 12)
        Me.MinPicture.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.MinPicture.TabIndex = 30
        Me.MinPicture.TabStop = False
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(208, 38)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(57, 21)
        Me.TextBox1.TabIndex = 28
        Me.TextBox1.Visible = False
        '
        'NotifyIcon1
        '
        Me.NotifyIcon1.ContextMenu = Me.ContextMenu1
        Me.NotifyIcon1.Icon = CType(resources.GetObject("NotifyIcon1.Icon"), System.Drawing.Icon)
        Me.NotifyIcon1.Text = "Network Ver1.02"
        Me.NotifyIcon1.Visible = True
        '
        'ContextMenu1
        '
        Me.ContextMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem1, Me.MenuItem2})
        '
        'MenuItem1
        '
        Me.MenuItem1.DefaultItem = True
        Me.MenuItem1.Index = 0
        Me.MenuItem1.Text = "Nornal window"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 1
        Me.MenuItem2.Text = "Exit "
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(24, 35)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(94, 15)
        Me.Label1.TabIndex = 31
        Me.Label1.Text = "V2.1  2010-7-23"
        Me.Label1.Visible = False
        '
        'ServerDataGridView
        '
        Me.ServerDataGridView.AllowUserToOrderColumns = True
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        Me.ServerDataGridView.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.ServerDataGridView.BackgroundColor = System.Drawing.Color.Silver
        Me.ServerDataGridView.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.ServerDataGridView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.ServerDataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.Column2, Me.Column3, Me.Column4, Me.Column9, Me.Column14, Me.Column12, Me.Column13, Me.Column10, Me.Column11, Me.Column5, Me.Column6, Me.Column7, Me.Column8, Me.Column15, Me.Column16, Me.Column17})
        Me.ServerDataGridView.Location = New System.Drawing.Point(5, 95)
        Me.ServerDataGridView.Name = "ServerDataGridView"
        Me.ServerDataGridView.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        Me.ServerDataGridView.RowTemplate.Height = 24
        Me.ServerDataGridView.Size = New System.Drawing.Size(890, 419)
        Me.ServerDataGridView.TabIndex = 32
        '
        'Column1
        '
        Me.Column1.FalseValue = "OFF"
        Me.Column1.HeaderText = "Monitor"
        Me.Column1.Name = "Column1"
        Me.Column1.TrueValue = "ON"
        '
        'Column2
        '
        Me.Column2.HeaderText = "Group Name"
        Me.Column2.Name = "Column2"
        Me.Column2.Width = 120
        '
        'Column3
        '
        Me.Column3.HeaderText = "IP"
        Me.Column3.Name = "Column3"
        '
        'Column4
        '
        Me.Column4.HeaderText = "Host Name"
        Me.Column4.Name = "Column4"
        '
        'Column9
        '
        Me.Column9.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Column9.FillWeight = 30.0!
        Me.Column9.HeaderText = "Power Status"
        Me.Column9.Name = "Column9"
        '
        'Column14
        '
        Me.Column14.FillWeight = 30.0!
        Me.Column14.HeaderText = "Temp. Level"
        Me.Column14.Name = "Column14"
        '
        'Column12
        '
        Me.Column12.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Column12.FillWeight = 30.0!
        Me.Column12.HeaderText = "Alarm Message"
        Me.Column12.Name = "Column12"
        '
        'Column13
        '
        Me.Column13.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Column13.HeaderText = "Source"
        Me.Column13.Name = "Column13"
        Me.Column13.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Column13.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'Column10
        '
        Me.Column10.HeaderText = "Lamp Timer"
        Me.Column10.Name = "Column10"
        '
        'Column11
        '
        Me.Column11.HeaderText = "Filter Timer"
        Me.Column11.Name = "Column11"
        '
        'Column5
        '
        Me.Column5.HeaderText = "Mac"
        Me.Column5.Name = "Column5"
        '
        'Column6
        '
        Me.Column6.HeaderText = "GateWay"
        Me.Column6.Name = "Column6"
        '
        'Column7
        '
        Me.Column7.HeaderText = "SubMask"
        Me.Column7.Name = "Column7"
        '
        'Column8
        '
        Me.Column8.HeaderText = "Filter Alarm T"
        Me.Column8.Name = "Column8"
        Me.Column8.ReadOnly = True
        '
        'Column15
        '
        Me.Column15.HeaderText = "Lamp Alarm T"
        Me.Column15.Name = "Column15"
        Me.Column15.ReadOnly = True
        '
        'Column16
        '
        Me.Column16.HeaderText = "DHCP"
        Me.Column16.Name = "Column16"
        '
        'Column17
        '
        Me.Column17.HeaderText = "Model ID"
        Me.Column17.Name = "Column17"
        Me.Column17.Visible = False
        '
        'Winsock
        '
        Me.Winsock.LocalPort = 80
        Me.Winsock.RemoteIP = "127.0.0.1"
        Me.Winsock.RemotePort = 80
        '
        'Form1
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BackColor = System.Drawing.Color.MidnightBlue
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(900, 521)
        Me.Controls.Add(Me.ServerDataGridView)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.MinPicture)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.AutoPicture)
        Me.Controls.Add(Me.GetPicture)
        Me.Controls.Add(Me.ClosePicture)
        Me.Controls.Add(Me.AboutPicture)
        Me.Controls.Add(Me.SettingPicture)
        Me.Controls.Add(Me.SearchIPPicture)
        Me.Controls.Add(Me.ExitPicture)
        Me.Controls.Add(Me.SavePicture)
        Me.Controls.Add(Me.LoadPicture)
        Me.Controls.Add(Me.TextBox10)
        Me.Controls.Add(Me.MSGText)
        Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form1"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Network Control"
        CType(Me.LoadPicture, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ExitPicture, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SearchIPPicture, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SettingPicture, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AboutPicture, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AutoPicture, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GetPicture, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SavePicture, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ClosePicture, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MinPicture, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ServerDataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
