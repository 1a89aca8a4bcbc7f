' Lets the user pick an optical drive by letter and returns it through Drive. On load, letters A
' to Z are checked through cCDLaufwerk and matching drives are listed as "X:". OK keeps only the
' letter, and closes with DialogResult.OK only if the drive is ready. Cancel clears the selection.
Imports elvelix.vistanaut.ChartImport.My.Resources
Public Class frmSelectDrive
    ''' <summary>
    ''' Holds a bare letter such as "D", without the colon, and is empty after Cancel.
    ''' </summary>
    Private strSelectedDrive As String = ""
    Public ReadOnly Property Drive() As String
        Get
            Return strSelectedDrive
        End Get
    End Property

    Private Sub frmDriveSelect_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim drive As cCDLaufwerk

        ' Hinzufügen aller Laufwerke
        Me.cmbDrive.Items.Clear()
        ' Chr(i + 65) maps 0..25 to "A".."Z", so i = 3 gives "D".
        For i As Integer = 0 To 25
            drive = New cCDLaufwerk(Chr(i + 65).ToString)
            ' Removable drives are listed only while cChartImport.cblnTestModus is True; otherwise
            ' only CD-ROM drives are listed.
            If drive.DriveType = IO.DriveType.CDRom Or _
               (drive.DriveType = IO.DriveType.Removable And cChartImport.cblnTestModus = True) Then
                Me.cmbDrive.Items.Add(Chr(i + 65).ToString + ":")
            End If
        Next i

        ' Festlegen des voreinstellten Laufwerks
        If Me.cmbDrive.Items.Count > 0 Then
            Me.cmbDrive.Enabled = True
            Me.cmbDrive.SelectedIndex = 0
            Me.btnOk.Enabled = True
        Else
            ' With no matching drive, only Cancel can close the dialog.
            Me.cmbDrive.Enabled = False
            Me.btnOk.Enabled = False
        End If
    End Sub
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        strSelectedDrive = ""
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Function getSelection() As String
        Dim intIndex As Integer
        Dim Result As String = ""
        With cmbDrive
            intIndex = .SelectedIndex
            If intIndex >= 0 Then
                Result = .Items(intIndex).ToString
                ' Trims the list entry "D:" to "D".
                Result = Result.Substring(0, 1)
            End If
        End With

        Return Result
    End Function


    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        Dim strMessage As String
        Dim drive As cCDLaufwerk

        ' Selektiertes Laufwerk auswerten 
        strSelectedDrive = getSelection()
        ' With nothing selected, the dialog stays open.
        If strSelectedDrive = "" Then Exit Sub

        drive = New cCDLaufwerk(strSelectedDrive)
        ' A drive that is not ready shows a message and keeps the dialog open, while Drive already
        ' returns that letter.
        If (drive.IsReady = False) Then
            strMessage = Msg_LaufwerkNichtBereit
            BelneNix.Msg_DK.Message(strMessage, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
            Exit Sub
        End If
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
End Class
