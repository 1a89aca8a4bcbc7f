' Keeps one text label on the chart, tied to a row in the Textmarkierungen table. Its geographic
' position, text, type and colour are held here, and the label is drawn through a cText3D object.
' The engine's Referenzkachel_Changed event triggers Update_PixelPos, which maps the geographic
' position to pixels and moves the text object there. Draw renders the label only while Aktiv is
' set. SaveDB and DeleteDB write this one record, and Dispose releases the text object and unhooks
' the event handler.
Imports TeamKernel
Imports elvelix.vistanaut.VistaCore
Imports elvelix.vistanaut.VistaCore.Databases

Namespace vistanaut.ChartEngine
Public Class cTextMark
    Private oEngine As cEngine
    Private blnAktiv As Boolean = False

    Private strText As String = ""
    ''' <summary>
    ''' The Position setter copies coordinates into this instance and does not keep the caller's
    ''' object, so later changes to the passed cGeoPos do not move the label.
    ''' </summary>
    Private posGeo As New cGeoPos(0, 0)
    Private posPix As cPixPos

    Private intDB_ID As Integer = -1
    Private intTyp As Integer = -1

    Private txt3D As cText3D
    Private sngFontSize As Single = 11
    Private blnFontBold As Boolean = False

    Private colFontColor_Default As Color = Color.Black
    Private colFontColor_Nachsicht As Color = Color.White
    ''' <summary>
    ''' Colour currently applied to the text. It is switched between the default and night-view
    ''' colours by FontColor_Nachsicht.
    ''' </summary>
    Private colFontColor_Aktiv As Color = colFontColor_Default

    Private blnDisposed As Boolean = False

#Region "New / Dispose"

    ''' <summary>
    ''' InitText3D must run before Position is assigned, because the Position setter calls
    ''' Update_PixelPos, which writes txt3D.Pos_Pixel.
    ''' </summary>
    Public Sub New(ByVal engine As cEngine)
        oEngine = engine

        InitText3D()

        posPix = New cPixPos(0, 0)
        Position = New cGeoPos(0, 0)

        AddHandler oEngine.Referenzkachel_Changed, AddressOf On_MapChanged
        colFontColor_Aktiv = colFontColor_Default
        blnAktiv = True
    End Sub

    Public Sub New(ByVal engine As cEngine, ByVal geoPos As cGeoPos)
        oEngine = engine

        InitText3D()

        posPix = New cPixPos(0, 0)
        Position = geoPos

        AddHandler oEngine.Referenzkachel_Changed, AddressOf On_MapChanged
        colFontColor_Aktiv = colFontColor_Default
        blnAktiv = True
    End Sub

#End Region

#Region "Interface"

    Public Property DB_ID() As Integer
        Get
            Return intDB_ID
        End Get
        Set(ByVal value As Integer)
            intDB_ID = value
        End Set
    End Property

    Public Property Typ() As Integer
        Get
            Return intTyp
        End Get
        Set(ByVal value As Integer)
            ' Asks for a redraw only when the value actually changes.
            If value <> intTyp Then oEngine.setUpdateFlag()
            intTyp = value
        End Set
    End Property

    Public Overridable Property Aktiv() As Boolean
        Get
            Return blnAktiv
        End Get
        Set(ByVal value As Boolean)
            If blnAktiv <> value Then oEngine.setUpdateFlag()
            blnAktiv = value
        End Set
    End Property

    Public Overridable Property Position() As cGeoPos
        Get
            Return posGeo
        End Get
        Set(ByVal value As cGeoPos)
            If value Is Nothing Then
                posGeo = value
            Else
                If posGeo Is Nothing Then posGeo = New cGeoPos(0, 0)
                posGeo.x = value.x
                posGeo.y = value.y
            End If
            Call Update_PixelPos()
            oEngine.setUpdateFlag()
        End Set
    End Property

    Public Overridable Property Text() As String
        Get
            Return strText
        End Get
        Set(ByVal value As String)
            ' The label starts with an empty string while txt3D holds " ", so assigning an empty
            ' text leaves txt3D unchanged and asks for no redraw.
            If strText <> value Then
                strText = value
                txt3D.Text = strText
                oEngine.setUpdateFlag()
            End If
        End Set
    End Property

    ''' <summary>
    ''' True switches to the night-view colour and False restores the default. Either way the colour
    ''' is pushed to txt3D and a redraw is requested.
    ''' </summary>
    Public WriteOnly Property FontColor_Nachsicht() As Boolean
        Set(ByVal value As Boolean)
            If value = True Then
                'Nachsichtfarbe aktivieren
                colFontColor_Aktiv = colFontColor_Nachsicht
            Else
                'Defaultfarbe herstellen
                colFontColor_Aktiv = colFontColor_Default
            End If

            txt3D.Color = colFontColor_Aktiv
            oEngine.setUpdateFlag()
        End Set
    End Property
    Public ReadOnly Property PixPosition() As cPixPos
        Get
            Return posPix
        End Get
    End Property
    ''' <summary>
    ''' Hit test with a square of 10 pixels either side and strict bounds. For a label at (100,50),
    ''' a check point of (109,59) hits, but (110,50) does not.
    ''' </summary>
    Public Function isPixelPos(ByVal posPix_Check As cPixPos) As Boolean
        If (posPix.x > posPix_Check.x - 10 And posPix.x < posPix_Check.x + 10) _
        AndAlso (posPix.y > posPix_Check.y - 10 And posPix.y < posPix_Check.y + 10) _
                Then
            Return True
        End If

        Return False

    End Function

#End Region

#Region "Private"

    Private Sub Update_PixelPos()

        ' Without an engine or a position there is nothing to map, so the current pixel position
        ' is kept.
        If oEngine Is Nothing OrElse posGeo Is Nothing Then Exit Sub
        posPix = oEngine.mapPix_Geo(Position)

        ' Only x and y come from the map. The z value places the text at a fixed depth.
        txt3D.Pos_Pixel = New Microsoft.DirectX.Vector3(posPix.x, posPix.y, 0.2)
    End Sub

#End Region

#Region "DB-Stuff"

    ''' <summary>
    ''' With blnAddNew the record is inserted, and the new ID is written both to intNewDB_ID and to
    ''' DB_ID. Otherwise the row whose ID equals DB_ID is updated. The connection is closed in
    ''' Finally on every path.
    ''' </summary>
    Public Function SaveDB(ByVal blnAddNew As Boolean, Optional ByRef intNewDB_ID As Integer = -1) As Boolean
        dbWPRouten.OpenConnection()
        'Objekt Speichern
        With dbWPRouten
            Try

                ' An empty or blank text saves nothing. Leaving here returns False, and Finally
                ' still closes the connection.
                If Me.Text.Trim.Length = 0 Then Exit Function

                Dim row As New TeamKernel.clsDatabase.clsRow
                Dim strTable As String = "Textmarkierungen"
                With row
                    .SetFields({"Bezeichnung", "Lg", "Bg", "Typ"})
                    .SetValues({Me.Text, Me.Position.x, Me.Position.y, Me.Typ})
                    ' One type entry for each field, in the same order as SetFields and SetValues.
                    .SetTypes(New clsDatabase.clsRow.enumTyp() {2, 1, 1, 5})
                End With

                If blnAddNew = True Then
                    '=> New Entry
                    Dim intNewID As Integer = -1
                    If .InsertRow(strTable, row, "ID", intNewID) = False Then
                        Exit Function
                    End If
                    intNewDB_ID = intNewID
                    Me.DB_ID = intNewID
                Else
                    ' The result of UpdateRow is not checked, so this branch returns True unless
                    ' an exception is thrown.
                    .UpdateRow(strTable, "ID=" & Me.DB_ID.ToString, row)
                End If

                Return True
            Catch ex As Exception
                AppError.Message(ex, True)
                Return False
            Finally
                .CloseConnection()
            End Try
        End With
    End Function

    ''' <summary>
    ''' Removes only the database row. The object stays alive and must still be disposed by its
    ''' owner.
    ''' </summary>
    Public Function DeleteDB() As Boolean
        dbWPRouten.OpenConnection()
        With dbWPRouten
            Try
                Return .ExecuteCommand("DELETE FROM Textmarkierungen WHERE ID = " & Me.DB_ID.ToString)
            Catch ex As Exception
                AppError.Message(ex, True)
                Return False
            Finally
                .CloseConnection()
            End Try
        End With
    End Function
#End Region


#Region "Direct X"


    ''' <summary>
    ''' Disposes any existing text object first, so calling this again does not leave the old one
    ''' behind. The new text object is anchored middle-left, lies flat on the chart and faces chart
    ''' north.
    ''' </summary>
    Private Sub InitText3D()
        If Not txt3D Is Nothing Then
            txt3D.Dispose()
            txt3D = Nothing
        End If

        Dim nFontStyle As FontStyle = FontStyle.Regular
        If blnFontBold = True Then nFontStyle = FontStyle.Bold

        Dim strFont As Font = DrawTools.Font3D(sngFontSize, FontStyle.Bold)
        txt3D = New cText3D(oEngine.dxCore, New Microsoft.DirectX.Vector3(0, 0, 0), ObjCoordRef.chart_coord, strFont, sngFontSize, " ", colFontColor_Aktiv, 0.1)

        txt3D.AlphaRotation = ObjAlphaRotation.chartNorth
        txt3D.GammaRotation = ObjGammaRotation.flatOnChart
        txt3D.alignObject = ContentAlignment.MiddleLeft
    End Sub

#End Region

#Region "Event Handler"

    ''' <summary>
    ''' Runs when the engine's reference tile changes, so the pixel position follows the new map
    ''' view.
    ''' </summary>
    Private Sub On_MapChanged(ByVal sender As Object)
        Call Update_PixelPos()
    End Sub

#End Region

#Region "Public Draw"

    Public Sub Draw()
        ' An inactive label is skipped entirely.
        If Aktiv <> True Then Exit Sub

        txt3D.Draw()

    End Sub

#End Region

#Region "IDisposable Implementation"

    ''' <summary>
    ''' The blnDisposed flag makes repeated calls harmless. Any exception raised while detaching the
    ''' handler is ignored, so disposal always finishes.
    ''' </summary>
    Public Sub Dispose()
        If blnDisposed = True Then Exit Sub

        If Not txt3D Is Nothing Then
            txt3D.Dispose()
            txt3D = Nothing
        End If

        Try
            If Not oEngine Is Nothing Then RemoveHandler oEngine.Referenzkachel_Changed, AddressOf On_MapChanged

        Catch ex As Exception

        End Try
        blnDisposed = True
    End Sub

#End Region

End Class
End Namespace
