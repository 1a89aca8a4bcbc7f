''' <summary>
''' A C1NumericEdit that takes the label font from settings and the edit colors from DKConst,
''' applied in the constructor and again at handle creation, while ReadLayout recolors without
''' touching the font.
''' </summary>
Public Class NummericEdit_DK
    Inherits C1.Win.C1Input.C1NumericEdit
    Implements IColored_DKControl

    Public Sub New()
        SetSettings()
    End Sub

    Private Sub NummericEdit_DK_HandleCreated(sender As Object, e As EventArgs) Handles Me.HandleCreated
        SetSettings()
    End Sub

    Private Sub SetSettings()
        MyBase.Font = My.Settings.FontLabel

        ReadLayout()
    End Sub

    Public Sub ReadLayout() Implements IColored_DKControl.ReadLayout
        MyBase.ForeColor = DKConst.ForeColorEdit
        MyBase.BackColor = DKConst.BackColorEdit
    End Sub

End Class
