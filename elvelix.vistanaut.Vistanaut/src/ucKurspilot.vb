' A user control that shows navigation readouts: date and time, GPS position with course and
' speed, target data, steering correction, an offset value drawn as a scaled bar, and waypoint and
' route figures. Callers push values through overloaded set methods, and each parameterless
' overload puts dash placeholders in the same labels. The visibility properties show or hide
' panels and blank their labels when a panel turns visible. Waypoint and route setters store intWP
' and intWPMax, which enable the previous/next buttons; those buttons raise AnsteuernWP. Resizing
' lays the panels out left to right, and each panel's SizeChanged handler right-aligns its own
' labels.
Imports elvelix.vistanaut.VistaCore
Imports BelneNix.DKText
Public Class ucKurspilot
    Public Event AnsteuernWP(ByVal intNr As Integer)
    Private blnVisibleSolldaten As Boolean = False
    Private blnVisibleWegpunkt As Boolean = False
    Private blnVisibleRoute As Boolean = False
    Private blnVisibleSoll As Boolean = False
    ''' <summary>
    ''' Starts far outside the drawable range, so the first SetAblage call with any other value gets
    ''' past its change check, and the bar stays hidden until then.
    ''' </summary>
    Private dblAblage As Double = 1000000

    ''' <summary>
    ''' Half-width of the bar in metres, set by SetAblage to a power of ten no larger than 1000 and
    ''' used by panAblageBild_Paint to map dblAblage to a pixel column.
    ''' </summary>
    Private sngAblageScale As Single
    ''' <summary>
    ''' Current waypoint number, compared with intWPMax (the route point count) by EnableWPButtons
    ''' and stepped by the arrow buttons.
    ''' </summary>
    Private intWP As Integer
    Private intWPMax As Integer

    Public Sub setDatumUhrzeit(ByVal datDatum As Date)
        lblDatum.Text = Format(datDatum, "dd.MM.yyyy")
        lblUhrzeit.Text = Format(datDatum, "HH:mm:ss")
    End Sub

    Public Sub setDatumUhrzeit()
        lblDatum.Text = "--.--.---"
        lblUhrzeit.Text = "--:--:--"
    End Sub

    ''' <summary>
    ''' The first two characters of x_Text and y_Text go to the _WE/_NS labels and the rest to the
    ''' value labels, so both texts must have at least two characters or Substring throws.
    ''' </summary>
    Public Sub setGPSDaten(ByVal oPos As cGeoPos, ByVal dblVueg As Double, ByVal dblKueg As Double)

        Dim strText As String

        strText = oPos.x_Text
        lblLaengeGPS_WE.Text = strText.Substring(0, 2)
        lblLaengeGPS.Text = strText.Substring(2)
        strText = oPos.y_Text
        lblBreiteGPS_NS.Text = strText.Substring(0, 2)
        lblBreiteGPS.Text = strText.Substring(2)

        lblKueG.Text = dblKueg.ToString("0.0 °")
        lblVueg.Text = dblVueg.ToString("0.0") & " " & kn
        panNavData.Visible = True
    End Sub

    Public Sub setGPSDaten()
        lblLaengeGPS_WE.Text = "-"
        lblLaengeGPS.Text = "--°--.----"
        lblBreiteGPS_NS.Text = "-"
        lblBreiteGPS.Text = "--°--.----"
        lblKueG.Text = "---"
        lblVueg.Text = "---"
        ' Going through the properties rather than the panels directly also runs their layout and
        ' button-visibility code.
        VisibleWegpunkt = False
        VisibleRoute = False

        panNavData.Visible = False
    End Sub

    Public Property VisibleSolldaten() As Boolean
        Get
            Return blnVisibleSolldaten
        End Get
        Set(ByVal value As Boolean)
            ' Labels are blanked only when the panel changes from hidden to shown, so repeated
            ' True assignments keep the current values.
            If blnVisibleSolldaten <> value And value = True Then
                InitSoll()
            End If

            blnVisibleSolldaten = value
            panSoll.Visible = blnVisibleSolldaten
            panScalaSKK.Visible = blnVisibleSolldaten

        End Set
    End Property
    Public Property VisibleWegpunkt() As Boolean
        Get
            Return blnVisibleWegpunkt
        End Get
        Set(ByVal value As Boolean)
            If blnVisibleWegpunkt <> value And value = True Then
                InitWP()
            End If
            blnVisibleWegpunkt = value
            panWP.Visible = blnVisibleWegpunkt
            If blnVisibleWegpunkt = True Then
                ' Showing the waypoint panel also shows the target data, but hiding it leaves the
                ' target data as it is.
                VisibleSolldaten = True
            End If

        End Set
    End Property

    Public Property VisibleRoute() As Boolean
        Get
            Return blnVisibleRoute
        End Get
        Set(ByVal value As Boolean)
            If blnVisibleRoute <> value And value = True Then
                InitRouten()
            End If

            blnVisibleRoute = value
            panRouten.Visible = blnVisibleRoute

            ' Right-aligns the controls using the same margin as the left inset of
            ' lblBreiteGPS_NS. Example: panWP width 200, margin 5, buttons 20 wide gives plus at
            ' 175, the number label from 139 to 175, and minus at 119.
            Dim intOffsetRight As Integer = lblBreiteGPS_NS.Left
            If blnVisibleRoute = True Then
                btnWP_Plus.Left = panWP.Width - intOffsetRight - btnWP_Plus.Width
                lblWPNr.Width = 36
                lblWPNr.Left = btnWP_Plus.Left - lblWPNr.Width
                btnWP_Minus.Left = lblWPNr.Left - btnWP_Minus.Width

                lblWPNr.TextAlign = ContentAlignment.MiddleCenter
            Else
                lblWPNr.Left = panWP.Width - intOffsetRight - lblWPNr.Width
                lblWPNr.TextAlign = ContentAlignment.BottomRight
            End If
            btnWP_Plus.Visible = blnVisibleRoute
            btnWP_Minus.Visible = blnVisibleRoute
        End Set

    End Property


    Private Sub InitWP()
        lblWPNr.Text = ""
        lblWPDist.Text = ""
        lblWPZeit.Text = ""
        lblWPETA.Text = ""
    End Sub

    Private Sub InitRouten()
        lblRouteAnz.Text = ""
        lblRouteDist.Text = ""
        lblRouteZeit.Text = ""
        lblRouteETA.Text = ""
    End Sub

    Private Sub InitSoll()
        lblBRG.Text = ""

        lblDTK.Text = ""

        lblVMG.Text = ""
    End Sub

    Public Sub setWegpunktDaten(ByVal intNr As Integer, ByVal sngDistanz As Single, ByVal tsZeit As TimeSpan, ByVal datETA As Date)
        ' Zero means no waypoint number: the label is blanked, and intWP and the button states
        ' keep their previous values.
        If intNr = 0 Then
            lblWPNr.Text = ""
        Else
            lblWPNr.Text = intNr.ToString
            Me.intWP = intNr
            EnableWPButtons()
        End If
        ' The parameterless overload changes this caption to "|<", so each overload with data sets
        ' it back.
        btnWP_Minus.Text = "<"
        lblWPNrTitel.Visible = intNr <> 0

        lblWPDist.Text = sngDistanz.ToString("0.0") & " " & sm

        ' Whole total hours followed by the minutes component. Example: 1 day 2 h 5 min gives
        ' "26:05".
        lblWPZeit.Text = Math.Floor(tsZeit.TotalHours).ToString("00") & ":" & Math.Round(tsZeit.Minutes).ToString("00")

        lblWPETA.Text = Format(datETA, "HH:mm")
    End Sub

    Public Sub setWegpunktDaten(ByVal intNr As Integer, ByVal sngDistanz As Single)
        If intNr = 0 Then
            lblWPNr.Text = ""
        Else
            lblWPNr.Text = intNr.ToString
            Me.intWP = intNr
            EnableWPButtons()
        End If
        btnWP_Minus.Text = "<"


        lblWPNrTitel.Visible = intNr <> 0

        lblWPDist.Text = sngDistanz.ToString("0.0") & " " & sm

        lblWPZeit.Text = "--:--"

        lblWPETA.Text = "--:--"
    End Sub

    Public Sub setWegpunktDaten()
        ' Neither intWP nor intWPMax is reset, so the buttons keep the states from the last stored
        ' numbers.
        EnableWPButtons()
        lblWPNr.Text = "-"
        btnWP_Minus.Text = "|<"


        lblWPDist.Text = "---"

        lblWPZeit.Text = "--:--"

        lblWPETA.Text = "--:--"
    End Sub

    Public Sub setRoutenDaten(ByVal intAnz As Integer, ByVal sngDistanz As Single, ByVal tsZeit As TimeSpan, ByVal datETA As Date)
        lblRouteAnz.Visible = True
        lblRoutenPktAnzTitel.Visible = True
        lblRouteAnz.Text = intAnz.ToString
        ' Storing the route length here sets the upper limit for the plus button and for
        ' btnWP_Plus_Click.
        Me.intWPMax = intAnz
        EnableWPButtons()

        lblRouteDist.Text = sngDistanz.ToString("0.0") & " " & sm

        lblRouteZeit.Text = Math.Floor(tsZeit.TotalHours).ToString("00") & ":" & Math.Round(tsZeit.Minutes).ToString("00")

        lblRouteETA.Text = Format(datETA, "HH:mm")
    End Sub

    Public Sub setRoutenDaten(ByVal intAnz As Integer, ByVal sngDistanz As Single)
        lblRouteAnz.Visible = True
        lblRoutenPktAnzTitel.Visible = True
        lblRouteAnz.Text = intAnz.ToString
        Me.intWPMax = intAnz
        EnableWPButtons()

        lblRouteDist.Text = sngDistanz.ToString("0.0") & " " & sm

        lblRouteZeit.Text = "--:--"

        lblRouteETA.Text = "--:--"
    End Sub

    Public Sub setRoutenDaten()
        lblRoutenPktAnzTitel.Visible = False
        lblRouteAnz.Visible = False
        ' intWPMax keeps its last value, so the plus button can stay enabled after the route
        ' figures are cleared.
        EnableWPButtons()

        lblRouteDist.Text = "---"

        lblRouteZeit.Text = "--:--"

        lblRouteETA.Text = "--:--"
    End Sub

    Public Sub setSoll(ByVal dblBRG As Double, ByVal dblDTK As Double, ByVal dblVMG As Double)
        lblBRG.Text = dblBRG.ToString("0.0 °")

        lblDTK.Text = dblDTK.ToString("0.0 °")

        lblVMG.Text = dblVMG.ToString("0.0") & " " & kn
    End Sub

    Public Sub setSoll()
        lblBRG.Text = "---"

        lblDTK.Text = "---"

        lblVMG.Text = "---"
    End Sub

    Public Sub setSKK(ByVal dblSKK As Double)
        ' Positive values get the SB resource text, and zero or negative values get BB. The
        ' magnitude is appended, so -12.34 shows the BB text followed by "12.3 °".
        If dblSKK > 0 Then
            lblSKK.Text = My.Resources.SteuerungsKorrektur_SB
        Else
            lblSKK.Text = My.Resources.SteuerungsKorrektur_BB
        End If
        lblSKK.Text = lblSKK.Text & " " & Math.Abs(dblSKK).ToString("0.0 °")
    End Sub

    Public Sub setSKK()
        lblSKK.Text = "------"
    End Sub

    Public Sub SetAblage(ByVal dblValue As Double)
        ' An unchanged value returns early, which also skips the repaint.
        If dblAblage <> dblValue Then
            dblAblage = dblValue
            ' Text by magnitude: above 1000 shows dashes, above 1 shows whole metres, and anything
            ' else shows two decimals.
            If Math.Abs(dblAblage) > 1000 Then
                lblAblage.Text = "------"
            ElseIf Math.Abs(dblAblage) > 1 Then
                lblAblage.Text = Format(dblValue, "0 m")
            Else
                lblAblage.Text = Format(dblValue, "0.00 m")
            End If

            ' The exponent is chosen first and raised to a power of ten on the line after these
            ' branches: 0 gives exponent 1 (scale 10), a magnitude below 1 gives exponent 0 (scale
            ' 1), and otherwise the integer part of log10 plus one is used.
            If dblAblage = 0 Then
                sngAblageScale = 1
            Else
                If Math.Abs(dblAblage) < 1 Then
                    sngAblageScale = 0
                Else
                    ' Example: 37 gives log10 ≈ 1.57, truncated to 1, plus 1 gives 2, so the scale
                    ' is 100 and 37 m sits at 37 % of the half-width. A value of 500 gives 3, so
                    ' the scale is 1000.
                    sngAblageScale = Fix(Math.Log(Math.Abs(dblAblage)) / Math.Log(10)) + 1

                End If
            End If
            sngAblageScale = 10 ^ sngAblageScale
            ' The cap keeps the scale at 1000 for values whose exponent reaches 4.
            If sngAblageScale > 1000 Then sngAblageScale = 1000

            ' Both end labels show the same scale, for example "100 m", because the bar runs
            ' symmetrically from -scale to +scale.
            Me.lblAblageMin.Text = sngAblageScale.ToString("# m")
            Me.lblAblageMax.Text = sngAblageScale.ToString("# m")
            panAblageBild.Invalidate()
        End If

    End Sub

    Public Sub SetAblage()
        ' The magnitude is above 1000, so the label shows dashes and Paint draws no line. This
        ' happens only if the stored value differs.
        SetAblage(100000000)
    End Sub


    Public WriteOnly Property GPS_Status(Optional ByVal gpsSource As elvelix.vistanaut.GPS.clsGPS.enumGPSDatasource = elvelix.vistanaut.GPS.clsGPS.enumGPSDatasource.Standalone_GPS) As frmMain.enumGPSStatus
        Set(ByVal value As frmMain.enumGPSStatus)
            ' The Koppelnavigation and Toern_nachfahren sources override the status value. For
            ' other sources, a status not listed in the Select leaves the label text unchanged.
            If gpsSource = elvelix.vistanaut.GPS.clsGPS.enumGPSDatasource.Koppelnavigation Then
                lblGPSStatus.Text = My.Resources.GPSStatus_Koppelnav
            ElseIf gpsSource = elvelix.vistanaut.GPS.clsGPS.enumGPSDatasource.Toern_nachfahren Then
                lblGPSStatus.Text = My.Resources.GPSStatus_ToernNachfahren
            Else
                Select Case value
                    Case frmMain.enumGPSStatus.enKeinSignal
                        lblGPSStatus.Text = My.Resources.GPSStatus_Kein
                    Case frmMain.enumGPSStatus.enInvalidGPSDaten
                        lblGPSStatus.Text = My.Resources.GPSStatus_Void
                    Case frmMain.enumGPSStatus.enValidGPSDaten
                        lblGPSStatus.Text = My.Resources.GPSStatus_Accept
                End Select
            End If
        End Set
    End Property


    Public Sub ReadLayout()
        SetLayout(Me)
    End Sub

    ''' <summary>
    ''' Applies SetLayoutControl recursively to every descendant control. An exception is swallowed
    ''' per control, and in that case the recursion into that control's children is also skipped.
    ''' </summary>
    Private Sub SetLayout(ByVal cPar As Control)
        For Each c As Control In cPar.Controls
            Try
                BelneNix.DKTools.SetLayoutControl(c)

                If c.Controls.Count <> 0 Then
                    SetLayout(c)
                End If
            Catch ex As Exception

            End Try

        Next


    End Sub

    Private Sub panAblageBild_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles panAblageBild.Paint
        ' Uses the same 1000 limit as the dashed label text, so no line is drawn while the value
        ' is out of range.
        If Math.Abs(dblAblage) > 1000 Then Exit Sub
        Dim g As Graphics = e.Graphics
        Dim p As New Pen(Color.Firebrick, 3)
        Dim LeftPoint As Integer
        If sngAblageScale = 0 Then
            LeftPoint = 0
        Else
            ' Maps -scale..+scale onto the panel width. Example: width 200, scale 100, value 37
            ' gives 200/200*37 + 100 - 1 = 136.
            LeftPoint = panAblageBild.Width / (2 * sngAblageScale) * dblAblage + panAblageBild.Width / 2 - 1
        End If
        ' A vertical line inset from the top and bottom edges.
        g.DrawLine(p, LeftPoint, 2, LeftPoint, panAblageBild.Height - 3)
        p.Dispose()
    End Sub

    Private Sub ucKurspilot_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        Me.SetPanelsSize()
    End Sub

    Public Sub SetPanelsSize()
        Dim intL As Integer = 0
        ' One width unit is a seventh of the width minus 18. The five fixed panels use 5.87 units,
        ' and the route panel takes the rest. Example: width 718 gives a unit of 100, lefts 0,
        ' 107, 197, 282, 439, 572, and a route panel 146 wide.
        Dim intW As Integer = (Me.Width - 18) / 7
        PostionierePanel(panAllgemein, intL, intW * 1.1)
        PostionierePanel(panNavData, intL, intW * 0.93)
        PostionierePanel(panSoll, intL, intW * 0.88)
        PostionierePanel(panScalaSKK, intL, intW * 1.6)
        PostionierePanel(panWP, intL, intW * 1.36)
        PostionierePanel(panRouten, intL, Me.Width - intL)


    End Sub
    ''' <summary>
    ''' intL is ByRef and carries the running left edge. Each panel starts 3 px before the previous
    ''' one ends, so adjacent borders overlap.
    ''' </summary>
    Private Sub PostionierePanel(ByRef pan As BelneNix.PanelMenu_DK, ByRef intL As Integer, ByVal intW As Integer)

        With pan
            .Left = intL
            .Width = intW
        End With
        intL = intL + intW - 3
    End Sub


    Private Sub panAblage_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles panAblage.SizeChanged
        With panAblageBild
            ' Centres the bar panel and mirrors the Max and SB labels to the same insets as Min
            ' and BB.
            .Left = (panAblage.Width - .Width) / 2
        End With
        lblAblageMax.Left = panAblage.Width - lblAblageMin.Left - lblAblageMax.Width
        lblSB.Left = panAblage.Width - lblBB.Left - lblSB.Width
        lblAblage.Width = panAblage.Width - lblAblage.Left * 2
    End Sub

    Private Sub panAllgemein_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles panAllgemein.SizeChanged
        lblUhrzeit.Width = panAllgemein.Width - lblUhrzeit.Left
        lblDatum.Width = panAllgemein.Width - lblDatum.Left
        lblGPSStatus.Width = panAllgemein.Width - lblGPSStatus.Left
    End Sub

    Private Sub panNavData_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles panNavData.SizeChanged
        Dim intOffset As Integer = lblBreiteGPS_NS.Left

        lblLaengeGPS.Left = panNavData.Width - intOffset - lblLaengeGPS.Width
        lblBreiteGPS.Left = panNavData.Width - intOffset - lblBreiteGPS.Width

        lblKueG.Left = panNavData.Width - intOffset - lblKueG.Width
        lblVueg.Left = panNavData.Width - intOffset - lblVueg.Width
    End Sub

    Private Sub panSoll_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles panSoll.SizeChanged
        Dim intOffset As Integer = lblBreiteGPS_NS.Left

        lblDTK.Left = panSoll.Width - intOffset - lblDTK.Width
        lblBRG.Left = panSoll.Width - intOffset - lblBRG.Width

        lblVMG.Left = panSoll.Width - intOffset - lblVMG.Width
    End Sub

    Private Sub panScalaSKK_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles panScalaSKK.SizeChanged
        Dim intOffset As Integer = lblBreiteGPS_NS.Left

        lblSKK.Left = panScalaSKK.Width - intOffset - lblSKK.Width
        ' This width change raises panAblage.SizeChanged, which then re-centres the bar.
        panAblage.Width = panScalaSKK.Width

    End Sub

    Private Sub panWP_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles panWP.SizeChanged
        Dim intOffset As Integer = lblBreiteGPS_NS.Left

        lblWPDist.Left = panWP.Width - intOffset - lblWPDist.Width
        lblWPETA.Left = panWP.Width - intOffset - lblWPETA.Width
        lblWPZeit.Left = panWP.Width - intOffset - lblWPZeit.Width
    End Sub


    Private Sub panRouten_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles panRouten.SizeChanged
        Dim intOffset As Integer = lblBreiteGPS_NS.Left

        lblRouteAnz.Left = panRouten.Width - intOffset - lblRouteAnz.Width
        lblRouteDist.Left = panRouten.Width - intOffset - lblRouteDist.Width
        lblRouteETA.Left = panRouten.Width - intOffset - lblRouteETA.Width
        lblRouteZeit.Left = panRouten.Width - intOffset - lblRouteZeit.Width
    End Sub

    ''' <summary>
    ''' Minus needs a waypoint above 1, and plus needs one below the route length. With no route
    ''' stored, intWPMax is 0 and plus stays disabled.
    ''' </summary>
    Private Sub EnableWPButtons()
        btnWP_Minus.Enabled = intWP > 1
        btnWP_Plus.Enabled = intWP < intWPMax
    End Sub

    Private Sub btnWP_Minus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnWP_Minus.Click
        ' A waypoint beyond the route length, for example after a shorter route was set, jumps to
        ' 1. Otherwise it steps back but not below 1.
        If intWP > intWPMax Then
            intWP = 1
        Else
            intWP = Math.Max(1, intWP - 1)
        End If
        EnableWPButtons()
        ' The event is raised even when the number did not change, so a handler may receive the
        ' same waypoint again.
        RaiseEvent AnsteuernWP(Me.intWP)
    End Sub

    Private Sub btnWP_Plus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnWP_Plus.Click
        ' Clamped to the route length, so the number never passes the last route point.
        Me.intWP = Math.Min(Me.intWPMax, intWP + 1)
        EnableWPButtons()
        RaiseEvent AnsteuernWP(Me.intWP)
    End Sub

    Private Sub panAblage_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles panAblage.Paint
    End Sub
End Class
