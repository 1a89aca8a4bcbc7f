''' <summary>
''' Dialog for editing one Single value in a spin box; the constructor seeds both sngRWK and the
''' box, and only OK copies the box back, so after Cancel callers read the initial value.
''' </summary>
Public Class frmRWK

#Region " Variablendeklaration "
    Public sngRWK As Single
#End Region

#Region " Konstruktor "
    Public Sub New(Optional ByVal sngRWKInit As Single = 0)
        MyBase.new()
        InitializeComponent()
        sngRWK = sngRWKInit
        nudRWK.Value = CType(sngRWKInit, Decimal)
        lblKueG.Text = BelneNix.DKText.RWP
    End Sub
#End Region

#Region " Methoden "
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        sngRWK = CType(nudRWK.Value, Single)
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub nudRWK_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudRWK.GotFocus
        ' Selects all text on focus so typing replaces it.
        nudRWK.Select(0, nudRWK.Text.Length)
    End Sub

    Private Sub nudRWK_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudRWK.ValueChanged
        ' Wraps the value: 360 becomes 0 and a negative value becomes 359.
        If nudRWK.Value = 360 Then nudRWK.Value = 0
        If nudRWK.Value < 0 Then nudRWK.Value = 359
    End Sub
#End Region

End Class
