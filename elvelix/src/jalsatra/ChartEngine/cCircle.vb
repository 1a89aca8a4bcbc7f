Imports Microsoft.DirectX.Direct3D
Imports Microsoft.DirectX
Imports System.Drawing

Imports elvelix.jalsatra.VistaCore

Namespace jalsatra.ChartEngine
''' <summary>
'''   Kreis als 2D-Objekt
''' </summary>
''' <remarks>
''' </remarks>
Public NotInheritable Class cCircle
    Inherits cPrimObject

    ''' <summary>
    ''' Unit rectangle (x 0 to 1, y -0.5 to 0.5). It is drawn 361 times to form the rim.
    ''' </summary>
    Private vbLine As VertexBuffer   '1 Rechteck für Kreislinien
    ''' <summary>
    ''' Centre at index 0, followed by 361 rim points. The first and last rim points are both at
    ''' angle 0, which closes the fan.
    ''' </summary>
    Private vbCircle As VertexBuffer   'Vertex-Buffer für DrawPrimitives (Triangle Fan) ohne Transform

    Private sngRadius As Single = 1
    Private blnLine As Boolean = True
    Private colLine As Color
    Private sngLineWidth As Single = 1
    Private colFill As Color
    Private blnFill As Boolean = False

    'unsortierte Punkte, von denen die ersten 361 Punkte die Kreisebene entsprechend aufspannen und der Radius=1 ist
    Private Shared aCirclePts() As Vector2 = New Vector2(360) {}
    Private Shared blnCirclePts_Initialized As Boolean = False

    '''<summary>Konstruktor für eine nullzentrale 2DEbene im 3D-Raum</summary>
    Public Sub New(ByVal oDXCore As cDXCore, ByVal pos_Pix As Microsoft.DirectX.Vector3, ByVal enCoordRef As ObjCoordRef, ByVal radius_Pix As Single)
        MyBase.New(oDXCore, pos_Pix, enCoordRef)

        'Default Initialisierung
        colLine = Color.Black
        colFill = Color.DimGray
        sngLineWidth = 1
        ' Set through the property so the radius is stored at 1/100.
        radius_Pixel = radius_Pix

        If Not blnCirclePts_Initialized Then call Init_CirclePts()
        ' Buffers are built here. Later changes rebuild them through ReInit on the next Draw.
        Call InitDX()
    End Sub

    '''<summary>Konstruktor für eine nullzentrale 2DEbene im 3D-Raum</summary>
    Public Sub New(ByVal oDXCore As cDXCore, ByVal pos_Pix As Microsoft.DirectX.Vector3, ByVal enCoordRef As ObjCoordRef, ByVal radius_Pix As Single, ByVal colLine As Color, ByVal lineWidth As Single)
        MyBase.New(oDXCore, pos_Pix, enCoordRef)

        'Default Initialisierung
        radius_Pixel = radius_Pix
        Me.colLine = colLine
        colFill = Color.DimGray
        sngLineWidth = lineWidth

        If Not blnCirclePts_Initialized Then Call Init_CirclePts()
        Call InitDX()

    End Sub


#Region " CPrimObject ueberlagerte Methoden "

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
    '''   Buffer laden
    ''' </summary>
    ''' <remarks></remarks>
    Protected Overrides Sub InitDX()

        Dim usageflag As Usage
        Dim poolFlags As Pool
        Dim Fvf As VertexFormats


        '----------------------------------------------------------
        'Buffer für CircleFill generieren
        'Buffer loeschen
        If Not vbCircle Is Nothing AndAlso Not vbCircle.Disposed Then vbCircle.Dispose()
        If blnFill Then

            Dim vbCircleCoords() As CustomVertex.PositionColored
            Dim xpos, ypos As Single
            Dim z As Single
            Dim i As Integer

            ''Vertexbuffer aus Circle erzeugen
            usageflag = Usage.WriteOnly
            poolFlags = Pool.Default
            Fvf = VertexFormats.Position + VertexFormats.Diffuse
            ' 362 vertices: the centre plus 361 rim points, giving 360 fan triangles.
            vbCircle = New VertexBuffer(GetType(CustomVertex.PositionColored), 362, _device, usageflag, Fvf, poolFlags)
            vbCircleCoords = vbCircle.Lock(0, LockFlags.None)

            'Anlegen Zentrumpunkt am 0-Index: (Spitze)
            z = 0
            '1. Dreieckpunkt (Zentrumpunkt)
            xpos = 0 : ypos = 0
            vbCircleCoords(0).X = xpos : vbCircleCoords(0).Y = ypos : vbCircleCoords(0).Z = z
            vbCircleCoords(0).Color = colFill.ToArgb

            For i = 0 To 360
                xpos = CType(Math.Cos(i / 180 * Math.PI), Single)
                ypos = CType(Math.Sin(i / 180 * Math.PI), Single)

                'Umkehrung möglich, da die x- und y-Koordinatensummen in gleiche richtung steigen,
                'sobald die index-Raumzahl zunimmt
                vbCircleCoords(361 - i).X = xpos : vbCircleCoords(361 - i).Y = ypos : vbCircleCoords(361 - i).Z = z
                vbCircleCoords(361 - i).Color = colFill.ToArgb
            Next i


            vbCircle.Unlock()
            '----------------------------------------------------------
        End If

        '----------------------------------------------------------
        'Buffer für Circleline neu generieren
        'Buffer loeschen
        If Not vbLine Is Nothing AndAlso Not vbLine.Disposed Then vbLine.Dispose()
        If blnLine = True Then
            Dim i As Integer
            Dim vCoord() As CustomVertex.PositionColored
            Dim z, x1, y1, x2, y2 As Single

            ''Vertexbuffer aus Rechteck erzeugen
            usageflag = Usage.WriteOnly
            poolFlags = Pool.Default
            Fvf = VertexFormats.Position + VertexFormats.Diffuse
            vbLine = New VertexBuffer(GetType(CustomVertex.PositionColored), 6, _device, usageflag, Fvf, poolFlags)
            vCoord = vbLine.Lock(0, LockFlags.None)

            z = 0
            x1 = 0 : y1 = -0.5
            x2 = 1 : y2 = 0.5

            '1. Dreieck
            vCoord(0).X = x1 : vCoord(0).Y = y1 : vCoord(0).Z = z
            vCoord(1).X = x1 : vCoord(1).Y = y2 : vCoord(1).Z = z
            vCoord(2).X = x2 : vCoord(2).Y = y2 : vCoord(2).Z = z

            '2. Dreieck
            vCoord(3).X = x2 : vCoord(3).Y = y1 : vCoord(3).Z = z
            vCoord(4).X = x1 : vCoord(4).Y = y1 : vCoord(4).Z = z
            vCoord(5).X = x2 : vCoord(5).Y = y2 : vCoord(5).Z = z
            For i = 0 To 5
                vCoord(i).Color = colLine.ToArgb
            Next i

            vbLine.Unlock()
        End If

        ' Cleared even when neither buffer was built because both Fill and Line are off.
        ReInit = False
    End Sub


    ''' <summary>
    '''   Buffer loeschen
    ''' </summary>
    ''' <remarks></remarks>
    Protected Overrides Sub DisposeDX()
        If Not vbCircle Is Nothing Then
            If Not vbCircle.Disposed Then vbCircle.Dispose()
            vbCircle = Nothing
        End If

        If Not vbLine Is Nothing Then
            If Not vbLine.Disposed Then vbLine.Dispose()
            vbLine = Nothing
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
    '''   Creates 361 confounded positions around the origin on the 2Dplane.
    ''' </summary>
    ''' <remarks>
    '''   Must be called once bevor init. one or more cCircle objects.
    ''' </remarks>
    private shared Sub Init_CirclePts()
        Dim i As Integer
        Dim step_akt As Single
        step_akt = 2 * Math.PI / 360
        For i = 0 To 359
            aCirclePts(i).X = CType(Math.Cos(i * step_akt), Single)
            aCirclePts(i).Y = CType(Math.Sin(i * step_akt), Single)
        Next i
        aCirclePts(360).X = aCirclePts(0).X
        aCirclePts(360).Y = aCirclePts(0).Y

        blnCirclePts_Initialized = True
    End Sub


    ''' <summary>
    '''   Zeichnet das Objekt
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub Draw()
        If Visible = False Then Exit Sub

        Call initDraw()
        ' Any rebuild runs before the buffers are bound below.
        If ReInit = True Then Call InitDX()

        'Fuellen
        If blnFill Then
            Dim matCircle As Microsoft.DirectX.Matrix = Matrix.Identity
            ' The unit fan is scaled by the radius. For example, radius_Pixel 250 is stored as 2.5
            ' and gives a circle 2.5 world units across its radius.
            matCircle.Scale(sngRadius, sngRadius, 1)
            Call calcWorldTransform(matCircle)
            _device.Transform.World = matWorldTransform

            _device.SetTexture(0, Nothing)
            _device.SetStreamSource(0, vbCircle, 0)
            _device.VertexFormat = VertexFormats.Position + VertexFormats.Diffuse
            ' Draws 360 triangles from 362 vertices.
            _device.DrawPrimitives(PrimitiveType.TriangleFan, 0, 360)
        End If

        'Kreislinie aus 361 Rechtecken
        If blnLine Then
            ' Identity model matrix, so the fill's radius scale does not reach the rim. Each
            ' segment carries the radius in its own matrix.
            Call calcWorldTransform(Matrix.Identity)

            Dim i As Integer
            Dim sngSegLength As Single
            Dim matMDL, matRot, matScale, matSeg, matTrans As Microsoft.DirectX.Matrix
            'Aufzeichnung der Welt-Matrix (bereits verzerrt)
            Dim matLineWorld As Microsoft.DirectX.Matrix = matWorldTransform
            matSeg = Matrix.Identity
            Dim sngStep, sngSinAlpha, sngRot90 As Single

            'Linienbreite als Kehrwert des Zoomfaktors bestimmen
            Dim sngWidth As Single = Me.sngLineWidth / 100
            ' Unlike cFlatPolygon, the width is always divided by the zoom. For example, width 2
            ' at Zoomfaktor 4 becomes 0.005.
            sngWidth = sngWidth / _dxCore.Zoomfaktor

            '------------------------------------------------------
            'zusaetzliches Zoomobject aus Pitch herausrechnen
            sngSinAlpha = _dxCore.ChartNeigung              'pitch
            sngSinAlpha = Math.Cos(sngSinAlpha / 180 * Math.PI)
            If sngSinAlpha < 0.1 Then sngSinAlpha = 0.1
            sngWidth = sngWidth / sngSinAlpha
            '------------------------------------------------------

            'Laenge eines Segments (1 Grad Bogen)
            sngSegLength = Math.PI / 180
            ' Arc length of 1°. For example, radius 2.5 gives about 0.0436.
            sngSegLength = sngSegLength * sngRadius

            matScale = Matrix.Identity
            Dim vTrans As Microsoft.DirectX.Vector3
            matScale.Scale(New Microsoft.DirectX.Vector3(sngSegLength, sngWidth, 1))

            'Segment senkrecht stellen
            sngRot90 = Math.PI / 2
            matRot = Matrix.Identity
            matRot.RotateZ(sngRot90)
            ' After the 90° turn the segment's length runs along Y, tangent to the rim at angle 0,
            ' and its width along X. The width sits centred across the rim.
            matSeg = Matrix.Multiply(matScale, matRot)

            'Segment auf den Radius verschieben
            vTrans = New Microsoft.DirectX.Vector3
            vTrans.X = sngRadius
            vTrans.Y = 0
            vTrans.Z = 0
            matTrans = Matrix.Identity
            matTrans.Translate(vTrans)
            ' Translating after the turn puts the segment's start on the rim at (radius, 0).
            matSeg = Matrix.Multiply(matSeg, matTrans)

            'Drehung um 1 Grad je Segment
            sngStep = Math.PI / 180
            matRot = Matrix.Identity
            ' This is multiplied onto the already placed segment, so each step swings it 1° around
            ' the centre, not around its own start.
            matRot.RotateZ(sngStep)

            'Buffer setzen
            _device.SetTexture(0, Nothing)
            _device.SetStreamSource(0, vbLine, 0)
            _device.VertexFormat = VertexFormats.Position + VertexFormats.Diffuse

            ' i runs from 0 to 360, so 361 segments are drawn and the one at 360° lies on the
            ' first.
            For i = 0 To 360
                'jetzt einschliesslich WeltTransfrom
                matMDL = Matrix.Multiply(matSeg, matLineWorld)
                _device.Transform.World = matMDL
                _device.DrawPrimitives(PrimitiveType.TriangleList, 0, 2)
                ' The rotation accumulates, so each pass moves the segment one more degree.
                ' Rounding builds up over the 360 products.
                matSeg = Matrix.Multiply(matSeg, matRot)
            Next i
        End If
    End Sub

#End Region

#Region " Properties "

    ''' <summary>
    '''   Radius in Pixel
    ''' </summary>
    ''' <value>Radius als Single</value>
    ''' <returns>Radius als Single</returns>
    '''<remarks>
    '''   Bei GET wird der Radius um den Faktor 100 korrigiert.
    '''   Bei SET wird der Radius um den Faktor 1/100 korrigiert.
    '''</remarks>
    Public Property radius_Pixel() As Single
        Get
            Dim tempsng As Single
            tempsng = sngRadius
            tempsng *= 100
            Return tempsng
        End Get
        Set(ByVal Value As Single)
            sngRadius = Value
            ' Stored at 1/100. For example, 150 px is held as 1.5.
            sngRadius /= 100
        End Set
    End Property


    ''' <summary>
    '''   Linie Ja/Nein
    ''' </summary>
    ''' <value>Linie Ja/Nein als Boolean</value>
    ''' <returns>Linie Ja/Nein als Boolean</returns>
    Public Property Line() As Boolean
        Get
            Return blnLine
        End Get
        Set(ByVal Value As Boolean)
            ' Only switching the line on requests a rebuild. Switching it off leaves the old
            ' buffer in place, and Draw no longer uses it.
            If Value = True And Value <> blnLine Then
                blnLine = Value
                ReInit = True
            End If
            blnLine = Value
        End Set
    End Property


    ''' <summary>
    '''   LineColor
    ''' </summary>
    ''' <value>Linienfarbe</value>
    ''' <returns>Linienfarbe</returns>
    Public Property LineColor() As Color
        Get
            Return colLine
        End Get
        Set(ByVal Value As Color)
            colLine = Value
            If blnLine Then
                ReInit = True
            End If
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
            ' The width is applied at draw time, so no rebuild is needed.
            sngLineWidth = Value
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
        Set(ByVal value As Boolean)
            ' Only switching the fill on requests a rebuild. Switching it off just stops Draw from
            ' using the fan.
            If value And value <> blnFill Then ReInit = True
            blnFill = value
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
            ' The colour is written into the fan. While fill is off no rebuild is requested,
            ' because turning fill on rebuilds the fan anyway.
            If blnFill Then
                ReInit = True
            End If
        End Set
    End Property

#End Region

End Class
End Namespace
