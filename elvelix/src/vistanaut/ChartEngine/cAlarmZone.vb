' Keeps one alarm zone on the chart as an ordered list of geographic points, builds its pixel
' projection and bounding boxes, draws it as a polygon with a name label, and stores it in the
' database tables Alarmzonen and Alarmzonenpunkte. Changes to the points, the closed state or the
' line colour go through Update, which reprojects each point with the engine's mapPix_Geo,
' refreshes the geographic and pixel bounds and the label centre, then copies the pixels into the
' polygon. The pixel array is the shared state read by Contains, Punkt_PixelPos and
' Verbindung_PixelPos, so it must be refreshed by Update or the map-change event before they are
' used. Drawing is driven by the engine's render event, and Dispose must be called to unhook it.
Imports elvelix.vistanaut.VistaCore
Imports TeamKernel

Namespace vistanaut.ChartEngine
  ''' <summary>
  ''' Created 18.08.2006
  ''' </summary>
  Public Class cAlarmZone
    ''' <summary>
    ''' Render layer this zone draws on; On_Render ignores calls for any other layer.
    ''' </summary>
    Private Const cintEbene As Integer = 3
    ''' <summary>
    ''' Alpha forced onto every line colour, so a translucent colour passed to LineColor is drawn
    ''' opaque.
    ''' </summary>
    Private Const cintColorAlpha As Integer = 255
    'Referenz vom Objekt der Klasse cEngine
    Private oEngine As cEngine

    'Objekte für die Darstellung
    Private oPolygon As cPolygon_3D 'Visueller Ausdruck
    ''' <summary>
    ''' Line colours for normal and night display; Nachtsicht switches between them. Until it is
    ''' set, the black chosen in the constructor is used.
    ''' </summary>
    Private colDefault As Color = Color.Firebrick
    Private colNachtsicht As Color = Color.Red
    Private colFontColor_Default As Color = Color.Firebrick
    Private colFontColor_Nachsicht As Color = Color.Red

    Private colLines As Color
    ''' <summary>
    ''' Field initialisers run in declaration order, so this copies the already initialised default
    ''' font colour.
    ''' </summary>
    Private colFontColor As Color = colFontColor_Default
    Private blnNachtsicht As Boolean = False
    ''' <summary>
    ''' Label font size, used both for the Font and for the size argument of cText3D.
    ''' </summary>
    Private sngFontSize As Single = 13.0!
    Private intLineWidth As Integer

    'Objekte für einen Punkt bei der Editierung
    Private oModelPunkt3D As cModelAlarmZonePunkt = Nothing '3D-Darstellung eines Punktes
    ''' <summary>
    ''' Name label; its pixel position is the average of the point pixels, set in UpdatePunkte.
    ''' </summary>
    Private txt3D As cText3D

    'Objekte für die Verwaltung und Auswertung
    Private sngXMin As Single
    ''' <summary>
    ''' Pixel bounding box of the points, together with sngXMin, rebuilt in UpdatePunkte and used by
    ''' both Contains overloads as a quick rejection test.
    ''' </summary>
    Private sngXMax As Single
    Private sngYMin As Single
    Private sngYMax As Single

    ''' <summary>
    ''' Geographic bounding box: OL holds minimum x and maximum y, UR maximum x and minimum y. OL
    ''' and UR are changed in place, while OR and UL are replaced by new objects on every update, so
    ''' a reference taken earlier from OR or UL keeps the old corner.
    ''' </summary>
    Private oOL As New cGeoPos 'Oberer linker Punkt
    Private oUL As New cGeoPos 'Unterer linker Punkt
    Private oOR As New cGeoPos 'Oberer rechter Punkt
    Private oUR As New cGeoPos 'Unterer rechter Punkt

    ''' <summary>
    ''' A closed zone adds an edge from the last point back to the first in drawing, in the
    ''' one-point hit test and in edge picking.
    ''' </summary>
    Private blnClosed As Boolean = False 'Flag, Zone geschlossen, oder nicht
    ''' <summary>
    ''' Number of valid points; the arrays can be one slot longer, so loops use this count, not the
    ''' array bounds.
    ''' </summary>
    Private intAnzahlPunkte As Integer = 0
    ''' <summary>
    ''' Geographic points in order; aoPunktePix holds their pixel projections at the same indexes
    ''' and is only current after Update.
    ''' </summary>
    Private aoPunkteGeo(0) As cGeoPos
    Private aoPunktePix(0) As cPixPos

    'Objekte für die Programmierung
    Private blnAktiv As Boolean = False 'Zone selektiert, aktuell editiert
    ''' <summary>
    ''' Set True by SaveDB; cleared by Closed, DeletePunkt, DeleteAll and the PunktGeo setter.
    ''' </summary>
    Private blnSaved As Boolean = True 'Flag, Zone in DB gespeichert
    ''' <summary>
    ''' Controls the vertex markers in On_Render and, through its setter, the line width.
    ''' </summary>
    Private blnEditAktiv As Boolean = True
    Private strName As String = ""

    ''' <summary>
    ''' Database key of the zone header row; -1 means not yet stored, which makes SaveDB insert
    ''' instead of update.
    ''' </summary>
    Private intDB_ID As Integer = -1

    Private blnDisposed As Boolean = False

    ''' <summary>
    ''' Builds the polygon and label and subscribes to the engine's map-change and render events;
    ''' those subscriptions keep this instance reachable from the engine until Dispose removes them.
    ''' The point model is supplied by the caller and is shared for drawing every vertex.
    ''' </summary>
    Public Sub New(ByVal engine As cEngine, _
                   ByVal oModelAlarmZonePunkt3D As cModelAlarmZonePunkt)
      Me.oEngine = engine
      Me.oModelPunkt3D = oModelAlarmZonePunkt3D
      intAnzahlPunkte = 0

      intLineWidth = 2
      colLines = Color.Black
      ' Forces full opacity, the same rule the LineColor setter applies.
      colLines = Color.FromArgb(cintColorAlpha, colLines)
      oPolygon = New cPolygon_3D(engine, colLines, intLineWidth)
      oPolygon.Linewidth_Anpassen = True

      InitText3D()

      ' Setting LineColor already runs Update; with no points yet this only sets the polygon's
      ' point count to 0.
      Me.LineColor = colLines
      Me.FontColor = colFontColor_Default

      AddHandler oEngine.Referenzkachel_Changed, AddressOf On_MapChanged
      AddHandler oEngine.dxCore.dxRender, AddressOf On_Render
    End Sub

    Public ReadOnly Property Engine() As cEngine
      Get
        Return oEngine
      End Get
    End Property

    ''' <summary>
    ''' Disposes any previous label before creating a new one, so a second call leaves no undisposed
    ''' text object. The label lies flat on the chart, aligned to north and centred on its position,
    ''' with a single space as initial text.
    ''' </summary>
    Private Sub InitText3D()
      If Not txt3D Is Nothing Then
        txt3D.Dispose()
        txt3D = Nothing
      End If
      Dim font As New Font(FontFamily.GenericSansSerif, sngFontSize, FontStyle.Bold)
      txt3D = New cText3D(oEngine.dxCore, New Microsoft.DirectX.Vector3(0, 0, 0), ObjCoordRef.chart_coord, font, sngFontSize, " ", colFontColor, 0.1F)
      txt3D.AlphaRotation = ObjAlphaRotation.chartNorth
      txt3D.GammaRotation = ObjGammaRotation.flatOnChart
      txt3D.alignObject = ContentAlignment.MiddleCenter
    End Sub

    ''' <summary>
    ''' Selection flag; besides gating On_Render it is passed on to the polygon and requests a
    ''' redraw.
    ''' </summary>
    Public Property Aktiv() As Boolean
      Get
        Return blnAktiv
      End Get
      Set(ByVal Value As Boolean)
        blnAktiv = Value
        oPolygon.Aktiv = Value
        oEngine.setUpdateFlag()
      End Set
    End Property

    ''' <summary>
    ''' Editing draws the outline 5 pixels wide and shows vertex markers in On_Render; otherwise the
    ''' width is 2.
    ''' </summary>
    Public Property EditAktiv() As Boolean
      Get
        Return blnEditAktiv
      End Get
      Set(ByVal Value As Boolean)
        blnEditAktiv = Value
        If blnEditAktiv Then
          Me.LineWidth = 5
        Else
          Me.LineWidth = 2
        End If
        oEngine.setUpdateFlag()
      End Set
    End Property

    Public Property Saved() As Boolean
      Get
        Return blnSaved
      End Get
      Set(ByVal Value As Boolean)
        blnSaved = Value
      End Set
    End Property

    Public ReadOnly Property AnzahlPunkte() As Integer
      Get
        Return intAnzahlPunkte
      End Get
    End Property

    Public Property DB_ID() As Integer
      Get
        Return intDB_ID
      End Get
      Set(ByVal Value As Integer)
        intDB_ID = Value
      End Set
    End Property

    ''' <summary>
    ''' Makes room for one more point and returns the index where it goes, raising intAnzahlPunkte;
    ''' the array first grows to count+1 slots. A negative index or one above the count appends;
    ''' otherwise the points from that index up move one slot right. Example: with 3 points and
    ''' index 1 the count becomes 4, slots 2 and 1 move to 3 and 2, and 1 is returned; index 3
    ''' shifts nothing and returns 3, the same as appending.
    ''' </summary>
    Private Function GetNewPlace(Optional ByVal intAlsIndexNr As Integer = -1) As Integer
      'Freien Platz schaffen
      ReDim Preserve aoPunkteGeo(intAnzahlPunkte)

      Dim intIndexNr As Integer
      If intAlsIndexNr < 0 Then
        intIndexNr = intAnzahlPunkte
        intAnzahlPunkte = intAnzahlPunkte + 1
      ElseIf intAlsIndexNr > intAnzahlPunkte Then
        intIndexNr = intAnzahlPunkte
        intAnzahlPunkte = intAnzahlPunkte + 1
      Else 'Freien Platz an intAlsIndexNr schaffen
        intAnzahlPunkte = intAnzahlPunkte + 1

        ' Runs from the top down so each element is copied before its slot is overwritten.
        For intIndexNr = intAnzahlPunkte - 2 To intAlsIndexNr Step -1
          aoPunkteGeo(intIndexNr + 1) = aoPunkteGeo(intIndexNr)
        Next 'indexNr

        intIndexNr = intAlsIndexNr
      End If
      Return intIndexNr
    End Function

    ''' <summary>
    ''' Point-in-zone test in map pixels by counting crossings: a segment from (x, y) to a reference
    ''' point 10 pixels left of and above the pixel bounds is tested against every edge, and an odd
    ''' count means inside. For bounds starting at (100, 50) the reference point is (90, 40). Points
    ''' outside the bounding box return False at once.
    ''' </summary>
    Public Function Contains(ByVal x As Single, ByVal y As Single) As Boolean
      'Pixel
      Dim sngXMin As Single = Me.sngXMin - 10
      ' These locals hide the fields of the same name; the bounding box below still reads the
      ' fields through Me.
      Dim sngYMin As Single = Me.sngYMin - 10

      'Pixelarrays bereitstellen
      Dim avecPunkte_rel2D(intAnzahlPunkte) As Microsoft.DirectX.Vector2


      ' RectangleF.Contains excludes the right and bottom edges, so a point exactly on the maximum
      ' x or y is reported outside.
      Dim rect As New RectangleF(Me.sngXMin, Me.sngYMin, Me.sngXMax - Me.sngXMin, Me.sngYMax - Me.sngYMin)
      If rect.Contains(x, y) Then
        'Alle Schnittpunkte der OL-Linie überprüfen
        Dim rectD As New RectangleF(Math.Min(x, sngXMin), Math.Min(y, sngYMin), Math.Abs(x - sngXMin), Math.Abs(y - sngYMin))
        ' The line through the test point and the reference point; rectD, its bounding box, limits
        ' intersections to the segment between them.
        Dim gerade As New TeamKernel.Geometrie2D.Gerade2D(x, y, sngXMin, sngYMin)

        'Vektoren neu dimensionieren; eine geschlossene Zone endet wieder am ersten Punkt
        ReDim avecPunkte_rel2D(If(blnClosed, Me.intAnzahlPunkte, Me.intAnzahlPunkte - 1))

        'Pixelarray zuweisen
        Dim lngI As Integer
        ' For a closed zone the array has one entry more than there are points, and Mod maps that
        ' last index back to point 0; 4 points give indexes 0 to 4 with 4 repeating point 0, so
        ' the closing edge is tested as well.
        For lngI = 0 To avecPunkte_rel2D.GetUpperBound(0)
          avecPunkte_rel2D(lngI).X = Me.aoPunktePix(lngI Mod intAnzahlPunkte).x
          ' Same pixel space (map pixels) as the test line and the bounds.
          avecPunkte_rel2D(lngI).Y = Me.aoPunktePix(lngI Mod intAnzahlPunkte).y
        Next 'lngI

        'Schnittpunkte überprüfen
        Dim intAnzahlSchnittpunkte As Integer = 0
        Dim vecSchnittpunkt As TeamKernel.Geometrie2D.Vektor2D
        Dim rectKantenLinie As RectangleF
        Dim gerade2 As TeamKernel.Geometrie2D.Gerade2D
        ' Each pair of neighbouring entries is one edge; the loop stops one short of the upper
        ' bound because it reads lngI + 1.
        For lngI = 0 To avecPunkte_rel2D.GetUpperBound(0) - 1
          'Gerade bilden und Objektkontour überprüfen
          gerade2 = New TeamKernel.Geometrie2D.Gerade2D(avecPunkte_rel2D(lngI).X, avecPunkte_rel2D(lngI).Y, _
                                                        avecPunkte_rel2D(lngI + 1).X, _
                                                        avecPunkte_rel2D(lngI + 1).Y)
          ' Intersection of the two infinite lines; whether it lies on both segments is decided by
          ' the two rectangle tests below.
          TeamKernel.Geometrie2D.GeradenSchnittpunkt(gerade, gerade2, vecSchnittpunkt)

          'X im Bereich
          If rectD.Contains(CSng(vecSchnittpunkt.x), CSng(vecSchnittpunkt.y)) Then
            ' Bounding box of the edge; an intersection inside both it and rectD lies on both
            ' segments.
            rectKantenLinie = New RectangleF( _
            Math.Min(avecPunkte_rel2D(lngI).X, avecPunkte_rel2D(lngI + 1).X), _
            Math.Min(avecPunkte_rel2D(lngI).Y, avecPunkte_rel2D(lngI + 1).Y), _
            Math.Abs(avecPunkte_rel2D(lngI).X - avecPunkte_rel2D(lngI + 1).X), _
            Math.Abs(avecPunkte_rel2D(lngI).Y - avecPunkte_rel2D(lngI + 1).Y))

            'Ist der Schnittpunkt auch auf dieser Kantenlinie ?
            If rectKantenLinie.Contains(CSng(vecSchnittpunkt.x), CSng(vecSchnittpunkt.y)) Then
              intAnzahlSchnittpunkte = intAnzahlSchnittpunkte + 1
            End If
          End If
        Next 'lngI

        'Punkt (oder x0) innerhalb ?
        If intAnzahlSchnittpunkte Mod 2 = 1 Then Return True
      End If
      Return False
    End Function

    ''' <summary>
    ''' Counts how many edges of the open point chain the segment from (x1, y1) to (x0, y0) meets
    ''' and returns True for an odd count. Unlike the one-point overload, the closing edge is never
    ''' included and the far end is the caller's point. Add calls it with the last point as (x1, y1)
    ''' and the candidate as (x0, y0) to refuse a point whose new edge would cross the outline. If
    ''' (x1, y1) lies outside the pixel bounding box the result is False.
    ''' </summary>
    Public Function Contains(ByVal x0 As Single, ByVal y0 As Single, _
                             ByVal x1 As Single, ByVal y1 As Single) As Boolean

      'Pixelarrays bereitstellen
      Dim avecPunkte_rel2D(intAnzahlPunkte) As Microsoft.DirectX.Vector2

      'Pixel
      Dim rect As New RectangleF(Me.sngXMin, Me.sngYMin, Me.sngXMax - Me.sngXMin, Me.sngYMax - Me.sngYMin)
      If rect.Contains(x1, y1) Then
        'Alle Schnittpunkte der OL-Linie überprüfen
        Dim rectD As New RectangleF(Math.Min(x1, x0), Math.Min(y1, y0), Math.Abs(x1 - x0), Math.Abs(y1 - y0))
        Dim gerade As New TeamKernel.Geometrie2D.Gerade2D(x1, y1, x0, y0)

        'Vektoren neu dimensionieren
        ReDim avecPunkte_rel2D(Me.intAnzahlPunkte - 1)

        'Pixelarray zuweisen
        Dim lngI As Integer
        ' Only the stored points are copied, one entry per point, so no closing edge exists here.
        For lngI = 0 To avecPunkte_rel2D.GetUpperBound(0)
          avecPunkte_rel2D(lngI).X = Me.aoPunktePix(lngI).x
          avecPunkte_rel2D(lngI).Y = Me.aoPunktePix(lngI).y
        Next 'lngI

        'Schnittpunkte überprüfen
        Dim intAnzahlSchnittpunkte As Integer = 0
        Dim vecSchnittpunkt As TeamKernel.Geometrie2D.Vektor2D
        Dim rectKantenLinie As RectangleF
        Dim gerade2 As TeamKernel.Geometrie2D.Gerade2D
        For lngI = 0 To avecPunkte_rel2D.GetUpperBound(0) - 1
          'Gerade bilden und Objektkontour überprüfen
          gerade2 = New TeamKernel.Geometrie2D.Gerade2D(avecPunkte_rel2D(lngI).X, avecPunkte_rel2D(lngI).Y, _
                                                        avecPunkte_rel2D(lngI + 1).X, _
                                                        avecPunkte_rel2D(lngI + 1).Y)
          TeamKernel.Geometrie2D.GeradenSchnittpunkt(gerade, gerade2, vecSchnittpunkt)

          'X im Bereich
          If rectD.Contains(CSng(vecSchnittpunkt.x), CSng(vecSchnittpunkt.y)) Then
            rectKantenLinie = New RectangleF( _
            Math.Min(avecPunkte_rel2D(lngI).X, avecPunkte_rel2D(lngI + 1).X), _
            Math.Min(avecPunkte_rel2D(lngI).Y, avecPunkte_rel2D(lngI + 1).Y), _
            Math.Abs(avecPunkte_rel2D(lngI).X - avecPunkte_rel2D(lngI + 1).X), _
            Math.Abs(avecPunkte_rel2D(lngI).Y - avecPunkte_rel2D(lngI + 1).Y))

            'Ist der Schnittpunkt auch auf dieser Kantenlinie ?
            If rectKantenLinie.Contains(CSng(vecSchnittpunkt.x), CSng(vecSchnittpunkt.y)) Then
              intAnzahlSchnittpunkte = intAnzahlSchnittpunkte + 1
            End If
          End If
        Next 'lngI

        'Punkt (oder x0) innerhalb ?
        If intAnzahlSchnittpunkte Mod 2 = 1 Then Return True
      End If
      Return False
    End Function

    ''' <summary>
    ''' Each colour is stored with full alpha, pushed to the polygon and followed by a full Update
    ''' and a redraw request.
    ''' </summary>
    Private Property LineColor() As Color
      Get
        Return colLines
      End Get
      Set(ByVal Value As Color)
        colLines = Value
        colLines = Color.FromArgb(cintColorAlpha, colLines)
        oPolygon.LineColor = colLines
        Update()
        oEngine.setUpdateFlag()
      End Set
    End Property

    ''' <summary>
    ''' Only the label colour changes, so no reprojection is needed.
    ''' </summary>
    Private Property FontColor() As Color
      Get
        Return colFontColor
      End Get
      Set(ByVal Value As Color)
        colFontColor = Value
        txt3D.Color = colFontColor
        oEngine.setUpdateFlag()
      End Set
    End Property

    ''' <summary>
    ''' Switches line and label colours together between the night set and the default set.
    ''' </summary>
    Public Property Nachtsicht() As Boolean
      Get
        Return blnNachtsicht
      End Get
      Set(ByVal Value As Boolean)
        blnNachtsicht = Value
        If blnNachtsicht Then
          LineColor = colNachtsicht
          FontColor = colFontColor_Nachsicht
        Else
          LineColor = colDefault
          FontColor = colFontColor_Default
        End If
      End Set
    End Property

    Public WriteOnly Property FontColor_Nachsicht() As Boolean
      Set(ByVal Value As Boolean)
      End Set
    End Property

    ''' <summary>
    ''' Adds a geographic point and returns its index, or leaves without adding, in which case the
    ''' Integer default 0 is returned. A point within 10 pixels of an existing one is refused; a
    ''' click near the first point while appending closes the zone once it has more than 2 points.
    ''' When appending to a zone of at least 2 points, a point whose segment from the last point
    ''' meets the outline an odd number of times is refused. An explicit index skips the crossing
    ''' test and the closing rule.
    ''' </summary>
    Public Function Add(ByVal posGeo As cGeoPos, Optional ByVal intAlsIndexNr As Integer = -1) As Integer
      ' The duplicate and crossing checks use pixel positions from the engine's current
      ' projection, not geographic distances.
      Dim posPix As cPixPos = oEngine.mapPix_Geo(posGeo)

      'Nur wenn es noch nicht enthalten ist !
      Dim blnEnthalten As Boolean = False 'Standardwert !
      If intAnzahlPunkte > 0 Then
        Dim intIndex As Integer = Me.Punkt_PixelPos(posPix)
        If intIndex >= 0 Then
          '20.09.2010; Mausklick auf Startpunkt bei geschlosser Hからchigkeitszone: Habe dies als Schlie遙n interpretiert
          If intIndex = 0 And intAlsIndexNr = -1 Then
            ' A zone needs at least 3 points before it can be closed; with fewer the click is only
            ' refused.
            If Me.intAnzahlPunkte > 2 Then
              ' Closing ends the selection of the zone; the Closed setter then clears Saved, runs
              ' Update and requests a redraw.
              blnAktiv = False
              Me.Closed = True
            End If
            blnEnthalten = True '20.09.2010; Mausklick auf Startpunkt bei geschlosser Hからchigkeitszone: Neuen Punkt nicht zulassen
          Else
            blnEnthalten = True
          End If
        Else
          'Pixelposition vom letzten Punkt holen
          Dim posPix2 As cPixPos = oEngine.mapPix_Geo(aoPunkteGeo(intAnzahlPunkte - 1))
          If intAlsIndexNr = -1 AndAlso intAnzahlPunkte > 1 Then
            If Contains(posPix.x, posPix.y, posPix2.x, posPix2.y) Then
              blnEnthalten = True
            End If
          End If
        End If
        If blnEnthalten Then Exit Function
      End If

      ' From here on the point is accepted: room is made, the position is stored and the pixel
      ' data is rebuilt.
      Dim intIndexNr As Integer = Me.GetNewPlace(intAlsIndexNr)

      'Koordinate übernehmen
      aoPunkteGeo(intIndexNr) = posGeo

      'Grafikparameter updaten
      Me.Update()

      oEngine.setUpdateFlag()

      Return intIndexNr
    End Function

    ''' <summary>
    ''' Assigning the current value does nothing; a real change marks the zone unsaved and rebuilds
    ''' the outline, adding or dropping the edge back to the first point.
    ''' </summary>
    Public Property Closed() As Boolean
      Get
        Return blnClosed
      End Get
      Set(ByVal Value As Boolean)
        If blnClosed = Value Then Exit Property
        blnClosed = Value
        Me.Saved = False
        Update()
        oEngine.setUpdateFlag()
      End Set
    End Property

    ''' <summary>
    ''' Removes one point; an index outside 0 to count-1 is ignored. The zone is open afterwards.
    ''' </summary>
    Public Sub DeletePunkt(ByVal intNr As Integer)
      If intNr < 0 Or intNr >= intAnzahlPunkte Then Exit Sub
      If intNr < 0 Or intNr >= intAnzahlPunkte Then Exit Sub

      Dim i As Integer
      ' A closed zone is reopened at the gap: the points after the removed one come first,
      ' followed by those before it. Example: closed A B C D E, removing C at index 2 gives D E A
      ' B, so the ring order is kept and the open ends sit where C was.
      If blnClosed Then
        'Umsortieren
        Dim aoNeu(intAnzahlPunkte - 2) As cGeoPos
        For i = intNr + 1 To intAnzahlPunkte - 1
          aoNeu(i - intNr - 1) = aoPunkteGeo(i)
        Next 'i
        For i = 0 To intNr - 1
          aoNeu(intAnzahlPunkte - intNr - 1 + i) = aoPunkteGeo(i)
        Next 'i
        aoPunkteGeo = aoNeu
      Else
        'Umsortieren
        For i = intNr + 1 To intAnzahlPunkte - 1
          aoPunkteGeo(i - 1) = aoPunkteGeo(i)
        Next 'i
      End If

      intAnzahlPunkte = intAnzahlPunkte - 1
      ' Shrinks the array to exactly the new count; with 0 points left it becomes empty and
      ' GetNewPlace grows it again on the next Add.
      ReDim Preserve aoPunkteGeo(intAnzahlPunkte - 1)
      blnClosed = False
      If intAnzahlPunkte < 3 Then blnClosed = False
      Me.Saved = False
      Update()
      oEngine.setUpdateFlag()
    End Sub

    ''' <summary>
    ''' Clears the zone in memory only: the count drops to 0 while the array keeps its slots. Update
    ''' then leaves the old bounds and label position as they were and sets the polygon to no
    ''' points.
    ''' </summary>
    Private Sub DeleteAll()
      intAnzahlPunkte = 0
      Aktiv = False
      blnClosed = False
      Me.Saved = False
      Update()
      oEngine.setUpdateFlag()
    End Sub

    ''' <summary>
    ''' Removes the stored rows first, then clears the points in memory.
    ''' </summary>
    Public Sub Delete()
      DeleteDB()
      DeleteAll()
    End Sub

    Private Property LineWidth() As Integer
      Get
        Return intLineWidth
      End Get
      Set(ByVal Value As Integer)
        intLineWidth = Value
        oPolygon.LineWidth = intLineWidth
        oEngine.setUpdateFlag()
      End Set
    End Property

    ''' <summary>
    ''' Indexed access to a point; an index outside the range gives Nothing on read and is ignored
    ''' on write. A write only takes effect, clears Saved and runs Update when x or y actually
    ''' differs.
    ''' </summary>
    Default Public Property PunktGeo(ByVal intNr As Integer) As cGeoPos
      Get
        If intNr < 0 Or intNr >= intAnzahlPunkte Then Return Nothing
        Return aoPunkteGeo(intNr)
      End Get
      Set(ByVal Value As cGeoPos)
        If intNr < 0 Or intNr >= intAnzahlPunkte Then Exit Property
        If Not aoPunkteGeo(intNr).x = Value.x Or _
           Not aoPunkteGeo(intNr).y = Value.y Then
          aoPunkteGeo(intNr) = Value
          Me.Saved = False
          Update()
        End If
      End Set
    End Property

    ''' <summary>
    ''' The name is also the label text drawn at the zone's centre.
    ''' </summary>
    Public Property Name() As String
      Get
        Return strName
      End Get
      Set(ByVal Value As String)
        strName = Value
        txt3D.Text = strName
        oEngine.setUpdateFlag()
      End Set
    End Property

    ''' <summary>
    ''' Writes the header row with the name and Typ 1 for closed or 0 for open, then replaces all
    ''' point rows: an existing zone has its header updated and its points deleted first, a new one
    ''' is inserted. Points are stored with their array index as Pkt_Nr, y in Bg and x in Lg, the
    ''' mapping LoadPunkteDB reads back.
    ''' </summary>
    Public Function SaveDB() As Boolean
      dbWPRouten.OpenConnection()
      With dbWPRouten
        Try
          'Save Headers
          Dim row As New clsDatabase.clsRow
          Dim strTable As String = "Alarmzonen"
          With row
            .SetFields(New String() {"Bezeichnung", "Typ"})
            .SetValues(New Object() {Me.strName, CInt(IIf(blnClosed, 1, 0))})
            .SetTypes(New clsDatabase.clsRow.enumTyp() {clsDatabase.clsRow.enumTyp.enText, clsDatabase.clsRow.enumTyp.enInteger})
          End With
          Dim strErr As String = ""

          ' The point rows use DB_ID as ZoneID, so after InsertRow it must hold the key of the new
          ' header row.
          If Me.DB_ID = -1 Then
            ' Exit Try skips the points; after Finally the function reaches Return Nothing, which
            ' as a Boolean is False.
            If Not .InsertRow(strTable, row, "ID", DB_ID) Then Exit Try
          Else
            .UpdateRow(strTable, "ID=" & DB_ID, row, strErr)
            .ExecuteCommand("DELETE FROM Alarmzonenpunkte WHERE ZoneID=" & DB_ID)
          End If

          'Save Points
          Dim rows(intAnzahlPunkte - 1) As clsDatabase.clsRow
          Dim i As Integer
          For i = 0 To intAnzahlPunkte - 1
            Dim pos As cGeoPos = aoPunkteGeo(i)

            rows(i) = New clsDatabase.clsRow
            With rows(i)
              .SetFields(New String() {"ZoneID", "Pkt_Nr", "Bg", "Lg"})
              .SetValues(New Object() {Me.DB_ID, i, pos.y, pos.x})
            End With
            pos = Nothing
          Next 'i
          .InsertRows("Alarmzonenpunkte", rows)
          ' Only a complete run through the point rows marks the zone saved; an exception is
          ' reported and yields False.
          Me.Saved = True
          Return True
        Catch ex As Exception
          AppError.Message(ex, True)
          Return False
        Finally
          ' Runs on success, on error and after Exit Try, so the connection opened above is closed
          ' in each case.
          .CloseConnection()
        End Try
      End With
      Return Nothing
    End Function

    ''' <summary>
    ''' Returns the index of the first point whose pixel lies within 10 pixels of posPix on both
    ''' axes, or -1 if none does; it depends on aoPunktePix being current.
    ''' </summary>
    Public Function Punkt_PixelPos(ByVal posPix As cPixPos) As Integer
      If intAnzahlPunkte < 1 Then Return -1
      Dim i As Integer
      'Prüfen, ob Punkt aktuell oder neu
      For i = 0 To intAnzahlPunkte - 1
        If isPixelPos(aoPunktePix(i), posPix) Then Return i
      Next 'i
      Return -1
    End Function

    ''' <summary>
    ''' Open square test with strict bounds: for a check point at (100, 100), (109, 95) matches but
    ''' (110, 95) does not.
    ''' </summary>
    Public Function isPixelPos(ByVal posPix As cPixPos, ByVal posPix_Check As cPixPos) As Boolean
      If (posPix.x > posPix_Check.x - 10 And _
          posPix.x < posPix_Check.x + 10) AndAlso _
         (posPix.y > posPix_Check.y - 10 And _
          posPix.y < posPix_Check.y + 10) Then Return True

      Return False
    End Function

    ''' <summary>
    ''' Rebuilds the points of zone DB_ID from the database through Add, in Pkt_Nr order. It returns
    ''' the number of rows read, 0 when no reader is returned and -1 on error.
    ''' </summary>
    Public Function LoadPunkteDB() As Integer
      dbWPRouten.OpenConnection()
      With dbWPRouten
        Try
          ' Only the count is reset; the closed flag is left as it is.
          intAnzahlPunkte = 0

          Dim rdr As OleDb.OleDbDataReader = .GetOleDatareader( _
                "SELECT * FROM AlarmzonenPunkte Where ZoneID=" & Me.DB_ID & " ORDER BY Pkt_Nr", "", Nothing, "", Nothing)
          If rdr Is Nothing Then Return 0

          Dim i As Integer = 0
          While rdr.Read()
            ' i is never below the current count, so each accepted point is appended. The explicit
            ' index makes Add skip the crossing test and the closing rule; the 10-pixel duplicate
            ' check still applies.
            Me.Add(New cGeoPos(CSng(rdr("Lg")), CSng(rdr("Bg"))), i)
            i += 1
          End While
          rdr.Close()

          Return i
        Catch ex As Exception
          AppError.Message(ex, True)
          Return -1
        Finally
          .CloseConnection()
        End Try
      End With
    End Function

    ''' <summary>
    ''' Corners of the geographic bounding box computed in UpdatePunkte; they only carry values once
    ''' the zone has points.
    ''' </summary>
    Public ReadOnly Property OL() As cGeoPos
      Get
        Return oOL
      End Get
    End Property

    Public ReadOnly Property [OR]() As cGeoPos
      Get
        Return oOR
      End Get
    End Property

    Public ReadOnly Property UL() As cGeoPos
      Get
        Return oUL
      End Get
    End Property

    Public ReadOnly Property UR() As cGeoPos
      Get
        Return oUR
      End Get
    End Property

    ''' <summary>
    ''' Deletes the point rows before the header row of DB_ID; errors are reported through AppError
    ''' and the connection is closed in Finally.
    ''' </summary>
    Private Function DeleteDB() As Boolean
      dbWPRouten.OpenConnection()
      With dbWPRouten
        Try
          .ExecuteCommand("DELETE FROM Alarmzonenpunkte WHERE ZoneID=" & DB_ID)
          .ExecuteCommand("DELETE FROM Alarmzonen WHERE ID=" & DB_ID)
        Catch ex As Exception
          AppError.Message(ex, True)
        Finally
          .CloseConnection()
        End Try
      End With
    End Function

    ''' <summary>
    ''' Finds the edge under a pixel and returns the index of its first point, testing edges in
    ''' order; for a closed zone the closing edge from the last point to point 0 returns count-1.
    ''' Fewer than 2 points or no hit gives -1.
    ''' </summary>
    Public Function Verbindung_PixelPos(ByVal posPix As cPixPos) As Integer
      If intAnzahlPunkte < 2 Then Return -1

      Dim i As Integer
      'Prüfen, ob Punkt aktuell oder neu
      For i = 0 To intAnzahlPunkte - 2
        If CheckVerbindung(posPix, aoPunktePix(i), aoPunktePix(i + 1)) Then Return i
      Next 'i
      If blnClosed Then 'Letzten und ersten Punkt testen
        If CheckVerbindung(posPix, aoPunktePix(intAnzahlPunkte - 1), aoPunktePix(0)) Then Return intAnzahlPunkte - 1
      End If

      Return -1
    End Function

    ''' <summary>
    ''' Hit test for one edge. An edge less than 1 pixel wide is treated as vertical: the pixel must
    ''' be within 5 pixels in x and strictly between the end y values. Otherwise the line y = m*x +
    ''' y0 through both ends is used, with a 10-pixel vertical tolerance and x between the ends.
    ''' Example: edge (0,0) to (100,50) gives m = 0.5 and y0 = 0; pixel (40,25) has yReal 20, inside
    ''' 10 to 30, so it hits. Without a hit the Boolean default False is returned.
    ''' </summary>
    Private Function CheckVerbindung(ByVal posPix As cPixPos, _
                                     ByVal pixPos1 As cPixPos, ByVal pixPos2 As cPixPos) As Boolean

      Dim y0 As Single 'Verschiebung
      Dim yReal As Single
      Dim m As Single 'Steigung'
      Dim x1 As Single, x2 As Single, y1 As Single, y2 As Single

      'Rasterung vermeiden
      If pixPos1.x < pixPos2.x Then
        x1 = pixPos1.x : x2 = pixPos2.x
      Else
        x1 = pixPos2.x : x2 = pixPos1.x
      End If
      'Zeichnung
      If x2 - x1 < 1 Then 'Senkrechte Linie !
        If posPix.x >= x1 - 5 And posPix.x <= x2 + 5 Then
          If pixPos1.y < pixPos2.y Then
            y1 = pixPos1.y : y2 = pixPos2.y
          Else
            y1 = pixPos2.y : y2 = pixPos1.y
          End If
          If posPix.y > y1 And posPix.y < y2 Then Return True
        End If
      Else
        m = (pixPos2.y - pixPos1.y) / (pixPos2.x - pixPos1.x)
        y0 = pixPos1.y - m * pixPos1.x

        yReal = m * posPix.x + y0
        If posPix.y > yReal - 10 And posPix.y < yReal + 10 Then
          If posPix.x >= x1 And posPix.x <= x2 Then Return True
        End If
      End If
    End Function

    ''' <summary>
    ''' Reprojection must come first because UpdateLines copies the pixel array that UpdatePunkte
    ''' fills.
    ''' </summary>
    Private Sub Update()
      Me.UpdatePunkte()
      Me.UpdateLines()
    End Sub

    Private Sub UpdatePunkte()
      ' With no points nothing is recomputed, so bounds, pixels and label position keep their
      ' previous values.
      If intAnzahlPunkte <= 0 Then Exit Sub

      'Grenzen bestimmen
      oOL.x = aoPunkteGeo(0).x : oOL.y = aoPunkteGeo(0).y
      oUR.x = aoPunkteGeo(0).x : oUR.y = aoPunkteGeo(0).y
      Dim i As Integer
      Dim posPix As New cPixPos(0, 0)
      ' Sized to the geo array's upper bound, which may exceed the point count by one slot.
      ReDim aoPunktePix(aoPunkteGeo.GetUpperBound(0))
      For i = 0 To intAnzahlPunkte - 1
        oOL.x = Math.Min(oOL.x, aoPunkteGeo(i).x)
        oOL.y = Math.Max(oOL.y, aoPunkteGeo(i).y)

        oUR.x = Math.Max(oUR.x, aoPunkteGeo(i).x)
        oUR.y = Math.Min(oUR.y, aoPunkteGeo(i).y)

        'Pixelkoordinaten bestimmen
        aoPunktePix(i) = oEngine.mapPix_Geo(aoPunkteGeo(i))
        ' Pixelgrenzen fuer Contains
        If i = 0 Then sngXMin = aoPunktePix(0).x : sngXMax = sngXMin : sngYMin = aoPunktePix(0).y : sngYMax = sngYMin
        ' The first point seeds the pixel bounds just before this; these bounds feed the Contains
        ' rectangles.
        sngXMin = Math.Min(sngXMin, aoPunktePix(i).x) : sngXMax = Math.Max(sngXMax, aoPunktePix(i).x)
        sngYMin = Math.Min(sngYMin, aoPunktePix(i).y) : sngYMax = Math.Max(sngYMax, aoPunktePix(i).y)
        ' Pixel sums for the label position, averaged after the loop.
        posPix.x += aoPunktePix(i).x
        posPix.y += aoPunktePix(i).y
      Next 'i

      ' The remaining two corners are built from OL and UR.
      oOR = New cGeoPos(oUR.x, oOL.y)
      oUL = New cGeoPos(oOL.x, oUR.y)

      Try
        If intAnzahlPunkte <> 0 Then
          ' CInt rounds to the nearest integer, with halves going to the even value.
          posPix.x = CInt(posPix.x / intAnzahlPunkte)
          posPix.y = CInt(posPix.y / intAnzahlPunkte)
        End If
      Catch ex As Exception
        'NaN Exception durch Division Durch Null vermeiden ! :: 20.08.2009
      End Try
      ' The label is centred on the average of the vertex pixels, not on the area centre of the
      ' polygon.
      txt3D.Pos_Pixel = New Microsoft.DirectX.Vector3(posPix.x, posPix.y, 0.2F)
    End Sub

    ' Uebertraegt die Pixelpunkte ins Polygon; eine geschlossene Zone endet wieder am ersten Punkt.
    Private Sub UpdateLines()
      ' The polygon receives the highest point index in NoPoints; with no points it is set to 0
      ' and nothing is copied.
      If intAnzahlPunkte <= 0 Then oPolygon.NoPoints = 0 : Exit Sub
      Dim intLetzter As Integer = intAnzahlPunkte - 1
      ' A closed zone with at least 3 points gets one extra index that Mod maps to point 0: 4
      ' points give NoPoints 4 and indexes 0 to 4, while an open zone of 4 points gives 3.
      If blnClosed And intAnzahlPunkte > 2 Then intLetzter += 1
      oPolygon.NoPoints = intLetzter
      For i As Integer = 0 To intLetzter
        oPolygon.Point_Pos_Pixel(i) = aoPunktePix(i Mod intAnzahlPunkte)
      Next
    End Sub

    ''' <summary>
    ''' Raised when the engine's reference tile changes; pixel positions depend on it, so all points
    ''' are reprojected.
    ''' </summary>
    Private Sub On_MapChanged(ByVal sender As Object)
      Me.Update()
    End Sub

    ''' <summary>
    ''' Draws only for layer 3, only while the zone list is active and only for the selected zone:
    ''' outline, then vertex markers while editing, then the label.
    ''' </summary>
    Private Sub On_Render(ByVal sender As Object, ByVal intEbene As Integer)
      If intEbene <> cintEbene Then Exit Sub
      If Not cAlarmZone_List.IsAktiv Then Exit Sub
      If Not Me.blnAktiv Then Exit Sub

      'Render Jobs
      oPolygon.Draw()

      If Me.EditAktiv Then
        Dim i As Integer
        ' One shared point model is moved to each vertex and drawn in turn, so its position must
        ' be set right before each Draw.
        For i = 0 To intAnzahlPunkte - 1
          oModelPunkt3D.Pos_Pixel = New Microsoft.DirectX.Vector3(aoPunktePix(i).x, aoPunktePix(i).y, 0)
          oModelPunkt3D.Draw()
        Next 'i
      End If
      txt3D.Draw()
    End Sub

    ''' <summary>
    ''' Repeated calls return at once. Unhooks the engine events, ignoring any error there, and
    ''' disposes the polygon and label; the point model came from the caller and is not disposed
    ''' here.
    ''' </summary>
    Public Sub Dispose()
      If blnDisposed Then Exit Sub
      Try
        RemoveHandler oEngine.Referenzkachel_Changed, AddressOf On_MapChanged
        RemoveHandler oEngine.dxCore.dxRender, AddressOf On_Render
      Catch ex As Exception
      End Try

      If Not oPolygon Is Nothing Then
        oPolygon.Dispose()
        oPolygon = Nothing
      End If

      If Not txt3D Is Nothing Then
        txt3D.Dispose()
        txt3D = Nothing
      End If

      blnDisposed = True
    End Sub
  End Class
End Namespace
