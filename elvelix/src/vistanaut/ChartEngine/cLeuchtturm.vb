' Places a 3D model on the chart at a geographic position and draws it on render layer 3, with a
' texture painted from a list of coloured angular sectors. The constructor stores the engine and
' the sectors, then Init builds the texture bitmap and creates the model. After that, the
' constructor hooks two engine events: a changed reference tile recomputes the cached pixel
' position, and each render call places and draws the model. Setting Position converts it to
' pixels at once and sets the engine's update flag. The model requests its textures by name
' through its load event, which hands back the generated bitmaps.
Imports Microsoft.DirectX

Namespace vistanaut.ChartEngine

    Public Class cLeuchtturm

        '==========================================
        '=== Konstanten
        '------------------------------------------
        Private Const cintEbene As Integer = 3
        ''' <summary>
        ''' Drawing is skipped once the chart's current scale (MasstabAktuell) reaches this value,
        ''' so at 1000 or more the model is hidden.
        ''' </summary>
        Private Const cintMassstabMax As Integer = 1000
        ''' <summary>
        ''' On_Render uses this value negated as the model's Z coordinate, so the model sits at Z =
        ''' -50 rather than on the chart plane.
        ''' </summary>
        Private Const cHeightFlagTotal_Pixel As Single = 50
        Private Const csngBereichTop As Single = 0
        Private Const cintColorAlpha As Integer = 100


        '==========================================
        '=== Member
        '------------------------------------------

        Private WithEvents oModel As c3DObjekt = Nothing
        ''' <summary>
        ''' CreateTextur builds this bitmap and Init takes both textures from it. CreateTextur
        ''' disposes the previous bitmap before replacing it.
        ''' </summary>
        Private img As Bitmap
        Private aoBereiche() As cBereich
        'Turmtexturen
        Private Const cstrTurmTextur As String = "turmTextur_o"
        Private Const cstrTurmTextur_Transp As String = "turmTextur_o_tr"
        Private imgTurmTextur As Image
        Private imgTurmTextur_Transp As Image
        ''' <summary>
        ''' This colour fills the texture background and is also the colour passed to
        ''' SetTransparency.
        ''' </summary>
        Private colTransparent As Color = Color.FromArgb(192, 192, 192)


        Private oEngine As cEngine

        Private posGeo As elvelix.vistanaut.VistaCore.cGeoPos 'Position in GeoGrad-Koordinaten
        Private posPix As elvelix.vistanaut.VistaCore.cPixPos 'Position in Pixel-Koordinaten

        '==========================================
        '=== Konstruktor
        '------------------------------------------
        Public Sub New(ByVal engine As cEngine, ByVal aBereicheInit() As cBereich)
            oEngine = engine
            aoBereiche = aBereicheInit
            Init()
            posGeo = New elvelix.vistanaut.VistaCore.cGeoPos(0, 0)
            posPix = New elvelix.vistanaut.VistaCore.cPixPos(0, 0)
            AddHandler oEngine.Referenzkachel_Changed, AddressOf On_MapChanged
            AddHandler oEngine.dxCore.dxRender, AddressOf On_Render
        End Sub

        ''' <summary>
        ''' Does the same setup as the other constructor, then places the model at geoPos through
        ''' Position. Position copies the coordinates and computes the pixel position.
        ''' </summary>
        Public Sub New(ByVal engine As cEngine, geoPos As elvelix.vistanaut.VistaCore.cGeoPos, ByVal aBereicheInit() As cBereich)
            oEngine = engine
            aoBereiche = aBereicheInit
            Init()
            posGeo = New elvelix.vistanaut.VistaCore.cGeoPos(0, 0)
            posPix = New elvelix.vistanaut.VistaCore.cPixPos(0, 0)
            AddHandler oEngine.Referenzkachel_Changed, AddressOf On_MapChanged
            AddHandler oEngine.dxCore.dxRender, AddressOf On_Render

            Position = geoPos
        End Sub

        ''' <summary>
        ''' Runs only while oModel is Nothing. Both textures come from the bitmap that CreateTextur
        ''' fills from aoBereiche, so aoBereiche must be assigned before this call, as both
        ''' constructors do.
        ''' </summary>
        Private Sub Init()
            If oModel Is Nothing Then
                imgTurmTextur = CType(CreateTextur(), Bitmap)
                imgTurmTextur_Transp = TeamKernel.TeamTools.SetTransparency(img, 30, colTransparent)

                oModel = New c3DObjekt(oEngine.dxCore, New Vector3(0, 0, 0), My.Resources.turm3D_x, ObjCoordRef.pixWorld)
                oModel.AlphaRotation = ObjAlphaRotation.chartNorth
                oModel.GammaRotation = ObjGammaRotation.verticalToChart
                oModel.Transparency = ObjTransparency.alphablend

            End If
        End Sub

        '==========================================
        '=== Public Funktionen
        '------------------------------------------

        Public Property Position() As elvelix.vistanaut.VistaCore.cGeoPos
            Get
                Return posGeo
            End Get
            Set(ByVal value As elvelix.vistanaut.VistaCore.cGeoPos)

                ' Copies the coordinates into this instance's own posGeo rather than keeping the
                ' caller's object. The getter hands that same instance out, so changing it
                ' directly does not refresh posPix.
                posGeo.x = value.x
                posGeo.y = value.y

                Update_PixelPos()

                oEngine.setUpdateFlag()

            End Set
        End Property
        '==========================================
        '=== Private Funktionen
        '------------------------------------------
        Private Sub Update_PixelPos()
            ' On_Render draws at this cached pixel position. It is refreshed on every Position
            ' change and whenever the engine reports a changed reference tile.
            posPix = oEngine.mapPix_Geo(posGeo)
        End Sub

        Private Sub On_MapChanged(ByVal sender As Object)
            Update_PixelPos()
        End Sub

        ''' <summary>
        ''' Draws only on layer 3, and only when the position lies in the map and the scale is below
        ''' cintMassstabMax.
        ''' </summary>
        Private Sub On_Render(ByVal sender As Object, ByVal intEbene As Integer)
            If intEbene <> cintEbene Then Exit Sub
            If oEngine.isPositioninMap(posGeo) = False Then Exit Sub
            If oEngine.PosKarten.MasstabAktuell >= cintMassstabMax Then Exit Sub

            Dim PositionZ As Single
            PositionZ = -cHeightFlagTotal_Pixel

            oModel.Pos_Pixel = New Vector3(posPix.x, posPix.y, PositionZ)

            oModel.Draw()

        End Sub

        ''' <summary>
        ''' Paints a 128x128 texture. The whole area is first filled with colTransparent, then each
        ''' sector becomes a vertical band whose x range maps 0..360 degrees onto 0..128 pixels.
        ''' </summary>
        Private Function CreateTextur() As Image
            If Not img Is Nothing Then
                img.Dispose()
            End If

            img = New Bitmap(128, 128)

            Dim g As Graphics = Graphics.FromImage(img)
            Dim bru As New SolidBrush(colTransparent)
            Dim rect As RectangleF = New RectangleF(0, 0, img.Width, img.Height)
            Dim fStart As Single
            Dim fBreite As Single

            g.FillRectangle(bru, rect)

            For i As Integer = 0 To aoBereiche.GetUpperBound(0)
                With aoBereiche(i)
                    ' Example: a sector from 300 to 30 degrees is stored as 300 to 390. That gives
                    ' fStart = 128/360*300 ≈ 106.7 and fBreite = 128/360*90 = 32. The band ends at
                    ' 138.7, so the wrap step below also fills -21.3 to 10.7, which is 0 to 10.7
                    ' on the texture.
                    fStart = img.Width / 360 * .Phi_von
                    fBreite = img.Width / 360 * (.Phi_bis - .Phi_von)
                End With
                rect = New RectangleF(fStart, 0, fBreite, img.Height)
                bru.Color = aoBereiche(i).Color
                g.FillRectangle(bru, rect)
                ' The part of a sector beyond 360 degrees continues at the left edge.
                If fStart + fBreite > img.Width Then
                    rect.Offset(-img.Width, 0)
                    g.FillRectangle(bru, rect)
                End If
            Next

            bru.Dispose()
            g.Dispose()

            Return img
        End Function

        ''' <summary>
        ''' Answers the model's texture requests by name, compared case-insensitively. Names other
        ''' than the two constants leave img as passed in.
        ''' </summary>
        Private Sub oModel_On_LoadTexture(ByRef img As System.Drawing.Image, ByVal strTextureName As String, ByVal intNr As Integer) Handles oModel.On_LoadTexture
            Select Case strTextureName.ToUpper()
                Case cstrTurmTextur.ToUpper
                    img = imgTurmTextur
                Case cstrTurmTextur_Transp.ToUpper
                    img = imgTurmTextur_Transp
            End Select
        End Sub
#Region "Bereich"
        ''' <summary>
        ''' One angular sector with its colour, read by CreateTextur.
        ''' </summary>
        Public Class cBereich
            Private dblPhi_von As Double
            Private dblPhi_bis As Double
            Private col As Color
            Public Sub New(ByVal dblPhi_von_Init As Double, ByVal dblPhi_bis_Init As Double, ByVal col_Init As Color)
                dblPhi_von = dblPhi_von_Init

                dblPhi_bis = dblPhi_bis_Init
                ' Keeps Phi_bis at or above Phi_von so a sector across north gets a positive
                ' width; for example, 300 to 30 becomes 300 to 390. Equal angles give a zero-width
                ' band.
                If dblPhi_von > dblPhi_bis Then
                    dblPhi_bis += 360
                End If
                col = col_Init
            End Sub

            Public ReadOnly Property Phi_von As Double
                Get
                    Return dblPhi_von
                End Get
            End Property
            Public ReadOnly Property Phi_bis As Double
                Get
                    Return dblPhi_bis
                End Get
            End Property
            Public ReadOnly Property Color As Color
                Get
                    Return col
                End Get
            End Property
        End Class
#End Region
    End Class
End Namespace
