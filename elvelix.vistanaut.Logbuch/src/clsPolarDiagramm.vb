' Models a sailing-boat polar diagram. For each wind speed, a clsSegelschiffParam holds five
' measured points, each a wind angle with a boat speed, and the diagram turns them into splines to
' estimate boat speed at any wind speed and angle. Points are added, or loaded from the
' Polarpunkte table, and Sort orders them by ascending wind speed. InitSpline then builds one
' spline per wind speed, and CalcVSchiff and CalcVFromSpline rely on both the order and the
' splines. Header data lives in the Polardiagramm table, and the database methods reach their
' connection through GetDB, based on strDB.
Imports TeamKernel
Imports elvelix.vistanaut.VistaCore.Databases

Public Class clsPolarDiagramm

    ''' <summary>
    ''' A value of -1 marks a diagram with no database row yet, so SaveDB inserts instead of
    ''' updating.
    ''' </summary>
    Public intID As Integer = -1
    Public strName As String = "PD Neu"
    Public strKommentar As String = ""
    Public sngLaenge As Single = 5.8
    ''' <summary>
    ''' Number of used entries in aoParameter; loops use this count rather than the array bounds.
    ''' </summary>
    Public intAnzahlParameter As Integer = 0
    Private aoParameter() As clsSegelschiffParam
    ''' <summary>
    ''' An empty string selects the shared dbLogbuch; any other value names a logbook database for
    ''' clsLogBuch.GetLogbuchDB.
    ''' </summary>
    Private strDB As String = ""
    ''' <summary>
    ''' One spline per parameter entry, at the same index, rebuilt by InitSpline.
    ''' </summary>
    Private aoSpline() As clsSpline

    Public Sub New(ByVal intDB_ID As Integer, ByVal strDBInit As String)
        intID = intDB_ID
        strDB = strDBInit
    End Sub

#Region "Create"

    ''' <summary>
    ''' Appends a copy rather than the caller's object. The new entry gets its own Values array, and
    ''' because structEintrag is a structure, each element is copied by value, so later edits to
    ''' oParam do not reach the diagram.
    ''' </summary>
    Public Sub Parameter_Add(ByVal oParam As clsSegelschiffParam)
        ReDim Preserve aoParameter(intAnzahlParameter)
        aoParameter(intAnzahlParameter) = New clsSegelschiffParam(0)
        aoParameter(intAnzahlParameter).sngV_Wind = oParam.sngV_Wind
        ReDim Preserve aoParameter(intAnzahlParameter).Values(oParam.Values.GetUpperBound(0))
        For i As Integer = 0 To oParam.Values.GetUpperBound(0)
            aoParameter(intAnzahlParameter).Values(i) = oParam.Values(i)
        Next
        intAnzahlParameter += 1
    End Sub

    ''' <summary>
    ''' Requires an exact match of the wind speed; returns -1 when no entry has it.
    ''' </summary>
    Public Function GetParamaterNr(ByVal sngV_Wind As Single) As Integer
        For i As Integer = 0 To intAnzahlParameter - 1
            If aoParameter(i).sngV_Wind = sngV_Wind Then
                Return i
            End If
        Next
        Return -1
    End Function

    Public Sub Parameter_Delete(ByVal intID As Integer)
        Dim blnDelete As Boolean = False
        ' Shifts the later entries down one place over the deleted index.
        For i As Integer = intID To intAnzahlParameter - 2
            aoParameter(i) = aoParameter(i + 1)
        Next
        intAnzahlParameter -= 1
        ReDim Preserve aoParameter(intAnzahlParameter)
    End Sub

    ''' <summary>
    ''' Bubble sort by ascending wind speed, repeated until a pass makes no swap; CalcVSchiff's
    ''' search for the enclosing wind speeds depends on this order.
    ''' </summary>
    Public Sub Sort()
        Dim TempParameter As clsSegelschiffParam
        Dim blnEnd As Boolean = False
        Do Until blnEnd
            blnEnd = True
            For i As Integer = 0 To intAnzahlParameter - 2
                If aoParameter(i).sngV_Wind > aoParameter(i + 1).sngV_Wind Then
                    TempParameter = aoParameter(i)
                    aoParameter(i) = aoParameter(i + 1)
                    aoParameter(i + 1) = TempParameter
                    blnEnd = False
                End If
            Next
        Loop
    End Sub

    ''' <summary>
    ''' Each spline gets seven points: the origin, the five measured points, and a closing point at
    ''' 180 degrees.
    ''' </summary>
    Public Sub InitSpline(ByVal blnVektor As Boolean)
        Dim i As Integer
        Dim j As Integer
        Dim adblX(6) As Double
        Dim adblY(6) As Double

        ReDim aoSpline(intAnzahlParameter - 1)

        For i = 0 To intAnzahlParameter - 1
            adblX(0) = 0
            adblY(0) = 0
            ' Cartesian form: angle 30 with speed 6 gives x = 3 and y ≈ 5.196.
            If Not blnVektor Then
                For j = 0 To 4
                    adblX(j + 1) = Math.Sin(TeamTools.GradToRad(aoParameter(i).Values(j).sngPhi_Wind)) * aoParameter(i).Values(j).sngV_Schiff
                    adblY(j + 1) = Math.Cos(TeamTools.GradToRad(aoParameter(i).Values(j).sngPhi_Wind)) * aoParameter(i).Values(j).sngV_Schiff
                Next
                ' After the loop j is 5, so this fills slot 6 with the last measured speed
                ' straight downwind, where y becomes negative.
                adblX(j + 1) = 0
                adblY(j + 1) = Math.Cos(Math.PI) * aoParameter(i).Values(j - 1).sngV_Schiff
            Else
                For j = 0 To 4
                    adblX(j + 1) = aoParameter(i).Values(j).sngPhi_Wind
                    adblY(j + 1) = aoParameter(i).Values(j).sngV_Schiff
                Next
                adblX(j + 1) = 180
                adblY(j + 1) = aoParameter(i).Values(j - 1).sngV_Schiff
            End If
            aoSpline(i) = New clsSpline(adblX, adblY)
        Next
    End Sub

#End Region

#Region "Ergebnisse"

    ''' <summary>
    ''' Default indexer; valid only after InitSpline has run.
    ''' </summary>
    Default Public ReadOnly Property Spline(ByVal idx As Integer) As clsSpline
        Get
            Return aoSpline(idx)
        End Get
    End Property

    Public Function Interpolation(ByVal i As Integer, ByRef adblX() As Double, ByRef adblY() As Double) As Boolean
        ' If the spline cannot interpolate, the caller's arrays are replaced with the spline's
        ' original points.
        If Not aoSpline(i).Interpolation_Y2X(adblX, adblY) Then
            adblX = aoSpline(i).adblXOrig
            adblY = aoSpline(i).adblYOrig
        End If
    End Function

    ''' <summary>
    ''' Precondition: parameters sorted and splines built in angle form.
    ''' </summary>
    Public Function CalcVSchiff(ByVal sngVWind As Single, ByVal sngPhiWind As Single) As Single
        Dim dblV_I As Double
        Dim dblV_Iplus1 As Double
        Dim dblV_Schiff As Double
        Dim sngQuotient As Single
        Dim i As Integer
        Dim dblVMax As Double

        ' Begrenzung des Winkels auf 180 Grad
        If sngPhiWind > 180 Then
            ' Mirrors port and starboard, so 270 degrees is treated as 90.
            sngPhiWind = 360 - sngPhiWind
        End If

        If sngVWind = 0 Then Return 0

        ' Bestimmung der Polarebene für V_Wind
        For i = 0 To intAnzahlParameter - 1
            ' If no stored wind speed is large enough, the loop ends with i equal to
            ' intAnzahlParameter, which means the wind is above the highest stored speed.
            If sngVWind <= aoParameter(i).sngV_Wind Then Exit For
        Next

        ' Bestimmung von V_Schiff (interpoliert) für den Winkel
        dblV_Iplus1 = Me.CalcVFromSpline(Math.Min(i, intAnzahlParameter - 1), sngPhiWind)

        ' Example: stored speeds 10 and 20, wind 15, curve speeds 4 and 6 give a quotient of 0.5
        ' and a result of 5.
        If i <> intAnzahlParameter Then
            If i <> 0 Then
                dblV_I = Me.CalcVFromSpline(i - 1, sngPhiWind)
                ' Interpolation zwischen den Polarebenen für V_Schiff
                sngQuotient = (sngVWind - aoParameter(i - 1).sngV_Wind) / (aoParameter(i).sngV_Wind - aoParameter(i - 1).sngV_Wind)
                dblV_Schiff = dblV_I + (dblV_Iplus1 - dblV_I) * sngQuotient
            ElseIf i = 0 Then
                ' Below the lowest stored wind speed the first curve is scaled from zero: wind 5
                ' against 10 halves its value.
                sngQuotient = sngVWind / aoParameter(0).sngV_Wind
                dblV_Schiff = dblV_Iplus1 * sngQuotient
            End If
        Else
            ' Above the highest stored speed the top curve is used unchanged.
            dblV_Schiff = dblV_Iplus1
        End If

        ' Berechnung bei vDWind_max und V_Schiff = 0
        If i <> intAnzahlParameter AndAlso dblV_Schiff = 0 AndAlso sngPhiWind < aoParameter(i).Values(0).sngPhi_Wind Then
            ' Angles below the first measured angle give 0 from the spline. Here the speed rises
            ' linearly toward that angle instead, then is divided by 10: angle 15 against 30 with
            ' a speed of 6 there gives 0.3.
            sngQuotient = sngPhiWind / aoParameter(i).Values(0).sngPhi_Wind
            dblVMax = Me.CalcVFromSpline(i, aoParameter(i).Values(0).sngPhi_Wind)
            dblV_Schiff = dblVMax * sngQuotient / 10
        End If

        ' Rückgabe des Ergebnisses
        Return CSng(dblV_Schiff)
    End Function

    ''' <summary>
    ''' Returns 0 below the first measured angle. Otherwise it finds the first spline x value not
    ''' less than the angle and evaluates the segment before it: for 90 degrees with x values 0, 30,
    ''' 45, 50, 130, 160, 180, j stops at 4, so segment 3 is used.
    ''' </summary>
    Private Function CalcVFromSpline(ByVal i As Integer, ByVal sngPhiWind As Single) As Double
        Dim j As Integer

        ' Vorhergehende Windrichtung bestimmen
        If sngPhiWind < aoParameter(i).Values(0).sngPhi_Wind Then Return 0
        For j = 0 To aoSpline(i).adblXOrig.GetUpperBound(0)
            If sngPhiWind <= CSng(aoSpline(i).adblXOrig(j)) Then Exit For
        Next

        Return aoSpline(i).CalcY(sngPhiWind, j - 1)
    End Function

#End Region

#Region "Eigenschaften"

    ''' <summary>
    ''' Replacing the array does not update intAnzahlParameter, which the other methods use as the
    ''' count.
    ''' </summary>
    Public Property Parameter() As clsSegelschiffParam()
        Get
            Return aoParameter
        End Get
        Set(ByVal Value As clsSegelschiffParam())
            aoParameter = Value
        End Set
    End Property

    Public ReadOnly Property DB() As String
        Get
            Return strDB
        End Get
    End Property

#End Region

#Region "DB-Operationen"

    Public Shared Function LoadDB_Alle(ByVal strDB As String) As clsPolarDiagramm()
        Dim aoPD() As clsPolarDiagramm = Nothing
        Dim oReader As Data.OleDb.OleDbDataReader
        Dim i As Integer
        Dim oDB As clsDatabase

        ' Same connection choice as GetDB.
        If strDB = "" Then
            dbLogbuch.OpenConnection()
            oDB = dbLogbuch
        Else
            oDB = clsLogBuch.GetLogbuchDB(strDB)
        End If

        Try
            oReader = oDB.GetOleDatareader("SELECT * FROM Polardiagramm")
            Do While oReader.Read
                ' The array grows one row at a time, so it stays Nothing when the table is empty,
                ' and Nothing is returned.
                ReDim Preserve aoPD(i)
                aoPD(i) = New clsPolarDiagramm(CInt(oReader.Item("ID")), strDB)
                aoPD(i).strName = oReader.Item("Name").ToString
                aoPD(i).strKommentar = oReader.Item("Kommentar").ToString
                aoPD(i).sngLaenge = CSng(oReader.Item("Laenge"))
                i += 1
            Loop
            ' The reader is closed before LoadDB runs a new query for each diagram.
            oReader.Close()
            If Not aoPD Is Nothing Then
                For i = 0 To aoPD.GetUpperBound(0)
                    aoPD(i).LoadDB()
                Next
            End If
            Return aoPD
        Catch ex As Exception
            AppError.Message(ex)
            Return Nothing
        Finally
            oDB.CloseConnection()
        End Try
    End Function

    Public Function LoadDB() As Boolean
        Dim oReader As Data.OleDb.OleDbDataReader
        Dim oDB As clsDatabase
        Dim blnOpen As Boolean = False
        Dim blnOK As Boolean = False

        oDB = GetDB()

        Try
            oReader = oDB.GetOleDatareader("SELECT * FROM Polardiagramm WHERE ID=" & intID)
            If oReader.Read Then
                strName = oReader.Item("Name").ToString
                sngLaenge = clsDatabase.DBValueToSingle(oReader.Item("Laenge"), 0)
                strKommentar = oReader.Item("Kommentar").ToString
            Else
                ' An unknown ID turns the object into an unsaved diagram.
                intID = -1
            End If
            oReader.Close()
            LoadDB_Punkte(oDB)
            blnOK = True
            Return blnOK
        Catch ex As Exception
            AppError.Message(ex)
        Finally
            If blnOpen Then oDB.CloseConnection()
        End Try
    End Function

    Private Function LoadDB_Punkte(ByVal oDB As clsDatabase) As Boolean
        Dim blnOK As Boolean = False
        Dim i As Integer
        Dim j As Integer
        Dim blnNeueParameter As Boolean

        Try
            Dim oReader As Data.OleDb.OleDbDataReader
            ' Sorting by wind speed and then by angle groups each speed's points together in angle
            ' order, which the grouping loop below relies on.
            oReader = oDB.GetOleDatareader("SELECT * FROM Polarpunkte WHERE DiagrammID=" & intID & " ORDER BY V_Wind, Phi_Wind asc")

            Do While oReader.Read
                blnNeueParameter = False

                ' A new parameter entry starts whenever the wind speed differs from the last
                ' entry's.
                If aoParameter Is Nothing Then
                    blnNeueParameter = True
                ElseIf aoParameter(i - 1).sngV_Wind <> clsDatabase.DBValueToSingle(oReader.Item("V_Wind"), 0) Then
                    blnNeueParameter = True
                End If

                If blnNeueParameter Then
                    ' The new entry carries the default angles and zero speeds, which the rows
                    ' then overwrite slot by slot.
                    Call Parameter_Add(New clsSegelschiffParam(0))
                    i += 1
                    j = 0
                    aoParameter(i - 1).sngV_Wind = clsDatabase.DBValueToSingle(oReader.Item("V_Wind"), 0)
                End If

                ' Values has five slots, so each wind speed is filled from up to five consecutive
                ' rows.
                aoParameter(i - 1).Values(j).sngPhi_Wind = clsDatabase.DBValueToSingle(oReader.Item("Phi_Wind"), 0)
                aoParameter(i - 1).Values(j).sngV_Schiff = clsDatabase.DBValueToSingle(oReader.Item("V_Schiff"), 0)
                j += 1
            Loop
            oReader.Close()
            blnOK = True
        Catch ex As Exception
            AppError.Message(ex)
        End Try
        Return blnOK
    End Function

    Public Function SaveDB() As Boolean
        Dim oDB As clsDatabase

        oDB = GetDB()

        Try
            Dim oRow As New clsDatabase.clsRow
            Dim strTable As String = "Polardiagramm"

            With oRow
                ' Only the header row is written; the points are saved by SaveDB_Punkte.
                .SetFields(New String() {"Name", "Laenge", "Kommentar"})
                .SetValues(New Object() {strName, sngLaenge, strKommentar})
                .SetTypes(New clsDatabase.clsRow.enumTyp() {clsDatabase.clsRow.enumTyp.enText, clsDatabase.clsRow.enumTyp.enDecimal, clsDatabase.clsRow.enumTyp.enText})
            End With
            If intID <> -1 Then
                oDB.UpdateRow(strTable, "ID=" & intID, oRow)
            ElseIf Not oDB.InsertRow(strTable, oRow, "ID", intID) Then
                Return False
            End If

            Return True
        Catch ex As Exception
            AppError.Message(ex)
            Return False
        Finally
            oDB.CloseConnection()
        End Try
    End Function

    Public Function SaveDB_Punkte() As Boolean
        Dim oDB As clsDatabase
        Dim oRow() As clsDatabase.clsRow
        Dim i As Integer
        Dim j As Integer

        oDB = GetDB()
        Try
            ' Points are replaced as a whole: every stored point of this diagram is removed, then
            ' the current set is inserted.
            oDB.ExecuteCommand("DELETE FROM Polarpunkte WHERE DiagrammID=" & intID)
            If intAnzahlParameter <> 0 Then
                ReDim oRow(5 * intAnzahlParameter - 1)

                For i = 0 To intAnzahlParameter - 1
                    With aoParameter(i)
                        For j = 0 To 4
                            oRow(i * 5 + j) = New clsDatabase.clsRow
                            oRow(i * 5 + j).SetFields(New String() {"DiagrammID", "Nr", "V_Wind", "Phi_Wind", "V_Schiff"})
                            oRow(i * 5 + j).SetTypes(New clsDatabase.clsRow.enumTyp() {clsDatabase.clsRow.enumTyp.enInteger, clsDatabase.clsRow.enumTyp.enInteger, clsDatabase.clsRow.enumTyp.enDecimal, clsDatabase.clsRow.enumTyp.enDecimal, clsDatabase.clsRow.enumTyp.enDecimal})
                            ' Nr runs from 1 across all points: the second wind speed (i = 1) with
                            ' its third point (j = 2) gets Nr 8.
                            oRow(i * 5 + j).SetValues(New Object() {intID, i * 5 + j + 1, .sngV_Wind, .Values(j).sngPhi_Wind, .Values(j).sngV_Schiff})
                        Next
                    End With
                Next

                oDB.InsertRows("Polarpunkte", oRow)
            End If
            Return True
        Catch ex As Exception
            AppError.Message(ex)
            Return False
        Finally
            oDB.CloseConnection()
        End Try
    End Function

    Public Function DeleteDB() As Boolean
        Dim oDB As clsDatabase

        dbLogbuch.OpenConnection()
        oDB = GetDB()

        Try
            ' Removes only the Polardiagramm row; this statement does not touch Polarpunkte.
            Return oDB.ExecuteCommand("DELETE FROM Polardiagramm WHERE ID=" & intID)
        Catch ex As Exception
            AppError.Message(ex)
            Exit Function
        Finally
            oDB.CloseConnection()
        End Try
    End Function

    ''' <summary>
    ''' Opens the shared connection when strDB is empty; callers close the connection in their
    ''' Finally blocks.
    ''' </summary>
    Private Function GetDB() As clsDatabase

        If strDB = "" Then
            dbLogbuch.OpenConnection()
            Return dbLogbuch
        Else
            Return clsLogBuch.GetLogbuchDB(strDB)
        End If
    End Function

#End Region

End Class

Public Class clsSegelschiffParam

    Public sngV_Wind As Single
    Private audtValues(4) As structEintrag

    Public Structure structEintrag
        Public sngPhi_Wind As Single
        Public sngV_Schiff As Single
    End Structure

    ''' <summary>
    ''' Starts with five default angles, and every boat speed is set to the given wind speed.
    ''' </summary>
    Public Sub New(Optional ByVal sngV_WindInit As Single = 0)
        audtValues(0).sngPhi_Wind = 30
        audtValues(1).sngPhi_Wind = 45
        audtValues(2).sngPhi_Wind = 50
        audtValues(3).sngPhi_Wind = 130
        audtValues(4).sngPhi_Wind = 160
        sngV_Wind = sngV_WindInit
        For i As Integer = 0 To 4
            audtValues(i).sngV_Schiff = sngV_WindInit
        Next
    End Sub

    ''' <summary>
    ''' Returns the stored array itself, so element assignments such as Values(j).sngV_Schiff = x
    ''' change this object.
    ''' </summary>
    Public Property Values() As structEintrag()
        Get
            Return audtValues
        End Get
        Set(ByVal Value As structEintrag())
            audtValues = Value
        End Set
    End Property

End Class
