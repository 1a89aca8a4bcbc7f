' A Windows Forms user control for entering a geographic position, one character per text box. It
' has ten latitude boxes (a hemisphere letter, two degree digits, then minutes with a separator
' box at index 5) and eleven longitude boxes (a hemisphere letter, three degree digits, then
' minutes with the separator at index 6). Setting GeoPos formats the coordinates into fixed-width
' strings and spreads them over the boxes. The key, text, focus and mouse handlers filter input,
' remember the last accepted character in astrBreite and astrLaenge, and move focus along the
' boxes from the latitude row into the longitude row. CalcGeoPos reassembles the boxes, validates
' them through CheckLaenge and CheckBreite, and writes the result into the cGeoPos object that the
' getter returns.
Imports BelneNix
Imports BelneNix.DKTools
Imports TeamKernel.TeamTools

Public Class ucPositionInput

    ''' <summary>
    ''' Last accepted character of each latitude box, by box index 0 to 9; TextChanged uses it to
    ''' tell the new character from the old one and to restore a box after invalid input.
    ''' </summary>
    Private astrBreite(10) As String
    ''' <summary>
    ''' The same bookkeeping for the longitude boxes, index 0 to 10.
    ''' </summary>
    Private astrLaenge(11) As String
    ''' <summary>
    ''' Result of the last successful CalcGeoPos; the GeoPos setter never assigns it, so it stays
    ''' Nothing until CalcGeoPos first succeeds.
    ''' </summary>
    Private oGeoPos As VistaCore.cGeoPos
    ''' <summary>
    ''' While True, every handler that checks it exits at once, so programmatic Text changes cause
    ''' no filtering or focus moves; it starts True, so those handlers stay idle until GeoPos is set
    ''' with a non-Nothing value.
    ''' </summary>
    Private blnLoad As Boolean = True


#Region "Events"
    ''' <summary>
    ''' Raised when the last longitude box accepts a digit, so the host can move focus past this
    ''' control.
    ''' </summary>
    Public Event SetFocusNextControl()
#End Region

#Region "Methoden"
    Public Sub ReadLayout()
        SetLayout(Me)
    End Sub
#End Region

#Region "Eigenschaften"
    Public Property GeoPos() As VistaCore.cGeoPos
        Get
            Return oGeoPos
        End Get
        Set(ByVal Value As VistaCore.cGeoPos)

            ' Nothing is ignored and leaves the boxes and blnLoad as they were.
            If Value Is Nothing Then Exit Property
            blnLoad = True

            ' Example: y = 52.5 gives "N5230.0000", so box 0 gets N, boxes 1-2 the degrees, 3-4
            ' the whole minutes, 5 the separator and 6-9 the minute fraction.
            Dim sBreite As String = DoubleToNMEABreite(Value.y)

            Dim i As Integer = 0
            For i = 0 To 9
                ' The TextChanged event fired by this assignment is suppressed by blnLoad, and the
                ' array is filled in the same pass, so later edits compare against these
                ' characters.
                GetBgControlFromIndex(i).Text = sBreite.Chars(i)
                astrBreite(i) = sBreite.Chars(i)
            Next


            ' Example: x = -8.25 gives "W00815.0000", eleven characters with the separator at
            ' index 6.
            Dim sLaenge As String = DoubleToNMEALaenge(Value.x)

            For i = 0 To 10
                GetLgControlFromIndex(i).Text = sLaenge.Chars(i)
                astrLaenge(i) = sLaenge.Chars(i)
            Next
            ' Only from here on do the handlers react to user input.
            blnLoad = False

        End Set
    End Property
#End Region

#Region "Private"

    ''' <summary>
    ''' Walks the control tree depth first; an exception on one control is swallowed so the rest
    ''' still get their layout, and a nonzero child count converts to True to trigger the recursion.
    ''' </summary>
    Private Sub SetLayout(ByVal cPar As Control)

        Dim cAct As Control
        For Each cAct In cPar.Controls
            Try
                SetLayoutControl(cAct)
                If cAct.Controls.Count Then
                    SetLayout(cAct)
                End If
            Catch ex As Exception

            End Try
        Next
    End Sub


    ''' <summary>
    ''' Toggles the letter, and any text other than N becomes N; the TextChanged this fires
    ''' uppercases the letter and moves focus on.
    ''' </summary>
    Private Sub txtBg0_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtBg0.MouseDoubleClick

        With txtBg0
            If .Text.ToUpper = "N" Then
                .Text = "S"
            Else
                .Text = "N"
            End If
        End With

    End Sub

    Private Sub txtBreite_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
    txtBg3.TextChanged, _
    txtBg4.TextChanged, _
    txtBg2.TextChanged, _
    txtBg1.TextChanged, _
    txtBg0.TextChanged, _
    txtBg9.TextChanged, _
    txtBg8.TextChanged, _
    txtBg7.TextChanged, _
    txtBg6.TextChanged, _
    txtBg5.TextChanged


        If blnLoad Then Exit Sub

        Dim tb As TextBox
        ' The loop finds the sender's index, which selects its slot in astrBreite and the box that
        ' receives focus next.
        tb = sender
        Dim i As Integer
        For i = 0 To 9
            If tb Is GetBgControlFromIndex(i) Then Exit For
        Next

        ' When a typed character is added to the existing one, the character that differs from the
        ' stored one is kept: with 5 stored, both "57" and "75" become "7". Assigning Text
        ' re-enters this handler with the single character.
        If tb.Text.Length > 1 Then
            If (astrBreite(i) = tb.Text.Substring(0, 1)) Then
                tb.Text = tb.Text.Substring(1, 1)
            Else
                tb.Text = tb.Text.Substring(0, 1)
            End If
        End If

        ' Digit boxes accept only numeric text; anything else, including an empty box because
        ' IsNumeric("") is False, is put back to the stored character.
        If ((i <> 0) And (Not IsNumeric(tb.Text))) Then
            tb.Text = astrBreite(i)
            Exit Sub
        End If

        Select Case i
            Case 0
                ' Any letter other than N or S becomes N, and the letter is then uppercased before
                ' focus moves to the first degree digit.
                If UCase(GetBgControlFromIndex(0).Text) <> "N" And _
                        UCase(GetBgControlFromIndex(0).Text) <> "S" Then GetBgControlFromIndex(0).Text = "N"
                GetBgControlFromIndex(0).Text = UCase(GetBgControlFromIndex(0).Text)
                GetBgControlFromIndex(i + 1).Focus()

            ' If Focus fails, control jumps to L0, which clears the current box.
            Case 1, 2, 3, 6, 7, 8
                On Error GoTo L0
                GetBgControlFromIndex(i + 1).Focus()

            ' Index 4 is the last whole-minute digit, so focus skips the separator box at index 5.
            Case 4
                On Error GoTo L0
                GetBgControlFromIndex(i + 2).Focus()

            ' The last latitude digit hands focus to the longitude hemisphere box.
            Case 9
                On Error GoTo L0
                GetLgControlFromIndex(0).Focus()
        End Select
        ' This runs only after focus has moved without error, so the next edit compares against
        ' this character.
        astrBreite(i) = tb.Text

        Exit Sub

' Reached when a Focus call fails; the box is emptied, while astrBreite keeps its previous value.
L0:
        GetBgControlFromIndex(i).Text = ""
    End Sub


    ''' <summary>
    ''' On entry the box's single character is selected so that a typed key replaces it; txtBg5, the
    ''' separator, is not wired to this handler.
    ''' </summary>
    Private Sub txtBreite_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
    txtBg3.GotFocus, _
    txtBg4.GotFocus, _
    txtBg2.GotFocus, _
    txtBg1.GotFocus, _
    txtBg0.GotFocus, _
    txtBg9.GotFocus, _
    txtBg8.GotFocus, _
    txtBg7.GotFocus, _
    txtBg6.GotFocus
        If blnLoad Then Exit Sub
        Dim tb As TextBox
        tb = sender

        If tb.Text <> "" Then
            tb.Select(0, 1)
            Application.DoEvents()
        End If

    End Sub

    ''' <summary>
    ''' Reapplies the one-character selection after a mouse click inside the box.
    ''' </summary>
    Private Sub txtBreite_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles _
    txtBg3.MouseUp, _
    txtBg4.MouseUp, _
    txtBg2.MouseUp, _
    txtBg1.MouseUp, _
    txtBg0.MouseUp, _
    txtBg9.MouseUp, _
    txtBg8.MouseUp, _
    txtBg7.MouseUp, _
    txtBg6.MouseUp
        If blnLoad Then Exit Sub
        Dim tb As TextBox
        tb = sender

        If tb.Text <> "" Then
            tb.Select(0, 1)
            Application.DoEvents()
        End If

    End Sub

    ''' <summary>
    ''' Arrow keys move between boxes and cross between the two rows; Up and Down toggle the
    ''' hemisphere letter. Errors are resumed and checked through Err.Number, so a failing Focus
    ''' falls back to the box two positions away.
    ''' </summary>
    Private Sub txtBreite_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles _
    txtBg3.KeyDown, _
    txtBg4.KeyDown, _
    txtBg2.KeyDown, _
    txtBg1.KeyDown, _
    txtBg0.KeyDown, _
    txtBg9.KeyDown, _
    txtBg8.KeyDown, _
    txtBg7.KeyDown, _
    txtBg6.KeyDown, _
    txtBg5.KeyDown
        If blnLoad Then Exit Sub
        Dim tb As TextBox
        tb = sender
        Dim i As Integer
        For i = 0 To 9
            If tb Is GetBgControlFromIndex(i) Then Exit For
        Next
        On Error Resume Next
        Err.Clear()
        Select Case e.KeyCode
            Case Keys.Left
                ' Left from the hemisphere box jumps to the last longitude box.
                If i = 0 Then
                    GetLgControlFromIndex(10).Focus()
                Else
                    GetBgControlFromIndex(i - 1).Focus()
                    If Err.Number Then GetBgControlFromIndex(i - 2).Focus()
                End If
            Case Keys.Right
                ' Right from the last latitude digit continues in the longitude hemisphere box.
                If i = 9 Then
                    GetLgControlFromIndex(0).Focus()
                Else
                    GetBgControlFromIndex(i + 1).Focus()
                    If Err.Number Then GetBgControlFromIndex(i + 2).Focus()
                End If
            ' Only box 0 reacts, and a letter that is neither N nor S is left as it is.
            Case Keys.Up, Keys.Down
                If i = 0 Then
                    If UCase(GetBgControlFromIndex(i).Text) = "N" Then
                        GetBgControlFromIndex(i).Text = "S"
                    ElseIf UCase(GetBgControlFromIndex(i).Text) = "S" Then
                        GetBgControlFromIndex(i).Text = "N"
                    End If
                End If
            ' Acts only when the current box is already empty: the previous box is focused and
            ' emptied, or the box two back if that Focus failed.
            Case Keys.Back
                If GetBgControlFromIndex(i).Text = "" Then
                    GetBgControlFromIndex(i - 1).Focus()
                    If Err.Number Then
                        GetBgControlFromIndex(i - 2).Focus()
                        GetBgControlFromIndex(i - 2).Text = ""
                    Else
                        GetBgControlFromIndex(i - 1).Text = ""
                    End If
                End If
        End Select
L0:
        ' Switches off the Resume Next handling set above.
        On Error GoTo 0
    End Sub


    ''' <summary>
    ''' Toggles the letter, and any text other than W becomes W.
    ''' </summary>
    Private Sub txtLg0_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtLg0.MouseDoubleClick

        With txtLg0
            If .Text.ToUpper = "W" Then
                .Text = "E"
            Else
                .Text = "W"
            End If
        End With

    End Sub

    ''' <summary>
    ''' Applies the latitude handler's filtering to the eleven longitude boxes, with a Try block in
    ''' place of On Error.
    ''' </summary>
    Private Sub txtLaenge_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
        txtLg5.TextChanged, _
        txtLg6.TextChanged, _
        txtLg4.TextChanged, _
        txtLg3.TextChanged, _
        txtLg2.TextChanged, _
        txtLg1.TextChanged, _
        txtLg0.TextChanged, _
        txtLg9.TextChanged, _
        txtLg8.TextChanged, _
        txtLg7.TextChanged, _
        txtLg10.TextChanged

        If blnLoad Then Exit Sub

        Dim tb As TextBox
        tb = sender
        Dim i As Integer
        For i = 0 To 10
            If tb Is GetLgControlFromIndex(i) Then Exit For
        Next

        If tb.Text.Length > 1 Then
            If (astrLaenge(i) = tb.Text.Substring(0, 1)) Then
                tb.Text = tb.Text.Substring(1, 1)
            Else
                tb.Text = tb.Text.Substring(0, 1)
            End If
        End If

        ' As for latitude, a digit box reverts to its stored character on non-numeric or empty
        ' text.
        If ((i <> 0) And (Not IsNumeric(tb.Text))) Then
            tb.Text = astrLaenge(i)
            Exit Sub
        End If

        Try
            Select Case i
                Case 0
                    ' Anything other than E or W becomes E, and the letter is then uppercased.
                    If UCase(GetLgControlFromIndex(0).Text) <> "E" And _
                        UCase(GetLgControlFromIndex(0).Text) <> "W" Then GetLgControlFromIndex(0).Text = "E"

                    GetLgControlFromIndex(0).Text = UCase(GetLgControlFromIndex(0).Text)
                    GetLgControlFromIndex(i + 1).Focus()

                Case 1, 2, 3, 4, 7, 8, 9
                    GetLgControlFromIndex(i + 1).Focus()

                ' Index 5 is the last whole-minute digit, so focus skips the separator box at
                ' index 6.
                Case 5
                    GetLgControlFromIndex(i + 2).Focus()

                ' The last box has no successor in this control, so the host is told through
                ' SetFocusNextControl.
                Case 10
                    RaiseEvent SetFocusNextControl()
            End Select
            ' Reached only if focusing did not throw; on an exception the box is emptied instead
            ' and the stored character is kept.
            astrLaenge(i) = tb.Text
        Catch ex As Exception

            GetLgControlFromIndex(i).Text = ""

        End Try

    End Sub


    ''' <summary>
    ''' Gives the same one-character selection on focus; txtLg6, the separator, is not wired here.
    ''' </summary>
    Private Sub txtLaenge_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
    txtLg3.GotFocus, _
    txtLg4.GotFocus, _
    txtLg2.GotFocus, _
    txtLg1.GotFocus, _
    txtLg0.GotFocus, _
    txtLg9.GotFocus, _
    txtLg8.GotFocus, _
    txtLg7.GotFocus, _
    txtLg5.GotFocus, _
    txtLg10.GotFocus
        If blnLoad Then Exit Sub
        Dim tb As TextBox
        tb = sender
        If tb.Text <> "" Then
            tb.Select(0, 1)
            Application.DoEvents()
        End If

    End Sub

    Private Sub txtLaenge_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles _
    txtLg3.MouseUp, _
    txtLg4.MouseUp, _
    txtLg2.MouseUp, _
    txtLg1.MouseUp, _
    txtLg0.MouseUp, _
    txtLg9.MouseUp, _
    txtLg8.MouseUp, _
    txtLg7.MouseUp, _
    txtLg5.MouseUp, _
    txtLg10.MouseUp
        If blnLoad Then Exit Sub
        Dim tb As TextBox
        tb = sender

        If tb.Text <> "" Then
            tb.Select(0, 1)
            Application.DoEvents()
        End If
    End Sub


    Private Sub txtLaenge_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles _
    txtLg3.KeyDown, _
    txtLg4.KeyDown, _
    txtLg2.KeyDown, _
    txtLg1.KeyDown, _
    txtLg0.KeyDown, _
    txtLg5.KeyDown, _
    txtLg9.KeyDown, _
    txtLg8.KeyDown, _
    txtLg7.KeyDown, _
    txtLg6.KeyDown, _
    txtLg10.KeyDown

        If blnLoad Then Exit Sub
        Dim tb As TextBox
        tb = sender
        Dim i As Integer
        ' The loop stops at 9; for txtLg10 it runs to its end and leaves i at 10, which is that
        ' box's index.
        For i = 0 To 9
            If tb Is GetLgControlFromIndex(i) Then Exit For
        Next

        On Error Resume Next
        Err.Clear()
        Select Case e.KeyCode
            Case Keys.Left
                ' Left from the hemisphere box goes back to the last latitude digit.
                If i = 0 Then
                    GetBgControlFromIndex(9).Focus()
                Else
                    GetLgControlFromIndex(i - 1).Focus()
                    If Err.Number Then
                        GetLgControlFromIndex(i - 2).Focus()
                    End If
                End If

            Case Keys.Right
                ' Right from the last box wraps to this row's hemisphere box, not to the latitude
                ' row.
                If i = 10 Then
                    GetLgControlFromIndex(0).Focus()
                Else
                    GetLgControlFromIndex(i + 1).Focus()
                    If Err.Number Then
                        GetLgControlFromIndex(i + 2).Focus()
                    End If
                End If

            Case Keys.Up, Keys.Down
                If i = 0 Then
                    If UCase(GetLgControlFromIndex(i).Text) = "E" Then
                        GetLgControlFromIndex(i).Text = "W"
                    ElseIf UCase(GetLgControlFromIndex(i).Text) = "W" Then
                        GetLgControlFromIndex(i).Text = "E"
                    End If
                End If

            ' Backspace in an empty box moves back and empties the previous box, or the box two
            ' back if that Focus failed.
            Case Keys.Back
                If GetLgControlFromIndex(i).Text = "" Then
                    GetLgControlFromIndex(i - 1).Focus()

                    If Err.Number Then
                        GetLgControlFromIndex(i - 2).Focus()
                        GetLgControlFromIndex(i - 2).Text = ""
                    Else
                        GetLgControlFromIndex(i - 1).Text = ""
                    End If
                End If
        End Select


    End Sub

    ''' <summary>
    ''' Parses the ten-character longitude body "dddmm.mmmm" and returns 0 with signed degrees in
    ''' dLaenge, or a nonzero code without setting dLaenge. Example: "00815.0000" with W gives 8 +
    ''' 15/60 = 8.25, stored as -8.25.
    ''' </summary>
    Private Function CheckLaenge(ByVal sLaenge As String, _
                                 ByVal WE As String, _
                                 ByRef dLaenge As Double) As Byte
        ' 0=Ok
        ' 1=Laenge
        ' 2=Laenge nicht numerisch
        ' 3=Bereichfehler Grad
        ' 4=Laenge nicht numerisch
        ' 5=Bereichsfehler Min
        ' 8=Bereichsfehler Grad

        If UCase(WE) <> "W" And UCase(WE) <> "E" Then Return 1

        ' An empty box makes the string shorter than ten characters, so missing digits fail here
        ' with code 1.
        If Len(sLaenge) <> 10 Then Return 1

        Dim sTemp As String
        Dim dGrad, dMin As Double

        sTemp = sLaenge.Substring(0, 3)
        If Not IsNumeric(sTemp) Then Return 2

        dGrad = CDbl(sTemp)
        If dGrad < 0 Or dGrad > 180 Then Return 3

        ' Characters 4 to 10 are the minutes; the point is swapped for the culture's decimal
        ' separator so that IsNumeric and CDbl read the fraction.
        sTemp = Mid(sLaenge, 4, 7)
        sTemp = sTemp.Replace(".", NumberDecimalSeparator)

        If Not IsNumeric(sTemp) Then Return 4

        dMin = CDbl(sTemp)
        If dMin < 0 Or dMin > 60 Then Return 5

        ' Degrees and minutes can each be in range yet exceed 180 together: 180 degrees and 30
        ' minutes give 180.5 and code 8.
        dGrad = dGrad + dMin / 60
        If dGrad > 180 Then
            Return 8
        Else
            dLaenge = dGrad
            If UCase(WE) = "W" Then
                dLaenge = -dLaenge
            End If
        End If
        Return 0

    End Function

    ''' <summary>
    ''' Latitude counterpart of CheckLaenge for the nine-character body "ddmm.mmmm". Example:
    ''' "5230.0000" with N gives 52 + 30/60 = 52.5, and with S gives -52.5.
    ''' </summary>
    Private Function CheckBreite(ByVal sBreite As String, _
                                 ByVal NS As String, _
                                 ByRef dBreite As Double) As Byte
        ' 0=Ok
        ' 1=Breite
        ' 2=Breite nicht numerisch
        ' 3=Bereichfehler Grad
        ' 4=Breite nicht numerisch
        ' 5=Bereichsfehler Min
        ' 8=Bereichsfehler Grad

        If UCase(NS) <> "N" And UCase(NS) <> "S" Then Return 1
        If Len(sBreite) <> 9 Then Return 1

        Dim sTemp As String
        Dim dGrad, dMin As Double

        sTemp = sBreite.Substring(0, 2)
        If Not IsNumeric(sTemp) Then Return 2

        dGrad = CDbl(sTemp)
        If dGrad < 0 Or dGrad > 90 Then Return 3

        ' Characters 3 to 9 hold the minutes together with their point.
        sTemp = Mid(sBreite, 3, 7)
        sTemp = sTemp.Replace(".", NumberDecimalSeparator)

        If Not IsNumeric(sTemp) Then Return 4

        dMin = CDbl(sTemp)
        If dMin < 0 Or dMin > 60 Then Return 5

        ' Example: 90 degrees and 0.5 minutes pass both range checks but total just over 90, which
        ' returns 8.
        dGrad = dGrad + dMin / 60
        If dGrad > 90 Then
            Return 8
        Else
            dBreite = dGrad
            If UCase(NS) = "S" Then
                dBreite = -dBreite
            End If
        End If
        Return 0

    End Function

    ''' <summary>
    ''' Whole degrees come from Fix after Math.Abs, and the remainder times 60 gives the minutes;
    ''' any exception yields an empty string.
    ''' </summary>
    Private Function DoubleToNMEABreite(ByVal dblBreite As Double) As String
        Dim sTmp As String
        Try
            If dblBreite < 0 Then
                sTmp = "S"
            Else
                sTmp = "N"
            End If
            dblBreite = Math.Abs(dblBreite)
            ' Minutes are rounded to four decimals, so a fraction very close to a whole degree can
            ' show as 60.0000, which CheckBreite still accepts.
            sTmp = sTmp & Format(Fix(dblBreite), "00") & Format((dblBreite - Fix(dblBreite)) * 60, "00.0000")
            ' Format writes the current culture's decimal sign, so position 6 is overwritten with
            ' a point, keeping the separator box's character fixed.
            Mid(sTmp, 6, 1) = "."
            Return sTmp
        Catch ex As Exception
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Longitude version with three degree digits, giving eleven characters and the point at
    ''' position 7.
    ''' </summary>
    Private Function DoubleToNMEALaenge(ByVal dblLaenge As Double) As String
        Dim sTmp As String

        Try
            If dblLaenge < 0 Then
                sTmp = "W"
            Else
                sTmp = "E"
            End If
            dblLaenge = Math.Abs(dblLaenge)
            sTmp = sTmp & Format(Fix(dblLaenge), "000") & Format((dblLaenge - Fix(dblLaenge)) * 60, "00.0000")
            Mid(sTmp, 7, 1) = "."
            Return sTmp
        Catch ex As Exception
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Maps a latitude box index to its text box; indexes outside 0 to 9 give Nothing.
    ''' </summary>
    Private Function GetBgControlFromIndex(ByVal index As Integer) As TextBox_DK
        Select Case index
            Case 0 : Return txtBg0
            Case 1 : Return txtBg1
            Case 2 : Return txtBg2
            Case 3 : Return txtBg3
            Case 4 : Return txtBg4
            Case 5 : Return txtBg5
            Case 6 : Return txtBg6
            Case 7 : Return txtBg7
            Case 8 : Return txtBg8
            Case 9 : Return txtBg9
            Case Else : Return Nothing
        End Select
    End Function

    Private Function GetLgControlFromIndex(ByVal index As Integer) As TextBox_DK
        Select Case index
            Case 0 : Return txtLg0
            Case 1 : Return txtLg1
            Case 2 : Return txtLg2
            Case 3 : Return txtLg3
            Case 4 : Return txtLg4
            Case 5 : Return txtLg5
            Case 6 : Return txtLg6
            Case 7 : Return txtLg7
            Case 8 : Return txtLg8
            Case 9 : Return txtLg9
            Case 10 : Return txtLg10
            Case Else : Return Nothing
        End Select
    End Function

    ''' <summary>
    ''' Longitude is checked before latitude; on the first failure a message is shown, focus goes to
    ''' that row's first degree digit, and False is returned with oGeoPos unchanged.
    ''' </summary>
    Public Function CalcGeoPos() As Boolean
        Dim dboBreite As Double
        Dim dboLaenge As Double
        Dim sLaenge, sBreite As String

        ' The separator box is skipped and a literal point is inserted, so the string has
        ' CheckLaenge's fixed layout whatever txtLg6 holds.
        sLaenge = txtLg1.Text & txtLg2.Text & txtLg3.Text & txtLg4.Text & txtLg5.Text & "." & txtLg7.Text & txtLg8.Text & txtLg9.Text & txtLg10.Text

        If CheckLaenge(sLaenge, txtLg0.Text, dboLaenge) <> 0 Then
            Msg_DK.Message(My.Resources.PositionFalsch_Laenge & vbNewLine & My.Resources.Position_EigabeWiederholen, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
            txtLg1.Focus()
            Return False
        End If

        sBreite = txtBg1.Text & txtBg2.Text & txtBg3.Text & txtBg4.Text & "." & txtBg6.Text & txtBg7.Text & txtBg8.Text & txtBg9.Text

        If CheckBreite(sBreite, txtBg0.Text, dboBreite) <> 0 Then
            Msg_DK.Message(My.Resources.PositionFalsch_Breite & vbNewLine & My.Resources.Position_EigabeWiederholen, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
            txtBg1.Focus()
            Return False
        End If

        If oGeoPos Is Nothing Then
            oGeoPos = New VistaCore.cGeoPos
        End If

        ' Longitude goes to x and latitude to y, matching the GeoPos setter; both are narrowed to
        ' Single.
        oGeoPos.x = CSng(dboLaenge)
        oGeoPos.y = CSng(dboBreite)

        Return True

    End Function

#End Region

    Private Sub ucPositionInput_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class
