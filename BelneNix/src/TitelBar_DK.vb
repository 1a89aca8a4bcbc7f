' Title bar that scales its title font at construction and, once its handle exists, sets its icon
' and takes its gradient and border colours from DKConst; ReadLayout reapplies those colours.
Imports TeamControls_V2
Public Class TitelBar_DK
  Inherits TitelBar_T
  Implements IColored_DKControl

  Public Sub New()
    MyBase.New()
    MyBase.TitleFont = DKTools.FontSizeAdjust(MyBase.TitleFont)
  End Sub

  Private Sub TitelBar_HandleCreated(ByVal sender As Object, ByVal e As EventArgs) Handles Me.HandleCreated
    Icon = My.Resources.YNP
    SetSettings()
  End Sub

  Private Sub SetSettings()
    ReadLayout()
  End Sub
  Public Sub ReadLayout() Implements IColored_DKControl.ReadLayout
    Color1 = DKConst.TitelLeisteColor1
    Color2 = DKConst.TitelLeisteColor2
    BorderColor = DKConst.FormBorderColor
  End Sub


End Class
