''' <summary>
''' ComboBox mit Standard-Layout
''' </summary>
Public Class ComboBox_DK
  Inherits ComboBox
  Implements IColored_DKControl

  ''' <summary>
  ''' The font is set only at handle creation, while ReadLayout sets both colours. A later
  ''' ReadLayout call refreshes the colours without touching the font.
  ''' </summary>
  Private Sub ComboBox_DK_HandleCreated(ByVal sender As Object, ByVal e As EventArgs) Handles Me.HandleCreated
    SetSettings()
  End Sub

  Private Sub SetSettings()
    Font = DKTools.FontSizeAdjust(My.Settings.FontEdit)
    ReadLayout()
  End Sub
  Public Sub ReadLayout() Implements IColored_DKControl.ReadLayout
    BackColor = DKConst.BackColorEdit
    ForeColor = DKConst.ForeColorEdit
  End Sub

End Class
