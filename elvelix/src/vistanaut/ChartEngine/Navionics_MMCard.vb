Imports System.Runtime.InteropServices


Namespace vistanaut.ChartEngine
Public Class Navionics_MMCard

    ''' <summary>
    ''' Holt die Seriennummer der Navionics MM-Karte
    ''' </summary>
    Public Shared Function MCR_GetSerialNumber() As String
        ' Any card that is absent, of another media type, or failing in the driver yields ""
        ' rather than an exception.
        Dim nType As Integer
        Dim szSerialCard As String = ""
        Try
            Dim bIsPresent As Boolean = False
            ' The driver's return code is not checked; only the bIsPresent flag decides whether to
            ' continue.
            Dim ret As Integer = MCR_IsPresent(bIsPresent)
            If bIsPresent Then
                ret = MCR_GetMediaType(nType)
                ' MCR_MEDIA_TYPE_UNKNOWN (3) and MCR_ERROR (-1) fall through to the empty result.
                If nType = MCR_MEDIA_TYPE_CF Or nType = MCR_MEDIA_TYPE_SD Then
                    Dim nSize As Integer = 0
                    ' On failure the wrapper sets szSerialCard to "", so returning it unchecked
                    ' still gives "".
                    ret = MCR_GetSerialNumber(nType, szSerialCard, nSize)
                    Return szSerialCard
                End If
            End If
            Return ""
        Catch Excp As Exception
            Return ""
        End Try
    End Function

    Public Const MCR_DEVICE_NULL = -2
    Public Const MCR_ERROR = -1
    Public Const MCR_FAIL = 0
    Public Const MCR_SUCCESS = 1

    ''' <summary>
    ''' The numbering is not ascending: UNKNOWN is 3, after SD 1 and CF 2.
    ''' </summary>
    Public Const MCR_MEDIA_TYPE_UNKNOWN = 3
    Public Const MCR_MEDIA_TYPE_SD = 1
    Public Const MCR_MEDIA_TYPE_CF = 2

    '//------------------------------------------------------------------------------System
    ' This function returns if a compact flash is present.
    ' Set bIsPresent to FALSE is not compact flash is found, otherwise it will point 
    ' to TRUE if a compact flash or a secure digital media is found. 
    ' RETURN_VALUE:  MCR_FAIL 
    '                MCR_DEVICE_NULL 
    '                MCR_ERROR 
    '                MCR_SUCCESS 

    Private Declare Function _MCR_IsPresent Lib "MCRdriver.dll" Alias "MCR1000" (ByRef bIsPresent As Boolean) As Integer

    '//------------------------------------------------------------------------------System
    ' This function return the type of the media (SD/CF)
    ' RETURN_VALUE:    MCR_MEDIA_TYPE_UNKNOWN  
    '                  MCR_MEDIA_TYPE_SD 
    '                  MCR_MEDIA_TYPE_CF 
    '                  MCR_ERROR

    Private Declare Function _MCR_GetMediaType Lib "MCRdriver.dll" Alias "MCR1001" (ByRef nType As Integer) As Integer

    '//------------------------------------------------------------------------------System
    ' This function asks the card its serial number
    ' Pass as first paramter nType type as returned from MCR_GetMediaType()
    ' Pass as second parameter the address of a string. The string will contain the serial code.
    ' Pass as third parameter a int that will tell the lenght of the serial number (in case you need it)
    ' RETURN_VALUE:  MCR_DEVICE_NULL 
    '                MCR_ERROR 
    '                MCR_SUCCESS 

    Private Declare Function _MCR_GetSerialNumber Lib "MCRdriver.dll" Alias "MCR1002" (ByVal nType As Integer, ByRef szSerialKey As String, ByRef nSize As Integer) As Integer


    Public Shared Function MCR_IsPresent(ByRef bIsPresent As Boolean) As Integer
        MCR_IsPresent = _MCR_IsPresent(bIsPresent)
    End Function
    Public Shared Function MCR_GetMediaType(ByRef nType As Integer) As Integer
        MCR_GetMediaType = _MCR_GetMediaType(nType)
    End Function
    Public Shared Function MCR_GetSerialNumber(ByVal nType As Integer, ByRef szSerialKey As String, ByRef nSize As Integer) As Integer
        Try
            Dim ret As Integer
            ' The driver writes into the passed string, so it must already hold at least 100
            ' characters.
            szSerialKey = szSerialKey.PadRight(100)
            ret = _MCR_GetSerialNumber(nType, szSerialKey, nSize)
            ' Anything but MCR_SUCCESS with a positive length leaves an empty key.
            If ret = MCR_SUCCESS And nSize > 0 Then
                ' Keeps nSize - 1 characters, dropping the last one counted; nSize 9 keeps 8. A
                ' length beyond the buffer throws and ends in MCR_ERROR.
                szSerialKey = szSerialKey.Substring(0, nSize - 1)
                Dim SerialNumber_AsArray As String()
                ' The text is a space-separated list of hex bytes. Each byte becomes one
                ' character, so "41 42" becomes "AB".
                SerialNumber_AsArray = szSerialKey.Split(" ".ToCharArray)
                Dim result As String
                result = ""
                For i As Integer = SerialNumber_AsArray.GetLowerBound(0) To SerialNumber_AsArray.GetUpperBound(0)
                    ' An empty or non-hex token, for example from a double space, makes CByte
                    ' throw, and the call returns MCR_ERROR.
                    result = result & Chr(CByte("&H" & SerialNumber_AsArray(i)))
                Next
                szSerialKey = result
            Else
                szSerialKey = ""
            End If
            Return ret
        Catch Excp As Exception
            Return MCR_ERROR
        End Try
    End Function


End Class
End Namespace
