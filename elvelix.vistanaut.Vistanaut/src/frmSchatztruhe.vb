' Hub dialog for auxiliary functions: the constructor takes the logbook, GPS and chart engine
' objects and sets up the language buttons, the tooltips and the sailing button. Most buttons open
' a Schatztruhe page form for the currently selected chart catalog through ShowSchatztruhe. The
' others call into the logbook, the GPS interfaces, chart import or the layout dialog. The
' language buttons write the choice to the configuration, save it and announce a restart when it
' changed. After a confirmed layout change the public blnRefresh flag is set, so code holding the
' form can react once it closes.
Imports BelneNix

Public Class frmSchatztruhe

    Dim oLog As elvelix.vistanaut.Logbuch.clsLogBuch
    ''' <summary>
    ''' May remain Nothing when the caller passes no GPS object, in which case the system settings
    ''' button does nothing.
    ''' </summary>
    Dim oGPS As elvelix.vistanaut.GPS.clsGPS = Nothing
    Dim oEngine As elvelix.vistanaut.ChartEngine.cEngine
    ''' <summary>
    ''' Set to True only after the layout dialog returns OK and never reset here, so it records
    ''' whether any layout change happened while this dialog was open.
    ''' </summary>
    Public blnRefresh As Boolean = False

    Public Sub New(ByVal oLogInit As elvelix.vistanaut.Logbuch.clsLogBuch, ByVal oInitGPS As elvelix.vistanaut.GPS.clsGPS, ByVal oInitEngine As elvelix.vistanaut.ChartEngine.cEngine)
        ' Aufruf des Designer-Objekts. 
        InitializeComponent()
        ' Zusätzliche Initialisierungen fügen Sie nach dem InitializeComponent()-Aufruf ein. 
        oGPS = oInitGPS
        oEngine = oInitEngine
        oLog = oLogInit

        ' Unsupported languages get AlwaysDisabled as well as Enabled = False, so the button stays
        ' unusable.
        If Not clsYNP4.Support_E Then
            btnSprache_E.AlwaysDisabled = True
            btnSprache_E.Enabled = False
        End If
        If Not clsYNP4.Support_DK Then
            btnSprache_DK.AlwaysDisabled = True
            btnSprache_DK.Enabled = False
        End If

        ' Preselects the button for the stored language. Any value other than English or Danish,
        ' including an unknown one, checks German.
        Select Case elvelix.vistanaut.Config.clsDaten.Sprache
            Case DKConst.Sprache_EN_GB
                btnSprache_E.Checked = True
            Case DKConst.Sprache_DA_DK
                btnSprache_DK.Checked = True
            Case Else
                btnSprache_DE.Checked = True
        End Select

        'Tooltips aktivieren/deaktivieren
        ToolTip_DK1.Active = elvelix.vistanaut.Config.clsDaten.TooltipsAktiv

        'Bei Motoryacht ist die Polardiagrammfunktion (Segelparameter) deaktiviert
        btnST_Segel.Enabled = Not elvelix.vistanaut.Config.clsDaten.SchiffMotorYacht
        ' Stored before any page form can be opened from here, so every page form created by
        ' ShowSchatztruhe finds the current product version already set.
        elvelix.vistanaut.Schatztruhe.clsSchatztruhe.Versionsnummer = Application.ProductVersion
    End Sub
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub
    Private Sub btnST_VTGebiete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnST_VTGebiete.Click
        ShowSchatztruhe(Schatztruhe.frmSchatztruhe.enumSchatztruhe.frmVTGebiete)
    End Sub
    Private Sub btnST_Warn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnST_Warn.Click
        ShowSchatztruhe(Schatztruhe.frmSchatztruhe.enumSchatztruhe.frmWarn)
    End Sub
    Private Sub btnST_Netz_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnST_Netz.Click
        ShowSchatztruhe(Schatztruhe.frmSchatztruhe.enumSchatztruhe.frmNetz)
    End Sub
    Private Sub btnST_Wetterstation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnST_Wetterstation.Click
        ShowSchatztruhe(Schatztruhe.frmSchatztruhe.enumSchatztruhe.frmWettersender)
    End Sub
    Private Sub btnST_Wetterkarte_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnST_Wetterkarte.Click
        ShowSchatztruhe(Schatztruhe.frmSchatztruhe.enumSchatztruhe.frmWetterKarte)
    End Sub
    Private Sub btnST_Wind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnST_Wind.Click
        ShowSchatztruhe(Schatztruhe.frmSchatztruhe.enumSchatztruhe.frmWind)
    End Sub
    Private Sub btnST_Seegang_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnST_Seegang.Click
        ShowSchatztruhe(Schatztruhe.frmSchatztruhe.enumSchatztruhe.frmSeegang)
    End Sub
    Private Sub btnST_Flaggen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnST_Flaggen.Click
        ShowSchatztruhe(Schatztruhe.frmSchatztruhe.enumSchatztruhe.frmFlaggen)
    End Sub
    Private Sub btnST_Segel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnST_Segel.Click
        ' Passes an empty string to the logbook's polar diagram form. The button is enabled only
        ' for sailing yachts.
        oLog.FormPolardiagramm("")
    End Sub
    Private Sub btnST_Yachtdaten_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnST_Yachtdaten.Click
        oLog.YachtDaten()
        ' Evaluated again because the yacht data dialog may have switched the ship between motor
        ' yacht and sailing yacht.
        btnST_Segel.Enabled = Not elvelix.vistanaut.Config.clsDaten.SchiffMotorYacht
    End Sub
    Private Sub btnST_MnuPicto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnST_MnuPicto.Click
        ' The pictogram menu shows only the "function not realized" message.
        Msg_DK.Message(DKText.Message_FunktionNichtRealisiert, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
    End Sub
    Private Sub btnST_Wetterlegende_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnST_Wetterlegende.Click
        ShowSchatztruhe(Schatztruhe.frmSchatztruhe.enumSchatztruhe.frmWetterLegende)
    End Sub
    Private Sub btnST_HafenPicto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnST_HafenPicto.Click
        ShowSchatztruhe(Schatztruhe.frmSchatztruhe.enumSchatztruhe.frmHafenhandbuch)
    End Sub
    Private Sub btnST_CopyRight_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnST_CopyRight.Click
        ShowSchatztruhe(Schatztruhe.frmSchatztruhe.enumSchatztruhe.frmCopyRight)
    End Sub
    Private Sub ShowSchatztruhe(ByVal udtTyp As Schatztruhe.frmSchatztruhe.enumSchatztruhe)
        ' Ohne gewählten Katalog (noch keine Karten) melden die Wetterseiten "keine Info"
        Dim oKat As elvelix.vistanaut.ChartEngine.cKatalog = elvelix.vistanaut.ChartEngine.cKatalog.Auswahl
        ' Without a catalog, number 0 and an empty name are passed to the page form.
        Dim frmST As New Schatztruhe.frmSchatztruhe(udtTyp, If(oKat Is Nothing, 0, oKat.Nummer), If(oKat Is Nothing, "", oKat.Name))
        ' The page form sets blnOK in its constructor. If it is False the form is never shown, but
        ' it is still disposed below.
        If frmST.blnOK Then
            frmST.ShowDialog()
        End If
        frmST.Dispose()
    End Sub
    Private Sub btnST_Systemeinst_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnST_Systemeinst.Click
        If Not oGPS Is Nothing Then
            ' Port configuration is offered only when a GPS object was supplied to the
            ' constructor.
            GPS.clsInterfaces.ConfigPorts()
        End If

    End Sub
    Private Sub btnST_KartenImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnST_KartenImport.Click
        If Not oEngine Is Nothing Then
            ' Chart import needs the chart engine, so the click is ignored when none was supplied.
            clsYNP4.Kartenimport(oEngine)
        End If

    End Sub
    Private Sub btnLayout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLayout.Click
        Dim frm As New Layouts.frmLayout()
        frm.ShowDialog()
        If frm.DialogResult = Windows.Forms.DialogResult.OK Then
            ' The new layout is read and the form repainted only when the layout dialog was
            ' confirmed with OK. Cancel leaves everything unchanged.
            ReadLayout()
            Me.Invalidate()
            blnRefresh = True
        End If
        frm.Dispose()
    End Sub
    Private Sub btnST_Daten_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnST_SatInfo.Click
        GPS.clsInterfaces.SatellitenInfo()
    End Sub
    ''' <summary>
    ''' One handler serves all three language buttons and reads their Checked states instead of the
    ''' sender. If several buttons are checked, the later test wins: Danish over English over
    ''' German. Example: stored German, user checks English; the second test stores EN_GB, sets the
    ''' flag, saves and shows the restart notice.
    ''' </summary>
    Private Sub btnSprache_CheckedChange(ByVal sender As TeamControls_V2.Button_T, ByVal blnChecked As Boolean) Handles btnSprache_DK.CheckedChange, btnSprache_E.CheckedChange, btnSprache_DE.CheckedChange
        Dim blnNeustartInfo As Boolean = False
        If btnSprache_DE.Checked And Not elvelix.vistanaut.Config.clsDaten.Sprache = DKConst.Sprache_DE_DE Then
            elvelix.vistanaut.Config.clsDaten.Sprache = DKConst.Sprache_DE_DE
            blnNeustartInfo = True
        End If
        If btnSprache_E.Checked And Not elvelix.vistanaut.Config.clsDaten.Sprache = DKConst.Sprache_EN_GB Then
            elvelix.vistanaut.Config.clsDaten.Sprache = DKConst.Sprache_EN_GB
            blnNeustartInfo = True
        End If
        If btnSprache_DK.Checked And Not elvelix.vistanaut.Config.clsDaten.Sprache = DKConst.Sprache_DA_DK Then
            elvelix.vistanaut.Config.clsDaten.Sprache = DKConst.Sprache_DA_DK
            blnNeustartInfo = True
        End If
        ' Saves on every event, even when the stored language did not change.
        elvelix.vistanaut.Config.clsDaten.Save()
        ' The restart notice appears only when the stored language actually changed.
        If blnNeustartInfo Then
            Msg_DK.Message(My.Resources.Sprache_Neustart, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
        End If
    End Sub

End Class
