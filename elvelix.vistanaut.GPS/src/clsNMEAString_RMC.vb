' Parses a recommended-minimum fix sentence into position, speed and course over ground, UTC date
' and time and magnetic variation, and derives both State and enGPSDatenstatus from it.
' AnalyseInput resets every field first, so nothing from an earlier sentence survives a failed
' parse. The status letter decides validity and the mode indicator picks plain GPS or DGPS; any
' exception clears the status and sets both to their error values.
Imports elvelix.Vistanaut.Math

Public Class clsNMEAString_RMC
    Inherits clsNMEAString

    '1   072750.00	        Zeit UTC (HHMMSS)
    '2	A	                Status (A: Aktiv, V: Void)
    '3	5005.2640596	    Latitude
    '4	N	                Richtung (N/S)
    '5	00853.149080	    Longitude
    '6	E	                Richtung (W/E)
    '7	0.0	                Soggeschwindigkeit (Knoten)
    '8	0.0	                Kurs über Grund (°)
    '9	220707	                Zeit UTC (DDMMYY)
    '10	0.0	                magn. Missweisung
    '11	E	                Richtung (W/E)
    '12	D,A (I?) (N)	    Modeindicator

    Public oStatus As New clsNavDataField_String

    ''' <summary>
    ''' Filled from field 9 (DDMMYY, passed on as year, month, day) and field 1 (HHMMSS); a
    ''' two-digit year such as "07" becomes 2007, and an unreadable date falls back to the current
    ''' UTC time instead of throwing.
    ''' </summary>
    Public oDatumZeit_UTC As New clsNavDataField_Date

    Public oBreite As New clsNavDataField_Double

    Public oLaenge As New clsNavDataField_Double

    Public oKueg As New clsNavDataField_Double

    Public oVueg As New clsNavDataField_Double

    Public oMagnVar As New clsNavDataField_Double

    Private oModeIndicator As New clsNavDataField_String

    Public enGPSDatenstatus As clsGPS.enumGPSDatenstatus

    Private Sub Reset()
        oStatus.Reset()
        oDatumZeit_UTC.Reset()
        oBreite.Reset()
        oLaenge.Reset()
        oKueg.Reset()
        oVueg.Reset()
        oMagnVar.Reset()
        oModeIndicator.Reset()

        enGPSDatenstatus = clsGPS.enumGPSDatenstatus.enInvalid
        Me.State = clsNMEAString.enumState.enNo
    End Sub

    Public Overrides ReadOnly Property IsComplete() As Boolean
        Get
            Return True
        End Get
    End Property

    Public Overrides Function CreateOutput() As String
        Dim res As String = ""

        Dim strStrings(11) As String
        Dim i As Integer

        res = strStrings(0)
        For i = 1 To strStrings.GetUpperBound(0)
            res = res & ";" & strStrings(i)
        Next

        Return res
    End Function

    Public Overrides Sub AnalyseInput(ByVal strInput As String)
        Dim strStrings() As String
        Dim intMax As Integer

        Try
            Me.Reset()
            strStrings = Split(strInput, ",")
            intMax = strStrings.GetUpperBound(0)
            ' Removes the checksum from the last field so the letter comparisons on field 11 or 12
            ' see only the letter.
            strStrings(intMax) = clsNMEAString.CutChecksum(strStrings(intMax))

            'für Speisesparsmodus: Trimmen von Leerzeichen:
            Me.oStatus.Value = Trim(strStrings(2))

            ' Latitude arrives as ddmm.mmmm: "5005.2640596" gives 50 + 5.2640596/60, about 50.0877
            ' degrees; "S" makes it negative.
            Me.oBreite.Value = Val(Mid$(strStrings(3), 1, 2))
            Me.oBreite.Value += Val(Mid$(strStrings(3), 3)) / 60
            If strStrings(4) = "S" Then
                Me.oBreite.Value = Me.oBreite.Value * -1
            End If
            ' Longitude has three degree digits: "00853.149080" gives 8 + 53.14908/60, about
            ' 8.8858 degrees; "W" negates it.
            Me.oLaenge.Value = Val(Mid$(strStrings(5), 1, 3))
            Me.oLaenge.Value += Val(Mid$(strStrings(5), 4)) / 60
            If strStrings(6) = "W" Then
                Me.oLaenge.Value = Me.oLaenge.Value * -1
            End If

            Me.oVueg.ValueFromString = strStrings(7)
            Me.oKueg.ValueFromString = strStrings(8)

            'Year, Month, Day
            Me.oDatumZeit_UTC.Value = ConvertToDatum(Mid(strStrings(9), 5, 2), Mid(strStrings(9), 3, 2), Mid(strStrings(9), 1, 2), Mid(strStrings(1), 1, 2), Mid(strStrings(1), 3, 2), Mid(strStrings(1), 5, 2), DateTime.UtcNow)

            ' Westerly variation is stored as negative, easterly as positive.
            Me.oMagnVar.ValueFromString = strStrings(10)
            If strStrings(11) = "W" Then
                Me.oMagnVar.Value = Me.oMagnVar.Value * -1
            End If

            ' Sentences without a field 12 get "A", so they count as plain GPS whenever the status
            ' is valid.
            If intMax >= 12 Then
                Me.oModeIndicator.Value = strStrings(12)
            Else
                Me.oModeIndicator.Value = "A"
            End If

            Me.State = CheckState(Me.oStatus.Value)
            ' Only "D" yields DGPS; every other mode letter, "N" included, counts as plain GPS
            ' once the status is "A".
            If Me.State = clsNMEAString.enumState.enValid Then
                If Me.oModeIndicator.Value = "D" Then
                    Me.enGPSDatenstatus = clsGPS.enumGPSDatenstatus.enValid_DGPS
                Else
                    Me.enGPSDatenstatus = clsGPS.enumGPSDatenstatus.enValid_GPS
                End If
            Else
                Me.enGPSDatenstatus = clsGPS.enumGPSDatenstatus.enInvalid
            End If
            Me.LastInput = Now
        Catch ex As Exception
            Me.oStatus.Value = ""
            Me.State = clsNMEAString.enumState.enError
            Me.enGPSDatenstatus = clsGPS.enumGPSDatenstatus.enError
        End Try
    End Sub

    Public Overrides ReadOnly Property Kennung() As String
        Get
            Return "RMC"
        End Get
    End Property

End Class
