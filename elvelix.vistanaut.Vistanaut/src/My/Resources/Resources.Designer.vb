Namespace My.Resources

    '''<summary>
    '''  Eine stark typisierte Ressourcenklasse zum Suchen von lokalisierten Zeichenfolgen usw.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "2.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()>  _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Private resourceCulture As Global.System.Globalization.CultureInfo

        '''<summary>
        '''  Gibt die zwischengespeicherte ResourceManager-Instanz zurück, die von dieser Klasse verwendet wird.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("elvelix.vistanaut.Vistanaut.Resources", GetType(Resources).Assembly)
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

        Friend ReadOnly Property ablage() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ablage", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property AblageRoutenOpt() As String
            Get
                Return ResourceManager.GetString("AblageRoutenOpt", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property AbWP_Nr() As String
            Get
                Return ResourceManager.GetString("AbWP_Nr", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property AIS_Akt() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("AIS_Akt", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property AIS_NoSign() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("AIS_NoSign", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property AIS_Ung() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("AIS_Ung", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property AlarmZone() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("AlarmZone", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property AlarmzoneLoadEditTitel() As String
            Get
                Return ResourceManager.GetString("AlarmzoneLoadEditTitel", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property AlarmZonenSave() As String
            Get
                Return ResourceManager.GetString("AlarmZonenSave", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property AlarmZonenSave_Menu() As String
            Get
                Return ResourceManager.GetString("AlarmZonenSave_Menu", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property AlarmZonenSave_Neu() As String
            Get
                Return ResourceManager.GetString("AlarmZonenSave_Neu", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property AlarmzoneSaveTitel() As String
            Get
                Return ResourceManager.GetString("AlarmzoneSaveTitel", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Alle() As String
            Get
                Return ResourceManager.GetString("Alle", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Alle_Dateien() As String
            Get
                Return ResourceManager.GetString("Alle_Dateien", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property AnzahlWegpunkte() As String
            Get
                Return ResourceManager.GetString("AnzahlWegpunkte", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property AufloesungZuKlein() As String
            Get
                Return ResourceManager.GetString("AufloesungZuKlein", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property AutobahnMass1Strich() As String
            Get
                Return ResourceManager.GetString("AutobahnMass1Strich", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property AutoRunOff() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("AutoRunOff", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property AutoRunOn() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("AutoRunOn", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property AZ_Add() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("AZ_Add", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property AZ_Aus() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("AZ_Aus", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property AZ_Close() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("AZ_Close", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property AZ_Del() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("AZ_Del", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property AZ_Load() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("AZ_Load", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property AZ_Move() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("AZ_Move", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property AZ_Save() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("AZ_Save", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property AZ_Set() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("AZ_Set", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Bestimmungsort() As String
            Get
                Return ResourceManager.GetString("Bestimmungsort", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Breite() As String
            Get
                Return ResourceManager.GetString("Breite", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Button_Cancel_Bild() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Button_Cancel_Bild", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Button_Laden_Bild() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Button_Laden_Bild", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property CloseBox() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("CloseBox", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property CopyRight() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("CopyRight", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property CURSOR_KARTE() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("CURSOR_KARTE", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property

        Friend ReadOnly Property CURSOR_KARTE_NACHT() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("CURSOR_KARTE_NACHT", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property

        Friend ReadOnly Property Datei_nicht_vorh() As String
            Get
                Return ResourceManager.GetString("Datei_nicht_vorh", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Daten() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Daten", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property DemoVersion() As String
            Get
                Return ResourceManager.GetString("DemoVersion", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property DetailPlaene() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("DetailPlaene", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property DirectXError() As String
            Get
                Return ResourceManager.GetString("DirectXError", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Distanz() As String
            Get
                Return ResourceManager.GetString("Distanz", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property DistanzRingeMinus() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("DistanzRingeMinus", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property DistanzRingePlus() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("DistanzRingePlus", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property DistRinge_aus() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("DistRinge_aus", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property DistRinge_ein() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("DistRinge_ein", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property DK_Import() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("DK_Import", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property dk_logo() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("dk_logo", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property dklogo0() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("dklogo0", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Einstellungen() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Einstellungen", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Einstellungen_OnOff() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Einstellungen_OnOff", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Ende() As String
            Get
                Return ResourceManager.GetString("Ende", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property EndeBild() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("EndeBild", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Entfernung() As String
            Get
                Return ResourceManager.GetString("Entfernung", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Ereignis() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Ereignis", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ETA() As String
            Get
                Return ResourceManager.GetString("ETA", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Farbe() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Farbe", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Fehler() As String
            Get
                Return ResourceManager.GetString("Fehler", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Fehler_GRIB_Datei() As String
            Get
                Return ResourceManager.GetString("Fehler_GRIB_Datei", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FilmStart() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("FilmStart", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property FilmStop() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("FilmStop", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property FixierungGPSPos() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("FixierungGPSPos", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property flagge_de() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flagge_de", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property flagge_dk() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flagge_dk", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property flagge_e() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("flagge_e", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Flaggen() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Flaggen", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Gesamt() As String
            Get
                Return ResourceManager.GetString("Gesamt", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Gezeitendaten() As String
            Get
                Return ResourceManager.GetString("Gezeitendaten", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property GPS() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("GPS", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property GPS_Akt() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("GPS_Akt", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property GPS_NoSign() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("GPS_NoSign", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property GPS_Picto() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("GPS_Picto", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property GPS_SignUng() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("GPS_SignUng", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property GPSStatus_Accept() As String
            Get
                Return ResourceManager.GetString("GPSStatus_Accept", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property GPSStatus_Kein() As String
            Get
                Return ResourceManager.GetString("GPSStatus_Kein", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property GPSStatus_Koppelnav() As String
            Get
                Return ResourceManager.GetString("GPSStatus_Koppelnav", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property GPSStatus_ToernNachfahren() As String
            Get
                Return ResourceManager.GetString("GPSStatus_ToernNachfahren", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property GPSStatus_Void() As String
            Get
                Return ResourceManager.GetString("GPSStatus_Void", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property GRIB_Dateien() As String
            Get
                Return ResourceManager.GetString("GRIB_Dateien", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property GRIB_DatenNotExist() As String
            Get
                Return ResourceManager.GetString("GRIB_DatenNotExist", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property GRIB_Flow() As String
            Get
                Return ResourceManager.GetString("GRIB_Flow", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property GRIB_Import_Flow_Hinw() As String
            Get
                Return ResourceManager.GetString("GRIB_Import_Flow_Hinw", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property GRIB_Import_Flow_Wind_Hinw() As String
            Get
                Return ResourceManager.GetString("GRIB_Import_Flow_Wind_Hinw", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property GRIB_Import_Weather_Hinw() As String
            Get
                Return ResourceManager.GetString("GRIB_Import_Weather_Hinw", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property GRIB_Position() As String
            Get
                Return ResourceManager.GetString("GRIB_Position", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property GRIB_Pressure() As String
            Get
                Return ResourceManager.GetString("GRIB_Pressure", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property GRIB_Temperature() As String
            Get
                Return ResourceManager.GetString("GRIB_Temperature", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property GRIB_WaveDir() As String
            Get
                Return ResourceManager.GetString("GRIB_WaveDir", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property GRIB_WaveMax() As String
            Get
                Return ResourceManager.GetString("GRIB_WaveMax", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property GRIB_WavePeriode() As String
            Get
                Return ResourceManager.GetString("GRIB_WavePeriode", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property GRIB_Wind() As String
            Get
                Return ResourceManager.GetString("GRIB_Wind", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property GRIB_WindMax() As String
            Get
                Return ResourceManager.GetString("GRIB_WindMax", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Hafen() As String
            Get
                Return ResourceManager.GetString("Hafen", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property HafenHandbuch() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("HafenHandbuch", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Instr_Autobahn() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Instr_Autobahn", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Instr_GPSSignal() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Instr_GPSSignal", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Instr_KPNav() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Instr_KPNav", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Instr_Obj() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Instr_Obj", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Instr_Planort() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Instr_Planort", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Instr_SKK() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Instr_SKK", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Instr_Wind() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Instr_Wind", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Introbild() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Introbild", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property KaK() As String
            Get
                Return ResourceManager.GetString("KaK", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Karte() As String
            Get
                Return ResourceManager.GetString("Karte", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Karte_default() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Karte_default", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Karte_linksdrehen() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Karte_linksdrehen", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Karte_neigen_ab() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Karte_neigen_ab", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Karte_neigen_auf() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Karte_neigen_auf", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Karte_rechtsdrehen() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Karte_rechtsdrehen", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property katalog_auswahl() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("katalog_auswahl", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property katalog_detailkarte() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("katalog_detailkarte", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property katalog_karte() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("katalog_karte", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Koppelnav() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Koppelnav", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property KoppelNavDatenTitel() As String
            Get
                Return ResourceManager.GetString("KoppelNavDatenTitel", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property KoppelNavRefPos() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("KoppelNavRefPos", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property KPeilung1() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("KPeilung1", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property KPeilung2() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("KPeilung2", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Kreuzpeilung2KoppelNav() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Kreuzpeilung2KoppelNav", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property KueG() As String
            Get
                Return ResourceManager.GetString("KueG", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Kurs() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Kurs", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Kurs_aus() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Kurs_aus", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Kurs_Set() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Kurs_Set", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Kurs_Up() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Kurs_Up", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Kurspilot() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Kurspilot", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property KursZumWind() As String
            Get
                Return ResourceManager.GetString("KursZumWind", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Laden_ZumGPS() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Laden_ZumGPS", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Laenge() As String
            Get
                Return ResourceManager.GetString("Laenge", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Layout_Einstelllung() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Layout_Einstelllung", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property LightVersion() As String
            Get
                Return ResourceManager.GetString("LightVersion", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property LogAufnahme() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("LogAufnahme", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Logbuch() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Logbuch", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Logo() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Logo", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Maximize_OL() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Maximize_OL", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Maximize_OR() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Maximize_OR", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Maximize_UL() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Maximize_UL", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Maximize_UR() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Maximize_UR", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Messen() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Messen", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Minimize_L() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Minimize_L", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Minimize_O() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Minimize_O", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Minimize_R() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Minimize_R", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Minimize_U() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Minimize_U", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property MMSI() As String
            Get
                Return ResourceManager.GetString("MMSI", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property MnuAnAus() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("MnuAnAus", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property MnuObenAus() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("MnuObenAus", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Mob_Anker() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Mob_Anker", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Move_li_oben() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Move_li_oben", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Move_li_unten() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Move_li_unten", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Move_links() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Move_links", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Move_oben() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Move_oben", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Move_re_oben() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Move_re_oben", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Move_re_unten() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Move_re_unten", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Move_rechts() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Move_rechts", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Move_unten() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Move_unten", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Msg_AISPort_Ungueltig() As String
            Get
                Return ResourceManager.GetString("Msg_AISPort_Ungueltig", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Msg_FehlerSystemdateien() As String
            Get
                Return ResourceManager.GetString("Msg_FehlerSystemdateien", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Msg_GPSPort_Ungueltig() As String
            Get
                Return ResourceManager.GetString("Msg_GPSPort_Ungueltig", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Msg_GPSReferenzNichtMoeglich() As String
            Get
                Return ResourceManager.GetString("Msg_GPSReferenzNichtMoeglich", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Msg_KeineGueltigenPositionsdaten() As String
            Get
                Return ResourceManager.GetString("Msg_KeineGueltigenPositionsdaten", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Msg_NavionicsAbfrageFehler() As String
            Get
                Return ResourceManager.GetString("Msg_NavionicsAbfrageFehler", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Msg_WPKannNichtGeloeschtWerden() As String
            Get
                Return ResourceManager.GetString("Msg_WPKannNichtGeloeschtWerden", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Nachsichtmodus() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Nachsichtmodus", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Name() As String
            Get
                Return ResourceManager.GetString("Name", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Navigationsstatus() As String
            Get
                Return ResourceManager.GetString("Navigationsstatus", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property navionics() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("navionics", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Navionics_CF() As String
            Get
                Return ResourceManager.GetString("Navionics_CF", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Navionics_KeineKarte() As String
            Get
                Return ResourceManager.GetString("Navionics_KeineKarte", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Navionics_SD() As String
            Get
                Return ResourceManager.GetString("Navionics_SD", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property NavionicsInfo() As String
            Get
                Return ResourceManager.GetString("NavionicsInfo", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property navlogo() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("navlogo", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Netze() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Netze", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property North_Up() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("North_Up", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Nr() As String
            Get
                Return ResourceManager.GetString("Nr", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Optionen() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Optionen", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Peilung() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Peilung", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Planort_Picto() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Planort_Picto", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Planung() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Planung", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property PolardiagrammButton() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PolardiagrammButton", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Position() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Position", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Position_EigabeWiederholen() As String
            Get
                Return ResourceManager.GetString("Position_EigabeWiederholen", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Position_EingabeFalsch() As String
            Get
                Return ResourceManager.GetString("Position_EingabeFalsch", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Position_str() As String
            Get
                Return ResourceManager.GetString("Position_str", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PositionAlsRef() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PositionAlsRef", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property PositionFalsch_Breite() As String
            Get
                Return ResourceManager.GetString("PositionFalsch_Breite", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PositionFalsch_Laenge() As String
            Get
                Return ResourceManager.GetString("PositionFalsch_Laenge", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PositionKlein() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PositionKlein", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property PositionKoppel() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PositionKoppel", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Positionsgenauigkeit() As String
            Get
                Return ResourceManager.GetString("Positionsgenauigkeit", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PosPeilungMaus() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PosPeilungMaus", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Programm_Beenden() As String
            Get
                Return ResourceManager.GetString("Programm_Beenden", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Programmstart() As String
            Get
                Return ResourceManager.GetString("Programmstart", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Punkte() As String
            Get
                Return ResourceManager.GetString("Punkte", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RefPos_Eingabe() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RefPos_Eingabe", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property RefPos_GPS() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RefPos_GPS", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property RefPos_Planort() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RefPos_Planort", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Reset() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Reset", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Route_Info() As String
            Get
                Return ResourceManager.GetString("Route_Info", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Route_Laden() As String
            Get
                Return ResourceManager.GetString("Route_Laden", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Route_Load() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Route_Load", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Route_Speichern() As String
            Get
                Return ResourceManager.GetString("Route_Speichern", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Routen() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Routen", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Routen_aus() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Routen_aus", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Routen_Info() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Routen_Info", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Routen_save() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Routen_save", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Routen_WP_Add() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Routen_WP_Add", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Routen_WP_Del() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Routen_WP_Del", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Routen_WP_move() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Routen_WP_move", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Routen_WP_set() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Routen_WP_set", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property RoutenOpt_nichtmoeglich() As String
            Get
                Return ResourceManager.GetString("RoutenOpt_nichtmoeglich", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RoutenOpt_Run() As String
            Get
                Return ResourceManager.GetString("RoutenOpt_Run", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RoutenOpt_Wetter() As String
            Get
                Return ResourceManager.GetString("RoutenOpt_Wetter", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RouteOpt_Polardiagramm_fehlt() As String
            Get
                Return ResourceManager.GetString("RouteOpt_Polardiagramm_fehlt", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RouteOpt_Wetter_fehlt() As String
            Get
                Return ResourceManager.GetString("RouteOpt_Wetter_fehlt", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Rufzeichen() As String
            Get
                Return ResourceManager.GetString("Rufzeichen", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property RWK() As String
            Get
                Return ResourceManager.GetString("RWK", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property rwP() As String
            Get
                Return ResourceManager.GetString("rwP", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SAT_Info() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("SAT_Info", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property SAT_Info_kl() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("SAT_Info_kl", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Schiffstyp() As String
            Get
                Return ResourceManager.GetString("Schiffstyp", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SchrittNr() As String
            Get
                Return ResourceManager.GetString("SchrittNr", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Seegang() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Seegang", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Segelparameter() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Segelparameter", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Sender() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Sender", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property SendToGPS_PortNichtOffen() As String
            Get
                Return ResourceManager.GetString("SendToGPS_PortNichtOffen", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SendToGPS_RountenNummer_Hinweis() As String
            Get
                Return ResourceManager.GetString("SendToGPS_RountenNummer_Hinweis", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SendToGPS_RountenPktAnzahl_Hinweis() As String
            Get
                Return ResourceManager.GetString("SendToGPS_RountenPktAnzahl_Hinweis", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SKK() As String
            Get
                Return ResourceManager.GetString("SKK", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Sprache_Neustart() As String
            Get
                Return ResourceManager.GetString("Sprache_Neustart", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property StandBy() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("StandBy", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Start_DemoInfo() As String
            Get
                Return ResourceManager.GetString("Start_DemoInfo", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SteuerungsKorrektur_BB() As String
            Get
                Return ResourceManager.GetString("SteuerungsKorrektur_BB", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SteuerungsKorrektur_SB() As String
            Get
                Return ResourceManager.GetString("SteuerungsKorrektur_SB", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property StreckeGesamt() As String
            Get
                Return ResourceManager.GetString("StreckeGesamt", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Stroemung() As String
            Get
                Return ResourceManager.GetString("Stroemung", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Stroemung_Intensitaet() As String
            Get
                Return ResourceManager.GetString("Stroemung_Intensitaet", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Stroemung_Winkel() As String
            Get
                Return ResourceManager.GetString("Stroemung_Winkel", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Stroemungsdaten() As String
            Get
                Return ResourceManager.GetString("Stroemungsdaten", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property System() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("System", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property SystemEinstellugen() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("SystemEinstellugen", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property SystemEinstellugen1() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("SystemEinstellugen1", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property team_logo() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("team_logo", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Text() As String
            Get
                Return ResourceManager.GetString("Text", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Textmarkierung() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Textmarkierung", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property TextmarkierungEditTitel() As String
            Get
                Return ResourceManager.GetString("TextmarkierungEditTitel", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property TextmarkierungListeTitel() As String
            Get
                Return ResourceManager.GetString("TextmarkierungListeTitel", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property TextmarkierungNewTitel() As String
            Get
                Return ResourceManager.GetString("TextmarkierungNewTitel", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Tidenhoehe() As String
            Get
                Return ResourceManager.GetString("Tidenhoehe", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Titel() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Titel", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property TM_Change() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TM_Change", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property TM_Dell() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TM_Dell", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property TM_Info() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TM_Info", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property TM_Move() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TM_Move", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property TM_Set() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TM_Set", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Trennungsgebiete() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Trennungsgebiete", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Truhe() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Truhe", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property TurnRate() As String
            Get
                Return ResourceManager.GetString("TurnRate", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Uhrzeit() As String
            Get
                Return ResourceManager.GetString("Uhrzeit", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Vistanaut() As Global.System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("Vistanaut", resourceCulture)
                Return CType(obj,Global.System.Drawing.Icon)
            End Get
        End Property

        Friend ReadOnly Property Vollbild() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Vollbild", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property VueG() As String
            Get
                Return ResourceManager.GetString("VueG", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Warngebiete() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Warngebiete", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property WegGesamt() As String
            Get
                Return ResourceManager.GetString("WegGesamt", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Wetter() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Wetter", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Wetter_klein() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Wetter_klein", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property WetterLegende() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("WetterLegende", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property WetterRouting() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("WetterRouting", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property WetterStroemung() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("WetterStroemung", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Wind() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Wind", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Wind_Text() As String
            Get
                Return ResourceManager.GetString("Wind_Text", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property WindowsEinstellung() As String
            Get
                Return ResourceManager.GetString("WindowsEinstellung", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Windzeig() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Windzeig", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property WP() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("WP", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property WP_aus() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("WP_aus", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property WP_Laden() As String
            Get
                Return ResourceManager.GetString("WP_Laden", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property WP_load() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("WP_load", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property WP_Nr() As String
            Get
                Return ResourceManager.GetString("WP_Nr", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property WP_Passiert() As String
            Get
                Return ResourceManager.GetString("WP_Passiert", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Wp_save() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Wp_save", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property WP_set() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("WP_set", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property WP_Speichern() As String
            Get
                Return ResourceManager.GetString("WP_Speichern", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property yachtdat() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("yachtdat", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Zeit() As String
            Get
                Return ResourceManager.GetString("Zeit", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Zeitstempel() As String
            Get
                Return ResourceManager.GetString("Zeitstempel", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Zoom_minus() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Zoom_minus", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Zoom_plus() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Zoom_plus", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ZumGPS() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ZumGPS", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
