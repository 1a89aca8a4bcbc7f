Imports BelneNix

' Tests für wPDF über PDFTableDokument (Routen- und Logbuchdruck)
Public Class PdfTests

    <Fact>
    Public Sub PDFTabelle_ZweiSeiten_ZweiPDFSeiten()
        Dim strDatei As String = IO.Path.Combine(IO.Path.GetTempPath(), "vn_pdf_seiten.pdf")
        ' The two columns are filled through indices 0 and 1, and each of the three rows below is
        ' added with AddRow before its cells are written.
        Dim doc As New PDFTableDokument(strDatei, PDFDokument.enumPaperOrientation.hoch, PDFDokument.enumPaperSize.A4, 2, "Logbuch", "Tag")
        doc.Table.ColTitle(0) = "Zeit" : doc.Table.ColTitle(1) = "Ereignis"
        doc.Table.ColWidth(0) = 30 : doc.Table.ColWidth(1) = 100
        For i As Integer = 0 To 2
            doc.Table.AddRow()
            doc.Table.ItemValue(i, 0) = "1" & i & ":00" : doc.Table.ItemValue(i, 1) = "Eintrag " & i
        Next
        ' The first block is printed with False and the second, after NewPage, with True; the file
        ' is read only after that second call.
        Assert.True(doc.Print(False))
        Assert.True(doc.NewPage())
        Assert.True(doc.Print(True))
        Dim strPDF As String = IO.File.ReadAllText(strDatei)
        Assert.StartsWith("%PDF", strPDF)
        ' The negative lookahead keeps "/Type /Pages" from being counted, so only page objects
        ' match; the one NewPage gives two.
        Assert.Equal(2, Text.RegularExpressions.Regex.Matches(strPDF, "/Type /Page\b(?!s)").Count)
    End Sub

End Class
