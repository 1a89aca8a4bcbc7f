Partial Class frmMain
    Inherits BelneNix.Form_DK

    Friend WithEvents TimerInit As System.Windows.Forms.Timer
    Friend WithEvents btnDetailplan As BelneNix.ButtonMenu_DK
    Friend WithEvents btnWegpunkte As BelneNix.ButtonMenu_DK
    Friend WithEvents btnPeilung As BelneNix.ButtonMenu_DK
    Friend WithEvents btnKurspilot As BelneNix.ButtonMenu_DK
    Friend WithEvents btnHafenhandbuch As BelneNix.ButtonMenu_DK
    Friend WithEvents btnRouten As BelneNix.ButtonMenu_DK
    Friend WithEvents btnGPS As BelneNix.ButtonMenu_DK
    Friend WithEvents btnKoppelNav As BelneNix.ButtonMenu_DK
    Friend WithEvents btnSatelliten As BelneNix.ButtonMenu_DK
    Friend WithEvents btnLogbuch As BelneNix.ButtonMenu_DK
    Friend WithEvents BtnMOB As BelneNix.ButtonMenu_DK
    Friend WithEvents btnVollbild As BelneNix.ButtonMenu_DK
    Friend WithEvents btnKoppel_VuegMM As BelneNix.ButtonMenu_DK
    Friend WithEvents btnMassstabPlus As BelneNix.ButtonMenu_DK
    Friend WithEvents btnKoppel_KuegM As BelneNix.ButtonMenu_DK
    Friend WithEvents btnStandby As BelneNix.ButtonMenu_DK
    Friend WithEvents btnKoppel_VuegM As BelneNix.ButtonMenu_DK
    Friend WithEvents btnKoppel_KuegP As BelneNix.ButtonMenu_DK
    Friend WithEvents btnKoppel_VuegP As BelneNix.ButtonMenu_DK
    Friend WithEvents btnMassstabAkt As BelneNix.ButtonMenu_DK
    Friend WithEvents btnKoppel_KuegPP As BelneNix.ButtonMenu_DK
    Friend WithEvents btnKoppel_KuegMM As BelneNix.ButtonMenu_DK
    Friend WithEvents btnKoppel_VuegPP As BelneNix.ButtonMenu_DK
    Friend WithEvents btnKarteDrehen_links As BelneNix.ButtonMenu_DK
    Friend WithEvents btnZoomMinus As BelneNix.ButtonMenu_DK
    Friend WithEvents btnKarteDrehen_rechts As BelneNix.ButtonMenu_DK
    Friend WithEvents btnKarteNeigungAb As BelneNix.ButtonMenu_DK
    Friend WithEvents btnZoomPlus As BelneNix.ButtonMenu_DK
    Friend WithEvents btnKarteNeigungAuf As BelneNix.ButtonMenu_DK
    Friend WithEvents btnKatalogLaden As BelneNix.ButtonMenu_DK
    Friend WithEvents btnKatalogWahl As BelneNix.ButtonMenu_DK
    Friend WithEvents btnNavKarte As BelneNix.ButtonMenu_DK
    Friend WithEvents BtnMassstabMinus As BelneNix.ButtonMenu_DK
    Friend WithEvents btnEnde As BelneNix.ButtonMenu_DK
End Class
