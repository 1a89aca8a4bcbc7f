' Central shared helpers for the program: DKConst holds fixed constants, menu and program-state
' flag enums, and color, size and text settings read from My.Settings on every access; DKText
' supplies display strings; DKTools writes colors back to the settings, converts grid check
' states, scales fonts, cleans file names and switches the UI language. Colors go out through
' SetLayout into My.Settings and are saved, then the DKConst color properties read them back and
' pass them through CheckNachtsichtColor. The settings therefore always hold the unfiltered
' colors, and night mode only changes what callers read. SetSprache sets the UI culture that later
' DKText resource lookups resolve against.
Imports TeamKernel

Public Class DKConst
    ''' <summary>
    ''' Const values are substituted into referencing code at compile time, so changing these flags
    ''' takes effect only after the code that uses them is recompiled.
    ''' </summary>
    Public Const cblnLightVersion As Boolean = True
    Public Const cblnDemoVersion As Boolean = False

    Public Const cstrDb_User As String = "dbuser"
    Public Const cstrDb_Pwd As String = "<DB_PASSWORD>"

    Public Const clngEigeneWPAbNr As Long = 25000


    ' Umrechnungsfaktoren 
    Public Shared sm_Per_Breitengrad As Single = 60
    ''' <summary>
    ''' Equals π/180, so 90 degrees times this gives about 1.5708 radians. The 60 above scales
    ''' degrees of latitude, e.g. 0.5 degrees gives 30.
    ''' </summary>
    Public Shared RadPerGrad As Single = 0.01745329252

    ''' <summary>
    ''' The single shared night-mode switch behind every filtered color property below. Flipping it
    ''' affects the next property read, not colors that callers have already fetched.
    ''' </summary>
    Private Shared blnNachtsichtmodus As Boolean = False
    Public Shared Property NachtsichtModus() As Boolean
        Get
            Return blnNachtsichtmodus
        End Get
        Set(ByVal value As Boolean)
            blnNachtsichtmodus = value
        End Set
    End Property

    ''' <summary>
    ''' When night mode is on, the color goes through TeamTools.Color_Abdunkeln with the fixed
    ''' argument 80. Otherwise the input comes back unchanged.
    ''' </summary>
    Public Shared Function CheckNachtsichtColor(ByVal col As Color) As Color
        If blnNachtsichtmodus Then Return TeamTools.Color_Abdunkeln(col, 80)
        Return col
    End Function

    ''' <summary>
    ''' Each color property rereads My.Settings on every get, so values written by DKTools.SetLayout
    ''' or a night-mode change show up on the next read without any cache.
    ''' </summary>
    Public Shared ReadOnly Property FormBorderColor() As Color
        Get
            Return CheckNachtsichtColor(My.Settings.FormBorderColor)
        End Get
    End Property
    Public Shared ReadOnly Property ForeColorLabel() As Color
        Get
            Return CheckNachtsichtColor(My.Settings.ForeColorLabel)
        End Get
    End Property

    Public Shared ReadOnly Property BackColorForm() As Color
        Get
            Return CheckNachtsichtColor(My.Settings.BackColorForm)
        End Get
    End Property
    Public Shared ReadOnly Property BackColorEdit() As Color
        Get
            Return CheckNachtsichtColor(My.Settings.BackColorEdit)
        End Get
    End Property

    Public Shared ReadOnly Property ForeColorEdit() As Color
        Get
            Return CheckNachtsichtColor(My.Settings.ForeColorEdit)
        End Get
    End Property

    Public Shared ReadOnly Property TitelLeisteColor1() As Color
        Get
            Return CheckNachtsichtColor(My.Settings.TitelLeisteColor1)
        End Get
    End Property

    Public Shared ReadOnly Property TitelLeisteColor2() As Color
        Get
            Return CheckNachtsichtColor(My.Settings.TitelLeisteColor2)
        End Get
    End Property

    Public Shared ReadOnly Property ButtonColor1() As Color
        Get
            Return CheckNachtsichtColor(My.Settings.ButtonColor1)
        End Get
    End Property
    Public Shared ReadOnly Property ButtonColor2() As Color
        Get
            Return CheckNachtsichtColor(My.Settings.ButtonColor2)
        End Get
    End Property

    Public Shared ReadOnly Property BackColorGrid() As Color
        Get
            Return CheckNachtsichtColor(My.Settings.BackColorGrid)
        End Get
    End Property

    Public Shared ReadOnly Property ButtonCheckedColor1() As Color
        Get
            Return CheckNachtsichtColor(My.Settings.ButtonCheckedColor1)
        End Get
    End Property
    Public Shared ReadOnly Property ButtonCheckedColor2() As Color
        Get
            Return CheckNachtsichtColor(My.Settings.ButtonCheckedColor2)
        End Get
    End Property

    ''' <summary>
    ''' These are Shared mutable fields rather than Const, so any code can change them at run time,
    ''' and the new values are then seen program-wide.
    ''' </summary>
    Public Shared cintDXButtonHeight As Integer = 46
    Public Shared cintDXButtonWidth As Integer = 76
    Public Shared cintMenuButtonHeight As Integer = 43
    Public Shared cintMenuButtonWidth As Integer = 43

    Public Shared sngWidthFaktor As Single = 1
    Public Shared sngHeightFaktor As Single = 1

    ''' <summary>
    ''' Fonts, names and MenuAreaLineWidth come from the settings without the night-mode filter.
    ''' </summary>
    Public Shared ReadOnly Property FontButtonDX() As Font
        Get
            Return My.Settings.FontButtonDX
        End Get
    End Property


    Public Shared ReadOnly Property ApplicationName_kurz() As String
        Get
            Return My.Settings.ApplicationName_kurz
        End Get
    End Property
    Public Shared ReadOnly Property ApplicationName_lang() As String
        Get
            Return My.Settings.ApplicationName_lang
        End Get
    End Property
    Public Shared ReadOnly Property MenuAreaBackColor() As Color
        Get
            Return BelneNix.DKConst.CheckNachtsichtColor(My.Settings.MenuAreaBackColor)
        End Get
    End Property
    Public Shared ReadOnly Property MenuAreaLineColor() As Color
        Get
            Return BelneNix.DKConst.CheckNachtsichtColor(My.Settings.MenuAreaLineColor)
        End Get
    End Property
    Public Shared ReadOnly Property MenuAreaLineWidth() As Integer
        Get
            Return My.Settings.MenuAreaLineWidth
        End Get
    End Property

    ''' <summary>
    ''' Members are distinct single bits (2, 4, 8, 16, with 1 unused), so they can be combined and
    ''' tested with And.
    ''' </summary>
    Enum enumMenuBereich
        enNo = &H0
        enObenLinks = &H2
        enObenRechts = &H4
        enUntenRechs = &H8
        enUntenLinks = &H10
        ''' <summary>
        ''' 2 + 4 + 8 + 16 = 30. Addition only equals Or for disjoint bits, so adding a corner that
        ''' is already in a sum, e.g. enImmer + enObenLinks = 32, yields no valid flag set.
        ''' </summary>
        enImmer = enObenLinks + enObenRechts + enUntenRechs + enUntenLinks
        ' Namen der Aufrufer für die vier Ecken
        OL = enObenLinks
        ''' <summary>
        ''' Aliases share the underlying number, so code comparing values cannot tell, for example,
        ''' Charts from STARTMENU or enGPS from Karte. Converting such a value to text may produce
        ''' any of its names.
        ''' </summary>
        Top_left = enObenLinks
        enMenu = enObenLinks
        enRegatta = enObenLinks
        [OR] = enObenRechts
        Top_right = enObenRechts
        enRichtung = enObenRechts
        enNavigation = enObenRechts
        UR = enUntenRechs
        Bottom_right = enUntenRechs
        enWeg = enUntenRechs
        enKartographie = enUntenRechs
        UL = enUntenLinks
        Bottom_left = enUntenLinks
        enMaximizeOL = enUntenLinks
        enGPS = enUntenLinks
        None = enNo
        ' Menübereiche der Designer: die Ecke, in der die Knöpfe von frmMain mit diesem Bereich stehen;
        ' die übrigen gelten in allen
        AnzeigeOptionen = enObenRechts
        Charts = enObenLinks
        GRIB = enUntenLinks
        GRIB_HSVCH = enImmer
        IDLE = enUntenLinks
        Karte = enUntenLinks
        KarteMenu = enImmer
        KartePosition = enImmer
        Kartenansicht = enUntenRechs
        Kein_DK = enObenRechts
        MASSBALKEN = enImmer
        Main = enImmer
        MenuInstrumente = enObenRechts
        MenuKarte = enImmer
        MenuManoever = enImmer
        MenuMitte = enImmer
        MenuOben = enObenRechts
        MenuRechts = enImmer
        NaviWerte = enImmer
        NavigatorenMenu = enObenRechts
        Peilung_Marker = enObenRechts
        PilotNavigieren = enUntenLinks
        RADAR = enUntenRechs
        Routing = enImmer
        STARTMENU = enObenLinks
        StromMenu = enImmer
        Track = enImmer
        Track_HSVCH = enObenLinks
        VuegUNTEN = enImmer
        Wegpunkt = enImmer
        c1_oberer_Bereich = enImmer
        common = enImmer
        gbEx1 = enImmer
        gbEx2 = enImmer
        rBuch = enImmer
    End Enum

    ''' <summary>
    ''' State flags: bits 1 and 2 are general states, &amp;H10–&amp;H100 are route actions,
    ''' &amp;H200–&amp;H400 are waypoint actions and &amp;H800–&amp;H1000 are bearing actions, so a
    ''' state can be tested against a group with And.
    ''' </summary>
    Public Enum enumProgrammState
        enNo = &H0
        enDefault = &H1
        enKoppelNavpositionswahl = &H2

        enRoutenNoAktion = &H10
        enRoutenWPVerschieben = &H20
        enRoutenWPAnhaengen = &H40
        enRoutenWPLoeschen = &H80
        enRoutenWPEinfuegen = &H100

        enWegpunktNoAktion = &H200
        enWegpunktWPSetzen = &H400

        enPeilungNoAktion = &H800
        enPeilungSetzen = &H1000
        ''' <summary>
        ''' &amp;H800 + &amp;H1000 = &amp;H1800, so (state And enPeilung) &lt;&gt; 0 holds for
        ''' either bearing state.
        ''' </summary>
        enPeilung = enPeilungNoAktion + enPeilungSetzen

        ''' <summary>
        ''' &amp;H10 + &amp;H20 + &amp;H40 + &amp;H80 + &amp;H100 = &amp;H1F0. enWegpunkte below is
        ''' &amp;H200 + &amp;H400 = &amp;H600.
        ''' </summary>
        enRouten = enRoutenNoAktion + enRoutenWPVerschieben + enRoutenWPAnhaengen + enRoutenWPLoeschen + enRoutenWPEinfuegen
        enWegpunkte = enWegpunktNoAktion + enWegpunktWPSetzen
        ' Namen aus den Designern der Aufrufer (Aktion wird nur gespeichert)
        None = enNo
        ''' <summary>
        ''' All of these collapse onto enNo or enDefault, so once stored the distinction between the
        ''' names is lost.
        ''' </summary>
        Keine = enNo
        Aus = enNo
        Kein_DK = enNo
        unbestimmt = enNo
        Unknow = enNo
        IDLE = enNo
        Normal = enDefault
        normalerStart = enDefault
        Automatic = enDefault
        Manuell = enDefault
        Menu = enDefault
        frmMainBubendorf = enDefault
    End Enum

    ''' <summary>
    ''' These three culture names are the only ones DKTools.SetSprache accepts; anything else is
    ''' replaced by the German one.
    ''' </summary>
    Public Shared ReadOnly Property Sprache_DE_DE() As String
        Get
            Return "de-DE"
        End Get
    End Property
    Public Shared ReadOnly Property Sprache_EN_GB() As String
        Get
            Return "en-GB"
        End Get
    End Property
    Public Shared ReadOnly Property Sprache_DA_DK() As String
        Get
            Return "da-DK"
        End Get
    End Property

End Class


Public Class DKText

    ''' <summary>
    ''' This text comes from the application settings, not the resources, so it does not follow the
    ''' UI language chosen in SetSprache.
    ''' </summary>
    Public Shared ReadOnly Property Message_FunktionNichtRealisiert() As String
        Get
            Return My.Settings.FunktionNichtRealisiert
        End Get
    End Property
    ''' <summary>
    ''' Resource strings are looked up on each get, so after the UI culture changes they resolve
    ''' against the new culture.
    ''' </summary>
    Public Shared ReadOnly Property sm() As String
        Get
            Return My.Resources.sm
        End Get
    End Property
    Public Shared ReadOnly Property kn() As String
        Get
            Return My.Resources.kn
        End Get
    End Property

    Public Shared ReadOnly Property RWK() As String
        Get
            Return My.Resources.RWK
        End Get
    End Property
    Public Shared ReadOnly Property RWP() As String
        Get
            Return My.Resources.RWP
        End Get
    End Property
    ''' <summary>
    ''' Gradzeichen hinter Kurs- und Winkelwerten
    ''' </summary>
    Public Shared ReadOnly Property DG() As String
        Get
            Return "°"
        End Get
    End Property

End Class


Public Class DKTools
    Private Shared chkFont As Font = New Font("Arial", 20, FontStyle.Bold, GraphicsUnit.Pixel)
    ''' <summary>
    ''' A control that does not implement IColored_DKControl, a Nothing reference, or any exception
    ''' thrown inside ReadLayout is swallowed, so the call silently does nothing in those cases.
    ''' </summary>
    Public Shared Sub SetLayoutControl(ByRef c As Control)
        Try
            CType(c, IColored_DKControl).ReadLayout()
        Catch ex As Exception
        End Try
    End Sub


    ''' <summary>
    ''' Stores all 14 colors unfiltered and persists them with Save. The DKConst color properties
    ''' return them, night-filtered if needed, on their next read. MenuAreaLineWidth and
    ''' FontButtonDX are left as they are.
    ''' </summary>
    Public Shared Sub SetLayout(ByVal BackColorEdit As Color, ByVal BackColorGrid As Color, ByVal BackColorForm As Color, ByVal ButtonCheckedColor1 As Color, ByVal ButtonCheckedColor2 As Color, ByVal ButtonColor1 As Color, ByVal ButtonColor2 As Color, ByVal ForeColorEdit As Color, ByVal ForeColorLabel As Color, ByVal FormBorderColor As Color, ByVal MenuAreaBackColor As Color, ByVal MenuAreaLineColor As Color, ByVal TitelLeisteColor1 As Color, ByVal TitelLeisteColor2 As Color)


        My.Settings.BackColorEdit = BackColorEdit
        My.Settings.BackColorGrid = BackColorGrid
        My.Settings.BackColorForm = BackColorForm

        My.Settings.ButtonCheckedColor1 = ButtonCheckedColor1
        My.Settings.ButtonCheckedColor2 = ButtonCheckedColor2

        My.Settings.ButtonColor1 = ButtonColor1
        My.Settings.ButtonColor2 = ButtonColor2

        My.Settings.ForeColorEdit = ForeColorEdit
        My.Settings.ForeColorLabel = ForeColorLabel
        My.Settings.FormBorderColor = FormBorderColor

        My.Settings.MenuAreaBackColor = MenuAreaBackColor
        My.Settings.MenuAreaLineColor = MenuAreaLineColor

        My.Settings.TitelLeisteColor1 = TitelLeisteColor1
        My.Settings.TitelLeisteColor2 = TitelLeisteColor2

        My.Settings.Save()

    End Sub

    ''' <summary>
    ''' Passes the color through TeamTools.Color_SaettigungMinus with 10 and applies no night-mode
    ''' filtering of its own.
    ''' </summary>
    Public Shared Function ConvertToContainerColor(ByVal col As Color) As Color
        Return TeamTools.Color_SaettigungMinus(col, 10)
    End Function


    ''' <summary>
    ''' Only the two enabled states are produced, never CheckedDisabled or UncheckedDisabled.
    ''' </summary>
    Public Shared Function Boolean2GridCellChecked(ByVal val As Boolean) As C1.Win.C1FlexGrid.CheckEnum
        If val Then
            Return C1.Win.C1FlexGrid.CheckEnum.Checked
        Else
            Return C1.Win.C1FlexGrid.CheckEnum.Unchecked
        End If
    End Function

    Public Shared Function GridCellChecked2Boolean(ByVal val As C1.Win.C1FlexGrid.CheckEnum) As Boolean
        ' Both checked variants count as True and every other state as False. A round trip through
        ' Boolean2GridCellChecked therefore turns CheckedDisabled into plain Checked.
        If val = C1.Win.C1FlexGrid.CheckEnum.Checked Or val = C1.Win.C1FlexGrid.CheckEnum.CheckedDisabled Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Scales point-sized fonts by the screen DPI, measured with the 20-pixel reference font. Fonts
    ''' in any other unit are returned as the same instance.
    ''' </summary>
    Public Shared Function FontSizeAdjust(ByVal fnt As Font) As Font
        With fnt
            If .Unit = GraphicsUnit.Point Then
                ' For a pixel font, SizeInPoints is pixels × 72 / DPI: at 96 DPI 20 px is 15 pt
                ' and f = 1; at 120 DPI it is 12 pt and f = 0.8.
                Dim f As Single = chkFont.SizeInPoints / 15
                Dim size As Single
                size = fnt.Size * f
                ' Int truncates: a 12 pt font at 120 DPI gives 9.6, then 9. A result below 1
                ' becomes 0, which the Font constructor rejects with an exception.
                size = Int(size)
                Return New Font(.FontFamily, size, .Style, .Unit)
            Else
                Return fnt
            End If
        End With

    End Function


    ''' <summary>
    ''' Each of the nine characters Windows forbids in file names becomes one underscore, so the
    ''' length is kept: "A/B:C?.gpx" becomes "A_B_C_.gpx".
    ''' </summary>
    Public Shared Function FilenameCorrection(ByVal strFilename As String) As String

        Try
            strFilename = strFilename.Replace("\", "_")
            strFilename = strFilename.Replace("/", "_")
            strFilename = strFilename.Replace(":", "_")
            strFilename = strFilename.Replace("*", "_")
            strFilename = strFilename.Replace("?", "_")
            strFilename = strFilename.Replace("""", "_")
            strFilename = strFilename.Replace("<", "_")
            strFilename = strFilename.Replace(">", "_")
            strFilename = strFilename.Replace("|", "_")
            Return strFilename
        Catch ex As Exception
            ' Reached with a Nothing argument, whose first Replace throws; Nothing is then
            ' returned.
            Return strFilename
        End Try

    End Function

    ''' <summary>
    ''' strSprache is ByRef so the caller's variable receives the normalized value.
    ''' </summary>
    Public Shared Sub SetSprache(ByRef strSprache As String, ByVal Appl As ApplicationServices.ApplicationBase)
        ' Nothing or any other culture name such as "en-US" fails all three tests and falls back
        ' to "de-DE".
        If strSprache <> DKConst.Sprache_DE_DE And strSprache <> DKConst.Sprache_EN_GB And strSprache <> DKConst.Sprache_DA_DK Then
            strSprache = DKConst.Sprache_DE_DE
        End If

        ' Only the UI culture changes, which drives resource lookups; number and date formatting
        ' stay on the current culture.
        Appl.ChangeUICulture(strSprache)

    End Sub

End Class
