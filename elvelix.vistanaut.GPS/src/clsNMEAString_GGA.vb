Imports elvelix.Vistanaut.Math

''' <summary>
''' Parses GGA: UTC time, position, fix quality, satellites in use, HDOP and altitude. It has no
''' status letter; validity comes from the quality number alone.
''' </summary>
Public Class clsNMEAString_GGA
    Inherits clsNMEAString

    '1	220708.00	        Zeit UTC (HHMMSS)
    '2	5005.2782027	    Latitude
    '3	N	                Richtung (N/S)
    '4	00853.152732	    Longitude
    '5	E	                Richtung (W/E)
    '6	1	                Qualität: 1: Single Point GPS, 2: Differential GPS, 3: Satelliten-GPS-Simulation
    '       -> auf < 0 prüfen!
    '7	08	                Anz. verwendeter Satelliten
    '8	3.53	            HDOP (Horizontal Dilution of Precision)
    '9	-8.288083344524C2	Höhe über Meeresspiegel
    '10	M	                Einheit von Höhe (Meters)
    '11	-436.618516413448	Geoid-Differenz
    '12	M	                Einheit der Geoid-Differenz (Meters)
    '13	            	    nur relevant im Differential Mode
    '14		            	nur relevant im Differential Mode


    Public oDatumZeit_UTC As New clsNavDataField_Date

    Public oBreite As New clsNavDataField_Double

    Public oLaenge As New clsNavDataField_Double

    Public oHDOP As New clsNavDataField_Double

    Public oHoehe As New clsNavDataField_Double

    Public oSatsInUse As New clsNavDataField_Integer

    Private oGPSQuality As New clsNavDataField_Integer

    Public enGPSDatenstatus As clsGPS.enumGPSDatenstatus

    Private Sub Reset()
        oDatumZeit_UTC.Reset()
        oBreite.Reset()
        oLaenge.Reset()
        oHDOP.Reset()
        oHoehe.Reset()
        oSatsInUse.Reset()
        oGPSQuality.Reset()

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
            strStrings(intMax) = clsNMEAString.CutChecksum(strStrings(intMax))

            ' Val reads leading digits and gives 0 for an empty field, so a missing quality counts
            ' as 0, no fix.
            Me.oGPSQuality.Value = CInt(Val(strStrings(6)))
            Me.oSatsInUse.Value = CInt(Val(strStrings(7)))

            ' Same DDMM.mmmm and DDDMM.mmmm layout as RMC. 5005.2782027 gives 50.0880 degrees.
            Me.oBreite.Value = Val(Mid$(strStrings(2), 1, 2))
            Me.oBreite.Value += Val(Mid$(strStrings(2), 3)) / 60
            If strStrings(3) = "S" Then Me.oBreite.Value = Me.oBreite.Value * -1

            Me.oLaenge.Value = Val(Mid$(strStrings(4), 1, 3))
            Me.oLaenge.Value += Val(Mid$(strStrings(4), 4)) / 60
            If strStrings(5) = "W" Then Me.oLaenge.Value = Me.oLaenge.Value * -1


            ' GGA carries only the time of day, so the date is the current UTC date of the system
            ' clock.
            Me.oDatumZeit_UTC.Value = ConvertToDatum(Year(DateTime.UtcNow), Month(DateTime.UtcNow), Microsoft.VisualBasic.Day(DateTime.UtcNow), Mid(strStrings(1), 1, 2), Mid(strStrings(1), 3, 2), Mid(strStrings(1), 5, 2), DateTime.UtcNow)

            Me.oHDOP.ValueFromString = strStrings(8)
            Me.oHoehe.ValueFromString = strStrings(9)

            ' Quality 0 or above 8 means no fix: State enInvalid and data status enError.
            ' Qualities 1 to 8 are valid and all map to enValid_GPS, so this parser never reports
            ' DGPS.
            If Me.oGPSQuality.Value = 0 Or Me.oGPSQuality.Value > 8 Then
                'Quality > 8 ist überhaupt nicht definiert und kommt bereits vor, wenn die Qualität unbekannt ist und nur ermittelt wird. Die Werte sind dann ausserhalb des Bereiches. Wir interpretieren alle Werte > 8 als Qualität undefiniert (d. h. == 0 )
                Me.State = clsNMEAString.enumState.enInvalid
                Me.enGPSDatenstatus = clsGPS.enumGPSDatenstatus.enError
            Else
                Me.State = clsNMEAString.enumState.enValid
                Select Case Me.oGPSQuality.Value
                    Case 0
                        Me.enGPSDatenstatus = clsGPS.enumGPSDatenstatus.enInvalid
                    Case 1
                        Me.enGPSDatenstatus = clsGPS.enumGPSDatenstatus.enValid_GPS
                    Case Else
                        Me.enGPSDatenstatus = clsGPS.enumGPSDatenstatus.enValid_GPS
                End Select
            End If
            Me.LastInput = Now
        Catch ex As Exception
            ' On an exception enGPSDatenstatus keeps the enInvalid set by Reset, and LastInput is
            ' not updated.
            Me.State = clsNMEAString.enumState.enError
        End Try
    End Sub

    Public Overrides ReadOnly Property Kennung() As String
        Get
            Return "GGA"
        End Get
    End Property

End Class
