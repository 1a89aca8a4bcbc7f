' Draws a polar diagram in the inherited diagram control from a clsPolarDiagramm. Init sets the
' axis and scale display, then for each parameter adds an interpolated curve and seven
' single-point curves, plus grey radial lines every 15 degrees and up to four range rings. Change
' later replaces only the data of those same named curves. SelectKurve re-pens every curve so one
' parameter stands out, and copies that parameter's data into the "Select" and
' "SelectPkt0".."SelectPkt6" overlays. Everything is addressed by name ("PD{i}", "PD{i}_Pkt{j}",
' angle strings, "x{j}"), so Init must run before Change or SelectKurve.
Option Strict On
Option Explicit On 

Imports Microsoft.VisualBasic
Imports System.Math
Imports System.Drawing

Imports BelneNix
Imports BelneNix.DKText
Imports BelneNix.DKConst
Imports TeamKernel.TeamTools
Imports elvelix.vistanaut.VistaCore
Imports elvelix.vistanaut.VistaCore.VistaConst

Public Class ucPolarDiagramm
    Inherits ucDiagrammNet_DK

    ''' <summary>
    ''' Widths are read whenever SetValues or SelectKurve create pens. Init resets them to 8 and 2,
    ''' so a value set before Init is overwritten.
    ''' </summary>
    Private intPenPointWidth As Integer = 8
    Private intPenLineWidth As Integer = 3
    ''' <summary>
    ''' Optional override colours. They stay Color.Empty until ColorPoint or ColorLine is set, and
    ''' until then GetColor falls back to the palette colour of each curve.
    ''' </summary>
    Private colPoint As Color
    Private colLine As Color

#Region "Properties"
    ''' <summary>
    ''' gibt die dicke der Punkte zurück und setzt sie
    ''' </summary>
    Public Property PenPointWidth() As Integer
        Get
            Return intPenPointWidth
        End Get
        Set(ByVal Value As Integer)
            intPenPointWidth = Value
        End Set
    End Property
    ''' <summary>
    ''' gibt den Kurvendurchmesser der Kurven zurück und setzt ihn
    ''' </summary>
    Public Property PenLineWidth() As Integer
        Get
            Return intPenLineWidth
        End Get
        Set(ByVal Value As Integer)
            intPenLineWidth = Value
        End Set
    End Property
    ''' <summary>
    ''' gibt die Farben der spez. Kurve zurück
    ''' </summary>
    ''' <param name="intNr">nr. der Kurve</param>
    ''' <returns>color</returns>
    Default Public Overloads ReadOnly Property DiagrammColor(ByVal intNr As Integer) As Color
        Get
            ' Fixed palette indexed by parameter number, so curve i always gets the same colour in
            ' SetValues and SelectKurve.
            Select Case intNr
                Case 0
                    DiagrammColor = Color.Aquamarine
                Case 1
                    DiagrammColor = Drawing.Color.BlueViolet
                Case 2
                    DiagrammColor = Color.Chartreuse
                Case 3
                    DiagrammColor = Color.Chocolate
                Case 4
                    DiagrammColor = Color.CornflowerBlue
                Case 5
                    DiagrammColor = Color.Crimson
                Case 6
                    DiagrammColor = Color.DarkMagenta
                Case 7
                    DiagrammColor = Color.IndianRed
                Case 8
                    DiagrammColor = Color.LimeGreen
                Case 9
                    DiagrammColor = Color.LightSkyBlue
                Case 10
                    DiagrammColor = Color.MediumAquamarine
                Case 11
                    DiagrammColor = Color.MediumOrchid
                Case 12
                    DiagrammColor = Color.MediumSpringGreen
                Case 13
                    DiagrammColor = Color.OliveDrab
                Case 14
                    DiagrammColor = Color.PaleGreen
                Case 15
                    DiagrammColor = Color.PaleVioletRed
                Case 16
                    DiagrammColor = Color.SeaGreen
                Case 17
                    DiagrammColor = Color.SteelBlue
                Case 18
                    DiagrammColor = Color.Thistle
                Case 19
                    DiagrammColor = Color.Violet
                Case 20
                    DiagrammColor = Color.YellowGreen
                Case Else
                    ' Indices above 20 step down by 20 until they hit a case: 21 gives the colour
                    ' of 1 (BlueViolet), and 45 goes to 25, then to 5, giving Crimson. Index 0 is
                    ' not part of this cycle.
                    DiagrammColor = DiagrammColor(intNr - 20)
            End Select
        End Get
    End Property
    ''' <summary>
    ''' setzt die Farbe der Punkte fest
    ''' </summary>
    ''' <value>color</value>
    Public WriteOnly Property ColorPoint() As Color
        Set(ByVal Value As Color)
            colPoint = Value
        End Set
    End Property
    ''' <summary>
    ''' setzt die Farbe der Kurven fest
    ''' </summary>
    ''' <value>color</value>
    Public WriteOnly Property ColorLine() As Color
        Set(ByVal Value As Color)
            colLine = Value
        End Set
    End Property
#End Region
#Region "Public Function"
    ''' <summary>
    ''' Inizialisiert das Diagramm mit dem Polardiagramm
    ''' </summary>
    ''' <param name="oPD">class Polardiagramm </param>
    Public Sub Init(ByVal oPD As clsPolarDiagramm)
        ' Reset comes first, then the widths and display settings, and only then does SetValues
        ' add the curves, so the curves are built with these widths.
        Reset()

        '/* neu GDI+ */
        intPenPointWidth = 8
        intPenLineWidth = 2

        With Me
            .BackColor = BackColorEdit
            .ScalXLogarithm = False
            .ScalYLogarithm = False
            .YValuesLabel = kn
            .AutoScaleX = False
            .AutoScaleY = False
            .RangeXShow = False
            .RangeYShow = False
            .ScaleXValuesShow = False
            .ScaleXLargeShow = False
            .ScaleXSmallShow = False
            .ScaleYSmallShow = False
            .ShowNotNegativeYScall = True
            .KurvenSpannung = 0
            .AxisColor = ForeColorLabel
            .ForeColor = ForeColorLabel
            .Font = New Font(Me.Font.FontFamily, 8, FontStyle.Regular)
        End With
        ' True makes SetValues add and format every named curve and point. Later calls pass False
        ' and only replace data.
        SetValues(oPD, True)
    End Sub
    ''' <summary>
    ''' ändert/updatet die Diagramme anhand der Klasse Polardiagramm
    ''' </summary>
    ''' <param name="oPD">oPD class Polardiagramm </param>
    Public Sub Change(ByVal oPD As clsPolarDiagramm)
        ' Relies on the curves that Init created under the same names. Only coordinates change;
        ' pens set by Init or SelectKurve remain.
        SetValues(oPD, False)
    End Sub
#End Region
#Region "Add void Lines abot Diagramm"
    ''' <summary>
    ''' Die benötigten Linien in 15 Grad Schritten
    ''' </summary>
    ''' <param name="intR">Radius</param>
    Private Sub AddLines(ByVal intR As Integer)
        ' Ten radial lines from 15 to 165 degrees in 15-degree steps. 90 is not in the list.
        AddLine(intR, 15)
        AddLine(intR, 30)
        AddLine(intR, 45)
        AddLine(intR, 60)
        AddLine(intR, 75)
        AddLine(intR, 105)
        AddLine(intR, 120)
        AddLine(intR, 135)
        AddLine(intR, 150)
        AddLine(intR, 165)
    End Sub
    ''' <summary>
    ''' Update der benötigten Linien in 15 Grad Schritten
    ''' </summary>
    ''' <param name="intR">Radius</param>
    Private Sub ChangeLines(ByVal intR As Integer)
        ChangeLine(intR, 15)
        ChangeLine(intR, 30)
        ChangeLine(intR, 45)
        ChangeLine(intR, 60)
        ChangeLine(intR, 75)
        ChangeLine(intR, 105)
        ChangeLine(intR, 120)
        ChangeLine(intR, 135)
        ChangeLine(intR, 150)
        ChangeLine(intR, 165)
    End Sub
    ''' <summary>
    ''' Neue Linien hinzufügen
    ''' </summary>
    ''' <param name="intR">Radius</param>
    ''' <param name="sngPhi">Winkel m LOB-System</param>
    Private Sub AddLine(ByVal intR As Integer, ByVal sngPhi As Single)

        Dim strName As String
        Dim x() As Double = Nothing
        Dim y() As Double = Nothing

        ' The angle text ("15", "30", …) is the name of both the line curve and its end point, and
        ' ChangeLine finds them again by it.
        strName = sngPhi.ToString("0")

        GetValuesLine(intR, sngPhi, x, y)

        AddKurve(strName, x, y)
        FormatKurve(strName, System.Drawing.Pens.Gray)
        ShowKurve(strName, True)

        ' Marks the outer end of the line with a point, using index 1 that GetValuesLine fills.
        AddPunkt(strName, x(1), y(1), "", 0)
        FormatPunkt(strName, System.Drawing.Pens.Gray)
        ShowPunkt(strName, True)

    End Sub
    ''' <summary>
    ''' Linien updaten
    ''' </summary>
    ''' <param name="intR">Radius</param>
    ''' <param name="sngPhi">Winkel m LOB-System</param>
    Private Sub ChangeLine(ByVal intR As Integer, ByVal sngPhi As Single)

        Dim strName As String
        Dim x() As Double = Nothing
        Dim y() As Double = Nothing
        ' Rebuilds the same name as AddLine did, so this only works on lines AddLine already
        ' created.
        strName = sngPhi.ToString("0")
        GetValuesLine(intR, sngPhi, x, y)

        ChangeKurve(strName, x, y)
        ChangePunkt(strName, x(1), y(1), "", 0)

    End Sub
    ''' <summary>
    ''' Daten zur Berechnungen der Linien
    ''' </summary>
    ''' <param name="intR">Radius</param>
    ''' <param name="sngPhi">Winkel m LOB-System</param>
    ''' <param name="x">x daten</param>
    ''' <param name="y">y daten</param>
    Private Sub GetValuesLine(ByVal intR As Integer, ByVal sngPhi As Single, ByRef x() As Double, ByRef y() As Double)
        ' Each line has two points: index 0 at the origin and index 1 on the circle of radius
        ' intR.
        ReDim x(1)
        ReDim y(1)
        x(0) = 0
        y(0) = 0
        ' The angle is measured from the y axis, with sin giving x and cos giving y. For intR 16
        ' and 15 degrees the end point is about (4.14, 15.45); for 90 degrees it would be (16, 0).
        x(1) = Sin(GradToRad(sngPhi)) * intR
        y(1) = Cos(GradToRad(sngPhi)) * intR
    End Sub
#End Region
    ''' <summary>
    ''' Daten des Polardiagramms updaten und die eine Kurve zum auswählen Paint anpassen
    ''' </summary>
    ''' <param name="oPD">class Polardiagramm </param>
    ''' <param name="intID">Index der Kurve</param>
    Public Sub SelectKurve(ByVal oPD As clsPolarDiagramm, ByVal intID As Integer)
        Dim strName As String
        Dim col As Color
        Dim i, j As Integer
        Dim penKurve As Pen
        Dim penSelect As Pen
        Dim pen2 As Pen
        Dim pen2Select As Pen

        Dim x() As Double = Nothing
        Dim xPunkt() As Double

        Dim y() As Double = Nothing
        Dim yPunkt() As Double

        ' Fresh pens each call. The colours are assigned per parameter in the loop, and the
        ' selected variants are 4 and 8 wider than the normal ones.
        penKurve = New Pen(Color.AliceBlue, intPenLineWidth)
        pen2 = New Pen(Color.AliceBlue, intPenPointWidth)

        penSelect = New Pen(Color.AliceBlue, intPenLineWidth + 4)
        pen2Select = New Pen(Color.AliceBlue, intPenPointWidth + 8)

        ReDim xPunkt(0)
        ReDim yPunkt(0)

        If Not oPD Is Nothing Then
            For i = 0 To oPD.intAnzahlParameter - 1
                strName = "PD" & i

                col = Me.DiagrammColor(i)
                ' The line colour uses ColorLine if it is set, otherwise the palette entry for i.
                ' The selected pen keeps the same colour and is only thicker.
                penKurve.Color = GetColor(colLine, col)
                penSelect.Color = penKurve.Color

                'Punktfarbe wird dunkler, Leere Punkte 
                pen2.Color = GetColor(colPoint, Color_Abdunkeln(Color_SaettigungPlus(col, 20), 50))
                pen2Select.Color = pen2.Color

                ' Only the parameter matching intID gets its interpolation copied into the
                ' "Select" curve and made visible. If intID is outside 0 to count-1, every curve
                ' gets the normal pen and the Select overlays keep their previous data and
                ' visibility.
                If i = intID Then
                    oPD.Interpolation(intID, x, y)
                    ChangeKurve("Select", x, y)
                    ShowKurve("Select", True)
                    ' Each curve receives its own clone, which is why the four local pens can be
                    ' disposed after the loop.
                    FormatKurve(strName, DirectCast(penSelect.Clone, Pen))
                Else
                    FormatKurve(strName, DirectCast(penKurve.Clone, Pen))
                End If

                'zuweisung der Winkel
                For j = 0 To 6
                    ' Point curves use the names SetValues gave them: seven per parameter, Pkt0 to
                    ' Pkt6.
                    strName = "PD" & i & "_Pkt" & j
                    If i = intID Then
                        FormatKurve(strName, DirectCast(pen2Select.Clone, Pen))
                        xPunkt(0) = oPD(i).adblXOrig(j)
                        yPunkt(0) = oPD(i).adblYOrig(j)
                        ' Moves overlay point j onto the selected parameter's original point j.
                        ' This reuses the one-element arrays for every j.
                        ChangeKurve("SelectPkt" & j, xPunkt, yPunkt)
                        ShowKurve("SelectPkt" & j, True)
                    Else
                        FormatKurve(strName, DirectCast(pen2.Clone, Pen))
                    End If
                Next
            Next

        End If
        penKurve.Dispose()
        pen2.Dispose()
        penSelect.Dispose()
        pen2Select.Dispose()
        Me.Redraw()
    End Sub

    ''' <summary>
    ''' Datenänderung für die Diagramme
    ''' </summary>
    ''' <param name="oPD">class</param>
    ''' <param name="blnInit">nur beim ersten Mal</param>
    Private Sub SetValues(ByVal oPD As clsPolarDiagramm, ByVal blnInit As Boolean)

        Dim strName As String
        Dim col As Color
        Dim i, j As Integer
        Dim penKurve As Pen
        Dim p As Integer
        Dim pen2 As Pen

        Dim x() As Double = Nothing
        Dim xPunkt() As Double

        Dim y() As Double = Nothing
        Dim yPunkt() As Double

        Dim sngMax As Single

        penKurve = New Pen(Color.AliceBlue, intPenLineWidth)
        pen2 = New Pen(Color.AliceBlue, intPenPointWidth)

        ReDim xPunkt(0)
        ReDim yPunkt(0)
        sngMax = 0

        If Not oPD Is Nothing Then
            ' Prepares the splines before Interpolation is called below.
            oPD.InitSpline(False)

            If oPD.intAnzahlParameter > 0 Then
                For i = 0 To oPD.intAnzahlParameter - 1

                    For j = 0 To 4
                        ' The scale maximum uses only the first five entries (0–4) of each
                        ' parameter's values.
                        sngMax = Max(sngMax, oPD.Parameter(i).Values(j).sngV_Schiff)
                    Next

                Next
                ' Example: a largest value of 6.3 gives Ceiling 7 plus 1, so sngMax is 8, and p is
                ' Ceiling(8 / 4) = 2. The rings then sit at 2, 4, 6 and 8 (x0 to x3), and the
                ' radial lines get radius 16.
                sngMax = CSng(Math.Ceiling(sngMax)) + 1
                p = CInt(Math.Ceiling(sngMax / 4))

                'zuweisung der Winkel
                If blnInit Then
                    For j = 0 To 10
                        ' Eleven ring points x0 to x10 are created once at Init. Later calls only
                        ' move, show or hide them.
                        AddPunkt("x" & j, 0, 0, "", i)
                        FormatPunkt("x" & j, System.Drawing.Pens.Gray)
                        ShowPunkt("x" & j, True)
                    Next
                    ' The radial lines are drawn with twice the scale maximum as radius, and
                    ' Change recomputes it from the new data.
                    AddLines(CInt(sngMax * 2))
                Else
                    ChangeLines(CInt(sngMax * 2))
                End If

                j = 0
                ' Because p is at least sngMax / 4, this loop shows at most four rings, so x4 to
                ' x10 always stay hidden.
                For i = p To CInt(sngMax) Step p
                    ' The ring value i is passed as the last argument, and each ring point stays
                    ' at the origin.
                    ChangePunkt("x" & j, 0, 0, "", i)
                    ShowPunkt("x" & j, True)
                    j += 1
                Next

                'Die restlichen Linien ausblenden
                For i = j To 10
                    ShowPunkt("x" & i, False)
                Next

                For i = 0 To oPD.intAnzahlParameter - 1
                    If blnInit Then
                        ' Colours are picked only at Init. On Change the pens are not applied,
                        ' because FormatKurve is not called in that path.
                        col = Me.DiagrammColor(i)
                        penKurve.Color = GetColor(colLine, col)

                        pen2.Color = GetColor(colPoint, col)
                    End If
                    ' Fills x and y with the interpolated curve of parameter i, using the splines
                    ' prepared by InitSpline.
                    oPD.Interpolation(i, x, y)
                    'each Spline
                    strName = "PD" & i
                    If blnInit Then
                        AddKurve(strName, x, y)
                        FormatKurve(strName, DirectCast(penKurve.Clone, Pen))
                        ShowKurve(strName, True)
                        'add default Select
                        If i = oPD.intAnzahlParameter - 1 Then
                            AddKurve("Select", x, y)
                            FormatKurve("Select", New Pen(Color.Black, 2))
                            ShowKurve("Select", False)
                        End If
                    Else
                        ChangeKurve(strName, x, y)
                    End If

                    'zuweisung der Winkel
                    For j = 0 To 6
                        ' Each original point is added as its own one-point curve, so it can be
                        ' re-penned separately in SelectKurve.
                        xPunkt(0) = oPD(i).adblXOrig(j)
                        yPunkt(0) = oPD(i).adblYOrig(j)
                        strName = "PD" & i & "_Pkt" & j
                        If blnInit Then
                            AddKurve(strName, xPunkt, yPunkt)
                            FormatKurve(strName, DirectCast(pen2.Clone, Pen))
                            ShowKurve(strName, True)
                        Else
                            ChangeKurve(strName, xPunkt, yPunkt)
                        End If
                    Next
                    'add default Select
                    If blnInit AndAlso i = oPD.intAnzahlParameter - 1 Then
                        For j = 0 To 6
                            AddKurve("SelectPkt" & j, xPunkt, yPunkt)
                            FormatKurve("SelectPkt" & j, New Pen(Color.Black, intPenPointWidth))
                            ShowKurve("SelectPkt" & j, False)
                        Next
                    End If
                Next
            End If
        End If

        ' With no diagram or no parameters, the y labels and large scale marks are hidden, sngMax
        ' is 1 and p stays 0. The ranges become −2 to 2 for y and 0 to 2 for x.
        If oPD Is Nothing OrElse oPD.intAnzahlParameter = 0 Then
            ScaleYValuesShow = False
            ScaleYLargeShow = False
            sngMax = 1
            AddPunkt("x" & 1, 0, 0, "", i)
            FormatPunkt("x" & 1, System.Drawing.Pens.Gray)
            ShowPunkt("x" & 1, True)
        Else
            ScaleYValuesShow = True
            ScaleYLargeShow = True
        End If

        ' Continuing the example: scale steps of 2, then sngMax 9, so y runs from −9 to 9 and x
        ' from 0 to 9, leaving one unit of margin beyond the outer ring.
        SetYScale(p, p)
        sngMax += 1
        SetYRange(-1 * sngMax, sngMax)
        SetXRange(0, sngMax)
        penKurve.Dispose()
        pen2.Dispose()
        Redraw()

    End Sub
    ''' <summary>
    ''' Farbe zurückgeben
    ''' </summary>
    ''' <param name="col">Farbe</param>
    ''' <param name="colDefault">Farbe Default</param>
    ''' <returns>Color</returns>
    Private Function GetColor(ByVal col As Color, ByVal colDefault As Color) As Color
        ' An unset colour field is Color.Empty, so the default wins. Setting Color.Empty again
        ' through ColorLine or ColorPoint restores the palette.
        If col.IsEmpty Then
            GetColor = colDefault
        Else
            GetColor = col
        End If
    End Function

End Class
