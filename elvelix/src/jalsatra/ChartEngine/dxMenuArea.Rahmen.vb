Imports Microsoft.DirectX
Imports BelneNix.DKConst

Namespace jalsatra.ChartEngine
    Partial Public NotInheritable Class dxMenuArea

        ''' <summary>
        ''' Legt die vier Eckrahmen in der Reihenfolge von GetRahmen an. Die oberen Rahmen liegen
        ''' am oberen Rand, die unteren über dem Kurspilot; die rechten werden über Betta, die
        ''' unteren über Gamma gespiegelt gezeichnet.
        ''' </summary>
        Private Sub Init()
            Dim audtTyp() As enumMenuBereich = {enumMenuBereich.enObenLinks, enumMenuBereich.enObenRechts, _
                                                enumMenuBereich.enUntenLinks, enumMenuBereich.enUntenRechs}
            For intNr As Integer = 0 To 3
                aoRahmen(intNr) = New cRamen
                With aoRahmen(intNr)
                    .udtTyp = audtTyp(intNr)
                    .sz = New Size(150, 150)
                    If intNr Mod 2 = 1 Then .sngBetta = 180.0!
                    If intNr >= 2 Then .sngGamma = 180.0!
                    .oPath = New c2DObject(_dxCore, New Vector3(0, 0, csngZ_Pos), ObjCoordRef.viewport_coord)
                    .oPath.AlphaRotation = ObjAlphaRotation.chartUpDirection
                    .oPath.GammaRotation = ObjGammaRotation.flatOnScreen
                    .oPath.Transparency = ObjTransparency.alphablend
                    .oPath.Fill = True
                End With
            Next
        End Sub

        ''' <summary>
        ''' Baut die Umrisse neu: ein L aus waagrechtem Streifen (volle Breite, Höhe R_Height) und
        ''' senkrechtem Streifen (volle Höhe, Breite R_Width) mit abgerundeter Innenecke. Die Punkte
        ''' liegen bei x 0..Breite und y 0..-Höhe; der erste Punkt wird am Ende wiederholt. Setzt
        ''' außerdem Zeichen- und Trefferposition jeder Ecke. Ohne Enabled passiert nichts.
        ''' </summary>
        Public Sub Update()
            If blnEnabled = False Or oEngine Is Nothing Then Exit Sub
            Dim sngW As Single = oEngine.ctlViewport.Width
            Dim sngH As Single = oEngine.ctlViewport.Height

            For intNr As Integer = 0 To 3
                If aoRahmen(intNr) Is Nothing Then Continue For
                With aoRahmen(intNr)
                    Dim w As Single = .sz.Width, h As Single = .sz.Height
                    Dim rw As Single = Math.Min(.intRW, w), rh As Single = Math.Min(.intRH, h)
                    .sngR = Math.Max(0.0!, Math.Min(w - rw, h - rh))
                    .sngA = .sngR * .sngRoundnessFW / 100.0!
                    .sngB = .sngR * .sngRoundnessFH / 100.0!

                    Dim lstPkt As New List(Of Vector3)
                    lstPkt.Add(New Vector3(0, 0, 0))
                    lstPkt.Add(New Vector3(w, 0, 0))
                    lstPkt.Add(New Vector3(w, -rh, 0))
                    ' Viertelellipse um (rw + a, -(rh + b)) von (rw + a, -rh) nach (rw, -(rh + b))
                    Dim intKurve As Integer = Math.Max(1, .intCurvePoints)
                    For i As Integer = 0 To intKurve
                        Dim dblPhi As Double = Math.PI / 2 * i / intKurve
                        lstPkt.Add(New Vector3(CSng(rw + .sngA - .sngA * Math.Sin(dblPhi)), _
                                               CSng(-(rh + .sngB) + .sngB * Math.Cos(dblPhi)), 0))
                    Next
                    lstPkt.Add(New Vector3(rw, -h, 0))
                    lstPkt.Add(New Vector3(0, -h, 0))
                    lstPkt.Add(New Vector3(0, 0, 0))

                    .oPath.Reset()
                    For i As Integer = 0 To lstPkt.Count - 1
                        .oPath(i) = lstPkt(i)
                    Next
                    .oPath.Fill = True

                    .sngPosX_Core = If(intNr Mod 2 = 1, sngW, 0.0!)
                    .sngPosY_Core = If(intNr >= 2, sngH - intKPHeight, 0.0!)
                    .sngPosX_Ctl = If(intNr Mod 2 = 1, sngW - w, 0.0!)
                    .sngPosY_Ctl = If(intNr >= 2, .sngPosY_Core - h, 0.0!)
                End With
            Next
            oEngine.setUpdateFlag()
        End Sub

    End Class
End Namespace
