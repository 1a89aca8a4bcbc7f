''' <summary>
''' A user control that shows six wind, log and depth readings as labels and draws one needle for
''' the first direction and speed pair on a panel. The six-value NewWindData stores the readings,
''' updates the labels and repaints the panel only when the needle changes; the parameterless
''' overload shows dashes and hides the needle. Resizing the panel computes a scale factor against a
''' 250 by 390 design size, then rescales the fonts and moves the labels. Painting reads that factor
''' for the pen width and reads the stored readings for the needle.
''' </summary>
Public Class ucWindlupe

    ''' <summary>
    ''' Design size that the layout is written for; the scale factor is the current size divided by
    ''' these.
    ''' </summary>
    Private Const cintHGWidth As Integer = 250
    Private Const cintHGHeight As Integer = 390

    Private blnValid As Boolean
    Private dblSWR, dblSWG, dblWWR, dblWWG, dblLog, dblTiefe As Double
    ''' <summary>
    ''' Stays 1 until the first resize, so pen width and label height start at design size.
    ''' </summary>
    Private sngFaktor As Single = 1

    Public Sub NewWindData(ByVal dblneuSWR As Double, ByVal dblneuSWG As Double, ByVal dblneuWWR As Double, ByVal dblneuWWG As Double, ByVal dblneuLog As Double, ByVal dblneuTiefe As Double)
        ' After the no-data overload the hidden needle must be drawn again.
        Dim blnRefresh As Boolean = Not blnValid

        blnValid = True

        ' Otherwise only a direction change, or a speed change to or from zero, repaints the
        ' needle; other values only update labels.
        If dblSWR <> dblneuSWR Or (dblSWG = 0) <> (dblneuSWG = 0) Then
            blnRefresh = True
        End If

        dblSWR = dblneuSWR
        dblSWG = dblneuSWG
        dblWWG = dblneuWWG
        dblWWR = dblneuWWR
        dblLog = dblneuLog
        dblTiefe = dblneuTiefe

        ' Every value is shown with one decimal, e.g. 12.345 becomes "12.3".
        lblSWR.Text = dblSWR.ToString("0.0")
        lblSWG.Text = dblSWG.ToString("0.0")
        lblWWR.Text = dblWWR.ToString("0.0")
        lblWWG.Text = dblWWG.ToString("0.0")
        lblLog.Text = dblLog.ToString("0.0")
        lblTiefe.Text = dblTiefe.ToString("0.0")

        If blnRefresh Then panBild.Invalidate()
    End Sub
    Public Sub NewWindData()
        lblSWR.Text = "---"
        lblSWG.Text = "---"
        lblWWR.Text = "---"
        lblWWG.Text = "---"
        lblLog.Text = "---"
        lblTiefe.Text = "---"

        ' With this cleared, Paint sets the needle length to zero.
        blnValid = False

        panBild.Invalidate()
    End Sub

    Private Sub pan_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles panBild.Paint
        ' Width and Height are the control's own size, not the panel's.
        If Width < 100 Or Height < 100 Then Exit Sub

        Dim gr As Graphics = e.Graphics
        ' CInt rounds the scaled width, e.g. a factor of 1 gives a 4-pixel pen and a factor of 0.5
        ' gives 2.
        Dim penSWR As New Pen(BelneNix.DKConst.BackColorEdit, CInt(sngFaktor * 3.5))
        Dim dblx, dbly As Double
        Dim intRadius As Integer

        ' The needle length is 40% of the control width, e.g. width 250 gives 100 pixels; zero
        ' speed or no valid data draws no needle.
        intRadius = 0.4 * Width

        If dblSWG = 0 Or Not blnValid Then
            intRadius = 0
        End If

        ' The sine of the converted direction gives the horizontal offset and the cosine gives the
        ' vertical one.
        dblx = Math.Sin(TeamKernel.TeamTools.GradToRad(dblSWR)) * intRadius
        dbly = Math.Cos(TeamKernel.TeamTools.GradToRad(dblSWR)) * intRadius

        ' The needle starts at the horizontal centre, moved left by half the pen width, at 24% of
        ' the height. The cosine offset is subtracted because screen y grows downward. For
        ' example, 250 by 390 with a 4-pixel pen starts at (123, 93.6).
        gr.DrawLine(penSWR, CSng(Width / 2) - CInt(penSWR.Width / 2), CSng(Height * 0.24), CSng((Width / 2) - CInt(penSWR.Width / 2) + dblx), CSng((Height * 0.24) - dbly))

        penSWR.Dispose()
    End Sub
    Private Sub pan_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles panBild.SizeChanged
        If Width < 100 Or Height < 100 Then Exit Sub

        Dim sngMinfaktor As Single
        Dim fntStandard, fntStandardBold As Font

        'Faktor für die Skalierung des Panels
        sngMinfaktor = Math.Min(Width / cintHGWidth, Height / cintHGHeight)
        sngFaktor = sngMinfaktor

        'Schriften
        fntStandard = New Font(lblLog.Font.FontFamily, 18 * sngFaktor, lblLog.Font.Style)
        fntStandardBold = New Font(lblLog.Font.FontFamily, 18 * sngFaktor + 2, lblLog.Font.Style)

        Dim intDist As Integer = 3 * sngFaktor
        Dim intBreiteStandard As Integer = 96 * sngFaktor 'Breite die das Label inkl. Textbreite minimal einnehmen wird
        ' Centres the value column in the scaled design width, then shifts it right by intDist; a
        ' factor of 1 gives (250 - 96) / 2 + 3 = 80.
        Dim intLeft As Integer = CInt(((cintHGWidth * sngFaktor) - intBreiteStandard) / 2) + intDist 'Berechnung Left-Position
        Dim intLeftTitel As Integer = 0 'Angabe des Abstands vom linken Rand (Titel)
        Dim intBreiteTitel As Integer = 80 * sngFaktor

        'Positionierung + Skalierung der Labels auf dem Panel
        LabelAnpassen(lblSWR, intLeft, (cintHGHeight * sngFaktor) * 0.37, intBreiteStandard, fntStandardBold)
        LabelAnpassen(lblSWG, intLeft, (cintHGHeight * sngFaktor) * 0.52, intBreiteStandard, fntStandardBold)
        LabelAnpassen(lblSWGTitel, intLeftTitel, lblSWG.Top, intBreiteTitel, fntStandard)
        LabelAnpassen(lblSWGEinh, intLeft + lblSWG.Width + intDist, lblSWG.Top, intBreiteTitel, fntStandard)

        LabelAnpassen(lblWWR, intLeft, (cintHGHeight * sngFaktor) * 0.615, intBreiteStandard, fntStandardBold)
        LabelAnpassen(lblWWRTitel, intLeftTitel, lblWWR.Top, intBreiteTitel, fntStandard)
        LabelAnpassen(lblWWREinh, intLeft + lblWWR.Width + intDist, lblWWR.Top, intBreiteTitel, fntStandard)

        LabelAnpassen(lblWWG, intLeft, (cintHGHeight * sngFaktor) * 0.71, intBreiteStandard, fntStandardBold)
        LabelAnpassen(lblWWGTitel, intLeftTitel, lblWWG.Top, intBreiteTitel, fntStandard)
        LabelAnpassen(lblWWGEinh, intLeft + lblWWG.Width + intDist, lblWWG.Top, intBreiteTitel, fntStandard)

        LabelAnpassen(lblLog, intLeft, (cintHGHeight * sngFaktor) * 0.805, intBreiteStandard, fntStandardBold)
        LabelAnpassen(lblLogTitel, intLeftTitel, lblLog.Top, intBreiteTitel, fntStandard)
        LabelAnpassen(lblLogEinh, intLeft + lblLog.Width + intDist, lblLog.Top, intBreiteTitel, fntStandard)

        LabelAnpassen(lblTiefe, intLeft, (cintHGHeight * sngFaktor) * 0.9, intBreiteStandard, fntStandardBold)
        LabelAnpassen(lblTiefeTitel, intLeftTitel, lblTiefe.Top, intBreiteTitel, fntStandard)
        LabelAnpassen(lblTiefeEinh, intLeft + lblTiefe.Width + intDist, lblTiefe.Top, intBreiteTitel, fntStandard)

        ' Repaints so the needle uses the new pen width.
        panBild.Invalidate()
    End Sub
    Private Sub LabelAnpassen(ByVal lbl As Label, ByVal intLeft As Integer, ByVal intTop As Integer, ByVal intWidth As Integer, ByVal fnt As Font)
        With lbl
            .Height = 34 * sngFaktor 'Höhe wie im Designer eingestellt
            .Width = intWidth
            .Left = intLeft
            .Top = intTop
            .Font = fnt
        End With
    End Sub

    Public Sub New()
        InitializeComponent()

        ' Only the log row's unit text is set in code.
        lblLogEinh.Text = BelneNix.DKText.kn
    End Sub
End Class
