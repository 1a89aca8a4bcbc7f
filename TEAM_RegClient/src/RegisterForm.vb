' Shows and performs product registration in a dialog. On load it asks the core library for the
' current licence state, fills the status label and hardware key, and starts demo mode when no
' user data exists. A licence comes either from the two text boxes or from a text file. Both paths
' check the hardware key and product description, show the user data, lock the inputs and write
' the licence to the registry under a Base64 key made from the product description.
' RegistrierungOk becomes true only once that registry write succeeds.
Imports TEAM_RegCore
Imports TEAM_RegCore.LicenceManager
Imports TEAM_RegCore.HardwareInfo

Public Class RegisterForm : Inherits BelneNix.Form_DK

    ''' <summary>
    ''' Shared by the load, register and file handlers; the last licence that was parsed
    ''' successfully replaces any earlier one.
    ''' </summary>
    Private licence As TEAM_RegCore.Licence
    Private productDescription As String
    ''' <summary>
    ''' Passed to the licence state check, and also decides which text an expired state shows.
    ''' </summary>
    Private intDemoDays As Integer
    ''' <summary>
    ''' Set to true only after writeLicenceToReg returns true, and never reset.
    ''' </summary>
    Private blnRegOK As Boolean = False
    ''' <summary>
    ''' Starts as true but is always overwritten by the write-permission check in the Load handler.
    ''' </summary>
    Private blnWritePermission As Boolean = True

    Sub New(ByVal productDescription As String, ByVal intDemoDaysInit As Integer)

        ' Dieser Aufruf ist für den Windows Form-Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        Me.productDescription = productDescription
        intDemoDays = intDemoDaysInit
    End Sub

    ''' <summary>
    ''' Designer-set texts are read during InitializeComponent, so a language set after that call
    ''' would not reach the controls created there.
    ''' </summary>
    Sub New(ByVal productDescription As String, ByVal intDemoDaysInit As Integer, ByVal language As String)

        ' ERST SPRACHE SETZEN, dann InitializeComponent()
        BelneNix.DKTools.SetSprache(language, My.Application)

        ' Dieser Aufruf ist für den Windows Form-Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        Me.productDescription = productDescription
        intDemoDays = intDemoDaysInit
    End Sub

    Public ReadOnly Property RegistrierungOk() As Boolean
        Get
            Return blnRegOK
        End Get
    End Property

    Private Sub RegisterForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The %EMAIL placeholder in the resource text is replaced with the configured address,
        ' which is also shown in the clickable label.
        infoLabel1.Text = Replace(My.Resources.registrierung_info, "%EMAIL", My.Settings.email)
        emailLabel.Text = My.Settings.email

        ' Both ways of registering end by writing to the registry, so without write rights they
        ' are disabled. Status and hardware key are still shown.
        blnWritePermission = isRegistryWritePermission()
        If (Not blnWritePermission) Then
            loadLicenceFileButton.Enabled = False
            registerButton.Enabled = False
        End If

        blnWritePermission = isRegistryWritePermission()

        Dim computer_key As String = "teamVN_1"

        Dim register_state As enumRegState

        Try
            ' Check if the program is registered.
            Dim registration_text As String = ""
            Dim dummy_key As Integer = 0

            ' registration_text and dummy_key are passed only to satisfy the call and are not read
            ' afterwards. Any exception from the check counts as an invalid registration instead
            ' of breaking the load.
            register_state = checkLicenceState(computer_key, productDescription, intDemoDays, registration_text, dummy_key)
        Catch ex As Exception
            register_state = enumRegState.invalid
        End Try

        ' Shown so the user can include it in a licence request, as the mail link below does.
        txtHardwareKey.Text = generateHardwareKey().Trim()

        Select Case register_state
            Case enumRegState.noUserData
                ' No user data is present. Start the program in demo mode.
                statusLabel.Text = My.Resources.nicht_registriert
                startDemoMode(productDescription)
            Case enumRegState.regTime
                statusLabel.Text = My.Resources.demo
            Case enumRegState.regOK
                statusLabel.Text = My.Resources.registriert
                ' If reading the stored licence fails, the status keeps the plain registered text
                ' without a licensee name.
                Try
                    licence = readLicenceFromReg(productDescription)
                    statusLabel.Text &= ": " & licence.getLicensee()
                Catch ex As Exception
                End Try
            Case enumRegState.regTimeExpired
                ' For example, with 30 demo days an expired state reads as an invalid demo; with 0
                ' no demo was ever offered, so it reads as not registered.
                If intDemoDays > 0 Then
                    statusLabel.Text = My.Resources.demo_ungueltig
                Else
                    statusLabel.Text = My.Resources.nicht_registriert
                End If
            Case enumRegState.invalid
                statusLabel.Text = My.Resources.registrierung_ungueltig

        End Select

    End Sub

    Private Sub cancelBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cancelBtn.Click
        Me.Close()
    End Sub

    Private Sub registerButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles registerButton.Click
        ' Names shorter than three characters are rejected; "Al" fails and "Ann" passes.
        If licenseeTextBox.Text.Length < 3 Then
            MsgBox(My.Resources.Registrierung_fehlgeschlagen & vbNewLine & My.Resources.E_RegistriertFuerFalsch, , My.Resources.AppName)
            Return
        End If

        Dim licence_string As String
        Dim error_message As String

        Dim user_data As UserData

        Try
            licence_string = licenceStringTextBox.Text

            ' Manchmal sind line breaks mit kopiert und zu loeschen
            licence_string = licence_string.Replace(vbNewLine, " ")
            licence_string = licence_string.Replace(vbLf, " ")

            ' Collapses runs of spaces left by the replacements. "AB" + CRLF + two spaces + "CD"
            ' becomes "AB   CD", then "AB  CD", then "AB CD".
            While licence_string.IndexOf("  ") >= 0
                licence_string = licence_string.Replace("  ", " ")
            End While

            licence_string = licence_string.Trim()
            ' A key made only of line breaks or spaces is empty after trimming and is rejected
            ' here.
            If licence_string.Length < 1 Then
                MsgBox(My.Resources.Registrierung_fehlgeschlagen & vbNewLine & My.Resources.E_KeinSchluessel, , My.Resources.AppName)
                Return
            End If

            ' Generate the licence from the name and encrypted data.
            licence = getLicenceFromEncryptedData(licence_string, licenseeTextBox.Text, productDescription)
        Catch ex As Exception
            ' Any exception while decoding shows the numeric code held in iERROR.
            MsgBox(My.Resources.Registrierung_fehlgeschlagen & vbNewLine & "E = " & iERROR.ToString(), , My.Resources.AppName)
            Return
        End Try

        Dim b_ok As Boolean

        error_message = ""
        ' The hardware key stored in the licence must match this machine. On failure,
        ' checkHardwareKey fills error_message with the text shown under code 9000.
        b_ok = checkHardwareKey(licence.getUserData.getUserHardwareKey(), error_message)
        If b_ok = False Then
            MsgBox(My.Resources.Registrierung_fehlgeschlagen & vbNewLine & "E = 9000" & vbNewLine & error_message, , My.Resources.AppName)
            Return
        End If

        ' Exact string comparison, so a licence for any other product description is refused with
        ' code 9001. The message is built first but shown only on a mismatch.
        b_ok = (licence.getProductDescription() = productDescription)
        error_message = "[" & licence.getProductDescription() & "] <> [" & productDescription & "]"

        If b_ok = False Then
            MsgBox(My.Resources.Registrierung_fehlgeschlagen & vbNewLine & "E = 9001" & vbNewLine & error_message, , My.Resources.AppName)
            Return
        End If

        user_data = licence.getUserData()

        Me.userDataTextBox.Text = _
            user_data.getUserName() & vbNewLine & _
            user_data.getUserSurname() & vbNewLine & _
            user_data.getCompanyName() & vbNewLine & _
            user_data.getCompanyDepartment() & vbNewLine & _
            user_data.getUserAdress() & vbNewLine & _
            user_data.getUserLocation() & vbNewLine & _
            user_data.getUserEmail()

        ' Locks the inputs so the same licence cannot be submitted again, and relabels cancel as
        ' the button that closes the dialog.
        registerButton.Enabled = False
        licenceStringTextBox.ReadOnly = True
        licenseeTextBox.ReadOnly = True
        loadLicenceFileButton.Enabled = False
        Me.cancelBtn.Text = My.Resources.Beenden

        statusLabel.Text = My.Resources.registriert
        statusLabel.Text &= ": " & licence.getLicensee()

        ' Write the licence to the Windows registry.
        Dim bytes As Byte() = System.Text.Encoding.Default.GetBytes(productDescription)
        ' The registry key is the Base64 form of the product description's bytes in the system
        ' default encoding; "abc" gives "YWJj".
        Dim reg_key As String = Convert.ToBase64String(bytes)

        ' On failure, code 9002 is shown and RegistrierungOk stays false, even though the status
        ' label already reads as registered.
        If writeLicenceToReg(licence, reg_key) Then
            blnRegOK = True
        Else
            MsgBox(My.Resources.Registrierung_fehlgeschlagen & vbNewLine & "E = 9002", , My.Resources.AppName)

        End If
    End Sub

    ''' <summary>
    ''' Loads the licence from a file chosen by the user, then runs the same checks, display and
    ''' registry write as the manual path.
    ''' </summary>
    Private Sub loadLicenceFileButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles loadLicenceFileButton.Click

        Dim user_data As New UserData
        Dim file_dialog As New OpenFileDialog

        ' Only .txt files are offered in the dialog.
        file_dialog.Filter = "(*.txt)|*.txt"
        If file_dialog.ShowDialog() = DialogResult.OK Then
            Try
                licence = readLicenceFromFile(file_dialog.FileName, user_data, productDescription)
            Catch ex As Exception
                MsgBox(My.Resources.Registrierung_fehlgeschlagen & vbNewLine & "E = " & iERROR.ToString(), , My.Resources.AppName)
                Return
            End Try
            Try
                ' Copies the loaded key and licensee into the text boxes so the user sees what was
                ' read.
                licenceStringTextBox.Text = licence.getEncryptedData()
                licenseeTextBox.Text = licence.getLicensee()
            Catch ex As Exception
                MsgBox(My.Resources.Registrierung_fehlgeschlagen, , My.Resources.AppName)
                Return
            End Try

            Dim s_err As String = ""
            ' Same hardware-key check and error code as the manual registration.
            Dim b_ok As Boolean = checkHardwareKey(licence.getUserData.getUserHardwareKey(), s_err)
            If b_ok = False Then
                MsgBox(My.Resources.Registrierung_fehlgeschlagen & vbNewLine & "E = 9000" & vbNewLine & s_err, , My.Resources.AppName)
                Return
            End If

            b_ok = (licence.getProductDescription() = productDescription)
            s_err = "[" & licence.getProductDescription() & "] <> [" & productDescription & "]"
            If b_ok = False Then
                MsgBox(My.Resources.Registrierung_fehlgeschlagen & vbNewLine & "E = 9001" & vbNewLine & s_err, , My.Resources.AppName)
                Return
            End If

            Me.userDataTextBox.Text = _
                user_data.getUserName() & vbNewLine & _
                user_data.getUserSurname() & vbNewLine & _
                user_data.getCompanyName() & vbNewLine & _
                user_data.getCompanyDepartment() & vbNewLine & _
                user_data.getUserAdress() & vbNewLine & _
                user_data.getUserLocation() & vbNewLine & _
                user_data.getUserEmail()

            registerButton.Enabled = False
            licenceStringTextBox.ReadOnly = True
            licenseeTextBox.ReadOnly = True
            loadLicenceFileButton.Enabled = False
            Me.cancelBtn.Text = My.Resources.Beenden

            statusLabel.Text = My.Resources.registriert
            statusLabel.Text &= ": " & licence.getLicensee()

            ' Write the licence to the Windows registry.
            Dim bytes As Byte() = System.Text.Encoding.Default.GetBytes(productDescription)
            Dim reg_key As String = Convert.ToBase64String(bytes)
            ' When the write fails here, no message is shown and RegistrierungOk stays false.
            If writeLicenceToReg(licence, reg_key) Then
                blnRegOK = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Opens the default mail client with a request that carries the licensee and the hardware key;
    ''' any error while starting it is ignored.
    ''' </summary>
    Private Sub emailLabel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles emailLabel.Click
        Try
            Dim emailLabelText As String = ""
            Dim strCode As String = ""
            Dim receiverEMail As String = ""

            receiverEMail = emailLabel.Text
            strCode = "Vistanaut Code"
            emailLabelText = "" & vbNewLine & lblbRegistriertFuer.Text & ": " & licenseeTextBox.Text & vbNewLine & _
                            lblHardwareSchl.Text & ": " & txtHardwareKey.Text & vbNewLine & vbNewLine & My.Resources.EMail_Info
            ' Line breaks become %0A so the mail body keeps its lines inside the mailto link.
            emailLabelText = Replace(emailLabelText, vbNewLine, "%0A")
            System.Diagnostics.Process.Start("mailto:" & receiverEMail & "?Subject=" & strCode & "&Body=" & emailLabelText)
        Catch ex As Exception
        End Try

    End Sub
End Class
