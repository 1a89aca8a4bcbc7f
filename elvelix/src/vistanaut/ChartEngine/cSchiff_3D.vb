' Draws a ship on render layer 4 as one of three loaded 3D models, plus a flat status symbol at
' the same pixel position. The Schifftyp property chooses which model oSchiff3D points to.
' Position converts geographic coordinates to pixels, and a changed reference tile repeats that
' conversion. Course and zoom setters only store values, which On_Render applies before drawing:
' the model's rotation and zoom, the symbol's angle via UpdateSchiff, and a symbol zoom that
' cancels the core zoom. Texture requests from all three models go to one handler that lowers
' opacity per texture name.
Imports Microsoft.DirectX

Namespace vistanaut.ChartEngine

    Public Class cSchiff_3D
        '==========================================
        '=== Konstruktor
        '------------------------------------------
        Public Sub New(ByVal engine As cEngine)
            ' oEngine must be set first because the models, the symbol and the Schifftyp setter
            ' all use it. The handlers are attached last, after posGeo exists for Update_PixelPos.
            oEngine = engine

            ' All three models are loaded up front; the Schifftyp setter only switches oSchiff3D
            ' between them.
            oSchiff3D_S = New c3DObjekt(oEngine.dxCore, New Vector3(0, 0, 0), My.Resources.Schiff_S3D_x, ObjCoordRef.pixWorld)
            oSchiff3D_Sm = New c3DObjekt(oEngine.dxCore, New Vector3(0, 0, 0), My.Resources.Schiff_Sm3D_x, ObjCoordRef.pixWorld)
            oSchiff3D_M = New c3DObjekt(oEngine.dxCore, New Vector3(0, 0, 0), My.Resources.Schiff_M3D_x, ObjCoordRef.pixWorld)

            InitModel(oSchiff3D_M, My.Resources.Schiff_M3D_x)
            InitModel(oSchiff3D_S, My.Resources.Schiff_S3D_x)
            InitModel(oSchiff3D_Sm, My.Resources.Schiff_Sm3D_x)

            InitSymbol()

            posGeo = New elvelix.vistanaut.VistaCore.cGeoPos(0, 0)
            posPix = New elvelix.vistanaut.VistaCore.cPixPos(0, 0)

            ' enSchifftyp starts as none, so this assignment passes the change check and selects
            ' oSchiff3D_M.
            Schifftyp = enumSchifftyp.motor

            AddHandler oEngine.Referenzkachel_Changed, AddressOf On_MapChanged
            AddHandler oEngine.dxCore.dxRender, AddressOf On_Render
        End Sub


        '==========================================
        '=== Private Funktionen
        '------------------------------------------
        Private Sub InitSymbol()

            ' Each status image is made transparent on Magenta and padded by CreateImage. The
            ' symbol takes its size from imgFahrt.
            imgFahrt = CreateImage(TeamKernel.TeamTools.SetTransparency(My.Resources.Schiff_SymbFahrt, 100, Color.Magenta))
            imgAnkern = CreateImage(TeamKernel.TeamTools.SetTransparency(My.Resources.Schiff_SymbAnkern, 100, Color.Magenta))
            imgWarten = CreateImage(TeamKernel.TeamTools.SetTransparency(My.Resources.Schiff_SymbWarten, 100, Color.Magenta))
            imgLiegen = CreateImage(TeamKernel.TeamTools.SetTransparency(My.Resources.Schiff_SymbLiegen, 100, Color.Magenta))
            imgSonstiges = CreateImage(TeamKernel.TeamTools.SetTransparency(My.Resources.Schiff_SymbSonstiges, 100, Color.Magenta))

            ' Unlike the 2D ship symbol, this one uses world-pixel coordinates and is moved to
            ' posPix on each draw.
            oSymbol = New cRectSymbol(oEngine.dxCore, New Vector3(0, 0, 0), ObjCoordRef.pixWorld, New SizeF(imgFahrt.Width, imgFahrt.Height), Color.Black, 1)
            oSymbol.Line = False
            oSymbol.AlphaRotation = ObjAlphaRotation.chartNorth
            oSymbol.GammaRotation = ObjGammaRotation.flatOnChart
            oSymbol.Transparency = ObjTransparency.alphablend
            oSymbol.Culling = ObjCulling.front_and_back

            NautikStatus = enumNautikStatus.fahrt
        End Sub

        Private Sub InitModel(ByRef oModel As c3DObjekt, ByVal bytXFile As Byte())
            With oModel
                .AlphaRotation = ObjAlphaRotation.chartNorth
                .GammaRotation = ObjGammaRotation.verticalToChart
                .Transparency = ObjTransparency.alphablend
                .Culling = ObjCulling.front_only
            End With
        End Sub

        '==========================================
        '=== Private Funktionen
        '------------------------------------------
        Private Function CreateImage(ByVal imgSource As Image) As Image
            ' Pads to sizes from GetNext2erPower and centres the source. For example, a 60-pixel
            ' side on a 64 canvas is offset by (64-60)\2 = 2.
            Dim imgNew As New Bitmap(TeamKernel.TeamTools.GetNext2erPower(imgSource.Width), TeamKernel.TeamTools.GetNext2erPower(imgSource.Height))

            Dim g As Graphics = Graphics.FromImage(imgNew)
            Dim brBgr As New SolidBrush(Color.Transparent)
            g.FillRectangle(brBgr, 0, 0, imgNew.Width, imgNew.Height)
            g.DrawImage(imgSource, (imgNew.Width - imgSource.Width) \ 2, (imgNew.Height - imgSource.Height) \ 2)

            brBgr.Dispose()
            g.Dispose()
            Return imgNew

        End Function


        ''' <summary>
        ''' Sets only the symbol: its rotation is the course converted by Winkel_von_RWK minus 90,
        ''' and its zoom is reset to 1.
        ''' </summary>
        Private Sub UpdateSchiff()
            Dim Alpha As Single = sngKueG  'Winkelverdrehung Norden zu oben mit K
            Alpha = elvelix.vistanaut.VistaCore.cGeoPos.Winkel_von_RWK(Alpha)
            Alpha -= 90 ' Schiff ist um 90° verdreht, da sonst breiter als lang im Originalbild zu sehen

            oSymbol.Alpha = Alpha

            oSymbol.Zoomfaktor = 1
        End Sub


        '==========================================
        '=== Konstanten
        '------------------------------------------
        Private Const cintEbene As Integer = 4

        '==========================================
        '=== Member
        '------------------------------------------
        Private oEngine As cEngine
        ' Geändert 03.02.09
        Private oSchiff3D As c3DObjekt
        ''' <summary>
        ''' These fields are declared WithEvents so that oSchiff3D_On_LoadTexture handles texture
        ''' loads for all three models. oSchiff3D merely points to one of them.
        ''' </summary>
        Private WithEvents oSchiff3D_S As c3DObjekt
        Private WithEvents oSchiff3D_Sm As c3DObjekt
        Private WithEvents oSchiff3D_M As c3DObjekt
        Private posGeo As elvelix.vistanaut.VistaCore.cGeoPos 'Seemannspos in GeoGrad-Koordinaten
        Private posPix As elvelix.vistanaut.VistaCore.cPixPos 'Seemannspos in Pixel-Koordinaten
        ''' <summary>
        ''' The course, stored by KuegG and applied only in On_Render.
        ''' </summary>
        Private sngKueG As Single = 0.0F
        Private sngVueG As Single = 0.0F

        Private blnAktiv As Boolean = True
        Private sngZoomfaktor As Single = 1
        Private sngGroesseFaktor As Single = 1
        ''' <summary>
        ''' Starts at none so the constructor's first Schifftyp assignment selects a model.
        ''' </summary>
        Private enSchifftyp As enumSchifftyp = enumSchifftyp.none
        Private enNautikStatus As enumNautikStatus = enumNautikStatus.none

        ''' <summary>
        ''' Flat status symbol, drawn after the model on every render that gets past the checks.
        ''' </summary>
        Private oSymbol As cRectSymbol

        ''' <summary>
        ''' Texture names that oSchiff3D_On_LoadTexture matches case-insensitively.
        ''' </summary>
        Private Const cstrSegelTextur As String = "Schiff_Textur_Segel"
        Private Const cstrSchiff_Textur_S As String = "Schiff_Textur_S"
        Private Const cstrSchiff_Textur_S2 As String = "Schiff_Textur_S2"
        Private Const cstrSchiff_Textur_Mast As String = "Schiff_Textur_Mast"
        Private Const cstrSchiffTextur_M_V As String = "SchiffTextur_M_V"
        Private Const cstrSchiffTextur_M As String = "SchiffTextur_M"
        Private Const cstrSchiffTextur_M3 As String = "SchiffTextur_M3"
        Private Const cstrSchiffTextur_M2 As String = "SchiffTextur_M2"

        Private imgAnkern As Image
        Private imgFahrt As Image
        Private imgLiegen As Image
        Private imgWarten As Image
        Private imgSonstiges As Image


        '==========================================
        '=== Public Funktionen
        '------------------------------------------
        Public Property Aktiv() As Boolean
            Get
                Return blnAktiv
            End Get
            Set(ByVal value As Boolean)
                blnAktiv = value
                oEngine.setUpdateFlag()
            End Set
        End Property

        ''' <summary>
        ''' Only stores the value; the model and the symbol pick it up in the next On_Render.
        ''' </summary>
        Public WriteOnly Property KuegG() As Single
            Set(ByVal value As Single)
                sngKueG = value

                oEngine.setUpdateFlag()
            End Set
        End Property

        ''' <summary>
        ''' On_Render multiplies this value by GroesseFaktor to get the model's zoom; for example,
        ''' 0.5 and 4 give 2.
        ''' </summary>
        Public Property Zoomfaktor() As Single
            Get
                Return sngZoomfaktor
            End Get
            Set(ByVal value As Single)
                sngZoomfaktor = value

                oEngine.setUpdateFlag()
            End Set
        End Property

        Public Property GroesseFaktor() As Single
            Get
                Return sngGroesseFaktor
            End Get
            Set(ByVal value As Single)
                sngGroesseFaktor = value

                oEngine.setUpdateFlag()
            End Set
        End Property

        Public Property Schifftyp() As enumSchifftyp
            Get
                Return enSchifftyp
            End Get
            Set(ByVal value As enumSchifftyp)
                ' Reselects the model only when the value changes, but the update flag is set in
                ' every case. The value none leaves oSchiff3D as Nothing, which On_Render checks
                ' before touching the model.
                If enSchifftyp <> value Then
                    enSchifftyp = value

                    Select Case enSchifftyp
                        Case enumSchifftyp.segel
                            oSchiff3D = oSchiff3D_S
                        Case enumSchifftyp.motor
                            oSchiff3D = oSchiff3D_M
                        Case enumSchifftyp.segel_motor
                            oSchiff3D = oSchiff3D_Sm
                        Case enumSchifftyp.none
                            oSchiff3D = Nothing
                    End Select
                End If

                oEngine.setUpdateFlag()
            End Set
        End Property

        ''' <summary>
        ''' Only stores the value; the setter does not change the symbol's picture.
        ''' </summary>
        Public Property NautikStatus() As enumNautikStatus
            Get
                Return enNautikStatus
            End Get
            Set(ByVal value As enumNautikStatus)
                enNautikStatus = value
            End Set
        End Property

        Public Property Position() As elvelix.vistanaut.VistaCore.cGeoPos
            Get
                Return posGeo
            End Get
            Set(ByVal value As elvelix.vistanaut.VistaCore.cGeoPos)

                ' Copies the coordinates into this instance's own posGeo. The getter hands that
                ' instance out, so changing it directly does not refresh posPix.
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
            ' The cached pixel position used by both the model and the symbol in On_Render.
            posPix = oEngine.mapPix_Geo(posGeo)
        End Sub

        Private Sub On_MapChanged(ByVal sender As Object)
            Update_PixelPos()
        End Sub

        ''' <summary>
        ''' Draws only on layer 4, while active and when the position lies in the map. The model is
        ''' drawn first, then the symbol at the same pixel position.
        ''' </summary>
        Private Sub On_Render(ByVal sender As Object, ByVal intEbene As Integer)
            If intEbene <> cintEbene Then Exit Sub
            If blnAktiv = False Then Exit Sub
            If oEngine.isPositioninMap(posGeo) = False Then Exit Sub

            Dim Alpha As Single = sngKueG
            Alpha = elvelix.vistanaut.VistaCore.cGeoPos.Winkel_von_RWK(Alpha)
            Alpha -= 90

            ' The model's Betta receives the course value as stored, while the symbol's angle is
            ' derived in UpdateSchiff.
            Alpha = sngKueG

            If oSchiff3D IsNot Nothing Then
                oSchiff3D.Betta = Alpha
                oSchiff3D.Zoomfaktor = sngZoomfaktor * sngGroesseFaktor
            End If


            ' UpdateSchiff sets the symbol's zoom to 1, and the later assignment in this method
            ' replaces it with 1 divided by the core zoom. For example, a core zoom of 4 gives
            ' 0.25. Only the rotation from UpdateSchiff survives.
            UpdateSchiff()


            If oSchiff3D IsNot Nothing Then
                oSchiff3D.Pos_Pixel = New Vector3(posPix.x, posPix.y, 0)
                oSchiff3D.Draw()
            End If

            '*** 1.Versuch Scalierung Flag ***
            'Muss bei 3DSTudio so gelöst werden, dass das Objekt nicht vergrößert 
            'wird, sondern statt dessen vor dem Rendern die Skalierung in dxView wieder
            'zurückgenommen wird. In den anderen Symbolen verlass ich mich auf Autoscale,
            'was bei großen Bildern Probleme macht, daher lasse ich das alte Konzept vorrübergehend
            'bestehend
            oSymbol.Zoomfaktor = 1 / oEngine.dxCore.Zoomfaktor
            oSymbol.Pos_Pixel = New Vector3(posPix.x, posPix.y, 0)
            oSymbol.Draw()

        End Sub

        ''' <summary>
        ''' One handler serves all three models and replaces each known texture with an
        ''' opacity-adjusted copy. cstrSegelTextur gets 80, the cstrSchiff_Textur_* names get 56 and
        ''' the cstrSchiffTextur_M* names get 66. Other names keep the image as loaded.
        ''' </summary>
        Private Sub oSchiff3D_On_LoadTexture(ByRef img As System.Drawing.Image, ByVal strTextureName As String, ByVal intNr As Integer) Handles oSchiff3D_S.On_LoadTexture, oSchiff3D_Sm.On_LoadTexture, oSchiff3D_M.On_LoadTexture
            Select Case strTextureName.ToUpper()
                Case cstrSegelTextur.ToUpper
                    img = cChartObject.CreateImageOpacity(img, 80)
                Case cstrSchiff_Textur_S.ToUpper
                    img = cChartObject.CreateImageOpacity(img, 56)
                Case cstrSchiff_Textur_S2.ToUpper
                    img = cChartObject.CreateImageOpacity(img, 56)
                Case cstrSchiff_Textur_Mast.ToUpper
                    img = cChartObject.CreateImageOpacity(img, 56)
                Case cstrSchiffTextur_M_V.ToUpper
                    img = cChartObject.CreateImageOpacity(img, 66)
                Case cstrSchiffTextur_M.ToUpper
                    img = cChartObject.CreateImageOpacity(img, 66)
                Case cstrSchiffTextur_M3.ToUpper
                    img = cChartObject.CreateImageOpacity(img, 66)
                Case cstrSchiffTextur_M2.ToUpper
                    img = cChartObject.CreateImageOpacity(img, 66)

            End Select
        End Sub


    End Class

End Namespace
