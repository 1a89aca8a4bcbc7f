' Holds the chart engine's alarm zones, loaded from the Alarmzonen table, and keeps each zone's
' Aktiv flag tied to whether any of its four corners lies in the current map. The zone collection
' and the on/off switch are Shared, so each new instance replaces the collection that all
' instances see. The constructor creates that collection and one point model, which every zone
' receives, and subscribes to the engine's reference tile change. Dispose releases the model,
' disposes the zones and drops the subscription. LoadDB first reads the zone rows, then each
' zone's points.
Imports System.Data.OleDb
Imports elvelix.vistanaut.VistaCore.Databases
Imports TeamKernel

Namespace vistanaut.ChartEngine
Public Class cAlarmZone_List

  Private Const cintEbene As Integer = 1

  Private oEngine As cEngine

  Private intAnzahl As Integer = 0

  ''' <summary>
  ''' Shared switch for the map refresh, on by default; while it is False, On_MapChanged leaves
  ''' every zone's Aktiv unchanged.
  ''' </summary>
  Private Shared blnAktiv As Boolean = True

  Private Shared colAZ As Collection = Nothing
  '*****************************************************

  Private intEditIndex As Integer = -1

  ''' <summary>
  ''' One model instance is handed to every zone created by LoadDB_FromDataReader and AddNew.
  ''' </summary>
  Private WithEvents oModel As cModelAlarmZonePunkt = Nothing

  Public Sub New(ByVal engine As cEngine)

    oEngine = engine
    ' ---------------------------------------------------------------
    'Collection anlegen
    colAZ = New Collection

    Me.Clear()

    ' Anlegen des Modells
    oModel = New cModelAlarmZonePunkt(Me.oEngine)
    ' ---------------------------------------------------------------

    ' Abonnieren des Referenzkachelwechsels in der Kartenanzeige
    AddHandler Me.oEngine.Referenzkachel_Changed, AddressOf Me.On_MapChanged

  End Sub
  ' ---------------------------------------------------------------

  Public Shared ReadOnly Property IsAktiv() As Boolean
    Get
      Return blnAktiv
    End Get
  End Property


  Public WriteOnly Property Aktiv() As Boolean
    Set(ByVal Value As Boolean)
      If blnAktiv <> Value Then
        ' The refresh runs only while blnAktiv is True, else On_MapChanged returns at once.
        ' Switching off refreshes before the flag is cleared, switching on after it is set, so
        ' zones match the current map.
        If Not blnAktiv Then blnAktiv = Value
        On_MapChanged(Nothing)
        Me.oEngine.setUpdateFlag()
      End If
      blnAktiv = Value
    End Set
  End Property

  ''' <summary>
  ''' Only reaches zones already in the list; zones created later take cEngine.isNachsichtmodus
  ''' instead.
  ''' </summary>
  Public WriteOnly Property NachsichtModus() As Boolean
    Set(ByVal Value As Boolean)
      Dim item As cAlarmZone
      For Each item In colAZ
        item.Nachtsicht = Value
      Next
    End Set
  End Property


  Public Function LoadDB() As Integer
    Dim Funcret As Integer
    Dim dr As OleDbDataReader

    dbWPRouten.OpenConnection()
    Try
      ' Ordering by ID makes collection positions follow ID order.
      dr = dbWPRouten.GetOleDatareader("SELECT * FROM Alarmzonen Order By ID", "", Nothing, "", Nothing)

      Funcret = LoadDB_FromDataReader(dr)

      dr.Close()
      For Each item As cAlarmZone In Me.colAZ
        ' A zone whose point load returns 0 is removed. The rest count as saved and are activated
        ' when at least one corner is in the map.
        If item.LoadPunkteDB = 0 Then
          ' löschen
          Me.Delete(item.DB_ID)
        Else
          item.Saved = True
          item.EditAktiv = False
          item.Aktiv = Me.oEngine.isPositioninMap(item.OL) _
          Or Me.oEngine.isPositioninMap(item.OR) _
          Or Me.oEngine.isPositioninMap(item.UL) _
          Or Me.oEngine.isPositioninMap(item.UR)
        End If
      Next

    Catch ex As Exception
      ' Errors are reported and give -1, and the connection is still closed in Finally.
      AppError.Message(ex, True)
      Funcret = -1
    Finally
      dbWPRouten.CloseConnection()
    End Try
    Return Funcret
  End Function

  ''' <summary>
  ''' Clears and disposes the current zones before reading, then returns the number of rows read, or
  ''' -1 after an error.
  ''' </summary>
  Private Function LoadDB_FromDataReader(ByVal dr As OleDbDataReader) As Integer
    Dim Funcret As Integer
    Try

      Me.Clear()
      Dim iAnz As Integer = 0

      While dr.Read
        Dim Alarmzone As New cAlarmZone(Me.oEngine, oModel)

        ' Default-Werte
        With Alarmzone
          .DB_ID = CType(dr("ID"), Integer)
          .Name = dr("Bezeichnung").ToString
          ' Closed is True only when Typ equals 1.
          .Closed = CType(dr("Typ"), Integer) = 1
          .EditAktiv = False
          .Saved = True
          .Nachtsicht = cEngine.isNachsichtmodus
        End With

        colAZ.Add(Alarmzone)
          iAnz += 1
      End While

      Me.intAnzahl = Me.colAZ.Count
      Funcret = iAnz

    Catch ex As Exception
      AppError.Message(ex, True)
      Me.intAnzahl = 0
      Funcret = -1
    End Try

    Return Funcret
  End Function

  Private Sub Clear()
    If colAZ Is Nothing Then Return

    Dim oAlarmzone As cAlarmZone
    For Each oAlarmzone In colAZ
      oAlarmzone.Dispose()
      oAlarmzone = Nothing
    Next
    colAZ.Clear()
    intAnzahl = 0
  End Sub

  Public ReadOnly Property Anzahl() As Integer
    Get
      Return Me.intAnzahl
    End Get
  End Property

  ''' <summary>
  ''' Setting the index marks only that zone as EditAktiv. A value outside 0 to Anzahl - 1, such as
  ''' -1, clears the flag on all of them.
  ''' </summary>
  Public Property EditIndex() As Integer
    Get
      Return Me.intEditIndex
    End Get
    Set(ByVal Value As Integer)
      ' EditAktiv Flag vergeben
      Me.intEditIndex = Value
      For i As Integer = 0 To Me.Anzahl - 1
        Me.AlarmZone_ByIndex(i).EditAktiv = (i = Me.intEditIndex)
      Next
    End Set
  End Property

  ''' <summary>
  ''' Reads through the engine's Alarmzonen, not through colAZ directly.
  ''' </summary>
  Public ReadOnly Property AlarmZoneEdit() As cAlarmZone
    Get
      Return Me.oEngine.Alarmzonen(intEditIndex)
    End Get
  End Property


  ''' <summary>
  ''' Maps the 0-based index to the 1-based Collection, so index 0 reads Item(1). An index out of
  ''' range gives Nothing instead of an exception.
  ''' </summary>
  Default Public ReadOnly Property AlarmZone_ByIndex(ByVal intIndex As Integer) As cAlarmZone
    Get
      Dim mAlarmZone As cAlarmZone = Nothing
      Try
        mAlarmZone = colAZ.Item(intIndex + 1)
        Return mAlarmZone
      Catch ex As Exception
        mAlarmZone = Nothing
        Return mAlarmZone
      End Try
    End Get
  End Property

  ''' <summary>
  ''' Returns the 1-based Collection position, as Collection.Remove expects, or -1 when no zone has
  ''' that ID.
  ''' </summary>
  Private Function IndexFromID(ByVal intDB_ID As Integer) As Integer
    Dim intRet As Integer
    Try

      intRet = -1
      For i As Integer = 1 To Me.colAZ.Count
        Dim mAlarmZone As cAlarmZone = Me.colAZ.Item(i)
        If mAlarmZone.DB_ID = intDB_ID Then
          Return i
        End If
      Next

      Return -1

    Catch ex As Exception
      intRet = -1
    End Try
    Return intRet

  End Function

  Public ReadOnly Property AlarmZone_ByID(ByVal intID As Integer) As cAlarmZone
    Get

      Dim mAlarmZone As cAlarmZone = Nothing
      Try
        For Each mAlarmZone In Me.colAZ
          If mAlarmZone.DB_ID = intID Then
            Return mAlarmZone
          End If
        Next
        mAlarmZone = Nothing
        Return mAlarmZone

      Catch ex As Exception
        mAlarmZone = Nothing
        Return mAlarmZone
      End Try
    End Get
  End Property

  ''' <summary>
  ''' The new zone is unsaved, in edit mode and has no DB_ID set. The 0-based index is returned, so
  ''' the first zone added to an empty list gives 0.
  ''' </summary>
  Public Function AddNew() As Integer
    Dim Alarmzone As New cAlarmZone(Me.oEngine, oModel)
    ' Standard-Werte
    With Alarmzone
      .Nachtsicht = cEngine.isNachsichtmodus
      .Aktiv = True
      .EditAktiv = True
      .Saved = False
    End With

    colAZ.Add(Alarmzone)

    Me.intAnzahl = Me.colAZ.Count
    Return intAnzahl - 1

  End Function

  ''' <summary>
  ''' Lets the zone delete itself, then removes it by its 1-based position and updates the count.
  ''' </summary>
  Public Function Delete(ByVal intDB_ID As Integer) As Boolean
    Dim intIndex As Integer
    Dim oAlarmZone As cAlarmZone = Me.AlarmZone_ByID(intDB_ID)
    intIndex = IndexFromID(intDB_ID)
    oAlarmZone.Delete()

    If intIndex >= 0 Then
      colAZ.Remove(intIndex)
    End If

    Me.intAnzahl = Me.colAZ.Count
  End Function

#Region " Änderung Referenzkachel - Refresh Lage "
  ''' <summary>
  ''' Handler for the engine's tile change, also called directly by the Aktiv setter with Nothing.
  ''' </summary>
  Private Sub On_MapChanged(ByVal sender As Object)

    'Ausgeschaltet
    If Not blnAktiv Then
      Return
    End If

    Dim oAlarmZone As cAlarmZone
    oAlarmZone = Nothing

    For Each oAlarmZone In Me.colAZ
      oAlarmZone.Aktiv = Me.oEngine.isPositioninMap(oAlarmZone.OL) _
      Or Me.oEngine.isPositioninMap(oAlarmZone.OR) _
      Or Me.oEngine.isPositioninMap(oAlarmZone.UL) _
      Or Me.oEngine.isPositioninMap(oAlarmZone.UR)

    Next
  End Sub
#End Region

  ''' <summary>
  ''' Releases only the shared point model. Zones are released by Clear.
  ''' </summary>
  Public Sub DisposeDX()
    If Not Me.oModel Is Nothing Then
      Me.oModel.Dispose()
      Me.oModel = Nothing
    End If
  End Sub

  Private blnDisposed As Boolean = False

  Public Sub Dispose()
    ' The blnDisposed flag makes repeat calls do nothing.
    If Me.blnDisposed Then Return
    Me.DisposeDX()
    Me.Clear()
    Try
      If Not oEngine Is Nothing Then
        ' Unsubscribing stops the engine from calling into a list whose zones are already
        ' disposed. Errors during removal are ignored.
        RemoveHandler oEngine.Referenzkachel_Changed, AddressOf On_MapChanged
      End If
    Catch ex As Exception

    End Try
    Me.blnDisposed = True
  End Sub

End Class
End Namespace
