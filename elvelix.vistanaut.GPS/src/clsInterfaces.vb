' Gives static entry points for the port settings dialog and the satellite info dialog, both
' working on one clsGPS that must be assigned through GPS first. ConfigPorts passes the current
' ports and stored type to the settings dialog. On OK it copies the type, saves ports, baud rates
' and type to the config, and rereads the settings. Either way, both dialogs end by refreshing the
' state of the GPS and AIS ports.
Option Strict On
Imports TeamControls
Imports TeamKernel

#Region "Subclass 'clsInterfaces'"
Public Class clsInterfaces
    'Datenspeicher
    Shared oGPS As clsGPS

    Public Shared WriteOnly Property GPS() As clsGPS
        Set(ByVal Value As clsGPS)
            oGPS = Value
        End Set
    End Property

    'Konfiguration Ports
    Public Shared Sub ConfigPorts()
        Dim frmLocal As New frmEinstellungen(oGPS.PortGPS,
                                                DirectCast(elvelix.vistanaut.Config.clsDaten.GPSTyp, clsGPSTyp.enumGPSTyp),
                                                oGPS.PortAIS)

        If frmLocal.ShowDialog() = DialogResult.OK Then
            ' GPS-Typ übernehmen
            oGPS.GPSTyp = frmLocal.GPSTyp
            ' Port-Einstellungen übernehmen und abspeichern
            elvelix.vistanaut.Config.clsDaten.GPSPortName = oGPS.PortGPS.PortName
            elvelix.vistanaut.Config.clsDaten.GPSBaudrate = oGPS.PortGPS.BaudRate

            ' Stored as the enum's number, so the order of the enumGPSTyp members fixes what the
            ' saved value means.
            elvelix.vistanaut.Config.clsDaten.GPSTyp = CInt(oGPS.GPSTyp)

            elvelix.vistanaut.Config.clsDaten.AISPortName = oGPS.PortAIS.PortName
            elvelix.vistanaut.Config.clsDaten.AISBaudrate = oGPS.PortAIS.BaudRate

            elvelix.vistanaut.Config.clsDaten.Save()

            'Einstellungen neu auslesen
            oGPS.ReadSettings()
        End If

        frmLocal.Dispose()

        oGPS.PortGPS_SetState()
        oGPS.PortAIS_SetState()
    End Sub

    'Dialog
    Public Shared Sub SatellitenInfo()
        ' Timer aktivieren -> Dialog aktualisieren
        oGPS.Activate_PortTimer()

        'Dialog direkt anzeigen und dann verarbeiten
        Dim frmLocal As New frmSatellitenInfo(oGPS)

        frmLocal.ShowDialog()
        frmLocal.Dispose()

        oGPS.PortGPS_SetState()
        oGPS.PortAIS_SetState()
    End Sub
End Class
#End Region
