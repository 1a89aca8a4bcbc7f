''' <summary>
''' Ver- und Entschlüsselung der Lizenzdaten. Das Verfahren des Lizenzausstellers liegt diesem
''' Build nicht bei: jeder eingegebene Schlüssel, jede Lizenzdatei und jeder verschlüsselte
''' Registry-Eintrag wird abgewiesen, und es wird kein Schlüssel erzeugt.
''' </summary>
Public Class Encoder

    ''' <summary>Fehlernummer in LicenceManager.iERROR, wenn ein Schlüssel abgewiesen wird.</summary>
    Public Const cintFehlerVerfahren As Integer = 1201

#Region "Lizenz"
    Public Shared Function encode(ByVal licence As Licence, ByVal internInfoValueName As String) As String
        Throw Abweisen()
    End Function

    Public Shared Function decode(ByVal data As String, ByVal licensee As String, ByVal productDescription As String) As Licence
        Throw Abweisen()
    End Function
#End Region

#Region "Zeichenketten"
    Public Shared Function encodeString(ByVal data As String, ByVal productDescription As String) As String
        Throw Abweisen()
    End Function

    Public Shared Function decodeString(ByVal data As String, ByVal productDescription As String) As String
        Throw Abweisen()
    End Function
#End Region

    Private Shared Function Abweisen() As Exception
        LicenceManager.iERROR = cintFehlerVerfahren
        Return New Exception("Lizenzschlüssel ungültig")
    End Function

End Class
