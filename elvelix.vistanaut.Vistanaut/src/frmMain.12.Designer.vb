Partial Class frmMain
    Inherits BelneNix.Form_DK

    Friend WithEvents btnOptionen As BelneNix.ButtonMenu_DK
    Friend WithEvents btnPosition_Koppel As BelneNix.ButtonMenu_DK
    Friend WithEvents btnSchatztruhe As BelneNix.ButtonMenu_DK
    Friend WithEvents btnNorth_Up As BelneNix.ButtonMenu_DK
    Friend WithEvents lblPositionWaehlen As BelneNix.LabelMenu_DK
    Friend WithEvents btnKoppelNavPosWahlEnde As BelneNix.ButtonMenu_DK
    Friend WithEvents panKoppelNavPosWahl As BelneNix.PanelMenu_DK
    Friend WithEvents btnBetriebsEinstellungen As BelneNix.ButtonMenu_DK
    Friend WithEvents fgridBuffer As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents panKoppelNav As BelneNix.PanelMenu_DK
    Friend WithEvents btnAlarmZonen As BelneNix.ButtonMenu_DK
    Friend WithEvents btnTextmarkierungen As BelneNix.ButtonMenu_DK
    Friend WithEvents UcKP As ucKurspilot
    Friend WithEvents btnMinimizeOL_h As BelneNix.ButtonMenu_DK
    Friend WithEvents btnMinimizeOL_v As BelneNix.ButtonMenu_DK
    Friend WithEvents btnMinimizeUR_v As BelneNix.ButtonMenu_DK
    Friend WithEvents btnMinimizeUR_h As BelneNix.ButtonMenu_DK
    Friend WithEvents btnMinimizeOR_v As BelneNix.ButtonMenu_DK
    Friend WithEvents btnMinimizeOR_h As BelneNix.ButtonMenu_DK
    Friend WithEvents btnMinimizeUL_v As BelneNix.ButtonMenu_DK
    Friend WithEvents btnMinimizeUL_h As BelneNix.ButtonMenu_DK
    Friend WithEvents panIntro As BelneNix.PanelMenu_DK
    Friend WithEvents panIntroBild As BelneNix.Panel_DK
    Friend WithEvents btnMaximaizeOL As BelneNix.ButtonMenu_DK
    Friend WithEvents btnMaximaizeOR As BelneNix.ButtonMenu_DK
    Friend WithEvents btnMaximaizeUL As BelneNix.ButtonMenu_DK
    Friend WithEvents btnMaximaizeUR As BelneNix.ButtonMenu_DK

    Friend WithEvents lblAppName As BelneNix.Label_DK
    Friend WithEvents btnPeilungPlanortBezug As BelneNix.ButtonMenu_DK
    Friend WithEvents btnPeilungGPSBezug As BelneNix.ButtonMenu_DK
    Friend WithEvents panKreuzPeilung As BelneNix.PanelMenu_DK
    Friend WithEvents btnKPeilung1 As BelneNix.ButtonMenu_DK
    Friend WithEvents btnKPeilung2 As BelneNix.ButtonMenu_DK
    Friend WithEvents btnKPeilungAus As BelneNix.ButtonMenu_DK
    Friend WithEvents btnKPeilungWinkel As BelneNix.ButtonMenu_DK
    Friend WithEvents btnKPeilungWinkelMaus As BelneNix.ButtonMenu_DK
    Friend WithEvents btnKPeilung_PosMaus As BelneNix.ButtonMenu_DK
    Friend WithEvents lblVersion As BelneNix.Label_DK
    Friend WithEvents btnMessen As BelneNix.ButtonMenu_DK
    Friend WithEvents C1DateEdit1 As C1.Win.C1Input.C1DateEdit
    Friend WithEvents panAlarmzonen As BelneNix.PanelMenu_DK
End Class
