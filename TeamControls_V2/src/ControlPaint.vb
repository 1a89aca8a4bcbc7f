' Draws rounded rectangles, gradient-filled buttons and elliptical ring sectors with GDI+, all as
' shared routines. Fill routines build a GraphicsPath of the outline, from straight edges plus
' corner arcs or from radial lines plus outer and inner arcs. They then hand that path to one of
' the DrawSmouth fills, chosen by enmBlendMode. The button routines decode an enmButtonState bit
' set, derive an outer band and an inner face from a border width and a corner percentage, stroke
' pens on top, and finish with image and text. Routines that change SmoothingMode or
' InterpolationMode put the caller's values back in Finally blocks, and caught exceptions are
' passed to AppError.Message.
Imports System
Imports System.Drawing
Imports System.Windows.Forms
Imports System.Runtime.InteropServices
Imports System.ComponentModel

Imports System.Drawing.Drawing2D
Imports TeamKernel
Imports TeamKernel.Geometrie2D

''' <summary>
''' Shares its name with System.Windows.Forms.ControlPaint, which is why the disabled-image call
''' further down spells out the full namespace; every member is Shared.
''' </summary>
Public NotInheritable Class ControlPaint



#Region " Constantes "
    ''' <summary>
    ''' Pixel offset added to content and inner rectangles when the Down flag is set; at its value
    ''' of 0 those additions leave every position unchanged.
    ''' </summary>
    Private Const csButtonDownSize As Integer = 0
    ''' <summary>
    ''' Focus of the sigma bell blend in the Convex fill: 0.5 puts the peak of the ending colour in
    ''' the middle of the gradient span.
    ''' </summary>
    Private Const csBlendFocus As Single = 0.5F
    Private Const csEllipsenSektorChecked As Integer = 3

    ''' <summary>
    ''' Corner size threshold in pixels: below it corners count as square (radius 0 in
    ''' GetCornerRect, plain DrawRectangle in DrawRoundedRectangleAuto).
    ''' </summary>
    Private Const MinCornerRoudness As Single = 2
#End Region

#Region " Helper "
    ''' <summary>
    ''' Appends a segment unless both end points coincide, so callers can pass edges that collapse
    ''' to a point without adding empty segments to the figure.
    ''' </summary>
    Private Shared Sub PathAddLine(ByVal path As GraphicsPath, ByVal x1 As Single, ByVal y1 As Single, ByVal x2 As Single, ByVal y2 As Single)
        If x1 = x2 And y1 = y2 Then Exit Sub
        path.AddLine(x1, y1, x2, y2)
    End Sub


    ''' <summary>
    ''' Appends an arc only when its box has positive width and height and the sweep is positive, so
    ''' zero-radius corners drop out and the neighbouring straight edges meet directly.
    ''' </summary>
    Private Shared Sub PathAddArc(ByVal path As GraphicsPath, ByVal x As Single, ByVal y As Single, ByVal w As Single, ByVal h As Single, ByVal startAngle As Single, ByVal sweepAngle As Single)
        If w <= 0.0 Or h <= 0.0 Or sweepAngle <= 0.0 Then Exit Sub
        path.AddArc(x, y, w, h, startAngle, sweepAngle)
    End Sub

    ''' <summary>
    ''' Blends one channel: AnteilFarbe1 is the percentage taken from Farbe1. Example: 200 and 100
    ''' at 70 give (200*70 + 100*30)/100 = 170. The / result is a Double, rounded to Integer on
    ''' return.
    ''' </summary>
    Private Shared Function _ColorMix(ByVal Farbe1 As Integer, ByVal Farbe2 As Integer, ByVal AnteilFarbe1 As Integer) As Integer
        Return (Farbe1 * AnteilFarbe1 + Farbe2 * (100 - AnteilFarbe1)) / 100
    End Function

    'Summiert zwei Farben entsprechend angegebenen Anteil von Farbe1
    Public Shared Function ColorMix(ByVal Color1 As Color, ByVal Color2 As Color, Optional ByVal AnteilFarbe1 As Integer = 50) As Color
        ' Mixes red, green and blue channel by channel; FromArgb with three values makes the
        ' result fully opaque, so the alpha of both inputs is dropped. Example: black at 70 with
        ' white gives 255*30/100 = 76.5 per channel, which rounds to even, 76.
        Return Color.FromArgb(_ColorMix(Color1.R, Color2.R, AnteilFarbe1), _ColorMix(Color1.G, Color2.G, AnteilFarbe1), _ColorMix(Color1.B, Color2.B, AnteilFarbe1))
    End Function

    'Ermittelt die Helligkeit einer Farbe
    Public Shared Function Helligkeit(ByVal Color1 As Color) As Integer
        ' Returns the mean of red, green and blue as a percentage of 255: white gives 100, black
        ' 0, and (128,128,128) gives 384*100/765 = 50.2, rounded to 50. CDbl on the first term
        ' makes the whole sum Double rather than the byte type of the channels.
        Return (CDbl(Color1.R) + Color1.B + Color1.G) * 100 / 765
    End Function


#End Region


#Region " DrawSmouth "
    ''' <summary>
    ''' Solid fill of the path with Color1. This and the other DrawSmouth routines catch only
    ''' ApplicationException; any other exception type reaches the caller.
    ''' </summary>
    Private Shared Sub DrawSmouthNone(ByVal g As Graphics, ByVal PathRect As GraphicsPath, ByVal Color1 As Color)
        Try
            Using SolidBrush As New SolidBrush(Color1)
                g.FillPath(SolidBrush, PathRect)
            End Using

        Catch ex As ApplicationException
            AppError.Message(ex, True)
        End Try

    End Sub


    ''' <summary>
    ''' Linear gradient from Color1 to Color2 at IlluminationAngle degrees across rc, which the
    ''' caller supplies and which may differ from the path bounds; the path limits where the
    ''' gradient shows. An empty rc returns before any brush is built.
    ''' </summary>
    Private Shared Sub DrawSmouthAngle(ByVal g As Graphics, ByVal PathRect As GraphicsPath, ByVal rc As RectangleF, ByVal IlluminationAngle As Integer, ByVal Color1 As Color, ByVal Color2 As Color)
        Try
            If rc.IsEmpty Then Exit Sub
            Using LinearGradientBrush As New LinearGradientBrush(rc, Color1, Color2, IlluminationAngle)
                g.FillPath(LinearGradientBrush, PathRect)
            End Using
        Catch ex As ApplicationException
            AppError.Message(ex, True)
        End Try

    End Sub
    ''' <summary>
    ''' Same gradient as the overload above, but spanned over the path's own bounds, so the colours
    ''' run exactly from one edge of the shape to the other.
    ''' </summary>
    Private Shared Sub DrawSmouthAngle(ByVal g As Graphics, ByVal Path As GraphicsPath, ByVal IlluminationAngle As Integer, ByVal Color1 As Color, ByVal Color2 As Color)
        Try
            Dim rc As RectangleF = Path.GetBounds
            If rc.IsEmpty Then Exit Sub
            Using LinearGradientBrush As New LinearGradientBrush(rc, Color1, Color2, IlluminationAngle)
                g.FillPath(LinearGradientBrush, Path)
            End Using
        Catch ex As ApplicationException
            AppError.Message(ex, True)
        End Try

    End Sub

    ''' <summary>
    ''' Convex look: the brush runs from Color2 to Color1 with isAngleScaleable True, and the sigma
    ''' bell at focus csBlendFocus and scale 1 peaks at Color1 in the middle of the span, falling
    ''' back to Color2 at both edges.
    ''' </summary>
    Private Shared Sub DrawSmouthConvex(ByVal g As Graphics, ByVal PathRect As GraphicsPath, ByVal rc As RectangleF, ByVal IlluminationAngle As Integer, ByVal Color1 As Color, ByVal Color2 As Color)
        Try
            If rc.IsEmpty Then Exit Sub
            Using LinearGradientBrush As New LinearGradientBrush(rc, Color2, Color1, IlluminationAngle, True)
                LinearGradientBrush.SetSigmaBellShape(csBlendFocus, 1)
                g.FillPath(LinearGradientBrush, PathRect)
            End Using

        Catch ex As ApplicationException
            AppError.Message(ex, True)
        End Try

    End Sub
    ''' <summary>
    ''' Bounds-based twin of the convex fill above, used for ellipse sectors where no separate
    ''' rectangle is passed.
    ''' </summary>
    Private Shared Sub DrawSmouthConvex(ByVal g As Graphics, ByVal Path As GraphicsPath, ByVal IlluminationAngle As Integer, ByVal Color1 As Color, ByVal Color2 As Color)
        Try
            Dim rc As RectangleF = Path.GetBounds
            If rc.IsEmpty Then Exit Sub
            Using LinearGradientBrush As New LinearGradientBrush(rc, Color2, Color1, IlluminationAngle, True)
                LinearGradientBrush.SetSigmaBellShape(csBlendFocus, 1)
                g.FillPath(LinearGradientBrush, Path)
            End Using

        Catch ex As ApplicationException
            AppError.Message(ex, True)
        End Try

    End Sub

    ''' <summary>
    ''' Radial fill: an ellipse around the path bounds, with radii of 1.42 times the half extents so
    ''' it reaches past the bounds' corners, becomes a PathGradientBrush with Color1 at the centre
    ''' and Color2 on the ellipse. Example: bounds 100 by 50 give radii 71 and 35.5; a corner lies
    ''' at (50/71)^2 + (25/35.5)^2 = 0.99 of the ellipse, just inside.
    ''' </summary>
    Private Shared Sub DrawSmouthPoint(ByVal g As Graphics, ByVal PathRect As GraphicsPath, ByVal Color1 As Color, ByVal Color2 As Color)
        Try
            Dim RadiusHoriz, QradiusVert As Single
            Dim GraphicsPath As New GraphicsPath()
            Dim rc As RectangleF = PathRect.GetBounds
            Dim colorList(0) As Color
            Dim fpCenterX As Single = rc.X + rc.Width / 2
            Dim fpCenterY As Single = rc.Y + rc.Height / 2
            RadiusHoriz = CSng(rc.Width / 2 * 1.42F)
            QradiusVert = CSng(rc.Height / 2 * 1.42F)
            GraphicsPath.AddEllipse(CSng(fpCenterX - RadiusHoriz), CSng(fpCenterY - QradiusVert), 2 * RadiusHoriz, 2 * QradiusVert)

            Using PathGradientBrush As New PathGradientBrush(GraphicsPath)
                PathGradientBrush.CenterColor = Color1
                colorList(0) = Color2
                PathGradientBrush.SurroundColors = colorList
                ' The bell blend with focus 1 keeps the centre colour strongest at the centre
                ' point and lets it fade smoothly outwards; only the original path is filled, so
                ' the part of the ellipse outside it is never painted.
                PathGradientBrush.SetSigmaBellShape(1, 1)
                g.FillPath(PathGradientBrush, PathRect)
            End Using
            GraphicsPath.Dispose()
        Catch ex As ApplicationException
            AppError.Message(ex, True)
        End Try

    End Sub

    ''' <summary>
    ''' The rc argument is overwritten with the path bounds before use, so this overload fills
    ''' exactly like the one above, whatever rectangle the caller passes.
    ''' </summary>
    Private Shared Sub DrawSmouthPoint(ByVal g As Graphics, ByVal Path As GraphicsPath, ByVal rc As RectangleF, ByVal Color1 As Color, ByVal Color2 As Color)
        Try
            Dim RadiusHoriz, QradiusVert As Single
            Dim GraphicsPath As New GraphicsPath()
            Dim colorList(0) As Color
            rc = Path.GetBounds
            Dim fpCenterX As Single = rc.X + rc.Width / 2
            Dim fpCenterY As Single = rc.Y + rc.Height / 2
            RadiusHoriz = CSng(rc.Width / 2 * 1.42F)
            QradiusVert = CSng(rc.Height / 2 * 1.42F)
            GraphicsPath.AddEllipse(CSng(fpCenterX - RadiusHoriz), CSng(fpCenterY - QradiusVert), 2 * RadiusHoriz, 2 * QradiusVert)

            Using PathGradientBrush As New PathGradientBrush(GraphicsPath)
                PathGradientBrush.CenterColor = Color1
                colorList(0) = Color2
                PathGradientBrush.SurroundColors = colorList
                PathGradientBrush.SetSigmaBellShape(1, 1)
                g.FillPath(PathGradientBrush, Path)
            End Using
            GraphicsPath.Dispose()
        Catch ex As ApplicationException
            AppError.Message(ex, True)
        End Try

    End Sub
#End Region

#Region " Rechteck abgerundet "
    ''' <summary>
    ''' Strokes the outline of rc with quarter arcs whose bounding box is size, so the corner radius
    ''' is half of size. An open side leaves its edge out; with blnClosed a straight line closes
    ''' that side instead, with square corners there.
    ''' </summary>
    Public Shared Sub DrawRoundedRectangle(ByVal g As Graphics, ByVal p As Pen, ByVal rc As Rectangle, ByVal size As Size, Optional ByVal OpenSide As enmOpenSide = enmOpenSide.None, Optional ByVal blnClosed As Boolean = True)
        Dim smBack As SmoothingMode = g.SmoothingMode
        g.SmoothingMode = SmoothingMode.AntiAlias
        Try


            'Ein Rechteck ist ein abgerundetes Rechteck mit Radius 0


            If size.Width > 0 And size.Height > 0 Then

                ' CRx and CRy are the x values where the straight top and bottom edges start and
                ' stop; CBx and CBy are the y values of the straight side edges. Example: rc
                ' (0,0,100,40) with size 8x8 gives 4, 96, 4 and 36, and the top-right arc fills
                ' the 8x8 box at x 92.
                Dim CRx As Single = rc.Left + size.Width / 2
                Dim CRy As Single = rc.Right - size.Width / 2
                Dim CBx As Single = rc.Top + size.Height / 2
                Dim CBy As Single = rc.Bottom - size.Height / 2

                ' Edges and arcs go clockwise from the top edge; each open-side case draws the
                ' remaining three sides and runs its edges straight to the corners of the open
                ' side.
                Select Case OpenSide
                    Case enmOpenSide.None
                        'Top -X
                        g.DrawLine(p, CRx, rc.Top, CRy, rc.Top)
                        'Top Right Ecke
                        g.DrawArc(p, rc.Right - size.Width, rc.Top, size.Width, size.Height, 270, 90)

                        'Right - Y
                        g.DrawLine(p, rc.Right, CBx, rc.Right, CBy)
                        g.DrawArc(p, rc.Right - size.Width, rc.Bottom - size.Height, size.Width, size.Height, 0, 90)

                        'Bottom -X
                        g.DrawLine(p, CRy, rc.Bottom, CRx, rc.Bottom)
                        g.DrawArc(p, rc.Left, rc.Bottom - size.Height, size.Width, size.Height, 90, 90)

                        'Left -Y
                        g.DrawLine(p, rc.Left, CBy, rc.Left, CBx)
                        g.DrawArc(p, rc.Left, rc.Top, size.Width, size.Height, 180, 90)


                    Case enmOpenSide.Top
                        'Right - Y
                        g.DrawLine(p, rc.Right, rc.Top, rc.Right, CBy)
                        g.DrawArc(p, rc.Right - size.Width, rc.Bottom - size.Height, size.Width, size.Height, 0, 90)

                        'Bottom -X
                        g.DrawLine(p, CRy, rc.Bottom, CRx, rc.Bottom)
                        g.DrawArc(p, rc.Left, rc.Bottom - size.Height, size.Width, size.Height, 90, 90)

                        'Left -Y
                        g.DrawLine(p, rc.Left, CBy, rc.Left, rc.Top)
                        ' With blnClosed the open side gets a straight line across the full width,
                        ' so both corners on that side stay square.
                        If blnClosed Then
                            g.DrawLine(p, rc.Left, rc.Top, rc.Right, rc.Top)
                        End If
                    Case enmOpenSide.Bootom
                        'Left -Y
                        g.DrawLine(p, rc.Left, rc.Bottom, rc.Left, CBx)
                        g.DrawArc(p, rc.Left, rc.Top, size.Width, size.Height, 180, 90)

                        'Top -X
                        g.DrawLine(p, CRx, rc.Top, CRy, rc.Top)
                        'Top Right Ecke
                        g.DrawArc(p, rc.Right - size.Width, rc.Top, size.Width, size.Height, 270, 90)

                        'Right - Y
                        g.DrawLine(p, rc.Right, CBx, rc.Right, rc.Bottom)
                        If blnClosed Then
                            g.DrawLine(p, rc.Right, rc.Bottom, rc.Left, rc.Bottom)
                        End If
                    Case enmOpenSide.Left

                        'Top -X
                        g.DrawLine(p, rc.Left, rc.Top, CRy, rc.Top)
                        'Top Right Ecke
                        g.DrawArc(p, rc.Right - size.Width, rc.Top, size.Width, size.Height, 270, 90)

                        'Right - Y
                        g.DrawLine(p, rc.Right, CBx, rc.Right, CBy)
                        g.DrawArc(p, rc.Right - size.Width, rc.Bottom - size.Height, size.Width, size.Height, 0, 90)

                        'Bottom -X
                        g.DrawLine(p, CRy, rc.Bottom, rc.Left, rc.Bottom)
                        If blnClosed Then
                            g.DrawLine(p, rc.Left, rc.Bottom, rc.Left, rc.Top)
                        End If

                    Case enmOpenSide.Right
                        'Bottom -X
                        g.DrawLine(p, rc.Right, rc.Bottom, CRx, rc.Bottom)
                        g.DrawArc(p, rc.Left, rc.Bottom - size.Height, size.Width, size.Height, 90, 90)

                        'Left -Y
                        g.DrawLine(p, rc.Left, CBy, rc.Left, CBx)
                        g.DrawArc(p, rc.Left, rc.Top, size.Width, size.Height, 180, 90)


                        'Top -X
                        g.DrawLine(p, CRx, rc.Top, rc.Right, rc.Top)

                        If blnClosed Then
                            g.DrawLine(p, rc.Right, rc.Top, rc.Right, rc.Bottom)
                        End If
                End Select
            Else
                ' Without rounding, blnClosed overrides OpenSide and all four sides are drawn; an
                ' open side only shows when blnClosed is False.
                If blnClosed Then OpenSide = enmOpenSide.None
                Select Case OpenSide
                    Case enmOpenSide.None
                        g.DrawLine(p, rc.Left, rc.Top, rc.Right, rc.Top)         'Top
                        g.DrawLine(p, rc.Right, rc.Top, rc.Right, rc.Bottom)     'Rechts
                        g.DrawLine(p, rc.Right, rc.Bottom, rc.Left, rc.Bottom)   'Bottom 
                        g.DrawLine(p, rc.Left, rc.Bottom, rc.Left, rc.Top)      'Left
                    Case enmOpenSide.Top
                        g.DrawLine(p, rc.Right, rc.Top, rc.Right, rc.Bottom)     'Rechts
                        g.DrawLine(p, rc.Right, rc.Bottom, rc.Left, rc.Bottom)   'Bottom 
                        g.DrawLine(p, rc.Left, rc.Bottom, rc.Left, rc.Top)      'Left
                    Case enmOpenSide.Bootom
                        g.DrawLine(p, rc.Left, rc.Bottom, rc.Left, rc.Top)      'Left
                        g.DrawLine(p, rc.Left, rc.Top, rc.Right, rc.Top)         'Top
                        g.DrawLine(p, rc.Right, rc.Top, rc.Right, rc.Bottom)     'Rechts
                    Case enmOpenSide.Left
                        g.DrawLine(p, rc.Left, rc.Top, rc.Right, rc.Top)         'Top
                        g.DrawLine(p, rc.Right, rc.Top, rc.Right, rc.Bottom)     'Rechts
                        g.DrawLine(p, rc.Right, rc.Bottom, rc.Left, rc.Bottom)   'Bottom 

                    Case enmOpenSide.Right
                        g.DrawLine(p, rc.Right, rc.Bottom, rc.Left, rc.Bottom)   'Bottom 
                        g.DrawLine(p, rc.Left, rc.Bottom, rc.Left, rc.Top)      'Left
                        g.DrawLine(p, rc.Left, rc.Top, rc.Right, rc.Top)         'Top

                End Select
            End If


        Catch ex As Exception
            AppError.Message(ex, True)
        Finally
            ' Finally puts the caller's smoothing mode back on every exit, including after an
            ' error.
            g.SmoothingMode = smBack
        End Try

    End Sub

    ''' <summary>
    ''' Turns CornerRoundness, a percentage of the rectangle's extent, into the arc box for
    ''' DrawRoundedRectangle, using the smaller of the width- and height-based values for both
    ''' sides, rounded to Integer. Example: 100x40 at 20 gives 20 and 8, so an 8x8 box; at 1 it
    ''' gives 1 and 0, below MinCornerRoudness, so the plain branch runs.
    ''' </summary>
    Public Shared Sub DrawRoundedRectangleAuto(ByVal g As Graphics, ByVal p As Pen, ByVal rc As Rectangle, ByVal CornerRoundness As Single, Optional ByVal OpenSide As enmOpenSide = enmOpenSide.None, Optional ByVal blnClosed As Boolean = True)
        Try

            Dim H, B, MinHB As Integer
            Dim sz As Size
            H = CornerRoundness / 100 * (rc.Right - rc.Left)
            B = CornerRoundness / 100 * (rc.Bottom - rc.Top)
            MinHB = Math.Min(H, B)
            sz = New Size(MinHB, MinHB)
            If MinHB >= MinCornerRoudness Then
                DrawRoundedRectangle(g, p, rc, sz, OpenSide, blnClosed)

            Else
                ' DrawRectangle draws all four sides, so OpenSide and blnClosed have no effect in
                ' this branch.
                g.DrawRectangle(p, rc)
            End If

        Catch ex As Exception
            AppError.Message(ex, True)
        End Try

    End Sub


    ''' <summary>
    ''' Fills a rounded shape whose corner radii come from the gap between two rectangles: rcRound
    ''' is the outer boundary and rcRect the straight-edged core, so each side's inset becomes that
    ''' side's corner radius. The path is built edge by edge with PathAddLine and PathAddArc, then
    ''' filled by the DrawSmouth routine for BlendMode, at raised smoothing and interpolation
    ''' quality.
    ''' </summary>
    Public Shared Sub DrawRoundedSmouthRectange(ByVal g As Graphics, ByVal rcRound As RectangleF, ByVal rcRect As RectangleF, ByVal BlendMode As enmBlendMode, ByVal IlluminationAngle As Integer, ByVal Color1 As Color, ByVal Color2 As Color, Optional ByVal OpenSide As enmOpenSide = enmOpenSide.None, Optional ByVal blnClosed As Boolean = True)

        Dim smBack As SmoothingMode = g.SmoothingMode
        Dim ipMode As InterpolationMode = g.InterpolationMode
        Try
            g.SmoothingMode = SmoothingMode.HighQuality
            g.InterpolationMode = InterpolationMode.High

            Dim PathRect As New GraphicsPath()
            Dim RadiusHoriz, RadiusHorizOuter, Quradiushoriz As Single
            Dim RadiusVert, QRadiusVert, QradiusVertOuter As Single
            ' Insets per side: RadiusHoriz left, RadiusHorizOuter right, RadiusVert top,
            ' QradiusVertOuter bottom; each arc box is twice its inset. Example: rcRound
            ' (0,0,100,40) and rcRect (4,4,92,32) give insets of 4, so the top-right arc box
            ' starts at x 96-4 = 92 and is 8 wide, ending on the outer edge at 100.
            RadiusHoriz = rcRect.Left - rcRound.Left
            RadiusHorizOuter = rcRound.Right - rcRect.Right
            Quradiushoriz = rcRound.Width - rcRect.Width


            RadiusVert = rcRect.Top - rcRound.Top
            QradiusVertOuter = rcRound.Bottom - rcRect.Bottom
            QRadiusVert = rcRound.Height - rcRect.Height


            ' When the total width or height difference is under 4 pixels the corners are too
            ' small to round and the fill uses plain rectangle edges. Example: equal rectangles,
            ' as GetCornerRect returns for radius 0, give differences of 0.
            If Quradiushoriz < 4 Or QRadiusVert < 4 Then
                ' A closed shape, or one with no open side, is the full rectangle; only an open
                ' side with blnClosed False builds three separate edges.
                If OpenSide = enmOpenSide.None Or blnClosed Then
                    PathRect.AddRectangle(rcRound)

                Else
                    ' FillPath treats an unclosed figure as closed, so the three edges still
                    ' enclose an area; the open side just has no segment of its own.
                    Select Case OpenSide
                        Case enmOpenSide.Top
                            'Rechte Seite
                            PathAddLine(PathRect, rcRound.Right, rcRound.Top, rcRound.Right, rcRound.Bottom)
                            'Untere Seite
                            PathAddLine(PathRect, rcRound.Left, rcRound.Bottom, rcRound.Right, rcRound.Bottom)
                            'Linke Seite
                            PathAddLine(PathRect, rcRound.Left, rcRound.Top, rcRound.Left, rcRound.Bottom)

                        Case enmOpenSide.Bootom
                            'Linke Seite
                            PathAddLine(PathRect, rcRound.Left, rcRound.Bottom, rcRound.Left, rcRound.Top)
                            'Obere Seite
                            PathAddLine(PathRect, rcRound.Left, rcRound.Top, rcRound.Right, rcRound.Top)
                            'Rechte Seite
                            PathAddLine(PathRect, rcRound.Right, rcRound.Top, rcRound.Right, rcRound.Bottom)

                        Case enmOpenSide.Left
                            'Obere Seite
                            PathAddLine(PathRect, rcRound.Left, rcRound.Top, rcRound.Right, rcRound.Top)
                            'Rechte Seite
                            PathAddLine(PathRect, rcRound.Right, rcRound.Top, rcRound.Right, rcRound.Bottom)
                            'Untere Seite
                            PathAddLine(PathRect, rcRound.Right, rcRound.Bottom, rcRound.Left, rcRound.Bottom)

                        Case enmOpenSide.Right
                            'Untere Seite
                            PathAddLine(PathRect, rcRound.Left, rcRound.Bottom, rcRound.Right, rcRound.Bottom)
                            'Linke Seite
                            PathAddLine(PathRect, rcRound.Left, rcRound.Top, rcRound.Left, rcRound.Bottom)
                            'Obere Seite
                            PathAddLine(PathRect, rcRound.Left, rcRound.Top, rcRound.Right, rcRound.Top)
                    End Select
                End If
            Else
                '###############################################################################################
                Select Case OpenSide
                    ' Closed outline, clockwise from the top edge: each arc starts where the
                    ' previous straight edge ends, so the figure is one continuous boundary.
                    Case enmOpenSide.None
                        'Obere Seite
                        PathAddLine(PathRect, rcRect.Left, rcRound.Top, rcRect.Right, rcRound.Top)
                        'Rechte obere Ecke
                        PathAddArc(PathRect, rcRect.Right - RadiusHorizOuter, rcRound.Top, 2 * RadiusHorizOuter, 2 * RadiusVert, 270, 90)
                        'Rechte Seite
                        PathAddLine(PathRect, rcRound.Right, rcRect.Top, rcRound.Right, rcRect.Bottom)

                        'Rechte untere Ecke
                        PathAddArc(PathRect, rcRect.Right - RadiusHorizOuter, rcRect.Bottom - QradiusVertOuter, 2 * RadiusHorizOuter, 2 * QradiusVertOuter, 0, 90)
                        'Untere Seite
                        PathAddLine(PathRect, rcRect.Left, rcRound.Bottom, rcRect.Right, rcRound.Bottom)

                        'Linke untere Ecke
                        PathAddArc(PathRect, rcRect.Left - RadiusHoriz, rcRect.Bottom - QradiusVertOuter, 2 * RadiusHoriz, 2 * QradiusVertOuter, 90, 90)
                        'Linke Seite
                        PathAddLine(PathRect, rcRound.Left, rcRect.Top, rcRound.Left, rcRect.Bottom)

                        'Linke obere Ecke
                        PathAddArc(PathRect, rcRect.Left - RadiusHoriz, rcRound.Top, 2 * RadiusHoriz, 2 * RadiusVert, 180, 90)

                    ' Open top: the right and left sides run all the way to rcRound.Top and both
                    ' top arcs are left out; blnClosed then adds a straight top edge.
                    Case enmOpenSide.Top
                        'Rechte Seite
                        PathAddLine(PathRect, rcRound.Right, rcRound.Top, rcRound.Right, rcRect.Bottom)

                        'Rechte untere Ecke
                        PathAddArc(PathRect, rcRect.Right - RadiusHorizOuter, rcRect.Bottom - QradiusVertOuter, 2 * RadiusHorizOuter, 2 * QradiusVertOuter, 0, 90)
                        'Untere Seite
                        PathAddLine(PathRect, rcRect.Right, rcRound.Bottom, rcRect.Left, rcRound.Bottom)


                        'Linke untere Ecke
                        PathAddArc(PathRect, rcRect.Left - RadiusHoriz, rcRect.Bottom - QradiusVertOuter, 2 * RadiusHoriz, 2 * QradiusVertOuter, 90, 90)
                        'Linke Seite
                        PathAddLine(PathRect, rcRound.Left, rcRect.Bottom, rcRound.Left, rcRound.Top)
                        ' Exit Select skips only the closing edge; the fill after the Select still
                        ' runs.
                        If Not blnClosed Then Exit Select
                        PathAddLine(PathRect, rcRound.Left, rcRound.Top, rcRound.Right, rcRound.Top)

                    Case enmOpenSide.Bootom
                        'Linke Seite
                        PathAddLine(PathRect, rcRound.Left, rcRound.Bottom, rcRound.Left, rcRect.Top)

                        'Linke obere Ecke
                        PathAddArc(PathRect, rcRect.Left - RadiusHoriz, rcRound.Top, 2 * RadiusHoriz, 2 * RadiusVert, 180, 90)
                        'Obere Seite
                        PathAddLine(PathRect, rcRect.Left, rcRound.Top, rcRect.Right, rcRound.Top)

                        'Rechte obere Ecke
                        PathAddArc(PathRect, rcRect.Right - RadiusHorizOuter, rcRound.Top, 2 * RadiusHorizOuter, 2 * RadiusVert, 270, 90)
                        'Rechte Seite
                        PathAddLine(PathRect, rcRound.Right, rcRect.Top, rcRound.Right, rcRound.Bottom)
                        If Not blnClosed Then Exit Select
                        PathAddLine(PathRect, rcRound.Left, rcRound.Bottom, rcRound.Right, rcRound.Bottom)

                    Case enmOpenSide.Left
                        'Obere Seite
                        PathAddLine(PathRect, rcRound.Left, rcRound.Top, rcRect.Right, rcRound.Top)

                        'Rechte obere Ecke
                        PathAddArc(PathRect, rcRect.Right - RadiusHorizOuter, rcRound.Top, 2 * RadiusHorizOuter, 2 * RadiusVert, 270, 90)
                        'Rechte Seite
                        PathAddLine(PathRect, rcRound.Right, rcRect.Top, rcRound.Right, rcRect.Bottom)


                        'Rechte untere Ecke
                        PathAddArc(PathRect, rcRect.Right - RadiusHorizOuter, rcRect.Bottom - QradiusVertOuter, 2 * RadiusHorizOuter, 2 * QradiusVertOuter, 0, 90)
                        'Untere Seite
                        PathAddLine(PathRect, rcRect.Right, rcRound.Bottom, rcRound.Left, rcRound.Bottom)
                        If Not blnClosed Then Exit Select
                        PathAddLine(PathRect, rcRound.Left, rcRound.Top, rcRound.Left, rcRound.Bottom)
                    Case enmOpenSide.Right

                        'Untere Seite
                        PathAddLine(PathRect, rcRound.Right, rcRound.Bottom, rcRect.Left, rcRound.Bottom)

                        'Linke untere Ecke
                        PathAddArc(PathRect, rcRect.Left - RadiusHoriz, rcRect.Bottom - QradiusVertOuter, 2 * RadiusHoriz, 2 * QradiusVertOuter, 90, 90)
                        'Linke Seite
                        PathAddLine(PathRect, rcRound.Left, rcRect.Top, rcRound.Left, rcRect.Bottom)

                        'Linke obere Ecke
                        PathAddArc(PathRect, rcRect.Left - RadiusHoriz, rcRound.Top, 2 * RadiusHoriz, 2 * RadiusVert, 180, 90)
                        'Obere Seite
                        PathAddLine(PathRect, rcRect.Left, rcRound.Top, rcRound.Right, rcRound.Top)
                        If Not blnClosed Then Exit Select
                        PathAddLine(PathRect, rcRound.Right, rcRound.Top, rcRound.Right, rcRound.Bottom)

                End Select
            End If

            ' Flat fills nothing here; DrawRoundedSmoothButton paints Flat buttons through the
            ' solid overload and a pen instead. The Angle and Convex fills span rcRound rather
            ' than the path bounds. The alias members of enmBlendMode share values with None or
            ' Angle, so they land in those cases.
            Select Case BlendMode
                Case enmBlendMode.Flat
                Case enmBlendMode.None
                    DrawSmouthNone(g, PathRect, Color1)
                Case enmBlendMode.Angle
                    DrawSmouthAngle(g, PathRect, rcRound, IlluminationAngle, Color1, Color2)
                Case enmBlendMode.Convex
                    DrawSmouthConvex(g, PathRect, rcRound, IlluminationAngle, Color1, Color2)
                Case enmBlendMode.Point
                    DrawSmouthPoint(g, PathRect, rcRound, Color1, Color2)
            End Select
            PathRect.Dispose()

        Catch ex As ApplicationException
            AppError.Message(ex, True)
        Finally
            ' Finally restores both modes even when an exception other than ApplicationException
            ' leaves this routine, so the caller's later drawing keeps its settings.
            g.SmoothingMode = smBack
            g.InterpolationMode = ipMode
        End Try

    End Sub

    ''' <summary>
    ''' Solid-fill shortcut with BlendMode None and Color1; the 0 angle and Color.Black only
    ''' complete the parameter list and are not read by the None fill. The Rectangle arguments widen
    ''' implicitly to RectangleF.
    ''' </summary>
    Public Shared Sub DrawRoundedSmouthRectange(ByVal g As Graphics, ByVal rcRound As Rectangle, ByVal rcRect As Rectangle, ByVal Color1 As Color, Optional ByVal OpenSide As enmOpenSide = enmOpenSide.None, Optional ByVal blnClosed As Boolean = True)
        DrawRoundedSmouthRectange(g, rcRound, rcRect, enmBlendMode.None, 0, Color1, Color.Black, OpenSide, blnClosed)
    End Sub


#End Region

#Region " Button Abgerundet "


    ''' <summary>
    ''' Returns the straight-edged core for a corner percentage: the corner size is CornerRoundness
    ''' percent of width and of height, and the radius is half the smaller one. Example: 100x40 at
    ''' 20 gives 20 and 8, radius 4, core (4,4,92,32). Radii under MinCornerRoudness become 0, so
    ''' the core equals rc and the fill falls back to a plain rectangle.
    ''' </summary>
    Private Shared Function GetCornerRect(ByVal rc As Rectangle, ByVal CornerRoundness As Integer, Optional ByVal blnDown As Boolean = False) As Rectangle

        Try

            Dim CornerWidth, CornerHeight, Radius As Integer
            CornerWidth = CornerRoundness / 100 * (rc.Right - rc.Left)
            CornerHeight = CornerRoundness / 100 * (rc.Bottom - rc.Top)

            Radius = Math.Min(CornerWidth, CornerHeight) / 2
            If Radius < MinCornerRoudness Then Radius = 0

            ' Both states get the same core size, reduced by csButtonDownSize; Down only shifts
            ' the origin by that amount.
            If blnDown Then
                Return New Rectangle(rc.Left + Radius + csButtonDownSize, rc.Top + Radius + csButtonDownSize, rc.Width - 2 * Radius - csButtonDownSize, rc.Height - 2 * Radius - csButtonDownSize)

            Else
                Return New Rectangle(rc.Left + Radius, rc.Top + Radius, rc.Width - 2 * Radius - csButtonDownSize, rc.Height - 2 * Radius - csButtonDownSize)

            End If

        Catch ex As Exception
            ' After AppError.Message the function ends without Return and yields an empty
            ' Rectangle.
            AppError.Message(ex, True)
        End Try

    End Function

    ''' <summary>
    ''' Draws the button's image and text inside its client rectangle, moved by csButtonDownSize
    ''' when the Down flag is set. A disabled button gets a foreground colour pushed towards the far
    ''' end of the brightness scale, and its image goes through the Windows Forms disabled
    ''' rendering.
    ''' </summary>
    Private Shared Sub DrawTextAndImage(ByVal g As Graphics, ByVal MyBaseButton As ButtonBase, ByVal ForeColor As Color, ByVal ButtonState As enmButtonState)
        Try
            Dim Down As Boolean = (ButtonState And ControlPaint.enmButtonState.Down) > 0
            Dim rc As Rectangle
            If Down Then
                With MyBaseButton.ClientRectangle
                    rc = New Rectangle(.X + csButtonDownSize, .Y + csButtonDownSize, .Width, .Height)
                End With


            Else
                rc = MyBaseButton.ClientRectangle
            End If

            If Not MyBaseButton.Enabled Then
                ' Bright text is darkened and dark text lightened, keeping 70 percent of the
                ' original. Example: (200,200,200) gives 78, above 50, and becomes 140 per
                ' channel; black becomes 76 per channel.
                If Helligkeit(ForeColor) > 50 Then
                    ForeColor = ColorMix(ForeColor, Color.Black, 70)
                Else
                    ForeColor = ColorMix(ForeColor, Color.White, 70)
                End If
            End If

            If MyBaseButton.Image IsNot Nothing Then
                Dim rctText As New Rectangle
                Dim pt As Point = New Point(6, 4)

                ' MiddleRight places the image right after a text area, leaving 20 pixels beyond
                ' the image. TopCenter centres the image at the top with text below, and
                ' MiddleCenter centres the image and draws no text. Every other alignment puts the
                ' image at x 20 with text starting right after the image.
                Select Case MyBaseButton.ImageAlign
                    ' Example with width 120 and a 16-pixel image: the text box spans 0 to 84, the
                    ' image sits at x 84, and 20 pixels remain to the right edge.
                    Case ContentAlignment.MiddleRight
                        rctText.Width = rc.Width - MyBaseButton.Image.Width - 20
                        rctText.Height = rc.Height
                        rctText.X = 0
                        rctText.Y = 0
                        pt.X = rctText.Width
                        pt.Y = rc.Height / 2 - MyBaseButton.Image.Height / 2 - 1
                    Case ContentAlignment.TopCenter
                        pt.Y = 2
                        pt.X = (rc.Width - MyBaseButton.Image.Width) / 2 - 1
                        rctText.Width = rc.Width
                        rctText.Height = rc.Height - MyBaseButton.Image.Height - 4
                        rctText.X = rc.X
                        rctText.Y = MyBaseButton.Image.Height
                    Case ContentAlignment.MiddleCenter
                        pt.X = (rc.Width - MyBaseButton.Image.Width) / 2 - 1
                        pt.Y = (rc.Height - MyBaseButton.Image.Height) / 2 - 1

                        rctText.Width = 0
                        rctText.Height = 0
                        rctText.X = rc.Width
                        rctText.Y = rc.Height

                    ' Example: a 120x30 button with a 16x16 image puts the image at (20, 15-8-1 =
                    ' 6) and the text box at x 36, 84 wide and 30 high.
                    Case Else
                        pt.X = 20
                        pt.Y = rc.Height / 2 - MyBaseButton.Image.Height / 2 - 1
                        rctText.Width = rc.Width - MyBaseButton.Image.Width - pt.X
                        rctText.Height = rc.Height
                        rctText.X = pt.X + MyBaseButton.Image.Width
                        rctText.Y = 0
                End Select

                If Down Then
                    pt.X = pt.X + csButtonDownSize
                    pt.Y = pt.Y + csButtonDownSize
                End If
                'Bild Zeichnen
                If MyBaseButton.Enabled Then
                    g.DrawImage(MyBaseButton.Image, pt)
                Else

                    ' The Windows Forms routine is named in full because this class's own name
                    ' would otherwise take precedence.
                    System.Windows.Forms.ControlPaint.DrawImageDisabled(g, MyBaseButton.Image, pt.X, pt.Y, MyBaseButton.BackColor)
                End If

                'Text ausgeben
                If Not ContentAlignment.MiddleCenter = MyBaseButton.ImageAlign Then
                    Dim rctfText As RectangleF
                    rctfText.X = rctText.X
                    rctfText.Y = rctText.Y
                    If Down Then
                        rctfText.X = rctfText.X + csButtonDownSize
                        rctfText.Y = rctfText.Y + csButtonDownSize
                    End If
                    rctfText.Width = rctText.Width
                    rctfText.Height = rctText.Height
                    Using MyForeColorBrush As New SolidBrush(ForeColor)
                        ' GetStringFormat returns a new StringFormat on each call, so Using
                        ' disposes it here; HotkeyPrefix.Show renders an ampersand as an
                        ' underlined mnemonic letter instead of printing it.
                        Using sf As StringFormat = GetStringFormat(MyBaseButton.TextAlign)
                            sf.HotkeyPrefix = System.Drawing.Text.HotkeyPrefix.Show
                            g.DrawString(MyBaseButton.Text, MyBaseButton.Font, MyForeColorBrush, rctfText, sf)
                        End Using


                    End Using

                End If
            Else
                ' Without an image the text uses the whole client rectangle, already moved for
                ' Down when rc was built.
                Dim rctfText As RectangleF

                rctfText.X = rc.X
                rctfText.Y = rc.Y
                rctfText.Width = rc.Width
                rctfText.Height = rc.Height


                Using MyForeColorBrush As New SolidBrush(ForeColor)

                    Using sf As StringFormat = GetStringFormat(MyBaseButton.TextAlign)
                        sf.HotkeyPrefix = System.Drawing.Text.HotkeyPrefix.Show
                        g.DrawString(MyBaseButton.Text, MyBaseButton.Font, MyForeColorBrush, rctfText, sf)

                    End Using
                End Using

            End If
        Catch ex As Exception
            AppError.Message(ex, True)
        End Try

    End Sub


    ''' <summary>
    ''' Maps the nine ContentAlignment values to horizontal Alignment and vertical LineAlignment. A
    ''' value outside the enum throws, which its own handler catches before returning a default
    ''' StringFormat (near and near) after AppError.Message. The caller owns and disposes the
    ''' returned object.
    ''' </summary>
    Private Shared Function GetStringFormat(ByVal contentAlignment As ContentAlignment) As StringFormat

        Try
            If Not [Enum].IsDefined(GetType(ContentAlignment), CInt(contentAlignment)) Then
                Throw New InvalidEnumArgumentException("contentAlignment", CInt(contentAlignment), GetType(ContentAlignment))
            End If
            Dim stringFormat1 As New StringFormat()

            Select Case contentAlignment
                Case ContentAlignment.MiddleCenter
                    stringFormat1.LineAlignment = StringAlignment.Center
                    stringFormat1.Alignment = StringAlignment.Center
                Case ContentAlignment.MiddleLeft
                    stringFormat1.LineAlignment = StringAlignment.Center
                    stringFormat1.Alignment = StringAlignment.Near
                Case ContentAlignment.MiddleRight
                    stringFormat1.LineAlignment = StringAlignment.Center
                    stringFormat1.Alignment = StringAlignment.Far
                Case ContentAlignment.TopCenter
                    stringFormat1.LineAlignment = StringAlignment.Near
                    stringFormat1.Alignment = StringAlignment.Center
                Case ContentAlignment.TopLeft
                    stringFormat1.LineAlignment = StringAlignment.Near
                    stringFormat1.Alignment = StringAlignment.Near
                Case ContentAlignment.TopRight
                    stringFormat1.LineAlignment = StringAlignment.Near
                    stringFormat1.Alignment = StringAlignment.Far
                Case ContentAlignment.BottomCenter
                    stringFormat1.LineAlignment = StringAlignment.Far
                    stringFormat1.Alignment = StringAlignment.Center
                Case ContentAlignment.BottomLeft
                    stringFormat1.LineAlignment = StringAlignment.Far
                    stringFormat1.Alignment = StringAlignment.Near
                Case ContentAlignment.BottomRight
                    stringFormat1.LineAlignment = StringAlignment.Far
                    stringFormat1.Alignment = StringAlignment.Far
            End Select
            Return stringFormat1

        Catch ex As Exception
            AppError.Message(ex, True)
            Return New StringFormat
        End Try
    End Function


    ''' <summary>
    ''' Builds a Pen from a ControlPen's colour, width and dash style, strokes the auto-rounded
    ''' outline with it, and disposes it when the call returns.
    ''' </summary>
    Private Shared Sub DrawRoundedRectangleAutoPen(ByVal g As Graphics, ByVal CPen As ControlPen, ByVal rc As Rectangle, ByVal CornerRoundness As Integer, Optional ByVal OpenSide As enmOpenSide = enmOpenSide.None, Optional ByVal blnClosed As Boolean = True)
        Try
            Using MyPen As New Pen(CPen.PenColor, CPen.PenWidth)
                MyPen.DashStyle = CPen.PenStyle
                DrawRoundedRectangleAuto(g, MyPen, rc, CornerRoundness, OpenSide, blnClosed)
            End Using
        Catch ex As Exception
            AppError.Message(ex, True)
        End Try

    End Sub

    ''' <summary>
    ''' Paints a complete rounded button: dims the colours when disabled, fills an outer band and an
    ''' inner face, strokes focus, border and hover pens, then draws image and text. Outside Flat
    ''' mode the band uses Color1 and the face runs from Color2 to Color1. The hover pen is stroked
    ''' after the border pen on the same line, so it covers the border.
    ''' </summary>
    Public Shared Sub DrawRoundedSmoothButton(ByVal g As Graphics, ByVal rcAussen As Rectangle, ByVal CornerRoundness As Integer, ByVal Border As Integer, ByVal BlendMode As enmBlendMode, ByVal IlluminationAngle As Integer, ByVal Color1 As Color, ByVal Color2 As Color, ByVal MyBaseButton As ButtonBase, ByVal ButtonState As enmButtonState, ByVal BorderPen As ControlPen, ByVal FocusPen As ControlPen, ByVal MouseOverPen As ControlPen, ByVal ForeColor As Color, Optional ByVal OpenSide As enmOpenSide = enmOpenSide.None, Optional ByVal blnClosed As Boolean = True)
        Try
            Dim ImageDown As Boolean
            Dim Focus As Boolean
            Dim DrawRekInnen As Boolean
            Dim rcInnen As Rectangle
            Dim rcInnenCorner As Rectangle
            Dim rcOuterCorner As Rectangle
            Dim SW, SB As Integer


            Dim InnenPen As ControlPen

            ImageDown = (ButtonState And enmButtonState.Down) > 0
            Focus = (ButtonState And enmButtonState.Focus) > 0
            Dim Hover As Boolean = (ButtonState And enmButtonState.Hover) > 0
            Dim Disabled As Boolean = (ButtonState And enmButtonState.Disabled) > 0
            Dim Checked As Boolean = (ButtonState And enmButtonState.Checked) > 0
            ' Disabled colours: a colour whose Color_GetSaettigung value is nonzero is set to half
            ' that value, for example 80 to 80 - 40 = 40, otherwise it goes through
            ' Color_Aufhellen with 20. If the mean of the two Color_GetGrauwert values is then
            ' under 200, both get Color_Aufhellen with 10.
            If Disabled Then
                SW = TeamTools.Color_GetSaettigung(Color1)
                SB = TeamTools.Color_GetSaettigung(Color2)
                If SW <> 0 Then
                    Color1 = TeamTools.Color_SetSaettigung(Color1, SW - SW / 2)
                Else
                    Color1 = TeamTools.Color_Aufhellen(Color1, 20)
                End If
                If SB <> 0 Then
                    Color2 = TeamTools.Color_SetSaettigung(Color2, SB - SB / 2)
                Else
                    Color2 = TeamTools.Color_Aufhellen(Color2, 20)
                End If

                If (TeamTools.Color_GetGrauwert(Color1) + TeamTools.Color_GetGrauwert(Color2)) / 2 < 200 Then
                    Color1 = TeamTools.Color_Aufhellen(Color1, 10)
                    Color2 = TeamTools.Color_Aufhellen(Color2, 10)
                End If
            End If

            ' The outer core is taken before the open-side enlargement below, so that enlargement
            ' moves only the outer boundary and widens the inset on the open side.
            rcOuterCorner = GetCornerRect(rcAussen, CornerRoundness, ImageDown)

            ' With an open side that is not closed, the outer rectangle grows by Border past that
            ' side, so its edge lies Border pixels beyond the original rectangle. Top and Left
            ' move the origin back; Bottom and Right only add size.
            If OpenSide <> enmOpenSide.None And Not blnClosed Then
                Select Case OpenSide
                    Case enmOpenSide.Top
                        rcAussen.Y = rcAussen.Y - Border
                        rcAussen.Height = rcAussen.Height + Border
                    Case enmOpenSide.Bootom
                        rcAussen.Height = rcAussen.Height + Border
                    Case enmOpenSide.Left
                        rcAussen.X = rcAussen.X - Border
                        rcAussen.Width = rcAussen.Width + Border
                    Case enmOpenSide.Right
                        rcAussen.Width = rcAussen.Width + Border
                End Select
            End If
            ' Flat style: an optional solid face in Color2, then the outline stroked by a solid
            ' pen of width Border in Color1. Only the named Color.Transparent skips the face,
            ' because Color equality also compares the known-colour identity, not only the ARGB
            ' value.
            If BlendMode = enmBlendMode.Flat Or BlendMode = enmBlendMode.Flat Then
                If Color2 <> Color.Transparent Then
                    DrawRoundedSmouthRectange(g, rcAussen, rcOuterCorner, Color2, OpenSide, blnClosed)
                End If
                InnenPen = New ControlPen(Color1, Border, DashStyle.Solid)
                DrawRoundedRectangleAutoPen(g, InnenPen, rcAussen, CornerRoundness, OpenSide, blnClosed)
            Else

                ' The face is inset by Border on every side only if the rectangle is more than
                ' twice Border in each direction. Example: 100x40 at origin with Border 3 gives
                ' (3,3,94,34). With Border 3 and a height of 6 no inset is made, and the face
                ' covers the whole button with no band.
                If Border > 0 AndAlso rcAussen.Width > 2 * Border AndAlso rcAussen.Height > 2 * Border Then
                    If ImageDown Then
                        rcInnen = New Rectangle(rcAussen.X + Border + csButtonDownSize, rcAussen.Y + Border + csButtonDownSize, rcAussen.Width - 2 * Border - csButtonDownSize, rcAussen.Height - 2 * Border - csButtonDownSize)
                    Else
                        rcInnen = New Rectangle(rcAussen.X + Border, rcAussen.Y + Border, rcAussen.Width - 2 * Border - csButtonDownSize, rcAussen.Height - 2 * Border - csButtonDownSize)
                    End If
                    DrawRekInnen = True
                Else
                    rcInnen = rcAussen
                    DrawRekInnen = False
                End If

                rcInnenCorner = GetCornerRect(rcInnen, CornerRoundness, ImageDown)

                ' The band is filled only when a face exists to cover its middle; Angle keeps its
                ' gradient, and any other mode paints the band in solid Color1.
                If DrawRekInnen Then
                    If BlendMode = enmBlendMode.Angle Then
                        DrawRoundedSmouthRectange(g, rcAussen, rcOuterCorner, BlendMode, IlluminationAngle, Color1, Color2, OpenSide, blnClosed)
                    Else
                        DrawRoundedSmouthRectange(g, rcAussen, rcOuterCorner, Color1, OpenSide, blnClosed)
                    End If
                End If
                ' The face reverses the colour order, Color2 to Color1, with the chosen blend, and
                ' is drawn over the band, so only a Border-wide ring of the band stays visible.
                If Not rcInnen.IsEmpty AndAlso Color2 <> Color.Transparent Then
                    DrawRoundedSmouthRectange(g, rcInnen, rcInnenCorner, BlendMode, IlluminationAngle, Color2, Color1, OpenSide, blnClosed)
                End If

            End If

            ' The focus ring sits one pixel inside the face; the border and hover pens sit one
            ' pixel outside the outer rectangle. Hover is skipped for Flat buttons.
            If Focus AndAlso FocusPen.PenWidth > 0 Then DrawRoundedRectangleAutoPen(g, FocusPen, New Rectangle(rcInnen.X + 1, rcInnen.Y + 1, rcInnen.Width - 2, rcInnen.Height - 2), CornerRoundness, OpenSide, blnClosed)
            If BorderPen.PenWidth > 0 Then DrawRoundedRectangleAutoPen(g, BorderPen, New Rectangle(rcAussen.X - 1, rcAussen.Y - 1, rcAussen.Width + 2, rcAussen.Height + 2), CornerRoundness, OpenSide, blnClosed)
            If (Hover AndAlso MouseOverPen.PenWidth > 0) And Not BlendMode = enmBlendMode.Flat Then DrawRoundedRectangleAutoPen(g, MouseOverPen, New Rectangle(rcAussen.X - 1, rcAussen.Y - 1, rcAussen.Width + 2, rcAussen.Height + 2), CornerRoundness, OpenSide, blnClosed)
            ' Text and image come last so they sit above every fill and pen.
            DrawTextAndImage(g, MyBaseButton, ForeColor, ButtonState)

        Catch ex As ApplicationException
            AppError.Message(ex, True)
        End Try

    End Sub


#End Region


#Region " Ellipsen Sektor "

    ''' <summary>
    ''' Strokes the outline of a ring sector as one loop: a radial line from the inner start point
    ''' to the outer start point, the outer arc from StartAussenWinkel over BogenLenAussen degrees,
    ''' a radial line back in, and the inner arc swept backwards from EndInnenWinkel. The outer arc
    ''' box spans Mitte plus and minus aa by ba, and the inner box plus and minus ai by bi.
    ''' </summary>
    Public Shared Sub DrawEllipsenSektor(ByVal g As Graphics, ByVal p As Pen, ByVal ES As EllipsenSektor)
        Dim smBack As SmoothingMode = g.SmoothingMode


        Try
            'Mehr oder Rechnungen nur, damit es deutlicher wird und als ob man sich einen Zeichenstift durch die Berechnungen folgt. 
            Dim aa, ba, ai, bi As Double
            aa = ES.aa : ba = ES.ba
            ai = ES.ai : bi = ES.bi
            'StartInnenpunkt = start
            Dim StartInnePunkt As New PointF(CSng(ES.StartInnenpunkt.x), CSng(ES.StartInnenpunkt.y))
            'StartAussenpunkt = start 2
            Dim StartAussenPunkt As New PointF(CSng(ES.StartAussenpunkt.x), CSng(ES.StartAussenpunkt.y))
            'EndAussenpunkt = ende 
            Dim EndAussenPunkt As New PointF(CSng(ES.EndAussenpunkt.x), CSng(ES.EndAussenpunkt.y))
            'EndInnenpunkt    
            Dim EndInnenPunkt As New PointF(CSng(ES.EndInnenpunkt.x), CSng(ES.EndInnenpunkt.y))
            Dim rcAussen As New RectangleF(CSng(ES.Mitte.x - aa), CSng(ES.Mitte.y - ba), CSng(2 * aa), CSng(2 * ba))
            Dim rcInnen As New RectangleF(CSng(ES.Mitte.x - ai), CSng(ES.Mitte.y - bi), CSng(2 * ai), CSng(2 * bi))
            Dim sweepAngleOuter, SweepAngleInner As Single
            'BogenLenAussen
            sweepAngleOuter = CSng(ES.BogenLenAussen)
            'BogenLenInnen
            SweepAngleInner = CSng(ES.BogenLenInnen)


            g.SmoothingMode = SmoothingMode.AntiAlias
            ' A sweep that rounds to 360 at three decimals is a full ring: only the outer ellipse
            ' is drawn, with no radial lines and no inner ellipse.
            If Math.Round(sweepAngleOuter, 3) = 360 Then
                g.DrawEllipse(p, rcAussen)
            Else
                g.DrawLine(p, StartInnePunkt, StartAussenPunkt)
                If aa > 0 And ba > 0 Then
                    g.DrawArc(p, rcAussen, CSng(ES.StartAussenWinkel), sweepAngleOuter)
                End If
                g.DrawLine(p, EndAussenPunkt, EndInnenPunkt)

                ' When Abstand between the inner start and end points is 0.001 or less the inner
                ' arc is left out and the two radial lines close the shape. The negative sweep
                ' runs the inner arc from the end angle back towards the start, continuing the
                ' loop.
                If (Abstand(ES.StartInnenpunkt, ES.EndInnenpunkt) > 0.001) Then
                    g.DrawArc(p, rcInnen, CSng(ES.EndInnenWinkel), -SweepAngleInner)
                End If
            End If

        Catch ex As Exception
            AppError.Message(ex, True)
        Finally
            g.SmoothingMode = smBack
        End Try

    End Sub

    ''' <summary>
    ''' Hit test: builds the same outline as a path and asks GDI+ whether the point lies in its
    ''' filled area. If building or testing throws, the catch ends without Return and the function
    ''' yields False.
    ''' </summary>
    Public Shared Function InEllipsenSektor(ByVal pf As PointF, ByVal ES As EllipsenSektor) As Boolean
        Try
            Using Path As GraphicsPath = EllipsenSektorPath(ES)
                Return Path.IsVisible(pf)
            End Using

        Catch ex As Exception
            AppError.Message(ex, True)
        End Try
    End Function
    ''' <summary>
    ''' Builds the sector outline from the same geometry as DrawEllipsenSektor, one figure of line,
    ''' outer arc, line and reversed inner arc, so filling it covers the ring sector. The caller
    ''' owns and disposes the returned path; on error a new empty path is returned.
    ''' </summary>
    Private Shared Function EllipsenSektorPath(ByVal ES As EllipsenSektor) As GraphicsPath
        Try
            'Mehr oder Rechnungen nur, damit es deutlicher wird und als ob man sich einen Zeichenstift durch die Berechnungen folgt. 
            Dim aa, ba, ai, bi As Double
            aa = ES.aa : ba = ES.ba
            ai = ES.ai : bi = ES.bi
            'StartInnenpunkt = start
            Dim StartInnePunkt As New PointF(CSng(ES.StartInnenpunkt.x), CSng(ES.StartInnenpunkt.y))
            'StartAussenpunkt = start 2
            Dim StartAussenPunkt As New PointF(CSng(ES.StartAussenpunkt.x), CSng(ES.StartAussenpunkt.y))
            'EndAussenpunkt = ende 
            Dim EndAussenPunkt As New PointF(CSng(ES.EndAussenpunkt.x), CSng(ES.EndAussenpunkt.y))
            'EndInnenpunkt    
            Dim EndInnenPunkt As New PointF(CSng(ES.EndInnenpunkt.x), CSng(ES.EndInnenpunkt.y))
            Dim rcAussen As New RectangleF(CSng(ES.Mitte.x - aa), CSng(ES.Mitte.y - ba), CSng(2 * aa), CSng(2 * ba))
            Dim rcInnen As New RectangleF(CSng(ES.Mitte.x - ai), CSng(ES.Mitte.y - bi), CSng(2 * ai), CSng(2 * bi))
            Dim sweepAngleOuter, SweepAngleInner As Single
            'BogenLenAussen
            sweepAngleOuter = CSng(ES.BogenLenAussen)
            'BogenLenInnen
            SweepAngleInner = CSng(ES.BogenLenInnen)

            Dim shapePath As New GraphicsPath()

            ' Full ring: only the outer ellipse is added, so fills and hit tests cover the whole
            ' ellipse including its inner area.
            If Math.Round(sweepAngleOuter, 3) = 360 Then
                shapePath.AddEllipse(rcAussen)
            Else
                shapePath.AddLine(StartInnePunkt, StartAussenPunkt)
                If aa > 0 And ba > 0 Then shapePath.AddArc(rcAussen, CSng(ES.StartAussenWinkel), sweepAngleOuter)
                shapePath.AddLine(EndAussenPunkt, EndInnenPunkt)
                If (Abstand(ES.StartInnenpunkt, ES.EndInnenpunkt) > 0.001) Then shapePath.AddArc(rcInnen, CSng(ES.EndInnenWinkel), -SweepAngleInner)

            End If
            Return shapePath
        Catch ex As Exception
            AppError.Message(ex, True)
            Return New GraphicsPath
        End Try
    End Function

    ''' <summary>
    ''' Fills a sector with the chosen blend and returns at once when IsNull is True. Here None and
    ''' Flat both give a solid Color1 fill, unlike the rectangle fill, where Flat paints nothing.
    ''' The gradient overloads called here take the path bounds as their span.
    ''' </summary>
    Public Shared Sub DrawSmouthEllipsenSektor(ByVal g As Graphics, ByVal ES As EllipsenSektor, ByVal BlendMode As enmBlendMode, ByVal IlluminationAngle As Integer, ByVal Color1 As Color, ByVal Color2 As Color)
        Dim smBack As SmoothingMode = g.SmoothingMode
        Dim ipBack As InterpolationMode = g.InterpolationMode
        Try
            If ES.IsNull Then Exit Sub
            g.SmoothingMode = SmoothingMode.HighQuality
            g.InterpolationMode = InterpolationMode.High


            Dim PathRect As GraphicsPath = EllipsenSektorPath(ES)

            Select Case BlendMode
                Case enmBlendMode.None, enmBlendMode.Flat
                    DrawSmouthNone(g, PathRect, Color1)
                Case enmBlendMode.Angle
                    DrawSmouthAngle(g, PathRect, IlluminationAngle, Color1, Color2)
                Case enmBlendMode.Convex
                    DrawSmouthConvex(g, PathRect, IlluminationAngle, Color1, Color2)
                Case enmBlendMode.Point
                    DrawSmouthPoint(g, PathRect, Color1, Color2)
            End Select
            PathRect.Dispose()

        Catch ex As ApplicationException
            AppError.Message(ex, True)
        Finally
            g.SmoothingMode = smBack
            g.InterpolationMode = ipBack
        End Try

    End Sub
    ''' <summary>
    ''' Solid shortcut with BlendMode None and Color1; the 0 angle and Color.Black are not read by
    ''' the None fill.
    ''' </summary>
    Public Shared Sub DrawSmouthEllipsenSektor(ByVal g As Graphics, ByVal ES As EllipsenSektor, ByVal Color1 As Color)
        DrawSmouthEllipsenSektor(g, ES, enmBlendMode.None, 0, Color1, Color.Black)
    End Sub
    ''' <summary>
    ''' Pen wrapper for sectors, matching DrawRoundedRectangleAutoPen: the temporary Pen is disposed
    ''' after the stroke.
    ''' </summary>
    Private Shared Sub DrawEllipsenSektorPen(ByVal g As Graphics, ByVal CPen As ControlPen, ByVal ES As EllipsenSektor)
        Try
            Using MyPen As New Pen(CPen.PenColor, CPen.PenWidth)
                MyPen.DashStyle = CPen.PenStyle
                DrawEllipsenSektor(g, MyPen, ES)
            End Using

        Catch ex As Exception
            AppError.Message(ex, True)
        End Try
    End Sub
    ''' <summary>
    ''' Scales rc about its centre by Faktor. Example: (0,0,100,50) at 0.8 gives (10,5,80,40).
    ''' </summary>
    Private Shared Function ScaleRectangle(ByVal rc As RectangleF, ByVal Faktor As Single) As RectangleF
        Return New RectangleF(rc.X + (1 - Faktor) * rc.Width / 2, rc.Y + (1 - Faktor) * rc.Height / 2, rc.Width * Faktor, rc.Height * Faktor)
    End Function
    ''' <summary>
    ''' Returns the largest rectangle with aspect Width/Height that fits in rc, centred along the
    ''' free axis. Example: rc 100x50 with a 40x40 image gives (25,0,50,50); an 80x20 image gives
    ''' (0,12.5,100,25). A Height of 0 returns an empty rectangle, and an rc of height 0 makes
    ''' rcRatio infinite and the result zero-sized.
    ''' </summary>
    Private Shared Function RatioAnpassung(ByVal rc As RectangleF, ByVal Width As Single, ByVal Height As Single) As RectangleF
        Try
            If Height = 0 Then Return New Rectangle
            Dim ShapeRatio, rcRatio, bNew, hNew As Single
            ShapeRatio = Width / Height
            rcRatio = rc.Width / rc.Height

            If ShapeRatio >= rcRatio Then
                bNew = rc.Width / ShapeRatio
                Return New RectangleF(rc.X, rc.Y + (rc.Height - bNew) / 2, rc.Width, bNew)
            Else
                hNew = rc.Height * ShapeRatio
                Return New RectangleF(rc.X + (rc.Width - hNew) / 2, rc.Y, hNew, rc.Height)
            End If

        Catch ex As Exception
            AppError.Message(ex, True)
            Return New Rectangle
        End Try

    End Function
    ''' <summary>
    ''' Paints a sector button: adjusts the sector for Checked and Down, fills a band and a face,
    ''' strokes focus, border and hover outlines, and draws an image clipped to the face. Every
    ''' shape change goes through EllipsenSektorStauchen with three integer amounts; for full
    ''' ellipses only the first amount is nonzero.
    ''' </summary>
    Public Shared Sub DrawSmouthEllipsenSektorButton(ByVal g As Graphics, ByVal ES As EllipsenSektor, ByVal Border As Integer, ByVal BlendMode As enmBlendMode, ByVal IlluminationAngle As Integer, ByVal Color1 As Color, ByVal Color2 As Color, ByVal Bild As Image, ByVal BildLocation As ImageLocation, ByVal ButtonState As enmButtonState, ByVal BorderPen As ControlPen, ByVal FocusPen As ControlPen, ByVal MouseOverPen As ControlPen, Optional ByVal Outline As Boolean = False)
        Try
            Dim ImageDown As Boolean
            Dim Focus As Boolean
            Dim Hover As Boolean
            Dim Disabled As Boolean
            Dim Checked As Boolean
            Dim FullEllipse As Boolean

            ' RadiusMin is the smaller of aa and ba, each rounded to Integer; it only sizes the
            ' Checked adjustment.
            Dim RadiusMin As Integer = Math.Min(CInt(ES.aa), CInt(ES.ba))
            Dim RadiusReduceIn, RadiusReduceOut, ReduceEinheiten, ReduceWert As Integer
            Dim ESMitII, ESMitIB As EllipsenSektor

            ImageDown = (ButtonState And enmButtonState.Down) > 0
            Focus = (ButtonState And enmButtonState.Focus) > 0
            Hover = (ButtonState And enmButtonState.Hover) > 0
            Disabled = (ButtonState And enmButtonState.Disabled) > 0
            Checked = (ButtonState And enmButtonState.Checked) > 0
            FullEllipse = Math.Round(ES.BogenLenAussen, 3) = 360

            ' Disabled colours are mixed half and half with white, which also makes them fully
            ' opaque.
            If Disabled Then
                Color1 = ColorMix(Color1, Color.White, 50)
                Color2 = ColorMix(Color2, Color.White, 50)
            End If

            ' A sector whose IsNull is True draws nothing at all.
            If ES.IsNull Then
            Else
                RadiusReduceIn = 0
                RadiusReduceOut = 0
                ReduceEinheiten = 0
                If Checked Then
                    ' The Checked amount is at least 3: 1 + 2*RadiusMin/450, rounded to Integer.
                    ' Example: RadiusMin 100 gives 1.44, so 1, raised to 3; RadiusMin 900 gives 5.
                    ' The first amount gets it negated and, for sectors, the second gets it
                    ' positive while the third counts one unit.
                    ReduceWert = Math.Max(CInt(1 + 2 * RadiusMin / 450.0F), 3)
                    RadiusReduceIn = RadiusReduceIn - ReduceWert
                    If Not FullEllipse Then
                        RadiusReduceOut = RadiusReduceOut + ReduceWert
                        ReduceEinheiten = ReduceEinheiten + 1
                    End If

                End If

                ' Down adds one more unit in the same directions, so Checked plus Down on a sector
                ' with RadiusMin 100 gives -4, 4 and 2.
                If ImageDown Then
                    RadiusReduceIn = RadiusReduceIn - 1
                    If Not FullEllipse Then
                        RadiusReduceOut = RadiusReduceOut + 1
                        ReduceEinheiten = ReduceEinheiten + 1
                    End If

                End If

                ' With no adjustment the sector is used unchanged and EllipsenSektorStauchen is
                ' not called.
                If RadiusReduceIn = 0 AndAlso RadiusReduceOut = 0 AndAlso ReduceEinheiten = 0 Then
                    ESMitII = ES
                Else
                    ESMitII = EllipsenSektorStauchen(ES, RadiusReduceIn, RadiusReduceOut, ReduceEinheiten)
                End If

                ' Outline mode strokes the adjusted sector with a one-pixel black pen and returns
                ' before any fill, pen or image.
                If Outline Then
                    DrawEllipsenSektor(g, Pens.Black, ESMitII)
                    Exit Sub
                Else
                    ' ESMitIB is the face: the adjusted sector passed through
                    ' EllipsenSektorStauchen with Border, or the adjusted sector itself when
                    ' Border is 0.
                    If Border = 0 Then
                        ESMitIB = ESMitII
                    Else
                        If FullEllipse Then
                            ESMitIB = EllipsenSektorStauchen(ESMitII, Border, 0, 0)
                        Else
                            ESMitIB = EllipsenSektorStauchen(ESMitII, Border, Border, Border)
                        End If
                    End If

                    ' Band first, face on top, with the colours reversed for the face as in
                    ' DrawRoundedSmoothButton.
                    If Border > 0 Then
                        If BlendMode = enmBlendMode.Angle Then
                            DrawSmouthEllipsenSektor(g, ESMitII, BlendMode, IlluminationAngle, Color1, Color2)
                        Else
                            DrawSmouthEllipsenSektor(g, ESMitII, Color1)
                        End If
                    End If
                    If Not ESMitIB.IsNull Then
                        DrawSmouthEllipsenSektor(g, ESMitIB, BlendMode, IlluminationAngle, Color2, Color1)
                    End If
                    ' The focus outline is the face passed with amount 2, the border outline is
                    ' the adjusted sector itself, and the hover outline is the adjusted sector
                    ' passed with -2; sectors repeat the amount in all three arguments.
                    If Focus AndAlso FocusPen.PenWidth > 0 Then
                        If FullEllipse Then
                            DrawEllipsenSektorPen(g, FocusPen, EllipsenSektorStauchen(ESMitIB, 2, 0, 0))
                        Else
                            DrawEllipsenSektorPen(g, FocusPen, EllipsenSektorStauchen(ESMitIB, 2, 2, 2))
                        End If
                    End If
                    If BorderPen.PenWidth > 0 Then
                        DrawEllipsenSektorPen(g, BorderPen, ESMitII)
                    End If
                    If Hover And MouseOverPen.PenWidth > 0 Then
                        If FullEllipse Then
                            DrawEllipsenSektorPen(g, MouseOverPen, EllipsenSektorStauchen(ESMitII, -2, 0, 0))
                        Else
                            DrawEllipsenSektorPen(g, MouseOverPen, EllipsenSektorStauchen(ESMitII, -2, -2, -2))
                        End If
                    End If
                End If

                ' The image is clipped to the face path and placed in a frame from that path's
                ' bounds, scaled about their centre by 0.8 for a full ellipse or 0.5 for a sector
                ' and combined with BildLocation through its + operator.
                If Not IsNothing(Bild) Then
                    Using PathForClipping As GraphicsPath = EllipsenSektorPath(ESMitIB)
                        ' get the bounds
                        Dim rcFrameBounds As RectangleF
                        If FullEllipse Then
                            rcFrameBounds = BildLocation + ScaleRectangle(PathForClipping.GetBounds(), 0.8F)
                        Else
                            rcFrameBounds = BildLocation + ScaleRectangle(PathForClipping.GetBounds(), 0.5F)
                        End If

                        ' OriginalSize centres the image at its own pixel size, and Ratio fits it
                        ' by aspect with RatioAnpassung; any other state leaves the frame as it
                        ' is, so DrawImage stretches the image into it.
                        Select Case BildLocation.ImageSizeState
                            Case ImageLocation.enmImageSizeState.OriginalSize
                                rcFrameBounds = New RectangleF(rcFrameBounds.Left + (rcFrameBounds.Width - Bild.Width) / 2, _
                                rcFrameBounds.Top + (rcFrameBounds.Height - Bild.Height) / 2, Bild.Width, Bild.Height)
                            Case ImageLocation.enmImageSizeState.Ratio
                                rcFrameBounds = RatioAnpassung(rcFrameBounds, Bild.Width, Bild.Height)
                        End Select

                        If ImageDown Then
                            rcFrameBounds.X = rcFrameBounds.X + 0
                            rcFrameBounds.Y = rcFrameBounds.Y + 0
                        End If


                        ' SetClip replaces whatever clip the caller had, and the ResetClip after
                        ' it clears the clip entirely rather than restoring the earlier one.
                        g.SetClip(PathForClipping)
                        g.DrawImage(Bild, rcFrameBounds)
                    End Using
                    g.ResetClip()
                End If

            End If
        Catch ex As Exception
            AppError.Message(ex, True)
        End Try
    End Sub

    ''' <summary>
    ''' Overload without a state: it passes 0, so no flag is set and the button draws in its plain
    ''' state.
    ''' </summary>
    Public Shared Sub DrawSmouthEllipsenSektorButton(ByVal g As Graphics, ByVal ES As EllipsenSektor, ByVal Border As Integer, ByVal BlendMode As enmBlendMode, ByVal IlluminationAngle As Integer, ByVal Color1 As Color, ByVal Color2 As Color, ByVal Bild As Image, ByVal BildLocation As ImageLocation, ByVal BorderPen As ControlPen, ByVal FocusPen As ControlPen, ByVal MouseOverPen As ControlPen, Optional ByVal Outline As Boolean = False)
        DrawSmouthEllipsenSektorButton(g, ES, Border, BlendMode, IlluminationAngle, Color1, Color2, Bild, BildLocation, CType(0, enmButtonState), BorderPen, FocusPen, MouseOverPen, Outline)
    End Sub
#End Region

#Region " Ellipse "
    'Ellipse
    Public Shared Sub DrawEllipse(ByVal g As Graphics, ByVal p As Pen, ByVal Ellipse As Ellipse2D)
        ' Wraps the ellipse in an EllipsenSektor built with the arguments 0 and 360 and draws it
        ' through the sector outline code.
        Dim ES As New EllipsenSektor(Ellipse.Mitte, 0, 360, Ellipse.a, Ellipse.b, 0)
        DrawEllipsenSektor(g, p, ES)

    End Sub
    Public Shared Sub DrawSmouthEllipse(ByVal g As Graphics, ByVal Ellipse As Ellipse2D, ByVal BlendMode As enmBlendMode, ByVal IlluminationAngle As Integer, ByVal Color1 As Color, ByVal Color2 As Color)
        Dim ES As New EllipsenSektor(Ellipse.Mitte, 0, 360, Ellipse.a, Ellipse.b, 0)
        DrawSmouthEllipsenSektor(g, ES, BlendMode, IlluminationAngle, Color1, Color2)
    End Sub
    Public Shared Sub DrawSmouthEllipse(ByVal g As Graphics, ByVal Ellipse As Ellipse2D, ByVal Color1 As Color)
        DrawSmouthEllipse(g, Ellipse, enmBlendMode.None, 0, Color1, Color.Black)
    End Sub

    Public Shared Sub DrawSmouthEllipseButton(ByVal g As Graphics, ByVal Ellipse As Ellipse2D, ByVal Border As Integer, ByVal BlendMode As enmBlendMode, ByVal IlluminationAngle As Integer, ByVal Color1 As Color, ByVal Color2 As Color, ByVal Bild As Image, ByVal BildLocation As ImageLocation, ByVal ButtonState As enmButtonState, ByVal BorderPen As ControlPen, ByVal FocusPen As ControlPen, ByVal MouseOverPen As ControlPen, Optional ByVal Outline As Boolean = False)
        ' Same wrapping as DrawEllipse; the sector button routine then does all the work.
        Dim ES As New EllipsenSektor(Ellipse.Mitte, 0, 360, Ellipse.a, Ellipse.b, 0)
        DrawSmouthEllipsenSektorButton(g, ES, Border, BlendMode, IlluminationAngle, Color1, Color2, Bild, BildLocation, ButtonState, BorderPen, FocusPen, MouseOverPen, Outline)

    End Sub
    Public Shared Sub DrawSmouthEllipseButton(ByVal g As Graphics, ByVal Ellipse As Ellipse2D, ByVal Border As Integer, ByVal BlendMode As enmBlendMode, ByVal IlluminationAngle As Integer, ByVal Color1 As Color, ByVal Color2 As Color, ByVal Bild As Image, ByVal BildLocation As ImageLocation, ByVal BorderPen As ControlPen, ByVal FocusPen As ControlPen, ByVal MouseOverPen As ControlPen, Optional ByVal Outline As Boolean = False)
        ' Stateless overload that passes 0 as the enmButtonState.
        DrawSmouthEllipseButton(g, Ellipse, Border, BlendMode, IlluminationAngle, Color1, Color2, Bild, BildLocation, CType(0, enmButtonState), BorderPen, FocusPen, MouseOverPen, Outline)
    End Sub

#End Region


    Public Enum ControlState
        Normal
        Hover
        Down
    End Enum

    ''' <summary>
    ''' Fill styles tested by the DrawSmouth dispatch; the members after Flat are aliases, so each
    ''' behaves exactly like None or Angle wherever a Select Case tests the value.
    ''' </summary>
    Public Enum enmBlendMode


        [None]
        Angle
        Convex
        Point
        Flat
        ' Namen aus den Designern der Aufrufer (007, 012): zeichnen wie None bzw. Angle
        Normal = [None]
        Solid = [None]
        Highlight = Angle
        Glass = Angle
        Building = Angle
        PushButton = Angle
        MousOver = Angle
        Rotate180deg = Angle
        Additive_50Percent = Angle
        Overlay = Angle
        Screen = Angle
        ScreenMode = Angle
        MultiplyMode = Angle
        BW8 = Angle
        bm27 = Angle
    End Enum

    ''' <summary>
    ''' Bit flags combined with Or and tested with And &gt; 0; each member is a distinct power of
    ''' two, with 8 unassigned, so every combination decodes uniquely.
    ''' </summary>
    <Flags()> _
    Public Enum enmButtonState
        Down = 1
        Focus = 2
        Hover = 4
        Disabled = 16
        Checked = 32
        CheckedDown = 64
    End Enum

    ''' <summary>
    ''' Edge of a rectangle that is left open; West, South and TopSide share the values of Left,
    ''' Bootom and Top.
    ''' </summary>
    Public Enum enmOpenSide
        None
        Left
        Right
        Top
        Bootom
        West = Left
        South = Bootom
        TopSide = Top
    End Enum

End Class
