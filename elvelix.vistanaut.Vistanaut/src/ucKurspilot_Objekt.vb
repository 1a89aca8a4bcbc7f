' Shows navigation data for the current waypoint and for the route (distance, travel time, ETA)
' and lets the user step between waypoints with two buttons, raising AnsteuernWP with the chosen
' number. The current waypoint (intWP) and the route's point count (intWPMax) are shared state
' that decides which step buttons are enabled. Callers set intWPMax through setRoutenDaten and
' intWP through setWegpunktDaten. VisibleRoute rearranges the waypoint row and resizes the control
' to a fixed width and a height that depends on the mode.
Imports BelneNix

Public Class ucKurspilot_Objekt

    Public Event AnsteuernWP(ByVal intNr As Integer)
    Public Sub ReadLayout()
        ' Walks every nested control recursively and applies BelneNix.DKTools.SetLayoutControl to
        ' each.
        SetLayout(Me)
    End Sub
    Private Sub SetLayout(ByVal cPar As Control)
        For Each c As Control In cPar.Controls
            ' An exception from one control is caught and the loop moves on to the next sibling,
            ' so that control's children are not visited.
            Try
                BelneNix.DKTools.SetLayoutControl(c)
                If c.Controls.Count <> 0 Then
                    SetLayout(c)
                End If
            Catch ex As Exception

            End Try
        Next
    End Sub
    Private blnVisibleWegpunkt As Boolean = False
    Public Property VisibleWegpunkt() As Boolean
        Set(ByVal value As Boolean)
            ' Labels are cleared only on a switch from False to True, so setting True again keeps
            ' the shown values.
            If blnVisibleWegpunkt <> value And value Then
                InitWP()
            End If
            blnVisibleWegpunkt = value
        End Set
        Get
            Return blnVisibleWegpunkt
        End Get
    End Property

    Private blnVisibleRoute As Boolean = False
    Public Property VisibleRoute() As Boolean
        Set(ByVal value As Boolean)
            If blnVisibleRoute <> value And value Then
                InitRouten()
            End If

            blnVisibleRoute = value
            panRouten.Visible = blnVisibleRoute

            ' The title label's left offset is reused as the right margin. For example, with
            ' panWP.Width 150, intLeft 4 and a plus button 20 wide, the plus button sits at 126
            ' and the number label at 90.
            Dim intLeft As Integer = lblWPNrTitel.Left
            If blnVisibleRoute Then
                ' Anordnung mit Route
                btnWP_Plus.Left = panWP.Width - intLeft - btnWP_Plus.Width
                lblWPNr.Width = 36
                lblWPNr.Left = btnWP_Plus.Left - lblWPNr.Width
                btnWP_Minus.Left = lblWPNr.Left - btnWP_Minus.Width
                lblWPNr.TextAlign = ContentAlignment.MiddleCenter
            Else
                ' Anordnung allein
                lblWPNr.Left = panWP.Width - intLeft - lblWPNr.Width
                lblWPNr.TextAlign = ContentAlignment.BottomRight
            End If
            btnWP_Plus.Visible = blnVisibleRoute
            btnWP_Minus.Visible = blnVisibleRoute

            ' The size handler is called directly so the height for the new mode is applied at
            ' once.
            ucKurspilot_SizeChanged(Nothing, Nothing)
        End Set
        Get
            Return blnVisibleRoute
        End Get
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

    ''' <summary>
    ''' Current waypoint number and the route's point count, which together drive EnableWPButtons
    ''' and both click handlers.
    ''' </summary>
    Private intWP As Integer
    Private intWPMax As Integer
    Public Sub setWegpunktDaten(ByVal intNr As Integer, ByVal sngDistanz As Single, ByVal tsZeit As TimeSpan, ByVal datETA As Date)
        ' Zero means no waypoint: the label is blanked, while intWP keeps its old value and the
        ' buttons are not refreshed.
        If intNr = 0 Then
            lblWPNr.Text = ""
        Else
            lblWPNr.Text = intNr.ToString
            intWP = intNr
            EnableWPButtons()
        End If
        ' Restores the "<" caption that the parameterless overload replaces with "|<".
        btnWP_Minus.Text = "<"

        lblWPNrTitel.Visible = Not (intNr = 0)
        lblWPDist.Text = sngDistanz.ToString("0.0") & " " & DKText.sm
        ' Hours come from the floored TotalHours, so times over a day keep counting; 1 day 2 h 5
        ' min gives "26:05".
        lblWPZeit.Text = System.Math.Floor(tsZeit.TotalHours).ToString("00") & ":" & System.Math.Round(CType(tsZeit.Minutes, Decimal)).ToString("00")
        lblWPETA.Text = Format(datETA, "HH:mm")
    End Sub
    Public Sub setWegpunktDaten(ByVal intNr As Integer, ByVal sngDistanz As Single)
        If intNr = 0 Then
            lblWPNr.Text = ""
        Else
            lblWPNr.Text = intNr.ToString
            intWP = intNr
            EnableWPButtons()
        End If
        btnWP_Minus.Text = "<"
        lblWPNrTitel.Visible = Not (intNr = 0)

        lblWPDist.Text = sngDistanz.ToString("0.0") & " " & DKText.sm
        lblWPZeit.Text = "--:--"
        lblWPETA.Text = "--:--"
    End Sub
    ''' <summary>
    ''' Used when there is no active waypoint; intWP is left unchanged, so the button states reflect
    ''' the last number set.
    ''' </summary>
    Public Sub setWegpunktDaten()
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
        ' The point count becomes the upper limit for the plus button.
        intWPMax = intAnz
        EnableWPButtons()

        lblRouteDist.Text = sngDistanz.ToString("0.0") & " " & DKText.sm
        lblRouteZeit.Text = System.Math.Floor(tsZeit.TotalHours).ToString("00") & ":" & System.Math.Round(CType(tsZeit.Minutes, Decimal)).ToString("00")
        lblRouteETA.Text = Format(datETA, "HH:mm")
    End Sub

    Public Sub setRoutenDaten(ByVal intAnz As Integer, ByVal sngDistanz As Single)
        lblRouteAnz.Visible = True
        lblRoutenPktAnzTitel.Visible = True

        lblRouteAnz.Text = intAnz.ToString
        intWPMax = intAnz
        EnableWPButtons()

        lblRouteDist.Text = sngDistanz.ToString("0.0") & " " & DKText.sm
        lblRouteZeit.Text = "--:--"
        lblRouteETA.Text = "--:--"
    End Sub

    ''' <summary>
    ''' Hides the point count but leaves intWPMax as it was.
    ''' </summary>
    Public Sub setRoutenDaten()
        lblRoutenPktAnzTitel.Visible = False
        lblRouteAnz.Visible = False
        EnableWPButtons()

        lblRouteDist.Text = "---"
        lblRouteZeit.Text = "--:--"
        lblRouteETA.Text = "--:--"
    End Sub

    ''' <summary>
    ''' For example, intWP 3 and intWPMax 3 enable minus and disable plus, and intWP 0 disables
    ''' both.
    ''' </summary>
    Private Sub EnableWPButtons()
        btnWP_Minus.Enabled = (intWP > 1)
        btnWP_Plus.Enabled = (intWP < intWPMax)
    End Sub

    Private Sub btnWP_Minus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnWP_Minus.Click
        ' If the current number lies beyond the route (intWP 7, intWPMax 5), minus jumps straight
        ' to 1 instead of stepping down.
        If intWP > intWPMax Then
            intWP = 1
        Else
            intWP = Math.Max(1, intWP - 1)
        End If
        btnWP_Minus.Enabled = (intWP > 1)
        RaiseEvent AnsteuernWP(intWP)
    End Sub

    Private Sub btnWP_Plus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnWP_Plus.Click
        ' Capped at intWPMax, so intWP 4 with intWPMax 5 becomes 5 and plus is disabled.
        intWP = Math.Min(intWPMax, intWP + 1)
        btnWP_Plus.Enabled = (intWP < intWPMax)
        RaiseEvent AnsteuernWP(intWP)
    End Sub

    Private Sub ucKurspilot_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        ' Width is fixed at 150. Height is 218 with the route panel, otherwise 220 minus the
        ' panel's height.
        Me.Width = 150
        If blnVisibleRoute Then
            Me.Height = 218
        Else
            Me.Height = 220 - panRouten.Height
            Me.Invalidate()
        End If

    End Sub

End Class
