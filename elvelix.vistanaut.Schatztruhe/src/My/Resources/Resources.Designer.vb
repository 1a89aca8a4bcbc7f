Namespace My.Resources
    
    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "2.0.0.0"), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Private resourceCulture As Global.System.Globalization.CultureInfo

        '''<summary>
        '''  Returns the cached ResourceManager instance used by this class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("elvelix.vistanaut.Schatztruhe.Resources", GetType(Resources).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property

        '''<summary>
        '''  Overrides the current thread's CurrentUICulture property for all
        '''  resource lookups using this strongly typed resource class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Friend Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set(ByVal value As Global.System.Globalization.CultureInfo)
                resourceCulture = value
            End Set
        End Property

        Friend ReadOnly Property Copy() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Copy", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property FISCH() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("FISCH", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property FLAGGENA() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("FLAGGENA", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property IJ_SEND() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("IJ_SEND", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property IJ_WETT1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("IJ_WETT1", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property KeineInfo() As String
            Get
                Return ResourceManager.GetString("KeineInfo", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PICHAFEN() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PICHAFEN", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property SEEGANG() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("SEEGANG", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property SENDER() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("SENDER", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property SENDER2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("SENDER2", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property TRENNUNG() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TRENNUNG", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property WARN1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("WARN1", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property WARN2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("WARN2", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property WETTER() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("WETTER", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property WetterLegende() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("WetterLegende", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property WIND() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("WIND", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
