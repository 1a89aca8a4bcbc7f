Imports System.Security.Cryptography
Imports System.Text

''' <summary>
''' Hardwareschlüssel dieses Rechners: aus Rechnername, Prozessorzahl und der ersten
''' Netzwerkadresse gebildet, als 8 Gruppen zu 4 Hex-Zeichen (39 Zeichen, passt in die 40 Zeichen
''' von UserData.setUserHardwareKey).
''' </summary>
Public Class HardwareInfo

    Public Shared Function generateHardwareKey() As String
        Dim strMerkmale As String = Environment.MachineName & "|" & Environment.ProcessorCount.ToString() & "|" & NetzwerkAdresse()
        Dim bytHash() As Byte = SHA1.Create().ComputeHash(Encoding.UTF8.GetBytes(strMerkmale))
        Dim sb As New StringBuilder
        For intI As Integer = 0 To 15
            If intI > 0 AndAlso intI Mod 2 = 0 Then sb.Append("-")
            sb.Append(bytHash(intI).ToString("X2"))
        Next
        Return sb.ToString()
    End Function

    ''' <summary>
    ''' True, wenn key (ggf. mit Chr(0) aufgefüllt) der Schlüssel dieses Rechners ist; sonst nennt
    ''' failPos die erste abweichende Stelle (1-basiert).
    ''' </summary>
    Public Shared Function checkHardwareKey(ByVal key As String, ByRef failPos As String) As Boolean
        Dim strSoll As String = generateHardwareKey()
        Dim strIst As String = If(key, "").Trim(Chr(0), " "c).ToUpperInvariant()
        failPos = ""
        If strIst = strSoll Then Return True
        Dim intPos As Integer = 0
        While intPos < strIst.Length AndAlso intPos < strSoll.Length AndAlso strIst(intPos) = strSoll(intPos)
            intPos += 1
        End While
        failPos = "Pos " & (intPos + 1).ToString()
        Return False
    End Function

    Private Shared Function NetzwerkAdresse() As String
        Try
            For Each oNic As System.Net.NetworkInformation.NetworkInterface In System.Net.NetworkInformation.NetworkInterface.GetAllNetworkInterfaces().OrderBy(Function(n) n.Name)
                If oNic.NetworkInterfaceType <> System.Net.NetworkInformation.NetworkInterfaceType.Loopback Then
                    Dim strMac As String = oNic.GetPhysicalAddress().ToString()
                    If strMac.Trim("0"c) <> "" Then Return strMac
                End If
            Next
        Catch ex As Exception
        End Try
        Return ""
    End Function

End Class
