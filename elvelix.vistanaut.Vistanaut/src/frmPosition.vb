''' <summary>
''' Dialog that edits a geographic position and, when built with the three-argument constructor,
''' also the two numeric values KueG and VueG. The constructor sets the mode before calling Init,
''' which sizes the form, shows or hides the extra controls and copies the starting coordinates.
''' OnLoad pushes the stored values into the controls. OK writes the entries back into the public
''' fields and closes with DialogResult.OK, so callers read oGeoPos, dblKueG, dblVueg and
''' blnPositionAusKarte after ShowDialog.
''' </summary>
Public Class frmPosition

    Public blnPositionAusKarte As Boolean
    Public oGeoPos As New elvelix.vistanaut.VistaCore.cGeoPos
    Public dblVueg As Double
    Public dblKueG As Double
    Public strText As String

    Private Enum enumTyp As Integer
        enPositionOnly = 0
        enKoppelNav = 1
    End Enum

    Private udtTyp As enumTyp = enumTyp.enPositionOnly

    Public Sub New(ByVal oInitGeoPos As elvelix.vistanaut.VistaCore.cGeoPos)
        InitializeComponent()
        Me.udtTyp = enumTyp.enPositionOnly
        ' The mode must be set before Init, because Init picks the layout from udtTyp.
        Init(oInitGeoPos)

    End Sub

    Public Sub New(ByVal oInitGeoPos As elvelix.vistanaut.VistaCore.cGeoPos, ByVal dblInitKueg As Double, ByVal dblInitVueg As Double)
        InitializeComponent()
        Me.udtTyp = enumTyp.enKoppelNav
        Init(oInitGeoPos)
        Me.dblVueg = dblInitVueg
        Me.dblKueG = dblInitKueg
    End Sub

    Public Sub Init(ByVal oInitGeoPos As elvelix.vistanaut.VistaCore.cGeoPos)
        Select Case Me.udtTyp
            Case enumTyp.enPositionOnly
                ' The map checkbox is hidden in this mode, so the position panel moves up into its
                ' place and the form shrinks to fit.
                panPosition.Top = chkKarte.Top
                Me.Height = panPosition.Top + panPosition.Height + 160
            Case enumTyp.enKoppelNav
                Me.Titel = My.Resources.KoppelNavDatenTitel
                Me.Height = panKoppelNav.Top + panKoppelNav.Height + 100
        End Select

        panKoppelNav.Visible = (Me.udtTyp = enumTyp.enKoppelNav)
        chkKarte.Visible = (Me.udtTyp = enumTyp.enKoppelNav)

        ' Copies the coordinates into the form's own instance rather than keeping the caller's
        ' object.
        oGeoPos.x = oInitGeoPos.x
        oGeoPos.y = oInitGeoPos.y
    End Sub

    Protected Overrides Sub OnLoad(ByVal e As System.EventArgs)
        Me.nudKueG.Value = Math.Round(dblKueG, 1)
        ' Clamps to the control's range, since NumericUpDown.Value throws
        ' ArgumentOutOfRangeException outside Minimum..Maximum.
        Me.nudVueG.Value = Math.Min(Math.Max(CDec(Me.dblVueg), Me.nudVueG.Minimum), Me.nudVueG.Maximum)
        Me.UcPositionInput1.GeoPos = Me.oGeoPos
        MyBase.OnLoad(e)
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.blnPositionAusKarte = Me.chkKarte.Checked
        ' When the map option is checked, the typed input is not validated and oGeoPos keeps the
        ' initial coordinates.
        If Me.blnPositionAusKarte Then

        Else
            ' On failure the method returns without setting DialogResult, so the dialog stays open
            ' for correction.
            If (Not Me.UcPositionInput1.CalcGeoPos()) Then
                Exit Sub
            Else
                Me.oGeoPos = Me.UcPositionInput1.GeoPos
            End If
        End If

        If (Me.udtTyp = enumTyp.enKoppelNav) Then
            Me.dblKueG = Me.nudKueG.Value
            Me.dblVueg = Me.nudVueG.Value
        End If
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub nudKueG_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudKueG.GotFocus
        ' Selects the whole text so that typing replaces the old value.
        Me.nudKueG.Select(0, Me.nudKueG.Text.Length)
    End Sub

    Private Sub nudVueG_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudVueG.GotFocus
        Me.nudVueG.Select(0, Me.nudVueG.Text.Length)
    End Sub


    Private Sub nudKueG_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudKueG.ValueChanged
        ' Wraps the value around: 360 becomes 0, and a negative value such as -1 becomes 359. The
        ' reassignment raises ValueChanged again, but the new value meets neither condition.
        If (Me.nudKueG.Value = 360) Then Me.nudKueG.Value = 0
        If (Me.nudKueG.Value < 0) Then Me.nudKueG.Value = 359
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub UcPositionInput1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UcPositionInput1.Load

    End Sub

    Private Sub UcPositionInput1_SetFocusNextControl() Handles UcPositionInput1.SetFocusNextControl
        If Me.udtTyp = enumTyp.enKoppelNav Then
            Me.nudKueG.Focus()
        Else
            Me.btnOK.Focus()
        End If
    End Sub

End Class
