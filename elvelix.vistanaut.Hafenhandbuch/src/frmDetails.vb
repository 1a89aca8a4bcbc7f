''' <summary>
''' Shows an image in a scrollable panel and sizes the form to fit it within the primary screen's
''' working area. The constructor assigns the image and clears blnInit. Load then runs
''' pb_SizeChanged once, which sizes the panel and form, shows centred scroll bars where the image
''' overflows, and recentres the form. The scroll handlers shift the picture box by the negated
''' value, and Paint widens the form when TextLenght needs more room.
''' </summary>
Public Class frmDetails

    ''' <summary>
    ''' Stays True until an image is assigned, so pb_SizeChanged ignores size changes raised during
    ''' InitializeComponent.
    ''' </summary>
    Dim blnInit As Boolean = True

    Private Sub frmDetails_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        pb_SizeChanged(Nothing, Nothing)
    End Sub

    Sub New(ByVal strTitel As String, ByVal img As Image)

        ' This call is required by the designer.
        InitializeComponent()

        Titel = strTitel

        ' Without an image blnInit stays True, so the form keeps its designer layout.
        If img Is Nothing Then
            Exit Sub
        End If


        With pb
            .Image = img
        End With

        blnInit = False

    End Sub

    Private Sub pb_SizeChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pb.SizeChanged

        If blnInit = True Then
            Exit Sub
        End If

        Dim MaxWidth As Integer = Screen.PrimaryScreen.WorkingArea.Width - pan.Left * 2 - 10
        Dim MaxHeight As Integer = Screen.PrimaryScreen.WorkingArea.Height - pan.Top - btnCancel.Height - 20 - 10
        With pan
            .Width = Math.Min(pb.Width + panBild.Left * 2, MaxWidth)
            .Height = Math.Min(pb.Height + panBild.Top * 2, MaxHeight)
        End With

        Dim blnVScroll As Boolean = False
        Dim blnHScroll As Boolean = False

        'erstmal verstecken
        blnHScroll = False
        blnVScroll = False
        ' When the image fits, it is pinned to the panel's origin.
        If pb.Width + panBild.Left * 2 > MaxWidth Then
            blnHScroll = True
        Else
            pb.Left = 0
        End If
        If pb.Height + panBild.Top * 2 > MaxHeight Then
            blnVScroll = True
        Else
            pb.Top = 0
        End If

        If blnHScroll Then
            With HScrollBar
                ' Adding LargeChange - 1 makes the largest reachable Value equal the overflow. For
                ' example, with pb 1000 wide, panBild 600, no vertical bar and LargeChange 10,
                ' Maximum is 409, the top Value is 400, and CInt(204.5) rounds to 204.
                .Maximum = pb.Width - panBild.Width + CInt(IIf(blnVScroll, .Height, 0)) + .LargeChange - 1
                .Value = CInt(.Maximum / 2)
                .Width = panBild.Width - CInt(IIf(blnVScroll, .Height, 0))

                pb.Left = -.Value
            End With
        End If

        If blnVScroll Then
            With VScrollBar
                .Maximum = pb.Height - panBild.Height + CInt(IIf(blnHScroll, .Width, 0)) + .LargeChange - 1
                .Value = CInt(.Maximum / 2)
                .Height = panBild.Height - CInt(IIf(blnHScroll, .Width, 0))

                pb.Top = -.Value
            End With
        End If

        HScrollBar.Visible = blnHScroll
        VScrollBar.Visible = blnVScroll
        ' Fills the corner where both bars meet.
        panPlatzhalter.Visible = blnHScroll And blnVScroll

        Me.Width = pan.Width + pan.Left * 2
        Me.Height = pan.Height + pan.Top + btnCancel.Height + 20

        CenterScreen()

    End Sub

    Private Sub VScroll_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VScrollBar.ValueChanged
        pb.Top = -VScrollBar.Value
    End Sub

    Private Sub HScroll_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HScrollBar.ValueChanged
        pb.Left = -HScrollBar.Value
    End Sub

    Private Sub frmDetails_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        ' Paint fires repeatedly, but once the form is wide enough the condition fails and no
        ' further resize happens.
        Dim blnAdjust As Boolean = TextLenght + 70 > pan.Width + pan.Left * 2
        With Me
            If blnAdjust Then
                .Width = TextLenght + 70
                pan.Left = CInt((.Width - pan.Width) / 2)
                .CenterScreen()
            End If
        End With

    End Sub
End Class
