' Finds a chart set database on a drive the user picks, then opens the import dialog with its
' folder and file name; separately, it refreshes every catalog listed in the chart database.
' getDriveCD asks for the drive, getSatzpfad probes the root and then each top-level folder
' through findSatzDB, and Import_DKSatz passes the result to frmDKImport. The shared flag
' cblnSatzformat3D chooses which set file name is searched for and passed on, so it must be set
' before the import starts.
Imports System.data.oledb
Imports System.IO
Imports elvelix.vistanaut.TeamKernel
Imports System.Windows.Forms
Imports elvelix.vistanaut.VistaCore
Imports BelneNix.Msg_DK
Imports elvelix.vistanaut.ChartEngine

Public Class cChartImport

  Private Const cstrDBSatzFile_YNP3 As String = "YNP3Satz.mdb"
  Private Const cstrDBSatzFile_Vistanaut As String = "VistaSatz.mdb"
  ''' <summary>
  ''' True selects the YNP3 set file and False the Vistanaut one, both in the search and in the
  ''' dialog.
  ''' </summary>
  Public Shared cblnSatzformat3D As Boolean = False
  Public Shared cblnTestModus As Boolean = False


  Public Function Import_DKSatz() As Boolean
    Dim strDrive As String = ""
    Dim strSatzPfad As String = ""
    Dim blnExit As Boolean = False
    Dim datZielDB As frmDKImport

    ' Repeats until the chosen drive holds the set file; an empty drive string ends the import
    ' with False.
    Do Until blnExit = True
      strDrive = getDriveCD()
      If strDrive.Length = 0 Then
        Return False
      End If

      strSatzPfad = getSatzpfad(strDrive)

      If strSatzPfad.Length = 0 Then
        Dim strMsg As String = My.Resources.Msg_KeineKartenCD
        BelneNix.Msg_DK.Message(strMsg, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
      Else
        blnExit = True
      End If
    Loop

    Dim strSatzFile As String = ""
    If cblnSatzformat3D = True Then
      strSatzFile = cstrDBSatzFile_YNP3
    Else
      strSatzFile = cstrDBSatzFile_Vistanaut
    End If
    datZielDB = New frmDKImport(strSatzPfad, strSatzFile)
    datZielDB.ShowDialog()
    datZielDB.Dispose()

    Return True
  End Function

  Public Shared Function getDriveCD() As String
    Dim datSelectCD As New frmSelectDrive
    datSelectCD.ShowDialog()
    getDriveCD = datSelectCD.Drive
    datSelectCD.Dispose()
  End Function

  Private Function getSatzpfad(ByVal strDrive As String) As String
    'Satzdatei im Root suchen
    Dim strSatzFile As String = findSatzDB(cCDLaufwerk.Wurzel(strDrive))
    If strSatzFile.Length > 0 Then
      Return cCDLaufwerk.Wurzel(strDrive)
    End If

    ' Only direct subfolders are searched, and the first match in GetDirectories order wins.
    Dim datRoot As New DirectoryInfo(cCDLaufwerk.Wurzel(strDrive) & "\")
    Dim datDirs() As DirectoryInfo = datRoot.GetDirectories()
    Dim intDir As Integer
    Dim strDirFullname As String
    'Satzdatei in den Unterverzeichnissen suchen
    For intDir = datDirs.GetLowerBound(0) To datDirs.GetUpperBound(0)
      strDirFullname = datDirs(intDir).FullName
      strSatzFile = findSatzDB(strDirFullname)
      If strSatzFile.Length > 0 Then
        Return strDirFullname
      End If
    Next

    Return ""
  End Function

  ''' <summary>
  ''' Returns the full file path if the file exists, otherwise an empty string, which callers test
  ''' by length.
  ''' </summary>
  Private Function findSatzDB(ByVal strQuellDir As String) As String
    Dim strSatzDBFile As String = ""
    If cblnSatzformat3D = False Then
      strSatzDBFile = strQuellDir & "\" & cstrDBSatzFile_Vistanaut
    Else
      strSatzDBFile = strQuellDir & "\" & cstrDBSatzFile_YNP3
    End If
    Dim datFile As New FileInfo(strSatzDBFile)
    If datFile.Exists = True Then
      Return strSatzDBFile
    End If
    Return ""
  End Function

  Public Shared Function Update_Katalogkarten() As Boolean
    Try
      Dim blnStatus As Boolean = False

      Databases.dbKarten.OpenConnection()
      Dim datConn As OleDbConnection = Databases.dbKarten.Connection

      Dim datCommand As New OleDbCommand("SELECT * FROM V_Katalog", datConn)
      Dim datReader As OleDbDataReader = datCommand.ExecuteReader
      Try
        While datReader.Read
          Dim intKndNr As Integer = datReader("KatalogNr")
          ' Once any update returns False, blnStatus stays True, and the remaining catalogs are
          ' still updated.
          blnStatus = blnStatus Or cKatalog.Update_Katalog(intKndNr) = False
        End While
      Finally
        datReader.Close()
        datCommand.Dispose()
      End Try
      ' True only when every update succeeded; an empty view also gives True, and any exception
      ' gives False.
      Return blnStatus = False

    Catch ex As Exception
      Return False
    End Try
  End Function

End Class
