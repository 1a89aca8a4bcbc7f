' Creates and holds the program's five shared database connections, opens and closes them as a
' group, and lets the logbook database be swapped at runtime. Init must run before OpenAll,
' CloseAll or the LogbuchDB setter, because all of them use the shared fields that Init fills.
' Init calls checkLogbuch before it builds the logbook connection, so a missing configured logbook
' file is first replaced in the configuration by the standard one.
Option Strict On
Option Explicit On
Imports TeamKernel

Public Class Databases
  Private Const cstrDb_User As String = "dbuser"
  Private Const cstrDb_Pwd As String = "<DB_PASSWORD>"

  Public Shared dbKarten As TeamKernel.clsDatabase
  Public Shared dbWPRouten As TeamKernel.clsDatabase
  Public Shared dbDetailPlan As TeamKernel.clsDatabase
  Public Shared dbHafenhandbuch As TeamKernel.clsDatabase
  Public Shared dbLogbuch As TeamKernel.clsDatabase

  Public Shared Sub Init()

    dbKarten = New TeamKernel.clsDatabase(Path.DB_Karten, Path.DB_Workgroup, cstrDb_User, cstrDb_Pwd, True)
    dbWPRouten = New TeamKernel.clsDatabase(Path.DB_WPRouten, Path.DB_Workgroup, cstrDb_User, cstrDb_Pwd)
    dbDetailPlan = New TeamKernel.clsDatabase(Path.DB_DetailPlan, Path.DB_Workgroup, cstrDb_User, cstrDb_Pwd)
    dbHafenhandbuch = New TeamKernel.clsDatabase(Path.DB_HafenHabu, Path.DB_Workgroup, cstrDb_User, cstrDb_Pwd)
    checkLogbuch()
    dbLogbuch = New TeamKernel.clsDatabase(Path.LogbuchRoot & "\" & Config.clsDaten.LogbuchDB)
    Try
      Dim d As System.IO.FileInfo
      Dim lngGroesse As Long
      ' The size is read from the same path the logbook connection was built with. Bytes are
      ' divided twice by 1024 and rounded, so 52,428,800 bytes gives 50, which triggers the
      ' warning with %1 replaced by "50". Any exception here is swallowed, so this check never
      ' stops Init.
      d = New System.IO.FileInfo(Path.LogbuchRoot & "\" & Config.clsDaten.LogbuchDB)
      lngGroesse = d.Length
      lngGroesse = CType(Math.Round(lngGroesse / 1024 / 1024), Long)
      If lngGroesse >= 50 Then
        Dim strMessage As String = My.Resources.Msg_LogbuchGroesse
        strMessage = strMessage.Replace("%1", lngGroesse.ToString("0"))
        BelneNix.Msg_DK.Warning(strMessage)
      End If
    Catch ex As Exception

    End Try

  End Sub

  Public Shared Function OpenAll() As Boolean
    dbKarten.OpenConnection()
    dbWPRouten.OpenConnection()
    dbDetailPlan.OpenConnection()
    dbHafenhandbuch.OpenConnection()
    dbLogbuch.OpenConnection()
    ' True is returned whenever all five calls finish without an exception.
    Return True
  End Function

  Public Shared Sub CloseAll()
    dbKarten.CloseConnection()
    dbWPRouten.CloseConnection()
    dbDetailPlan.CloseConnection()
    dbHafenhandbuch.CloseConnection()
    dbLogbuch.CloseConnection()
  End Sub

  Private Shared Function checkLogbuch() As Boolean
    Dim strFile As String
    strFile = Path.LogbuchRoot & "\" & Config.clsDaten.LogbuchDB
    If Not System.IO.File.Exists(strFile) Then
      strFile = Path.DB_LogbuchStandard
      Config.clsDaten.LogbuchDB = Path.cstrDB_LogbuchStandard
      Config.clsDaten.Save()
      If Not System.IO.File.Exists(strFile) Then
        Return False
      End If
    End If
    Return True
  End Function


  Public Shared WriteOnly Property LogbuchDB() As String
    Set(ByVal Value As String)
      ' A name whose file is missing under LogbuchRoot is ignored, and the current connection
      ' stays as it is.
      If Not System.IO.File.Exists(Path.LogbuchRoot & "\" & Value) Then Exit Property
      Config.clsDaten.LogbuchDB = Value
      dbLogbuch.CloseConnection()
      dbLogbuch = Nothing
      dbLogbuch = New TeamKernel.clsDatabase(Path.LogbuchRoot & "\" & Value)
    End Set
  End Property

End Class
