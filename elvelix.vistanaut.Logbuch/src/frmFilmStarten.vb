' Lets the user pick a day, loads that day's recording intervals from the shared clsLogBuch and
' draws them as bars across a panel that stands for the full 24 hours. GetFilm fills audtToern and
' blnToernExists, which the paint handler reads, so it runs whenever the date changes and ends by
' invalidating the panel. OK is enabled only when intervals exist, and StartDatum hands the chosen
' day back.
Option Explicit On

Public Class frmFilmStarten
    ' Variablen '
    Private datStart As Date = Date.Today
    Private datTimstamp_Min As Date
    Private datTimstamp_Max As Date
    Private audtToern() As clsLogBuch.structToern
    Private blnToernExists As Boolean = False

    Private oLog As clsLogBuch


    Public Sub New(ByVal oLogInit As clsLogBuch, ByVal datStartInit As Date)

        InitializeComponent()

        ' oLog is assigned before the date is set and GetFilm runs, because GetFilm reads it.
        oLog = oLogInit
        datStart = datStartInit

        DateEdit_Datum.Value = datStart
        GetFilm()

    End Sub

    Public ReadOnly Property StartDatum() As Date
        Get
            StartDatum = datStart
        End Get
    End Property

    Private Sub DateEdit_Datum_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DateEdit_Datum.TextChanged
        ' -- Use internal check --- '
        DateEdit_Datum.ValidateText()


    End Sub

    Private Sub GetFilm()
        ' A Nothing result means the day has no recordings; it drives the OK button, the label and
        ' whether any bars are drawn.
        audtToern = oLog.Aufzeichnung_Zeiten(datStart)
        blnToernExists = Not (audtToern Is Nothing)
        btnOK.Enabled = blnToernExists
        lblNoFilm.Visible = Not blnToernExists
        panFilm.Invalidate()
    End Sub

    Private Sub DateEdit_Datum_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DateEdit_Datum.ValueChanged
        ' Errors while reading the value or loading recordings are not shown; the chosen day is then treated as having no recordings.
        Try
            datStart = DateEdit_Datum.Value
            GetFilm()
        Catch ex As Exception
            audtToern = Nothing
            blnToernExists = False
            btnOK.Enabled = False
            lblNoFilm.Visible = True
            panFilm.Invalidate()
        End Try
    End Sub

    Private Sub panFilm_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles panFilm.Paint
        If Not blnToernExists Then Exit Sub
        Dim g As Drawing.Graphics = e.Graphics
        Dim bru As New SolidBrush(Color.ForestGreen)
        Dim lngSekStart, lngSekEnde As Long
        Dim pen As Pen
        Dim rctBar As New Rectangle
        Dim posStart, posEnde As Integer
        With panFilm
            For i As Integer = 0 To audtToern.GetUpperBound(0)
                ' Ticks are 100 ns, so dividing by 10^7 gives seconds since the start of datStart's
                ' day; 06:00 gives 21600.
                lngSekStart = CType((audtToern(i).datStartLokal.Ticks - datStart.Date.Ticks) / (10 ^ 7), Long)
                lngSekEnde = CType((audtToern(i).datEndeLokal.Ticks - datStart.Date.Ticks) / (10 ^ 7), Long)
                ' Seconds are scaled to pixels over a whole day: 21600 s on a 480-pixel panel
                ' gives 21600*480/86400 = 120.
                posStart = CType(lngSekStart * panFilm.Width / 86400.0, Integer)
                posEnde = CType(lngSekEnde * panFilm.Width / 86400.0, Integer)
                ' A zero-length interval still gets a one-pixel bar so it remains visible.
                If posStart = posEnde Then posEnde += 1
                rctBar = New Rectangle(posStart, 0, posEnde - posStart, .Height)
                g.FillRectangle(bru, rctBar)

            Next

            ' Frame zeichnen '
            rctBar = New Rectangle(.BorderWidth - 1, .BorderWidth - 1, .Width - .BorderWidth, .Height - .BorderWidth)
            ' The frame is drawn after the bars so it sits on top of them.
            pen = New Pen(.BorderColor, .BorderWidth)
            g.DrawRectangle(pen, rctBar)

        End With


        bru.Dispose()
        pen.Dispose()

    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' Setting DialogResult closes the modal form; the caller then reads StartDatum.
        DialogResult = Windows.Forms.DialogResult.OK
    End Sub
End Class
