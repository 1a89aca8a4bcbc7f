''' <summary>
''' Holds the program version string shared by every caller; it reads "0.0.0" until something
''' assigns Versionsnummer.
''' </summary>
Public Class clsSchatztruhe
    Private Shared strProgrammVersion As String = "0.0.0"

    Public Shared Property Versionsnummer As String
        Get
            Return strProgrammVersion
        End Get
        Set(value As String)
            strProgrammVersion = value
        End Set
    End Property

End Class
