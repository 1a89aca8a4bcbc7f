''' <summary>
''' A status dialog that shows the current GPS fix, the state of each NMEA sentence type, the raw
''' GPS or AIS input text and two satellite plots, all read from the clsGPS instance passed to the
''' constructor. The constructor opens that object's ports if they are closed and fills the display
''' once. After that, each GPSNewData event runs ZeigeGPSDaten again, which updates the labels and
''' invalidates both panels so their Paint handlers redraw from SatData. The GPSString and AISString
''' events append raw text to one shared textbox; the radio buttons choose which source is shown,
''' and the stop button sets blnInput.
''' </summary>
Public Class frmSatellitenInfo

    ''' <summary>
    ''' Declared WithEvents so the Handles clauses below get clsGPS events; it is set only in the
    ''' constructor, so no events reach this form before then.
    ''' </summary>
    Private WithEvents oGPS As clsGPS


    Sub New(ByVal oGPSInit As clsGPS)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        oGPS = oGPSInit
        ' Both ports are opened before the first refresh so data and raw-string events can start
        ' arriving while the dialog is shown.
        If Not oGPS.PortGPS.IsOpen Then oGPS.PortGPS.Open()
        If Not oGPS.PortAIS.IsOpen Then oGPS.PortAIS.Open()

        ' Starts red; ZeigeGPSDaten turns it green only when the status value is "A".
        txtGueltig.BackColor = Color.Red
        lblVueGEinh.Text = BelneNix.DKText.kn

        ' Fills every label right away so the form shows current data before the first GPSNewData
        ' event.
        ZeigeGPSDaten()

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' When the form is shown modally, setting DialogResult closes it with Cancel as the
        ' result.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub oGPS_GPSNewData() Handles oGPS.GPSNewData
        ZeigeGPSDaten()
    End Sub

    ''' <summary>
    ''' Shared gate for both raw-input handlers: False while the stop button is checked, so incoming
    ''' strings are dropped instead of appended.
    ''' </summary>
    Private blnInput As Boolean = True

    Private Sub oGPS_GPSString(ByVal strString As String) Handles oGPS.GPSString
        Try
            If Not blnInput Then Exit Sub

            If Not rbGPS.Checked Then Exit Sub

            With txtGPSInput
                ' Keeps the textbox bounded: once it holds more than 4000 characters it is emptied
                ' before the append, so with 4010 characters present only the new string remains
                ' afterwards.
                If .Text.Length > 4000 Then
                    .Text = ""
                End If
                .Text = .Text & strString
            End With
            ' Putting the caret at the end and scrolling keeps the newest input visible.
            txtGPSInput.SelectionStart = txtGPSInput.Text.Length
            txtGPSInput.ScrollToCaret()
        Catch ex As Exception
            ' Any failure while appending or scrolling empties the box rather than letting the
            ' exception escape the event.
            txtGPSInput.Text = ""
        End Try
    End Sub

    ''' <summary>
    ''' Same logic as the GPS handler, but it is gated by rbAIS; both sources write into the same
    ''' txtGPSInput.
    ''' </summary>
    Private Sub oAIS_AISString(ByVal strString As String) Handles oGPS.AISString
        Try
            If Not blnInput Then Exit Sub

            If Not rbAIS.Checked Then Exit Sub

            With txtGPSInput
                If .Text.Length > 4000 Then
                    .Text = ""
                End If
                .Text = .Text & strString
            End With
            txtGPSInput.SelectionStart = txtGPSInput.Text.Length
            txtGPSInput.ScrollToCaret()
        Catch ex As Exception
            txtGPSInput.Text = ""
        End Try
    End Sub

    Private Sub tmrCheck_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ZeigeGPSDaten()

    End Sub

    ''' <summary>
    ''' Rebuilds the whole display from oGPS: fix values, per-sentence flags and 2D/3D mode, then
    ''' triggers a repaint of both satellite panels.
    ''' </summary>
    Private Sub ZeigeGPSDaten()



        Dim strBreite As String
        Dim strLaenge As String

        ' The raw status text is shown in both branches, including the error branch.
        txtGueltig.Text = oGPS.GPSDaten.oStatus.Value

        ' In the error state every fix label is blanked, so no stale values from an earlier fix
        ' stay visible.
        If oGPS.GPSDaten.enGPSDatenstatus = clsGPS.enumGPSDatenstatus.enError Then 'Nur bei RMC-Daten!

            txtGueltig.BackColor = Color.Red
            lblUhrzeit.Text = ""
            lblDatum.Text = ""
            lblHDOP.Text = ""
            lblBreite1.Text = ""
            lblBreite2.Text = ""
            lblLaenge1.Text = ""
            lblLaenge2.Text = ""
            lblHohe.Text = ""
            lblVueG.Text = ""

        Else

            With oGPS.GPSDaten

                '-------------------------------
                'Allgemeines
                '--------------------------------

                If .oStatus.Value = "A" Then 'Daten gültig

                    txtGueltig.BackColor = Color.Green

                Else

                    txtGueltig.BackColor = Color.Red

                End If

                ' Time and date are shown only for status "A" and otherwise become dash
                ' placeholders, while HDOP, height and speed below are written whatever the
                ' status.
                If .oStatus.Value = "A" Then 'Wenn die Daten gültig sind, schreiben sie
                    lblUhrzeit.Text = .oDatumZeit.Value.ToString("HH:mm:ss")
                    lblDatum.Text = .oDatumZeit.Value.ToString("dd.MM.yyyy")
                Else 'Ansonsten leere/ungültige Daten anzeigen
                    lblUhrzeit.Text = "--:--:--"
                    lblDatum.Text = "--.--.----"
                End If

                lblHDOP.Text = .oHDOP.Value.ToString("0.0")

                '-------------------------------
                'Koordinaten
                '--------------------------------

                Try

                    strBreite = TeamKernel.TeamTools.DoubleToNMEABreite(.oBreite.Value)
                    ' The last two characters of the formatted value are dropped. The first
                    ' remaining character goes to the "1" label and the rest to the "2" label. A
                    ' string shorter than two characters makes Substring throw, and the Catch then
                    ' blanks all four coordinate labels.
                    strBreite = strBreite.Substring(0, strBreite.Length - 2)

                    lblBreite1.Text = strBreite.Substring(0, 1)
                    lblBreite2.Text = strBreite.Substring(1)

                    strLaenge = TeamKernel.TeamTools.DoubleToNMEALaenge(.oLaenge.Value)
                    strLaenge = strLaenge.Substring(0, strLaenge.Length - 2)

                    lblLaenge1.Text = strLaenge.Substring(0, 1)
                    lblLaenge2.Text = strLaenge.Substring(1)

                Catch ex As Exception

                    lblBreite1.Text = ""
                    lblBreite2.Text = ""
                    lblLaenge1.Text = ""
                    lblLaenge2.Text = ""

                End Try

                '-------------------------------
                'Höhe
                '--------------------------------

                lblHohe.Text = .oHoehe.Value.ToString("0.0")

                '-------------------------------
                'GPS-Bewegung
                '--------------------------------

                lblVueG.Text = .oVueg.Value.ToString("0.0")

            End With

        End If


        '----------------------------------------------------
        'Status-Flags
        '----------------------------------------------------

        With oGPS.GPSMessageState

            ' Each sentence type's state is shown through Status as a coloured text label.
            Status(lblRMC, .RMC)
            Status(lblGGA, .GGA)
            Status(lblGLL, .GLL)
            Status(lblVTG, .VTG)
            Status(lblDPT, .DPT)
            Status(lblVHW, .VHW)
            Status(lblMWV, .MWV)
            Status(lblGSA, .GSA)
            Status(lblGSV, .GSV)
            Status(lblAIS_VDM, .AIS_VDM)

        End With

        ' The fix-mode box is filled only when the satellite data is valid: mode 1 shows blank, 2
        ' shows "2D", 3 shows "3D" and any other value shows "XX".
        If Not oGPS.SatData.blnValid Then


            txt3D.Text = ""

        Else

            With oGPS.SatData

                Select Case .intModus3D

                    Case 1
                        txt3D.Text = ""
                    Case 2
                        txt3D.Text = "2D"
                    Case 3
                        txt3D.Text = "3D"
                    Case Else
                        txt3D.Text = "XX"

                End Select

            End With

        End If

        ' Invalidate makes the panels raise Paint, so the satellite plots follow each data
        ' refresh.
        panSat1.Invalidate()
        panSat2.Invalidate()

    End Sub

    ''' <summary>
    ''' Maps a sentence state to a text and colour pair; a value outside the four cases leaves the
    ''' label unchanged.
    ''' </summary>
    Private Sub Status(ByVal lbl As BelneNix.Label_DK, ByVal status As clsNMEAString.enumState)
        Select Case status
            Case clsNMEAString.enumState.enError
                lbl.Text = "EE"
                lbl.BackColor = Color.Red
            Case clsNMEAString.enumState.enNo
                lbl.Text = "--"
                lbl.BackColor = Color.Gray
            Case clsNMEAString.enumState.enInvalid
                lbl.Text = "Inv."
                lbl.BackColor = Color.Orange
            Case clsNMEAString.enumState.enValid
                lbl.Text = "OK"
                lbl.BackColor = Color.Green
        End Select
    End Sub

    Private Sub frmSatellitenInfo_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'Schriftgröße mittel ermöglichen
        With txtGPSInput

            ' Keeps the current family, style and unit and changes only the size to 8.
            Dim [of] As Font = .Font
            .Font = New Font([of].FontFamily, 8, [of].Style, [of].Unit)

        End With

    End Sub

    Private Sub frmSatellitenInfo_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

    End Sub

    ''' <summary>
    ''' Checking the button freezes the raw input. Unchecking it clears the box before input
    ''' resumes, so old and new text are not joined.
    ''' </summary>
    Private Sub btnStoppInput_CheckedChange(ByVal sender As TeamControls_V2.Button_T, ByVal blnChecked As Boolean) Handles btnStoppInput.CheckedChange
        If btnStoppInput.Checked Then
            'Stoppen ...
            blnInput = False
        Else
            'Starten
            txtGPSInput.Text = ""
            blnInput = True
        End If
    End Sub

    ''' <summary>
    ''' Sky plot centred at (100,100) with north up: the radius is cos(elevation)*90, so satellites
    ''' on the horizon sit 90 px out and one at the zenith sits at the centre. Azimuth runs
    ''' clockwise, so elevation 60 with azimuth 90 gives radius 45, x 145 and y 100.
    ''' </summary>
    Private Sub panSat2_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles panSat2.Paint

        Dim g As Graphics = e.Graphics
        Dim f As Font = New Font("Arial", 10, FontStyle.Bold, GraphicsUnit.Point)

        Try

            With oGPS.SatData

                ' Exit Sub inside the Try still runs the Finally, so the font is disposed on this
                ' early return too.
                If Not .blnValid Or .intSatelittenAnzahl < 1 Then Exit Sub

                Dim intSatID As Integer
                Dim intElevation As Integer
                Dim intAzimuth As Integer
                Dim intSNR As Integer
                Dim sngRadius As Single
                Dim sngX As Single
                Dim sngY As Single
                Dim i As Integer

                For i = 0 To .intSatelittenAnzahl - 1

                    ' Only slots with a satellite ID above zero are plotted.
                    intSatID = .oSatz_GSV.oSatID(i).Value

                    If intSatID > 0 Then

                        intElevation = .oSatz_GSV.oElevation(i).Value
                        intAzimuth = .oSatz_GSV.oAzimuth(i).Value
                        intSNR = .oSatz_GSV.oSNR(i).Value

                        sngRadius = Math.Cos(Math.PI * intElevation / 180.0) * 90.0

                        sngY = 100 - CSng(sngRadius * Math.Cos(Math.PI * intAzimuth / 180.0))
                        sngX = 100 + CSng(sngRadius * Math.Sin(Math.PI * intAzimuth / 180.0))

                        sngY = Math.Round(sngY)
                        sngX = Math.Round(sngX)

                        ' Satellites that GSA reports as used are drawn black and the rest gray,
                        ' each as a 3x3 ellipse around the point with its two-digit ID to the
                        ' right.
                        If .oSatz_GSA.isSatUsed(intSatID) Then
                            g.DrawEllipse(Pens.Black, sngX - 1, sngY - 1, 3, 3)
                            g.DrawString(intSatID.ToString("00"), f, Brushes.Black, sngX + 1, sngY)
                        Else
                            g.DrawEllipse(Pens.Gray, sngX - 1, sngY - 1, 3, 3)
                            g.DrawString(intSatID.ToString("00"), f, Brushes.Gray, sngX + 1, sngY)
                        End If

                    End If

                Next

            End With

        Catch ex As Exception

        Finally
            ' The font is created on every paint, and disposing it here releases it whether
            ' drawing finished, returned early or threw.
            If Not f Is Nothing Then f.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Side view of elevation only: y is 100 - sin(elevation)*90, so the horizon sits at y 100 and
    ''' the zenith at y 10. Azimuths above 180 go left of centre and the others go right. For
    ''' example, elevation 30 with azimuth 270 gives y 55 and x 100 - 77.94, which rounds to 22.
    ''' </summary>
    Private Sub panSat1_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles panSat1.Paint

        Dim g As Graphics = e.Graphics
        Dim f As Font = New Font("Arial", 10, FontStyle.Bold, GraphicsUnit.Point)

        Try

            With oGPS.SatData

                If Not .blnValid Or .intSatelittenAnzahl < 1 Then Exit Sub

                Dim intSatID As Integer
                Dim intElevation As Integer
                Dim intAzimuth As Integer
                Dim intSNR As Integer
                Dim sngRadius As Single
                Dim sngX As Single
                Dim sngY As Single
                Dim i As Integer

                For i = 0 To .intSatelittenAnzahl - 1

                    intSatID = .oSatz_GSV.oSatID(i).Value

                    If intSatID > 0 Then

                        intElevation = .oSatz_GSV.oElevation(i).Value
                        intAzimuth = .oSatz_GSV.oAzimuth(i).Value
                        intSNR = .oSatz_GSV.oSNR(i).Value

                        sngRadius = Math.Cos(Math.PI * intElevation / 180.0) * 90.0

                        If intAzimuth > 180 Then
                            sngY = 100 - CSng(Math.Sin(Math.PI * intElevation / 180.0) * 90.0)
                            sngX = 100 - CSng(Math.Cos(Math.PI * intElevation / 180.0) * 90.0)
                        Else
                            sngY = 100 - CSng(Math.Sin(Math.PI * intElevation / 180.0) * 90.0)
                            sngX = 100 + CSng(Math.Cos(Math.PI * intElevation / 180.0) * 90.0)
                        End If


                        sngY = Math.Round(sngY)
                        sngX = Math.Round(sngX)

                        If .oSatz_GSA.isSatUsed(intSatID) Then
                            g.DrawEllipse(Pens.Black, sngX - 1, sngY - 1, 3, 3)
                            g.DrawString(intSatID.ToString("00"), f, Brushes.Black, sngX + 1, sngY)
                        Else
                            g.DrawEllipse(Pens.Gray, sngX - 1, sngY - 1, 3, 3)
                            g.DrawString(intSatID.ToString("00"), f, Brushes.Gray, sngX + 1, sngY)
                        End If

                    End If

                Next

            End With

        Catch ex As Exception

        Finally
            If Not f Is Nothing Then f.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Switching the source clears the box so GPS and AIS text are never mixed.
    ''' </summary>
    Private Sub rbGPS_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbGPS.CheckedChanged
        txtGPSInput.Text = ""
    End Sub

    Private Sub rbAIS_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbAIS.CheckedChanged
        txtGPSInput.Text = ""
    End Sub
End Class
