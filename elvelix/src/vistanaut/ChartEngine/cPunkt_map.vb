' Draws one chart point (a waypoint, a route point or an alarm-zone point) on the map engine's 3D
' layer and tracks whether a position has reached it. Each constructor stores the engine and the
' model objects it is given and records the point kind. InitEngine then builds the two text labels
' and subscribes to the engine's tile-change and render events. Constructors that take a position
' set it only after that, so its pixel position can be computed. Property setters mark the engine
' for redraw, On_Render places models and labels at the cached pixel position, and Dispose unhooks
' the events and drops the references.
Option Strict On
Option Explicit On 
Imports elvelix.vistanaut.VistaCore

Namespace vistanaut.ChartEngine
    Partial Public Class cPunkt_map
        Inherits cPunkt
        ''' <summary>
        ''' Render layer this point draws on; On_Render ignores every other layer number.
        ''' </summary>
        Private Const cintEbene As Integer = 3


        ' 3D-Objekte
        Private oEngine As cEngine

        ' nun die alte Erweiterungsstruktur
        Private oModelRing3D As cModelWPRing3D = Nothing
        Private oModelFahne3D As cModelWPFahne3D = Nothing
        Private oModelMarkierung3D As cModelWPMarkierung3D = Nothing
        Private oModelAlarmZonePunkt As cModelAlarmZonePunkt = Nothing
        Private txtFlag As cText3D
        Private txtFuss As cText3D

        ' interne Variablen
        Private blnSelected As Boolean = False
        ''' <summary>
        ''' Screen position cached from the geo position. Update_PixelPos refreshes it when the
        ''' position, the engine or the reference tile changes, and rendering and hit tests read it.
        ''' </summary>
        Private posPix As New cPixPos(0.0!, 0.0!)

        ' Zuordnung Master - Slave-Verhalten Punkt
        Private udtTyp As enumTyp = enumTyp.enNo

        Private blnDisposed As Boolean = False
        ''' <summary>
        ''' Latch for CheckPoint, so that entering the reach radius is reported once; it is cleared
        ''' on leaving the radius or when a new position is set.
        ''' </summary>
        Private blnEreicht As Boolean = False

        Private Enum enumTyp
            enNo = 0
            enWegPunkt = 1
            enRoutenPunkt = 2
            enAlarmzonePunkt = 3
        End Enum

#Region " new "
        ' Neue Erweiterung 060105
        ' Alarmzonenpunkt
        Public Sub New(ByVal engine As cEngine, ByVal oModelPunktInit As cModelAlarmZonePunkt)
            oEngine = engine
            Me.oModelAlarmZonePunkt = oModelPunktInit
            udtTyp = enumTyp.enAlarmzonePunkt

            ' Initialisierung mit Kartenadaten
            InitEngine()
        End Sub
        Public Sub New(ByVal engine As cEngine, ByVal geoPos As cGeoPos, ByVal oModelPunktInit As cModelAlarmZonePunkt)
            oEngine = engine
            Me.oModelAlarmZonePunkt = oModelPunktInit
            udtTyp = enumTyp.enAlarmzonePunkt

            ' Initialisierung mit Kartenadaten
            InitEngine()

            ' Position setzen, 
            Me.Position = geoPos
        End Sub


        ' Wegpunkt aus Slavesystem kopieren
        Public Sub New(ByVal engine As cEngine, ByVal oModelFahneInit As cModelWPFahne3D, ByVal oModelRingInit As cModelWPRing3D)
            oEngine = engine
            Me.oModelFahne3D = oModelFahneInit
            Me.oModelRing3D = oModelRingInit
            udtTyp = enumTyp.enWegPunkt

            ' Initialisierung mit Kartenadaten
            InitEngine()
        End Sub
        ' Routenpunkt aus LayoutEngine kopieren
        Public Sub New(ByVal engine As cEngine, ByVal oModelFahneInit As cModelWPFahne3D, ByVal oModelMarkierungInit As cModelWPMarkierung3D)
            oEngine = engine
            Me.oModelFahne3D = oModelFahneInit
            Me.oModelMarkierung3D = oModelMarkierungInit
            udtTyp = enumTyp.enRoutenPunkt

            ' Initialisierung mit Kartenadaten
            InitEngine()
        End Sub
        Public Sub New(ByVal engine As cEngine, ByVal geoPos As cGeoPos, ByVal oModelFahne3DInit As cModelWPFahne3D, ByVal oModelRing3DInit As cModelWPRing3D)
            oEngine = engine
            Me.oModelFahne3D = oModelFahne3DInit
            Me.oModelRing3D = oModelRing3DInit
            udtTyp = enumTyp.enWegPunkt

            ' Initialisierung mit Kartenadaten
            InitEngine()

            ' Position setzen, 
            Me.Position = geoPos
        End Sub
        Public Sub New(ByVal engine As cEngine, ByVal geoPos As cGeoPos, ByVal oModelFahne3DInit As cModelWPFahne3D, ByVal oModelMarkierung3DInit As cModelWPMarkierung3D)
            oEngine = engine
            Me.oModelFahne3D = oModelFahne3DInit
            Me.oModelMarkierung3D = oModelMarkierung3DInit
            udtTyp = enumTyp.enRoutenPunkt

            ' Initialisierung mit Kartenadaten
            InitEngine()

            ' Position setzen, 
            Me.Position = geoPos
        End Sub

        ''' <summary>
        ''' Requires oEngine to be set already, because the handlers are attached to oEngine and its
        ''' dxCore.
        ''' </summary>
        Private Sub InitEngine()

            ' für Batch Datenzulieferung siehe auch cMap_Batch

            ' nun gemeinsame Erweiterungsstruktur, nur Text ------------------------
            Init()

            AddHandler oEngine.Referenzkachel_Changed, AddressOf On_MapChanged
            AddHandler oEngine.dxCore.dxRender, AddressOf On_Render
        End Sub
#End Region


        ' Initialisierung (Leistung für Batch)
        Private Sub Init()

            ' The Nothing checks keep existing labels on repeated calls; texts come from the point
            ' number at this moment and the WPNummer setter keeps them current.
            If txtFlag Is Nothing Then
                Dim fontDirectX As System.Drawing.Font
                fontDirectX = DrawTools.Font3D(10.0!, Drawing.FontStyle.Bold)

                Dim sngFontSize As Single
                ' Waypoints get a 9-point flag label; route and alarm-zone points get 11.
                If udtTyp = enumTyp.enWegPunkt Then
                    sngFontSize = 9.0!
                Else
                    sngFontSize = 11.0!
                End If

                ' The flag label stands vertical to the chart, while the footer label below lies
                ' flat on it; both start at the origin and get their pixel position in On_Render.
                txtFlag = New cText3D(oEngine.dxCore, New Microsoft.DirectX.Vector3(0.0!, 0.0!, 0.0!), ObjCoordRef.enuReverence_Pixel, fontDirectX, sngFontSize, MyBase.WPNummer.ToString("0"), Color.Black, 0.5!)
                txtFlag.AlphaRotation = ObjAlphaRotation.chartUpDirection
                txtFlag.GammaRotation = ObjGammaRotation.verticalToChart
                txtFlag.alignObject = ContentAlignment.MiddleCenter
            End If

            If txtFuss Is Nothing Then
                Dim fontDirectX As System.Drawing.Font
                fontDirectX = DrawTools.Font3D(10.0!, Drawing.FontStyle.Bold)

                txtFuss = New cText3D(oEngine.dxCore, New Microsoft.DirectX.Vector3(0.0!, 0.0!, 0.0!), ObjCoordRef.enuReverence_Pixel, fontDirectX, 11.0!, " " & MyBase.WPNummer.ToString("0"), Color.Black, 0.5!)
                txtFuss.AlphaRotation = ObjAlphaRotation.chartUpDirection
                txtFuss.GammaRotation = ObjGammaRotation.flatOnChart
                txtFuss.alignObject = ContentAlignment.MiddleCenter
            End If
        End Sub

        Public Property Engine() As cEngine
            Get
                Return oEngine
            End Get
            Set(ByVal value As cEngine)
                ' Unhooks the old engine first, so a replaced engine no longer drives this point's
                ' redraws or pixel updates.
                If Not oEngine Is Nothing Then
                    RemoveHandler oEngine.Referenzkachel_Changed, AddressOf On_MapChanged
                    RemoveHandler oEngine.dxCore.dxRender, AddressOf On_Render
                End If
                oEngine = value
                If Not oEngine Is Nothing Then
                    AddHandler oEngine.Referenzkachel_Changed, AddressOf On_MapChanged
                    AddHandler oEngine.dxCore.dxRender, AddressOf On_Render

                    ' Setting Nothing leaves the point detached, keeping its last pixel position.
                    Update_PixelPos()
                    oEngine.setUpdateFlag()
                End If
            End Set
        End Property

        ' Prüfung, ob diesen Punkt erreicht wurde
        Public Function CheckPoint(ByVal oGeoPos As cGeoPos, ByVal sngWPErreichtDistanz_sm As Single) As Boolean

            ' Returns True only on the first call that finds oGeoPos within the distance; later
            ' calls inside it skip the inner If and return the Boolean default False. Example with
            ' limit 0.1 and distances 0.3, 0.05, 0.02, 0.2, 0.08: False, True, False, False, True.
            If oGeoPos.Distanz_Sm(Position) <= sngWPErreichtDistanz_sm Then
                If Not blnEreicht Then
                    blnEreicht = True
                    Return True
                End If
            Else
                blnEreicht = False
                Return False
            End If
        End Function


        Public Overrides Property Aktiv() As Boolean
            Get
                Return MyBase.Aktiv
            End Get
            Set(ByVal Value As Boolean)
                MyBase.Aktiv = Value
                ' Deactivating also clears MOB; activating leaves MOB unchanged.
                If Not Value Then MOB = False
                If Not oEngine Is Nothing Then
                    oEngine.setUpdateFlag()
                End If
            End Set
        End Property
        Public Overrides Property WPNummer() As Integer
            Get
                Return MyBase.WPNummer
            End Get
            Set(ByVal Value As Integer)
                Dim blnChanged As Boolean
                blnChanged = (MyBase.WPNummer <> Value)
                MyBase.WPNummer = Value

                ' Labels are refreshed only while an engine is attached; this relies on Init
                ' having created them.
                If Not oEngine Is Nothing Then

                    ' Methode Textflagge 3.5.7, 4.2.7 
                    txtFlag.Text = MyBase.WPNummer.ToString("0")
                    txtFuss.Text = MyBase.WPNummer.ToString("0")

                    oEngine.setUpdateFlag()
                End If
            End Set
        End Property


        Public Property Selected() As Boolean
            Get
                Return blnSelected
            End Get
            Set(ByVal Value As Boolean)
                ' Requests a redraw only on an actual change, unlike the other setters.
                Dim blnChanged As Boolean = (blnSelected <> Value)
                blnSelected = Value
                If blnChanged Then
                    If Not oEngine Is Nothing Then
                        oEngine.setUpdateFlag()
                    End If
                End If
            End Set
        End Property
        Public Overrides Property Name() As String
            Get
                Return MyBase.Name
            End Get
            Set(ByVal Value As String)
                MyBase.Name = Value
                If Not oEngine Is Nothing Then
                    oEngine.setUpdateFlag()
                End If
            End Set
        End Property
        Public Overrides Property Position() As cGeoPos
            Get
                Return MyBase.Position
            End Get
            Set(ByVal Value As cGeoPos)
                ' Nothing is stored as is; otherwise a new cGeoPos built from x and y is stored,
                ' not the caller's object. Resetting blnEreicht lets CheckPoint report arrival at
                ' the new location.
                If Value Is Nothing Then
                    MyBase.Position = Value
                Else
                    MyBase.Position = New cGeoPos(Value.x, Value.y)
                End If
                blnEreicht = False
                Update_PixelPos()

                If Not oEngine Is Nothing Then
                    oEngine.setUpdateFlag()
                End If
            End Set
        End Property
        Public ReadOnly Property PixPosition() As cPixPos
            Get
                Return posPix
            End Get
        End Property

        Public Function isPixelPos(ByVal posPix_Check As cPixPos) As Boolean
            ' Hit test that passes when both coordinates lie strictly within 10 pixels. Example:
            ' point (100,100) matches (109,95) but not (110,100).
            If posPix.x > posPix_Check.x - 10.0! And posPix.x < posPix_Check.x + 10.0! Then
                If posPix.y > posPix_Check.y - 10.0! And posPix.y < posPix_Check.y + 10.0! Then
                    Return True
                End If
            End If
            Return False
        End Function

        Private Sub Update_PixelPos()
            ' Without an engine the cached pixel position keeps its last value, (0,0) at first.
            If oEngine Is Nothing Then Exit Sub
            posPix = oEngine.mapPix_Geo(MyBase.Position)
        End Sub
        Private Sub On_MapChanged(ByVal sender As Object)
            Update_PixelPos()

        End Sub


        ''' <summary>
        ''' Raised for every render layer; draws only on layer 3, and only for active points inside
        ''' the visible map area.
        ''' </summary>
        Private Sub On_Render(ByVal sender As Object, ByVal intEbene As Integer)
            If oEngine Is Nothing Then Exit Sub
            If intEbene <> cintEbene Then Exit Sub

            If Not Aktiv Then Exit Sub
            ' nur, wenn im Umfeld
            If Not oEngine.isPositioninMap(Position) Then Exit Sub

            ' With a ring model, MOB empties the flag text and draws the ring; otherwise the flag
            ' shows the WP resource text and no ring is drawn. The footer label is drawn only when
            ' there is no ring but there is a flag model.
            If TypeOf oModelRing3D Is cModelWPRing3D Then
                If MOB Then
                    txtFlag.Text = ""
                    DrawModel(oModelRing3D)
                Else
                    txtFlag.Text = My.Resources.WP
                End If
            ElseIf Not txtFuss Is Nothing And Not oModelFahne3D Is Nothing Then
                ' Footer sits 18 pixels from the point along the chart rotation: at rotation 0 the
                ' offset is (0,-18), at 90 it is (18,0).
                Dim sngOffset As Single = CSng(oEngine.dxCore.ChartRotation / 180 * Math.PI)
                Dim sngX As Single = CSng(18 * Math.Sin(sngOffset))
                Dim sngY As Single = CSng(-18 * Math.Cos(sngOffset))
                txtFuss.Pos_Pixel = New Microsoft.DirectX.Vector3(posPix.x + sngX, posPix.y + sngY, -1.0!)
                txtFuss.Draw()
            End If

            If TypeOf oModelAlarmZonePunkt Is cModelAlarmZonePunkt Then
                DrawModel(oModelAlarmZonePunkt)
            End If

            If TypeOf oModelFahne3D Is cModelWPFahne3D Then
                DrawModel(oModelFahne3D)
                If Not txtFlag Is Nothing And Not oModelFahne3D Is Nothing Then
                    ' Flag label offset is 12 pixels, turned a further 90 degrees: at rotation 0
                    ' it is (12,0), at 90 it is (0,12); drawn at z -25.
                    Dim sngOffset As Single = CSng((oEngine.dxCore.ChartRotation + 90.0!) / 180 * Math.PI)
                    Dim sngX As Single = CSng(12 * Math.Sin(sngOffset))
                    Dim sngY As Single = CSng(-12 * Math.Cos(sngOffset))
                    txtFlag.Pos_Pixel = New Microsoft.DirectX.Vector3(posPix.x + sngX, posPix.y + sngY, -25.0!)
                    txtFlag.Draw()
                End If
            End If

            If TypeOf oModelMarkierung3D Is cModelWPMarkierung3D Then
                ' The route-point marker is shown only while Selected is true.
                If blnSelected Then
                    DrawModel(oModelMarkierung3D)
                End If
            End If
        End Sub
        ''' <summary>
        ''' Centres a model on the cached pixel position and skips Nothing or invisible models; z
        ''' defaults to 0, and no caller here passes one.
        ''' </summary>
        Private Sub DrawModel(ByVal oModel As c3DObjekt, Optional ByVal z As Single = 0)
            If oModel Is Nothing Then Exit Sub
            If Not oModel.Visible Then Exit Sub

            ' Bilschirmkoordinate -> Bildmitte
            oModel.Pos_Pixel = New Microsoft.DirectX.Vector3(posPix.x, posPix.y, z)

            ' Draw
            oModel.Draw()
        End Sub

        Public Sub Dispose()
            ' Repeated calls return at once; errors while unhooking are swallowed so that the
            ' references are still cleared.
            If blnDisposed Then Exit Sub

            Try
                If Not oEngine Is Nothing Then
                    RemoveHandler oEngine.Referenzkachel_Changed, AddressOf On_MapChanged
                    RemoveHandler oEngine.dxCore.dxRender, AddressOf On_Render
                End If
            Catch ex As Exception
            End Try
            oModelFahne3D = Nothing
            oModelRing3D = Nothing
            oModelMarkierung3D = Nothing
            txtFlag = Nothing
            txtFuss = Nothing

            blnDisposed = True
        End Sub

    End Class
End Namespace
