''' <summary>
''' Parses a GSA sentence into the fix mode, the satellite IDs used in the solution and the PDOP,
''' HDOP and VDOP values. AnalyseInput splits the sentence on commas and counts the satellite slots
''' from the number of fields. It then grows oSatID to fit and fills it. isSatUsed searches that
''' list, but only while State is enValid. A parse exception sets State to enError, and a sentence
''' with no satellite slots leaves every field and State as they were.
''' </summary>
Public Class clsNMEAString_GSA
    Inherits clsNMEAString

    Private intSat As Integer = 0

    '1 = Anzahl verfügbarer Sats
    Public oSatAnz As New clsNavDataField_Integer

    'enthaelt nur Sats mit Wert > 0
    'jede Feldposition kan Sat-ID enthalten, muss aber nicht, wenn < 12 Sats in Lösung
    '2 = Satellite-ID 1 (Channel 1)
    '3 = Satellite-ID 2 (Channel 2)
    '4 = Satellite-ID 3 (Channel 3)
    '5 = Satellite-ID 4 (Channel 4)
    '6 = Satellite-ID 5 (Channel 5)
    '7 = Satellite-ID 6 (Channel 6)
    '8 = Satellite-ID 7 (Channel 7)
    '9 = Satellite-ID 8 (Channel 8)
    '10 = Satellite-ID 9 (Channel 9)
    '11 = Satellite-ID 10 (Channel 10)
    '12 = Satellite-ID 11 (Channel 11)
    '13 = Satellite-ID 12 (Channel 12)
    Public oMode_MA As New clsNavDataField_String
    Public oMode_3D As New clsNavDataField_Integer
    Public oPDOP As New clsNavDataField_Double
    Public oHDOP As New clsNavDataField_Double
    Public oVDOP As New clsNavDataField_Double
    Public oSatID() As clsNavDataField_Integer

    Public Sub New()
        TimeoutTimestamp = 10
    End Sub

    Private Sub Reset(ByVal intMsgNr As Integer)
        Dim i As Integer

        oSatAnz.Reset()
        oMode_MA.Reset()
        oMode_3D.Reset()
        oPDOP.Reset()
        oHDOP.Reset()
        oVDOP.Reset()
        For i = 1 To oSatID.GetUpperBound(0)
            If oSatID(i) IsNot Nothing Then
                oSatID(i).Reset()
            End If
        Next i

        State = clsNMEAString.enumState.enNo
    End Sub

    Public Overrides ReadOnly Property IsComplete() As Boolean
        Get
            Return True
        End Get
    End Property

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
            Dim i As Integer
            Dim intAnz As Integer

            intAnz = stData.GetUpperBound(0)
            stData(intAnz) = clsNMEAString.CutChecksum(stData(intAnz))

            ' Every field except the tag, the two mode fields and the three DOP values is a
            ' satellite slot, empty slots included. A standard sentence with fields 0 to 17 gives
            ' 17 + 1 - 6 = 12.
            oSatAnz.Value = intAnz + 1 - 6

            If oSatAnz.Value < 1 Then
                Exit Sub
            End If

            ' Preserve keeps the field objects from earlier sentences, so only slots not yet
            ' created are filled in below. An empty slot is stored as Val("") = 0.
            ReDim Preserve oSatID(oSatAnz.Value)
            For i = 0 To oSatAnz.Value - 1
                If oSatID(i) Is Nothing Then
                    oSatID(i) = New clsNavDataField_Integer
                End If
            Next

            oMode_MA.Value = stData(1)
            oMode_3D.Value = Val(stData(2))
            For i = 0 To oSatAnz.Value - 1
                oSatID(i).Value = Val(stData(3 + i))
            Next
            ' After the For loop, i equals oSatAnz, so 3 + i is the first field after the
            ' satellites. With 12 slots, PDOP is field 15, HDOP is field 16 and VDOP is field 17,
            ' the last one.
            oPDOP.ValueFromString = stData(3 + i)
            i += 1
            oHDOP.ValueFromString = stData(3 + i)
            i += 1
            oVDOP.ValueFromString = stData(3 + i)
            i += 1

            State = clsNMEAString.enumState.enValid
            LastInput = Now
        Catch ex As Exception
            State = clsNMEAString.enumState.enError
        End Try
    End Sub

    Public Function isSatUsed(ByVal intID As Integer) As Boolean
        Dim i As Integer

        Try
            If State <> clsNMEAString.enumState.enValid Then Return False
            ' Zero and negative IDs return False, so the 0 values stored for empty slots never
            ' count as a match.
            If intID < 1 Then Return False

            For i = 0 To oSatAnz.Value - 1
                ' Any exception here, such as an entry that was never created, is caught and gives
                ' False.
                If oSatID(i).Value = intID Then Return True
            Next
            Return False
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Overrides ReadOnly Property Kennung() As String
        Get
            Return "GSA"
        End Get
    End Property
End Class
