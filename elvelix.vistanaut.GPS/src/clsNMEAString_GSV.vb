''' <summary>
''' Collects the satellites in view from a run of GSV sentences, each carrying up to four blocks of
''' ID, elevation, azimuth and SNR. Message 1 of a run resets the collection. Every later message
''' appends at the write index intSat, which carries over between calls. The four parallel arrays
''' are always resized together, so index k in each of them refers to the same satellite.
''' </summary>
Public Class clsNMEAString_GSV
    Inherits clsNMEAString

    Private intMsg_Anzahl As Integer
    Private intSat As Integer

    Public oSatAnz As New clsNavDataField_Integer
    Public oSatID() As clsNavDataField_Integer
    Public oElevation() As clsNavDataField_Integer
    Public oAzimuth() As clsNavDataField_Integer
    Public oSNR() As clsNavDataField_Integer

    Public Sub New()
        TimeoutTimestamp = 10
    End Sub

    Public Overrides ReadOnly Property IsComplete() As Boolean
        Get
            Return True
        End Get
    End Property

    Private Sub Reset(ByVal intMsgNr As Integer)
        Dim i As Integer

        intSat = 0
        oSatAnz.Reset()
        If oSatID IsNot Nothing Then
            For i = 1 To oSatID.GetUpperBound(0)
                If oSatID(i) IsNot Nothing Then oSatID(i).Reset()
                If oElevation(i) IsNot Nothing Then oElevation(i).Reset()
                If oAzimuth(i) IsNot Nothing Then oAzimuth(i).Reset()
                If oSNR(i) IsNot Nothing Then oSNR(i).Reset()
            Next
        End If

        State = clsNMEAString.enumState.enNo
    End Sub

    Public Overrides Function CreateOutput() As String
        Dim stTemp As String = ""
        Dim stData(11) As String
        Dim i As Integer

        stTemp = stData(0)
        For i = 1 To stData.GetUpperBound(0)
            stTemp &= ";" & stData(i)
        Next

        Return stTemp
    End Function

    Public Overloads Overrides Sub AnalyseInput(ByVal strInput As String)
        Try
            Dim stData() As String = Split(strInput, ",")
            Dim intAnz As Integer
            Dim intMsgNr As Integer
            Dim i As Integer

            intAnz = stData.GetUpperBound(0)
            stData(intAnz) = clsNMEAString.CutChecksum(stData(intAnz))

            intMsg_Anzahl = Val(stData(1))
            intMsgNr = Val(stData(2))
            ' A message number below 2 starts a new run, so the previous run is overwritten from
            ' index 0. A later message of the same run continues where intSat points.
            If intMsgNr < 2 Then Reset(intMsgNr)

            oSatAnz.Value = Val(stData(3))

            If oSatAnz.Value < 1 Then Exit Sub
            ReDim Preserve oSatID(oSatAnz.Value)
            ReDim Preserve oElevation(oSatAnz.Value)
            ReDim Preserve oAzimuth(oSatAnz.Value)
            ReDim Preserve oSNR(oSatAnz.Value)
            If intMsgNr < 1 Or intMsgNr > intMsg_Anzahl Then Exit Sub

            i = 0
            Do While i < 4
                ' If more satellites arrive than field 3 announced, intSat passes the array bound
                ' here, and the exception sets State to enError.
                If oSatID(intSat) Is Nothing Then oSatID(intSat) = New clsNavDataField_Integer
                If oElevation(intSat) Is Nothing Then oElevation(intSat) = New clsNavDataField_Integer
                If oAzimuth(intSat) Is Nothing Then oAzimuth(intSat) = New clsNavDataField_Integer
                If oSNR(intSat) Is Nothing Then oSNR(intSat) = New clsNavDataField_Integer

                ' Block i starts at field 4 + i * 4.
                Dim intID As Integer = Val(stData(4 + i * 4))

                oSatID(intSat).Value = intID
                oElevation(intSat).Value = Val(stData(5 + i * 4))
                oAzimuth(intSat).Value = Val(stData(6 + i * 4))
                oSNR(intSat).Value = Val(stData(7 + i * 4))

                'Inkrement Variablen
                i += 1
                ' The loop stops once no further block fits. With two satellites the fields run 0
                ' to 11, so after block one the test 11 < 11 is false, and after block two 11 < 15
                ' ends the loop.
                intSat += 1

                'Letzte Variable erreicht?
                If intAnz < 7 + i * 4 Then Exit Do
            Loop

            ' Replaces the announced count with the number actually stored so far. For example, it
            ' is 8 after the second of three messages carrying 4, 4 and 3 satellites.
            oSatAnz.Value = intSat
            ' An error from an earlier message of the same run keeps the state from turning valid
            ' until message 1 clears it through Reset.
            If State <> clsNMEAString.enumState.enError And State <> clsNMEAString.enumState.enInvalid Then
                State = clsNMEAString.enumState.enValid
                LastInput = Now
            End If
        Catch ex As Exception
            State = clsNMEAString.enumState.enError
        End Try
    End Sub

    Public Overrides ReadOnly Property Kennung() As String
        Get
            Return "GSV"
        End Get
    End Property
End Class
