' Lays out a rectangular grid of cb_T child controls inside one Button_T-derived control and
' re-raises their events with the cell's row and column attached. Setting Rows and Cols drives
' Change, which keeps surviving cells, disposes those outside the new bounds, creates and wires
' new ones, and then calls ControlsPositionieren to size every cell evenly over the control. The
' array aBtn and the collection colBtn hold the same cells and are rebuilt together. aBtn serves
' position lookups, while colBtn is what the appearance property setters walk to push a changed
' value to each cell. An event from a cell goes through GetCellIndex to find its position before
' the matching Cell_ event is raised.
Imports System.Windows.Forms
Imports System.Drawing


Public Class CellButton_T
    Inherits TeamControls_V2.Button_T


    ''' <summary>
    ''' Each Cell_ event carries the row in intX and the column in intY (intRow/intCol in
    ''' Cell_Press). They are passed ByRef from locals in the OnButton_ handlers and discarded
    ''' afterwards, so a handler that changes them affects nothing once the event returns.
    ''' </summary>
    Public Event Cell_Click(ByVal sender As Object, ByVal e As System.EventArgs, ByRef intX As Integer, ByRef intY As Integer)
    Public Event Cell_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs, ByRef intX As Integer, ByRef intY As Integer)
    Public Event Cell_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs, ByRef intX As Integer, ByRef intY As Integer)
    Public Event Cell_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs, ByRef intX As Integer, ByRef intY As Integer)
    Public Event Cell_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs, ByRef intX As Integer, ByRef intY As Integer)
    Public Event Cell_Press(ByVal sender As Object, ByRef intRow As Integer, ByRef intCol As Integer, ByVal intTickCount As Integer)
    Public Event Cell_CheckedChange(ByVal sender As Object, ByVal blnChecked As Boolean, ByRef intX As Integer, ByRef intY As Integer)

    ''' <summary>
    ''' Cells indexed (row, column). The array stays Nothing until the first Change, which runs only
    ''' once Rows and Cols are both nonzero.
    ''' </summary>
    Private aBtn(,) As cb_T
    ''' <summary>
    ''' Holds the same cells as aBtn in row-major order. It is emptied and refilled on each Change,
    ''' and the property setters below iterate over it.
    ''' </summary>
    Private colBtn As New CollectionButton_T

    Private intRows As Integer
    Private intCols As Integer

    <System.ComponentModel.Category("Team"), _
     System.ComponentModel.Description("Anzahl Zeilen")> _
    Overridable Property Rows() As Integer
        Get
            Return intRows
        End Get
        Set(ByVal value As Integer)
            ' Negative counts are ignored. An unchanged value returns early, so the grid is not
            ' rebuilt needlessly.
            If value < 0 Then Exit Property
            If value = intRows Then Exit Property

            intRows = value

            ' Change is deferred while Cols is 0, so setting Rows to 3 and then Cols to 2 builds
            ' the 3x2 grid once, on the second assignment. Setting Rows to 0 while Cols is nonzero
            ' still calls Change, which then removes every cell.
            If intCols <> 0 Then Call Change()
        End Set
    End Property
    <System.ComponentModel.Category("Team"), _
     System.ComponentModel.Description("Anzahl Spalten")> _
    Overridable Property Cols() As Integer
        Get
            Return intCols
        End Get

        Set(ByVal value As Integer)
            If value < 0 Then Exit Property
            If value = intCols Then Exit Property

            intCols = value

            ' Mirrors Rows: the rebuild waits until Rows is nonzero.
            If intRows <> 0 Then Call Change()
        End Set
    End Property

    <System.ComponentModel.Browsable(False)> _
    Default Overridable ReadOnly Property Cell(ByVal X As Integer, ByVal Y As Integer) As Button_T
        Get
            ' X is the row and Y the column. Any index outside 0..Rows-1 or 0..Cols-1 yields
            ' Nothing instead of an exception; for example, Cell(3, 0) on a 3x2 grid returns
            ' Nothing.
            If X < 0 Or X > intRows - 1 Or Y < 0 Or Y > intCols - 1 Then Return Nothing
            Return aBtn(X, Y)
        End Get
    End Property
    ''' <summary>
    ''' Finds the sender's position by reference comparison, scanning the whole array row by row.
    ''' When the control is not in the current grid it returns False with intX/intY untouched, and
    ''' the callers then raise no event.
    ''' </summary>
    Private Function GetCellIndex(ByVal btn As cb_T, ByRef intX As Integer, ByRef intY As Integer) As Boolean
        Dim intR As Integer
        Dim intC As Integer

        For intR = 0 To aBtn.GetUpperBound(0)
            For intC = 0 To aBtn.GetUpperBound(1)
                If btn Is aBtn(intR, intC) Then
                    intX = intR
                    intY = intC
                    Return True
                End If
            Next
        Next
        Return False
    End Function
    Private Sub Change()
        Dim intRow As Integer
        Dim intCol As Integer
        Dim aBtnTmp(,) As cb_T
        Dim intUBR As Integer, intUBC As Integer
        Try
            Me.SuspendLayout()
            aBtnTmp = Nothing
            ' Before the array is resized, cells outside the new bounds are unhooked from every
            ' handler, taken out of Controls and disposed. For example, going from 3x2 to 2x2
            ' drops row 2.
            If Not aBtn Is Nothing Then
                For intRow = 0 To aBtn.GetUpperBound(0)
                    For intCol = 0 To aBtn.GetUpperBound(1)
                        If intRow > intRows - 1 Or intCol > intCols - 1 Then
                            RemoveHandler aBtn(intRow, intCol).Click, AddressOf OnButton_Click
                            RemoveHandler aBtn(intRow, intCol).MouseDown, AddressOf OnButton_MouseDown
                            RemoveHandler aBtn(intRow, intCol).MouseLeave, AddressOf OnButton_MouseLeave
                            RemoveHandler aBtn(intRow, intCol).MouseMove, AddressOf OnButton_MouseMove
                            RemoveHandler aBtn(intRow, intCol).MouseUp, AddressOf OnButton_MouseUp
                            RemoveHandler aBtn(intRow, intCol).Press, AddressOf OnButton_Press
                            RemoveHandler aBtn(intRow, intCol).CheckedChange, AddressOf Me.OnButton_CheckedChange
                            Me.Controls.Remove(aBtn(intRow, intCol))
                            aBtn(intRow, intCol).Dispose()
                            aBtn(intRow, intCol) = Nothing
                        End If
                    Next intCol
                Next intRow
                ' intUBR/intUBC record the old dimensions so the loop below can tell which
                ' positions already had a cell. On the first build they stay 0.
                intUBR = aBtn.GetUpperBound(0) + 1
                intUBC = aBtn.GetUpperBound(1) + 1
                aBtnTmp = aBtn
                ' colBtn is refilled from the new array below, so it never keeps a disposed cell.
                colBtn.Clear()
            End If
            ' ReDim without Preserve yields a fresh array, so the old cells survive only through
            ' aBtnTmp. With Rows or Cols at 0 the upper bound is -1 and the array is empty.
            ReDim aBtn(intRows - 1, _
                       intCols - 1)

            For intRow = 0 To aBtn.GetUpperBound(0)
                For intCol = 0 To aBtn.GetUpperBound(1)
                    ' Copies the surviving cell. For a position beyond the old array the indexer
                    ' throws and the error is swallowed. On the first build aBtnTmp is Nothing, so
                    ' every access throws.
                    Try
                        aBtn(intRow, intCol) = aBtnTmp(intRow, intCol)
                        colBtn.Add(aBtn(intRow, intCol))
                    Catch
                        'New button required
                    End Try
                    ' A position is new when either index reaches the old size. For example, going
                    ' from 3x2 to 2x3, (0,2) is created while (1,1) is reused. On the first build
                    ' intUBR is 0, so every cell is created here.
                    If intRow > intUBR - 1 Or intCol > intUBC - 1 Then
                        aBtn(intRow, intCol) = New cb_T
                        aBtn(intRow, intCol).X = intRow
                        aBtn(intRow, intCol).Y = intCol
                        colBtn.Add(aBtn(intRow, intCol))
                        AddHandler aBtn(intRow, intCol).Click, AddressOf OnButton_Click
                        AddHandler aBtn(intRow, intCol).MouseDown, AddressOf OnButton_MouseDown
                        AddHandler aBtn(intRow, intCol).MouseLeave, AddressOf OnButton_MouseLeave
                        AddHandler aBtn(intRow, intCol).MouseMove, AddressOf OnButton_MouseMove
                        AddHandler aBtn(intRow, intCol).MouseUp, AddressOf OnButton_MouseUp
                        AddHandler aBtn(intRow, intCol).Press, AddressOf OnButton_Press
                        AddHandler aBtn(intRow, intCol).CheckedChange, AddressOf OnButton_CheckedChange
                        ' Only new cells are added to Controls and handed this control through
                        ' CopyPropertysFrom. Reused cells keep their existing handlers and
                        ' settings.
                        Me.Controls.Add(aBtn(intRow, intCol))
                        aBtn(intRow, intCol).CopyPropertysFrom(Me)
                    End If
                Next
            Next
            ' Layout is resumed without an immediate pass and then run once, so all additions and
            ' removals are laid out together.
            Me.ResumeLayout(False)
            Me.PerformLayout()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        ' Every rebuild ends with a full repositioning of all cells.
        Call ControlsPositionieren()
    End Sub
    ''' <summary>
    ''' Splits the control evenly: each cell is Width/Cols by Height/Rows, floored. A 100x60 control
    ''' with 3 columns and 2 rows gets 33x30 cells at Left 0, 33 and 66, leaving 1 pixel uncovered
    ''' on the right. An empty grid returns at once, which also avoids dividing by zero.
    ''' </summary>
    Private Sub ControlsPositionieren()
        Dim intBreite As Integer
        Dim intHoehe As Integer
        Dim intRow As Integer
        Dim intCol As Integer
        If intRows = 0 Or intCols = 0 Then Exit Sub
        Try
            intBreite = CInt(Int(Me.Width / intCols))
            intHoehe = CInt(Int(Me.Height / intRows))

            For intRow = 0 To aBtn.GetUpperBound(0)
                For intCol = 0 To aBtn.GetUpperBound(1)
                    With aBtn(intRow, intCol)
                        .Left = intCol * intBreite
                        .Top = intRow * intHoehe
                        .Width = intBreite
                        .Height = intHoehe
                    End With
                Next
            Next
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Each appearance setter from here on follows one pattern. When the value differs from this
    ''' control's own, it is pushed to every cell in colBtn and then stored on the base. The
    ''' comparison must read the base value before it is overwritten; an equal value still reaches
    ''' the base but skips the cells. Cells created later by Change do not pass through these
    ''' setters.
    ''' </summary>
    Public Overrides Property BorderWidth3D() As Integer
        Get
            Return MyBase.BorderWidth3D
        End Get
        Set(ByVal value As Integer)
            If MyBase.BorderWidth3D <> value Then
                Dim bt As cb_T
                For Each bt In colBtn
                    bt.BorderWidth3D = value
                Next
            End If
            MyBase.BorderWidth3D = value
        End Set
    End Property
    Public Overrides Property IlluminationAngle() As Integer
        Get
            Return MyBase.IlluminationAngle
        End Get
        Set(ByVal value As Integer)
            If MyBase.IlluminationAngle <> value Then
                Dim bt As cb_T
                For Each bt In colBtn
                    bt.IlluminationAngle = value
                Next
            End If
            MyBase.IlluminationAngle = value
        End Set
    End Property
    Public Overrides Property CornerRoundness() As Integer
        Get
            Return MyBase.CornerRoundness
        End Get
        Set(ByVal value As Integer)
            If MyBase.CornerRoundness <> value Then
                Dim bt As cb_T
                For Each bt In colBtn
                    bt.CornerRoundness = value
                Next
            End If
            MyBase.CornerRoundness = value
        End Set
    End Property
    Public Overrides Property Opacity() As Integer
        Get
            Return MyBase.Opacity
        End Get
        Set(ByVal value As Integer)
            If MyBase.Opacity <> value Then
                Dim bt As cb_T
                For Each bt In colBtn
                    bt.Opacity = value
                Next
            End If
            MyBase.Opacity = value
        End Set
    End Property
    Public Overrides Property OpacityOnMouseMove() As Integer
        Get
            Return MyBase.OpacityOnMouseMove
        End Get
        Set(ByVal value As Integer)
            If MyBase.OpacityOnMouseMove <> value Then
                Dim bt As cb_T
                For Each bt In colBtn
                    bt.OpacityOnMouseMove = value
                Next
            End If
            MyBase.OpacityOnMouseMove = value
        End Set
    End Property
    Public Overrides Property OpacityOnChecked() As Integer
        Get
            Return MyBase.OpacityOnChecked
        End Get
        Set(ByVal value As Integer)
            If MyBase.OpacityOnChecked <> value Then
                Dim bt As cb_T
                For Each bt In colBtn
                    bt.OpacityOnChecked = value
                Next
            End If
            MyBase.OpacityOnChecked = value
        End Set
    End Property
    ''' <summary>
    ''' Color inequality compares name and state as well as ARGB, so a named color and an equal
    ''' FromArgb value count as different and are still pushed to the cells.
    ''' </summary>
    Public Overrides Property Color1() As System.Drawing.Color
        Get
            Return MyBase.Color1
        End Get
        Set(ByVal value As Color)
            If MyBase.Color1 <> value Then
                Dim bt As cb_T
                For Each bt In colBtn
                    bt.Color1 = value
                Next
            End If
            MyBase.Color1 = value
        End Set
    End Property
    Public Overrides Property Color2() As System.Drawing.Color
        Get
            Return MyBase.Color2
        End Get
        Set(ByVal value As Color)
            If MyBase.Color2 <> value Then
                Dim bt As cb_T
                For Each bt In colBtn
                    bt.Color2 = value
                Next
            End If
            MyBase.Color2 = value
        End Set
    End Property
    Public Overrides Property CheckedColor1() As System.Drawing.Color
        Get
            Return MyBase.CheckedColor1
        End Get
        Set(ByVal value As Color)
            If MyBase.CheckedColor1 <> value Then
                Dim bt As cb_T
                For Each bt In colBtn
                    bt.CheckedColor1 = value
                Next
            End If
            MyBase.CheckedColor1 = value
        End Set
    End Property
    Public Overrides Property CheckedColor2() As System.Drawing.Color
        Get
            Return MyBase.CheckedColor2
        End Get
        Set(ByVal value As Color)
            If MyBase.CheckedColor2 <> value Then
                Dim bt As cb_T
                For Each bt In colBtn
                    bt.CheckedColor2 = value
                Next
            End If
            MyBase.CheckedColor2 = value
        End Set
    End Property
    Public Overrides Property ShowFocus() As Boolean
        Get
            Return MyBase.ShowFocus
        End Get
        Set(ByVal value As Boolean)
            If MyBase.ShowFocus <> value Then
                Dim bt As cb_T
                For Each bt In colBtn
                    bt.ShowFocus = value
                Next
            End If
            MyBase.ShowFocus = value
        End Set
    End Property
    Public Overrides Property MouseOverColor() As System.Drawing.Color
        Get
            Return MyBase.MouseOverColor
        End Get
        Set(ByVal value As Color)
            If MyBase.MouseOverColor <> value Then
                Dim bt As cb_T
                For Each bt In colBtn
                    bt.MouseOverColor = value
                Next
            End If
            MyBase.MouseOverColor = value
        End Set
    End Property
    Public Overrides Property MouseOverBorderSize() As Integer
        Get
            Return MyBase.MouseOverBorderSize
        End Get
        Set(ByVal value As Integer)
            If MyBase.MouseOverBorderSize <> value Then
                Dim bt As cb_T
                For Each bt In colBtn
                    bt.MouseOverBorderSize = value
                Next
            End If
            MyBase.MouseOverBorderSize = value
        End Set
    End Property
    Public Overrides Property BorderColor() As System.Drawing.Color
        Get
            Return MyBase.BorderColor
        End Get
        Set(ByVal value As Color)
            If MyBase.BorderColor <> value Then
                Dim bt As cb_T
                For Each bt In colBtn
                    bt.BorderColor = value
                Next
            End If
            MyBase.BorderColor = value
        End Set
    End Property
    Public Overrides Property BorderSize() As Integer
        Get
            Return MyBase.BorderSize
        End Get
        Set(ByVal value As Integer)
            If MyBase.BorderSize <> value Then
                Dim bt As cb_T
                For Each bt In colBtn
                    bt.BorderSize = value
                Next
            End If
            MyBase.BorderSize = value
        End Set
    End Property
    Public Overrides Property BlendMode() As TeamControls_V2.ControlPaint.enmBlendMode
        Get
            Return MyBase.BlendMode
        End Get
        Set(ByVal value As TeamControls_V2.ControlPaint.enmBlendMode)
            If MyBase.BlendMode <> value Then
                Dim bt As cb_T
                For Each bt In colBtn
                    bt.BlendMode = value
                Next
            End If
            MyBase.BlendMode = value
        End Set
    End Property
    Public Overrides Property ImageTransparentColor() As System.Drawing.Color
        Get
            Return MyBase.ImageTransparentColor
        End Get
        Set(ByVal value As Color)
            If MyBase.ImageTransparentColor <> value Then
                Dim bt As cb_T
                For Each bt In colBtn
                    bt.ImageTransparentColor = value
                Next
            End If
            MyBase.ImageTransparentColor = value
        End Set
    End Property
    Public Overrides Property CheckButton() As Boolean
        Get
            Return MyBase.CheckButton
        End Get
        Set(ByVal value As Boolean)
            If MyBase.CheckButton <> value Then
                Dim bt As cb_T
                For Each bt In colBtn
                    bt.CheckButton = value
                Next
            End If
            MyBase.CheckButton = value
        End Set
    End Property
    ''' <summary>
    ''' Setting Checked here sets it on every cell at once, so the whole grid takes the same checked
    ''' state.
    ''' </summary>
    Public Overrides Property Checked() As Boolean
        Get
            Return MyBase.Checked
        End Get
        Set(ByVal value As Boolean)
            If MyBase.Checked <> value Then
                Dim bt As cb_T
                For Each bt In colBtn
                    bt.Checked = value
                Next
            End If
            MyBase.Checked = value
        End Set
    End Property
    Public Overrides Property PressButton() As Boolean
        Get
            Return MyBase.PressButton
        End Get
        Set(ByVal value As Boolean)
            If MyBase.PressButton <> value Then
                Dim bt As cb_T
                For Each bt In colBtn
                    bt.PressButton = value
                Next
            End If
            MyBase.PressButton = value
        End Set
    End Property
    ''' <summary>
    ''' The interval is forwarded like the other settings, so all cells share one value.
    ''' </summary>
    Public Overrides Property PressButtonIntervall() As Integer
        Get
            Return MyBase.PressButtonIntervall
        End Get
        Set(ByVal value As Integer)
            If MyBase.PressButtonIntervall <> value Then
                Dim bt As cb_T
                For Each bt In colBtn
                    bt.PressButtonIntervall = value
                Next
            End If
            MyBase.PressButtonIntervall = value
        End Set
    End Property
    ''' <summary>
    ''' Only the background is painted and the base OnPaint is skipped. The child cells draw
    ''' themselves on top as separate controls.
    ''' </summary>
    Protected Overrides Sub OnPaint(ByVal pea As System.Windows.Forms.PaintEventArgs)
        MyBase.OnPaintBackground(pea)
    End Sub
    ''' <summary>
    ''' Cells are repositioned before the base raises SizeChanged, so subscribers already see the
    ''' new layout.
    ''' </summary>
    Protected Overrides Sub OnSizeChanged(ByVal e As EventArgs)
        Call ControlsPositionieren()
        MyBase.OnSizeChanged(e)
    End Sub
    ''' <summary>
    ''' Each forwarding handler casts the sender to cb_T, looks up its position and raises the
    ''' matching Cell_ event with the original sender and arguments.
    ''' </summary>
    Private Sub OnButton_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim intX, intY As Integer
        If Not GetCellIndex(CType(sender, cb_T), intX, intY) Then Exit Sub
        RaiseEvent Cell_Click(sender, e, intX, intY)
    End Sub
    Private Sub OnButton_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        Dim intX, intY As Integer
        If Not GetCellIndex(CType(sender, cb_T), intX, intY) Then Exit Sub
        RaiseEvent Cell_MouseDown(sender, e, intX, intY)
    End Sub
    Private Sub OnButton_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim intX, intY As Integer
        If Not GetCellIndex(CType(sender, cb_T), intX, intY) Then Exit Sub
        RaiseEvent Cell_MouseLeave(sender, e, intX, intY)
    End Sub
    Private Sub OnButton_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        Dim intX, intY As Integer
        If Not GetCellIndex(CType(sender, cb_T), intX, intY) Then Exit Sub
        RaiseEvent Cell_MouseMove(sender, e, intX, intY)
    End Sub
    Private Sub OnButton_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        Dim intX, intY As Integer
        If Not GetCellIndex(CType(sender, cb_T), intX, intY) Then Exit Sub
        RaiseEvent Cell_MouseUp(sender, e, intX, intY)
    End Sub

    ''' <summary>
    ''' Takes a Button_T sender as the cells' CheckedChange event supplies it. The cast goes through
    ''' Object to reach cb_T.
    ''' </summary>
    Public Sub OnButton_CheckedChange(ByVal sender As Button_T, ByVal blnChecked As Boolean)
        Dim intX, intY As Integer
        If Not GetCellIndex(CType(CObj(sender), cb_T), intX, intY) Then Exit Sub
        RaiseEvent Cell_CheckedChange(sender, blnChecked, intX, intY)
    End Sub
    ''' <summary>
    ''' Cell_Press passes the row and column before the tick count, unlike the other Cell_ events,
    ''' which put the coordinates last.
    ''' </summary>
    Public Sub OnButton_Press(ByVal sender As Button_T, ByVal intTickCount As Integer)
        Dim intX, intY As Integer
        If Not GetCellIndex(CType(CObj(sender), cb_T), intX, intY) Then Exit Sub
        RaiseEvent Cell_Press(sender, intX, intY, intTickCount)
    End Sub

End Class
