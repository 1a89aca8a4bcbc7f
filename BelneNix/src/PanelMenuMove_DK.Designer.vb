Imports TeamControls_V2

Partial Class PanelMenuMove_DK

    Friend WithEvents panTitel As Panel_T
    Friend WithEvents btnClose As ButtonMenu_DK
    Friend WithEvents btnZoomPlus As ButtonMenu_DK
    Friend WithEvents btnZoomMinus As ButtonMenu_DK
    Friend WithEvents btnMinMax As ButtonMenu_DK
    Friend WithEvents btnFix As ButtonMenu_DK
    Friend WithEvents lblText As Label_DK

End Class
