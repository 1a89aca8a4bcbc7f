' Draws a measuring marker on the chart: a 3D model at a geographic position, a line from it to a
' reference position, and a label showing the position text and the distance and course from the
' reference. Both constructors add the label to the engine's viewport, set up the model and line,
' and subscribe to the engine's map-changed, reference-changed and render events; the Engine
' setter and Dispose remove those subscriptions. Update_PixelPos refreshes cached pixel positions
' whenever the map, the position or the reference changes. On_Render draws from those cached
' pixels on layer 5, and only while Aktiv is True.
Imports elvelix.vistanaut.Vistacore
Imports elvelix.vistanaut.DrawCore

Namespace vistanaut.ChartEngine
Public Class cMessStock

    ' ----------------------------------------------
    ' Const
    ' ----------------------------------------------
    Private Const cintEbene As Integer = 5
    ''' <summary>
    ''' Texture name compared case-insensitively in oModel_On_LoadTexture to decide when imgTextur_u
    ''' replaces the model's texture.
    ''' </summary>
    Private Const cstrTextur_u As String = "MessStock_Textur2"
    Private Const csngRectW As Single = 150.0!
    Private Const csngRectH As Single = 110.0!

    ' ----------------------------------------------
    ' Klassenvariable 
    ' ----------------------------------------------
    Private oEngine As cEngine

    ' 3D Template 
    Private WithEvents oModel As c3DObjekt = Nothing
    ' Label
    Private lblMess As dxLabel
    ' Linie
    Private oLine As cLine_3D
    ' Text
    Private strText_Position As String
    ''' <summary>
    ''' Both texts are rebuilt when position or reference changes and are joined into the label text
    ''' on each render.
    ''' </summary>
    Private strText_RWKDistanz As String
    ' der Schriftzug
    Private imgTextur_u As Image
    ' Farben für die Textur
    Private colTransparent As Color = Color.FromArgb(192, 192, 192)
    ''' <summary>
    ''' Set to DimGray in InitEngine and changed through BackColor.
    ''' </summary>
    Private colHg As Color

    Private blnAktiv As Boolean = False

    ' Position 
    Private posGeo As New cGeoPos(0.0!, 0.0!)
    ''' <summary>
    ''' Map pixel positions of posGeo and posBezug, refreshed by Update_PixelPos so On_Render does
    ''' no geographic conversion per frame.
    ''' </summary>
    Private posPix As cPixPos
    Private posBezug As New cGeoPos(0.0!, 0.0!)
    Private posPixBezug As cPixPos

    Public Sub New(ByVal engine As cEngine)
        ' This constructor never calls Update_PixelPos, so both pixel positions stay at 0,0 until
        ' Position, Bezugsposition or a map change recomputes them.
        posPix = New cPixPos(0.0!, 0.0!)
        posPixBezug = New cPixPos(0.0!, 0.0!)

        ' oEngine must be assigned before InitLabel, which adds the label to the engine's
        ' viewport.
        oEngine = engine
        InitLabel()
        InitEngine()
    End Sub
    Public Sub New(ByVal engine As cEngine, ByVal geoPos As cGeoPos)
        posPix = New cPixPos(0.0!, 0.0!)
        posPixBezug = New cPixPos(0.0!, 0.0!)
        oEngine = engine
        InitLabel()
        InitEngine()
        ' Set last, because the Position setter needs the engine for pixel conversion and
        ' setUpdateFlag.
        Me.Position = geoPos
    End Sub

    Private Sub InitLabel()
        Me.lblMess = New dxLabel()
        With Me.lblMess
            .Anchor = System.Windows.Forms.AnchorStyles.None
            .BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
            .Font = DrawTools.Font3D(12.0!, System.Drawing.FontStyle.Bold)
            .ForeColor = System.Drawing.Color.Navy
            .BackColor = System.Drawing.Color.Yellow
            .OpacityBack = 50
            .Location = New System.Drawing.Point(0, 0)
            .Name = "lblMess"
            .Size = New System.Drawing.Size(140, 100)
            .Text = "Messpunkt"
            .TextAlign = System.Drawing.ContentAlignment.MiddleLeft
            .Visible = False
        End With
        ' Das Label zum Viewport hinzufügen
        oEngine.ctlViewport.Controls.Add(Me.lblMess)
    End Sub
    Private Sub InitEngine()
        colHg = System.Drawing.Color.DimGray
        Init()
        AddHandler oEngine.Referenzkachel_Changed, AddressOf Me.On_MapChanged
        AddHandler oEngine.ReferenzPos_Changed, AddressOf Me.On_ReferenzPosChanged
        AddHandler oEngine.dxCore.dxRender, AddressOf Me.On_Render
    End Sub
    Private Sub Init()
        ' The model is built once; CreateBilder runs first so the On_LoadTexture handler already
        ' has an image to hand over.
        If oModel Is Nothing Then
            Me.CreateBilder()
            Me.oModel = New c3DObjekt(oEngine.dxCore, New Microsoft.DirectX.Vector3(0.0!, 0.0!, 0.0!), My.Resources.MessStock_x, ObjCoordRef.pixel)
            Me.oModel.AlphaRotation = ObjAlphaRotation.chartUpDirection
            Me.oModel.GammaRotation = ObjGammaRotation.verticalToChart
            Me.oModel.Transparency = ObjTransparency.alphablend
        End If
        If Not Me.lblMess Is Nothing Then
            Me.lblMess.Visible = False
        End If

        ' A new line object is created on every Init call.
        oLine = New cLine_3D(oEngine, Color.Black, 2.0!)
        oLine.Linewidth_Anpassen = True

    End Sub
    Public Property Engine() As cEngine
        Get
            Return oEngine
        End Get
        Set(ByVal value As cEngine)
            ' Moves the event subscriptions from the old engine to the new one, then rebuilds the
            ' texture image and recomputes pixel positions for the new map.
            If Not oEngine Is Nothing Then
                RemoveHandler oEngine.Referenzkachel_Changed, AddressOf Me.On_MapChanged
                RemoveHandler oEngine.ReferenzPos_Changed, AddressOf Me.On_ReferenzPosChanged
                RemoveHandler oEngine.dxCore.dxRender, AddressOf Me.On_Render
            End If

            oEngine = value
            If Not oEngine Is Nothing Then
                AddHandler oEngine.Referenzkachel_Changed, AddressOf Me.On_MapChanged
                AddHandler oEngine.ReferenzPos_Changed, AddressOf Me.On_ReferenzPosChanged
                AddHandler oEngine.dxCore.dxRender, AddressOf Me.On_Render
                Me.CreateBilder()
                Me.Update_PixelPos()
                oEngine.setUpdateFlag()
            End If
        End Set
    End Property
    Public Property Aktiv() As Boolean
        Get
            Return Me.blnAktiv
        End Get
        Set(ByVal value As Boolean)
            Me.blnAktiv = value
            ' The label's visibility follows Aktiv, and On_Render draws nothing while it is False.
            Me.lblMess.Visible = value
            Me.oEngine.setUpdateFlag()
        End Set
    End Property
    ' Die geografischen Position
    Public Property Position() As cGeoPos
        Get
            Return posGeo
        End Get
        Set(ByVal value As cGeoPos)
            ' Nothing is ignored, leaving position, texts and pixels unchanged.
            If value Is Nothing = True Then
                Exit Property
            Else
                posGeo.x = value.x
                posGeo.y = value.y
            End If
            ' y text on the first label line, x text on the second.
            Me.strText_Position = Me.posGeo.y_Text & vbCrLf & Me.posGeo.x_Text

            Me.Update_PixelPos()
            Me.Update_RWKDistanz()
            oEngine.setUpdateFlag()
        End Set

    End Property
    ' der Bezugspunkt
    Public WriteOnly Property Bezugsposition() As cGeoPos
        Set(ByVal value As cGeoPos)
            ' Unlike Position, a redraw is requested here only while the marker is active.
            If value Is Nothing = True Then
                Exit Property
            Else
                ' alten Aktuellen PosBezug der FKT übergeben
                Me.posBezug.x = value.x
                Me.posBezug.y = value.y
                Me.Update_PixelPos()
                Me.Update_RWKDistanz()
                If Me.blnAktiv = True Then
                    oEngine.setUpdateFlag()
                End If
            End If

        End Set
    End Property
    Private Sub CreateBilder()
        ' Disposing the previous image is wrapped so that a failure there still lets a new image
        ' be made.
        Try
            If Not imgTextur_u Is Nothing Then
                imgTextur_u.Dispose()
            End If
            imgTextur_u = Nothing
        Catch ex As Exception
        End Try
        ' Rebuilt from the resource at opacity 20 each time.
        imgTextur_u = cChartObject.CreateImageOpacity(My.Resources.messstock_textur_u, 20)
    End Sub
    Public Property BackColor() As Color
        Get
            Return colHg
        End Get
        Set(ByVal value As Color)
            colHg = value
            Me.CreateBilder()
            If Not Me.oModel Is Nothing Then
                ' Reloaded so the model picks up the newly built texture image.
                Me.oModel.Reload()
            End If
            oEngine.setUpdateFlag()
        End Set
    End Property
    Private Sub Update_PixelPos()
        ' Without an engine the cached pixel positions stay as they were.
        If oEngine Is Nothing = True Then Exit Sub
        ' umrechnen Geokoordinate
        Me.posPix = Me.oEngine.mapPix_Geo(Me.posGeo)
        Me.posPixBezug = Me.oEngine.mapPix_Geo(Me.posBezug)
    End Sub
    Private Sub Update_RWKDistanz()
        ' Fallback text with zero distance and zero course.
        If Me.posBezug Is Nothing Then
            Me.strText_RWKDistanz = "0.0 " & BelneNix.DKText.sm & Chr(13) & Chr(10) & BelneNix.DKText.RWP & ": 0.0 °"
            Exit Sub
        End If
        ' Richtung und Distanz
        Dim sngRichtung As Single = Me.posBezug.Rwk(Me.posGeo)
        Dim sngDistanz As Single = Me.posBezug.Distanz_Sm(Me.posGeo)
        Me.strText_RWKDistanz = sngDistanz.ToString("0.0") & " " & BelneNix.DKText.sm & Chr(13) & Chr(10) & BelneNix.DKText.RWP & ": " & sngRichtung.ToString("0.0 °")

    End Sub
    ''' <summary>
    ''' A shift or zoom changes only pixel positions; the distance and course texts stay valid.
    ''' </summary>
    Private Sub On_MapChanged(ByVal sender As Object)
        ' Karte verschoben/Gezoomt etc.
        Update_PixelPos()
    End Sub
    Private Sub On_ReferenzPosChanged(ByVal sender As Object)
        ' den Bezugspunkt neu setzen
        Me.posBezug.x = Me.oEngine.geoRefpunkt.x
        Me.posBezug.y = Me.oEngine.geoRefpunkt.y

        Me.Update_PixelPos()
        Me.Update_RWKDistanz()
    End Sub

    Private Sub On_Render(ByVal sender As Object, ByVal intEbene As Integer)

        ' Draws only when active, with an engine, on layer cintEbene (5), and when the position
        ' lies inside the map.
        If blnAktiv = False Then Exit Sub
        If oEngine Is Nothing = True Then Exit Sub
        If intEbene <> cintEbene Then Exit Sub
        If Me.oEngine.isPositioninMap(Me.Position) = False Then Exit Sub

        ' Den Stock zeichnen
        oLine.Pos_Pixel = Me.posPix
        oLine.Pos_Pixel2 = Me.posPixBezug
        oLine.Draw()
        oModel.Pos_Pixel = New Microsoft.DirectX.Vector3(posPix.x, posPix.y, 0.0!)
        oModel.Draw()

        ' Den Tooltip zeichnen
        Dim dispX, dispY As Single
        dispX = 0.0! : dispY = 0.0!
        ' Converts the map pixel into screen coordinates for placing the label.
        oEngine.mapPix_dispPix(posPix.x, posPix.y, dispX, dispY)

        If Me.lblMess Is Nothing Then Exit Sub
        Dim dispVerschiebungX, dispVerschiebungY As Single

        ' In the right half of the screen the label moves to the left of the marker, e.g. with a
        ' 1000 px wide screen, dispX 700 and the 140 px label, Left = 700 - 140 - 5 = 555; the
        ' vertical case works the same way.
        If dispX > oEngine.dxCore.WidthScreenPixel / 2 Then
            dispVerschiebungX = 0 - lblMess.Width - 5
        Else
            dispVerschiebungX = 5
        End If
        If dispY > oEngine.dxCore.HeightScreenPixel / 2 Then
            dispVerschiebungY = 0 - lblMess.Height - 5
        Else
            dispVerschiebungY = 5
        End If

        Me.lblMess.Left = CInt(dispX + dispVerschiebungX)
        Me.lblMess.Top = CInt(dispY + dispVerschiebungY)
        ' The label text is refreshed on every render from the cached texts.
        Me.lblMess.Text = Me.strText_Position & Chr(13) & Chr(10) & Me.strText_RWKDistanz

    End Sub
    Private Sub oModel_On_LoadTexture(ByRef img As System.Drawing.Image, ByVal strTextureName As String, ByVal intNr As Integer) Handles oModel.On_LoadTexture
        ' Only the matching texture is replaced; any other texture name leaves img untouched.
        Select Case strTextureName.ToUpper
            Case cstrTextur_u.ToUpper
                img = CType(imgTextur_u, Bitmap)
        End Select
    End Sub
#Region " IDisposable Support "
    Private blnDisposed As Boolean = False
    Public Sub Dispose()
        ' A second call does nothing; failures while unhooking events are swallowed so the model,
        ' line, label and image are still released.
        If Me.blnDisposed = True Then Exit Sub
        Try
            If oEngine Is Nothing = False Then
                RemoveHandler oEngine.Referenzkachel_Changed, AddressOf Me.On_MapChanged
                RemoveHandler oEngine.ReferenzPos_Changed, AddressOf Me.On_ReferenzPosChanged
                RemoveHandler oEngine.dxCore.dxRender, AddressOf Me.On_Render
                oEngine.ctlViewport.Controls.Remove(lblMess)
            End If

        Catch ex As Exception
        End Try
        If oModel Is Nothing = False Then
            Me.oModel.Dispose()
            Me.oModel = Nothing
        End If
        If oLine Is Nothing = False Then
            Me.oLine.Dispose()
            Me.oLine = Nothing
        End If
        If Me.lblMess Is Nothing = False Then
            Me.lblMess.Dispose()
            Me.lblMess = Nothing
        End If
        If imgTextur_u Is Nothing = False Then
            Me.imgTextur_u.Dispose()
            Me.imgTextur_u = Nothing
        End If
        Me.blnDisposed = True
    End Sub
#End Region
End Class
End Namespace
