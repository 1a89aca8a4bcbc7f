' Shows data in a read-only FlexGrid that uses the label font and the colour scheme from DKConst.
' SetSettings runs once from the constructor and again when the handle is created, and any
' exception in it is swallowed. ReadLayout fills the fixed cells and the background and then calls
' SetColor, which also runs again on every Visible change. SetEditCol and SetEditCols give the
' non-fixed rows of the chosen columns the edit background.
Option Explicit On

Imports C1.Win.C1FlexGrid
Imports System.Drawing
Imports TeamKernel.TeamTools

Public Class Grid_DK
    Inherits C1.Win.C1FlexGrid.C1FlexGrid
    Implements IColored_DKControl

    Public Sub New()

        MyBase.New()

        SetSettings()

    End Sub

    ''' <summary>
    ''' Runs the settings again once the window handle exists, so font and colours are set on the
    ''' live control.
    ''' </summary>
    Private Sub Grid_DK_HandleCreated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.HandleCreated

        SetSettings()

    End Sub

    Private Sub SetSettings()

        ' If setting the font or colours fails, the error is ignored and the grid keeps whatever
        ' styling was already applied.
        Try
            'Grid
            Me.AllowEditing = False

            'Allgemeine Einstellungen des Grids
            Me.Styles.Fixed.Font = DKTools.FontSizeAdjust(My.Settings.FontLabel)

            'Schrift setzen
            Me.Font = DKTools.FontSizeAdjust(My.Settings.FontLabel)

            'Farbschema einlesen
            ReadLayout()

            SetColor()

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Colours are set before the base handler, so handlers of VisibleChanged already see them.
    ''' </summary>
    Protected Overrides Sub OnVisibleChanged(ByVal e As System.EventArgs)

        'Farbe setzen
        SetColor()

        'Basisaufruf
        MyBase.OnVisibleChanged(e)

    End Sub

    Private Sub SetColor()

        'Farbe setzen Schrift
        Me.ForeColor = DKConst.ForeColorLabel

        'Farbe setzen Fixrow/col
        Me.Styles.Fixed.ForeColor = DKConst.ForeColorLabel

        'Rahmen um Zellen
        Me.Styles.Item("Normal").Border.Style = BorderStyleEnum.Inset

    End Sub

    Sub ReadLayout() Implements IColored_DKControl.ReadLayout

        'Fixed Cells
        Me.Styles.Fixed.BackColor = Color_Abdunkeln(DKConst.BackColorForm, 30)
        ' The same helper gets 50 for the fixed-cell border but 30 for their fill.
        Me.Styles.Fixed.Border.Color = Color_Abdunkeln(DKConst.BackColorForm, 50)

        'Farbschema einlesen
        Me.BackColor = DKConst.BackColorGrid

        'Farbe setzen
        SetColor()

    End Sub

    Public Sub SetEditCol(ByVal intCol As Integer)

        ' With no data rows, e.g. Fixed 1 and Count 1, 1 > 0 and nothing is styled.
        If Me.Rows.Fixed > Me.Rows.Count - 1 Then
            Exit Sub
        End If

        'Bereich auswählen
        Me.GetCellRange(Me.Rows.Fixed, intCol, Me.Rows.Count - 1, intCol).StyleNew.BackColor = DKConst.BackColorEdit

    End Sub

    ''' <summary>
    ''' Works like SetEditCol but covers columns intCol1 through intCol2; the order of the two
    ''' columns is not checked here.
    ''' </summary>
    Public Sub SetEditCols(ByVal intCol1 As Integer, ByVal intCol2 As Integer)

        If Me.Rows.Fixed > Me.Rows.Count - 1 Then
            Exit Sub
        End If

        'Bereich auswählen
        Me.GetCellRange(Me.Rows.Fixed, intCol1, Me.Rows.Count - 1, intCol2).StyleNew.BackColor = DKConst.BackColorEdit

    End Sub

End Class
