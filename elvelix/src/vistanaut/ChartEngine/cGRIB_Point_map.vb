' Draws one GRIB point on the map with Direct3D, as textured square symbols plus optional text
' meshes. In flow-file mode it draws a single flow symbol; otherwise it draws a wind symbol and a
' weather symbol side by side. InitDX builds the vertex buffers and texture arrays from embedded
' bitmaps. Render then uses the idxFlow, idxWind and idxWeather values held by the base class to
' choose a texture, and places the quad by turning PixPosition into world units (divided by 100).
' After a device reset, On_CoreReset calls DisposeDX and then InitDX, so every Direct3D resource
' owned here is rebuilt against the current device.
Imports System.Drawing
Imports elvelix.vistanaut.VistaCore
Imports TeamKernel
Imports Microsoft.DirectX
Imports Microsoft.DirectX.Direct3D
Imports System.Runtime.InteropServices

Namespace vistanaut.ChartEngine
  Public Class cGRIB_Point_map
    Inherits cGRIB_Point

    ''' <summary>
    ''' oEngine is set before InitDX runs because InitDX needs oEngine.dxCore.Device. InitDX frees
    ''' any buffers and textures of the current mode before creating new ones, so calling it again
    ''' replaces those resources instead of adding more.
    ''' </summary>
    Public sub New(byval engine as cEngine, byVal blnFlowFileInit as Boolean)
      Mybase.New(engine, blnFlowFileInit)
      oEngine = engine
      InitDX()
    End Sub

    ''' <summary>
    ''' The base resources are initialised first. The blnFlowFile mode decides which symbol sets are
    ''' built. Any exception is caught and ignored, which can leave arrays partly filled, so Render
    ''' checks each texture slot for Nothing before it draws.
    ''' </summary>
    Protected Overrides Sub InitDX()
      MyBase.InitDX()

      Try
        If blnFlowFile Then
          ' All flow textures share one quad sized from the Stroemung_0 bitmap, so the flow
          ' symbols are drawn at that bitmap's pixel size.
          Init_vbSymbol(vbFlow, My.Resources.Stroemung_0.Size)

          'Aufräumen
          If txFlow IsNot Nothing Then
            For i As Integer = 0 To txFlow.GetUpperBound(0)
              If txFlow(i) IsNot Nothing Then
                If Not txFlow(i).Disposed Then
                  txFlow(i).Dispose()
                End If
              End If
            Next
          End If
          ' There are six slots, 0 to 5, matching cintFlowTypes. Render picks one with idxFlow and
          ' does not rotate slot 0.
          ReDim txFlow(5)
          txFlow(0) = getSymbolTexture(My.Resources.Stroemung_0)
          txFlow(1) = getSymbolTexture(My.Resources.Stroemung_02)
          txFlow(2) = getSymbolTexture(My.Resources.Stroemung_06)
          txFlow(3) = getSymbolTexture(My.Resources.Stroemung_11)
          txFlow(4) = getSymbolTexture(My.Resources.Stroemung_16)
          txFlow(5) = getSymbolTexture(My.Resources.Stroemung_21)
        Else
          ' The weather and wind quads each take their size from their own first bitmap.
          Init_vbSymbol(vbWeather, My.Resources.SONNE_MOND_HIMMEL_BLAU.Size)
          Init_vbSymbol(vbWind, My.Resources.Wind_0.Size)

          'Aufräumen
          If txWeather IsNot Nothing Then
            For i As Integer = 0 To txWeather.GetUpperBound(0)
              If txWeather(i) IsNot Nothing Then
                If Not txWeather(i).Disposed Then
                  txWeather(i).Dispose()
                End If
              End If
            Next
          End If
          ' There are seventeen slots, 0 to 16, matching cintWeatherTypes. Render selects one with
          ' idxWeather.
          ReDim txWeather(16)
          txWeather(0) = getSymbolTexture(My.Resources.SONNE_MOND_HIMMEL_BLAU)
          txWeather(1) = getSymbolTexture(My.Resources.SONNE_MOND_HIMMEL_WOLKE_30) 'vereinzelt bewölkter Himmel
          txWeather(2) = getSymbolTexture(My.Resources.SONNE_MOND_HIMMEL_WOLKE_50) 'halb bedeckt
          txWeather(3) = getSymbolTexture(My.Resources.DREI_WOLKEN_GRAU) 'Wolkendecke
          txWeather(4) = getSymbolTexture(My.Resources.DUNST) 'Dunst
          txWeather(5) = getSymbolTexture(My.Resources.NEBEL) 'Nebel
          txWeather(6) = getSymbolTexture(My.Resources.REGEN_SCHWACH_WOLKEN) 'Nieselregen
          txWeather(7) = getSymbolTexture(My.Resources.REGEN_MITTEL_WOLKEN) 'Regen
          txWeather(8) = getSymbolTexture(My.Resources.REGEN_WOLKE_GRAU_BLAU) 'Regenwahrscheinlich
          txWeather(9) = getSymbolTexture(My.Resources.SCHNEE_WOLKE_BLAU) 'Schneewahrscheinlich
          txWeather(10) = getSymbolTexture(My.Resources.SCHNEE_LEICHT) 'Leichter Schneefall
          txWeather(11) = getSymbolTexture(My.Resources.REGEN_STARK_WOLKEN) 'starker regenfall
          txWeather(12) = getSymbolTexture(My.Resources.SCHNEE_REGEN_WOLKEN) 'regen schnee wolkne
          txWeather(13) = getSymbolTexture(My.Resources.SCHNEE) 'Schneefall
          txWeather(14) = getSymbolTexture(My.Resources.WOLKEN_BLITZ_REGEN_BLAU) 'Regen blitz wahrscgheinlich
          txWeather(15) = getSymbolTexture(My.Resources.WOLKEN_BLITZ_REGEN) 'Regen blitz
          txWeather(16) = getSymbolTexture(My.Resources.WOLKEN_BLITZ_HAGEL) 'Regen hagen blitz

          'Aufräumen
          If txWind IsNot Nothing Then
            For i As Integer = 0 To txWind.GetUpperBound(0)
              If txWind(i) IsNot Nothing Then
                If Not txWind(i).Disposed Then
                  txWind(i).Dispose()
                End If
              End If
            Next
          End If
          ' There are seventeen slots, 0 to 16, matching cintWindTypes. Render selects one with
          ' idxWind and rotates it by the wind direction.
          ReDim txWind(16)
          'Geschwindigkeit: 00-01 (>=00-03kt) | 01-02 (>= 04-06kt) | 02-03 (>=07-10kt) | 03-04 (>= 11-16kt) | 04-05 (>=17-21kt) *
          '| 05-06 (>=22-26kt) | 06-07 (>= 27-31kt) | 07-08 (>= 32-36kt) | 08-09 (>= 37-41kt) | 09-10 (>= 42-47kt) | 10-11 (>= 48-51kt) | 11-12 (>= 52-56kt) | 12-13 (>= 57-61kt)
          'Geschwindigkeit: 12-13 (>= 57-61kt) | 13-14 (>= 62-71kt) | 14-15 (>= 72-76kt) | 15-16 (>= 77-80kt) | 16-17 (>= 81-86kt) | 17-18 (>= 87-91kt) | 18-19 (>= 92-101kt) | 20-21 (>= 102-106kt) | 21-22 (>= 107-113kt) | 22-23 (>= 114-119kt) | 23-24 (>= 120-125kt) | 24-25 (>= 126-131kt) | >= 132kt
          txWind(0) = getSymbolTexture(My.Resources.Wind_0) 'Geschwindigkeit: 00-01 (>=00-03kt)
          txWind(1) = getSymbolTexture(My.Resources.Wind_2) 'Geschwindigkeit: 01-02 (>= 04-06kt)
          txWind(2) = getSymbolTexture(My.Resources.Wind_6) 'Geschwindigkeit: 02-03 (>=07-10kt)
          txWind(3) = getSymbolTexture(My.Resources.Wind_11) 'Geschwindigkeit: 03-04 (>= 11-16kt)
          txWind(4) = getSymbolTexture(My.Resources.Wind_16) 'Geschwindigkeit: 04-05 (>=17-21kt)
          txWind(5) = getSymbolTexture(My.Resources.Wind_22) 'Geschwindigkeit: 05-06 (>=22-26kt)
          txWind(6) = getSymbolTexture(My.Resources.Wind_27) 'Geschwindigkeit: 06-07 (>= 27-31kt)
          txWind(7) = getSymbolTexture(My.Resources.Wind_32) 'Geschwindigkeit: 07-08 (>= 32-36kt)
          txWind(8) = getSymbolTexture(My.Resources.Wind_37) 'Geschwindigkeit: 08-09 (>= 37-41kt)
          txWind(9) = getSymbolTexture(My.Resources.Wind_42) 'Geschwindigkeit: 09-10 (>= 42-47kt)
          txWind(10) = getSymbolTexture(My.Resources.Wind_47) 'Geschwindigkeit: 10-11 (>= 48-51kt)
          txWind(11) = getSymbolTexture(My.Resources.Wind_52) 'Geschwindigkeit: 11-12 (>= 52-56kt)
          txWind(12) = getSymbolTexture(My.Resources.Wind_57) 'Geschwindigkeit: 12-13 (>= 57-61kt)
          txWind(13) = getSymbolTexture(My.Resources.Wind_62) 'Geschwindigkeit: 13-14 (>= 62-66kt)
          txWind(14) = getSymbolTexture(My.Resources.Wind_67) 'Geschwindigkeit: 14-15 (>= 67-71kt)
          txWind(15) = getSymbolTexture(My.Resources.Wind_72) 'Geschwindigkeit: 15-16 (>= 77-80kt)
          txWind(16) = getSymbolTexture(My.Resources.Wind_77) 'Geschwindigkeit: 16-17 (>= 81-86kt)
        End If
      Catch ex As Exception

      End Try
    End Sub

    ''' <summary>
    ''' vbRect is passed ByRef, so the caller's field receives the new buffer after the old one is
    ''' disposed. The buffer lives in Pool.Default, which Direct3D drops when the device is reset.
    ''' That is why On_CoreReset rebuilds it.
    ''' </summary>
    Private Sub Init_vbSymbol(ByRef vbRect As VertexBuffer, ByVal szSize As SizeF)

      If vbRect IsNot Nothing Then
        If Not vbRect.Disposed Then
          vbRect.Dispose()
        End If
        vbRect = Nothing
      End If


      'Rechteck zeichnen
      vbRect = New VertexBuffer(GetType(CustomVertex.PositionTextured), 6, oEngine.dxCore.Device, Usage.WriteOnly, CustomVertex.PositionTextured.Format, Pool.Default)
      'Koordinaten eintragen
      Dim vDaten As CustomVertex.PositionTextured()
      ' Lock returns the vertex array to write into. The writes reach the buffer only after the
      ' Unlock at the end, so nothing may exit between the two calls.
      vDaten = DirectCast(vbRect.Lock(0, LockFlags.None), CustomVertex.PositionTextured())

      Dim sngXLeft As Single
      Dim sngYTop As Single
      Dim sngXRight As Single
      Dim sngYBottom As Single

      Dim sngWidth As Single
      Dim sngHeigth As Single


      'Winkelsymbol
      sngWidth = My.Resources.SONNE_MOND_HIMMEL_BLAU.Width
      sngHeigth = My.Resources.SONNE_MOND_HIMMEL_BLAU.Height

      ' Dividing by 100 matches Render, which also divides PixPosition by 100, so one bitmap pixel
      ' equals 0.01 world units. For example, a 64×32 size gives x from -0.32 to 0.32 and y from
      ' -0.16 to 0.16, centred on the origin.
      Dim intTeiler As Integer = 100
      sngYTop = -szSize.Height / 2 / intTeiler
      sngYBottom = szSize.Height / 2 / intTeiler
      sngXLeft = -szSize.Width / 2 / intTeiler
      sngXRight = szSize.Width / 2 / intTeiler

      Dim sngEbene As Single = 0


      'Zeichnen von Unten Links aus
      vDaten(0).X = sngXLeft
      vDaten(0).Y = sngYTop
      vDaten(0).Z = sngEbene


      vDaten(0).Tu = 0.0F
      vDaten(0).Tv = 1.0F

      vDaten(1).X = sngXLeft
      vDaten(1).Y = sngYBottom
      vDaten(1).Z = sngEbene
      vDaten(1).Tu = 0.0F
      vDaten(1).Tv = 0.0F


      vDaten(2).X = sngXRight
      vDaten(2).Y = sngYBottom
      vDaten(2).Z = sngEbene
      vDaten(2).Tu = 1.0F
      vDaten(2).Tv = 0.0F



      vDaten(3).X = sngXRight
      vDaten(3).Y = sngYTop
      vDaten(3).Z = sngEbene
      vDaten(3).Tu = 1.0F
      vDaten(3).Tv = 1.0F


      'Definieren Dreieck 1
      vDaten(4).X = sngXLeft
      vDaten(4).Y = sngYTop
      vDaten(4).Z = sngEbene
      vDaten(4).Tu = 0.0F
      vDaten(4).Tv = 1.0F

      vDaten(5).X = sngXRight
      vDaten(5).Y = sngYBottom
      vDaten(5).Z = sngEbene
      vDaten(5).Tu = 1.0F
      vDaten(5).Tv = 0.0F

      vbRect.Unlock()

    End Sub

    ''' <summary>
    ''' Magenta is made transparent first, then the image is padded by CreateImage, saved as BMP
    ''' into memory and loaded into a Managed-pool texture. A mip level count of 0 asks for a full
    ''' mip chain. Any failure returns Nothing, and Render skips drawing for that slot.
    ''' </summary>
    Private Function getSymbolTexture(ByVal bmp As Bitmap) As Texture
      Try
        Dim imgTransparent As Image = TeamTools.SetTransparency(bmp, 100, Color.Magenta)
        Dim img As Image = CreateImage(imgTransparent)
        ' The transparent intermediate image is released at once, because only the padded copy is
        ' saved into the stream.
        imgTransparent.Dispose()
        Dim ms As New System.IO.MemoryStream
        img.Save(ms, System.Drawing.Imaging.ImageFormat.Bmp)
        Dim NewText As Texture
        Dim w As Integer, h As Integer, myPosition As Microsoft.DirectX.Direct3D.Pool, Usage As Microsoft.DirectX.Direct3D.Usage
        w = img.Width
        h = img.Height
        ' The stream is rewound after Save; otherwise the loader would start reading at the end of
        ' the data.
        ms.Position = 0
        myPosition = Microsoft.DirectX.Direct3D.Pool.Managed
        Usage = Microsoft.DirectX.Direct3D.Usage.None
        ' w and h are the padded image size, so the texture keeps the image's pixel size.
        ' Filter.Triangle is used for the image and Linear for the mip levels, and a color key of
        ' 0 turns color keying off.
        NewText = Microsoft.DirectX.Direct3D.TextureLoader.FromStream(oEngine.dxCore.Device, ms, w, h, 0, Usage, Microsoft.DirectX.Direct3D.Format.Unknown, myPosition, Microsoft.DirectX.Direct3D.Filter.Triangle, Microsoft.DirectX.Direct3D.Filter.Linear, 0)
        ms.Close()
        ms.Dispose()
        img.Dispose()
        Return NewText
      Catch ex As Exception
        Return Nothing
      End Try
    End Function

    ''' <summary>
    ''' Each side of the new bitmap comes from TeamTools.GetNext2erPower, and the source is drawn
    ''' centred inside it. For example, if the returned width is 64, a source 50 pixels wide starts
    ''' at x = (64 - 50) / 2 = 7. The caller owns the returned bitmap and must dispose it.
    ''' </summary>
    Private Function CreateImage(ByVal imgSource As Image) As Image
      Dim imgBMP As New Bitmap(TeamTools.GetNext2erPower(imgSource.Width), TeamTools.GetNext2erPower(imgSource.Height))
      Dim g As Graphics = Graphics.FromImage(imgBMP)

      Dim br As New SolidBrush(Color.Transparent)
      ' The whole bitmap is filled with Color.Transparent, so the padding around the symbol stays
      ' invisible when alpha blending is on.
      g.FillRectangle(br, 0, 0, imgBMP.Width, imgBMP.Height)
      g.DrawImage(imgSource, CSng((imgBMP.Width - imgSource.Width) / 2), CSng((imgBMP.Height - imgSource.Height) / 2))

      br.Dispose()
      g.Dispose()
      Return imgBMP
    End Function

    ''' <summary>
    ''' Setting the value always calls oEngine.setUpdateFlag, even when the value does not change.
    ''' </summary>
    Public Overrides Property Aktiv() As Boolean
      Get
        Return MyBase.Aktiv
      End Get
      Set(ByVal value As Boolean)
        MyBase.Aktiv = value
        oEngine.setUpdateFlag()
      End Set
    End Property

    ''' <summary>
    ''' Both bounds are exclusive. With min 0 and max 100, the values 0 and 100 give blnExist False
    ''' and 50 gives True with sngValue 50. DBNull also gives False. Because And evaluates both
    ''' sides, CSng runs twice on any non-null item.
    ''' </summary>
    Private Function GetGRIB_Value(ByVal oDBItem As Object, ByVal sngValidMin As Single, ByVal sngValidMax As Single) As structGRIBValue
      Dim Rück As New structGRIBValue


      If oDBItem Is DBNull.Value Then
        Rück.blnExist = False
      Else
        If CSng(oDBItem) > sngValidMin And CSng(oDBItem) < sngValidMax Then
          Rück.blnExist = True
          Rück.sngValue = CSng(oDBItem)
        Else
          Rück.blnExist = False
        End If
      End If

      Return Rück
    End Function

    ''' <summary>
    ''' When bln0IsValid is False, values that round to zero at two decimals count as missing. For
    ''' example, 0.004 is rejected while 0.01 is kept. By default any non-null value is accepted.
    ''' </summary>
    Private Function GetGRIB_Value(ByVal oDBItem As Object, Optional ByVal bln0IsValid As Boolean = True) As structGRIBValue
      Dim Rück As New structGRIBValue


      If oDBItem Is DBNull.Value Then
        Rück.blnExist = False
      Else
        If bln0IsValid = False And Math.Round(CSng(oDBItem), 2) = 0 Then
          Rück.blnExist = False
        Else
          Rück.blnExist = True
          Rück.sngValue = CSng(oDBItem)
        End If
      End If

      Return Rück
    End Function

    ''' <summary>
    ''' Nothing is drawn while Aktiv is False or while Position is outside the map. Alpha blending
    ''' is turned on and the Z buffer off, so symbols blend over the map and overlap in draw order.
    ''' The render states set at the end are fixed values, not the earlier ones; only Lighting is
    ''' saved and restored.
    ''' </summary>
    Public Sub Render()
      If Aktiv = False Then Exit Sub
      If oEngine.isPositioninMap(Position) = False Then Exit Sub


      oEngine.dxCore.Device.RenderState.SourceBlend = Blend.SourceAlpha
      oEngine.dxCore.Device.RenderState.DestinationBlend = Blend.InvSourceAlpha
      oEngine.dxCore.Device.RenderState.AlphaBlendEnable = True
      oEngine.dxCore.Device.RenderState.ZBufferEnable = False
      oEngine.dxCore.Device.RenderState.CullMode = Cull.Clockwise

      Dim m, m2 As Matrix
      m = Matrix.Identity
      Dim v As Vector3 = New Vector3

      Dim sngOffset As Single = 0
      ' When wind and weather are both shown, the wind symbol moves left and the weather symbol
      ' right by the DUNST bitmap width. With a width of 50, they sit at x - 50 and x + 50 pixels,
      ' which is ±0.5 world units.
      If ShowWind And ShowWeather And blnFlowFile = False Then
        sngOffset = My.Resources.DUNST.Width '50
      End If

      If blnFlowFile Then
        If ShowFlow Then
          ' An idxFlow of -1 means there is no flow symbol to show.
          If idxFlow > -1 Then
            m2 = Matrix.Identity
            ' Degrees become radians with a negative sign. For example, 90 gives -π/2. Slot 0
            ' keeps no rotation at all.
            If idxFlow <> 0 Then
              m2.RotateZ(CSng(-1 * oFlowDirection.sngValue / 180 * Math.PI))
            End If
            Matrix.Multiply(m, m2)
            ' m is still the identity here, so the rotation becomes the start of the world matrix.
            ' The translation is multiplied in after it, so the quad turns about its own centre
            ' before moving to the point.
            m = m2
            m2 = Matrix.Identity
            v.X = CType(PixPosition, cKoordinate).x / 100
            v.Y = CType(PixPosition, cKoordinate).y / 100
            ' All symbols use the same fixed depth. With the Z buffer off, drawing order alone
            ' decides which symbol covers another.
            v.Z = -0.01F
            m2.Translate(v)
            m = Matrix.Multiply(m, m2)

            oEngine.dxCore.Device.Transform.World = m

            ' A texture that failed to load is skipped. The texture stage is cleared after
            ' drawing, so later draws do not inherit this symbol's texture.
            If txFlow(idxFlow) IsNot Nothing Then
              oEngine.dxCore.Device.SetTexture(0, txFlow(idxFlow))
              oEngine.dxCore.Device.SetStreamSource(0, vbFlow, 0)
              oEngine.dxCore.Device.VertexFormat = CustomVertex.PositionTextured.Format
              oEngine.dxCore.Device.DrawPrimitives(PrimitiveType.TriangleList, 0, 2)
              oEngine.dxCore.Device.SetTexture(0, Nothing)
            End If


          End If
        End If

        oEngine.dxCore.Device.RenderState.AlphaBlendEnable = False
        oEngine.dxCore.Device.RenderState.ZBufferEnable = True

        oEngine.dxCore.Device.RenderState.CullMode = Cull.None
      Else
        If ShowWind Then
          If idxWind > -1 Then
            m2 = Matrix.Identity
            ' The wind angle is 180 minus the direction, in radians. For example, a direction of 0
            ' gives π and a direction of 90 gives π/2.
            m2.RotateZ(CSng(((-1 * oWindDirection.sngValue) + 180) / 180 * Math.PI))
            Matrix.Multiply(m, m2)
            m = m2
            m2 = Matrix.Identity
            v.X = (CType(PixPosition, cKoordinate).x - sngOffset) / 100
            v.Y = CType(PixPosition, cKoordinate).y / 100
            v.Z = -0.01F
            m2.Translate(v)
            m = Matrix.Multiply(m, m2)

            oEngine.dxCore.Device.Transform.World = m

            If txWind(idxWind) IsNot Nothing Then
              oEngine.dxCore.Device.SetTexture(0, txWind(idxWind))
              oEngine.dxCore.Device.SetStreamSource(0, vbWind, 0)
              oEngine.dxCore.Device.VertexFormat = CustomVertex.PositionTextured.Format
              oEngine.dxCore.Device.DrawPrimitives(PrimitiveType.TriangleList, 0, 2)
              oEngine.dxCore.Device.SetTexture(0, Nothing)
            End If
          End If
        End If

        If ShowWeather Then
          m = Matrix.Identity
          v.X = (CType(PixPosition, cKoordinate).x + sngOffset) / 100
          v.Y = CType(PixPosition, cKoordinate).y / 100
          v.Z = -0.01F
          m.Translate(v)

          oEngine.dxCore.Device.Transform.World = m

          ' AndAlso checks that the index is not -1 before the array is read, so a missing weather
          ' value cannot index out of range.
          If idxWeather > -1 AndAlso txWeather(idxWeather) IsNot Nothing Then
            oEngine.dxCore.Device.SetTexture(0, txWeather(idxWeather))
            oEngine.dxCore.Device.SetStreamSource(0, vbWeather, 0)
            oEngine.dxCore.Device.VertexFormat = CustomVertex.PositionTextured.Format
            oEngine.dxCore.Device.DrawPrimitives(PrimitiveType.TriangleList, 0, 2)
            oEngine.dxCore.Device.SetTexture(0, Nothing)
          End If

        End If

        oEngine.dxCore.Device.RenderState.AlphaBlendEnable = False
        oEngine.dxCore.Device.RenderState.ZBufferEnable = True
        oEngine.dxCore.Device.RenderState.CullMode = Cull.None

        ' Lighting is forced on because the text meshes take their colour from the material's
        ' Ambient value. The earlier setting is restored after both labels are drawn.
        Dim boolLighting As Boolean = oEngine.dxCore.Device.RenderState.Lighting
        oEngine.dxCore.Device.RenderState.Lighting = True

        ' The mesh is scaled by sngFaktor in x and y first, then moved to the point with a +18
        ' pixel y offset. The wave label below uses -26, so the two labels sit on opposite sides
        ' of the symbol.
        If ShowWindMax AndAlso udtTextWindMax.blnVisible And udtTextWindMax.mesh IsNot Nothing Then
          Dim sngFaktor As Single = udtTextWindMax.sngFaktor
          m = Matrix.Identity
          m.Scale(sngFaktor, sngFaktor, 1)
          m2 = m
          m = Matrix.Identity
          m.Translate(CType(PixPosition, cKoordinate).x / 100, (CType(PixPosition, cKoordinate).y + 18) / 100, 0)
          m2 = Matrix.Multiply(m2, m)
          oEngine.dxCore.Device.Transform.World = m2

          Dim mat As New Material
          Dim col As Color
          ' In night mode the label colour is lightened by TeamTools.Color_Aufhellen with 85. In
          ' both modes alpha is forced to 255, so the label is opaque.
          If cEngine.isNachsichtmodus Then col = TeamTools.Color_Aufhellen(udtTextWindMax.col, 85) Else col = udtTextWindMax.col
          mat.Ambient = Color.FromArgb(255, col)
          oEngine.dxCore.Device.Material = mat

          udtTextWindMax.mesh.DrawSubset(0)
        End If

        If ShowWaveMax AndAlso udtTextWave.blnVisible And udtTextWave.mesh IsNot Nothing Then
          Dim sngFaktor As Single = udtTextWave.sngFaktor
          m = Matrix.Identity
          m.Scale(sngFaktor, sngFaktor, 1)
          m2 = m
          m = Matrix.Identity
          m.Translate(CType(PixPosition, cKoordinate).x / 100, (CType(PixPosition, cKoordinate).y - 26) / 100, 0)
          m2 = Matrix.Multiply(m2, m)
          oEngine.dxCore.Device.Transform.World = m2

          Dim mat As New Material
          Dim col As Color
          If cEngine.isNachsichtmodus Then col = TeamTools.Color_Aufhellen(udtTextWave.col, 85) Else col = udtTextWave.col
          mat.Ambient = Color.FromArgb(255, col)
          oEngine.dxCore.Device.Material = mat

          udtTextWave.mesh.DrawSubset(0)
        End If

        oEngine.dxCore.Device.RenderState.Lighting = boolLighting

      End If

    End Sub

    ''' <summary>
    ''' The base class handles the reset first. Then every buffer and texture here is freed and
    ''' built again, because the Pool.Default vertex buffers belong to the device that existed
    ''' before the reset.
    ''' </summary>
    Protected Overrides Sub On_CoreReset(ByVal sender As Object)
      MyBase.On_CoreReset(sender)

      DisposeDX()
      InitDX()
    End Sub

    ''' <summary>
    ''' Pos_Pixel is the point's pixel position plus intDX and intDY, with z set to 0. Hidden text
    ''' returns before its position is touched.
    ''' </summary>
    Private Sub DrawText(ByVal oTxt As cText3D, ByVal intDX As Integer, ByVal intDY As Integer)
      If oTxt.Visible = False Then Exit Sub

      oTxt.Pos_Pixel = New Vector3(CType(PixPosition, cKoordinate).x + intDX, CType(PixPosition, cKoordinate).y + intDY, 0)
      oTxt.Draw()
    End Sub

    ''' <summary>
    ''' Each resource is disposed only if it still exists and is not already disposed, and then its
    ''' reference is cleared. The fixed loop bounds 16 and 5 match the ReDim sizes in InitDX. The
    ''' base class's resources are released last.
    ''' </summary>
    Protected Overrides Sub DisposeDX()
      If vbWeather IsNot Nothing Then
        If Not vbWeather.Disposed Then
          vbWeather.Dispose()
        End If
        vbWeather = Nothing
      End If

      If vbWind IsNot Nothing Then
        If Not vbWind.Disposed Then
          vbWind.Dispose()
        End If
        vbWind = Nothing
      End If

      If vbFlow IsNot Nothing Then
        If Not vbFlow.Disposed Then
          vbFlow.Dispose()
        End If
        vbFlow = Nothing
      End If

      If txWeather IsNot Nothing Then
        For i As Integer = 0 To 16
          If txWeather(i) IsNot Nothing Then
            If Not txWeather(i).Disposed Then
              txWeather(i).Dispose()
            End If
            txWeather(i) = Nothing
          End If
        Next
      End If

      If txWind IsNot Nothing Then
        For i As Integer = 0 To 16
          If txWind(i) IsNot Nothing Then
            If Not txWind(i).Disposed Then
              txWind(i).Dispose()
            End If
            txWind(i) = Nothing
          End If
        Next
      End If

      If txFlow IsNot Nothing Then
        For i As Integer = 0 To 5
          If txFlow(i) IsNot Nothing Then
            If Not txFlow(i).Disposed Then
              txFlow(i).Dispose()
            End If
            txFlow(i) = Nothing
          End If
        Next
      End If

      MyBase.DisposeDX()
    End Sub

    ''' <summary>
    ''' blnDisposed makes repeat calls do nothing. The base object is disposed before this class's
    ''' own Direct3D resources.
    ''' </summary>
    Public Overrides Sub Dispose()
      If blnDisposed Then Exit Sub
      MyBase.Dispose()

      DisposeDX()

      blnDisposed = True
    End Sub
#Region "Member"
    Private Const cintEbene As Integer = 1000
    ''' <summary>
    ''' These counts of texture slots (17 weather, 17 wind, 6 flow) equal the upper bound plus one
    ''' used by the ReDim statements in InitDX.
    ''' </summary>
    Private Const cintWeatherTypes As Integer = 17
    Private Const cintWindTypes As Integer = 17
    Private Const cintFlowTypes As Integer = 6

    ''' <summary>
    ''' Each vertex buffer holds one centred six-vertex quad. The matching texture array is indexed
    ''' by the idx value Render reads for that symbol type.
    ''' </summary>
    Private vbWeather As VertexBuffer
    Private txWeather() As Texture

    Private vbWind As VertexBuffer
    Private txWind() As Texture

    Private vbFlow As VertexBuffer
    Private txFlow() As Texture

#End Region


  End Class
End Namespace
