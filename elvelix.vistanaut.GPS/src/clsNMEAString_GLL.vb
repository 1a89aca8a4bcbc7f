Imports elvelix.Vistanaut.Math

''' <summary>
''' Parses GLL: position with optional time, status and mode. Two layouts are accepted, told apart
''' by the field count.
''' </summary>
Public Class clsNMEAString_GLL
    Inherits clsNMEAString

    '1   5005.2646364	    Position UTC (Format: DDMM.MMMMMMM)
    '2	N	                Richtung (N/S)
    '3	00853.1529159	    Longitude
    '4	E	                Richtung (W/E)
    '5	220657.00	        Zeit UTC (in Sekunden)
    '6	A	                Status (A: Aktiv, V: Void)
    '7	D (N)?,A (I?)	    optional --> Modus-Indikator!

    Public oStatus As New clsNavDataField_String

    Public oDatumZeit_UTC As New clsNavDataField_Date

    Public oBreite As New clsNavDataField_Double

    Public oLaenge As New clsNavDataField_Double

    Private oModeIndicator As New clsNavDataField_String

    Private Sub Reset()
        oStatus.Reset()
        oDatumZeit_UTC.Reset()
        oBreite.Reset()
        oLaenge.Reset()
        oModeIndicator.Reset()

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

            'GPS Typ 2 hat ein anderes Format für GLL!
            If intMax >= 6 Then
                ' With six or more fields, status is the first letter of field 6, and mode is
                ' field 7 if present, else "A".
                Me.oStatus.Value = Mid$(Trim(strStrings(6)), 1, 1)
                If intMax >= 7 Then
                    Me.oModeIndicator.Value = strStrings(7)
                Else
                    'gilt für RMC,RMB,GLL..
                    Me.oModeIndicator.Value = "A"
                End If
            ElseIf intMax = 4 Then
                ' Position-only layout (upper index 4) sends no status, so the reading is taken as
                ' valid. With upper index 5 no status is set, and CheckState then yields
                ' enInvalid.
                Me.oStatus.Value = "A"
                Me.oModeIndicator.Value = "A"
            End If

            Me.oBreite.Value = Val(Mid$(strStrings(1), 1, 2))
            Me.oBreite.Value += Val(Mid$(strStrings(1), 3)) / 60
            If strStrings(2) = "S" Then Me.oBreite.Value = Me.oBreite.Value * -1

            Me.oLaenge.Value = Val(Mid$(strStrings(3), 1, 3))
            Me.oLaenge.Value += Val(Mid$(strStrings(3), 4)) / 60
            If strStrings(4) = "W" Then Me.oLaenge.Value = Me.oLaenge.Value * -1

            ' Field 5 is the time HHMMSS; if it is empty, the current UTC time is used. The date
            ' always comes from the system clock, since GLL carries none.
            If UBound(strStrings) >= 6 Then
                If Len(Trim(strStrings(5))) = 0 Then
                    'STEP3 GPS-System liefert z. Zt. keine GLL-Datum/Zeit-Angabe!
                    'GPS Typ 2 hat ein anderes Format für GLL!
                    Me.oDatumZeit_UTC.Value = System.DateTime.UtcNow    'also übernehmen wir einfach die aktuelle Zeit - die Status-Info kann uns OK bescheinigen!!
                Else
                    'DATUMSPROBLEM: Fehlt Datum und Zeit ist äusserst gefaehrlich. Nimm zumindeest das aktuelle Datum. der Fehler kommt dann zum Vorschein bei Mitternacht!!!

                    Me.oDatumZeit_UTC.Value = ConvertToDatum(Year(DateTime.UtcNow), Month(DateTime.UtcNow), Microsoft.VisualBasic.Day(DateTime.UtcNow), Mid(strStrings(5), 1, 2), Mid(strStrings(5), 3, 2), Mid(strStrings(5), 5, 2), DateTime.UtcNow)

                End If
            ElseIf UBound(strStrings) = 4 Then
                ' The position-only layout has no time, so the current UTC time is stored.
                Me.oDatumZeit_UTC.Value = System.DateTime.UtcNow    'also übernehmen wir einfach die aktuelle Zeit - die Status-Info kann uns OK bescheinigen!!
            End If

            ' Only status "A" gives enValid.
            Me.State = clsNMEAString.CheckState(Me.oStatus.Value)

            Me.LastInput = Now
        Catch ex As Exception
            Me.oStatus.Value = ""
            Me.State = clsNMEAString.enumState.enError
        End Try
    End Sub

    Public Overrides ReadOnly Property Kennung() As String
        Get
            Return "GLL"
        End Get
    End Property

End Class
