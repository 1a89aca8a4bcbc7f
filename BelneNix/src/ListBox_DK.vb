''' <summary>
''' When its handle is created, the list box takes the edit foreground colour and the adjusted edit
''' font from settings. ReadLayout then sets the edit background colour, and calling ReadLayout
''' alone refreshes only the background.
''' </summary>
Public Class ListBox_DK
    Inherits TeamControls_V2.ListBox_T
    Implements IColored_DKControl

    Private Sub ListBox_EvdaTra_HandleCreated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.HandleCreated
        SetSettings()
    End Sub

    Private Sub SetSettings()
        DirectCast(Me, System.Windows.Forms.ListBox).ForeColor = DKConst.ForeColorEdit
        DirectCast(Me, System.Windows.Forms.ListBox).Font = DKTools.FontSizeAdjust(My.Settings.FontEdit)
        ReadLayout()
    End Sub

    Public Sub ReadLayout() Implements IColored_DKControl.ReadLayout
        DirectCast(Me, System.Windows.Forms.ListBox).BackColor = DKConst.BackColorEdit
    End Sub

End Class
