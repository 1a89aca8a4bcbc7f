<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPD_Kommentar
    Inherits BelneNix.Form_DK

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPD_Kommentar))
        Me.lblName = New BelneNix.Label_DK
        Me.txtName = New BelneNix.TextBox_DK
        Me.lblKommentar = New BelneNix.Label_DK
        Me.txtKommentar = New BelneNix.TextBox_DK
        Me.btnOK = New BelneNix.StandardButton_dk
        Me.btnCancel = New BelneNix.StandardButton_dk
        Me.SuspendLayout()
        resources.ApplyResources(Me.lblName, "lblName")
        Me.lblName.Name = "lblName"
        resources.ApplyResources(Me.txtName, "txtName")
        Me.txtName.Name = "txtName"
        resources.ApplyResources(Me.lblKommentar, "lblKommentar")
        Me.lblKommentar.Name = "lblKommentar"
        resources.ApplyResources(Me.txtKommentar, "txtKommentar")
        Me.txtKommentar.Name = "txtKommentar"
        resources.ApplyResources(Me.btnOK, "btnOK")
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Typ = BelneNix.StandardButton_dk.enumButtonTyp.enOk
        resources.ApplyResources(Me.btnCancel, "btnCancel")
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Typ = BelneNix.StandardButton_dk.enumButtonTyp.enCancel
        resources.ApplyResources(Me, "$this")
        Me.Controls.Add(Me.lblName)
        Me.Controls.Add(Me.txtName)
        Me.Controls.Add(Me.lblKommentar)
        Me.Controls.Add(Me.txtKommentar)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPD_Kommentar"
        Me.Visible_HG = False
        Me.Visible_Logo = False
        Me.ResumeLayout(False)
    End Sub
    Friend WithEvents lblName As BelneNix.Label_DK
    Friend WithEvents txtName As BelneNix.TextBox_DK
    Friend WithEvents lblKommentar As BelneNix.Label_DK
    Friend WithEvents txtKommentar As BelneNix.TextBox_DK
    Friend WithEvents btnOK As BelneNix.StandardButton_dk
    Friend WithEvents btnCancel As BelneNix.StandardButton_dk
End Class
