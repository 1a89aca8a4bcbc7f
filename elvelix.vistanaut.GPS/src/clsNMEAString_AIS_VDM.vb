''' <summary>
''' Assembles the payload of AIS VDM sentences that span up to nine parts. IsComplete reports
''' when the last part has been added.
''' </summary>
Public Class clsNMEAString_AIS_VDM
    Inherits clsNMEAString
    'SAMPLE:
    '!AIVDM,1,1,,B,15MvlfPP00Jt@2VPN`HV?w?@0\76,0*53

    'Valide Kennungen
    '!AIVDM = empfangene AIS-Kommunikation von einem anderen Schiff oder landest
    '!AIVDO = AIS-Information on own vessel
    '!AISRT = Intermecheanical Marine Systems AIS Repeater


    Public oAnzahlZeilen As New clsNavDataField_Integer 'Anzahl Zeilen/Telegrammen für die Nachricht
    Public oNummerZeile As New clsNavDataField_Integer  'aktuelle Zeile/Telegramm für die aktuelle Nachricht
    Public oMessageID As New clsNavDataField_Integer   'Fortlaufende Nummer (bei multiple sequential messages)
    Public oAISChannel As New clsNavDataField_String    'AIS-Kanal (A/B/1/2)
    Public oBinaryData As New clsNavDataField_String

    Dim blnComplete As Boolean = False
    Dim intLetzteZeile As Integer = 0      'zuletzt angefügte Zeile der aktuellen Nachricht (0 = keine)
    Dim intLetzteMessageID As Integer = 0
    Dim intLetzteAnzahl As Integer = 0

    Public Overloads Overrides Sub AnalyseInput(ByVal strInput As String)
        Try
            'Analysiere AIS-Telegramm
            Dim stData() As String = Split(strInput, ",")
            Dim intAnz As Integer

            intAnz = stData.GetUpperBound(0)
            stData(intAnz) = clsNMEAString.CutChecksum(stData(intAnz))

            oAnzahlZeilen.Value = Val(stData(1))      'Anzahl Zeilen/Telegrammen für die Nachricht
            oNummerZeile.Value = Val(stData(2))      'aktuelle Zeile/Telegramm für die aktuelle Nachricht
            oMessageID.Value = Val(stData(3))       'Fortlaufende Nummer (bei multiple sequential messages)
            oAISChannel.Value = stData(4)          'AIS-Kanal (A/B/1/2)
            ' Field 6, the fill bits, is not read.
            Dim strDatenzeile As String = stData(5)    'Datenzeile

            'Input Validation
            Dim validInput As Boolean = True

            ' Each part must satisfy these ranges, and its part number must not exceed the
            ' part count. The channel may be empty.
            If Not (oAnzahlZeilen.Value >= 1 And oAnzahlZeilen.Value <= 9) Then validInput = False
            If Not (oNummerZeile.Value >= 1 And oNummerZeile.Value <= 9) Then validInput = False
            If Not (oMessageID.Value >= 0 And oMessageID.Value <= 9) Then validInput = False
            If (oNummerZeile.Value > oAnzahlZeilen.Value) Then validInput = False
            If Not (oAISChannel.Value = "A" Or oAISChannel.Value = "B" Or oAISChannel.Value = "1" Or oAISChannel.Value = "2" Or oAISChannel.Value = "") Then validInput = False

            'Weiterverarbeitung bei erfolgreicher Validierung
            If validInput Then
                'Message Assembly: Fortlaufende Aneinanderreihung der Datenzeilen
                If oNummerZeile.Value = 1 Then
                    oBinaryData.Value = strDatenzeile
                    intLetzteZeile = 1
                ElseIf intLetzteZeile <> 0 And oNummerZeile.Value = intLetzteZeile + 1 And oMessageID.Value = intLetzteMessageID And oAnzahlZeilen.Value = intLetzteAnzahl Then
                    oBinaryData.Value = oBinaryData.Value & strDatenzeile
                    intLetzteZeile = oNummerZeile.Value
                Else
                    'Zeile passt nicht zur laufenden Nachricht: verwerfen
                    oBinaryData.Reset()
                    intLetzteZeile = 0
                End If
                intLetzteMessageID = oMessageID.Value
                intLetzteAnzahl = oAnzahlZeilen.Value

                'Completion-Status updaten
                If intLetzteZeile <> 0 And oNummerZeile.Value = oAnzahlZeilen.Value Then
                    blnComplete = True
                Else
                    blnComplete = False
                End If

                State = clsNMEAString.enumState.enValid

            Else 'if Not ValidInput
                'Reset AIS_VDM Werte
                Reset()
                State = clsNMEAString.enumState.enInvalid
            End If
            ' Updated for valid and invalid sentences alike, but not when an exception occurs.
            LastInput = Now
        Catch ex As Exception
            ' Sentences with fewer than six fields end here and keep the payload assembled so
            ' far.
            State = clsNMEAString.enumState.enError
        End Try
    End Sub

    Public Overrides ReadOnly Property Kennung() As String
        Get
            Return "VDM"
        End Get
    End Property

    Private Sub Reset()
        oAnzahlZeilen.Reset()
        oNummerZeile.Reset()
        oMessageID.Reset()
        oAISChannel.Reset()
        oBinaryData.Reset()
        State = clsNMEAString.enumState.enNo
        blnComplete = False
        intLetzteZeile = 0
    End Sub

    Public Overrides ReadOnly Property IsComplete() As Boolean
        Get
            Return blnComplete
        End Get
    End Property

    Public Overrides Function CreateOutput() As String
        Return ""
    End Function

    Public Sub New()
        TimeoutTimestamp = 190000
    End Sub
End Class
