''' <summary>
''' Bezeichnung und Kommentar eines Polardiagramms bearbeiten (aufgerufen aus frmPD_Liste und
''' frmPolardiagramm). OK übernimmt beide Texte; ein schon gespeichertes Diagramm wird sofort
''' zurückgeschrieben.
''' </summary>
Public Class frmPD_Kommentar
    Public oPolardiagramm As clsPolarDiagramm

    Public Sub New(ByVal oPolardiagrammInit As clsPolarDiagramm)
        InitializeComponent()
        oPolardiagramm = oPolardiagrammInit
        txtName.Text = oPolardiagramm.strName
        txtKommentar.Text = oPolardiagramm.strKommentar
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        oPolardiagramm.strName = txtName.Text
        oPolardiagramm.strKommentar = txtKommentar.Text
        If oPolardiagramm.intID <> -1 Then oPolardiagramm.SaveDB()
        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub txtName_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtName.TextChanged
        btnOK.Enabled = txtName.Text.Trim.Length <> 0
    End Sub
End Class
