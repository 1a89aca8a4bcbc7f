' Declares the main form's four component fields WithEvents, so their events can be handled with
' Handles clauses.
Imports BelneNix
Imports TeamControls_V2

Imports elvelix.vistanaut

Partial Public Class frmMain

    Inherits BelneNix.Form_DK

#Region "Designer"

#End Region

    Private WithEvents oGPS As GPS.clsGPS
    Private WithEvents oEngine As ChartEngine.cEngine
    ''' <summary>
    ''' Only this field is created at declaration; the other three stay Nothing until assigned.
    ''' </summary>
    Private WithEvents oLog As New Logbuch.clsLogBuch
    Private WithEvents oKurspilot As clsKurspilot

End Class
