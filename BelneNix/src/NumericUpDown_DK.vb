''' <summary>
''' Shows a numeric up/down control in the application's edit font and DKConst colors, with its spin
''' buttons replaced by styled Button_T arrow buttons once the window handle exists. SetSettings
''' runs from the constructor, then again after HandleCreated passes the new buttons to the base
''' class's Buttons method. ReadLayout skips either button that is Nothing, so it can safely run
''' from the constructor before any buttons are installed. ReadLayout is also the interface entry
''' point for recoloring after the scheme changes.
''' </summary>
Public Class NumericUpDown_DK
    Inherits TeamControls_V2.NumericUpDown_T
    Implements IColored_DKControl

    Public Sub New()
        Me.UpDownAlign = System.Windows.Forms.LeftRightAlignment.Right
        SetSettings()
    End Sub

    Private Sub NumericUpDown_DK_HandleCreated(sender As Object, e As EventArgs) Handles Me.HandleCreated

        Dim btnUp As New TeamControls_V2.Button_T
        Dim btnDown As New TeamControls_V2.Button_T
        SetButtonProp(btnUp)
        SetButtonProp(btnDown)
        ' Pure magenta in the arrow bitmaps is set as the transparent key color for both buttons.
        btnUp.ImageTransparentColor = System.Drawing.Color.FromArgb(255, 0, 255)
        btnUp.Image = My.Resources.Resources.UpButton
        btnDown.ImageTransparentColor = System.Drawing.Color.FromArgb(255, 0, 255)
        btnDown.Image = My.Resources.Resources.DownButton

        Buttons(btnUp, btnDown)
        ' Runs again after the handover so that ReadLayout now reaches the installed buttons
        ' through ButtonUp and ButtonDown.
        SetSettings()
    End Sub

    Private Sub SetSettings()
        Me.Font = My.Settings.FontEdit

        ReadLayout()
    End Sub

    Public Sub ReadLayout() Implements IColored_DKControl.ReadLayout
        MyBase.BackColor = DKConst.BackColorEdit
        MyBase.ForeColor = DKConst.ForeColorEdit

        BackColorButtons = DKConst.BackColorForm
        If ButtonUp IsNot Nothing Then

            With CType(ButtonUp, TeamControls_V2.Button_T)
                .Color1 = DKConst.ButtonColor1
                .Color2 = DKConst.ButtonColor2
                .CheckedColor1 = DKConst.ButtonCheckedColor1
                .CheckedColor2 = DKConst.ButtonCheckedColor2
            End With
        End If

        If ButtonDown IsNot Nothing Then

            With CType(ButtonDown, TeamControls_V2.Button_T)
                .Color1 = DKConst.ButtonColor1
                .Color2 = DKConst.ButtonColor2
                .CheckedColor1 = DKConst.ButtonCheckedColor1
                .CheckedColor2 = DKConst.ButtonCheckedColor2
            End With
        End If
    End Sub

    ''' <summary>
    ''' Gives each new button a flat look with a transparent background and no hover border, and
    ''' keeps it out of the tab order so it never takes keyboard focus from the numeric field.
    ''' </summary>
    Private Sub SetButtonProp(ByRef btn As TeamControls_V2.Button_T)
        With btn
            .BackColor = System.Drawing.Color.Transparent
            .Color1 = DKConst.ButtonColor1
            .Color2 = DKConst.ButtonColor2
            .CheckedColor1 = DKConst.ButtonCheckedColor1
            .CheckedColor2 = DKConst.ButtonCheckedColor2
            .MouseOverBorderSize = 0
            .ShowFocus = False
            .TabStop = False
            .BorderWidth3D = 1
            .CornerRoundness = 10
        End With
    End Sub

End Class
