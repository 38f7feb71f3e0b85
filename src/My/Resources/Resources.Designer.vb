Option Strict On
Option Explicit On

Imports System

Namespace My.Resources
    
    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "2.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),  _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()>  _
    Friend Module Resources
        
        Private resourceMan As Global.System.Resources.ResourceManager
        
        Private resourceCulture As Global.System.Globalization.CultureInfo
        
        '''<summary>
        '''  Returns the cached ResourceManager instance used by this class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("TalsaRel.Resources", GetType(Resources).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property
        
        '''<summary>
        '''  Overrides the current thread's CurrentUICulture property for all
        '''  resource lookups using this strongly typed resource class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set
                resourceCulture = value
            End Set
        End Property
        
        Friend ReadOnly Property cooling() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cooling", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property Cover() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Cover", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property dvi() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("dvi", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property Fan() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Fan", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property HighT() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("HighT", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property Lamp() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Lamp", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property MenuString1() As String
            Get
                Return ResourceManager.GetString("MenuString1", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MenuString2() As String
            Get
                Return ResourceManager.GetString("MenuString2", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MenuString3() As String
            Get
                Return ResourceManager.GetString("MenuString3", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MenuString4() As String
            Get
                Return ResourceManager.GetString("MenuString4", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property NA9030() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("NA9030", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property notread() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("notread", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property power() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("power", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property reflash() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("reflash", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property s_video() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("s_video", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property standby() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("standby", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property SysOK() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("SysOK", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property TempL1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TempL1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property TempL3() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TempL3", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property Tlevel1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Tlevel1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property Tlevel2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Tlevel2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property Tlevel3() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Tlevel3", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property Tlevel4() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Tlevel4", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property Tlevel5() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Tlevel5", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property VGA_1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("VGA_1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property VGA_2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("VGA_2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property video() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("video", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property warning() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("warning", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property white9030() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("white9030", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property YPbPr() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("YPbPr", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
