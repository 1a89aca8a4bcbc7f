' Applies the stored language setting, then shows a start dialog, and runs the main form as the
' application's message loop only when that dialog returns OK.
Imports elvelix.vistanaut.Config
Imports BelneNix

Module modMain

    <STAThread()> Public Sub main()
        Dim Sprache As String

        Sprache = clsDaten.Sprache
        DKTools.SetSprache(Sprache, My.Application)
        clsDaten.Sprache = Sprache

        Dim frm As New frmStart
        frm.ShowDialog()
        ' The result is captured before Dispose, while the form is still intact.
        Dim Result As DialogResult = frm.DialogResult
        frm.Dispose()

        If Result = DialogResult.OK Then
            Dim frmHaupt As New frmMain
            Application.Run(frmHaupt)
            frmHaupt.Dispose()
        Else
            'Programm beenden
        End If


    End Sub

End Module
