''' <summary>
''' Holds a licensee's personal and company details plus an ID and a hardware key, each with a
''' get/set pair. getUserString packs seven fields into one "|"-separated string in the order name,
''' surname, company, department, address, location, email. setUserData parses that same order back,
''' so the two must change together. ID and hardware key are not part of that string. The hardware
''' key setter pads the key with NUL characters up to 40 characters.
''' </summary>
Public Class UserData
    Public Const SEPERATOR As String = "|"
    Private userName As String
    Private userSurname As String
    Private userAdress As String
    Private userLocation As String
    Private userEmail As String
    Private userID As String
    Private userHardwareKey As String
    Private companyName As String
    Private companyDepartment As String

    Public Sub New(ByVal userName As String, ByVal userSurname As String, ByVal userAdress As String, ByVal userLocation As String, ByVal userEmail As String, ByVal userID As String, ByVal userHardwareKey As String, ByVal companyName As String, ByVal companyDepartment As String)
        Me.userName = userName
        Me.userSurname = userSurname
        Me.userAdress = userAdress
        Me.userLocation = userLocation
        Me.userEmail = userEmail
        Me.userID = userID
        Me.userHardwareKey = userHardwareKey
        Me.companyName = companyName
        Me.companyDepartment = companyDepartment
    End Sub
    ''' <summary>
    ''' All fields start empty, so the getters return "" rather than Nothing until a setter says
    ''' otherwise.
    ''' </summary>
    Public Sub New()
        userName = ""
        userSurname = ""
        userAdress = ""
        userLocation = ""
        userEmail = ""
        userID = ""
        userHardwareKey = ""
        companyName = ""
        companyDepartment = ""
    End Sub

    ''' <summary>
    ''' Empty fields still get their separators: name "Ann" with all others empty gives "Ann"
    ''' followed by seven "|".
    ''' </summary>
    Public Function getUserString() As String
        Return userName _
               & SEPERATOR & userSurname _
               & SEPERATOR & companyName _
               & SEPERATOR & companyDepartment _
               & SEPERATOR & userAdress _
               & SEPERATOR & userLocation _
               & SEPERATOR & userEmail & SEPERATOR
    End Function

    Public Overrides Function ToString() As String
        Return getUserString()
    End Function

    Public Sub setUserName(ByVal userName As String)
        Me.userName = userName
    End Sub
    Public Function getUserName() As String
        Return userName
    End Function

    Public Sub setUserSurname(ByVal userSurname As String)
        Me.userSurname = userSurname
    End Sub
    Public Function getUserSurname() As String
        Return userSurname
    End Function

    Public Sub setUserAdress(ByVal userAdress As String)
        Me.userAdress = userAdress
    End Sub
    Public Function getUserAdress() As String
        Return userAdress
    End Function

    Public Sub setUserLocation(ByVal userLocation As String)
        Me.userLocation = userLocation
    End Sub
    Public Function getUserLocation() As String
        Return userLocation
    End Function

    Public Sub setUserEmail(ByVal userEmail As String)
        Me.userEmail = userEmail
    End Sub
    Public Function getUserEmail() As String
        Return userEmail
    End Function

    Public Sub setUserID(ByVal userID As String)
        Me.userID = userID
    End Sub
    Public Function getUserID() As String
        Return userID
    End Function

    Public Sub setUserHardwareKey(ByVal userHardwareKey As String)
        Me.userHardwareKey = userHardwareKey
        Dim TMPBytesArray() As Byte
        TMPBytesArray = New Byte(0) {}
        TMPBytesArray(0) = 0

        Dim index As Long
        ' Appends one NUL per pass from the current length to 39, so a 16-character key gets 24
        ' NULs and ends at 40. A key of 40 or more characters is left as is.
        For index = Me.userHardwareKey.Length To 39
            Me.userHardwareKey = Me.userHardwareKey + System.Text.Encoding.Default.GetString(TMPBytesArray)
        Next


    End Sub
    Public Function getUserHardwareKey() As String
        Return userHardwareKey
    End Function

    Public Sub setCompanyName(ByVal companyName As String)
        Me.companyName = companyName
    End Sub
    Public Function getCompanyName() As String
        Return companyName
    End Function

    Public Sub setCompanyDepartment(ByVal companyDepartment As String)
        Me.companyDepartment = companyDepartment
    End Sub
    Public Function getCompanyDepartment() As String
        Return companyDepartment
    End Function

    Public Sub setUserData(ByVal seperatedString As String)
        ' A value that contains "|" shifts every later field. The trailing separator from
        ' getUserString adds an eighth empty part, which is ignored.
        Dim dataParts() As String = seperatedString.Split(SEPERATOR.ToCharArray())
        ' Fewer than seven parts means the string is not in getUserString's format.
        If dataParts.Length < 7 Then
            Throw New Exception("Benutzerdaten sind ungültig")
        End If
        Me.userName = dataParts(0)
        Me.userSurname = dataParts(1)
        Me.companyName = dataParts(2)
        Me.companyDepartment = dataParts(3)
        Me.userAdress = dataParts(4)
        Me.userLocation = dataParts(5)
        Me.userEmail = dataParts(6)


        ' Only the email, the last field read, has trailing NUL characters removed.
        Me.userEmail = Me.userEmail.TrimEnd(Chr(0))
    End Sub

End Class
