' Keeps the chart's set of AIS ships in a VB Collection keyed by MMSI user ID, and turns incoming
' dynamic and static AIS data into cAISSchiff objects that are created on first sight and updated
' in place afterwards. Every ship draws with five 3D models owned by the list: four
' cModelAISSchiff variants and one cModelWPMarkierung3D selection marker, built in the constructor
' and released by DisposeDX. CheckTimeOut removes stale ships, SelectedID marks one ship as
' selected, and Aktiv switches the whole layer on or off, clearing all ships when it is switched
' off. Dispose releases the models first and then every ship.
Option Strict On
Option Explicit On

Imports System.Runtime.InteropServices

Imports elvelix.vistanaut.VistaCore

Namespace vistanaut.ChartEngine
	Public Class cAISSchiff_List
		
		Private Const cintEbene As Integer = 1
		
		Private oEngine As cEngine
		
		Private blnAktiv As Boolean = False
        ''' <summary>
        ''' Setting pushes the value to every ship, and raises the engine's update flag only when
        ''' the value actually changes. Switching off disposes all ships. The three models below are
        ''' reloaded on every set; oModel_ImUmkreis is not reloaded here.
        ''' </summary>
        Public Property Aktiv() As Boolean
            Get
                Aktiv = blnAktiv
            End Get
            Set(ByVal blnVal As Boolean)
                For Each oSchiff As cAISSchiff In colAIS_S
                    oSchiff.Aktiv = blnVal
                Next oSchiff
                If blnAktiv <> blnVal Then oEngine.setUpdateFlag()
                blnAktiv = blnVal
                If Not blnAktiv Then Clear()

                oModel_Bewegung.Reload()
                oModel_oBewegung.Reload()
                oModel_Unklar.Reload()
            End Set
        End Property
		
		Public WriteOnly Property NachsichtModus() As Boolean
			Set(ByVal blnVal As Boolean)
			End Set
		End Property

        ''' <summary>
        ''' Finds the ship by MMSI user ID or creates it, copies every dynamic field, then calls
        ''' Update so the ship applies them. blnSelectedChanged comes back True only when an already
        ''' known ship is the selected one; a newly created ship always reports False, even if its
        ''' ID equals lngSelectedID.
        ''' </summary>
        Public Sub Update_Schiff_DynamicData(ByVal oData As cAIS_DynamicData, ByRef blnSelectedChanged As Boolean)
            blnSelectedChanged = False
            Dim oSchiff As cAISSchiff = AISSchiff_ByID(oData.lngMMSIUserID)
            If oSchiff Is Nothing Then
                oSchiff = AddNew(oData.lngMMSIUserID)
                oSchiff.lngMMSIUserID = oData.lngMMSIUserID
                oSchiff.AutoUpdate = False
            Else
                blnSelectedChanged = (oData.lngMMSIUserID = lngSelectedID)
            End If
            With oSchiff
                .DynamicData = True
                .Timestamp_Dynamic = oData.Timestamp


                ' cGeoPos takes sngLaenge first and sngBreite second. The validity flag is copied
                ' separately and does not stop the position from being set.
                .Position = New cGeoPos(oData.sngLaenge, oData.sngBreite)
                .blnPosValid = oData.blnPosValid
                .KueG = oData.sngKueG
                .VueG = oData.sngVueG

                .intNavigationalStatus = oData.intNavigationalStatus
                .sngRateOfTurn = oData.sngRateOfTurn
                .intPositionAccuracy = oData.intPositionAccuracy
                .sngTrueHeading = oData.sngTrueHeading
                .intUTCSecond = oData.intUTCSecond
                .blnRAIMFlag = oData.blnRAIMFlag
                .intCommunicationState = oData.intCommunicationState


                .Update()
            End With
        End Sub

        ''' <summary>
        ''' Follows the same find-or-create path as the dynamic update, but for static fields.
        ''' blnSelectedChanged is optional here, so callers may ignore it.
        ''' </summary>
        Public Sub Update_Schiff_StaticData(ByVal oData As cAIS_StaticData, Optional ByRef blnSelectedChanged As Boolean = False)
            blnSelectedChanged = False
            Dim oSchiff As cAISSchiff = AISSchiff_ByID(oData.lngMMSIUserID)
            If oSchiff Is Nothing Then
                oSchiff = AddNew(oData.lngMMSIUserID)
                oSchiff.lngMMSIUserID = oData.lngMMSIUserID
                oSchiff.AutoUpdate = False
            Else
                blnSelectedChanged = (oData.lngMMSIUserID = lngSelectedID)
            End If
            With oSchiff
                .StaticData = True
                .Timestamp_Static = oData.Timestamp
                .intAIS_Version = oData.intAIS_Version
                .lngIMO_Nummer = oData.lngIMO_Nummer
                .strRufzeichen = oData.strRufzeichen
                .strSchiffsname = oData.strSchiffsname
                .intSchiffstyp = oData.intSchiffstyp
                .lngAbmessungen = oData.lngAbmessungen
                .intArt_PosGeraet = oData.intArt_PosGeraet
                .strETA_UTC = oData.strETA_UTC
                .intTiefgang = oData.intTiefgang
                .strBestimmungsort = oData.strBestimmungsort

                .Update()
            End With
        End Sub

        ''' <summary>
        ''' Each removal leaves the For Each and restarts the scan from the first ship, so
        ''' enumeration never continues over a collection that has just changed. The loop ends after
        ''' the first full pass that finds no ship with isTimeout_2 True.
        ''' </summary>
        Public Sub CheckTimeOut()
            Dim blnChange As Boolean = True

            While blnChange
                blnChange = False
                For Each oSchiff As cAISSchiff In colAIS_S
                    If oSchiff.isTimeout_2() Then
                        Delete(oSchiff.ID)
                        blnChange = True
                        Exit For
                    End If
                Next oSchiff
            End While
        End Sub

        ''' <summary>
        ''' Disposes every ship before emptying the collection and resetting the count. It does
        ''' nothing if the collection was never created.
        ''' </summary>
        Private Sub Clear()
            If colAIS_S Is Nothing Then Exit Sub

            Dim oSchiff As cAISSchiff

            For Each oSchiff In colAIS_S
                oSchiff.Dispose()
                oSchiff = Nothing
            Next oSchiff
            colAIS_S.Clear()
            intAnzahl = 0
        End Sub

        ''' <summary>
        ''' This field is Shared, so all instances of the list see one collection, and each
        ''' constructor call replaces it with a new empty one. Keys are the MMSI user ID as text,
        ''' and positions are 1-based.
        ''' </summary>
        Private Shared colAIS_S As Collection = Nothing

        ''' <summary>
        ''' Cached ship count, refreshed after every add, remove and clear.
        ''' </summary>
        Private intAnzahl As Integer = 0

        Public ReadOnly Property Anzahl() As Integer
            Get
                Anzahl = intAnzahl
            End Get
        End Property

        Private intEditIndex As Integer = -1

        ''' <summary>
        ''' Takes a 0-based index and adds 1 for the 1-based Collection, so index 0 returns the
        ''' first ship. An out-of-range index or a missing collection yields Nothing instead of an
        ''' exception.
        ''' </summary>
        Default Public ReadOnly Property AISSchiff_ByIndex(ByVal intIndex As Integer) As cAISSchiff
            Get
                Dim oSchiff As cAISSchiff = Nothing

                Try
                    oSchiff = CType(colAIS_S.Item(intIndex + 1), cAISSchiff)
                    AISSchiff_ByIndex = oSchiff
                Catch ex As Exception
                    AISSchiff_ByIndex = Nothing
                End Try
            End Get
        End Property

        ''' <summary>
        ''' Returns the 1-based position of the first ship whose ID matches, or -1 when none matches
        ''' or the scan throws. Delete relies on -1 to skip removal.
        ''' </summary>
        Private Function IndexFromID(ByVal lngID As Long) As Integer
            Try
                Dim i As Integer
                For i = 1 To colAIS_S.Count
                    If CType(colAIS_S(i), cAISSchiff).ID = lngID Then
                        IndexFromID = i
                        Exit Function
                    End If
                Next i

                Return -1
            Catch ex As Exception
                Return -1
            End Try
        End Function

        ''' <summary>
        ''' Converts the geo position to a pixel position and returns the first ship whose
        ''' isPixelPos reports a hit. It returns Nothing when no ship matches or an error occurs.
        ''' </summary>
        Public ReadOnly Property AISSchiff_ByGeoPos(ByVal oGeoPos As cGeoPos) As cAISSchiff
            Get
                Dim oSchiff As cAISSchiff = Nothing

                Try
                    For Each oSchiff In colAIS_S
                        Dim pos As cPixPos = oEngine.mapPix_Geo(oGeoPos)
                        If oSchiff.isPixelPos(pos) Then
                            AISSchiff_ByGeoPos = oSchiff
                            Exit Property
                        End If
                    Next oSchiff
                    Return Nothing
                Catch ex As Exception
                    Return Nothing
                End Try
            End Get
        End Property

        Private lngSelectedID As Long = -1

        ''' <summary>
        ''' Setting re-evaluates every ship: Selected becomes True only where the ID equals the new
        ''' value, so the previous selection is cleared in the same pass.
        ''' </summary>
        Public Property SelectedID() As Long
            Get
                SelectedID = lngSelectedID
            End Get
            Set(ByVal lngID As Long)
                lngSelectedID = lngID


                For Each oSchiff As cAISSchiff In colAIS_S
                    oSchiff.Selected = (oSchiff.ID = lngSelectedID)
                Next oSchiff
            End Set
        End Property

        ''' <summary>
        ''' Does a linear scan comparing each ship's ID with lngID. Both update methods pass the
        ''' MMSI user ID here, and a Nothing result is what makes them create a new ship.
        ''' </summary>
        Public ReadOnly Property AISSchiff_ByID(ByVal lngID As Long) As cAISSchiff
            Get
                Dim oSchiff As cAISSchiff = Nothing

                Try
                    For Each oSchiff In colAIS_S
                        If oSchiff.ID = lngID Then
                            AISSchiff_ByID = oSchiff
                            Exit Property
                        End If
                    Next oSchiff
                    Return Nothing
                Catch ex As Exception
                    Return Nothing
                End Try
            End Get
        End Property

        ''' <summary>
        ''' These models are handed to every ship created in AddNew. The list owns them and disposes
        ''' them in DisposeDX.
        ''' </summary>
        Private oModel_Bewegung As cModelAISSchiff = Nothing
        Private oModel_oBewegung As cModelAISSchiff = Nothing
        Private oModel_Unklar As cModelAISSchiff = Nothing
        Private oModel_ImUmkreis As cModelAISSchiff = Nothing
		
		Private oModel_Select As cModelWPMarkierung3D = Nothing
        ''' <summary>
        ''' Value given to each new ship's V_Bezug. The V_Bezug property also applies it to existing
        ''' ships.
        ''' </summary>
        Private sngV_Bezug As Single = 25.0!

        Private blnDisposed As Boolean = False

        ''' <summary>
        ''' New ships start with Aktiv True whatever the list's Aktiv state is. The key is
        ''' CStr(lngID), so ID 42 is stored under "42". Collection.Add throws on a duplicate key,
        ''' which is why the callers look the ID up first.
        ''' </summary>
        Private Function AddNew(ByVal lngID As Long) As cAISSchiff
            Dim oSchiff As New cAISSchiff(oEngine, oModel_Bewegung, oModel_oBewegung, oModel_Unklar, oModel_ImUmkreis, oModel_Select)
            oSchiff.V_Bezug = sngV_Bezug
            oSchiff.Aktiv = True
            colAIS_S.Add(Item:=oSchiff, Key:=CStr(lngID))
            intAnzahl = colAIS_S.Count
            Return oSchiff
        End Function

        ''' <summary>
        ''' Callers must pass an ID that is in the list, because the ship returned by AISSchiff_ByID
        ''' is disposed without a Nothing check. The ship is then removed by its 1-based position.
        ''' </summary>
        Private Function Delete(ByVal lngID As Long) As Boolean
            Dim j As Integer

            Dim oSchiff As cAISSchiff = AISSchiff_ByID(lngID)
            j = IndexFromID(lngID)
            oSchiff.Dispose()
            If j >= 0 Then colAIS_S.Remove(j)
            intAnzahl = colAIS_S.Count
        End Function

        ''' <summary>
        ''' Stores the value for future ships and pushes it to all current ones. An exception inside
        ''' the loop is swallowed, so ships after a failing one keep their old value.
        ''' </summary>
        Public WriteOnly Property V_Bezug() As Single
            Set(ByVal value As Single)
                sngV_Bezug = value
                Try
                    For Each oSchiff As cAISSchiff In colAIS_S
                        oSchiff.V_Bezug = sngV_Bezug
                    Next oSchiff
                Catch ex As Exception
                End Try
            End Set
        End Property

        ''' <summary>
        ''' Each model is set to Nothing after disposal, so a repeat call skips it.
        ''' </summary>
        Public Sub DisposeDX()
            If oModel_Bewegung IsNot Nothing Then
                oModel_Bewegung.Dispose()
                oModel_Bewegung = Nothing
            End If
            If oModel_oBewegung IsNot Nothing Then
                oModel_oBewegung.Dispose()
                oModel_oBewegung = Nothing
            End If
            If oModel_Unklar IsNot Nothing Then
                oModel_Unklar.Dispose()
                oModel_Unklar = Nothing
            End If
            If oModel_ImUmkreis IsNot Nothing Then
                oModel_ImUmkreis.Dispose()
                oModel_ImUmkreis = Nothing
            End If
            If oModel_Select IsNot Nothing Then
                oModel_Select.Dispose()
                oModel_Select = Nothing
            End If
        End Sub

		''' <summary>
		''' blnDisposed makes repeat calls return at once. The models are released before the ships
		''' are disposed.
		''' </summary>
		Public Sub Dispose()
			If blnDisposed Then Exit Sub
			
			DisposeDX()
			Clear()
			Try
			Catch ex As Exception
			End Try
			
			blnDisposed = True
		End Sub
		
        ''' <summary>
        ''' oEngine is assigned before the models are built because every model constructor receives
        ''' it. A fresh shared collection is created before Clear, which resets the count to 0.
        ''' </summary>
        Public Sub New(ByVal engine As cEngine)
            MyBase.New()

            oEngine = engine

            colAIS_S = New Collection()
            Clear()

            oModel_Bewegung = New cModelAISSchiff(oEngine, cModelAISSchiff.enumAISSchiff.enBewegung)
            oModel_oBewegung = New cModelAISSchiff(oEngine, cModelAISSchiff.enumAISSchiff.enOhneBewegung)
            oModel_Unklar = New cModelAISSchiff(oEngine, cModelAISSchiff.enumAISSchiff.enUnklar)
            oModel_ImUmkreis = New cModelAISSchiff(oEngine, cModelAISSchiff.enumAISSchiff.enImUmkreis)

            oModel_Select = New cModelWPMarkierung3D(oEngine)
        End Sub
    End Class
End Namespace
