Imports System.Windows.Forms
Imports BelneNix

' Tests für BelneNix (Dialog, Grid, Diagramm, Layout, PDF) und Layouts
Public Class BelneNixTests

    ''' <summary>
    ''' Question does not return until its dialog closes, so the click comes from a Windows Forms
    ''' timer, whose Tick runs on the UI thread while the dialog's message loop runs. Every 50 ms it
    ''' looks through all open forms for a visible Button2 captioned "Nein". The timer is stopped
    ''' before the click so that no later tick clicks again.
    ''' </summary>
    <Fact>
    Public Sub MsgQuestion_LiefertGedrueckteTaste()
        ' Sobald der Dialog gezeichnet ist, wird "Nein" geklickt wie vom Benutzer
        Dim t As New Timer With {.Interval = 50}
        AddHandler t.Tick, Sub()
                               For Each f As Form In Application.OpenForms
                                   Dim btn As Control() = f.Controls.Find("Button2", True)
                                   If btn.Length = 1 AndAlso btn(0).Visible AndAlso btn(0).Text = "Nein" Then t.Stop() : CType(btn(0), Button).PerformClick() : Exit For
                               Next
                           End Sub
        t.Start()
        Assert.Equal(DialogResult.No, Msg_DK.Question("Route löschen?"))
    End Sub

    <Fact>
    Public Sub MsgMessage_ZeilenMitCrLf_HoeheWieEinfacheUmbrueche()
        ' Gemessen wird die Höhe des fertig aufgebauten Dialogs, dann wird er geschlossen
        Dim Hoehe = Function(strMeldung As String) As Integer
                        Dim intHoehe As Integer
                        Dim t As New Timer With {.Interval = 50}
                        AddHandler t.Tick, Sub()
                                               For Each f As Form In Application.OpenForms
                                                   Dim btn As Control() = f.Controls.Find("Button1", True)
                                                   If btn.Length = 1 AndAlso btn(0).Visible Then t.Stop() : intHoehe = f.Height : f.Close() : Exit For
                                               Next
                                           End Sub
                        t.Start()
                        Msg_DK.Message(strMeldung)
                        Return intHoehe
                    End Function
        Assert.Equal(Hoehe("Route 1" & vbCr & "Route 2" & vbCr & "Route 3"), Hoehe("Route 1" & vbCrLf & "Route 2" & vbCrLf & "Route 3"))
    End Sub

    <Fact>
    Public Sub GridDK_HaeltDatenUndCheckzellen()
        Using grd As New Grid_DK
            With grd
                .Rows.Fixed = 1 : .Cols.Fixed = 0 : .Cols.Count = 3 : .Rows.Count = 1
                ' The first row is fixed and takes the column captions, which is why Item(0, 0)
                ' reads "Name". Column 2 is typed Boolean, so its cells are check cells.
                .Cols(2).DataType = GetType(Boolean)
                .Cols(0).Caption = "Name"
                .Rows.Count = 3
                .SetData(1, 0, "Alpha") : .Item(2, 0) = "Beta"
                ' Checks are tested both ways: the text "True" set through SetData reads back as
                ' checked, and SetCellCheck with the converted False reads back as unchecked.
                .SetData(2, 2, "True")
                .SetCellCheck(1, 2, DKTools.Boolean2GridCellChecked(False))
                Assert.Equal("Name", .Item(0, 0))
                Assert.True(DKTools.GridCellChecked2Boolean(.GetCellCheck(2, 2)))
                Assert.False(DKTools.GridCellChecked2Boolean(.GetCellCheck(1, 2)))
                ' Row 2 holds "Beta", so searching "be" from row 1 in column 0 finds it with all
                ' flags False. With only the fifth flag True, the same search gives -1.
                Assert.Equal(2, .FindRow("be", 1, 0, False, False, False))
                Assert.Equal(-1, .FindRow("be", 1, 0, False, True, False))
                .SetEditCol(1)
                ' After SetEditCol(1), the cells of column 1 carry the edit back colour, checked
                ' here on a single-cell range in row 2.
                Assert.Equal(DKConst.BackColorEdit, .GetCellRange(2, 1, 2, 1).StyleNew.BackColor)
            End With
        End Using
    End Sub

    <Fact>
    Public Sub ButtonDK_AlwaysDisabledBleibtGesperrt()
        ' Funktion nicht in dieser Ausgabe: auch Enabled = True gibt den Knopf nicht frei
        Using btn As New ButtonMenu_DK With {.AlwaysDisabled = True}
            btn.Enabled = True
            Assert.False(btn.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub PanelMenuMove_IgnoreZoomAnUndAus_BehaeltGrundbreite()
        ' Breite 146 bei Zoom 1: IgnoreZoom an und wieder aus bringt die Tafel auf Zoom 1
        Using pan As New PanelMenuMove_DK
            pan.Zoom = 2
            pan.IgnoreZoom = True
            pan.IgnoreZoom = False
            Assert.Equal(146, pan.Width)
        End Using
    End Sub

    ''' <summary>
    ''' OnPaint is protected, so this subclass calls it with a Graphics on a bitmap of the control's
    ''' size. The control is drawn without being shown, and pixels it leaves untouched stay fully
    ''' transparent.
    ''' </summary>
    Private Class Diagramm
        Inherits ucDiagrammNet_DK
        Public Function Malen() As Bitmap
            Dim bmp As New Bitmap(Width, Height)
            Using g As Graphics = Graphics.FromImage(bmp)
                OnPaint(New PaintEventArgs(g, ClientRectangle))
            End Using
            Return bmp
        End Function
    End Class

    <Fact>
    Public Sub Diagramm_ZeichnetKurve()
        ' Axes are off so that the count sees the curve. Only pixels exactly equal to pure red
        ' count, which leaves out blended edge pixels. A 3 pixel pen across the 300 by 200 area
        ' still leaves well over 100.
        Using d As New Diagramm With {.Size = New Size(300, 200), .AxisVisible = False}
            d.AddKurve("K", {0.0, 5, 10}, {0.0, 8, 10})
            d.FormatKurve("K", New Pen(Color.Red, 3))
            d.AutoSetXRange() : d.AutoSetYRange()
            Dim bmp As Bitmap = d.Malen()
            Dim n As Integer
            For x As Integer = 0 To bmp.Width - 1
                For y As Integer = 0 To bmp.Height - 1
                    If bmp.GetPixel(x, y).ToArgb = Color.Red.ToArgb Then n += 1
                Next
            Next
            Assert.True(n > 100, "rote Pixel: " & n)
        End Using
        ' Logarithmische Y-Achse von 100 bis 1000: Gitterlinie bei 1000 (Zeile (3,1 - 3) / 1,2 * 200 = 17)
        ' und der Titel im Rand darüber
        Using d As New Diagramm With {.Size = New Size(300, 200), .ScalYLogarithm = True}
            d.AddKurve("K", {1.0, 5, 10}, {100.0, 500, 1000})
            d.AutoSetXRange() : d.AutoSetYRange()
            ' The picture without a title is kept to compare against the one with it.
            Dim bmpOhneTitel As Bitmap = d.Malen()
            d.Beschriftung = "Polare"
            Dim bmp As Bitmap = d.Malen()
            ' Rows 14 to 20, around the expected row 17, are searched for one where more than 150
            ' of the 300 pixels were painted, which a grid line across the plot gives.
            Assert.True(Enumerable.Range(14, 7).Any(Function(y) Enumerable.Range(0, 300).Count(Function(x) bmp.GetPixel(x, y).A > 0) > 150))
            ' Rows 0 to 12, above that grid line, must differ between the two pictures, which
            ' shows the title drawn in the top margin.
            Assert.True(Enumerable.Range(0, 13).Any(Function(y) Enumerable.Range(0, 300).Any(Function(x) bmp.GetPixel(x, y) <> bmpOhneTitel.GetPixel(x, y))))
        End Using
    End Sub

    <Fact>
    Public Sub Diagramm_SkalaSetzen_MeldetAblehnung()
        ' Feiner Intervall größer als der grobe: abgelehnt mit -1
        Using d As New Diagramm With {.Size = New Size(300, 200)}
            d.SetXRange(0, 100)
            Assert.Equal(-1, d.SetXScale(10, 20))
            d.SetYRange(0, 100)
            Assert.Equal(-1, d.SetYScale(10, 20))
        End Using
    End Sub

    <Fact>
    Public Sub LayoutWechsel_AendertFarbenUndNachtsicht()
        ' DKConst is shared by every test, so the test ends with layout 0 active and night mode
        ' off again. Night mode must move BackColorForm away from the layout 0 value.
        Layouts.clsLayout.SetLayout(1)
        Assert.Equal(Color.FromArgb(205, 212, 204), DKConst.BackColorForm)
        Layouts.clsLayout.SetLayout(0)
        Assert.Equal(Color.FromArgb(184, 185, 192), DKConst.BackColorForm)
        DKConst.NachtsichtModus = True
        Assert.NotEqual(Color.FromArgb(184, 185, 192), DKConst.BackColorForm)
        DKConst.NachtsichtModus = False
    End Sub

    <Fact>
    Public Sub PDFTabelle_SchreibtDatei()
        ' The file keeps a fixed name in the temp folder and is overwritten on each run.
        Dim strDatei As String = IO.Path.Combine(IO.Path.GetTempPath, "bn_route.pdf")
        Dim doc As New PDFTableDokument(strDatei, PDFDokument.enumPaperOrientation.Landscape, PDFDokument.enumPaperSize.A4, 2, "Route", "Test")
        doc.Table.ColTitle(0) = "Nr" : doc.Table.ColTitle(1) = "Name"
        doc.Table.ColWidth(0) = 20 : doc.Table.ColWidth(1) = 60
        For i As Integer = 0 To 59
            doc.Table.AddRow()
            doc.Table.ItemValue(i, 0) = CStr(i) : doc.Table.ItemValue(i, 1) = "WP " & i
        Next
        Assert.True(doc.Print(True))
        ' 60 Zeilen passen nicht auf eine Querseite: der Seitenumbruch gibt eine zweite Seite
        Dim strPDF As String = IO.File.ReadAllText(strDatei)
        Assert.StartsWith("%PDF", strPDF)
        ' /Count is the page count of the PDF page tree, so this shows exactly two pages.
        Assert.True(strPDF.Contains("/Count 2"))
    End Sub

    <Fact>
    Public Sub PDFTabelle_ZweiterDruckAmSeitenende_NeueSeite()
        ' 39 Zeilen füllen die Querseite bis knapp an den unteren Rand: die zweite
        ' Tabelle mit Titelzeile muss auf einer neuen Seite beginnen, nicht in der Fußzeile
        Dim strDatei As String = IO.Path.Combine(IO.Path.GetTempPath, "bn_logbuch.pdf")
        Dim doc As New PDFTableDokument(strDatei, PDFDokument.enumPaperOrientation.Landscape, PDFDokument.enumPaperSize.A4, 2, "Logbuch", "Test")
        ' Each pass starts a new two-column table with NewTable, so row indexes start at 0 again.
        ' Print gets True only for the last table, after which the file is read.
        For Each intZeilen As Integer In {39, 1}
            doc.NewTable(2)
            doc.Table.ColTitle(0) = "Zeit" : doc.Table.ColTitle(1) = "Ereignis"
            doc.Table.ColWidth(0) = 30 : doc.Table.ColWidth(1) = 100
            For i As Integer = 0 To intZeilen - 1
                doc.Table.AddRow()
                doc.Table.ItemValue(i, 0) = CStr(i) : doc.Table.ItemValue(i, 1) = "Eintrag " & i
            Next
            Assert.True(doc.Print(intZeilen = 1))
        Next
        Assert.True(IO.File.ReadAllText(strDatei).Contains("/Count 2"))
    End Sub

End Class
