' Applies one of six stored colour schemes to the application's standard form styling. SetLayout
' is the only public entry point. It maps a layout number from 0 to 5 onto a private routine. Each
' routine reads the twelve colours of its scheme from My.Settings (suffixes _F1 to _F6), passes
' each one through CheckNachtsichtColor and hands them in a fixed order to
' Form_DK.SetLayoutStandard. SetLayout then stores the number in Config.clsDaten.LayoutNr, which
' frmLayout reads to preselect its list.
Imports BelneNix
Imports BelneNix.DKConst
Imports elvelix.vistanaut
Imports System.Windows.Forms


''' <summary>
''' Holds no state of its own; every member is Shared, so callers use clsLayout.SetLayout without
''' creating an instance.
''' </summary>
Public Class clsLayout
    ''' <summary>
    ''' Layout is a zero-based index: 0 Blau, 1 Green, 2 Red, 3 Purple, 4 Schwarz, 5 Grau. This
    ''' matches the order in which frmLayout fills its combo box, so a list index can be passed
    ''' straight in, and reordering one means reordering the other.
    ''' </summary>
    Public Shared Sub SetLayout(ByVal Layout As Integer)
        ' A value outside 0 to 5, for example -1 when nothing is selected, matches no case, so no
        ' colours are applied.
        Select Case Layout
            Case 0
                Layout1()
            Case 1
                Layout2()
            Case 2
                Layout3()
            Case 3
                Layout4()
            Case 4
                Layout5()
            Case 5
                Layout6()
        End Select

        ' Runs whether or not a case matched, so LayoutNr holds whatever number was passed in,
        ' including one that applied nothing.
        Config.clsDaten.LayoutNr = Layout

    End Sub

    ''' <summary>
    ''' Scheme 0 reads the settings ending in _F1. SetLayoutStandard takes the colours in this fixed
    ''' order: form border, form background, the two title bar colours, the two button colours, the
    ''' two checked-button colours, button mouse-over, label text, edit text and edit background.
    ''' </summary>
    Private Shared Sub Layout1()
        'Blau
        With My.Settings
            ' The first argument names My.Settings in full while the rest use the With shorthand;
            ' both read the same settings object. Each colour goes through CheckNachtsichtColor
            ' before it is applied, the same as in the frmLayout preview.
            Form_DK.SetLayoutStandard(CheckNachtsichtColor(My.Settings.FormBorderColor_F1), _
                                       CheckNachtsichtColor(.BackColorForm_F1), _
                                       CheckNachtsichtColor(.TitelLeisteColor1_F1), _
                                       CheckNachtsichtColor(.TitelLeisteColor2_F1), _
                                       CheckNachtsichtColor(.ButtonColor1_F1), _
                                       CheckNachtsichtColor(.ButtonColor2_F1), _
                                       CheckNachtsichtColor(.ButtonCheckedColor1_F1), _
                                       CheckNachtsichtColor(.ButtonCheckedColor2_F1), _
                                       CheckNachtsichtColor(.ButtonMouseOverColor_F1), _
                                       CheckNachtsichtColor(.ForeColorLabel_F1), _
                                        CheckNachtsichtColor(.ForeColorEdit_F1), _
                                        CheckNachtsichtColor(.BackColorEdit_F1))
        End With

    End Sub
    ''' <summary>
    ''' Scheme 1, same twelve-colour order as Layout1, reading the settings ending in _F2.
    ''' </summary>
    Private Shared Sub Layout2()
        'Green
        With My.Settings
            Form_DK.SetLayoutStandard(CheckNachtsichtColor(.FormBorderColor_F2), _
                                        CheckNachtsichtColor(.BackColorForm_F2), _
                                       CheckNachtsichtColor(.TitelLeisteColor1_F2), _
                                       CheckNachtsichtColor(.TitelLeisteColor2_F2), _
                                       CheckNachtsichtColor(.ButtonColor1_F2), _
                                       CheckNachtsichtColor(.ButtonColor2_F2), _
                                       CheckNachtsichtColor(.ButtonCheckedColor1_F2), _
                                       CheckNachtsichtColor(.ButtonCheckedColor2_F2), _
                                       CheckNachtsichtColor(.ButtonMouseOverColor_F2), _
                                       CheckNachtsichtColor(.ForeColorLabel_F2), _
                                      CheckNachtsichtColor(.ForeColorEdit_F2), _
                                      CheckNachtsichtColor(.BackColorEdit_F2))
        End With
    End Sub
    ''' <summary>
    ''' Scheme 2, reading the settings ending in _F3.
    ''' </summary>
    Private Shared Sub Layout3()
        'Red
        With My.Settings
            Form_DK.SetLayoutStandard(CheckNachtsichtColor(.FormBorderColor_F3), _
                                        CheckNachtsichtColor(.BackColorForm_F3), _
                                       CheckNachtsichtColor(.TitelLeisteColor1_F3), _
                                       CheckNachtsichtColor(.TitelLeisteColor2_F3), _
                                       CheckNachtsichtColor(.ButtonColor1_F3), _
                                       CheckNachtsichtColor(.ButtonColor2_F3), _
                                    CheckNachtsichtColor(.ButtonCheckedColor1_F3), _
                                    CheckNachtsichtColor(.ButtonCheckedColor2_F3), _
                                    CheckNachtsichtColor(.ButtonMouseOverColor_F3), _
                                    CheckNachtsichtColor(.ForeColorLabel_F3), _
                                   CheckNachtsichtColor(.ForeColorEdit_F3), _
                                      CheckNachtsichtColor(.BackColorEdit_F3))
        End With
    End Sub
    ''' <summary>
    ''' Scheme 3, reading the settings ending in _F4.
    ''' </summary>
    Private Shared Sub Layout4()
        'Purple
        With My.Settings
            Form_DK.SetLayoutStandard(CheckNachtsichtColor(.FormBorderColor_F4), _
                                     CheckNachtsichtColor(.BackColorForm_F4), _
                                       CheckNachtsichtColor(.TitelLeisteColor1_F4), _
                                       CheckNachtsichtColor(.TitelLeisteColor2_F4), _
                                       CheckNachtsichtColor(.ButtonColor1_F4), _
                                       CheckNachtsichtColor(.ButtonColor2_F4), _
                                   CheckNachtsichtColor(.ButtonCheckedColor1_F4), _
                                   CheckNachtsichtColor(.ButtonCheckedColor2_F4), _
                                    CheckNachtsichtColor(.ButtonMouseOverColor_F4), _
                                  CheckNachtsichtColor(.ForeColorLabel_F4), _
                                    CheckNachtsichtColor(.ForeColorEdit_F4), _
                                      CheckNachtsichtColor(.BackColorEdit_F4))
        End With
    End Sub
    ''' <summary>
    ''' Scheme 4, reading the settings ending in _F5.
    ''' </summary>
    Private Shared Sub Layout5()
        'Schwarz
        With My.Settings
            Form_DK.SetLayoutStandard(CheckNachtsichtColor(.FormBorderColor_F5), _
                                       CheckNachtsichtColor(.BackColorForm_F5), _
                                       CheckNachtsichtColor(.TitelLeisteColor1_F5), _
                                       CheckNachtsichtColor(.TitelLeisteColor2_F5), _
                                       CheckNachtsichtColor(.ButtonColor1_F5), _
                                       CheckNachtsichtColor(.ButtonColor2_F5), _
                                 CheckNachtsichtColor(.ButtonCheckedColor1_F5), _
                                 CheckNachtsichtColor(.ButtonCheckedColor2_F5), _
                                  CheckNachtsichtColor(.ButtonMouseOverColor_F5), _
                                      CheckNachtsichtColor(.ForeColorLabel_F5), _
                                           CheckNachtsichtColor(.ForeColorEdit_F5), _
                                      CheckNachtsichtColor(.BackColorEdit_F5))
        End With
    End Sub
    ''' <summary>
    ''' Scheme 5 is the last index SetLayout accepts. A seventh scheme would need a new Case there,
    ''' a routine like this one, a new combo entry and a new preview case in frmLayout.
    ''' </summary>
    Private Shared Sub Layout6()
        'Grau
        With My.Settings
            Form_DK.SetLayoutStandard(CheckNachtsichtColor(.FormBorderColor_F6), _
                                       CheckNachtsichtColor(.BackColorForm_F6), _
                                       CheckNachtsichtColor(.TitelLeisteColor1_F6), _
                                       CheckNachtsichtColor(.TitelLeisteColor2_F6), _
                                       CheckNachtsichtColor(.ButtonColor1_F6), _
                                       CheckNachtsichtColor(.ButtonColor2_F6), _
                               CheckNachtsichtColor(.ButtonCheckedColor1_F6), _
                               CheckNachtsichtColor(.ButtonCheckedColor2_F6), _
                                    CheckNachtsichtColor(.ButtonMouseOverColor_F6), _
                                    CheckNachtsichtColor(.ForeColorLabel_F6), _
                                   CheckNachtsichtColor(.ForeColorEdit_F6), _
                                      CheckNachtsichtColor(.BackColorEdit_F6))
        End With
    End Sub
End Class
