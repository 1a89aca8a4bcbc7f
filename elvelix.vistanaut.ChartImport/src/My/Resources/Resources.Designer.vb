Namespace My.Resources
    
    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "2.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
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
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("elvelix.vistanaut.ChartImport.Resources", GetType(Resources).Assembly)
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
        
        Friend ReadOnly Property Aktion_AbgleichKataloge() As String
            Get
                Return ResourceManager.GetString("Aktion_AbgleichKataloge", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Aktion_AbgleichNachbarn() As String
            Get
                Return ResourceManager.GetString("Aktion_AbgleichNachbarn", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Aktion_AbgleichTabelle() As String
            Get
                Return ResourceManager.GetString("Aktion_AbgleichTabelle", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Aktion_Aktivierung() As String
            Get
                Return ResourceManager.GetString("Aktion_Aktivierung", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Aktion_Freischaltung() As String
            Get
                Return ResourceManager.GetString("Aktion_Freischaltung", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Aktion_Katalogkarten() As String
            Get
                Return ResourceManager.GetString("Aktion_Katalogkarten", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Aktion_KopierenDatenbank() As String
            Get
                Return ResourceManager.GetString("Aktion_KopierenDatenbank", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Aktion_LoeschenAlterEintraege() As String
            Get
                Return ResourceManager.GetString("Aktion_LoeschenAlterEintraege", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Aktion_OeffnenDatenbank() As String
            Get
                Return ResourceManager.GetString("Aktion_OeffnenDatenbank", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Aktion_UebernahmeNeuerEintraege() As String
            Get
                Return ResourceManager.GetString("Aktion_UebernahmeNeuerEintraege", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Aktion_UebernahmeWegpunkte() As String
            Get
                Return ResourceManager.GetString("Aktion_UebernahmeWegpunkte", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Detailplaene() As String
            Get
                Return ResourceManager.GetString("Detailplaene", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Ergebnis_Fehler() As String
            Get
                Return ResourceManager.GetString("Ergebnis_Fehler", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Ergebnis_NichtVorhanden() As String
            Get
                Return ResourceManager.GetString("Ergebnis_NichtVorhanden", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Ergebnis_Ok() As String
            Get
                Return ResourceManager.GetString("Ergebnis_Ok", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Freischaltung() As String
            Get
                Return ResourceManager.GetString("Freischaltung", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Hafenfotos() As String
            Get
                Return ResourceManager.GetString("Hafenfotos", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Hafenkarten() As String
            Get
                Return ResourceManager.GetString("Hafenkarten", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Installation_Abbruch() As String
            Get
                Return ResourceManager.GetString("Installation_Abbruch", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Installtion_Fertig() As String
            Get
                Return ResourceManager.GetString("Installtion_Fertig", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Katalogkarten() As String
            Get
                Return ResourceManager.GetString("Katalogkarten", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Kopiere() As String
            Get
                Return ResourceManager.GetString("Kopiere", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Msg_FreischaltungFehlgeschlagen() As String
            Get
                Return ResourceManager.GetString("Msg_FreischaltungFehlgeschlagen", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Msg_HafenfotosInstallieren() As String
            Get
                Return ResourceManager.GetString("Msg_HafenfotosInstallieren", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Msg_KeineKartenCD() As String
            Get
                Return ResourceManager.GetString("Msg_KeineKartenCD", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Msg_LaufwerkNichtBereit() As String
            Get
                Return ResourceManager.GetString("Msg_LaufwerkNichtBereit", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Msg_ZuWenigSpeicher() As String
            Get
                Return ResourceManager.GetString("Msg_ZuWenigSpeicher", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Msg_ZuWenigSpeicher2() As String
            Get
                Return ResourceManager.GetString("Msg_ZuWenigSpeicher2", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Navigationskarten() As String
            Get
                Return ResourceManager.GetString("Navigationskarten", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Status_Installation() As String
            Get
                Return ResourceManager.GetString("Status_Installation", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Wegpunkte() As String
            Get
                Return ResourceManager.GetString("Wegpunkte", resourceCulture)
            End Get
        End Property
    End Module
End Namespace
