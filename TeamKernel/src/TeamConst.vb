''' <summary>
''' Holds shared numeric constants and a decimal separator string as class members.
''' </summary>
Public Class TeamConst
    Public Const cintMeter_Per_sm As Integer = 1852
    Public Shared cdblFastNull As Double = 0.0000000000009
    Public Shared cstrTEAM_DecimalSeparator As String = ","
End Class
