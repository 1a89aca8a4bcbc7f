' Hosts a caller-supplied button inside a ComboBox to open its list. Assigning ComboButton wires
' its Click to DroppedDown, adds it as a child, copies Enabled and positions it. Resizing
' repositions it and enabling follows the combo. Disposing the combo also disposes the hosted
' control.
Option Explicit On
Imports System.ComponentModel
Imports System.Drawing.Design
Imports System.Drawing.Drawing2D
Imports TeamKernel.enumKernel
Public Class ucCombo_t
	Inherits ComboBox

	Private WithEvents cBtn As Control

	Protected Overrides Sub OnHandleCreated(ByVal e As EventArgs)
		MyBase.OnHandleCreated(e)
	End Sub

	Protected Overrides Sub OnEnabledChanged(ByVal e As EventArgs)
		' Keeps the hosted button's Enabled in step, guarded because no button may be assigned
		' yet.
		If Not Me.cBtn Is Nothing Then Me.cBtn.Enabled = Me.Enabled
		MyBase.OnEnabledChanged(e)
	End Sub

	Protected Overrides Sub OnSizeChanged(ByVal e As EventArgs)
		PositioniereButton()
		MyBase.OnSizeChanged(e)
	End Sub

	Protected Overrides Sub Dispose(ByVal disposing As Boolean)
		If Me.cBtn IsNot Nothing Then Me.cBtn.Dispose()
		MyBase.Dispose(disposing)
	End Sub

	Private Sub btn_Click(ByVal sender As Object, ByVal e As System.EventArgs)
		Me.DroppedDown = True
	End Sub

	<Browsable(False)> _
	Public Property ComboButton() As Control
		Get
			Return Me.cBtn
		End Get
		Set(ByVal value As Control)
			' The value must be a Button, or this cast throws InvalidCastException.
			AddHandler CType(value, Button).Click, AddressOf Me.btn_Click
			Me.cBtn = value
			Me.Controls.Add(Me.cBtn)
			Me.cBtn.Enabled = Me.Enabled
			PositioniereButton()
		End Set
	End Property

	''' <summary>
	''' Places the button 16 px wide, 2 px from the right edge and 1 px from the top. Example: a
	''' 120x21 combo gives Left 102 and Height 18.
	''' </summary>
	Private Sub PositioniereButton()
		If Me.cBtn IsNot Nothing Then
			With Me.cBtn
				.Width = 16
				.Left = Me.Width - .Width - 2
				.Top = 1
				.Height = Me.Height - 3
			End With
		End If
	End Sub


End Class
