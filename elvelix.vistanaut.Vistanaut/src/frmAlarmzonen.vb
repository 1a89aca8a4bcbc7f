' Provides a dialog for alarm zones that works in one of two modes, fixed by the constructor that
' runs. In save mode it asks for a name and stores the engine's zone being edited. In load mode it
' lists the engine's zones in a grid and lets the user delete one, move the chart to its first
' point, or pick one, whose position in the engine's zone list is returned through intEditIndex.
' Each grid row keeps its zone's DB_ID in UserData, and the delete and load paths use it to find
' the zone again.
Imports elvelix.YachtVision.Tools
Imports elvelix.vistanaut.VistaCore
Imports elvelix.vistanaut.ChartEngine

Public Class frmAlarmzonen
    Inherits BelneNix.Form_DK

    Private Enum enumTyp
        enSave
        enLoad
    End Enum
    Public strText As String
    ''' <summary>
    ''' Set only by the constructors; Init uses it to choose which controls show, and btnSave_Click
    ''' writes to the database only in save mode.
    ''' </summary>
    Dim udtTyp As enumTyp
    Private oGeoPos As cGeoPos
    Private oEngine As cEngine

    ''' <summary>
    ''' Index into the engine's zone list, not a grid row; it stays -1 when no row is selected or no
    ''' zone matches.
    ''' </summary>
    Public intEditIndex As Integer


#Region " Konstruktor"
    Sub New(ByVal oEngineInit As cEngine)
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()
        Me.udtTyp = enumTyp.enLoad
        Me.oEngine = oEngineInit
        Me.Height = 500
        ' The point list takes the place of the name panel, which is hidden in load mode.
        Me.panPunkte.Top = Me.panName.Top

        Titel = My.Resources.AlarmzoneLoadEditTitel

        ' InitGrid must run before FillGrid, because FillGrid writes into the four columns
        ' InitGrid creates.
        Init()
        InitGrid()
        FillGrid()
    End Sub ' New
    Sub New(ByVal oEngineInit As cEngine, ByVal strText As String)
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()
        Me.udtTyp = enumTyp.enSave
        Me.txtName.Text = strText
        Me.Height = 200
        Me.oEngine = oEngineInit
        Titel = My.Resources.AlarmzoneSaveTitel

        Init()
    End Sub ' New
#End Region

#Region " Property"
    Public ReadOnly Property GeoPos() As cGeoPos
        Get
            Return Me.oGeoPos
        End Get
    End Property
#End Region

#Region " Private Methoden"
    Private Sub Init()
        Me.btnSave.Visible = (Me.udtTyp = enumTyp.enSave)
        Me.btnLoad.Visible = (Me.udtTyp = enumTyp.enLoad)
        Me.btnKarte.Visible = (Me.udtTyp = enumTyp.enLoad)
        Me.btnDelete.Visible = (Me.udtTyp = enumTyp.enLoad)
        Me.panPunkte.Visible = (Me.udtTyp = enumTyp.enLoad)
        Me.panName.Visible = (Me.udtTyp = enumTyp.enSave)

        If Me.udtTyp = enumTyp.enSave Then
            ' A name of only spaces, such as "  ", trims to length 0 and keeps Save disabled.
            Me.btnSave.Enabled = Not (Me.txtName.Text.Trim.Length = 0)
        End If
    End Sub


    Private Sub InitGrid()
        With Me.grdPunkte
            .FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.None
            .AllowEditing = False
            .AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None
            .HighLight = C1.Win.C1FlexGrid.HighLightEnum.Always
            .SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
            .ForeColor = BelneNix.DKConst.ForeColorLabel

            ' One header row. The hidden columns 1 and 2 hold the x and y of the zone's first
            ' point for btnKarte_Click.
            .Rows.Fixed = 1
            .Cols.Fixed = 0
            .Cols.Count = 4
            .Rows.Count = .Rows.Fixed

            .Cols(0).Caption = My.Resources.Name

            .Cols(3).Caption = My.Resources.Punkte
            .Cols(3).TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.CenterCenter

            .Cols(0).DataType = GetType(String)
            .Cols(1).Visible = False
            .Cols(2).Visible = False

            .EditOptions = C1.Win.C1FlexGrid.EditFlags.None
            .ExtendLastCol = True
        End With
    End Sub ' InitGrid
    Private Sub FillGrid()
        With Me.grdPunkte
            ' Clears the data rows but keeps the header, so a refill after a delete starts clean.
            .Rows.Count = .Rows.Fixed
            If oEngine.Alarmzonen Is Nothing Then
                Exit Sub
            End If

            Dim EdititemIndex As Integer = -1
            Dim oZone As cAlarmZone
            For idx As Integer = 0 To oEngine.Alarmzonen.Anzahl - 1
                oZone = oEngine.Alarmzonen.AlarmZone_ByIndex(idx)
                ' Zones with DB_ID -1 are not listed.
                If oZone.DB_ID = -1 Then
                    Continue For
                End If

                ' Each saved zone gets the next row, so zones left out leave no blank rows.
                .Rows.Count += 1
                Dim intRow As Integer = .Rows.Count - 1
                .Rows(intRow).UserData = oZone.DB_ID
                ' Records the grid row, not idx. With no skipped zones, idx 0 lands in row 1
                ' because row 0 is the header.
                If idx = oEngine.Alarmzonen.EditIndex Then
                    EdititemIndex = intRow
                End If
                ' CR-LF pairs become spaces so a multi-line name fits on one grid line.
                .Item(intRow, 0) = oZone.Name.Replace(Chr(13) & Chr(10), " ")
                .Item(intRow, 1) = oZone.PunktGeo(0).x
                .Item(intRow, 2) = oZone.PunktGeo(0).y
                .Item(intRow, 3) = oZone.AnzahlPunkte
            Next
            .AutoSizeCols()
            .Cols(0).Width = Me.Width - 100
            If EdititemIndex <> -1 Then
                .Row = EdititemIndex
            End If

            ' Delete, Karte and Load are enabled only when at least one data row exists.
            Me.btnDelete.Enabled = (.Rows.Count > .Rows.Fixed)
            Me.btnKarte.Enabled = (.Rows.Count > .Rows.Fixed)
            Me.btnLoad.Enabled = (.Rows.Count > .Rows.Fixed)
        End With
    End Sub ' Fillgrid

#End Region

#Region " Button Events"

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        With Me.grdPunkte
            Dim intRow As Integer = .Row
            ' A row below Rows.Fixed means the header or no selection.
            If intRow < .Rows.Fixed Then
                Exit Sub
            End If

            ' The zone is found by the DB_ID kept in the row, because grid rows and list indexes
            ' can differ.
            Dim oZone As cAlarmZone = oEngine.Alarmzonen.AlarmZone_ByID(.Rows(intRow).UserData)
            If Not oZone Is Nothing Then
                oEngine.Alarmzonen.Delete(oZone.DB_ID)
            End If
            ' After a delete the engine is flagged for update and the grid is rebuilt from the
            ' engine's list.
            oEngine.setUpdateFlag()
            FillGrid()
        End With
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' If no zone is being edited or SaveDB returns False, the method exits before setting
        ' DialogResult, so the dialog stays open.
        If Me.udtTyp = enumTyp.enSave Then
            If oEngine.Alarmzonen.AlarmZoneEdit Is Nothing Then
                Exit Sub
            End If
            oEngine.Alarmzonen.AlarmZoneEdit.Name = Me.txtName.Text
            If Not oEngine.Alarmzonen.AlarmZoneEdit.SaveDB Then
                Exit Sub
            End If
        End If
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = DialogResult.Cancel
    End Sub
#End Region

#Region " Sonstige Steuerelementemethoden"

    Private Sub txtName_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtName.TextChanged
        Me.btnSave.Enabled = Not (Me.txtName.Text.Trim.Length = 0)
    End Sub 

#End Region

#Region " Karte"

    Private Sub btnKarte_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnKarte.Click
        Try
            With Me.grdPunkte
                Dim intRow As Integer = .Row
                If intRow < .Rows.Fixed Then
                    Exit Sub
                End If
                ' The position is parsed from the text of the hidden cells; any exception is
                ' caught and ignored, so a failed parse just leaves the chart unchanged.
                Dim oGeoPos As New cGeoPos(CSng(.Item(intRow, 1).ToString), CSng(.Item(intRow, 2).ToString))
                clsYNP4.KartenausrichtungGPS = False
                oEngine.setReferencePos_KeepChart(oGeoPos)
            End With
        Catch ex As Exception
        End Try
    End Sub

    Private Sub frmAlarmzonen_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        ' Keeps btnKarte horizontally centred whenever the form is resized.
        Me.btnKarte.Left = CInt((Me.Width - Me.btnKarte.Width) / 2)
    End Sub

#End Region

    Private Sub btnLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLoad.Click
        With Me.grdPunkte
            Dim intRow As Integer = .Row
            ' Reset first so an early exit or an unmatched DB_ID leaves -1; an unmatched row still
            ' closes the dialog with OK.
            Me.intEditIndex = -1
            If intRow < .Rows.Fixed Then
                Exit Sub
            End If
            For idx As Integer = 0 To oEngine.Alarmzonen.Anzahl - 1
                ' A linear search over the zone list that stops at the first zone whose DB_ID
                ' matches.
                If oEngine.Alarmzonen.AlarmZone_ByIndex(idx).DB_ID = .Rows(intRow).UserData Then
                    Me.intEditIndex = idx
                    Exit For
                End If
            Next
        End With
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub
End Class
