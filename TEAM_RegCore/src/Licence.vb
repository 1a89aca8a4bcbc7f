''' <summary>
''' Eine Lizenz: Lizenznehmer, Benutzerdaten (mit Hardwareschlüssel), Produktkennung und die
''' verschlüsselten Daten, aus denen sie gelesen wurde. Nur Encoder.decode würde sie bilden.
''' </summary>
Public Class Licence

#Region "Felder"
    Private strLicensee As String
    Private oUserData As UserData
    Private strProductDescription As String
    Private strEncryptedData As String
#End Region

    Public Sub New(ByVal licensee As String, ByVal userData As UserData, ByVal productDescription As String, ByVal encryptedData As String)
        strLicensee = licensee
        oUserData = userData
        strProductDescription = productDescription
        strEncryptedData = encryptedData
    End Sub

#Region "Get"
    Public Function getLicensee() As String
        Return strLicensee
    End Function

    Public Function getUserData() As UserData
        Return oUserData
    End Function

    Public Function getProductDescription() As String
        Return strProductDescription
    End Function

    Public Function getEncryptedData() As String
        Return strEncryptedData
    End Function
#End Region

End Class
