''' <summary>
''' Parses a wind sentence into direction (field 1), reference letter (field 2), speed and a status
''' letter (field 5), and lengthens the stale-data timeout to 8 seconds in its constructor.
''' AnalyseInput first resets all fields and State, then cuts the checksum from the last field so
''' the status compares cleanly. Speed is normalised to metres per second from its unit letter: "N"
''' knots are multiplied by 1852/3600, so 10 knots gives about 5.14 m/s, "K" is divided by 3.6, and
''' "M" or any unknown letter passes through unchanged; oV_Unit is then overwritten with "M". State
''' comes from CheckState on the status, so only "A" is enValid, and any exception, such as a
''' sentence with fewer than six fields, leaves enError.
''' </summary>
Public Class clsNMEAString_MWV
    Inherits clsNMEAString

    '1	          	Wind Direction, 0 to 360 degrees
    '2	          	R for relative ot boat heading
    '3	          	Wind Speed
    '4	          	Knots
    '5	A	        Status A = Valid; V = Invalid
    '6	*62	        Checksum

    Public oStatus As New clsNavDataField_String
    Public oV_Unit As New clsNavDataField_String
    Public oV As New clsNavDataField_Double
    Public oDir As New clsNavDataField_Double
    Public oReference As New clsNavDataField_String

    Public Sub New()
        Me.TimeoutTimestamp = 8
    End Sub

    Private Sub Reset()
        oStatus.Reset()
        oV_Unit.Reset()
        oV.Reset()
        oDir.Reset()
        oReference.Reset()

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
        Dim dblSpeed As Double
        Dim intMax As Integer

        Try
            Me.Reset()
            strStrings = Split(strInput, ",")

            intMax = strStrings.GetUpperBound(0)
            strStrings(intMax) = clsNMEAString.CutChecksum(strStrings(intMax))


            Me.oStatus.Value = Trim(strStrings(5))

            Me.oV_Unit.Value = strStrings(4)
            dblSpeed = ConvertToDbl_(strStrings(3))
            Select Case Me.oV_Unit.Value
                Case "N"
                    Me.oV.Value = dblSpeed * 1852 / 3600
                Case "M"
                    Me.oV.Value = dblSpeed
                Case "K"
                    Me.oV.Value = dblSpeed / 3.6
                Case Else
                    Me.oV.Value = dblSpeed
                    'Unit = Unknown
            End Select
            Me.oV_Unit.Value = "M"  'Speed always displayed in meter


            Me.oReference.Value = strStrings(2)
            Me.oDir.ValueFromString = strStrings(1)

            Me.State = clsNMEAString.CheckState(Me.oStatus.Value)
            Me.LastInput = Now
        Catch ex As Exception
            Me.State = clsNMEAString.enumState.enError
        End Try
    End Sub

    Public Overrides ReadOnly Property Kennung() As String
        Get
            Return "MWV"
        End Get
    End Property

End Class
