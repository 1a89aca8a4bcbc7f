' Text box that takes its font from the edit-font setting and its colours from DKConst once its
' window handle exists; ReadLayout can reapply the colours later.
#Region "TextBoxen"
Public Class TextBox_DK
  Inherits System.Windows.Forms.TextBox
  Implements IColored_DKControl

  Private Sub TextBox_DK_HandleCreated(ByVal sender As Object, ByVal e As EventArgs) Handles Me.HandleCreated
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
#End Region
