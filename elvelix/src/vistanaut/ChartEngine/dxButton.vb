'----------------------------------------------------------------------------
'---------------------- DirectXButton Vr 2.00 -------------------------------
'----------------------------------------------------------------------------
'----------------------------------------------------------------------------
'----------------------------------------------------------------------------

#Region " Imports "
'----------------------------------------------------------------------------
Imports elvelix.vistanaut.BelneNix.DKConst
Imports elvelix.vistanaut.TeamControls_V2.ControlPaint
Imports elvelix.vistanaut.TeamKernel.TeamTools
Imports System.Drawing.Drawing2D
Imports Microsoft.DirectX

'----------------------------------------------------------------------------
#End Region

Namespace vistanaut.ChartEngine

Partial Public Class dxButton
    Inherits System.Windows.Forms.PictureBox

#Region " Member "

    '----------------------------------------------------------------------------
    '----------------------------------------------------------------------------
    '----------------------------------------------------------------------------
    '----------------------------------------------------------------------------
    '----------------------------------------------------------------------------
    ' Events
    Public Event CheckedChange(ByVal sender As dxButton, _
                               ByVal blnChecked As Boolean)
    ''' <summary>
    ''' Raised on mouse down just before a check button toggles, carrying the old checked state.
    ''' CheckedChange follows with the new state. Setting Checked in code raises neither event.
    ''' </summary>
    Public Event BeforCheckedChange(ByVal sender As dxButton, _
                                    ByVal blnChecked As Boolean)
    ''' <summary>
    ''' Press is raised only when PressButton is on. It fires once with tick count 0 on mouse down,
    ''' then once per timer tick with a rising count while the button is held.
    ''' </summary>
    Public Event Press(ByVal sender As dxButton, ByVal intTickCount As Integer)
    ''' <summary>
    ''' The X and Y of this event are relative to the button's top-left corner, not to the viewport.
    ''' </summary>
    Public Event MouseClick(ByVal sender As dxButton, ByVal e As MouseEventArgs)
    '----------------------------------------------------------------------------
    ' Darstellungsebene und -Tiefe des Symbols
    Private Const cintEbene As Integer = 100
    ''' <summary>
    ''' Z coordinate of every symbol position vector built from Left and Top.
    ''' </summary>
    Private Const csngZ_Pos As Single = -0
    '----------------------------------------------------------------------------
    Private oEngine As cEngine = Nothing
    ''' <summary>
    ''' Created in Init_Button. OnLocationChanged and OnSizeChanged push the control's position and
    ''' size into it, and On_Render draws it.
    ''' </summary>
    Private oSymbol As cRectSymbol
    ''' <summary>
    ''' Takes the place of the base visibility. The constructor and the Visible setter keep the
    ''' PictureBox itself hidden, and this flag decides whether the symbol is drawn and whether
    ''' mouse positions hit the button.
    ''' </summary>
    Private blnVisible As Boolean = True
    '---------------------------------------------------------------------------------------
    ' ButtonImage
    Private intOpacity_Inaktiv As Integer
    ''' <summary>
    ''' Opacity values passed to GetTransparentColor for the inactive and hover images. The pressed
    ''' image uses a fixed 100 instead.
    ''' </summary>
    Private intOpacity_MouseOver As Integer
    ' inaktiv: mouseover: mouseclick
    Private Enum enumButtonStatus As Long
        inaktiv = 0
        mouseover = 1
        ''' <summary>
        ''' mouseclick means "held down" for a normal button and "checked" for a check button.
        ''' Checked reads this state directly.
        ''' </summary>
        mouseclick = 2
    End Enum
    Private enStatus As enumButtonStatus = enumButtonStatus.inaktiv
    Private enStatusAlt As enumButtonStatus = enumButtonStatus.inaktiv
    '---------------------------------------------------------------------------------------
    Private imgStandard As Bitmap
    Private imgMouseClick As Bitmap
    Private imgMouseOver As Bitmap
    ''' <summary>
    ''' Color.Transparent means no keying: DrawImage calls SetTransparency only when this color
    ''' differs from it.
    ''' </summary>
    Private colImageTransparentColor As Color
    '---------------------------------------------------------------------------------------
    ' Beschriftung
    Public Enum enumStyle As Integer
        enButton
        enLabel
    End Enum
    '---------------------------------------------------------------------------------------
    Private sngCornerRoundness As Single
    ''' <summary>
    ''' Border pen width as a percentage of the button's shorter side.
    ''' </summary>
    Private intBorderWidthFaktor As Integer

    '----------------------------------------------------------------------------
    ' Drückfunktion
    Private blnPressButton As Boolean
    ''' <summary>
    ''' Repeat interval of the press timer in milliseconds.
    ''' </summary>
    Private intPressButtonIntervall As Integer
    ''' <summary>
    ''' Created only by the PressButton setter, so it exists whenever blnPressButton is True. Every
    ''' mouse handler checks that flag before touching the timer.
    ''' </summary>
    Private WithEvents timerPress As Timer
    Private blnCheckButton As Boolean
    ''' <summary>
    ''' Count of repeat ticks since the last mouse down. It is reset to 0 whenever repeating stops
    ''' or a new press starts.
    ''' </summary>
    Private intTickCount As Integer = 0
    '----------------------------------------------------------------------------
    ' Ausrichtung des Farbverlaufs,Fortführung aller Seiten des Aktiv-Buttons
    Private intIlluminationAngle As Integer
    '----------------------------------------------------------------------------
    Private blnStandardSize As Boolean
    ''' <summary>
    ''' enButton draws a gradient face showing an image or the text. enLabel draws a flat face with
    ''' the text.
    ''' </summary>
    Private udtStyle As enumStyle
    ''' <summary>
    ''' Only stored and copied. Nothing in this class reads these values for drawing or hit testing.
    ''' </summary>
    Private intLevel, intAktion As Integer
    '----------------------------------------------------------------------------
    Private blnStatusChange As Boolean
#End Region

    ' Funktionen ----------------------------------------------------------------
    Public Sub New()

#Region " Default-Property "
        '----------------------------------------------------------------------------
        MyBase.Visible = False
        '----------------------------------------------------------------------------
        colImageTransparentColor = Color.Transparent
        ' With these defaults the inactive face is drawn at opacity 30 and its lit border at 30 +
        ' 25 = 55. Hover uses 90 for both.
        intOpacity_Inaktiv = 30
        intOpacity_MouseOver = 90
        '----------------------------------------------------------------------------
        sngCornerRoundness = 100
        '----------------------------------------------------------------------------
        blnPressButton = False
        ' Reuses the layer constant as the default repeat interval, so a held press button repeats
        ' every 100 ms.
        intPressButtonIntervall = cintEbene
        '----------------------------------------------------------------------------
        Me.Text = Me.Name
        intIlluminationAngle = 90
        intBorderWidthFaktor = 14
        '----------------------------------------------------------------------------
        blnStandardSize = False

        ' A new instance is a normal button, neither press nor check. Without StandardSize its
        ' size is left as given.
        udtStyle = enumStyle.enButton
        Me.Font = BelneNix.DKConst.FontButtonDX
        intLevel = 0
        intAktion = 0
#End Region
    End Sub

    ''' <summary>
    ''' Copies five settings: transparency color, PressButton, PressButtonIntervall, Style and
    ''' Level. Text, CheckButton, StandardSize and colors stay unchanged. The copied interval also
    ''' reaches the timer created by PressButton, because the interval setter updates an existing
    ''' timer.
    ''' </summary>
    Public Sub CopyPropertysFrom(ByVal btn As dxButton)
        '-----------------------------------------------------------
        colImageTransparentColor = btn.colImageTransparentColor
        Me.PressButton = btn.PressButton
        Me.PressButtonIntervall = btn.PressButtonIntervall
        Me.Style = btn.Style
        Me.Level = btn.Level
    End Sub

    ''' <summary>
    ''' Hit test in viewport coordinates against the control's Left, Top, Width and Height. The
    ''' bounds are exclusive: with Left 10 and Width 80, only x from 11 to 89 hits. A hidden button
    ''' never hits, and a miss falls off the end and returns the default False.
    ''' </summary>
    Public Function IsButtonPosition(ByVal xPos As Integer, ByVal yPos As Integer) As Boolean
        '--------------------------------------------------------------------------------------
        If blnVisible = False Then Return False
        '--------------------------------------------------------------------------------------
        If xPos > Me.Left And xPos < (Me.Left + Me.Width) And _
           yPos > Me.Top And yPos < (Me.Top + Me.Height) Then Return True

    End Function

    ''' <summary>
    ''' Removes each handler that Init_Button added, and does nothing when no engine is attached.
    ''' Called before a new engine is assigned and on disposal, so the old engine's events stop
    ''' reaching this button.
    ''' </summary>
    Private Sub Detach_Engine()
        If oEngine Is Nothing Then Exit Sub
        RemoveHandler oEngine.dxCore.dxRender, AddressOf Me.On_Render
        RemoveHandler oEngine.ctlViewport.MouseMove, AddressOf Me.Ctl_MouseMove
        RemoveHandler oEngine.ctlViewport.MouseClick, AddressOf Me.Ctl_MouseClick
        RemoveHandler oEngine.ctlViewport.MouseDown, AddressOf Me.Ctl_MouseDown
        RemoveHandler oEngine.ctlViewport.MouseUp, AddressOf Me.Ctl_MouseUp
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Detaching here keeps the engine's render and mouse events from calling into a disposed
        ' button and from holding a reference to it.
        If disposing Then Detach_Engine()
        MyBase.Dispose(disposing)
    End Sub

    ''' <summary>
    ''' Requires oEngine to be set. Subscribes to the engine's render and viewport mouse events,
    ''' then builds the screen symbol at Left/Top with the control's size in client-area pixels.
    ''' </summary>
    Private Sub Init_Button()
        '--------------------------------------------------------------------------------
        AddHandler oEngine.dxCore.dxRender, AddressOf Me.On_Render
        '----------------------------------------------
        AddHandler oEngine.ctlViewport.MouseMove, AddressOf Me.Ctl_MouseMove
        AddHandler oEngine.ctlViewport.MouseClick, AddressOf Me.Ctl_MouseClick
        AddHandler oEngine.ctlViewport.MouseDown, AddressOf Me.Ctl_MouseDown
        AddHandler oEngine.ctlViewport.MouseUp, AddressOf Me.Ctl_MouseUp
        '--------------------------------------------------------------------------------
        Dim vecPos As New Vector3(Me.Left, Me.Top, csngZ_Pos)
        '-----------------------------------------------------------------------------------
        oSymbol = New cRectSymbol(oEngine.dxCore, vecPos, ObjCoordRef.ClientArea, _
                                  New System.Drawing.SizeF(Me.Width, Me.Height))
        ' Alpha blending lets the semi-transparent state images show what lies behind the button.
        ' flatOnScreen keeps the rectangle facing the viewer.
        oSymbol.Transparency = ObjTransparency.alphablend
        oSymbol.alignObject = ContentAlignment.TopLeft
        oSymbol.GammaRotation = ObjGammaRotation.flatOnScreen
        oSymbol.AlphaRotation = ObjAlphaRotation.chartUpDirection
        oSymbol.Line = False
        oSymbol.LineColor = System.Drawing.Color.FromArgb(180, System.Drawing.Color.Yellow)
        '----------------------------------------------------------------------------
        Me.Update_Button()
        '--------------------------------------------------------------------------------
    End Sub

    ''' <summary>
    ''' Called by the engine for each render layer. The symbol is drawn only in layer cintEbene
    ''' (100) and only while the button is visible.
    ''' </summary>
    Private Sub On_Render(ByVal sender As Object, ByVal intEbene As Integer)
        '----------------------------------------------------------------------------
        If intEbene = cintEbene Then
            If blnVisible = True Then oSymbol.Draw()
        End If
    End Sub

    ''' <summary>
    ''' Renders the bitmap for one state and stores it in that state's field. The result depends on
    ''' Width, Height, Text, Font, Style and the button colors, so the callers rebuild all three
    ''' states after any of these change.
    ''' </summary>
    Private Sub CreateImage(ByVal enSt As enumButtonStatus)
        '----------------------------------------------------------------------------
        Dim intOpacity As Integer
        ' Integer result of a Double expression, rounded on assignment. For an 80 x 40 button: 40
        ' / 100 * 14 = 5.6, which gives a 6-pixel border.
        Dim intPenWidth As Integer = Math.Min(Me.Width, Me.Height) / 100 * intBorderWidthFaktor
        Dim Color1, Color2 As System.Drawing.Color
        '----------------------------------------------------------------------------
        Color1 = Color_Aufhellen(ColorMix(ButtonColor1, ButtonColor2, 50), cintEbene)
        Color2 = Color_Abdunkeln(ColorMix(ButtonColor1, ButtonColor2, 50), 50)
        '----------------------------------------------------------------------------
        Dim penL1 As New Pen(Color1, intPenWidth)
        Dim penL2 As New Pen(Color2, intPenWidth)
        ' -1 * Int(-x) rounds x up, so half of a 5- or 6-pixel pen both give 3.
        Dim ofsBorder As Integer = -1 * CInt(Int(-1 * intPenWidth / 2))
        ' One pixel smaller than the control, so lines drawn at rc.Right and rc.Bottom still land
        ' inside the control's area of the bitmap.
        Dim rc As Rectangle = New Rectangle(0, 0, Me.Width - 1, Me.Height - 1)

        '----------------------------------------------------
        Dim imgTmp As New Bitmap(GetNext2erPower(Me.Width), GetNext2erPower(Me.Height))
        Dim g As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(imgTmp)
        '--------------------------
        penL1.LineJoin = Drawing2D.LineJoin.Round
        penL2.LineJoin = Drawing2D.LineJoin.Round
        '----------------------------------------------------------------------------
        If udtStyle = enumStyle.enButton Then
            '----------------------------------------------------------------------------
            Select Case enSt
                    '----------------------------------------------------------
                Case enumButtonStatus.inaktiv
                    ' The old bitmap is disposed here but stays in the field until the assignment
                    ' at the end of the method replaces it.
                    If imgStandard Is Nothing = False Then imgStandard.Dispose()
                    intOpacity = intOpacity_Inaktiv
                    '------------
                    penL1.Color = GetTransparentColor(Color1, intOpacity_Inaktiv + 25)
                    penL2.Color = GetTransparentColor(Color2, intOpacity_Inaktiv)
                    '---------
                    DrawButton(g, GetTransparentColor(ButtonColor1, intOpacity_Inaktiv), _
                                  GetTransparentColor(ButtonColor2, intOpacity_Inaktiv), _
                                  penL1, penL2, rc)
                    '--------------------------------------------
                Case enumButtonStatus.mouseover
                    If imgMouseOver Is Nothing = False Then imgMouseOver.Dispose()
                    intOpacity = intOpacity_MouseOver
                    '------------
                    penL1.Color = GetTransparentColor(Color1, intOpacity_MouseOver)
                    penL2.Color = GetTransparentColor(Color2, intOpacity_MouseOver)
                    '----------
                    DrawButton(g, GetTransparentColor(ButtonColor1, intOpacity_MouseOver), _
                                  GetTransparentColor(ButtonColor2, intOpacity_MouseOver), _
                                  penL1, penL2, rc)
                    '---------------------------------------------
                Case enumButtonStatus.mouseclick
                    If imgMouseClick Is Nothing = False Then imgMouseClick.Dispose()
                    ' The pressed face uses the ButtonCheckedColor pair and draws the image fully
                    ' opaque. Both border pens get the darker Color2, so the pressed border has a
                    ' single tone.
                    intOpacity = 100
                    '------------
                    penL1.Color = Color2
                    penL2.Color = Color2
                    '----------
                    DrawButton(g, ButtonCheckedColor1, ButtonCheckedColor2, _
                                  penL1, penL2, rc)
                    '----------
            End Select
            '----------------------------------------------------------------------------
            If DrawImage(g, intOpacity) = False Then
                '-------------------------------------------------------------------------
                ' Text zeichnen
                Dim sz As SizeF = g.MeasureString(Me.Text, Me.Font)
                ' Text is drawn only when there is no Image or drawing it failed. It is centered:
                ' a width of 80 with text 50 wide puts the text at x = 15.
                Using brText As New SolidBrush(Me.ForeColor)
                    g.DrawString(Me.Text, Me.Font, brText, _
                                 CInt((Me.Width - sz.Width) / 2), _
                                 CInt((Me.Height - sz.Height) / 2))
                End Using
                '----------------------------------------------------------------------------
            End If
        ElseIf udtStyle = enumStyle.enLabel Then
            '----------------------------------------------------------------------------
            Dim sz As SizeF = g.MeasureString(Me.Text, Me.Font)

            ' In label style all three states are drawn the same way, so only which old bitmap
            ' gets disposed differs and all images look alike.
            Select Case enSt
                Case enumButtonStatus.inaktiv
                    If imgStandard Is Nothing = False Then imgStandard.Dispose()
                Case enumButtonStatus.mouseover
                    If imgMouseOver Is Nothing = False Then imgMouseOver.Dispose()
                Case enumButtonStatus.mouseclick
                    If imgMouseClick Is Nothing = False Then imgMouseClick.Dispose()
            End Select
            intOpacity = intOpacity_Inaktiv
            penL1.Color = GetTransparentColor(Color1, intOpacity_Inaktiv + 25)
            ' The single-color overload gives a flat fill with a one-pen border and no gradient.
            DrawButton(g, GetTransparentColor(ButtonColor1, intOpacity_Inaktiv), _
                          penL1, rc)
            Using brText As New SolidBrush(Me.ForeColor)
                g.DrawString(Me.Text, Me.Font, brText, _
                             CInt((Me.Width - sz.Width) / 2), _
                             CInt((Me.Height - sz.Height) / 2))
            End Using
            '----------------------------------------------------------------------------
        End If

        ' Pens and the Graphics are released before the bitmap is stored. From then on the state
        ' field owns the bitmap.
        penL1.Dispose()
        penL2.Dispose()
        g.Dispose()
        '-------------------------------------------------------------------------
        Select Case enSt
            ' Case Is = compares for equality, so each state writes only its own field.
            Case Is = enumButtonStatus.inaktiv : imgStandard = imgTmp
            Case Is = enumButtonStatus.mouseclick : imgMouseClick = imgTmp
            Case Is = enumButtonStatus.mouseover : imgMouseOver = imgTmp
        End Select
        '----------------------------------------------------------------------------
    End Sub

    ''' <summary>
    ''' Draws MyBase.Image centered on the face and returns True. It returns False when no image is
    ''' set or drawing throws, and the caller then draws the text instead.
    ''' </summary>
    Private Function DrawImage(ByVal g As Graphics, ByVal intOpacity As Integer) As Boolean
        If Image Is Nothing Then Return False

        ' Works on a copy, so SetTransparency never changes the assigned Image.
        Dim bmImage As New Bitmap(MyBase.Image)
        Dim bmCopy As Bitmap = bmImage
        Try
            '----------------------------------------------------------------------------
            If IstGleich(colImageTransparentColor, Color.Transparent) = False Then
                ' SetTransparency may return a different bitmap. The Finally block disposes the
                ' copy and any new bitmap alike.
                bmImage = SetTransparency(bmImage, intOpacity, colImageTransparentColor)
            End If
            '----------------------------------------------------------------------------
            g.DrawImage(bmImage, (Me.Width - MyBase.Image.Width) \ 2, (Me.Height - MyBase.Image.Height) \ 2)
            Return True
            '----------------------------------------------------------------------------
        Catch ex As Exception
            Return False

        Finally
            ' Disposes the SetTransparency result only when it is a separate object, then always
            ' the copy, so each bitmap is disposed once.
            If bmImage Is Nothing = False AndAlso bmImage IsNot bmCopy Then bmImage.Dispose()
            bmCopy.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Flat fill with a one-pen border, used by the label style. CornerRound decides whether
    ''' corners are rounded and supplies the corner size sz. Errors are shown in a message box
    ''' instead of being passed on.
    ''' </summary>
    Private Sub DrawButton(ByVal g As Graphics, _
                                 ByVal col1 As Color, _
                                 ByVal pBorder1 As Pen, _
                                 ByVal rc As Rectangle)
        '----------------------------------------------------------------------------
        Try
            Dim br As New SolidBrush(col1)
            Dim sz As Size
            '----------------------------------------------------------------------------
            If CornerRound(rc, sz) = True Then
                FillRoundedRectangle(g, br, rc, sz)
                DrawRoundedRectangle(g, pBorder1, rc, sz)
            Else
                g.FillRectangle(br, rc)
                g.DrawRectangle(pBorder1, rc)
            End If
            br.Dispose()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Gradient fill with a one-pen border. It takes the same corner decision as the other
    ''' overloads.
    ''' </summary>
    Private Sub DrawButton(ByVal g As Graphics, _
                           ByVal col1 As Color, _
                           ByVal col2 As Color, _
                           ByVal pBorder1 As Pen, _
                           ByVal rc As Rectangle)
        '----------------------------------------------------------------------------
        Try
            ' LinearGradientBrush runs from col2 to col1 along intIlluminationAngle. At the
            ' default 90 degrees, col2 is at the top and col1 at the bottom.
            Dim br As New LinearGradientBrush(rc, col2, col1, intIlluminationAngle)
            Dim sz As Size
            '----------------------------------------------------------------------------
            If CornerRound(rc, sz) = True Then
                FillRoundedRectangle(g, br, rc, sz)
                DrawRoundedRectangle(g, pBorder1, rc, sz)
            Else
                g.FillRectangle(br, rc)
                g.DrawRectangle(pBorder1, rc)
            End If
            br.Dispose()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

        '----------------------------------------------------------------------------
    End Sub

    ''' <summary>
    ''' Used by the button style: gradient fill plus a two-tone border from two pens.
    ''' </summary>
    Private Sub DrawButton(ByVal g As Graphics, _
                          ByVal col1 As Color, _
                          ByVal col2 As Color, _
                          ByVal pBorder1 As Pen, _
                          ByVal pBorder2 As Pen, _
                          ByVal rc As Rectangle)
        '----------------------------------------------------------------------------
        Try
            Dim br As New LinearGradientBrush(rc, col2, col1, intIlluminationAngle)
            Dim sz As Size
            '----------------------------------------------------------------------------
            If CornerRound(rc, sz) = True Then
                FillRoundedRectangle(g, br, rc, sz)
                DrawRoundedRectangle(g, pBorder1, pBorder2, rc, sz)
            Else
                g.FillRectangle(br, rc)
                ' With square corners, DrawRectangle uses p1 for the top and left lines and p2 for
                ' the right and bottom lines.
                DrawRectangle(g, pBorder1, pBorder2, rc)
            End If
            br.Dispose()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

        '----------------------------------------------------------------------------
    End Sub

	''' <summary>
	''' Builds the outline with GetPath, fills it and disposes the path.
	''' </summary>
	Private Sub FillRoundedRectangle(ByVal g As Graphics, ByVal br As Brush, _
		ByVal rc As Rectangle, ByVal sz As Size)
		' Make the GraphicsPath.
		Dim path As GraphicsPath = GetPath(rc, sz)

		' Fill the path.
		g.FillPath(br, path)
		path.Dispose()
	End Sub

	''' <summary>
	''' Single-pen outline of the same rounded path used for filling, so fill and border match.
	''' </summary>
	Private Sub DrawRoundedRectangle(ByVal g As Graphics, ByVal p As Pen, _
		ByVal rc As Rectangle, ByVal sz As Size)
		' Make the GraphicsPath.
		Dim path As GraphicsPath = GetPath(rc, sz)

		'Draw the path.
		g.DrawPath(p, path)
		path.Dispose()
	End Sub

	''' <summary>
	''' Two-tone rounded border. The outline starts with the top-left arc, and a point taken from
	''' that arc becomes the gradient center. The border therefore shades from p1's color near the
	''' top-left to p2's color along the rest.
	''' </summary>
	Private Sub DrawRoundedRectangle(ByVal g As Graphics, ByVal p1 As Pen, ByVal p2 As Pen, _
		ByVal rc As Rectangle, ByVal sz As Size)
		' Compute the centers.
		Dim xpos1 As Single = rc.Left + sz.Width / 2
		' Corner-arc centers. The straight edges run between them, so each edge joins the arcs at
		' both of its ends.
		Dim xpos2 As Single = rc.Right - sz.Width / 2
		Dim ypos1 As Single = rc.Top + sz.Height / 2
		Dim ypos2 As Single = rc.Bottom - sz.Height / 2

		' Get the border path.
		Dim path As New GraphicsPath

        ' Stays at the default (0,0) if the first arc is skipped.
        Dim ptBorder As PointF

        PathAddArc(path, rc.Left, rc.Top, sz.Width, sz.Height, 180, 90)
        ' PointCount / 2 is a Double and is rounded to an index, which picks a point from the
        ' middle of the points added by the first arc.
        If path.PointCount >= 0 Then ptBorder = path.PathPoints(path.PointCount / 2)
		PathAddLine(path, xpos1, rc.Top, xpos2, rc.Top)
		PathAddArc(path, rc.Right - sz.Width, rc.Top, sz.Width, sz.Height, 270, 90)
		PathAddLine(path, rc.Right, ypos1, rc.Right, ypos2)
		PathAddArc(path, rc.Right - sz.Width, rc.Bottom - sz.Height, sz.Width, sz.Height, 0, 90)
		PathAddLine(path, xpos2, rc.Bottom, xpos1, rc.Bottom)
		PathAddArc(path, rc.Left, rc.Bottom - sz.Height, sz.Width, sz.Height, 90, 90)
		PathAddLine(path, rc.Left, ypos2, rc.Left, ypos1)

		' Clip.
		g.SetClip(path)

		' The brush follows the same outline. A SurroundColors array with one entry gives p2's
		' color to every boundary point.
		Dim br As PathGradientBrush = New PathGradientBrush(path)
		' Draw the path.
		br.CenterColor = p1.Color
		br.CenterPoint = ptBorder
		Dim colors() As Color = {p2.Color}
		br.SurroundColors = colors
		' The pen paints with the gradient at p1's width. Because the pen is centered on the path
		' and the clip is the path, only the inner half of the stroke shows, and the border stays
		' inside the rounded shape.
		Dim p As New Pen(br, p1.Width)
		p.Alignment = PenAlignment.Center
		g.DrawPath(p, path)
		p.Dispose()

		' The clip is reset so later drawing on g is not limited to this outline.
		g.ResetClip()
		br.Dispose()
		path.Dispose()
	End Sub

	''' <summary>
	''' Two-tone square border: p1 draws the top and left edges, p2 the right and bottom edges.
	''' </summary>
	Private Sub DrawRectangle(ByVal g As Graphics, ByVal p1 As Pen, ByVal p2 As Pen, _
		ByVal rc As Rectangle)
        g.DrawLine(p1, rc.Left, rc.Top, rc.Width, rc.Top)
        g.DrawLine(p2, rc.Right, rc.Top, rc.Right, rc.Height)
        g.DrawLine(p2, rc.Left, rc.Bottom, rc.Width, rc.Bottom)
        g.DrawLine(p1, rc.Left, rc.Top, rc.Left, rc.Height)
    End Sub

    ''' <summary>
    ''' Rounded outline starting at the top edge and going clockwise, ending with the top-left arc.
    ''' The caller disposes it. The helpers skip zero-length lines and empty arcs, so with sz of 0 x
    ''' 0 the path is just the four edges.
    ''' </summary>
    Private Function GetPath(ByVal rc As Rectangle, ByVal sz As Size) As System.Drawing.Drawing2D.GraphicsPath
		' Get the border path.
		Dim path As New GraphicsPath()

		' Compute the centers.
		Dim xpos1 As Single = rc.Left + sz.Width / 2
		Dim xpos2 As Single = rc.Right - sz.Width / 2
		Dim ypos1 As Single = rc.Top + sz.Height / 2
		Dim ypos2 As Single = rc.Bottom - sz.Height / 2

		PathAddLine(path, xpos1, rc.Top, xpos2, rc.Top)
		PathAddArc(path, rc.Right - sz.Width, rc.Top, sz.Width, sz.Height, 270, 90)
		PathAddLine(path, rc.Right, ypos1, rc.Right, ypos2)
		PathAddArc(path, rc.Right - sz.Width, rc.Bottom - sz.Height, sz.Width, sz.Height, 0, 90)
		PathAddLine(path, xpos2, rc.Bottom, xpos1, rc.Bottom)
		PathAddArc(path, rc.Left, rc.Bottom - sz.Height, sz.Width, sz.Height, 90, 90)
		PathAddLine(path, rc.Left, ypos2, rc.Left, ypos1)
		PathAddArc(path, rc.Left, rc.Top, sz.Width, sz.Height, 180, 90)

		Return path
	End Function

    ''' <summary>
    ''' Skips a line whose two ends coincide. This happens, for example, when the corner width
    ''' equals the rectangle width, so xpos1 equals xpos2.
    ''' </summary>
    Private Sub PathAddLine(ByVal path As GraphicsPath, _
                            ByVal x1 As Single, _
                            ByVal y1 As Single, _
                            ByVal x2 As Single, _
                            ByVal y2 As Single)
        If x1 = x2 And y1 = y2 Then Exit Sub

        path.AddLine(x1, y1, x2, y2)
    End Sub

    ''' <summary>
    ''' Skips arcs with no width, no height or no sweep, so a zero corner size adds no arc at all.
    ''' </summary>
    Private Sub PathAddArc(ByVal path As GraphicsPath, _
                           ByVal x As Single, _
                           ByVal y As Single, _
                           ByVal w As Single, _
                           ByVal h As Single, _
                           ByVal startAngle As Single, _
                           ByVal sweepAngle As Single)
        If w <= 0 Or h <= 0 Or sweepAngle <= 0 Then Exit Sub

        path.AddArc(x, y, w, h, startAngle, sweepAngle)
    End Sub

    ''' <summary>
    ''' Only the symbol's position changes. The images depend on size and content, not position, so
    ''' they are reused. Without an engine only the base handling runs.
    ''' </summary>
    Protected Overrides Sub OnLocationChanged(ByVal e As EventArgs)
        MyBase.OnLocationChanged(e)
        '----------------------------------------------------------------------------
        If oEngine Is Nothing = True Then Exit Sub
        '----------------------------------------------------------------------------
        Dim vecPos As New Vector3(Me.Left, Me.Top, csngZ_Pos)
        oSymbol.Pos_Pixel = vecPos
        Me.Update_Button()
    End Sub

    ''' <summary>
    ''' A new size invalidates all three bitmaps, so they are rebuilt. SetSize may resize again,
    ''' which runs this handler again for each dimension it changes.
    ''' </summary>
    Protected Overrides Sub OnSizeChanged(ByVal e As EventArgs)
        MyBase.OnSizeChanged(e)
        '----------------------------------------------------------------------------
        If oEngine Is Nothing = True Then Exit Sub
        '----------------------------------------------------------------------------
        Dim vecPos As New Vector3(Me.Left, Me.Top, csngZ_Pos)
        oSymbol.Pos_Pixel = vecPos
        oSymbol.Size_Pixel = New SizeF(Me.Width, Me.Height)

        CreateImage(enumButtonStatus.inaktiv)
        CreateImage(enumButtonStatus.mouseclick)
        CreateImage(enumButtonStatus.mouseover)
        SetSize(blnStandardSize)
        Update_Button()

    End Sub

    ''' <summary>
    ''' Tracks hover from viewport mouse moves. Inside the button the state becomes mouseover unless
    ''' it is pressed or checked. Outside, it becomes inaktiv unless a check button is checked, and
    ''' any repeat stops. The button is redrawn only when the state actually changes.
    ''' </summary>
    Private Sub Ctl_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        '--------------------------------------------------------------------------
        Dim enNewState As enumButtonStatus

        '--------------------------------------------------------------------------
        enNewState = enStatus
        ' Example: a normal button held down and dragged out becomes inaktiv and its repeat stops.
        ' A checked check button moved out of stays mouseclick.
        If Me.IsButtonPosition(e.X, e.Y) = True Then
            '------------------------------------------------------------------
            ' Cursor befindet sich im Buttonbereich
            If enStatus <> enumButtonStatus.mouseclick Then enNewState = enumButtonStatus.mouseover
        Else
            '-----------------------------------
            ' Cursor außerhalb, auf inaktiv setzen
            If blnCheckButton = False Or enStatus <> enumButtonStatus.mouseclick Then
                enNewState = enumButtonStatus.inaktiv
            End If

            If blnPressButton = True Then
                '----------------------------------
                timerPress.Enabled = False
                intTickCount = 0
                '-----------------
            End If
        End If
        '--------------------------------------------------------------------------
        If enNewState <> enStatus Then
            ' Changing enStatus before Update_Button lets the redraw use the new state.
            enStatus = enNewState
            Update_Button()
        End If
        '--------------------------------------------------------------------------
    End Sub

    Private Sub Ctl_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)

        If Me.IsButtonPosition(e.X, e.Y) = True Then
            ' Turns viewport coordinates into button coordinates: (50,30) on a button at (40,20)
            ' becomes (10,10).
            Dim ev As New MouseEventArgs(e.Button, e.Clicks, e.X - Me.Left, e.Y - Me.Top, e.Delta)
            RaiseEvent MouseClick(Me, ev)
        End If
    End Sub

    ''' <summary>
    ''' Handles presses inside the button. A check button toggles between mouseclick and inaktiv,
    ''' and a normal button goes to mouseclick. Press, the check events and the redraw happen only
    ''' when the state really changes.
    ''' </summary>
    Private Sub Ctl_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        '----------------------------------------------------------------------
        If Me.IsButtonPosition(e.X, e.Y) = True Then
            Dim ev As New MouseEventArgs(e.Button, e.Clicks, e.X - Me.Left, e.Y - Me.Top, e.Delta)
            '----------------------
            ' Neuen Status ermitteln
            Dim enNewState As enumButtonStatus = enStatus
            '-------------------------------------------------------
            If blnCheckButton = True Then
                ' Each press inside a check button flips its checked state.
                If enStatus <> enumButtonStatus.mouseclick Then
                    enNewState = enumButtonStatus.mouseclick
                Else
                    enNewState = enumButtonStatus.inaktiv
                End If
            Else
                ' For a normal button already in mouseclick the state stays the same, so a second
                ' press neither raises Press again nor restarts the timer.
                enNewState = enumButtonStatus.mouseclick
            End If

            '--------------------------------------------------------------------
            ' Neen neuen Status ?
            If enNewState <> enStatus Then
                '---------------------------------------------------------------------
                If blnPressButton Then
                    '----------------------------------
                    intTickCount = 0
                    ' Press with tick count 0 comes immediately. The timer then continues the
                    ' count with 1, 2, 3 and so on.
                    RaiseEvent Press(Me, intTickCount)
                    '-----------------------------------------------
                    timerPress.Enabled = True
                End If
                '------------------------------------------------------------------------------------------------------------
                If blnCheckButton Then RaiseEvent BeforCheckedChange(Me, enStatus = enumButtonStatus.mouseclick)
                '----------------------------------
                enStatus = enNewState
                '-----------------------------------
                If blnCheckButton Then
                    ' Raised after enStatus is updated, so this event carries the new checked
                    ' state while BeforCheckedChange carried the old one.
                    RaiseEvent CheckedChange(Me, enStatus = enumButtonStatus.mouseclick)
                End If
                Update_Button()
                '----------------------------------------
            End If

        End If

    End Sub

    ''' <summary>
    ''' Check buttons change state only on mouse down, so for them mouse up only stops the repeat
    ''' timer. The release position is not tested: any release while pressed stops the repeat timer.
    ''' </summary>
    Private Sub Ctl_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        If blnCheckButton = True Then
            If blnPressButton = True Then
                timerPress.Enabled = False
                intTickCount = 0
            End If
            Exit Sub
        End If
        '----------------------------------------------------------------------------
        If enStatus = enumButtonStatus.mouseclick Then
            '----------------------------------------------------------------------
            Dim ev As New MouseEventArgs(e.Button, e.Clicks, e.X - Me.Left, e.Y - Me.Top, e.Delta)
            If blnPressButton = True Then
                '----------------------------------
                timerPress.Enabled = False
                intTickCount = 0
                '-----------------
            End If
            ' After release the button shows hover even if the pointer is outside. The next move
            ' outside then sets it to inaktiv.
            enStatus = enumButtonStatus.mouseover
            Update_Button()
        End If
    End Sub

    ''' <summary>
    ''' Each tick raises the count and passes it to Press. With the default 100 ms interval, a press
    ''' held for 350 ms yields ticks 1, 2 and 3 after the initial 0.
    ''' </summary>
    Private Sub timerPress_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles timerPress.Tick
        ' A Static local in an instance method belongs to that instance. It stops a nested Press
        ' if a handler lets the timer fire again before returning.
        Static blnTickActive As Boolean
        If blnTickActive = True Then Exit Sub
        blnTickActive = True
        '------------------------------------
        intTickCount += 1
        RaiseEvent Press(Me, intTickCount)
        '------------------------------------
        blnTickActive = False
    End Sub

    Public Property Visible() As Boolean
        Get
            Return blnVisible
        End Get
        Set(ByVal Value As Boolean)
            If blnVisible <> Value Then
                ' The PictureBox stays hidden. Only blnVisible changes what On_Render draws and
                ' what IsButtonPosition accepts.
                MyBase.Visible = False
                blnVisible = Value
                ' Redraws only when the button becomes visible. Hiding just stops the drawing in
                ' On_Render.
                If blnVisible = True Then Update_Button()
                ' setUpdateFlag tells the engine about the change in visibility.
                If oEngine Is Nothing = False Then oEngine.setUpdateFlag()
            End If
        End Set
    End Property

#Region " Properties "

    '----------------------------------------------------------------------------
    ' Engine zuweisen, Button aufbauen
    <System.ComponentModel.Browsable(False)> _
    Public WriteOnly Property Engine() As cEngine
        Set(ByVal Value As cEngine)
            ' Detaching before the switch means handlers are never added twice and the old engine
            ' stops calling this button.
            Detach_Engine()
            oEngine = Value
            If oEngine Is Nothing = False Then
                If TypeOf Me Is dxButton Then
                    '----------------------------------
                    CreateImage(enumButtonStatus.inaktiv)
                    CreateImage(enumButtonStatus.mouseclick)
                    CreateImage(enumButtonStatus.mouseover)
                    '-----------------------------------------
                    Init_Button()
                End If
            End If

        End Set
    End Property
    '---------------------------------------------------------------------------------
    ' Checked
    Public Overridable Property Checked() As Boolean
        Get
            ' Reads the shared state, so a normal button that is held down also reports True.
            Return enStatus = enumButtonStatus.mouseclick
        End Get
        Set(ByVal Value As Boolean)
            ' Changes the state and redraws, but raises no events and leaves the repeat timer
            ' alone.
            Dim enNewState As enumButtonStatus = enStatus
            '--------------------------------------------
            If Value = True Then
                enNewState = enumButtonStatus.mouseclick
            Else
                enNewState = enumButtonStatus.inaktiv
            End If
            '--------------------------------------------
            If enNewState <> enStatus Then
                enStatus = enNewState
                Update_Button()
            End If
        End Set
    End Property
    '---------------------------------------------------------------------------------
    ' Level
    Public Overridable Property Level() As Integer
        Get
            Return intLevel
        End Get
        Set(ByVal Value As Integer)
            intLevel = Value
        End Set
    End Property
    '---------------------------------------------------------------------------------
    ' Action
    Public Overridable Property Aktion() As Integer
        Get
            Return intAktion
        End Get
        Set(ByVal Value As Integer)
            intAktion = Value
        End Set
    End Property
    '----------------------------------------------------------------------------
    '----------------------------------------------------------------------------
    ' Me-Style
    Public Property Style() As enumStyle
        Get
            Return udtStyle
        End Get
        Set(ByVal Value As enumStyle)
            If udtStyle <> Value Then
                udtStyle = Value
                ' Without an engine the images are built later by the Engine setter.
                If oEngine Is Nothing = False Then
                    CreateImage(enumButtonStatus.inaktiv)
                    CreateImage(enumButtonStatus.mouseclick)
                    CreateImage(enumButtonStatus.mouseover)
                End If
                Update_Button()
            End If
        End Set
    End Property
    '----------------------------------------------------------------------------
    ' Color, wird als Transparent-Farbe genutzt
    Public Property ImageTransparentColor() As Color
        Get
            Return colImageTransparentColor
        End Get
        Set(ByVal Value As Color)
            ' Changing this does not rebuild the images. It takes effect the next time CreateImage
            ' runs.
            colImageTransparentColor = Value
        End Set
    End Property
    '----------------------------------------------------------------------------
    Public Property PressButton() As Boolean
        Get
            Return blnPressButton
        End Get
        Set(ByVal Value As Boolean)
            ' Setting False keeps any existing timer. blnPressButton is what gates every use of
            ' it.
            blnPressButton = Value
            If Value = True Then
                ' The old timer is disposed and replaced. WithEvents moves the Handles binding of
                ' timerPress_Tick to the new instance.
                If timerPress Is Nothing = False Then timerPress.Dispose()
                timerPress = New Timer
                ' The new timer starts disabled and runs only after a mouse down on a press
                ' button.
                timerPress.Interval = intPressButtonIntervall
            End If
        End Set
    End Property
    '----------------------------------------------------------------------------
    Public Property PressButtonIntervall() As Integer
        Get
            Return intPressButtonIntervall
        End Get
        Set(ByVal Value As Integer)
            intPressButtonIntervall = Value
            ' Also updates an existing timer, so the order in which PressButton and the interval
            ' are set does not matter.
            If timerPress Is Nothing = False Then timerPress.Interval = Value
        End Set
    End Property
    '----------------------------------------------------------------------------
    Public Property CheckButton() As Boolean
        Get
            Return blnCheckButton
        End Get
        Set(ByVal Value As Boolean)
            ' Can change while the button is in a state. A checked check button turned into a
            ' normal button stays mouseclick until the next mouse up.
            blnCheckButton = Value
        End Set
    End Property

    '----------------------------------------------------------------------------
    <System.ComponentModel.Browsable(True)> Public Overrides Property Text() As String
        Get
            Return MyBase.Text
        End Get
        Set(ByVal Value As String)
            ' Images are rebuilt only when the text actually changes and an engine is attached.
            If MyBase.Text <> Value Then

                MyBase.Text = Value
                If oEngine Is Nothing = False Then
                    CreateImage(enumButtonStatus.inaktiv)
                    CreateImage(enumButtonStatus.mouseclick)
                    CreateImage(enumButtonStatus.mouseover)
                End If
                Update_Button()
                '-----------------------------------
            End If
        End Set
    End Property
    '----------------------------------------------------------------------------
    <System.ComponentModel.Category("Team")> _
    Public Overridable Property StandardSize() As Boolean
        Get
            Return blnStandardSize
        End Get
        Set(ByVal Value As Boolean)
            ' Turning this off keeps the current size.
            blnStandardSize = Value
            SetSize(Value)
        End Set
    End Property

    ''' <summary>
    ''' Resizes to cintDXButtonWidth x cintDXButtonHeight when StandardSize is on. Setting Height
    ''' and then Width can each run OnSizeChanged, which calls SetSize again. Once the sizes match
    ''' it does nothing, so the nesting ends.
    ''' </summary>
    Private Sub SetSize(ByVal blnAutoSize As Boolean)
        If blnStandardSize = True Then
            If Me.Height <> BelneNix.DKConst.cintDXButtonHeight Or Me.Width <> BelneNix.DKConst.cintDXButtonWidth Then
                Me.Height = BelneNix.DKConst.cintDXButtonHeight
                Me.Width = BelneNix.DKConst.cintDXButtonWidth
            End If
        End If
    End Sub
#End Region

End Class
'----------------------------------------------------------------------------
'----------------------------------------------------------------------------
End Namespace
'----------------------------------------------------------------------------
