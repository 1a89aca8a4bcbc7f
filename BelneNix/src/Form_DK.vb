' Base form that replaces the standard window frame with a borderless form that draws its own
' title bar panel, control buttons and colored border. Designer properties store their value in a
' field and push it straight to the child controls. MinimizeBox, MaximizeBox, TitelBar and
' ControlBox all go through ControlBoxAnpassen, which places the buttons from right to left. The
' form is moved by dragging the title panel: MouseDown records the grab point, MouseMove shifts
' the form and MouseUp ends the move. Every control added at any depth gets a Paint handler that
' draws the background bitmap at the offset matching pbHG, so the picture runs on behind those
' controls.
Imports TeamKernel.TeamTools
Imports BelneNix.DKConst
Public Class Form_DK
    ' ----------------------------------------------------------------------------------
    ' Bedienelement-Standard-Funktionen - Version: 31.01.2008
    ' Funktionen:   -  Steuerelement des Bedienelementstandards für Formulare,
    '               -  Titelleistes für Formulare,
    ' ----------------------------------------------------------------------------------

    #Region " Enumerations "
    ''' <summary>
    ''' enNo means no move is running; enMove is set while a title bar drag is in progress.
    ''' </summary>
    Private Enum enumMoveState
        enNo
        enMove
    End Enum
#End Region 'Enumberations
#Region " Variable "
    'Property Variable
    Private strTitel As String = ""
    ''' <summary>
    ''' Set to enMove by panTitelLeiste_MouseDown and reset by MouseUp or by Enter; OnKeyDown
    ''' handles arrow keys only while this is not enNo.
    ''' </summary>
    Private udtMove As enumMoveState = enumMoveState.enNo                        'Zustand beim Move

    'Nachverarbeitung
    Private dx As Integer, dy As Integer                                         'Schrittweite beim Move und Resize
    ''' <summary>
    ''' When true, the maximize button does not change WindowState; it only snaps the form to the
    ''' top left and then stays disabled until the form is dragged.
    ''' </summary>
    Private blnFullSize As Boolean = False
    Private blnFullSizeWidhtOnly As Boolean = False
    Private blnFullSizeHeightOnly As Boolean = False
    Private blnVisibleTitel As Boolean = True
    Private blnVisibleClose As Boolean = True
    Private blnShowinTaskbar As Boolean
    Private blnMinimizeBox As Boolean = True
    Private blnMaximizeBox As Boolean = True
    Private blnControlBox As Boolean = True
    Private blnTitelBar As Boolean = True
    ''' <summary>
    ''' True only once the form has actually been shifted during the current move; MouseUp reads it
    ''' to enable the maximize button again.
    ''' </summary>
    Private blnMoved As Boolean = False
    Private blnVisible_HG As Boolean = True                                      'Darstellung des Bildes im unteren rechten Eck
    Private blnVisible_Logo As Boolean = True                                    'Darstellung des Logos im unteren linken Eck
    ''' <summary>
    ''' When true, the caption is My.Settings.ApplicationName_kurz, a space and strTitel; Titel,
    ''' Text and the constructor all check it.
    ''' </summary>
    Private blnProgramName_Titelbar As Boolean = True
    Private myStartPosition As FormStartPosition = FormStartPosition.CenterScreen
    Private colBorderColor As Color = FormBorderColor
    ''' <summary>
    ''' Border thickness in pixels on each side, used by OnPaint; zero means no border is drawn.
    ''' </summary>
    Private intBorderWidth As Integer = 3
    Private blnNumericalKeyb As Boolean = False

#End Region 'Variable

#Region " Properties (nur im Designer)"
    <System.ComponentModel.Category("Team"), System.ComponentModel.Description("setzt Fenstergre(1024x786)")> _
    Public Property FullSize() As Boolean
        Get
            Return blnFullSize
        End Get
        Set(ByVal Value As Boolean)
            ' Size is clamped to the smaller of 1024x768 and the primary working area. For
            ' example, a 1280x1024 area gives 1024x768 and an 800x600 area gives 800x600. Setting
            ' it to false leaves the current size as it is.
            blnFullSize = Value
            If blnFullSize Then
                Me.Width = Math.Min(Screen.PrimaryScreen.WorkingArea.Width, 1024)
                Me.Height = Math.Min(Screen.PrimaryScreen.WorkingArea.Height, 768)
                Me.ucBtnMaximize.Enabled = False
                Me.ucBtnMaximize.Image = My.Resources.MaximizeBox
            End If
        End Set
    End Property
    <System.ComponentModel.Category("Team"), System.ComponentModel.Description("setzt Fensterhhe auf 786")> _
Public Property FullSizeHeightOnly() As Boolean
        Get
            Return blnFullSizeHeightOnly
        End Get
        Set(ByVal Value As Boolean)
            ' Only the height is clamped, in the same way as FullSize; false leaves the height
            ' unchanged.
            blnFullSizeHeightOnly = Value
            If blnFullSizeHeightOnly Then
                Me.Height = Math.Min(Screen.PrimaryScreen.WorkingArea.Height, 768)
            End If
        End Set
    End Property
    <System.ComponentModel.Category("Team"), System.ComponentModel.Description("setzt Fensterbreite auf 1024")> _
        Public Property FullSizeWidhtOnly() As Boolean
        Get
            Return blnFullSizeWidhtOnly
        End Get
        Set(ByVal Value As Boolean)
            ' Only the width is clamped, to the smaller of 1024 and the working area width; false
            ' leaves the width unchanged.
            blnFullSizeWidhtOnly = Value
            If blnFullSizeWidhtOnly Then
                Me.Width = Math.Min(Screen.PrimaryScreen.WorkingArea.Width, 1024)
            End If
        End Set
    End Property

    <System.ComponentModel.Category("Team"), System.ComponentModel.Description("zeigt/versteckt Bild unten rechts")> _
    Public Property Visible_HG() As Boolean
        Get
            Return blnVisible_HG
        End Get
        Set(ByVal Value As Boolean)
            ' ctl_Paint also checks this field, so hiding pbHG also stops the bitmap from being
            ' drawn behind other controls.
            blnVisible_HG = Value
            pbHG.Visible = Value
        End Set
    End Property
    <System.ComponentModel.Category("Team"), System.ComponentModel.Description("zeigt/versteckt Fabrikam-Logo unten")> _
     Public Property Visible_Logo() As Boolean
        Get
            Return blnVisible_Logo
        End Get
        Set(ByVal Value As Boolean)
            blnVisible_Logo = Value
            pbLogo.Visible = Value
        End Set
    End Property

    <System.ComponentModel.Category("Team"), System.ComponentModel.Description("Titel in der Titelleiste"), System.ComponentModel.Localizable(True)> _
    Public Property Titel() As String
        Get
            Return strTitel
        End Get
        Set(ByVal Value As String)
            ' strTitel must be set before Me.Text, because the Text setter builds the caption from
            ' strTitel rather than from the value it is given.
            strTitel = Value
            If blnProgramName_Titelbar Then
                Me.Text = My.Settings.ApplicationName_kurz & " " & strTitel
            Else
                Me.Text = strTitel
            End If
            panTitelLeiste.Invalidate()
        End Set
    End Property
    <System.ComponentModel.Category("Team"), System.ComponentModel.Description("Programmname automatisch in der Titelleiste anzeigen")> _
    Public Property ProgrammName_Titelbar() As Boolean
        Get
            Return blnProgramName_Titelbar
        End Get
        Set(ByVal Value As Boolean)
            ' Assigning Titel to itself runs its setter again, so the caption is rebuilt with or
            ' without the program name prefix.
            blnProgramName_Titelbar = Value
            Titel = strTitel
        End Set
    End Property
    <System.ComponentModel.Category("Team"), System.ComponentModel.Description("Rahmenfarbe")> _
 Public Property BorderColor() As Color
        Get
            Return colBorderColor
        End Get
        Set(ByVal Value As Color)
            ' No repaint is requested here; the new color appears at the next OnPaint.
            colBorderColor = Value
        End Set
    End Property
    <System.ComponentModel.Category("Team"), System.ComponentModel.Description("Linienstaerke der Rahmen")> _
    Public Property BorderWidth() As Integer
        Get
            Return intBorderWidth
        End Get
        Set(ByVal Value As Integer)
            intBorderWidth = Value
        End Set
    End Property
    <System.ComponentModel.Category("Team"), System.ComponentModel.Description("Steuerelement numerische Tastatur")> _
     Public Property NumericalKeyb() As Boolean
        Get
            Return blnNumericalKeyb
        End Get
        Set(ByVal Value As Boolean)
            ' The panel is only the toggle for the keyboard; the keyboard control itself is
            ' created in Form_DK_Load, and only if this was true at load time.
            blnNumericalKeyb = Value
            panTastatur.Visible = Value
        End Set
    End Property

#End Region 'Properties (nur im Designer)

#Region " Properties (auch im Code)"
    ''' <summary>
    ''' Hides Form.ClientRectangle: it leaves out a 3 pixel frame at the left, right and bottom and,
    ''' when the title bar is visible, everything above its bottom edge. Example: an 800x600 form
    ''' with a title panel at Top 2 and Height 30 gives (3, 32, 794, 565).
    ''' </summary>
    Public Overloads ReadOnly Property ClientRectangle() As Rectangle
        Get
            If panTitelLeiste.Visible Then
                Return New Rectangle(3, panTitelLeiste.Height + panTitelLeiste.Top, Me.Width - 6, Me.Height - (panTitelLeiste.Height + panTitelLeiste.Top) - 3)
            Else
                Return New Rectangle(3, 3, Me.Width - 6, Me.Height - 6)
            End If

        End Get
    End Property
    Public ReadOnly Property TextLenght() As Integer

        Get
            ' Passed straight through from the title panel.
            Return panTitelLeiste.TextLenght

        End Get
    End Property

#End Region 'Properties (auch im Code)

#Region "weite Deklarationen"
    ''' <summary>
    ''' These four properties hide the base Form properties. The base control box is switched off in
    ''' the constructor, so these settings drive only the custom buttons.
    ''' </summary>
    Public Property MinimizeBox() As Boolean
        Get
            Return blnMinimizeBox
        End Get
        Set(ByVal blnPar As Boolean)
            blnMinimizeBox = blnPar
            ControlBoxAnpassen()
        End Set
    End Property
    Public Property MaximizeBox() As Boolean
        Get
            Return blnMaximizeBox
        End Get
        Set(ByVal blnPar As Boolean)
            blnMaximizeBox = blnPar
            ControlBoxAnpassen()
        End Set
    End Property
    Public Property TitelBar() As Boolean
        Get
            Return blnTitelBar
        End Get
        Set(ByVal Value As Boolean)
            blnTitelBar = Value
            ControlBoxAnpassen()
        End Set
    End Property
    Public Property ControlBox() As Boolean
        Get
            Return blnControlBox
        End Get
        Set(ByVal Value As Boolean)
            blnControlBox = Value
            ControlBoxAnpassen()
        End Set
    End Property
    <System.ComponentModel.Browsable(False)> _
    Public Overloads Property FormBorderStyle() As FormBorderStyle
        Get
            ' Any assignment, including one from designer code, sets the base style to None, which
            ' keeps the form borderless for the drawn frame; the getter reports Fixed3D
            ' regardless.
            Return Windows.Forms.FormBorderStyle.Fixed3D
        End Get
        Set(ByVal Value As FormBorderStyle)
            MyBase.FormBorderStyle = Windows.Forms.FormBorderStyle.None
        End Set
    End Property
    Public Overloads Property StartPosition() As System.Windows.Forms.FormStartPosition
        Get
            Return MyBase.StartPosition
        End Get
        Set(ByVal Value As System.Windows.Forms.FormStartPosition)
            myStartPosition = Value
            MyBase.StartPosition = myStartPosition
        End Set
    End Property
    Public Overloads Property WindowState() As System.Windows.Forms.FormWindowState
        Get
            Return MyBase.WindowState
        End Get
        Set(ByVal Value As System.Windows.Forms.FormWindowState)
            ' Keeps the maximize icon in line with the state: ChangeSizeBox when maximized,
            ' MaximizeBox when normal. Minimized leaves the icon unchanged.
            MyBase.WindowState = Value
            If MyBase.WindowState = FormWindowState.Normal Then
                Me.ucBtnMaximize.Image = My.Resources.MaximizeBox
            ElseIf MyBase.WindowState = System.Windows.Forms.FormWindowState.Maximized Then
                Me.ucBtnMaximize.Image = My.Resources.ChangeSizeBox
            End If
        End Set
    End Property
    <System.ComponentModel.Browsable(False)> _
    Public Overloads Property Text() As String
        Get
            ' Text is built from strTitel in both get and set, so only Titel and
            ' ProgrammName_Titelbar change what it contains. When MyBase.Text changes,
            ' OnTextChanged copies it onto the title panel.
            If blnProgramName_Titelbar Then
                Return My.Settings.ApplicationName_kurz & " " & strTitel
            Else
                Return strTitel
            End If
        End Get
        Set(ByVal Value As String)
            If blnProgramName_Titelbar Then
                MyBase.Text = My.Settings.ApplicationName_kurz & " " & strTitel
            Else
                MyBase.Text = strTitel
            End If

        End Set
    End Property
    Public Overloads Property ShowIcon() As Boolean
        Get
            Return MyBase.ShowIcon
        End Get
        Set(ByVal Value As Boolean)
            MyBase.ShowIcon = Value
            ' The icon is shown or hidden on both the base form and the drawn title panel.
            panTitelLeiste.ShowIcon = Value
        End Set
    End Property
    Private Sub ControlBoxAnpassen()
        Me.panTitelLeiste.Visible = blnTitelBar
        Me.panControlBox.Visible = blnControlBox
        ' The buttons are positioned only when both bars are visible. Positions step left using
        ' the close button width plus 1 pixel. Example: panel width 100 and close width 25 give
        ' close 75, maximize 49 and minimize 23. Without maximize, minimize goes to 49.
        If blnControlBox And blnTitelBar Then
            Me.ucBtnMinimize.Visible = blnMinimizeBox
            Me.ucBtnMaximize.Visible = blnMaximizeBox
            Me.ucBtnClose.Left = Me.panControlBox.Width - Me.ucBtnClose.Width
            Dim intx As Integer = Me.ucBtnClose.Left
            If blnMaximizeBox Then
                Me.ucBtnMaximize.Left = intx - Me.ucBtnClose.Width - 1
                intx = Me.ucBtnMaximize.Left
            End If
            If blnMinimizeBox Then
                Me.ucBtnMinimize.Left = intx - Me.ucBtnClose.Width - 1
            End If
        End If
    End Sub

#End Region 'weite Deklarationen

#Region "private Methoden"
    ''' <summary>
    ''' Walks the whole control tree depth first. An exception on one control is swallowed, so the
    ''' remaining siblings still get their layout.
    ''' </summary>
    Private Sub SetLayout(ByVal cPar As Control)
        Dim ctl As Control
        For Each ctl In cPar.Controls
            Try
                DKTools.SetLayoutControl(ctl)
                If ctl.Controls.Count <> 0 Then             'Controls in Controls 'rekursiv'
                    SetLayout(ctl)
                End If

            Catch ex As Exception

            End Try
        Next
    End Sub
    Public Sub ReadLayout()
        BackColor = BackColorForm
        colBorderColor = FormBorderColor
        panTitelLeiste.Color1 = TitelLeisteColor1
        panTitelLeiste.Color2 = TitelLeisteColor2
        panTitelLeiste.Invalidate()
        ' The close button colors are derived from the title bar colors. Maximize and minimize
        ' then copy the close colors, so the close button has to be set first for all three to
        ' match.
        ucBtnClose.Color1 = Color_Abdunkeln(TitelLeisteColor1, 65)
        ucBtnClose.Color2 = Color_Abdunkeln(TitelLeisteColor2, 35)
        ucBtnClose.CheckedColor1 = Color_Abdunkeln(ucBtnClose.Color1, 20)
        ucBtnClose.CheckedColor2 = Color_Abdunkeln(ucBtnClose.Color2, 20)
        ucBtnMaximize.Color1 = Me.ucBtnClose.Color1
        ucBtnMaximize.Color2 = Me.ucBtnClose.Color2
        ucBtnMaximize.CheckedColor1 = Me.ucBtnClose.CheckedColor1
        ucBtnMaximize.CheckedColor2 = Me.ucBtnClose.CheckedColor2
        ucBtnMinimize.Color1 = Me.ucBtnClose.Color1
        ucBtnMinimize.Color2 = Me.ucBtnClose.Color2
        ucBtnMinimize.CheckedColor1 = Me.ucBtnClose.CheckedColor1
        ucBtnMinimize.CheckedColor2 = Me.ucBtnClose.CheckedColor2
        ' Runs last, so the per-control layout is applied after the form and title colors.
        SetLayout(Me)
    End Sub

#End Region 'private Methoden

#Region "Eigebe Konstruktor"
    Public Sub New()
        InitializeComponent()
        Me.AutoScaleMode = AutoScaleMode.None                  'PictureBox unten rechts --> keine Skalierung bei 'AutoSize'
        pbHG.Anchor = AnchorStyles.Bottom Or AnchorStyles.Right                                     'ANpassung wenn Resize
        ' Assigning these properties to their own fields runs ControlBoxAnpassen, which sets panel
        ' visibility and button positions once before first display.
        MaximizeBox = blnMaximizeBox
        MinimizeBox = blnMinimizeBox
        ControlBox = blnControlBox
        If blnProgramName_Titelbar Then
            Text = My.Settings.ApplicationName_kurz & " " & strTitel
        Else
            Text = strTitel
        End If

        ' Colors are applied here and again in SetSettings when the handle is created.
        ReadLayout()
        ' Turns off the base Form's own control box; the custom buttons take its place.
        MyBase.ControlBox = False
    End Sub
#End Region '"Eigebe Konstruktor

#Region "Vererbete Methoden"

    ''' <summary>
    ''' Called from OnHandleCreated, so colors, font and icon are applied again each time a window
    ''' handle is created, including after a handle is recreated.
    ''' </summary>
    Private Sub SetSettings()
        ' Farben in der Titelleiste, den Statusleiste und sonstigen Teilen aktualisieren
        BackColor = BackColorForm
        Me.panTitelLeiste.BackColor = BackColorForm
        Me.Font = DKTools.FontSizeAdjust(My.Settings.FontLabel)
        Me.Icon = My.Resources.Vistanaut
        ReadLayout()
    End Sub
    Public Sub CenterScreen()
        ' The / operator gives a Double, which is rounded when assigned to Integer. Example: a
        ' 1280 wide area and a 1025 wide form give 127.5, which is stored as 128.
        Me.Left = (Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2
        Me.Top = (Screen.PrimaryScreen.WorkingArea.Height - Me.Height) / 2
    End Sub
    Protected Overrides Sub OnTextChanged(ByVal e As System.EventArgs)
        ' Copies the composed caption onto the title panel before the base raises TextChanged.
        Me.panTitelLeiste.Text = Text
        MyBase.OnTextChanged(e)
    End Sub

    Protected Overrides Sub OnHandleCreated(ByVal e As System.EventArgs)
        SetSettings()
        MyBase.OnHandleCreated(e)
    End Sub
    Protected Overrides Sub OnControlAdded(ByVal e As System.Windows.Forms.ControlEventArgs)
        ' Hooks the new control and all of its current children before the base raises
        ' ControlAdded.
        ctl_ControlAdded(Me, e)
        MyBase.OnControlAdded(e)


    End Sub
    Protected Overrides Sub OnSizeChanged(ByVal e As System.EventArgs)
        Try
            ' Returning here also skips MyBase.OnSizeChanged, so SizeChanged is not raised while
            ' the form is minimized.
            If Me.WindowState = FormWindowState.Minimized Then Return
            'Anpassung der Steuerlemente wenn Form-Größe verändert wird

            Me.pbHG.Left = Me.ClientSize.Width - Me.pbHG.Width - 2
            Me.pbHG.Top = Me.ClientSize.Height - Me.pbHG.Height - 2
            Me.pbLogo.Top = Me.ClientSize.Height - Me.pbLogo.Height
            Me.panTitelLeiste.Width = Me.Width - 4
            Me.panControlBox.Left = Me.panTitelLeiste.Width - Me.panControlBox.Width - 1

            Me.panTastatur.Left = 2
            Me.panTastatur.Top = Me.ClientSize.Height - Me.panTastatur.Height - 2

            ControlBoxAnpassen()
            Me.Invalidate()
            MyBase.OnSizeChanged(e)
        Catch ex As Exception
            ' Any layout error is shown in a message box. MyBase.OnSizeChanged is then skipped for
            ' that change.
            MsgBox(ex.ToString)

        End Try
    End Sub
    Protected Overrides Sub OnKeyDown(ByVal e As System.Windows.Forms.KeyEventArgs)

        'Bedienung mit der Tastatur
        If udtMove <> enumMoveState.enNo Then
            ' Arrow keys act only while udtMove is not enNo, which here is set only by
            ' panTitelLeiste_MouseDown. Each press moves the form by 1 pixel.
            If e.KeyCode = Keys.Left Or e.KeyCode = Keys.Right Or e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then
                udtMove = enumMoveState.enMove
                blnMoved = True
                dx = Me.Width / 2
                dy = 0
            End If
            Select Case e.KeyCode
                Case Keys.Up
                    Me.Top -= 1    'MoveNord   
                Case Keys.Down
                    Me.Top += 1
                Case Keys.Left
                    Me.Left -= 1
                Case Keys.Right
                    Me.Left += 1
            End Select
        End If
        ' Escape closes the form whatever the move state is; Enter only ends an active move.
        If e.KeyCode = Keys.Escape Then Close()
        If e.KeyCode = Keys.Enter And udtMove = enumMoveState.enMove Then udtMove = enumMoveState.enNo
        MyBase.OnKeyDown(e)

    End Sub
    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
        Dim g As Graphics = e.Graphics
        MyBase.OnPaint(e)
        ' The title panel is brought to the front on every paint, so controls added later cannot
        ' cover it.
        Me.panTitelLeiste.BringToFront()
        ' The integer is used as a condition: any nonzero width draws a solid border of that width
        ' and color on all four sides. It is drawn after MyBase.OnPaint, so it lies on top.
        If Me.intBorderWidth Then ControlPaint.DrawBorder(g, New Rectangle(0, 0, Me.Width, Me.Height), _
                                                      Me.colBorderColor, Me.intBorderWidth, ButtonBorderStyle.Solid, _
                                                      Me.colBorderColor, Me.intBorderWidth, ButtonBorderStyle.Solid, _
                                                      Me.colBorderColor, Me.intBorderWidth, ButtonBorderStyle.Solid, _
                                                      Me.colBorderColor, Me.intBorderWidth, ButtonBorderStyle.Solid)
    End Sub

    'Event-Procedure
    Private Sub ctl_ControlAdded(ByVal sender As Object, ByVal e As System.Windows.Forms.ControlEventArgs)
        ' Recurses into the existing children first, then attaches Paint and ControlAdded to this
        ' control so that later additions are hooked too. Handlers are added, not replaced, so a
        ' control passed through here twice gets two of each.
        Dim ctl As Control = e.Control

        Dim i As Integer
        For i = 0 To ctl.Controls.Count - 1
            Dim arg As New System.Windows.Forms.ControlEventArgs(ctl.Controls(i))
            ctl_ControlAdded(ctl, arg)
        Next i
        ' pbHG is skipped because it shows the bitmap itself.
        If ctl IsNot Me.pbHG Then                                                'Formularhintergrund
            Dim evHandlerPaint As New System.Windows.Forms.PaintEventHandler(AddressOf ctl_Paint)
            AddHandler ctl.Paint, evHandlerPaint
        End If
        Dim evHandlerAdded As New System.Windows.Forms.ControlEventHandler(AddressOf ctl_ControlAdded)
        AddHandler ctl.ControlAdded, evHandlerAdded
    End Sub
    'Fenstermanipulations mit der Maus
    Private Sub panTitelLeiste_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles panTitelLeiste.DoubleClick
        ' A double click acts like the maximize button, but only when that button is both enabled
        ' and shown.
        If Me.ucBtnMaximize.Enabled And MaximizeBox Then ucBtnMaximize_Click(sender, e)
    End Sub

    Private Sub panTitelLeiste_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles panTitelLeiste.MouseDown
        ' No drag starts while maximized. dx and dy keep the cursor position inside the title
        ' panel, which MouseMove uses as the grab point.
        If Me.WindowState <> FormWindowState.Maximized Then
            'Move starten
            blnMoved = False
            udtMove = enumMoveState.enMove                                           'zustand Move aktivieren
            dx = e.X : dy = e.Y


        End If
    End Sub

    Private Sub panTitelLeiste_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles panTitelLeiste.MouseMove
        If udtMove = enumMoveState.enMove Then
            ' e.X and e.Y are relative to the panel, which moves with the form, so the difference
            ' to the grab point is the drift. Example: a grab at (50,10) and the mouse at (58,12)
            ' move the form by 8 and 2, which puts the cursor back at (50,10) in the panel.
            Me.Left = Me.Left + e.X - dx
            Me.Top = Me.Top + e.Y - dy
            blnMoved = True
        End If

    End Sub

    Private Sub panTitelLeiste_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles panTitelLeiste.MouseUp
        udtMove = enumMoveState.enNo
        ' A real drag enables the maximize button again. In FullSize mode it gets the
        ' ChangeSizeBox icon, because the form is no longer at the top left. A click without
        ' movement leaves both as they are.
        If blnMoved Then
            Me.ucBtnMaximize.Enabled = True
            If blnFullSize Then Me.ucBtnMaximize.Image = My.Resources.ChangeSizeBox
        End If
        blnMoved = False

    End Sub

    'Malen des Hintergrundes bei allen Steuerementen,
    'damit je nach Eltern-Element(Form oder Panel),Position auf dem im Neben pictureBox dargestellt wird.
    Private Sub ctl_Paint(ByVal sender As Object, ByVal e As PaintEventArgs)
        ' Draws the background bitmap on each hooked control at the offset that makes it line up
        ' with pbHG.
        If blnVisible_HG = False Then Exit Sub

        Dim ctl = CType(sender, Control)
        Dim intLeft As Integer = ctl.Left
        Dim intTop As Integer = ctl.Top
        ' Only one parent level is added, so for deeper nesting the position is relative to the
        ' grandparent.
        If ctl.Parent IsNot Me Then                                                'Wechsel-Schalter rechts unten
            intLeft = intLeft + ctl.Parent.Left
            intTop = intTop + ctl.Parent.Top
        End If
        ' Skips drawing when pbHG's rectangle does not overlap the control. Example: pbHG at
        ' (600,400) and a button at (100,100) 80 wide gives 500 >= 80, so it is skipped. A button
        ' at (650,420) draws the bitmap at (-50,-20).
        If Me.pbHG.Left - intLeft >= ctl.Width Or Me.pbHG.Top - intTop >= ctl.Height Or Me.pbHG.Left - intLeft + Me.pbHG.Width < 0 Or Me.pbHG.Top - intTop + Me.pbHG.Height < 0 Then
            Exit Sub
        End If
        ' Each read of a My.Resources image property creates a new Bitmap, which is disposed once
        ' it has been drawn.
        Dim bmp As Bitmap = My.Resources.HG
        Dim g As Graphics = e.Graphics
        g.DrawImage(bmp, Me.pbHG.Left - intLeft, Me.pbHG.Top - intTop)
        bmp.Dispose()
    End Sub

    Private Sub ucBtnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ucBtnClose.Click
        Me.Close()
    End Sub

    Private Sub ucBtnMaximize_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ucBtnMaximize.Click
        ' FullSize mode never changes WindowState. It snaps the form to the top left and disables
        ' the button until panTitelLeiste_MouseUp sees a drag.
        If blnFullSize Then
            Me.Left = 0                                                            'Ausrichtung links oben
            Me.Top = 0
            Me.ucBtnMaximize.Enabled = False
        Else
            ' Goes through the overloaded WindowState setter, which already updates the icon as
            ' well.
            If Me.WindowState = FormWindowState.Normal Then
                Me.WindowState = FormWindowState.Maximized
                Me.ucBtnMaximize.Image = My.Resources.ChangeSizeBox
            Else
                Me.WindowState = FormWindowState.Normal
                Me.ucBtnMaximize.Image = My.Resources.MaximizeBox
            End If
        End If
    End Sub

    Private Sub ucBtnMinimize_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ucBtnMinimize.Click
        ' Goes through the overloaded WindowState setter; the maximize icon stays as it was.
        Me.WindowState = FormWindowState.Minimized
    End Sub

    Private Sub panTitelLeiste_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles panTitelLeiste.Resize
        ' Repaints the title panel so that its content fills the new width.
        Me.panTitelLeiste.Invalidate()
    End Sub

    Private Sub Form_DK_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The keyboard control is created at most once, anchored bottom left. Adding it runs
        ' OnControlAdded, so it also gets the background Paint handler.
        If blnNumericalKeyb Then
            If ucNumerivalKeyb Is Nothing Then
                ucNumerivalKeyb = New NumericalKeyb
                ucNumerivalKeyb.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left
                Me.Controls.Add(ucNumerivalKeyb)
            End If

        End If
    End Sub

    Private Sub panTastatur_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles panTastatur.Click
        ' Toggles the keyboard visibility; nothing happens if it was not created at load.
        If Not ucNumerivalKeyb Is Nothing Then
            If Not ucNumerivalKeyb.Visible Then
                ucNumerivalKeyb.Visible = True
            Else
                ucNumerivalKeyb.Visible = False
            End If
        End If
    End Sub

#End Region 'Vererbete Methoden

End Class
