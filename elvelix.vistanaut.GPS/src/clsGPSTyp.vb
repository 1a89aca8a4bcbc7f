' Lists the GPS device protocols the program distinguishes and maps each one to a display name.
' The enum numbers run from 0 for gpsNone to 12 for gpsMagellan, and Anzahl returns 12, the count
' of real device types. Config code stores the type as CInt, so reordering the members changes
' what saved settings mean.
Option Strict Off
Option Explicit On 

Public Class clsGPSTyp
    Enum enumGPSTyp
        gpsNone
        gpsNMEA_3
        gpsNMEA_2
        gpsNMEA_15
        gpsGarmin
        gpsPhilipsLeica_APN8
        gpsFuruno_30_31
        gpsJRC_JNav_500
        gpsTrimble_NT_Serie
        gpsMLR_FX312_412
        gpsSilvaNexus
        gpsPhilipsLeica_APN9
        gpsMagellan
        ' Gerätenamen aus frmRouten, nach Routenfähigkeit und Nummernbreite zugeordnet
        Garmin = gpsGarmin : ComNavGPS710 = gpsSilvaNexus : Furuno1623 = gpsPhilipsLeica_APN8
        ''' <summary>
        ''' Each device name is an alias that shares the value of a protocol member, so Typname for
        ''' Raymarine returns the text for gpsNMEA_3, NMEA 0183 3.0.
        ''' </summary>
        Raymarine = gpsNMEA_3 : Navman7300 = gpsNMEA_2 : Furuno1532 = gpsNMEA_15 : AISPilot = gpsPhilipsLeica_APN9
        Furuno1934 = gpsFuruno_30_31 : Furuno1835 = gpsJRC_JNav_500 : ErsteSchritteGPS = gpsTrimble_NT_Serie
        maxSea = gpsMLR_FX312_412 : LowranceT5200 = gpsMagellan
    End Enum

    Public Shared Function Typname(ByVal enGPSTyp As enumGPSTyp) As String
        Select Case enGPSTyp
            Case enumGPSTyp.gpsNone : Return ""
            Case enumGPSTyp.gpsNMEA_3 : Return "NMEA 0183 3.0"
            Case enumGPSTyp.gpsNMEA_2 : Return "NMEA 0183 2.0 (WPL/RTE)"
            Case enumGPSTyp.gpsNMEA_15 : Return "NMEA 0183 1.5 (WPL/R00)"
            Case enumGPSTyp.gpsGarmin : Return "Garmin"
            Case enumGPSTyp.gpsPhilipsLeica_APN8 : Return "Philips/Leica APN 8"
            Case enumGPSTyp.gpsFuruno_30_31 : Return "Furuno GPS 30/GPS31"
            Case enumGPSTyp.gpsJRC_JNav_500 : Return "JRC J-Nav 500"
            Case enumGPSTyp.gpsTrimble_NT_Serie : Return "Trimble NT-Serie"
            Case enumGPSTyp.gpsMLR_FX312_412 : Return "MLR FX312/412"
            Case enumGPSTyp.gpsSilvaNexus : Return "Silva Nexus"
            Case enumGPSTyp.gpsPhilipsLeica_APN9 : Return "Philips/Leica APN 9"
            Case enumGPSTyp.gpsMagellan : Return "Magellan"
            ' Reached only by a number outside 0 to 12, for example a stored value cast to the
            ' enum.
            Case Else : Return "???????"
        End Select
    End Function

    Shared Function Anzahl() As Integer
        Return 12
    End Function

End Class
