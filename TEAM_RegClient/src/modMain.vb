''' <summary>
''' Start des Registrierungsprogramms, wie clsYNP4.StartRegistrierung es aufruft:
''' TEAM_RegClient.exe Produkt Demotage Sprache "Pfad des Hauptprogramms".
''' Nach erfolgreicher Registrierung wird das Hauptprogramm wieder gestartet.
''' </summary>
Module modMain

    <STAThread()> Public Sub Main(ByVal args() As String)
        Dim strProdukt As String = If(args.Length > 0, args(0), "")
        Dim intDemoTage As Integer = 0
        If args.Length > 1 Then Integer.TryParse(args(1), intDemoTage)
        Dim strSprache As String = If(args.Length > 2, args(2), "")
        Dim strProgramm As String = If(args.Length > 3, args(3), "")

        Application.EnableVisualStyles()
        Dim frm As New RegisterForm(strProdukt, intDemoTage, strSprache)
        Application.Run(frm)
        If frm.RegistrierungOk AndAlso System.IO.File.Exists(strProgramm) Then Process.Start(strProgramm)
    End Sub

End Module
