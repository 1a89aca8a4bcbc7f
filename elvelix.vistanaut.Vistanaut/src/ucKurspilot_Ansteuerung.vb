' A fixed-size control that shows three target values, a signed steering correction and a
' horizontal offset bar, and mirrors an autopilot switch. SetAblage stores the offset and a
' power-of-ten scale that the panel's Paint handler uses to place a marker line. The checkbox
' writes its state to clsKurspilot.AutopilotAktiv, and VisibleChanged reads it back through
' Autopilot, both gated by clsDaten.GPS_Autopilot.
Imports elvelix.vistanaut.Config

Public Class ucKurspilot_Ansteuerung

  Private Sub ucKurspilot_NavData_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
    ' Every resize is reverted, so the size stays 150 by 200.
    Me.Width = 150
    Me.Height = 200

  End Sub

#Region "Variablen"

  Private blnVisibleSolldaten As Boolean = False
  Private blnVisibleSoll As Boolean = False
  Private dblAblage As Double = 1000000
  Private sngAblageScale As Single

#End Region

#Region "Solldaten"

  Private Sub InitSoll()
    lblBRG.Text = ""
    lblDTK.Text = ""
    lblVMG.Text = ""
  End Sub

  Public WriteOnly Property Autopilot() As Boolean
    Set(ByVal value As Boolean)
      ' Without GPS autopilot the box is disabled and forced unchecked, whatever value the caller
      ' passes.
      If clsDaten.GPS_Autopilot = False Then
        value = False
        chkAutopilot.Enabled = False
      Else
        chkAutopilot.Enabled = True
      End If
      chkAutopilot.Checked = value
    End Set
  End Property

  Public Property VisibleSolldaten() As Boolean
    Get
      Return blnVisibleSolldaten
    End Get
    Set(ByVal value As Boolean)
      ' Labels are cleared only on a switch from hidden to visible.
      If blnVisibleSolldaten <> value And value = True Then
        InitSoll()
      End If
      blnVisibleSolldaten = value
    End Set
  End Property

  Public Sub setSoll(ByVal dblBRG As Double, ByVal dblDTK As Double, ByVal dblVMG As Double)
    lblBRG.Text = dblBRG.ToString("0.0 °")
    lblDTK.Text = dblDTK.ToString("0.0 °")
    lblVMG.Text = dblVMG.ToString("0.0") & " " & BelneNix.DKText.kn
  End Sub

  Public Sub setSoll()
    lblBRG.Text = "---"
    lblDTK.Text = "---"
    lblVMG.Text = "---"
  End Sub

  Public Sub setSKK(ByVal dblSKK As Double)
    ' Zero falls into the BB branch; only the magnitude is shown after the side text.
    If dblSKK > 0 Then
      lblSKK.Text = My.Resources.SteuerungsKorrektur_SB
    Else
      lblSKK.Text = My.Resources.SteuerungsKorrektur_BB
    End If
    lblSKK.Text &= " " & Math.Abs(dblSKK).ToString("0.0 °")
  End Sub

  Public Sub setSKK()
    lblSKK.Text = "------"
  End Sub

  Public Sub SetAblage(ByVal dblValue As Double)
    ' The starting value of 1000000 means the first differing call always redraws.
    If dblAblage = dblValue Then Exit Sub

    dblAblage = dblValue

    If Math.Abs(dblAblage) > 1000 Then
      lblAblage.Text = "------"
    ElseIf Math.Abs(dblAblage) > 1 Then
      lblAblage.Text = Format(dblValue, "0 m")
    Else
      lblAblage.Text = Format(dblValue, "0.00 m")
    End If

    If dblAblage = 0 Then
      sngAblageScale = 1
    Else
      If Math.Abs(dblAblage) < 1 Then
        sngAblageScale = 0
      Else
        ' Scale is the next decade above the offset: 250 gives Fix(2.39)+1 = 3, so 1000 m; 50
        ' gives 100 m. A zero offset gives 10 m, and a nonzero offset below 1 gives 1 m.
        sngAblageScale = Fix(Math.Log(Math.Abs(dblAblage)) / Math.Log(10)) + 1
      End If
    End If
    sngAblageScale = 10 ^ sngAblageScale

    If sngAblageScale > 1000 Then sngAblageScale = 1000

    lblAblageMin.Text = sngAblageScale.ToString("# m")
    lblAblageMax.Text = sngAblageScale.ToString("# m")

    panAblageBild.Invalidate()
  End Sub

  Public Sub SetAblage()
    ' This value exceeds 1000, so the label shows dashes and Paint draws nothing.
    SetAblage(100000000)
  End Sub
#End Region

#Region "Layout"
  Public Sub ReadLayout()
    SetLayout(Me)
  End Sub

  Private Sub SetLayout(ByVal cPar As Control)
    For Each c As Control In cPar.Controls
      ' Exceptions are swallowed per control, so the remaining controls are still processed.
      Try
        BelneNix.DKTools.SetLayoutControl(c)
        If c.Controls.Count <> 0 Then SetLayout(c)
      Catch ex As Exception

      End Try
    Next
  End Sub

#End Region

  Private Sub panAblageBild_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles panAblageBild.Paint
    If Math.Abs(dblAblage) > 1000 Then Exit Sub
    Dim g As Graphics = e.Graphics

    Dim myPen As New System.Drawing.Pen(Drawing.Color.Firebrick, 3)
    Dim X As Integer

    If sngAblageScale = 0 Then
      X = 0
    Else
      ' Offsets from minus to plus scale span the panel width: width 100, scale 100, offset 50
      ' gives X = 0.5*50+50-1 = 74.
      X = CInt(panAblageBild.Width / (2 * sngAblageScale) * dblAblage + panAblageBild.Width / 2 - 1)
    End If
    g.DrawLine(myPen, X, 2, X, panAblageBild.Height - 3)

    myPen.Dispose()

  End Sub

  Private Sub chkAutopilot_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAutopilot.CheckedChanged
    clsKurspilot.AutopilotAktiv = chkAutopilot.Checked And clsDaten.GPS_Autopilot
  End Sub

  Private Sub ucKurspilot_Ansteuerung_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.VisibleChanged
    Autopilot = clsKurspilot.AutopilotAktiv
  End Sub
End Class
