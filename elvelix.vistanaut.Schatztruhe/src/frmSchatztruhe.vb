''' <summary>
''' Shows one reference picture in a fixed-size dialog. The picture is chosen by the page type and,
''' for weather stations and weather maps, by the catalogue number passed to the constructor. The
''' constructor picks the image, sets up the optional toggle button and then sizes the form around
''' the picture box. The page type is kept in udtTyp, and btnVorZurueck_Click uses it to switch
''' between two images on the same page. The state of that switch is held in the button itself, not
''' in a field.
''' </summary>
Public Class frmSchatztruhe
    Public Enum enumSchatztruhe
        enTrennGebiete = 0
        enWarnGebiete = 1
        enWetterkarte = 2
        enWetterStation = 3
        enFischerei = 4
        enWindtabelle = 5
        enSeegang = 6
        enFraggen = 7
        enHafenPicto = 8
        enMenuPicto = 9
        enCopy = 10
        enWetterLegende = 11
        ' Namen, unter denen das Hauptprogramm (frmSchatztruhe) die Seiten aufruft
        frmVTGebiete = enTrennGebiete
        frmWarn = enWarnGebiete
        frmNetz = enFischerei
        frmWettersender = enWetterStation
        frmWetterKarte = enWetterkarte
        frmWind = enWindtabelle
        frmSeegang = enSeegang
        frmFlaggen = enFraggen
        frmWetterLegende = enWetterLegende
        frmHafenhandbuch = enHafenPicto
        frmCopyRight = enCopy
    End Enum
    ''' <summary>
    ''' The page type chosen at construction; the click handler needs it to know which image pair to
    ''' swap.
    ''' </summary>
    Private udtTyp As enumSchatztruhe
    ''' <summary>
    ''' Set to False when the catalogue number has no picture, after the message has already been
    ''' shown, so the caller can skip displaying an empty dialog.
    ''' </summary>
    Public blnOK As Boolean = True

    ''' <summary>
    ''' strKatalog is only used in the message text; intKatalogNR matters only for weather stations
    ''' and weather maps, where it must be 1 or 2.
    ''' </summary>
    Public Sub New(ByVal udtTypInit As enumSchatztruhe, intKatalogNR As Integer, strKatalog As String)
        MyBase.New()
        InitializeComponent()
        udtTyp = udtTypInit
        Select Case udtTyp
            Case enumSchatztruhe.enTrennGebiete
                pb.Image = My.Resources.TRENNUNG
            Case enumSchatztruhe.enWarnGebiete
                pb.Image = My.Resources.WARN1
                ' The toggle button's arrow type doubles as the flag for which warning image is
                ' showing.
                btnVorZurueck.Typ = BelneNix.StandardButton_dk.enumButtonTyp.enLeft
                btnVorZurueck.Text = ""
                btnVorZurueck.Visible = True
            Case enumSchatztruhe.enFischerei
                pb.Image = My.Resources.FISCH
            Case enumSchatztruhe.enWindtabelle
                pb.Image = My.Resources.WIND
            Case enumSchatztruhe.enSeegang
                pb.Image = My.Resources.SEEGANG
            Case enumSchatztruhe.enFraggen
                pb.Image = My.Resources.FLAGGENA
            Case enumSchatztruhe.enMenuPicto

            Case enumSchatztruhe.enHafenPicto
                pb.Image = My.Resources.PICHAFEN
            Case enumSchatztruhe.enWetterStation
                ' Only catalogue 1 gets the day-half toggle; catalogue 2 shows a single image with
                ' the button left as designed.
                Select Case intKatalogNR
                    Case 1
                        pb.Image = My.Resources.SENDER
                        btnVorZurueck.Typ = BelneNix.StandardButton_dk.enumButtonTyp.enHome
                        btnVorZurueck.StandardWidth = False
                        btnVorZurueck.Width = 126
                        btnVorZurueck.Text = "11:00 - 24:00"
                        btnVorZurueck.Visible = True
                    Case 2
                        pb.Image = My.Resources.IJ_SEND
                    Case Else
                        ' Replaces %i in the resource text with the catalogue name.
                        BelneNix.Msg_DK.Message(My.Resources.KeineInfo.Replace("%i", strKatalog), MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
                        blnOK = False
                End Select

            Case enumSchatztruhe.enWetterkarte
                Select Case intKatalogNR
                    Case 1
                        pb.Image = My.Resources.WETTER
                    Case 2
                        pb.Image = My.Resources.IJ_WETT1
                    Case Else
                        BelneNix.Msg_DK.Message(My.Resources.KeineInfo.Replace("%i", strKatalog), MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
                        blnOK = False

                End Select
            Case enumSchatztruhe.enCopy
                pb.Image = My.Resources.Copy
                lblVersion.Text = clsSchatztruhe.Versionsnummer
                lblVersion.Visible = True
            Case enumSchatztruhe.enWetterLegende
                pb.Image = My.Resources.WetterLegende
        End Select
        ' Gives equal margins left and right: for example, with pb.Left 12 and pb.Width 600, the
        ' form is 624 wide.
        Me.Width = pb.Width + pb.Left * 2
        ' Leaves 100 pixels below the picture for the buttons and the window border.
        Me.Height = pb.Height + pb.Top + 100

    End Sub

    Private Sub btnVorZurueck_Click(sender As Object, e As EventArgs) Handles btnVorZurueck.Click
        Select Case udtTyp
            Case enumSchatztruhe.enWarnGebiete
                ' Each click flips between WARN1 (left arrow) and WARN2 (right arrow).
                If btnVorZurueck.Typ = BelneNix.StandardButton_dk.enumButtonTyp.enLeft Then
                    pb.Image = My.Resources.WARN2
                    btnVorZurueck.Typ = BelneNix.StandardButton_dk.enumButtonTyp.enRight
                Else
                    pb.Image = My.Resources.WARN1
                    btnVorZurueck.Typ = BelneNix.StandardButton_dk.enumButtonTyp.enLeft
                End If
            Case enumSchatztruhe.enWetterStation
                ' This compares against the exact text set in the constructor, so changing one
                ' string without the other breaks the toggle.
                If btnVorZurueck.Text = "11:00 - 24:00" Then
                    btnVorZurueck.Text = "00:00 - 11:00"
                    pb.Image = My.Resources.SENDER2
                Else
                    btnVorZurueck.Text = "11:00 - 24:00"
                    pb.Image = My.Resources.SENDER
                End If

        End Select
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        ' Setting DialogResult closes a form shown with ShowDialog and returns Cancel to the
        ' caller.
        DialogResult = DialogResult.Cancel
    End Sub
End Class
