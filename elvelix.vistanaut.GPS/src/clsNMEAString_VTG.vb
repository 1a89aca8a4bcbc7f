Imports elvelix.Vistanaut.Math

''' <summary>
''' Parses VTG: course over ground, speed in knots, and a variation derived from the true and
''' magnetic courses.
''' </summary>
Public Class clsNMEAString_VTG
    Inherits clsNMEAString

    '1	141.8   	        Bewegungsrichtung oder Kurs (°)
    '2	T	                Rechtwinklig oder Missweisend (True, Magnetisch)
    '3	145.0	            Bewegungsrichtung oder Kurs (°)
    '4	M	                Rechtwinklig oder Missweisend
    '5	1.0	                gefahrene Geschwindigkeit
    '6	N	                Knoten oder Kilometer in der Stunde
    '7	1.9	                gefahrene Geschwindigkeit
    '8	K	                Knoten oder Kilometer in der Stunde
    '9	D	                DGPS im Satellitenempfang, A: im Simulationsmodus, N: UNVALID

    Public oKueg As New clsNavDataField_Double
    Public oMagnVar As New clsNavDataField_Double
    Public oVueg As New clsNavDataField_Double
    Private oModeIndicator As New clsNavDataField_String

    Private Sub Reset()
        oKueg.Reset()
        oMagnVar.Reset()
        oVueg.Reset()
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

            ' Mode field 9 is optional and "A" is assumed without it, so only an explicit "N"
            ' marks the data invalid.
            If intMax >= 9 Then
                Me.oModeIndicator.Value = strStrings(9)
            Else
                'gilt fuer RMC,RMB,GLL
                Me.oModeIndicator.Value = "A"
            End If

            ' Field 1 is the true course and field 5 the speed in knots. The km/h value in field 7
            ' is not read.
            Me.oKueg.ValueFromString = strStrings(1)
            Me.oVueg.ValueFromString = strStrings(5)
            Me.oMagnVar.Value = 0
            ' Variation is true minus magnetic course, so 141.8 - 145.0 = -3.2. It stays 0 unless
            ' the unit letters T and M and the magnetic course are all present.
            If strStrings(2) = "T" And strStrings(4) = "M" And strStrings(3) <> "" Then
                'MagnVar erst einmal auf True North umrechnen
                Me.oMagnVar.Value = clsNMEAString.ConvertToDbl_(strStrings(1)) - clsNMEAString.ConvertToDbl_(strStrings(3))
            End If
            If Me.oModeIndicator.Value = "N" Then
                Me.State = clsNMEAString.enumState.enInvalid
            Else
                Me.State = clsNMEAString.enumState.enValid
            End If
            Me.LastInput = Now
        Catch ex As Exception
            Me.oModeIndicator.Value = ""
            Me.State = clsNMEAString.enumState.enError
        End Try
    End Sub

    Public Overrides ReadOnly Property Kennung() As String
        Get
            Return "VTG"
        End Get
    End Property

End Class
