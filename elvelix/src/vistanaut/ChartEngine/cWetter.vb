' Loads gridded weather or current (flow) values from the route database for a map region and one
' time step, draws them on render layer 1000 and interpolates values at any position. Switching
' Aktiv on opens the connection and reads the time list and the grid steps. Setting TimeID then
' calls Load, which widens the region, fills aoGRIB_Points through LoadDB_Points and thins the
' drawn points with SetAufloesung, and each map change repeats that load for the current time. The
' FlowFile setter chooses the tables and views that every query reads and rebuilds the shared
' drawing point, so it must run before any load. Interpolation finds the four grid points around a
' position and weights them by inverse distance, either on the shown grid or on per-time light
' grids that LoadRoutenOptDaten fills for route optimisation.
Imports elvelix.vistanaut.VistaCore
Imports elvelix.vistanaut.VistaCore.Databases
Imports TeamKernel
Imports Microsoft.DirectX

Namespace vistanaut.ChartEngine
''' <summary>
''' Owns the grid, mask and drawing point it creates and releases them in Dispose, which also
''' detaches its handlers from the engine.
''' </summary>
Public Class cWetter
    '----------------------------------------------------------------------------------------------
    Private blnDisposed As Boolean = False

    ''' <summary>
    ''' Time steps as text from the time table, in read order; Nothing when the table is empty or
    ''' unreadable. TimeID indexes into it.
    ''' </summary>
    Private astrTime() As String

    ''' <summary>
    ''' Grid steps from the DX and DY views; Load and LoadRoutenOptDaten widen a requested region by
    ''' 1.5 of each. They are 0 when the view has no usable row, which leaves the region unwidened.
    ''' </summary>
    Private sngDX, sngDY As Single
    ''' <summary>
    ''' Index into astrTime of the time whose grid is loaded; -1 means none chosen, and
    ''' On_MapChanged then does nothing.
    ''' </summary>
    Private intTimeID As Integer = -1

    ''' <summary>
    ''' Set only through Aktiv; gates drawing, thinning and reloads on map change.
    ''' </summary>
    Private blnAktiv As Boolean = False
    ''' <summary>
    ''' Whether the last read of the time list found any time; exposed as Exist.
    ''' </summary>
    Private blnExist As Boolean = False

    ''' <summary>
    ''' Shown grid indexed by the database x and y indices minus their minimum in the load, so gaps
    ''' in the data stay Nothing and every loop over it must test for Nothing.
    ''' </summary>
    Private aoGRIB_Points(,) As cGRIB_Point
    ''' <summary>
    ''' Union of the existence flags of all points from the last LoadDB_Points call; SetShowOptions
    ''' shows a layer only where this mask says some point has its data.
    ''' </summary>
    Private oGRIB_Point_mask As cGRIB_Point
    ''' <summary>
    ''' One drawing object reused for every point: Render copies each active point into it and draws
    ''' it.
    ''' </summary>
    Private oGRIB_Point_map As cGRIB_Point_map

    Private oEngine As cEngine

    Private oPosOL, oPosUR As cGeoPos
    '----------------------------------------------------------------------------------------------
    Private Const csngRectW As Single = 250.0F
    Private Const csngRectH As Single = 220.0F
    Private blnFlowFile As Boolean
    '----------------------------------------------------------------------------------------------
    Public Event ShowWetterInfo()
    Public Event HideWettertInfo()
    '----------------------------------------------------------------------------------------------
    Private Const cstrGRIB_Zeit As String = "GRIB_Zeit"
    Private Const cstrV_GRIB_DatenImBereich As String = "V_GRIB_DatenImBereich"
    Private Const cstrV_GRIB_DX As String = "V_GRIB_DX"
    Private Const cstrV_GRIB_DY As String = "V_GRIB_DY"
    Private Const cstrV_GRIB_DatenNachbarn As String = "V_GRIB_DatenNachbarn"
    ''' <summary>
    ''' Names of the time table and the views every query reads. The FlowFile setter fills them with
    ''' the constants above for weather data or with the _S names for flow data, so no query works
    ''' before that setter has run.
    ''' </summary>
    Private strGRIB_Zeit, strV_GRIB_DatenImBereich, strV_GRIB_DX, strV_GRIB_DY, _
        strV_GRIB_DatenNachbarn As String
    '----------------------------------------------------------------------------------------------
    Public Sub New(ByVal oEngineInit As cEngine, Optional ByVal blnFlowFileInit As Boolean = False)
        oEngine = oEngineInit

        ' The class draws on each render pass and reloads on each reference tile change; Dispose
        ' removes both handlers.
        AddHandler oEngine.dxCore.dxRender, AddressOf On_Render
        AddHandler oEngine.Referenzkachel_Changed, AddressOf On_MapChanged

        oGRIB_Point_mask = New cGRIB_Point(oEngine, blnFlowFileInit)
        oGRIB_Point_map = New cGRIB_Point_map(oEngine, blnFlowFileInit)
        ' Starting from the opposite value makes the FlowFile assignment below count as a change.
        ' That setter always sets the table and view names and replaces the drawing point created
        ' above.
        blnFlowFile = Not blnFlowFileInit
        FlowFile = blnFlowFileInit

    End Sub
    '----------------------------------------------------------------------------------------------
    Public ReadOnly Property GRIB_PointMask() As cGRIB_Point
        Get
            Return oGRIB_Point_mask
        End Get
    End Property
    '----------------------------------------------------------------------------------------------
    Private blnShowWeather, blnShowWind, blnShowWindMax, blnShowWaveMax As Boolean
    ''' <summary>
    ''' Each Show setter reapplies the flags to the loaded grid only when the value really changes.
    ''' </summary>
    Public Property ShowWeather() As Boolean
        Get
            Return blnShowWeather
        End Get
        Set(ByVal value As Boolean)
            Dim blnSetOptions As Boolean = blnShowWeather <> value
            blnShowWeather = value
            If blnSetOptions Then SetShowOptions()
        End Set
    End Property
    Public Property ShowWind() As Boolean
        Get
            Return blnShowWind
        End Get
        Set(ByVal value As Boolean)
            Dim blnSetOptions As Boolean = blnShowWind <> value
            blnShowWind = value
            If blnSetOptions Then SetShowOptions()
        End Set
    End Property
    Public Property ShowWindMax() As Boolean
        Get
            Return blnShowWindMax
        End Get
        Set(ByVal value As Boolean)
            Dim blnSetOptions As Boolean = blnShowWindMax <> value
            blnShowWindMax = value
            If blnSetOptions Then SetShowOptions()
        End Set
    End Property
    'Wenn eine Flowdatei dargestellt werden soll, in FlowFile = True schreiben.
    'Wenn eine Wetterdatei dargestellt werden soll, in FlowFile = False schreiben.
    Public Property FlowFile() As Boolean
        Get
            Return blnFlowFile
        End Get
        Set(ByVal value As Boolean)
            Dim blnSetOptions As Boolean = blnFlowFile <> value
            blnFlowFile = value

            ' The drawing point is built for one mode, so it is replaced on every assignment, even
            ' an unchanged one.
            If Not oGRIB_Point_map Is Nothing Then
                oGRIB_Point_map.Dispose()
            End If

            oGRIB_Point_map = New cGRIB_Point_map(oEngine, blnFlowFile)
            If blnFlowFile Then
                strGRIB_Zeit = "GRIB_Zeit_S"
                strV_GRIB_DatenImBereich = "V_GRIB_DatenImBereich_S"
                strV_GRIB_DatenNachbarn = "V_GRIB_DatenNachbarn_S"
                strV_GRIB_DX = "V_GRIB_DX_S"
                strV_GRIB_DY = "V_GRIB_DY_S"
            Else
                strGRIB_Zeit = cstrGRIB_Zeit
                strV_GRIB_DatenImBereich = cstrV_GRIB_DatenImBereich
                strV_GRIB_DatenNachbarn = cstrV_GRIB_DatenNachbarn
                strV_GRIB_DX = cstrV_GRIB_DX
                strV_GRIB_DY = cstrV_GRIB_DY
            End If

            ' Points already in aoGRIB_Points were read from the previous mode's views; only their
            ' show flags change here.
            If blnSetOptions Then SetShowOptions()
        End Set
    End Property

    Public Property ShowWaveMax() As Boolean
        Get
            Return blnShowWaveMax
        End Get
        Set(ByVal value As Boolean)
            Dim blnSetOptions As Boolean = blnShowWaveMax <> value
            blnShowWaveMax = value
            If blnSetOptions Then SetShowOptions()
        End Set
    End Property
    '----------------------------------------------------------------------------------------------

    Private Sub SetShowOptions()
        ' Nothing to do before the first load; LoadDB_Points sets the flags of new points itself.
        If aoGRIB_Points Is Nothing Then Return
        For x As Integer = 0 To aoGRIB_Points.GetUpperBound(0)
            For y As Integer = 0 To aoGRIB_Points.GetUpperBound(1)
                If Not aoGRIB_Points(x, y) Is Nothing Then
                    ' A layer is shown only where it is switched on and the mask says at least one
                    ' loaded point has its data. In flow mode only ShowFlow is set, and it is
                    ' always requested here, so it follows the mask alone.
                    If blnFlowFile Then
                        aoGRIB_Points(x, y).ShowFlow = blnFlowFile And GRIB_PointMask.oFlow0.blnExist
                    Else
                        aoGRIB_Points(x, y).ShowWaveMax = blnShowWaveMax And GRIB_PointMask.oWaveMax.blnExist
                        aoGRIB_Points(x, y).ShowWeather = blnShowWeather And GRIB_PointMask.oWeather.blnExist
                        aoGRIB_Points(x, y).ShowWind = blnShowWind And GRIB_PointMask.oWind0.blnExist
                        aoGRIB_Points(x, y).ShowWindMax = blnShowWindMax And GRIB_PointMask.oWindMax.blnExist
                    End If
                End If
            Next
        Next
    End Sub
    'Erste Methode zur Berechnung der Nachbarn
    Public Shared Function GetGRIB_PointNachbarn(ByVal oGeoPos As cGeoPos, ByVal aoGRIB_Points(,) As cGRIB_Point) As cGRIB_Point()
        ' A cell needs two columns and two rows, so a grid with an upper bound of 0 in either
        ' dimension gives Nothing.
        If aoGRIB_Points Is Nothing Then Return Nothing
        If aoGRIB_Points.GetUpperBound(0) <= 0 Or aoGRIB_Points.GetUpperBound(1) <= 0 Then Return Nothing

        Dim i, j As Integer
        Dim intI, intJ As Integer

        Dim oGRIB_PntNachbarn(3) As cGRIB_Point
        Dim blnGefunden As Boolean = False

        ' Walks row 0 for the first pair of columns whose x values enclose the position, then
        ' walks that column for the enclosing y. Points are read without a test for Nothing, so
        ' row 0 and the found column must be filled, and x must rise with i and y with j, since
        ' only x1 <= x <= x2 is tested.
        For i = 1 To aoGRIB_Points.GetUpperBound(0)
            Dim sngX1, sngX2 As Single

            sngX1 = aoGRIB_Points(i - 1, 0).Position.x
            sngX2 = aoGRIB_Points(i, 0).Position.x

            If oGeoPos.x >= aoGRIB_Points(i - 1, 0).Position.x And _
                    oGeoPos.x <= aoGRIB_Points(i, 0).Position.x Then

                For j = 1 To aoGRIB_Points.GetUpperBound(1)
                    Dim sngY1, sngY2 As Single

                    sngY1 = aoGRIB_Points(i, j - 1).Position.y
                    sngY2 = aoGRIB_Points(i, j).Position.y

                    If oGeoPos.y >= aoGRIB_Points(i, j - 1).Position.y And _
                            oGeoPos.y <= aoGRIB_Points(i, j).Position.y Then
                        blnGefunden = True
                        Exit For
                    End If
                Next
                ' The first column pair that encloses x ends the search even when no y pair in it
                ' matched, and the result is then Nothing.
                Exit For
            End If
        Next

        If Not blnGefunden Then Return Nothing

        ' The result is the found corner and its lower neighbours in each direction. Example with
        ' upper bounds 3 and 3: a match at i = 2, j = 1 gives (2,1), (1,1), (2,0), (1,0); a match
        ' at i = 3 sets the offset to 0, so entries 1 and 3 repeat entries 0 and 2.
        intI = 1
        intJ = 1
        If i >= aoGRIB_Points.GetUpperBound(0) Then intI = 0
        If j >= aoGRIB_Points.GetUpperBound(1) Then intJ = 0

        oGRIB_PntNachbarn(0) = aoGRIB_Points(i, j)
        oGRIB_PntNachbarn(1) = aoGRIB_Points(i - intI, j)
        oGRIB_PntNachbarn(2) = aoGRIB_Points(i, j - intJ)
        oGRIB_PntNachbarn(3) = aoGRIB_Points(i - intI, j - intJ)

        Return oGRIB_PntNachbarn
    End Function

    'Zweite Methode zur Berechnung der Nachbarn unter Berücksichtigung von Punktebereichen größer 1
    'Die Punktebereiche bei dieser Methode sind meistens kleiner als 1; fehlt einer der vier Nachbarn,
    'wird Nothing zurückgegeben.
    Public Shared Function GetGRIB_PointNachbarn(ByVal oGeoPos As cGeoPos, ByVal aoGRIB_Points(,) As cGRIB_Point_Light) As cGRIB_Point_Light()
        If aoGRIB_Points Is Nothing Then Return Nothing
        If aoGRIB_Points.GetUpperBound(0) <= 0 Or aoGRIB_Points.GetUpperBound(1) <= 0 Then Return Nothing

        Dim x, y As Integer
        Dim i, j As Integer

        Dim oGRIB_PntNachbarn(3) As cGRIB_Point_Light
        Dim blnGefunden As Boolean = False

        ' Rows are scanned from j = 0. Within a row only pairs of adjacent non-empty points count,
        ' and x may rise or fall, since both orders of each pair are tested.
        For j = 0 To aoGRIB_Points.GetUpperBound(1)
            Dim blnPointExist As Boolean
            For i = 1 To aoGRIB_Points.GetUpperBound(0)

                If Not aoGRIB_Points(i - 1, j) Is Nothing _
                        And Not aoGRIB_Points(i, j) Is Nothing Then

                    blnPointExist = True

                    Dim sngX1, sngX2 As Single

                    sngX1 = aoGRIB_Points(i - 1, j).Position.x
                    sngX2 = aoGRIB_Points(i, j).Position.x

                    If oGeoPos.x >= sngX1 And oGeoPos.x <= sngX2 Or _
                            oGeoPos.x >= sngX2 And oGeoPos.x <= sngX1 Then

                        ' In the column found for x, the first adjacent non-empty pair whose y
                        ' values enclose the position in either order is taken.
                        For y = 1 To aoGRIB_Points.GetUpperBound(1)

                            If Not aoGRIB_Points(i, y - 1) Is Nothing And _
                                    Not aoGRIB_Points(i, y) Is Nothing Then

                                Dim sngY1, sngY2 As Single

                                sngY1 = aoGRIB_Points(i, y - 1).Position.y
                                sngY2 = aoGRIB_Points(i, y).Position.y

                                If oGeoPos.y >= sngY1 And oGeoPos.y <= sngY2 Or _
                                        oGeoPos.y >= sngY2 And oGeoPos.y <= sngY1 Then
                                    blnGefunden = True
                                    Exit For
                                End If
                            End If
                        Next
                        Exit For
                    End If
                End If
            Next

            ' Stops after the first row that has any two adjacent non-empty points, whether or not
            ' the position was bracketed there. Later rows are never searched.
            If blnPointExist Then Exit For

        Next

        If Not blnGefunden Then Return Nothing

        Dim intX, intY As Integer

        ' Same corner rule as the other overload: at the last column or row the offset is 0 and
        ' the cell collapses onto that index.
        intX = 1
        intY = 1
        If i >= aoGRIB_Points.GetUpperBound(0) Then intX = 0
        If y >= aoGRIB_Points.GetUpperBound(1) Then intY = 0

        oGRIB_PntNachbarn(0) = aoGRIB_Points(i, y)
        oGRIB_PntNachbarn(1) = aoGRIB_Points(i - intX, y)
        oGRIB_PntNachbarn(2) = aoGRIB_Points(i, y - intY)
        oGRIB_PntNachbarn(3) = aoGRIB_Points(i - intX, y - intY)
        ' Any empty corner makes the whole result Nothing, so interpolation always gets four
        ' points.
        For i = 0 To 3
            If oGRIB_PntNachbarn(i) Is Nothing Then Return Nothing
        Next
        Return oGRIB_PntNachbarn
    End Function

    ''' <summary>
    ''' Same search as the shared overload for light points, run on the shown grid, except that a
    ''' row where x is enclosed but y is not lets the search go on with the next row; it stops only
    ''' at a full match.
    ''' </summary>
    Public Function GetGRIB_PointNachbarn(ByVal oGeoPos As cGeoPos) As cGRIB_Point()

        If aoGRIB_Points Is Nothing Then Return Nothing
        If aoGRIB_Points.GetUpperBound(0) <= 0 Or aoGRIB_Points.GetUpperBound(1) <= 0 Then Return Nothing

        Dim x, y As Integer
        Dim i, j As Integer

        Dim oGRIB_PntNachbarn(3) As cGRIB_Point
        Dim blnGefunden As Boolean = False

        For j = 0 To aoGRIB_Points.GetUpperBound(1)
            Dim blnPointExist As Boolean
            For i = 1 To aoGRIB_Points.GetUpperBound(0)

                If Not aoGRIB_Points(i - 1, j) Is Nothing _
                        And Not aoGRIB_Points(i, j) Is Nothing Then

                    blnPointExist = True

                    Dim sngX1, sngX2 As Single

                    sngX1 = aoGRIB_Points(i - 1, j).Position.x
                    sngX2 = aoGRIB_Points(i, j).Position.x

                    If oGeoPos.x >= sngX1 And oGeoPos.x <= sngX2 Or _
                            oGeoPos.x >= sngX2 And oGeoPos.x <= sngX1 Then

                        For y = 1 To aoGRIB_Points.GetUpperBound(1)

                            If Not aoGRIB_Points(i, y - 1) Is Nothing And _
                                    Not aoGRIB_Points(i, y) Is Nothing Then

                                Dim sngY1, sngY2 As Single

                                sngY1 = aoGRIB_Points(i, y - 1).Position.y
                                sngY2 = aoGRIB_Points(i, y).Position.y

                                If oGeoPos.y >= sngY1 And oGeoPos.y <= sngY2 Or _
                                        oGeoPos.y >= sngY2 And oGeoPos.y <= sngY1 Then
                                    blnGefunden = True
                                    Exit For
                                End If
                            End If
                        Next
                        Exit For
                    End If
                End If
            Next

            If blnGefunden Then Exit For

        Next

        If Not blnGefunden Then Return Nothing

        Dim intX, intY As Integer

        intX = 1
        intY = 1
        If i >= aoGRIB_Points.GetUpperBound(0) Then intX = 0
        If y >= aoGRIB_Points.GetUpperBound(1) Then intY = 0

        oGRIB_PntNachbarn(0) = aoGRIB_Points(i, y)
        oGRIB_PntNachbarn(1) = aoGRIB_Points(i - intX, y)
        oGRIB_PntNachbarn(2) = aoGRIB_Points(i, y - intY)
        oGRIB_PntNachbarn(3) = aoGRIB_Points(i - intX, y - intY)

        For i = 0 To 3
            If oGRIB_PntNachbarn(i) Is Nothing Then Return Nothing
        Next

        Return oGRIB_PntNachbarn
    End Function

    ''' <summary>
    ''' Inverse-distance interpolation of the two vector components at oPos, returned as speed and
    ''' direction through the ByRef arguments; both keep their old values when a component is
    ''' missing at any point. Calc ignores the Boolean result.
    ''' </summary>
    Private Function CalcPoint(ByVal oPos As cGeoPos, ByVal aoGRIB_Pnt() As cGRIB_Point_Light, _
            ByRef sngSpeed As Single, ByRef sngDirection As Single) As Boolean
        Dim i As Integer
        Dim udtValue0, udtValue1 As cGRIB_Point.structGRIBValue

        Dim sngSum, sngDist As Single
        Dim sngSumDist As Single

        sngSum = 0
        sngSumDist = 0
        sngDist = 0

        For i = 0 To aoGRIB_Pnt.GetUpperBound(0)
            ' Sum of the inverse distances, the denominator of each weight below.
            sngSum += 1.0F / Math.Max(aoGRIB_Pnt(i).Position.Distanz_Sm(oPos), 0.000001F)
        Next

        ' Both components start at 0 and marked present; each point then adds its weighted value
        ' and ANDs in its own flag, so one missing point marks the component missing.
        CalcPointValue(udtValue0, 0.0F, True, True)
        CalcPointValue(udtValue1, 0.0F, True, True)

        For i = 0 To aoGRIB_Pnt.GetUpperBound(0)
            sngDist = aoGRIB_Pnt(i).Position.Distanz_Sm(oPos)
            ' Each point is weighted by its inverse distance divided by the sum of all four inverse
            ' distances, so the weights add up to 1 and a nearer point counts more. Example:
            ' distances 1, 1, 1 and 3 give weights 3/10, 3/10, 3/10 and 1/10. The floor of 0.000001
            ' sm keeps a distance of 0 on a grid point from dividing by zero.
            sngSumDist = 1.0F / Math.Max(sngDist, 0.000001F) / sngSum
            If blnFlowFile Then
                CalcPointValue(udtValue0, aoGRIB_Pnt(i).oFlow0.sngValue _
                    * sngSumDist, aoGRIB_Pnt(i).oFlow0.blnExist)
                CalcPointValue(udtValue1, aoGRIB_Pnt(i).oFlow1.sngValue _
                    * sngSumDist, aoGRIB_Pnt(i).oFlow1.blnExist)
            Else
                CalcPointValue(udtValue0, aoGRIB_Pnt(i).oWind0.sngValue _
                    * sngSumDist, aoGRIB_Pnt(i).oWind0.blnExist)
                CalcPointValue(udtValue1, aoGRIB_Pnt(i).oWind1.sngValue _
                    * sngSumDist, aoGRIB_Pnt(i).oWind1.blnExist)
            End If
        Next

        ' Speed is the length of the interpolated vector; components 3 and 4 give 5. For
        ' components 0 and 1, Atan2 gives 90 degrees, so flow yields 0 and wind yields 180: the
        ' two modes differ by 180 degrees.
        If udtValue0.blnExist And udtValue1.blnExist Then
            sngSpeed = CSng(Math.Sqrt(udtValue0.sngValue * udtValue0.sngValue + udtValue1.sngValue * udtValue1.sngValue))
            If blnFlowFile Then
                sngDirection = 90.0F - CSng(TeamTools.RadToGrad(Math.Atan2(udtValue1.sngValue, udtValue0.sngValue)))
            Else
                sngDirection = 270.0F - CSng(TeamTools.RadToGrad(Math.Atan2(udtValue1.sngValue, udtValue0.sngValue)))
            End If
            ' Adding 360 before Mod brings every result into 0 up to below 360. Example: wind with
            ' Atan2 at -135 degrees gives 405, then 765 Mod 360 = 45; flow with 135 degrees gives
            ' -45, then 315.
            sngDirection = (sngDirection + 360.0F) Mod 360.0F
        End If
    End Function

    ''' <summary>
    ''' Interpolates speed and direction for route optimisation from the time step at or after
    ''' datDataTime, without blending between steps. Example: steps at 00:00, 06:00 and 12:00 and a
    ''' time of 07:00 use the 12:00 grid; a time after the last step gives False.
    ''' </summary>
    Public Function Calc(ByVal udtData() As structRoutenOptDaten, ByVal oGeoPos As cGeoPos, ByVal datDataTime As Date, _
            ByRef sngSpeed As Single, ByRef sngDirection As Single) As Boolean
        Try
            Dim oPnt As New cGRIB_Point(oEngine, blnFlowFile)

            oPnt.Position = oGeoPos

            Dim oGRIB_PntNachbarn(3) As cGRIB_Point_Light
            Dim i As Integer

            For i = 0 To udtData.GetUpperBound(0)
                ' CDate parses each stored text; the first step not earlier than the requested
                ' time wins, which assumes ascending order.
                If CDate(udtData(i).strDatum) >= datDataTime Then Exit For
            Next

            ' The loop ran past the end, so every step is earlier than the requested time.
            If i > udtData.GetUpperBound(0) Then Return False

            oGRIB_PntNachbarn = GetGRIB_PointNachbarn(oGeoPos, udtData(i).aoGRIB_Points)
            ' No enclosing cell, or a corner is empty.
            If oGRIB_PntNachbarn Is Nothing Then Return False
            CalcPoint(oGeoPos, oGRIB_PntNachbarn, sngSpeed, sngDirection)
            Return True
        Catch ex As Exception
            AppError.Message(ex, True)
        End Try
    End Function

    ''' <summary>
    ''' Builds a new point at oGeoPos with every value of the current mode interpolated from the
    ''' shown grid; Nothing when the position lies in no complete cell. The point is not kept by
    ''' this class.
    ''' </summary>
    Public Function Calc(ByVal oGeoPos As cGeoPos) As cGRIB_Point
        Dim oPnt As New cGRIB_Point(oEngine, blnFlowFile)

        oPnt.Position = oGeoPos

        Dim aoGRIB_Pnt(3) As cGRIB_Point

        aoGRIB_Pnt = Me.GetGRIB_PointNachbarn(oGeoPos)

        If aoGRIB_Pnt Is Nothing Then Return Nothing
        CalcPoint(aoGRIB_Pnt, oPnt)
        Return oPnt
    End Function

    Private Sub GetPos(ByVal oGeoPos As cGeoPos, ByRef sngX As Single, ByRef sngY As Single)

    End Sub

    Private Function GetNextTime(ByVal datTime As Date) As String
        Dim i As Integer
        For i = 0 To astrTime.GetUpperBound(0) - 1
            If datTime > CDate(astrTime(i)) Then
                Return astrTime(i + 1)
            End If
        Next
        Return astrTime(i)
    End Function

    ''' <summary>
    ''' Same inverse-distance weighting as the overload for light points, over every value of the
    ''' current mode, written into oPnt.
    ''' </summary>
    Private Sub CalcPoint(ByVal aoGRIB_Pnt() As cGRIB_Point, ByRef oPnt As cGRIB_Point)
        Dim i As Integer

        Dim sngSum, sngDist As Single
        Dim sngSumDist As Single

        sngSumDist = 0
        sngDist = 0
        sngSum = 0

        For i = 0 To aoGRIB_Pnt.GetUpperBound(0)
            sngSum += 1.0F / Math.Max(aoGRIB_Pnt(i).Position.Distanz_Sm(oPnt.Position), 0.000001F)
        Next

        If blnFlowFile Then
            ' Each target value starts at 0 and marked present before the points are added in.
            CalcPointValue(oPnt.oFlow0, 0.0F, True, True)
            CalcPointValue(oPnt.oFlow1, 0.0F, True, True)
        Else
            CalcPointValue(oPnt.oWaveDirection, 0.0F, True, True)
            CalcPointValue(oPnt.oWavePeriod, 0.0F, True, True)
            CalcPointValue(oPnt.oWind0, 0.0F, True, True)
            CalcPointValue(oPnt.oWind1, 0.0F, True, True)
            CalcPointValue(oPnt.oTemperature, 0.0F, True, True)
            CalcPointValue(oPnt.oPressure, 0.0F, True, True)
            CalcPointValue(oPnt.oWindMax, 0.0F, True, True)
            CalcPointValue(oPnt.oWaveMax, 0.0F, True, True)
        End If

        For i = 0 To aoGRIB_Pnt.GetUpperBound(0)
            sngDist = aoGRIB_Pnt(i).Position.Distanz_Sm(oPnt.Position)
            ' Inverse distance over the sum of the inverse distances, so a nearer point counts
            ' more. The floor of 0.000001 sm keeps a grid point's own distance of 0 from dividing by
            ' zero and gives that point practically its own value.
            sngSumDist = 1.0F / Math.Max(sngDist, 0.000001F) / sngSum
            If blnFlowFile Then
                CalcPointValue(oPnt.oFlow0, aoGRIB_Pnt(i).oFlow0.sngValue _
                    * sngSumDist, aoGRIB_Pnt(i).oFlow0.blnExist)
                CalcPointValue(oPnt.oFlow1, aoGRIB_Pnt(i).oFlow1.sngValue _
                    * sngSumDist, aoGRIB_Pnt(i).oFlow1.blnExist)
            Else
                ' Wave direction and period are added only for points whose direction lies between
                ' 0 and 360; a point outside that range adds nothing to either, and the other
                ' weights are not rescaled.
                If aoGRIB_Pnt(i).oWaveDirection.sngValue >= 0 And aoGRIB_Pnt(i).oWaveDirection.sngValue <= 360 Then
                    CalcPointValue(oPnt.oWaveDirection, aoGRIB_Pnt(i).oWaveDirection.sngValue _
                        * sngSumDist, aoGRIB_Pnt(i).oWavePeriod.blnExist)
                    CalcPointValue(oPnt.oWavePeriod, aoGRIB_Pnt(i).oWavePeriod.sngValue _
                        * sngSumDist, aoGRIB_Pnt(i).oWavePeriod.blnExist)
                End If
                CalcPointValue(oPnt.oWind0, aoGRIB_Pnt(i).oWind0.sngValue _
                    * sngSumDist, aoGRIB_Pnt(i).oWind0.blnExist)
                CalcPointValue(oPnt.oWind1, aoGRIB_Pnt(i).oWind1.sngValue _
                    * sngSumDist, aoGRIB_Pnt(i).oWind1.blnExist)
                CalcPointValue(oPnt.oTemperature, aoGRIB_Pnt(i).oTemperature.sngValue _
                    * sngSumDist, aoGRIB_Pnt(i).oTemperature.blnExist)
                CalcPointValue(oPnt.oPressure, aoGRIB_Pnt(i).oPressure.sngValue _
                    * sngSumDist, aoGRIB_Pnt(i).oPressure.blnExist)
                CalcPointValue(oPnt.oWindMax, aoGRIB_Pnt(i).oWindMax.sngValue _
                    * sngSumDist, aoGRIB_Pnt(i).oWindMax.blnExist)
                CalcPointValue(oPnt.oWaveMax, aoGRIB_Pnt(i).oWaveMax.sngValue _
                    * sngSumDist, aoGRIB_Pnt(i).oWaveMax.blnExist)
            End If
        Next

        ' The interpolated components become speed and direction on oPnt; the last argument is
        ' False for flow and True for wind.
        If blnFlowFile Then
            oPnt.ConvertVU2SpeedDirection(oPnt.oFlow0, oPnt.oFlow1, oPnt.oFlowSpeed, oPnt.oFlowDirection, False)
        Else
            oPnt.ConvertVU2SpeedDirection(oPnt.oWind0, oPnt.oWind1, oPnt.oWindSpeed, oPnt.oWindDirection, True)
        End If

    End Sub

    ''' <summary>
    ''' With blnInit the value and flag are overwritten; otherwise the value is added and the flag
    ''' ANDed, so a value is present only if every contribution was.
    ''' </summary>
    Private Sub CalcPointValue(ByRef oValue As cGRIB_Point.structGRIBValue, ByVal sngVal As Single, _
        ByVal blnExist As Boolean, Optional ByVal blnInit As Boolean = False)
        If blnInit Then
            oValue.sngValue = sngVal
            oValue.blnExist = blnExist
        Else
            oValue.sngValue += sngVal
            oValue.blnExist = oValue.blnExist And blnExist
        End If
    End Sub


    ''' <summary>
    ''' Thins the shown grid so active points are about 40 pixels apart: it measures the spacing in
    ''' pixels once per axis and keeps every n-th column and row.
    ''' </summary>
    Public Sub SetAufloesung()
        Dim i, x, y As Integer
        Dim sngAufWO, sngAufNS, sngProPixel As Single
        Try
            If Not blnAktiv Then Exit Sub
            If aoGRIB_Points Is Nothing Then Exit Sub

            ' Geo units per pixel from the engine; dividing a geo spacing by it gives pixels. The
            ' same factor is used for both axes.
            sngProPixel = oEngine.GeoProPixel_WO

            ' 40 is kept when no adjacent pair can be measured, which gives n = 1 below.
            sngAufWO = 40
            sngAufNS = 40

            For i = 0 To aoGRIB_Points.GetUpperBound(0) - 1
                ' A missing point throws, the empty catch ignores it and the next pair is tried;
                ' the first pair that works ends the loop.
                Try
                    sngAufWO = CSng(Math.Abs(aoGRIB_Points(i, 0).Position.x - aoGRIB_Points(i + 1, 0).Position.x)) / sngProPixel
                    Exit For
                Catch ex As Exception
                End Try
            Next

            For i = 0 To aoGRIB_Points.GetUpperBound(1) - 1
                Try
                    sngAufNS = CSng(Math.Abs(aoGRIB_Points(0, i).Position.y - aoGRIB_Points(0, i + 1).Position.y)) / sngProPixel
                    Exit For
                Catch ex As Exception
                End Try
            Next

            'sngAufWO muß 40 sein (max. 40 km ist gewollt)
            x = Math.Max(CInt(40.0F / sngAufWO), 1)
            ' n is 40 pixels divided by the spacing, rounded by CInt (halves to even) and at least
            ' 1. Example: 10 pixels gives 4, 16 gives 2 since 2.5 rounds down, 60 gives 1. A
            ' spacing of 0 overflows CInt and the outer catch leaves the flags as they were.
            y = Math.Max(CInt(40.0F / sngAufNS), 1)

            For i = 0 To aoGRIB_Points.GetUpperBound(0)
                For j As Integer = 0 To aoGRIB_Points.GetUpperBound(1)
                    If Not aoGRIB_Points(i, j) Is Nothing Then
                        ' Only points whose column index is a multiple of x and row index a
                        ' multiple of y are drawn; indices count from the grid's minimum, not from
                        ' the map edge.
                        aoGRIB_Points(i, j).Aktiv = i Mod x = 0 And j Mod y = 0
                    End If
                Next
            Next
        Catch ex As Exception
        End Try
    End Sub
    '----------------------------------------------------------------------------------------------
    Private Sub On_MapChanged(ByVal sender As Object)
        ' Reloads the current time for the engine's current region, so the grid follows the map.
        If Not blnAktiv Or intTimeID < 0 Then Exit Sub

        ' Needs a valid TimeID. After Aktiv is switched on, intTimeID is -1 until the TimeID
        ' setter runs, and until then a moved map loads nothing.
        Load(oEngine.MapRegionGeoOL, oEngine.MapRegionGeoUR, astrTime(intTimeID))
    End Sub
    Private Sub On_Render(ByVal sender As Object, ByVal intEbene As Integer)
        ' Weather is drawn only in render layer 1000; other layers are ignored.
        If intEbene <> 1000 Then Exit Sub
        Render()
    End Sub
    Private Sub Render()
        ' Uses the public Aktiv, so nothing is drawn while inactive.
        If Not Aktiv Then Exit Sub
        ' Any exception ends this frame's drawing silently; the next render pass tries again.
        Try


            If aoGRIB_Points Is Nothing Then Exit Sub

            For i As Integer = 0 To aoGRIB_Points.GetUpperBound(0)
                For j As Integer = 0 To aoGRIB_Points.GetUpperBound(1)
                    If Not aoGRIB_Points(i, j) Is Nothing Then
                        ' Only points thinned in by SetAufloesung are drawn, each through the
                        ' shared drawing point.
                        If aoGRIB_Points(i, j).Aktiv Then
                            aoGRIB_Points(i, j).CopyTo(oGRIB_Point_map)
                            oGRIB_Point_map.Render()
                        End If
                    End If
                Next
            Next
        Catch ex As Exception

        End Try
    End Sub
    '----------------------------------------------------------------------------------------------
    Private Sub DisposePoints()
        ' Disposes every point and drops the grid; every reload and deactivation goes through
        ' here.
        If Not aoGRIB_Points Is Nothing Then
            For i As Integer = 0 To aoGRIB_Points.GetUpperBound(0)
                For j As Integer = 0 To aoGRIB_Points.GetUpperBound(1)
                    If Not aoGRIB_Points(i, j) Is Nothing Then
                        aoGRIB_Points(i, j).Dispose()
                    End If
                Next
            Next
        End If
        aoGRIB_Points = Nothing
    End Sub
    '----------------------------------------------------------------------------------------------
    Public Sub Dispose()
        Try
            ' Repeated calls do nothing once the first has completed.
            If blnDisposed Then Exit Sub

            DisposePoints()
            If Not oGRIB_Point_map Is Nothing Then _
                oGRIB_Point_map.Dispose()

            If Not oGRIB_Point_mask Is Nothing Then _
                oGRIB_Point_mask.Dispose()

            oGRIB_Point_map = Nothing

            ' Handlers are removed so the engine no longer calls into the disposed object.
            If Not oEngine Is Nothing Then
                RemoveHandler oEngine.Referenzkachel_Changed, AddressOf On_MapChanged
                RemoveHandler oEngine.dxCore.dxRender, AddressOf On_Render
            End If

            blnDisposed = True
        Catch ex As Exception

        End Try
    End Sub
    '----------------------------------------------------------------------------------------------
    Public Property Aktiv() As Boolean
        Get
            Return blnAktiv
        End Get
        Set(ByVal value As Boolean)

            ' Switching on opens the connection, rereads times and grid steps and drops the grid;
            ' nothing is drawn until TimeID loads one. Any other assignment, including True while
            ' already True, takes the Else branch, closes the connection and drops the grid.
            Dim blnChanged As Boolean = blnAktiv <> value
            blnAktiv = value
            If blnAktiv And blnChanged Then
                dbWPRouten.OpenConnection()
                LoadDB_Time()

                ' No times: blnAktiv stays True but there is no grid, and Exist reports False.
                If astrTime Is Nothing Then
                    DisposePoints()
                    blnExist = False
                    Exit Property
                Else
                    blnExist = True
                    sngDX = Get_DX()
                    sngDY = Get_DY()

                    ' Resets the time so a map change does not load with an index from the
                    ' previous time list.
                    intTimeID = -1
                End If
                DisposePoints()

            Else
                If Not dbWPRouten Is Nothing Then dbWPRouten.CloseConnection()
                DisposePoints()
            End If
        End Set
    End Property
    '----------------------------------------------------------------------------------------------
    Public Function Load(ByVal oGeoOL As cGeoPos, ByVal oGEoUR As cGeoPos _
            , ByVal strDatum As String) As Boolean
        ' Old points are disposed before the query, so a failed query leaves no grid.
        dbWPRouten.OpenConnection()

        DisposePoints()

        ' Widens the region by 1.5 grid steps on each side: OL moves left and up, UR right and
        ' down. Example: DX 0.5 moves each x by 0.75.
        oGeoOL.x = oGeoOL.x - (sngDX * 1.5F)
        oGeoOL.y = oGeoOL.y + (sngDY * 1.5F)


        oGEoUR.x = oGEoUR.x + (sngDX * 1.5F)
        oGEoUR.y = oGEoUR.y - (sngDY * 1.5F)

        aoGRIB_Points = LoadDB_Points(oGeoOL, oGEoUR, strDatum)
        If aoGRIB_Points Is Nothing Then Return False
        ' A grid one column or one row wide has no cell for interpolation, so it counts as a
        ' failed load.
        If aoGRIB_Points.GetUpperBound(0) = 0 Or aoGRIB_Points.GetUpperBound(1) = 0 Then
            Return False
        End If

        ' Thinning needs the new grid; setUpdateFlag then asks the engine to redraw.
        SetAufloesung()
        oEngine.setUpdateFlag()
        Return True
    End Function

    ''' <summary>
    ''' One time step for route optimisation: its light grid and its time text from the time table.
    ''' </summary>
    Public Structure structRoutenOptDaten
        Public aoGRIB_Points(,) As cGRIB_Point_Light
        Public strDatum As String
    End Structure


    ''' <summary>
    ''' Loads a light grid for every time step, independent of Aktiv and the shown grid. It reads
    ''' grid steps and times itself, widens the region once as Load does, and returns False at the
    ''' first step whose grid is missing or one column or row wide, leaving earlier steps in the
    ''' array.
    ''' </summary>
    Public Function LoadRoutenOptDaten(ByVal oGeoOL As cGeoPos, ByVal oGEoUR As cGeoPos _
            , ByRef udtRoutenOptParam() As structRoutenOptDaten) As Boolean
        dbWPRouten.OpenConnection()

        sngDX = Get_DX()
        sngDY = Get_DY()

        LoadDB_Time()
        If astrTime Is Nothing Then Return False

        oGeoOL.x = oGeoOL.x - (sngDX * 1.5F)
        oGeoOL.y = oGeoOL.y + (sngDY * 1.5F)

        oGEoUR.x = oGEoUR.x + (sngDX * 1.5F)
        oGEoUR.y = oGEoUR.y - (sngDY * 1.5F)

        For i As Integer = 0 To astrTime.GetUpperBound(0)
            ' The array is resized to i + 1 on each step, so after a full run it has exactly one
            ' entry per time.
            ReDim Preserve udtRoutenOptParam(i)
            udtRoutenOptParam(i).strDatum = astrTime(i)
            udtRoutenOptParam(i).aoGRIB_Points = LoadDB_Points_light(oGeoOL, oGEoUR, astrTime(i))
            If udtRoutenOptParam(i).aoGRIB_Points Is Nothing Then Return False
            If udtRoutenOptParam(i).aoGRIB_Points.GetUpperBound(0) = 0 Or udtRoutenOptParam(i).aoGRIB_Points.GetUpperBound(1) = 0 Then
                Return False
            End If
        Next

        Return True

    End Function

    ''' <summary>
    ''' Rereads the time list and returns its first and last entries as the range, which assumes the
    ''' table returns them in ascending order. With no times it also drops the grid and returns
    ''' False.
    ''' </summary>
    Public Function getTimeRange(ByRef datTime_Von As Date, ByRef datTime_Bis As Date) As Boolean
        dbWPRouten.OpenConnection()

        LoadDB_Time()

        If astrTime Is Nothing Then
            DisposePoints()
            blnExist = False
            Return False
        Else
            blnExist = True
            datTime_Von = CDate(astrTime(0))
            datTime_Bis = CDate(astrTime(astrTime.GetUpperBound(0)))
        End If
        Return True
    End Function

    '----------------------------------------------------------------------------------------------
    Public Sub LoadDB_Time()
        ' Rebuilds astrTime from every row of the time table in read order, one ReDim Preserve per
        ' row; it is Nothing when there are no rows or the read fails before the first row. Errors
        ' are reported through AppError.
        Try
            With dbWPRouten
                Dim i, j As Integer
                Dim oDR As OleDb.OleDbDataReader

                i = 0
                j = 0
                astrTime = Nothing

                oDR = .GetOleDatareader("SELECT * FROM " & strGRIB_Zeit, "", Nothing, "", Nothing)

                While oDR.Read()

                    If i = 0 Then
                        ReDim astrTime(0)
                    Else
                        ReDim Preserve astrTime(i)
                    End If

                    ' Kept as text; callers parse it with CDate or pass it back as the time
                    ' criterion of the point query.
                    astrTime(i) = clsDatabase.DBValueToText(oDR("DatumZeit"), "", "", False)

                    i += 1
                End While

                oDR.Close()


            End With
        Catch ex As Exception
            AppError.Message(ex, True)
        End Try
    End Sub
    '----------------------------------------------------------------------------------------------
    Private Function LoadDB_Points(ByVal oGeoOL As cGeoPos, ByVal oGeoUR As cGeoPos, ByVal strDatum As String) As cGRIB_Point(,)
        ' Reads every point of the widened region at one time and places it in a 2D array by its
        ' database grid indices.
        Try

            Dim aoPnts(,) As cGRIB_Point = Nothing
            Dim aoPnts_temp() As cGRIB_Point = Nothing
            With dbWPRouten
                Dim intXanz As Integer = 0
                Dim intYanz As Integer = 0
                Dim intXMin As Integer = 1000000000
                Dim intYMin As Integer = 1000000000
                Dim intOpZeit As Integer = 0
                Dim aOpCriteria() As String
                Dim aParam() As Object
                Dim oDR As OleDb.OleDbDataReader
                Dim i As Integer
                Dim blnOK As Boolean
                Dim blnAtLeast As Boolean

                ReDim aOpCriteria(4)
                ReDim aParam(4)

                ' Criterion names pair with the values below by position: the Lg bounds take the x
                ' values, the Bg bounds the y values, and Zeit the time text.
                aOpCriteria(0) = "Lg_OL"
                aOpCriteria(1) = "Lg_UR"
                aOpCriteria(2) = "Bg_OL"
                aOpCriteria(3) = "Bg_UR"
                aOpCriteria(4) = "Zeit"

                aParam(0) = oGeoOL.x
                aParam(1) = oGeoUR.x
                aParam(2) = oGeoOL.y
                aParam(3) = oGeoUR.y
                aParam(4) = strDatum

                oDR = .GetOleDatareader("SELECT * FROM " & strV_GRIB_DatenImBereich & " ORDER BY x desc", aOpCriteria, aParam, "", "")
                ' The mask is cleared before reading, so afterwards it describes only this grid;
                ' it is cleared even when the query returns no reader.
                InitGRIBPointMask()
                blnAtLeast = False

                If oDR Is Nothing Then Return Nothing
                blnOK = True

                While oDR.Read()

                    ReDim Preserve aoPnts_temp(i)
                    aoPnts_temp(i) = New cGRIB_Point(oEngine, blnFlowFile)

                    With aoPnts_temp(i)
                        .DBID = CInt(oDR("ID"))
                        .X = CInt(oDR("x"))
                        .Y = CInt(oDR("y"))

                        ' The first row seeds the minimum and maximum indices; later rows widen
                        ' them.
                        If i = 0 Then
                            intXMin = .X
                            intXanz = .X
                            intYMin = .Y
                            intYanz = .Y
                        Else
                            intXMin = Math.Min(.X, intXMin)
                            intXanz = Math.Max(.X, intXanz)
                            intYMin = Math.Min(.Y, intYMin)
                            intYanz = Math.Max(.Y, intYanz)
                        End If

                        .Position = New cGeoPos(CSng(oDR("Lg")), CSng(oDR("Bg")))

                        ' New points take the current display switches directly; SetShowOptions
                        ' applies the mask only on a later change of a switch.
                        If blnFlowFile Then
                            .ShowFlow = FlowFile
                        Else
                            .ShowWaveMax = ShowWaveMax
                            .ShowWeather = ShowWeather
                            .ShowWind = ShowWind
                            .ShowWindMax = ShowWindMax
                        End If

                        .SetValues(oDR)
                        ' Each point's existence flags are ORed into the mask.
                        SetGRIBPointMask(aoPnts_temp(i))
                    End With
                    i += 1
                    blnAtLeast = True

                End While
                If blnAtLeast Then
                    ' Grid size comes from the index range. Example: x from 12 to 15 and y from 3
                    ' to 5 give upper bounds 3 and 2, and the point at x 14, y 4 lands at (2, 1).
                    ' Indices with no row stay Nothing; a repeated index keeps the later row.
                    ReDim aoPnts(intXanz - intXMin, intYanz - intYMin)
                    For i = 0 To aoPnts_temp.GetUpperBound(0)
                        aoPnts(aoPnts_temp(i).X - intXMin, aoPnts_temp(i).Y - intYMin) = _
                            aoPnts_temp(i)
                    Next
                End If
                oDR.Close()
                ' Nothing when no row matched.
                Return aoPnts

            End With
        Catch ex As Exception
            AppError.Message(ex, True)
            ' On error the result is Nothing after the report.
            LoadDB_Points = Nothing
        End Try

    End Function

    ''' <summary>
    ''' Same query and grid layout as LoadDB_Points, but builds light points without display flags
    ''' and adds nothing to the mask.
    ''' </summary>
    Private Function LoadDB_Points_light(ByVal oGeoOL As cGeoPos, ByVal oGeoUR As cGeoPos, ByVal strDatum As String) As cGRIB_Point_Light(,)
        Try
            Dim aoPnts(,) As cGRIB_Point_Light = Nothing
            Dim aoPnts_temp() As cGRIB_Point_Light = Nothing

            With dbWPRouten
                Dim intXanz As Integer = 0
                Dim intYanz As Integer = 0
                Dim intXMin As Integer = 1000000000
                Dim intYMin As Integer = 1000000000
                Dim intOpZeit As Integer = 0
                Dim aOpCriteria() As String
                Dim aParam() As Object
                Dim oDR As OleDb.OleDbDataReader
                Dim i As Integer
                Dim blnOK As Boolean
                Dim blnAtLeast As Boolean

                ReDim aOpCriteria(4)
                ReDim aParam(4)

                aOpCriteria(0) = "Lg_OL"
                aOpCriteria(1) = "Lg_UR"
                aOpCriteria(2) = "Bg_OL"
                aOpCriteria(3) = "Bg_UR"
                aOpCriteria(4) = "Zeit"

                aParam(0) = oGeoOL.x
                aParam(1) = oGeoUR.x
                aParam(2) = oGeoOL.y
                aParam(3) = oGeoUR.y
                aParam(4) = strDatum

                oDR = .GetOleDatareader("SELECT * FROM " & strV_GRIB_DatenImBereich & " ORDER BY x desc", aOpCriteria, aParam, "", "")
                ' The display mask belongs to the shown grid and this loop never refills it, so it
                ' is cleared only while no grid is shown.
                If aoGRIB_Points Is Nothing Then InitGRIBPointMask()
                blnAtLeast = False

                If oDR Is Nothing Then Return Nothing
                blnOK = True

                While oDR.Read()

                    ReDim Preserve aoPnts_temp(i)
                    aoPnts_temp(i) = New cGRIB_Point_Light(blnFlowFile)

                    With aoPnts_temp(i)
                        .DBID = CInt(oDR("ID"))
                        .X = CInt(oDR("x"))
                        .Y = CInt(oDR("y"))

                        ' Maxima start at 0 and minima at 1000000000, so indices are taken to be
                        ' zero or more.
                        intXMin = Math.Min(.X, intXMin)
                        intXanz = Math.Max(.X, intXanz)
                        intYMin = Math.Min(.Y, intYMin)
                        intYanz = Math.Max(.Y, intYanz)

                        .Position = New cGeoPos(CSng(oDR("Lg")), CSng(oDR("Bg")))

                        .SetValues(oDR)
                    End With
                    i += 1
                    blnAtLeast = True

                End While
                If blnAtLeast Then
                    ReDim aoPnts(intXanz - intXMin, intYanz - intYMin)
                    For i = 0 To aoPnts_temp.GetUpperBound(0)
                        aoPnts(aoPnts_temp(i).X - intXMin, aoPnts_temp(i).Y - intYMin) = _
                            aoPnts_temp(i)
                    Next
                End If
                oDR.Close()
                Return aoPnts

            End With
        Catch ex As Exception
            AppError.Message(ex, True)
            LoadDB_Points_light = Nothing
        End Try

    End Function

    ''' <summary>
    ''' ORs one point's flags into the mask. Base flags come from the point; the derived ones follow
    ''' the mask's already updated base, so each base line must stay before the lines that read it.
    ''' Flow 1, direction and speed follow flow 0; cloud cover follows weather; wave period follows
    ''' wave direction; wind direction, speed and max follow wind 1.
    ''' </summary>
    Private Sub SetGRIBPointMask(ByVal oPnt As cGRIB_Point)
        With oGRIB_Point_mask
            If blnFlowFile Then
                .oFlow0.blnExist = .oFlow0.blnExist Or oPnt.oFlow0.blnExist
                .oFlow1.blnExist = .oFlow1.blnExist Or .oFlow0.blnExist
                .oFlowDirection.blnExist = .oFlowDirection.blnExist Or .oFlow0.blnExist
                .oFlowSpeed.blnExist = .oFlowSpeed.blnExist Or .oFlow0.blnExist
            Else
                .oWeather.blnExist = .oWeather.blnExist Or oPnt.oWeather.blnExist
                .oCloudCover.blnExist = .oCloudCover.blnExist Or .oWeather.blnExist
                .oPressure.blnExist = .oPressure.blnExist Or oPnt.oPressure.blnExist
                .oTemperature.blnExist = .oTemperature.blnExist Or oPnt.oTemperature.blnExist
                .oWaveDirection.blnExist = .oWaveDirection.blnExist Or oPnt.oWaveDirection.blnExist
                .oWavePeriod.blnExist = .oWavePeriod.blnExist Or .oWaveDirection.blnExist
                .oWaveMax.blnExist = .oWaveMax.blnExist Or oPnt.oWaveMax.blnExist
                .oWind0.blnExist = .oWind0.blnExist Or oPnt.oWind0.blnExist
                .oWind1.blnExist = .oWind1.blnExist Or oPnt.oWind1.blnExist
                .oWindDirection.blnExist = .oWindDirection.blnExist Or .oWind1.blnExist
                .oWindMax.blnExist = .oWindMax.blnExist Or .oWind1.blnExist
                .oWindSpeed.blnExist = .oWindSpeed.blnExist Or .oWind1.blnExist
            End If
        End With
    End Sub

    ''' <summary>
    ''' Clears all sixteen flags of both modes, so nothing is shown until loaded points set them
    ''' again.
    ''' </summary>
    Private Sub InitGRIBPointMask()
        With oGRIB_Point_mask
            .oFlow0.blnExist = False
            .oFlow1.blnExist = False
            .oFlowDirection.blnExist = False
            .oFlowSpeed.blnExist = False
            .oWeather.blnExist = False
            .oCloudCover.blnExist = False
            .oPressure.blnExist = False
            .oTemperature.blnExist = False
            .oWaveDirection.blnExist = False
            .oWavePeriod.blnExist = False
            .oWaveMax.blnExist = False
            .oWind0.blnExist = False
            .oWind1.blnExist = False
            .oWindDirection.blnExist = False
            .oWindMax.blnExist = False
            .oWindSpeed.blnExist = False
        End With
    End Sub
    '----------------------------------------------------------------------------------------------
    Private Function Get_DX() As Single
        ' Reads DX from the first row of the DX view; 0 when there is no row, the value is null or
        ' the read fails.
        Dim sngTemp As Single = 0
        Try
            With dbWPRouten
                Dim i As Integer
                Dim oDR As OleDb.OleDbDataReader

                i = 0

                oDR = .GetOleDatareader("SELECT * FROM " & strV_GRIB_DX, "", Nothing, "", Nothing)

                If (oDR.Read AndAlso Not oDR("DX") Is DBNull.Value) Then
                    sngTemp = CSng(oDR("DX"))
                End If
                oDR.Close()

                Return sngTemp


            End With
        Catch ex As Exception
            AppError.Message(ex, True)
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Same as Get_DX, for the DY view and column.
    ''' </summary>
    Private Function Get_DY() As Single
        Dim sngTemp As Single = 0
        Try
            With dbWPRouten
                Dim i As Integer
                Dim oDR As OleDb.OleDbDataReader

                i = 0

                oDR = .GetOleDatareader("SELECT * FROM " & strV_GRIB_DY, "", Nothing, "", Nothing)

                If (oDR.Read AndAlso Not oDR("DY") Is DBNull.Value) Then
                    sngTemp = CSng(oDR("DY"))
                End If
                oDR.Close()

                Return sngTemp


            End With
        Catch ex As Exception
            AppError.Message(ex, True)
            Return 0
        End Try
    End Function
    ''' <summary>
    ''' False after a read of the time list found no times; set by Aktiv and getTimeRange.
    ''' </summary>
    Public ReadOnly Property Exist() As Boolean
        Get
            Return blnExist
        End Get
    End Property
    ''' <summary>
    ''' Returns the array itself, so changes by a caller reach astrTime.
    ''' </summary>
    Public ReadOnly Property Time() As String()
        Get
            Return astrTime
        End Get
    End Property
    '----------------------------------------------------------------------------------------------
    Public ReadOnly Property TimeID() As Integer
        Get
            Return intTimeID
        End Get
    End Property
    ''' <summary>
    ''' Loads the grid for the time at the given index into the given region, even when the index is
    ''' unchanged or the class is inactive. The value must be a valid index into Time; -1 or a too
    ''' large index throws when astrTime is read.
    ''' </summary>
    Public WriteOnly Property TimeID(ByVal oGeoOL As cGeoPos, ByVal oGeoUR As cGeoPos) As Integer
        Set(ByVal value As Integer)
            Dim blnChanged As Boolean = intTimeID <> value

            intTimeID = value

            ' Without a time list only the index is stored.
            If astrTime Is Nothing Then Exit Property

            Load(oGeoOL, oGeoUR, astrTime(intTimeID))
        End Set
    End Property
    '----------------------------------------------------------------------------------------------
End Class

End Namespace
