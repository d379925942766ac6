Option Strict On
Option Explicit On

Namespace My.Resources

    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "4.0.0.0"),  _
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
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("Model3800.Resources", GetType(Resources).Assembly)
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

        Friend ReadOnly Property arrow_down() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("arrow_down", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property check_30() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("check_30", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property connect_icon() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("connect_icon", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property disconnect_icon() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("disconnect_icon", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property download() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("download", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property upload() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("upload", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property go2_30() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("go2_30", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property go2_gray_30() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("go2_gray_30", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property onCh1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("onCh1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property onCh2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("onCh2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property onCh3() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("onCh3", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property onCh4() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("onCh4", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property onCh5() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("onCh5", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property onCh6() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("onCh6", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property onCh7() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("onCh7", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property onCh8() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("onCh8", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property offCh1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("offCh1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property offCh2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("offCh2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property offCh3() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("offCh3", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property offCh4() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("offCh4", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property offCh5() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("offCh5", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property offCh6() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("offCh6", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property offCh7() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("offCh7", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property offCh8() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("offCh8", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property pause_30() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("pause_30", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property pause_gray_30() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("pause_gray_30", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property play_green_30() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("play_green_30", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property play_green__30_gray() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("play_green__30_gray", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property power_off_20() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("power_off_20", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property power_on_20() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("power_on_20", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property warning_30() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("warning_30", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property SOUND713() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("SOUND713", resourceCulture)
            End Get
        End Property
    End Module
End Namespace
