' Exposes a native chart engine library to .NET as one static facade with no managed state of its
' own. Each engine call has a private Shared DllImport declaration and a public Shared wrapper of
' the same name without the underscore, which forwards the arguments and returns the native
' integer result. State such as the loaded chart, view size, zoom, palette and enumeration
' position lives inside the native library, so calls share it across the whole process. The
' layer-code fields at the top build numeric codes that callers pass to the layer on/off call.
' Several calls take a "first" flag and walk a result set inside the engine, as
' nv2GetPaletteColors shows.
#Region "Imports"

Imports System.Runtime.InteropServices

#End Region 'Imports


Namespace vistanaut.ChartEngine
''' <summary>
''' Every member is Shared, so the class is never instantiated for state; wrappers can be called
''' from anywhere once the native library can be loaded from the process's DLL search path.
''' </summary>
Public Class NavionicsWrapper

#Region "Wrapper consts"

    ''' <summary>
    ''' These are mutable Shared fields rather than Const, so an assignment anywhere in the program
    ''' changes the value seen by every later reader; the same holds for all the layer fields below.
    ''' </summary>
    Public Shared NV2_TIDE_STATION As Short = 5
    Public Shared NV2_CURRENT_STATION As Short = 6
    ''' <summary>
    ''' A negative sentinel in a Short field; it is not used inside this class.
    ''' </summary>
    Public Shared NOTSPECIFIED As Short = -1

#End Region 'Wrapper consts


#Region "Method Name Consts"

    ''' <summary>
    ''' Geometry kinds take the values 0 to 3, which fit in the two lowest bits. Every layer base
    ''' below is a multiple of 4, so base + kind never collides with another layer's code. For
    ''' example, anchorage area &amp;HC (12) gives 12 for points, 13 for lines and 14 for polygons.
    ''' </summary>
    Public Shared LAYERCONTAINSPOINTS As Short = &H0
    Public Shared LAYERCONTAINSLINES As Short = &H1
    Public Shared LAYERCONTAINSPOLYGONS As Short = &H2
    Public Shared LAYERCONTAINSOTHER As Short = &H3

#Region "Layers"

    ''' <summary>
    ''' Layer bases step by 4 from &amp;H0 to &amp;HB4 (0 to 180). Any new base must keep that
    ''' spacing, or its combined codes would overlap a neighbour's.
    ''' </summary>
    Public Shared LAYERINVALID As Short = &H0
    Public Shared LAYERADDRESS As Short = &H4
    Public Shared LAYERADMINAREA As Short = &H8
    Public Shared LAYERANCHORAGEAREA As Short = &HC
    Public Shared LAYERANNOTATION As Short = &H10
    Public Shared LAYERBUILDINGS As Short = &H14
    Public Shared LAYERCABLES As Short = &H18
    Public Shared LAYERCONTROLPOINT As Short = &H1C
    Public Shared LAYERCULTURALFEATURE As Short = &H20
    Public Shared LAYERDEPTH As Short = &H24
    Public Shared LAYERENCTRF As Short = &H28
    Public Shared LAYERFERRYWAY As Short = &H2C
    Public Shared LAYERFISHAREA As Short = &H30
    Public Shared LAYERGROUP As Short = &H34
    Public Shared LAYERLAKE As Short = &H38
    Public Shared LAYERLAND As Short = &H3C
    Public Shared LAYERLANDMARK As Short = &H40
    Public Shared LAYERMAGNETICANOMALIES As Short = &H44
    Public Shared LAYERMANOEUVRE As Short = &H48
    Public Shared LAYERMETADATA As Short = &H4C
    Public Shared LAYERMILITARYAREAS As Short = &H50
    Public Shared LAYERNATUREOFSEABED As Short = &H54
    Public Shared LAYERNAVAIDS As Short = &H58
    Public Shared LAYEROBSTRUCTION As Short = &H5C
    Public Shared LAYEROFFSHORESTRUCTURE As Short = &H60
    Public Shared LAYERPIPELINE As Short = &H64
    Public Shared LAYERPORTS As Short = &H68
    Public Shared LAYERRAILWAY As Short = &H6C
    Public Shared LAYERRELIEF As Short = &H70
    Public Shared LAYERRESTRICTEDAREAS As Short = &H74
    Public Shared LAYERROADS As Short = &H78
    Public Shared LAYERROCKS As Short = &H7C
    Public Shared LAYERSERVICES As Short = &H80
    Public Shared LAYERSETTLEMENT As Short = &H84
    Public Shared LAYERSHORELINECONSTRUCTION As Short = &H88
    Public Shared LAYERSPOTSOUNDINGS As Short = &H8C
    ''' <summary>
    ''' This field has the value &amp;H0, the same as LAYERINVALID and LAYERCONTAINSPOINTS, so a
    ''' comparison against it cannot tell those three apart.
    ''' </summary>
    Public Shared LAYERSPOTSOUNDINGS_VALUEUNKNOWN As Short = &H0
    Public Shared LAYERTIDESANDCURRENTS As Short = &H90
    Public Shared LAYERTRACKROUTES As Short = &H94
    Public Shared LAYERTRANSPORTATION As Short = &H98
    Public Shared LAYERUNSURVEYEDAREAS As Short = &H9C
    Public Shared LAYERVARIOUS As Short = &HA0
    Public Shared LAYERVEGETATION As Short = &HA4
    Public Shared LAYERWASTEAREAS As Short = &HA8
    Public Shared LAYERWATERLINES As Short = &HAC
    Public Shared LAYERWRECKS As Short = &HB0
    Public Shared LAYERSWEPTAREA As Short = &HB4
#End Region 'Layers

    ''' <summary>
    ''' Point-layer codes equal the bare base because LAYERCONTAINSPOINTS adds 0. CInt widens the
    ''' Short base to Integer. Shared field initializers run in declaration order, so these derived
    ''' fields must stay below the bases they read. If one is moved above its base, it reads 0 at
    ''' initialization.
    ''' </summary>
    Public Shared LAYERPOINTSANNOTATION As Integer = CInt(LAYERANNOTATION)
    Public Shared LAYERPOINTSANCHORAGEAREA As Integer = CInt(LAYERANCHORAGEAREA)
    Public Shared LAYERPOINTSBUILDINGS As Integer = CInt(LAYERBUILDINGS)
    Public Shared LAYERPOINTSCONTROLPOINT As Integer = CInt(LAYERCONTROLPOINT)
    Public Shared LAYERPOINTSCULTURALFEATURE As Integer = CInt(LAYERCULTURALFEATURE)
    Public Shared LAYERPOINTSSETTLEMENT As Integer = CInt(LAYERSETTLEMENT)
    Public Shared LAYERPOINTSSPOTSOUNDINGS As Integer = CInt(LAYERSPOTSOUNDINGS)
    Public Shared LAYERPOINTSLANDMARK As Integer = CInt(LAYERLANDMARK)
    Public Shared LAYERPOINTSMILITARYAREAS As Integer = CInt(LAYERMILITARYAREAS)
    Public Shared LAYERPOINTSNATUREOFSEABED As Integer = CInt(LAYERNATUREOFSEABED)
    Public Shared LAYERPOINTSNAVAIDS As Integer = CInt(LAYERNAVAIDS)
    Public Shared LAYERPOINTSOBSTRUCTION As Integer = CInt(LAYEROBSTRUCTION)
    Public Shared LAYERPOINTSOFFSHORESTRUCTURE As Integer = CInt(LAYEROFFSHORESTRUCTURE)
    Public Shared LAYERPOINTSPIPELINE As Integer = CInt(LAYERPIPELINE)
    Public Shared LAYERPOINTSPORTS As Integer = CInt(LAYERPORTS)
    Public Shared LAYERPOINTSRELIEF As Integer = CInt(LAYERRELIEF)
    Public Shared LAYERPOINTSROCKS As Integer = CInt(LAYERROCKS)
    Public Shared LAYERPOINTSSERVICES As Integer = CInt(LAYERSERVICES)
    Public Shared LAYERPOINTSSHORELINECONSTRUCTION As Integer = CInt(LAYERSHORELINECONSTRUCTION)
    ''' <summary>
    ''' This field is typed Short, unlike its Integer neighbours, so the CInt result 144 (&amp;H90)
    ''' is narrowed back implicitly. That requires Option Strict Off, and the value fits within
    ''' Short's range.
    ''' </summary>
    Public Shared LAYERPOINTSTIDESANDCURRENTS As Short = CInt(LAYERTIDESANDCURRENTS)
    Public Shared LAYERPOINTSTRACKROUTES As Integer = CInt(LAYERTRACKROUTES)
    Public Shared LAYERPOINTSTRANSPORTATION As Integer = CInt(LAYERTRANSPORTATION)
    Public Shared LAYERPOINTSVARIOUS As Integer = CInt(LAYERVARIOUS)
    Public Shared LAYERPOINTSVEGETATION As Integer = CInt(LAYERVEGETATION)
    Public Shared LAYERPOINTSWASTEAREAS As Integer = CInt(LAYERWASTEAREAS)
    Public Shared LAYERPOINTSWATERLINES As Integer = CInt(LAYERWATERLINES)
    Public Shared LAYERPOINTSWRECKS As Integer = CInt(LAYERWRECKS)

    ''' <summary>
    ''' Line codes are base + 1. The sum is computed in Integer, converted to Short, then widened
    ''' back to Integer. For example, &amp;HC + 1 = 13. The largest line code is &amp;HB4 + 1 = 181,
    ''' far inside Short's range, so the CType never overflows.
    ''' </summary>
    Public Shared LAYERLINEANCHORAGEAREA As Integer = CInt(CType(CInt(LAYERANCHORAGEAREA) + CInt(LAYERCONTAINSLINES), Short))
    Public Shared LAYERLINECABLES As Integer = CInt(CType(CInt(LAYERCABLES) + CInt(LAYERCONTAINSLINES), Short))
    Public Shared LAYERLINECULTURALFEATURE As Integer = CInt(CType(CInt(LAYERCULTURALFEATURE) + CInt(LAYERCONTAINSLINES), Short))
    Public Shared LAYERLINEDEPTH As Integer = CInt(CType(CInt(LAYERDEPTH) + CInt(LAYERCONTAINSLINES), Short))
    Public Shared LAYERLINELANDMARK As Integer = CInt(CType(CInt(LAYERLANDMARK) + CInt(LAYERCONTAINSLINES), Short))
    Public Shared LAYERLINEMAGNETICANOMALIES As Integer = CInt(CType(CInt(LAYERMAGNETICANOMALIES) + CInt(LAYERCONTAINSLINES), Short))
    Public Shared LAYERLINENATUREOFSEABED As Integer = CInt(CType(CInt(LAYERNATUREOFSEABED) + CInt(LAYERCONTAINSLINES), Short))
    Public Shared LAYERLINENAVAIDS As Integer = CInt(CType(CInt(LAYERNAVAIDS) + CInt(LAYERCONTAINSLINES), Short))
    Public Shared LAYERLINEOBSTRUCTION As Integer = CInt(CType(CInt(LAYEROBSTRUCTION) + CInt(LAYERCONTAINSLINES), Short))
    Public Shared LAYERLINEOFFSHORESTRUCTURE As Integer = CInt(CType(CInt(LAYEROFFSHORESTRUCTURE) + CInt(LAYERCONTAINSLINES), Short))
    Public Shared LAYERLINEPIPELINE As Integer = CInt(CType(CInt(LAYERPIPELINE) + CInt(LAYERCONTAINSLINES), Short))
    Public Shared LAYERLINEPORTS As Integer = CInt(CType(CInt(LAYERPORTS) + CInt(LAYERCONTAINSLINES), Short))
    Public Shared LAYERLINERAILWAY As Integer = CInt(CType(CInt(LAYERRAILWAY) + CInt(LAYERCONTAINSLINES), Short))
    Public Shared LAYERLINERELIEF As Integer = CInt(CType(CInt(LAYERRELIEF) + CInt(LAYERCONTAINSLINES), Short))
    Public Shared LAYERLINERESTRICTEDAREAS As Integer = CInt(CType(CInt(LAYERRESTRICTEDAREAS) + CInt(LAYERCONTAINSLINES), Short))
    Public Shared LAYERLINEROADS As Integer = CInt(CType(CInt(LAYERROADS) + CInt(LAYERCONTAINSLINES), Short))
    Public Shared LAYERLINESHORELINECONSTRUCTION As Integer = CInt(CType(CInt(LAYERSHORELINECONSTRUCTION) + CInt(LAYERCONTAINSLINES), Short))
    ''' <summary>
    ''' Typed Short like the matching point field; &amp;H90 + 1 = 145 is narrowed implicitly and
    ''' fits.
    ''' </summary>
    Public Shared LAYERLINETIDESANDCURRENTS As Short = CInt(CType(CInt(LAYERTIDESANDCURRENTS) + CInt(LAYERCONTAINSLINES), Short))
    Public Shared LAYERLINETRACKROUTES As Integer = CInt(CType(CInt(LAYERTRACKROUTES) + CInt(LAYERCONTAINSLINES), Short))
    Public Shared LAYERLINEVARIOUS As Integer = CInt(CType(CInt(LAYERVARIOUS) + CInt(LAYERCONTAINSLINES), Short))
    Public Shared LAYERLINEVEGETATION As Integer = CInt(CType(CInt(LAYERVEGETATION) + CInt(LAYERCONTAINSLINES), Short))
    Public Shared LAYERLINEWATERLINES As Integer = CInt(CType(CInt(LAYERWATERLINES) + CInt(LAYERCONTAINSLINES), Short))
    Public Shared LAYERLINESWEPTAREA As Integer = CInt(CType(CInt(LAYERSWEPTAREA) + CInt(LAYERCONTAINSLINES), Short))
    Public Shared LAYERLINEUNSURVEYEDAREAS As Integer = CInt(CType(CInt(LAYERUNSURVEYEDAREAS) + CInt(LAYERCONTAINSLINES), Short))

    ''' <summary>
    ''' Polygon codes are base + 2. For example, cables &amp;H18 (24) + 2 = 26. The largest is
    ''' &amp;HB4 + 2 = 182, so the Short conversion is also safe from overflow here.
    ''' </summary>
    Public Shared LAYERPOLYGONANCHORAGEAREA As Integer = CInt(CType(CInt(LAYERANCHORAGEAREA) + CInt(LAYERCONTAINSPOLYGONS), Short))
    Public Shared LAYERPOLYGONBUILDINGS As Integer = CInt(CType(CInt(LAYERBUILDINGS) + CInt(LAYERCONTAINSPOLYGONS), Short))
    Public Shared LAYERPOLYGONCULTURALFEATURE As Integer = CInt(CType(CInt(LAYERCULTURALFEATURE) + CInt(LAYERCONTAINSPOLYGONS), Short))
    Public Shared LAYERPOLYGONDEPTH As Integer = CInt(CType(CInt(LAYERDEPTH) + CInt(LAYERCONTAINSPOLYGONS), Short))
    Public Shared LAYERPOLYGONLANDMARK As Integer = CInt(CType(CInt(LAYERLANDMARK) + CInt(LAYERCONTAINSPOLYGONS), Short))
    Public Shared LAYERPOLYGONMILITARYAREAS As Integer = CInt(CType(CInt(LAYERMILITARYAREAS) + CInt(LAYERCONTAINSPOLYGONS), Short))
    Public Shared LAYERPOLYGONNATUREOFSEABED As Integer = CInt(CType(CInt(LAYERNATUREOFSEABED) + CInt(LAYERCONTAINSPOLYGONS), Short))
    Public Shared LAYERPOLYGONNAVAIDS As Integer = CInt(CType(CInt(LAYERNAVAIDS) + CInt(LAYERCONTAINSPOLYGONS), Short))
    Public Shared LAYERPOLYGONOBSTRUCTION As Integer = CInt(CType(CInt(LAYEROBSTRUCTION) + CInt(LAYERCONTAINSPOLYGONS), Short))
    Public Shared LAYERPOLYGONOFFSHORESTRUCTURE As Integer = CInt(CType(CInt(LAYEROFFSHORESTRUCTURE) + CInt(LAYERCONTAINSPOLYGONS), Short))
    Public Shared LAYERPOLYGONPIPELINE As Integer = CInt(CType(CInt(LAYERPIPELINE) + CInt(LAYERCONTAINSPOLYGONS), Short))
    Public Shared LAYERPOLYGONPORTS As Integer = CInt(CType(CInt(LAYERPORTS) + CInt(LAYERCONTAINSPOLYGONS), Short))
    Public Shared LAYERPOLYGONRESTRICTEDAREAS As Integer = CInt(CType(CInt(LAYERRESTRICTEDAREAS) + CInt(LAYERCONTAINSPOLYGONS), Short))
    Public Shared LAYERPOLYGONSERVICES As Integer = CInt(CType(CInt(LAYERSERVICES) + CInt(LAYERCONTAINSPOLYGONS), Short))
    Public Shared LAYERPOLYGONSHORELINECONSTRUCTION As Integer = CInt(CType(CInt(LAYERSHORELINECONSTRUCTION) + CInt(LAYERCONTAINSPOLYGONS), Short))
    ''' <summary>
    ''' Typed Short like the other tides-and-currents fields; &amp;H90 + 2 = 146 is narrowed
    ''' implicitly and fits.
    ''' </summary>
    Public Shared LAYERPOLYGONTIDESANDCURRENTS As Short = CInt(CType(CInt(LAYERTIDESANDCURRENTS) + CInt(LAYERCONTAINSPOLYGONS), Short))
    Public Shared LAYERPOLYGONTRACKROUTES As Integer = CInt(CType(CInt(LAYERTRACKROUTES) + CInt(LAYERCONTAINSPOLYGONS), Short))
    Public Shared LAYERPOLYGONUNSURVEYEDAREAS As Integer = CInt(CType(CInt(LAYERUNSURVEYEDAREAS) + CInt(LAYERCONTAINSPOLYGONS), Short))
    Public Shared LAYERPOLYGONVARIOUS As Integer = CInt(CType(CInt(LAYERVARIOUS) + CInt(LAYERCONTAINSPOLYGONS), Short))
    Public Shared LAYERPOLYGONVEGETATION As Integer = CInt(CType(CInt(LAYERVEGETATION) + CInt(LAYERCONTAINSPOLYGONS), Short))
    Public Shared LAYERPOLYGONWASTEAREAS As Integer = CInt(CType(CInt(LAYERWASTEAREAS) + CInt(LAYERCONTAINSPOLYGONS), Short))
    Public Shared LAYERPOLYGONWATERLINES As Integer = CInt(CType(CInt(LAYERWATERLINES) + CInt(LAYERCONTAINSPOLYGONS), Short))
    Public Shared LAYERPOLYGONWRECKS As Integer = CInt(CType(CInt(LAYERWRECKS) + CInt(LAYERCONTAINSPOLYGONS), Short))
    Public Shared LAYERPOLYGONSWEPTAREA As Integer = CInt(CType(CInt(LAYERSWEPTAREA) + CInt(LAYERCONTAINSPOLYGONS), Short))
    Public Shared LAYERPOLYGONCABLES As Integer = CInt(CType(CInt(LAYERCABLES) + CInt(LAYERCONTAINSPOLYGONS), Short))

#End Region ' Method Name Consts


#Region "Wrapper Class Members"

#Region "'nv2IsChartLoaded = 2100 '"

    ''' <summary>
    ''' Each private declaration binds to an exported entry point by name. With DllImport's default
    ''' CharSet, String arguments are marshalled as ANSI text. The library is loaded on the first
    ''' call, not when the class loads.
    ''' </summary>
    <DllImport("wgc2.dll", EntryPoint:="nv2100")> _
   Private Shared Function _nv2IsChartLoaded() As Integer
    End Function

    ''' <summary>
    ''' This shows the pattern every wrapper follows: the native integer is returned unchanged, and
    ''' any exception is caught and rethrown. Typical exceptions are DllNotFoundException or
    ''' EntryPointNotFoundException on first use, which propagate to the caller with the same type.
    ''' </summary>
    Public Shared Function nv2IsChartLoaded() As Integer
        Dim iRc As Integer
        Try
            iRc = _nv2IsChartLoaded()
            Return iRc
        Catch ex As Exception
            Throw ex
        End Try

    End Function

#End Region '2100


#Region "'nv2LoadEChart           = 2110'"

    ''' <summary>
    ''' Both strings cross as ANSI. The serial length is a separate argument, which the caller must
    ''' supply.
    ''' </summary>
    <DllImport("wgc2.dll", EntryPoint:="nv2110")> _
  Private Shared Function _nv2LoadEChart(ByVal czzEChartFullPathAndFileName As String, ByVal uczzSerialNumberOfProduct As String, ByVal izzLengthOfSerialNumberInBytes As Integer) As Integer
    End Function

    ''' <summary>
    ''' The wrapper does not compute izzLengthOfSerialNumberInBytes or check it against
    ''' uczzSerialNumberOfProduct; the caller is responsible for keeping the two consistent.
    ''' </summary>
    Public Shared Function nv2LoadEChart(ByVal czzEChartFullPathAndFileName As String, ByVal uczzSerialNumberOfProduct As String, ByVal izzLengthOfSerialNumberInBytes As Integer) As Integer
        Dim iRc As Integer
        Try
            iRc = _nv2LoadEChart(czzEChartFullPathAndFileName, uczzSerialNumberOfProduct, izzLengthOfSerialNumberInBytes)
            Return iRc
        Catch ex As Exception
            Throw ex
        End Try
    End Function

#End Region '2110

#Region "'nv2LoadCatridge           = 2373'"

    <DllImport("wgc2.dll", EntryPoint:="nv2373")> _
  Private Shared Function _nv2LoadCatridge(ByVal czzECatridgePath As String, ByVal uczzSerialNumberOfProduct As String, ByVal izzLengthOfSerialNumberInBytes As Integer) As Integer
    End Function

    ''' <summary>
    ''' Has the same shape as nv2LoadEChart but takes a path as its first argument; the serial
    ''' length is again passed through unchecked.
    ''' </summary>
    Public Shared Function nv2LoadCatridge(ByVal czzECatridgePath As String, ByVal uczzSerialNumberOfProduct As String, ByVal izzLengthOfSerialNumberInBytes As Integer) As Integer
        Dim iRc As Integer
        Try
            iRc = _nv2LoadCatridge(czzECatridgePath, uczzSerialNumberOfProduct, izzLengthOfSerialNumberInBytes)
            Return iRc
        Catch ex As Exception
            Throw ex
        End Try


    End Function

#End Region '2373


#Region "'nv2GetNumberOfMaps         = 2200'"

    <DllImport("wgc2.dll", EntryPoint:="nv2200")> _
    Private Shared Function _nv2GetNumberOfMaps() As Integer
    End Function

    ''' <summary>
    ''' The count arrives as the function's return value itself, so it cannot be separated from a
    ''' status code at this level.
    ''' </summary>
    Public Shared Function nv2GetNumberOfMaps() As Integer
        Dim iRc As Integer
        Try
            iRc = _nv2GetNumberOfMaps()
            Return iRc
        Catch ex As Exception
            Throw ex
        End Try

    End Function

#End Region ' 2200


#Region "'nv2SetOverzoomMode         = 2314'"

    <DllImport("wgc2.dll", EntryPoint:="nv2314")> _
    Private Shared Function _nv2SetOverzoomMode(ByVal izzOverzoomMode As Integer) As Integer
    End Function

    ''' <summary>
    ''' The mode value is forwarded without range checks; nv2GetOverzoomMode reads the engine's
    ''' current mode back through a ByRef argument.
    ''' </summary>
    Public Shared Function nv2SetOverzoomMode(ByVal izzOverzoomMode As Integer) As Integer
        Dim iRc As Integer
        Try
            iRc = _nv2SetOverzoomMode(izzOverzoomMode)
            Return iRc
        Catch ex As Exception
            Throw ex
        End Try
    End Function

#End Region '2314


#Region "'nv2SetViewSize             = 2300'"

    <DllImport("wgc2.dll", EntryPoint:="nv2300")> _
   Private Shared Function _nv2SetViewSize(ByVal izzViewWidth As Integer, ByVal izzViewHeight As Integer) As Integer
    End Function

    ''' <summary>
    ''' Width and height are forwarded as given; zero or negative sizes are not rejected here.
    ''' </summary>
    Public Shared Function nv2SetViewSize(ByVal izzViewWidth As Integer, ByVal izzViewHeight As Integer) As Integer
        Dim iRc As Integer
        Try
            iRc = _nv2SetViewSize(izzViewWidth, izzViewHeight)
            Return iRc
        Catch ex As Exception
            Throw ex
        End Try

    End Function

#End Region '2300


#Region "'nv2GetChartExtents         = 2311'"

    <DllImport("wgc2.dll", EntryPoint:="nv2311")> _
Private Shared Function _nv2GetChartExtents(ByRef dzzLongitudeNE As Double, ByRef dzzLatitudeNE As Double, ByRef dzzLongitudeSW As Double, ByRef dzzLatitudeSW As Double) As Integer
    End Function

    ''' <summary>
    ''' All four outputs are ByRef Double, so swapping two arguments still compiles and silently
    ''' returns the wrong corners. The order is NE longitude, NE latitude, SW longitude, SW
    ''' latitude.
    ''' </summary>
    Public Shared Function nv2GetChartExtents(ByRef dzzLongitudeNE As Double, ByRef dzzLatitudeNE As Double, ByRef dzzLongitudeSW As Double, ByRef dzzLatitudeSW As Double) As Integer
        Dim iRc As Integer

        Try
            ' The ByRef arguments let the native side write directly into the caller's variables;
            ' their incoming values are passed along too.
            iRc = _nv2GetChartExtents(dzzLongitudeNE, dzzLatitudeNE, dzzLongitudeSW, dzzLatitudeSW)
            Return iRc
        Catch ex As Exception
            Throw ex
        End Try


    End Function

#End Region '2311


#Region "'nv2GeographicPositionToPixel = 2340'"

    <DllImport("wgc2.dll", EntryPoint:="nv2340")> _
    Private Shared Function _nv2GeographicPositionToPixel(ByVal dzzLongitude As Double, ByVal dzzlatitude As Double, ByRef izzPointX As Integer, ByRef izzPointY As Integer) As Integer
    End Function

    ''' <summary>
    ''' Longitude comes before latitude here, the reverse of the common latitude-first habit. The
    ''' pixel result is written into the two ByRef Integers.
    ''' </summary>
    Public Shared Function nv2GeographicPositionToPixel(ByVal dzzLongitude As Double, ByVal dzzlatitude As Double, ByRef izzPointX As Integer, ByRef izzPointY As Integer) As Integer
        Dim iRc As Integer
        Try
            iRc = _nv2GeographicPositionToPixel(dzzLongitude, dzzlatitude, izzPointX, izzPointY)
            Return iRc
        Catch ex As Exception
            Throw ex
        End Try

    End Function
#End Region '2340

#Region "'nv2PixelToGeographicPosition = 2310'"

    <DllImport("wgc2.dll", EntryPoint:="nv2310")> _
   Private Shared Function _nv2PixelToGeographicPosition(ByVal izzPointX As Integer, ByVal izzPointY As Integer, ByRef dzzLongitude As Double, ByRef dzzlatitude As Double) As Integer
    End Function

    ''' <summary>
    ''' This is the inverse of nv2GeographicPositionToPixel and uses the same
    ''' longitude-then-latitude order for its ByRef outputs.
    ''' </summary>
    Public Shared Function nv2PixelToGeographicPosition(ByVal izzPointX As Integer, ByVal izzPointY As Integer, ByRef dzzLongitude As Double, ByRef dzzlatitude As Double) As Integer
        Dim iRc As Integer
        Try
            iRc = _nv2PixelToGeographicPosition(izzPointX, izzPointY, dzzLongitude, dzzlatitude)
            Return iRc
        Catch ex As Exception
            Throw ex
        End Try
    End Function
#End Region

#Region "'nv2ConvertMercatorMetresToLatAndLng = 2355'"

    '''-----------------------------------------------------------------------------
    ''' <summary>Wrapper for _nv2ConvertMercatorMetresToLatAndLng
    ''' </summary>
    ''' <param name="izzCoordXInMM">Mercator x coordinate in metres</param>
    ''' <param name="izzCoordYInMM">Mercator y coordinate in metres</param>
    ''' <param name="szzlatitude">Latitude (out)</param>
    ''' <param name="szzLongitude">Longitude (out)</param>
    '''-----------------------------------------------------------------------------
    <DllImport("wgc2.dll", EntryPoint:="nv2355")> _
    Private Shared Function _nv2ConvertMercatorMetresToLatAndLng(ByVal izzCoordXInMM As Integer, _
                                                                 ByVal izzCoordYInMM As Integer, _
                                                                 ByRef szzlatitude As String, _
                                                                 ByRef szzLongitude As String) As Integer
    End Function
    ''' <summary>
    ''' Results come back as text, not numbers. Whatever the caller passed in the two ByRef strings
    ''' is discarded and replaced by a 100-character blank buffer before the call.
    ''' </summary>
    Public Shared Function nv2ConvertMercatorMetresToLatAndLng(ByVal izzCoordXInMM As Integer, _
                                                               ByVal izzCoordYInMM As Integer, _
                                                               ByRef szzlatitude As String, _
                                                               ByRef szzLongitude As String) As Integer
        Dim iRc As Integer
        Try
            ' Assigning an empty string first means PadRight never runs on Nothing. A caller can
            ' therefore pass an uninitialised variable without a NullReferenceException.
            szzlatitude = ""
            szzlatitude = szzlatitude.PadRight(100)
            szzLongitude = ""
            szzLongitude = szzLongitude.PadRight(100)
            ' The padded strings give the marshaller a 100-character buffer for each value; text
            ' longer than that cannot be expected to fit.
            iRc = _nv2ConvertMercatorMetresToLatAndLng(izzCoordXInMM, izzCoordYInMM, szzlatitude, szzLongitude)
            Return iRc
        Catch ex As Exception
            Throw ex
        End Try
    End Function

#End Region

#Region "'nv2GetZoomLevel            = 2306'"

    <DllImport("wgc2.dll", EntryPoint:="nv2306")> _
      Private Shared Function _nv2GetZoomLevel(ByRef izzZoomLevel As Integer) As Integer
    End Function

    ''' <summary>
    ''' The zoom level is written into the ByRef Integer, while the function value carries the
    ''' native status.
    ''' </summary>
    Public Shared Function nv2GetZoomLevel(ByRef izzZoomLevel As Integer) As Integer
        Dim iRc As Integer
        Try
            iRc = _nv2GetZoomLevel(izzZoomLevel)
            Return iRc
        Catch ex As Exception
            Throw ex
        End Try

    End Function

#End Region '2306


#Region "'nv2GetRange                = 2307'"

    <DllImport("wgc2.dll", EntryPoint:="nv2307")> _
      Private Shared Function _nv2GetRange(ByRef dzzRange As Double) As Integer
    End Function

    ''' <summary>
    ''' The range is returned through a ByRef Double; nv2CenterAtPositionWithRange accepts a Double
    ''' in the same parameter slot.
    ''' </summary>
    Public Shared Function nv2GetRange(ByRef dzzRange As Double) As Integer
        Dim iRc As Integer
        Try
            iRc = _nv2GetRange(dzzRange)
            Return iRc
        Catch ex As Exception
            Throw ex
        End Try

    End Function

#End Region '2307

#Region "'nv2GetRotationAngle         = 2332'"

    <DllImport("wgc2.dll", EntryPoint:="nv2332")> _
       Private Shared Function _nv2GetRotationAngle(ByRef izzRotationAngle As Integer) As Integer

    End Function
    ''' <summary>
    ''' The angle arrives as a whole-number Integer through the ByRef argument.
    ''' </summary>
    Public Shared Function nv2GetRotationAngle(ByRef izzRotationAngle As Integer) As Integer
        Dim iRc As Integer
        Try
            iRc = _nv2GetRotationAngle(izzRotationAngle)
            Return iRc
        Catch ex As Exception
            Throw ex
        End Try
    End Function

#End Region '2332

#Region "'nv2CenterAtPixel            = 2339'"

    <DllImport("wgc2.dll", EntryPoint:="nv2339")> _
        Private Shared Function _nv2CenterAtPixel(ByVal izzPixelX As Integer, ByVal izzPixelY As Integer) As Integer

    End Function

    ''' <summary>
    ''' Takes pixel coordinates, the same kind of values nv2GeographicPositionToPixel produces.
    ''' </summary>
    Public Shared Function nv2CenterAtPixel(ByVal izzPixelX As Integer, ByVal izzPixelY As Integer) As Integer
        Dim iRc As Integer
        Try
            iRc = _nv2CenterAtPixel(izzPixelX, izzPixelY)
            Return iRc
        Catch ex As Exception
            Throw ex
        End Try
    End Function

#End Region '2339


#Region "'nv2CenterAtPositionWithRange    = 2343'"

    <DllImport("wgc2.dll", EntryPoint:="nv2343")> _
        Private Shared Function _nv2CenterAtPositionWithRange(ByVal dzzLongitude As Double, ByVal dzzlatitude As Double, ByVal dzzRange As Double) As Integer

    End Function

    ''' <summary>
    ''' Argument order is longitude, latitude, range, all Double, so a transposition compiles
    ''' without warning.
    ''' </summary>
    Public Shared Function nv2CenterAtPositionWithRange(ByVal dzzLongitude As Double, ByVal dzzlatitude As Double, ByVal dzzRange As Double) As Integer
        Dim iRc As Integer
        Try
            iRc = _nv2CenterAtPositionWithRange(dzzLongitude, dzzlatitude, dzzRange)
            Return iRc
        Catch ex As Exception
            Throw ex
        End Try
    End Function

#End Region '2343


#Region "'nv2Draw                    = 2303'"

    <DllImport("wgc2.dll", EntryPoint:="nv2303")> _
       Private Shared Function _nv2Draw(ByVal izzHDC As IntPtr) As Integer
    End Function

    ''' <summary>
    ''' The caller owns the device-context handle. It must stay valid for the duration of the call,
    ''' and this wrapper neither acquires nor releases it.
    ''' </summary>
    Public Shared Function nv2Draw(ByVal izzHDC As IntPtr) As Integer
        ' The initial 1000 is replaced by the native result before the only Return. If the call
        ' throws, the Catch rethrows, so 1000 is never returned.
        Dim iRc As Integer = 1000
        Try
            iRc = _nv2Draw(izzHDC)
            Return iRc
        Catch ex As Exception
            Throw ex
        End Try

    End Function

#End Region '2303


#Region "'nv2ZoomByAFactor           = 2301'"

    <DllImport("wgc2.dll", EntryPoint:="nv2301")> _
       Private Shared Function _nv2ZoomByAFactor(ByVal izzNoOfTimes As Integer) As Integer
    End Function

    ''' <summary>
    ''' The count is forwarded unchanged; zero or negative values are not filtered here.
    ''' </summary>
    Public Shared Function nv2ZoomByAFactor(ByVal izzNoOfTimes As Integer) As Integer
        Dim iRc As Integer
        Try
            iRc = _nv2ZoomByAFactor(izzNoOfTimes)
            Return iRc
        Catch ex As Exception
            Throw ex
        End Try
    End Function

#End Region '2301


#Region "'nv2GetOverzoomMode         = 2330'"

    <DllImport("wgc2.dll", EntryPoint:="nv2330")> _
       Private Shared Function _nv2GetOverzoomMode(ByRef izzOverzoomMode As Integer) As Integer
    End Function

    ''' <summary>
    ''' Reads back the value set by nv2SetOverzoomMode through the ByRef Integer.
    ''' </summary>
    Public Shared Function nv2GetOverzoomMode(ByRef izzOverzoomMode As Integer) As Integer
        Dim iRc As Integer
        Try
            iRc = _nv2GetOverzoomMode(izzOverzoomMode)
            Return iRc
        Catch ex As Exception
            Throw ex
        End Try
    End Function

#End Region '2330


#Region "'nv2IsOverzoomed             = 2341'"

    <DllImport("wgc2.dll", EntryPoint:="nv2341")> _
        Private Shared Function _nv2IsOverzoomed() As Integer
    End Function

    ''' <summary>
    ''' The native result is returned raw as Integer, unlike nv2IsValid, which converts its result
    ''' to Boolean.
    ''' </summary>
    Public Shared Function nv2IsOverzoomed() As Integer
        Dim iRc As Integer
        Try
            iRc = _nv2IsOverzoomed()
            Return iRc
        Catch ex As Exception
            Throw ex
        End Try
    End Function

#End Region '2341


#Region "'nv2CenterAtPosition         = 2342'"

    <DllImport("wgc2.dll", EntryPoint:="nv2342")> _
       Private Shared Function _nv2CenterAtPosition(ByVal dzzLongitude As Double, ByVal dzzlatitude As Double) As Integer
    End Function

    ''' <summary>
    ''' Same longitude-then-latitude order as nv2CenterAtPositionWithRange, but without a range
    ''' argument.
    ''' </summary>
    Public Shared Function nv2CenterAtPosition(ByVal dzzLongitude As Double, ByVal dzzlatitude As Double) As Integer
        Dim iRc As Integer
        Try
            iRc = _nv2CenterAtPosition(dzzLongitude, dzzlatitude)
            Return iRc
        Catch ex As Exception
            Throw ex
        End Try

    End Function

#End Region '2342


#Region "'nv2GetChartInformation      = 2344'"

    <DllImport("wgc2.dll", EntryPoint:="nv2344")> _
        Private Shared Function _nv2GetChartInformation(ByRef szzChartCode As String, ByRef szzChartDescription As String, ByRef szzTitle As String, ByRef szzManufacturer As String, ByRef szzManufacturerAddress As String) As Integer
    End Function

    ''' <summary>
    ''' Unlike most string wrappers here, the caller's strings are padded without being reset first.
    ''' Every argument must therefore be non-Nothing, otherwise PadRight throws
    ''' NullReferenceException, which is rethrown.
    ''' </summary>
    Public Shared Function nv2GetChartInformation(ByRef szzChartCode As String, ByRef szzChartDescription As String, _
                                                  ByRef szzTitle As String, ByRef szzManufacturer As String, _
                                                  ByRef szzManufacturerAddress As String) As Integer
        Dim iRc As Integer
        Try
            ' PadRight only lengthens. Existing caller text stays at the start of the buffer, and
            ' a string already longer than 500 characters keeps its length.
            szzChartCode = szzChartCode.PadRight(500)
            szzChartDescription = szzChartDescription.PadRight(500)
            szzTitle = szzTitle.PadRight(500)
            szzManufacturer = szzManufacturer.PadRight(500)
            szzManufacturerAddress = szzManufacturerAddress.PadRight(500)

            ' The five padded strings are handed over together; each gets its own buffer of at
            ' least 500 characters.
            iRc = _nv2GetChartInformation(szzChartCode, szzChartDescription, szzTitle, szzManufacturer, szzManufacturerAddress)

            Return iRc
        Catch ex As Exception
            Throw ex
        End Try

    End Function

#End Region '2344


#Region "'nv2SetColoursToBA = 2320'"

    <DllImport("wgc2.dll", EntryPoint:="nv2320")> _
      Private Shared Function _nv2SetColoursToBA() As Integer
    End Function

    ''' <summary>
    ''' Takes no arguments and returns the native status unchanged.
    ''' </summary>
    Public Shared Function nv2SetColoursToBA() As Integer
        Dim iRc As Integer
        Try
            iRc = _nv2SetColoursToBA()
            Return iRc
        Catch ex As Exception
            Throw ex
        End Try
    End Function

#End Region ' 2320


#Region "'nv2IsValid = 2308'"

    <DllImport("wgc2.dll", EntryPoint:="nv2308")> _
        Private Shared Function _nv2IsValid() As Integer
    End Function

    ''' <summary>
    ''' Only a native result of exactly 1 maps to True; 0, negative values and any other number all
    ''' give False.
    ''' </summary>
    Public Shared Function nv2IsValid() As Boolean
        Dim iRc As Integer
        Try
            iRc = _nv2IsValid()
            ' Comparing against 1, rather than testing for non-zero, is what makes a result such
            ' as 2 read as invalid.
            If 1 = iRc Then
                Return True
            End If
            Return False
        Catch ex As Exception
            Throw ex
        End Try

    End Function

#End Region '2308


#Region "'nv2SetPlaniPath            = 2404'"

    <DllImport("wgc2.dll", EntryPoint:="nv2404")> _
       Private Shared Function _nv2SetPlaniPath(ByVal szzPlaniPath As String) As Integer
    End Function

    ''' <summary>
    ''' The path string is marshalled as ANSI and forwarded without checks for Nothing or emptiness.
    ''' </summary>
    Public Shared Function nv2SetPlaniPath(ByVal szzPlaniPath As String) As Integer
        Dim iRc As Integer
        Try
            iRc = _nv2SetPlaniPath(szzPlaniPath)
            Return iRc
        Catch ex As Exception
            Throw ex
        End Try

    End Function

#End Region '2404

#Region "'nv2GetPaletteColors        = 2412'"

    ''' <summary>
    ''' The colour components are Short ByRef outputs, and the first argument selects whether to
    ''' start from the beginning.
    ''' </summary>
    <DllImport("wgc2.dll", EntryPoint:="nv2412")> _
        Private Shared Function _nv2GetPaletteColors(ByVal izzFirst As Short, ByRef izzPaletteCount As Short, ByRef izzRed As Short, ByRef izzGreen As Short, ByRef izzBlue As Short) As Integer
    End Function

    ''' <summary>
    ''' Collects the whole palette into vecColor by repeated native calls and returns the number of
    ''' colours read.
    ''' </summary>
    Public Shared Function nv2GetPaletteColors(ByRef vecColor() As colorTag) As Integer
        Dim iRc As Integer, iCount As Integer, iPaletteCount As Short
        Dim iRed As Short, iGreen As Short, iBlue As Short

        Try

            ' Any array the caller passed in is discarded, so vecColor is always rebuilt from
            ' scratch.
            ReDim vecColor(0)
            iCount = 0

            ' The first call passes 1 to start the enumeration, and the loop's later calls pass 0
            ' to continue it. Swapping these would restart the walk or continue a stale one.
            iRc = _nv2GetPaletteColors(1, iPaletteCount, iRed, iGreen, iBlue)
            ReDim vecColor(0)

            ' The loop runs while the native call reports 1. For example, three successful calls
            ' followed by another result yield indices 0 to 2 and a count of 3.
            Do While (1 = iRc)
                ' resize the list and fill it with some info
                ReDim Preserve vecColor(iCount)
                ' ReDim Preserve grows the array by one slot per colour, so n colours cost n
                ' reallocations. On the first pass index 0 already exists and is simply refilled.
                vecColor(iCount).m_usRed = iRed
                vecColor(iCount).m_usGreen = iGreen
                vecColor(iCount).m_usBlue = iBlue
                iCount += 1

                ' The colour outputs are reused between calls, so only values from calls that
                ' returned 1 are stored.
                iRc = _nv2GetPaletteColors(0, iPaletteCount, iRed, iGreen, iBlue)
            Loop

            ' If the very first call does not return 1, the function returns 0 while vecColor
            ' still holds one element with all components 0. Callers should loop on the count, not
            ' on vecColor.Length.
            Return iCount
        Catch ex As Exception
            Throw ex
        End Try

    End Function

    ''' <summary>
    ''' The fields are Integer, while the native call delivers Short, so each value is widened on
    ''' assignment.
    ''' </summary>
    Public Structure colorTag
        Public m_usRed As Integer
        Public m_usGreen As Integer
        Public m_usBlue As Integer
    End Structure

#End Region '2412

#Region "'nv2SetPaletteColor        = 2413'"

    <DllImport("wgc2.dll", EntryPoint:="nv2413")> _
      Private Shared Function _nv2SetPaletteColor(ByVal izzIndex As Short, ByVal izzRed As Short, ByVal izzGreen As Short, ByVal izzBlue As Short) As Integer
    End Function

    ''' <summary>
    ''' Index and components are Short and forwarded without range checks; this is the single-entry
    ''' counterpart to the enumeration in nv2GetPaletteColors.
    ''' </summary>
    Public Shared Function nv2SetPaletteColor(ByVal izzIndex As Short, ByVal izzRed As Short, ByVal izzGreen As Short, ByVal izzBlue As Short) As Integer
        Dim iRc As Integer
        Try
            iRc = _nv2SetPaletteColor(izzIndex, izzRed, izzGreen, izzBlue)
            Return iRc
        Catch ex As Exception
            Throw ex
        End Try

    End Function

#End Region '2413


#Region "'nv2SetLayerOnOrOff         = 2315'"

    <DllImport("wgc2.dll", EntryPoint:="nv2315")> _
       Private Shared Function _nv2SetLayerOnOrOff(ByVal izzLayerCode As Short, ByVal bzzLayerOn As Short) As Integer
    End Function

    ''' <summary>
    ''' Layer codes are taken as Short, while most LAYER fields are Integer. Passing one relies on
    ''' implicit narrowing, and every defined code (at most 182) fits.
    ''' </summary>
    Public Shared Function nv2SetLayerOnOrOff(ByVal izzLayerCode As Short, ByVal bzzLayerOn As Short) As Integer
        Dim iRc As Integer
        Try
            iRc = _nv2SetLayerOnOrOff(izzLayerCode, bzzLayerOn)
            Return iRc
        Catch ex As Exception
            Throw ex
        End Try
    End Function

#End Region '2315


#Region "'nv2TurnAllLayersOnOff      = 2370'"

    <DllImport("wgc2.dll", EntryPoint:="nv2370")> _
       Private Shared Function _nv2TurnAllLayersOnOff(ByVal izzLayerOn As Short) As Integer
    End Function

    ''' <summary>
    ''' The on/off flag is a Short, and the wrapper does not interpret it.
    ''' </summary>
    Public Shared Function nv2TurnAllLayersOnOff(ByVal izzLayerOn As Short) As Integer
        Dim iRc As Integer
        Try
            iRc = _nv2TurnAllLayersOnOff(izzLayerOn)
            Return iRc
        Catch ex As Exception
            Throw ex
        End Try
    End Function

#End Region '2370


#Region "'nv2SetChartBoundaryDisplayMode = 2321'"

    <DllImport("wgc2.dll", EntryPoint:="nv2321")> _
       Private Shared Function _nv2SetChartBoundaryDisplayMode(ByVal izzChartBoundaryDisplayMode As Short) As Integer
    End Function

    ''' <summary>
    ''' The mode value is forwarded as a Short without validation.
    ''' </summary>
    Public Shared Function nv2SetChartBoundaryDisplayMode(ByVal izzChartBoundaryDisplayMode As Short) As Integer
        Dim iRc As Integer
        Try
            iRc = _nv2SetChartBoundaryDisplayMode(izzChartBoundaryDisplayMode)
            Return iRc
        Catch ex As Exception
            Throw ex
        End Try
    End Function

#End Region '2321


#Region "'nv2SetLightSectorDisplayMode   = 2336'"

    <DllImport("wgc2.dll", EntryPoint:="nv2336")> _
       Private Shared Function _nv2SetLightSectorDisplayMode(ByVal izzLightSectorDisplayMode As Short) As Integer
    End Function

    ''' <summary>
    ''' The mode value is forwarded as a Short without validation.
    ''' </summary>
    Public Shared Function nv2SetLightSectorDisplayMode(ByVal izzLightSectorDisplayMode As Short) As Integer
        Dim iRc As Integer
        Try
            iRc = _nv2SetLightSectorDisplayMode(izzLightSectorDisplayMode)
            Return iRc
        Catch ex As Exception
            Throw ex
        End Try
    End Function

#End Region '2336


#Region "'nv2SetDepthAreaFillMode        = 2317'"

    <DllImport("wgc2.dll", EntryPoint:="nv2317")> _
     Private Shared Function _nv2SetDepthAreaFillMode(ByVal izzDepthAreaFillMode As Short) As Integer
    End Function

    ''' <summary>
    ''' The mode value is forwarded as a Short without validation.
    ''' </summary>
    Public Shared Function nv2SetDepthAreaFillMode(ByVal izzDepthAreaFillMode As Short) As Integer
        Dim iRc As Integer
        Try
            iRc = _nv2SetDepthAreaFillMode(izzDepthAreaFillMode)
            Return iRc
        Catch ex As Exception
            Throw ex
        End Try
    End Function

#End Region '2317


#Region "'nv2SetSafetyContourValue       = 2312'"

    <DllImport("wgc2.dll", EntryPoint:="nv2312")> _
       Private Shared Function _nv2SetSafetyContourValue(ByVal dzzSafetyContourValueInMeters As Double) As Integer
    End Function

    ''' <summary>
    ''' Takes a Double, so fractional values pass through unchanged.
    ''' </summary>
    Public Shared Function nv2SetSafetyContourValue(ByVal dzzSafetyContourValueInMeters As Double) As Integer
        Dim iRc As Integer
        Try
            iRc = _nv2SetSafetyContourValue(dzzSafetyContourValueInMeters)
            Return iRc
        Catch ex As Exception
            Throw ex
        End Try

    End Function

#End Region '2312


#Region "'nv2SetNoOfDepthTints           = 2337'"

    <DllImport("wgc2.dll", EntryPoint:="nv2337")> _
      Private Shared Function _nv2SetNoOfDepthTints(ByVal izzNumberOfDepthTints As Short) As Integer
    End Function

    ''' <summary>
    ''' The count is a Short forwarded unchecked; zero or negative values are not rejected here.
    ''' </summary>
    Public Shared Function nv2SetNoOfDepthTints(ByVal izzNumberOfDepthTints As Short) As Integer
        Dim iRc As Integer
        Try
            iRc = _nv2SetNoOfDepthTints(izzNumberOfDepthTints)
            Return iRc
        Catch ex As Exception
            Throw ex
        End Try
    End Function

#End Region '2337


#Region "'nv2GetWingeocoreVersion    = 2130'"

    <DllImport("wgc2.dll", EntryPoint:="nv2130")> _
       Private Shared Function _nv2GetWingeocoreVersion() As Integer
    End Function

    ''' <summary>
    ''' The version comes back as the function's return value, not through a ByRef; its encoding is
    ''' left to the caller.
    ''' </summary>
    Public Shared Function nv2GetWingeocoreVersion() As Integer
        Dim iRc As Integer
        Try
            iRc = _nv2GetWingeocoreVersion()
            Return iRc
        Catch ex As Exception
            Throw ex
        End Try

    End Function

#End Region '2130

#Region "'nv2GetWingeocoreSymbolDLLVersionNumber = 2131 '"

    <DllImport("wgc2.dll", EntryPoint:="nv2131")> _
       Private Shared Function _nv2GetWingeocoreSymbolDLLVersionNumber() As Integer
    End Function
    ''' <summary>
    ''' Like the previous version call, the result is the return value itself and is passed through
    ''' undecoded.
    ''' </summary>
    Public Shared Function nv2GetWingeocoreSymbolDLLVersionNumber() As Integer
        Dim iRc As Integer
        Try
            iRc = _nv2GetWingeocoreSymbolDLLVersionNumber()
            Return iRc
        Catch ex As Exception
            Throw ex
        End Try

    End Function

#End Region ' 2131


#Region "'nv2GetStationNode           = 2365'"

    <DllImport("wgc2.dll", EntryPoint:="nv2365")> _
      Private Shared Function _nv2GetStationNode(ByVal lzzPortCode As Short, ByVal lzzSiteQualifier As Short, ByRef szzStationName As String, ByRef lzzCoordX As Integer, ByRef lzzCoordY As Integer) As Integer
    End Function

    ''' <summary>
    ''' The station name is reset and given a 500-character buffer, so any caller-supplied value is
    ''' discarded. The coordinates come back through the ByRef Integers.
    ''' </summary>
    Public Shared Function nv2GetStationNode(ByVal lzzPortCode As Short, ByVal lzzSiteQualifier As Short, ByRef szzStationName As String, ByRef lzzCoordX As Integer, ByRef lzzCoordY As Integer) As Integer
        Dim iRc As Integer
        Try
            szzStationName = ""
            szzStationName = szzStationName.PadRight(500)
            iRc = _nv2GetStationNode(lzzPortCode, lzzSiteQualifier, szzStationName, lzzCoordX, lzzCoordY)
            Return iRc
        Catch ex As Exception
            Throw ex
        End Try

    End Function

#End Region '2365


#Region "'nv2GetStationFromGivenXAnd = 2364'"

    <DllImport("wgc2.dll", EntryPoint:="nv2364")> _
      Private Shared Function _nv2GetStationFromGivenXAndY(ByVal lzzPixelPositionX As Integer, ByVal lzzPixelPositionY As Integer, ByVal lzzSiteQualifierToFind As Short, ByRef lzzPortCode As Short, ByRef szzStationName As String, ByRef lzzStationCoordXMM As Integer, ByRef lzzStationCoordYMM As Integer) As Integer
    End Function

    ''' <summary>
    ''' Takes a pixel position and a site qualifier, then returns the port code, name and
    ''' coordinates through ByRef arguments. The name buffer is reset and padded to 500 as in
    ''' nv2GetStationNode.
    ''' </summary>
    Public Shared Function nv2GetStationFromGivenXAndY(ByVal lzzPixelPositionX As Integer, ByVal lzzPixelPositionY As Integer, ByVal lzzSiteQualifierToFind As Short, ByRef lzzPortCode As Short, ByRef szzStationName As String, ByRef lzzStationCoordXMM As Integer, ByRef lzzStationCoordYMM As Integer) As Integer
        Dim iRc As Integer
        Try
            szzStationName = ""
            szzStationName = szzStationName.PadRight(500)
            iRc = _nv2GetStationFromGivenXAndY(lzzPixelPositionX, lzzPixelPositionY, lzzSiteQualifierToFind, lzzPortCode, szzStationName, lzzStationCoordXMM, lzzStationCoordYMM)
            Return iRc
        Catch ex As Exception
            Throw ex
        End Try
    End Function

#End Region '2364


#Region "'nv2GetTidalAndSunMoonInformationFromGivenStation = 2338'"

    <DllImport("wgc2.dll", EntryPoint:="nv2338")> _
      Private Shared Function _nv2GetTidalAndSunMoonInformationFromGivenStation(ByVal lzzPointX _
 As Integer, ByVal lzzPointY As Integer, ByVal lzzPeriodInHours As Integer, ByVal lzzStep As _
 UShort, ByRef szzDate As String, ByRef szzTime As String, ByRef lzzPortCode As Short) As Integer

    End Function

    ''' <summary>
    ''' szzDate and szzTime are passed to the native call exactly as the caller supplied them, with
    ''' no reset or padding. The port code comes back through the ByRef Short.
    ''' </summary>
    Public Shared Function nv2GetTidalAndSunMoonInformationFromGivenStation(ByVal lzzPointX As Integer, ByVal lzzPointY As Integer, ByVal lzzPeriodInHours As Integer, ByVal lzzStep As UShort, ByRef szzDate As String, ByRef szzTime As String, ByRef lzzPortCode As Short) As Integer
        Dim iRc As Integer
        Try
            iRc = _nv2GetTidalAndSunMoonInformationFromGivenStation(lzzPointX, lzzPointY, lzzPeriodInHours, lzzStep, szzDate, szzTime, lzzPortCode)
            Return iRc
        Catch ex As Exception
            Throw ex
        End Try
    End Function

#End Region '2338


#Region "'nv2GetTideInformation               = 2360'"

    <DllImport("wgc2.dll", EntryPoint:="nv2360")> _
     Private Shared Function _nv2GetTideInformation(ByVal lzzGetFirst As Integer, ByRef szzTideType As String, ByRef szzTideTime As String, ByRef dzzTideIntensity As Double) As Integer

    End Function

    ''' <summary>
    ''' The strings are padded to 50 characters without being reset, so they must be non-Nothing.
    ''' Existing text stays at the front of the buffer.
    ''' </summary>
    Public Shared Function nv2GetTideInformation(ByVal lzzGetFirst As Integer, ByRef szzTideType As String, ByRef szzTideTime As String, ByRef dzzTideIntensity As Double) As Integer
        Dim iRc As Integer
        Try
            szzTideType = szzTideType.PadRight(50)
            szzTideTime = szzTideTime.PadRight(50)

            iRc = _nv2GetTideInformation(lzzGetFirst, szzTideType, szzTideTime, dzzTideIntensity)
            Return iRc
        Catch ex As Exception
            Throw ex
        End Try
    End Function

#End Region '2360


#Region "'nv2GetTideFirstHighsAndLows         = 2361'"

    <DllImport("wgc2.dll", EntryPoint:="nv2361")> _
      Private Shared Function _nv2GetTideFirstHighsAndLows(ByVal lzzGetHigh As Integer, ByVal lzzGetFirst As Integer, ByRef szzTideType As String, ByRef szzTideTime As String, ByRef dzzTideIntensity As Double) As Integer
    End Function

    ''' <summary>
    ''' Both strings are reset and padded to only 10 characters, a much smaller buffer than
    ''' nv2GetTideInformation uses for the same kind of values.
    ''' </summary>
    Public Shared Function nv2GetTideFirstHighsAndLows(ByVal lzzGetHigh As Integer, ByVal lzzGetFirst As Integer, ByRef szzTideType As String, ByRef szzTideTime As String, ByRef dzzTideIntensity As Double) As Integer
        Dim iRc As Integer
        Try
            ' The reset makes Nothing acceptable as input, because PadRight then runs on an empty
            ' string.
            szzTideType = ""
            szzTideType = szzTideType.PadRight(10)
            szzTideTime = ""
            szzTideTime = szzTideTime.PadRight(10)
            iRc = _nv2GetTideFirstHighsAndLows(lzzGetHigh, lzzGetFirst, szzTideType, szzTideTime, dzzTideIntensity)
            Return iRc
        Catch ex As Exception
            Throw ex
        End Try
    End Function

#End Region '2361


#Region "'nv2GetCurrentPrediction             = 2367'"

    <DllImport("wgc2.dll", EntryPoint:="nv2367")> _
       Private Shared Function _nv2GetCurrentPrediction(ByVal lzzPortCode As Short, ByRef szzDateAsString As String, ByRef szzTimeAsString As String, ByVal lzzPeriodInHours As Integer, ByVal lzzStep As UShort) As Integer
    End Function

    ''' <summary>
    ''' The date and time strings are forwarded unchanged by reference, and the period and step
    ''' values follow them in the argument list.
    ''' </summary>
    Public Shared Function nv2GetCurrentPrediction(ByVal lzzPortCode As Short, ByRef szzDateAsString As String, ByRef szzTimeAsString As String, ByVal lzzPeriodInHours As Integer, ByVal lzzStep As UShort) As Integer
        Dim iRc As Integer
        Try
            iRc = _nv2GetCurrentPrediction(lzzPortCode, szzDateAsString, szzTimeAsString, lzzPeriodInHours, lzzStep)
            Return iRc
        Catch ex As Exception
            Throw ex
        End Try
    End Function

#End Region '2367


#Region "'nv2GetNextCurrent           = 2368'"

    <DllImport("wgc2.dll", EntryPoint:="nv2368")> _
     Private Shared Function _nv2GetNextCurrent(ByVal lzzGetFirst As Short, ByRef szzCurrentsType As String, ByRef szzCurrentsTime As String, ByRef dzzCurrentsAngle As Double, ByRef szzCurrentsSlack As String, ByRef dzzCurrentsIntensity As Double) As Integer
    End Function

    ''' <summary>
    ''' All three string outputs are padded to 50 characters without reset, so each must be
    ''' non-Nothing. The angle and intensity return through ByRef Doubles.
    ''' </summary>
    Public Shared Function nv2GetNextCurrent(ByVal lzzGetFirst As Short, ByRef szzCurrentsType As String, ByRef szzCurrentsTime As String, ByRef dzzCurrentsAngle As Double, ByRef szzCurrentsSlack As String, ByRef dzzCurrentsIntensity As Double) As Integer
        Dim iRc As Integer
        Try
            szzCurrentsType = szzCurrentsType.PadRight(50)
            szzCurrentsTime = szzCurrentsTime.PadRight(50)
            szzCurrentsSlack = szzCurrentsSlack.PadRight(50)
            iRc = _nv2GetNextCurrent(lzzGetFirst, szzCurrentsType, szzCurrentsTime, dzzCurrentsAngle, szzCurrentsSlack, dzzCurrentsIntensity)
            Return iRc
        Catch ex As Exception
            Throw ex
        End Try

    End Function

#End Region '2368


#Region "'nv2GetNearestPort           = 2143'"

    <DllImport("wgc2.dll", EntryPoint:="nv2143")> _
      Private Shared Function _nv2GetNearestPort(ByVal lzzPointX As Integer, ByVal lzzPointY As Integer, ByVal izzDisplayOnlyVisiblePorts As Short) As Integer
    End Function

    ''' <summary>
    ''' Takes a pixel position and a Short flag, and returns the native result unchanged.
    ''' </summary>
    Public Shared Function nv2GetNearestPort(ByVal lzzPointX As Integer, ByVal lzzPointY As Integer, ByVal izzDisplayOnlyVisiblePorts As Short) As Integer
        Dim iRc As Integer
        Try
            iRc = _nv2GetNearestPort(lzzPointX, lzzPointY, izzDisplayOnlyVisiblePorts)
            Return iRc
        Catch ex As Exception
            Throw ex
        End Try

    End Function

#End Region '2143


#Region "'nv2GetNextNearestPort       = 2144'"

    <DllImport("wgc2.dll", EntryPoint:="nv2144")> _
    Private Shared Function _nv2GetNextNearestPort(ByVal lzzFirst As Short, ByRef lzzPortCode As Short, ByRef szzPortName As String, ByRef lzzPointX As Integer, ByRef lzzPointY As Integer, ByRef dzzRange As Double) As Integer
    End Function

    ''' <summary>
    ''' The port name is padded to 500 characters without reset, so it must be non-Nothing. The
    ''' first flag follows the same start-or-continue pattern as the palette enumeration.
    ''' </summary>
    Public Shared Function nv2GetNextNearestPort(ByVal lzzFirst As Short, ByRef lzzPortCode As Short, ByRef szzPortName As String, ByRef lzzPointX As Integer, ByRef lzzPointY As Integer, ByRef dzzRange As Double) As Integer
        Dim iRc As Integer
        Try
            szzPortName = szzPortName.PadRight(500)
            iRc = _nv2GetNextNearestPort(lzzFirst, lzzPortCode, szzPortName, lzzPointX, lzzPointY, dzzRange)
            Return iRc
        Catch ex As Exception
            Throw ex
        End Try

    End Function

#End Region '2144

#Region "'nv2GetAllServices = 2356 '"

    <DllImport("wgc2.dll", EntryPoint:="nv2356")> _
       Private Shared Function _nv2GetAllServices() As Integer
    End Function

    ''' <summary>
    ''' Takes no arguments; its result is returned raw, and nv2GetNextService reads entries one at a
    ''' time.
    ''' </summary>
    Public Shared Function nv2GetAllServices() As Integer
        Dim iRc As Integer
        Try
            iRc = _nv2GetAllServices()
            Return iRc
        Catch ex As Exception
            Throw ex
        End Try

    End Function

#End Region '2356

#Region "'nv2GetNextService       = 2357'"

    <DllImport("wgc2.dll", EntryPoint:="nv2357")> _
      Private Shared Function _nv2GetNextService(ByVal izzFirst As Short, ByRef lzzServiceCode As Integer, ByRef lzzServiceType As Integer, ByRef szzServiceName As String) As Integer

    End Function

    ''' <summary>
    ''' The service name is reset and padded to 500 characters. Code and type come back through the
    ''' ByRef Integers, and izzFirst chooses between starting and continuing the walk.
    ''' </summary>
    Public Shared Function nv2GetNextService(ByVal izzFirst As Short, ByRef lzzServiceCode As Integer, ByRef lzzServiceType As Integer, ByRef szzServiceName As String) As Integer
        Dim iRc As Integer
        Try
            szzServiceName = ""
            szzServiceName = szzServiceName.PadRight(500)
            iRc = _nv2GetNextService(izzFirst, lzzServiceCode, lzzServiceType, szzServiceName)
            Return iRc
        Catch ex As Exception
            Throw ex
        End Try
    End Function


#End Region '2357

#End Region ' Wrapper Class Members

End Class
End Namespace
