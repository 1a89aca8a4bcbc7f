Option Explicit On 

'imports
Imports System.Text
Imports System.Security.Cryptography
Imports System.IO
Imports Microsoft.Win32


Public Class LicenceManager

    '-----------------
    Private Const GENERAL_PWD As String = "teamVN_1"
    Private Const REGKEY As String = "HKEY_LOCAL_MACHINE\SOFTWARE\LegacyPorts\NetworkEmulator"
    ''' <summary>
    ''' LicAddress holds the licensee, either encoded or as the raw demo marker, under the
    ''' per-product subkey.
    ''' </summary>
    Private Const REG_VALUENAME_LICENSEE As String = "LicAddress"
    ''' <summary>
    ''' InfAddress holds the encoded licence, or in demo mode the start time in ticks.
    ''' </summary>
    Private Const REG_VALUENAME_USERDATA As String = "InfAddress"
    ''' <summary>
    ''' Written raw by startDemoMode; checkLicenceState compares the stored licensee against it
    ''' before any decoding.
    ''' </summary>
    Private Const DEMOLICENCE As String = "X0F16022A33D"
    Private Const DEMOPERIODE As Integer = 30
    Private Const USERLICENCE As String = "X0F6HA10234D"

    ''' <summary>
    ''' Overwritten with the demoDays argument on every checkLicenceState call that passes the
    ''' password check.
    ''' </summary>
    Private Shared demoDaysCount As Integer = DEMOPERIODE

    '-----------------

    Public Shared iERROR As Integer = 0

    '--------
    Public Shared Sub writeLicenceToFile(ByVal licence As Licence, ByVal filename As String, ByVal internInfoValueName As String)
        ' The file layout is the licensee, then seven user fields one per line, then the encoded
        ' licence with no trailing newline. readLicenceFromFile reads back in exactly this order.
        ' Passing False overwrites an existing file.
        Dim sw As New StreamWriter(filename, False)
        sw.WriteLine(licence.getLicensee())
        sw.WriteLine(licence.getUserData().getUserName())
        sw.WriteLine(licence.getUserData().getUserSurname())
        sw.WriteLine(licence.getUserData().getCompanyName())
        sw.WriteLine(licence.getUserData().getCompanyDepartment())
        sw.WriteLine(licence.getUserData().getUserAdress())
        sw.WriteLine(licence.getUserData().getUserLocation())
        sw.WriteLine(licence.getUserData().getUserEmail())
        sw.Write(Encoder.encode(licence, internInfoValueName))
        sw.Close()
    End Sub
    '---------
    Public Shared Function readLicenceFromFile(ByVal filename As String, ByRef userDataPlain As UserData, ByVal productDescription As String) As Licence
        ' Any exception, such as a missing file or a failed decode, returns Nothing; by then
        ' userDataPlain may already be partly filled.
        Try
            Dim sr As New StreamReader(filename, System.Text.Encoding.Default)
            Dim licensee As [String] = sr.ReadLine()
            ' userDataPlain is filled in place, so the caller must pass an existing instance.
            userDataPlain.setUserName(sr.ReadLine())
            userDataPlain.setUserSurname(sr.ReadLine())
            userDataPlain.setCompanyName(sr.ReadLine())
            userDataPlain.setCompanyDepartment(sr.ReadLine())
            userDataPlain.setUserAdress(sr.ReadLine())
            userDataPlain.setUserLocation(sr.ReadLine())
            userDataPlain.setUserEmail(sr.ReadLine())

            ' Everything after the eighth line is the encoded licence, which may span several
            ' lines.
            Dim licenceString As [String] = sr.ReadToEnd()
            ' CRLF is replaced before a lone LF so that no stray CR is left behind. For example
            ' "ab" CRLF CRLF "cd" becomes "ab  cd", and the loop below collapses it to "ab cd".
            licenceString = licenceString.Replace(vbCrLf, " ")
            licenceString = licenceString.Replace(vbLf, " ")
            While licenceString.IndexOf("  ") >= 0
                licenceString = licenceString.Replace("  ", " ")
            End While
            licenceString = licenceString.Trim()

            'Lizenz lesen und gleichsam decoden
            Dim licence As Licence = Encoder.decode(licenceString, licensee, productDescription)

            sr.Close()
            Return (licence)
        Catch e As Exception
            Return Nothing
        End Try

    End Function

    Public Shared Function readLicenceFromReg(ByVal productDescription As String) As Licence

        Dim sLicensee As String
        Dim sLicenceString As String
        Dim AsciiBytesArray() As Byte
        ' The subkey name is the Base64 of the description's bytes in the default code page, so
        ' "AB" gives bytes 65,66 and then "QUI=". writeLicenceToReg, checkLicenceState and
        ' startDemoMode derive the same name and must stay identical.
        AsciiBytesArray = Encoding.Default.GetBytes(productDescription)
        Dim key2 As String
        key2 = Convert.ToBase64String(AsciiBytesArray)

        sLicensee = CStr(Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\LegacyPorts\NetworkEmulator\" & key2, REG_VALUENAME_LICENSEE, ""))
        ' The licensee is stored encoded with the product description and must be decoded first,
        ' because decoding the licence needs it.
        sLicensee = Encoder.decodeString(sLicensee, productDescription)
        sLicenceString = CStr(Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\LegacyPorts\NetworkEmulator\" & key2, REG_VALUENAME_USERDATA, ""))

        ' This method has no Try, so registry or decode exceptions reach the caller.
        Return Encoder.decode(sLicenceString, sLicensee, productDescription)
    End Function

    ''' <summary>
    ''' Writes the encoded licence and the encoded licensee under the product's subkey. It returns
    ''' False on any exception, for example when HKLM is not writable.
    ''' </summary>
    Public Shared Function writeLicenceToReg(ByVal licence As Licence, ByVal internInfoValueName As String) As Boolean
        Dim sResult As String
        Try
            Dim AsciiBytesArray() As Byte
            AsciiBytesArray = Encoding.Default.GetBytes(licence.getProductDescription())
            Dim key2 As String
            key2 = Convert.ToBase64String(AsciiBytesArray)
            Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\LegacyPorts\NetworkEmulator\" & key2, REG_VALUENAME_USERDATA, Encoder.encode(licence, internInfoValueName))
            sResult = Encoder.encodeString(licence.getLicensee(), licence.getProductDescription())
            Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\LegacyPorts\NetworkEmulator\" & key2, REG_VALUENAME_LICENSEE, sResult)

            Return True
        Catch e As Exception
            Return False
        End Try

    End Function


    ''' <summary>
    ''' Five distinct values; every extra name is an alias with the same value as one of them, so
    ''' callers cannot tell aliases apart at run time.
    ''' </summary>
    Public Enum enumRegState
        FIRSTSTART
        VALID_DEMOMODE
        INVALID_DEMOMODE
        VALID_REGISTRATION
        INVALID_REGISTRATION
        ' Namen der Aufrufer: RegisterForm und clsYNP4.CheckRegistrierung
        noUserData = FIRSTSTART : LicenceNotFound_UnregisteredUse = FIRSTSTART
        regTime = VALID_DEMOMODE : LicenceNotFound_RegisteredDemo = VALID_DEMOMODE
        regTimeExpired = INVALID_DEMOMODE : Expired = INVALID_DEMOMODE
        regOK = VALID_REGISTRATION : LicenceNotFound_RegisteredFull = VALID_REGISTRATION
        invalid = INVALID_REGISTRATION : OK = INVALID_REGISTRATION
    End Enum

    ''' <summary>
    ''' Decides the state from the product's registry subkey. A missing subkey gives FIRSTSTART and
    ''' an empty value gives INVALID_DEMOMODE. The demo marker leads to a date check, and anything
    ''' else is decoded and checked against this machine's hardware and the product description. Any
    ''' exception gives INVALID_REGISTRATION.
    ''' </summary>
    Public Shared Function checkLicenceState(ByVal generalPwd As String, ByVal productDescription As String, Optional ByVal demoDays As Integer = DEMOPERIODE, Optional ByRef returnLicensee As String = "", Optional ByRef demoRestTage As Integer = 0) As enumRegState
        Try
            ' This early return happens before the ByRef outputs are reset, so the caller's
            ' returnLicensee and demoRestTage stay unchanged.
            If generalPwd <> GENERAL_PWD Then
                Return enumRegState.INVALID_DEMOMODE
            End If

            demoRestTage = 0
            demoDaysCount = demoDays
            ' This placeholder is returned unless a demo or a valid registration overwrites it.
            returnLicensee = "-------"

            Dim iIndex As Integer
            Dim dIndustDate As DateTime
            Dim dNowDate As DateTime
            Dim sLicenceString As String
            Dim sLicensee As String
            Dim licence As Licence
            Dim iInstDate As String
            Dim sHardwareKey As String
            Dim result As enumRegState
            ' Construction reads the first four characters of the description, so a shorter one
            ' throws and the result is INVALID_REGISTRATION.
            Dim oProductInfo As New ProductInfo(productDescription)
            Dim AsciiBytesArray() As Byte
            AsciiBytesArray = Encoding.Default.GetBytes(productDescription)
            Dim key2 As String
            key2 = Convert.ToBase64String(AsciiBytesArray)

            sLicensee = CStr(Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\LegacyPorts\NetworkEmulator\" & key2, REG_VALUENAME_LICENSEE, ""))
            sLicenceString = CStr(Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\LegacyPorts\NetworkEmulator\" & key2, REG_VALUENAME_USERDATA, ""))

            ' Mono liefert bei fehlendem Schlüssel den Vorgabewert "" statt Nothing wie .NET
            If Registry.LocalMachine.OpenSubKey("SOFTWARE\LegacyPorts\NetworkEmulator\" & key2) Is Nothing Then sLicensee = Nothing
            ' Nothing here means the subkey was never written, that is, the first start.
            If sLicensee Is Nothing Then
                Return enumRegState.FIRSTSTART
            ElseIf sLicensee.CompareTo("") = 0 _
                Or sLicenceString.CompareTo("") = 0 Then
                ' The subkey exists but one of its values is empty.
                Return enumRegState.INVALID_DEMOMODE
            ElseIf sLicensee.CompareTo(DEMOLICENCE) = 0 Then
                ' In demo mode InfAddress holds the tick count written by startDemoMode; a
                ' non-numeric value throws and falls into the Catch.
                dIndustDate = New DateTime(CLng(sLicenceString))
                dNowDate = DateTime.Now
                ' With 30 days and a start 12.6 days ago, CInt rounds to 13, leaving 17. The
                ' expiry test uses the unrounded days, so the demo stays valid up to 30 days and
                ' afterwards the count goes negative, for example -2 after 32 days.
                demoRestTage = demoDaysCount - CInt(dNowDate.Subtract(dIndustDate).TotalDays)
                If dNowDate.Subtract(dIndustDate).TotalDays > demoDaysCount Then
                    result = enumRegState.INVALID_DEMOMODE
                Else
                    result = enumRegState.VALID_DEMOMODE
                End If
                returnLicensee = "DEMO-VERSION"
            Else
                ' Decoded with the product description, mirroring encodeString in
                ' writeLicenceToReg.
                sLicensee = Encoder.decodeString(sLicensee, productDescription)

                'Lizenz lesen und gleichsam decoden
                licence = Encoder.decode(sLicenceString, sLicensee, productDescription)
                Dim failPos As String = ""
                'authentizierung

                sHardwareKey = HardwareInfo.generateHardwareKey()

                ' The hardware key stored in the licence is checked first; after that the
                ' licence's product description must equal the one used to find the subkey.
                If Not HardwareInfo.checkHardwareKey(licence.getUserData().getUserHardwareKey(), failPos) Then
                    result = enumRegState.INVALID_REGISTRATION
                ElseIf productDescription.CompareTo(licence.getProductDescription()) <> 0 Then
                    'ProductCodeID checking
                    result = enumRegState.INVALID_REGISTRATION
                Else
                    result = enumRegState.VALID_REGISTRATION
                    ' Trailing blanks are trimmed from the licensee, and only on a valid
                    ' registration.
                    returnLicensee = sLicensee.TrimEnd()
                End If
            End If
            Return result
        Catch e As Exception
            Return enumRegState.INVALID_REGISTRATION
        End Try
    End Function

    ''' <summary>
    ''' Calling this again overwrites the timestamp and so restarts the demo period. It returns
    ''' False on any exception, such as missing write rights.
    ''' </summary>
    Public Shared Function startDemoMode(ByVal productDescription As String) As Boolean
        Try
            'Defintion gebildet aus den Produktnamen selbst sichert das System von externer Manipulation

            Dim AsciiBytesArray() As Byte
            AsciiBytesArray = Encoding.Default.GetBytes(productDescription)
            Dim key2 As String
            key2 = Convert.ToBase64String(AsciiBytesArray)

            Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\LegacyPorts\NetworkEmulator\" & key2, REG_VALUENAME_LICENSEE, DEMOLICENCE)
            ' checkLicenceState reads this back through CLng as the demo start time.
            Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\LegacyPorts\NetworkEmulator\" & key2, REG_VALUENAME_USERDATA, DateTime.Now.Ticks)
            Return True
        Catch e As Exception
            Return False
        End Try
    End Function

    '--------

    Public Shared Function getLicenceFromEncryptedData(ByVal encryptedData As String, ByVal licensee As String, ByVal productDescription As String) As Licence
        ' A thin wrapper over Encoder.decode for licence data that did not come from the registry
        ' or a file.
        Return Encoder.decode(encryptedData, licensee, productDescription)
    End Function

    ''' <summary>
    ''' Write rights are probed by opening HKLM\SOFTWARE for writing and closing it at once; any
    ''' exception counts as no rights.
    ''' </summary>
    Public Shared Function isRegistryWritePermission() As Boolean
        Dim bAdminRights As Boolean = False
        Try

            Dim regkey As RegistryKey = Nothing
            regkey = Registry.LocalMachine.OpenSubKey("SOFTWARE", True)
            If regkey Is Nothing = False Then
                regkey.Close()
                bAdminRights = True
            Else
                bAdminRights = False
            End If

        Catch ex As Exception
            bAdminRights = False


        End Try

        Return bAdminRights
    End Function

End Class
