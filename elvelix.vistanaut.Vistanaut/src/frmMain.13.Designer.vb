Partial Class frmMain
    Inherits BelneNix.Form_DK

    Friend WithEvents btnAZ_AddEnd As BelneNix.ButtonMenu_DK
    Friend WithEvents btnAT_AddPos As BelneNix.ButtonMenu_DK
    Friend WithEvents panTextmarkierungen As BelneNix.PanelMenu_DK
    Friend WithEvents btnTM_Neu As BelneNix.ButtonMenu_DK
    Friend WithEvents btnTM_Info As BelneNix.ButtonMenu_DK
    Friend WithEvents btnTM_Del As BelneNix.ButtonMenu_DK
    Friend WithEvents btnTM_NeuPos As BelneNix.ButtonMenu_DK
    Friend WithEvents CBtnMove As BelneNix.CellButtonMenu_DK
    Friend WithEvents panMovePlanortControl As BelneNix.PanelMenuMove_DK
    Friend WithEvents btnAZ_AddMdl As BelneNix.ButtonMenu_DK
    Friend WithEvents btnAZ_Move As BelneNix.ButtonMenu_DK
    Friend WithEvents btnAZ_Del As BelneNix.ButtonMenu_DK
    Friend WithEvents btnAZ_Load As BelneNix.ButtonMenu_DK
    Friend WithEvents btnTM_Move As BelneNix.ButtonMenu_DK
    Friend WithEvents btnTM_Change As BelneNix.ButtonMenu_DK
    Friend WithEvents lblStartinfo As BelneNix.Label_DK
    Friend WithEvents btnNavionics As BelneNix.ButtonMenu_DK
    Friend WithEvents ToolTip_DK1 As BelneNix.ToolTip_DK
    Friend WithEvents lblKreuzPeilungPosLg As BelneNix.LabelMenu_DK
    Friend WithEvents btnKreuzPeilung2Koppel As BelneNix.ButtonMenu_DK
    Friend WithEvents btnAZ_Close As BelneNix.ButtonMenu_DK
    Friend WithEvents lblKreuzPeilungPosBg As BelneNix.LabelMenu_DK
    Friend WithEvents btnFilmStop As BelneNix.ButtonMenu_DK
    Friend WithEvents btnFilmStart As BelneNix.ButtonMenu_DK
    Friend WithEvents hscTrackPosition As System.Windows.Forms.HScrollBar
    Friend WithEvents lblTrack_Uhrzeit As BelneNix.LabelMenu_DK
    Friend WithEvents panFilm As BelneNix.PanelMenu_DK
    Friend WithEvents tbFilmSpeed As System.Windows.Forms.TrackBar
    Friend WithEvents lblTrack_Datum As BelneNix.LabelMenu_DK
    Friend WithEvents panMoveKP_NavData As BelneNix.PanelMenuMove_DK
    Friend WithEvents UcKP_NavData As elvelix.vistanaut.Vistanaut.ucKurspilot_NavData
    Friend WithEvents btnMnuObenAus As BelneNix.ButtonMenu_DK
    Friend WithEvents panMoveKP_SKK As BelneNix.PanelMenuMove_DK
    Friend WithEvents btnInstrKPNav As BelneNix.ButtonMenu_DK
    Friend WithEvents btnInstrWindlupe As BelneNix.ButtonMenu_DK
    Friend WithEvents btnInstrAutobahn As BelneNix.ButtonMenu_DK
    Friend WithEvents btnInstrKPObj As BelneNix.ButtonMenu_DK

End Class
