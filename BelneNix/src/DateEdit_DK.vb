''' <summary>
''' Datumsfeld (C1DateEdit) mit Standard-Layout
''' </summary>
Public Class DateEdit_DK
    Inherits C1.Win.C1Input.C1DateEdit
    Implements IColored_DKControl

    ''' <summary>
    ''' Values set here at handle creation overwrite the designer's. ReadLayout, callable later
    ''' through the interface, refreshes only the two colours.
    ''' </summary>
    Private Sub DateEdit_DK_HandleCreated(ByVal sender As Object, ByVal e As EventArgs) Handles Me.HandleCreated
        Font = DKTools.FontSizeAdjust(My.Settings.FontEdit)
        ReadLayout()
    End Sub

    Public Sub ReadLayout() Implements IColored_DKControl.ReadLayout
        ForeColor = DKConst.ForeColorEdit
        BackColor = DKConst.BackColorEdit
    End Sub

End Class
