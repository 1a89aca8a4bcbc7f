' Holds parsed navigation values in typed fields that each carry a validity flag, and checks
' NMEA-style sentence checksums. A field becomes valid only when a value is set after Reset has
' armed it; Output then gives the value as text, and otherwise an empty string. The checksum
' helpers XOR the characters between the leading $ or ! and the '*', and compare the result with
' the two hex digits after the '*'.
Option Explicit On
Option Strict On

Imports TeamKernel

#Region "NavDataFields"
Public MustInherit Class clsNavDataField
    Private blnValid As Boolean
    ''' <summary>
    ''' Reset sets this and nothing here clears it, so once a field has been reset every later value
    ''' assignment marks it valid. Before the first Reset, assignments leave Valid False.
    ''' </summary>
    Public blnReset As Boolean

    ''' <summary>
    ''' Subclasses override this to clear their own value first and then call the base, so a reset
    ''' field reads as invalid with a zero or empty value.
    ''' </summary>
    Public Overridable Sub Reset()
        blnValid = False
        blnReset = True
    End Sub

    Protected Friend Sub Change()
        If blnReset = True Then blnValid = True
    End Sub

    Public Property Valid() As Boolean
        Get
            Return blnValid
        End Get
        Set(ByVal Value As Boolean)
            blnValid = Value
        End Set
    End Property

End Class

Public Class clsNavDataField_Double : Inherits clsNavDataField
    Private dblValue As Double

    Public Overrides Sub Reset()
        dblValue = 0
        MyBase.Reset()
    End Sub

    Public Property Value() As Double
        Get
            Return dblValue
        End Get
        Set(ByVal Value As Double)
            dblValue = Value
            Change()
        End Set
    End Property

    Public WriteOnly Property ValueFromString() As String
        Set(ByVal Value As String)
            Try
                ' Replaces '.' with the separator from TeamTools so that CDbl, which parses with
                ' the current culture, can read a value such as 12.5 under a locale that uses a
                ' comma.
                Value = Value.Replace(".", TeamTools.NumberDecimalSeparator)
                dblValue = CDbl(Value)
                Change()
            Catch ex As Exception
                'Wenn irgendwas schiefgeht wird nichts gemacht.
                'So bleibt dblValue auf seinem Wert, blnValid=False -> muss nicht benutzt werden.
            End Try
        End Set
    End Property

    Public Shared Function ConvertToDbl(ByVal strVal As String) As Double

    End Function

    Public ReadOnly Property Output() As String
        Get
            If Valid = True Then
                ' CStr formats with the current culture, so the decimal separator in the text
                ' follows the locale rather than the '.' of the input.
                Return CStr(dblValue)
            Else
                Return ""
            End If
        End Get
    End Property
End Class

Public Class clsNavDataField_Integer : Inherits clsNavDataField
    Private intValue As Integer

    Public Overrides Sub Reset()
        intValue = 0
        MyBase.Reset()
    End Sub

    Public Property Value() As Integer
        Get
            Return intValue
        End Get
        Set(ByVal Value As Integer)
            intValue = Value
            Change()
        End Set
    End Property

    Public ReadOnly Property Output() As String
        Get
            If Valid = True Then
                Return CStr(intValue)
            Else
                Return ""
            End If
        End Get
    End Property
End Class

Public Class clsNavDataField_String : Inherits clsNavDataField
    Private strValue As String

    Public Overrides Sub Reset()
        strValue = ""
        MyBase.Reset()
    End Sub

    Public Property Value() As String
        Get
            Return strValue
        End Get
        Set(ByVal Value As String)
            strValue = Value
            Change()
        End Set
    End Property

    Public ReadOnly Property Output() As String
        Get
            If Valid = True Then
                Return strValue
            Else
                Return ""
            End If
        End Get
    End Property
End Class

Public Class clsNavDataField_Date : Inherits clsNavDataField
    Private datValue As Date

    Public Overrides Sub Reset()
        ' New Date is the default Date value, used here as the cleared state.
        datValue = New Date
        MyBase.Reset()
    End Sub

    Public Property Value() As Date
        Get
            Return datValue
        End Get
        Set(ByVal Value As Date)
            datValue = Value
            Change()
        End Set
    End Property

    Public ReadOnly Property Output() As String
        Get
            If Valid = True Then
                Return CStr(datValue)
            Else
                Return ""
            End If
        End Get
    End Property
End Class
#End Region

Public Class clsConverterBase

#Region "Checksum prüfen, Berechnen"
    ''' <summary>
    ''' Accepts a line with no '*', since it has no checksum to check. Otherwise the two characters
    ''' after '*' must form a hex number equal to the value from CalcCheckSum; any other outcome, or
    ''' any exception, gives False.
    ''' </summary>
    Public Shared Function InspectCheckSum(ByVal strZeile As String) As Boolean
        ' Prüfsumme kontrollieren
        Dim lngPos As Integer
        Dim strCheck As String
        Dim intCCheck As Integer
        Try
            lngPos = InStr(strZeile, "*")
            If lngPos = 0 Then Return True
            strCheck = Mid(strZeile, lngPos + 1, 2)
            If (IsNumeric("&H" & strCheck)) Then
                If CalcCheckSum(strZeile, intCCheck) Then
                    If intCCheck = CByte("&H" & strCheck) Then
                        Return True
                    End If
                End If
            End If
            Return False
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Shared Function CalcCheckSum(ByVal strZeile As String, ByRef intRetVal As Integer) As Boolean
        Dim bytCSum As Byte
        Dim lngCount As Integer
        Dim lngSternPos As Integer
        Try
            intRetVal = 0
            lngSternPos = InStr(1, strZeile, "*")

            ' If the '*' is missing (InStr gives 0) or sits in the first two positions, there is
            ' nothing to sum, so -1 is handed back. The function still returns True for a line
            ' starting with $ or !, but -1 never equals a parsed byte in InspectCheckSum.
            If lngSternPos < 3 Then intRetVal = -1

            If Mid(strZeile, 1, 1) <> "$" And Mid(strZeile, 1, 1) <> "!" Then Return False
            If intRetVal = 0 Then
                bytCSum = 0
                ' Starts at 2 to skip the leading $ or ! and stops before the '*'. For example,
                ' $AB*03 XORs 0x41 and 0x42 to 0x03, which matches.
                For lngCount = 2 To lngSternPos - 1
                    bytCSum = CByte(bytCSum Xor Asc(Mid(strZeile, lngCount, 1)))
                Next
                intRetVal = bytCSum
            End If

            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
#End Region

End Class
