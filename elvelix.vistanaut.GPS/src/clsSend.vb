' Builds waypoint (WPL) and route (RTE) sentences in the format each GPS type expects, gives them
' an NMEA-style checksum and sends them through the port held by the GPS object. The public entry
' points Send_WPL, Send_WPLRoute and Send_Satz each open a log file before sending and close it in
' Finally. Every private sender ends in SendString, which writes to that log, so the private
' senders may only run between those two steps. For a route, each waypoint is sent first as its
' own sentence. Its number is also collected into rows of a route list, and the route sentences
' are sent once all waypoints have gone out.
Option Explicit On 


Imports TeamKernel

''' <summary>
''' Klasse zum Senden von Waypoints an das GPS
''' </summary>
''' <remarks></remarks>
Public Class clsSend

    Const cblnTest As Boolean = True
    ''' <summary>
    ''' Name of the log file. It is created in the application's startup folder and rewritten on
    ''' every public call, so it only holds the sentences of the most recent call.
    ''' </summary>
    Const cstrSendToGPSProtokol As String = "SendToGPSProtokol.txt"
    ''' <summary>
    ''' Log writer. It is valid only between StartProtokol and EndeProtokol. SendString writes to it
    ''' before anything reaches the port.
    ''' </summary>
    Dim sw As IO.StreamWriter
    ''' <summary>
    ''' Supplies GPSTyp, which chooses the sentence format and the numbering range, and PortGPS,
    ''' which carries the sentences.
    ''' </summary>
    Dim oGPS As GPS.clsGPS

    Public Sub New(ByVal oGpsInit As GPS.clsGPS)
        oGPS = oGpsInit
    End Sub

    ''' <summary>
    ''' Passing False for append makes the StreamWriter overwrite any earlier log instead of adding
    ''' to it.
    ''' </summary>
    Private Sub StartProtokol()
        Dim strFile As String
        strFile = Application.StartupPath & "\" & cstrSendToGPSProtokol
        sw = New IO.StreamWriter(strFile, False)
    End Sub
    ''' <summary>
    ''' Called from every public method's Finally block, so the log is closed even when sending
    ''' fails or throws.
    ''' </summary>
    Private Sub EndeProtokol()
        sw.Close()
    End Sub

    ' sendet hier einen Waypoint an das GPS
    ' Übergabe Koordinaten und Nummer Waypoint
    Public Function Send_WPL(ByVal dblBreite As Double, ByVal dblLaenge As Double, ByVal intNr As Integer) As Boolean
        ' StartProtokol runs before the Try, so if the log file cannot be opened, the exception
        ' goes to the caller and EndeProtokol is not reached.
        StartProtokol()
        Try
            ' The GPS type alone decides which sentence builder is used. Each builder returns
            ' False on any error instead of throwing.
            Select Case oGPS.GPSTyp
                Case clsGPSTyp.enumGPSTyp.gpsNMEA_2, clsGPSTyp.enumGPSTyp.gpsNMEA_15, clsGPSTyp.enumGPSTyp.gpsNMEA_3
                    Return SendWPL_NMEA(dblBreite, dblLaenge, intNr)

                Case clsGPSTyp.enumGPSTyp.gpsGarmin
                    Return SendWPL_Garmin(dblBreite, dblLaenge, intNr)

                Case clsGPSTyp.enumGPSTyp.gpsPhilipsLeica_APN8
                    Return SendWPL_APN8(dblBreite, dblLaenge, intNr)

                Case clsGPSTyp.enumGPSTyp.gpsFuruno_30_31
                    ' Furuno needs a transfer command after the waypoint. If the waypoint fails,
                    ' False is returned at once and no transfer is sent.
                    If Not SendWPL_Furuno3031(dblBreite, dblLaenge, intNr) Then Return False
                    Return Send_XFR_Furuno3031()

                Case clsGPSTyp.enumGPSTyp.gpsJRC_JNav_500
                    Return SendWPL_JNAV500(dblBreite, dblLaenge, intNr)

                Case clsGPSTyp.enumGPSTyp.gpsTrimble_NT_Serie
                    Return SendWPL_Trimble(dblBreite, dblLaenge, intNr)

                Case clsGPSTyp.enumGPSTyp.gpsMLR_FX312_412
                    Return SendWPL_FX312(dblBreite, dblLaenge, intNr)

                Case clsGPSTyp.enumGPSTyp.gpsSilvaNexus
                    Return SendWPL_Nexus(dblBreite, dblLaenge, intNr)

                Case clsGPSTyp.enumGPSTyp.gpsPhilipsLeica_APN9
                    ' APN9 uses the APN8 builder, so its waypoint numbers are also written with
                    ' two digits.
                    Return SendWPL_APN8(dblBreite, dblLaenge, intNr)

                Case clsGPSTyp.enumGPSTyp.gpsMagellan
                    Return SendWPL_Magellan(dblBreite, dblLaenge, intNr)

            End Select
            ' A GPS type that matches no case sends nothing and reports failure.
            Return False
        Catch ex As Exception
            ' Only exceptions that escape the builders reach this point. They are passed to
            ' AppError.Message and the call reports False.
            AppError.Message(ex, True)
            Return False
        Finally
            EndeProtokol()
        End Try

    End Function

    ' sendet hier einen Routing Satz mit Waypoints an das GPS
    ' Übergabe Koordinaten und Nummer Waypoint
    Public Function Send_WPLRoute(ByVal intRoutenNr As Integer, ByVal intAbPktNr As Integer, ByRef asngBg() As Single, ByRef asngLg() As Single) As Boolean
        Dim i As Integer, intGesamtPunkte As Integer, intZeilen As Integer, intMaxPunkte As Integer, intPktDerZeile As Integer
        Dim strRoute() As String
        StartProtokol()
        Try
            ' The point count comes from the latitude array only. The longitude array must have at
            ' least as many elements; otherwise the index error is caught below and the call
            ' returns False.
            intGesamtPunkte = asngBg.Length
            ' An empty route sends nothing and fails. A Nothing array throws on Length, which the
            ' Catch turns into False.
            If intGesamtPunkte <= 0 Then Return False
            ' Highest waypoint number the device accepts. Numbering starts at intAbPktNr and wraps
            ' back to 0 after this value.
            intMaxPunkte = GetMaxPunkte()
            Select Case oGPS.GPSTyp
                ' These types get only the individual waypoints. No route sentence is built or
                ' sent for them.
                Case clsGPSTyp.enumGPSTyp.gpsGarmin, clsGPSTyp.enumGPSTyp.gpsPhilipsLeica_APN8, clsGPSTyp.enumGPSTyp.gpsSilvaNexus
                    ' senden der Waypoints jeweils incl. aller Attribute an das GPS
                    ' kein Routing
                    intPktDerZeile = intAbPktNr
                    For i = LBound(asngBg) To UBound(asngBg)
                        Select Case oGPS.GPSTyp
                            Case clsGPSTyp.enumGPSTyp.gpsGarmin
                                If Not SendWPL_Garmin(asngBg(i), asngLg(i), intPktDerZeile) Then Return False
                            Case clsGPSTyp.enumGPSTyp.gpsPhilipsLeica_APN8
                                If Not SendWPL_APN8(asngBg(i), asngLg(i), intPktDerZeile) Then Return False
                            Case clsGPSTyp.enumGPSTyp.gpsSilvaNexus
                                If Not SendWPL_Nexus(asngBg(i), asngLg(i), intPktDerZeile) Then Return False
                        End Select
                        intPktDerZeile = intPktDerZeile + 1
                        ' Wraparound example: APN8 has a maximum of 99, so starting at 98 with
                        ' three points gives the numbers 98, 99, 0.
                        If intPktDerZeile > intMaxPunkte Then
                            intPktDerZeile = 0
                        End If
                    Next i

                Case clsGPSTyp.enumGPSTyp.gpsNMEA_3, clsGPSTyp.enumGPSTyp.gpsNMEA_2, clsGPSTyp.enumGPSTyp.gpsNMEA_15, clsGPSTyp.enumGPSTyp.gpsFuruno_30_31, clsGPSTyp.enumGPSTyp.gpsJRC_JNav_500, clsGPSTyp.enumGPSTyp.gpsTrimble_NT_Serie, clsGPSTyp.enumGPSTyp.gpsMLR_FX312_412, clsGPSTyp.enumGPSTyp.gpsPhilipsLeica_APN9, clsGPSTyp.enumGPSTyp.gpsMagellan
                    ' Rounds up to whole rows of eight numbers. For example, 20 points give
                    ' Int(2.5) = 2 rows plus 1 for the remainder of 4, so 3 rows.
                    intZeilen = CInt(Int(intGesamtPunkte / 8))
                    If intGesamtPunkte Mod 8 > 0 Then
                        intZeilen = intZeilen + 1
                    End If
                    ' Each row starts as Nothing. Appending with a leading comma therefore leaves
                    ' one surplus comma at the start, which is removed before sending.
                    ReDim strRoute(intZeilen - 1)
                    intPktDerZeile = intAbPktNr
                    For i = LBound(asngBg) To UBound(asngBg)

                        Select Case oGPS.GPSTyp
                            Case clsGPSTyp.enumGPSTyp.gpsNMEA_15
                                If Not SendWPL_NMEA(asngBg(i), asngLg(i), intPktDerZeile) Then Return False
                                ' NMEA 1.5 puts only the first 14 waypoint numbers into a single
                                ' row, although every waypoint is still sent as a WPL. Forcing
                                ' intZeilen to 1 limits the route output to that row.
                                If i + 1 <= 14 Then
                                    strRoute(0) = strRoute(0) & "," & Format(intPktDerZeile, "000")
                                End If
                                intZeilen = 1 ' 1 Reihe mit Daten

                            Case clsGPSTyp.enumGPSTyp.gpsNMEA_2, clsGPSTyp.enumGPSTyp.gpsNMEA_3
                                If Not SendWPL_NMEA(asngBg(i), asngLg(i), intPktDerZeile) Then Return False
                                ' Integer division groups eight numbers per row: indexes 0 to 7 go
                                ' to row 0, 8 to 15 to row 1, and so on. This relies on the arrays
                                ' starting at index 0.
                                strRoute(i \ 8) = strRoute(i \ 8) & "," & Format(intPktDerZeile, "000")

                            Case clsGPSTyp.enumGPSTyp.gpsFuruno_30_31
                                ' max. 4 Reihen mit Daten ; max. 30 Wegpunkte
                                If Not SendWPL_Furuno3031(asngBg(i), asngLg(i), intPktDerZeile) Then Return False
                                ' Furuno rows are chosen by 1-based position with six-digit
                                ' numbers and ", " separators. Positions above 30 match no case
                                ' and are left out of the route list.
                                Select Case i + 1
                                    Case 1 To 8
                                        strRoute(0) = strRoute(0) & ", " & Format(intPktDerZeile, "000000")
                                    Case 9 To 16
                                        strRoute(1) = strRoute(1) & ", " & Format(intPktDerZeile, "000000")
                                    Case 17 To 24
                                        strRoute(2) = strRoute(2) & ", " & Format(intPktDerZeile, "000000")
                                    Case 25 To 30
                                        strRoute(3) = strRoute(3) & ", " & Format(intPktDerZeile, "000000")
                                End Select

                            Case clsGPSTyp.enumGPSTyp.gpsJRC_JNav_500
                                If Not SendWPL_JNAV500(asngBg(i), asngLg(i), intPktDerZeile) Then Return False
                                strRoute(i \ 8) = strRoute(i \ 8) & "," & Format(intPktDerZeile, "000")

                            Case clsGPSTyp.enumGPSTyp.gpsTrimble_NT_Serie
                                If Not SendWPL_Trimble(asngBg(i), asngLg(i), intPktDerZeile) Then Return False
                                strRoute(0) = strRoute(0) & "," & Format(intPktDerZeile, "000")
                                intZeilen = 1

                            Case clsGPSTyp.enumGPSTyp.gpsMLR_FX312_412
                                If Not SendWPL_FX312(asngBg(i), asngLg(i), intPktDerZeile) Then Return False
                                ' Waits 800 ms after each FX312 waypoint before the next one is
                                ' sent. A route of 30 points therefore takes at least 24 seconds.
                                System.Threading.Thread.Sleep(800)
                                strRoute(i \ 8) = strRoute(i \ 8) & "," & Format(intPktDerZeile, "000000")

                            Case clsGPSTyp.enumGPSTyp.gpsPhilipsLeica_APN9
                                If Not SendWPL_APN8(asngBg(i), asngLg(i), intPktDerZeile) Then Return False
                                ' APN9 keeps all numbers in one row with two digits each, matching
                                ' the two-digit WPL numbers from the APN8 builder.
                                strRoute(0) = strRoute(0) & "," & Format(intPktDerZeile, "00")
                                intZeilen = 1

                            Case clsGPSTyp.enumGPSTyp.gpsMagellan
                                If Not SendWPL_Magellan(asngBg(i), asngLg(i), intPktDerZeile) Then Return False
                                ' Magellan uses four-digit numbers, which covers its wrap limit of
                                ' 9999.
                                strRoute(i \ 8) = strRoute(i \ 8) & "," & Format(intPktDerZeile, "0000")

                        End Select
                        intPktDerZeile = intPktDerZeile + 1
                        ' Same wraparound as in the waypoint-only branch, applied after every
                        ' point whatever the type.
                        If intPktDerZeile > intMaxPunkte Then intPktDerZeile = 0
                    Next

                    ' bildet Routing Ident und sendet Routingdatensätze
                    For i = 1 To intZeilen
                        ' Drops the leading comma that the first append left in each row.
                        strRoute(i - 1) = strRoute(i - 1).Substring(1)
                        Select Case oGPS.GPSTyp
                            Case clsGPSTyp.enumGPSTyp.gpsNMEA_3, clsGPSTyp.enumGPSTyp.gpsNMEA_2
                                ' Example: route 7 with three rows sends "$ECRTE,3,1,c,007,..."
                                ' for the first row, before the checksum is added.
                                If Not Send_RTE_NMEA("EC", intZeilen, i, Format(intRoutenNr, "000"), strRoute(i - 1)) Then Return False

                            Case clsGPSTyp.enumGPSTyp.gpsNMEA_15, clsGPSTyp.enumGPSTyp.gpsTrimble_NT_Serie
                                ' These types use the short form "$GPR" plus the route number. For
                                ' example, route 5 with points 1 and 2 gives "$GPR05,001,002".
                                If Not Send_RTE_RNN("GP", Format(intRoutenNr, "00"), strRoute(i - 1)) Then Return False

                            Case clsGPSTyp.enumGPSTyp.gpsFuruno_30_31
                                If Not Send_RTE_NMEA("GP", intZeilen, i, Format(intRoutenNr, "00"), strRoute(i - 1)) Then Return False

                            Case clsGPSTyp.enumGPSTyp.gpsJRC_JNav_500
                                If Not Send_RTE_NMEA("PJ", intZeilen, i, Format(intRoutenNr, "000"), strRoute(i - 1)) Then Return False

                            Case clsGPSTyp.enumGPSTyp.gpsMLR_FX312_412
                                If Not Send_RTE_NMEA("EC", intZeilen, i, Format(intRoutenNr, "00"), strRoute(i - 1)) Then Return False

                            Case clsGPSTyp.enumGPSTyp.gpsPhilipsLeica_APN9
                                If Not Send_RTE_NMEA("GP", intZeilen, i, Format(intRoutenNr, "00"), strRoute(i - 1)) Then Return False

                            Case clsGPSTyp.enumGPSTyp.gpsMagellan
                                ' Magellan builds its own route sentence, which includes a route
                                ' name and empty fields between the waypoints.
                                If Not Send_RTE_Magellan(intRoutenNr, intZeilen, i, strRoute(i - 1)) Then Return False

                        End Select
                    Next

                    ' Furuno finishes a route with a route-close sentence and then the transfer
                    ' command. Their return values are not checked, so they do not affect the
                    ' result.
                    If oGPS.GPSTyp = clsGPSTyp.enumGPSTyp.gpsFuruno_30_31 Then
                        Send_RTC_Furuno3031(Format(intRoutenNr, "00"))
                        Send_XFR_Furuno3031()
                    End If

            End Select
            ' Reached when every sentence succeeded. It is also reached for a GPS type named in
            ' neither case, which has sent nothing.
            Return True
        Catch ex As Exception
            AppError.Message(ex, True)
            Return False
        Finally
            EndeProtokol()
        End Try

    End Function

    'gab Maximumpunkte aufgrund der Proprietären Daten zurück
    Private Function GetMaxPunkte() As Integer
        ' Returns the highest waypoint number for the device. A type not listed here falls through
        ' and returns 0, so numbering would reset to 0 after every point.
        Select Case oGPS.GPSTyp
            Case clsGPSTyp.enumGPSTyp.gpsPhilipsLeica_APN8
                Return 99

            Case clsGPSTyp.enumGPSTyp.gpsSilvaNexus
                Return 399

            Case clsGPSTyp.enumGPSTyp.gpsMLR_FX312_412
                Return 999999
            Case clsGPSTyp.enumGPSTyp.gpsNMEA_2, clsGPSTyp.enumGPSTyp.gpsNMEA_3, clsGPSTyp.enumGPSTyp.gpsNMEA_15, clsGPSTyp.enumGPSTyp.gpsGarmin, clsGPSTyp.enumGPSTyp.gpsTrimble_NT_Serie, clsGPSTyp.enumGPSTyp.gpsPhilipsLeica_APN9
                Return 999

            Case clsGPSTyp.enumGPSTyp.gpsFuruno_30_31, clsGPSTyp.enumGPSTyp.gpsJRC_JNav_500
                Return 999999

            Case clsGPSTyp.enumGPSTyp.gpsMagellan
                Return 9999

        End Select
    End Function

    ''' <summary>
    ''' Sends a sentence prepared by the caller as it stands. No checksum or line ending is added,
    ''' but the sentence is still logged.
    ''' </summary>
    Public Function Send_Satz(ByVal strSatz As String) As Boolean
        StartProtokol()
        Try
            Return SendString(strSatz)
        Catch ex As Exception
            AppError.Message(ex, True)
            Return False
        Finally
            EndeProtokol()
        End Try
    End Function

    'sendet hier einen Waypoint im NMEA-Format
    Private Function SendWPL_NMEA(ByVal dblBreite As Double, ByVal dblLaenge As Double, ByVal intNr As Integer) As Boolean
        Dim strSatz As String, strBreite As String, strLaenge As String
        Dim strIdent As String = "EC"
        Try
            ' Aufbereitung Datensatz WPL
            strBreite = TeamTools.DoubleToNMEABreite(dblBreite)
            strLaenge = TeamTools.DoubleToNMEALaenge(dblLaenge)
            ' Truncation keeps the letter plus 7 characters for latitude and 8 for longitude. For
            ' example, "N5030.1234" would become "N5030.12" and then the fields "5030.12,N".
            strBreite = Mid(strBreite, 1, 8)
            strLaenge = Mid(strLaenge, 1, 9)
            strSatz = "$" & strIdent & "WPL," & Mid(strBreite, 2) & "," & Left(strBreite, 1) & ","
            strSatz = strSatz & Mid(strLaenge, 2) & "," & Left(strLaenge, 1) & ","
            strSatz = strSatz & Format(intNr, "000")
            ' The checksum is computed over the finished sentence body. The line ending is added
            ' only afterwards, so it is not part of the checksum.
            strSatz = AddChecksum(strSatz)
            strSatz = strSatz & vbNewLine

            ' Datensatz senden
            Return SendString(strSatz)
        Catch ex As Exception
            ' Build or send errors are reported only as False. Unlike the public methods, AppError
            ' is not called here.
            Return False
        End Try
    End Function

    ' sendet hier einen Waypoint im Garmin-Format
    Private Function SendWPL_Garmin(ByVal dblBreite As Double, ByVal dblLaenge As Double, ByVal intNr As Integer) As Boolean
        Dim strSatz As String, strBreite As String, strLaenge As String
        Dim strIdent As String = "EC"
        Try
            ' Aufbereitung Datensatz WPL
            strBreite = TeamTools.DoubleToNMEABreite(dblBreite)
            strLaenge = TeamTools.DoubleToNMEALaenge(dblLaenge)
            strBreite = Mid(strBreite, 1, 8)
            strLaenge = Mid(strLaenge, 1, 9)
            strSatz = "$" & strIdent & "WPL," & Mid(strBreite, 2) & "," & Left(strBreite, 1) & ","
            strSatz = strSatz & Mid(strLaenge, 2) & "," & Left(strLaenge, 1) & ","
            strSatz = strSatz & Format(intNr, "000")
            strSatz = AddChecksum(strSatz)
            strSatz = strSatz & vbNewLine

            ' Datensatz senden
            Return SendString(strSatz)
        Catch ex As Exception
            Return False
        End Try
    End Function

    ' sendet hier einen Waypoint im APN8-Format
    Private Function SendWPL_APN8(ByVal dblBreite As Double, ByVal dblLaenge As Double, ByVal intNr As Integer) As Boolean
        Dim strSatz As String, strBreite As String, strLaenge As String
        Dim strIdent As String = "EC"
        Try
            ' Aufbereitung Datensatz WPL
            strBreite = TeamTools.DoubleToNMEABreite(dblBreite)
            strLaenge = TeamTools.DoubleToNMEALaenge(dblLaenge)
            strBreite = Mid(strBreite, 1, 8)
            strLaenge = Mid(strLaenge, 1, 9)
            strSatz = "$" & strIdent & "WPL," & Mid(strBreite, 2) & "," & Left(strBreite, 1) & ","
            strSatz = strSatz & Mid(strLaenge, 2) & "," & Left(strLaenge, 1) & ","
            strSatz = strSatz & Format(intNr, "00")
            strSatz = AddChecksum(strSatz)
            strSatz = strSatz & vbNewLine

            ' Datensatz senden
            Return SendString(strSatz)
        Catch ex As Exception
            Return False
        End Try
    End Function

    ' sendet hier einen Waypoint im Nexus-Format
    Private Function SendWPL_Nexus(ByVal dblBreite As Double, ByVal dblLaenge As Double, ByVal intNr As Integer) As Boolean
        Dim strSatz As String, strBreite As String, strLaenge As String
        Dim strIdent As String = "II"
        Try
            ' Aufbereitung Datensatz WPL
            strBreite = TeamTools.DoubleToNMEABreite(dblBreite)
            strLaenge = TeamTools.DoubleToNMEALaenge(dblLaenge)
            strBreite = Mid(strBreite, 1, 8)
            strLaenge = Mid(strLaenge, 1, 9)
            strSatz = "$" & strIdent & "WPL," & Mid(strBreite, 2) & "," & Left(strBreite, 1) & ","
            strSatz = strSatz & Mid(strLaenge, 2) & "," & Left(strLaenge, 1) & ","
            strSatz = strSatz & Format(intNr, "000")
            strSatz = AddChecksum(strSatz)
            strSatz = strSatz & vbNewLine

            ' Datensatz senden
            Return SendString(strSatz)
        Catch ex As Exception
            Return False
        End Try
    End Function


    ' sendet hier einen Waypoint im Furuno-Format
    Private Function SendWPL_Furuno3031(ByVal dblBreite As Double, ByVal dblLaenge As Double, ByVal intNr As Integer) As Boolean
        Dim strSatz As String, strBreite As String, strLaenge As String
        Dim strIdent As String = "PFEC,GPwpl"
        Try
            ' Aufbereitung Datensatz WPL
            strBreite = TeamTools.DoubleToNMEABreite(dblBreite)
            strLaenge = TeamTools.DoubleToNMEALaenge(dblLaenge)
            strBreite = Mid(strBreite, 1, 8)
            strLaenge = Mid(strLaenge, 1, 9)
            strSatz = "$" & strIdent & "," & Mid(strBreite, 2) & "," & Left(strBreite, 1) & ","
            strSatz = strSatz & Mid(strLaenge, 2) & "," & Left(strLaenge, 1) & ","
            strSatz = strSatz & Format(intNr, "000000") & ",,  VISTANAUT,A,,,,"
            strSatz = AddChecksum(strSatz)
            strSatz = strSatz & vbNewLine

            ' Datensatz senden
            Return SendString(strSatz)
        Catch ex As Exception
            Return False
        End Try
    End Function

    ' sendet hier einen Waypoint im JRC-Format
    Private Function SendWPL_JNAV500(ByVal dblBreite As Double, ByVal dblLaenge As Double, ByVal intNr As Integer) As Boolean
        Dim strSatz As String, strBreite As String, strLaenge As String
        Dim strIdent As String = "PJ"
        Try
            ' Aufbereitung Datensatz WPL
            strBreite = TeamTools.DoubleToNMEABreite(dblBreite)
            strLaenge = TeamTools.DoubleToNMEALaenge(dblLaenge)
            strBreite = Mid(strBreite, 1, 8)
            strLaenge = Mid(strLaenge, 1, 9)
            strSatz = "$" & strIdent & "WPL," & Mid(strBreite, 2) & "," & Left(strBreite, 1) & ","
            strSatz = strSatz & Mid(strLaenge, 2) & "," & Left(strLaenge, 1) & ","
            strSatz = strSatz & Format(intNr, "000")
            strSatz = AddChecksum(strSatz)
            strSatz = strSatz & vbNewLine

            ' Datensatz senden
            Return SendString(strSatz)
        Catch ex As Exception
            Return False
        End Try
    End Function

    ' sendet hier einen Waypoint an das GPS
    ' Übergabe Koordinaten und Nummer Waypoint
    Private Function SendWPL_Trimble(ByVal dblBreite As Double, ByVal dblLaenge As Double, ByVal intNr As Long) As Boolean
        Dim strSatz As String, strBreite As String, strLaenge As String
        Dim strIdent As String = "GP"
        Try
            ' Aufbereitung Datensatz WPL
            strBreite = TeamTools.DoubleToNMEABreite(dblBreite)
            strLaenge = TeamTools.DoubleToNMEALaenge(dblLaenge)
            strBreite = Mid(strBreite, 1, 8)
            strLaenge = Mid(strLaenge, 1, 9)
            strSatz = "$" & strIdent & "WPL," & Mid(strBreite, 2) & "," & Left(strBreite, 1) & ","
            strSatz = strSatz & Mid(strLaenge, 2) & "," & Left(strLaenge, 1) & ","
            strSatz = strSatz & Format(intNr, "000")
            strSatz = AddChecksum(strSatz)
            strSatz = strSatz & vbNewLine

            ' Datensatz senden
            Return SendString(strSatz)
        Catch ex As Exception
            Return False
        End Try
    End Function

    ' sendet hier einen Waypoint an das GPS
    ' Übergabe Koordinaten und Nummer Waypoint
    Private Function SendWPL_FX312(ByVal dblBreite As Double, ByVal dblLaenge As Double, ByVal intNr As Long) As Boolean
        Dim strSatz As String, strBreite As String, strLaenge As String
        Dim strIdent As String = "EC"
        Try
            ' Aufbereitung Datensatz WPL
            strBreite = TeamTools.DoubleToNMEABreite(dblBreite)
            strLaenge = TeamTools.DoubleToNMEALaenge(dblLaenge)
            strBreite = Mid(strBreite, 1, 8)
            strLaenge = Mid(strLaenge, 1, 9)
            strSatz = "$" & strIdent & "WPL," & Mid(strBreite, 2) & "," & Left(strBreite, 1) & ","
            strSatz = strSatz & Mid(strLaenge, 2) & "," & Left(strLaenge, 1) & ","
            strSatz = strSatz & Format(intNr, "000000") & ",e,WPT" & Format(intNr, "000000")
            strSatz = AddChecksum(strSatz)
            strSatz = strSatz & vbNewLine

            ' Datensatz senden
            Return SendString(strSatz)
        Catch ex As Exception
            Return False
        End Try
    End Function

    ' sendet hier einen Waypoint im Magellan-Format
    Private Function SendWPL_Magellan(ByVal dblBreite As Double, ByVal dblLaenge As Double, ByVal intNr As Integer) As Boolean
        Dim strSatz As String, strBreite As String, strLaenge As String
        Dim strIdent As String = "PMGN"
        Try
            ' Aufbereitung Datensatz WPL
            strBreite = TeamTools.DoubleToNMEABreite(dblBreite)
            strLaenge = TeamTools.DoubleToNMEALaenge(dblLaenge)
            strBreite = Mid(strBreite, 1, 9)
            strLaenge = Mid(strLaenge, 1, 10)
            strSatz = "$" & strIdent & "WPL," & Mid(strBreite, 2) & "," & Left(strBreite, 1) & ","
            strSatz = strSatz & Mid(strLaenge, 2) & "," & Left(strLaenge, 1) & ","
            strSatz = strSatz & "0000,M,"
            strSatz = strSatz & Format(intNr, "0000") & ",DKNAV" & Format(intNr, "0000") & ",a"
            strSatz = AddChecksum(strSatz)
            strSatz = strSatz & vbNewLine

            ' Datensatz senden
            Return SendString(strSatz)
        Catch ex As Exception
            Return False
        End Try
    End Function

    ' sendet hier einen Route-Satz an das GPS
    Private Function Send_RTE_NMEA(ByVal strIdent As String, ByVal intAnzahl As Integer, ByVal intSatz As Integer, _
                                    ByVal strRoutenNr As String, ByVal strWegpunkte As String) As Boolean
        Dim strSatz As String = ""
        Try
            strSatz = "$" & strIdent & "RTE," & intAnzahl & "," & intSatz & ",c," & strRoutenNr & "," & strWegpunkte
            strSatz = AddChecksum(strSatz)
            strSatz = strSatz & vbNewLine
            Return SendString(strSatz)
        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Short route form: the route number follows "R" directly, with no row count or position
    ''' fields.
    ''' </summary>
    Private Function Send_RTE_RNN(ByVal strIdent As String, ByVal strRoutenNr As String, ByVal strWegpunkte As String) As Boolean
        Dim strSatz As String
        Try
            strSatz = "$" & strIdent & "R" & strRoutenNr & "," & strWegpunkte
            strSatz = AddChecksum(strSatz)
            strSatz = strSatz & vbNewLine
            Return SendString(strSatz)
        Catch ex As Exception
            Return False
        End Try
    End Function
    Private Function Send_RTE_Magellan(ByVal intRoutenNr As Integer, ByVal intAnzahl As Integer, ByVal intSatz As Integer, ByVal strWegpunkte As String) As Boolean
        Dim strSatz As String, strRoute As String
        Try
            ' Replace is given start position 2, so its result begins at the list's second
            ' character. Within that part every comma is doubled, leaving an empty field after
            ' each waypoint number, and commas are added at both ends.
            strWegpunkte = "," & Replace(strWegpunkte, ",", ",,", 2) & ","
            ' The route name is "DKNAV" plus the route number without padding; route 7 gives
            ' DKNAV7.
            strRoute = "DKNAV" & intRoutenNr
            strSatz = "$PMGNRTE,"
            strSatz = strSatz & intAnzahl & "," & intSatz & ",c," & intRoutenNr & "," & strRoute & "," & strWegpunkte

            strSatz = AddChecksum(strSatz)
            strSatz = strSatz + vbNewLine
            Return SendString(strSatz)
        Catch ex As Exception
            Return False
        End Try

    End Function

    ' sendet hier einen Route-Satz an das GPS
    Private Function Send_RTC_Furuno3031(ByVal strRoutenNr As String) As Boolean
        ' Sent without a checksum. The "+" joins two strings here, just as "&" would.
        Return SendString("$PFEC,GPrtc," & strRoutenNr & ",ROUTE" + vbNewLine)
    End Function

    ''' <summary>
    ''' Transfer command for Furuno, also sent without a checksum. Both Send_WPL and Send_WPLRoute
    ''' send it after their data.
    ''' </summary>
    Private Function Send_XFR_Furuno3031() As Boolean
        Return SendString("$PFEC,GPxfr,CTL,E" & vbNewLine)
    End Function

    ''' <summary>
    ''' Returns "" for a sentence that does not start with "$" or when an error occurs. SendString
    ''' then sends only whatever follows, such as the line ending.
    ''' </summary>
    Private Function AddChecksum(ByVal sSatz As String) As String
        Dim iPruefsumme As Byte, i As Integer, strSatz As String

        Try
            ' Leading and trailing spaces are trimmed first, so they are neither checksummed nor
            ' sent.
            strSatz = Trim(sSatz)
            If Left(strSatz, 1) <> "$" Then
                Return ""
            End If
            iPruefsumme = 0
            ' XORs the codes of every character after the "$" up to the end of the string. For
            ' example, "$A" gives 0x41 and becomes "$A*41".
            For i = 2 To Len(strSatz)
                iPruefsumme = iPruefsumme Xor Asc(Mid(strSatz, i, 1))
            Next i
            ' Hex gives no leading zero, so values below 16 are padded. For example, a checksum of
            ' 10 is written as "*0A".
            Return (strSatz & "*" & IIf(iPruefsumme < 16, "0", "") & Hex(iPruefsumme))
        Catch ex As Exception
            Return ""
        End Try
    End Function

    ' gibt einen Datensatz an das GPS weiter
    Private Function SendString(ByVal s As String) As Boolean
        Try
            sw.WriteLine(s)
            ' A closed port sends nothing and returns False. The return value of PortGPS.Send is
            ' passed straight back to the caller.
            If oGPS.PortGPS.IsOpen Then
                Return oGPS.PortGPS.Send(s)
            Else
                Return False
            End If
        Catch ex As Exception
            Return False
        End Try
    End Function

End Class
