' A dialog for text marks with three modes, chosen by the constructor used: edit text only, edit
' text plus geographic position, or list the engine's text marks. Each constructor sets udtTyp,
' adjusts the layout and then calls Init, which shows or hides panels and buttons for that mode.
' In the edit modes, Save copies the input into strText (and oGeoPos in enEdit) and closes with
' OK, so the caller reads those members after the dialog returns. In list mode, FillGrid mirrors
' the engine's text mark collection row by row, and Delete and Map act on the selected row.
Imports elvelix.vistanaut.ChartEngine
Imports elvelix.vistanaut.VistaCore
Imports System

Public Class frmTextmarkierung
    Inherits BelneNix.Form_DK

#Region " Typen "
    Private Enum enumTyp
        enEdit
        enEditTextOnly
        enList
    End Enum
#End Region

#Region " Variables "
    ''' <summary>
    ''' Written only when Save is clicked in an edit mode, so it holds the entered text only after
    ''' an OK result.
    ''' </summary>
    Public strText As String
    Private udtTyp As enumTyp
    ''' <summary>
    ''' Set only by Save in enEdit, so GeoPos stays Nothing in the other modes.
    ''' </summary>
    Private oGeoPos As cGeoPos
    Private oEngine As cEngine
#End Region

#Region " Construction "
    Public Sub New(ByVal strText As String)
        MyBase.New()

        'Dieser Aufruf ist für den Windows Form-Designer erforderlich.
        InitializeComponent()

        'Variablen Initialisieren
        udtTyp = enumTyp.enEditTextOnly

        'Benutzeroberfläche aufbauen
        txtText.Text = strText

        'Verstecken und verschieben
        panPosition.Visible = False
        ' The text panel moves up into the hidden position panel's place so no empty gap remains
        ' above it in the shorter window.
        panTextEingabe.Top = panPosition.Top
        Me.Height = 350

        'Titel setzen
        MyBase.Titel = My.Resources.TextmarkierungNewTitel

        'ab initialisieren
        Init()
    End Sub

    Public Sub New(ByVal strText As String, ByVal oGeoPosInit As cGeoPos, ByVal blnNew As Boolean)
        MyBase.New()

        'Dieser Aufruf ist für den Windows Form-Designer erforderlich.
        InitializeComponent()

        'Variablen Initialisieren
        udtTyp = enumTyp.enEdit

        'Benutzeroberfläche aufbauen
        txtText.Text = strText
        UcPositionInput1.GeoPos = oGeoPosInit
        Me.Height = 500

        'Titel setzen
        If blnNew Then
            MyBase.Titel = My.Resources.TextmarkierungNewTitel
        Else
            MyBase.Titel = My.Resources.TextmarkierungEditTitel
        End If

        'ab initialisieren
        Init()
    End Sub

    Public Sub New(ByVal oEngineInit As cEngine)
        MyBase.New()

        'Dieser Aufruf ist für den Windows Form-Designer erforderlich.
        InitializeComponent()

        'Variablen Initialisieren
        udtTyp = enumTyp.enList
        oEngine = oEngineInit

        'Numerische - Tastatur deaktivieren
        MyBase.NumericalKeyb = False

        'Button zentrieren
        btnKarte.Left = (Me.Width - btnKarte.Width) / 2

        'Benutzeroberfläche aufbauen
        MyBase.MaximizeBox = True
        Me.Width = 800
        panPunkte.Top = panPosition.Top
        ' InitGrid must run before FillGrid because it creates the five columns that FillGrid
        ' writes to.
        InitGrid()
        FillGrid()

        'Titel setzen
        MyBase.Titel = My.Resources.TextmarkierungListeTitel

        'ab initialisieren
        Init()
    End Sub
#End Region

#Region " Properties "
    Public ReadOnly Property GeoPos() As cGeoPos
        Get
            Return oGeoPos
        End Get
    End Property
#End Region

#Region " Methodes "
    Private Sub Init()
        btnSave.Visible = udtTyp <> enumTyp.enList
        btnKarte.Visible = udtTyp = enumTyp.enList
        btnDelete.Visible = udtTyp = enumTyp.enList
        panPunkte.Visible = udtTyp = enumTyp.enList
        panPosition.Visible = udtTyp = enumTyp.enEdit
        panTextEingabe.Visible = udtTyp <> enumTyp.enList
        ' Save starts disabled when the preset text is empty or whitespace; txtText_TextChanged
        ' keeps this in step afterwards.
        If udtTyp <> enumTyp.enList Then
            btnSave.Enabled = txtText.Text.Trim.Length <> 0
        End If
    End Sub

    Private Sub InitGrid()
        With grdPunkte
            .AllowEditing = False
            .AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None
            .HighLight = C1.Win.C1FlexGrid.HighLightEnum.Always
            .SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
            .ForeColor = BelneNix.DKConst.ForeColorLabel

            ' With one header row, data rows start at index 1, and setting Rows.Count to Fixed
            ' leaves only the header.
            .Rows.Fixed = 1
            .Cols.Fixed = 0
            .Cols.Count = 5
            .Rows.Count = .Rows.Fixed

            .Cols(0).Caption = My.Resources.Breite
            .Cols(1).Caption = My.Resources.Laenge
            .Cols(2).Caption = My.Resources.Text
            .Cols(2).DataType = GetType(System.String)
            ' Columns 3 and 4 hold the raw x and y, which stay hidden; btnKarte_Click reads them
            ' to build the position.
            .Cols(3).Visible = False
            .Cols(4).Visible = False

            .EditOptions = C1.Win.C1FlexGrid.EditFlags.None
            .ExtendLastCol = True
        End With
    End Sub

    Private Sub FillGrid()
        Dim i As Integer
        Dim oTextMark As cTextMark

        With grdPunkte
            .Rows.Count = .Rows.Fixed
            ' The grid is emptied before this check, so old rows disappear even when the engine
            ' has no collection.
            If oEngine.Textmarkierungen Is Nothing Then Exit Sub

            'Rows erstellen und auffüllen
            For i = 1 To oEngine.Textmarkierungen.Anzahl
                oTextMark = oEngine.Textmarkierungen.TextMark_ByIndex(i)

                .Rows.Count = .Rows.Fixed + i
                ' The row's UserData carries the mark's DB_ID.
                .Rows(.Rows.Fixed + i - 1).UserData = oTextMark.DB_ID
                .Item(.Rows.Fixed + i - 1, 0) = oTextMark.Position.y_Text
                .Item(.Rows.Fixed + i - 1, 1) = oTextMark.Position.x_Text
                .Item(.Rows.Fixed + i - 1, 2) = oTextMark.Text
                .Item(.Rows.Fixed + i - 1, 3) = oTextMark.Position.x
                .Item(.Rows.Fixed + i - 1, 4) = oTextMark.Position.y
            Next

            'Enablen der Buttons
            btnDelete.Enabled = .Rows.Count > .Rows.Fixed
            btnKarte.Enabled = .Rows.Count > .Rows.Fixed

            'Cols Passend setzen
            .AutoSizeCols()
            .AutoSizeRows()
        End With
    End Sub
#End Region

#Region " Event Handlers "
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Dim lngRow As Integer
        Dim oTextMark As cTextMark

        With grdPunkte
            ' A Row below Fixed means the header or no selection, so there is nothing to delete.
            If .Row < .Rows.Fixed Then Exit Sub

            'Index Bestimmen
            lngRow = .Row - .Rows.Fixed + 1
            oTextMark = oEngine.Textmarkierungen.TextMark_ByIndex(lngRow)

            If Not oTextMark Is Nothing Then
                oEngine.Textmarkierungen.DeleteDB(oTextMark.DB_ID)
            End If
            ' The update flag is set even when no mark was found at that index.
            oEngine.setUpdateFlag()

            'Ansicht aktuallisieren
            FillGrid()
        End With
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        'Eingaben auf Plausibilität überprüfen
        If udtTyp = enumTyp.enEdit AndAlso Not UcPositionInput1.CalcGeoPos() Then Exit Sub


        If udtTyp = enumTyp.enEdit Then oGeoPos = UcPositionInput1.GeoPos
        If udtTyp <> enumTyp.enList Then strText = txtText.Text

        ' Setting DialogResult closes the modal dialog and reports OK to the caller.
        MyBase.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        MyBase.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub txtText_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtText.TextChanged
        ' Whitespace-only text counts as empty and disables Save.
        btnSave.Enabled = txtText.Text.Trim.Length <> 0
    End Sub

    Private Sub btnKarte_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnKarte.Click
        Dim oGeoPos As cGeoPos
        Dim lngRow As Integer

        Try
            With grdPunkte
                'Index Bestimmen
                lngRow = .Row
                If lngRow < .Rows.Fixed Then Exit Sub

                'GeoPos aufbauen
                oGeoPos = New cGeoPos(CType(.Item(lngRow, 3).ToString, Single), _
                                  CType(.Item(lngRow, 4).ToString, Single))

                'Auf der Karte anzeigen
                clsYNP4.KartenausrichtungGPS = False
                ' Moves the reference position to the selected mark.
                oEngine.setReferencePos_KeepChart(oGeoPos)
            End With
        Catch ex As Exception
        End Try
    End Sub

    Private Sub frmTextmarkierung_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        'Button zentrieren
        btnKarte.Left = (Me.Width - btnKarte.Width) / 2
    End Sub

    Private Sub frmTextmarkierung_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
#End Region
End Class
