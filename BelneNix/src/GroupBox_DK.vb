' Draws a group box from GroupBox_T whose colours come from DKConst. WorkArea chooses between the
' edit background with no border and the form background with a raised border. Several base
' properties are overridden to read and write only local fields and are hidden from the property
' grid. ReadLayout runs when the handle is created; it writes the border and fore colours into
' those fields and sets the inside colour to match WorkArea.
Option Explicit On

Imports C1.Win.C1Input
Imports System.ComponentModel
Imports System.Drawing

Partial Public Class GroupBox_DK
    Inherits TeamControls_V2.GroupBox_T
    Implements IColored_DKControl

    Sub New()
        'Alle Elemente der Formular-Designer-Dateien zeichnet sich nach dem Start auf...
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Colours are read once the handle exists, not in the constructor.
    ''' </summary>
    Private Sub GroupBox_EvdaTra_HandleCreated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.HandleCreated

        SetSettings()

    End Sub

    'Property WorkArea
    Dim blnWorkArea As Boolean
    ''' <summary>
    ''' The setter writes MyBase.BorderStyle directly, so the base gets the border choice while this
    ''' class's BorderStyle getter still returns its own field.
    ''' </summary>
    <Category("Team"), Description("Arbeitsfläche oder Hintergrund")> Overridable Property WorkArea As Boolean
        Get
            Return blnWorkArea
        End Get
        Set(value As Boolean)

            blnWorkArea = value
            If WorkArea Then
                MyBase.InsideColor = DKConst.BackColorEdit
                MyBase.BorderStyle = TeamControls_V2.GroupBox_T.enmBorderStyle.None
            Else
                MyBase.InsideColor = DKConst.BackColorForm
                MyBase.BorderStyle = TeamControls_V2.GroupBox_T.enmBorderStyle.Raised
            End If
            ' Forces a repaint so the new inside colour and border show at once.
            Me.Invalidate()

        End Set
    End Property

    'Überschreiben 1
    Dim _CornerSize As Integer
    ''' <summary>
    ''' Values set here stay in the field and are never passed to the base.
    ''' </summary>
    <Browsable(False)> Overrides Property CornerSize() As Integer
        Get
            Return _CornerSize
        End Get
        Set(value As Integer)
            _CornerSize = value
        End Set
    End Property

    Dim _BorderColor As Color
    <Browsable(False)> Overrides Property BorderColor As Color
        Get
            Return _BorderColor
        End Get
        Set(value As Color)
            _BorderColor = value
        End Set
    End Property

    Dim _ForeColor As Color
    <Browsable(False)> Overrides Property ForeColor As Color
        Get
            Return _ForeColor
        End Get
        Set(value As Color)
            _ForeColor = value
        End Set
    End Property

    ''' <summary>
    ''' Unlike the other overrides, this one forwards to the base, so it always shows the colour
    ''' chosen by WorkArea or ReadLayout.
    ''' </summary>
    <Browsable(False)> Overrides Property InsideColor As Color
        Get
            Return MyBase.InsideColor
        End Get
        Set(value As Color)
            MyBase.InsideColor = value
        End Set
    End Property

    Dim _TextAlign As ContentAlignment
    ''' <summary>
    ''' Stored locally and repainted on change; this property stays visible in the designer.
    ''' </summary>
    <Category("Team"), Description("Textausrichtung"), Browsable(True)> Overrides Property TextAlign As System.Drawing.ContentAlignment
        Get
            Return _TextAlign
        End Get
        Set(value As System.Drawing.ContentAlignment)
            _TextAlign = value
            Me.Invalidate()
        End Set
    End Property

    Dim _BorderStyle As enmBorderStyle
    <Browsable(False)> Overrides Property BorderStyle As enmBorderStyle
        Get
            Return _BorderStyle
        End Get
        Set(value As enmBorderStyle)
            _BorderStyle = value
        End Set
    End Property

    'Private Funktionen
    Private Sub SetSettings()
        ReadLayout()
    End Sub

    ''' <summary>
    ''' Writes the fields directly, so the BorderColor and ForeColor getters return the theme
    ''' colours; it does not call Invalidate.
    ''' </summary>
    Sub ReadLayout() Implements IColored_DKControl.ReadLayout

        'Farbe einstellen
        _BorderColor = DKConst.FormBorderColor
        _ForeColor = DKConst.ForeColorLabel

        ' Makes the same choice as the WorkArea setter but leaves the border style unchanged.
        If Me.WorkArea Then
            MyBase.InsideColor = DKConst.BackColorEdit
        Else
            MyBase.InsideColor = DKConst.BackColorForm
        End If
    End Sub

End Class
