Imports Microsoft.DirectX.Direct3D
Imports Microsoft.DirectX
Imports System.Drawing

Imports elvelix.jalsatra.VistaCore

Namespace jalsatra.ChartEngine
''' <summary>
'''   2D-Objekt als Flaeche oder Kurve, mit Fuellung, Umrandung, Parametrierung, usw.
''' </summary>
''' <remarks>
'''   Eckpunkte in NULL-punktbezogenen WeltKoord, wodurch das 2D-Objekt
'''   an einer beliebigen Punkt Ihres Umrisses platziert werden kann mittels Translation in Welt-Transform
'''   Damit benoetigt man kein Mittelpunktbezug, sondern kann mittels VC und OC einfach umsetzen.
'''   Folglich ist der Nullpunkt des Objekts sozusagen immer sein Ausgangspunkt, auf den der
'''   Objektmittelpunkt bezogen ist.
''' </remarks>
Public NotInheritable Class c2DObject
    Inherits cPrimObject

    Public Enum enumFillTyp
        enTriangleStrip
        enTriangleFan
    End Enum
    ''' <summary>
    ''' Line draws the outline in screen pixels. The vertex buffer holds only the fill.
    ''' </summary>
    Private lineobj As Line
    Private vbPolygon As VertexBuffer

    ''' <summary>
    ''' Points are stored at 1/100 of the pixel value, relative to the object's origin. A closed
    ''' polygon repeats its first point as the last.
    ''' </summary>
    Private _posObject() As Microsoft.DirectX.Vector3
    Private sngAlpha As Single
    Private sngBetta As Single
    Private sngGamma As Single
    Private sngZoomfaktorWidth, sngZoomfaktorHeight As Single

    Private colLine As Color
    Private sngLineWidth As Single

    Private colFill As Color
    Private blnFill As Boolean

    Private udtPrimitiveTyp As PrimitiveType

#Region " CPrimObject ueberlagerte Methoden "

    ''' <summary>
    '''   Konstruktor: leeres Objekt ohne Punkte, schwarze Linie (1 Pixel), ohne Fuellung
    ''' </summary>
    Public Sub New(ByVal oDXCore As cDXCore, ByVal pos_Pix As Microsoft.DirectX.Vector3, ByVal enCoordRef As ObjCoordRef)
        MyBase.New(oDXCore, pos_Pix, enCoordRef)
        colLine = Color.Black
        sngLineWidth = 1
        colFill = Color.DimGray
        sngZoomfaktorWidth = 1 : sngZoomfaktorHeight = 1
        udtPrimitiveTyp = Direct3D.PrimitiveType.TriangleList
        Call InitDX()
    End Sub

    ''' <summary>
    '''   Wird aufgerufen, wenn der Core resettet wird
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <remarks>
    ''' Muss implementiert werden, damit das CoreObject bei Coreresets automatisch neu initialisiert wird
    '''</remarks>
    Protected Overrides Sub On_CoreReset(ByVal sender) 'Behandlung des Coreresets
        _device = _dxCore.Device
        Call DisposeDX()
        Call InitDX()
    End Sub


    ''' <summary>
    '''   Initialisierung der Grafik/Grafiktreiberobjekte
    ''' </summary>
    ''' <remarks></remarks>
    Protected Overrides Sub InitDX()
        ' The Line is created from the current device, so it is rebuilt on every init.
        If Not lineobj Is Nothing AndAlso Not lineobj.Disposed Then lineobj.Dispose()
        lineobj = New Line(_device)

        If Not vbPolygon Is Nothing AndAlso Not vbPolygon.Disposed Then vbPolygon.Dispose()

        ' The fill is built only when the outline is closed, meaning the first point equals the
        ' last. An open outline is drawn as a line only.
        If blnFill = True AndAlso Not _posObject Is Nothing AndAlso _posObject(0) = _posObject(_posObject.GetUpperBound(0)) Then
            'Nur ganze Polygone / Loops unterstuetzt

            Dim i, j As Integer
            Dim nl As Integer     'Anzahl Punkte

            Dim vCoord() As CustomVertex.PositionColored
            Dim z As Single
            Dim usageflag As Usage
            Dim poolFlags As Pool
            Dim Fvf As VertexFormats

            ' Because the closing point is counted, nl equals the number of distinct corners.
            nl = _posObject.GetUpperBound(0)   'Anzahl Punkte, wovon der letzte Punkt den 1. Punkt enthaelt
            If nl < 2 Then
                Exit Sub
            End If

            usageflag = Usage.WriteOnly
            poolFlags = Pool.Default
            Fvf = VertexFormats.Position + VertexFormats.Diffuse
            ' The fan is split into a triangle list of nl - 2 triangles, each using point 0 and
            ' two neighbours. For example, a square stored as 5 points (nl = 4) gives triangles
            ' 0-1-2 and 0-2-3, which is 6 vertices. The fill matches the outline only where every
            ' corner is visible from point 0, as in convex shapes.
            vbPolygon = New VertexBuffer(GetType(CustomVertex.PositionColored), (nl - 2) * 3, _device, usageflag, Fvf, poolFlags)
            vCoord = vbPolygon.Lock(0, LockFlags.None)

            z = 0
            For i = 0 To nl - 3
                For j = 0 To 2
                    Dim ind As Integer
                    ind = i * 3 + j
                    If j = 0 Then
                        vCoord(ind).X = _posObject(0).X
                        vCoord(ind).Y = _posObject(0).Y
                    Else
                        vCoord(ind).X = _posObject(i + j).X
                        vCoord(ind).Y = _posObject(i + j).Y
                    End If
                    ' Z is set to 0, so the fill lies in the object plane even when points carry
                    ' Z.
                    vCoord(ind).Z = z
                    ' The fill colour is written into the vertices, which is why FillColor
                    ' requests a rebuild.
                    vCoord(ind).Color = colFill.ToArgb
                Next j
            Next i

            vbPolygon.Unlock()
        End If

        ReInit = False
    End Sub

    ''' <summary>
    '''   Buffer loeschen
    ''' </summary>
    ''' <remarks></remarks>
    Protected Overrides Sub DisposeDX()
        If Not lineobj Is Nothing AndAlso Not lineobj.Disposed Then
            lineobj.Dispose()
        End If

        If Not vbPolygon Is Nothing Then
            If Not vbPolygon.Disposed Then vbPolygon.Dispose()
            vbPolygon = Nothing
        End If
    End Sub


    ''' <summary>
    '''   Destroys this object
    ''' </summary>
    ''' <remarks></remarks>
    Public Overrides Sub Dispose()
        Call DisposeDX()

        blnDisposed = True
    End Sub

#End Region

#Region " Methoden "


    ''' <summary>
    '''   Loescht alle Punkte
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub Reset()
        ReDim _posObject(0)
        _posObject = Nothing
    End Sub


    ''' <summary>
    '''   Zeichnet das Objekt
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub Draw()
        Dim nl As Integer     'Anzahl Punkte

        If Visible = False Then Exit Sub
        If _posObject Is Nothing Then Exit Sub

        nl = _posObject.GetUpperBound(0)
        If nl < 1 Then 'Not correct
            Exit Sub
        Else 'Prepare zu zeichnen
            Call initDraw()
        End If

        '-------------------------------------------------
        'Begin Modell-Transform inklusive Welt-Modifikator

        'Instanziere lokale Modell-Modifikator Matrix
        'Instanziere Temp-Matrix als Identity 
        Dim modelMatrix As Microsoft.DirectX.Matrix
        Dim tempMatrix As Microsoft.DirectX.Matrix
        ' Managed DirectX uses row vectors, so the factors below apply left to right: the Z
        ' rotation comes first and the scale last. The scale therefore stretches along the axes
        ' after rotation, not along the object's own axes.
        modelMatrix = Matrix.Identity
        tempMatrix = Matrix.Identity

        'ROTATION: Alpha (rotiert um ObjekZ)
        If Not (sngAlpha = 0) Then
            'initialisiere Rotationsmatrix
            tempMatrix = Matrix.Identity
            'rotiere Rotationsmatrix um ZAxe(Default) 
            tempMatrix.RotateZ(sngAlpha / 180 * Math.PI)
            'Multipliziere Modell-Modifikator mit Rotations-Modifikator
            modelMatrix = Matrix.Multiply(modelMatrix, tempMatrix)
        End If

        'ROTATION: Betta (rotiert um ObjekY)
        If Not (sngBetta = 0) Then
            'initialisiere Rotationsmatrix
            tempMatrix = Matrix.Identity
            'rotiere Rotationsmatrix um YAxe
            tempMatrix.RotateY(sngBetta / 180 * Math.PI)
            'Multipliziere Modell-Modifikator mit Rotations-Modifikator
            modelMatrix = Matrix.Multiply(modelMatrix, tempMatrix)
        End If
        'ROTATION: Gamma (rotiert um ObjekX)
        If Not (sngGamma = 0) Then
            'initialisiere Rotationsmatrix
            tempMatrix = Matrix.Identity
            'rotiere Rotationsmatrix um XAxe
            tempMatrix.RotateX(sngGamma / 180 * Math.PI)
            'Multipliziere Modell-Modifikator mit Rotations-Modifikator
            modelMatrix = Matrix.Multiply(modelMatrix, tempMatrix)
        End If

        'ZOOMFAKTOR: 
        If Not (sngZoomfaktorWidth = 1 And sngZoomfaktorHeight = 1) Then
            'initialisiere Zoomfaktormatrix(Scale)
            tempMatrix = Matrix.Identity
            'Ändere Zoomfaktori
            tempMatrix.Scale(sngZoomfaktorWidth, sngZoomfaktorHeight, 1)
            'Multipliziere Modell-Modifikator mit Scale-Modifikator
            modelMatrix = Matrix.Multiply(modelMatrix, tempMatrix)
        End If

        'Hole WORLD-Matrix(bereits verzerrt) und multipliziere mit Modifikationsmatrix

        'Ende Object-Transform inklusive Welt-Modifikator
        '-------------------------------------------------
        Call calcWorldTransform(modelMatrix)
        ' The line reads this world matrix back from the device further down, so it must be set
        ' before the outline is drawn.
        _device.Transform.World = matWorldTransform


        If ReInit = True Then Call InitDX()

        'Fuellen
        If blnFill = True And _posObject(0) = _posObject(nl) Then
            'Nur ganze Polygone / Loops unterstuetzt
            'nl muss minimal 2 betragen
            _device.SetTexture(0, Nothing)
            _device.SetStreamSource(0, vbPolygon, 0)
            _device.VertexFormat = VertexFormats.Position + VertexFormats.Diffuse
            _device.DrawPrimitives(PrimitiveType.TriangleList, 0, nl - 2)
        End If

        'Linie
        If LineWidth > 0 Then
            Dim i As Integer
            ' Z is forced to 0 so the outline lies in the same plane as the fill.
            Dim temppoints(nl) As Microsoft.DirectX.Vector3
            Dim z As Single
            Dim wvp As Microsoft.DirectX.Matrix
            z = 0
            For i = 0 To nl
                temppoints(i).X = _posObject(i).X : temppoints(i).Y = _posObject(i).Y : temppoints(i).Z = z
            Next i

            ' DrawTransform takes the full world-view-projection and draws in screen space, so the
            ' width stays in pixels at any zoom.
            wvp = _device.Transform.World * _device.Transform.View * _device.Transform.Projection

            ' Here the width is in pixels and is not divided by 100, unlike cFlatPolygon and
            ' cCircle.
            lineobj.Width = sngLineWidth
            lineobj.Antialias = cDXCore.LineAntialias

            lineobj.Begin()
            lineobj.DrawTransform(temppoints, wvp, colLine.ToArgb)
            lineobj.End()
        End If


    End Sub


#End Region

#Region " Properties "

    ''' <summary>
    '''  Anzahl der Eckpunkte des Objekts. Besteht ein Polygon ist der erste und der letzte Punkt der selbe
    ''' </summary>
    ''' <value>Anzahl der Eckpunkte als Integer</value>
    ''' <returns>Anzahl der Eckpunkte als Integer</returns>
    Public ReadOnly Property NoPoints() As Integer
        Get
            If _posObject Is Nothing Then Return 0
            Return _posObject.GetUpperBound(0) + 1
        End Get
    End Property


    ''' <summary>
    '''   Positionsname
    ''' </summary>
    ''' <value>Eckpunkt in WeltKoord/100 als Vector3</value>
    ''' <returns>Eckpunkt in WeltKoord als Vector3</returns>
    ''' <remarks>
    '''   Bei GET wird die Position um den Faktor 100 korrigiert.
    '''   Bei SET wird die Position um den Faktor 1/100 korrigiert.
    ''' </remarks>
    Default Public Property Point_Pos_Pixel(ByVal intIndex As Integer) As Microsoft.DirectX.Vector3
        Get
            Dim tempV3 As Microsoft.DirectX.Vector3

            If intIndex < _posObject.GetLowerBound(0) Or intIndex > _posObject.GetUpperBound(0) Then Exit Property
            tempV3 = _posObject(intIndex)
            tempV3.Scale(100)
            Return tempV3
        End Get

        Set(ByVal Value As Microsoft.DirectX.Vector3)
            If intIndex < 0 Then Exit Property
            If _posObject Is Nothing Then ReDim _posObject(0)
            If intIndex > _posObject.GetUpperBound(0) Then ReDim Preserve _posObject(intIndex)
            _posObject(intIndex) = Value
            _posObject(intIndex).Scale(1 / 100)
            ReInit = True
            ' Index 0 also sets Pos_Pixel to the same pixel value.
            If intIndex = 0 Then Pos_Pixel = Value

        End Set
    End Property


    ''' <summary>
    '''   Line Farbe
    ''' </summary>
    ''' <value>Linienfarbe</value>
    ''' <returns>Linienfarbe</returns>
    Public Property LineColor() As Color
        Get
            Return colLine
        End Get
        Set(ByVal Value As Color)
            ' The colour is passed at draw time, so no rebuild is needed.
            colLine = Value
        End Set
    End Property


    ''' <summary>
    '''   Linienbreite in Pixel 
    ''' </summary>
    ''' <value>Linienbreite als Single</value>
    ''' <returns>Linienbreite als Single</returns>
    Public Property LineWidth() As Single
        Get
            Return sngLineWidth
        End Get
        Set(ByVal Value As Single)
            sngLineWidth = Value
        End Set
    End Property


    ''' <summary>
    '''   Zeichentyp
    ''' </summary>
    ''' <value>Zeichentyp als PrimitivType</value>
    ''' <returns>Zeichentyp als PrimitivType</returns>
    Public Property PrimitiveType() As Microsoft.DirectX.Direct3D.PrimitiveType
        Get
            Return udtPrimitiveTyp
        End Get
        Set(ByVal Value As Microsoft.DirectX.Direct3D.PrimitiveType)
            udtPrimitiveTyp = Value
            ReInit = True
        End Set
    End Property


    ''' <summary>
    '''   Rotation um ObjektZ-Achse (ALPHA)
    ''' </summary>
    ''' <value>Rotationswinkel [degree] als Single</value>
    ''' <returns>Rotationswinkel [degree] als Single</returns>
    Public Property Alpha() As Single
        Get
            Return sngAlpha
        End Get
        Set(ByVal Value As Single)
            sngAlpha = Value
        End Set
    End Property


    ''' <summary>
    '''   Rotation um ObjektY-Achse (BETTA)
    ''' </summary>
    ''' <value>Rotationswinkel [degree] als Single</value>
    ''' <returns>Rotationswinkel [degree] als Single</returns>
    Public Property Betta() As Single
        Get
            Return sngBetta
        End Get
        Set(ByVal Value As Single)
            sngBetta = Value
        End Set
    End Property


    ''' <summary>
    '''   Rotation um ObjektX-Achse (GAMMA)
    ''' </summary>
    ''' <value>Rotationswinkel [degree] als Single</value>
    ''' <returns>Rotationswinkel [degree] als Single</returns>
    Public Property Gamma() As Single
        Get
            Return sngGamma
        End Get
        Set(ByVal Value As Single)
            sngGamma = Value
        End Set
    End Property


    ''' <summary>
    '''   Objekt-Zoomfaktor-Breite
    ''' </summary>
    ''' <value>Zoomfaktor als Single</value>
    ''' <returns>Zoomfaktor als Single</returns>
    Public Property ZoomfaktorWidth() As Single
        Get
            Return sngZoomfaktorWidth
        End Get
        Set(ByVal Value As Single)
            sngZoomfaktorWidth = Value
        End Set
    End Property


    ''' <summary>
    '''   Objekt-Zoomfaktor-Hoehe
    ''' </summary>
    ''' <value>Zoomfaktor als Single</value>
    ''' <returns>Zoomfaktor als Single</returns>
    Public Property ZoomfaktorHeight() As Single
        Get
            Return sngZoomfaktorHeight
        End Get
        Set(ByVal Value As Single)
            sngZoomfaktorHeight = Value
        End Set
    End Property


    ''' <summary>
    '''   Fuellung Ja/Nein
    ''' </summary>
    ''' <value>Fuellung Ja/Nein als Boolean</value>
    ''' <returns>Fuellung Ja/Nein als Boolean</returns>
    Public Property Fill() As Boolean
        Get
            Return blnFill
        End Get
        Set(ByVal Value As Boolean)
            blnFill = Value
            ' Fill decides whether InitDX creates the polygon buffer at all.
            ReInit = True
        End Set
    End Property


    ''' <summary>
    '''   Fuellungsfarbe
    ''' </summary>
    ''' <value>Fuellungsfarbe als Color</value>
    ''' <returns>Fuellungsfarbe als Color</returns>
    Public Property FillColor() As Color
        Get
            Return colFill
        End Get
        Set(ByVal Value As Color)
            colFill = Value
            ReInit = True
        End Set
    End Property

#End Region

End Class
End Namespace
