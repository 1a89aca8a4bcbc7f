Imports elvelix.vistanaut.Config
Imports elvelix.TeamDevelopment

Imports TeamKernel
Imports BelneNix

Partial Public Class frmLogBuch
    Inherits BelneNix.Form_DK

#Region "Member"

#Region "Deklarationen"

#End Region

#End Region

#Region "Construktor"
    ''' <summary>
    ''' Dead-reckoning is enabled only when the logbook's status is KoppelNav or GPS; any other
    ''' status leaves it off.
    ''' </summary>
    Public Sub New(ByVal oLogInit As clsLogBuch)
        ' Set before InitializeComponent so it is already True while the designer code runs.
        Me.blnInit = True
        'Dieser Aufruf ist für den Designer erforderlich.
        Me.InitializeComponent()

        ' oLogInit must not be Nothing, because the next statement reads its navigation status at
        ' once.
        Me.oLog = oLogInit

        'Ernstall: kein KoppelNav machen, wenn Logbuch fremd
        blnNavDaten = oLog.Item(Nothing) = clsLogBuch.enumNavStaus.enKoppelNav _
            Or oLog.Item(Nothing) = clsLogBuch.enumNavStaus.enGPS


        ' Takes the current UTC time and converts it to the configured time zone, so the starting
        ' date follows the setting rather than the PC clock.
        Me.datDatumLokal = System.DateTime.UtcNow
        Me.datDatumLokal = TeamTools.UTCToDatesetting(datDatumLokal, CType(clsDaten.ZeitzoneKennung, TeamKernel.TeamTools.enumTimezone))

        ' Tooltips follow the configuration once, when the form is created.
        Me.ToolTip_DK1.Active = clsDaten.TooltipsAktiv

        'Fügen Sie alle Initialisierungen nach dem Aufruf zu InitializeComponent() hinzu.

    End Sub ' New


#End Region

#Region "Private Methoden"

    ''' <summary>
    ''' Stores the new logbook type first, so ControlsAnpassen runs only after the view has changed.
    ''' </summary>
    Private Sub SetAnsicht(ByVal value As clsLogBuch.enumLogbuchTyp)
        Me.oLog.LogbuchTyp = value
        ControlsAnpassen()

    End Sub

#End Region

End Class ' frmLogBuch
