' Renders text as extruded 3D meshes, one mesh per line, positioned and scaled so that the tallest
' glyph matches a requested pixel height. The Text setter splits the string into lines and flags
' ReInit. InitDX then builds the meshes and measures the glyphs into a shared char height, line
' height and widest line width. Draw uses those values to stack the lines, apply the alignment and
' scale them before handing the result to calcWorldTransform. Lighting is switched on for drawing
' and put back afterwards, and a device reset rebuilds all meshes.
Option Strict On
Option Explicit On
Imports Microsoft.DirectX
Imports Microsoft.DirectX.Direct3D

Namespace jalsatra.ChartEngine
Public NotInheritable Class cText3D
    Inherits cPrimObject

    ''' <summary>
    ''' One entry per text line; blank lines keep Nothing, and Draw skips them.
    ''' </summary>
    Private meshFont() As Mesh
    Private sizeMesh() As SizeF
    Private materialMesh As Material

    ''' <summary>
    ''' Shared measures set by InitDX, in mesh units: the tallest glyph, the widest line, and a line
    ''' spacing of 1.2 times the tallest glyph.
    ''' </summary>
    Private sngCharHeight As Single
    Private sngLineWidth As Single
    Private sngLineHeight As Single

    Private winFnt As System.Drawing.Font
    ''' <summary>
    ''' Target pixel height for the tallest glyph; Draw divides it by the char height to get the
    ''' scale.
    ''' </summary>
    Private sngFontHeight_Pixel As Single

    Private strText As String
    Private astrTextLines() As String
    Private colText As Color

    'Font Extrusion in relation of Char Size (0,01 - 0,4)
    Private sngExtrusionZ As Single = DrawTools.defaultFontExtrusion

    '-----------------------------------------------------------------------
    Public Sub New(ByVal oDXCore As cDXCore, ByVal pos_Pix As Vector3, ByVal enCoordRef As ObjCoordRef, ByVal fnt As System.Drawing.Font, ByVal sngFontHeight_Pixel As Single, ByVal strText As String, ByVal colText As Color, Optional ByVal sngExtrusionZ_Pix As Single = 0)
        MyBase.New(oDXCore, pos_Pix, enCoordRef)
        winFnt = fnt
        Me.sngFontHeight_Pixel = sngFontHeight_Pixel
        ' Going through the setter splits the text into lines. VB compares Nothing as equal to an
        ' empty string, so an empty initial text leaves the lines unset, and nothing is drawn
        ' until non-empty text is assigned.
        Text = strText

        ' Zero selects the default extrusion; any other value is given in pixels and stored
        ' divided by 100, so 15 becomes 0.15.
        If sngExtrusionZ_Pix = 0.0! Then
            sngExtrusionZ = DrawTools.defaultFontExtrusion
        Else
            sngExtrusionZ = sngExtrusionZ_Pix / 100
        End If

        Me.colText = colText

        InitDX()
    End Sub

    '-----------------------------------------------------------------------
    Protected Overrides Sub On_CoreReset(ByVal sender As Object)
        'Handle Device Reset
        _device = _dxCore.Device
        DisposeDX()
        InitDX()
    End Sub

    '-----------------------------------------------------------------------
    Protected Overrides Sub InitDX()
        ' Ein Mesh je Textzeile; leere Zeilen bekommen keins. Zeichenhöhe, Zeilenhöhe und die
        ' breiteste Zeile (in Mesh-Einheiten) kommen aus den Glyphenmaßen.
        DisposeDX()
        ' ReInit is cleared before the early exit, so a missing device or missing text does not
        ' retry the build on every Draw.
        ReInit = False
        If _device Is Nothing Or astrTextLines Is Nothing Then Exit Sub

        ' Both arrays get one slot per line, so their indices match astrTextLines.
        meshFont = New Mesh(astrTextLines.GetUpperBound(0)) {}
        sizeMesh = New SizeF(astrTextLines.GetUpperBound(0)) {}
        sngCharHeight = 0.0! : sngLineWidth = 0.0!

        For intLine As Integer = 0 To astrTextLines.GetUpperBound(0)
            If astrTextLines(intLine).Trim = "" Then Continue For
            ' The array is sized to the line's character count so that TextFromFont can fill one
            ' metric per character.
            Dim udtMetric() As GlyphMetricsFloat = New GlyphMetricsFloat(astrTextLines(intLine).Length - 1) {}
            meshFont(intLine) = Mesh.TextFromFont(_device, winFnt, astrTextLines(intLine), DrawTools.defaultFontDeviation, sngExtrusionZ, udtMetric)

            Dim sngBreite As Single = 0.0!, sngHoehe As Single = 0.0!
            ' The width sums each glyph's advance and the height keeps the tallest black box;
            ' advances of 0.6 and 0.5 give a line width of 1.1.
            For Each udtGlyph As GlyphMetricsFloat In udtMetric
                sngBreite += udtGlyph.CellIncX
                If udtGlyph.BlackBoxY > sngHoehe Then sngHoehe = udtGlyph.BlackBoxY
            Next
            sizeMesh(intLine) = New SizeF(sngBreite, sngHoehe)
            If sngBreite > sngLineWidth Then sngLineWidth = sngBreite
            If sngHoehe > sngCharHeight Then sngCharHeight = sngHoehe
        Next

        ' Ohne sichtbares Zeichen gilt die Höhe 1, damit Draw nicht durch 0 teilt.
        If sngCharHeight = 0.0! Then sngCharHeight = 1.0!
        ' A char height of 0.7 gives a line spacing of 0.84.
        sngLineHeight = sngCharHeight * 1.2!
    End Sub

    '-----------------------------------------------------------------------
    Protected Overrides Sub DisposeDX()

        If meshFont IsNot Nothing Then
            For i As Integer = meshFont.GetLowerBound(0) To meshFont.GetUpperBound(0)
                If meshFont(i) IsNot Nothing Then
                    If meshFont(i).Disposed = False Then meshFont(i).Dispose()
                End If
            Next
            ' Clearing the array makes Draw's Nothing check skip drawing until InitDX builds new
            ' meshes.
            meshFont = Nothing
        End If

    End Sub

    '-----------------------------------------------------------------------
    Public Overrides Sub Dispose()
        DisposeDX()
        blnDisposed = True
    End Sub
#Region "Properties"

    Public Property Text() As String
        Get
            Return strText
        End Get
        Set(ByVal value As String)
            If strText <> value Then
                strText = value
                'Text in Zeilen aufteilen
                astrTextLines = strText.Split(New String() {ControlChars.CrLf, ControlChars.Lf, ControlChars.Cr}, StringSplitOptions.None)

                ' A CrLf pair counts as one break, as does a lone CR or LF, so "A" & CrLf & "B"
                ' gives two entries, and every entry counts toward the height in Draw.
                ReInit = True
            End If
        End Set
    End Property

    Public Property Color() As Color
        Get
            Return colText
        End Get
        Set(ByVal value As Color)
            colText = value
        End Set
    End Property

    Public Property ExtrusionZ_Pix() As Single
        Get
            Return sngExtrusionZ * 100
        End Get
        Set(ByVal value As Single)
            ' Stored divided by 100 like the constructor argument; a change flags a rebuild
            ' because the extrusion is baked into the meshes.
            sngExtrusionZ = value / 100
            ReInit = True
        End Set
    End Property

#End Region
    '-----------------------------------------------------------------------
    Public Sub Draw()
        'draw Primitive
        If Visible = False Then Exit Sub

        initDraw()

        If ReInit = True Then InitDX()
        ' There is nothing to draw when no text was set or when the device was missing at build
        ' time.
        If meshFont Is Nothing Then Exit Sub

        'Save current Light State
        Dim blnLightState As Boolean = _device.RenderState.Lighting
        ' The saved state is restored after the loop, so other primitives keep their own lighting
        ' setting.
        _device.RenderState.Lighting = True

        'Gesamthöhe aller Zeilen
        Dim sngHtotal As Single = (astrTextLines.GetUpperBound(0) + 1) * sngLineHeight

        ' sngHtotal shifts the whole block: top alignments use 0, middle ones move it down by half
        ' the block height and bottom ones by the full height, while any other value keeps the
        ' positive full height from its declaration.
        If alignObject = ContentAlignment.MiddleCenter Or alignObject = ContentAlignment.MiddleLeft Or alignObject = ContentAlignment.MiddleRight Then
            sngHtotal = -(astrTextLines.GetUpperBound(0) + 1) * sngLineHeight / 2
        ElseIf alignObject = ContentAlignment.TopCenter Or alignObject = ContentAlignment.TopLeft Or alignObject = ContentAlignment.TopRight Then
            sngHtotal = 0.0!
        ElseIf alignObject = ContentAlignment.BottomCenter Or alignObject = ContentAlignment.BottomLeft Or alignObject = ContentAlignment.BottomRight Then
            sngHtotal = -(astrTextLines.GetUpperBound(0) + 1) * sngLineHeight
        End If

        For intLine As Integer = 0 To astrTextLines.GetUpperBound(0)
            If meshFont(intLine) IsNot Nothing Then

                'Transformationsmatrix Mesh(Text)
                Dim matText As Matrix = Matrix.Identity

                'Einzelbuchstaben anordnen
                Dim matOffset As Matrix = Matrix.Identity

                'Rückenextrusion (halbe Extrusionstiefe vor- und zurückversetzen)
                'Y-Shift = Y-Totalshift + Y-Linepos
                Dim sngY As Single = (astrTextLines.GetUpperBound(0) - intLine) * sngLineHeight + sngHtotal

                ' Horizontal offsets use the widest line, so centre and right alignments shift
                ' every line by the same amount instead of aligning each line by its own width.
                If alignObject = ContentAlignment.MiddleCenter Then
                    matOffset.Translate(-sngLineWidth / 2, sngY, sngExtrusionZ / 2)
                ElseIf alignObject = ContentAlignment.MiddleLeft Then
                    matOffset.Translate(0.0!, sngY, sngExtrusionZ / 2)
                ElseIf alignObject = ContentAlignment.MiddleRight Then
                    matOffset.Translate(-sngLineWidth, sngY, sngExtrusionZ / 2)
                ElseIf alignObject = ContentAlignment.TopCenter Then
                    matOffset.Translate(-sngLineWidth / 2, sngY, sngExtrusionZ / 2)
                ElseIf alignObject = ContentAlignment.TopLeft Then
                    matOffset.Translate(0.0!, sngY, sngExtrusionZ / 2)
                ElseIf alignObject = ContentAlignment.TopRight Then
                    matOffset.Translate(-sngLineWidth, sngY, sngExtrusionZ / 2)
                ElseIf alignObject = ContentAlignment.BottomCenter Then
                    matOffset.Translate(-sngLineWidth / 2, sngY, sngExtrusionZ / 2)
                ElseIf alignObject = ContentAlignment.BottomLeft Then
                    matOffset.Translate(0.0!, sngY, sngExtrusionZ / 2)
                ElseIf alignObject = ContentAlignment.BottomRight Then
                    matOffset.Translate(-sngLineWidth, sngY, sngExtrusionZ / 2)
                End If

                ' Because the offset is multiplied in first, the scale that follows also shrinks
                ' these mesh-unit offsets into pixels.
                matText = Matrix.Multiply(matText, matOffset)

                'Scale (Mesh Coord -> Pixel)
                Dim sngScale As Single = sngFontHeight_Pixel / (sngCharHeight * 100.0!)

                ' The scale makes the tallest glyph sngFontHeight_Pixel high in the /100 units, so
                ' 20 pixels over a char height of 0.8 gives 20 / 80 = 0.25; Z stays at 1, so the
                ' extrusion depth is not scaled.
                matOffset = Matrix.Identity
                matOffset.Scale(sngScale, sngScale, 1)
                matText = Matrix.Multiply(matText, matOffset)

                'Lokale Welttransformtaionsmatrix ausrechnen (Zusammenstellung aller Einzeltransformationen)
                calcWorldTransform(matText)

                'World-Transform setzen
                _device.Transform.World = matWorldTransform

                'Set Font Material
                Dim matCol As New Material
                ' Only the ambient colour is set, and its alpha is forced to 255, so the text is
                ' drawn opaque whatever the colour's own alpha.
                matCol.Ambient = System.Drawing.Color.FromArgb(255, colText)
                _device.Material = matCol

                meshFont(intLine).DrawSubset(0)

            End If
        Next

        'set Old Light State
        _device.RenderState.Lighting = blnLightState

    End Sub

End Class
End Namespace
