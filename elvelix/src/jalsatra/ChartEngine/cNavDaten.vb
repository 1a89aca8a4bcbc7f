' Keeps the current position and the KueG and VueG values, and copies them to the engine's Schiff,
' Vorauspeilung, Wendewinkel and Distanzringe objects. Each SetNavDaten overload and each change
' of Kartenausrichtung ends in Update, which also sets the engine's ChartRotation according to the
' orientation mode.
Imports elvelix.jalsatra.VistaCore

Namespace jalsatra.ChartEngine
Public Class cNavDaten
    ' -------------------------------------------------------
    ' Referenzen
    ' -------------------------------------------------------
    Private oEngine As cEngine = Nothing

    Private blnAktiv As Boolean = False
    Private sngKueG_Schiff As Single = 0.0F
    ''' <summary>
    ''' VueG used until the first three-argument SetNavDaten call.
    ''' </summary>
    Private sngVueG_Schiff As Single = 5.0F
    Private oPos As New cGeoPos(0.0F, 0.0F)
    ''' <summary>
    ''' Set only by the three-argument SetNavDaten or the NavDaten_Valid setter.
    ''' </summary>
    Private blnPosValid As Boolean = False
    Private enSchifftyp As enumSchifftyp = enumSchifftyp.segel
    Private enKartenausrichtung As enumKartenausrichtung = enumKartenausrichtung.none

    Public Sub New(ByVal engine As cEngine)
        oEngine = engine
    End Sub

    Public Event AktivChanged(ByVal blnAktiv As Boolean)
    Public Property Aktiv() As Boolean
        Get
            Return blnAktiv
        End Get
        Set(ByVal Value As Boolean)
            ' Only a real change forwards the value to the engine's Schiff and raises
            ' AktivChanged, so repeated assignments of the same value do nothing.
            If blnAktiv <> Value Then
                oEngine.Schiff.Aktiv = Value
                blnAktiv = Value
                RaiseEvent AktivChanged(blnAktiv)
            End If
        End Set
    End Property

    Public Property Kartenausrichtung() As enumKartenausrichtung
        Get
            Return enKartenausrichtung
        End Get
        Set(ByVal Value As enumKartenausrichtung)
            ' Update runs only on a change, so assigning the same mode does not recalculate the
            ' chart rotation.
            If enKartenausrichtung <> Value Then
                enKartenausrichtung = Value
                Update()
            End If
        End Set
    End Property

    ''' <summary>
    ''' This overload also marks the position valid; the position-only overload below leaves KueG,
    ''' VueG and the valid flag as they were.
    ''' </summary>
    Public Sub SetNavDaten(ByVal oPos As cGeoPos, ByVal sngKueg As Single, ByVal sngVueg As Single)
        sngKueG_Schiff = sngKueg

        sngVueG_Schiff = sngVueg
        Me.oPos = oPos
        blnPosValid = True

        oEngine.Schiff.Position = Me.oPos
        oEngine.Vorauspeilung.Position = Me.oPos
        oEngine.Wendewinkel.Position = Me.oPos
        oEngine.Distanzringe.Position = Me.oPos
        Update()
    End Sub

    Public Sub SetNavDaten(ByVal oPos As cGeoPos)
        Me.oPos = oPos
        oEngine.Schiff.Position = Me.oPos
        oEngine.Vorauspeilung.Position = Me.oPos
        oEngine.Wendewinkel.Position = Me.oPos
        oEngine.Distanzringe.Position = Me.oPos
        Update()
    End Sub

    Public Property NavDaten_Valid() As Boolean
        Get
            Return blnPosValid
        End Get
        Set(ByVal Value As Boolean)
            blnPosValid = Value
        End Set
    End Property

    Public Sub Update()
        ' course_up turns the chart by the angle from Winkel_von_RWK minus 90, north_up forces 0,
        ' and none leaves the engine's rotation as it was.
        Dim sngKueg_WRA As Single = cGeoPos.Winkel_von_RWK(sngKueG_Schiff) - 90

        Select Case enKartenausrichtung
            Case enumKartenausrichtung.north_up
                oEngine.ChartRotation = 0
            Case enumKartenausrichtung.course_up
                oEngine.ChartRotation = sngKueg_WRA
            Case enumKartenausrichtung.none
        End Select

        ' The overlay values are refreshed in every mode, including none.
        oEngine.Vorauspeilung.VuegG = sngVueG_Schiff
        oEngine.Vorauspeilung.KuegG = sngKueG_Schiff

        oEngine.Wendewinkel.KuegG = sngKueG_Schiff
        oEngine.Schiff.KuegG = sngKueG_Schiff
    End Sub

    Public ReadOnly Property Position() As cGeoPos
        Get
            Return oPos
        End Get
    End Property

    Public ReadOnly Property KueG() As Single
        Get
            Return sngKueG_Schiff
        End Get
    End Property

    Public ReadOnly Property VueG() As Single
        Get
            Return sngVueG_Schiff
        End Get
    End Property

    Public ReadOnly Property Schifftyp() As enumSchifftyp
        Get
            Return enSchifftyp
        End Get
    End Property

End Class
End Namespace
