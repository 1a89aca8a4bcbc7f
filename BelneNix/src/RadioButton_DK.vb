''' <summary>
''' Radio Buttons mit Standard-Layout
''' </summary>
''' <remarks></remarks>
Public Class RadioButton_DK
  Inherits RadioButton
  Implements IColored_DKControl

  ''' <summary>
  ''' Runs once the handle exists: sets a transparent background, the adjusted label font from
  ''' settings, then the label colour.
  ''' </summary>
  Private Sub SetSettings()
    BackColor = Color.Transparent
    Font = DKTools.FontSizeAdjust(My.Settings.FontLabel)
    ReadLayout()
  End Sub
  ''' <summary>
  ''' Can be called again to reapply the current label colour.
  ''' </summary>
  Public Sub ReadLayout() Implements IColored_DKControl.ReadLayout
    ForeColor = DKConst.ForeColorLabel
  End Sub

  Private Sub RadioButton_VoStro_HandleCreated(ByVal sender As Object, ByVal e As EventArgs) Handles Me.HandleCreated
    SetSettings()
  End Sub
End Class
