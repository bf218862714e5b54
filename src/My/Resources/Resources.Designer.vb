Option Strict On
Option Explicit On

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
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("Language_Changer.Resources", GetType(Resources).Assembly)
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
        
        Friend ReadOnly Property _2() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("_2", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property _3() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("_3", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property _4() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("_4", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property _5() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("_5", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property _Default() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("_Default", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property bulletstorm_logo() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("bulletstorm-logo", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property crysis2logo() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("crysis2logo", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property english() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("english", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property french() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("french", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property german() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("german", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property hhhhhh() As String
            Get
                Return ResourceManager.GetString("hhhhhh", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property hmh() As String
            Get
                Return ResourceManager.GetString("hmh", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property hmhgm() As String
            Get
                Return ResourceManager.GetString("hmhgm", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property jzrjfj() As String
            Get
                Return ResourceManager.GetString("jzrjfj", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property languages() As String
            Get
                Return ResourceManager.GetString("languages", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property spanish() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("spanish", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property turkish() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("turkish", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property Unbenannt() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Unbenannt", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property Unbenannt1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Unbenannt1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property Unbenannt2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Unbenannt2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
