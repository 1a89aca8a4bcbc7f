' Manages the full set of text labels: loading them from the Textmarkierungen table, adding and
' deleting them, and drawing them on the chart. Each label is held as a cTextMark in a Shared
' Collection. On every engine render pass on layer 1, one marker model is moved under each visible
' label and drawn, followed by the label's text. When the reference tile changes, each label's
' Aktiv flag is reset according to whether its position lies inside the map. The marker model
' takes its texture from an opacity-adjusted image through the On_LoadTexture event.
Imports TeamKernel
Imports elvelix.vistanaut.VistaCore
Imports elvelix.vistanaut.VistaCore.Databases

Namespace vistanaut.ChartEngine
Public Class cTextMark_List
    ''' <summary>
    ''' Render layer on which the labels are drawn. Render calls for other layers are ignored.
    ''' </summary>
    Private Const cintEbene As Integer = 1
    ''' <summary>
    ''' Texture name requested by the marker model. It is matched without regard to case in
    ''' oModel_On_LoadTexture.
    ''' </summary>
    Private Const cstrTextur_2 As String = "Textmarkierung_Textur_2"


    Private oEngine As cEngine
    Private blnAktiv As Boolean = False
    ''' <summary>
    ''' Shared across instances, so each new list replaces the collection for every instance.
    ''' </summary>
    Private Shared colTM As Collection = Nothing
    Private intAnzahl As Integer = 0

    Private WithEvents oModel As c3DObjekt = Nothing
    Private imgTextur As Image

    Private blnDisposed As Boolean = False

#Region " New / Dispose "
    ''' <summary>
    ''' The image must exist before InitDX, since the model may request its texture while being
    ''' built. Handlers are attached last, once the model is ready.
    ''' </summary>
    Public Sub New(ByVal engine As cEngine)
        oEngine = engine

        colTM = New Collection
        Clear()

        CreateBilder()
        InitDX()

        AddHandler oEngine.dxCore.dxRender, AddressOf On_Render
        AddHandler oEngine.Referenzkachel_Changed, AddressOf On_MapChanged

    End Sub

    ''' <summary>
    ''' When switching from active to inactive, the labels' visibility is refreshed while blnAktiv
    ''' is still True, and a redraw is requested. After any set to True, visibility is refreshed
    ''' against the current map.
    ''' </summary>
    Public Property Aktiv() As Boolean
        Get
            Return blnAktiv
        End Get
        Set(ByVal value As Boolean)
            If blnAktiv <> value Then
                If blnAktiv Then      'Die TEXT_List war aktiv und wird auf non aktiv gesetzt.
                    Call On_MapChanged(Nothing)
                End If
                oEngine.setUpdateFlag()
            End If
            blnAktiv = value
            If blnAktiv Then Call On_MapChanged(Nothing)
        End Set
    End Property

    ''' <summary>
    ''' Applies the night-view or default colour to every loaded label.
    ''' </summary>
    Public WriteOnly Property NachsichtModus() As Boolean
        Set(ByVal value As Boolean)
            Dim oText As cTextMark = Nothing

            For Each oText In colTM
                oText.FontColor_Nachsicht = value
            Next
        End Set
    End Property

    ''' <summary>
    ''' Returns the number of labels loaded, or -1 on error. The labels are read in order of their
    ''' text.
    ''' </summary>
    Public Function LoadDB() As Integer
        dbWPRouten.OpenConnection()
        With dbWPRouten
            Try
                Dim dr As OleDb.OleDbDataReader = .GetOleDatareader("SELECT * FROM Textmarkierungen Order By Bezeichnung ")
                Dim varReturn = LoadDB_FromDataReader(dr)
                dr.Close()

                Return varReturn
            Catch ex As Exception
                AppError.Message(ex, True)
                Return -1
            Finally
                .CloseConnection()
            End Try
        End With
    End Function

    ''' <summary>
    ''' Clears the list first, so a reload replaces the old labels. On an exception it clears again,
    ''' so no partial load remains.
    ''' </summary>
    Private Function LoadDB_FromDataReader(ByVal dr As OleDb.OleDbDataReader) As Integer
        Try
            Call Clear()
            Dim intCount As Integer = 0
            Do While dr.Read
                Dim txt As New cTextMark(oEngine)
                With txt
                    .DB_ID = dr("ID")
                    .Text = dr("Bezeichnung").ToString
                    ' These lines write straight into the label's cGeoPos and bypass the Position
                    ' setter, so Update_PixelPos is not run for these values here.
                    .Position.x = dr("Lg")
                    .Position.y = dr("Bg")
                    .Typ = dr("Typ")
                    .Aktiv = True
                    .FontColor_Nachsicht = cEngine.isNachsichtmodus
                End With

                colTM.Add(txt)

                intCount += 1
            Loop
            Me.intAnzahl = colTM.Count


            Return intCount
        Catch ex As Exception
            AppError.Message(ex, True)
            Call Clear()

            Return -1
        End Try
    End Function

    ''' <summary>
    ''' Disposes each label, which unhooks its event handler, before emptying the collection.
    ''' </summary>
    Private Sub Clear()
        If colTM Is Nothing Then Exit Sub

        Dim oTM As cTextMark
        For Each oTM In colTM
            Call oTM.Dispose()
            oTM = Nothing
        Next
        colTM.Clear()
        intAnzahl = 0
    End Sub

#End Region

#Region "Interface"

    Public ReadOnly Property Anzahl() As Integer
        Get
            Return intAnzahl
        End Get
    End Property

    ''' <summary>
    ''' Returns the DB_ID of the first label within 10 pixels of posPix, checked in collection
    ''' order, or -1 if none is close enough.
    ''' </summary>
    Default Public ReadOnly Property TextmarkierungID(ByVal posPix As cPixPos) As Integer
        Get
            Dim oTxt As cTextMark = Nothing
            Dim oEnum As IEnumerator

            oEnum = colTM.GetEnumerator
            Do While oEnum.MoveNext
                oTxt = oEnum.Current
                If oTxt.isPixelPos(posPix) Then
                    Return oTxt.DB_ID
                End If
            Loop

            Return -1

        End Get
    End Property

    ''' <summary>
    ''' The index is 1-based because this is a VB Collection. An index out of range returns Nothing
    ''' instead of throwing.
    ''' </summary>
    Public ReadOnly Property TextMark_ByIndex(ByVal intIndex As Integer) As cTextMark
        Get
            Dim oTxt As cTextMark = Nothing
            Try
                oTxt = colTM.Item(intIndex)
                Return oTxt
            Catch ex As Exception
                Return Nothing
            End Try
        End Get
    End Property
    ''' <summary>
    ''' Returns the 1-based position of the first label with the given DB_ID, or -1 if none matches.
    ''' </summary>
    Private Function IndexFromID(ByVal intDB_ID As Integer) As Integer
        Try
            For i As Integer = 1 To colTM.Count
                If CType(colTM(i), cTextMark).DB_ID = intDB_ID Then Return i
            Next
            Return -1
        Catch ex As Exception
            Return -1
        End Try
    End Function

    Public ReadOnly Property TextMark_ByID(ByVal intID As Integer) As cTextMark
        Get
            Dim txt As cTextMark = Nothing
            Dim oEnum As IEnumerator

            Try
                oEnum = colTM.GetEnumerator
                Do While oEnum.MoveNext
                    txt = oEnum.Current
                    If txt.DB_ID = intID Then
                        Return txt
                    End If
                Loop
                Return Nothing
            Catch ex As Exception
                Return Nothing
            End Try
        End Get
    End Property

#End Region

#Region "Edit"

    ''' <summary>
    ''' The label joins the list only if its insert into the database succeeds. On failure it is not
    ''' added, and the False result comes back to the caller.
    ''' </summary>
    Public Function AddNew(ByVal geoPos As cGeoPos, ByVal strText As String) As Boolean

        Dim txt As New cTextMark(oEngine, geoPos)
        txt.Text = strText
        txt.FontColor_Nachsicht = cEngine.isNachsichtmodus

        If txt.SaveDB(True) Then
            colTM.Add(txt)
            txt.Aktiv = True
            intAnzahl = colTM.Count
            Return True
        End If
        intAnzahl = colTM.Count
        Return False
    End Function

    Public Function DeleteDB(ByVal intDB_ID As Integer) As Boolean
        dbWPRouten.OpenConnection()
        With dbWPRouten
            Try
                ' The database delete and the in-memory removal are independent. The label is
                ' disposed and removed even when ExecuteCommand returns False.
                DeleteDB = .ExecuteCommand("DELETE FROM Textmarkierungen WHERE ID = " & intDB_ID.ToString)

                Dim intIndex As Integer = IndexFromID(intDB_ID)
                If intIndex >= 0 Then
                    CType(colTM(intIndex), cTextMark).Dispose()
                    colTM.Remove(intIndex)
                End If
                intAnzahl = colTM.Count
                Exit Function
            Catch ex As Exception
                AppError.Message(ex, True)
                Exit Function
            Finally
                .CloseConnection()
            End Try
        End With
    End Function

#End Region

#Region "Event Handler"

    ''' <summary>
    ''' The single shared model is moved under each label in turn and drawn, and then the label's
    ''' text is drawn, so the marker sits below its text.
    ''' </summary>
    Private Sub On_Render(ByVal sender As Object, ByVal intEbene As Integer)
        If oEngine Is Nothing Then Exit Sub
        If intEbene <> cintEbene Then Exit Sub
        If Aktiv <> True Then Exit Sub

        'Objekt alle anderen Zeichnen
        Dim txt As cTextMark
        For Each txt In colTM
            ' Labels outside the current map are skipped, so they are neither drawn nor mapped.
            If txt.Aktiv AndAlso oEngine.isPositioninMap(txt.Position) Then
                Dim posPix As cPixPos = oEngine.mapPix_Geo(txt.Position)

                oModel.Pos_Pixel = New Microsoft.DirectX.Vector3(posPix.x, posPix.y, 0.0)

                oModel.Draw()
                txt.Draw()
            End If
        Next
    End Sub

    ''' <summary>
    ''' Does nothing while the list is inactive. Otherwise each label's Aktiv flag is set from
    ''' whether its position lies inside the map, which decides whether it is drawn.
    ''' </summary>
    Private Sub On_MapChanged(ByVal sender As Object)
        If blnAktiv = False Then Exit Sub

        Dim txt As cTextMark = Nothing
        For Each txt In colTM
            txt.Aktiv = oEngine.isPositioninMap(txt.Position)
        Next

    End Sub

#End Region

#Region "Direct X"

    ''' <summary>
    ''' Disposes any previous image so that repeated calls do not keep old bitmaps.
    ''' </summary>
    Private Sub CreateBilder()

        If Not imgTextur Is Nothing Then
            imgTextur.Dispose()
            imgTextur = Nothing
        End If
        imgTextur = cChartObject.CreateImageOpacity(My.Resources.textmarkierung_textur2, 60)
    End Sub

    Private Sub InitDX()
        If Not oModel Is Nothing Then
            oModel.Dispose()
            oModel = Nothing
        End If
        oModel = New c3DObjekt(oEngine.dxCore, New Microsoft.DirectX.Vector3(0, 0, 0), My.Resources.TextMarkierung_x, ObjCoordRef.chart_coord)
        oModel.AlphaRotation = ObjAlphaRotation.chartUpDirection
        oModel.GammaRotation = ObjGammaRotation.verticalToChart
        oModel.Transparency = ObjTransparency.alphablend

    End Sub

    ''' <summary>
    ''' Supplies the opacity-adjusted image for the matching texture name. For any other name, img
    ''' is left unchanged.
    ''' </summary>
    Private Sub oModel_On_LoadTexture(ByRef img As System.Drawing.Image, ByVal strTextureName As String, ByVal intNr As Integer) Handles oModel.On_LoadTexture

        Select Case strTextureName.ToUpper
            Case cstrTextur_2.ToUpper
                img = CType(Me.imgTextur, Bitmap)
        End Select
    End Sub
    Public Sub DisposeDX()
        If Not oModel Is Nothing Then
            oModel.Dispose()
            oModel = Nothing
        End If
    End Sub
#End Region

#Region "IDisposable Implementation"

    ''' <summary>
    ''' Releases the DirectX model, the texture image and all labels before detaching the handlers.
    ''' Exceptions while detaching are ignored, and blnDisposed makes repeated calls harmless.
    ''' </summary>
    Public Sub Dispose()
        If blnDisposed = True Then Exit Sub
        DisposeDX()

        If Not imgTextur Is Nothing Then
            imgTextur.Dispose()
            imgTextur = Nothing
        End If

        Clear()
        Try
            If Not oEngine Is Nothing Then
                RemoveHandler oEngine.Referenzkachel_Changed, AddressOf On_MapChanged
                RemoveHandler oEngine.dxCore.dxRender, AddressOf On_Render
            End If
        Catch ex As Exception

        End Try


        blnDisposed = True
    End Sub

#End Region

End Class
End Namespace
