''' <summary>
''' Parses a heading and water-speed sentence: field 1 becomes the true heading, field 3 the
''' magnetic heading and field 5 the speed through water in knots, with no unit conversion.
''' AnalyseInput resets the three fields and State first and does not cut the checksum, so it stays
''' attached to whichever field is last. There is no status field to check, so every sentence that
''' parses without an exception is enValid; one with fewer than six fields throws on indexing and
''' leaves enError.
''' </summary>
Public Class clsNMEAString_VHW
    Inherits clsNMEAString

    '1	          	Heading True, degrees
    '2	          	T
    '3	          	Heading Magnetic, degrees
    '4	          	M
    '5	          	Speed relative to water, knots
    '6	          	N

    Public oDir_True As New clsNavDataField_Double
    Public oDir_Magn As New clsNavDataField_Double
    Public oV_Kn As New clsNavDataField_Double

    Private Sub Reset()
        oDir_True.Reset()
        oDir_Magn.Reset()
        oV_Kn.Reset()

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

        Try
            Me.Reset()
            strStrings = Split(strInput, ",")

            '1	          	Heading True, degrees
            '2	          	T
            '3	          	Heading Magnetic, degrees
            '4	          	M
            '5	          	Speed relative to water, knots
            '6	          	N

            'Kurs, Vueg als Double
            Me.oDir_True.ValueFromString = strStrings(1)
            Me.oDir_Magn.ValueFromString = strStrings(3)
            Me.oV_Kn.ValueFromString = strStrings(5)

            Me.State = clsNMEAString.enumState.enValid
            Me.LastInput = Now
        Catch ex As Exception
            Me.State = clsNMEAString.enumState.enError
        End Try
    End Sub

    Public Overrides ReadOnly Property Kennung() As String
        Get
            Return "VHW"
        End Get
    End Property

End Class
