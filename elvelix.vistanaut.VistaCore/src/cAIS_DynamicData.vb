Option Strict On
Option Explicit On 
Imports System.Math
Imports System.DateTime

''' <summary>
''' Holds one vessel's movement report. Freshness is judged from the UTC timestamp set by
''' UpdateTimestamp.
''' </summary>
Public Class cAIS_DynamicData
  Private Const clngTimeoutData1 As Integer = 190000      '190 sec minimale Zeit Dynamic-Data
  Private Const clngTimeoutData2 As Integer = 370000      '370 sec maximale Zeit Dynamic-Data
  Private blnValid As Boolean                         'Soll später ab- und zugeschaltet werden
  Private datTimestamp As DateTime
  Public intMessageID As Integer                      '1,2,3
  Public intRepeatIndicator As Integer                'Normal
  Public lngMMSIUserID As Long                        'Nummer des Schiffes / 9-stellig numerisch
  Public intNavigationalStatus As Integer             '0-15. In-Fahrt 0
  Public sngRateOfTurn As Single                      'Drehrate -128-127 -127:more than 5-dég/s right, -128:no turn info, +127: more than 5 deg/s left
  Public sngVueG As Single                            'Geschwindigkeit / Knötchen sind skaliert/siehe dort
  Public intPositionAccuracy As Integer               '1:High, 0: Low
  Public sngLaenge As Single                          'Laenge
  Public sngBreite As Single                          'Breite
  Public blnPosValid As Boolean
  Public sngKueG As Single                            'Kurs über Grund / Kursangabe in Grad  /Wenn 360 der Fehlerwert -> 360: nicht verfügbar
  Public sngTrueHeading As Single                     'Wahrer Kurs / Kursangabe in Grad  /Wenn 511 der Fehlerwert -> 511: nicht verfügbar
  Public blnRAIMFlag As Boolean                         'Radiofunktion verfügbar
  Public intCommunicationState As Integer             'TDMA-Slot
  Public intUTCSecond As Integer                      '0-59/meist 60
  Public xUTC As Object                               'UTC

  Sub New()
    ' -1 means no vessel number yet, and ObjectID returns it as is.
    Me.lngMMSIUserID = -1
    Me.blnValid = False
  End Sub

  Public Property Valid() As Boolean
    Get
      Return Me.blnValid
    End Get
    Set(ByVal Value As Boolean)
      Me.blnValid = Value
    End Set
  End Property

  Public Sub UpdateTimestamp()
    Me.datTimestamp = DateTime.UtcNow
  End Sub

  Public Property Timestamp() As DateTime
    Get
      Return Me.datTimestamp
    End Get
    Set(ByVal Value As DateTime)
      ' Assign UTC values only, because both timeout checks compare against DateTime.UtcNow.
      Me.datTimestamp = Value
    End Set
  End Property

  Public Function isTimeout_1() As Boolean
    Dim lngMs As Long
    ' DateDiff counts whole seconds, so 190 s is not yet a timeout and 191 s is. A timestamp never
    ' set stays DateTime.MinValue and always counts as timed out.
    lngMs = DateDiff("s", Me.datTimestamp, DateTime.UtcNow) * 1000
    If lngMs > clngTimeoutData1 Then
      Return True
    End If
    Return False
  End Function

  Public Function isTimeout_2() As Boolean
    Dim lngMs As Long
    ' Same test against the upper limit: true from 371 whole seconds on.
    lngMs = DateDiff("s", Me.datTimestamp, DateTime.UtcNow) * 1000
    If lngMs > clngTimeoutData2 Then
      Return True
    End If
    Return False
  End Function

  Public ReadOnly Property ObjectID() As Long
    Get
      Return Me.lngMMSIUserID
    End Get
  End Property

End Class
