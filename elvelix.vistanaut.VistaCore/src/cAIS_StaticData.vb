Option Strict On
Option Explicit On
Imports System.Math
Imports System.DateTime

''' <summary>
''' Holds one vessel's identity and voyage data. -1 and empty strings mean not yet received.
''' </summary>
Public Class cAIS_StaticData
  Private Const clngTimeoutData1 As Integer = 190000      '190 sec minimale Zeit Static Data
  Private Const clngTimeoutData2 As Integer = 370000      '370 sec maximale Zeit Static Data
  Private blnValid As Boolean                         'Soll später ab- und zugeschaltet werden
  Private datTimestamp As DateTime

  Public intMessageID As Integer                      '1,2,3
  Public intRepeatIndicator As Integer                'Normal
  Public lngMMSIUserID As Long                        'Nummer des Schiffes / 9-stellig numerisch
  Public intAIS_Version As Integer = -1               'AIS Version
  Public lngIMO_Nummer As Long = 0                   'IMO Nummer
  Public strRufzeichen As String = ""               'Rufzeichen / max. 7 Zeichen
  Public strSchiffsname As String = ""            'Schiffsname
  Public intSchiffstyp As Integer = -1                'Schiffstyp / 20-99
  Public lngAbmessungen As Long = -1                  'Abmessungen in m / in 6 Einzelwerte gesplittet / 0 to 511
  Public intArt_PosGeraet As Integer = -1              'Art des Positionsortungsgerätes
  Public strETA_UTC As String = ""                 'Estimated time of arrival / in ‘Real UTC’ time
  Public intTiefgang As Integer = -1                  'Darf nicht größer als 5:20,5/Integer
  Public strBestimmungsort As String = ""       'Bestimmungsort Knotenbezeichnung / max. 20 Zeichen

  Sub New()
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
      ' Assign UTC values only, because the timeout checks measure against DateTime.UtcNow.
      Me.datTimestamp = Value
    End Set
  End Property

  Public Function isTimeout_1() As Boolean
    Dim lngMs As Long
    ' Whole seconds times 1000 are compared with the millisecond limit, so 190 s is still fresh
    ' and 191 s is timed out. An unset timestamp (DateTime.MinValue) always times out.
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

  ''' <summary>
  ''' Stays -1 until a vessel number is stored.
  ''' </summary>
  Public ReadOnly Property ObjectID() As Long
    Get
      Return Me.lngMMSIUserID
    End Get
  End Property

End Class
