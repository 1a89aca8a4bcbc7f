' Holds one GRIB grid point: its position, its record id and its grid column and row, plus wind or
' current values read from one database row. The constructor's flag fixes whether SetValues reads
' the Flow_ or the Wind_ column pair. Each raw column becomes a structGRIBValue that records
' whether a value exists, and ConvertVU2SpeedDirection then turns the pair into speed and
' direction. Fields of the kind that was not chosen keep their defaults, so their blnExist stays
' False.
Imports elvelix.vistanaut.Vistacore

Namespace vistanaut.ChartEngine
Public Class cGRIB_Point_Light
    ' >--- 29.11.2007 ---<
    ' klasse um die punkte auf genauigkeit zu Prüfen. kann mit nur hoddelwert für Threads verwendet werden
#Region " Klassenvariable "

    Private posGeo As New cGeoPos(0.0!, 0.0!)
    ''' <summary>
    ''' Stays -1 until DBID is set; X and Y follow the same rule.
    ''' </summary>
    Private intDBID As Integer = -1  ' Records-ID in der GRIB-Tabelle 
    Private intX As Integer = -1 ' zugehörige X-Spalte 
    Private intY As Integer = -1 ' zugehörige Y-Zeile

    Private datDatumUhrzeit As DateTime
    ''' <summary>
    ''' Wind0/Wind1 and Flow0/Flow1 hold the two raw components, and the Speed/Direction fields hold
    ''' what ConvertVU2SpeedDirection derives from them.
    ''' </summary>
    Public oWind0 As structGRIBValue
    Public oWind1 As structGRIBValue
    Public oWindDirection As structGRIBValue
    Public oWindSpeed As structGRIBValue

    Public oFlow0 As structGRIBValue
    Public oFlow1 As structGRIBValue
    Public oFlowDirection As structGRIBValue
    Public oFlowSpeed As structGRIBValue

    ' --->   für gribs nicht benötigt <---
    Private idxTime As Integer = -1 ' welcher Zeit-Index im Record
    ' --->

    Protected blnFlowFile As Boolean

#End Region 'Klassenvariable 

    ' in der Klasse sollen nur AbfrageWert vorhanden sein , keine Berechnung der Geschwindigkeit Richtung

    Public Sub New(ByVal blnFlowFileInit As Boolean)
        ' The flag is fixed for the object's lifetime and decides which column pair every
        ' SetValues call reads.
        blnFlowFile = blnFlowFileInit
    End Sub

#Region " Eigenschaften "
    Public Property DBID() As Integer
        Get
            Return intDBID
        End Get
        Set(ByVal Value As Integer)
            Me.intDBID = Value
        End Set
    End Property

  
    Public Property X() As Integer
        Get
            Return intX
        End Get
        Set(ByVal Value As Integer)
            Me.intX = Value
        End Set
    End Property
    Public Property Y() As Integer
        Get
            Return intY
        End Get
        Set(ByVal Value As Integer)
            intY = Value
        End Set
    End Property

#End Region 'Eigenschaften

    Public Sub SetValues(ByVal dr As System.Data.OleDb.OleDbDataReader)
        With Me
            If blnFlowFile Then
                ' Uses the overload with bln0IsValid left True, so a stored 0 counts as an
                ' existing value and only DBNull marks a column as missing.
                .oFlow0 = GetGRIB_Value(dr.Item("Flow_0"))
                .oFlow1 = GetGRIB_Value(dr.Item("Flow_1"))
                ' False picks the 90° base angle for currents; wind below uses 270°.
                ConvertVU2SpeedDirection(.oFlow0, .oFlow1, .oFlowSpeed, .oFlowDirection, False)
            Else
                .oWind0 = GetGRIB_Value(dr.Item("Wind_0"))
                .oWind1 = GetGRIB_Value(dr.Item("Wind_1"))
                ConvertVU2SpeedDirection(.oWind0, .oWind1, .oWindSpeed, .oWindDirection, True)
            End If

        End With
    End Sub
    Private Sub WinkelControlle(ByRef sngDir As Single)
        ' Lifts a negative angle by 360 and wraps the result into [0, 360); e.g. -90 becomes 270
        ' and 450 becomes 90. This works only for inputs above -360, which both formulas in
        ' ConvertVU2SpeedDirection always give.
        sngDir = (sngDir + 360.0!) Mod 360.0!
    End Sub

    Public Sub ConvertVU2SpeedDirection(ByVal oVal0 As structGRIBValue, ByVal oVal1 As structGRIBValue, ByRef oSpeed As structGRIBValue, ByRef oDir As structGRIBValue, Optional ByVal blnAdjustWindMax As Boolean = False)
        ' Speed and direction exist only when both components exist; otherwise their sngValue
        ' keeps whatever the ByRef target held before.
        oSpeed.blnExist = oVal0.blnExist And oVal1.blnExist
        oDir.blnExist = oVal0.blnExist And oVal1.blnExist
        If oVal0.blnExist = True And oVal1.blnExist = True Then
            ' Magnitude of the component pair, e.g. components 3 and 4 give a speed of 5.
            oSpeed.sngValue = CSng(System.Math.Sqrt(oVal0.sngValue * oVal0.sngValue + oVal1.sngValue * oVal1.sngValue))
            If blnAdjustWindMax = True Then
                ' The angle is Atan2(second, first) passed through RadToGrad; if it is 53.13, wind
                ' direction is 270 - 53.13 = 216.87 and current direction is 90 - 53.13 = 36.87.
                oDir.sngValue = 270.0! - CSng(TeamKernel.TeamTools.RadToGrad(System.Math.Atan2(oVal1.sngValue, oVal0.sngValue)))
            Else
                oDir.sngValue = 90.0! - CSng(TeamKernel.TeamTools.RadToGrad(System.Math.Atan2(oVal1.sngValue, oVal0.sngValue)))
            End If
            oSpeed.blnExist = True
            oDir.blnExist = True
            WinkelControlle(oDir.sngValue)
        End If
    End Sub

    ''' <summary>
    ''' Accepts only values strictly between the two bounds; values at a bound or outside it, and
    ''' DBNull, are marked as not existing.
    ''' </summary>
    Private Function GetGRIB_Value(ByVal oDBItem As Object, ByVal sngValidMin As Single, ByVal sngValidMax As Single) As structGRIBValue
        If oDBItem Is System.DBNull.Value Then
            GetGRIB_Value.blnExist = False
        ElseIf CSng(oDBItem) > sngValidMin And CSng(oDBItem) < sngValidMax Then
            GetGRIB_Value.blnExist = True
            GetGRIB_Value.sngValue = CSng(oDBItem)
        Else
            GetGRIB_Value.blnExist = False
        End If
    End Function
    Private Function GetGRIB_Value(ByVal oDBItem As Object, Optional ByVal bln0IsValid As Boolean = True) As structGRIBValue
        If oDBItem Is System.DBNull.Value Then
            GetGRIB_Value.blnExist = False
        ElseIf bln0IsValid = False And Math.Abs(CSng(oDBItem)) < 0.000001 Then
            GetGRIB_Value.blnExist = False
        Else
            GetGRIB_Value.blnExist = True
            GetGRIB_Value.sngValue = CSng(oDBItem)
        End If
    End Function

    Public Overridable Property Position() As cGeoPos
        Get
            Return Me.posGeo
        End Get
        Set(ByVal Value As cGeoPos)
            ' Copies the coordinates into this object's own cGeoPos, so the caller's instance is
            ' not kept; the getter hands out that internal instance.
            posGeo.x = Value.x
            posGeo.y = Value.y
        End Set
    End Property

    Structure structGRIBValue
        Dim blnExist As Boolean
        Dim sngValue As Single
        ''' <summary>
        ''' Default property: formats the value with strFormat when it exists, otherwise returns
        ''' strDefault.
        ''' </summary>
        Default Public ReadOnly Property Text(ByVal strFormat As String, Optional ByVal strDefault As String = "") As String
            Get
                If blnExist = True Then
                    Return sngValue.ToString(strFormat)
                Else
                    Return strDefault
                End If

            End Get

        End Property
    End Structure

End Class
End Namespace
