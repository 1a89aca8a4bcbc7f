' Draws a group box with a configurable rounded, optionally open-sided border, an optional fill
' colour, and a caption placed above, on or below the top line. OnPaint derives the border
' rectangle from the client area, border width, font height and TextAlign. It also derives an
' inner rectangle, inset by half of CornerSize, which the fill and caption placement use. With a
' caption, TextAusgeben draws it and returns its padded rectangle by reference, so RahmenAusgeben
' must run after it to clip that area out of the border. Every property setter invalidates the
' control, and errors while painting are passed to AppError.Message.
Imports System.ComponentModel
Imports TeamKernel

Public Class GroupBox_T
    Inherits System.Windows.Forms.GroupBox

    ''' <summary>
    ''' Backing fields for the designer properties below; each setter stores the value and calls
    ''' Invalidate so the box repaints at once.
    ''' </summary>
    Private _OpenSide As ControlPaint.enmOpenSide
    Private _CornerSize As Integer
    Private _BorderWidth As Integer
    Private _BorderColor As Color
    Private _InsideColor As Color
    Private _BorderStyle As enmBorderStyle
    Private _TextAlign As ContentAlignment

    ''' <summary>
    ''' Pixel gap between the caption and the inner corner rectangle, and also the total padding
    ''' split half on each side of the caption cut-out.
    ''' </summary>
    Private Const TextAbstand As Integer = 6

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub


    <DefaultValue(GetType(ControlPaint.enmOpenSide), "None"), _
     Category("Team"), _
     Description("Offene Seite der Taste")> _
    Public Overridable Property OpenSide() As ControlPaint.enmOpenSide
        Get
            Return _OpenSide
        End Get
        Set(ByVal Value As ControlPaint.enmOpenSide)
            _OpenSide = Value
            Invalidate()
        End Set
    End Property

    <DefaultValue(1), _
    Description("Breite der Umrisslinie"), _
    Category("Team")> _
    Public Overridable Property BorderWidth() As Integer
        Get
            Return _BorderWidth
        End Get
        Set(ByVal Value As Integer)
            _BorderWidth = Value
            Invalidate()
        End Set
    End Property

    <Category("Team"), _
    DefaultValue(20), _
    Description("Rundungsbereich der Ecken in Pixel")> _
    Public Overridable Property CornerSize() As Integer
        Get
            Return _CornerSize
        End Get
        Set(ByVal Value As Integer)
            _CornerSize = Value
            Invalidate()
        End Set
    End Property

    <DefaultValue(GetType(Color), "Transparent"), _
    Description("Innefarbefarbe"), _
    Category("Team")> _
    Public Overridable Property InsideColor() As Color
        Get
            Return _InsideColor
        End Get
        Set(ByVal Value As Color)
            _InsideColor = Value
            Invalidate()
        End Set
    End Property

    <Category("Team"), _
    DefaultValue(GetType(Color), "Black"), _
    Description("Farbe der Umrisslinie")> _
    Public Overridable Property BorderColor() As Color
        Get
            Return _BorderColor
        End Get
        Set(ByVal Value As Color)
            _BorderColor = Value
            Invalidate()
        End Set
    End Property

    <DefaultValue(GetType(enmBorderStyle), "Style3D"), _
    Category("Team"), _
    Description("Stil der Umrisslinie")> _
    Public Overridable Property BorderStyle() As enmBorderStyle
        Get
            Return _BorderStyle
        End Get
        Set(ByVal Value As enmBorderStyle)
            _BorderStyle = Value
            Invalidate()
        End Set
    End Property

	<DefaultValue(GetType(ContentAlignment), "MiddleLeft"), Description("Textausrichtung"), Category("Team")> _
	Public Overridable Property TextAlign() As ContentAlignment
		Get
			Return _TextAlign
		End Get
		Set(ByVal Value As ContentAlignment)
			_TextAlign = Value
			Invalidate()
		End Set
	End Property

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        Try
            Dim gr As System.Drawing.Graphics = e.Graphics
            ' Example: a 200x100 client area with BorderWidth 2 and no caption gives an inset of
            ' 1, so X=1, Y=1, Width 200-(1+1+2)=196 and Height 100-(1+1+2)=96.
            Dim rcRechteck As Rectangle = ClientRectangle
            rcRechteck.X += Math.Max(BorderWidth - 1, 0)
            If Me.Text = "" Then
                rcRechteck.Y += Math.Max(BorderWidth - 1, 0)
            Else '>> If Me.Text <> ""
                ' Top captions sit wholly above the border, so the full FontHeight is reserved;
                ' Middle and Bottom ones reserve only half. With FontHeight 13 and BorderWidth 2
                ' this gives Y=15 for Top, and CInt(6.5)+2=8 otherwise, since CInt rounds halves
                ' to even.
                If TextAlign = ContentAlignment.TopLeft OrElse TextAlign = ContentAlignment.TopRight OrElse TextAlign = ContentAlignment.TopCenter Then
					rcRechteck.Y += Me.FontHeight + BorderWidth
                Else '>> If TextAlign <> ContentAlignment.TopLeft AndAlso TextAlign <> ContentAlignment.TopRight AndAlso TextAlign <> ContentAlignment.TopCenter Then
                    rcRechteck.Y += CInt(Me.FontHeight / 2) + BorderWidth
                End If
            End If
            ' Width and Height are reduced after Y is set, so a caption shrinks the height by the
            ' space it reserved; in the Top example, Height becomes 100-(15+1+2)=82.
            rcRechteck.Width -= 1 + rcRechteck.X + 2 * Math.Max(BorderWidth - 1, 0)
            rcRechteck.Height -= rcRechteck.Y + 1 + 2 * Math.Max(BorderWidth - 1, 0)

            Dim blnRound As Boolean
            Dim rcRund As Rectangle
            ' Rounding is dropped when CornerSize is 0 or does not fit. Otherwise rcRund is
            ' rcRechteck inset by half of CornerSize on each side, e.g. 196x96 at (1,1) with
            ' CornerSize 20 gives 176x76 at (11,11). The fill, drawn only when InsideColor is not
            ' Transparent, uses both rectangles.
            If CornerSize = 0 OrElse rcRechteck.Width <= CornerSize OrElse rcRechteck.Height <= CornerSize Then
                blnRound = False
                rcRund = rcRechteck
            Else
                blnRound = True
                rcRund.X = CInt(rcRechteck.X + Me.CornerSize / 2)
                rcRund.Y = CInt(rcRechteck.Y + Me.CornerSize / 2)
                rcRund.Width = rcRechteck.Width - Me.CornerSize
                rcRund.Height = rcRechteck.Height - Me.CornerSize
            End If

            'Innenfarbe
            If Not InsideColor = Color.Transparent Then _
                ControlPaint.DrawRoundedSmouthRectange(gr, rcRechteck, rcRund, InsideColor, OpenSide, True)

            ' Without a caption, the whole border is drawn here directly, ignoring BorderStyle;
            ' with one, drawing goes through TextAusgeben and then RahmenAusgeben, which needs the
            ' caption rectangle the first returns.
            If Me.Text = "" Then
                'Rahmen
                Using objPen As New Pen(BorderColor, BorderWidth)
                    If blnRound Then
                        ControlPaint.DrawRoundedRectangle(gr, objPen, rcRechteck, New Size(CornerSize, CornerSize), OpenSide, True)
                    Else
                        ControlPaint.DrawRoundedRectangle(gr, objPen, rcRechteck, New Size(0, 0), OpenSide, True)
                    End If
                End Using
            Else 'If Me.Text <> ""
                'Text
                Dim rcText As Rectangle
                TextAusgeben(gr, rcRechteck, rcRund, rcText)

                'Rahmen
                If BorderWidth > 0 Then Me.RahmenAusgeben(gr, blnRound, rcRechteck, rcText)
            End If

            ' The class's own Paint event fires only after all custom drawing, so handlers draw on
            ' top; a failure anywhere in painting goes to AppError.Message instead of propagating.
            RaiseEvent Paint(e)
        Catch ex As Exception
            AppError.Message(ex, True)
        End Try
    End Sub

    ''' <summary>
    ''' Gibt die Überschrift nach TextAlign aus: Top über dem Rahmen, Middle auf der oberen Linie,
    ''' Bottom unter ihr. rcText ist der Textbereich (mit TextAbstand/2 Rand) zum Ausschneiden.
    ''' </summary>
    Private Sub TextAusgeben(ByVal g As Graphics, ByVal rcRect As Rectangle, ByVal rcRound As Rectangle, ByRef rcText As Rectangle)
        ' Size.Ceiling rounds the measured float size up, so the caption cut-out never ends short
        ' of the drawn text.
        Dim szText As Size = Size.Ceiling(g.MeasureString(Me.Text, Me.Font))
        Dim intX, intY As Integer
        Select Case TextAlign
            Case ContentAlignment.TopCenter, ContentAlignment.MiddleCenter, ContentAlignment.BottomCenter
                intX = rcRect.X + (rcRect.Width - szText.Width) \ 2
            Case ContentAlignment.TopRight, ContentAlignment.MiddleRight, ContentAlignment.BottomRight
                ' Right captions end TextAbstand before the inner rectangle's right edge, and left
                ' ones start TextAbstand after its left edge, keeping them off the rounded
                ' corners; centred captions centre on the full border rectangle instead.
                intX = rcRound.Right - TextAbstand - szText.Width
            Case Else
                intX = rcRound.X + TextAbstand
        End Select
        Select Case TextAlign
            Case ContentAlignment.TopLeft, ContentAlignment.TopCenter, ContentAlignment.TopRight
                ' Top places the text just above the border line, clamped at 0 so a tall font is
                ' not drawn above the control; Middle centres it on the top line; Bottom puts it
                ' just below the line, inside the box.
                intY = Math.Max(0, rcRect.Y - BorderWidth - szText.Height)
            Case ContentAlignment.MiddleLeft, ContentAlignment.MiddleCenter, ContentAlignment.MiddleRight
                intY = rcRect.Y - szText.Height \ 2
            Case Else
                intY = rcRect.Y + BorderWidth + 1
        End Select
        ' Disabled boxes draw the caption in SystemColors.GrayText.
        Using objBrush As New SolidBrush(IIf(Me.Enabled, Me.ForeColor, SystemColors.GrayText))
            g.DrawString(Me.Text, Me.Font, objBrush, intX, intY)
        End Using
        ' The returned rectangle spans the text plus TextAbstand/2 on each side horizontally, e.g.
        ' 50 px of text at X=17 gives X=14 and width 56.
        rcText = New Rectangle(intX - TextAbstand \ 2, intY, szText.Width + TextAbstand, szText.Height)
    End Sub

    Private Sub RahmenAusgeben(ByVal g As Graphics, ByVal blnRound As Boolean, ByVal rcRect As Rectangle, ByVal rcText As Rectangle)
        Try
            ' A parameterless Region is infinite, so excluding the caption rectangle leaves a clip
            ' that lets the border be drawn everywhere except behind the text. Only Middle
            ' alignments need this, since only then does the caption lie on the line.
            Using objRegion As New Region
                If TextAlign = ContentAlignment.MiddleLeft OrElse TextAlign = ContentAlignment.MiddleRight OrElse TextAlign = ContentAlignment.MiddleCenter Then
                    Using objRegionText As New Region(rcText)
                        objRegion.Exclude(objRegionText)
                        g.Clip = objRegion
                    End Using
                End If

                ' Style3D first draws a 1-px white outline shifted right and down by BorderWidth,
                ' then the coloured border over it; the offset is undone so the main border uses
                ' the original rectangle. Any other style draws only the coloured border.
                If BorderStyle = enmBorderStyle.Style3D Then
                    rcRect.X += BorderWidth
                    rcRect.Y += BorderWidth

                    Using objWhitePen As New Pen(Color.White, 1)
                        If blnRound Then
                            ControlPaint.DrawRoundedRectangle(g, objWhitePen, rcRect, New Size(CornerSize, CornerSize), OpenSide, True)
                        Else
                            ControlPaint.DrawRoundedRectangle(g, objWhitePen, rcRect, New Size(0, 0), OpenSide, True)
                        End If
                    End Using

                    rcRect.X -= BorderWidth
                    rcRect.Y -= BorderWidth
                End If

                Dim objPen As New Pen(BorderColor, BorderWidth)
                Try
                    If blnRound Then
                        ControlPaint.DrawRoundedRectangle(g, objPen, rcRect, New Size(CornerSize, CornerSize), OpenSide, True)
                    Else
                        ControlPaint.DrawRoundedRectangle(g, objPen, rcRect, New Size(0, 0), OpenSide, True)
                    End If
                Finally
                    objPen.Dispose()
                End Try
                ' The clip is set on the shared Graphics from PaintEventArgs, so it is reset
                ' before OnPaint raises Paint; otherwise handlers would still be clipped around
                ' the caption.
                g.ResetClip()
            End Using
        Catch ex As Exception
            AppError.Message(ex, True)
        End Try
    End Sub

    Public Event Paint(ByVal e As PaintEventArgs)

    ''' <summary>
    ''' Raised is an alias of Style3D with the same value 1, so both select the white-offset drawing
    ''' in RahmenAusgeben.
    ''' </summary>
    Public Enum enmBorderStyle
        Style2D = 0
        Style3D = 1
        None = 2
        Raised = Style3D
    End Enum

End Class
