' Stand-in for ComponentOne C1.Win.C1FlexGrid (C1FlexGrid and its rows, columns, styles, ranges and
' events): a plain WinForms grid that holds its cells for real and paints them simply.
Imports System.ComponentModel

Namespace C1.Win.C1FlexGrid

#Region "Enums, Events"
    Public Enum SelectionModeEnum
        [Default] = 0
        Cell = 1
        Row = 3
    End Enum
    Public Enum HighLightEnum
        Never = 0
        Always = 1
        WithFocus = 2
    End Enum
    Public Enum FocusRectEnum
        None = 0
        Light = 1
    End Enum
    <Flags()> Public Enum EditFlags
        None = 0
        All = &HFF
    End Enum
    Public Enum AllowSortingEnum
        None = 0
        Free = 1
    End Enum
    Public Enum AllowMergingEnum
        None = 0
        FixedOnly = 5
        RestrictAll = 6
    End Enum
    Public Enum TextAlignEnum
        GeneralCenter = 0
        LeftCenter = 1
        CenterCenter = 2
        RightCenter = 3
    End Enum
    <Flags()> Public Enum ClearFlags
        Content = 1
    End Enum
    Public Enum CheckEnum
        None = 0
        Checked = 1
        Unchecked = 2
        CheckedDisabled = 6
    End Enum
    Public Enum BorderStyleEnum
        Flat = 0
        Inset = 3
    End Enum

    Public Class RowColEventArgs
        Inherits EventArgs
        Public ReadOnly Row As Integer
        Public ReadOnly Col As Integer
        Public Cancel As Boolean
        Public Sub New(ByVal r As Integer, ByVal c As Integer)
            Row = r : Col = c
        End Sub
    End Class
    Public Class ValidateEditEventArgs
        Inherits RowColEventArgs
        Public Sub New(ByVal r As Integer, ByVal c As Integer)
            MyBase.New(r, c)
        End Sub
    End Class
    Public Delegate Sub RowColEventHandler(ByVal sender As Object, ByVal e As RowColEventArgs)
    Public Delegate Sub ValidateEditEventHandler(ByVal sender As Object, ByVal e As ValidateEditEventArgs)
#End Region

#Region "Styles, Range"
    Public Class CellBorder
        Public Property Style As BorderStyleEnum
        Public Property Color As Color = Color.Silver
    End Class

    Public Class CellStyle
        Public Property BackColor As Color = Color.Empty
        Public Property ForeColor As Color = Color.Empty
        Public Property Font As Font
        Public ReadOnly Property Border As New CellBorder
    End Class

    Public Class CellStyleCollection
        Private ReadOnly dicStile As New Dictionary(Of String, CellStyle)(StringComparer.OrdinalIgnoreCase)
        ''' <summary>
        ''' A style name that is not yet defined is created on first access and kept, so this
        ''' indexer never returns Nothing. C1FlexGrid instead returns Nothing for a name that was
        ''' not added to Styles first.
        ''' </summary>
        Default Public ReadOnly Property Item(ByVal strName As String) As CellStyle
            Get
                If Not dicStile.ContainsKey(strName) Then dicStile(strName) = New CellStyle
                Return dicStile(strName)
            End Get
        End Property
        Public ReadOnly Property Fixed As CellStyle
            Get
                Return Item("Fixed")
            End Get
        End Property
        Public ReadOnly Property Normal As CellStyle
            Get
                Return Item("Normal")
            End Get
        End Property
    End Class

    Public Structure CellRange
        Public r1, c1, r2, c2 As Integer
        Friend oGrid As C1FlexGrid
        ''' <summary>Eigener Stil der Zellen; teilen alle Zellen schon einen, wird er zurückgegeben.</summary>
        Public ReadOnly Property StyleNew As CellStyle
            Get
                Dim oStil As CellStyle = oGrid.Rows(r1).aStile(c1)
                For r As Integer = r1 To r2
                    For c As Integer = c1 To c2
                        If oGrid.Rows(r).aStile(c) IsNot oStil Then oStil = Nothing
                    Next
                Next
                If oStil Is Nothing Then
                    oStil = New CellStyle
                    For r As Integer = r1 To r2
                        For c As Integer = c1 To c2
                            oGrid.Rows(r).aStile(c) = oStil
                        Next
                    Next
                End If
                oGrid.Invalidate()
                Return oStil
            End Get
        End Property
    End Structure
#End Region

#Region "Rows, Cols"
    Public Class Row
        Friend oGrid As C1FlexGrid
        Friend aDaten As New List(Of Object)
        Friend aStile As New List(Of CellStyle)
        Friend aChecks As New List(Of CheckEnum)
        Public Property UserData As Object
        Public Property Visible As Boolean = True
        Public Property TextAlign As TextAlignEnum
        Public Property AllowMerging As Boolean
        Public Property Height As Integer = -1
        Public Property Caption As String
            Get
                If oGrid.Cols.Fixed = 0 OrElse aDaten(0) Is Nothing Then Return ""
                Return aDaten(0).ToString
            End Get
            Set(ByVal value As String)
                If oGrid.Cols.Fixed > 0 Then aDaten(0) = value : oGrid.Invalidate()
            End Set
        End Property
        Friend Sub SetCols(ByVal n As Integer)
            While aDaten.Count < n : aDaten.Add(Nothing) : aStile.Add(Nothing) : aChecks.Add(CheckEnum.None) : End While
            If aDaten.Count > n Then
                aDaten.RemoveRange(n, aDaten.Count - n) : aStile.RemoveRange(n, aStile.Count - n) : aChecks.RemoveRange(n, aChecks.Count - n)
            End If
        End Sub
    End Class

    Public Class Column
        Friend oGrid As C1FlexGrid
        Private strCaption As String = ""
        Public Property DataType As Type
        Public Property UserData As Object
        Public Property Visible As Boolean = True
        Public Property Width As Integer = -1
        Public Property TextAlign As TextAlignEnum
        Public Property AllowMerging As Boolean
        Public Property AllowEditing As Boolean = True
        Public Property Caption As String
            Get
                If oGrid.Rows.Fixed > 0 Then Return If(oGrid(0, Index), "").ToString
                Return strCaption
            End Get
            Set(ByVal value As String)
                strCaption = value
                If oGrid.Rows.Fixed > 0 Then oGrid(0, Index) = value
            End Set
        End Property
        Public ReadOnly Property Index As Integer
            Get
                Return oGrid.Cols.aListe.IndexOf(Me)
            End Get
        End Property
        Friend ReadOnly Property WidthDisplay As Integer
            Get
                Return If(Width < 0, oGrid.Cols.DefaultSize, Width)
            End Get
        End Property
    End Class

    Public Class RowCollection
        Friend oGrid As C1FlexGrid
        Friend aListe As New List(Of Row)
        Private intFixed As Integer = 1
        Public Property DefaultSize As Integer = 20
        Default Public ReadOnly Property Item(ByVal i As Integer) As Row
            Get
                Return aListe(i)
            End Get
        End Property
        Public Property Count As Integer
            Get
                Return aListe.Count
            End Get
            Set(ByVal value As Integer)
                While aListe.Count < value
                    Dim r As New Row With {.oGrid = oGrid}
                    r.SetCols(oGrid.Cols.Count)
                    aListe.Add(r)
                End While
                If aListe.Count > value Then aListe.RemoveRange(value, aListe.Count - value)
                oGrid.PruefeCursor()
            End Set
        End Property
        Public Property Fixed As Integer
            Get
                Return intFixed
            End Get
            Set(ByVal value As Integer)
                intFixed = value
                If Count < value Then Count = value
                oGrid.PruefeCursor()
            End Set
        End Property
        Public Function Add() As Row
            Count += 1
            Return aListe(Count - 1)
        End Function
    End Class

    Public Class ColumnCollection
        Friend oGrid As C1FlexGrid
        Friend aListe As New List(Of Column)
        Private intFixed As Integer = 1
        Public Property DefaultSize As Integer = 64
        Public Property MinSize As Integer
        Default Public ReadOnly Property Item(ByVal i As Integer) As Column
            Get
                Return aListe(i)
            End Get
        End Property
        Public Property Count As Integer
            Get
                Return aListe.Count
            End Get
            Set(ByVal value As Integer)
                While aListe.Count < value : aListe.Add(New Column With {.oGrid = oGrid}) : End While
                If aListe.Count > value Then aListe.RemoveRange(value, aListe.Count - value)
                For Each r As Row In oGrid.Rows.aListe : r.SetCols(value) : Next
                oGrid.PruefeCursor()
            End Set
        End Property
        Public Property Fixed As Integer
            Get
                Return intFixed
            End Get
            Set(ByVal value As Integer)
                intFixed = value
                If Count < value Then Count = value
                oGrid.PruefeCursor()
            End Set
        End Property
    End Class
#End Region

    ''' <summary>
    ''' Gitter mit festen Kopfzeilen/-spalten, Zellwerten (nach Col.DataType gewandelt), Check-Zellen,
    ''' Zellstilen, Zeilenauswahl, Suche, Sortierung per Kopfklick und Bearbeitung in einer TextBox.
    ''' </summary>
    Public Class C1FlexGrid
        Inherits Control
        Implements ISupportInitialize

        Private ReadOnly oRows As New RowCollection
        Private ReadOnly oCols As New ColumnCollection
        Private ReadOnly oStyles As New CellStyleCollection
        Private intRow As Integer = 1
        Private intCol As Integer = 1
        Private blnRedraw As Boolean = True
        Private intSortCol As Integer = -1
        Private blnSortAb As Boolean
        Private txtEditor As TextBox
        Private intEditRow, intEditCol As Integer
        Private ReadOnly vsb As New VScrollBar
        Private ReadOnly hsb As New HScrollBar

        Public Event RowColChange As EventHandler
        Public Event BeforeEdit As RowColEventHandler
        Public Event AfterEdit As RowColEventHandler
        Public Event ValidateEdit As ValidateEditEventHandler

        Public Sub New()
            oRows.oGrid = Me : oCols.oGrid = Me
            SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.UserPaint Or ControlStyles.ResizeRedraw Or ControlStyles.Selectable, True)
            oCols.Count = 10
            oRows.Count = 50
            BackColor = SystemColors.Window
            oStyles.Fixed.BackColor = SystemColors.Control
            vsb.Dock = DockStyle.Right : hsb.Dock = DockStyle.Bottom
            vsb.Visible = False : hsb.Visible = False
            AddHandler vsb.ValueChanged, Sub() Invalidate()
            AddHandler hsb.ValueChanged, Sub() Invalidate()
            Controls.Add(vsb) : Controls.Add(hsb)
        End Sub

#Region "Properties"
        Public ReadOnly Property Rows As RowCollection
            Get
                Return oRows
            End Get
        End Property
        Public ReadOnly Property Cols As ColumnCollection
            Get
                Return oCols
            End Get
        End Property
        Public ReadOnly Property Styles As CellStyleCollection
            Get
                Return oStyles
            End Get
        End Property
        Public Property AllowEditing As Boolean = True
        Public Property AllowMerging As AllowMergingEnum
        Public Property AllowSorting As AllowSortingEnum = AllowSortingEnum.Free
        Public Property SelectionMode As SelectionModeEnum
        Public Property HighLight As HighLightEnum = HighLightEnum.Always
        ''' <summary>
        ''' The value is stored but never read, so this stub paints no focus rectangle, while
        ''' C1FlexGrid draws one around the cursor cell for FocusRectEnum.Light.
        ''' </summary>
        Public Property FocusRect As FocusRectEnum = FocusRectEnum.Light
        Public Property EditOptions As EditFlags = EditFlags.All
        Public Property ExtendLastCol As Boolean
        Public Property ScrollBars As ScrollBars = ScrollBars.Both
        ''' <summary>Stilbeschreibung aus den Designer-Ressourcen; wird nur aufbewahrt.</summary>
        Public Property StyleInfo As String

        Public Property Redraw As Boolean
            Get
                Return blnRedraw
            End Get
            Set(ByVal value As Boolean)
                blnRedraw = value
                If value Then Invalidate()
            End Set
        End Property

        Public ReadOnly Property Editor As Control
            Get
                Return txtEditor
            End Get
        End Property

        Public Property Row As Integer
            Get
                Return intRow
            End Get
            Set(ByVal value As Integer)
                If value < -1 OrElse value >= oRows.Count Then Throw New ArgumentOutOfRangeException("Row")
                If value = intRow Then Exit Property
                intRow = value
                If intRow >= 0 AndAlso intCol < 0 AndAlso oCols.Count > oCols.Fixed Then intCol = oCols.Fixed
                If intRow >= oRows.Fixed Then ShowCell(intRow, Math.Max(intCol, 0))
                Invalidate()
                RaiseEvent RowColChange(Me, EventArgs.Empty)
            End Set
        End Property

        Public Property Col As Integer
            Get
                Return intCol
            End Get
            Set(ByVal value As Integer)
                If value < -1 OrElse value >= oCols.Count Then value = -1
                If value = intCol Then Exit Property
                intCol = value
                Invalidate()
                RaiseEvent RowColChange(Me, EventArgs.Empty)
            End Set
        End Property

        Public ReadOnly Property Selection As CellRange
            Get
                If SelectionMode = SelectionModeEnum.Row Then Return GetCellRange(intRow, oCols.Fixed, intRow, oCols.Count - 1)
                Return GetCellRange(intRow, intCol, intRow, intCol)
            End Get
        End Property

        Default Public Property Item(ByVal r As Integer, ByVal c As Integer) As Object
            Get
                Return oRows(r).aDaten(c)
            End Get
            Set(ByVal value As Object)
                SetData(r, c, value)
            End Set
        End Property
#End Region

#Region "Daten"
        Public Function GetData(ByVal r As Integer, ByVal c As Integer) As Object
            Return oRows(r).aDaten(c)
        End Function

        ''' <summary>Wandelt den Wert in den DataType der Spalte; gelingt das nicht, bleibt er wie gegeben.</summary>
        Public Function SetData(ByVal r As Integer, ByVal c As Integer, ByVal value As Object) As Boolean
            Dim t As Type = oCols(c).DataType
            If t IsNot Nothing AndAlso r >= oRows.Fixed AndAlso value IsNot Nothing AndAlso Not TypeOf value Is DBNull AndAlso Not t.IsInstanceOfType(value) Then
                Try
                    value = Convert.ChangeType(value, t)
                Catch ex As Exception
                End Try
            End If
            oRows(r).aDaten(c) = value
            Invalidate()
            Return True
        End Function

        Public Function GetCellRange(ByVal r1 As Integer, ByVal c1 As Integer, ByVal r2 As Integer, ByVal c2 As Integer) As CellRange
            Return New CellRange With {.r1 = r1, .c1 = c1, .r2 = r2, .c2 = c2, .oGrid = Me}
        End Function

        Private Function IstBoolSpalte(ByVal c As Integer) As Boolean
            Return oCols(c).DataType Is GetType(Boolean)
        End Function

        ''' <summary>Boolean-Spalten zeigen ihren Wert als Check, andere Zellen ihren gesetzten Check-Zustand.</summary>
        Public Function GetCellCheck(ByVal r As Integer, ByVal c As Integer) As CheckEnum
            If IstBoolSpalte(c) AndAlso r >= oRows.Fixed Then
                Dim v As Object = oRows(r).aDaten(c)
                If TypeOf v Is Boolean Then Return If(CBool(v), CheckEnum.Checked, CheckEnum.Unchecked)
                Return CheckEnum.Unchecked
            End If
            Return oRows(r).aChecks(c)
        End Function

        Public Sub SetCellCheck(ByVal r As Integer, ByVal c As Integer, ByVal check As CheckEnum)
            If IstBoolSpalte(c) AndAlso r >= oRows.Fixed Then
                oRows(r).aDaten(c) = (check = CheckEnum.Checked OrElse check = CheckEnum.CheckedDisabled)
            Else
                oRows(r).aChecks(c) = check
            End If
            Invalidate()
        End Sub

        ''' <summary>
        ''' The flags argument is not read here. Every call clears both the values and the check
        ''' states of the range and never touches styles, whereas C1FlexGrid clears only what the
        ''' given flags name.
        ''' </summary>
        Public Sub Clear(ByVal flags As ClearFlags, ByVal r1 As Integer, ByVal c1 As Integer, ByVal r2 As Integer, ByVal c2 As Integer)
            For r As Integer = r1 To r2
                For c As Integer = c1 To c2
                    oRows(r).aDaten(c) = Nothing
                    oRows(r).aChecks(c) = CheckEnum.None
                Next
            Next
            Invalidate()
        End Sub

        ''' <summary>Sucht ab rowStart in Spalte col; mit wrap danach von der ersten Datenzeile an. -1 wenn nichts passt.</summary>
        Public Function FindRow(ByVal strText As String, ByVal rowStart As Integer, ByVal col As Integer, ByVal caseSensitive As Boolean, ByVal fullMatch As Boolean, ByVal wrap As Boolean) As Integer
            Dim cmp As StringComparison = If(caseSensitive, StringComparison.Ordinal, StringComparison.OrdinalIgnoreCase)
            Dim n As Integer = oRows.Count
            Dim intStart As Integer = Math.Max(rowStart, 0)
            For i As Integer = 0 To n - 1
                Dim r As Integer = intStart + i
                If r >= n Then
                    If Not wrap Then Exit For
                    r = r - n
                    If r >= intStart Then Exit For
                End If
                Dim s As String = If(oRows(r).aDaten(col), "").ToString
                If If(fullMatch, String.Equals(s, strText, cmp), s.StartsWith(strText, cmp)) Then Return r
            Next
            Return -1
        End Function

        Friend Sub PruefeCursor()
            If intRow >= oRows.Count Then intRow = If(oRows.Count > oRows.Fixed, oRows.Count - 1, -1)
            ' Kommen Zeilen in ein Raster ohne Cursor, steht er auf der ersten Datenzeile
            If intRow = -1 AndAlso oRows.Count > oRows.Fixed Then intRow = oRows.Fixed
            If intCol >= oCols.Count Then intCol = oCols.Count - 1
            Invalidate()
        End Sub

        Private Sub Sortieren(ByVal c As Integer)
            blnSortAb = (c = intSortCol) AndAlso Not blnSortAb
            intSortCol = c
            Dim aDaten As List(Of Row) = oRows.aListe.GetRange(oRows.Fixed, oRows.Count - oRows.Fixed)
            Dim oAktuell As Row = If(intRow >= oRows.Fixed, oRows(intRow), Nothing)
            aDaten.Sort(Function(a, b)
                            Dim x As Object = a.aDaten(c), y As Object = b.aDaten(c)
                            Dim i As Integer
                            If x Is Nothing OrElse y Is Nothing Then
                                i = If(x Is Nothing, If(y Is Nothing, 0, -1), 1)
                            ElseIf x.GetType Is y.GetType AndAlso TypeOf x Is IComparable Then
                                i = CType(x, IComparable).CompareTo(y)
                            Else
                                i = String.Compare(x.ToString, y.ToString, StringComparison.CurrentCultureIgnoreCase)
                            End If
                            Return If(blnSortAb, -i, i)
                        End Function)
            oRows.aListe.RemoveRange(oRows.Fixed, aDaten.Count)
            oRows.aListe.AddRange(aDaten)
            If oAktuell IsNot Nothing Then intRow = oRows.aListe.IndexOf(oAktuell)
            Invalidate()
        End Sub
#End Region

#Region "Größen"
        Private Function ZellText(ByVal r As Integer, ByVal c As Integer) As String
            Dim v As Object = oRows(r).aDaten(c)
            If v Is Nothing OrElse (IstBoolSpalte(c) AndAlso r >= oRows.Fixed) Then Return ""
            Return v.ToString
        End Function

        Private Function ZellFont(ByVal r As Integer, ByVal c As Integer) As Font
            Dim s As CellStyle = oRows(r).aStile(c)
            If s IsNot Nothing AndAlso s.Font IsNot Nothing Then Return s.Font
            If r < oRows.Fixed AndAlso oStyles.Fixed.Font IsNot Nothing Then Return oStyles.Fixed.Font
            Return Font
        End Function

        Public Sub AutoSizeCols()
            AutoSizeCols(0, oCols.Count - 1, 0)
        End Sub

        Public Sub AutoSizeCols(ByVal intCol As Integer)
            AutoSizeCol(intCol)
        End Sub

        Public Sub AutoSizeCols(ByVal intCol1 As Integer, ByVal intCol2 As Integer, ByVal intExtra As Integer)
            For c As Integer = intCol1 To intCol2 : AutoSizeCol(c, intExtra) : Next
        End Sub

        Public Sub AutoSizeCol(ByVal c As Integer, Optional ByVal intExtra As Integer = 0)
            Dim w As Integer = oCols.MinSize
            For r As Integer = 0 To oRows.Count - 1
                Dim intW As Integer = TextRenderer.MeasureText(ZellText(r, c), ZellFont(r, c)).Width + 6
                If IstBoolSpalte(c) OrElse oRows(r).aChecks(c) <> CheckEnum.None Then intW += 16
                w = Math.Max(w, intW)
            Next
            oCols(c).Width = w + intExtra
            Invalidate()
        End Sub

        Public Sub AutoSizeRow(ByVal r As Integer)
            Dim h As Integer = oRows.DefaultSize
            For c As Integer = 0 To oCols.Count - 1
                h = Math.Max(h, TextRenderer.MeasureText(ZellText(r, c), ZellFont(r, c)).Height + 4)
            Next
            oRows(r).Height = h
            Invalidate()
        End Sub

        Public Sub AutoSizeRows()
            For r As Integer = 0 To oRows.Count - 1 : AutoSizeRow(r) : Next
        End Sub

        Private Function ZeilenHoehe(ByVal r As Integer) As Integer
            If Not oRows(r).Visible Then Return 0
            Return If(oRows(r).Height < 0, oRows.DefaultSize, oRows(r).Height)
        End Function

        Private Function SpaltenBreite(ByVal c As Integer) As Integer
            If Not oCols(c).Visible Then Return 0
            Return oCols(c).WidthDisplay
        End Function

        ''' <summary>Linke Kanten der Spalten und obere Kanten der Zeilen; feste Zeilen und Spalten scrollen nicht mit.</summary>
        Private Sub Positionen(ByRef aX() As Integer, ByRef aY() As Integer)
            ReDim aX(oCols.Count) : ReDim aY(oRows.Count)
            Dim x, y As Integer
            For c As Integer = 0 To oCols.Count - 1
                aX(c) = If(c >= oCols.Fixed, x - hsb.Value, x) : x += SpaltenBreite(c)
            Next
            For r As Integer = 0 To oRows.Count - 1
                If r >= oRows.Fixed AndAlso r < oRows.Fixed + vsb.Value Then
                    aY(r) = -1000
                Else
                    aY(r) = y : y += ZeilenHoehe(r)
                End If
            Next
        End Sub

        Private Function Rechteck(ByVal aX() As Integer, ByVal aY() As Integer, ByVal r As Integer, ByVal c As Integer) As Rectangle
            Dim w As Integer = SpaltenBreite(c)
            If ExtendLastCol AndAlso c = oCols.Count - 1 Then w = Math.Max(w, DatenBreite - aX(c))
            Return New Rectangle(aX(c), aY(r), w, ZeilenHoehe(r))
        End Function

        Private Function ZellRechteck(ByVal r As Integer, ByVal c As Integer) As Rectangle
            Dim aX(), aY() As Integer
            Positionen(aX, aY)
            Return Rechteck(aX, aY, r, c)
        End Function

        Private ReadOnly Property DatenBreite As Integer
            Get
                Return ClientSize.Width - If(vsb.Visible, vsb.Width, 0)
            End Get
        End Property

        Private Sub ScrollbarsAnpassen()
            Dim intH As Integer, intW As Integer
            For r As Integer = 0 To oRows.Count - 1 : intH += ZeilenHoehe(r) : Next
            For c As Integer = 0 To oCols.Count - 1 : intW += SpaltenBreite(c) : Next
            Dim blnV As Boolean = (ScrollBars And ScrollBars.Vertical) <> 0 AndAlso intH > ClientSize.Height
            Dim blnH As Boolean = (ScrollBars And ScrollBars.Horizontal) <> 0 AndAlso intW > ClientSize.Width - If(blnV, vsb.Width, 0)
            If vsb.Visible <> blnV Then vsb.Visible = blnV
            If hsb.Visible <> blnH Then hsb.Visible = blnH
            vsb.Maximum = Math.Max(0, oRows.Count - oRows.Fixed - 1) : vsb.LargeChange = Math.Max(1, ClientSize.Height \ oRows.DefaultSize - oRows.Fixed - 1)
            hsb.Maximum = Math.Max(0, intW) : hsb.LargeChange = Math.Max(1, ClientSize.Width)
            If Not blnV Then vsb.Value = 0
            If Not blnH Then hsb.Value = 0
        End Sub

        Public Sub ShowCell(ByVal r As Integer, ByVal c As Integer)
            If r < oRows.Fixed OrElse r >= oRows.Count Then Exit Sub
            Dim intErste As Integer = oRows.Fixed + vsb.Value
            If r < intErste Then
                vsb.Value = r - oRows.Fixed
            Else
                Dim rc As Rectangle = ZellRechteck(r, 0)
                Dim intUnten As Integer = ClientSize.Height - If(hsb.Visible, hsb.Height, 0)
                While rc.Bottom > intUnten AndAlso vsb.Value < vsb.Maximum
                    vsb.Value += 1
                    rc = ZellRechteck(r, 0)
                End While
            End If
        End Sub

        Private Function ZelleBei(ByVal p As Point, ByRef r As Integer, ByRef c As Integer) As Boolean
            Dim aX(), aY() As Integer
            Positionen(aX, aY)
            For r = 0 To oRows.Count - 1
                If ZeilenHoehe(r) > 0 AndAlso aY(r) <= p.Y AndAlso aY(r) + ZeilenHoehe(r) > p.Y Then Exit For
            Next
            For c = 0 To oCols.Count - 1
                If SpaltenBreite(c) > 0 AndAlso aX(c) <= p.X AndAlso Rechteck(aX, aY, 0, c).Right > p.X Then Exit For
            Next
            Return r < oRows.Count AndAlso c < oCols.Count
        End Function
#End Region

#Region "Bearbeiten"
        Private Function DarfBearbeiten(ByVal r As Integer, ByVal c As Integer) As Boolean
            Return AllowEditing AndAlso r >= oRows.Fixed AndAlso c >= oCols.Fixed AndAlso r < oRows.Count AndAlso c < oCols.Count AndAlso oCols(c).AllowEditing
        End Function

        Private Sub StartEditing(ByVal r As Integer, ByVal c As Integer, Optional ByVal strStart As String = Nothing)
            If txtEditor IsNot Nothing OrElse Not DarfBearbeiten(r, c) Then Exit Sub
            Dim e As New RowColEventArgs(r, c)
            RaiseEvent BeforeEdit(Me, e)
            If e.Cancel Then Exit Sub
            If IstBoolSpalte(c) Then
                SetData(r, c, Not (TypeOf GetData(r, c) Is Boolean AndAlso CBool(GetData(r, c))))
                RaiseEvent AfterEdit(Me, New RowColEventArgs(r, c))
                Exit Sub
            End If
            intEditRow = r : intEditCol = c
            txtEditor = New TextBox With {.Bounds = ZellRechteck(r, c), .Font = Font, .Text = If(strStart, ZellText(r, c))}
            AddHandler txtEditor.KeyDown, AddressOf Editor_KeyDown
            AddHandler txtEditor.Leave, Sub() FinishEditing(True)
            Controls.Add(txtEditor)
            txtEditor.Focus()
            txtEditor.SelectionStart = txtEditor.Text.Length
        End Sub

        Private Sub Editor_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs)
            If e.KeyCode = Keys.Enter Then FinishEditing(True) : e.Handled = True
            If e.KeyCode = Keys.Escape Then FinishEditing(False) : e.Handled = True
        End Sub

        Private Sub FinishEditing(ByVal blnUebernehmen As Boolean)
            If txtEditor Is Nothing Then Exit Sub
            If blnUebernehmen Then
                Dim ev As New ValidateEditEventArgs(intEditRow, intEditCol)
                RaiseEvent ValidateEdit(Me, ev)
                If ev.Cancel Then Exit Sub
                SetData(intEditRow, intEditCol, txtEditor.Text)
            End If
            Dim t As TextBox = txtEditor
            txtEditor = Nothing
            Controls.Remove(t)
            t.Dispose()
            Focus()
            If blnUebernehmen Then RaiseEvent AfterEdit(Me, New RowColEventArgs(intEditRow, intEditCol))
        End Sub
#End Region

#Region "Maus, Tastatur"
        Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
            Focus()
            Dim r, c As Integer
            If e.Button = MouseButtons.Left AndAlso ZelleBei(e.Location, r, c) Then
                If r < oRows.Fixed Then
                    If AllowSorting <> AllowSortingEnum.None AndAlso c >= oCols.Fixed AndAlso oRows.Count > oRows.Fixed Then Sortieren(c)
                Else
                    Me.Row = r
                    If c >= oCols.Fixed Then Me.Col = c
                    If IstBoolSpalte(c) Then StartEditing(r, c)
                End If
            End If
            MyBase.OnMouseDown(e)
        End Sub

        Protected Overrides Sub OnDoubleClick(ByVal e As EventArgs)
            MyBase.OnDoubleClick(e)
            If intRow >= 0 AndAlso intCol >= 0 AndAlso Not IstBoolSpalte(intCol) Then StartEditing(intRow, intCol)
        End Sub

        Protected Overrides Sub OnMouseWheel(ByVal e As MouseEventArgs)
            If vsb.Visible Then vsb.Value = Math.Max(0, Math.Min(vsb.Maximum, vsb.Value - Math.Sign(e.Delta) * 3))
            MyBase.OnMouseWheel(e)
        End Sub

        Protected Overrides Function IsInputKey(ByVal keyData As Keys) As Boolean
            Select Case keyData And Keys.KeyCode
                Case Keys.Up, Keys.Down, Keys.Left, Keys.Right, Keys.PageUp, Keys.PageDown, Keys.Home, Keys.End
                    Return True
            End Select
            Return MyBase.IsInputKey(keyData)
        End Function

        Protected Overrides Sub OnKeyDown(ByVal e As KeyEventArgs)
            Dim intNeu As Integer = intRow
            Select Case e.KeyCode
                Case Keys.Up : intNeu -= 1
                Case Keys.Down : intNeu += 1
                Case Keys.PageUp : intNeu -= 10
                Case Keys.PageDown : intNeu += 10
                Case Keys.Home : intNeu = oRows.Fixed
                Case Keys.End : intNeu = oRows.Count - 1
                Case Keys.Left : If intCol > oCols.Fixed Then Me.Col = intCol - 1
                Case Keys.Right : If intCol < oCols.Count - 1 Then Me.Col = intCol + 1
                Case Keys.F2, Keys.Enter : StartEditing(intRow, intCol)
                Case Keys.Space : If intCol >= 0 AndAlso IstBoolSpalte(intCol) Then StartEditing(intRow, intCol)
            End Select
            If intNeu <> intRow AndAlso oRows.Count > oRows.Fixed Then Me.Row = Math.Max(oRows.Fixed, Math.Min(oRows.Count - 1, intNeu))
            MyBase.OnKeyDown(e)
        End Sub

        Protected Overrides Sub OnKeyPress(ByVal e As KeyPressEventArgs)
            If Not Char.IsControl(e.KeyChar) AndAlso e.KeyChar <> " "c AndAlso intRow >= 0 AndAlso intCol >= 0 Then StartEditing(intRow, intCol, e.KeyChar)
            MyBase.OnKeyPress(e)
        End Sub
#End Region

#Region "Zeichnen"
        Private Function Verbunden(ByVal r As Integer, ByVal c As Integer, ByVal r2 As Integer, ByVal c2 As Integer) As Boolean
            If AllowMerging = AllowMergingEnum.None OrElse r2 < 0 OrElse c2 < 0 Then Return False
            If AllowMerging = AllowMergingEnum.FixedOnly AndAlso r >= oRows.Fixed AndAlso c >= oCols.Fixed Then Return False
            If (r = r2 AndAlso Not oRows(r).AllowMerging) OrElse (c = c2 AndAlso Not oCols(c).AllowMerging) Then Return False
            Dim s As String = ZellText(r, c)
            Return s <> "" AndAlso s = ZellText(r2, c2) AndAlso (r2 < oRows.Fixed) = (r < oRows.Fixed)
        End Function

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            If Not blnRedraw Then Exit Sub
            ScrollbarsAnpassen()
            Dim g As Graphics = e.Graphics
            g.Clear(BackColor)
            Dim oFixBorder As Color = oStyles.Fixed.Border.Color
            Dim oBorder As Color = oStyles.Normal.Border.Color
            Dim aX(), aY() As Integer
            Positionen(aX, aY)
            For r As Integer = 0 To oRows.Count - 1
                If ZeilenHoehe(r) = 0 OrElse aY(r) < 0 Then Continue For
                If aY(r) > ClientSize.Height Then Exit For
                For c As Integer = 0 To oCols.Count - 1
                    If SpaltenBreite(c) = 0 OrElse Verbunden(r, c, r, c - 1) OrElse Verbunden(r, c, r - 1, c) Then Continue For
                    Dim rc As Rectangle = Rechteck(aX, aY, r, c)
                    If rc.Right < 0 OrElse rc.Left > ClientSize.Width Then Continue For
                    Dim c2 As Integer = c
                    While c2 + 1 < oCols.Count AndAlso Verbunden(r, c, r, c2 + 1) : c2 += 1 : rc.Width += SpaltenBreite(c2) : End While
                    Dim r2 As Integer = r
                    While r2 + 1 < oRows.Count AndAlso Verbunden(r, c, r2 + 1, c) : r2 += 1 : rc.Height += ZeilenHoehe(r2) : End While
                    ZelleZeichnen(g, r, c, rc, If(r < oRows.Fixed OrElse c < oCols.Fixed, oFixBorder, oBorder))
                Next
            Next
            MyBase.OnPaint(e)
        End Sub

        Private Sub ZelleZeichnen(ByVal g As Graphics, ByVal r As Integer, ByVal c As Integer, ByVal rc As Rectangle, ByVal colRand As Color)
            Dim blnFix As Boolean = r < oRows.Fixed OrElse c < oCols.Fixed
            Dim oStil As CellStyle = oRows(r).aStile(c)
            Dim oBasis As CellStyle = If(blnFix, oStyles.Fixed, oStyles.Normal)
            Dim colBack As Color = If(blnFix, oBasis.BackColor, If(oBasis.BackColor.IsEmpty, BackColor, oBasis.BackColor))
            Dim colFore As Color = If(oBasis.ForeColor.IsEmpty, ForeColor, oBasis.ForeColor)
            If oStil IsNot Nothing AndAlso Not oStil.BackColor.IsEmpty Then colBack = oStil.BackColor
            If oStil IsNot Nothing AndAlso Not oStil.ForeColor.IsEmpty Then colFore = oStil.ForeColor
            Dim blnSel As Boolean = Not blnFix AndAlso r = intRow AndAlso (SelectionMode = SelectionModeEnum.Row OrElse c = intCol) AndAlso
                (HighLight = HighLightEnum.Always OrElse (HighLight = HighLightEnum.WithFocus AndAlso ContainsFocus))
            If blnSel Then colBack = SystemColors.Highlight : colFore = SystemColors.HighlightText
            Using b As New SolidBrush(colBack) : g.FillRectangle(b, rc) : End Using
            Using p As New Pen(If(colRand.IsEmpty, Color.Silver, colRand)) : g.DrawRectangle(p, rc.X, rc.Y, rc.Width - 1, rc.Height - 1) : End Using
            Dim rcText As Rectangle = Rectangle.Inflate(rc, -2, 0)
            Dim chk As CheckEnum = GetCellCheck(r, c)
            If chk <> CheckEnum.None AndAlso r >= oRows.Fixed Then
                Dim blnAllein As Boolean = IstBoolSpalte(c)
                Dim rcChk As New Rectangle(If(blnAllein, rc.X + (rc.Width - 13) \ 2, rc.X + 2), rc.Y + (rc.Height - 13) \ 2, 13, 13)
                Dim st As ButtonState = If(chk = CheckEnum.Unchecked, ButtonState.Normal, ButtonState.Checked)
                If chk = CheckEnum.CheckedDisabled Then st = st Or ButtonState.Inactive
                System.Windows.Forms.ControlPaint.DrawCheckBox(g, rcChk, st Or ButtonState.Flat)
                rcText.X += 16 : rcText.Width -= 16
            End If
            Dim strText As String = ZellText(r, c)
            If strText = "" Then Exit Sub
            Dim align As TextAlignEnum = oCols(c).TextAlign
            If r < oRows.Fixed AndAlso oRows(r).TextAlign <> TextAlignEnum.GeneralCenter Then align = oRows(r).TextAlign
            Dim flags As TextFormatFlags = TextFormatFlags.VerticalCenter Or TextFormatFlags.EndEllipsis Or TextFormatFlags.NoPrefix
            Select Case align
                Case TextAlignEnum.CenterCenter : flags = flags Or TextFormatFlags.HorizontalCenter
                Case TextAlignEnum.RightCenter : flags = flags Or TextFormatFlags.Right
                Case TextAlignEnum.GeneralCenter
                    Dim v As Object = oRows(r).aDaten(c)
                    If Not blnFix AndAlso (TypeOf v Is Double OrElse TypeOf v Is Single OrElse TypeOf v Is Integer OrElse TypeOf v Is Decimal OrElse TypeOf v Is Long) Then flags = flags Or TextFormatFlags.Right
            End Select
            If strText.Contains(vbLf) Then flags = flags And Not TextFormatFlags.VerticalCenter
            TextRenderer.DrawText(g, strText, ZellFont(r, c), rcText, colFore, flags)
        End Sub
#End Region

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

    End Class

End Namespace
