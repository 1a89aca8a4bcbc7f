' Converts nautical status codes between the digits 1 to 4 and the letters W, A, L and X; the two
' functions are inverses for those four values.
Option Strict On
Option Explicit On

Public Class Tools

#Region " ------------ Nautik-Status ------------"

    ''' <summary>
    ''' Matching is exact, so any other text, including "0", yields an empty string.
    ''' </summary>
    Public Shared Function ConvertNautikStatus_Num2TextKurz(ByVal strNum As String) As String

        Select Case strNum
            Case "1"
                Return "W"
            Case "2"
                Return "A"
            Case "3"
                Return "L"
            Case "4"
                Return "X"
            Case Else
                Return ""
        End Select

    End Function

    ''' <summary>
    ''' Matching is case sensitive, so "w" yields "0"; that "0" converts back to an empty string.
    ''' </summary>
    Public Shared Function ConvertNautikStatus_Text2Num(ByVal strText As String) As String

        Select Case strText
            Case "W"
                Return "1"
            Case "A"
                Return "2"
            Case "L"
                Return "3"
            Case "X"
                Return "4"
            Case Else
                Return "0"
        End Select

    End Function

#End Region

End Class
