' Wraps a native chart engine, reached through nv2-prefixed calls, as one shared instance. That
' instance loads a chart file, keeps display settings (layer visibility, boundary and light-sector
' display, depth shading, overzoom, day or night palette) and renders square 2048-pixel tiles
' around a position and scale. Settings live in fields and are pushed to the engine when they
' change, then pushed again after each chart load; any change raises mustReloadMap, which only a
' successful loadChartTile clears. loadChartTile switches between the loaded chart and a world
' overview chart depending on whether the position lies inside the chart frame, draws through a
' device context and hands the picture to transferTile, which records the reference pixel and the
' corner coordinates. Scale and range in nautical miles are converted by calcScale and calcRange,
' and further methods query valid zoom levels, chart metadata, tides, currents and the nearest
' port at a position.
Imports System.Drawing
Imports elvelix.vistanaut.VistaCore
Imports System.Runtime.InteropServices.Marshal
Imports System.Drawing.Bitmap
Imports System.Drawing.Graphics
Imports System.Drawing.Image

Imports System.Windows.Forms

Namespace vistanaut.ChartEngine

Public Class NavionicsCharts

#Region "dll stuff"
    ''' <summary>
    ''' Win32 GDI imports that set or read the background colour and background mode of a device
    ''' context handle.
    ''' </summary>
    Private Declare Function SetBkColor Lib "gdi32" (ByVal hdc As IntPtr, ByVal color As Integer) As Integer
    Private Declare Function SetBkMode Lib "gdi32" (ByVal hdc As IntPtr, ByVal nBkMode As Integer) As Integer
    Private Declare Function GetBkColor Lib "gdi32" (ByVal hdc As IntPtr) As Integer
#End Region


    Private Const NO_CHART_LOADED As String = "No chart loaded."
    ''' <summary>
    ''' Resolution used with dpi_factor in calcRange and calcScale; together they give 576 pixels
    ''' per inch for the tile.
    ''' </summary>
    Private Const dpi As Integer = 144
    Private Const dpi_factor As Double = 4

    Private Const minRange As Double = 1.0
    ''' <summary>
    ''' Number of depth tints sent by nv2SetNoOfDepthTints each time applyDepthParam runs.
    ''' </summary>
    Private Const noOfDepthTints As Short = 5

    '+++ Navionics layer constants +++
    Private Shared NoLayers As Integer = 40

    ''' <summary>
    ''' Indices 0 to 39 are contiguous and match NoLayers, so they double as positions in
    ''' layerStates and in the LayerSettings string; getLayerCode turns them into engine layer
    ''' codes.
    ''' </summary>
    Public Shared IdxLAYERADDRESS As Integer = 0
    Public Shared IdxLAYERADMINAREA As Integer = 1
    Public Shared IdxLAYERANCHORAGEAREA As Integer = 2
    Public Shared IdxLAYERANNOTATION As Integer = 3
    Public Shared IdxLAYERBUILDINGS As Integer = 4
    Public Shared IdxLAYERCABLES As Integer = 5
    Public Shared IdxLAYERCONTROLPOINT As Integer = 6
    Public Shared IdxLAYERCULTURALFEATURE As Integer = 7
    Public Shared IdxLAYERSPOTSOUNDINGS As Integer = 8
    Public Shared IdxLAYERFERRYWAY As Integer = 9
    Public Shared IdxLAYERFISHAREA As Integer = 10
    Public Shared IdxLAYERLAKE As Integer = 11
    Public Shared IdxLAYERLAND As Integer = 12
    Public Shared IdxLAYERLANDMARK As Integer = 13
    Public Shared IdxLAYERMAGNETICANOMALIES As Integer = 14
    Public Shared IdxLAYERMANOEUVRE As Integer = 15
    Public Shared IdxLAYERMILITARYAREAS As Integer = 16
    Public Shared IdxLAYERNATUREOFSEABED As Integer = 17
    Public Shared IdxLAYERNAVAIDS As Integer = 18
    Public Shared IdxLAYEROBSTRUCTION As Integer = 19
    Public Shared IdxLAYEROFFSHORESTRUCTURE As Integer = 20
    Public Shared IdxLAYERPIPELINE As Integer = 21
    Public Shared IdxLAYERPORTS As Integer = 22
    Public Shared IdxLAYERRAILWAY As Integer = 23
    Public Shared IdxLAYERRELIEF As Integer = 24
    Public Shared IdxLAYERRESTRICTEDAREAS As Integer = 25
    Public Shared IdxLAYERROADS As Integer = 26
    Public Shared IdxLAYERROCKS As Integer = 27
    Public Shared IdxLAYERSERVICES As Integer = 28
    Public Shared IdxLAYERSETTLEMENT As Integer = 29
    Public Shared IdxLAYERSHORELINECONSTRUCTION As Integer = 30
    Public Shared IdxLAYERTIDESANDCURRENTS As Short = 31
    Public Shared IdxLAYERTRACKROUTES As Integer = 32
    Public Shared IdxLAYERTRANSPORTATION As Integer = 33
    Public Shared IdxLAYERUNSURVEYEDAREAS As Integer = 34
    Public Shared IdxLAYERVARIOUS As Integer = 35
    Public Shared IdxLAYERVEGETATION As Integer = 36
    Public Shared IdxLAYERWASTEAREAS As Integer = 37
    Public Shared IdxLAYERWATERLINES As Integer = 38
    Public Shared IdxLAYERWRECKS As Integer = 39

    ''' <summary>
    ''' Indices from 100 upward lie outside layerStates, so getLayerCode and LayerName know them but
    ''' LayerVisible cannot keep a state for them.
    ''' </summary>
    Public Shared IdxLAYERINVALID As Integer = 100
    Public Shared IdxLAYERENCTRF As Integer = 101
    Public Shared IdxLAYERGROUP As Integer = 102
    Public Shared IdxLAYERSPOTSOUNDINGS_VALUEUNKNOWN As Integer = 103
    Public Shared IdxLAYERSWEPTAREA As Integer = 104
    Public Shared IdxLAYERDEPTH As Integer = 105

    ''' <summary>
    ''' Metadata index; setLayers switches this layer off after applying the stored states, whatever
    ''' they are.
    ''' </summary>
    Public Shared IdxLAYERMETADATA As Integer = 200



    ''' <summary>
    ''' Chart frame in degrees, filled by nv2GetChartExtents in loadChart and compared against
    ''' positions in isPositionInChart.
    ''' </summary>
    Public Structure frameCoord
        Dim west As Double
        Dim east As Double
        Dim north As Double
        Dim south As Double
    End Structure

    ''' <summary>
    ''' Geographic corners of the last rendered tile, upper-left at pixel (0,0) and lower-right at
    ''' the last pixel, as computed in transferTile.
    ''' </summary>
    Public Structure viewEdges
        Dim UL_lng As Double
        Dim UL_lat As Double
        Dim LR_lng As Double
        Dim LR_lat As Double
    End Structure

    ''' <summary>
    ''' Setting the value pushes it to the engine every time but raises mustReloadMap only when it
    ''' differs from the stored state; loadChart and loadWorldChart assign the stored value to
    ''' itself so it is sent again after a load without marking a reload here.
    ''' </summary>
    Property chartBounderies() As Boolean
        Get
            Return chartBounderyState
        End Get
        Set(ByVal value As Boolean)
            Try
                If chartBounderyState <> value Then
                    mustReloadMap = True
                End If

                Dim rc As Integer
                ' The engine takes 1 or 0 as Short, so the Boolean is mapped through IIf; the
                ' return code is not checked, and the state is stored even if the engine rejects
                ' it without throwing.
                rc = nv2SetChartBoundaryDisplayMode(CType(IIf(value, 1, 0), Short))
                chartBounderyState = value
            Catch ex As Exception

            End Try
        End Set
    End Property

    ''' <summary>
    ''' Same pattern as chartBounderies: the value is always pushed, and the reload flag is raised
    ''' only on a real change.
    ''' </summary>
    Property lightSectors() As Boolean
        Get
            Return lightSectorsState
        End Get
        Set(ByVal value As Boolean)
            Try
                If lightSectorsState <> value Then
                    mustReloadMap = True
                End If

                Dim rc As Integer
                rc = nv2SetLightSectorDisplayMode(CType(IIf(value, 1, 0), Short))
                lightSectorsState = value
            Catch ex As Exception

            End Try
        End Set
    End Property

    ''' <summary>
    ''' Any difference in the four depth settings marks the map for reload; the values are stored
    ''' first and then sent together by applyDepthParam, so the fields reflect the last call even if
    ''' the engine refuses them.
    ''' </summary>
    Public Sub setDepthParam(ByVal blnLines As Boolean, ByVal blnFill As Boolean, ByVal blnFillAuto As Boolean, ByVal dblSafetyCotourValue As Double)
        Try
            If autodepthareaFillmodeState <> blnFillAuto Or safetyContourValue <> dblSafetyCotourValue Or depthAreaFillState <> blnFill Or depthAreaLineState <> blnLines Then
                mustReloadMap = True
            End If

            depthAreaLineState = blnLines
            depthAreaFillState = blnFill
            autodepthareaFillmodeState = blnFillAuto
            safetyContourValue = dblSafetyCotourValue

            applyDepthParam()

        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Sends the stored depth settings to the engine; loadChartTile calls it before every draw, so
    ''' the engine matches the fields even after switching between world and regular chart.
    ''' </summary>
    Private Sub applyDepthParam()
        Try
            Dim rc As Integer

            ' Depth lines and filled depth areas are separate engine layers, addressed by adding
            ' the LAYERCONTAINSLINES or LAYERCONTAINSPOLYGONS offset to the depth layer code.
            rc = nv2SetLayerOnOrOff(CType(LAYERDEPTH + LAYERCONTAINSLINES, Short), CType(IIf(depthAreaLineState, 1, 0), Short))
            rc = nv2SetLayerOnOrOff(CType(LAYERDEPTH + LAYERCONTAINSPOLYGONS, Short), CType(IIf(depthAreaFillState, 1, 0), Short))

            rc = nv2SetNoOfDepthTints(noOfDepthTints)

            rc = nv2SetDepthAreaFillMode(CType(IIf(autodepthareaFillmodeState, 0, 1), Short)) '0=auto(use dynamic safety contour) 1=fixed
            ' A non-positive safety contour is replaced by 0.1 and written back to the field, so
            ' after setDepthParam(..., 0) getDepthParam reports 0.1.
            If safetyContourValue <= 0.0 Then safetyContourValue = 0.1

            rc = nv2SetSafetyContourValue(safetyContourValue)

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Returns the stored field values, not values queried from the engine.
    ''' </summary>
    Public Sub getDepthParam(ByRef blnLines As Boolean, ByRef blnFill As Boolean, ByRef blnFillAuto As Boolean, ByRef dblSafetyCotourValue As Double)
        blnLines = Me.depthAreaLineState
        blnFill = Me.depthAreaFillState
        blnFillAuto = Me.autodepthareaFillmodeState
        dblSafetyCotourValue = Me.safetyContourValue
    End Sub

    ''' <summary>
    ''' Maps an index to the engine's layer code and returns -1 for anything not listed; the Case
    ''' values are the public shared index fields, read at call time, so callers should pass those
    ''' fields rather than raw numbers.
    ''' </summary>
    Public Shared Function getLayerCode(ByVal intIndex As Integer) As Short
        getLayerCode = -1

        Select Case intIndex

            Case NavionicsCharts.IdxLAYERINVALID : getLayerCode = LAYERINVALID
            Case NavionicsCharts.IdxLAYERADDRESS : getLayerCode = LAYERADDRESS
            Case NavionicsCharts.IdxLAYERADMINAREA : getLayerCode = LAYERADMINAREA
            Case NavionicsCharts.IdxLAYERANCHORAGEAREA : getLayerCode = LAYERANCHORAGEAREA
            Case NavionicsCharts.IdxLAYERANNOTATION : getLayerCode = LAYERANNOTATION
            Case NavionicsCharts.IdxLAYERBUILDINGS : getLayerCode = LAYERBUILDINGS
            Case NavionicsCharts.IdxLAYERCABLES : getLayerCode = LAYERCABLES
            Case NavionicsCharts.IdxLAYERCONTROLPOINT : getLayerCode = LAYERCONTROLPOINT
            Case NavionicsCharts.IdxLAYERCULTURALFEATURE : getLayerCode = LAYERCULTURALFEATURE
            Case NavionicsCharts.IdxLAYERDEPTH : getLayerCode = LAYERDEPTH
            Case NavionicsCharts.IdxLAYERENCTRF : getLayerCode = LAYERENCTRF
            Case NavionicsCharts.IdxLAYERFERRYWAY : getLayerCode = LAYERFERRYWAY
            Case NavionicsCharts.IdxLAYERFISHAREA : getLayerCode = LAYERFISHAREA
            Case NavionicsCharts.IdxLAYERGROUP : getLayerCode = LAYERGROUP
            Case NavionicsCharts.IdxLAYERLAKE : getLayerCode = LAYERLAKE
            Case NavionicsCharts.IdxLAYERLAND : getLayerCode = LAYERLAND
            Case NavionicsCharts.IdxLAYERLANDMARK : getLayerCode = LAYERLANDMARK
            Case NavionicsCharts.IdxLAYERMAGNETICANOMALIES : getLayerCode = LAYERMAGNETICANOMALIES
            Case NavionicsCharts.IdxLAYERMANOEUVRE : getLayerCode = LAYERMANOEUVRE
            Case NavionicsCharts.IdxLAYERMETADATA : getLayerCode = LAYERMETADATA
            Case NavionicsCharts.IdxLAYERMILITARYAREAS : getLayerCode = LAYERMILITARYAREAS
            Case NavionicsCharts.IdxLAYERNATUREOFSEABED : getLayerCode = LAYERNATUREOFSEABED
            Case NavionicsCharts.IdxLAYERNAVAIDS : getLayerCode = LAYERNAVAIDS
            Case NavionicsCharts.IdxLAYEROBSTRUCTION : getLayerCode = LAYEROBSTRUCTION
            Case NavionicsCharts.IdxLAYEROFFSHORESTRUCTURE : getLayerCode = LAYEROFFSHORESTRUCTURE
            Case NavionicsCharts.IdxLAYERPIPELINE : getLayerCode = LAYERPIPELINE
            Case NavionicsCharts.IdxLAYERPORTS : getLayerCode = LAYERPORTS
            Case NavionicsCharts.IdxLAYERRAILWAY : getLayerCode = LAYERRAILWAY
            Case NavionicsCharts.IdxLAYERRELIEF : getLayerCode = LAYERRELIEF
            Case NavionicsCharts.IdxLAYERRESTRICTEDAREAS : getLayerCode = LAYERRESTRICTEDAREAS
            Case NavionicsCharts.IdxLAYERROADS : getLayerCode = LAYERROADS
            Case NavionicsCharts.IdxLAYERROCKS : getLayerCode = LAYERROCKS
            Case NavionicsCharts.IdxLAYERSERVICES : getLayerCode = LAYERSERVICES
            Case NavionicsCharts.IdxLAYERSETTLEMENT : getLayerCode = LAYERSETTLEMENT
            Case NavionicsCharts.IdxLAYERSHORELINECONSTRUCTION : getLayerCode = LAYERSHORELINECONSTRUCTION
            Case NavionicsCharts.IdxLAYERSPOTSOUNDINGS : getLayerCode = LAYERSPOTSOUNDINGS
            Case NavionicsCharts.IdxLAYERSPOTSOUNDINGS_VALUEUNKNOWN : getLayerCode = LAYERSPOTSOUNDINGS_VALUEUNKNOWN
            Case NavionicsCharts.IdxLAYERTIDESANDCURRENTS : getLayerCode = LAYERTIDESANDCURRENTS
            Case NavionicsCharts.IdxLAYERTRACKROUTES : getLayerCode = LAYERTRACKROUTES
            Case NavionicsCharts.IdxLAYERTRANSPORTATION : getLayerCode = LAYERTRANSPORTATION
            Case NavionicsCharts.IdxLAYERUNSURVEYEDAREAS : getLayerCode = LAYERUNSURVEYEDAREAS
            Case NavionicsCharts.IdxLAYERVARIOUS : getLayerCode = LAYERVARIOUS
            Case NavionicsCharts.IdxLAYERVEGETATION : getLayerCode = LAYERVEGETATION
            Case NavionicsCharts.IdxLAYERWASTEAREAS : getLayerCode = LAYERWASTEAREAS
            Case NavionicsCharts.IdxLAYERWATERLINES : getLayerCode = LAYERWATERLINES
            Case NavionicsCharts.IdxLAYERWRECKS : getLayerCode = LAYERWRECKS

            Case NavionicsCharts.IdxLAYERSWEPTAREA : getLayerCode = LAYERSWEPTAREA
            Case Else : getLayerCode = -1
        End Select
    End Function

    ''' <summary>
    ''' Count of the contiguous layer indices, which is also the length of layerStates and the loop
    ''' bound in setLayers and LayerSettings.
    ''' </summary>
    Shared ReadOnly Property Layers() As Integer
        Get
            Layers = NoLayers
        End Get
    End Property

    ''' <summary>
    ''' Display name for an index, taken from the localized resources; the two indices without a
    ''' resource get a placeholder, the swept-area index gets a generic "Layer n", and unknown
    ''' indices get a text that includes the number.
    ''' </summary>
    Shared ReadOnly Property LayerName(ByVal intIndex As Integer) As String
        Get

            Select Case intIndex

                Case NavionicsCharts.IdxLAYERINVALID : Return "INVALID"
                Case NavionicsCharts.IdxLAYERADDRESS : Return My.Resources.NavL_Adresse
                Case NavionicsCharts.IdxLAYERADMINAREA : Return My.Resources.NavL_Verwaltungsbereich
                Case NavionicsCharts.IdxLAYERANCHORAGEAREA : Return My.Resources.NavL_Ankergebiet
                Case NavionicsCharts.IdxLAYERANNOTATION : Return My.Resources.NavL_Beschriftung
                Case NavionicsCharts.IdxLAYERBUILDINGS : Return My.Resources.NavL_Gebaeude
                Case NavionicsCharts.IdxLAYERCABLES : Return My.Resources.NavL_Kabel
                Case NavionicsCharts.IdxLAYERCONTROLPOINT : Return My.Resources.NavL_VermessenePunkte
                Case NavionicsCharts.IdxLAYERCULTURALFEATURE : Return My.Resources.NavL_Bauten
                Case NavionicsCharts.IdxLAYERDEPTH : Return My.Resources.NavL_Tiefenlinien
                Case NavionicsCharts.IdxLAYERENCTRF : Return "????"
                Case NavionicsCharts.IdxLAYERFERRYWAY : Return My.Resources.NavL_Faehrstrecken
                Case NavionicsCharts.IdxLAYERFISHAREA : Return My.Resources.NavL_Fischereigebiete
                Case NavionicsCharts.IdxLAYERGROUP : Return "????"
                Case NavionicsCharts.IdxLAYERLAKE : Return My.Resources.NavL_Seen
                Case NavionicsCharts.IdxLAYERLAND : Return My.Resources.NavL_Land
                Case NavionicsCharts.IdxLAYERLANDMARK : Return My.Resources.NavL_Landmarken
                Case NavionicsCharts.IdxLAYERMAGNETICANOMALIES : Return My.Resources.NavL_MagnAnamalien
                Case NavionicsCharts.IdxLAYERMANOEUVRE : Return My.Resources.NavL_Manoever
                Case NavionicsCharts.IdxLAYERMETADATA : Return My.Resources.NavL_Metadaten
                Case NavionicsCharts.IdxLAYERMILITARYAREAS : Return My.Resources.NavL_MilitaerischeGeiete
                Case NavionicsCharts.IdxLAYERNATUREOFSEABED : Return My.Resources.NavL_Grundbezeichnungen
                Case NavionicsCharts.IdxLAYERNAVAIDS : Return My.Resources.NavL_Navigationshilfen
                Case NavionicsCharts.IdxLAYEROBSTRUCTION : Return My.Resources.NavL_Schifffahrtshindernisse
                Case NavionicsCharts.IdxLAYEROFFSHORESTRUCTURE : Return My.Resources.NavL_OffshoreAnlagen
                Case NavionicsCharts.IdxLAYERPIPELINE : Return My.Resources.NavL_Rohrleitungen
                Case NavionicsCharts.IdxLAYERPORTS : Return My.Resources.NavL_Haefen
                Case NavionicsCharts.IdxLAYERRAILWAY : Return My.Resources.NavL_Eisenbahnen
                Case NavionicsCharts.IdxLAYERRELIEF : Return My.Resources.NavL_Hoehendarstellung
                Case NavionicsCharts.IdxLAYERRESTRICTEDAREAS : Return My.Resources.NavL_Sperrgebiete
                Case NavionicsCharts.IdxLAYERROADS : Return My.Resources.NavL_Strassen
                Case NavionicsCharts.IdxLAYERROCKS : Return My.Resources.NavL_Klippen
                Case NavionicsCharts.IdxLAYERSERVICES : Return My.Resources.NavL_Service
                Case NavionicsCharts.IdxLAYERSETTLEMENT : Return My.Resources.NavL_Siedlung
                Case NavionicsCharts.IdxLAYERSHORELINECONSTRUCTION : Return My.Resources.NavL_BautenKueste
                Case NavionicsCharts.IdxLAYERSPOTSOUNDINGS : Return My.Resources.NavL_Tiefenangaben
                Case NavionicsCharts.IdxLAYERSPOTSOUNDINGS_VALUEUNKNOWN : Return My.Resources.NavL_AgesuchteGebiete
                Case NavionicsCharts.IdxLAYERTIDESANDCURRENTS : Return My.Resources.NavL_GezeitenStroemungen
                Case NavionicsCharts.IdxLAYERTRACKROUTES : Return My.Resources.NavL_Schifffahrtswege
                Case NavionicsCharts.IdxLAYERTRANSPORTATION : Return My.Resources.NavL_Verkehrsgebiete
                Case NavionicsCharts.IdxLAYERUNSURVEYEDAREAS : Return My.Resources.NavL_NichtVermesseneGebiete
                Case NavionicsCharts.IdxLAYERVARIOUS : Return My.Resources.NavL_DiverseDaten
                Case NavionicsCharts.IdxLAYERVEGETATION : Return My.Resources.NavL_Vegetation
                Case NavionicsCharts.IdxLAYERWASTEAREAS : Return My.Resources.NavL_Ablassstelle
                Case NavionicsCharts.IdxLAYERWATERLINES : Return My.Resources.NavL_Wasserlinien
                Case NavionicsCharts.IdxLAYERWRECKS : Return My.Resources.NavL_Wracks
                Case NavionicsCharts.IdxLAYERSWEPTAREA : Return "Layer " & intIndex.ToString
                Case Else : Return "Layer-Index invalid (" & intIndex.ToString & ")"
            End Select
        End Get
    End Property

    ''' <summary>
    ''' Default property, so an instance can be indexed directly, as in
    ''' charts(NavionicsCharts.IdxLAYERROCKS) = False; reading any index outside 0–39 throws inside
    ''' the Try and yields False.
    ''' </summary>
    Default Property LayerVisible(ByVal intIndex As Integer) As Boolean
        Get
            Try
                Return layerStates(intIndex)
            Catch ex As Exception
                Return False
            End Try
        End Get
        Set(ByVal value As Boolean)
            Try
                Dim dummy As Integer
                Dim layerCode As Short
                Dim state As Short

                ' Only indices that map to a code go further; indices 100 and above map to codes
                ' but throw at layerStates, and the outer Catch then drops the call without
                ' reaching the engine.
                state = IIf(value, 1, 0)
                layerCode = getLayerCode(intIndex)
                If layerCode >= 0 Then
                    If layerStates(intIndex) <> value Then
                        mustReloadMap = True
                    End If

                    layerStates(intIndex) = value
                    Try
                        ' Each logical layer is switched three times with the same state: the base
                        ' code, then its lines variant, then its polygons variant. Failures of
                        ' these calls are ignored.
                        dummy = nv2SetLayerOnOrOff(layerCode, state)
                        dummy = nv2SetLayerOnOrOff(CType(layerCode + LAYERCONTAINSLINES, Short), state)
                        dummy = nv2SetLayerOnOrOff(CType(layerCode + LAYERCONTAINSPOLYGONS, Short), state)
                    Catch ex As Exception

                    End Try
                End If
            Catch ex As Exception
            End Try


        End Set
    End Property


    ''' <summary>
    ''' Serializes the visibility of layers 0–39 as digits joined by "|", for example "1|0|1|…" with
    ''' 40 digits and 39 separators, 79 characters in all, in Idx constant order.
    ''' </summary>
    ReadOnly Property LayerSettings() As String
        Get
            Dim retString As String = ""

            For i As Integer = 0 To NoLayers - 1
                Dim digit As String

                If LayerVisible(i) = True Then
                    digit = "1"
                Else
                    digit = "0"
                End If

                retString &= digit


                If i < NoLayers - 1 Then
                    retString &= "|"
                End If
            Next

            Return retString

        End Get
    End Property


    ''' <summary>
    ''' Rebuilds the engine's layer visibility from layerStates after a chart load. Every layer is
    ''' first switched on, then each stored state is applied, the metadata layer is forced off, and
    ''' the map is marked for reload.
    ''' </summary>
    Private Sub setLayers()

        Dim dummy As Integer

        Dim i As Integer
        Dim layerCode As Short
        Dim state As Short

        Try
            dummy = nv2TurnAllLayersOnOff(1)

            For i = 0 To NoLayers - 1
                ' A Try per layer keeps one failing layer from stopping the rest of the loop.
                Try
                    If layerStates(i) = True Then
                        state = 1
                    Else
                        state = 0
                    End If

                    layerCode = getLayerCode(i)

                    If layerCode >= 0 Then
                        dummy = nv2SetLayerOnOrOff(layerCode, state)
                        dummy = nv2SetLayerOnOrOff(CType(layerCode + LAYERCONTAINSLINES, Short), state)
                        dummy = nv2SetLayerOnOrOff(CType(layerCode + LAYERCONTAINSPOLYGONS, Short), state)
                    End If

                Catch ex As Exception

                End Try
            Next

            'metadata must always be off!
            state = 0
            layerCode = getLayerCode(NavionicsCharts.IdxLAYERMETADATA)
            If layerCode >= 0 Then
                dummy = nv2SetLayerOnOrOff(layerCode, state)
                dummy = nv2SetLayerOnOrOff(CType(layerCode + LAYERCONTAINSLINES, Short), state)
                dummy = nv2SetLayerOnOrOff(CType(layerCode + LAYERCONTAINSPOLYGONS, Short), state)
            End If


            mustReloadMap = True
        Catch ex As Exception

        End Try

    End Sub


    ''' <summary>
    ''' Lazily creates the single instance; the constructor is private, so all callers share this
    ''' object's settings together with the engine state behind it.
    ''' </summary>
    Public Shared Function getInstance() As NavionicsCharts
        If classInstance Is Nothing Then
            classInstance = New NavionicsCharts
        End If

        Return classInstance
    End Function

    ''' <summary>
    ''' Returns the card reader's serial number, or an empty string when reading it throws.
    ''' </summary>
    Public Function getSerialNumber_CardReader() As String
        Try
            Dim locSN As String = ""
            getSerialNumber_CardReader = Navionics_MMCard.MCR_GetSerialNumber()
        Catch ex As Exception
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Loads a chart with the given serial, or with the card reader's serial when none is given,
    ''' and succeeds only if the engine returns 1; unlike loadChart it does not set the view size,
    ''' read the chart frame or reapply layers and display settings.
    ''' </summary>
    Public Function loadChart_InfoOnly(ByVal filename As String, Optional ByVal given_serial As String = "") As Boolean
        Try
            Dim bOK As Boolean = True
            Dim intRet As Integer
            Dim strSerialNumber As String

            strSerialNumber = given_serial
            If strSerialNumber = "" Then strSerialNumber = Navionics_MMCard.MCR_GetSerialNumber()
            intRet = nv2LoadEChart(filename, strSerialNumber, strSerialNumber.Length)
            If intRet <> 1 Then
                bOK = False
            End If

            If bOK Then
                ' On success currentChart becomes a non-empty marker rather than the file name,
                ' which is enough to pass isChartLoaded's length check.
                currentChart = "XXXXXXX"
                worldChart = False
            End If

            Return bOK
        Catch ex As Exception
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Full load path, also used by loadChartTile when leaving the world chart. It loads with the
    ''' card serial, sets the view to the tile size, reads the chart frame and map count, then
    ''' reapplies layers and display settings. Every step runs even after an earlier failure, and
    ''' bOK ends up False if any step failed.
    ''' </summary>
    Public Function loadChart(ByVal filename As String) As Boolean
        Dim bOK As Boolean
        Dim rc As Integer

        Try
            bOK = True

            Dim strSerialNumber As String = ""
            strSerialNumber = Navionics_MMCard.MCR_GetSerialNumber()

            rc = nv2LoadEChart(filename, strSerialNumber, strSerialNumber.Length())
            If rc <> 1 Then
                bOK = False
            End If


            ' The view size call accepts return codes 0 and 1, unlike the load and extents calls,
            ' which require 1.
            rc = nv2SetViewSize(Me.tileDimension, Me.tileDimension)
            If rc <> 0 And rc <> 1 Then
                bOK = False
            End If


            ' The frame read here stays in chartFrame and is not replaced by loadWorldChart, so
            ' while the world chart is shown chartFrame still holds the loaded chart's bounds.
            rc = nv2GetChartExtents(chartFrame.east, chartFrame.north, chartFrame.west, chartFrame.south)
            If rc <> 1 Then
                bOK = False
            End If


            noMaps = nv2GetNumberOfMaps()
            If noMaps < 0 Then
                bOK = False
            End If

            ' Settings are reapplied after the load so the newly loaded chart shows them;
            ' setLayers also raises mustReloadMap.
            setLayers()
            chartBounderies = Me.chartBounderyState
            lightSectors = Me.lightSectorsState
            Me.setDepthParam(Me.depthAreaLineState, Me.depthAreaFillState, Me.autodepthareaFillmodeState, Me.safetyContourValue)


            ' Only a successful load records the file name and leaves world-chart mode; the
            ' palette is read the first time nPaletteColors is still -1.
            If bOK Then
                Me.currentChart = filename
                worldChart = False

                If nPaletteColors < 0 Then getPalette()
            End If

            Return bOK
        Catch ex As Exception
            Return False
        End Try


    End Function


    ''' <summary>
    ''' Loads the world overview chart from the configured world map path with a fixed serial
    ''' string, then applies the same view size and settings as loadChart. It leaves chartFrame and
    ''' noMaps as they were; on success worldChart becomes True.
    ''' </summary>
    Private Function loadWorldChart() As Boolean
        Dim bOK As Boolean
        Dim rc As Integer

        Try
            bOK = True
            Dim WorldChartPath As String = Path.NavionicsWorldMap

            rc = nv2LoadEChart(WorldChartPath, "00000000000000000000", 20)
            If rc <> 1 Then
                bOK = False
            End If

            rc = nv2SetViewSize(tileDimension, tileDimension)
            If rc <> 0 And rc <> 1 Then
                bOK = False
            End If


            setLayers()
            setLayers()


            chartBounderies = Me.chartBounderyState
            lightSectors = Me.lightSectorsState
            setDepthParam(Me.depthAreaLineState, Me.depthAreaFillState, Me.autodepthareaFillmodeState, Me.safetyContourValue)

            If bOK Then
                Me.worldChart = True
                If nPaletteColors < 0 Then getPalette()
            End If

            Return bOK
        Catch ex As Exception
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Copy of the engine palette taken by getPalette; nightColors builds both day and night
    ''' colours from it, so it holds whatever palette the engine had when getPalette ran.
    ''' </summary>
    Private aPalette_Original() As elvelix.vistanaut.ChartEngine.NavionicsWrapper.colorTag = Nothing
    ''' <summary>
    ''' True while the engine uses the day palette; loadChartTile compares its negation with the
    ''' engine's night flag to decide whether to switch.
    ''' </summary>
    Private bPaletteIsOriginal As Boolean = True
    ''' <summary>
    ''' Reads the engine palette into aPalette_Original. The count becomes 0 on failure, and callers
    ''' only invoke this while the count is below 0, so a failed read is not repeated and
    ''' nightColors then does nothing.
    ''' </summary>
    Private Sub getPalette()
        Try
            aPalette_Original = Nothing
            nPaletteColors = 0
            Dim n As Integer = nv2GetPaletteColors(aPalette_Original)
            If n > 0 Then
                nPaletteColors = n
            Else
                nPaletteColors = 0
            End If
        Catch ex As Exception
            nPaletteColors = 0
        End Try
    End Sub


    ''' <summary>
    ''' Only clears the stored name, which makes isChartLoaded return False; the engine is not
    ''' called and keeps its loaded chart.
    ''' </summary>
    Public Sub unloadChart()
        currentChart = ""
    End Sub

    ''' <summary>
    ''' Loads a cartridge path with the card reader's serial and its length; the engine's return
    ''' code is discarded.
    ''' </summary>
    Public Sub loadCartridge(ByVal path As String)
        Dim strSerialNumber As String = ""
        strSerialNumber = Navionics_MMCard.MCR_GetSerialNumber()
        nv2LoadCatridge(path, strSerialNumber, strSerialNumber.Length())
        strSerialNumber = Nothing
    End Sub

    ReadOnly Property chartFilename() As String
        Get
            Return currentChart
        End Get
    End Property

    ReadOnly Property chartFrameCoords() As frameCoord
        Get
            Return chartFrame
        End Get
    End Property

    ReadOnly Property viewScale() As Double
        Get
            Return currentScale
        End Get
    End Property

    ReadOnly Property viewRange() As Double
        Get
            Return currentRange
        End Get
    End Property

    ''' <summary>
    ''' True when the position lies inside chartFrame, boundaries included: for example, latitude
    ''' 54.0 in a frame from 53.5 to 54.5, with the longitude between west and east. False whenever
    ''' the engine reports no chart.
    ''' </summary>
    Private Function isPositionInChart(ByVal longitude As Double, ByVal latitude As Double) As Boolean
        Try
            If nv2IsChartLoaded() = 0 Then Return False

            Dim IslocPositionInChartArea As Boolean
            IslocPositionInChartArea = True
            If latitude < chartFrame.south Or latitude > chartFrame.north Or longitude < chartFrame.west Or longitude > chartFrame.east Then IslocPositionInChartArea = False

            Return IslocPositionInChartArea
        Catch ex As Exception
            Return False
        End Try

    End Function


    ''' <summary>
    ''' Reload flag shared by all setters. Any change of displayed content sets it to True, and it
    ''' is cleared only after loadChartTile returns a tile successfully.
    ''' </summary>
    Public Property mustReload() As Boolean
        Get
            Return mustReloadMap
        End Get
        Set(ByVal value As Boolean)
            mustReloadMap = value
        End Set
    End Property

    ''' <summary>
    ''' Renders one tile centred on the position at the given scale and returns it; referencePixX/Y
    ''' receive the pixel where the position falls. On failure it returns Nothing with bOk False and
    ''' an error code: 1 no chart, 10 overzoom, 11 view size, 12 centring, 13 drawing, 20 engine not
    ''' valid, 99 exception, or 100 plus transferTile's code. A later failure overwrites an earlier
    ''' code.
    ''' </summary>
    Public Function loadChartTile(ByVal longitude As Double, ByVal latitude As Double, ByVal scale As Double, _
                                  ByVal colBackground As Color, ByRef referencePixX As Integer, ByRef referencePixY As Integer, _
                                  ByRef bOk As Boolean, ByRef intErrCode As Integer) As Bitmap

        intErrCode = 0
        Dim tile As System.Drawing.Image = Nothing
        Dim transferredTile As System.Drawing.Image
        Dim bTransferOk As Boolean

        Try
            bOk = True


            If nv2IsChartLoaded() = 0 Then
                bOk = False
                intErrCode = 1
                Return Nothing
            End If


            Dim positionInChart As Boolean
            positionInChart = isPositionInChart(longitude, latitude)
            ' Outside the loaded chart, the world chart is loaded and the call repeats; in the
            ' repeat worldChart is True and the position still lies outside, so neither switch
            ' fires again. Inside the chart while the world chart is shown, the regular chart is
            ' reloaded and the call repeats with worldChart False.
            If Not worldChart And ((Not positionInChart)) Then
                If loadWorldChart() Then
                    Return loadChartTile(longitude, latitude, scale, colBackground, referencePixX, referencePixY, bOk, intErrCode)
                Else
                    Return Nothing
                End If
            End If

            If worldChart And positionInChart Then
                If Me.loadChart(currentChart) Then
                    Return loadChartTile(longitude, latitude, scale, colBackground, referencePixX, referencePixY, bOk, intErrCode)
                Else
                    Return Nothing
                End If
            End If

            Dim colWhite As System.Drawing.Color = System.Drawing.Color.White

            ' When the palette's current mode differs from the engine's night-mode flag,
            ' nightColors switches the palette, and the white fill colour is converted the same
            ' way.
            If (Not bPaletteIsOriginal) <> cEngine.isNachsichtmodus Then
                nightColors = cEngine.isNachsichtmodus
                colWhite = cTGFLoader.Color_Nachsicht(colWhite)
            End If

            ' The reference position and scale are stored before drawing because transferTile and
            ' getValidRanges read them afterwards.
            currentReferenceLat = latitude
            currentReferenceLng = longitude
            currentScale = scale

            ' Example: with the 2048-pixel tile, scale 50000 gives 1024 / 576 × 0.0254 × 50000 /
            ' 1852 ≈ 1.219 NM.
            currentRange = calcRange(currentScale)
            Dim rc As Integer

            '	Create the image.
            tile = New Bitmap(tileDimension, tileDimension)
            If tile Is Nothing Then
                intErrCode = 1
                bOk = False
            End If

            ' Overzoom mode comes from setOverzoomMode and is sent again before every render.
            rc = nv2SetOverzoomMode(IIf(isInOverzoomMode = True, 1, 0))
            If rc <> 1 Then
                intErrCode = 10
                bOk = False
            End If

            rc = nv2SetViewSize(tileDimension, tileDimension)
            If rc <> 1 And rc <> 0 Then
                intErrCode = 11
                bOk = False
            End If

            ' Centring accepts return codes 0 and 1 as success.
            rc = nv2CenterAtPositionWithRange(currentReferenceLng, currentReferenceLat, currentRange)
            If rc <> 1 And rc <> 0 Then
                intErrCode = 12
                bOk = False
            End If

            Dim isOverzoomedCheck As Boolean = False
            rc = nv2IsOverzoomed()
            isOverzoomedCheck = rc = 1
            ' Reads back the range the engine actually applied and recomputes the scale from it,
            ' so viewScale and viewRange report the engine's choice rather than the requested
            ' scale.
            rc = nv2GetRange(currentRange)
            currentScale = calcScale(currentRange)

            ' Depth settings are reapplied before each draw.
            applyDepthParam()

            Dim graphic As Graphics
            ' initialisieren wir das ganze mit einer Pausaste millu weissum image

            If nv2IsValid() Then
                graphic = System.Drawing.Graphics.FromImage(tile)
                Dim WhiteBrush As New System.Drawing.SolidBrush(colWhite)
                graphic.FillRectangle(WhiteBrush, 0, 0, tileDimension, tileDimension)
                WhiteBrush.Dispose()

                'charteninhalt reinschreiben
                Dim retries As Integer
                ' The engine draws into the bitmap through a GDI device context taken from the
                ' Graphics, and the handle is released after each attempt before GDI+ drawing
                ' resumes. A result of 0 or -4 leads to a second attempt; any other result ends
                ' the loop.
                For retries = 0 To 1
                    Dim hDC As IntPtr
                    hDC = graphic.GetHdc()
                    rc = nv2Draw(hDC)
                    If rc <> -4 And rc <> 0 Then
                        graphic.ReleaseHdc(hDC)
                        Exit For
                    End If
                    graphic.ReleaseHdc(hDC)
                Next

                ' After the loop, -4 and 1 count as success; 0 on both attempts, or any other
                ' code, sets error 13.
                If (rc <> -4) AndAlso (rc <> 1) Then
                    intErrCode = 13
                    bOk = False
                End If

                ' This Graphics is disposed before transferTile creates its own on a new bitmap.
                graphic.Dispose()


                Dim subErrCode As Integer = 0
                ' transferTile returns a separate bitmap; the rendered tile is disposed in
                ' Finally, so the caller owns only the returned one.
                transferredTile = transferTile(tile, colBackground, bTransferOk, subErrCode)
                If bTransferOk = False Then intErrCode = 100 + subErrCode

                bOk = bOk And bTransferOk

            Else
                bOk = False
                intErrCode = 20
                transferredTile = Nothing
            End If

            ' Reference pixels come from transferTile; when nv2IsValid fails they still hold the
            ' values of the previous tile.
            referencePixX = currentReferenceXPix
            referencePixY = currentReferenceYPix

            ' mustReloadMap is cleared only on full success; on failure any partly built tile is
            ' disposed and Nothing is returned.
            If bOk = True Then
                mustReloadMap = False
                Return transferredTile
            Else
                If Not transferredTile Is Nothing Then transferredTile.Dispose()
                Return Nothing
            End If
        Catch ex As Exception
            intErrCode = 99
            bOk = False
            Return Nothing
        Finally
            ' Disposes the rendered bitmap on every path, including the recursive returns, where
            ' tile is still Nothing.
            If Not tile Is Nothing Then
                tile.Dispose()
            End If
        End Try


    End Function

    ''' <summary>
    ''' Computes the reference pixel of the current centre and copies the rendered tile onto a fresh
    ''' bitmap over the background colour. When the world chart is shown, it outlines the loaded
    ''' chart's frame in red. It also records the tile's corner coordinates in currentEdges.
    ''' </summary>
    Private Function transferTile(ByVal tile As System.Drawing.Image, ByVal colBackground As Color, ByRef bOk As Boolean, ByRef intErrorCode As Integer) As Bitmap
        intErrorCode = 0
        Dim graphic As Graphics
        Dim pixX As Integer, pixY As Integer, rc As Integer
        Dim newTile As Bitmap
        Dim backgroundBrush As SolidBrush
        Dim ulX As Integer, lrX As Integer, lrY As Integer, ulY As Integer

        Try
            bOk = True

            rc = nv2GeographicPositionToPixel(currentReferenceLng, currentReferenceLat, pixX, pixY)
            ' If the position cannot be converted, the centre pixel (1024 for the 2048 tile) is
            ' used and error 1 is returned, which the caller reports as 101.
            If rc <> 1 And rc <> 0 Then
                pixX = tileDimension \ 2
                pixY = tileDimension \ 2
                intErrorCode = 1
                bOk = False
            End If

            currentReferenceXPix = pixX
            currentReferenceYPix = pixY

            newTile = New Bitmap(tileDimension, tileDimension)
            graphic = System.Drawing.Graphics.FromImage(newTile)
            backgroundBrush = New SolidBrush(colBackground)
            graphic.FillRectangle(backgroundBrush, 0, 0, tileDimension, tileDimension)
            graphic.DrawImage(tile, 0, 0)
            backgroundBrush.Dispose()

            ' Because loadWorldChart leaves chartFrame unchanged, this rectangle marks where the
            ' loaded chart lies on the world overview; its width and height are the pixel
            ' differences of the two converted corners.
            If worldChart Then
                rc = nv2GeographicPositionToPixel(chartFrame.west, chartFrame.north, ulX, ulY)
                rc = nv2GeographicPositionToPixel(chartFrame.east, chartFrame.south, lrX, lrY)
                Dim chartRect As New Rectangle(ulX, ulY, lrX - ulX, lrY - ulY)
                graphic.DrawRectangle(Pens.Red, chartRect)
            End If

            graphic.Dispose()

            ' Edges are zeroed first, so a failed conversion leaves zeros rather than the previous
            ' tile's corners.
            currentEdges.UL_lng = 0.0
            currentEdges.UL_lat = 0.0
            currentEdges.LR_lng = 0.0
            currentEdges.LR_lat = 0.0

            ' Corners are converted at pixel (0,0) and at (2047,2047), the last pixel of the tile,
            ' so the edges span the whole image.
            rc = nv2PixelToGeographicPosition(0, 0, currentEdges.UL_lng, currentEdges.UL_lat)
            rc = nv2PixelToGeographicPosition(tileDimension - 1, tileDimension - 1, currentEdges.LR_lng, currentEdges.LR_lat)

            Return newTile
        Catch ex As Exception
            bOk = False
            intErrorCode = 9
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Corner coordinates of the last tile built by transferTile.
    ''' </summary>
    ReadOnly Property tileEdges() As viewEdges
        Get
            Return currentEdges
        End Get
    End Property

#Region "non-partial functions"
    ''' <summary>
    ''' Tile side in pixels, used for the bitmap size, the engine view size and the range and scale
    ''' conversions; the constructor derives scalingFactor from it.
    ''' </summary>
    Private tileDimension As Integer = 2048
    ''' <summary>
    ''' Set in the constructor to log2(2048 / 512) = 2.
    ''' </summary>
    Private scalingFactor As Integer = 1
    Private tileCount As Integer = 1
    ''' <summary>
    ''' Sent to the engine before each render; while True, getBestRange returns a fixed 0.125.
    ''' </summary>
    Private isInOverzoomMode As Boolean = False

    'current view
    ' die folgenden vier variablen sind bloss zwischenwerte, sie werden nie effektiv der engine weitergereicht
    Private currentReferenceLat As Double
    Private currentReferenceLng As Double
    Private currentReferenceXPix As Integer
    Private currentReferenceYPix As Integer
    ''' <summary>
    ''' Empty means no chart. isChartLoaded tests its length, and loadChartTile reloads the chart by
    ''' this name when leaving the world chart.
    ''' </summary>
    Private currentChart As String = ""
    Private currentRange As Double
    Private currentScale As Double
    Private currentEdges As viewEdges

#Region "product info"
    ''' <summary>
    ''' Number of maps reported at the last load; a negative count makes loadChart fail.
    ''' </summary>
    Private noMaps As Integer = 0
    Private chartFrame As frameCoord  'west-east-north-south
#End Region

    ''' <summary>
    ''' True while the world overview chart is loaded instead of currentChart; loadChartTile and
    ''' getValidRanges switch it according to isPositionInChart.
    ''' </summary>
    Private worldChart As Boolean = False

#Region "layer help stuff"
    ''' <summary>
    ''' Visibility per layer index 0–39, all False at first; setLayers pushes them to the engine on
    ''' every chart load.
    ''' </summary>
    Private layerStates(NoLayers - 1) As Boolean
#End Region

#Region "chart edge bounderies"
    Private chartBounderyState As Boolean = True
#End Region

#Region "light sectors"
    Private lightSectorsState As Boolean = True
#End Region

#Region "depth stuff"
    ''' <summary>
    ''' Defaults sent on the first load: depth lines and fill on, automatic fill mode, safety
    ''' contour 1.0.
    ''' </summary>
    Private depthAreaLineState As Boolean = True
    Private depthAreaFillState As Boolean = True
    Private autodepthareaFillmodeState As Boolean = True
    Private safetyContourValue As Double = 1.0
#End Region

    ''' <summary>
    ''' Starts True, so the first tile is treated as needing a reload.
    ''' </summary>
    Private mustReloadMap As Boolean = True
    ''' <summary>
    ''' -1 means the palette has not been read yet; 0 means the read failed or returned no colours.
    ''' </summary>
    Private nPaletteColors As Integer = -1

    ''' <summary>
    ''' Lists the ranges the engine accepts at a position. It first switches to the matching chart
    ''' as loadChartTile does, then centres at the best range (halved on the world chart) and
    ''' records the range after each zoom step. Afterwards the view is re-centred on the last tile.
    ''' </summary>
    Private Function getValidRanges(ByVal longitude As Double, ByVal latitude As Double) As Double()
        Try
            Dim rc As Integer

            'set chartstate
            Dim positionInChart As Boolean = isPositionInChart(longitude, latitude)
            If Me.worldChart = True And positionInChart = True Then
                If Me.loadChart(currentChart) = False Then
                    Return Nothing
                End If
            ElseIf Me.worldChart = False And positionInChart = False Then
                If Me.loadWorldChart = False Then
                    Return Nothing
                End If
            End If

            Dim bestRange As Double = getBestRange()
            Dim tmpRange As Double = bestRange
            ' Example: a 30 NM maximum range gives a best range of 7.5 NM, or 3.75 NM on the world
            ' chart.
            If worldChart = True Then tmpRange /= 2

            rc = nv2CenterAtPositionWithRange(longitude, latitude, tmpRange)

            Dim retVal() As Double
            ReDim retVal(0)
            rc = nv2GetRange(tmpRange)
            retVal(0) = tmpRange

            Dim zoomCtr As Integer = 1
            Dim zoomIdx As Integer = 0
            ' Sixteen zoom calls with factors -1 to -16; only calls returning 0 or 1 add an entry,
            ' so the array holds between 1 and 17 ranges, the first being the starting range.
            Do While zoomCtr <= 16
                rc = nv2ZoomByAFactor(-(zoomCtr))
                If rc = 0 Or rc = 1 Then
                    rc = nv2GetRange(tmpRange)

                    zoomIdx += 1
                    ReDim Preserve retVal(zoomIdx)
                    retVal(zoomIdx) = tmpRange
                End If

                zoomCtr += 1
            Loop

            ' Restores the view of the last tile so later pixel conversions match it; this method
            ' does not change the stored reference or currentRange.
            rc = nv2CenterAtPositionWithRange(currentReferenceLng, currentReferenceLat, currentRange)

            Return retVal
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
#End Region

    ''' <summary>
    ''' Converts the ranges from getValidRanges into scales in reverse order: three ranges r0, r1,
    ''' r2 give calcScale(r2), calcScale(r1), calcScale(r0). If getValidRanges returns Nothing, the
    ''' bound call throws and the Catch returns Nothing.
    ''' </summary>
    Public Function getValidScales(ByVal longitude As Double, ByVal latitude As Double) As Double()
        Dim idxRange As Integer
        Dim validRanges() As Double = Me.getValidRanges(longitude, latitude)
        Dim validScales() As Double
        Dim maxidx As Integer

        Try
            validScales = Nothing
            If validRanges.GetUpperBound(0) >= 0 Then
                maxidx = validRanges.GetUpperBound(0)
                ReDim validScales(maxidx)
                For idxRange = 0 To validRanges.GetUpperBound(0)
                    validScales(idxRange) = Me.calcScale(validRanges(maxidx - idxRange))
                Next
            End If

            Return validScales
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' True only if a name is recorded and the engine reports a loaded chart; after unloadChart the
    ''' name check fails first.
    ''' </summary>
    Public Function isChartLoaded() As Boolean
        Try
            If currentChart.Length < 1 Then Return False
            Return nv2IsChartLoaded() = 1
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Builds a multi-line text of ranges, extents, zoom and overzoom state and valid scales. The
    ''' getValidScales call zooms the engine and may switch between world and regular chart before
    ''' it restores the view.
    ''' </summary>
    Public Function getInformationString() As String  'dummy for debugging
        Dim i As Integer
        Dim infoString As String = ""

        infoString = "MaxRange: " & getMaxRange() & " NM" & ControlChars.CrLf
        infoString = infoString & "BestRange: " & getBestRange() & " NM" & ControlChars.CrLf

        Dim rc As Integer
        Dim westlng As Double
        Dim northlng As Double
        Dim southlng As Double
        Dim eastlng As Double

        rc = nv2GetChartExtents(westlng, northlng, eastlng, southlng)
        infoString = infoString & northlng & ", " & westlng & " NE - " & southlng & " ," & eastlng & " SW" & ControlChars.CrLf

        Dim zoomLevel As Integer
        rc = nv2GetZoomLevel(zoomLevel)
        infoString = infoString & "Zoom level: " & zoomLevel & ControlChars.CrLf

        Dim range As Double
        rc = nv2GetRange(range)
        infoString = infoString & "Range: " & Math.Round(range) & ControlChars.CrLf

        Dim isInOverzoomModeNV2 As Integer
        rc = nv2GetOverzoomMode(isInOverzoomModeNV2)
        infoString = infoString & "Overzoom Mode: " & isInOverzoomModeNV2 & ControlChars.CrLf

        Dim isOverzoomed As Integer = nv2IsOverzoomed()
        infoString = infoString & "Is overzoomed: " & isOverzoomed & ControlChars.CrLf


        Dim scales() As Double = Me.getValidScales(currentReferenceLng, currentReferenceLat)
        infoString = infoString & "Valid scales:" & ControlChars.CrLf
        If Not scales Is Nothing Then
            For i = scales.GetLowerBound(0) To scales.GetUpperBound(0)
                infoString = infoString & "1:" & Math.Round(scales(i)) & ControlChars.CrLf
            Next
        End If


        Return infoString
    End Function

    ''' <summary>
    ''' Passes the five strings by reference to the engine and returns True only for return code 1.
    ''' </summary>
    Public Function getChartInformation(ByRef szzChartCode As String, ByRef szzChartDescription As String, ByRef szzTitle As String, ByRef szzManufacturer As String, ByRef szzManufacturerAddress As String) As Boolean
        Try
            Dim rc As Integer

            rc = nv2GetChartInformation(szzChartCode, szzChartDescription, szzTitle, szzManufacturer, szzManufacturerAddress)

            Return (rc = 1)
        Catch ex As Exception
            Return False
        End Try
    End Function

#Region "night colors"
    ''' <summary>
    ''' Write-only switch of the engine palette: day mode writes back the saved original colours,
    ''' and night mode writes each original colour after conversion by cTGFLoader.Color_Nachsicht.
    ''' Nothing happens while nPaletteColors is not positive. A failed colour write stops the loop,
    ''' yet the mode and reload flags are still updated.
    ''' </summary>
    Public WriteOnly Property nightColors() As Boolean
        Set(ByVal bTheoreticallyNewModeIsNight As Boolean)
            Dim Idx As Integer
            Dim retCode As Integer


            If nPaletteColors > 0 Then
                If Not bTheoreticallyNewModeIsNight Then
                    'tageschartcolors wiederherstellen
                    For Idx = 0 To nPaletteColors - 1
                        retCode = nv2SetPaletteColor(Idx, aPalette_Original(Idx).m_usRed, aPalette_Original(Idx).m_usGreen, aPalette_Original(Idx).m_usBlue)
                        If retCode <> 1 Then Exit For
                    Next
                Else
                    'nachtchartcolors
                    Dim newCol As System.Drawing.Color
                    For Idx = 0 To nPaletteColors - 1
                        newCol = System.Drawing.Color.FromArgb(aPalette_Original(Idx).m_usRed, aPalette_Original(Idx).m_usGreen, aPalette_Original(Idx).m_usBlue)
                        If Idx <> 16 Then 'Farbe "abgetaucht" unverändert lassen...
                            newCol = cTGFLoader.Color_Nachsicht(newCol)
                            retCode = nv2SetPaletteColor(Idx, newCol.R, newCol.G, newCol.B)
                            If retCode <> 1 Then Exit For
                        End If
                    Next
                End If

                Me.bPaletteIsOriginal = Not bTheoreticallyNewModeIsNight
                Me.mustReload = True
            End If
        End Set
    End Property
#End Region

    ''' <summary>
    ''' Backing field for getInstance; Nothing until the first call.
    ''' </summary>
    Private Shared classInstance As NavionicsCharts = Nothing
    Private Sub New()

        ' Example: 2048 / 512 = 4, and the logarithm to base 2 of 4 gives 2.
        scalingFactor = CInt(Math.Log(tileDimension / 512, 2))

    End Sub

    ''' <summary>
    ''' Best range in nautical miles: a fixed 0.125 in overzoom mode, otherwise the maximum range
    ''' scaled by 512 / tileDimension, which is a quarter for 2048 pixels.
    ''' </summary>
    Public Function getBestRange() As Double

        If Me.isInOverzoomMode Then
            Return 0.125
        Else
            Return 512 / tileDimension * Me.getMaxRange
        End If

    End Function

#Region "info"
    ''' <summary>
    ''' Estimates the maximum range as half the chart's north–south extent in nautical miles (60 per
    ''' degree), rounded; for example, a chart from 53.5 to 54.5 gives 30. Returns 1 if the call
    ''' throws.
    ''' </summary>
    Public Function getMaxRange() As Double
        Try
            Dim rc As Integer
            Dim westlng As Double
            Dim northlng As Double
            Dim southlng As Double
            Dim eastlng As Double

            rc = nv2GetChartExtents(westlng, northlng, eastlng, southlng)

            Return Math.Round(Math.Abs(60 * 0.5 * (northlng - southlng)))
        Catch ex As Exception
            Return 1
        End Try


    End Function

    ''' <summary>
    ''' Converts a scale denominator M to a range in nautical miles. Half the tile width at 576
    ''' pixels per inch is about 1.778 inches, or 0.04516 m, so M = 50000 gives about 1.219 NM.
    ''' </summary>
    Private Function calcRange(ByVal M As Double) As Double

        Dim inchesPerM As Double = 0.0254
        Dim ChartLength As Double = (Me.tileDimension / 2.0) / (dpi * dpi_factor) * inchesPerM
        ' = length of the chart by the defined dpi rate for a printer/screane
        Dim metersPerNM As Double = 1852.0

        calcRange = ChartLength * M / metersPerNM

    End Function

    ''' <summary>
    ''' Inverse of calcRange: a range of 1.219 NM × 1852 / 0.04516 m gives back about 50000.
    ''' </summary>
    Private Function calcScale(ByVal range As Double) As Double
        Dim inchesPerM As Double = 0.0254
        calcScale = range * 1852 / ((Me.tileDimension / 2) / (dpi * dpi_factor) * inchesPerM)
    End Function

#End Region

#Region "overzoom"
    ''' <summary>
    ''' Only stores the flag; it reaches the engine on the next loadChartTile, but it changes
    ''' getBestRange at once.
    ''' </summary>
    Public Sub setOverzoomMode(ByVal doOverzoom As Boolean)
        isInOverzoomMode = doOverzoom
    End Sub

    Public Function getOverzoomMode() As Boolean
        Return isInOverzoomMode
    End Function
#End Region


#Region "tide info"
    ' Screeninformation of the Tides porvided from the Chartengine
    Public Structure tideHighsAndLowsData

        ''' <summary>
        ''' Times and heights of the first and second high and low tides, filled by
        ''' getTideInformation; a time reads "-------" when its query failed.
        ''' </summary>
        Public strTideTime_FirstHigh As String
        Public dblDensity_FirstHigh As Double

        Public strTideTime_FirstLow As String
        Public dblDensity_FirstLow As Double

        Public strTideTime_SecondHigh As String
        Public dblDensity_SecondHigh As Double

        Public strTideTime_SecondLow As String
        Public dblDensity_SecondLow As Double


    End Structure

    ''' <summary>
    ''' Nearest-port result filled by getPortInformation; the coordinates are text produced by the
    ''' engine's conversion.
    ''' </summary>
    Public Structure portData

        Public strPortname As String
        Public strLongitude As String
        Public strLatitude As String
        Public dblDistanzSm As Double

    End Structure

    ''' <summary>
    ''' One tide entry from the engine's tide sequence, with its type, UTC time text and intensity.
    ''' </summary>
    Public Class tideData
        Public type As String
        Public timeUTC As String
        Public intensity As Double

        Public Sub New()
            Me.type = ""
            Me.timeUTC = ""
            Me.intensity = 0
        End Sub

        Public Sub New(ByVal type As String, ByVal time As String, ByVal intensity As Double)
            ' Passing Nothing for type or time throws at ToCharArray.
            Me.type = New String(type.ToCharArray)
            Me.timeUTC = New String(time.ToCharArray)
            Me.intensity = intensity
        End Sub
    End Class

    ''' <summary>
    ''' One current entry: direction angle, slack text and intensity at a UTC time.
    ''' </summary>
    Public Class currentData
        Public type As String
        Public timeUTC As String
        Public angle As Double
        Public slack As String
        Public intensity As Double

        Public Sub New()
            Me.type = ""
            Me.timeUTC = ""
            Me.slack = ""
            Me.angle = 0
            Me.intensity = 0
        End Sub

        Public Sub New(ByVal type As String, ByVal time As String, ByVal angle As Double, ByVal slack As String, ByVal intensity As Double)
            Me.type = New String(type.ToCharArray)
            Me.timeUTC = New String(time.ToCharArray)
            Me.slack = New String(slack.ToCharArray)
            Me.angle = angle
            Me.intensity = intensity
        End Sub
    End Class

    ''' <summary>
    ''' Queries tide data at a position: converts it to engine pixels, requests data for 24 splits
    ''' from the given start and step, reads the station name, collects every tide entry, then fills
    ''' the first and second highs and lows. Returns False only when the engine is invalid or an
    ''' exception occurs. A position that cannot be converted, or a missing station, still returns
    ''' True, with blnDataAvailable False.
    ''' </summary>
    Public Function getTideInformation(ByVal longitude As Double, ByVal latitude As Double, ByVal datStartUTC As Date, ByVal intStep As UInt16, _
                                       ByRef blnDataAvailable As Boolean, ByRef strStationsname As String, ByRef tideHighsAndLows As NavionicsCharts.tideHighsAndLowsData, _
                                       ByRef tideInformation() As NavionicsCharts.tideData) As Boolean

        Try
            Dim dblStartTimeHour As Double
            Dim intNumberSplits As Integer

            Dim X As Integer, Y As Integer
            blnDataAvailable = False
            strStationsname = ""

            If nv2IsValid() = False Then Return False

            Dim bOK As Boolean
            bOK = True

            Dim retCode As Long

            ' The date is day, month and two-digit year separated by spaces, and the time is six
            ' digits without separators; these are the text forms passed to the engine.
            Dim strNvDate As String = datStartUTC.ToString("dd MM yy")
            Dim strNVTime As String = datStartUTC.ToString("HHmmss")
            ' Parameters
            dblStartTimeHour = 0.0
            intNumberSplits = 24
            Dim lngStationHandle As Short = 0
            retCode = nv2GeographicPositionToPixel(longitude, latitude, X, Y)

            If retCode <> 1 And retCode <> 0 Then ' fehler 0 ist erlaubnis ausserhalb des Kartenbereich
                Return True
            End If

            retCode = nv2GetTidalAndSunMoonInformationFromGivenStation(X, Y, intNumberSplits, intStep, strNvDate, strNVTime, lngStationHandle)

            Dim intIdxTideData As Integer = 0
            ' A positive result means a station was found, and its handle is then used for the
            ' name lookup.
            If retCode > 0 Then

                If nv2GetStationNode(lngStationHandle, NV2_TIDE_STATION, strStationsname, 0, 0) <> 1 Then
                    strStationsname = "-------"
                End If


                Dim strTideType As String = ""
                Dim strTideTime As String = ""
                Dim dblTideIntensity As Double
                Dim tDat As tideData
                ' The first read passes 1 and is stored even if it fails; later reads pass 0 and
                ' stop at the first result other than 1. ReDim Preserve grows the caller's array
                ' one entry at a time, so it ends with exactly the entries read.
                retCode = nv2GetTideInformation(1, strTideType, strTideTime, dblTideIntensity)
                tDat = New tideData(strTideType, strTideTime, dblTideIntensity)

                ReDim Preserve tideInformation(intIdxTideData)
                tideInformation(intIdxTideData) = tDat
                intIdxTideData += 1

                blnDataAvailable = True

                Do While nv2GetTideInformation(0, strTideType, strTideTime, dblTideIntensity) = 1
                    tDat = New tideData(strTideType, strTideTime, dblTideIntensity)
                    ReDim Preserve tideInformation(intIdxTideData)
                    tideInformation(intIdxTideData) = tDat
                    intIdxTideData += 1
                Loop

                ' Ende Tide
                Dim strTideType_parm As String = ""
                ' The two flags select high or low and first or second. On failure only the time
                ' is set to "-------"; the height keeps whatever the engine wrote.
                retCode = nv2GetTideFirstHighsAndLows(1, 1, strTideType_parm, tideHighsAndLows.strTideTime_FirstHigh, tideHighsAndLows.dblDensity_FirstHigh)
                If retCode <> 1 Then
                    tideHighsAndLows.strTideTime_FirstHigh = "-------"
                End If

                retCode = nv2GetTideFirstHighsAndLows(0, 1, strTideType_parm, tideHighsAndLows.strTideTime_FirstLow, tideHighsAndLows.dblDensity_FirstLow) '0=First Low
                If retCode <> 1 Then
                    tideHighsAndLows.strTideTime_FirstLow = "-------"
                End If

                retCode = nv2GetTideFirstHighsAndLows(1, 0, strTideType_parm, tideHighsAndLows.strTideTime_SecondHigh, tideHighsAndLows.dblDensity_SecondHigh) '0= Second High
                If retCode <> 1 Then
                    tideHighsAndLows.strTideTime_SecondHigh = "-------"
                End If

                retCode = nv2GetTideFirstHighsAndLows(0, 0, strTideType_parm, tideHighsAndLows.strTideTime_SecondLow, tideHighsAndLows.dblDensity_SecondLow) '0=Second Low
                If retCode <> 1 Then
                    tideHighsAndLows.strTideTime_SecondLow = "-------"
                End If

            End If

            Return True
        Catch ex As Exception
            Return False
        End Try

    End Function

#End Region

#Region "current info"

    ''' <summary>
    ''' Same pattern for currents: the station is looked up directly by pixel and current-station
    ''' type, then a prediction of 24 splits is requested and every entry is collected into
    ''' currentInformation. Returns True unless the engine is invalid or an exception occurs.
    ''' </summary>
    Public Function getCurrentInformation(ByVal longitude As Double, ByVal latitude As Double, ByVal datStart As Date, ByVal intStep As UInt16, _
                                          ByRef blnDataAvailable As Boolean, ByRef strStationsname As String, ByRef currentInformation() As NavionicsCharts.currentData) As Boolean


        Try
            Dim X As Integer, Y As Integer
            blnDataAvailable = False
            strStationsname = ""

            If nv2IsValid() = False Then Return False

            Dim bOK As Boolean
            bOK = True

            Dim retCode As Long

            Dim strNvDate As String = datStart.ToString("dd MM yy")
            Dim strNVTime As String = datStart.ToString("HHmmss")
            ' Parameters
            Dim intNumberSplits As Integer = 24
            Dim lngStationHandle As Short = 0
            retCode = nv2GeographicPositionToPixel(longitude, latitude, X, Y)

            If retCode <> 1 And retCode <> 0 Then ' fehler 0 ist erlaubnis ausserhalb des Kartenbereich
                Return True
            End If

            ' The station name is filled here; a result of 0 or less leaves blnDataAvailable False
            ' and the array untouched.
            retCode = nv2GetStationFromGivenXAndY(X, Y, NV2_CURRENT_STATION, lngStationHandle, strStationsname, Nothing, Nothing)

            If retCode > 0 Then
                retCode = nv2GetCurrentPrediction(lngStationHandle, strNvDate, strNVTime, intNumberSplits, intStep)

                Dim intIdxCurrentData As Integer = 0
                If retCode > 0 Then
                    Dim strCurrentType_parm As String = ""
                    Dim strCurrentTime_parm As String = ""
                    Dim strCurrentSlack_parm As String = ""
                    Dim dblCurrentAngle_parm As Double
                    Dim dblCurrentIntensity_parm As Double

                    Dim cDat As currentData
                    ' The first read passes 1 and is always stored; the following reads pass 0 and
                    ' continue while they return 1.
                    retCode = nv2GetNextCurrent(1, strCurrentType_parm, strCurrentTime_parm, dblCurrentAngle_parm, strCurrentSlack_parm, dblCurrentIntensity_parm)
                    cDat = New currentData(strCurrentType_parm, strCurrentTime_parm, dblCurrentAngle_parm, strCurrentSlack_parm, dblCurrentIntensity_parm)

                    ReDim Preserve currentInformation(intIdxCurrentData)
                    currentInformation(intIdxCurrentData) = cDat
                    intIdxCurrentData += 1

                    blnDataAvailable = True

                    Do While nv2GetNextCurrent(0, strCurrentType_parm, strCurrentTime_parm, dblCurrentAngle_parm, strCurrentSlack_parm, dblCurrentIntensity_parm) = 1
                        cDat = New currentData(strCurrentType_parm, strCurrentTime_parm, dblCurrentAngle_parm, strCurrentSlack_parm, dblCurrentIntensity_parm)
                        ReDim Preserve currentInformation(intIdxCurrentData)
                        currentInformation(intIdxCurrentData) = cDat
                        intIdxCurrentData += 1
                    Loop
                End If

            End If

            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
#End Region

#Region "port info"

    ''' <summary>
    ''' Finds the nearest port to a position and reports it only if its distance is at most
    ''' dblMaxDistanzSm; only the first candidate of the search is examined. Returns True also when
    ''' no port is found or it lies too far away, with blnDataAvailable False.
    ''' </summary>
    Public Function getPortInformation(ByVal longitude As Double, ByVal latitude As Double, ByVal dblMaxDistanzSm As Double, ByRef blnDataAvailable As Boolean, ByRef portInformation As NavionicsCharts.portData) As Boolean
        Try
            Dim dblDistanz_Port As Double

            Dim X As Integer, Y As Integer
            Dim portX As Integer, portY As Integer
            blnDataAvailable = False
            portInformation.strPortname = ""

            If nv2IsValid() = False Then Return False

            Dim retCode As Integer

            retCode = nv2GeographicPositionToPixel(longitude, latitude, X, Y)

            If retCode <> 1 And retCode <> 0 Then ' fehler 0 ist erlaubnis ausserhalb des Kartenbereich
                Return True
            End If

            retCode = nv2GetNearestPort(X, Y, 1)  ' Funktion vorbereiten

            Dim lngPortID As Short = 0
            If retCode > 0 Then ' beginnen zu suchen

                retCode = nv2GetNextNearestPort(1, lngPortID, portInformation.strPortname, portX, portY, dblDistanz_Port)

                If retCode > 0 Then

                    If dblDistanz_Port <= dblMaxDistanzSm Then
                        portInformation.strPortname = portInformation.strPortname.Trim()
                        blnDataAvailable = True
                        Dim strLongitude As String = ""
                        Dim strLatitude As String = ""
                        ' Port pixel coordinates are converted into latitude and longitude text
                        ' directly in the result structure; the return code is not checked.
                        retCode = nv2ConvertMercatorMetresToLatAndLng(portX, portY, portInformation.strLatitude, portInformation.strLongitude)


                    End If
                End If


            End If


            Return True
        Catch ex As Exception
            Return False
        End Try

    End Function

#End Region

    ''' <summary>
    ''' Reads the first high tide with the flags (1,1) also used in getTideInformation; True only
    ''' for return code 1.
    ''' </summary>
    Public Function getFirstHighTide(ByRef strTideType As String, ByRef strTideTime As String, ByRef dblDensity As Double) As Boolean

        If nv2IsValid() = False Then Return False

        ' strTideType muss in Zukunft wieder gesenset werden...
        Dim retCode As Integer
        retCode = nv2GetTideFirstHighsAndLows(1, 1, strTideType, strTideTime, dblDensity)

        Return retCode = 1

    End Function

    ''' <summary>
    ''' Same as getFirstHighTide but with the flags (0,1), which give the first low tide.
    ''' </summary>
    Public Function getFirstLowTide(ByRef strTideType As String, ByRef strTideTime As String, ByRef dblDensity As Double) As Boolean

        If nv2IsValid() = False Then Return False

        ' strTideType muss in Zukunft wieder gesenset werden...
        Dim retCode As Integer
        retCode = nv2GetTideFirstHighsAndLows(0, 1, strTideType, strTideTime, dblDensity)

        Return retCode = 1

    End Function

    ''' <summary>
    ''' Returns True unconditionally; no setup is done here.
    ''' </summary>
    Public Function Init() As Boolean
        Return True
    End Function
End Class

End Namespace
