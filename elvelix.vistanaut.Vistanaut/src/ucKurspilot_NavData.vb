' User control that shows date and time, GPS status, a planned position and the GPS position with
' course and speed. Each parameterless overload fills its labels with dash placeholders. The
' shared flag blnNavDataValid records whether real GPS data is shown. Only a change of that flag
' triggers SetSize, which shows or hides panNavData and sets the control's height. ReadLayout
' applies layout settings to every nested control.
Option Explicit On
Option Strict On

Imports BelneNix.DKText
Imports elvelix.vistanaut.GPS.clsGPS
Imports elvelix.vistanaut.VistaCore.cGeoPos

Public Class ucKurspilot_NavData
    ''' <summary>
    ''' Starts True, so the first placeholder call to setGPSDaten still counts as a change and
    ''' collapses the panel.
    ''' </summary>
    Private blnNavDataValid As Boolean = True

    ''' <summary>
    ''' Dead reckoning and simulation override the text whatever enStatus is; a status not listed in
    ''' the Select leaves the label unchanged.
    ''' </summary>
    Public WriteOnly Property GPS_Status(Optional ByVal gpsSource As enumGPSDatasource = enumGPSDatasource.GeraeteGuid) As frmMain.enumGPSStatus

        Set(ByVal enStatus As frmMain.enumGPSStatus)

            If gpsSource = enumGPSDatasource.Koppelnavigation Then

                lblGPSStatus.Text = My.Resources.GPSStatus_Koppelnav

            ElseIf gpsSource = enumGPSDatasource.Simulation Then

                lblGPSStatus.Text = My.Resources.GPSStatus_ToernNachfahren

            Else

                Select Case enStatus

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

    Public Sub setDatumUhrzeit(ByVal datDatum As Date)

        lblDatum.Text = Format(datDatum, "dd.MM.yyyy")
        lblUhrzeit.Text = Format(datDatum, "HH:mm:ss")

    End Sub

    Public Sub SetPlanort(ByVal oPos As VistaCore.cGeoPos)

        Dim str As String

        ' The first two characters go to the hemisphere label and the rest to the value label, so
        ' the text must have at least two characters or Substring throws.
        str = oPos.x_Text()
        lblLaengePlan_WE.Text = str.Substring(0, 2)
        lblLaengePlan.Text = str.Substring(2)

        str = oPos.y_Text()
        lblBreitePlan_NS.Text = str.Substring(0, 2)
        lblBreitePlan.Text = str.Substring(2)

    End Sub

    Public Sub setDatumUhrzeit()

        lblDatum.Text = "--.--.---"
        lblUhrzeit.Text = "--:--:--"

    End Sub

    Public Sub setGPSDaten(ByVal oPos As VistaCore.cGeoPos, ByVal dblVueg As Double, ByVal dblKueg As Double)
        Dim str As String
        str = oPos.x_Text()
        lblLaengeGPS_WE.Text = str.Substring(0, 2)
        lblLaengeGPS.Text = str.Substring(2)

        str = oPos.y_Text()
        lblBreiteGPS_NS.Text = str.Substring(0, 2)
        lblBreiteGPS.Text = str.Substring(2)

        ' For example, 12.34 becomes "12.3 °".
        lblKueG.Text = dblKueg.ToString("0.0") & " °"
        lblVueg.Text = dblVueg.ToString("0.0") & " " & kn

        ' Repeated calls with valid data skip the resize.
        If Not blnNavDataValid Then
            'Nur ausführen, wenn Zustand wechselt
            blnNavDataValid = True
            SetSize()
            panNavData.Visible = True

        End If
    End Sub

    Public Sub setGPSDaten()
        lblLaengeGPS_WE.Text = "-"
        lblLaengeGPS.Text = "----.----"

        lblBreiteGPS_NS.Text = "-"
        lblBreiteGPS.Text = "----.----"

        lblKueG.Text = "---"
        lblVueg.Text = "---"

        If blnNavDataValid Then
            'Nur ausführen, wenn Zustand wechselt
            blnNavDataValid = False
            SetSize()
            panNavData.Visible = False

        End If

    End Sub

    Private Sub ucKurspilot_NavData_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged

        ' The width is pinned at 150. Sizes assigned here raise SizeChanged again, which stops
        ' once the size no longer changes.
        Me.Width = 150
        SetSize()

    End Sub

    Private Sub SetSize()
        panNavData.Visible = blnNavDataValid

        If blnNavDataValid Then

            ' Gives a height of 190, with the nav panel overlapping the planned-position panel by
            ' 3 pixels.
            Me.Height = 31 + 57 + 102

            panNavData.Top = panPlanort.Top + panPlanort.Height - 3

        Else

            ' With a 90-pixel panel this gives 192 − 90 = 102.
            Me.Height = 31 + 57 + 104 - panNavData.Height

        End If
    End Sub

    Public Sub ReadLayout()
        SetLayout(Me)
    End Sub

    Private Sub SetLayout(ByVal cPar As Control)
        ' Walks depth-first, and an exception on one control is swallowed so its siblings are
        ' still processed.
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


End Class
