' Builds and prepares the folder and database locations the program uses, split between the
' install folder and a per-user tree under the Documents folder. Init must run first: it stores
' the install path, creates the Documents\DK_Navigation root and its VistanautLight subfolder,
' shows a welcome message when that subfolder was missing, and creates the data subfolders.
' CheckFiles is then meant to run: it copies each missing database from the install's Daten folder
' into the per-user tree, copies the Satz00 files into the charts folder, and writes an ini file
' in the root. Every path property is recomputed from the shared fields that Init sets, so none is
' meaningful before Init.
Option Strict On
Option Explicit On

Imports System.Windows.Forms

Public Class Path

#Region " ------------ [Folder or File] ------------"

    ''' <summary>
    ''' Subfolders of the install path, joined to it in Init.
    ''' </summary>
    Private Const cstrPath_ProgDatenbanken As String = "Daten"
    Private Const cstrPath_ProgSatz00 As String = "Satz00"

    Private Const cstrPath_Vistanaut As String = "Vistanaut"        'darf nicht mehr verwendet werden
    Private Const cstrPath_Vistanaut_Light As String = "VistanautLight"
    Private Const cstrInidatei As String = "vistanaut.ini"          'darf nicht mehr verwendet werden
    Private Const cstrInidatei_Light As String = "vistanautLight.ini"

    ''' <summary>
    ''' Subfolder names that the path properties append to the per-user product folder.
    ''' </summary>
    Private Const cstrPath_Logbuch As String = "Logbuch"
    Private Const cstrPath_Karten As String = "HundG"
    Private Const cstrPath_Photos As String = "PHOTOS"
    Private Const cstrPath_Videos As String = "VIDEOS"
    Private Const cstrPath_Detailplaene As String = "DETAILPLAENE"
    Private Const cstrPath_Navionics As String = "Navionics"
    Private Const cstrPath_Dokumente As String = "Dokumente"

    ''' <summary>
    ''' Database file names, each used both as the copy source in the install's Daten folder and as
    ''' the target name in the per-user tree.
    ''' </summary>
    Private Const cstrDB_Workgroup As String = "ynp3.mdw"
    Private Const cstrDB_Karten As String = "Vistanaut.mdb"
    Private Const cstrDB_HafenHabu As String = "HafHabu.mdb"
    Private Const cstrDB_DetailPlan As String = "DetPlan.mdb"
    Private Const cstrDB_WPRouten As String = "WPundRouten.mdb"
    Private Const cstrDB_LogbuchVorlage As String = "LogVorlage.mdb"
    ''' <summary>
    ''' Public and not constant, so other code can reassign it; a new value changes both the copy
    ''' source in CheckFiles and the DB_LogbuchStandard target.
    ''' </summary>
    Public Shared cstrDB_LogbuchStandard As String = "Log_Standard.mdb"
    Private Const cstrSettingsFile As String = "VNSettings.dat"

    ''' <summary>
    ''' Relative to the install folder, not to the per-user tree.
    ''' </summary>
    Private Const cstrNavionicsWorldMap As String = "NavionicsMap\plani.nv2"

    ''' <summary>
    ''' Shared state written only by Init and read by every path property.
    ''' </summary>
    Private Shared strApplication As String = ""
    Private Shared strProgDatenbanken As String = ""
    Private Shared strProgSatz00 As String = ""
    Private Shared strDK_Root As String = ""
    Private Shared strVista_Root As String = ""
    ''' <summary>
    ''' Set only when Init found the product folder missing; read through IsNewInstallation.
    ''' </summary>
    Private Shared blnIsNewInstallation As Boolean = False

#End Region

#Region " ------------ Sub New, Init ------------"

    ''' <summary>
    ''' Fixes all base paths from the given install folder and the user's Documents folder; folder
    ''' creation errors are swallowed, and later existence checks decide what else happens.
    ''' </summary>
    Public Shared Sub Init(ByVal strApplicationPath As String)
        ' blnIsNewInst ends True only if the product folder still does not exist after the
        ' creation attempt; blnIsAloneNewInst records that it was absent when checked.
        Dim blnIsNewInst As Boolean = False
        Dim blnIsAloneNewInst As Boolean = False

        strApplication = strApplicationPath
        strProgDatenbanken = strApplicationPath & "\" & cstrPath_ProgDatenbanken
        strProgSatz00 = strApplicationPath & "\" & cstrPath_ProgSatz00

        ' With Documents at D:\Docs the root becomes D:\Docs\DK_Navigation and the product folder
        ' D:\Docs\DK_Navigation\VistanautLight.
        strDK_Root = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
        strDK_Root &= "\DK_Navigation"

        ' Failure is ignored here; the product folder creation below then fails too and is caught
        ' by the existence check.
        Try
            If Not IO.Directory.Exists(strDK_Root) Then
                IO.Directory.CreateDirectory(strDK_Root)
            End If
        Catch ex As Exception
            'Nix tun
        End Try

        strVista_Root = strDK_Root & "\" & cstrPath_Vistanaut_Light
        Try
            If Not IO.Directory.Exists(strVista_Root) Then
                blnIsAloneNewInst = True
                IO.Directory.CreateDirectory(strVista_Root)
            End If
        Catch ex As Exception
            'Nix tun
        End Try

        ' If creation failed, the subfolder creation below is skipped.
        If Not IO.Directory.Exists(strVista_Root) Then
            blnIsNewInst = True
        End If
        If blnIsAloneNewInst Then
            Dim mymessage As String
            mymessage = My.Resources.Msg_Willkommen
            ' The welcome text carries a %1 placeholder that is replaced by the root path.
            mymessage = mymessage.Replace("%1", strDK_Root)
            mymessage &= vbCrLf & My.Resources.Msg_HinweisDirect

            BelneNix.Msg_DK.Message(mymessage, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)

            ' Only the run that first finds the folder missing reports a new installation.
            blnIsNewInstallation = True
        End If

        ' Verzeichnisse anlegen, falls nicht vorhanden
        If Not blnIsNewInst Then
            ' DirCreate results are ignored; the Logbuch folder has to exist before CheckFiles
            ' copies the two logbook databases into it.
            DirCreate(Karten)
            DirCreate(Photos)
            DirCreate(Videos)
            DirCreate(Detailplaene)
            DirCreate(LogbuchRoot)
            DirCreate(Navionics)
            DirCreate(Dokumente)
        End If

    End Sub

#End Region

#Region " ------------ CheckFiles ------------"

    ''' <summary>
    ''' Returns True only if all seven databases exist in the per-user tree after copying and the
    ''' Satz00 copy succeeds; the ini write never affects the result, and any other exception gives
    ''' False.
    ''' </summary>
    Public Shared Function CheckFiles() As Boolean
        Dim blnOk As Boolean = True
        Dim strFileName As String

        Try
            'Wartecursor anzeigen
            Cursor.Current = Cursors.WaitCursor

            ' Existing targets are never overwritten, so user data survives; copy failures are not
            ' reported here but show up in the existence checks below.
            If Not IO.File.Exists(DB_Workgroup) Then
                FileCopy(strProgDatenbanken & "\" & cstrDB_Workgroup, DB_Workgroup)
            End If
            If Not IO.File.Exists(DB_Karten) Then
                FileCopy(strProgDatenbanken & "\" & cstrDB_Karten, DB_Karten)
            End If
            If Not IO.File.Exists(DB_HafenHabu) Then
                FileCopy(strProgDatenbanken & "\" & cstrDB_HafenHabu, DB_HafenHabu)
            End If
            If Not IO.File.Exists(DB_DetailPlan) Then
                FileCopy(strProgDatenbanken & "\" & cstrDB_DetailPlan, DB_DetailPlan)
            End If
            If Not IO.File.Exists(DB_WPRouten) Then
                FileCopy(strProgDatenbanken & "\" & cstrDB_WPRouten, DB_WPRouten)
            End If
            If Not IO.File.Exists(DB_LogbuchVorlage) Then
                FileCopy(strProgDatenbanken & "\" & cstrDB_LogbuchVorlage, DB_LogbuchVorlage)
            End If
            If Not IO.File.Exists(DB_LogbuchStandard) Then
                FileCopy(strProgDatenbanken & "\" & cstrDB_LogbuchStandard, DB_LogbuchStandard)
            End If

            ' And, not AndAlso, so every file is checked; a single missing file makes the result
            ' False.
            strFileName = DB_Workgroup
            blnOk = blnOk And IO.File.Exists(strFileName)
            strFileName = DB_Karten
            blnOk = blnOk And IO.File.Exists(strFileName)
            strFileName = DB_HafenHabu
            blnOk = blnOk And IO.File.Exists(strFileName)
            strFileName = DB_DetailPlan
            blnOk = blnOk And IO.File.Exists(strFileName)
            strFileName = DB_WPRouten
            blnOk = blnOk And IO.File.Exists(strFileName)
            strFileName = DB_LogbuchVorlage
            blnOk = blnOk And IO.File.Exists(strFileName)
            strFileName = DB_LogbuchStandard
            blnOk = blnOk And IO.File.Exists(strFileName)

            ' Einige Satz00 Dateien kopieren, damit der Grundtorn gelesen werden kann
            If blnOk Then
                blnOk = DirectoryCopyFiles(strProgSatz00, Karten)
            End If

            ' IniDatei schreiben, um Guertel und TornG lesen zu können
            Try
                ' Written to the DK root, not the product folder, and replaced on each call, e.g.
                ' VistaPfad=D:\Docs\DK_Navigation\VistanautLight.
                Dim strNewIniFileName As String = strDK_Root & "\" & cstrInidatei_Light
                Dim swrIni As New IO.StreamWriter(strNewIniFileName, False)
                swrIni.WriteLine("[Allgemein]")
                swrIni.WriteLine("VistaPfad=" & strVista_Root)
                swrIni.WriteLine("Installpfad=" & strApplication)
                swrIni.Close()
            Catch ex As Exception
                'im Fehlerfall nix, wenn es der Ini nicht gibt
            End Try

            Return blnOk

        Catch ex As Exception
            Return False
        Finally
            'Cursor zurücksetzen
            Cursor.Current = Cursors.Default
        End Try

    End Function

    ''' <summary>
    ''' Meaningful only after Init has run.
    ''' </summary>
    Public Shared ReadOnly Property IsNewInstallation() As Boolean
        Get
            Return blnIsNewInstallation
        End Get
    End Property

#Region " ------------ Kopieren von Dateien ------------ "

    ''' <summary>
    ''' Without overwrite, an existing target counts as success and nothing is copied; any
    ''' exception, such as a missing source, yields False instead of propagating.
    ''' </summary>
    Private Shared Function FileCopy(ByVal strQuelle As String, ByVal strZiel As String, Optional ByVal blnOverwrite As Boolean = False) As Boolean
        Try
            If Not blnOverwrite Then
                ' Prüfen, ob File am Ziel schon existiert, damit auch eine Vorhandensein True liefert
                If IO.File.Exists(strZiel) Then Return True
            End If

            ' With blnOverwrite True an existing target is replaced.
            IO.File.Copy(strQuelle, strZiel, blnOverwrite)

            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

#End Region

#Region " ------------ Verzeichnisse anlegen ------------ "

    ''' <summary>
    ''' Directory.CreateDirectory also succeeds when the folder already exists and creates missing
    ''' parents, so False only comes from an exception.
    ''' </summary>
    Private Shared Function DirCreate(ByVal strDir As String) As Boolean

        Try
            IO.Directory.CreateDirectory(strDir)
        Catch ex As Exception
            'nichts zu tun, gegf. existiert es bereits
            Return False
        End Try

        Return True

    End Function

    ''' <summary>
    ''' Copies only the top-level files of the source, never subfolders, and never overwrites; a
    ''' missing source folder or an empty one returns True.
    ''' </summary>
    Private Shared Function DirectoryCopyFiles(ByVal strQuelleDir As String, ByVal strZielDir As String) As Boolean
        Dim dirInfo As IO.DirectoryInfo
        Dim arrFiles As IO.FileInfo()
        Dim strOldFileName As String
        Dim strFileName As String
        Dim blnOk As Boolean

        Try
            dirInfo = New IO.DirectoryInfo(strQuelleDir)
            If Not dirInfo.Exists Then
                Return True
            End If

            arrFiles = dirInfo.GetFiles("*.*", IO.SearchOption.TopDirectoryOnly)

            blnOk = True
            ' For an empty array the bounds are 0 and -1, so the loop body never runs.
            For i As Integer = arrFiles.GetLowerBound(0) To arrFiles.GetUpperBound(0)
                strFileName = arrFiles(i).Name
                strOldFileName = arrFiles(i).FullName
                ' And evaluates FileCopy even after an earlier failure, so the remaining files are
                ' still copied.
                blnOk = blnOk And FileCopy(strOldFileName, strZielDir & "\" & strFileName)
            Next

            Return blnOk

        Catch ex As Exception
            Return False
        End Try

    End Function

#End Region

#End Region

#Region " ------------ Pfad Properties ------------"

    ''' <summary>
    ''' The path properties below are recomputed on every read from the fields that Init set last.
    ''' </summary>
    Public Shared ReadOnly Property Application() As String
        Get
            Return strApplication
        End Get
    End Property

    Public Shared ReadOnly Property DKRoot() As String
        Get
            Return strDK_Root
        End Get
    End Property

    ''' <summary>
    ''' The settings file lives in the product folder, not in the DK root.
    ''' </summary>
    Public Shared ReadOnly Property SettingsFile() As String
        Get
            Return strVista_Root & "\" & cstrSettingsFile
        End Get
    End Property

    Public Shared ReadOnly Property VistaRoot() As String
        Get
            Return strVista_Root
        End Get
    End Property

    ''' <summary>
    ''' Both logbook databases are placed under this folder instead of the product folder itself.
    ''' </summary>
    Public Shared ReadOnly Property LogbuchRoot() As String
        Get
            Return VistaRoot & "\" & cstrPath_Logbuch
        End Get
    End Property

    Public Shared ReadOnly Property Karten() As String
        Get
            Return strVista_Root & "\" & cstrPath_Karten
        End Get
    End Property

    Public Shared ReadOnly Property Photos() As String
        Get
            Return strVista_Root & "\" & cstrPath_Photos
        End Get
    End Property

    Public Shared ReadOnly Property Videos() As String
        Get
            Return strVista_Root & "\" & cstrPath_Videos
        End Get
    End Property

    Public Shared ReadOnly Property Detailplaene() As String
        Get
            Return strVista_Root & "\" & cstrPath_Detailplaene
        End Get
    End Property

    Public Shared ReadOnly Property Navionics() As String
        Get
            Return strVista_Root & "\" & cstrPath_Navionics
        End Get
    End Property

    Public Shared ReadOnly Property Dokumente() As String
        Get
            Return strVista_Root & "\" & cstrPath_Dokumente
        End Get
    End Property

    ''' <summary>
    ''' Database targets in the product folder; CheckFiles copies to exactly these paths.
    ''' </summary>
    Public Shared ReadOnly Property DB_Workgroup() As String
        Get
            Return strVista_Root & "\" & cstrDB_Workgroup
        End Get
    End Property

    Public Shared ReadOnly Property DB_Karten() As String
        Get
            Return strVista_Root & "\" & cstrDB_Karten
        End Get
    End Property

    Public Shared ReadOnly Property DB_HafenHabu() As String
        Get
            Return strVista_Root & "\" & cstrDB_HafenHabu
        End Get
    End Property

    Public Shared ReadOnly Property DB_DetailPlan() As String
        Get
            Return strVista_Root & "\" & cstrDB_DetailPlan
        End Get
    End Property

    Public Shared ReadOnly Property DB_WPRouten() As String
        Get
            Return strVista_Root & "\" & cstrDB_WPRouten
        End Get
    End Property

    Public Shared ReadOnly Property DB_LogbuchVorlage() As String
        Get
            Return LogbuchRoot & "\" & cstrDB_LogbuchVorlage
        End Get
    End Property

    Public Shared ReadOnly Property DB_LogbuchStandard() As String
        Get
            Return LogbuchRoot & "\" & cstrDB_LogbuchStandard
        End Get
    End Property

    ''' <summary>
    ''' Points into the install folder, e.g. &lt;install&gt;\NavionicsMap\plani.nv2; CheckFiles does
    ''' not copy it.
    ''' </summary>
    Public Shared ReadOnly Property NavionicsWorldMap() As String
        Get
            Return strApplication & "\" & cstrNavionicsWorldMap
        End Get
    End Property

#End Region

End Class
