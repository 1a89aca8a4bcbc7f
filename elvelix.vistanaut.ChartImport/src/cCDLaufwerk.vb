' Stand-in for the CD drive (System.IO.DriveInfo with a drive letter, which Mono/Linux refuses).
' The folder named by the environment variable VN_CDROM is offered as CD drive with the letter in
' VN_CDROM_LW (default "R"); paths on that letter ("R:\...") lead into the folder.

''' <summary>
''' Laufwerk mit Buchstaben: nur das in VN_CDROM eingestellte gilt als CD-Laufwerk.
''' </summary>
Public Class cCDLaufwerk

#Region "Felder"
    Private strBuchstabe As String
#End Region

#Region "Konstruktor"
    Public Sub New(ByVal strLaufwerk As String)
        strBuchstabe = strLaufwerk.Substring(0, 1).ToUpper
    End Sub
#End Region

#Region "Propertys"
    Private Shared ReadOnly Property Ordner() As String
        Get
            Dim strOrdner As String = Environment.GetEnvironmentVariable("VN_CDROM")
            If String.IsNullOrEmpty(strOrdner) Then Return ""
            Return IO.Path.GetFullPath(strOrdner).TrimEnd("/"c, "\"c)
        End Get
    End Property

    Private Shared ReadOnly Property Buchstabe() As String
        Get
            Dim strLW As String = Environment.GetEnvironmentVariable("VN_CDROM_LW")
            If String.IsNullOrEmpty(strLW) Then strLW = "R"
            Return strLW.Substring(0, 1).ToUpper
        End Get
    End Property

    Public ReadOnly Property DriveType() As IO.DriveType
        Get
            If Ordner.Length > 0 AndAlso strBuchstabe = Buchstabe Then Return IO.DriveType.CDRom
            Return IO.DriveType.NoRootDirectory
        End Get
    End Property

    ''' <summary>Bereit, wenn der Ordner der "CD" vorhanden ist.</summary>
    Public ReadOnly Property IsReady() As Boolean
        Get
            Return DriveType = IO.DriveType.CDRom AndAlso IO.Directory.Exists(Ordner)
        End Get
    End Property
#End Region

#Region "Methoden"
    ''' <summary>
    ''' Wurzel des Laufwerks, auf dem strPfad liegt ("R", "R:" oder ein Pfad im CD-Ordner), ohne
    ''' abschließendes "\". Andere Laufwerke bleiben "X:".
    ''' </summary>
    Public Shared Function Wurzel(ByVal strPfad As String) As String
        If Ordner.Length > 0 Then
            If strPfad.Length <= 2 AndAlso strPfad.Substring(0, 1).ToUpper = Buchstabe Then Return Ordner
            If strPfad.StartsWith(Ordner, StringComparison.Ordinal) Then Return Ordner
        End If
        Return strPfad.Substring(0, 1) & ":"
    End Function
#End Region
End Class
