Option Strict On
Option Explicit On

Imports System

Namespace My.Resources
    
    '''<summary>
    '''  這是強型別資源類別，用以尋找當地語系化字串等等。
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "2.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Class ICONResource
        
        Private Shared resourceMan As Global.System.Resources.ResourceManager
        
        Private Shared resourceCulture As Global.System.Globalization.CultureInfo
        
        <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
        Friend Sub New()
            MyBase.New
        End Sub
        
        '''<summary>
        '''  傳回這個類別使用的快取的 ResourceManager 執行個體。
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("TalsaRel.ICONResource", GetType(ICONResource).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property
        
        '''<summary>
        '''  覆寫所有資源查閱所用的目前執行緒 CurrentUICulture 屬性，
        '''  方式是使用這個強型別資源類別。
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Shared Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set
                resourceCulture = value
            End Set
        End Property
        
        '''<summary>
        '''  查詢類似 (Icon) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend Shared ReadOnly Property about_down() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("about_down", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Icon) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend Shared ReadOnly Property about_move() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("about_move", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Icon) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend Shared ReadOnly Property about_on() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("about_on", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Icon) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend Shared ReadOnly Property arrow_down_down() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("arrow_down_down", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Icon) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend Shared ReadOnly Property arrow_down_move() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("arrow_down_move", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Icon) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend Shared ReadOnly Property arrow_down_on() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("arrow_down_on", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Icon) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend Shared ReadOnly Property arrow_left_down() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("arrow_left_down", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Icon) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend Shared ReadOnly Property arrow_left_move() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("arrow_left_move", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Icon) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend Shared ReadOnly Property arrow_left_on() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("arrow_left_on", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Icon) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend Shared ReadOnly Property arrow_right_down() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("arrow_right_down", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Icon) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend Shared ReadOnly Property arrow_right_move() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("arrow_right_move", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Icon) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend Shared ReadOnly Property arrow_right_on() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("arrow_right_on", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Icon) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend Shared ReadOnly Property arrow_up_down() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("arrow_up_down", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Icon) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend Shared ReadOnly Property arrow_up_move() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("arrow_up_move", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Icon) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend Shared ReadOnly Property arrow_up_on() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("arrow_up_on", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Icon) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend Shared ReadOnly Property auto_down() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("auto_down", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Icon) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend Shared ReadOnly Property auto_move() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("auto_move", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Icon) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend Shared ReadOnly Property auto_no_() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("auto_no_", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Icon) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend Shared ReadOnly Property auto_on() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("auto_on", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Icon) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend Shared ReadOnly Property auto_scan_start_down() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("auto_scan_start_down", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Icon) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend Shared ReadOnly Property auto_scan_start_move() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("auto_scan_start_move", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Icon) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend Shared ReadOnly Property auto_scan_start_on() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("auto_scan_start_on", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Icon) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend Shared ReadOnly Property auto_scan_stop_down() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("auto_scan_stop_down", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Icon) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend Shared ReadOnly Property auto_scan_stop_move() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("auto_scan_stop_move", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Icon) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend Shared ReadOnly Property auto_scan_stop_on() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("auto_scan_stop_on", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Icon) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend Shared ReadOnly Property Blank_down() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Blank_down", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Icon) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend Shared ReadOnly Property Blank_move() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Blank_move", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Icon) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend Shared ReadOnly Property Blank_on() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Blank_on", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Icon) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend Shared ReadOnly Property brightness___down() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("brightness___down", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Icon) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend Shared ReadOnly Property brightness___move() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("brightness___move", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Icon) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend Shared ReadOnly Property brightness___on() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("brightness___on", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Icon) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend Shared ReadOnly Property brightness_plus__down() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("brightness_plus__down", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Icon) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend Shared ReadOnly Property brightness_plus__move() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("brightness_plus__move", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Icon) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend Shared ReadOnly Property brightness_plus__on() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("brightness_plus__on", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Icon) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend Shared ReadOnly Property cancel_down() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cancel_down", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Icon) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend Shared ReadOnly Property cancel_move() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cancel_move", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Icon) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend Shared ReadOnly Property cancel_no_action() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cancel_no_action", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Icon) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend Shared ReadOnly Property cancel_on() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cancel_on", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Icon) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend Shared ReadOnly Property contrast___down() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("contrast___down", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Icon) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend Shared ReadOnly Property contrast___move() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("contrast___move", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Icon) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend Shared ReadOnly Property contrast___on() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("contrast___on", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Icon) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend Shared ReadOnly Property contrast__down() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("contrast__down", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Icon) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend Shared ReadOnly Property contrast__move() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("contrast__move", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Icon) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend Shared ReadOnly Property contrast__on() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("contrast__on", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Icon) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend Shared ReadOnly Property DVI_down() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("DVI_down", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Icon) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend Shared ReadOnly Property DVI_hilight() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("DVI_hilight", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Icon) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend Shared ReadOnly Property DVI_move() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("DVI_move", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Icon) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend Shared ReadOnly Property DVI_on() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("DVI_on", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Icon) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend Shared ReadOnly Property exit_down() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("exit_down", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Icon) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend Shared ReadOnly Property exit_move() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("exit_move", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Icon) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend Shared ReadOnly Property exit_on() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("exit_on", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Icon) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend Shared ReadOnly Property FILTER_TIMER_down() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("FILTER_TIMER_down", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Icon) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend Shared ReadOnly Property FILTER_TIMER_move() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("FILTER_TIMER_move", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Icon) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend Shared ReadOnly Property FILTER_TIMER_on() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("FILTER_TIMER_on", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Icon) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend Shared ReadOnly Property Get_down() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Get_down", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Icon) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend Shared ReadOnly Property Get_move() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Get_move", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Icon) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend Shared ReadOnly Property Get_no() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Get_no", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Icon) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend Shared ReadOnly Property Get_on() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Get_on", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Icon) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend Shared ReadOnly Property Keystone_down_down() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Keystone_down_down", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Icon) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend Shared ReadOnly Property Keystone_down_move() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Keystone_down_move", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Icon) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend Shared ReadOnly Property Keystone_down_on() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Keystone_down_on", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Icon) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend Shared ReadOnly Property Keystone_up_down() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Keystone_up_down", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Icon) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend Shared ReadOnly Property Keystone_up_move() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Keystone_up_move", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Icon) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend Shared ReadOnly Property Keystone_up_on() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Keystone_up_on", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Icon) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend Shared ReadOnly Property Lamp_timer_down() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Lamp_timer_down", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Icon) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend Shared ReadOnly Property Lamp_timer_move() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Lamp_timer_move", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Icon) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend Shared ReadOnly Property Lamp_timer_on() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Lamp_timer_on", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Icon) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend Shared ReadOnly Property load_down() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("load_down", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Icon) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend Shared ReadOnly Property load_move() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("load_move", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Icon) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend Shared ReadOnly Property load_no() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("load_no", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Icon) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend Shared ReadOnly Property load_on() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("load_on", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Icon) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend Shared ReadOnly Property login_cancel_down() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("login_cancel_down", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Icon) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend Shared ReadOnly Property login_cancel_move() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("login_cancel_move", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Icon) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend Shared ReadOnly Property login_cancel_on() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("login_cancel_on", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Icon) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend Shared ReadOnly Property login_down() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("login_down", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Icon) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend Shared ReadOnly Property login_move() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("login_move", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Icon) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend Shared ReadOnly Property login_no_action() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("login_no_action", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Icon) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend Shared ReadOnly Property login_on() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("login_on", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Icon) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend Shared ReadOnly Property menu_down() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("menu_down", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Icon) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend Shared ReadOnly Property menu_move() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("menu_move", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Icon) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend Shared ReadOnly Property menu_on() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("menu_on", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Icon) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend Shared ReadOnly Property messing_setting_down() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("messing_setting_down", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Icon) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend Shared ReadOnly Property messing_setting_move() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("messing_setting_move", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Icon) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend Shared ReadOnly Property messing_setting_on() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("messing_setting_on", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Icon) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend Shared ReadOnly Property mute_down() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("mute_down", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Icon) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend Shared ReadOnly Property mute_move() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("mute_move", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Icon) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend Shared ReadOnly Property mute_on() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("mute_on", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Icon) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend Shared ReadOnly Property new_file_down() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("new_file_down", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Icon) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend Shared ReadOnly Property new_file_move() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("new_file_move", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Icon) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend Shared ReadOnly Property new_file_no() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("new_file_no", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Icon) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend Shared ReadOnly Property new_file_on() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("new_file_on", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Icon) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend Shared ReadOnly Property off_down() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("off_down", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Icon) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend Shared ReadOnly Property off_hilight() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("off_hilight", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Icon) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend Shared ReadOnly Property off_move() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("off_move", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Icon) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend Shared ReadOnly Property off_on() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("off_on", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Icon) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend Shared ReadOnly Property on_down() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("on_down", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Icon) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend Shared ReadOnly Property on_hilight() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("on_hilight", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Icon) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend Shared ReadOnly Property on_move() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("on_move", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Icon) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend Shared ReadOnly Property on_on() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("on_on", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Icon) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend Shared ReadOnly Property Power_status_down() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Power_status_down", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Icon) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend Shared ReadOnly Property Power_status_move() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Power_status_move", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Icon) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend Shared ReadOnly Property Power_status_on() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Power_status_on", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Icon) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend Shared ReadOnly Property RS232C_down() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RS232C_down", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Icon) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend Shared ReadOnly Property RS232C_move() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RS232C_move", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Icon) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend Shared ReadOnly Property RS232C_on() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RS232C_on", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Icon) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend Shared ReadOnly Property S_Video_down() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("S_Video_down", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Icon) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend Shared ReadOnly Property S_Video_hilight() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("S_Video_hilight", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Icon) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend Shared ReadOnly Property S_Video_move() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("S_Video_move", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Icon) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend Shared ReadOnly Property S_Video_on() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("S_Video_on", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Icon) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend Shared ReadOnly Property save_down() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("save_down", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Icon) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend Shared ReadOnly Property save_move() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("save_move", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Icon) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend Shared ReadOnly Property save_no_() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("save_no_", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Icon) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend Shared ReadOnly Property save_on() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("save_on", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Icon) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend Shared ReadOnly Property search_down() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("search_down", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Icon) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend Shared ReadOnly Property search_move() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("search_move", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Icon) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend Shared ReadOnly Property search_no() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("search_no", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Icon) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend Shared ReadOnly Property search_on() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("search_on", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Icon) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend Shared ReadOnly Property searching_IP_down() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("searching_IP_down", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Icon) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend Shared ReadOnly Property searching_IP_move() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("searching_IP_move", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Icon) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend Shared ReadOnly Property searching_IP_on() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("searching_IP_on", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Icon) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend Shared ReadOnly Property source_down() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("source_down", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Icon) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend Shared ReadOnly Property source_move() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("source_move", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Icon) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend Shared ReadOnly Property source_on() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("source_on", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Icon) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend Shared ReadOnly Property Source_Status_down() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Source_Status_down", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Icon) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend Shared ReadOnly Property Source_Status_move() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Source_Status_move", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Icon) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend Shared ReadOnly Property Source_Status_on() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Source_Status_on", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Icon) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend Shared ReadOnly Property still_down() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("still_down", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Icon) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend Shared ReadOnly Property still_move() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("still_move", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Icon) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend Shared ReadOnly Property still_on() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("still_on", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Icon) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend Shared ReadOnly Property stop_down() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("stop_down", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Icon) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend Shared ReadOnly Property stop_move() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("stop_move", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Icon) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend Shared ReadOnly Property stop_on() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("stop_on", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Icon) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend Shared ReadOnly Property USB_down() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("USB_down", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Icon) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend Shared ReadOnly Property USB_move() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("USB_move", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Icon) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend Shared ReadOnly Property USB_on() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("USB_on", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Icon) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend Shared ReadOnly Property VGA_1_down() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("VGA_1_down", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Icon) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend Shared ReadOnly Property VGA_1_hilight() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("VGA_1_hilight", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Icon) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend Shared ReadOnly Property VGA_1_move() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("VGA_1_move", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Icon) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend Shared ReadOnly Property VGA_1_on() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("VGA_1_on", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Icon) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend Shared ReadOnly Property VGA_2_down() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("VGA_2_down", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Icon) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend Shared ReadOnly Property VGA_2_hilight() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("VGA_2_hilight", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Icon) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend Shared ReadOnly Property VGA_2_move() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("VGA_2_move", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Icon) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend Shared ReadOnly Property VGA_2_on() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("VGA_2_on", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Icon) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend Shared ReadOnly Property VGA_down() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("VGA_down", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Icon) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend Shared ReadOnly Property VGA_move() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("VGA_move", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Icon) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend Shared ReadOnly Property VGA_on() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("VGA_on", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Icon) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend Shared ReadOnly Property VGA2_down() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("VGA2_down", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Icon) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend Shared ReadOnly Property VGA2_move() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("VGA2_move", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Icon) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend Shared ReadOnly Property VGA2_on() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("VGA2_on", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Icon) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend Shared ReadOnly Property Video_down() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Video_down", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Icon) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend Shared ReadOnly Property Video_hilight() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Video_hilight", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Icon) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend Shared ReadOnly Property Video_move() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Video_move", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Icon) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend Shared ReadOnly Property Video_on() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Video_on", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Icon) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend Shared ReadOnly Property Volume___down() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Volume___down", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Icon) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend Shared ReadOnly Property Volume___move() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Volume___move", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Icon) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend Shared ReadOnly Property Volume___on() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Volume___on", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Icon) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend Shared ReadOnly Property Volume__down() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Volume__down", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Icon) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend Shared ReadOnly Property Volume__move() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Volume__move", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Icon) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend Shared ReadOnly Property Volume__on() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Volume__on", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Icon) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend Shared ReadOnly Property window_Agent_down() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("window_Agent_down", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Icon) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend Shared ReadOnly Property window_Agent_move() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("window_Agent_move", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Icon) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend Shared ReadOnly Property window_Agent_on() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("window_Agent_on", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Icon) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend Shared ReadOnly Property window_off_20x20_down() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("window_off_20x20_down", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Icon) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend Shared ReadOnly Property window_off_20x20_move() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("window_off_20x20_move", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Icon) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend Shared ReadOnly Property window_off_20x20_on() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("window_off_20x20_on", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Icon) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend Shared ReadOnly Property windows_off_down() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("windows_off_down", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Icon) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend Shared ReadOnly Property windows_off_move() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("windows_off_move", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Icon) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend Shared ReadOnly Property windows_off_on() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("windows_off_on", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Icon) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend Shared ReadOnly Property YPbPr_down() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("YPbPr_down", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Icon) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend Shared ReadOnly Property YPbPr_hilight() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("YPbPr_hilight", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Icon) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend Shared ReadOnly Property YPbPr_move() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("YPbPr_move", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Icon) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend Shared ReadOnly Property YPbPr_on() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("YPbPr_on", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Icon) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend Shared ReadOnly Property zoom___down() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("zoom___down", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Icon) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend Shared ReadOnly Property zoom___move() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("zoom___move", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Icon) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend Shared ReadOnly Property zoom___on() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("zoom___on", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Icon) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend Shared ReadOnly Property zoom__on() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("zoom__on", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Icon) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend Shared ReadOnly Property zoom__on_down() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("zoom__on_down", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  查詢類似 (Icon) 的 System.Drawing.Bitmap 型別的本機化資源。
        '''</summary>
        Friend Shared ReadOnly Property zoom__on_move() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("zoom__on_move", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
    End Class
End Namespace
