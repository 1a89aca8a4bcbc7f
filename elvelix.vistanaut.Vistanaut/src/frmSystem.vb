' Settings dialog that gets a GPS object and a chart engine from its caller and sends button
' clicks to port setup, map import, layout selection and satellite info. The language buttons
' write a code to the shared configuration when checked. The constructor checks the button that
' matches the stored code. blnRefresh is public and starts False, so the owner can read it after
' the dialog closes to learn whether a new layout was accepted.
Imports TeamControls_V2
Imports elvelix.vistanaut.GPS.clsInterfaces

Public Class frmSystem
    ''' <summary>
    ''' May stay Nothing; the port-setup button then does nothing, and oEngine guards map import the
    ''' same way.
    ''' </summary>
    Private oGPS As GPS.clsGPS = Nothing
    Private oEngine As ChartEngine.cEngine
    Public blnRefresh As Boolean = False

    Public Sub New(ByVal oInitGPS As GPS.clsGPS, ByVal oInitEngine As ChartEngine.cEngine)
        MyBase.New()
        InitializeComponent()

        oGPS = oInitGPS
        oEngine = oInitEngine

        Dim strSprache As String = Config.clsDaten.Sprache
        ' "E" and "DK" check their own buttons, while any other stored code, for example "FR",
        ' falls back to the German button.
        Select Case strSprache
            Case "E"
                btnSprache_E.Checked = True
            Case "DK"
                btnSprache_DK.Checked = True
            Case Else
                btnSprache_DE.Checked = True
        End Select

        'Tooltips aktivieren?
        ToolTip_DK1.Active = Config.clsDaten.TooltipsAktiv

    End Sub

    Private Sub btnST_Systemeinst_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnST_Systemeinst.Click
        If oGPS IsNot Nothing Then ConfigPorts()
    End Sub

    Private Sub btnST_KartenImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnST_KartenImport.Click
        If oEngine IsNot Nothing Then clsYNP4.Kartenimport(oEngine)
    End Sub

    Private Sub btnLayout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLayout.Click
        Dim frmDiag As New Layouts.frmLayout
        frmDiag.ShowDialog()
        ' Only an OK result reloads the layout, repaints and raises blnRefresh; the child dialog
        ' is disposed on every result.
        If frmDiag.DialogResult = Windows.Forms.DialogResult.OK Then
            ReadLayout()
            Me.Invalidate()
            blnRefresh = True
        End If
        frmDiag.Dispose()
    End Sub

    Private Sub btnST_Daten_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnST_SatInfo.Click
        SatellitenInfo()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Setting DialogResult on a modal form closes it with Cancel.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub btnSprache_DE_CheckedChange(ByVal sender As TeamControls_V2.Button_T, ByVal blnChecked As Boolean) Handles btnSprache_DE.CheckedChange
        ' The guard lets only the button that becomes checked store its code, not one being
        ' unchecked.
        If btnSprache_DE.Checked Then
            Config.clsDaten.Sprache = "DE"
        End If
    End Sub

    Private Sub btnSprache_E_CheckedChange(ByVal sender As TeamControls_V2.Button_T, ByVal blnChecked As Boolean) Handles btnSprache_E.CheckedChange
        If btnSprache_E.Checked Then
            Config.clsDaten.Sprache = "E"
        End If
    End Sub

    Private Sub btnSprache_DK_CheckedChange(ByVal sender As TeamControls_V2.Button_T, ByVal blnChecked As Boolean) Handles btnSprache_DK.CheckedChange
        If btnSprache_DK.Checked Then
            Config.clsDaten.Sprache = "DK"
        End If
    End Sub

    Private Sub btnSprache_E_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSprache_E.Click

    End Sub

    Private Sub btnSprache_DE_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSprache_DE.Click

    End Sub
End Class
