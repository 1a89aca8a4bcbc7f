Option Strict On
Option Explicit On

Namespace My

    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "9.0.0.0"),  _
     Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()),MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        'Mono schreibt nie gelesene Werte leer in die user.config; so kommt jeder Wert mit.
        Public Overrides Sub Save()
            For Each p As Global.System.Configuration.SettingsProperty In Me.Properties
                Me(p.Name) = Me(p.Name)
            Next
            MyBase.Save()
        End Sub

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property VN_LZCheck() As String
            Get
                Return CType(Me("VN_LZCheck"),String)
            End Get
            Set
                Me("VN_LZCheck") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property LayoutNr() As Integer
            Get
                Return CType(Me("LayoutNr"),Integer)
            End Get
            Set
                Me("LayoutNr") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property KatalogNr() As Integer
            Get
                Return CType(Me("KatalogNr"),Integer)
            End Get
            Set
                Me("KatalogNr") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("80")>  _
        Public Property ObjektTransparenz() As Integer
            Get
                Return CType(Me("ObjektTransparenz"),Integer)
            End Get
            Set
                Me("ObjektTransparenz") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property DistanzLineWidth() As Integer
            Get
                Return CType(Me("DistanzLineWidth"),Integer)
            End Get
            Set
                Me("DistanzLineWidth") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("3")>  _
        Public Property DistanzRingeAnz() As Integer
            Get
                Return CType(Me("DistanzRingeAnz"),Integer)
            End Get
            Set
                Me("DistanzRingeAnz") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("Red")>  _
        Public Property DistanzRingeColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("DistanzRingeColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("DistanzRingeColor") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("Blue")>  _
        Public Property RoutenColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("RoutenColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("RoutenColor") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("2")>  _
        Public Property RoutenLineWidth() As Integer
            Get
                Return CType(Me("RoutenLineWidth"),Integer)
            End Get
            Set
                Me("RoutenLineWidth") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("Yellow")>  _
        Public Property WPFahneColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("WPFahneColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("WPFahneColor") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("Magenta")>  _
        Public Property VorauspeilungColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("VorauspeilungColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("VorauspeilungColor") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property DistanzRingeAktiv() As Boolean
            Get
                Return CType(Me("DistanzRingeAktiv"),Boolean)
            End Get
            Set
                Me("DistanzRingeAktiv") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property VorauspeilungAktiv() As Boolean
            Get
                Return CType(Me("VorauspeilungAktiv"),Boolean)
            End Get
            Set
                Me("VorauspeilungAktiv") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property WendewinkelAktiv() As Boolean
            Get
                Return CType(Me("WendewinkelAktiv"),Boolean)
            End Get
            Set
                Me("WendewinkelAktiv") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("DarkOrange")>  _
        Public Property TrackColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("TrackColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("TrackColor") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("2")>  _
        Public Property TrackLineWidth() As Integer
            Get
                Return CType(Me("TrackLineWidth"),Integer)
            End Get
            Set
                Me("TrackLineWidth") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property TrackAktiv() As Boolean
            Get
                Return CType(Me("TrackAktiv"),Boolean)
            End Get
            Set
                Me("TrackAktiv") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("Green")>  _
        Public Property PeilungColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("PeilungColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("PeilungColor") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("DarkBlue")>  _
        Public Property Kreuzpeilung1Color() As Global.System.Drawing.Color
            Get
                Return CType(Me("Kreuzpeilung1Color"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Kreuzpeilung1Color") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("DarkRed")>  _
        Public Property Kreuzpeilung2Color() As Global.System.Drawing.Color
            Get
                Return CType(Me("Kreuzpeilung2Color"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Kreuzpeilung2Color") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property PeilungLineWidth() As Integer
            Get
                Return CType(Me("PeilungLineWidth"),Integer)
            End Get
            Set
                Me("PeilungLineWidth") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property SchiffGroesse() As Single
            Get
                Return CType(Me("SchiffGroesse"),Single)
            End Get
            Set
                Me("SchiffGroesse") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("6")>  _
        Public Property Bezugsgeschwindigkeit() As Integer
            Get
                Return CType(Me("Bezugsgeschwindigkeit"),Integer)
            End Get
            Set
                Me("Bezugsgeschwindigkeit") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property DistanzRingeNachZeit() As Boolean
            Get
                Return CType(Me("DistanzRingeNachZeit"),Boolean)
            End Get
            Set
                Me("DistanzRingeNachZeit") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property DistanzRingeValue() As Single
            Get
                Return CType(Me("DistanzRingeValue"),Single)
            End Get
            Set
                Me("DistanzRingeValue") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property Textmarkierungen() As Boolean
            Get
                Return CType(Me("Textmarkierungen"),Boolean)
            End Get
            Set
                Me("Textmarkierungen") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property Alarmzonen() As Boolean
            Get
                Return CType(Me("Alarmzonen"),Boolean)
            End Get
            Set
                Me("Alarmzonen") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property SchiffsobjekteAnzeige() As Boolean
            Get
                Return CType(Me("SchiffsobjekteAnzeige"),Boolean)
            End Get
            Set
                Me("SchiffsobjekteAnzeige") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property SchiffMotorYacht() As Boolean
            Get
                Return CType(Me("SchiffMotorYacht"),Boolean)
            End Get
            Set
                Me("SchiffMotorYacht") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property NautikWindstaerke() As Single
            Get
                Return CType(Me("NautikWindstaerke"),Single)
            End Get
            Set
                Me("NautikWindstaerke") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property NautikWindrichtung() As Single
            Get
                Return CType(Me("NautikWindrichtung"),Single)
            End Get
            Set
                Me("NautikWindrichtung") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("S")>  _
        Public Property NautikSegelMotor() As String
            Get
                Return CType(Me("NautikSegelMotor"),String)
            End Get
            Set
                Me("NautikSegelMotor") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property NautikFahrtstatus() As Integer
            Get
                Return CType(Me("NautikFahrtstatus"),Integer)
            End Get
            Set
                Me("NautikFahrtstatus") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property PlanortControlAktiv() As Boolean
            Get
                Return CType(Me("PlanortControlAktiv"),Boolean)
            End Get
            Set
                Me("PlanortControlAktiv") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("400")>  _
        Public Property PlanortControlXPos() As Integer
            Get
                Return CType(Me("PlanortControlXPos"),Integer)
            End Get
            Set
                Me("PlanortControlXPos") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("300")>  _
        Public Property PlanortControlYPos() As Integer
            Get
                Return CType(Me("PlanortControlYPos"),Integer)
            End Get
            Set
                Me("PlanortControlYPos") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property Instrumente_Windlupe() As Boolean
            Get
                Return CType(Me("Instrumente_Windlupe"),Boolean)
            End Get
            Set
                Me("Instrumente_Windlupe") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("200")>  _
        Public Property Instrumente_WindlupeXPos() As Integer
            Get
                Return CType(Me("Instrumente_WindlupeXPos"),Integer)
            End Get
            Set
                Me("Instrumente_WindlupeXPos") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("300")>  _
        Public Property Instrumente_WindlupeYPos() As Integer
            Get
                Return CType(Me("Instrumente_WindlupeYPos"),Integer)
            End Get
            Set
                Me("Instrumente_WindlupeYPos") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property Instrumente_KPSKK() As Boolean
            Get
                Return CType(Me("Instrumente_KPSKK"),Boolean)
            End Get
            Set
                Me("Instrumente_KPSKK") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("200")>  _
        Public Property Instrumente_KPSKKXPos() As Integer
            Get
                Return CType(Me("Instrumente_KPSKKXPos"),Integer)
            End Get
            Set
                Me("Instrumente_KPSKKXPos") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("100")>  _
        Public Property Instrumente_KPSKKYPos() As Integer
            Get
                Return CType(Me("Instrumente_KPSKKYPos"),Integer)
            End Get
            Set
                Me("Instrumente_KPSKKYPos") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property Instrumente_KPObjekt() As Boolean
            Get
                Return CType(Me("Instrumente_KPObjekt"),Boolean)
            End Get
            Set
                Me("Instrumente_KPObjekt") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("400")>  _
        Public Property Instrumente_KPObjektXpos() As Integer
            Get
                Return CType(Me("Instrumente_KPObjektXpos"),Integer)
            End Get
            Set
                Me("Instrumente_KPObjektXpos") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("100")>  _
        Public Property Instrumente_KPObjektYPos() As Integer
            Get
                Return CType(Me("Instrumente_KPObjektYPos"),Integer)
            End Get
            Set
                Me("Instrumente_KPObjektYPos") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property Instrumente_Autobahn() As Boolean
            Get
                Return CType(Me("Instrumente_Autobahn"),Boolean)
            End Get
            Set
                Me("Instrumente_Autobahn") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("10")>  _
        Public Property Instrumente_AutobahnXPos() As Integer
            Get
                Return CType(Me("Instrumente_AutobahnXPos"),Integer)
            End Get
            Set
                Me("Instrumente_AutobahnXPos") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("300")>  _
        Public Property Instrumente_AutobahnYPos() As Integer
            Get
                Return CType(Me("Instrumente_AutobahnYPos"),Integer)
            End Get
            Set
                Me("Instrumente_AutobahnYPos") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property Instrumente_KPNavData() As Boolean
            Get
                Return CType(Me("Instrumente_KPNavData"),Boolean)
            End Get
            Set
                Me("Instrumente_KPNavData") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("10")>  _
        Public Property Instrumente_KPNavDataXPos() As Integer
            Get
                Return CType(Me("Instrumente_KPNavDataXPos"),Integer)
            End Get
            Set
                Me("Instrumente_KPNavDataXPos") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("100")>  _
        Public Property Instrumente_KPNavDataYPos() As Integer
            Get
                Return CType(Me("Instrumente_KPNavDataYPos"),Integer)
            End Get
            Set
                Me("Instrumente_KPNavDataYPos") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("-1")>  _
        Public Property GPSPortName() As String
            Get
                Return CType(Me("GPSPortName"),String)
            End Get
            Set
                Me("GPSPortName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("4800")>  _
        Public Property GPSBaudrate() As Integer
            Get
                Return CType(Me("GPSBaudrate"),Integer)
            End Get
            Set
                Me("GPSBaudrate") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property GPSTyp() As Integer
            Get
                Return CType(Me("GPSTyp"),Integer)
            End Get
            Set
                Me("GPSTyp") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property GPSSenden_Immer() As Boolean
            Get
                Return CType(Me("GPSSenden_Immer"),Boolean)
            End Get
            Set
                Me("GPSSenden_Immer") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property GPSSenden_XTE() As Boolean
            Get
                Return CType(Me("GPSSenden_XTE"),Boolean)
            End Get
            Set
                Me("GPSSenden_XTE") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property GPSSenden_MWV() As Boolean
            Get
                Return CType(Me("GPSSenden_MWV"),Boolean)
            End Get
            Set
                Me("GPSSenden_MWV") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property GPSSenden_BWC() As Boolean
            Get
                Return CType(Me("GPSSenden_BWC"),Boolean)
            End Get
            Set
                Me("GPSSenden_BWC") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property GPSSenden_RMB() As Boolean
            Get
                Return CType(Me("GPSSenden_RMB"),Boolean)
            End Get
            Set
                Me("GPSSenden_RMB") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property GPSSenden_RMC() As Boolean
            Get
                Return CType(Me("GPSSenden_RMC"),Boolean)
            End Get
            Set
                Me("GPSSenden_RMC") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property GPS_Autopilot() As Boolean
            Get
                Return CType(Me("GPS_Autopilot"),Boolean)
            End Get
            Set
                Me("GPS_Autopilot") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property GPS_Autopilot_APA() As Boolean
            Get
                Return CType(Me("GPS_Autopilot_APA"),Boolean)
            End Get
            Set
                Me("GPS_Autopilot_APA") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property GPS_Autopilot_APB() As Boolean
            Get
                Return CType(Me("GPS_Autopilot_APB"),Boolean)
            End Get
            Set
                Me("GPS_Autopilot_APB") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("-1")>  _
        Public Property AISPortName() As String
            Get
                Return CType(Me("AISPortName"),String)
            End Get
            Set
                Me("AISPortName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("38400")>  _
        Public Property AISBaudrate() As Integer
            Get
                Return CType(Me("AISBaudrate"),Integer)
            End Get
            Set
                Me("AISBaudrate") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property AISKlasse_A() As Boolean
            Get
                Return CType(Me("AISKlasse_A"),Boolean)
            End Get
            Set
                Me("AISKlasse_A") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property AISKlasse_B() As Boolean
            Get
                Return CType(Me("AISKlasse_B"),Boolean)
            End Get
            Set
                Me("AISKlasse_B") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property NavionicsLayer() As String
            Get
                Return CType(Me("NavionicsLayer"),String)
            End Get
            Set
                Me("NavionicsLayer") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property NavionicsKartenumrisse() As Boolean
            Get
                Return CType(Me("NavionicsKartenumrisse"),Boolean)
            End Get
            Set
                Me("NavionicsKartenumrisse") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property NavionicsLichtSektoren() As Boolean
            Get
                Return CType(Me("NavionicsLichtSektoren"),Boolean)
            End Get
            Set
                Me("NavionicsLichtSektoren") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property NavionicsTiefenlinien() As Boolean
            Get
                Return CType(Me("NavionicsTiefenlinien"),Boolean)
            End Get
            Set
                Me("NavionicsTiefenlinien") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property NavionicsTiefenbereiche() As Boolean
            Get
                Return CType(Me("NavionicsTiefenbereiche"),Boolean)
            End Get
            Set
                Me("NavionicsTiefenbereiche") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property NavionicsTiefenbereicheAuto() As Boolean
            Get
                Return CType(Me("NavionicsTiefenbereicheAuto"),Boolean)
            End Get
            Set
                Me("NavionicsTiefenbereicheAuto") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("5")>  _
        Public Property NavionicsTiefenwert() As Double
            Get
                Return CType(Me("NavionicsTiefenwert"),Double)
            End Get
            Set
                Me("NavionicsTiefenwert") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("Log_Standard.mdb")>  _
        Public Property LogbuchDB() As String
            Get
                Return CType(Me("LogbuchDB"),String)
            End Get
            Set
                Me("LogbuchDB") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("0.2")>  _
        Public Property WPErreichtDistanz_sm() As Single
            Get
                Return CType(Me("WPErreichtDistanz_sm"),Single)
            End Get
            Set
                Me("WPErreichtDistanz_sm") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property WPErreicht_nach_Distanz() As Boolean
            Get
                Return CType(Me("WPErreicht_nach_Distanz"),Boolean)
            End Get
            Set
                Me("WPErreicht_nach_Distanz") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property WPErreicht_nach_Ortho() As Boolean
            Get
                Return CType(Me("WPErreicht_nach_Ortho"),Boolean)
            End Get
            Set
                Me("WPErreicht_nach_Ortho") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Zeitzone_Kennung() As Integer
            Get
                Return CType(Me("Zeitzone_Kennung"),Integer)
            End Get
            Set
                Me("Zeitzone_Kennung") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("de-DE")>  _
        Public Property Sprache() As String
            Get
                Return CType(Me("Sprache"),String)
            End Get
            Set
                Me("Sprache") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property TooltipsAktiv() As Boolean
            Get
                Return CType(Me("TooltipsAktiv"),Boolean)
            End Get
            Set
                Me("TooltipsAktiv") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property GRIB_File_Flow() As String
            Get
                Return CType(Me("GRIB_File_Flow"),String)
            End Get
            Set
                Me("GRIB_File_Flow") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property GRIB_File_Weather() As String
            Get
                Return CType(Me("GRIB_File_Weather"),String)
            End Get
            Set
                Me("GRIB_File_Weather") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("100")>  _
        Public Property MenuGroesseFaktor() As Integer
            Get
                Return CType(Me("MenuGroesseFaktor"),Integer)
            End Get
            Set
                Me("MenuGroesseFaktor") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property ScreenWidth() As Integer
            Get
                Return CType(Me("ScreenWidth"),Integer)
            End Get
            Set
                Me("ScreenWidth") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property ScreenHeight() As Integer
            Get
                Return CType(Me("ScreenHeight"),Integer)
            End Get
            Set
                Me("ScreenHeight") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property KurspilotAktiv() As Boolean
            Get
                Return CType(Me("KurspilotAktiv"),Boolean)
            End Get
            Set
                Me("KurspilotAktiv") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property GRIB_ShowWeather() As Boolean
            Get
                Return CType(Me("GRIB_ShowWeather"),Boolean)
            End Get
            Set
                Me("GRIB_ShowWeather") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property GRIB_ShowWind() As Boolean
            Get
                Return CType(Me("GRIB_ShowWind"),Boolean)
            End Get
            Set
                Me("GRIB_ShowWind") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property GRIB_ShowWindMax() As Boolean
            Get
                Return CType(Me("GRIB_ShowWindMax"),Boolean)
            End Get
            Set
                Me("GRIB_ShowWindMax") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property GRIB_FlowFile() As Boolean
            Get
                Return CType(Me("GRIB_FlowFile"),Boolean)
            End Get
            Set
                Me("GRIB_FlowFile") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property GRIB_ShowWaveMax() As Boolean
            Get
                Return CType(Me("GRIB_ShowWaveMax"),Boolean)
            End Get
            Set
                Me("GRIB_ShowWaveMax") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("-1")>  _
        Public Property PolardiagrammID() As Integer
            Get
                Return CType(Me("PolardiagrammID"),Integer)
            End Get
            Set
                Me("PolardiagrammID") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property SendToGPS_Route_WPNr() As Integer
            Get
                Return CType(Me("SendToGPS_Route_WPNr"),Integer)
            End Get
            Set
                Me("SendToGPS_Route_WPNr") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property SendToGPS_Route_Nr() As Integer
            Get
                Return CType(Me("SendToGPS_Route_Nr"),Integer)
            End Get
            Set
                Me("SendToGPS_Route_Nr") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property SendToGPS_Route_ObAlleWP() As Boolean
            Get
                Return CType(Me("SendToGPS_Route_ObAlleWP"),Boolean)
            End Get
            Set
                Me("SendToGPS_Route_ObAlleWP") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property SendToGPS_Wegpunkt_Nr() As Integer
            Get
                Return CType(Me("SendToGPS_Wegpunkt_Nr"),Integer)
            End Get
            Set
                Me("SendToGPS_Wegpunkt_Nr") = value
            End Set
        End Property
    End Class
End Namespace

Namespace My

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()>  _
    Friend Module MySettingsProperty

        <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")>  _
        Friend ReadOnly Property Settings() As Global.elvelix.vistanaut.Config.My.MySettings
            Get
                Return Global.elvelix.vistanaut.Config.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
