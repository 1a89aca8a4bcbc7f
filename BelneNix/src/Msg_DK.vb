''' <summary>
''' Shared helpers that show a modal frmDialog and return the button the user chose as a
''' DialogResult. Message, Question, Warning and Error differ only in the resource passed as the
''' dialog's first argument and in the default buttons: YesNo for Question and OK for the others,
''' with Button1 as the default button in all four. Each helper builds the dialog, blocks in
''' ShowDialog, stores the result in the function name and then disposes the dialog. This is needed
''' because a form closed after ShowDialog is hidden rather than disposed.
''' </summary>
Public Class Msg_DK

    Public Shared Function Message(ByVal Meldung As String, Optional ByVal Buttons As System.Windows.Forms.MessageBoxButtons = MessageBoxButtons.OK, Optional ByVal DefaultButton As System.Windows.Forms.MessageBoxDefaultButton = MessageBoxDefaultButton.Button1) As System.Windows.Forms.DialogResult
        Dim Dialog As frmDialog
        Dialog = New frmDialog(My.Resources.Info, Meldung, Buttons, DefaultButton)
        Message = Dialog.ShowDialog
        Dialog.Dispose()
    End Function

    Public Shared Function Question(ByVal Frage As String, Optional ByVal Buttons As System.Windows.Forms.MessageBoxButtons = MessageBoxButtons.YesNo, Optional ByVal DefaultButton As System.Windows.Forms.MessageBoxDefaultButton = MessageBoxDefaultButton.Button1) As System.Windows.Forms.DialogResult
        Dim Dialog As frmDialog
        Dialog = New frmDialog(My.Resources.Frage, Frage, Buttons, DefaultButton)
        Question = Dialog.ShowDialog
        Dialog.Dispose()
    End Function

    Public Shared Function Warning(ByVal Warnung As String, Optional ByVal Buttons As System.Windows.Forms.MessageBoxButtons = MessageBoxButtons.OK, Optional ByVal DefaultButton As System.Windows.Forms.MessageBoxDefaultButton = MessageBoxDefaultButton.Button1) As System.Windows.Forms.DialogResult
        Dim Dialog As frmDialog
        Dialog = New frmDialog(My.Resources.Warnung, Warnung, Buttons, DefaultButton)
        Warning = Dialog.ShowDialog
        Dialog.Dispose()
    End Function

    Public Shared Function [Error](ByVal Fehlermeldung As String, Optional ByVal Buttons As System.Windows.Forms.MessageBoxButtons = MessageBoxButtons.OK, Optional ByVal DefaultButton As System.Windows.Forms.MessageBoxDefaultButton = MessageBoxDefaultButton.Button1) As System.Windows.Forms.DialogResult
        Dim Dialog As frmDialog
        Dialog = New frmDialog(My.Resources.Fehler, Fehlermeldung, Buttons, DefaultButton)
        [Error] = Dialog.ShowDialog
        Dialog.Dispose()
    End Function

End Class
