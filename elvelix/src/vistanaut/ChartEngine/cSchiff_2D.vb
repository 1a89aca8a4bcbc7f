' Draws a flat, rotated ship image on render layer 1 through a screen-space rectangle symbol. The
' constructor hooks engine events, configures the symbol and prepares two images padded by
' CreateImage. UpdateSchiff turns the course and the two zoom factors into the symbol's angle and
' zoom. It runs whenever one of those values or the map changes. On_Render loads the image for the
' current ship type into the symbol when it differs from the one already loaded, then draws it.
Imports Microsoft.DirectX

Namespace vistanaut.ChartEngine

    Public Class cSchiff_2D
        '==========================================
        '=== Konstanten
        '------------------------------------------
        Private Const cintEbene As Integer = 1

        '==========================================
        '=== Konstanten
        '------------------------------------------
        Private Const csngLen_Voraus_Pix As Single = 512 'Pixel
        Private Const csngLen_Quer_Pix As Single = 340 'Pixel

        '==========================================
        '=== Member
        '------------------------------------------
        Private oEngine As cEngine

        Private oSymbol As cRectSymbol

        Private blnAktiv As Boolean = True
        Private sngKueG As Single = 0.0F
        Private enSchifftyp As enumSchifftyp = enumSchifftyp.segel
        ''' <summary>
        ''' Records which type's image is currently in oSymbol. Starting at none forces a load on
        ''' the first active draw.
        ''' </summary>
        Private enLoadedSchifftyp As enumSchifftyp = enumSchifftyp.none
        Private sngZoomfaktor As Single = 1
        Private sngGroesseFaktor As Single = 1

        Private imgSchiff_s As Image
        Private imgSchiff_m As Image


        '==========================================
        '=== Konstruktor
        '------------------------------------------
        Public Sub New(ByVal engine As cEngine)
            oEngine = engine
            AddHandler oEngine.Referenzkachel_Changed, AddressOf On_MapChanged
            AddHandler oEngine.dxCore.dxRender, AddressOf On_Render

            oSymbol = New cRectSymbol(oEngine.dxCore, New Vector3(0, 0, 0), ObjCoordRef.pixScreen, New SizeF(100, 100), Color.Black, 1)
            oSymbol.Line = False
            oSymbol.AlphaRotation = ObjAlphaRotation.chartNorth
            oSymbol.GammaRotation = ObjGammaRotation.flatOnChart
            oSymbol.Transparency = ObjTransparency.alphablend
            oSymbol.Culling = ObjCulling.front_and_back


            'Grafik-Init
            imgSchiff_s = CreateImage(TeamKernel.TeamTools.SetTransparency(My.Resources.Schiff_S_Bild, 100, Color.Magenta))
            imgSchiff_m = CreateImage(TeamKernel.TeamTools.SetTransparency(My.Resources.Schiff_M_Bild, 100, Color.Magenta))

            UpdateSchiff()

        End Sub

        '==========================================
        '=== Public Funktionen
        '------------------------------------------
        Private Function CreateImage(ByVal imgSource As Image) As Image
            ' Canvas sides come from GetNext2erPower, and the source is centred with integer
            ' division. For example, a width of 100 on a 128 canvas starts at (128-100)\2 = 14,
            ' and the transparent fill leaves the border clear.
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
        ''' Returns the unpadded resource, not the prepared imgSchiff_m.
        ''' </summary>
        Public ReadOnly Property BildSchiff_motor As Image
            Get
                Return My.Resources.Schiff_M_Bild
            End Get
        End Property

        Public ReadOnly Property BildSchiff_segel As Image
            Get
                Return My.Resources.Schiff_S_Bild
            End Get
        End Property

        ''' <summary>
        ''' Hides the symbol through its Visible flag as well as through the blnAktiv check in
        ''' On_Render.
        ''' </summary>
        Public Property Aktiv() As Boolean
            Get
                Return blnAktiv
            End Get
            Set(ByVal value As Boolean)
                blnAktiv = value
                oSymbol.Visible = value
                oEngine.setUpdateFlag()
            End Set
        End Property

        ''' <summary>
        ''' Stores the course and at once reapplies rotation and zoom to the symbol.
        ''' </summary>
        Public WriteOnly Property KuegG() As Single
            Set(ByVal value As Single)
                sngKueG = value
                UpdateSchiff()
                oEngine.setUpdateFlag()
            End Set
        End Property

        ''' <summary>
        ''' The symbol's zoom is the product of this value and GroesseFaktor; for example, 2 and 1.5
        ''' give 3.
        ''' </summary>
        Public Property Zoomfaktor() As Single
            Get
                Return sngZoomfaktor
            End Get
            Set(ByVal value As Single)
                sngZoomfaktor = value
                UpdateSchiff()
                oEngine.setUpdateFlag()
            End Set
        End Property

        Public Property GroesseFaktor() As Single
            Get
                Return sngGroesseFaktor
            End Get
            Set(ByVal value As Single)
                sngGroesseFaktor = value
                UpdateSchiff()
                oEngine.setUpdateFlag()
            End Set
        End Property

        ''' <summary>
        ''' This property is read-only, and enSchifftyp keeps its initial value segel, so On_Render
        ''' loads the sail image.
        ''' </summary>
        Public ReadOnly Property Schifftyp() As enumSchifftyp
            Get
                Return enSchifftyp
            End Get
        End Property

        '==========================================
        '=== Private Funktionen
        '------------------------------------------

        Private Sub UpdateSchiff()
            ' Converts the course with Winkel_von_RWK and then subtracts 90. For example, if the
            ' conversion yields 120, the symbol gets 30.
            Dim Alpha As Single = sngKueG  'Winkelverdrehung Norden zu oben mit K
            Alpha = elvelix.vistanaut.VistaCore.cGeoPos.Winkel_von_RWK(Alpha)
            Alpha -= 90 ' Schiff ist um 90° verdreht, da sonst breiter als lang im Originalbild zu sehen

            oSymbol.Alpha = Alpha

            oSymbol.Zoomfaktor = sngZoomfaktor * sngGroesseFaktor

        End Sub

        ''' <summary>
        ''' Recomputes rotation and zoom when the engine's reference tile changes.
        ''' </summary>
        Private Sub On_MapChanged(ByVal sender As Object)
            UpdateSchiff()
        End Sub

        ''' <summary>
        ''' Draws only on layer 1 and only while active.
        ''' </summary>
        Private Sub On_Render(ByVal sender As Object, ByVal intEbene As Integer)
            If intEbene <> cintEbene Then Exit Sub

            If blnAktiv Then
                ' Das Bild zum Schiffstyp wird beim ersten Zeichnen in das Symbol geladen.
                If enLoadedSchifftyp <> enSchifftyp Then
                    ' Any type other than motor, including none, selects imgSchiff_s.
                    oSymbol.PictureSymbol(System.Drawing.Imaging.ImageFormat.Png) = If(enSchifftyp = enumSchifftyp.motor, imgSchiff_m, imgSchiff_s)
                    enLoadedSchifftyp = enSchifftyp
                End If
                oSymbol.Draw()
            End If
        End Sub

    End Class

End Namespace
