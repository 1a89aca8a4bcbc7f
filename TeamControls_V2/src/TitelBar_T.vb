''' <summary>
''' Paints a title bar: a horizontal gradient from Color1 to Color2, the Text in TitleFont after an
''' optional icon PictureBox, and a one-pixel line in BorderColor along the bottom edge. The
''' constructor creates the title brush from ForeColor and adds the icon box, and OnForeColorChanged
''' rebuilds the brush. The colour and font setters do not invalidate, so their changes show at the
''' next repaint, and TextLenght stays 0 until OnPaint has measured the text.
''' </summary>
Public Class TitelBar_T
    Inherits Panel

    'Zeichnet einen t.nhnlichbalken
    'Mit Titel
    '+++Drad & Drop
    '+++Minimieren Model
    '----------------------------

    Private _
        brTitel _
        As Brush

    Private fntTitel _
    As Font = New Font("Arial", 12, FontStyle.Italic)

    Private pbIcon _
    As PictureBox

    Private blnShowIcon _
    As Boolean = True

    Private col1 _
    As Color = Color.Brown

    Private col2 _
    As Color = Color.Yellow

    Private colBorder _
    As Color = Color.Black

    ''' <summary>
    ''' Width of Text in TitleFont as measured during the last paint, rounded to whole pixels by the
    ''' Integer assignment.
    ''' </summary>
    Private intTextLenght As Integer = 0
    Public Property ShowIcon() As Boolean
        Get
            Return blnShowIcon
        End Get
        Set(ByVal value As Boolean)
            blnShowIcon = value
            ' Hides or shows the icon box; OnPaint then starts the title at x = 3 instead of after
            ' the icon.
            pbIcon.Visible = value
            Me.InitializeLifetimeService()
        End Set
    End Property
    Protected Overrides Sub OnForeColorChanged(ByVal e As System.EventArgs)
        brTitel = New SolidBrush(Me.ForeColor)

        MyBase.OnForeColorChanged(e)
    End Sub

    Public Property Color1() As Color
        Get
            Return col1
        End Get
        Set(ByVal value As Color)
            col1 = value
        End Set
    End Property
    Public Property Color2() As Color
        Get
            Return col2
        End Get
        Set(ByVal value As Color)
            col2 = value
        End Set
    End Property

    Public Property Icon() As Image
        Get
            Return pbIcon.Image
        End Get
        Set(ByVal value As Image)
            pbIcon.Image = value

        End Set
    End Property
    Public Property BorderColor() As Color
        Get
            Return colBorder
        End Get
        Set(ByVal value As Color)
            colBorder = value
        End Set
    End Property

    Public ReadOnly Property TextLenght() As Integer
        Get
            Return intTextLenght
        End Get
    End Property
    Public Property TitleFont() As Font
        Get
            Return fntTitel
        End Get
        Set(ByVal value As Font)
            fntTitel = value
        End Set
    End Property
    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
        Dim g As Graphics = e.Graphics


        '////////////////////////////////////////////////////////////////
        '///////////////////////////// Zeichne HINTERGRUND

        With g
            Dim rct As Rectangle = New Rectangle(0, 0, Me.Width, Me.Height)
            Dim lgb As Drawing2D.LinearGradientBrush = New Drawing2D.LinearGradientBrush(rct, Color1, Color2, Drawing2D.LinearGradientMode.Horizontal)
            .FillRectangle(lgb, rct)
        End With


        '////////////////////////////////////////////////////////////////
        '/////////////////////////////// Zeichne TITEL
        Dim siz As SizeF 'Fuer die Laenge des Textes
        If Not ShowIcon Then
            g.DrawString(Me.Text, fntTitel, brTitel, 3, 1)

        Else
            ' With the constructor's layout the icon ends at 1 + 20, so the title starts at x =
            ' 24; both positions use y = 1.
            g.DrawString(Me.Text, fntTitel, brTitel, pbIcon.Left + pbIcon.Width + 3, 1)
        End If
        siz = g.MeasureString(Me.Text, fntTitel)
        intTextLenght = siz.Width 'testen

        With g
            ' Drawn on the last pixel row, Height - 1, from the left edge to Width - 1.
            .DrawLine(New Pen(colBorder), 0, Me.Height - 1, Me.Width - 1, Me.Height - 1)
        End With

        MyBase.OnPaint(e)
    End Sub

    Public Sub New()

        ' Set here because OnForeColorChanged only runs when ForeColor changes, and OnPaint needs
        ' a brush from the first paint.
        brTitel = New SolidBrush(Me.ForeColor)
        pbIcon = New PictureBox()

        ' 
        ' pbIcon
        ' 
        pbIcon.BackColor = System.Drawing.Color.Transparent
        pbIcon.Image = Nothing
        pbIcon.Location = New System.Drawing.Point(1, 0)
        pbIcon.Name = "pbIcon"
        ' A 20 x 23 box at (1, 0) with the image centred and no tab stop.
        pbIcon.Size = New System.Drawing.Size(20, 23)
        pbIcon.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        pbIcon.TabIndex = 1
        pbIcon.TabStop = False
        Me.Controls.Add(pbIcon)
    End Sub

End Class
