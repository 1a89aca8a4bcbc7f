Option Strict On
Option Explicit On


Namespace My.Resources
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "2.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()>  _
    Friend Module Resources
        
        Private resourceMan As Global.System.Resources.ResourceManager
        
        Private resourceCulture As Global.System.Globalization.CultureInfo
        
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("TEAM_RegClient.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property
        
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set(ByVal value As Global.System.Globalization.CultureInfo)
                resourceCulture = value
            End Set
        End Property

        Friend ReadOnly Property registrierung_info() As String
            Get
                Return ResourceManager.GetString("registrierung_info", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property nicht_registriert() As String
            Get
                Return ResourceManager.GetString("nicht_registriert", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property demo() As String
            Get
                Return ResourceManager.GetString("demo", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property registriert() As String
            Get
                Return ResourceManager.GetString("registriert", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property demo_ungueltig() As String
            Get
                Return ResourceManager.GetString("demo_ungueltig", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property registrierung_ungueltig() As String
            Get
                Return ResourceManager.GetString("registrierung_ungueltig", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Registrierung_fehlgeschlagen() As String
            Get
                Return ResourceManager.GetString("Registrierung_fehlgeschlagen", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property E_RegistriertFuerFalsch() As String
            Get
                Return ResourceManager.GetString("E_RegistriertFuerFalsch", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property E_KeinSchluessel() As String
            Get
                Return ResourceManager.GetString("E_KeinSchluessel", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property AppName() As String
            Get
                Return ResourceManager.GetString("AppName", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Beenden() As String
            Get
                Return ResourceManager.GetString("Beenden", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property EMail_Info() As String
            Get
                Return ResourceManager.GetString("EMail_Info", resourceCulture)
            End Get
        End Property
    End Module
End Namespace
