Namespace My.Resources

    '''<summary>
    '''  Namen der Farbschemata für frmLayout.
    '''</summary>
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager
        Private resourceCulture As Global.System.Globalization.CultureInfo

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("Layouts.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set(ByVal value As Global.System.Globalization.CultureInfo)
                resourceCulture = value
            End Set
        End Property

        Friend ReadOnly Property Blau() As String
            Get
                Return ResourceManager.GetString("Blau", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Gruen() As String
            Get
                Return ResourceManager.GetString("Gruen", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Rot() As String
            Get
                Return ResourceManager.GetString("Rot", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Lila() As String
            Get
                Return ResourceManager.GetString("Lila", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Schwarz() As String
            Get
                Return ResourceManager.GetString("Schwarz", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Grau() As String
            Get
                Return ResourceManager.GetString("Grau", resourceCulture)
            End Get
        End Property
    End Module
End Namespace
