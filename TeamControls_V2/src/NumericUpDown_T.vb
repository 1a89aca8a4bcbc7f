''' <summary>
''' Adds a pair of caller-supplied controls that act as spin buttons on a NumericUpDown, with
''' press-and-hold auto-repeat. Buttons puts both controls in a narrow panel on the right edge, and
''' PositioniereButons lays them out again on each size change. A mouse-down fires one step at once
''' and starts oTimer, whose Tick keeps calling UpButton or DownButton (chosen by blnDown) until the
''' matching mouse-up stops it. Enabled state and disposal of the panel, buttons and timer follow
''' the host only after Buttons has created the panel.
''' </summary>
Public Class NumericUpDown_T
    Inherits NumericUpDown


    ''' <summary>
    ''' Declared WithEvents so that assigning a control in Buttons attaches the MouseDown and
    ''' MouseUp handlers below.
    ''' </summary>
    Private WithEvents cBtnUp As Control = Nothing
    Private WithEvents cBtnDown As Control = Nothing
    Private pan As Panel
    Private colBackButtons As Color = Color.Transparent
    Private blnEnde As Boolean = False
    Private blnDown As Boolean
    Private WithEvents oTimer As New Timer()
    ''' <summary>
    ''' Steps taken since the last mouse-down; the immediate first step counts as 1.
    ''' </summary>
    Private intCounter As Integer = 0

    Protected ReadOnly Property ButtonUp() As Control
        Get
            Return Me.cBtnUp
        End Get
    End Property
    Protected ReadOnly Property ButtonDown() As Control
        Get
            Return Me.cBtnDown
        End Get
    End Property

    Protected Overrides Sub OnHandleCreated(ByVal e As System.EventArgs)
        ' Keeps the button panel above the child controls the base class already holds once the
        ' handle exists.
        If Not pan Is Nothing Then
            pan.BringToFront()
        End If

        MyBase.OnHandleCreated(e)
    End Sub
    Protected Overrides Sub OnSizeChanged(ByVal e As System.EventArgs)
        Me.PositioniereButons()
        MyBase.OnSizeChanged(e)
    End Sub
    Protected Overrides Sub OnEnabledChanged(ByVal e As System.EventArgs)
        If Not pan Is Nothing Then
            cBtnUp.Enabled = Me.Enabled
            cBtnDown.Enabled = Me.Enabled
        End If
        MyBase.OnEnabledChanged(e)
    End Sub
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso Not pan Is Nothing Then
            pan.Dispose()
            cBtnUp.Dispose()
            cBtnDown.Dispose()
            oTimer.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Public Property BackColorButtons() As Color
        Get
            Return colBackButtons
        End Get
        Set(ByVal value As Color)
            colBackButtons = value
            Me.Invalidate()
        End Set
    End Property
    Public Sub Buttons(ByVal cBtnUpInit As Control, ByVal cBtnDownInit As Control)
        ' Both controls are required; with either missing no panel is created and the host keeps
        ' only its own spin buttons.
        If cBtnUpInit Is Nothing Or cBtnDownInit Is Nothing Then Return
        pan = New Panel
        Me.Controls.Add(pan)
        pan.BringToFront()

        'Pan's koennen nicht vererbt werden
        'Pan's und Buttons deshalb hier rein, weil es sie sonst nicht gaeb
        Me.cBtnUp = cBtnUpInit
        Me.pan.Controls.Add(Me.cBtnUp)

        Me.cBtnDown = cBtnDownInit
        Me.pan.Controls.Add(Me.cBtnDown)

        Me.cBtnUp.Enabled = Me.Enabled
        Me.cBtnDown.Enabled = Me.Enabled
        Me.PositioniereButons()
    End Sub

    Private Sub PositioniereButons()
        If pan Is Nothing Then Exit Sub
        With pan
            .Width = 18
            ' The panel is 18 pixels wide with a 2-pixel right margin, so at a host width of 120
            ' its Left is 100.
            .Left = Me.Width - .Width - 2
            .Top = 1
            .Height = Me.Height - 3
            .BackColor = colBackButtons
        End With

        With cBtnUp
            .Width = pan.Width
            .Left = 0
            .Top = 0
            .Height = Fix(pan.Height / 2)
        End With

        With cBtnDown
            .Width = pan.Width
            .Left = 0
            .Height = Fix(pan.Height / 2)
            ' Each button gets half the panel height, truncated, and the down button is aligned to
            ' the bottom; for a host 24 high the panel is 21, both buttons 10, the down button
            ' starts at 11 and one pixel row stays uncovered.
            .Top = pan.Height - .Height
        End With
    End Sub

    Private Sub cBtnDown_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles cBtnDown.MouseDown
        blnDown = True
        Me.oTimer.Interval = 600
        intCounter = 0
        ' One step runs right away so a short click still changes the value once before the first
        ' 600 ms interval.
        Me.oTimer_Tick(sender, Nothing)
        Me.oTimer.Start()
    End Sub
    Private Sub cBtnUp_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles cBtnUp.MouseDown
        blnDown = False
        Me.oTimer.Interval = 500
        intCounter = 0
        Me.oTimer_Tick(sender, Nothing)
        Me.oTimer.Start()
    End Sub

    Private Sub cBtnDown_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles cBtnDown.MouseUp
        Me.oTimer.Stop()
    End Sub
    Private Sub cBtnUp_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles cBtnUp.MouseUp
        Me.oTimer.Stop()
    End Sub

    Private Sub oTimer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles oTimer.Tick
        intCounter += 1
        If blnDown Then
            Me.DownButton()
        Else
            Me.UpButton()
        End If

        ' After the fourth step (the immediate one plus three ticks) the repeat speeds up to 25
        ' ms; the counter only passes 4 once per press.
        If intCounter = 4 Then
            Me.oTimer.Interval = 25
        End If
    End Sub
End Class
