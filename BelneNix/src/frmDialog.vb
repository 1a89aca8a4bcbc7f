Option Explicit On
Imports System.Math
Imports System.Drawing
Imports System.Windows.Forms


''' <summary>
''' Themed message dialog. Layout needs a Graphics to measure the text, so sizing, button setup and
''' focus happen on the first paint of picMeldung, not in the constructor.
''' </summary>
Public Class frmDialog

    Private Const ZeichenMinWidth = 200
    Private Const ZeichenMaxWidth = 2000
    Private Const ButtonDistance As Integer = 8
    Private Const ButtonOffset As Integer = 0
    Private Const FormHeightStandard As Integer = 70

    Private _Meldung As String
    Private _Buttons As MessageBoxButtons
    Private _DefaultButton As MessageBoxDefaultButton
    ''' <summary>
    ''' Set once by ResizeForm. Later paints skip the setup and only draw the text.
    ''' </summary>
    Private blnResize As Boolean

    ''' <summary>
    ''' Meldung must not be Nothing, because ResizeForm calls Split on it. The form stays hidden
    ''' until the first paint of picMeldung has run the setup.
    ''' </summary>
    Public Sub New(ByVal bmp As Bitmap, _
               ByVal Meldung As String, _
               Optional ByVal Buttons As MessageBoxButtons = MessageBoxButtons.OK, _
               Optional ByVal DefaultButton As MessageBoxDefaultButton = MessageBoxDefaultButton.Button1)

        InitializeComponent()

        'Kein Eintrag in der Taskleiste
        Me.ShowInTaskbar = False

        'Kein Steuermenü
        Me.ControlBox = False

        _Meldung = Meldung
        _Buttons = Buttons
        _DefaultButton = DefaultButton

        'Sonderfall Kein Parent Form mit StartPosition.CenterParent 
        If Me.Parent Is Nothing Then
            Me.StartPosition = FormStartPosition.CenterScreen
        Else
            Me.StartPosition = FormStartPosition.CenterParent
        End If

        'Übergebenes Bild einsetzen
        picIcon.Image = bmp
        Me.Hide()

    End Sub

    ''' <summary>
    ''' Centres the buttons on the form width. Me.Width / 2 is a Double and is rounded when assigned
    ''' to Left. Example with Width 600, button 136, distance 8: two buttons give 300 - 136 - 4 =
    ''' 160 and 304, so the gap is centred on 300. Three buttons give 88, 232 and 376, so Button2 is
    ''' centred on 300. One button gives (600 - 136) / 2 = 232.
    ''' </summary>
    Private Sub SetButtonPos()

        'Knöpfe entsprechend der Buttons-Enumeration positionieren
        Select Case _Buttons
            Case MessageBoxButtons.OKCancel, MessageBoxButtons.YesNo, MessageBoxButtons.RetryCancel

                'Die Knöpfe befinden sich in der Mitte des Formulars  
                'Knopf1     Knopf2
                '<--1,5B-->  <--1B-->
                'daher wird die Breite geteilt durch 2 und dann 1 B und der halbe Abstand abgezogen.

                'Knopf 1
                Button1.Left = ((Me.Width / 2) - Button1.Width - (ButtonDistance / 2)) - ButtonOffset

                'Knopf 2
                Button2.Left = Button1.Left + Button1.Width + ButtonDistance - ButtonOffset

                'Sichtbar setzen
                Button1.Visible = True
                Button2.Visible = True
            Case MessageBoxButtons.AbortRetryIgnore, MessageBoxButtons.YesNoCancel

                'Die Knöpfe befinden sich in der Mitte des Formulars  
                'Knopf1      Knopf2   Knopf3
                '<--3B-->   <--1B-->  <--1B-->
                'daher wird die Breite geteilt durch 2 und dann 1,5 B abgezogen;B=Buttonbreite.

                'Knopf 1
                Button1.Left = ((Me.Width / 2) - (Button1.Width * 1.5) - (ButtonDistance)) - ButtonOffset

                'Knopf 2
                Button2.Left = Button1.Left + Button1.Width + ButtonDistance - ButtonOffset

                'Knopf 3
                Button3.Left = Button2.Left + Button2.Width + ButtonDistance - ButtonOffset

                'Sichtbar setzen
                Button1.Visible = True
                Button2.Visible = True
                Button3.Visible = True
            Case Else

                'Knopf 1 sichtbar und EditText Breite
                Button1.Left = ((Me.Width - Button1.Width) / 2) - ButtonOffset

                'Sichtbar setzen
                Button1.Visible = True
        End Select

    End Sub

    ''' <summary>
    ''' A DialogResult on a button closes the modal form with that result. CancelButton maps Esc,
    ''' but AbortRetryIgnore and YesNo set none. AcceptButton (Enter) is only set when there is a
    ''' single button.
    ''' </summary>
    Private Sub SetButtonsProperty()

        'Text setzen entsprechend des Buttons-Enumeration
        'Dialogergebnisse zuordnen, diese kann der Designer leider gar nicht

        Select Case _Buttons
            Case MessageBoxButtons.OKCancel

                Button1.Text = My.Resources.Button_OK_Text
                Button1.DialogResult = DialogResult.OK

                Button2.Text = My.Resources.Button_Cancel_Text
                Button2.DialogResult = DialogResult.Cancel

                Me.CancelButton = Button2
            Case MessageBoxButtons.RetryCancel

                Button1.Text = My.Resources.Button_Retry_Text
                Button1.DialogResult = DialogResult.Retry

                Button2.Text = My.Resources.Button_Cancel_Text
                Button2.DialogResult = DialogResult.Cancel

                Me.CancelButton = Button2
            Case MessageBoxButtons.AbortRetryIgnore

                Button1.Text = My.Resources.Button_Abort_Text
                Button1.DialogResult = DialogResult.Abort

                Button2.Text = My.Resources.Button_Retry_Text
                Button2.DialogResult = DialogResult.Retry

                Button3.Text = My.Resources.Button_Ignore_Text
                Button3.DialogResult = DialogResult.Ignore

            Case MessageBoxButtons.YesNo

                Button1.Text = My.Resources.Button_Yes_Text
                Button1.DialogResult = DialogResult.Yes

                Button2.Text = My.Resources.Button_No_Text
                Button2.DialogResult = DialogResult.No

            Case MessageBoxButtons.YesNoCancel

                Button1.Text = My.Resources.Button_Yes_Text
                Button1.DialogResult = DialogResult.Yes

                Button2.Text = My.Resources.Button_No_Text
                Button2.DialogResult = DialogResult.No

                Button3.Text = My.Resources.Button_Cancel_Text
                Button3.DialogResult = DialogResult.Cancel

                Me.CancelButton = Button3

            Case Else
                Button1.Text = My.Resources.Button_OK_Text
                Button1.DialogResult = DialogResult.OK
                Me.AcceptButton = Button1
        End Select

    End Sub

    ''' <summary>
    ''' Button.Visible is only True when the form itself is visible, so this must run after
    ''' Me.Show(). A DefaultButton pointing at a hidden button leaves focus unchanged.
    ''' </summary>
    Private Sub SetFocus()

        'Focus zuordnen
        Select Case _DefaultButton
            Case MessageBoxDefaultButton.Button1
                'Prüfen ob Button 1 sichtbar ist
                If Button1.Visible Then
                    'Focus setzen
                    Button1.Focus()
                End If
            Case MessageBoxDefaultButton.Button2
                'Prüfen ob Button 2 sichtbar ist
                If Button2.Visible Then
                    Button2.Focus()
                End If
            Case MessageBoxDefaultButton.Button3
                'Prüfen ob Button 3 sichtbar ist
                If Button3.Visible Then
                    Button3.Focus()
                End If
        End Select

    End Sub

    ''' <summary>
    ''' picMeldung is anchored on all four sides, so it grows with the form. The new height is
    ''' everything outside picMeldung, plus one line height plus 1, plus the measured height of each
    ''' line. For example, Height 126, FontHeight 19 and picMeldung 46 give 100, and two one-line
    ''' entries of 19 give 138. Lines are split on Chr(13), a CR LF pair counting as one break.
    ''' MeasureString wraps each line at MaximumSize.Width, so long lines add several line heights.
    ''' </summary>
    Private Sub ResizeForm(ByVal g As System.Drawing.Graphics)

        Dim intZeile As Integer
        Dim sizText As SizeF
        Dim newWidth As Integer
        Dim newHeight As Integer
        Dim BoxSize As SizeF
        Dim TextZeilen() As String

        'Vorbereitung 
        BoxSize = New SizeF With {.Width = MaximumSize.Width, .Height = 768}

        'Zeilen ermitteln
        TextZeilen = _Meldung.Replace(vbCrLf, vbCr).Split(Chr(13))

        'Höhe ermitteln dabei FontHeight und vom Bild abschneiden
        newHeight = Me.Height + Me.FontHeight + 1 - picMeldung.Height

        'Alle Zeichen vorhanden
        'Für die Zeilen berechnen
        For intZeile = 0 To TextZeilen.GetUpperBound(0)

            'Gruppe eine Zeile
            sizText = g.MeasureString(TextZeilen(intZeile), Me.Font, BoxSize)

            'Höhe hochrechnen
            newHeight += CType(sizText.Height, Integer)
        Next

        'Allgemeine Höhe runden
        If newHeight > MaximumSize.Height Then
            ' The result is clamped to MinimumSize and MaximumSize, 126 to 500 here.
            Me.Height = MaximumSize.Height
        ElseIf newHeight < MinimumSize.Height Then
            Me.Height = MinimumSize.Height
        Else
            Me.Height = newHeight
        End If

        'Prüfen ob Bild genügend Platz hat
        'Sonst anpassen
        If newHeight <= Me.FontHeight + 1 Then
            'Zu klein anpassen
            picMeldung.Height -= CType((Me.FontHeight / 2), Integer)
            picMeldung.Top += CType((Me.FontHeight / 2), Integer)
        End If

        blnResize = True

    End Sub

    Private Sub picMeldung_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles picMeldung.Paint

        If Not blnResize Then
            ' The order matters: height first, then positions, then texts and results, then Show,
            ' and focus last because it depends on visibility.
            ResizeForm(e.Graphics)
            SetButtonPos()
            SetButtonsProperty()
            Me.Show()
            SetFocus()
        End If

        'Hintergrundtext zeichnen zentriert links
        Dim ForeBrush As New SolidBrush(DKConst.ForeColorLabel)
        ' LineLimit draws only whole lines. A line that would be cut off at the bottom is left
        ' out.
        Using sf As New StringFormat(StringFormatFlags.LineLimit)

            'Textausrichtung  gemäß dem Alignment des Textes
            e.Graphics.DrawString(_Meldung, My.Settings.FontLabel, ForeBrush, Me.picMeldung.ClientRectangle, sf)

        End Using
        ' The brush is created on every paint and released here, outside the Using block.
        ForeBrush.Dispose()

    End Sub

End Class
