' Implements an on-screen numeric keypad that types into whichever control currently has focus.
' Each key panel's Tag holds its key text. On a left click, MouseDown sends that text as
' keystrokes, and Paint draws the same text as the key's label. "X" maps to the culture's decimal
' separator and "TAB" to the Tab key.
Imports System.Windows.Forms
Imports System.Drawing

Public Class NumericalKeyb
    Inherits System.Windows.Forms.UserControl


    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.Visible = False
        ' Tab navigation skips the keypad.
        Me.TabStop = False
    End Sub
    Dim blnVisible As Boolean = False
    Public Shadows Property Visible() As Boolean
        Get
            Return blnVisible
        End Get
        Set(ByVal value As Boolean)
            blnVisible = value
            If blnVisible Then
                Me.Left = 30
                ' Docks at the parent's bottom-left, e.g. parent client height 400 and keypad
                ' height 120 give Top 278. Showing requires a Parent.
                Me.Top = Me.Parent.ClientRectangle.Height - Me.Height - 2
            End If
            MyBase.Visible = value
            If blnVisible Then Me.BringToFront()
        End Set
    End Property


    Private Sub pan_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pan7.MouseDown, pan8.MouseDown, pan9.MouseDown, pan4.MouseDown, pan5.MouseDown, pan6.MouseDown, pan1.MouseDown, pan2.MouseDown, pan3.MouseDown, pan0.MouseDown, panDec.MouseDown, panTab.MouseDown
        Try
            ' Only left clicks type.
            If e.Button <> Windows.Forms.MouseButtons.Left Then Exit Sub

            Dim pan As Panel_DK = sender
            Dim st As String = pan.Tag.ToString
            If st = "X" Then st = TeamKernel.TeamTools.NumberDecimalSeparator
            If st = "TAB" Then st = "{TAB}"

            ' "{TAB}" is SendKeys syntax for the Tab key.
            System.Windows.Forms.SendKeys.Send(st)
            Application.DoEvents()

        Catch ex As Exception

        End Try


    End Sub


    Private Ctl As Control = Nothing
    Private Sub pan_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles pan7.Paint, pan8.Paint, pan9.Paint, pan4.Paint, pan5.Paint, pan6.Paint, pan1.Paint, pan2.Paint, pan3.Paint, pan0.Paint, panDec.Paint, panTab.Paint
        Dim f As Font = Nothing
        Dim g As Graphics = e.Graphics
        Try
            Dim pan As Panel_DK = sender
            f = New Font("Arial", 14, FontStyle.Bold, GraphicsUnit.Point)
            Dim st As String = pan.Tag.ToString
            If st = "X" Then st = TeamKernel.TeamTools.NumberDecimalSeparator
            If st = "TAB" Then st = "->"
            ' The label is drawn 2 pixels in, using the panel's border color.
            g.DrawString(st, f, New SolidBrush(pan.BorderColor), 2, 2)

        Catch ex As Exception

        Finally
            ' The font is created per paint and disposed even when drawing fails.
            If Not f Is Nothing Then f.Dispose()
        End Try

    End Sub
End Class
