''' <summary>
''' CheckBox mit Standard-Layout
''' </summary>
Public Class CheckBox_DK
  Inherits CheckBox
  Implements IColored_DKControl

  ''' <summary>
  ''' This runs at handle creation, so it overrides the designer's font and back colour. ReadLayout
  ''' can be called later on its own to refresh only the fore colour.
  ''' </summary>
  Private Sub SetSettings()
    BackColor = Color.Transparent
    Font = DKTools.FontSizeAdjust(My.Settings.FontLabel)
    ReadLayout()
  End Sub
  Public Sub ReadLayout() Implements IColored_DKControl.ReadLayout
    ForeColor = DKConst.ForeColorLabel
  End Sub

  Private Sub CheckBox_DK_HandleCreated(ByVal sender As Object, ByVal e As EventArgs) Handles Me.HandleCreated
    SetSettings()
  End Sub
End Class
