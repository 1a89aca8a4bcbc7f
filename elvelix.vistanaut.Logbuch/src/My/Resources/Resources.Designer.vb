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
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("elvelix.vistanaut.Logbuch.Resources", GetType(Resources).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property
        
        '''<summary>
        '''  Überschreibt die CurrentUICulture-Eigenschaft des aktuellen Threads für alle
        '''  Ressourcenzuordnungen, die diese stark typisierte Ressourcenklasse verwenden.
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
        
        Friend ReadOnly Property Ankern() As String
            Get
                Return ResourceManager.GetString("Ankern", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property AuszeichnungEnde() As String
            Get
                Return ResourceManager.GetString("AuszeichnungEnde", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property AuszeichnungStart() As String
            Get
                Return ResourceManager.GetString("AuszeichnungStart", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Batterie() As String
            Get
                Return ResourceManager.GetString("Batterie", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Bemerkung() As String
            Get
                Return ResourceManager.GetString("Bemerkung", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Benzin() As String
            Get
                Return ResourceManager.GetString("Benzin", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Betankung() As String
            Get
                Return ResourceManager.GetString("Betankung", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Bewoelkung() As String
            Get
                Return ResourceManager.GetString("Bewoelkung", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Bg() As String
            Get
                Return ResourceManager.GetString("Bg", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Datum() As String
            Get
                Return ResourceManager.GetString("Datum", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Dichtigkeit() As String
            Get
                Return ResourceManager.GetString("Dichtigkeit", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Diesel() As String
            Get
                Return ResourceManager.GetString("Diesel", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property drucker() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("drucker", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property Ende() As String
            Get
                Return ResourceManager.GetString("Ende", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Ereignis() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Ereignis", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ergeignis() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ergeignis", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property Fahrzeit() As String
            Get
                Return ResourceManager.GetString("Fahrzeit", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property film() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("film", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property filmAus() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("filmAus", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property Gas() As String
            Get
                Return ResourceManager.GetString("Gas", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Gesamt() As String
            Get
                Return ResourceManager.GetString("Gesamt", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Geschwindigkeit() As String
            Get
                Return ResourceManager.GetString("Geschwindigkeit", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Getriebeoel() As String
            Get
                Return ResourceManager.GetString("Getriebeoel", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property h() As String
            Get
                Return ResourceManager.GetString("h", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Heute() As String
            Get
                Return ResourceManager.GetString("Heute", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Hinweis_Statistik() As String
            Get
                Return ResourceManager.GetString("Hinweis_Statistik", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ImportPolar() As String
            Get
                Return ResourceManager.GetString("ImportPolar", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Keilriemen() As String
            Get
                Return ResourceManager.GetString("Keilriemen", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property km() As String
            Get
                Return ResourceManager.GetString("km", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property kmh() As String
            Get
                Return ResourceManager.GetString("kmh", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property kn() As String
            Get
                Return ResourceManager.GetString("kn", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Kompass() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Kompass", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property Kontrolle() As String
            Get
                Return ResourceManager.GetString("Kontrolle", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property KueG() As String
            Get
                Return ResourceManager.GetString("KueG", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Laternen() As String
            Get
                Return ResourceManager.GetString("Laternen", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Laufendes_Gut() As String
            Get
                Return ResourceManager.GetString("Laufendes_Gut", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Lg() As String
            Get
                Return ResourceManager.GetString("Lg", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Liegeplatz() As String
            Get
                Return ResourceManager.GetString("Liegeplatz", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property LOG_AUS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("LOG_AUS", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property log_ein() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("log_ein", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property Log_Ueberschreiben() As String
            Get
                Return ResourceManager.GetString("Log_Ueberschreiben", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Logbuch() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Logbuch", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property LogbuchAn() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("LogbuchAn", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property LogEreignisButton() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("LogEreignisButton", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property LogEreignisIcon() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("LogEreignisIcon", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property LogExp() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("LogExp", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property LogImp() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("LogImp", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property LogNautikButton() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("LogNautikButton", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property LogNautikIcon() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("LogNautikIcon", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property LogNeu_NameUngueltig() As String
            Get
                Return ResourceManager.GetString("LogNeu_NameUngueltig", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property LogService() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("LogService", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property LogTechnikButton() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("LogTechnikButton", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property LogTechnikIcon() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("LogTechnikIcon", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property LogToernImp() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("LogToernImp", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property LogVorlage_fehlt() As String
            Get
                Return ResourceManager.GetString("LogVorlage_fehlt", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property LogWetterButton() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("LogWetterButton", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property LogWetterIcon() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("LogWetterIcon", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property Luftdruck() As String
            Get
                Return ResourceManager.GetString("Luftdruck", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Luftfeuchtigkeit() As String
            Get
                Return ResourceManager.GetString("Luftfeuchtigkeit", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MeldungFahrstatus() As String
            Get
                Return ResourceManager.GetString("MeldungFahrstatus", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Motoroel() As String
            Get
                Return ResourceManager.GetString("Motoroel", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Msg_FehlerDrucken() As String
            Get
                Return ResourceManager.GetString("Msg_FehlerDrucken", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property nautik() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("nautik", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property NavigationGPS() As String
            Get
                Return ResourceManager.GetString("NavigationGPS", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property NavigationGPSKeinSignal() As String
            Get
                Return ResourceManager.GetString("NavigationGPSKeinSignal", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property NavigationKeine() As String
            Get
                Return ResourceManager.GetString("NavigationKeine", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property NavigationKoppel() As String
            Get
                Return ResourceManager.GetString("NavigationKoppel", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property neuer_Stand() As String
            Get
                Return ResourceManager.GetString("neuer_Stand", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property nicht_Heute() As String
            Get
                Return ResourceManager.GetString("nicht_Heute", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Ok() As String
            Get
                Return ResourceManager.GetString("Ok", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PD_Bezeichnung() As String
            Get
                Return ResourceManager.GetString("PD_Bezeichnung", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PD_Delete_Hinweis() As String
            Get
                Return ResourceManager.GetString("PD_Delete_Hinweis", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PD_Kommentar() As String
            Get
                Return ResourceManager.GetString("PD_Kommentar", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PD_Param_Hinweis() As String
            Get
                Return ResourceManager.GetString("PD_Param_Hinweis", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PD_Phi_Wind() As String
            Get
                Return ResourceManager.GetString("PD_Phi_Wind", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PD_PktEdit_Hinweis_VWind() As String
            Get
                Return ResourceManager.GetString("PD_PktEdit_Hinweis_VWind", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PD_V_Schiff() As String
            Get
                Return ResourceManager.GetString("PD_V_Schiff", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PD_V_Wind() As String
            Get
                Return ResourceManager.GetString("PD_V_Wind", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PDPkt_Delete_Hinweis() As String
            Get
                Return ResourceManager.GetString("PDPkt_Delete_Hinweis", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Petroleum() As String
            Get
                Return ResourceManager.GetString("Petroleum", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Polar_GeschwKontrolle() As String
            Get
                Return ResourceManager.GetString("Polar_GeschwKontrolle", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Polar_WinkelKontrolle() As String
            Get
                Return ResourceManager.GetString("Polar_WinkelKontrolle", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Polardiagramm() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Polardiagramm", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property Polardiagramm_Edit() As String
            Get
                Return ResourceManager.GetString("Polardiagramm_Edit", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Polardiagramm_neu() As String
            Get
                Return ResourceManager.GetString("Polardiagramm_neu", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PolardiagrammPkt_Edit() As String
            Get
                Return ResourceManager.GetString("PolardiagrammPkt_Edit", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PolardiagrammPkt_Neu() As String
            Get
                Return ResourceManager.GetString("PolardiagrammPkt_Neu", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Position() As String
            Get
                Return ResourceManager.GetString("Position", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Rettungskragen() As String
            Get
                Return ResourceManager.GetString("Rettungskragen", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Rettungswesten() As String
            Get
                Return ResourceManager.GetString("Rettungswesten", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Ruderanlage() As String
            Get
                Return ResourceManager.GetString("Ruderanlage", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Seegang() As String
            Get
                Return ResourceManager.GetString("Seegang", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Seenotsignale() As String
            Get
                Return ResourceManager.GetString("Seenotsignale", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Segel() As String
            Get
                Return ResourceManager.GetString("Segel", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Segel_Motor() As String
            Get
                Return ResourceManager.GetString("Segel_Motor", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Segelparameter() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Segelparameter", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property Sicht() As String
            Get
                Return ResourceManager.GetString("Sicht", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property sm() As String
            Get
                Return ResourceManager.GetString("sm", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Sonstiges() As String
            Get
                Return ResourceManager.GetString("Sonstiges", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property SpeichernEnde() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("SpeichernEnde", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property SpeichernStart() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("SpeichernStart", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property Spiritus() As String
            Get
                Return ResourceManager.GetString("Spiritus", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Start() As String
            Get
                Return ResourceManager.GetString("Start", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property statistik() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("statistik", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property Status() As String
            Get
                Return ResourceManager.GetString("Status", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Stehendes_Gut() As String
            Get
                Return ResourceManager.GetString("Stehendes_Gut", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Tagesverbrauch() As String
            Get
                Return ResourceManager.GetString("Tagesverbrauch", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property technik() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("technik", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property Temperatur() As String
            Get
                Return ResourceManager.GetString("Temperatur", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TitelLogEreignis() As String
            Get
                Return ResourceManager.GetString("TitelLogEreignis", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TitelLogNautik() As String
            Get
                Return ResourceManager.GetString("TitelLogNautik", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TitelLogTechnik() As String
            Get
                Return ResourceManager.GetString("TitelLogTechnik", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TitelLogWetter() As String
            Get
                Return ResourceManager.GetString("TitelLogWetter", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Toernstatistik() As String
            Get
                Return ResourceManager.GetString("Toernstatistik", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property track2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("track2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property Ueberstrag() As String
            Get
                Return ResourceManager.GetString("Ueberstrag", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Uhrzeit() As String
            Get
                Return ResourceManager.GetString("Uhrzeit", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property unterMotor() As String
            Get
                Return ResourceManager.GetString("unterMotor", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property unterSegel() As String
            Get
                Return ResourceManager.GetString("unterSegel", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property VueG() As String
            Get
                Return ResourceManager.GetString("VueG", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Warten() As String
            Get
                Return ResourceManager.GetString("Warten", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Wasser() As String
            Get
                Return ResourceManager.GetString("Wasser", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Weg_u_Grund() As String
            Get
                Return ResourceManager.GetString("Weg_u_Grund", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Windrichtung() As String
            Get
                Return ResourceManager.GetString("Windrichtung", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Windstaerke() As String
            Get
                Return ResourceManager.GetString("Windstaerke", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Zweitaktoel() As String
            Get
                Return ResourceManager.GetString("Zweitaktoel", resourceCulture)
            End Get
        End Property
    End Module
End Namespace
