Imports elvelix.Vistanaut.Math

''' <summary>
''' Parses DPT depth. The reported depth is the depth below the transducer plus the offset field.
''' </summary>
Public Class clsNMEAString_DPT
    Inherits clsNMEAString

    '<Water depth excluding transducer offset (<transducer depth value>)[, <offset>[, < (+) max scale>]]>

    Private oTiefe_Relativ As New clsNavDataField_Double
    Private oOffset As New clsNavDataField_Double
    Public oTiefe As New clsNavDataField_Double

    Private Sub Reset()
        oTiefe_Relativ.Reset()
        oOffset.Reset()
        oTiefe.Reset()

        Me.State = clsNMEAString.enumState.enNo
    End Sub

    Public Overrides ReadOnly Property IsComplete() As Boolean
        Get
            Return True
        End Get
    End Property

    Public Overrides Function CreateOutput() As String
        Dim res As String = ""

        Dim strStrings(2) As String
        Dim i As Integer

        res = strStrings(0)
        For i = 1 To strStrings.GetUpperBound(0)
            res = res & ";" & strStrings(i)
        Next

        Return res
    End Function

    Public Overrides Sub AnalyseInput(ByVal strInput As String)
        '<Water depth excluding transducer offset (<transducer depth value>)[, <offset>[, < (+) max scale>]]>
        Dim strStrings() As String
        Dim intMax As Integer

        Try
            Me.Reset()

            strStrings = Split(strInput, ",")
            intMax = strStrings.GetUpperBound(0)
            strStrings(intMax) = clsNMEAString.CutChecksum(strStrings(intMax))

            Me.oTiefe_Relativ.ValueFromString = strStrings(1)


            If intMax >= 2 Then
                Me.oOffset.ValueFromString = strStrings(2)

                ' With 3.2 below the transducer and offset 0.5 the depth is 3.7.
                Me.oTiefe.Value = Me.oTiefe_Relativ.Value + Me.oOffset.Value
            Else
                Me.oTiefe.Value = Me.oTiefe_Relativ.Value
            End If

            Me.State = clsNMEAString.enumState.enValid
            Me.LastInput = Now
        Catch ex As Exception
            ' A sentence that cannot be read ends here with enNo, not enError, so it reads as no data.
            Me.State = clsNMEAString.enumState.enNo
        End Try
    End Sub

    Public Overrides ReadOnly Property Kennung() As String
        Get
            Return "DPT"
        End Get
    End Property

End Class
