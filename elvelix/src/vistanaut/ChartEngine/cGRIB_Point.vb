' Holds the forecast values for one chart grid point and turns them into display state on a
' Direct3D chart: text meshes for gust and wave height, and bucket indices for the weather, wind
' and current icons. A point is fixed at construction to either flow (current) data or weather
' data, and CopyTo, SetValues and SetTexte only touch the fields of that mode. Values arrive
' either from a database row through SetValues or from the per-time array audtData, which SetTime
' copies into the public fields. GetTimeIdx and SetTime expect audtData to be ascending by
' strTime, which SortByTime provides. The engine supplies the device and the map projection: a map
' change recomputes the pixel position, and a device reset rebuilds the text meshes.
Imports elvelix.vistanaut.VistaCore
Imports Microsoft.DirectX.Direct3D

Namespace vistanaut.ChartEngine
Public Class cGRIB_Point
    Inherits cDXBase

    Private Const cintEbene As Integer = 4
    ''' <summary>
    ''' Height passed to DrawTools.Font3D each time getMeshText builds a text mesh.
    ''' </summary>
    Private Const csngFontHeight_Pixel As Single = 12.0!

    ''' <summary>
    ''' GetWeather returns one of these, and SetValues stores it as an integer in idxWeather; enNo
    ''' (-1) means no weather icon is chosen.
    ''' </summary>
    Public Enum enumWetter
        enNo = -1   'Nicht darstellen

        enSONNE_MOND_HIMMEL_BLAU = 0                'Sonne_Mond_Himmel_Blau.bmp
        enSONNE_MOND_HIMMEL_WOLKE_30 = 1            'Sonne_Mond_Himmel_Wolke_30.bmp
        enSONNE_MOND_HIMMEL_WOLKE_50 = 2            'Sonne_Mond_Himmel_Wolke_50.bmp
        enDREI_WOLKEN_GRAU = 3                      'Drei_Wolken_grau.bmp
        enDUNST = 4                                 'Dunst.bmp
        enNEBEL = 5                                 'Nebel.bmp
        enREGEN_SCHWACH_WOLKEN = 6                  'Regen_schwach_Wolken.bmp
        enREGEN_MITTEL_WOLKEN = 7                   'Regen_mittel_Wolken.bmp
        enREGEN_WOLKE_GRAU_BLAU = 8                 'Regen_Wolke_grau_blau.bmp
        enSCHNEE_WOLKE_BLAU = 9                     'Schnee_Wolke_blau.bmp
        enSCHNEE_LEICHT = 10                        'Schnee_leicht.bmp
        enREGEN_STARK_WOLKEN = 11                   'Regen_stark_Wolken.bmp
        enSCHNEE_REGEN_WOLKEN = 12                  'Schnee_Regen_Wolken.bmp
        enSCHNEE = 13                               'Schnee.bmp
        enWOLKEN_BLITZ_REGEN_BLAU = 14              'Wolken_Blitz_Regen_Blau.bmp
        enWOLKEN_BLITZ_REGEN = 15                   'Wolken_Blitz_Regen.bmp
        enWOLKEN_BLITZ_HAGEL = 16                   'Wolken_Blitz_Hagel.bmp

    End Enum

    Private Enum enumDatenTyp As Integer

        enUnknown = -1
        enPressure = 2               'Luftdruck
        enWind_0 = 33                'Wind in x-Richtung
        enWind_1 = 34                'Wind in y-Richtung 
        enWindMax = 32               'Maximale Windgeschwindigkeit (gustWf10m)

        enWaveMax = 100

        enWeather = 202              'Wetterrnomenklatur

        enWavePeriod = 103           'Peak Wave Period
        enWaveDirection = 101        'Direction of Wind Waves

        enTemperaturee = 11          'Temperatur
        enCloudCover = 71            'Wolkenbedeckung

        enFlow_0 = 49               'x-Ricthung Flow
        enFlow_1 = 50               'y Richtung FLow

    End Enum

    ''' <summary>
    ''' One optional reading: when blnExist is False, sngValue carries no meaning and Text falls
    ''' back to the default string.
    ''' </summary>
    Public Structure structGRIBValue
        Public blnExist As Boolean
        Public sngValue As Single

        ''' <summary>
        ''' Formats with the .NET numeric format string, so a reading of 3.456 with "0.0" gives
        ''' "3.5", and a missing reading gives strDefault.
        ''' </summary>
        ReadOnly Property Text(ByVal strFormat As String, Optional ByVal strDefault As String = "") As String
            Get
                If blnExist Then Return sngValue.ToString(strFormat)
                Return strDefault
            End Get
        End Property
    End Structure

    ''' <summary>
    ''' One forecast time step for this point; strTime is parsed with CDate wherever times are
    ''' compared, so it must hold a date text CDate can read.
    ''' </summary>
    Public Structure structGRIBData
        Public strTime As String
        '
        Public oPressure As structGRIBValue
        Public oTemperature As structGRIBValue
        Public oWeather As structGRIBValue
        Public oWindMax As structGRIBValue
        '
        Public oWaveMax As structGRIBValue
        '
        Public oWind0 As structGRIBValue
        Public oWind1 As structGRIBValue
        Public oWindDirection As structGRIBValue
        Public oWindSpeed As structGRIBValue
        '
        Public oFlow0 As structGRIBValue
        Public oFlow1 As structGRIBValue
        Public oFlowDirection As structGRIBValue
        Public oFlowSpeed As structGRIBValue
        '
        Public oWavePeriod As structGRIBValue
        Public oWaveDirection As structGRIBValue
        Public oCloudCover As structGRIBValue
    End Structure

    Private datDatumUhrzeit As Date

    ''' <summary>
    ''' Current values shown for the point, filled either by SetValues from a database row or by
    ''' SetTime from a slot of audtData.
    ''' </summary>
    Public oPressure As structGRIBValue
    Public oTemperature As structGRIBValue

    Public oWeather As structGRIBValue
    Public oWindMax As structGRIBValue
    Public oWaveMax As structGRIBValue

    Public oWind0 As structGRIBValue
    Public oWind1 As structGRIBValue
    Public oWindDirection As structGRIBValue
    Public oWindSpeed As structGRIBValue

    Public oFlow0 As structGRIBValue
    Public oFlow1 As structGRIBValue
    Public oFlowDirection As structGRIBValue
    Public oFlowSpeed As structGRIBValue

    Public oWavePeriod As structGRIBValue
    Public oWaveDirection As structGRIBValue
    Public oCloudCover As structGRIBValue

    ''' <summary>
    ''' Forecast steps ordered by strTime once SortByTime has run; GetTimeIdx searches it from the
    ''' start.
    ''' </summary>
    Private audtData() As structGRIBData
    '
    Private blnShowWeather As Boolean
    Private blnShowWind As Boolean
    Private blnShowWindMax As Boolean
    Private blnShowFlow As Boolean
    Private blnShowWaveMax As Boolean
    '
    Private idxTime As Integer = -1
    '
    '
    Protected oEngine As cEngine
    '
    '
    Private posGeo As cGeoPos
    Private posPix As cPixPos

    ''' <summary>
    ''' A text mesh together with its text, visibility, colour and a scale factor derived from the
    ''' measured glyph height.
    ''' </summary>
    Protected Structure structMeshText
        Public mesh As Mesh
        Public strText As String
        Public blnVisible As Boolean
        Public col As System.Drawing.Color
        Public sngFaktor As Single
    End Structure
    '
    '
    '
    Protected udtTextWindMax As structMeshText, udtTextWave As structMeshText
    '
    Private sngCharHeight As Single = 0.0!
    '
    Protected idxFlow As Integer = -1
    ''' <summary>
    ''' Wind speed bucket from GetWind; -1 until SetValues runs with an engine or when no wind speed
    ''' exists.
    ''' </summary>
    Protected idxWind As Integer = -1
    Protected idxWeather As Integer = -1

    ''' <summary>
    ''' Picks flow mode (current components only) or weather mode (all other values); it decides
    ''' which fields are filled, copied and drawn.
    ''' </summary>
    Protected blnFlowFile As Boolean

    ''' <summary>
    ''' Takes the device from engine.dxCore for the base class and subscribes to the map change
    ''' event so the pixel position follows the map.
    ''' </summary>
    Public Sub New(ByVal engine As cEngine, blnFlowFileInit As Boolean)
        MyBase.New(engine.dxCore)
        oEngine = engine
        posGeo = New cGeoPos
        posPix = New cPixPos
        blnFlowFile = blnFlowFileInit
        If Not oEngine Is Nothing Then AddHandler oEngine.Referenzkachel_Changed, AddressOf On_MapChanged

    End Sub

    ''' <summary>
    ''' Engine-less instance: getMeshText returns Nothing, SetValues skips texts and icon indices,
    ''' and Update_PixelPos leaves posPix unchanged.
    ''' </summary>
    Public Sub New(blnFlowFileInit As Boolean)
        MyBase.New(Nothing)
        oEngine = Nothing
        posGeo = New cGeoPos
        posPix = New cPixPos
        blnFlowFile = blnFlowFileInit

    End Sub

    ''' <summary>
    ''' Copies only the mode-specific members plus identity and position into the target; the value
    ''' structures are copied as structures, so later changes to one point's readings do not reach
    ''' the other.
    ''' </summary>
    Public Sub CopyTo(ByRef oGRIB_Point_map As cGRIB_Point_map)

        With oGRIB_Point_map
            .DBID = DBID
            .X = X
            .Y = Y
            '
            .blnFlowFile = blnFlowFile

            ' posPix and posGeo are assigned, not rebuilt, so the target gets the same objects
            ' this point holds.
            .posPix = posPix
            .posGeo = posGeo

            If .blnFlowFile = True Then
                .oFlow0 = oFlow0
                .oFlow1 = oFlow1
                .oFlowDirection = Me.oFlowDirection
                .oFlowSpeed = Me.oFlowSpeed
                '
                .ShowFlow = Me.ShowFlow
                '
                .idxFlow = idxFlow

            Else
                .oCloudCover = oCloudCover
                .oWaveDirection = oWaveDirection
                .oWavePeriod = oWavePeriod
                .oPressure = oPressure
                .oTemperature = oTemperature
                .oWaveMax = oWaveMax
                .oWeather = oWeather
                .oWind0 = oWind0
                .oWind1 = oWind1
                .oWindDirection = Me.oWindDirection
                .oWindSpeed = Me.oWindSpeed
                .oWindMax = oWindMax
                '
                '
                .udtTextWindMax = udtTextWindMax
                ' The text structures are copied, but the Mesh inside each one is a reference, so
                ' both points then hold the same Mesh objects.
                .udtTextWave = udtTextWave
                '
                .ShowWaveMax = Me.ShowWaveMax
                .ShowWeather = Me.ShowWeather
                .ShowWind = Me.ShowWind
                .ShowWindMax = Me.ShowWindMax
                '
                .idxWeather = idxWeather
                .idxWind = idxWind

            End If

        End With

    End Sub

    ''' <summary>
    ''' Stores one forecast step in the slot GetTimeIdx picks for the date; dates outside the array,
    ''' or an index of -1, leave the array unchanged.
    ''' </summary>
    Public WriteOnly Property Data(datDateTime As Date) As structGRIBData
        Set(value As structGRIBData)
            Dim idxTemp As Integer = GetTimeIdx(datDateTime)

            ' Guards against -1 from GetTimeIdx (unparsable strTime) as well as an index past the
            ' end.
            If idxTemp < 0 Or idxTemp > audtData.GetUpperBound(0) Then Exit Property
            ' Writing the current slot clears idxTime, so a later SetTime for the same date
            ' copies this slot into the fields.
            If idxTemp = idxTime Then idxTime = -1

            ' Any exception during the store is swallowed, so the caller gets no sign that the
            ' slot was not written.
            Try
                audtData(idxTemp) = value

            Catch ex As Exception

            End Try

        End Set
    End Property

    ''' <summary>
    ''' Returns and accepts the array itself, so changes made through it change this point's data,
    ''' and a new array should be sorted with SortByTime before SetTime is used.
    ''' </summary>
    Public Property Data() As structGRIBData()
        Get
            Return audtData
        End Get
        Set(value As structGRIBData())
            audtData = value
        End Set
    End Property
    '
    Public Function SetTime(datDateTime As Date) As Boolean
        Dim idxTemp As Integer

        ' Loads the slot for the date into the public value fields; only the readings are copied,
        ' so texts and icon indices keep what SetValues last computed.
        idxTemp = GetTimeIdx(datDateTime)

        ' False for an unparsable time list (-1) or an index beyond the array.
        If idxTemp < 0 Or idxTemp > audtData.GetUpperBound(0) Then Return False
        ' The slot is already loaded, so nothing is copied; the Data setter resets idxTime so a
        ' rewritten slot is not skipped here.
        If idxTemp = idxTime Then Return True

        Try
            idxTime = idxTemp

            ' strTime is not copied; the date lives only in the array.
            With audtData(idxTime)
                oCloudCover = .oCloudCover
                oFlow0 = .oFlow0
                oFlow1 = .oFlow1
                oFlowDirection = .oFlowDirection
                oFlowSpeed = .oFlowSpeed
                oPressure = .oPressure
                oTemperature = .oTemperature
                oWaveDirection = .oWaveDirection
                oWaveMax = .oWaveMax
                oWavePeriod = .oWavePeriod
                oWeather = .oWeather

                oWind0 = .oWind0
                oWind1 = .oWind1
                oWindDirection = .oWindDirection
                oWindMax = .oWindMax
                oWindSpeed = .oWindSpeed

            End With

            Return True

        Catch ex As Exception
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Returns the first slot whose time is at or after the requested date, the last slot when the
    ''' date is later than all of them, 0 for an empty date, and -1 when a strTime cannot be parsed
    ''' or the array is missing.
    ''' </summary>
    Public Function GetTimeIdx(datDateTime As Date) As Integer
        Dim idx As Integer
        '
        If datDateTime = Nothing Then Return 0

        Try
            '
            For idx = 0 To audtData.GetUpperBound(0)
                ' Example: slots at 00:00, 06:00 and 12:00 with a request for 04:00 give 1,
                ' because 04:00 <= 06:00 is the first match.
                If datDateTime <= CDate(audtData(idx).strTime) Then Return idx
            Next
            '
            Return audtData.GetUpperBound(0)

        Catch ex As Exception
            Return -1
        End Try

    End Function

    ''' <summary>
    ''' Takes the new device, then drops the old meshes and rebuilds them; InitDX passes blnReset so
    ''' every text is regenerated even when its string has not changed.
    ''' </summary>
    Protected Overrides Sub On_CoreReset(sender As Object)
        '
        _device = _dxCore.Device
        '
        DisposeDX()
        InitDX()
        '
    End Sub

    ''' <summary>
    ''' Only weather mode has texts; SetTexte exits at once in flow mode.
    ''' </summary>
    Protected Overrides Sub InitDX()
        '
        'Texte erzeugen  
        SetTexte(True)

    End Sub

    ''' <summary>
    ''' Disposes each text mesh once and clears it, so a later call or a rebuild does not dispose it
    ''' again.
    ''' </summary>
    Protected Overrides Sub DisposeDX()

        If Me.udtTextWindMax.mesh IsNot Nothing Then
            If Not udtTextWindMax.mesh.Disposed Then udtTextWindMax.mesh.Dispose()
            udtTextWindMax.mesh = Nothing
        End If

        If Me.udtTextWave.mesh IsNot Nothing Then
            If Not udtTextWave.mesh.Disposed Then udtTextWave.mesh.Dispose()
            udtTextWave.mesh = Nothing
        End If

    End Sub

    ''' <summary>
    ''' blnDisposed makes repeated calls do nothing; it is set in Finally so it is set even if
    ''' handler removal throws.
    ''' </summary>
    Public Overrides Sub Dispose()
        '
        If blnDisposed = True Then Exit Sub
        '
        DisposeDX()
        '
        Try
            ' Unsubscribing stops the engine from calling On_MapChanged on this point after
            ' disposal.
            If Not Me.oEngine Is Nothing Then

                RemoveHandler Me.oEngine.Referenzkachel_Changed, AddressOf On_MapChanged
                RemoveHandler Me.oEngine.dxCore.CoreReset, AddressOf On_CoreReset

            End If
        Finally

            blnDisposed = True

        End Try

    End Sub

    ''' <summary>
    ''' Picks a weather icon from the weather code (floored to an integer) and the cloud cover
    ''' (rounded by CInt), with -1 standing for a missing value. The code ranges are tested in order
    ''' and the first match wins; cloud cover only refines some ranges, and when no code range
    ''' matches, the cloud cover alone decides. Example: weather 2 and cloud 5 give WOLKE_50; no
    ''' weather and cloud 3 fall through to the last block and give WOLKE_30; weather 2 with no
    ''' cloud cover matches nothing and gives enNo.
    ''' </summary>
    Private Function GetWeather() As enumWetter
        Dim intWeather As Integer = -1
        Dim intCloud As Integer = -1
        '
        If oWeather.blnExist = True Then intWeather = CInt(Math.Floor(oWeather.sngValue))
        ' CInt rounds half to even, so a cover of 2.5 becomes 2 and 3.5 becomes 4.
        If oCloudCover.blnExist = True Then intCloud = CInt(oCloudCover.sngValue)
        '
        '   
        If oWeather.blnExist = False And oCloudCover.blnExist = False Then Return enumWetter.enNo
        '
        If intWeather >= 0 And intWeather <= 1 AndAlso (intCloud = 0 Or intCloud = 1) Then Return enumWetter.enSONNE_MOND_HIMMEL_BLAU
        '
        If intWeather >= 0 And intWeather <= 3 Then

            ' Inside the 0 to 3 range a cloud cover outside 2 to 8 falls through to the later
            ' checks, where for code 0 or 1 it still reaches the cloud-only block.
            If intCloud >= 2 And intCloud <= 3 Then Return enumWetter.enSONNE_MOND_HIMMEL_WOLKE_30
            '
            If intCloud >= 4 And intCloud <= 6 Then Return enumWetter.enSONNE_MOND_HIMMEL_WOLKE_50
            '
            If intCloud >= 7 And intCloud <= 8 Then Return enumWetter.enDREI_WOLKEN_GRAU
            '
        End If
        '
        If intWeather >= 4 And intWeather <= 12 Then Return enumWetter.enDUNST
        ' Codes 13 to 19, 36 to 39 and above 99 match no range and fall through to the cloud-only
        ' choice.
        If intWeather >= 20 And intWeather <= 21 Then Return enumWetter.enREGEN_SCHWACH_WOLKEN
        If intWeather >= 22 And intWeather <= 24 Then Return enumWetter.enSCHNEE_REGEN_WOLKEN
        '
        If intWeather = 25 Then
            ' For code 25, and likewise 26 to 27 and 80 to 82, a missing or out-of-range cover
            ' falls through to the later checks instead of returning here.
            If intCloud >= 0 And intCloud <= 6 Then Return enumWetter.enREGEN_WOLKE_GRAU_BLAU
            If intCloud >= 7 And intCloud <= 8 Then Return enumWetter.enREGEN_SCHWACH_WOLKEN
            '
        End If

        If intWeather >= 26 And intWeather <= 27 Then
            If intCloud >= 0 And intCloud <= 6 Then Return enumWetter.enSCHNEE_WOLKE_BLAU
            If intCloud >= 7 And intCloud <= 8 Then Return enumWetter.enSCHNEE_LEICHT
            '
        End If

        If intWeather = 28 Then Return enumWetter.enNEBEL
        If intWeather = 29 Then Return enumWetter.enWOLKEN_BLITZ_REGEN_BLAU

        If intWeather >= 30 And intWeather <= 35 Then Return enumWetter.enDUNST
        If intWeather >= 40 And intWeather <= 42 Then Return enumWetter.enDUNST
        If intWeather >= 43 And intWeather <= 49 Then Return enumWetter.enNEBEL
        If intWeather >= 50 And intWeather <= 60 Then Return enumWetter.enREGEN_SCHWACH_WOLKEN
        If intWeather >= 61 And intWeather <= 63 Then Return enumWetter.enREGEN_MITTEL_WOLKEN
        If intWeather >= 64 And intWeather <= 65 Then Return enumWetter.enREGEN_STARK_WOLKEN
        If intWeather = 66 Then Return enumWetter.enREGEN_SCHWACH_WOLKEN
        If intWeather = 67 Then Return enumWetter.enREGEN_MITTEL_WOLKEN
        If intWeather >= 68 And intWeather <= 69 Then Return enumWetter.enSCHNEE_REGEN_WOLKEN
        If intWeather >= 70 And intWeather <= 72 Then Return enumWetter.enSCHNEE_LEICHT
        If intWeather >= 73 And intWeather <= 75 Then Return enumWetter.enSCHNEE
        If intWeather >= 76 And intWeather <= 79 Then Return enumWetter.enSCHNEE_LEICHT
        '
        If intWeather >= 80 And intWeather <= 82 Then

            If intCloud >= 0 And intCloud <= 6 Then Return enumWetter.enREGEN_WOLKE_GRAU_BLAU
            '
            If intCloud >= 7 And intCloud <= 8 Then

                If intWeather = 80 Then Return enumWetter.enREGEN_SCHWACH_WOLKEN
                If intWeather = 81 Then Return enumWetter.enREGEN_MITTEL_WOLKEN
                If intWeather = 82 Then Return enumWetter.enREGEN_STARK_WOLKEN

            End If

        End If

        If intWeather >= 83 And intWeather <= 84 Then Return enumWetter.enSCHNEE_REGEN_WOLKEN
        If intWeather >= 85 And intWeather <= 90 Then Return enumWetter.enSCHNEE
        If intWeather >= 91 And intWeather <= 92 Then Return enumWetter.enWOLKEN_BLITZ_REGEN_BLAU

        If intWeather >= 93 And intWeather <= 94 Then Return enumWetter.enWOLKEN_BLITZ_HAGEL

        If intWeather = 95 Then Return enumWetter.enWOLKEN_BLITZ_REGEN
        If intWeather = 96 Then Return enumWetter.enWOLKEN_BLITZ_HAGEL
        If intWeather >= 97 And intWeather <= 98 Then Return enumWetter.enWOLKEN_BLITZ_REGEN
        If intWeather = 99 Then Return enumWetter.enWOLKEN_BLITZ_HAGEL

        ' Reached with no matching code, including when the weather reading is missing; cloud
        ' cover alone then chooses the sky icon.
        If intCloud >= 0 And intCloud <= 1 Then Return enumWetter.enSONNE_MOND_HIMMEL_BLAU
        '
        If intCloud >= 2 And intCloud <= 3 Then Return enumWetter.enSONNE_MOND_HIMMEL_WOLKE_30
        '
        If intCloud >= 4 And intCloud <= 6 Then Return enumWetter.enSONNE_MOND_HIMMEL_WOLKE_50
        '
        If intCloud >= 7 And intCloud <= 8 Then Return enumWetter.enDREI_WOLKEN_GRAU
        '
        Return enumWetter.enNo
        '
    End Function

    ''' <summary>
    ''' Buckets wind speed into 0 to 16 using upper bounds that are exclusive; a missing speed
    ''' returns -1 (enNo as an integer).
    ''' </summary>
    Private Function GetWind() As Integer
        '
        If oWindSpeed.blnExist = False Then Return enumWetter.enNo
        '
        Select Case oWindSpeed.sngValue

            ' Example: a speed of 12.0 fails 1.5, 5.5 and 10.5 but is below 15.5, so bucket 3;
            ' exactly 15.5 goes to bucket 4.
            Case Is < 1.5!
                Return 0

            Case Is < 5.5!
                Return 1

            Case Is < 10.5!
                Return 2

            Case Is < 15.5!
                Return 3

            Case Is < 21.5!
                Return 4

            Case Is < 26.5!
                Return 5

            Case Is < 31.5!
                Return 6

            Case Is < 36.5!
                Return 7

            Case Is < 42.0!
                Return 8

            Case Is < 47.0!
                Return 9

            Case Is < 52.0!
                Return 10

            Case Is < 57.0!
                Return 11

            Case Is < 62.0!
                Return 12

            Case Is < 67.0!
                Return 13

            Case Is < 72.0!
                Return 14

            Case Is < 77.0!
                Return 15

            Case Else
                Return 16
        End Select
        '
    End Function

    ''' <summary>
    ''' Buckets current speed into 0 to 5; -1 when the point is not in flow mode or either component
    ''' is missing.
    ''' </summary>
    Private Function GetFlow() As Integer

        If blnFlowFile = False Then Return enumWetter.enNo

        ' Existence is checked on the components, which is also when ConvertVU2SpeedDirection
        ' marks oFlowSpeed as existing.
        If oFlow0.blnExist = False Or oFlow1.blnExist = False Then Return enumWetter.enNo

        Select Case oFlowSpeed.sngValue

            ' The first bound is inclusive, so 0.15 is bucket 0, while 0.55 already counts as
            ' bucket 2.
            Case Is <= 0.15!
                Return 0

            Case Is < 0.55!
                Return 1

            Case Is < 1.05!
                Return 2

            Case Is < 1.55!
                Return 3

            Case Is < 2.05!
                Return 4

            Case Else
                Return 5


        End Select
        '
    End Function


    ''' <summary>
    ''' Raised by the engine when the reference tile changes; the geographic position stays, only
    ''' its pixel position is recomputed.
    ''' </summary>
    Private Sub On_MapChanged(sender As Object)
        '
        'Den Pixelpunkt berechnen
        Update_PixelPos()

    End Sub

    ''' <summary>
    ''' Identity and grid coordinates default to -1 until set, and CopyTo passes them to the map
    ''' copy.
    ''' </summary>
    Private intDBID As Integer = -1
    Public Property DBID() As Integer
        Get
            Return Me.intDBID
        End Get
        Set(value As Integer)
            intDBID = value
        End Set
    End Property

    Private intX As Integer = -1
    Public Property X() As Integer
        Get
            Return Me.intX
        End Get
        Set(value As Integer)
            intX = value
        End Set
    End Property

    Private intY As Integer = -1
    Public Property Y() As Integer
        Get
            Return Me.intY
        End Get
        Set(value As Integer)
            intY = value
        End Set
    End Property

    Private blnAktiv As Boolean = True
    Public Overridable Property Aktiv As Boolean
        Get
            Return Me.blnAktiv
        End Get
        Set(value As Boolean)
            blnAktiv = value
        End Set
    End Property

    ''' <summary>
    ''' Reads one database row into the fields for the point's mode, then derives speeds and
    ''' directions and, with an engine present, texts and icon indices; the row must contain the
    ''' columns read for that mode.
    ''' </summary>
    Public Sub SetValues(dr As OleDb.OleDbDataReader)

        With Me
            '
            If blnFlowFile = True Then
                .oFlow0 = GetGRIB_Value(dr("Flow_0"))
                .oFlow1 = GetGRIB_Value(dr("Flow_1"))
                ConvertVU2SpeedDirection(.oFlow0, .oFlow1, .oFlowSpeed, .oFlowDirection, False)
            Else
                .oCloudCover = GetGRIB_Value(dr("CloudCover"))
                .oWaveDirection = GetGRIB_Value(dr("WaveDirection"))
                ' Normalises the stored direction into 0 to 360 even when the reading is missing,
                ' in which case it stays 0.
                Me.WinkelControlle(.oWaveDirection.sngValue)
                .oWavePeriod = GetGRIB_Value(dr("WavePeriod"))

                .oPressure = GetGRIB_Value(dr("Pressure"))
                .oTemperature = GetGRIB_Value(dr("Temperature"))

                ' Converts Kelvin to Celsius, so 288.15 becomes 15.0; a missing temperature stays
                ' missing.
                If .oTemperature.blnExist Then
                    Dim udt As structGRIBValue

                    udt.blnExist = True
                    udt.sngValue = .oTemperature.sngValue - 273.15!

                    .oTemperature = udt

                End If

                ' Both bounds are exclusive, so a wave height of exactly 0 or of 999 or more
                ' counts as missing.
                .oWaveMax = GetGRIB_Value(dr("WaveMax"), 0.0!, 999.0!)
                .oWeather = GetGRIB_Value(dr("Weather"))
                ' Here a zero gust is treated as missing rather than as calm.
                .oWindMax = GetGRIB_Value(dr("WindMax"), False)
                .oWind0 = GetGRIB_Value(dr("Wind_0"))
                .oWind1 = GetGRIB_Value(dr("Wind_1"))

                ' Must follow the WindMax read, because the conversion may raise oWindMax through
                ' AdjustWindMax and would otherwise be overwritten.
                ConvertVU2SpeedDirection(.oWind0, .oWind1, .oWindSpeed, .oWindDirection, True)

            End If
            '
            If Not oEngine Is Nothing Then
                ' Runs after AdjustWindMax so the gust text shows the raised value.
                SetTexte(False)
                If blnFlowFile Then
                    Me.idxFlow = GetFlow()
                Else
                    Me.idxWind = GetWind()
                    Me.idxWeather = CInt(GetWeather())
                End If
            End If
            '
        End With

    End Sub

    ''' <summary>
    ''' Bubble sort on parsed strTime that repeats passes until one pass makes no swap; equal times
    ''' keep their order, and an array of zero or one step needs no pass.
    ''' </summary>
    Public Sub SortByTime()
        '
        Dim blnRepeat As Boolean = False
        '
        Do Until blnRepeat = True
            ' Assumes this pass is clean; any swap below clears the flag and forces another pass.
            blnRepeat = True
            '
            For idx As Integer = 0 To audtData.GetUpperBound(0) - 1
                '
                If CDate(audtData(idx).strTime) > CDate(audtData(idx + 1).strTime) Then
                    Dim utdTMP As structGRIBData

                    utdTMP = audtData(idx)
                    audtData(idx) = audtData(idx + 1)
                    audtData(idx + 1) = utdTMP

                    blnRepeat = False

                End If
            Next

        Loop

    End Sub

    ''' <summary>
    ''' Rebuilds the gust and wave text meshes in weather mode. A mesh is rebuilt only when its
    ''' string changed, unless blnReset forces it after a device reset, in which case a missing
    ''' value still gets a mesh.
    ''' </summary>
    Private Sub SetTexte(Optional blnReset As Boolean = False)
        Dim strText As String

        ' Flow points draw no text, so no mesh is created for them.
        If blnFlowFile Then Exit Sub

        'Texte neu setzen
        udtTextWindMax.blnVisible = oWindMax.blnExist

        ' The custom format copies "kn" literally, so a gust of 27.8 becomes "<27kn".
        If udtTextWindMax.blnVisible = True Or blnReset = True Then
            'Windmax KN_

            strText = "<" & Math.Floor(oWindMax.sngValue).ToString("0kn")

            If strText <> udtTextWindMax.strText Or blnReset = True Then

                udtTextWindMax.mesh = getMeshText(strText, udtTextWindMax.mesh)
                udtTextWindMax.strText = strText
                ' sngCharHeight is the height measured by the getMeshText call just above, so this
                ' line must stay after it.
                udtTextWindMax.sngFaktor = 11.0! / (sngCharHeight * 100.0!)

            End If

        End If
        '
        If oWindMax.sngValue > 33.0! Then
            ' Colour is set on every call, whether or not the mesh was rebuilt, so it always
            ' follows the current gust value.
            udtTextWindMax.col = Color.Red
        Else
            udtTextWindMax.col = Color.Black
        End If

        '
        'Wellen
        udtTextWave.blnVisible = oWaveMax.blnExist

        ' Example: 2.46 rounds to 2.5 and formats as "2.5m", the "m" being copied literally by the
        ' format.
        If udtTextWave.blnVisible = True Or blnReset = True Then
            'Wellenh 
            strText = Math.Round(oWaveMax.sngValue, 1).ToString("0.0m")

            ' Comparing with the stored text avoids recreating the mesh when the rounded value is
            ' unchanged.
            If strText <> udtTextWave.strText Or blnReset = True Then
                udtTextWave.mesh = getMeshText(strText, udtTextWave.mesh)
                udtTextWave.strText = strText
                ' Wave text uses factor 9 against 11 for the gust text, so the wave label is drawn
                ' at a smaller relative size.
                udtTextWave.sngFaktor = 9.0! / (sngCharHeight * 100.0!)

            End If

        End If
        '
        udtTextWave.col = Color.Blue
        '
    End Sub

    ''' <summary>
    ''' Adds 360 and takes the remainder, mapping values from -360 up into 0 to 360, so -90 becomes
    ''' 270 and 450 becomes 90.
    ''' </summary>
    Private Sub WinkelControlle(ByRef sngDir As Single)
        '
        'Controlle!
        sngDir = (sngDir + 360.0!) Mod 360.0!
        '
    End Sub

    ''' <summary>
    ''' Turns two vector components into a speed and a direction; both outputs exist only when both
    ''' components exist, and otherwise keep their previous value with the flag cleared.
    ''' </summary>
    Public Sub ConvertVU2SpeedDirection(oVal0 As structGRIBValue, oVal1 As structGRIBValue, ByRef oSpeed As structGRIBValue, ByRef oDir As structGRIBValue, Optional blnAdjustWindMax As Boolean = False)
        '
        oSpeed.blnExist = oVal0.blnExist And oVal1.blnExist
        oDir.blnExist = oVal0.blnExist And oVal1.blnExist
        '
        If oVal0.blnExist = True And oVal1.blnExist = True Then
            ' The speed is the vector length, so components 3 and 4 give 5.
            oSpeed.sngValue = CSng(Math.Sqrt(oVal0.sngValue * oVal0.sngValue + oVal1.sngValue * oVal1.sngValue))

            If blnAdjustWindMax Then
                ' Wind form: components 0 and -5 give an Atan2 of -90 degrees, so 270 + 90 = 360,
                ' which WinkelControlle turns into 0.
                oDir.sngValue = 270.0! - CSng(TeamKernel.TeamTools.RadToGrad(Math.Atan2(oVal1.sngValue, oVal0.sngValue)))
            Else
                ' Flow form: the same components 0 and -5 give 90 + 90 = 180.
                oDir.sngValue = 90.0! - CSng(TeamKernel.TeamTools.RadToGrad(Math.Atan2(oVal1.sngValue, oVal0.sngValue)))
            End If

            oSpeed.blnExist = True
            oDir.blnExist = True

            ' Only the wind call passes True, so gusts are adjusted from wind components and never
            ' from flow components.
            If blnAdjustWindMax Then AdjustWindMax(oVal0.sngValue, oVal1.sngValue)

            ' Brings the raw result, from 90 to 450 for wind or -90 to 270 for flow, into 0 to
            ' 360.
            WinkelControlle(oDir.sngValue)
        End If

    End Sub

    ''' <summary>
    ''' Range-checked reading: a value must lie strictly between the bounds, otherwise it counts as
    ''' missing like a database null.
    ''' </summary>
    Private Function GetGRIB_Value(oDBItem As Object, sngValidMin As Single, sngValidMax As Single) As structGRIBValue
        Dim udtReturn As structGRIBValue
        '
        If oDBItem Is DBNull.Value Then
            udtReturn.blnExist = False
            '
        ElseIf CSng(oDBItem) > sngValidMin And CSng(oDBItem) < sngValidMax Then
            udtReturn.blnExist = True
            udtReturn.sngValue = CSng(oDBItem)

        Else
            udtReturn.blnExist = False

        End If
        '
        Return udtReturn
        '
    End Function

    ''' <summary>
    ''' The Show flags are only stored here and handed on by CopyTo.
    ''' </summary>
    Public Property ShowWeather() As Boolean
        Get
            Return blnShowWeather
        End Get
        Set(value As Boolean)
            blnShowWeather = value
        End Set
    End Property

    Public Property ShowWind() As Boolean
        Get
            Return blnShowWind
        End Get
        Set(value As Boolean)
            blnShowWind = value
        End Set
    End Property

    Public Property ShowWindMax() As Boolean
        Get
            Return blnShowWindMax
        End Get
        Set(value As Boolean)
            blnShowWindMax = value
        End Set
    End Property

    Public Property ShowFlow() As Boolean
        Get
            Return blnShowFlow
        End Get
        Set(value As Boolean)
            blnShowFlow = value
        End Set
    End Property

    Public Property ShowWaveMax() As Boolean
        Get
            Return blnShowWaveMax
        End Get
        Set(value As Boolean)
            blnShowWaveMax = value
        End Set
    End Property

    ''' <summary>
    ''' Plain reading: any non-null value exists, except that with bln0IsValid False a value within
    ''' 0.000001 of zero is treated as missing.
    ''' </summary>
    Private Function GetGRIB_Value(oDBItem As Object, Optional bln0IsValid As Boolean = True) As structGRIBValue
        Dim udtReturn As structGRIBValue
        '
        If oDBItem Is DBNull.Value Then
            udtReturn.blnExist = False
            '
        ElseIf bln0IsValid = False And Math.Abs(CSng(oDBItem)) < 0.000001 Then
            udtReturn.blnExist = False

        Else
            udtReturn.blnExist = True
            udtReturn.sngValue = CSng(oDBItem)

        End If
        '
        Return udtReturn
        '
    End Function

    ''' <summary>
    ''' Makes the gust at least a fixed margin above the mean wind: the rounded wind speed is
    ''' multiplied by 1.2 below 18 and by 1.25 from 18 up, then rounded up. Example: components 6
    ''' and 8 give 10, and a stored gust of 11 is below 12, so it becomes 12.
    ''' </summary>
    Private Sub AdjustWindMax(ByVal sngWind_0 As Single, ByVal sngWind_1 As Single)
        Dim udtValue As structGRIBValue

        Try

            Dim _realValue As Double = Math.Sqrt(sngWind_0 ^ 2 + sngWind_1 ^ 2)

            Dim intValue As Integer = CInt(Math.Round(_realValue))

            ' The test always uses 1.2, so with a wind of 20 a stored gust of 24.5 is kept
            ' although 1.25 would give 25.
            If Me.oWindMax.sngValue < intValue * 1.2 Then

                If intValue < 18 Then
                    udtValue.sngValue = CSng(Math.Ceiling(intValue * 1.2))
                Else
                    udtValue.sngValue = CSng(Math.Ceiling(intValue * 1.25))
                End If

                ' Keeps the old existence flag, so a gust that was missing gets a value but stays
                ' hidden.
                udtValue.blnExist = Me.oWindMax.blnExist

                Me.oWindMax = udtValue

            End If

        Catch ex As Exception
            TeamKernel.AppError.Message(ex, True)
        End Try

    End Sub

    ''' <summary>
    ''' The setter copies x and y into the existing posGeo rather than storing the given object, so
    ''' the reference returned by the getter stays the same; the pixel position is then recomputed.
    ''' </summary>
    Public Overridable Property Position() As cGeoPos
        Get
            Return posGeo
        End Get
        Set(value As cGeoPos)
            posGeo.x = value.x
            posGeo.y = value.y
            Update_PixelPos()
        End Set
    End Property

    Public ReadOnly Property PixPosition() As cPixPos
        Get
            Return posPix
        End Get
    End Property

    ''' <summary>
    ''' Replaces posPix with the engine's projection of the geographic position; without an engine,
    ''' posPix is left as it was.
    ''' </summary>
    Private Sub Update_PixelPos()

        If Not oEngine Is Nothing Then posPix = Me.oEngine.mapPix_Geo(Position)

    End Sub

    ''' <summary>
    ''' Builds a 3D text mesh and measures it. The caller's old mesh is disposed and its reference
    ''' cleared through ByRef before anything else, and blank text then yields Nothing. The measured
    ''' height is left in sngCharHeight for SetTexte to scale with.
    ''' </summary>
    Private Function getMeshText(strText As String, ByRef meshOld As Mesh) As Mesh
        '
        Dim meshText As Mesh, udtFont As System.Drawing.Font
        Dim udtMetric() As GlyphMetricsFloat, udtGlyphMetricsFloat As GlyphMetricsFloat
        '
        If oEngine Is Nothing Then Return Nothing

        If Not meshOld Is Nothing Then
            If Not meshOld Is Nothing Then If Not meshOld.Disposed Then meshOld.Dispose()
            meshOld = Nothing
        End If

        If strText.Trim = "" Then Return Nothing
        '
        ReDim udtMetric(strText.Length - 1)
        udtFont = DrawTools.Font3D(csngFontHeight_Pixel, FontStyle.Bold)
        '
        meshText = Mesh.TextFromFont(oEngine.dxCore.Device, udtFont, strText, DrawTools.defaultFontDeviation, DrawTools.defaultFontExtrusion, udtMetric)
        '
        Dim sngCharWidth As Single = 0.0!, sngInnerHeight As Single = 0.0!, sngCellHeight As Single = 0.0!
        Dim sngCurrentY As Single
        '
        sngCharHeight = 0.0!
        '
        For Each udtGlyphMetricsFloat In udtMetric
            sngCharWidth += udtGlyphMetricsFloat.CellIncX

            sngCurrentY = sngCellHeight + udtGlyphMetricsFloat.BlackBoxY

            If udtGlyphMetricsFloat.BlackBoxY > sngCharHeight Then sngCharHeight = udtGlyphMetricsFloat.BlackBoxY

            ' Tracks the highest glyph top, each glyph's box height being offset by the vertical
            ' advance of the glyphs before it; for text that does not advance vertically this
            ' equals the tallest glyph, and it becomes sngCharHeight after the loop.
            If sngCurrentY > sngInnerHeight Then sngInnerHeight = sngCurrentY

            sngCellHeight += udtGlyphMetricsFloat.CellIncY

        Next
        '
        sngCharHeight = sngInnerHeight
        '
        Return meshText
        '
    End Function

End Class
End Namespace
