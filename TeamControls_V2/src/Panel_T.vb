Imports TeamKernel

''' <summary>
''' Panel that draws its own single-line border of configurable width and colour, and an optional
''' image laid out by a PictureBoxSizeMode value with one colour made transparent.
''' </summary>
Public Class Panel_T
    Inherits Panel

    'Zeichnet seine Rand
    '------------------------
    Private img As Image
    ''' <summary>
    ''' Key colour for the image; while it is Color.Transparent no colour is removed.
    ''' </summary>
    Private colTransparent As Color = Color.Transparent
    Private intBorderWidth As Integer = 1
    Private colBorder As Color = Color.Black
    ''' <summary>
    ''' Kept separately because the base BorderStyle is forced to None for every value except
    ''' Fixed3D, and OnPaint reads this copy to decide whether to draw the single border itself.
    ''' </summary>
    Private bsBorderStyle As BorderStyle = BorderStyle.None
    Private udtImageSizeMode As PictureBoxSizeMode = PictureBoxSizeMode.Normal


    Public Property BorderStyle() As BorderStyle
        Get
            Return bsBorderStyle
        End Get
        Set(ByVal value As BorderStyle)
            bsBorderStyle = value
            If bsBorderStyle <> BorderStyle.Fixed3D Then
                Me.Invalidate()
                ' Only Fixed3D is left to the base panel; FixedSingle is painted in OnPaint with
                ' BorderColor and BorderWidth, and None draws nothing.
                MyBase.BorderStyle = BorderStyle.None
            Else : MyBase.BorderStyle = value

            End If
        End Set
    End Property
    Public Overridable Property BorderWidth() As Integer
        Get
            Return intBorderWidth
        End Get
        Set(ByVal value As Integer)
            intBorderWidth = value
            Me.Invalidate()
        End Set
    End Property

    Public Property ImageSizeMode() As PictureBoxSizeMode
        Get
            Return udtImageSizeMode
        End Get
        Set(ByVal value As PictureBoxSizeMode)
            udtImageSizeMode = value
            Me.Invalidate()
        End Set
    End Property


    Public Property BorderColor() As Color
        Get
            Return colBorder
        End Get
        Set(ByVal value As Color)
            colBorder = value
            Me.Invalidate()
        End Set
    End Property
    <System.ComponentModel.Browsable(True)> _
    Overridable Property ImageTransparentColor() As Color
        Get
            Return colTransparent
        End Get
        Set(ByVal value As Color)
            colTransparent = value
            Me.Invalidate()
        End Set
    End Property


    Public Property Image() As Image
        Get
            Return img
        End Get
        Set(ByVal value As Image)

            img = value
            Me.Invalidate()
        End Set
    End Property

    Private Sub Paint_All_(ByVal g As Graphics)

    End Sub
    Protected Overrides Sub OnResize(ByVal eventargs As System.EventArgs)
        Me.Invalidate()
        MyBase.OnResize(eventargs)
    End Sub

    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
        Dim g As Graphics = e.Graphics

        '////////////////////////////////////////////////////
        '////////// Image

        Dim rctContainerFang As Rectangle = New Rectangle(intBorderWidth - 1, intBorderWidth - 1, Me.Width - intBorderWidth, Me.Height - intBorderWidth)
        Dim pLineSel As Pen = New Pen(colBorder, intBorderWidth)

        ' The image rectangle is inset by BorderWidth - 1 at the top left and shrunk by
        ' BorderWidth; with width 3 on a 100 x 50 panel it is (2, 2, 97, 47).
        If Not img Is Nothing Then

            '////////////////////////////////////////////////////////
            '/////////// Spiegelung
            Dim state As Drawing2D.GraphicsContainer
            ' The container lets EndContainer undo the clip set below, so the border drawn
            ' afterwards is not clipped to the image area.
            state = g.BeginContainer
            Select Case udtImageSizeMode
                Case Is = PictureBoxSizeMode.AutoSize
                    '
                Case Is = PictureBoxSizeMode.CenterImage
                    ' The offset uses only the rectangle size, replacing the inset; a
                    ' 40-pixel-wide image in a 99-wide rectangle gives 29.5, which the Integer
                    ' assignment rounds to 30.
                    rctContainerFang.X = (rctContainerFang.Width - Me.img.Width) / 2
                    rctContainerFang.Y = (rctContainerFang.Height - Me.img.Height) / 2
                Case Is = PictureBoxSizeMode.Normal
                    '
                Case Is = PictureBoxSizeMode.StretchImage
                    '
                Case Is = PictureBoxSizeMode.Zoom
                    ' The smaller ratio keeps the whole image visible with its aspect ratio: a 99
                    ' x 49 rectangle and a 200 x 50 image give scale 0.495 and a 99 x 25 rectangle
                    ' at (0, 12).
                    Dim zoomScale As Double = Math.Min(rctContainerFang.Width / img.Width, rctContainerFang.Height / img.Height)
                    rctContainerFang = New Rectangle((rctContainerFang.Width - img.Width * zoomScale) / 2, (rctContainerFang.Height - img.Height * zoomScale) / 2, img.Width * zoomScale, img.Height * zoomScale)
            End Select

            ' Nothing is drawn outside this rectangle, so Normal and CenterImage crop an image
            ' larger than the area.
            g.SetClip(rctContainerFang)


            '///////////////////////////////////////////////////////
            '///////////////// HINTERGRUND ABMACHEN
            'TransparenterHintergrund
            'Muss nur BMP sein, weil andere Formate aufgrund der Komprimierung nicht transparent gemacht werden koennen
            Dim imgC As New Bitmap(img)
            ' The key colour is applied to a fresh Bitmap copy, so the stored Image is left
            ' unchanged; it runs only when TeamTools.IstGleich returns False for the key and
            ' Color.Transparent, and the copy is disposed after each paint.
            If Not TeamTools.IstGleich(colTransparent, Color.Transparent) Then imgC.MakeTransparent(colTransparent)

            '///////////////////////////////////////////////
            '//////////// DARSTELLEN
            Select Case udtImageSizeMode
                ' AutoSize, CenterImage and Normal draw at the image's own size from the
                ' rectangle's corner; StretchImage and Zoom scale it into the rectangle.
                Case Is = PictureBoxSizeMode.AutoSize
                    g.DrawImage(imgC, rctContainerFang.X, rctContainerFang.Y)
                Case Is = PictureBoxSizeMode.CenterImage
                    g.DrawImage(imgC, rctContainerFang.X, rctContainerFang.Y)
                Case Is = PictureBoxSizeMode.Normal
                    g.DrawImage(imgC, rctContainerFang.X, rctContainerFang.Y)
                Case Is = PictureBoxSizeMode.StretchImage
                    g.DrawImage(imgC, rctContainerFang.X, rctContainerFang.Y, rctContainerFang.Width, rctContainerFang.Height)
                Case Is = PictureBoxSizeMode.Zoom
                    g.DrawImage(imgC, rctContainerFang.X, rctContainerFang.Y, rctContainerFang.Width, rctContainerFang.Height)
            End Select

            imgC.Dispose()
            g.EndContainer(state)

        End If
        pLineSel.Dispose()


        '///////////////////////////////////////////////////////////
        '//////////////////// Rand
        If Me.BorderStyle = BorderStyle.FixedSingle Then
            ' The border covers the whole client area with BorderWidth pixels on each side and is
            ' drawn after the image, so it lies on top.
            Windows.Forms.ControlPaint.DrawBorder(g, New Rectangle(0, 0, Me.Width, Me.Height), colBorder, intBorderWidth, ButtonBorderStyle.Solid, colBorder, intBorderWidth, ButtonBorderStyle.Solid, colBorder, intBorderWidth, ButtonBorderStyle.Solid, colBorder, intBorderWidth, ButtonBorderStyle.Solid)
        ElseIf Me.BorderStyle = BorderStyle.Fixed3D Then
            'Macht von allein
        End If
        ' Called last, so handlers of the Paint event draw over the image and border.
        MyBase.OnPaint(e)
    End Sub

    ''' <summary>
    ''' Tooltip-Text für ein Control des Panels; abgeleitete Panels überschreiben ihn.
    ''' </summary>
    Protected Overridable Function GetToolTipText(ByVal ctl As System.Windows.Forms.Control) As String
        Return ""
    End Function

End Class
