Imports Microsoft.DirectX.Direct3D
Imports Microsoft.DirectX
Imports System.Drawing
Imports elvelix.jalsatra.VistaCore

Namespace jalsatra.ChartEngine
''' <summary>
'''   2D-Objekt als Polygon
''' </summary>
''' <remarks>
'''   Hauptunterschied zu c2DObject:
'''   Setzt sich aus mehreren 2D-Lines (Rechtecken) zusammen.
'''   
'''   Doppelt dargestellt werden die Punkte NICHT mehr. Siehe c2DObject
'''   
'''   So lassen sich sehr einfach breite Linienzuege zeichnen
''' </remarks>
Public NotInheritable Class cFlatPolygon
    Inherits cPrimObject

    ''' <summary>
    ''' Unit rectangle shared by every segment: x runs 0 to 1 and y runs -0.5 to 0.5. Scaling by
    ''' length and width, rotating and moving it to a start point turns it into one segment.
    ''' </summary>
    Private vbRect As VertexBuffer   '1 Rechteck

    Private _posObject() As Microsoft.DirectX.Vector3
    Private colLine As Color

    Private sngLineWidth As Single
    Private blnLinewidth_Anpassen As Boolean


#Region " CPrimObject ueberlagerte Methoden "

    ''' <summary>Konstruktor: ohne Punkte, schwarze Linie (1 Pixel)</summary>
    Public Sub New(ByVal oDXCore As cDXCore, ByVal pos_Pix As Microsoft.DirectX.Vector3, ByVal enCoordRef As ObjCoordRef)
        MyBase.New(oDXCore, pos_Pix, enCoordRef)
        colLine = Color.Black
        sngLineWidth = 1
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
        ' The device is fetched again because the reset may have replaced it. The buffer is in
        ' Pool.Default and has to be rebuilt on the current device.
        _device = _dxCore.Device
        Call DisposeDX()
        Call InitDX()
    End Sub


    ''' <summary>
    '''   Buffer laden
    ''' </summary>
    ''' <remarks></remarks>
    Protected Overrides Sub InitDX()
        If Not vbRect Is Nothing AndAlso Not vbRect.Disposed Then vbRect.Dispose()

        Dim usageflag As Usage
        Dim poolFlags As Pool
        Dim Fvf As VertexFormats
        Dim vCoord() As CustomVertex.PositionColored
        Dim x1, y1, x2, y2 As Single
        Dim z As Single
        Dim i As Integer

        ''Vertexbuffer aus Rechteck erzeugen
        usageflag = Usage.WriteOnly
        poolFlags = Pool.Default
        Fvf = VertexFormats.Position + VertexFormats.Diffuse
        ' Six vertices make two triangles. The line colour is written into the vertices, so a new
        ' colour needs a rebuild.
        vbRect = New VertexBuffer(GetType(CustomVertex.PositionColored), 6, _device, usageflag, Fvf, poolFlags)
        vCoord = vbRect.Lock(0, LockFlags.None)

        z = 0
        ' y is centred on 0 so the width grows equally on both sides of the segment axis. x starts
        ' at 0 so the segment's origin is its start point.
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

        vbRect.Unlock()

        ' Cleared so Draw does not rebuild again until a setter marks the object.
        ReInit = False
    End Sub


    ''' <summary>
    '''   Buffer loeschen
    ''' </summary>
    ''' <remarks></remarks>
    Protected Overrides Sub DisposeDX()
        If Not vbRect Is Nothing Then
            If Not vbRect.Disposed Then vbRect.Dispose()
            vbRect = Nothing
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

#Region " Properties "

    ''' <summary>
    '''  Anzahl der Eckpunkte des Objekts
    ''' </summary>
    ''' <value>Anzahl der Eckpunkte als Integer</value>
    ''' <returns>Anzahl der Eckpunkte als Integer</returns>
    Public Property NoPoints() As Integer
        Get
            If _posObject Is Nothing Then Return 0
            Dim N As Integer = _posObject.GetUpperBound(0)
            Return N + 1
        End Get
        Set(ByVal Value As Integer)
            ' Setting 0 keeps one zero point, so NoPoints then reads 1.
            If Value = 0 Then
                ReDim _posObject(0)
            Else
                ' Preserve keeps existing points when the list grows or is cut. New slots are zero
                ' vectors.
                ReDim Preserve _posObject(Value - 1)
            End If
        End Set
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

            ' An index outside the list returns the default zero vector.
            If intIndex < _posObject.GetLowerBound(0) Or intIndex > _posObject.GetUpperBound(0) Then Exit Property
            tempV3 = _posObject(intIndex)
            ' Points are stored at 1/100 of the pixel value. For example, a stored (1.5, 2, 0) is
            ' returned as (150, 200, 0).
            tempV3.Scale(100)
            Return tempV3
        End Get

        Set(ByVal Value As Microsoft.DirectX.Vector3)
            If intIndex < 0 Then Exit Property
            If _posObject Is Nothing Then ReDim _posObject(0)
            ' Setting past the end grows the list, so points can be appended by index. Any skipped
            ' slots stay at zero.
            If intIndex > _posObject.GetUpperBound(0) Then ReDim Preserve _posObject(intIndex)
            _posObject(intIndex) = Value
            _posObject(intIndex).Scale(1 / 100)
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
            colLine = Value
            ReInit = True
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
            ReInit = True
        End Set
    End Property


    ''' <summary>
    '''    Linienbreite C.O.: Background / Rotation / Zoomfaktor
    ''' </summary>
    Public Property Linewidth_Anpassen() As Boolean
        Get
            Return blnLinewidth_Anpassen
        End Get
        Set(ByVal Value As Boolean)
            blnLinewidth_Anpassen = Value
        End Set
    End Property

#End Region

#Region " Methoden "

    ''' <summary>
    '''   Zeichnet das Objekt
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub Draw()
        If Visible = False Then Exit Sub
        If ReInit = True Then Call InitDX()

        Dim overalDirection As cPixPos
        Dim i As Integer
        Dim nl As Integer     'Anzahl Eckpunkte

        ' nl is the upper bound, so it equals the number of segments. With fewer than two points
        ' nothing is drawn.
        If _posObject Is Nothing Then Exit Sub
        nl = _posObject.GetUpperBound(0)   'Anzahl Eckpunkte
        If nl < 1 Then
            Exit Sub
        End If

        Call initDraw()
        ' Identity model matrix: each segment builds its own model transform and combines it with
        ' this world matrix below.
        Call calcWorldTransform(Microsoft.DirectX.Matrix.Identity)
        'Aufzeichnung der Welt-Matrix (bereits verzerrt)
        Dim matLineWorld As Microsoft.DirectX.Matrix = matWorldTransform


        Dim sngLength As Single
        Dim matRot As Microsoft.DirectX.Matrix = Matrix.Identity
        Dim matMDL As Microsoft.DirectX.Matrix = Matrix.Identity
        Dim matTrans As Microsoft.DirectX.Matrix
        Dim sngBeta As Single

        Dim sngLineWidth As Single
        Dim sngSinAlpha As Single


        'String-Breite als Kehrwert der Zoomfaktorbestimmen (und nur zeichnen, wenn noch ok)
        sngLineWidth = (Me.sngLineWidth) / 100
        If blnLinewidth_Anpassen = True Then
            sngLineWidth = sngLineWidth / _dxCore.Zoomfaktor
        End If

        '------------------------------------------------------
        'zusaetzliches Zoomobject aus Pitch herausrechnen
        sngSinAlpha = _dxCore.ChartNeigung              'pitch
        ' Tilting the chart shortens widths by cos(pitch), and dividing by it compensates. The 0.1
        ' floor caps the widening at tenfold. For example, pitch 60° gives 0.5 and doubles the
        ' width.
        sngSinAlpha = Math.Cos(sngSinAlpha / 180 * Math.PI)
        If sngSinAlpha < 0.1 Then sngSinAlpha = 0.1
        sngLineWidth = sngLineWidth / sngSinAlpha
        '------------------------------------------------------

        'Buffer setzen
        _device.SetTexture(0, Nothing)
        _device.SetStreamSource(0, vbRect, 0)
        _device.VertexFormat = VertexFormats.Position + VertexFormats.Diffuse

        overalDirection = New cPixPos

        'Jeden einzelnen Punkt nacheinander abfahren...
        For i = 1 To nl
            ' This is the 3D length of the segment. A zero-length segment scales the rectangle to
            ' nothing.
            sngLength = (_posObject(i).X - _posObject(i - 1).X) * (_posObject(i).X - _posObject(i - 1).X) + _
                        (_posObject(i).Y - _posObject(i - 1).Y) * (_posObject(i).Y - _posObject(i - 1).Y) + _
                        (_posObject(i).Z - _posObject(i - 1).Z) * (_posObject(i).Z - _posObject(i - 1).Z)
            sngLength = CType(Math.Sqrt(sngLength), Single)
            matMDL = Matrix.Identity
            matMDL.Scale(New Microsoft.DirectX.Vector3(sngLength, sngLineWidth, 1))

            ' Only x and y enter the direction, so each segment turns in the plane about Z. Winkel
            ' is used as degrees here.
            overalDirection.x = _posObject(i).X - _posObject(i - 1).X : overalDirection.y = _posObject(i).Y - _posObject(i - 1).Y
            sngBeta = overalDirection.Winkel * Math.PI / 180
            matRot = Matrix.Identity
            matRot.RotateZ(sngBeta)
            ' The order is scale, then rotate, then translate, because row-vector matrices apply
            ' left to right. Swapping scale and rotation would stretch the width along the
            ' direction of travel.
            matMDL = Matrix.Multiply(matMDL, matRot)

            matTrans = Matrix.Identity
            matTrans.Translate(_posObject(i - 1))
            matMDL = Matrix.Multiply(matMDL, matTrans)

            'jetzt einschliesslich WeltTransfrom
            matMDL = Matrix.Multiply(matMDL, matLineWorld)

            _device.Transform.World = matMDL
            ' Each segment is its own rectangle, and no joins are drawn between neighbours.
            _device.DrawPrimitives(PrimitiveType.TriangleList, 0, 2)
        Next i
    End Sub

#End Region

End Class
End Namespace
