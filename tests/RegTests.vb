Imports System.Reflection
Imports System.Windows.Forms
Imports Microsoft.Win32
Imports TEAM_RegCore
Imports TEAM_RegCore.LicenceManager

' Tests für TEAM_RegCore und TEAM_RegClient: Lizenzzustände, Demotage, abgewiesene Schlüssel
Public Class RegTests

    Private Const cstrPwd As String = "teamVN_1"
    Private Const cstrProdukt As String = "VT01"
    ''' <summary>
    ''' Every test reads and writes values directly under this key, whose last part is the Base64
    ''' form of the product code's bytes.
    ''' </summary>
    Private Shared ReadOnly strKey As String = "SOFTWARE\LegacyPorts\NetworkEmulator\" & Convert.ToBase64String(Text.Encoding.Default.GetBytes(cstrProdukt))

    ''' <summary>
    ''' The shared constructor runs before any instance, so Mono's registry is redirected to the
    ''' temp folder before the first HKLM access.
    ''' </summary>
    Shared Sub New()
        ' Monos Registry-Nachbildung für HKLM in einen eigenen Ordner
        Environment.SetEnvironmentVariable("MONO_REGISTRY_PATH", IO.Path.Combine(IO.Path.GetTempPath(), "vn_regtests"))
    End Sub

    ''' <summary>
    ''' xUnit builds a new instance for each test, so every test starts with the product key
    ''' removed; False suppresses the error when the key does not exist yet.
    ''' </summary>
    Public Sub New()
        Registry.LocalMachine.DeleteSubKeyTree(strKey, False)
    End Sub

    ' Öffnet das Registrierungsfenster wie TEAM_RegClient.exe und liest die angezeigte Statuszeile
    Private Shared Function StatusImFenster(intDemoTage As Integer) As String
        ' The current UI culture is saved before the form is built with "de-DE" and restored after
        ' Show, so the thread keeps its culture for the assertions that follow.
        Dim oKultur = Threading.Thread.CurrentThread.CurrentUICulture
        Using frm As New TEAM_RegClient.RegisterForm(cstrProdukt, intDemoTage, "de-DE")
            frm.Show()
            ' Pending window messages are processed here so the form can fill its status line
            ' before it is read.
            Application.DoEvents()
            Threading.Thread.CurrentThread.CurrentUICulture = oKultur
            ' statusLabel is a non-public instance property, so reflection is the only way to read
            ' the displayed text.
            Dim lbl = CType(GetType(TEAM_RegClient.RegisterForm).GetProperty("statusLabel", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(frm), Label)
            Return lbl.Text
        End Using
    End Function

    <Fact>
    Public Sub ErsterStart_DannDemoMitRestTagen()
        ' Opening the window twice shows different states: after the first opening the second one
        ' finds a running demo, and checkLicenceState then reports all 5 days left.
        Assert.Equal("Nicht registriert", StatusImFenster(5))
        Assert.Equal("Demoversion", StatusImFenster(5))
        Dim intRest As Integer
        Assert.Equal(enumRegState.LicenceNotFound_RegisteredDemo, checkLicenceState(cstrPwd, cstrProdukt, 5, "", intRest))
        Assert.Equal(5, intRest)
    End Sub

    <Fact>
    Public Sub Demo_NachAblaufDerTage_Abgelaufen()
        Assert.True(startDemoMode(cstrProdukt))
        ' Moving the demo start six days back exceeds the 5 allowed days, so both the window and
        ' checkLicenceState report expiry.
        Registry.SetValue("HKEY_LOCAL_MACHINE\" & strKey, "InfAddress", DateTime.Now.AddDays(-6).Ticks)
        Assert.Equal("Die Demozeit ist abgelaufen", StatusImFenster(5))
        Assert.Equal(enumRegState.Expired, checkLicenceState(cstrPwd, cstrProdukt, 5))
        ' ohne Demotage gilt der Zustand als nicht registriert
        Assert.Equal("Nicht registriert", StatusImFenster(0))
    End Sub

    <Fact>
    Public Sub EingegebenerSchluesselUndLizenzdatei_Abgewiesen()
        ' iERROR is reset first so the assertion only sees the code set by the rejected key.
        iERROR = 0
        Assert.NotNull(Record.Exception(Sub() getLicenceFromEncryptedData("4F2A 91C7 0B3E", "Max Mustermann", cstrProdukt)))
        Assert.Equal(Encoder.cintFehlerVerfahren, iERROR)
        Dim strDatei As String = IO.Path.GetTempFileName()
        ' The key sits on the ninth line after the user fields; reading the file must still return
        ' Nothing.
        IO.File.WriteAllLines(strDatei, {"Max Mustermann", "Max", "Mustermann", "", "", "Weg 1", "Kiel", "m@x.de", "4F2A 91C7 0B3E"})
        Assert.Null(readLicenceFromFile(strDatei, New UserData(), cstrProdukt))
    End Sub

    <Fact>
    Public Sub GefaelschterRegistryEintrag_Ungueltig()
        ' Plain text written into both values makes checkLicenceState return invalid instead of a
        ' demo state.
        Registry.SetValue("HKEY_LOCAL_MACHINE\" & strKey, "LicAddress", "Max Mustermann")
        Registry.SetValue("HKEY_LOCAL_MACHINE\" & strKey, "InfAddress", "4F2A 91C7 0B3E")
        Assert.Equal(enumRegState.invalid, checkLicenceState(cstrPwd, cstrProdukt, 5))
        Assert.Equal("Die Registrierung ist ungültig", StatusImFenster(5))
    End Sub

    <Fact>
    Public Sub Hardwareschluessel_NurDieserRechner()
        Dim oDaten As New UserData()
        oDaten.setUserHardwareKey(HardwareInfo.generateHardwareKey())
        Dim strPos As String = ""
        Assert.True(HardwareInfo.checkHardwareKey(oDaten.getUserHardwareKey(), strPos))
        ' A failed comparison fills strPos with text that starts with "Pos ".
        Assert.False(HardwareInfo.checkHardwareKey("0000-0000", strPos))
        Assert.StartsWith("Pos ", strPos)
    End Sub

    <Fact>
    Public Sub Benutzerdaten_SiebenTeile_EmailMitNull()
        Dim oDaten As New UserData()
        ' Seven pipe-separated parts are accepted and the trailing null characters are dropped
        ' from the email; six parts raise an exception with the message checked below.
        oDaten.setUserData("Max|Mustermann|Werft|Büro|Weg 1|Kiel|info100" & Chr(0) & Chr(0))
        Assert.Equal("info100", oDaten.getUserEmail())
        Assert.Equal("Benutzerdaten sind ungültig", Record.Exception(Sub() oDaten.setUserData("a|b|c|d|e|f")).Message)
    End Sub

End Class
