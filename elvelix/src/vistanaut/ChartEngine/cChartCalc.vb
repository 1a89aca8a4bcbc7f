' Converts between geographic positions and pixel positions for a chart tile and keeps a catalog
' list loaded from the chart database. cChartCalc is set up by one of two initParam overloads: one
' reads a tile row from the Karten table, the other derives the same parameters from two
' calibration points. Both overloads then call setReferencePoint, which fixes the map origin that
' mapPix_Geo and Geo_mapPix use, so those conversions only give usable results after a successful
' initParam. cKatalog keeps a shared Collection of catalogs keyed by catalog number and a shared
' current selection. It can also walk every tile of a catalog's map and call KachelUpdate for each
' tile file that exists.
Namespace vistanaut.ChartEngine
Public Class cChartCalc
    '==== Memberdefinition ====================================================
    Public Sub New()
    End Sub

    ''' <summary>
    ''' Set True only at the end of a successful initParam; the database overload also resets it to
    ''' False when no tile row is found.
    ''' </summary>
    Private blnValid As Boolean = False

    Private strDateiname As String = ""
    Private strKartenname As String = ""
    Private strProjektion As String = ""
    Private strKartendatum As String = ""
    ''' <summary>
    ''' Selects which y formula setReferencePoint and mapPix_Geo use; any projection other than
    ''' MERCATOR read from the database becomes linear_grad.
    ''' </summary>
    Private enProjection As enumProjection = enumProjection.merc_wgs84

    Private intKartenbreite As Integer
    Private intKartenhoehe As Integer
    Private intMassstab As Integer
    Private intAufloesung As Integer

    ''' <summary>
    ''' ViewRef holds the caller's reference point in degrees; MapRef is the geographic position
    ''' that setReferencePoint derives for map pixel (0,0).
    ''' </summary>
    Private dblLg_ViewRef As Double
    Private dblBg_ViewRef As Double
    Private dblLg_MapRef As Double
    Private dblBg_MapRef As Double

    ''' <summary>
    ''' Position of the reference point in map pixels: its tile column or row shifted by half of
    ''' dblKachelPix, with the y axis negated.
    ''' </summary>
    Private dblXPix_Refpunkt As Double
    Private dblYPix_Refpunkt As Double

    Private dblXPix_Size As Double
    Private dblYPix_Size As Double

    ''' <summary>
    ''' Side length of the square pixel area, taken from KachelPix_From_Size; half of it is the
    ''' offset between tile rows and map y.
    ''' </summary>
    Private dblKachelPix As Double

    Private dblGeoXProPixel As Double
    Private dblGeoYProPixel As Double

    ''' <summary>
    ''' Mercator helpers: dblPseudo is the north edge latitude's ln tan(45° + φ/2) scaled by
    ''' 21600/(2π), and dblB0 is dblK0 · 144 / 25.4; in the linear case both are set to 1 by the
    ''' point-based overload.
    ''' </summary>
    Private dblPseudo As Double
    Private dblK0 As Double
    Private dblB0 As Double

    ''' <summary>
    ''' Tile extent in degrees; west and north are the edges at pixel column 0 and row 0.
    ''' </summary>
    Private dblKachelWestrand As Double
    Private dblKachelOstrand As Double
    Private dblKachelNordrand As Double
    Private dblKachelSuedrand As Double

    Private strLaengeneinheit As String

    '==== Memberimplementierungen =============================================
    Public Function initParam(ByVal strReferenzkachel As String, ByVal geoPos_Refpunkt As VistaCore.cGeoPos) As Boolean
        ' Loads the tile named strReferenzkachel from the Karten table and returns True only if a
        ' row was found. Any read or conversion error closes the reader and is rethrown to the
        ' caller.
        Dim dbjDBReader As System.Data.OleDb.OleDbDataReader

        ' Dateinamen übernehmen
        strDateiname = strReferenzkachel

        ' Referenzpunkt per RefKachel übernehmen
        dblLg_ViewRef = geoPos_Refpunkt.x
        dblBg_ViewRef = geoPos_Refpunkt.y

        ' Daten der Referenzkachel holen
        With VistaCore.Databases.dbKarten
            ' Single quotes in the tile name are doubled so that the name fits inside the SQL
            ' string literal.
            dbjDBReader = .GetOleDatareader("Select * From Karten Where KartenName = '" & Replace(strReferenzkachel, "'", "''") & "'", Nothing, Nothing, "", "")
        End With

        ' Kacheldaten auswerten
        If Not dbjDBReader.Read Then
            ' Ungültig -> Reader schließen
            blnValid = False
            ' When no row is found, the names are cleared and the projection falls back to linear,
            ' but the numeric fields keep their earlier values.
            strKartenname = ""
            strProjektion = ""
            enProjection = enumProjection.linear_grad
            strKartendatum = ""
            dbjDBReader.Close()
        Else
            Try
                strKartenname = dbjDBReader("GesamtKartenname").ToString
                ' The name is trimmed and upper-cased, so "mercator " from the table is also
                ' treated as Mercator.
                strProjektion = UCase(Trim(dbjDBReader("Projektion").ToString))
                If strProjektion = "MERCATOR" Then
                    enProjection = enumProjection.merc_wgs84
                Else
                    enProjection = enumProjection.linear_grad
                End If
                strKartendatum = UCase(Trim(dbjDBReader("Kartendatum").ToString))
                intMassstab = dbjDBReader("Massstab")
                intAufloesung = dbjDBReader("Aufloesung")

                ' The OL columns give the upper-left corner (west, north) and the UR columns the
                ' lower-right corner (east, south).
                dblKachelWestrand = dbjDBReader("GeoLaengeOL")
                dblKachelNordrand = dbjDBReader("GeoBreiteOL")
                dblKachelOstrand = dbjDBReader("GeoLaengeUR")
                dblKachelSuedrand = dbjDBReader("GeoBreiteUR")

                dblGeoXProPixel = dbjDBReader("GradProPixelWO")

                dblK0 = dbjDBReader("KonstKO")

                ' The stored constant becomes dblB0 in the same way as in the point-based
                ' overload, so the later formulas behave the same for both sources.
                dblB0 = dblK0 * 144 / 25.4

                ' dblPseudo is computed from the north edge so that, in setReferencePoint, a
                ' latitude equal to the north edge gives tile row 0.
                dblPseudo = ((45 + dblKachelNordrand / 2) / 180) * Math.PI
                dblPseudo = (21600 / (2 * Math.PI)) * Math.Log(Math.Tan(dblPseudo))

                ' Vertical degrees per pixel are derived from the extent and height, not read from
                ' a column. Example: 50° to 48° over 1000 rows gives 0.002.
                dblGeoYProPixel = (CDbl(dbjDBReader("GeoBreiteOL")) - CDbl(dbjDBReader("GeoBreiteUR"))) / CDbl(dbjDBReader("GroesseYinPix"))

                dblXPix_Size = dbjDBReader("GroesseXInPix")
                dblYPix_Size = dbjDBReader("GroesseYInPix")

                ' The tile size must be set before setReferencePoint runs, because that method
                ' offsets the reference point by half of dblKachelPix.
                dblKachelPix = KachelPix_From_Size(dblXPix_Size, dblYPix_Size)
            Catch
                ' The reader is closed before rethrowing, so a bad column value does not leave the
                ' reader open.
                dbjDBReader.Close()
                Throw
            End Try

            ' Database Reader schließen
            dbjDBReader.Close()

            ' Runs only after the reader is closed and every field above has been set.
            Me.setReferencePoint(geoPos_Refpunkt)
            blnValid = True

        End If

        ' False here means that no tile row matched; exceptions do not reach this line.
        Return blnValid

    End Function

    ''' <summary>
    ''' Derives tile parameters from two geo/pixel calibration pairs, an image size and a
    ''' projection. It returns False for degenerate or inconsistent points and for any exception.
    ''' </summary>
    Public Function initParam(ByVal dblPixSize_X As Integer, ByVal dblPixSize_Y As Integer, _
                              ByVal geoPos_1 As VistaCore.cGeoPos, ByVal pixPos_1 As VistaCore.cPixPos, _
                              ByVal geoPos_2 As VistaCore.cGeoPos, ByVal pixPos_2 As VistaCore.cPixPos, _
                              ByVal geoPos_Refpunkt As VistaCore.cGeoPos, _
                              ByVal enUsedProjetion As enumProjection) As Boolean

        ' The swap temporaries are Single, so swapped coordinates pass through Single precision.
        Dim dblPrevX As Single
        Dim dblPrevY As Single

        Dim d As Double
        Dim r As Double

        '===== Kartendaten initialisieren
        blnValid = False

        ' Placeholder names, because this overload has no database row behind it.
        strDateiname = "NoName.xxx"
        strKartenname = "Noname"


        '===== KoordinatRefpunkt übernehmen
        dblLg_ViewRef = geoPos_Refpunkt.x
        dblBg_ViewRef = geoPos_Refpunkt.y

        '===== Projektion setzen
        enProjection = enUsedProjetion

        ' Mercator is labelled as WGS_84; the linear projection gets no datum.
        If enProjection = enumProjection.merc_wgs84 Then
            strProjektion = "MERCATOR"
            strKartendatum = "WGS_84"
        Else
            strProjektion = "LINEAR"
            strKartendatum = ""
        End If

        '===== GrößenParam
        dblXPix_Size = dblPixSize_X
        dblYPix_Size = dblPixSize_Y

        ' The size is set first, so it is still kept when a later check returns False.
        dblKachelPix = KachelPix_From_Size(dblXPix_Size, dblYPix_Size)

        '===== Extent-Setting
        Try
            ' blnValid stays False on every early Return False below, because it is set only after
            ' a branch completes.
            If enProjection = enumProjection.merc_wgs84 Then
                '===== Projektion ist Mercator

                '=== Ecken korrigieren und ggf. tauschen
                If pixPos_1.y < pixPos_2.y Then
                    ' The pairs are swapped so that point 1 has the larger pixel y, which puts it
                    ' lower in the image than point 2.
                    dblPrevX = pixPos_1.x : dblPrevY = pixPos_1.y
                    pixPos_1.x = pixPos_2.x : pixPos_1.y = pixPos_2.y
                    pixPos_2.x = dblPrevX : pixPos_2.y = dblPrevY
                    dblPrevX = geoPos_1.x : dblPrevY = geoPos_1.y
                    geoPos_1.x = geoPos_2.x : geoPos_1.y = geoPos_2.y
                    geoPos_2.x = dblPrevX : geoPos_2.y = dblPrevY
                End If

                '=== Fehlerhafte Winkelpareameter
                If (geoPos_1.y = geoPos_2.y Or geoPos_1.x = geoPos_2.x) Then Return False

                '=== Fehlerhafte Pixelpareameter
                If (pixPos_1.y = pixPos_2.y Or pixPos_1.x = pixPos_2.x) Then Return False

                ' Pixel x and longitude must increase in the same direction; otherwise the
                ' calibration is rejected.
                If pixPos_1.x < pixPos_2.x Then
                    If geoPos_1.x > geoPos_2.x Then Return False
                ElseIf pixPos_2.x < pixPos_1.x Then
                    If geoPos_2.x > geoPos_1.x Then Return False
                End If

                ' After the swap, the lower point must not be north of the upper one; equal
                ' latitudes were already rejected above.
                If geoPos_1.y > geoPos_2.y Then Return False

                '=== GeoProPix setzen
                dblGeoXProPixel = (geoPos_1.x - geoPos_2.x) / (pixPos_1.x - pixPos_2.x)
                ' Example: point 1 at (12°, 48°) on pixel (200, 100) and point 2 at (10°, 50°) on
                ' pixel (0, 0) give 2/200 = 0.01° per column and 2/100 = 0.02° per row.
                dblGeoYProPixel = (geoPos_2.y - geoPos_1.y) / (pixPos_1.y - pixPos_2.y)

                '=== Hilfswerte berechnen
                dblK0 = (25.4 / 144) * (pixPos_1.y - pixPos_2.y) * 2 * Math.PI / 21600
                ' dblK0 is the pixel row distance times (25.4/144)·2π/21600, divided by
                ' ln(tan(45°+φ2/2)/tan(45°+φ1/2)). As a result, dblB0·21600/(2π) equals pixel rows
                ' per unit of ln tan(45°+φ/2).
                d = (45.0 + geoPos_1.y / 2)
                d = Math.Tan(d / 180 * Math.PI)
                r = (45.0 + geoPos_2.y / 2)
                r = Math.Tan(r / 180 * Math.PI)
                dblK0 /= Math.Log(r / d)

                ' Cancels the 25.4/144 factor, so dblB0 is the row distance · 2π/21600 over the
                ' log ratio.
                dblB0 = dblK0 * 144 / 25.4

                '=== Massstab und Aufloesung berechnen
                r = 96
                ' Scale comes from vertical degrees per pixel scaled by the fixed factors on this
                ' line; the resolution is the scale divided by 1000, rounded.
                d = 111120 * (geoPos_2.y - geoPos_1.y) * 1000 / (pixPos_1.y - pixPos_2.y) / 25.4 * r
                intMassstab = CInt(Math.Round(d))
                intAufloesung = CInt(Math.Round(intMassstab / 1000))

                '=== Pseudo Koordinaten berechnen
                dblPseudo = 3437.7467707849396
                d = (45.0 + geoPos_1.y / 2) / 180 * Math.PI
                d = Math.Tan(d)
                d = Math.Log(d)
                dblPseudo *= d

                '=== Randkoordinaten der Kachel
                dblKachelWestrand = geoPos_1.x - pixPos_1.x * dblGeoXProPixel
                ' The west edge extrapolates from point 1 back to column 0; the east edge is the
                ' last column, width − 1.
                dblKachelOstrand = dblKachelWestrand + (dblXPix_Size - 1) * dblGeoXProPixel

                ' The bottom row is (height − point 1's row) rows below point 1, so that many rows
                ' are subtracted in pixel units before the Mercator ordinate is inverted.
                d = (dblPseudo * dblB0) - (dblYPix_Size - pixPos_1.y)
                d /= dblB0 * 21600 / 2 / Math.PI
                d = Math.Exp(d)
                d = Math.Atan(d)
                d = d * 180 / Math.PI
                dblKachelSuedrand = (2 * (d - 45))

                ' Row 0 is point 1's row count above point 1, so it is added before inverting; the
                ' result is 2·(atan(e^v)·180/π − 45).
                d = (dblPseudo * dblB0) + pixPos_1.y
                d /= dblB0 * 21600 / 2 / Math.PI
                d = Math.Exp(d)
                d = Math.Atan(d)
                d = d * 180 / Math.PI
                dblKachelNordrand = (2 * (d - 45))

                ' dblPseudo is rebuilt from the new north edge so that row 0 now maps to the north
                ' edge, matching the database overload.
                dblPseudo = (45 + dblKachelNordrand / 2) / 180 * Math.PI
                dblPseudo = Math.Log(Math.Tan(dblPseudo))
                dblPseudo *= (21600 / (2 * Math.PI))

                '=== Ursprung der Kachel -> Referenzpunkt
                Me.setReferencePoint(geoPos_Refpunkt)

            ElseIf enProjection = enumProjection.linear_grad Then
                '===== Projektion ist linear

                '=== Fehlerhafte Winkelpareameter
                If (geoPos_1.y = geoPos_2.y Or geoPos_1.x = geoPos_2.x) Then Return False

                '=== Fehlerhafte Pixelpareameter
                If (pixPos_1.y = pixPos_2.y Or pixPos_1.x = pixPos_2.x) Then Return False

                '=== GeoProPix setzen
                dblGeoXProPixel = (geoPos_2.x - geoPos_1.x) / (pixPos_2.x - pixPos_1.x)
                ' Linear degrees per pixel. With the same example points as the Mercator branch,
                ' this gives 0.01 and 0.02, and no swap is needed because the signs cancel.
                dblGeoYProPixel = (geoPos_2.y - geoPos_1.y) / (pixPos_1.y - pixPos_2.y)

                '=== Hilfswerte berechnen
                dblK0 = 1
                ' Neutral helper values, because the linear branch does not use the Mercator terms
                ' here.
                dblB0 = 1

                '=== Massstab und Aufloesung berechnen
                r = 96
                d = 111120 * (geoPos_2.y - geoPos_1.y) * 1000 / (pixPos_1.y - pixPos_2.y) / 25.4 * r
                intMassstab = CInt(Math.Round(d))
                intAufloesung = CInt(Math.Round(intMassstab / 1000))

                '=== Pseudo Koordinaten berechnen
                dblPseudo = 1

                '=== Randkoordinaten der Kachel
                dblKachelWestrand = geoPos_1.x - pixPos_1.x * dblGeoXProPixel
                dblKachelOstrand = dblKachelWestrand + (dblXPix_Size - 1) * dblGeoXProPixel

                ' The north edge is at row 0, point 1's row count above point 1. Example: 50° at
                ' row 0 with 0.02°/row over 101 rows gives a south edge of 48°.
                dblKachelNordrand = geoPos_1.y + pixPos_1.y * dblGeoYProPixel
                dblKachelSuedrand = dblKachelNordrand - (dblYPix_Size - 1) * dblGeoYProPixel

                '=== Ursprung der Kachel -> Referenzpunkt
                Me.setReferencePoint(geoPos_Refpunkt)

            End If

            ' Any other enProjection value skips both branches but still reaches this line and
            ' returns True.
            Me.blnValid = True

        Catch ex As Exception
            ' An exception, for example from a Nothing argument, is reported only as False.
            Return False
        End Try

        Return True
    End Function

    ''' <summary>
    ''' Places geoRef in map pixel space and derives the map origin from it; it needs the edges, the
    ''' degrees per pixel, dblPseudo, dblB0 and dblKachelPix to be set already.
    ''' </summary>
    Public Sub setReferencePoint(ByVal geoRef As VistaCore.cGeoPos)
        '===== Referenzpukt setzen -> Pixelwert des Referenzpunktes
        ' Übernehmen
        dblLg_ViewRef = geoRef.x
        dblBg_ViewRef = geoRef.y

        ' Both branches first compute the tile column and tile row of geoRef, with row 0 at the
        ' north edge.
        If enProjection = enumProjection.merc_wgs84 Then
            '=== Projektion ist Mercator
            dblXPix_Refpunkt = (geoRef.x - dblKachelWestrand) / dblGeoXProPixel
            Dim dblYPos As Double = (geoRef.y / 2.0 + 45) / 180 * Math.PI
            dblYPos = Math.Log(Math.Tan(dblYPos))
            dblYPix_Refpunkt = dblPseudo * dblB0 - dblB0 * 21600 / (2 * Math.PI) * dblYPos
        Else
            '=== Projektion ist linear
            dblXPix_Refpunkt = (geoRef.x - dblKachelWestrand) / dblGeoXProPixel
            dblYPix_Refpunkt = (dblKachelNordrand - geoRef.y) / dblGeoYProPixel
        End If

        ' Centering: with dblKachelPix 512 and tile column 300, x becomes 44. A tile row of 100
        ' becomes y = −100 + 256 = 156, so map y grows northward.
        dblXPix_Refpunkt -= dblKachelPix / 2
        dblYPix_Refpunkt = (-dblYPix_Refpunkt) + dblKachelPix / 2

        ' Kachelursprung berechnen
        dblLg_MapRef = dblLg_ViewRef - (dblXPix_Refpunkt * dblGeoXProPixel)
        ' The origin longitude is chosen so that (lon − dblLg_MapRef)/dblGeoXProPixel returns the
        ' shifted x; the origin latitude is read back through Geo_mapPix at pixel (0,0).
        dblBg_MapRef = (Me.Geo_mapPix(New VistaCore.cPixPos(0, 0))).y

    End Sub

    '==== Propertyimplementierungen ===========================================
    Public ReadOnly Property xPix_RefPunkt() As Double
        Get
            Return dblXPix_Refpunkt
        End Get
    End Property

    Public ReadOnly Property yPix_RefPunkt() As Double
        Get
            Return dblYPix_Refpunkt
        End Get
    End Property

    Public ReadOnly Property geo_ViewRef() As VistaCore.cGeoPos
        Get
            Return New VistaCore.cGeoPos(CSng(dblLg_ViewRef), CSng(dblBg_ViewRef))
        End Get
    End Property


    ''' <summary>
    ''' Default property: converts a geographic position to map pixels relative to dblLg_MapRef,
    ''' with y = dblKachelPix/2 − tile row.
    ''' </summary>
    Default Public ReadOnly Property mapPix_Geo(ByVal posGeo As VistaCore.cGeoPos) As VistaCore.cPixPos
        Get
            Dim pixPos As New VistaCore.cPixPos()
            Dim dblYPos As Double

            ' Both branches compute y with the ln tan formula; they differ only in the values of
            ' dblPseudo and dblB0 that initParam stored.
            If enProjection = enumProjection.merc_wgs84 Then
                '=== Projektion ist Mercator
                pixPos.x = ((posGeo.x - dblLg_MapRef) / dblGeoXProPixel)
                dblYPos = (posGeo.y / 2.0 + 45) / 180 * Math.PI
                dblYPos = Math.Log(Math.Tan(dblYPos))
                pixPos.y = dblPseudo * dblB0 - ((dblB0 * 21600 / (2 * Math.PI)) * dblYPos)

                ' Example: on the equator, tan 45° = 1 and ln = 0, so the tile row is
                ' dblPseudo·dblB0 and y is half of dblKachelPix minus that value.
                pixPos.y = (-pixPos.y + (CSng(dblKachelPix) / 2))
            ElseIf enProjection = enumProjection.linear_grad Then
                '=== Projektion ist linear
                pixPos.x = (posGeo.x - dblLg_MapRef) / dblGeoXProPixel
                dblYPos = (posGeo.y / 2.0 + 45) / 180 * Math.PI
                dblYPos = Math.Log(Math.Tan(dblYPos))
                pixPos.y = dblPseudo * dblB0 - ((dblB0 * 21600 / (2 * Math.PI)) * dblYPos)

                pixPos.y = (-pixPos.y + (CSng(dblKachelPix) / 2))
            End If

            Return pixPos
        End Get

    End Property

    ''' <summary>
    ''' Inverse of mapPix_Geo: x is linear from dblLg_MapRef, and y is turned back into a tile row
    ''' and then into latitude with the inverse ln tan formula, for every projection.
    ''' </summary>
    Public ReadOnly Property Geo_mapPix(ByVal posPix As VistaCore.cPixPos) As VistaCore.cGeoPos
        Get
            Dim posGeo As New VistaCore.cGeoPos
            Dim dblYPos As Double

            posGeo.x = dblLg_MapRef + (posPix.x * dblGeoXProPixel)
            ' The flipped value, dblKachelPix/2 − y, is stored back into posPix.y and then used as
            ' the row offset.
            posPix.y = (CSng(dblKachelPix) / 2) - posPix.y

            ' Pixel y 0 gives tile row dblPseudo·dblB0 − dblKachelPix/2 before the ordinate is
            ' divided out.
            dblYPos = dblPseudo * dblB0 - (posPix.y)
            dblYPos /= (dblB0 * 21600 / (2 * Math.PI))
            dblYPos = Math.Exp(dblYPos)
            dblYPos = Math.Atan(dblYPos)
            dblYPos = dblYPos * 180 / Math.PI
            posGeo.y = 2 * (dblYPos - 45)

            Return posGeo
        End Get
    End Property

    ''' <summary>
    ''' The stored Double is returned as Single.
    ''' </summary>
    Public ReadOnly Property GeoProPixel_X() As Single
        Get
            Return dblGeoXProPixel
        End Get
    End Property

    Public ReadOnly Property GeoProPixel_Y() As Single
        Get
            Return dblGeoYProPixel
        End Get
    End Property

    '==== Sharedfunctions =====================================================
    Public Shared Function KachelPix_From_Size(ByVal intWidthPix As Integer, ByVal intHeightPix As Integer) As Integer
        ' Takes the larger of width and height; for equal sizes the width is used.
        If (intWidthPix < intHeightPix) Then
            KachelPix_From_Size = intHeightPix
        Else
            KachelPix_From_Size = intWidthPix
        End If

        ' The larger side is then passed to GetNext2erPower, and the result is used as the side of
        ' the square pixel area.
        KachelPix_From_Size = TeamKernel.TeamTools.GetNext2erPower(KachelPix_From_Size)
    End Function

End Class
End Namespace

Namespace vistanaut.ChartEngine
Partial Public Class cKatalog
    ''' <summary>
    ''' The shared current catalog number; −1 means no selection, and Auswahl then returns Nothing.
    ''' </summary>
    Private Shared intKatalogNrAktuell As Integer = -1

    Private intNr As Integer
    Private strName As String
    Private strBild As String
    Private strRefKachel As String

    ''' <summary>
    ''' Shared for every caller; each entry is a cKatalog keyed by its number, which
    ''' CollectionFromDatabase adds and Auswahl looks up as a string.
    ''' </summary>
    Public Shared colKataloge As New Collection

    Public Sub New(ByVal intNr_Init As Integer, ByVal strName_Init As String, _
                   ByVal strBild_Init As String, ByVal strRefKachel_Init As String)

        intNr = intNr_Init
        strName = strName_Init
        strBild = strBild_Init
        strRefKachel = strRefKachel_Init

    End Sub

    Public ReadOnly Property Nummer() As Integer
        Get
            Return intNr
        End Get
    End Property

    Public ReadOnly Property Bild() As String
        Get
            Return strBild
        End Get
    End Property

    Public ReadOnly Property RefKachel() As String
        Get
            Return strRefKachel
        End Get
    End Property

    Public ReadOnly Property Name() As String
        Get
            Return strName
        End Get
    End Property

    ''' <summary>
    ''' Rebuilds colKataloge from the Katalog table. It returns False when the database is closed,
    ''' the reader is Nothing or an error occurs.
    ''' </summary>
    Public Shared Function CollectionFromDatabase() As Boolean
        Dim dbjDBReader As System.Data.OleDb.OleDbDataReader
        Dim intZaehl As Integer
        Dim newKatalog As cKatalog

        If Not VistaCore.Databases.dbKarten.isOpen Then Return False

        Try
            ' Sammlung leeren
            colKataloge.Clear()

            ' Katalog Reader
            With VistaCore.Databases.dbKarten
                ' The collection was cleared first, so after an error it may hold only the rows
                ' read so far.
                dbjDBReader = .GetOleDatareader("SELECT * FROM Katalog ORDER By KatalogNr", Nothing, Nothing, "", "")
            End With
            ' A Nothing reader jumps to the False return without showing an error message.
            If dbjDBReader Is Nothing Then GoTo SubError

            intZaehl = 1
            Do While dbjDBReader.Read
                newKatalog = New cKatalog(dbjDBReader("KatalogNr"), dbjDBReader("KatalogName"), _
                                          dbjDBReader("KatalogBild"), dbjDBReader("KatalogRef"))
                ' A duplicate KatalogNr key makes Add throw, which ends the load through the
                ' Catch. Because rows are sorted by number, the first row, the lowest number,
                ' becomes current only if nothing was selected before.
                colKataloge.Add(newKatalog, newKatalog.Nummer)

                ' Ersten DS als aktuellen Katalog erkennen
                If (intZaehl = 1 And intKatalogNrAktuell < 0) Then intKatalogNrAktuell = newKatalog.Nummer

                intZaehl = intZaehl + 1
            Loop

            dbjDBReader.Close()
            dbjDBReader = Nothing

            Return True

        Catch ex As Exception
            ' The reader is closed only if it exists and is still open, then the error is reported
            ' and execution falls through to Return False.
            If dbjDBReader IsNot Nothing AndAlso Not dbjDBReader.IsClosed Then dbjDBReader.Close()
            TeamKernel.AppError.Message(ex, True)
        End Try

    SubError:

        Return False

    End Function

    Public Shared ReadOnly Property Anzahl() As Integer
        Get
            Return colKataloge.Count
        End Get
    End Property

    ''' <summary>
    ''' The setter accepts only a number present in colKataloge; an unknown number leaves the
    ''' selection unchanged.
    ''' </summary>
    Public Shared Property NrAuswahl() As Integer
        Set(ByVal value As Integer)
            Dim tmpKatalog As cKatalog

            For Each tmpKatalog In colKataloge
                If tmpKatalog.Nummer = value Then
                    intKatalogNrAktuell = value
                    Exit Property
                End If
            Next
        End Set
        Get
            Return intKatalogNrAktuell
        End Get
    End Property

    Public Shared ReadOnly Property Auswahl() As cKatalog
        Get
            ' A Collection lookup with a missing key throws, so the Catch turns a stale or
            ' unloaded selection into Nothing.
            If (intKatalogNrAktuell < 0) Then Return Nothing

            Try
                Return colKataloge(CStr(intKatalogNrAktuell))
            Catch ex As Exception
                Return Nothing
            End Try

        End Get
    End Property

    ''' <summary>
    ''' Finds the catalog's reference tile, then its map name and scale, then calls KachelUpdate for
    ''' every tile row of that map whose file exists. It returns the AND of those results.
    ''' </summary>
    Public Shared Function Update_Katalog(ByVal intKatalogNr As Integer) As Boolean
        '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
        ' Aktualisiert den User-DB Eintrag der Kacheldatei
        '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
        Dim dbJetCmdRef As System.Data.OleDb.OleDbCommand
        Dim dbJetCmdSort As System.Data.OleDb.OleDbCommand
        Dim dbJetConn As System.Data.OleDb.OleDbConnection

        Dim dbReaderRef As System.Data.OleDb.OleDbDataReader
        Dim dbReaderSort As System.Data.OleDb.OleDbDataReader

        Dim strRefKachel As String
        Dim strGesKartenname As String
        Dim strSingleKartenname As String
        Dim strKachelpfad As String

        Dim intMassstab As Integer

        Dim fiKachel As System.IO.FileInfo

        ' Update_Katalog is False until the tile loop starts, so each Exit Function below returns
        ' False.
        Try
            Update_Katalog = False

            ' ==> Updatebeginn

            ' Connection ermitteln
            dbJetConn = VistaCore.Databases.dbKarten.Connection

            ' Datenbank öffnen
            VistaCore.Databases.dbKarten.OpenConnection()

            ' Komamndobject für die Referenzkachel
            dbJetCmdRef = New System.Data.OleDb.OleDbCommand("SELECT * FROM V_Katalog Where KatalogNr = " & intKatalogNr.ToString, dbJetConn)

            ' Deklaration der Katalogszeiger
            dbReaderRef = dbJetCmdRef.ExecuteReader

            ' Werte der Referenzkachel übernehmen
            If Not dbReaderRef.Read Then
                dbReaderRef.Close()
                Exit Function
            End If

            ' The reference tile name comes from V_Katalog and is used as a parameter in the next
            ' query.
            strRefKachel = dbReaderRef("KatalogRef").ToString
            dbReaderRef.Close()

            ' Komamndobject für die Referenzkachel
            dbJetCmdRef = New System.Data.OleDb.OleDbCommand("SELECT GesamtKartenname, Massstab FROM Karten Where KartenName = ?", dbJetConn)
            ' OleDb binds parameters by position, so the name "@KartenName" is only a label.
            dbJetCmdRef.Parameters.AddWithValue("@KartenName", strRefKachel)

            ' Deklaration der Katalogszeiger
            dbReaderRef = dbJetCmdRef.ExecuteReader

            ' Daten für die Parameter
            If Not dbReaderRef.Read Then
                dbReaderRef.Close()
                Exit Function
            End If
            ' Map name and scale of the reference tile apply to every tile updated below.
            strGesKartenname = dbReaderRef("GesamtKartenname").ToString
            intMassstab = CInt(dbReaderRef("Massstab"))
            dbReaderRef.Close()

            ' ==> Daten aller Einzelkacheln eintragen
            ' Commandobject für die Katalog
            dbJetCmdSort = New System.Data.OleDb.OleDbCommand("SELECT * FROM Karten Where GesamtkartenName = ?", dbJetConn)
            dbJetCmdSort.Parameters.AddWithValue("@GesamtkartenName", strGesKartenname)

            ' Reader in Abhängigkeit des Kommandos erstellen
            dbReaderSort = dbJetCmdSort.ExecuteReader

            ' Starts as True so that the And below fails on any False; if no tile file exists, the
            ' result stays True.
            Update_Katalog = True

            ' Schleife der Einzelkacheln
            Do While (dbReaderSort.Read)

                ' Daten übernehmen
                strSingleKartenname = dbReaderSort("KartenName").ToString
                ' Each tile file is expected directly under VistaCore.Path.Karten with its
                ' KartenName as the file name.
                strKachelpfad = VistaCore.Path.Karten & "\" & strSingleKartenname

                fiKachel = New System.IO.FileInfo(strKachelpfad)

                ' Kachel initialisieren und updaten
                If fiKachel.Exists Then
                    ' Because And does not short-circuit, KachelUpdate is still called for the
                    ' remaining tiles after one of them fails.
                    Update_Katalog = Update_Katalog And KachelUpdate(strSingleKartenname, strGesKartenname, intMassstab, strKachelpfad)
                End If

            Loop

            dbReaderSort.Close()

            Return Update_Katalog

        Catch ex As Exception
            ' An exception closes the tile reader if it is open, and the function returns False
            ' without reporting the error.
            If dbReaderSort IsNot Nothing AndAlso Not dbReaderSort.IsClosed Then dbReaderSort.Close()
            Update_Katalog = False
        End Try
    End Function

End Class
End Namespace
