' Dialog for entering polar-diagram values: four angles, five speeds and a waterline length. Every
' value-change handler calls CheckData, which derives a hull speed from the length, checks the
' angles as an ascending chain and checks the speeds against twice that hull speed. Each failing
' control gets an ErrorProvider message, and the result is kept in blnValid, which toggles the
' hint label. blnInit blocks validation until the constructor has finished. Save and Cancel call
' clsDaten.Save or clsDaten.Reload before setting DialogResult.
Imports elvelix.vistanaut.Config

Public Class Alt_frmPolardiagramm
    Dim blnValid As Boolean
    Const csngScale As Single = 125 ' Px/m
    Dim blnInit As Boolean = True ' verhindert Überprüfung von Eingabeelementen während InitControls()
    Dim oLog As clsLogBuch

    Public Sub New(ByVal oLogInit As clsLogBuch)

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()
        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

        InitControls()

        oLog = oLogInit

        ' Cleared only after InitControls so that value changes during setup do not validate; the
        ' next line then validates once with the full form.
        blnInit = False

        CheckData()
    End Sub

    Private Sub InitControls()

    End Sub

    Private Sub CheckData()
        Dim blnDaten As Boolean
        Dim sngV1 As Single


        If blnInit Then Exit Sub
        blnValid = False

        Const c = 2.43 ' Ergebnis aus W=1.26*Sqrt(LWL)*Sqrt(2) ([Vole-Vengeance S.34], Holzbootbau für Jedermann)

        ' LWL [dm] - siehe [Vole-Vengeance, Seite 11]
        sngV1 = c * Math.Sqrt(nudLWL.Value)
        lblRumpV.Text = Format(sngV1, "0.0")

        ' Winkel prüfen
        ' Vorbereitung der Grenzen:
        If CheckWinkel(nudAlpha1, 20, nudAlpha2.Value) = False Then
        ElseIf CheckWinkel(nudAlpha2, nudAlpha1.Value, nudAlpha3.Value) = False Then
        ElseIf CheckWinkel(nudAlpha3, nudAlpha2.Value, nudAlpha4.Value) = False Then
        ElseIf CheckWinkel(nudAlpha4, nudAlpha3.Value, 180) = False Then
        Else
            blnDaten = True

            ' Geschwindigkeiten prüfen, max bis Doppelte Rumpfgeschwindigkeit
            blnDaten = blnDaten And CheckGeschwindigkeit(nudV1, 2 * sngV1)
            blnDaten = blnDaten And CheckGeschwindigkeit(nudV2, 2 * sngV1)
            blnDaten = blnDaten And CheckGeschwindigkeit(nudV3, 2 * sngV1)
            blnDaten = blnDaten And CheckGeschwindigkeit(nudV4, 2 * sngV1)
            blnDaten = blnDaten And CheckGeschwindigkeit(nudV5, 2 * sngV1)

            If blnDaten Then
                blnValid = True
            End If
        End If

        panDiagramm.Invalidate()
        lblHinweis.Visible = Not blnValid
    End Sub

    Private Function CheckWinkel(ByVal nudAlpha As BelneNix.NumericUpDown_DK, ByVal sngMin As Single, ByVal sngMax As Single) As Boolean
        Dim sngM As Single
        Dim sngN As Single
        Dim strMsg As String

        ' The bounds are rounded up to one decimal, for example 34.02 becomes 34.1.
        sngM = CDec(CutDigits(sngMax, 1))
        sngN = CDec(CutDigits(sngMin, 1))

        If (nudAlpha.Value >= sngN And nudAlpha.Value <= sngM) Then
            ' The control's range is narrowed only when the value already fits, so an out-of-range
            ' value is never clamped and stays visible with its error.
            nudAlpha.Minimum = sngN
            nudAlpha.Maximum = sngM
            ErrorProvider.SetError(nudAlpha, "")
            CheckWinkel = True
        Else
            ' The resource text holds %min and %max placeholders, which are replaced with the
            ' rounded bounds.
            strMsg = My.Resources.Polar_WinkelKontrolle
            strMsg = strMsg.Replace("%min", CutDigits(sngN, 1).ToString("0.0"))
            strMsg = strMsg.Replace("%max", CutDigits(sngM, 1).ToString("0.0"))
            ErrorProvider.SetError(nudAlpha, strMsg)
            CheckWinkel = False
        End If
    End Function

    Private Function CutDigits(ByVal sngValue As Single, ByVal intDigits As Integer) As Single
        ' Always rounds up, toward positive infinity, at the given number of decimals. Decimal
        ' arithmetic is used so that, for example, 17.0 does not become 17.1 through binary
        ' fractions.
        CutDigits = Math.Ceiling(CDec(sngValue) * CDec(10 ^ intDigits)) / CDec(10 ^ intDigits)
    End Function

    Private Function CheckGeschwindigkeit(ByVal nudV As BelneNix.NumericUpDown_DK, ByVal sngMax As Single) As Boolean
        Dim sngN As Single
        Dim strMsg As String

        sngN = CDec(CutDigits(sngMax, 1))

        ' Speeds have only an upper bound, so no Minimum is set.
        If (nudV.Value <= sngN) Then
            nudV.Maximum = sngN
            ErrorProvider.SetError(nudV, "")
            CheckGeschwindigkeit = True
        Else
            strMsg = My.Resources.Polar_GeschwKontrolle
            strMsg = strMsg.Replace("%max", sngN.ToString("0.0"))
            ErrorProvider.SetError(nudV, strMsg)
            CheckGeschwindigkeit = False
        End If
    End Function

    Private Sub nudAlpha_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudAlpha4.ValueChanged, nudAlpha3.ValueChanged, nudAlpha2.ValueChanged, nudAlpha1.ValueChanged
        CheckData()
    End Sub

    Private Sub nudV_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudV5.ValueChanged, nudV4.ValueChanged, nudV3.ValueChanged, nudV2.ValueChanged, nudV1.ValueChanged
        CheckData()
    End Sub

    Private Sub nudLWL_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudLWL.ValueChanged
        CheckData()
    End Sub

    Private Sub nudWSt_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudWSt.ValueChanged
        CheckData()
    End Sub

    Private Sub panDiagramm_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles panDiagramm.Paint

    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' Setting DialogResult closes the dialog when it is shown modally.
        clsDaten.Save()
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Reloading discards any edits made while the dialog was open.
        clsDaten.Reload()
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

End Class
