' Draws a square grid of map tiles with Direct3D, each tile a textured quad placed around the
' origin, with an optional outline per tile. The constructors allocate a fixed 7×7 slot array and
' build vertex buffers for the active dim×dim part. LoadMap_TGF fills textures from files named
' per slot and reuses any texture whose file name is already in the grid. LoadMap_NavImg instead
' splits one image into a 2×2 block of textures. Each slot keeps its file name, so ReloadMap_TGF
' can rebuild the file-based textures when Nachtsichtmodus changes or a reset asks for it, while
' Render and getMap_Region use only slots that hold a texture.
Option Strict On
Namespace vistanaut.ChartEngine
Public Class cMapMatrix : Inherits cDXBase

#Region "private members"
    ''' <summary>
    ''' Upper bound for intMatrixDim. udtKachel is always allocated 7×7, so a larger dimension would
    ''' index past the array.
    ''' </summary>
    Private Const cintMatrixDim_Max As Integer = 7
    Private Const cintMatrixDim_Default As Integer = 3
    ''' <summary>
    ''' Default tile edge in pixels. Create_vbMap divides it by 100 to get vertex units, so 1024
    ''' gives tiles 10.24 units wide.
    ''' </summary>
    Private Const cintKachelSize_Default As Integer = 1024

    ''' <summary>
    ''' Directory placed in front of every stored file name when a tile is loaded from file.
    ''' </summary>
    Private strTGFDirectory As String = "" 'Verzeichnis von TGF-Diensst
    Private oTGFLoader As cTGFLoader = Nothing 'Laden und entpacken von TGF-Dateien
    Private blnNachtsichtmodus As Boolean = False 'Flagge Nachtsichtmodus
    ''' <summary>
    ''' Only the top-left intMatrixDim×intMatrixDim part of udtKachel gets vertex buffers and is
    ''' drawn.
    ''' </summary>
    Private intMatrixDim As Integer = cintMatrixDim_Default 'Dimension der Kachelmatrix
    Private intKachelSize As Integer = cintKachelSize_Default 'Kantenlänge einer Kachel in Pixel
    ''' <summary>
    ''' Indexed (row, column). Create_vbMap places row 0 at the highest Y.
    ''' </summary>
    Private udtKachel(,) As typKachel 'Datenstruktur Kartenausschnitt
    ''' <summary>
    ''' Set by Reset_MapMatrix. While set, the next load rebuilds the vertex buffers and LoadMap_TGF
    ''' loads every tile from file instead of reusing textures; a successful load or reload clears
    ''' it.
    ''' </summary>
    Private blnReset As Boolean = False 'Flagge Reset der Klasse
    ''' <summary>
    ''' Set by LoadMap_NavImg and cleared by LoadMap_TGF. While set, the slots hold image-based
    ''' textures with no file behind them, so reloads through ReloadMap_TGF are skipped.
    ''' </summary>
    Private blnIsNavionics As Boolean = False 'Flagge: In der Kartenmatrix befinden sich Navionics-Karten

    ''' <summary>
    ''' One grid slot: its quad and outline buffers, its texture and the file name the texture came
    ''' from. An empty strDateiname means the slot has no tile. intOldRow, intOldCol and blnDispose
    ''' are scratch fields for the reuse pass in LoadMap_TGF.
    ''' </summary>
    Private Structure typKachel
        Dim vb As Microsoft.DirectX.Direct3D.VertexBuffer
        Dim tx As Microsoft.DirectX.Direct3D.Texture
        Dim vbGrid As Microsoft.DirectX.Direct3D.VertexBuffer
        Dim strDateiname As String
        Dim intOldRow As Integer
        Dim intOldCol As Integer
        Dim blnDispose As Boolean
    End Structure
    ''' <summary>
    ''' Allocates the full 7×7 array and sets every file name to an empty string, so the Length
    ''' checks and name comparisons in the load methods never meet Nothing.
    ''' </summary>
    Private Sub Init()
        Dim intRow, intCol As Integer
        ReDim udtKachel(cintMatrixDim_Max - 1, cintMatrixDim_Max - 1)
        For intRow = 0 To cintMatrixDim_Max - 1
            For intCol = 0 To cintMatrixDim_Max - 1
                udtKachel(intRow, intCol).strDateiname = ""
            Next intCol
        Next intRow
    End Sub 'Init
#End Region

    ''' <summary>
    ''' Uses the default 3×3 grid of 1024-pixel tiles. Textures stay empty until a load call.
    ''' </summary>
    Public Sub New(ByVal oDXCore As cDXCore, ByVal strTGFDirectory As String)
        MyBase.New(oDXCore)
        Me.strTGFDirectory = strTGFDirectory
        Me.intMatrixDim = cintMatrixDim_Default
        Me.intKachelSize = cintKachelSize_Default
        oTGFLoader = New cTGFLoader
        ' Init must run before Create_vbMap, which indexes udtKachel.
        Init()

        'Vertex-Buffer erzeugen

        'Karte
        Create_vbMap()

    End Sub 'New
    ''' <summary>
    ''' Takes dimension and tile size without checking them. intMatrixDim must not exceed
    ''' Dimension_Max, or the slot array cannot hold the grid.
    ''' </summary>
    Public Sub New(ByVal oDXCore As cDXCore, _
                   ByVal strTGFDirectory As String, _
                   ByVal intMatrixDim As Integer, _
                   ByVal intKachelSize As Integer)
        MyBase.New(oDXCore)
        Me.strTGFDirectory = strTGFDirectory
        Me.intMatrixDim = intMatrixDim
        Me.intKachelSize = intKachelSize
        oTGFLoader = New cTGFLoader
        Init()

        'Vertex-Buffer erzeugen

        'Karte
        Create_vbMap()

    End Sub 'New

    ''' <summary>
    ''' The vertex buffers live in Pool.Default and are tied to the device, so they must be released
    ''' and created again on the new one. DisposeDX also releases the textures and InitDX does not
    ''' reload them, so Render draws no tile until the next load or reload.
    ''' </summary>
    Protected Overrides Sub On_CoreReset(ByVal sender As Object)
        'Get a pointer to the new 3D device
        _device = _dxCore.Device

        'Unhook textures and vertex buffers from the old 3D device
        DisposeDX()

        'Redefine textures and vertex buffers
        InitDX()

    End Sub 'On_CoreReset
    Protected Overrides Sub InitDX()
        'Vertex-Buffer erzeugen

        'Karte
        Create_vbMap()


    End Sub 'InitDX
    ''' <summary>
    ''' Releases the texture and both buffers of each active slot and sets the fields to Nothing, so
    ''' a second call finds nothing to release. Exceptions are caught and discarded.
    ''' </summary>
    Protected Overrides Sub DisposeDX()
        Dim intRow, intCol As Integer
        Try
            For intRow = 0 To intMatrixDim - 1
                For intCol = 0 To intMatrixDim - 1
                    If (Not udtKachel(intRow, intCol).tx Is Nothing) Then
                        udtKachel(intRow, intCol).tx.Dispose()
                        udtKachel(intRow, intCol).tx = Nothing
                    End If
                    If (Not udtKachel(intRow, intCol).vb Is Nothing) Then
                        udtKachel(intRow, intCol).vb.Dispose()
                        udtKachel(intRow, intCol).vb = Nothing
                    End If
                    If (Not udtKachel(intRow, intCol).vbGrid Is Nothing) Then
                        udtKachel(intRow, intCol).vbGrid.Dispose()
                        udtKachel(intRow, intCol).vbGrid = Nothing
                    End If
                Next intCol
            Next intRow
        Catch ex As Exception
        End Try


    End Sub 'DisposeDX

    ''' <summary>
    ''' Direct3D resources are released first, then the loader reference is dropped and the object
    ''' is marked disposed.
    ''' </summary>
    Public Overrides Sub Dispose()

        'Unhook textures and vertex buffers from the old 3D device
        DisposeDX()

        'Free up other resourcen
        oTGFLoader = Nothing

        blnDisposed = True

    End Sub 'Dispose


    ''' <summary>
    ''' Passed to the loader for every file-based tile. A change reloads all file-based textures at
    ''' once; setting the same value does nothing. While image-based tiles are shown, only the flag
    ''' is stored, and it takes effect at the next LoadMap_TGF.
    ''' </summary>
    Public Property Nachtsichtmodus() As Boolean
        Get
            Return blnNachtsichtmodus
        End Get
        Set(ByVal value As Boolean)
            If (Not value = blnNachtsichtmodus) Then
                blnNachtsichtmodus = value
                If (Not blnIsNavionics) Then
                    ReloadMap_TGF()
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Largest dimension the slot array can hold. The load methods and the four-argument
    ''' constructor must stay within it.
    ''' </summary>
    Public Shared ReadOnly Property Dimension_Max() As Integer
        Get
            Return cintMatrixDim_Max
        End Get
    End Property
    ''' <summary>
    ''' Marks the matrix for a full rebuild. With blnReloadMap the file-based tiles are loaded again
    ''' at once, and a successful reload clears the mark. Otherwise the next load call rebuilds the
    ''' vertex buffers and loads everything fresh.
    ''' </summary>
    Public Sub Reset_MapMatrix(ByVal blnReloadMap As Boolean)
        blnReset = True
        If (blnReloadMap) Then
            If (Not blnIsNavionics) Then
                ReloadMap_TGF()
            End If
        End If
    End Sub 'reset
    ''' <summary>
    ''' True while a reset requested through Reset_MapMatrix has not yet been carried out by a load
    ''' or reload.
    ''' </summary>
    Public ReadOnly Property isReset() As Boolean
        Get
            Return blnReset
        End Get

    End Property

#Region "Initialisierungsmethoden für Kartenmatrix"
    ''' <summary>
    ''' Builds a six-vertex textured quad and a five-vertex outline for each active slot, centred on
    ''' the origin and scaled so one pixel is 0.01 units. Returns False after showing the exception
    ''' text.
    ''' </summary>
    Private Function Create_vbMap() As Boolean
        Dim intRow, intCol As Integer
        Dim intZ As Single
        Dim hw_Gesamt, plw_Gesamt, plw_Startposition, plw_Posistion As Single
        Dim hw_Tile, plw_Tile As Single
        Dim vb As Microsoft.DirectX.Direct3D.CustomVertex.PositionTextured()
        Dim vbGrid As Microsoft.DirectX.Direct3D.CustomVertex.PositionOnly()

        Try

            'Vertex-Buffer für Karte initialisieren

            'Alle Vertex-Buffer disposen
            For intRow = 0 To cintMatrixDim_Max - 1
                ' Clears all 49 slots, not only the active ones, so buffers left from a larger
                ' earlier dimension are released too.
                For intCol = 0 To cintMatrixDim_Max - 1
                    If (udtKachel(intRow, intCol).vb IsNot Nothing) Then
                        udtKachel(intRow, intCol).vb.Dispose()
                        udtKachel(intRow, intCol).vb = Nothing
                    End If
                    If (udtKachel(intRow, intCol).vbGrid IsNot Nothing) Then
                        udtKachel(intRow, intCol).vbGrid.Dispose()
                        udtKachel(intRow, intCol).vbGrid = Nothing
                    End If
                Next intCol
            Next intRow


            'Vertex-Buffer-Erzeugung
            plw_Tile = intKachelSize / 100.0F
            ' Tiles are square, and both edges are the pixel size divided by 100. For example,
            ' 1024 pixels gives 10.24 units.
            hw_Tile = intKachelSize / 100.0F

            ' Total grid edge. For dimension 3 and 10.24-unit tiles this is 30.72; half of it
            ' (15.36) is subtracted below to centre the grid on the origin.
            plw_Gesamt = intMatrixDim * plw_Tile
            hw_Gesamt = intMatrixDim * hw_Tile

            intZ = 0.0F

            For intRow = 0 To intMatrixDim - 1

                ' Upper Y bound of this row, (dim − row)·tile − total/2. In the example, row 0
                ' gets 15.36 and spans down to 5.12, while row 2 gets −5.12 and spans down to
                ' −15.36.
                plw_Startposition = (intMatrixDim - intRow) * hw_Tile - hw_Gesamt / 2

                ' Within a row, each column's left X is col·tile − total/2. Column 0 starts at
                ' −15.36 in the example, and the columns grow toward +X.
                For intCol = 0 To intMatrixDim - 1

                    'Hilfsvariablen
                    plw_Posistion = intCol * plw_Tile - plw_Gesamt / 2

                    'Alten Vertexbuffer freigeben
                    If (Not udtKachel(intRow, intCol).vb Is Nothing) Then udtKachel(intRow, intCol).vb.Dispose()

                    'Neuen Vertexbuffer erzeugen
                    udtKachel(intRow, intCol).vb = _
                    New Microsoft.DirectX.Direct3D.VertexBuffer( _
                       GetType(Microsoft.DirectX.Direct3D.CustomVertex.PositionTextured), _
                       6, _
                       _device, _
                       Microsoft.DirectX.Direct3D.Usage.WriteOnly, _
                       Microsoft.DirectX.Direct3D.VertexFormats.Position Or _
                       Microsoft.DirectX.Direct3D.VertexFormats.Texture1, _
                       Microsoft.DirectX.Direct3D.Pool.Default)

                    'Vertexbuffer füllen
                    vb = DirectCast(udtKachel(intRow, intCol).vb.Lock(0, Microsoft.DirectX.Direct3D.LockFlags.None), _
                                    Microsoft.DirectX.Direct3D.CustomVertex.PositionTextured())

                    'Linke obere Ecke
                    vb(0).X = plw_Posistion
                    ' Vertices 0, 1 and 2 form the first triangle: left at the lower Y, left at
                    ' the upper Y, right at the upper Y.
                    vb(0).Y = plw_Startposition - hw_Tile
                    vb(0).Z = intZ
                    vb(0).Tu = 0.0F
                    ' Tv is 1 at the lower Y edge and 0 at the upper, so the first image row of
                    ' the texture lands at the higher Y.
                    vb(0).Tv = 1.0F

                    'Linke untere Ecke
                    vb(1).X = plw_Posistion
                    vb(1).Y = plw_Startposition
                    vb(1).Z = intZ
                    vb(1).Tu = 0.0F
                    vb(1).Tv = 0.0F

                    'Rechte untere Ecke
                    vb(2).X = plw_Posistion + plw_Tile
                    vb(2).Y = plw_Startposition
                    vb(2).Z = intZ
                    vb(2).Tu = 1.0F
                    vb(2).Tv = 0.0F

                    'Rechte obere Ecke
                    vb(3).X = plw_Posistion + plw_Tile
                    vb(3).Y = plw_Startposition - hw_Tile
                    vb(3).Z = intZ
                    vb(3).Tu = 1.0F
                    vb(3).Tv = 1.0F

                    'Linke obere Ecke (Reserve -> Wird nicht verwendet)
                    vb(4).X = plw_Posistion
                    ' Vertices 3, 4 and 5 form the second triangle, which closes the quad. Render
                    ' draws a TriangleList of two primitives, which reads all six vertices.
                    vb(4).Y = plw_Startposition - hw_Tile
                    vb(4).Z = intZ
                    vb(4).Tu = 0.0F
                    vb(4).Tv = 1.0F

                    'Rechte untere Ecke (Reserve -> Wird nicht verwendet)
                    vb(5).X = plw_Posistion + plw_Tile
                    vb(5).Y = plw_Startposition
                    vb(5).Z = intZ
                    vb(5).Tu = 1.0F
                    vb(5).Tv = 0.0F
                    ' Unlock hands the written vertices to the buffer, and the array obtained from
                    ' Lock must not be used after it.
                    udtKachel(intRow, intCol).vb.Unlock()

                    'Alten Vertexbuffer freigeben
                    If (Not udtKachel(intRow, intCol).vbGrid Is Nothing) Then udtKachel(intRow, intCol).vbGrid.Dispose()

                    'Neuen Vertexbuffer erzeugen
                    udtKachel(intRow, intCol).vbGrid = _
                    New Microsoft.DirectX.Direct3D.VertexBuffer( _
                       GetType(Microsoft.DirectX.Direct3D.CustomVertex.PositionOnly), _
                       5, _
                       _device, _
                       Microsoft.DirectX.Direct3D.Usage.WriteOnly, _
                       Microsoft.DirectX.Direct3D.VertexFormats.Position, _
                       Microsoft.DirectX.Direct3D.Pool.Default)

                    'Vertexbuffer füllen
                    vbGrid = DirectCast(udtKachel(intRow, intCol).vbGrid.Lock(0, Microsoft.DirectX.Direct3D.LockFlags.None), _
                                    Microsoft.DirectX.Direct3D.CustomVertex.PositionOnly())

                    'Linke obere Ecke
                    vbGrid(0).X = plw_Posistion
                    vbGrid(0).Y = plw_Startposition - hw_Tile
                    ' The outline sits 0.1 units off the map plane in Z, so its lines are not
                    ' coplanar with the tile quads.
                    vbGrid(0).Z = intZ - 0.1F

                    'Linke untere Ecke
                    vbGrid(1).X = plw_Posistion
                    vbGrid(1).Y = plw_Startposition
                    vbGrid(1).Z = intZ - 0.1F

                    'Rechte untere Ecke
                    vbGrid(2).X = plw_Posistion + plw_Tile
                    vbGrid(2).Y = plw_Startposition
                    vbGrid(2).Z = intZ - 0.1F

                    'Rechte obere Ecke
                    vbGrid(3).X = plw_Posistion + plw_Tile
                    vbGrid(3).Y = plw_Startposition - hw_Tile
                    vbGrid(3).Z = intZ - 0.1F

                    'Linke obere Ecke (Reserve -> Wird nicht verwendet)
                    vbGrid(4).X = plw_Posistion
                    vbGrid(4).Y = plw_Startposition - hw_Tile
                    ' Vertex 4 returns to vertex 0, so the four-segment LineStrip drawn in Render
                    ' closes the rectangle.
                    vbGrid(4).Z = intZ - 0.1F
                    udtKachel(intRow, intCol).vbGrid.Unlock()

                Next intCol
            Next intRow


            Return True

        Catch ex As Exception
            ' The exception text is shown to the user and failure is reported. Both load methods
            ' stop at once when this returns False.
            MsgBox(ex.ToString)
            Return False
        End Try

    End Function 'Create_vbMap
#End Region

    ''' <summary>
    ''' Forgets the file name of every slot but leaves the textures alone. The next LoadMap_TGF then
    ''' matches nothing in findTexture, loads every tile from file, and releases the old textures
    ''' through their blnDispose flag.
    ''' </summary>
    Public Sub Reset_MapFiles()
        Dim intRow, intCol As Integer

        'Löschen aller Dateinamen in der Struktur
        For intRow = 0 To cintMatrixDim_Max - 1
            For intCol = 0 To cintMatrixDim_Max - 1
                udtKachel(intRow, intCol).strDateiname = ""
            Next intCol
        Next intRow

    End Sub

    ''' <summary>
    ''' Releases the textures of the active slots and loads them again from the stored names with
    ''' the current Nachtsichtmodus, so it repeats the last file-based load. Slots with an empty
    ''' name end up without a texture.
    ''' </summary>
    Private Function ReloadMap_TGF() As Boolean
        Dim intRow, intCol As Integer
        Dim intCnt As Integer
        Dim strFilename As String
        Dim atxKarte(,) As Microsoft.DirectX.Direct3D.Texture

        Try

            'Texturen disposen
            For intRow = 0 To intMatrixDim - 1
                For intCol = 0 To intMatrixDim - 1
                    If (Not udtKachel(intRow, intCol).tx Is Nothing) Then udtKachel(intRow, intCol).tx.Dispose()
                    udtKachel(intRow, intCol).tx = Nothing
                Next intCol
            Next intRow

            'Loop zur Erzeugung und Befüllung der Kartentextur
            intCnt = 0
            ReDim atxKarte(intMatrixDim - 1, intMatrixDim - 1)

            For intRow = 0 To intMatrixDim - 1
                For intCol = 0 To intMatrixDim - 1

                    strFilename = udtKachel(intRow, intCol).strDateiname

                    'Wenn eine Datei angegeben ist, die Kartengrafik Laden
                    If (strFilename.Length > 0) Then
                        ' Stored names are relative to strTGFDirectory. A file that fails to load
                        ' raises into the Catch below.
                        atxKarte(intRow, intCol) = _
                        oTGFLoader.LoadFromFile(strTGFDirectory & "\" & strFilename, _
                                                _device, _
                                                0, 255, _
                                                intKachelSize, _
                                                blnNachtsichtmodus)
                        intCnt = intCnt + 1
                    Else

                        'Wenn keine Datei angegeben ist, eine Nulltextur eintragen
                        atxKarte(intRow, intCol) = Nothing

                    End If

                Next intCol
            Next intRow

            For intRow = 0 To intMatrixDim - 1
                For intCol = 0 To intMatrixDim - 1
                    udtKachel(intRow, intCol).tx = atxKarte(intRow, intCol)
                Next intCol
            Next intRow
            ' Only a complete reload clears a pending reset.
            blnReset = False

            Return True

        Catch ex As Exception

            'Datenstrukturen löschen
            For intRow = 0 To cintMatrixDim_Max - 1
                ' On failure, every file name is wiped so that no later reload or reuse refers to
                ' it. Each slot that still holds a texture has it released and is reset to an
                ' empty record.
                For intCol = 0 To cintMatrixDim_Max - 1
                    udtKachel(intRow, intCol).strDateiname = ""
                    If (Not udtKachel(intRow, intCol).tx Is Nothing) Then
                        udtKachel(intRow, intCol).tx.Dispose()
                        udtKachel(intRow, intCol) = New cMapMatrix.typKachel
                    End If
                Next intCol
            Next intRow

            'Rückmeldung: Vorgang gescheitert
            Return False

        End Try


    End Function 'ReloadMap


    ''' <summary>
    ''' Shows a new dim×dim grid of files, given as one name per (row, column), with an empty string
    ''' meaning no tile. If dimension, tile size and reset state are unchanged, a texture whose name
    ''' is already in the grid moves to its new slot instead of being loaded again. For example, if
    ''' the view shifts one column, the name that was at (0,1) and is now wanted at (0,0) keeps its
    ''' texture. Returns False if the buffers or a file fail.
    ''' </summary>
    Public Function LoadMap_TGF(ByVal intMatrixDim As Integer, _
                                ByVal intKachelSize As Integer, _
                                ByVal astrKachelmatrix(,) As String) As Boolean
        Dim intRow, intCol As Integer
        Dim intOldRow, intOldCol As Integer
        Dim intCnt, intCnt2 As Integer
        Dim strFilename As String
        Dim atxKarte(,) As Microsoft.DirectX.Direct3D.Texture
        ' This local shadows the field. True means the buffers were just rebuilt and no texture
        ' may be reused; the field itself is reached through Me.blnReset.
        Dim blnReset As Boolean

        Try

            blnReset = False
            ' A file-based load makes ReloadMap_TGF usable again for Nachtsichtmodus changes and
            ' resets.
            blnIsNavionics = False      'Flagge: In der Kartenmatrix befinden sich Navionics-Karten

            'Ggf Parameter aktualisieren und Vertex-Buffer neu erzeugen
            If (Not Me.intMatrixDim = intMatrixDim) Or (Not Me.intKachelSize = intKachelSize) Or Me.blnReset Then

                ' Reuse only works when the geometry is unchanged, because findTexture scans the
                ' new dimension and the stored names describe the old layout. Any change forces a
                ' full load.
                Me.intMatrixDim = intMatrixDim
                Me.intKachelSize = intKachelSize
                If Not (Create_vbMap()) Then
                    Return False
                End If

                'Die Karten neu laden
                blnReset = True

            End If

            'Initialisierung
            For intRow = 0 To cintMatrixDim_Max - 1
                For intCol = 0 To cintMatrixDim_Max - 1
                    ' All 49 slots start with no source and may be released. The search below
                    ' clears the release flag of each slot whose texture is taken over.
                    udtKachel(intRow, intCol).intOldRow = -1
                    udtKachel(intRow, intCol).intOldCol = -1
                    udtKachel(intRow, intCol).blnDispose = True
                Next intCol
            Next intRow
            intCnt = 0
            'Verwendbare Kacheln ermitteln
            If Not blnReset Then
                For intRow = 0 To intMatrixDim - 1
                    For intCol = 0 To intMatrixDim - 1

                        ' Each new name is looked up among the current slot names. A match whose
                        ' slot holds no texture counts as not found, so that file is loaded again.
                        strFilename = astrKachelmatrix(intRow, intCol).ToString

                        'Gibt es überhaubt eine Karte?
                        If (strFilename.Length > 0) Then

                            'In der bereits geladenen Karte nachsehen, ob diese auch in der
                            'neuen Kartenmatrix verwendet wird und evtl dort übernehmen

                            If findTexture(strFilename, intOldRow, intOldCol) AndAlso (Not udtKachel(intOldRow, intOldCol).tx Is Nothing) Then

                                'Karte nicht löschen -> Flagge setzen
                                udtKachel(intOldRow, intOldCol).blnDispose = False

                                'Karte oder ähnliche Karte gefunden
                                intCnt = intCnt + 1

                                'Kachel kopieren
                                udtKachel(intRow, intCol).intOldRow = intOldRow
                                udtKachel(intRow, intCol).intOldCol = intOldCol

                            End If

                        End If

                    Next intCol
                Next intRow

            End If

            'Alle Karten disposen, deren Flagge dies erlaubt
            intCnt2 = 0
            For intRow = 0 To cintMatrixDim_Max - 1
                For intCol = 0 To cintMatrixDim_Max - 1
                    ' Releases the texture of every slot the reuse pass did not claim, across all
                    ' 49 slots.
                    If (udtKachel(intRow, intCol).blnDispose = True) Then
                        If (Not udtKachel(intRow, intCol).tx Is Nothing) Then
                            udtKachel(intRow, intCol).tx.Dispose()
                            intCnt2 = intCnt2 + 1
                        End If
                    End If
                Next intCol
            Next intRow

            'Loop zur Erzeugung und Befüllung der Kartenmatrix (Datenstruktur)
            intCnt = 0
            ReDim atxKarte(intMatrixDim - 1, intMatrixDim - 1)

            For intRow = 0 To intMatrixDim - 1
                For intCol = 0 To intMatrixDim - 1

                    'Grafikdateinamen aus Kartenliste lesen
                    strFilename = astrKachelmatrix(intRow, intCol)

                    'Wenn eine Datei angegeben ist, die Kartengrafik Laden
                    If (strFilename.Length > 0) Then

                        ' A recorded source means the texture comes from the old slot. atxKarte
                        ' keeps these references apart from udtKachel until all slots are done, so
                        ' a slot whose texture moves elsewhere is read before it is overwritten.
                        If (udtKachel(intRow, intCol).intOldRow >= 0) And _
                           (udtKachel(intRow, intCol).intOldCol >= 0) Then

                            'Alte Textur übernehmen
                            atxKarte(intRow, intCol) = _
                                udtKachel(udtKachel(intRow, intCol).intOldRow, _
                                          udtKachel(intRow, intCol).intOldCol).tx

                        Else

                            'Neue Textur laden
                            atxKarte(intRow, intCol) = _
                            oTGFLoader.LoadFromFile(strTGFDirectory & "\" & strFilename, _
                                                    _device, _
                                                    0, 255, _
                                                    intKachelSize, _
                                                    blnNachtsichtmodus)
                            intCnt = intCnt + 1
                        End If

                    Else

                        'Wenn keine Datei angegeben ist, eine Nulltextur eintragen
                        atxKarte(intRow, intCol) = Nothing

                    End If

                    ' The new name is stored even when it is empty, so the slot names describe the
                    ' current grid for the next findTexture or ReloadMap_TGF.
                    udtKachel(intRow, intCol).strDateiname = strFilename

                Next intCol
            Next intRow

            'Texturen in Kartenliste übetragen
            For intRow = 0 To intMatrixDim - 1
                For intCol = 0 To intMatrixDim - 1
                    udtKachel(intRow, intCol).tx = atxKarte(intRow, intCol)
                Next intCol
            Next intRow

            'Überzählige Kacheln disposen und löschen
            For intRow = intMatrixDim To cintMatrixDim_Max - 1
                For intCol = intMatrixDim To cintMatrixDim_Max - 1
                    If (Not udtKachel(intRow, intCol).tx Is Nothing) Then
                        udtKachel(intRow, intCol).tx.Dispose()
                        udtKachel(intRow, intCol).tx = Nothing
                    End If
                    udtKachel(intRow, intCol).strDateiname = ""
                Next intCol
            Next intRow
            ' The field, not the local, is cleared here, because the pending reset has now been
            ' carried out.
            Me.blnReset = False

            Return True

        Catch ex As Exception

            'Datenstrukturen löschen
            For intRow = 0 To cintMatrixDim_Max - 1
                ' Any failure wipes the names and textures of all 49 slots, so the next load
                ' starts from scratch. The vertex buffers are kept.
                For intCol = 0 To cintMatrixDim_Max - 1
                    udtKachel(intRow, intCol).strDateiname = ""
                    If (Not udtKachel(intRow, intCol).tx Is Nothing) Then
                        udtKachel(intRow, intCol).tx.Dispose()
                        udtKachel(intRow, intCol).tx = Nothing
                    End If
                Next intCol
            Next intRow

            'Rückmeldung: Vorgang gescheitert
            Return False

        End Try

    End Function 'LoadMap_TGF

    ''' <summary>
    ''' Shows one image as a 2×2 block of tiles whose top-left slot is (intIdx_Y0, intIdx_X0); every
    ''' other active slot stays empty. The caller's image is disposed here, and no earlier texture
    ''' is reused.
    ''' </summary>
    Public Function LoadMap_NavImg(ByVal intMatrixDim As Integer, _
                                   ByVal intKachelSize As Integer, _
                                   ByVal intIdx_X0 As Integer, _
                                   ByVal intIdx_Y0 As Integer, _
                                   ByVal img As Image) As Boolean
        Dim intRow, intCol As Integer
        Dim intCnt, intCnt2 As Integer
        Dim aimg() As Image
        Dim intIdx As Integer
        Dim atxKarte(,) As Microsoft.DirectX.Direct3D.Texture
        Dim tx_Filter, tx_MipFilter As Microsoft.DirectX.Direct3D.Filter
        Dim tx_Format As Microsoft.DirectX.Direct3D.Format
        Dim intWidth, intHeight As Integer
        Dim tx_Pool As Microsoft.DirectX.Direct3D.Pool
        Dim oMem As System.IO.MemoryStream
        Dim tx_Usage As Microsoft.DirectX.Direct3D.Usage
        Dim ii As Microsoft.DirectX.Direct3D.ImageInformation
        Dim iMipLevelLoad As Integer

        Try

            ' Marks the slots as image-based, so Nachtsichtmodus changes and Reset_MapMatrix do
            ' not try to reload them from file.
            blnIsNavionics = True

            'Ggf Parameter aktualisieren und Vertex-Buffer neu erzeugen
            If (Not Me.intMatrixDim = intMatrixDim) Or (Not Me.intKachelSize = intKachelSize) Or Me.blnReset Then

                Me.intMatrixDim = intMatrixDim
                Me.intKachelSize = intKachelSize
                If Not (Create_vbMap()) Then
                    Return False
                End If

            End If

            'Initialisierung
            For intRow = 0 To intMatrixDim - 1
                For intCol = 0 To intMatrixDim - 1
                    udtKachel(intRow, intCol).intOldRow = -1
                    udtKachel(intRow, intCol).intOldCol = -1
                    udtKachel(intRow, intCol).blnDispose = True
                Next intCol
            Next intRow

            intCnt2 = 0
            For intRow = 0 To intMatrixDim - 1
                For intCol = 0 To intMatrixDim - 1
                    ' The old texture of every active slot is released, since this path reuses
                    ' nothing.
                    If (Not udtKachel(intRow, intCol).tx Is Nothing) Then
                        udtKachel(intRow, intCol).tx.Dispose()
                        intCnt2 = intCnt2 + 1
                    End If
                Next intCol
            Next intRow

            'Bild kacheln
            aimg = ImageToolbox.tileImage(img, 2, 2)
            ' The source image is disposed right after splitting, so the caller must not use it
            ' afterwards.
            img.Dispose()

            'Loop zur Erzeugung und Befüllung der Kartenmatrix (Datenstruktur)
            intCnt = 0
            ReDim atxKarte(intMatrixDim - 1, intMatrixDim - 1)

            For intRow = 0 To intMatrixDim - 1
                For intCol = 0 To intMatrixDim - 1

                    ' Slots outside the two rows starting at intIdx_Y0 and the two columns
                    ' starting at intIdx_X0 get no texture and an empty name. Parts of a block
                    ' that falls partly outside the grid are never placed.
                    If (intRow < intIdx_Y0) Or _
                       (intRow > intIdx_Y0 + 1) Or _
                       (intCol < intIdx_X0) Or _
                       (intCol > intIdx_X0 + 1) Then

                        atxKarte(intRow, intCol) = Nothing
                        udtKachel(intRow, intCol).strDateiname = ""

                    Else

                        'Index des Bildes
                        intIdx = (intRow - intIdx_Y0) * 2 + (intCol - intIdx_X0)

                        ' For example, with intIdx_Y0 = 1 and intIdx_X0 = 0, slot (2, 1) takes
                        ' part (2−1)·2 + (1−0) = 3. The part is written to memory as BMP so
                        ' TextureLoader can read it as a file stream.
                        oMem = New IO.MemoryStream
                        aimg(intIdx).Save(oMem, Imaging.ImageFormat.Bmp)

                        intWidth = aimg(intIdx).Width
                        intHeight = aimg(intIdx).Height
                        ' The part can be disposed once its size is read, because its pixels are
                        ' now in the stream.
                        aimg(intIdx).Dispose()

                        ' Save leaves the stream at its end, so it is rewound for the loader to
                        ' read from the first byte.
                        oMem.Position = 0

                        tx_Filter = Microsoft.DirectX.Direct3D.Filter.Triangle
                        tx_MipFilter = Microsoft.DirectX.Direct3D.Filter.Linear
                        iMipLevelLoad = 0
                        tx_Usage = Microsoft.DirectX.Direct3D.Usage.None
                        ' Managed pool keeps a system-memory copy, so these textures do not need
                        ' recreating after device loss the way the Default-pool vertex buffers do.
                        ' A mip level count of 0 asks for a full chain, and Format.Unknown takes
                        ' the format from the stream.
                        tx_Pool = Microsoft.DirectX.Direct3D.Pool.Managed
                        tx_Format = Microsoft.DirectX.Direct3D.Format.Unknown

                        atxKarte(intRow, intCol) = Microsoft.DirectX.Direct3D.TextureLoader.FromStream(_device, _
                                                                                                       oMem, _
                                                                                                       intWidth, _
                                                                                                       intHeight, _
                                                                                                       iMipLevelLoad, _
                                                                                                       tx_Usage, _
                                                                                                       tx_Format, _
                                                                                                       tx_Pool, _
                                                                                                       tx_Filter, _
                                                                                                       tx_MipFilter, _
                                                                                                       0, _
                                                                                                       ii)

                        oMem.Dispose()
                        ' This non-empty name marks the slot as filled. A later LoadMap_TGF reuses
                        ' the texture only if it is given exactly this name.
                        udtKachel(intRow, intCol).strDateiname = "Nav_" & intRow.ToString("0") & _
                                                                 "_" & intCol.ToString("0") & _
                                                                 ".xxx"
                    End If

                Next intCol
            Next intRow

            ' Releases every split part, including any that fell outside the grid and never became
            ' a texture.
            For intIdx = 0 To aimg.Length - 1
                aimg(intIdx).Dispose()
            Next intIdx


            For intRow = 0 To intMatrixDim - 1
                For intCol = 0 To intMatrixDim - 1
                    udtKachel(intRow, intCol).tx = atxKarte(intRow, intCol)
                Next intCol
            Next intRow

            'Überzählige Kacheln disposen und löschen
            For intRow = 0 To cintMatrixDim_Max - 1
                For intCol = 0 To cintMatrixDim_Max - 1
                    ' Every slot whose row or column lies beyond the active dimension loses its
                    ' texture and name.
                    If (intRow >= intMatrixDim) OrElse (intCol >= intMatrixDim) Then
                        If (Not udtKachel(intRow, intCol).tx Is Nothing) Then
                            udtKachel(intRow, intCol).tx.Dispose()
                            udtKachel(intRow, intCol).tx = Nothing
                        End If
                        udtKachel(intRow, intCol).strDateiname = ""
                    End If
                Next intCol
            Next intRow

            ' There is no local of this name here, so this clears the field.
            blnReset = False
            Return True

        Catch ex As Exception
            ' The error is shown, then all 49 slots are cleared as in LoadMap_TGF.
            MsgBox(ex.ToString)
            'Datenstrukturen löschen
            For intRow = 0 To cintMatrixDim_Max - 1
                For intCol = 0 To cintMatrixDim_Max - 1
                    udtKachel(intRow, intCol).strDateiname = ""
                    If (Not udtKachel(intRow, intCol).tx Is Nothing) Then
                        udtKachel(intRow, intCol).tx.Dispose()
                        udtKachel(intRow, intCol).tx = Nothing
                    End If
                Next intCol
            Next intRow

            'Rückmeldung: Vorgang gescheitert
            Return False

        End Try

    End Function 'LoadMap_NavImg

    'get current region
    Public Sub getMap_Region(ByRef sngL_Pix As Single, _
                             ByRef sngR_Pix As Single, _
                             ByRef sngU_Pix As Single, _
                             ByRef sngO_Pix As Single)
        Dim intRow, intCol As Integer
        Dim intIdx_rLeft, intIdx_rRight, intIdx_rUp, intIdx_rDown As Integer

        ' Bounding box, in slot indices, over the active slots that hold a texture. The start
        ' values lie past either end, so if no slot has a texture, left stays at dim and right at
        ' −1.
        intIdx_rLeft = intMatrixDim
        intIdx_rRight = -1
        intIdx_rUp = intMatrixDim
        intIdx_rDown = -1

        For intRow = 0 To intMatrixDim - 1
            For intCol = 0 To intMatrixDim - 1
                If (Not udtKachel(intRow, intCol).tx Is Nothing) Then
                    If (intCol < intIdx_rLeft) Then intIdx_rLeft = intCol
                    If (intCol > intIdx_rRight) Then intIdx_rRight = intCol
                    If (intRow < intIdx_rUp) Then intIdx_rUp = intRow
                    If (intRow > intIdx_rDown) Then intIdx_rDown = intRow
                End If
            Next intCol
        Next intRow

        'Globale Matrix -> Zeile: Norden = Oben
        intRow = intIdx_rDown
        ' Row indices are flipped to count from the bottom, since row 0 has the highest Y in
        ' Create_vbMap. Example: dimension 3 with textures in rows 0–1 and columns 1–2; up 0 and
        ' down 1 become 1 and 2.
        intIdx_rDown = intMatrixDim - intIdx_rUp - 1
        intIdx_rUp = intMatrixDim - intRow - 1

        'Umrechnung Kartenmatrix -> Pixel
        sngL_Pix = intIdx_rLeft * intKachelSize - intMatrixDim * intKachelSize / 2.0F
        ' Indices become pixels centred like the vertex grid, whose coordinates are these values
        ' divided by 100. Continuing with 1024 pixels: L = 1·1024 − 1536 = −512, R = 3·1024 − 1536
        ' = 1536, U = −512, O = 1536. With no textured slot, L = 1536 and R = −1536.
        sngR_Pix = (intIdx_rRight + 1) * intKachelSize - intMatrixDim * intKachelSize / 2.0F
        sngU_Pix = intIdx_rUp * intKachelSize - intMatrixDim * intKachelSize / 2.0F
        sngO_Pix = (intIdx_rDown + 1) * intKachelSize - intMatrixDim * intKachelSize / 2.0F


    End Sub


#Region "Private Interne Methoden für die Klasse"
    ''' <summary>
    ''' Searches the active slots row by row and returns the position of the first name that
    ''' matches, or False with both outputs at −1. Callers pass only non-empty names, since an empty
    ''' name would match any empty slot.
    ''' </summary>
    Private Function findTexture(ByVal strFilename As String, ByRef intRow As Integer, ByRef intCol As Integer) As Boolean
        Dim irow As Integer
        Dim icol As Integer

        intRow = -1
        intCol = -1

        For irow = 0 To intMatrixDim - 1
            For icol = 0 To intMatrixDim - 1
                If (udtKachel(irow, icol).strDateiname = strFilename) Then
                    intRow = irow
                    intCol = icol
                    Return True
                End If
            Next icol
        Next irow

        Return False

    End Function


#End Region


#Region "Renderingmethoden der Klasse"
    'Karte rendern
    Public Sub Render(Optional ByVal blnKachelraster As Boolean = False)
        Dim intRow, intCol As Integer

        ' Exceptions are caught and ignored, so a failure ends the drawing for this call without
        ' reaching the caller.
        Try
            'Kartenhintergrundgrafik rendern
            For intRow = 0 To intMatrixDim - 1
                For intCol = 0 To intMatrixDim - 1
                    ' Slots without a texture are skipped. Each drawn slot binds its own texture
                    ' and quad and draws two triangles from its six vertices.
                    If (Not udtKachel(intRow, intCol).tx Is Nothing) Then

                        _device.SetTexture(0, udtKachel(intRow, intCol).tx)
                        _device.SetStreamSource(0, udtKachel(intRow, intCol).vb, 0)
                        _device.VertexFormat = (Microsoft.DirectX.Direct3D.VertexFormats.Position Or _
                                                Microsoft.DirectX.Direct3D.VertexFormats.Texture1)

                        _device.DrawPrimitives(Microsoft.DirectX.Direct3D.PrimitiveType.TriangleList, 0, 2)

                    End If
                Next intCol
            Next intRow
            ' Unbinds the texture so the outline lines, and anything drawn after the map, are not
            ' textured with the last tile.
            _device.SetTexture(0, Nothing)

            ' The outline is drawn for every active slot, with or without a texture, as a
            ' four-segment line strip over its five vertices.
            If (blnKachelraster) Then
                For intRow = 0 To intMatrixDim - 1
                    For intCol = 0 To intMatrixDim - 1

                        _device.SetStreamSource(0, udtKachel(intRow, intCol).vbGrid, 0)
                        _device.VertexFormat = Microsoft.DirectX.Direct3D.VertexFormats.Position
                        _device.DrawPrimitives(Microsoft.DirectX.Direct3D.PrimitiveType.LineStrip, 0, 4)

                    Next intCol
                Next intRow
            End If

        Catch ex As Exception

        End Try
    End Sub 'Render

#End Region

End Class 'cMapMatrix
End Namespace
