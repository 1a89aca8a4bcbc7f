''' <summary>
''' Exposes the program's persisted settings as shared properties of one class, so callers read and
''' write them without an instance. Each property maps to one entry of My.Settings. Only
''' Vistanaut_RegCheckDatum converts anything: it stores a date as an eight-digit text. When that
''' text is blank it returns today, and when the text is unreadable it returns a date 100 days back.
''' Every other property passes the value through unchanged, with no range or consistency checks.
''' Assignments change only the in-memory settings until Save writes them to the user's settings
''' store. Reload discards unsaved assignments by rereading the stored values, so callers set what
''' they change and then call Save.
''' </summary>
Public Class clsDaten

#Region "Globale Daten"

    ''' <summary>
    ''' Converts between a Date and the text kept in VN_LZCheck, laid out as four year digits, two
    ''' month digits and two day digits. The setter drops the time of day, so reading back gives
    ''' midnight of the same day.
    ''' </summary>
    Public Shared Property Vistanaut_RegCheckDatum() As Date
        Get
            ' Nothing is cached, so each read parses the stored text again and reflects the latest
            ' assignment, even before Save.
            Dim Datum_String As String = My.Settings.VN_LZCheck
            ' A blank or all-space entry counts as never set and yields today. This is not the
            ' fallback used for unreadable text below, so an empty entry and a damaged entry lead
            ' to different dates.
            If Datum_String.Trim() = "" Then Return Date.Today 'StandardWert
            Try
                ' Characters beyond the eighth are ignored. Text "abc" fails in Substring(0, 4)
                ' because it has fewer than four characters. A non-digit part such as "x1" makes
                ' CInt throw. A month part of "13" passes CInt but makes the Date constructor
                ' throw. Each of these lands in the Catch.
                Dim Datum_Date As New Date(CInt(Datum_String.Substring(0, 4)), CInt(Datum_String.Substring(4, 2)), CInt(Datum_String.Substring(6, 2)))
                Return Datum_Date 'WertAusConfig
            Catch ex As Exception
                ' Any parse failure yields a date 100 days before today rather than today. A
                ' damaged entry therefore reads as older than a blank one, and a caller comparing
                ' the result with today sees a gap of 100 days.
                Dim Datum_Date As Date = Date.Today
                Datum_Date = Datum_Date.AddDays(-100)
                Return Datum_Date
            End Try
        End Get
        Set(ByVal value As Date)
            ' The parts are zero-padded to four, two and two digits so the getter's fixed
            ' Substring positions line up. For example, month 3 is written as "03" and read back
            ' from positions 4 and 5 as 3. The write stays in memory until Save.
            My.Settings.VN_LZCheck = value.Year.ToString("0000") & value.Month.ToString("00") & value.Day.ToString("00")
        End Set
    End Property

    ''' <summary>
    ''' Stored and returned as is; no check is made that the number lies in any range.
    ''' </summary>
    Public Shared Property LayoutNr() As Integer
        Get
            Return My.Settings.LayoutNr
        End Get
        Set(ByVal value As Integer)
            My.Settings.LayoutNr = value
        End Set
    End Property

    ''' <summary>
    ''' Like LayoutNr, read and written directly with no check, and changed only in memory until
    ''' Save runs.
    ''' </summary>
    Public Shared Property KatalogNr() As Integer
        Get
            Return My.Settings.KatalogNr
        End Get
        Set(ByVal value As Integer)
            My.Settings.KatalogNr = value
        End Set
    End Property

#End Region

#Region "Einstellungen Vistanaut"

    ''' <summary>
    ''' Kept as a plain Integer; the property neither clamps nor scales it, so any limits must come
    ''' from the code that sets or uses it.
    ''' </summary>
    Public Shared Property ObjektTransparenz() As Integer
        Get
            Return My.Settings.ObjektTransparenz
        End Get
        Set(ByVal value As Integer)
            My.Settings.ObjektTransparenz = value
        End Set
    End Property


    'Distanzringe
    Public Shared Property DistanzLineWidth() As Integer
        Get
            ' The width is returned as stored, so zero or negative values pass through unchanged.
            Return My.Settings.DistanzLineWidth
        End Get
        Set(ByVal value As Integer)
            My.Settings.DistanzLineWidth = value
        End Set
    End Property
    Public Shared Property DistanzRingeAnz() As Integer
        Get
            ' The count is not limited here, and a stored zero is returned as zero.
            Return My.Settings.DistanzRingeAnz
        End Get
        Set(ByVal value As Integer)
            My.Settings.DistanzRingeAnz = value
        End Set
    End Property
    ''' <summary>
    ''' Color is an immutable value type, so a caller cannot alter the setting through the returned
    ''' value; only assigning the property changes it. The same holds for every Color property
    ''' below.
    ''' </summary>
    Public Shared Property DistanzRingeColor() As System.Drawing.Color
        Get
            Return My.Settings.DistanzRingeColor
        End Get
        Set(ByVal value As System.Drawing.Color)
            My.Settings.DistanzRingeColor = value
        End Set
    End Property
    Public Shared Property RoutenColor() As System.Drawing.Color
        Get
            ' Stored apart from RoutenLineWidth; changing one never touches the other.
            Return My.Settings.RoutenColor
        End Get
        Set(ByVal value As System.Drawing.Color)
            My.Settings.RoutenColor = value
        End Set
    End Property
    Public Shared Property RoutenLineWidth() As Integer
        Get
            Return My.Settings.RoutenLineWidth
        End Get
        Set(ByVal value As Integer)
            My.Settings.RoutenLineWidth = value
        End Set
    End Property
    Public Shared Property WPFahneColor() As System.Drawing.Color
        Get
            ' Read and written with no link to any other color entry; nothing here keeps the
            ' colors distinct.
            Return My.Settings.WPFahneColor
        End Get
        Set(ByVal value As System.Drawing.Color)
            My.Settings.WPFahneColor = value
        End Set
    End Property
    Public Shared Property VorauspeilungColor() As System.Drawing.Color
        Get
            Return My.Settings.VorauspeilungColor
        End Get
        Set(ByVal value As System.Drawing.Color)
            My.Settings.VorauspeilungColor = value
        End Set
    End Property
    ''' <summary>
    ''' Independent of DistanzRingeAnz, DistanzLineWidth and DistanzRingeColor; switching it off
    ''' leaves those values stored for later use.
    ''' </summary>
    Public Shared Property DistanzRingeAktiv() As Boolean
        Get
            Return My.Settings.DistanzRingeAktiv
        End Get
        Set(ByVal value As Boolean)
            My.Settings.DistanzRingeAktiv = value
        End Set
    End Property
    Public Shared Property VorauspeilungAktiv() As Boolean
        Get
            ' A plain flag with no effect on VorauspeilungColor, which stays stored whatever this
            ' holds.
            Return My.Settings.VorauspeilungAktiv
        End Get
        Set(ByVal value As Boolean)
            My.Settings.VorauspeilungAktiv = value
        End Set
    End Property
    Public Shared Property WendewinkelAktiv() As Boolean
        Get
            Return My.Settings.WendewinkelAktiv
        End Get
        Set(ByVal value As Boolean)
            My.Settings.WendewinkelAktiv = value
        End Set
    End Property
    ''' <summary>
    ''' TrackColor, TrackLineWidth and TrackAktiv are three separate entries; setting one never
    ''' changes the others.
    ''' </summary>
    Public Shared Property TrackColor() As System.Drawing.Color
        Get
            Return My.Settings.TrackColor
        End Get
        Set(ByVal value As System.Drawing.Color)
            My.Settings.TrackColor = value
        End Set
    End Property
    Public Shared Property TrackLineWidth() As Integer
        Get
            Return My.Settings.TrackLineWidth
        End Get
        Set(ByVal value As Integer)
            My.Settings.TrackLineWidth = value
        End Set
    End Property
    Public Shared Property TrackAktiv() As Boolean
        Get
            Return My.Settings.TrackAktiv
        End Get
        Set(ByVal value As Boolean)
            My.Settings.TrackAktiv = value
        End Set
    End Property
    Public Shared Property PeilungColor() As System.Drawing.Color
        Get
            Return My.Settings.PeilungColor
        End Get
        Set(ByVal value As System.Drawing.Color)
            My.Settings.PeilungColor = value
        End Set
    End Property
    ''' <summary>
    ''' The two Kreuzpeilung colors are separate entries, with no check that they differ from each
    ''' other or from PeilungColor.
    ''' </summary>
    Public Shared Property Kreuzpeilung1Color() As System.Drawing.Color
        Get
            Return My.Settings.Kreuzpeilung1Color
        End Get
        Set(ByVal value As System.Drawing.Color)
            My.Settings.Kreuzpeilung1Color = value
        End Set
    End Property
    Public Shared Property Kreuzpeilung2Color() As System.Drawing.Color
        Get
            Return My.Settings.Kreuzpeilung2Color
        End Get
        Set(ByVal value As System.Drawing.Color)
            My.Settings.Kreuzpeilung2Color = value
        End Set
    End Property
    Public Shared Property PeilungLineWidth() As Integer
        Get
            Return My.Settings.PeilungLineWidth
        End Get
        Set(ByVal value As Integer)
            My.Settings.PeilungLineWidth = value
        End Set
    End Property
    ''' <summary>
    ''' Kept as Single; no scaling or rounding happens on the way in or out.
    ''' </summary>
    Public Shared Property SchiffGroesse() As Single
        Get
            Return My.Settings.SchiffGroesse
        End Get
        Set(ByVal value As Single)
            My.Settings.SchiffGroesse = value
        End Set
    End Property
    Public Shared Property Bezugsgeschwindigkeit() As Integer
        Get
            ' Stored as an Integer, so only whole numbers can be kept here.
            Return My.Settings.Bezugsgeschwindigkeit
        End Get
        Set(ByVal value As Integer)
            My.Settings.Bezugsgeschwindigkeit = value
        End Set
    End Property
    ''' <summary>
    ''' Only a flag; the class does not reinterpret DistanzRingeValue when it changes.
    ''' </summary>
    Public Shared Property DistanzRingeNachZeit() As Boolean
        Get
            Return My.Settings.DistanzRingeNachZeit
        End Get
        Set(ByVal value As Boolean)
            My.Settings.DistanzRingeNachZeit = value
        End Set
    End Property
    ''' <summary>
    ''' Stored on its own whatever DistanzRingeNachZeit holds, so switching the flag leaves the same
    ''' number in place.
    ''' </summary>
    Public Shared Property DistanzRingeValue() As Single
        Get
            Return My.Settings.DistanzRingeValue
        End Get
        Set(ByVal value As Single)
            My.Settings.DistanzRingeValue = value
        End Set
    End Property
    Public Shared Property Textmarkierungen() As Boolean
        Get
            Return My.Settings.Textmarkierungen
        End Get
        Set(ByVal value As Boolean)
            My.Settings.Textmarkierungen = value
        End Set
    End Property
    Public Shared Property Alarmzonen() As Boolean
        Get
            Return My.Settings.Alarmzonen
        End Get
        Set(ByVal value As Boolean)
            My.Settings.Alarmzonen = value
        End Set
    End Property
    Public Shared Property SchiffsobjekteAnzeige() As Boolean
        Get
            Return My.Settings.SchiffsobjekteAnzeige
        End Get
        Set(ByVal value As Boolean)
            My.Settings.SchiffsobjekteAnzeige = value
        End Set
    End Property
    Public Shared Property SchiffMotorYacht() As Boolean
        Get
            ' A single Boolean, so only two states can be stored here.
            Return My.Settings.SchiffMotorYacht
        End Get
        Set(ByVal value As Boolean)
            My.Settings.SchiffMotorYacht = value
        End Set
    End Property
    Public Shared Property NautikWindstaerke() As Single
        Get
            Return My.Settings.NautikWindstaerke
        End Get
        Set(ByVal value As Single)
            My.Settings.NautikWindstaerke = value
        End Set
    End Property
    Public Shared Property NautikWindrichtung() As Single
        Get
            Return My.Settings.NautikWindrichtung
        End Get
        Set(ByVal value As Single)
            My.Settings.NautikWindrichtung = value
        End Set
    End Property
    ''' <summary>
    ''' Kept as free text with no check against any fixed set of values. A caller comparing it must
    ''' use the same spelling that was stored.
    ''' </summary>
    Public Shared Property NautikSegelMotor() As String
        Get
            Return My.Settings.NautikSegelMotor
        End Get
        Set(ByVal value As String)
            My.Settings.NautikSegelMotor = value
        End Set
    End Property
    Public Shared Property NautikFahrtstatus() As Integer
        Get
            ' Passed through as an Integer with no check that it matches any known state.
            Return My.Settings.NautikFahrtstatus
        End Get
        Set(ByVal value As Integer)
            My.Settings.NautikFahrtstatus = value
        End Set
    End Property
    Public Shared Property PlanortControlAktiv() As Boolean
        Get
            Return My.Settings.PlanortControlAktiv
        End Get
        Set(ByVal value As Boolean)
            My.Settings.PlanortControlAktiv = value
        End Set
    End Property
    ''' <summary>
    ''' The X and Y positions are two separate integers. Calling Save after setting only one of them
    ''' persists a mixed position, and a Reload before Save reverts both.
    ''' </summary>
    Public Shared Property PlanortControlXPos() As Integer
        Get
            Return My.Settings.PlanortControlXPos
        End Get
        Set(ByVal value As Integer)
            My.Settings.PlanortControlXPos = value
        End Set
    End Property
    Public Shared Property PlanortControlYPos() As Integer
        Get
            Return My.Settings.PlanortControlYPos
        End Get
        Set(ByVal value As Integer)
            My.Settings.PlanortControlYPos = value
        End Set
    End Property
    ''' <summary>
    ''' The visibility flag and the two position entries that follow are stored apart; hiding the
    ''' instrument keeps its last position.
    ''' </summary>
    Public Shared Property Instrumente_Windlupe() As Boolean
        Get
            Return My.Settings.Instrumente_Windlupe
        End Get
        Set(ByVal value As Boolean)
            My.Settings.Instrumente_Windlupe = value
        End Set
    End Property
    Public Shared Property Instrumente_WindlupeXPos() As Integer
        Get
            Return My.Settings.Instrumente_WindlupeXPos
        End Get
        Set(ByVal value As Integer)
            My.Settings.Instrumente_WindlupeXPos = value
        End Set
    End Property
    Public Shared Property Instrumente_WindlupeYPos() As Integer
        Get
            Return My.Settings.Instrumente_WindlupeYPos
        End Get
        Set(ByVal value As Integer)
            My.Settings.Instrumente_WindlupeYPos = value
        End Set
    End Property
    Public Shared Property Instrumente_KPSKK() As Boolean
        Get
            Return My.Settings.Instrumente_KPSKK
        End Get
        Set(ByVal value As Boolean)
            My.Settings.Instrumente_KPSKK = value
        End Set
    End Property
    Public Shared Property Instrumente_KPSKKXPos() As Integer
        Get
            Return My.Settings.Instrumente_KPSKKXPos
        End Get
        Set(ByVal value As Integer)
            My.Settings.Instrumente_KPSKKXPos = value
        End Set
    End Property
    Public Shared Property Instrumente_KPSKKYPos() As Integer
        Get
            Return My.Settings.Instrumente_KPSKKYPos
        End Get
        Set(ByVal value As Integer)
            My.Settings.Instrumente_KPSKKYPos = value
        End Set
    End Property
    Public Shared Property Instrumente_KPObjekt() As Boolean
        Get
            Return My.Settings.Instrumente_KPObjekt
        End Get
        Set(ByVal value As Boolean)
            My.Settings.Instrumente_KPObjekt = value
        End Set
    End Property
    ''' <summary>
    ''' Maps to the settings entry spelled Instrumente_KPObjektXpos. Visual Basic matches names
    ''' without regard to case, so both spellings name the same entry.
    ''' </summary>
    Public Shared Property Instrumente_KPObjektXPos() As Integer
        Get
            Return My.Settings.Instrumente_KPObjektXpos
        End Get
        Set(ByVal value As Integer)
            My.Settings.Instrumente_KPObjektXpos = value
        End Set
    End Property
    Public Shared Property Instrumente_KPObjektYPos() As Integer
        Get
            Return My.Settings.Instrumente_KPObjektYPos
        End Get
        Set(ByVal value As Integer)
            My.Settings.Instrumente_KPObjektYPos = value
        End Set
    End Property
    Public Shared Property Instrumente_Autobahn() As Boolean
        Get
            Return My.Settings.Instrumente_Autobahn
        End Get
        Set(ByVal value As Boolean)
            My.Settings.Instrumente_Autobahn = value
        End Set
    End Property
    Public Shared Property Instrumente_AutobahnXPos() As Integer
        Get
            Return My.Settings.Instrumente_AutobahnXPos
        End Get
        Set(ByVal value As Integer)
            My.Settings.Instrumente_AutobahnXPos = value
        End Set
    End Property
    Public Shared Property Instrumente_AutobahnYPos() As Integer
        Get
            Return My.Settings.Instrumente_AutobahnYPos
        End Get
        Set(ByVal value As Integer)
            My.Settings.Instrumente_AutobahnYPos = value
        End Set
    End Property
    Public Shared Property Instrumente_KPNavData() As Boolean
        Get
            Return My.Settings.Instrumente_KPNavData
        End Get
        Set(ByVal value As Boolean)
            My.Settings.Instrumente_KPNavData = value
        End Set
    End Property
    Public Shared Property Instrumente_KPNavDataXPos() As Integer
        Get
            Return My.Settings.Instrumente_KPNavDataXPos
        End Get
        Set(ByVal value As Integer)
            My.Settings.Instrumente_KPNavDataXPos = value
        End Set
    End Property
    Public Shared Property Instrumente_KPNavDataYPos() As Integer
        Get
            Return My.Settings.Instrumente_KPNavDataYPos
        End Get
        Set(ByVal value As Integer)
            My.Settings.Instrumente_KPNavDataYPos = value
        End Set
    End Property
    ''' <summary>
    ''' Stored and returned as free text; no check is made that it names anything present.
    ''' </summary>
    Public Shared Property GPSPortName() As String
        Get
            Return My.Settings.GPSPortName
        End Get
        Set(ByVal value As String)
            My.Settings.GPSPortName = value
        End Set
    End Property
    Public Shared Property GPSBaudrate() As Integer
        Get
            ' Passed through without comparison against any list of allowed rates.
            Return My.Settings.GPSBaudrate
        End Get
        Set(ByVal value As Integer)
            My.Settings.GPSBaudrate = value
        End Set
    End Property
    Public Shared Property GPSTyp() As Integer
        Get
            Return My.Settings.GPSTyp
        End Get
        Set(ByVal value As Integer)
            My.Settings.GPSTyp = value
        End Set
    End Property
    ''' <summary>
    ''' This flag and the GPSSenden flags that follow are independent Booleans. Setting
    ''' GPSSenden_Immer does not change any of the others.
    ''' </summary>
    Public Shared Property GPSSenden_Immer() As Boolean
        Get
            Return My.Settings.GPSSenden_Immer
        End Get
        Set(ByVal value As Boolean)
            My.Settings.GPSSenden_Immer = value
        End Set
    End Property
    Public Shared Property GPSSenden_XTE() As Boolean
        Get
            Return My.Settings.GPSSenden_XTE
        End Get
        Set(ByVal value As Boolean)
            My.Settings.GPSSenden_XTE = value
        End Set
    End Property
    Public Shared Property GPSSenden_MWV() As Boolean
        Get
            Return My.Settings.GPSSenden_MWV
        End Get
        Set(ByVal value As Boolean)
            My.Settings.GPSSenden_MWV = value
        End Set
    End Property
    Public Shared Property GPSSenden_BWC() As Boolean
        Get
            Return My.Settings.GPSSenden_BWC
        End Get
        Set(ByVal value As Boolean)
            My.Settings.GPSSenden_BWC = value
        End Set
    End Property
    Public Shared Property GPSSenden_RMB() As Boolean
        Get
            Return My.Settings.GPSSenden_RMB
        End Get
        Set(ByVal value As Boolean)
            My.Settings.GPSSenden_RMB = value
        End Set
    End Property
    Public Shared Property GPSSenden_RMC() As Boolean
        Get
            Return My.Settings.GPSSenden_RMC
        End Get
        Set(ByVal value As Boolean)
            My.Settings.GPSSenden_RMC = value
        End Set
    End Property
    Public Shared Property GPS_Autopilot() As Boolean
        Get
            ' GPS_Autopilot, GPS_Autopilot_APA and GPS_Autopilot_APB are three separate entries.
            ' Every combination can be stored, including both sub-flags true while GPS_Autopilot
            ' is false.
            Return My.Settings.GPS_Autopilot
        End Get
        Set(ByVal value As Boolean)
            My.Settings.GPS_Autopilot = value
        End Set
    End Property
    Public Shared Property GPS_Autopilot_APA() As Boolean
        Get
            Return My.Settings.GPS_Autopilot_APA
        End Get
        Set(ByVal value As Boolean)
            My.Settings.GPS_Autopilot_APA = value
        End Set
    End Property
    Public Shared Property GPS_Autopilot_APB() As Boolean
        Get
            Return My.Settings.GPS_Autopilot_APB
        End Get
        Set(ByVal value As Boolean)
            My.Settings.GPS_Autopilot_APB = value
        End Set
    End Property
    Public Shared Property AISPortName() As String
        Get
            Return My.Settings.AISPortName
        End Get
        Set(ByVal value As String)
            My.Settings.AISPortName = value
        End Set
    End Property
    Public Shared Property AISBaudrate() As Integer
        Get
            ' Independent of GPSBaudrate; the two rates are stored separately, even when both port
            ' names are equal.
            Return My.Settings.AISBaudrate
        End Get
        Set(ByVal value As Integer)
            My.Settings.AISBaudrate = value
        End Set
    End Property
    Public Shared Property AISKlasse_A() As Boolean
        Get
            ' AISKlasse_A and AISKlasse_B may both be true or both false; nothing here makes them
            ' exclusive.
            Return My.Settings.AISKlasse_A
        End Get
        Set(ByVal value As Boolean)
            My.Settings.AISKlasse_A = value
        End Set
    End Property
    Public Shared Property AISKlasse_B() As Boolean
        Get
            Return My.Settings.AISKlasse_B
        End Get
        Set(ByVal value As Boolean)
            My.Settings.AISKlasse_B = value
        End Set
    End Property
    Public Shared Property NavionicsLayer() As String
        Get
            ' Stored as free text and returned unchanged; the class does not parse it.
            Return My.Settings.NavionicsLayer
        End Get
        Set(ByVal value As String)
            My.Settings.NavionicsLayer = value
        End Set
    End Property
    Public Shared Property NavionicsKartenumrisse() As Boolean
        Get
            Return My.Settings.NavionicsKartenumrisse
        End Get
        Set(ByVal value As Boolean)
            My.Settings.NavionicsKartenumrisse = value
        End Set
    End Property
    Public Shared Property NavionicsLichtsektoren() As Boolean
        Get
            ' Maps to the entry spelled NavionicsLichtSektoren; the case difference in the name is
            ' immaterial in Visual Basic.
            Return My.Settings.NavionicsLichtSektoren
        End Get
        Set(ByVal value As Boolean)
            My.Settings.NavionicsLichtSektoren = value
        End Set
    End Property
    Public Shared Property NavionicsTiefenlinien() As Boolean
        Get
            Return My.Settings.NavionicsTiefenlinien
        End Get
        Set(ByVal value As Boolean)
            My.Settings.NavionicsTiefenlinien = value
        End Set
    End Property
    Public Shared Property NavionicsTiefenbereiche() As Boolean
        Get
            Return My.Settings.NavionicsTiefenbereiche
        End Get
        Set(ByVal value As Boolean)
            My.Settings.NavionicsTiefenbereiche = value
        End Set
    End Property
    Public Shared Property NavionicsTiefenbereicheAuto() As Boolean
        Get
            ' Does not clear or override NavionicsTiefenwert. Both entries are kept whatever the
            ' other holds.
            Return My.Settings.NavionicsTiefenbereicheAuto
        End Get
        Set(ByVal value As Boolean)
            My.Settings.NavionicsTiefenbereicheAuto = value
        End Set
    End Property
    Public Shared Property NavionicsTiefenwert() As Double
        Get
            ' The only Double among these properties. It is returned with full Double precision
            ' and is not rounded here.
            Return My.Settings.NavionicsTiefenwert
        End Get
        Set(ByVal value As Double)
            My.Settings.NavionicsTiefenwert = value
        End Set
    End Property
    Public Shared Property LogbuchDB() As String
        Get
            ' Returned exactly as stored; the class does not check that the text refers to
            ' anything that exists.
            Return My.Settings.LogbuchDB
        End Get
        Set(ByVal value As String)
            My.Settings.LogbuchDB = value
        End Set
    End Property
    Public Shared Property WPErreichtDistanz_sm() As Single
        Get
            ' Kept as Single and returned without conversion.
            Return My.Settings.WPErreichtDistanz_sm
        End Get
        Set(ByVal value As Single)
            My.Settings.WPErreichtDistanz_sm = value
        End Set
    End Property
    Public Shared Property WPErreicht_nach_Distanz() As Boolean
        Get
            ' WPErreicht_nach_Distanz and WPErreicht_nach_Ortho are separate flags. Both can be
            ' true or both false, since no rule here chooses between them.
            Return My.Settings.WPErreicht_nach_Distanz
        End Get
        Set(ByVal value As Boolean)
            My.Settings.WPErreicht_nach_Distanz = value
        End Set
    End Property
    Public Shared Property WPErreicht_nach_Ortho() As Boolean
        Get
            Return My.Settings.WPErreicht_nach_Ortho
        End Get
        Set(ByVal value As Boolean)
            My.Settings.WPErreicht_nach_Ortho = value
        End Set
    End Property
    Public Shared Property ZeitzoneKennung() As Integer
        Get
            ' Reads and writes the entry Zeitzone_Kennung. The property name drops the underscore,
            ' so a search of the settings file must use the underscored name.
            Return My.Settings.Zeitzone_Kennung
        End Get
        Set(ByVal value As Integer)
            My.Settings.Zeitzone_Kennung = value
        End Set
    End Property
    Public Shared Property Sprache() As String
        Get
            ' Any text is accepted; nothing here checks it against a list of supported values.
            Return My.Settings.Sprache
        End Get
        Set(ByVal value As String)
            My.Settings.Sprache = value
        End Set
    End Property
    Public Shared Property TooltipsAktiv() As Boolean
        Get
            Return My.Settings.TooltipsAktiv
        End Get
        Set(ByVal value As Boolean)
            My.Settings.TooltipsAktiv = value
        End Set
    End Property
    Public Shared Property GRIB_File_Flow() As String
        Get
            ' GRIB_File_Flow and GRIB_File_Weather are separate text entries, and setting one
            ' leaves the other unchanged.
            Return My.Settings.GRIB_File_Flow
        End Get
        Set(ByVal value As String)
            My.Settings.GRIB_File_Flow = value
        End Set
    End Property
    Public Shared Property GRIB_File_Weather() As String
        Get
            Return My.Settings.GRIB_File_Weather
        End Get
        Set(ByVal value As String)
            My.Settings.GRIB_File_Weather = value
        End Set
    End Property
    Public Shared Property MenuGroesseFaktor() As Integer
        Get
            ' Stored as an Integer, so the factor can only take whole values here.
            Return My.Settings.MenuGroesseFaktor
        End Get
        Set(ByVal value As Integer)
            My.Settings.MenuGroesseFaktor = value
        End Set
    End Property
    Public Shared Property ScreenWidth() As Integer
        Get
            ' ScreenWidth and ScreenHeight are stored apart; nothing here reads the actual screen
            ' size or keeps the pair consistent.
            Return My.Settings.ScreenWidth
        End Get
        Set(ByVal value As Integer)
            My.Settings.ScreenWidth = value
        End Set
    End Property
    Public Shared Property ScreenHeight() As Integer
        Get
            Return My.Settings.ScreenHeight
        End Get
        Set(ByVal value As Integer)
            My.Settings.ScreenHeight = value
        End Set
    End Property
    Public Shared Property KurspilotAktiv() As Boolean
        Get
            Return My.Settings.KurspilotAktiv
        End Get
        Set(ByVal value As Boolean)
            My.Settings.KurspilotAktiv = value
        End Set
    End Property
    Public Shared Property GRIB_ShowWeather() As Boolean
        Get
            Return My.Settings.GRIB_ShowWeather
        End Get
        Set(ByVal value As Boolean)
            My.Settings.GRIB_ShowWeather = value
        End Set
    End Property
    Public Shared Property GRIB_ShowWind() As Boolean
        Get
            Return My.Settings.GRIB_ShowWind
        End Get
        Set(ByVal value As Boolean)
            My.Settings.GRIB_ShowWind = value
        End Set
    End Property
    Public Shared Property GRIB_ShowWindMax() As Boolean
        Get
            Return My.Settings.GRIB_ShowWindMax
        End Get
        Set(ByVal value As Boolean)
            My.Settings.GRIB_ShowWindMax = value
        End Set
    End Property
    Public Shared Property GRIB_FlowFile() As Boolean
        Get
            ' A Boolean entry separate from the string GRIB_File_Flow. The two names differ only
            ' in word order and underscores, and neither setter changes the other.
            Return My.Settings.GRIB_FlowFile
        End Get
        Set(ByVal value As Boolean)
            My.Settings.GRIB_FlowFile = value
        End Set
    End Property
    Public Shared Property GRIB_ShowWaveMax() As Boolean
        Get
            Return My.Settings.GRIB_ShowWaveMax
        End Get
        Set(ByVal value As Boolean)
            My.Settings.GRIB_ShowWaveMax = value
        End Set
    End Property
    Public Shared Property PolardiagrammID() As Integer
        Get
            Return My.Settings.PolardiagrammID
        End Get
        Set(ByVal value As Integer)
            My.Settings.PolardiagrammID = value
        End Set
    End Property
    Public Shared Property SendToGPS_Route_WPNr() As Integer
        Get
            ' Stored independently of SendToGPS_Route_Nr, so no check ties the number to a
            ' particular route.
            Return My.Settings.SendToGPS_Route_WPNr
        End Get
        Set(ByVal value As Integer)
            My.Settings.SendToGPS_Route_WPNr = value
        End Set
    End Property
    Public Shared Property SendToGPS_Route_Nr() As Integer
        Get
            Return My.Settings.SendToGPS_Route_Nr
        End Get
        Set(ByVal value As Integer)
            My.Settings.SendToGPS_Route_Nr = value
        End Set
    End Property
    Public Shared Property SendToGPS_Route_ObAlleWP() As Boolean
        Get
            ' Kept alongside SendToGPS_Route_WPNr; each of the two is stored whatever the other
            ' holds.
            Return My.Settings.SendToGPS_Route_ObAlleWP
        End Get
        Set(ByVal value As Boolean)
            My.Settings.SendToGPS_Route_ObAlleWP = value
        End Set
    End Property
    Public Shared Property SendToGPS_Wegpunkt_Nr() As Integer
        Get
            Return My.Settings.SendToGPS_Wegpunkt_Nr
        End Get
        Set(ByVal value As Integer)
            My.Settings.SendToGPS_Wegpunkt_Nr = value
        End Set
    End Property

#End Region

    ''' <summary>
    ''' Writes the current in-memory values, including every change made through the setters above,
    ''' to the user's settings store. Until this runs, changes last only for the running process.
    ''' </summary>
    Public Shared Sub Save()
        My.Settings.Save()
    End Sub

    ''' <summary>
    ''' Rereads the settings from the store and discards every assignment made since the last Save.
    ''' Values read afterwards, including the parsed date, come from the stored state.
    ''' </summary>
    Public Shared Sub Reload()
        My.Settings.Reload()
    End Sub
End Class
