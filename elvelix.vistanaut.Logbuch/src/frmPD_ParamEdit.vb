' Lets the user edit or add one wind-speed entry of a polar diagram, which holds a wind speed plus
' five pairs of wind angle and ship speed. Both constructors put a single entry at index 0 of the
' scratch diagram oPDTemp and fill the spin controls from it. They clear blnInit only after that,
' so the ValueChanged handlers fired during setup skip redraws. Afterwards each wind-angle or
' ship-speed change is written into oPDTemp and the preview ucDiagramm is redrawn from it; angle
' changes first pass CheckWind, which also enables or disables saving. Saving rejects a duplicate
' wind speed, then adds or replaces the entry in oPolardiagramm and sorts it.
Imports TeamKernel
Imports System.Globalization.CultureInfo
Imports System.Reflection.Assembly
Imports BelneNix
Public Class frmPD_ParamEdit
    Public oPolardiagramm As clsPolarDiagramm
    ''' <summary>
    ''' Scratch diagram whose only entry, index 0, is the one being edited; the preview and
    ''' btnSave_Click both read from it.
    ''' </summary>
    Private oPDTemp As New clsPolarDiagramm(-1, "")
    ''' <summary>
    ''' Stays True while the constructor loads the controls, so the ValueChanged handlers only store
    ''' values and neither redraw nor validate.
    ''' </summary>
    Private blnInit As Boolean = True
    ''' <summary>
    ''' Index of the edited entry in oPolardiagramm; -1 means a new entry is being added.
    ''' </summary>
    Private intNrEdit As Integer = -1
    Private anudVSchiff() As NumericUpDown_DK
    Private anudPhiWind() As NumericUpDown_DK


    ''' <summary>
    ''' Edit mode: index 0 of oPDTemp gets the entry at intNrEditInit, and saving writes back to
    ''' that index.
    ''' </summary>
    Public Sub New(ByVal oPolardiagrammInit As clsPolarDiagramm, ByVal intNrEditInit As Integer, ByVal col As Color)
        ' Initialisierung.
        InitializeComponent()

        oPolardiagramm = oPolardiagrammInit
        intNrEdit = intNrEditInit
        oPDTemp.Parameter_Add(oPolardiagramm.Parameter(intNrEdit))
        InitDiagramm(col)
        InitControls()
        blnInit = False
    End Sub
    ''' <summary>
    ''' Add mode: intNrEdit stays -1, so saving appends a new entry.
    ''' </summary>
    Public Sub New(ByVal oPolardiagrammInit As clsPolarDiagramm, ByVal col As Color)
        ' Initialisierung.
        InitializeComponent()

        oPolardiagramm = oPolardiagrammInit

        ' Proposed wind speed for the new entry: 1 for an empty diagram, the last speed plus 2 for
        ' one entry, otherwise the last speed extended by the last step, e.g. 12 and 16 give 20.
        Dim sngMax As Single = 1.0!
        With oPolardiagramm
            If .intAnzahlParameter <> 0 Then
                If .intAnzahlParameter > 1 Then
                    sngMax = .Parameter(.intAnzahlParameter - 1).sngV_Wind + .Parameter(.intAnzahlParameter - 1).sngV_Wind - .Parameter(.intAnzahlParameter - 2).sngV_Wind
                Else
                    sngMax = .Parameter(0).sngV_Wind + 2
                End If

            End If
        End With

        ' The proposed speed is passed to the new parameter set's constructor.
        oPDTemp.Parameter_Add(New clsSegelschiffParam(sngMax))
        InitDiagramm(col)
        InitControls()

        blnInit = False
    End Sub

    Private Sub InitControls()
        With oPDTemp.Parameter(0)
            nudVWind.Value = .sngV_Wind
            nudPhiWind1.DecimalPlaces = 1
            nudPhiWind2.DecimalPlaces = 1
            nudPhiWind3.DecimalPlaces = 1
            nudPhiWind4.DecimalPlaces = 1
            nudPhiWind5.DecimalPlaces = 1
            nudPhiWind1.Value = .Values(0).sngPhi_Wind
            nudPhiWind2.Value = .Values(1).sngPhi_Wind
            nudPhiWind3.Value = .Values(2).sngPhi_Wind
            nudPhiWind4.Value = .Values(3).sngPhi_Wind
            nudPhiWind5.Value = .Values(4).sngPhi_Wind
            nudVSchiff1.Value = .Values(0).sngV_Schiff
            nudVSchiff2.Value = .Values(1).sngV_Schiff
            nudVSchiff3.Value = .Values(2).sngV_Schiff
            nudVSchiff4.Value = .Values(3).sngV_Schiff
            nudVSchiff5.Value = .Values(4).sngV_Schiff
        End With


        nudPhiWind5.Enabled = True
        ' The angles were loaded while blnInit was True, so validation and the save button state
        ' are settled here once.
        CheckWind()
    End Sub

    Private Sub InitDiagramm(ByVal col As Color)
        ucDiagramm.ColorLine = col
        ' The point colour is derived from the line colour through two TeamTools calls, so points
        ' stand apart from the line in the same hue.
        ucDiagramm.ColorPoint = TeamTools.Color_Abdunkeln(TeamTools.Color_SaettigungPlus(col, 20), 50)
        ucDiagramm.PenLineWidth = 3
        ucDiagramm.PenPointWidth = 14
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Dim blnValues As Boolean = False
        ' Wind speeds must be unique across entries; the edited entry is skipped, and with
        ' intNrEdit = -1 every entry is compared.
        For i As Integer = 0 To oPolardiagramm.intAnzahlParameter - 1
            If oPolardiagramm.Parameter(i).sngV_Wind = nudVWind.Value And i <> intNrEdit Then
                Msg_DK.Message(My.Resources.PD_PktEdit_Hinweis_VWind, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
                nudVWind.Focus()
                Exit Sub
            End If
        Next

        ' Wind speed is read only here; the angles and ship speeds were already kept in step by
        ' the ValueChanged handlers and are copied again.
        With oPDTemp.Parameter(0)
            .sngV_Wind = nudVWind.Value

            .Values(0).sngPhi_Wind = nudPhiWind1.Value
            .Values(1).sngPhi_Wind = nudPhiWind2.Value
            .Values(2).sngPhi_Wind = nudPhiWind3.Value
            .Values(3).sngPhi_Wind = nudPhiWind4.Value
            .Values(4).sngPhi_Wind = nudPhiWind5.Value

            .Values(0).sngV_Schiff = nudVSchiff1.Value
            .Values(1).sngV_Schiff = nudVSchiff2.Value
            .Values(2).sngV_Schiff = nudVSchiff3.Value
            .Values(3).sngV_Schiff = nudVSchiff4.Value
            .Values(4).sngV_Schiff = nudVSchiff5.Value

        End With

        If intNrEdit = -1 Then
            oPolardiagramm.Parameter_Add(oPDTemp.Parameter(0))
            blnValues = True
        Else
            oPolardiagramm.Parameter(intNrEdit) = oPDTemp.Parameter(0)
        End If
        ' Entries are re-sorted because an added or changed wind speed can leave them out of
        ' order.
        oPolardiagramm.Sort()

        ' Setting DialogResult on a modal form closes it and reports OK to the caller.
        Me.DialogResult = DialogResult.OK
    End Sub

    ''' <summary>
    ''' Accepts the angle only if it lies at least 1 above sngMin and 1 below sngMax after both are
    ''' rounded up to one decimal. E.g. neighbours 45.04 and 90 give the range 46.1 to 89.0. When
    ''' valid, the control's Minimum and Maximum are narrowed to that range so the spinner cannot
    ''' leave it. When invalid, the limits stay as they are and the %min/%max placeholders of the
    ''' error text are filled in.
    ''' </summary>
    Private Function CheckWinkel(ByVal nudPhiWind As NumericUpDown_DK, ByVal sngMin As Single, ByVal sngMax As Single) As Boolean

        Dim sngNeuMax As Single = CDec(CutDigits(sngMax, 1)) - 1
        Dim sngNeuMin As Single = CDec(CutDigits(sngMin, 1)) + 1
        If nudPhiWind.Value >= sngNeuMin And _
           nudPhiWind.Value <= sngNeuMax Then
            nudPhiWind.Minimum = sngNeuMin
            nudPhiWind.Maximum = sngNeuMax
            ErrorProvider.SetError(nudPhiWind, "")
            Return True
        Else
            Dim strFehler As String = My.Resources.Polar_WinkelKontrolle
            strFehler = strFehler.Replace("%min", CutDigits(sngNeuMin, 1).ToString("0.0"))
            strFehler = strFehler.Replace("%max", CutDigits(sngNeuMax, 1).ToString("0.0"))
            ErrorProvider.SetError(nudPhiWind, strFehler)
            Return False
        End If

    End Function

    ''' <summary>
    ''' Rounds up, not to nearest, at intDigits decimals, using Decimal arithmetic: 45.04 with one
    ''' digit gives 45.1.
    ''' </summary>
    Private Function CutDigits(ByVal sngValue As Single, ByVal intDigits As Integer) As Single
        Return Math.Ceiling(CDec(sngValue) * CDec(10 ^ intDigits)) / CDec(10 ^ intDigits)
    End Function

    ''' <summary>
    ''' Checks the five angles in order against their neighbours, with fixed outer bounds 20 and
    ''' 180. AndAlso stops at the first failure, so controls after it keep their earlier error state
    ''' and limits. The result also sets btnSave.Enabled.
    ''' </summary>
    Private Function CheckWind() As Boolean
        Dim blnOk As Boolean = False

        If CheckWinkel(nudPhiWind1, 20.0!, nudPhiWind2.Value) AndAlso _
           CheckWinkel(nudPhiWind2, nudPhiWind1.Value, nudPhiWind3.Value) AndAlso _
           CheckWinkel(nudPhiWind3, nudPhiWind2.Value, nudPhiWind4.Value) AndAlso _
           CheckWinkel(nudPhiWind4, nudPhiWind3.Value, nudPhiWind5.Value) AndAlso _
           CheckWinkel(nudPhiWind5, nudPhiWind4.Value, 180) Then
            blnOk = True
        End If

        btnSave.Enabled = blnOk
        Return blnOk
    End Function

    Private Sub nudPhiWind1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim blnOk As Boolean = False

        oPDTemp.Parameter(0).Values(0).sngPhi_Wind = nudPhiWind1.Value

        If Not blnInit Then
            ucDiagramm.Change(oPDTemp)
            CheckWind()
        End If

        blnOk = True

        btnSave.Enabled = blnOk

        If Not blnOk Then
            ucDiagramm.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Shared handler for all five angle controls; the sender decides which of the five values in
    ''' oPDTemp is updated.
    ''' </summary>
    Private Sub nudPhiWind_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles nudPhiWind1.ValueChanged, _
            nudPhiWind2.ValueChanged, _
            nudPhiWind3.ValueChanged, _
            nudPhiWind4.ValueChanged, _
            nudPhiWind5.ValueChanged

        Dim intValueNr As Integer

        If sender Is nudPhiWind1 Then intValueNr = 0
        If sender Is nudPhiWind2 Then intValueNr = 1
        If sender Is nudPhiWind3 Then intValueNr = 2
        If sender Is nudPhiWind4 Then intValueNr = 3
        If sender Is nudPhiWind5 Then intValueNr = 4

        oPDTemp.Parameter(0).Values(intValueNr).sngPhi_Wind = CType(sender, NumericUpDown_DK).Value

        If Not blnInit Then
            ' An invalid angle set clears the preview instead of drawing it.
            If CheckWind() Then
                ucDiagramm.Change(oPDTemp)
            Else
                ucDiagramm.Reset()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Each ship-speed handler stores its value in the matching slot of oPDTemp and redraws the
    ''' preview without any range check.
    ''' </summary>
    Private Sub nudVSchiff1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudVSchiff1.ValueChanged
        oPDTemp.Parameter(0).Values(0).sngV_Schiff = nudVSchiff1.Value
        If Not blnInit Then
            ucDiagramm.Change(oPDTemp)
        End If
    End Sub

    Private Sub nudVSchiff2_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudVSchiff2.ValueChanged
        oPDTemp.Parameter(0).Values(1).sngV_Schiff = nudVSchiff2.Value
        If Not blnInit Then
            ucDiagramm.Change(oPDTemp)
        End If
    End Sub
    Private Sub nudVSchiff3_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudVSchiff3.ValueChanged
        oPDTemp.Parameter(0).Values(2).sngV_Schiff = nudVSchiff3.Value
        If Not blnInit Then
            ucDiagramm.Change(oPDTemp)
        End If
    End Sub

    Private Sub nudVSchiff4_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudVSchiff4.ValueChanged
        oPDTemp.Parameter(0).Values(3).sngV_Schiff = nudVSchiff4.Value
        If Not blnInit Then
            ucDiagramm.Change(oPDTemp)
        End If
    End Sub
    Private Sub nudVSchiff5_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudVSchiff5.ValueChanged
        oPDTemp.Parameter(0).Values(4).sngV_Schiff = nudVSchiff5.Value
        If Not blnInit Then
            ucDiagramm.Change(oPDTemp)
        End If
    End Sub

    Private Sub frmPD_ParamEdit_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

    End Sub

    Private Sub frmPD_ParamEdit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The preview starts from oPDTemp; later changes reach it through ucDiagramm.Change.
        ucDiagramm.Init(oPDTemp)
    End Sub

    ''' <summary>
    ''' Selects the whole text on focus so typing replaces the value; any failure, such as a sender
    ''' of another type, is ignored.
    ''' </summary>
    Private Sub nudControl_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudPhiWind1.GotFocus, nudPhiWind2.GotFocus, nudPhiWind3.GotFocus, nudPhiWind4.GotFocus, nudPhiWind5.GotFocus, nudVSchiff1.GotFocus, nudVSchiff2.GotFocus, nudVSchiff3.GotFocus, nudVSchiff4.GotFocus, nudVSchiff5.GotFocus

        Try
            Dim nud As NumericUpDown_DK = sender
            nud.Select(0, nud.Text.Length)
        Catch ex As Exception

        End Try

    End Sub
End Class
