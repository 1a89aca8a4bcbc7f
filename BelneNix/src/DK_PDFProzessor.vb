' Writes PDF reports through one shared wPDF PDFControl: PDFEngine creates and licenses it on
' first use, and every PDFDokument borrows that same instance. PDFDokument fixes the page size in
' millimetres at construction, opens the file on the first NewPage and draws a standard header and
' footer on each page. Its millimetre conversions depend on the canvas resolution that NewPage
' reads. PDFTableDokument adds an in-memory string table that Print lays out row by row, breaking
' pages and repeating column titles. It keeps the vertical position between Print calls so several
' tables can follow one another in one file.
Imports System.Drawing
Imports System.Windows.Forms
Imports TeamKernel.TeamTools
Imports wPDF


''' <summary>
''' Holds one process-wide PDFControl; PDFCtl returns Nothing until setInstance has run.
''' </summary>
Public Class PDFEngine
  Private Const cstrPDFLicenseName As String = "YOUR_LICENSE_NAME"
  Private Const cstrPDFLicenseKey As String = "YOUR_LICENSE_KEY"
  Private Const cintPDFLicenseNumber As UInteger = 0UI

  Private Shared oPDFControl As PDFControl

  ''' <summary>
  ''' Creates and licenses the control only on the first call; later calls keep the existing
  ''' instance.
  ''' </summary>
  Public Shared Sub setInstance()
    If oPDFControl Is Nothing Then
      oPDFControl = New PDFControl()
      Dim blnResult As Boolean = oPDFControl.SetLicense(PDFEngine.cstrPDFLicenseName, PDFEngine.cstrPDFLicenseKey, PDFEngine.cintPDFLicenseNumber)
    End If
  End Sub

  Public Shared ReadOnly Property PDFCtl() As PDFControl
    Get
      Return oPDFControl
    End Get
  End Property

End Class

''' <summary>
''' Page geometry is kept in whole millimetres; drawing coordinates come from MMtoPT_ on the canvas
''' of the current page.
''' </summary>
Public Class PDFDokument
  Public pdf As PDFControl
  Private strFilename As String = ""
  Private strTitel1 As String = " "
  Private strTitel2 As String = " "
  ''' <summary>
  ''' Landscape is an alias of quer, so both values compare equal.
  ''' </summary>
  Public Enum enumPaperOrientation As Byte
    hoch
    quer
    Landscape = quer
  End Enum
  Public Enum enumPaperSize As Byte
    A4
    A3
  End Enum
  Private enPaperOrientation As enumPaperOrientation = enumPaperOrientation.hoch
  Private enPaperFormat As ePage
  ''' <summary>
  ''' Portrait A4 sides, swapped for quer and scaled for A3 in the constructor; PaperHeight and
  ''' PaperWidth can override them before the next page.
  ''' </summary>
  Private intPaperHeight_mm As Integer = 0
  Private intPaperWidth_mm As Integer = 0
  Private sngPDFFaktorX As Single
  Private sngPDFFaktorY As Single

  ''' <summary>
  ''' True from the first successful BeginDoc until EndDOC or a closing Print; NewPage uses it to
  ''' decide whether to open the file.
  ''' </summary>
  Protected blnDocOpen As Boolean = False
  Private intPageNo As Integer = 0


  ''' <summary>
  ''' Canvas of the current page: Nothing until the first NewPage, then replaced on each page.
  ''' </summary>
  Private grPdf As Graphics = Nothing
  ''' <summary>
  ''' Resolution of that canvas, used by all millimetre conversions; zero until a page exists.
  ''' </summary>
  Private sngDpiX As Single
  Private sngDpiY As Single

  ''' <summary>
  ''' Margins in millimetres, shared by all documents. The header band runs from cintRandKopfzeile
  ''' to cintRandOben minus 3 mm, and the footer sits cintRandFusszeile above the bottom edge.
  ''' </summary>
  Public Shared cintRandOben As Integer = 25
  Public Shared cintRandUnten As Integer = 30
  Public Shared cintRandLinks As Integer = 20
  Public Shared cintRandRechts As Integer = 20
  Public Shared cintRandKopfzeile As Integer = 10
  Public Shared cintRandFusszeile As Integer = 20


  ''' <summary>
  ''' Stores settings and configures the shared control; the file is not touched until NewPage.
  ''' Empty titles become a single space.
  ''' </summary>
  Public Sub New(ByVal strFilename As String, ByVal enPaperOrientation As enumPaperOrientation, ByVal enPaperSize As enumPaperSize, ByVal strTitel1 As String, ByVal strTitel2 As String)
    Call PDFEngine.setInstance()
    pdf = PDFEngine.PDFCtl
    Me.strFilename = strFilename
    Me.strTitel1 = strTitel1
    If Me.strTitel1 = "" Then Me.strTitel1 = " "
    Me.strTitel2 = strTitel2
    If Me.strTitel2 = "" Then Me.strTitel2 = " "
    Me.enPaperOrientation = enPaperOrientation
    If enPaperOrientation = enumPaperOrientation.hoch Then
      intPaperWidth_mm = 210
      intPaperHeight_mm = 297
    Else
      intPaperWidth_mm = 297
      intPaperHeight_mm = 210
    End If
    ' A3 sides are the A4 sides times the square root of 2, rounded on assignment to Integer: 297
    ' becomes 420 and 210 becomes 297.
    Select Case enPaperSize
      Case enumPaperSize.A3
        enPaperFormat = ePage.DinA3
        intPaperWidth_mm = intPaperWidth_mm * Math.Sqrt(2)
        intPaperHeight_mm = intPaperHeight_mm * Math.Sqrt(2)
      Case Else
        enPaperFormat = ePage.DinA4
    End Select
    ' These settings are made on the shared control, so they apply to every document that uses it.
    pdf.FontMode = eFontMode.DontUseTTF
    pdf.Encoding = eEncoding.ASCII85
    pdf.InfoAuthor = "Jalsatra"
    pdf.InfoDate = Now.ToString("dd.MM.yyyy")
  End Sub

  ''' <summary>
  ''' Unlike the constructor, the setters store empty strings unchanged; the new title shows in the
  ''' headers of pages started afterwards.
  ''' </summary>
  Public WriteOnly Property Titel1() As String
    Set(ByVal value As String)
      strTitel1 = value
    End Set
  End Property
  Public WriteOnly Property Titel2() As String
    Set(ByVal value As String)
      strTitel2 = value
    End Set
  End Property

  ''' <summary>
  ''' On the first call it deletes any existing file, warning and returning False if that fails,
  ''' then begins the document and resets page numbering. Every call starts a page, reads the canvas
  ''' resolution and draws the header and footer. Any other exception returns False.
  ''' </summary>
  Public Overridable Function NewPage() As Boolean
    Try
      Dim intPaperHeight As Integer
      Dim intPaperWidth As Integer
      If Not blnDocOpen Then
        If System.IO.File.Exists(strFilename) Then
          Try
            System.IO.File.Delete(strFilename)
          Catch ex As Exception
            Dim strMsg As String = My.Resources.PDF_DateiGesperrt
            strMsg = strMsg.Replace("%1", strFilename)
            Msg_DK.Warning(strMsg, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
            Return False
          End Try
        End If
        pdf.BeginDoc(strFilename)
        blnDocOpen = True
        intPageNo = 0
      End If
      ' StartPage takes 1/72-inch units: A4 portrait gives 210*72/25.4 ≈ 595 by 297*72/25.4 ≈ 842.
      intPaperWidth = intPaperWidth_mm * 72 / 25.4
      intPaperHeight = intPaperHeight_mm * 72 / 25.4
      pdf.StartPage(intPaperWidth, intPaperHeight, False)

      grPdf = pdf.Canvas
      sngDpiX = grPdf.DpiX
      sngDpiY = grPdf.DpiY
      ' Monos Metafile-Canvas meldet 0 dpi: dann gilt die Bildschirmauflösung
      If sngDpiX = 0 Then sngDpiX = 96 : sngDpiY = 96
      ' Counted before the footer is drawn, so the first page shows number 1.
      intPageNo += 1
      Call printKopfzeile()
      Call printFusszeile()
      Return True
    Catch ex As Exception
      Return False
    End Try

  End Function
  Public ReadOnly Property pdfGraphics() As System.Drawing.Graphics
    Get
      Return grPdf
    End Get
  End Property
  ''' <summary>
  ''' Control errors are swallowed and the flag is cleared anyway, so the next NewPage opens a fresh
  ''' file.
  ''' </summary>
  Public Sub EndDOC()
    If Not blnDocOpen Then Exit Sub
    Try
      Me.pdf.EndPage()
      Me.pdf.EndDoc()
    Catch ex As Exception
    End Try
    blnDocOpen = False
  End Sub

  ''' <summary>
  ''' Draws the fixed caption right-aligned at the right margin, Titel1 1 mm below the upper rule,
  ''' Titel2 resting on the lower rule, and both rules.
  ''' </summary>
  Private Sub printKopfzeile()
    Dim fontTitle As New Drawing.Font("Arial", 14, FontStyle.Bold, GraphicsUnit.Point)
    Dim intPosY As Integer
    Dim intPosX As Integer
    Dim sizeFont As SizeF = grPdf.MeasureString("Jalsatra", fontTitle)

    ' With the default margins the band is 25-3-10 = 12 mm high; half of the space the caption
    ' leaves is added below the 10 mm top, which centres it.
    intPosY = (MMtoPT_(cintRandOben - 3 - cintRandKopfzeile) - CInt(sizeFont.Height)) \ 2
    intPosY = MMtoPT_(cintRandKopfzeile) + intPosY
    intPosX = MMtoPT_(intPaperWidth_mm - cintRandRechts) - CInt(sizeFont.Width)
    grPdf.DrawString("Jalsatra", fontTitle, Brushes.DarkBlue, intPosX, intPosY)

    fontTitle.Dispose()
    fontTitle = New Drawing.Font("Arial", 12, FontStyle.Bold, GraphicsUnit.Point)
    ' The height of a sample string serves as the line height that puts the bottom of Titel2 on
    ' the lower rule.
    sizeFont = grPdf.MeasureString("XXXXXXX", fontTitle)
    intPosY = MMtoPT_(cintRandKopfzeile) + MMtoPT_(1)
    intPosX = MMtoPT_(cintRandLinks)
    grPdf.DrawString(strTitel1, fontTitle, Brushes.Black, intPosX, intPosY)

    intPosY = MMtoPT_(cintRandOben - 3) - CInt(sizeFont.Height)
    intPosX = MMtoPT_(cintRandLinks)
    grPdf.DrawString(strTitel2, fontTitle, Brushes.Black, intPosX, intPosY)
    fontTitle.Dispose()

    intPosY = MMtoPT_(cintRandKopfzeile)
    grPdf.DrawLine(Pens.Black, MMtoPT_(cintRandLinks), intPosY, MMtoPT_(intPaperWidth_mm - cintRandRechts), intPosY)
    intPosY = MMtoPT_(cintRandOben) - MMtoPT_(3)
    grPdf.DrawLine(Pens.Black, MMtoPT_(cintRandLinks), intPosY, MMtoPT_(intPaperWidth_mm - cintRandRechts), intPosY)
  End Sub
  ''' <summary>
  ''' Print date at the left margin and page number right-aligned, both at paper height minus
  ''' cintRandFusszeile, with a rule 1 mm above them.
  ''' </summary>
  Private Sub printFusszeile()
    Dim fontTitle As New Drawing.Font("Arial", 10, FontStyle.Bold, GraphicsUnit.Point)
    Dim strPageNumber As String = My.Resources.Seite & " " & intPageNo.ToString
    Dim sizeFont As SizeF
    Dim intPosY As Integer
    Dim intPosX As Integer
    sizeFont = grPdf.MeasureString(strPageNumber, fontTitle)
    intPosY = MMtoPT_(intPaperHeight_mm - cintRandFusszeile)
    intPosX = MMtoPT_(intPaperWidth_mm - cintRandRechts) - CInt(sizeFont.Width)
    grPdf.DrawString(strPageNumber, fontTitle, Brushes.Black, intPosX, intPosY)
    intPosX = MMtoPT_(cintRandLinks)
    strPageNumber = My.Resources.Druckdatum & ": " & Now.ToString("dd.MM.yyyy HH:mm")
    grPdf.DrawString(strPageNumber, fontTitle, Brushes.Black, intPosX, intPosY)
    fontTitle.Dispose()

    intPosY = intPosY - MMtoPT_(1)
    grPdf.DrawLine(Pens.Black, MMtoPT_(cintRandLinks), intPosY, MMtoPT_(intPaperWidth_mm - cintRandRechts), intPosY)
  End Sub
  ''' <summary>
  ''' Uses the canvas DpiX, not the 72-per-inch scale given to StartPage, and yields 0 before
  ''' NewPage has set it; at 96 dpi, 25 mm gives 94.49.
  ''' </summary>
  Public Function MMtoPT(ByVal sngMM As Single) As Single
    Return sngMM * sngDpiX / 25.4
  End Function
  ''' <summary>
  ''' Same conversion rounded to Integer, so 25 mm at 96 dpi gives 94; vertical values also use
  ''' DpiX.
  ''' </summary>
  Public Function MMtoPT_(ByVal sngMM As Single) As Integer
    Return sngMM * sngDpiX / 25.4
  End Function
  Public Function PTtoMM(ByVal sngPT As Single) As Single
    Return sngPT * 25.4 / sngDpiX
  End Function
  ''' <summary>
  ''' Rounds to whole millimetres, so a position stored this way can shift by up to half a
  ''' millimetre.
  ''' </summary>
  Public Function PTtoMM_(ByVal intPT As Integer) As Single
    Return Math.Round(intPT * 25.4 / sngDpiX)
  End Function
  ''' <summary>
  ''' If the file cannot be opened with its associated program, tells the user where it was saved
  ''' and returns False.
  ''' </summary>
  Public Function Show() As Boolean
    If Not ProcessStart(strFilename) Then
      Dim strMsg As String = My.Resources.PDF_DateiGespeichert
      strMsg = strMsg.Replace("%1", strFilename)
      Msg_DK.Message(strMsg, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
      Return False
    End If
    Return True
  End Function

  Public Property PaperHeight() As Integer
    Get
      Return intPaperHeight_mm
    End Get
    Set(ByVal value As Integer)
      intPaperHeight_mm = value
    End Set
  End Property
  ''' <summary>
  ''' Lowest usable Y in millimetres; Print starts a new page before a row would pass it.
  ''' </summary>
  Public ReadOnly Property PaperMaxY() As Integer
    Get
      Return intPaperHeight_mm - cintRandUnten
    End Get
  End Property
  Public Property PaperWidth() As Integer
    Get
      Return intPaperWidth_mm
    End Get
    Set(ByVal value As Integer)
      intPaperWidth_mm = value
    End Set
  End Property
  Public ReadOnly Property PaperMaxX() As Integer
    Get
      Return intPaperWidth_mm - cintRandRechts
    End Get
  End Property

End Class
Public Class PDFTableDokument
  Inherits PDFDokument
  ''' <summary>
  ''' Cells are stored column-major as astrValue(col, row), because ReDim Preserve can only change
  ''' the last dimension, and that lets the row count grow.
  ''' </summary>
  Public Class PDFTable
    Private intCols As Integer = 0
    Private intRows As Integer = 0
    Private astrColTitle(0) As String
    ''' <summary>
    ''' Column widths in millimetres; Print converts them with MMtoPT_ and adds them up from the
    ''' left margin.
    ''' </summary>
    Private aintColWidth(0) As Integer
    Private astrValue(0, 0) As String
    Public Sub New(ByVal intCols As Integer)
      Me.intCols = intCols
      ReDim astrColTitle(intCols - 1)
      ReDim aintColWidth(intCols - 1)
      ReDim astrValue(intCols - 1, 0)
      intRows = 0
    End Sub
    ''' <summary>
    ''' Resizing keeps the existing cells; new cells are Nothing.
    ''' </summary>
    Public Property Rows() As Integer
      Get
        Return intRows
      End Get
      Set(ByVal value As Integer)
        intRows = value
        ReDim Preserve astrValue(intCols - 1, intRows - 1)
      End Set
    End Property
    Public ReadOnly Property Cols() As Integer
      Get
        Return intCols
      End Get
    End Property
    ''' <summary>
    ''' Default property, so table(col) reads or sets that column's title.
    ''' </summary>
    Default Public Property ColTitle(ByVal col As Integer) As String
      Get
        Return astrColTitle(col)
      End Get
      Set(ByVal value As String)
        astrColTitle(col) = value
      End Set
    End Property
    Public Property ColWidth(ByVal col As Integer) As Integer
      Get
        Return aintColWidth(col)
      End Get
      Set(ByVal value As Integer)
        aintColWidth(col) = value
      End Set
    End Property
    Public Sub AddRow()
      intRows += 1
      ReDim Preserve astrValue(intCols - 1, intRows - 1)
    End Sub

    ''' <summary>
    ''' Arguments are (row, col), but the storage index order is (col, row).
    ''' </summary>
    Public Property ItemValue(ByVal intRow As Integer, ByVal intCol As Integer) As String
      Get
        Return astrValue(intCol, intRow)
      End Get
      Set(ByVal value As String)
        astrValue(intCol, intRow) = value
      End Set
    End Property
  End Class
  Private oTab As PDFTable
  Private intRowHeight As Integer = 20
  ''' <summary>
  ''' Next free Y in millimetres, carried from one Print call to the next.
  ''' </summary>
  Private sngPos_Y As Single = PDFDokument.cintRandOben

  Public Sub New(ByVal strFilename As String, ByVal enPaperOrientation As enumPaperOrientation, ByVal enPaperSize As enumPaperSize, ByVal intCols As Integer, ByVal strTitel1 As String, ByVal strTitel2 As String)
    MyBase.New(strFilename, enPaperOrientation, enPaperSize, strTitel1, strTitel2)
    oTab = New PDFTable(intCols)
  End Sub
  ''' <summary>
  ''' Resets the table position for callers that start a page themselves; Print calls MyBase.NewPage
  ''' and tracks its position locally.
  ''' </summary>
  Public Overrides Function NewPage() As Boolean
    Dim blnResult As Boolean = MyBase.NewPage()
    sngPos_Y = PDFDokument.cintRandOben
    Return blnResult
  End Function
  Public ReadOnly Property Table() As PDFTable
    Get
      Return oTab
    End Get
  End Property
  ''' <summary>
  ''' The document and the saved position stay, so the next Print continues below the previous
  ''' table.
  ''' </summary>
  Public Sub NewTable(ByVal intCols As Integer)
    oTab = Nothing
    oTab = New PDFTable(intCols)
  End Sub
  ''' <summary>
  ''' Starts a document if none is open, otherwise continues at sngPos_Y. Column titles come before
  ''' the first row and again after every page break. With blnCloseDocument the document is ended
  ''' afterwards.
  ''' </summary>
  Public Function Print(ByVal blnCloseDocument As Boolean) As Boolean
    Try
      Dim fontColTitle As New Drawing.Font("Arial", 10, FontStyle.Bold, GraphicsUnit.Point)
      Dim sizeFont As SizeF
      Dim sizeString As SizeF
      Dim grPDF As Graphics = Nothing
      Dim blnFirst As Boolean
      Dim intLinesInRow As Integer
      Dim intPosY As Integer
      Dim intPosX As Integer
      Dim intRowHeightPT As Integer = 0
      Dim strValue As String
      Dim blnDrawTitle As Boolean

      ' With no open document, the first row always opens a page.
      blnFirst = Not blnDocOpen

      If blnFirst Then
        intPosY = MMtoPT_(cintRandOben)
      Else
        intPosY = MMtoPT_(sngPos_Y)
      End If
      intRowHeightPT = 0

      For row = 0 To oTab.Rows - 1
        intLinesInRow = MaxLinesInRow(row)
        blnDrawTitle = False
        ' Row height is measured once from a sample string in the title font and reused for every
        ' row.
        If blnFirst Or row = 0 Then
          If blnFirst Then
            If Not MyBase.NewPage() Then Return False
          End If
          grPDF = Me.pdfGraphics
          blnDrawTitle = True
          If blnFirst Then intPosY = MMtoPT_(cintRandOben)
          sizeFont = grPDF.MeasureString("XXXXXXX", fontColTitle)
          intRowHeightPT = Math.Ceiling(sizeFont.Height)
          ' When continuing on a page, the title line, the first row and a 1 mm gap must fit above
          ' PaperMaxY together; otherwise a new page is started first.
          If Not blnFirst AndAlso intPosY + intRowHeightPT * (intLinesInRow + 1) + MMtoPT_(1) > MMtoPT_(Me.PaperMaxY) Then
            If Not MyBase.NewPage() Then Return False
            grPDF = Me.pdfGraphics
            intPosY = MMtoPT_(cintRandOben)
          End If
        ElseIf intPosY + intRowHeightPT * intLinesInRow > MMtoPT_(Me.PaperMaxY) Then
          If Not MyBase.NewPage() Then Return False
          grPDF = Me.pdfGraphics
          blnDrawTitle = True
          intPosY = MMtoPT_(cintRandOben)
          sizeFont = grPDF.MeasureString("XXXXXXX", fontColTitle)
          intRowHeightPT = Math.Ceiling(sizeFont.Height)
        End If

        If blnDrawTitle Then
          intPosX = MMtoPT_(cintRandLinks)
          For col = 0 To oTab.Cols - 1
            strValue = oTab.ColTitle(col)
            DrawString_(strValue, fontColTitle, Brushes.DarkBlue, intPosX, intPosY)
            intPosX += MMtoPT_(oTab.ColWidth(col))
          Next col
          intPosY += intRowHeightPT
          grPDF.DrawLine(Pens.DarkBlue, MMtoPT_(cintRandLinks), intPosY, MMtoPT_(Me.PaperMaxX), intPosY)
          intPosY = intPosY + MMtoPT_(1)
        End If
        intPosX = MMtoPT_(cintRandLinks)
        For col = 0 To oTab.Cols - 1
          strValue = oTab.ItemValue(row, col)
          ' Cells use the bold title font, in a rectangle of the column width by the line count
          ' times row height, so long text wraps inside the column.
          DrawString_(strValue, fontColTitle, Brushes.Black, intPosX, intPosY, MMtoPT_(oTab.ColWidth(col)), intRowHeightPT * intLinesInRow)
          intPosX += MMtoPT_(oTab.ColWidth(col))
        Next col
        intPosY += intRowHeightPT * intLinesInRow
        blnFirst = False
      Next row
      ' Adds one empty row, then saves the position in whole millimetres: at 96 dpi, 500 becomes
      ' 132 mm, which the next Print turns back into 499. An empty table opens no page.
      intPosY += intRowHeightPT
      sngPos_Y = PTtoMM_(intPosY)
      If blnCloseDocument AndAlso blnDocOpen Then
        ' The document counts as closed even if the control throws; Print then returns False.
        blnDocOpen = False
        Me.pdf.EndPage()
        Me.pdf.EndDoc()
      End If
      Return True
    Catch ex As Exception
      Return False
    End Try

  End Function
  ''' <summary>
  ''' Splits on CR and LF separately, so "a" &amp; CrLf &amp; "b" gives three pieces and counts as
  ''' three lines. Nothing cells are skipped, the minimum is 1, and any error also yields 1.
  ''' </summary>
  Private Function MaxLinesInRow(ByVal intRow As Integer) As Integer
    Dim intRC As Integer = 1
    Dim strA() As String
    Dim intLines As Integer
    Try
      For col As Integer = 0 To Me.Table.Cols - 1
        If Me.Table.ItemValue(intRow, col) Is Nothing Then Continue For
        strA = Me.Table.ItemValue(intRow, col).Split(ControlChars.CrLf.ToCharArray)
        intLines = strA.GetLength(0)
        If intLines > intRC Then
          intRC = intLines
        End If
      Next col
      Return intRC
    Catch ex As Exception
      Return 1
    End Try
  End Function
  ''' <summary>
  ''' Both overloads draw on the current page canvas and do nothing before the first page exists.
  ''' </summary>
  Private Sub DrawString_(ByVal strText As String, ByVal fnt As Font, ByVal br As Brush, ByVal sngX_Pos As Single, ByVal sngY_Pos As Single)
    Dim grPDF As Graphics = Me.pdfGraphics
    If grPDF Is Nothing Then Exit Sub
    grPDF.DrawString(strText, fnt, br, sngX_Pos, sngY_Pos)
  End Sub
  Private Sub DrawString_(ByVal strText As String, ByVal fnt As Font, ByVal br As Brush, ByVal sngX_Pos As Single, ByVal sngY_Pos As Single,
                          ByVal sngWidth As Single, ByVal sngHeight As Single)
    Dim grPDF As Graphics = Me.pdfGraphics
    If grPDF Is Nothing Then Exit Sub
    Dim sfrec As New RectangleF(sngX_Pos, sngY_Pos, sngWidth, sngHeight)
    grPDF.DrawString(strText, fnt, br, sfrec)
  End Sub
End Class
