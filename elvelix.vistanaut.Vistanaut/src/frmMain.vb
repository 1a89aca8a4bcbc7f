' Declares the main window as a BelneNix.Form_DK subclass. Its hosted buttons, labels, panels,
' grid and user controls are held in WithEvents fields, so event procedures can bind to them
' through Handles clauses. A designer components container is released when the form is disposed.
' Three fixed numeric constants are declared alongside the controls.
Imports Microsoft.VisualBasic
Imports System
Imports System.Runtime.InteropServices
Imports Microsoft.DirectX
Imports BelneNix
Imports elvelix.vistanaut.ChartEngine
Imports elvelix.vistanaut.GPS
Imports elvelix.vistanaut.Logbuch
Imports C1.Win.C1FlexGrid

<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmMain
    Inherits BelneNix.Form_DK

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The disposing flag is True only for an explicit Dispose call and False during
        ' finalization, when managed objects may already be collected. So components is released
        ' only on an explicit call. The Nothing check covers a form for which the designer never
        ' created a container.
        If disposing AndAlso Not components Is Nothing Then
            components.Dispose()
        End If
        ' The base dispose runs on both paths and after the container is released, so the form's
        ' own resources are freed last.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods attach to these controls' events with Handles clauses. Assigning a
    ''' new instance to one of these fields moves those handlers from the old object to the new one.
    ''' Setting a field to Nothing detaches them. Friend scope makes each control reachable from
    ''' anywhere in the same assembly.
    ''' </summary>
    Friend WithEvents btnKurs_Up As BelneNix.ButtonMenu_DK
    Friend WithEvents dxLabelGPSStatus As elvelix.vistanaut.ChartEngine.dxLabel
    Friend WithEvents btnRoute_PktDel As BelneNix.ButtonMenu_DK
    Friend WithEvents btnESC As BelneNix.ButtonMenu_DK
    Friend WithEvents btnKarteZentr As BelneNix.ButtonMenu_DK
    Friend WithEvents btnWetterStroemung As BelneNix.ButtonMenu_DK
    Friend WithEvents btnNachtsichtModus As BelneNix.ButtonMenu_DK
    Friend WithEvents btnAIS As BelneNix.ButtonMenu_DK
    Friend WithEvents panWegpunkte As BelneNix.PanelMenu_DK
    Friend WithEvents btnWP_Add As BelneNix.ButtonMenu_DK
    Friend WithEvents btnWP_Save As BelneNix.ButtonMenu_DK
    Friend WithEvents btnWP_Load As BelneNix.ButtonMenu_DK
    Friend WithEvents btnPositionWP As BelneNix.ButtonMenu_DK
    Friend WithEvents btnWP_Aus As BelneNix.ButtonMenu_DK
    Friend WithEvents panPeilung As BelneNix.PanelMenu_DK
    Friend WithEvents btnPeilungKursAus As BelneNix.ButtonMenu_DK
    Friend WithEvents btnPeilungWinkel As BelneNix.ButtonMenu_DK
    Friend WithEvents btnPeilungWinkelMaus As BelneNix.ButtonMenu_DK
    Friend WithEvents panRouten As BelneNix.PanelMenu_DK
    Friend WithEvents btnRoute_PktAddEnd As BelneNix.ButtonMenu_DK
    Friend WithEvents btnRoute_PktAddMdl As BelneNix.ButtonMenu_DK
    Friend WithEvents btnRoute_PktMove As BelneNix.ButtonMenu_DK
    Friend WithEvents btnRoute_PktAddLoad As BelneNix.ButtonMenu_DK
    Friend WithEvents btnRoute_Info As BelneNix.ButtonMenu_DK
    Friend WithEvents btnRoute_Save As BelneNix.ButtonMenu_DK
    Friend WithEvents btnRoute_PktAddPos As BelneNix.ButtonMenu_DK
    Friend WithEvents btnRoute_Load As BelneNix.ButtonMenu_DK
    Friend WithEvents btnRoute_Aus As BelneNix.ButtonMenu_DK
    Friend WithEvents panKarte As BelneNix.PanelMenu_DK
    Friend WithEvents LblVueG As BelneNix.LabelMenu_DK
    Friend WithEvents LblKueG As BelneNix.LabelMenu_DK
    Friend WithEvents btnPosition As BelneNix.ButtonMenu_DK
    Friend WithEvents btnKreuzPeilung As BelneNix.ButtonMenu_DK
    Friend WithEvents panOptionen As BelneNix.PanelMenu_DK
    Friend WithEvents btnDRingeMinus As BelneNix.ButtonMenu_DK
    Friend WithEvents lblDistRinge As BelneNix.LabelMenu_DK
    Friend WithEvents btnDRingePlus As BelneNix.ButtonMenu_DK
    Friend WithEvents btnChartObjekteAnAus As BelneNix.ButtonMenu_DK
    Friend WithEvents btnInstrKPAnsteuerung As BelneNix.ButtonMenu_DK
    ''' <summary>
    ''' These panels use PanelMenuMove_DK, while the other panels in the list use PanelMenu_DK.
    ''' Swapping a field between the two types changes which members its event handlers can rely on.
    ''' </summary>
    Friend WithEvents panMoveKP_Objekt As BelneNix.PanelMenuMove_DK
    Friend WithEvents panMoveWindlupe As BelneNix.PanelMenuMove_DK
    Friend WithEvents panMoveAutobahn As BelneNix.PanelMenuMove_DK
    Friend WithEvents btnInstrPlanort As BelneNix.ButtonMenu_DK
    ''' <summary>
    ''' User controls are declared by their own class types, so code can reach their specific
    ''' members without a cast.
    ''' </summary>
    Friend WithEvents UcKP_Ansteuerung As ucKurspilot_Ansteuerung
    Friend WithEvents UcKP_Objekt As ucKurspilot_Objekt
    Friend WithEvents panKPParent As BelneNix.PanelMenu_DK
    Friend WithEvents UcWindControl As ucWindlupe
    Friend WithEvents UcAutobahnViewControl As ucAutobahnView
    Friend WithEvents btnFilm_TagNext As BelneNix.ButtonMenu_DK
    Friend WithEvents btnFilm_TagBack As BelneNix.ButtonMenu_DK
    Friend WithEvents panMoveGRIB As BelneNix.PanelMenuMove_DK
    Friend WithEvents btnGRIB_Time_Minus As BelneNix.ButtonMenu_DK
    Friend WithEvents btnGRIB_Time_Plus As BelneNix.ButtonMenu_DK
    Friend WithEvents lblGRIB_Datum As BelneNix.LabelMenu_DK
    Friend WithEvents lblGRIB_Uhrzeit As BelneNix.LabelMenu_DK
    Friend WithEvents panMoveInfo As BelneNix.PanelMenuMove_DK
    Friend WithEvents grdInfo As BelneNix.Grid_DK
    Friend WithEvents btnAZ_Save As BelneNix.ButtonMenu_DK
    Friend WithEvents btnAZ_Aus As BelneNix.ButtonMenu_DK
    Friend WithEvents btnCloseAIS As BelneNix.ButtonMenu_DK
    Friend WithEvents btnAIS_Liste As BelneNix.ButtonMenu_DK

    ''' <summary>
    ''' Const values are substituted into each use at compile time, so changing one takes effect
    ''' only after recompiling the assembly.
    ''' </summary>
    Private Const cdblVueG_Max As Double = 100
    Private Const cintKurspilotHeight As Integer = 100
    Private Const cintKurspilotWidth As Integer = 150

End Class
