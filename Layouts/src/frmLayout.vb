Imports BelneNix.DKConst
Imports TeamKernel.TeamTools
Imports elvelix.vistanaut.Config

Public Class frmLayout

    ''' <summary>
    ''' InitializeComponent must run first because it creates every control the following lines read
    ''' and write, including btnDK, lblDK and txtDK, whose look is copied.
    ''' </summary>
    Public Sub New()
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()
        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

        'Werte zuweisen
        With btnVorschau
            ' The preview button takes its shape, border, font, blend and mouse-over settings from
            ' btnDK, so only the scheme colours set in cmbLayouts_SelectedIndexChanged differ
            ' between the two. MouseOverColor is copied once here and does not change with the
            ' selected scheme.
            .BorderWidth3D = btnDK.BorderWidth3D
            .BorderSize = btnDK.BorderSize
            .Font = btnDK.Font
            .BlendMode = btnDK.BlendMode
            .IlluminationAngle = btnDK.IlluminationAngle
            .CornerRoundness = btnDK.CornerRoundness
            .MouseOverColor = btnDK.MouseOverColor
        End With

        ' Only the font is copied for the preview label and text box; their colours come from the
        ' selected scheme.
        With lblVorschau
            .Font = lblDK.Font
        End With

        With txtVorschau
            .Font = txtDK.Font
        End With


        'Werte zuweisen
        cmbLayouts.Items.Add(My.Resources.Blau)
        ' Together with the Blau entry above, these entries must stay in this order, because
        ' btnSave passes the item index straight to clsLayout.SetLayout, where 0 is Blau and 5 is
        ' Grau.
        cmbLayouts.Items.Add(My.Resources.Gruen)
        cmbLayouts.Items.Add(My.Resources.Rot)
        cmbLayouts.Items.Add(My.Resources.Lila)
        cmbLayouts.Items.Add(My.Resources.Schwarz)
        cmbLayouts.Items.Add(My.Resources.Grau)

        'Aktuelle Auswahl setzen
        Try
            ' Assigning SelectedIndex raises SelectedIndexChanged, so the preview shows the stored
            ' scheme as soon as the dialog opens. A stored -1 leaves nothing selected. Any other
            ' value outside 0 to 5 throws, and the empty Catch leaves the list unselected and the
            ' preview in its designer colours.
            cmbLayouts.SelectedIndex = clsDaten.LayoutNr
        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' Mirrors clsLayout.SetLayout for the preview. Each case reads the same _F1 to _F6 settings
    ''' for the selected index and passes them through CheckNachtsichtColor, so the preview matches
    ''' what Save will apply. An index of -1 matches no case and leaves the preview unchanged.
    ''' </summary>
    Private Sub cmbLayouts_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbLayouts.SelectedIndexChanged

        Select Case cmbLayouts.SelectedIndex
            Case 0 'Blau
                ' The panel stands in for a whole form; Invalidate is called so that its border
                ' and background are redrawn in the new colours.
                With panTestForm
                    .BorderColor = CheckNachtsichtColor(My.Settings.FormBorderColor_F1)
                    .BackColor = CheckNachtsichtColor(My.Settings.BackColorForm_F1)
                    .Invalidate()
                End With

                ' Both title bar colours are set before the single Invalidate, so the bar is
                ' redrawn once with the new pair.
                With tbVorschau
                    .Color1 = CheckNachtsichtColor(My.Settings.TitelLeisteColor1_F1)
                    .Color2 = CheckNachtsichtColor(My.Settings.TitelLeisteColor2_F1)
                    .Invalidate()
                End With

                With btnVorschau
                    .Color1 = CheckNachtsichtColor(My.Settings.ButtonColor1_F1)
                    .Color2 = CheckNachtsichtColor(My.Settings.ButtonColor2_F1)
                    .CheckedColor1 = CheckNachtsichtColor(My.Settings.ButtonCheckedColor1_F1)
                    .CheckedColor2 = CheckNachtsichtColor(My.Settings.ButtonCheckedColor2_F1)
                    ' The button text takes the label foreground colour, since the scheme has no
                    ' separate button text colour. The scheme's mouse-over colour is not
                    ' previewed.
                    .ForeColor = CheckNachtsichtColor(My.Settings.ForeColorLabel_F1)
                End With

                With lblVorschau
                    .ForeColor = CheckNachtsichtColor(My.Settings.ForeColorLabel_F1)
                End With

                With txtVorschau
                    .ForeColor = CheckNachtsichtColor(My.Settings.ForeColorEdit_F1)
                    .BackColor = CheckNachtsichtColor(My.Settings.BackColorEdit_F1)
                End With

            ' Cases 1 to 5 repeat case 0 with the settings suffix raised by one, so index n reads
            ' the _F(n+1) values. A change to which controls are previewed has to be made in all
            ' six cases.
            Case 1 'Green
                With panTestForm
                    .BorderColor = CheckNachtsichtColor(My.Settings.FormBorderColor_F2)
                    .BackColor = CheckNachtsichtColor(My.Settings.BackColorForm_F2)
                    .Invalidate()
                End With

                With tbVorschau
                    .Color1 = CheckNachtsichtColor(My.Settings.TitelLeisteColor1_F2)
                    .Color2 = CheckNachtsichtColor(My.Settings.TitelLeisteColor2_F2)
                    .Invalidate()
                End With

                With btnVorschau
                    .Color1 = CheckNachtsichtColor(My.Settings.ButtonColor1_F2)
                    .Color2 = CheckNachtsichtColor(My.Settings.ButtonColor2_F2)
                    .CheckedColor1 = CheckNachtsichtColor(My.Settings.ButtonCheckedColor1_F2)
                    .CheckedColor2 = CheckNachtsichtColor(My.Settings.ButtonCheckedColor2_F2)
                    .ForeColor = CheckNachtsichtColor(My.Settings.ForeColorLabel_F2)
                End With

                With lblVorschau
                    .ForeColor = CheckNachtsichtColor(My.Settings.ForeColorLabel_F2)
                End With

                With txtVorschau
                    .ForeColor = CheckNachtsichtColor(My.Settings.ForeColorEdit_F2)
                    .BackColor = CheckNachtsichtColor(My.Settings.BackColorEdit_F2)
                End With

            Case 2 'Red
                With panTestForm
                    .BorderColor = CheckNachtsichtColor(My.Settings.FormBorderColor_F3)
                    .BackColor = CheckNachtsichtColor(My.Settings.BackColorForm_F3)
                    .Invalidate()
                End With

                With tbVorschau
                    .Color1 = CheckNachtsichtColor(My.Settings.TitelLeisteColor1_F3)
                    .Color2 = CheckNachtsichtColor(My.Settings.TitelLeisteColor2_F3)
                    .Invalidate()
                End With

                With btnVorschau
                    .Color1 = CheckNachtsichtColor(My.Settings.ButtonColor1_F3)
                    .Color2 = CheckNachtsichtColor(My.Settings.ButtonColor2_F3)
                    .CheckedColor1 = CheckNachtsichtColor(My.Settings.ButtonCheckedColor1_F3)
                    .CheckedColor2 = CheckNachtsichtColor(My.Settings.ButtonCheckedColor2_F3)
                    .ForeColor = CheckNachtsichtColor(My.Settings.ForeColorLabel_F3)
                End With

                With lblVorschau
                    .ForeColor = CheckNachtsichtColor(My.Settings.ForeColorLabel_F3)
                End With

                With txtVorschau
                    .ForeColor = CheckNachtsichtColor(My.Settings.ForeColorEdit_F3)
                    .BackColor = CheckNachtsichtColor(My.Settings.BackColorEdit_F3)
                End With

            Case 3 'Purple
                With panTestForm
                    .BorderColor = CheckNachtsichtColor(My.Settings.FormBorderColor_F4)
                    .BackColor = CheckNachtsichtColor(My.Settings.BackColorForm_F4)
                    .Invalidate()
                End With

                With tbVorschau
                    .Color1 = CheckNachtsichtColor(My.Settings.TitelLeisteColor1_F4)
                    .Color2 = CheckNachtsichtColor(My.Settings.TitelLeisteColor2_F4)
                    .Invalidate()
                End With

                With btnVorschau
                    .Color1 = CheckNachtsichtColor(My.Settings.ButtonColor1_F4)
                    .Color2 = CheckNachtsichtColor(My.Settings.ButtonColor2_F4)
                    .CheckedColor1 = CheckNachtsichtColor(My.Settings.ButtonCheckedColor1_F4)
                    .CheckedColor2 = CheckNachtsichtColor(My.Settings.ButtonCheckedColor2_F4)
                    .ForeColor = CheckNachtsichtColor(My.Settings.ForeColorLabel_F4)
                End With

                With lblVorschau
                    .ForeColor = CheckNachtsichtColor(My.Settings.ForeColorLabel_F4)
                End With

                With txtVorschau
                    .ForeColor = CheckNachtsichtColor(My.Settings.ForeColorEdit_F4)
                    .BackColor = CheckNachtsichtColor(My.Settings.BackColorEdit_F4)
                End With
            ' Index 4 reads the _F5 settings, matching Layout5 in clsLayout.
            Case 4
                With panTestForm
                    .BorderColor = CheckNachtsichtColor(My.Settings.FormBorderColor_F5)
                    .BackColor = CheckNachtsichtColor(My.Settings.BackColorForm_F5)
                    .Invalidate()
                End With

                With tbVorschau
                    .Color1 = CheckNachtsichtColor(My.Settings.TitelLeisteColor1_F5)
                    .Color2 = CheckNachtsichtColor(My.Settings.TitelLeisteColor2_F5)
                    .Invalidate()
                End With

                With btnVorschau
                    .Color1 = CheckNachtsichtColor(My.Settings.ButtonColor1_F5)
                    .Color2 = CheckNachtsichtColor(My.Settings.ButtonColor2_F5)
                    .CheckedColor1 = CheckNachtsichtColor(My.Settings.ButtonCheckedColor1_F5)
                    .CheckedColor2 = CheckNachtsichtColor(My.Settings.ButtonCheckedColor2_F5)
                    .ForeColor = CheckNachtsichtColor(My.Settings.ForeColorLabel_F5)
                End With

                With lblVorschau
                    .ForeColor = CheckNachtsichtColor(My.Settings.ForeColorLabel_F5)
                End With

                With txtVorschau
                    .ForeColor = CheckNachtsichtColor(My.Settings.ForeColorEdit_F5)
                    .BackColor = CheckNachtsichtColor(My.Settings.BackColorEdit_F5)
                End With
            Case 5 'Grau
                With panTestForm
                    .BorderColor = CheckNachtsichtColor(My.Settings.FormBorderColor_F6)
                    .BackColor = CheckNachtsichtColor(My.Settings.BackColorForm_F6)
                    .Invalidate()
                End With

                With tbVorschau
                    .Color1 = CheckNachtsichtColor(My.Settings.TitelLeisteColor1_F6)
                    .Color2 = CheckNachtsichtColor(My.Settings.TitelLeisteColor2_F6)
                    .Invalidate()
                End With

                With btnVorschau
                    .Color1 = CheckNachtsichtColor(My.Settings.ButtonColor1_F6)
                    .Color2 = CheckNachtsichtColor(My.Settings.ButtonColor2_F6)
                    .CheckedColor1 = CheckNachtsichtColor(My.Settings.ButtonCheckedColor1_F6)
                    .CheckedColor2 = CheckNachtsichtColor(My.Settings.ButtonCheckedColor2_F6)
                    .ForeColor = CheckNachtsichtColor(My.Settings.ForeColorLabel_F6)
                End With

                With lblVorschau
                    .ForeColor = CheckNachtsichtColor(My.Settings.ForeColorLabel_F6)
                End With

                With txtVorschau
                    .ForeColor = CheckNachtsichtColor(My.Settings.ForeColorEdit_F6)
                    .BackColor = CheckNachtsichtColor(My.Settings.BackColorEdit_F6)
                End With

        End Select

    End Sub


    ''' <summary>
    ''' The Get helpers derive colours from one base colour using Color_Abdunkeln and
    ''' Color_Aufhellen; this one passes 60 to Color_Abdunkeln.
    ''' </summary>
    Private Function GetBorderColor(ByVal col As Color) As Color
        Return Color_Abdunkeln(col, 60)
    End Function
    ''' <summary>
    ''' Returns the base colour unchanged, so the first title bar colour is the base itself.
    ''' </summary>
    Private Function GetTitelBarColor1(ByVal col As Color) As Color
        Return col
    End Function
    ''' <summary>
    ''' Passes 90 to Color_Aufhellen for the second title bar colour.
    ''' </summary>
    Private Function GetTitelBarColor2(ByVal col As Color) As Color
        Return Color_Aufhellen(col, 90)
    End Function
    ''' <summary>
    ''' The two button helpers use the same amount, 40, in opposite directions: Color_Abdunkeln for
    ''' the first button colour and Color_Aufhellen for the second.
    ''' </summary>
    Private Function GetButtonColor1(ByVal col As Color) As Color
        Return Color_Abdunkeln(col, 40)
    End Function

    Private Function GetButtonColor2(ByVal col As Color) As Color
        Return Color_Aufhellen(col, 40)
    End Function


    ''' <summary>
    ''' Setting DialogResult closes a dialog shown with ShowDialog and returns Cancel to the caller;
    ''' no setting or layout is changed.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click

        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' Stores the index before SetLayout runs, and SetLayout writes the same value to LayoutNr
        ' again after applying the colours. If nothing is selected, -1 is stored and SetLayout
        ' applies no scheme.
        clsDaten.LayoutNr = cmbLayouts.SelectedIndex
        clsLayout.SetLayout(cmbLayouts.SelectedIndex)

        ' The dialog closes with OK only after SetLayout has applied the scheme, so the caller
        ' sees the new colours already in place.
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub


    Private Sub txtVorschau_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtVorschau.TextChanged

    End Sub
End Class
