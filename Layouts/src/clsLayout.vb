' Switches the application's color scheme to one of six stored presets, chosen by index. The
' chosen preset's fourteen colors are read from My.Settings and passed to DKTools.SetLayout.
' Config.clsDaten.Save is then called. Because SetLayout is Shared, callers use it directly
' without creating a clsLayout instance.
Imports BelneNix
Imports elvelix.vistanaut
Imports BelneNix.DKTools

Public Class clsLayout

    ''' <summary>
    ''' intLayout is zero-based and only 0 through 5 match a Case. Any other value, such as -1 or 6,
    ''' skips every branch, so no colors are passed on, but the Save at the end still runs.
    ''' </summary>
    Public Shared Sub SetLayout(intLayout As Integer)

        ' Each Case n reads the settings whose names end in _F(n+1). For example, intLayout 2 uses
        ' the _F3 values, such as BackColorEdit_F3 and TitelLeisteColor2_F3.
        Select Case intLayout
            Case 0
                ' Every branch passes the same fourteen settings in the same order, differing only
                ' in suffix. Reordering the arguments in one branch alone would give
                ' DKTools.SetLayout a mismatched scheme. A seventh preset needs its own _F7
                ' settings and a new Case.
                DKTools.SetLayout(My.Settings.BackColorEdit_F1, My.Settings.BackColorGrid_F1, My.Settings.BackColorForm_F1, My.Settings.ButtonCheckedColor1_F1, My.Settings.ButtonCheckedColor2_F1, My.Settings.ButtonColor1_F1, My.Settings.ButtonColor2_F1, My.Settings.ForeColorEdit_F1, My.Settings.ForeColorLabel_F1, My.Settings.FormBorderColor_F1, My.Settings.MenuAreaBackColor_F1, My.Settings.MenuAreaLineColor_F1, My.Settings.TitelLeisteColor1_F1, My.Settings.TitelLeisteColor2_F1)
            Case 1
                DKTools.SetLayout(My.Settings.BackColorEdit_F2, My.Settings.BackColorGrid_F2, My.Settings.BackColorForm_F2, My.Settings.ButtonCheckedColor1_F2, My.Settings.ButtonCheckedColor2_F2, My.Settings.ButtonColor1_F2, My.Settings.ButtonColor2_F2, My.Settings.ForeColorEdit_F2, My.Settings.ForeColorLabel_F2, My.Settings.FormBorderColor_F2, My.Settings.MenuAreaBackColor_F2, My.Settings.MenuAreaLineColor_F2, My.Settings.TitelLeisteColor1_F2, My.Settings.TitelLeisteColor2_F2)
            Case 2
                DKTools.SetLayout(My.Settings.BackColorEdit_F3, My.Settings.BackColorGrid_F3, My.Settings.BackColorForm_F3, My.Settings.ButtonCheckedColor1_F3, My.Settings.ButtonCheckedColor2_F3, My.Settings.ButtonColor1_F3, My.Settings.ButtonColor2_F3, My.Settings.ForeColorEdit_F3, My.Settings.ForeColorLabel_F3, My.Settings.FormBorderColor_F3, My.Settings.MenuAreaBackColor_F3, My.Settings.MenuAreaLineColor_F3, My.Settings.TitelLeisteColor1_F3, My.Settings.TitelLeisteColor2_F3)
            Case 3
                DKTools.SetLayout(My.Settings.BackColorEdit_F4, My.Settings.BackColorGrid_F4, My.Settings.BackColorForm_F4, My.Settings.ButtonCheckedColor1_F4, My.Settings.ButtonCheckedColor2_F4, My.Settings.ButtonColor1_F4, My.Settings.ButtonColor2_F4, My.Settings.ForeColorEdit_F4, My.Settings.ForeColorLabel_F4, My.Settings.FormBorderColor_F4, My.Settings.MenuAreaBackColor_F4, My.Settings.MenuAreaLineColor_F4, My.Settings.TitelLeisteColor1_F4, My.Settings.TitelLeisteColor2_F4)
            Case 4
                DKTools.SetLayout(My.Settings.BackColorEdit_F5, My.Settings.BackColorGrid_F5, My.Settings.BackColorForm_F5, My.Settings.ButtonCheckedColor1_F5, My.Settings.ButtonCheckedColor2_F5, My.Settings.ButtonColor1_F5, My.Settings.ButtonColor2_F5, My.Settings.ForeColorEdit_F5, My.Settings.ForeColorLabel_F5, My.Settings.FormBorderColor_F5, My.Settings.MenuAreaBackColor_F5, My.Settings.MenuAreaLineColor_F5, My.Settings.TitelLeisteColor1_F5, My.Settings.TitelLeisteColor2_F5)
            Case 5
                DKTools.SetLayout(My.Settings.BackColorEdit_F6, My.Settings.BackColorGrid_F6, My.Settings.BackColorForm_F6, My.Settings.ButtonCheckedColor1_F6, My.Settings.ButtonCheckedColor2_F6, My.Settings.ButtonColor1_F6, My.Settings.ButtonColor2_F6, My.Settings.ForeColorEdit_F6, My.Settings.ForeColorLabel_F6, My.Settings.FormBorderColor_F6, My.Settings.MenuAreaBackColor_F6, My.Settings.MenuAreaLineColor_F6, My.Settings.TitelLeisteColor1_F6, My.Settings.TitelLeisteColor2_F6)
        End Select
        ' This call sits after End Select, so it runs for every intLayout, matched or not.
        Config.clsDaten.Save()
    End Sub


End Class
