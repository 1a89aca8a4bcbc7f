<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLogBuch
    Inherits BelneNix.Form_DK

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    Friend WithEvents btnLogNautik As BelneNix.Button_DK
    Friend WithEvents btnLogEreigniss As BelneNix.Button_DK
    Friend WithEvents btnLogTechnik As BelneNix.Button_DK
    Friend WithEvents btnLogWetter As BelneNix.Button_DK
    Friend WithEvents panNautik As BelneNix.Panel_DK
    Friend WithEvents panTechnik As BelneNix.Panel_DK
    Friend WithEvents panEreignis As BelneNix.Panel_DK
    Friend WithEvents panMenu As BelneNix.Panel_DK
    Friend WithEvents btnSaveTechnik As BelneNix.StandardButton_dk
    Friend WithEvents btnDeleteNautik As BelneNix.StandardButton_dk
    Friend WithEvents btnAddNautik As BelneNix.StandardButton_dk
    Friend WithEvents btnTrackAufzeichnen As BelneNix.Button_DK
    Friend WithEvents btnCancel As BelneNix.StandardButton_dk
    Friend WithEvents btnFilm As BelneNix.Button_DK
    Friend WithEvents btnStatistik As BelneNix.Button_DK
    Friend WithEvents btnLogbuchWaehlen As BelneNix.Button_DK
    Friend WithEvents btnDrucken As BelneNix.Button_DK
    Friend WithEvents panWetter As BelneNix.Panel_DK
    Friend WithEvents btnDeleteWetter As BelneNix.StandardButton_dk
    Friend WithEvents btnAddWetter As BelneNix.StandardButton_dk
    Friend WithEvents txtEreignisEintrag As BelneNix.TextBox_DK
    Friend WithEvents grdNautik As BelneNix.Grid_DK
    Friend WithEvents grdWetter As BelneNix.Grid_DK
    Friend WithEvents txtTechnikKommentar As BelneNix.TextBox_DK
    Friend WithEvents grdTechnikKontrolle As BelneNix.Grid_DK
    Friend WithEvents Label_DK1 As BelneNix.Label_DK
    Friend WithEvents grdTechnikVerbrauch As BelneNix.Grid_DK
    Friend WithEvents lblStatus As BelneNix.Label_DK
    Friend WithEvents lblDatumZusatz As BelneNix.Label_DK
    Friend WithEvents lblLogbuchName As BelneNix.Label_DK
    Friend WithEvents DateEdit_Datum As BelneNix.DateEdit_DK
    Friend WithEvents btnDatumMinus As BelneNix.Button_DK
    Friend WithEvents btnDatumPlus As BelneNix.Button_DK
    Friend WithEvents panLeiste As BelneNix.Panel_DK
    Friend WithEvents btnSaveEreignis As BelneNix.StandardButton_dk
    Friend WithEvents btnEditNautik As BelneNix.StandardButton_dk
    Friend WithEvents btnEditWetter As BelneNix.StandardButton_dk
    Friend WithEvents lblTitel As BelneNix.Label_DK
    Friend WithEvents ToolTip_DK1 As BelneNix.ToolTip_DK
    Friend WithEvents btnPolardiagramm As BelneNix.Button_DK

End Class
