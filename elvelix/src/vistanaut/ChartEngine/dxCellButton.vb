' Arranges a grid of dxButton cells over the area of a host button that itself stays hidden, and
' reports what happens in each cell as grid events. The cells are added to the host's parent, not
' to the host, so every change of the host's size or location recomputes their pixel rectangles
' from the host's Left and Top. The host's Visible, Level and Checked values are pushed down to
' each existing cell. Each child event is traced back to its row and column by a reference search
' over the cell array and then raised again. The grid is rebuilt by Change only after both Rows
' and Cols are non-zero.
Imports System.ComponentModel


Namespace vistanaut.ChartEngine

Partial Public Class dxCellButton
    Inherits dxButton

#Region "Events"
    Public Delegate Sub Cell_ClickEventHandler(ByVal sender As dxCellButton, ByVal e As EventArgs, ByVal intRow As Integer, ByVal intCol As Integer)
    Public Event Cell_Click As Cell_ClickEventHandler
    Public Delegate Sub Cell_MouseDownEventHandler(ByVal sender As dxCellButton, ByVal e As MouseEventArgs, ByVal intRow As Integer, ByVal intCol As Integer)
    Public Event Cell_MouseDown As Cell_MouseDownEventHandler
    Public Delegate Sub Cell_MouseLeaveEventHandler(ByVal sender As dxCellButton, ByVal e As EventArgs, ByVal intRow As Integer, ByVal intCol As Integer)
    Public Event Cell_MouseLeave As Cell_MouseLeaveEventHandler
    Public Delegate Sub Cell_MouseMoveEventHandler(ByVal sender As dxCellButton, ByVal e As MouseEventArgs, ByVal intRow As Integer, ByVal intCol As Integer)
    Public Event Cell_MouseMove As Cell_MouseMoveEventHandler
    Public Delegate Sub Cell_MouseUpEventHandler(ByVal sender As dxCellButton, ByVal e As MouseEventArgs, ByVal intRow As Integer, ByVal intCol As Integer)
    Public Event Cell_MouseUp As Cell_MouseUpEventHandler
    Public Delegate Sub Cell_PressEventHandler(ByVal sender As dxCellButton, ByVal intRow As Integer, ByVal intCol As Integer, ByVal intTickCount As Integer)
    Public Event Cell_Press As Cell_PressEventHandler
    Public Delegate Sub Cell_CheckedChangeEventHandler(ByVal sender As dxCellButton, ByVal blnChecked As Boolean, ByVal intRow As Integer, ByVal intCol As Integer)
    Public Event Cell_CheckedChange As Cell_CheckedChangeEventHandler
#End Region

    ''' <summary>
    ''' Indexed as (row, column); a slot may hold Nothing, which CellAktiv reports and every loop
    ''' over the grid skips.
    ''' </summary>
    Private aBtn(,) As dxButton

    Private intRows As Integer
    Private intCols As Integer
    ''' <summary>
    ''' Pixel gap between neighbouring cells, both horizontally and vertically; 1 unless changed.
    ''' </summary>
    Private intAbstand As Integer
    ''' <summary>
    ''' Visibility handed to the cells; the base control itself always stays hidden.
    ''' </summary>
    Private blnVisible As Boolean
    ''' <summary>
    ''' When True, checking one cell clears the others (see OnButton_BeforCheckedChange).
    ''' </summary>
    Private blnCheckedOnlyOne As Boolean

    Public Sub New()
        ' Goes through the shadowing Visible property, which sets the cell flag; with no rows or
        ' columns yet, its loop has nothing to visit.
        Me.Visible = True
        MyBase.Visible = False
        intAbstand = 1
        blnCheckedOnlyOne = True
    End Sub

    Public Overrides Property Level() As Integer
        Get
            Return MyBase.Level
        End Get
        Set(ByVal Value As Integer)
            ' Cells are updated only on a real change; the base value is written either way.
            If Not MyBase.Level = Value Then
                For X As Integer = 0 To Rows - 1
                    For Y As Integer = 0 To Cols - 1
                        If Not aBtn(X, Y) Is Nothing Then
                            aBtn(X, Y).Level = Value
                        End If
                    Next
                Next
            End If
            MyBase.Level = Value
        End Set
    End Property

    <Category("Team"), Description("Anzahl Zeilen")> _
    Public Property Rows() As Integer
        Get
            Return intRows
        End Get
        Set(ByVal Value As Integer)
            ' Negative and unchanged values are ignored, and the grid is rebuilt only when both
            ' dimensions are non-zero: setting Rows = 3 while Cols is 0 just stores 3, and a later
            ' Cols = 4 triggers the rebuild.
            If Value < 0 Then Return
            If Value = intRows Then Return
            intRows = Value
            If Not intCols = 0 Then
                'Buttons einfügen oder entfernen
                Change()
            End If
        End Set
    End Property

    <Category("Team"), Description("Anzahl Spalten")> _
    Public Property Cols() As Integer
        Get
            Return intCols
        End Get
        Set(ByVal Value As Integer)
            ' Same rules as Rows, with the two dimensions swapped.
            If Value < 0 Then Return
            If Value = intCols Then Return
            intCols = Value
            If Not intRows = 0 Then
                'Buttons einfügen oder entfernen
                Change()
            End If
        End Set
    End Property

    ''' <summary>
    ''' Default property, so grid(x, y) tells whether that slot holds a button; unlike Cell it does
    ''' no range check, and an index outside the array raises an exception.
    ''' </summary>
    Default Public ReadOnly Property CellAktiv(ByVal X As Integer, ByVal Y As Integer) As Boolean
        Get
            Return Not aBtn(X, Y) Is Nothing
        End Get
    End Property

    Public ReadOnly Property Cell(ByVal Row As Integer, ByVal Col As Integer) As dxButton
        Get
            ' Out-of-range indices return Nothing instead of throwing; the limits come from the
            ' stored counts, not from the array bounds.
            If Row < 0 Or Row > intRows - 1 Or Col < 0 Or Col > intCols - 1 Then Return Nothing
            Return aBtn(Row, Col)
        End Get
    End Property

    Public Overrides Property StandardSize() As Boolean
        Get
            Return MyBase.StandardSize
        End Get
        Set(ByVal Value As Boolean)
            MyBase.StandardSize = Value
            SetSize(Value)
        End Set
    End Property

    Private Sub SetSize(ByVal blnAutoSize As Boolean)
        ' With StandardSize on and a non-empty grid, the host takes one standard button size per
        ' cell, e.g. 3 rows give a height of 3 × cintDXButtonHeight.
        If blnAutoSize And Not Cols = 0 And Not Rows = 0 Then
            ' Each assignment raises OnSizeChanged, which repositions the cells and calls back
            ' here; this equality check is what ends that recursion once both sizes match.
            If Not Me.Height = BelneNix.DKConst.cintDXButtonHeight * Rows Or Not Me.Width = BelneNix.DKConst.cintDXButtonWidth * Cols Then
                Me.Height = BelneNix.DKConst.cintDXButtonHeight * Rows
                Me.Width = BelneNix.DKConst.cintDXButtonWidth * Cols
            End If
        End If
    End Sub

    Private Function GetCellIndex(ByVal btn As dxButton, ByRef intRow As Integer, ByRef intCol As Integer) As Boolean
        ' Linear search by reference identity over the full array bounds; a button not in the grid
        ' returns False and leaves intRow and intCol unchanged.
        For X As Integer = 0 To aBtn.GetUpperBound(0)
            For Y As Integer = 0 To aBtn.GetUpperBound(1)
                If btn Is aBtn(X, Y) Then
                    intRow = X
                    intCol = Y
                    Return True
                End If
            Next
        Next
        Return False
    End Function

    Private Sub RemoveButton(ByRef Btn As dxButton)
        ' Detaching first keeps a disposed button from calling back into this grid.
        RemoveHandler Btn.MouseClick, AddressOf OnButton_MouseClick
        RemoveHandler Btn.Press, AddressOf OnButton_Press
        RemoveHandler Btn.BeforCheckedChange, AddressOf OnButton_BeforCheckedChange
        RemoveHandler Btn.CheckedChange, AddressOf OnButton_CheckedChange
        ' Cells live in the host's parent, so removal happens there; in design mode or without a
        ' parent they were never added there.
        If Not Me.Parent Is Nothing And Not Me.DesignMode Then
            Me.Parent.Controls.Remove(Btn)
        End If
        Btn.Dispose()
        ' ByRef, so the caller's array slot is cleared too.
        Btn = Nothing
    End Sub

    Private Sub AddButton(ByRef btn As dxButton, ByVal x As Integer, ByVal y As Integer)
        btn = New dxButton
        AddHandler btn.MouseClick, AddressOf OnButton_MouseClick
        AddHandler btn.Press, AddressOf OnButton_Press
        AddHandler btn.BeforCheckedChange, AddressOf OnButton_BeforCheckedChange
        AddHandler btn.CheckedChange, AddressOf OnButton_CheckedChange
        ' Host name, row, underscore, column, e.g. "grid2_3" for row 2, column 3 of a host named
        ' "grid".
        btn.Name = Me.Name & x & "_" & y
        ' Added as a sibling of the host, which is why ControlsPositionieren offsets cells by the
        ' host's Left and Top.
        If Not Me.Parent Is Nothing And Not Me.DesignMode Then
            Me.Parent.Controls.Add(btn)
        End If
        btn.CopyPropertysFrom(Me)
        ' The cell follows the grid's flag, not the hidden base state of the host.
        btn.Visible = blnVisible
    End Sub

    Private Sub ControlsPositionieren()
        Dim intCol As Integer
        Dim intRow As Integer
        Dim intBreite As Integer
        Dim intHeight As Integer
        ' Guards the divisions below against zero rows or columns.
        If intRows = 0 Or intCols = 0 Then Return
        ' Cell size is the host size minus the gaps, divided evenly and floored: width 100, 3
        ' columns, gap 1 gives Int(98 / 3) = 32, cells at Left + 0, 33 and 66, and the last cell
        ' ends 2 pixels short of the host's right edge.
        Try
            'Breite und Höhe der einzelnen Buttons berechnen
            intBreite = CInt(Int((Me.Width - (intAbstand * (intCols - 1))) / intCols))
            intHeight = CInt(Int((Me.Height - (intAbstand * (intRows - 1))) / intRows))
            For intRow = 0 To aBtn.GetUpperBound(0)
                For intCol = 0 To aBtn.GetUpperBound(1)
                    If Not aBtn(intRow, intCol) Is Nothing Then
                        With aBtn(intRow, intCol)
                            .Left = Me.Left + intCol * (intBreite + intAbstand)
                            .Top = Me.Top + intRow * (intHeight + intAbstand)
                            .Width = intBreite
                            .Height = intHeight
                            ' Me.Visible is the shadowing property, i.e. the grid flag.
                            .Visible = Me.Visible
                        End With
                    End If
                Next
            Next
            ' If this changes the host size, OnSizeChanged runs this method again.
            SetSize(MyBase.StandardSize)
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Empty and without calling the base, so the host paints nothing; only the cells appear.
    ''' </summary>
    Protected Overrides Sub OnPaint(ByVal pea As PaintEventArgs)
    End Sub

    Protected Overrides Sub OnSizeChanged(ByVal e As EventArgs)
        ' Cells are siblings placed in parent coordinates, so they must follow every size change
        ' of the host.
        ControlsPositionieren()
        MyBase.OnSizeChanged(e)
    End Sub

    Private Sub OnButton_MouseClick(ByVal sender As dxButton, ByVal e As MouseEventArgs)
        Dim intRow, intCol As Integer
        ' Clicks from buttons not in the grid are dropped; the MouseEventArgs are passed on as the
        ' event's EventArgs.
        If Not GetCellIndex(sender, intRow, intCol) Then Return
        RaiseEvent Cell_Click(Me, e, intRow, intCol)
    End Sub

    Public Sub OnButton_BeforCheckedChange(ByVal sender As dxButton, ByVal blnChecked As Boolean)
        Dim intRow, intCol As Integer
        If Not GetCellIndex(sender, intRow, intCol) Then Return
        ' In only-one mode, when the sender reports blnChecked as False, every other existing cell
        ' is set unchecked and the sender is left as it is.
        If blnCheckedOnlyOne And Not blnChecked Then
            'Alle Abwählen
            For X As Integer = 0 To Rows - 1
                For Y As Integer = 0 To Cols - 1
                    If Not aBtn(X, Y) Is Nothing And (Not X = intRow Or Not Y = intCol) Then
                        aBtn(X, Y).Checked = False
                    End If
                Next
            Next
        End If
    End Sub

    Public Sub OnButton_CheckedChange(ByVal sender As dxButton, ByVal blnChecked As Boolean)
        Dim intRow, intCol As Integer
        If Not GetCellIndex(sender, intRow, intCol) Then Return
        RaiseEvent Cell_CheckedChange(Me, blnChecked, intRow, intCol)
    End Sub

    Public Sub OnButton_Press(ByVal sender As dxButton, ByVal intTickCount As Integer)
        Dim intRow, intCol As Integer
        ' The local names are swapped here and in the RaiseEvent, so the row found by GetCellIndex
        ' still arrives as the event's intRow; change both lines together, or rows and columns
        ' trade places.
        If Not GetCellIndex(sender, intCol, intRow) Then Return
        RaiseEvent Cell_Press(Me, intCol, intRow, intTickCount)
    End Sub

    Protected Overrides Sub OnLocationChanged(ByVal e As EventArgs)
        ' Same as for size: cell positions are derived from the host's Left and Top.
        ControlsPositionieren()
        MyBase.OnLocationChanged(e)
    End Sub

    Public Shadows Property Visible() As Boolean
        Get
            Return blnVisible
        End Get
        Set(ByVal Value As Boolean)
            ' Cells are touched only on a real change, but the base control is forced hidden on
            ' every assignment.
            If Not blnVisible = Value Then
                blnVisible = Value
                For X As Integer = 0 To Rows - 1
                    For Y As Integer = 0 To Cols - 1
                        If Not aBtn(X, Y) Is Nothing Then
                            aBtn(X, Y).Visible = Value
                        End If
                    Next
                Next
            End If
            MyBase.Visible = False
        End Set
    End Property

    Public Overrides Property Checked() As Boolean
        Get
            Return MyBase.Checked
        End Get
        Set(ByVal Value As Boolean)
            ' Only cells whose CheckButton is set take the new value; the others keep theirs.
            If Not MyBase.Checked = Value Then
                For X As Integer = 0 To Rows - 1
                    For Y As Integer = 0 To Cols - 1
                        If Not aBtn(X, Y) Is Nothing AndAlso aBtn(X, Y).CheckButton Then
                            aBtn(X, Y).Checked = Value
                        End If
                    Next
                Next
            End If
            MyBase.Checked = Value
        End Set
    End Property

End Class
End Namespace
