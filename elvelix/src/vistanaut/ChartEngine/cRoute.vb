' Keeps an ordered list of route points (cPunkt objects in an Object array with a separate count),
' together with an active flag, a name, a database ID and an optional optimized track. Every
' insert goes through GetNewPlace and every delete through the shift loop in Delete, and both then
' renumber WPNummer 1-based in array order. Distances and RWK are read leg by leg from consecutive
' positions. LoadDB is the shared entry for reading routes and calls LoadPunkteDB for each one.
' SaveDB and DeleteDB write through the same dbWPRouten connection, and each of these methods
' opens it and closes it in Finally.
Imports VC = elvelix.vistanaut.VistaCore
Imports TeamKernel
Imports BelneNix
Imports System.Windows.Forms

Namespace vistanaut.ChartEngine
    Public Class cRoute
        ''' <summary>
        ''' Number of points in use. The array length equals this count, except while the route is
        ''' empty, when the array may keep one Nothing slot.
        ''' </summary>
        Protected intWegpunkte As Int32 = 0
        Protected aoWegpunkte() As Object = New Object(0) {}
        Private blnAktiv As Boolean = False
        Private strName As String = ""
        Private intDB_ID As Integer = -1
        ''' <summary>
        ''' Cleared whenever the route is deactivated or emptied; CopyTo hands this same object to
        ''' the copy.
        ''' </summary>
        Protected oOptTrack As cRouteOptimiert = Nothing 'Optimiertes Track um den ganzen Weg zu fliegen

#Region "Constructor/Destructor"
        Sub New()
            intWegpunkte = 0
        End Sub

        Private blnDisposed As Boolean = False

        Public Overridable Property Aktiv() As Boolean
            Get
                Return blnAktiv
            End Get
            Set(ByVal value As Boolean)
                ' Pushes the flag to each point before storing it; setting False also drops the
                ' optimized track.
                Dim i As Integer
                '
                For i = 0 To intWegpunkte - 1
                    Wegpunkt(i).Aktiv = value
                Next i
                '
                blnAktiv = value
                '
                ' Wenn die Route deaktiviert wird, den Punkteweg wieder loeschen.
                '
                If Not blnAktiv Then OptimalTrack = Nothing

            End Set
        End Property

        ReadOnly Property AnzahlWegpunkte() As Int32
            Get
                Return intWegpunkte
            End Get
        End Property

        ''' <summary>
        ''' Rebuilds oRoute from this route. Points are added through the public cGeoPos Add, so the
        ''' target gets new cPunkt objects built from this route's positions, and names are copied
        ''' afterward. The optimized track object is shared, not copied. Aktiv is set last, so every
        ''' point added while the target was inactive after DeleteAll becomes active.
        ''' </summary>
        Public Sub CopyTo(ByVal oRoute As cRoute)
            Dim i As Integer

            With oRoute
                .DeleteAll()

                .DB_ID = DB_ID
                .Name = Name

                For i = 0 To intWegpunkte - 1
                    .Add(Me(i))
                    .Wegpunkt(i).Name = Wegpunkt(i).Name
                Next

                .OptimalTrack = oOptTrack
                .Aktiv = True

            End With

        End Sub

        ''' <summary>
        ''' Stores an already built point at the place GetNewPlace returns. Wegpunkt casts it to
        ''' cPunkt, so it has to be one. The point gets the route's active flag, and then all points
        ''' are renumbered 1..n.
        ''' </summary>
        Protected Function Add(ByVal oWP As Object, Optional ByVal intAlsIndexNr As Int32 = -1) As Int32
            Dim intNewIndex As Int32 = GetNewPlace(intAlsIndexNr)
            aoWegpunkte(intNewIndex) = oWP
            Wegpunkt(intNewIndex).Aktiv = Aktiv

            For i As Int32 = 0 To IntWegpunkte - 1
                Wegpunkt(i).WPNummer = i + 1
            Next i
            Return intNewIndex
        End Function

        ''' <summary>
        ''' Same steps as the Object overload, but wraps posGeo in a new cPunkt.
        ''' </summary>
        Public Overridable Function Add(ByVal posGeo As VC.cGeoPos, Optional ByVal intAlsIndexNr As Int32 = -1) As Int32
            Dim intNewIndex As Int32 = GetNewPlace(intAlsIndexNr)

            aoWegpunkte(intNewIndex) = New cPunkt(posGeo)
            Wegpunkt(intNewIndex).Aktiv = Aktiv

            For i As Int32 = 0 To intWegpunkte - 1
                Wegpunkt(i).WPNummer = i + 1
            Next i
            Return intNewIndex
        End Function


        ''' <summary>
        ''' Grows the array by one slot, raises the count and returns the index where the caller
        ''' must store the new point. A negative index, or one past the count, appends. Otherwise
        ''' points from that index on move one place back. Example: with [A,B,C] and index 1, the
        ''' array gets four slots, the count becomes 4, the loop copies C to 3 and B to 2, and 1 is
        ''' returned, still holding B until the caller overwrites it.
        ''' </summary>
        Private Function GetNewPlace(Optional ByVal intAlsIndexNr As Int32 = -1) As Int32
            If intWegpunkte = 0 Then
                ' After Delete, an empty route can hold a zero-length array, so a plain ReDim
                ' gives it its single slot.
                ReDim aoWegpunkte(0)
            Else
                ReDim Preserve aoWegpunkte(intWegpunkte)
            End If
            If intAlsIndexNr < 0 Then
                ' als letzter Punkt anfuegen
                GetNewPlace = intWegpunkte
                intWegpunkte += 1
            ElseIf intAlsIndexNr > intWegpunkte Then
                GetNewPlace = intWegpunkte
                intWegpunkte += 1
            Else
                ' The count is raised first, so intWegpunkte - 2 is the old last index, where
                ' shifting starts. For an index equal to the old count the loop is empty and this
                ' works as an append.
                intWegpunkte += 1
                ' Punkte ab intAlsIndexNr nach hinten schieben....
                For i As Int32 = intWegpunkte - 2 To intAlsIndexNr Step -1
                    aoWegpunkte(i + 1) = aoWegpunkte(i)
                Next i
                GetNewPlace = intAlsIndexNr
            End If
        End Function

        ''' <summary>
        ''' Ignores out-of-range numbers, closes the gap by moving later points one place forward,
        ''' shrinks the array to the new count (zero-length when the last point goes) and renumbers.
        ''' The route ends active whenever a point remains, even if it was inactive before. It ends
        ''' inactive, with its optimized track cleared, when no point remains.
        ''' </summary>
        Public Overridable Sub Delete(ByVal intNr As Int32)

            If intNr < 0 Or intNr >= intWegpunkte Then Return
            aoWegpunkte(intNr) = Nothing
            For i As Int32 = intNr + 1 To intWegpunkte - 1
                aoWegpunkte(i - 1) = aoWegpunkte(i)
            Next i

            intWegpunkte -= 1

            ReDim Preserve aoWegpunkte(intWegpunkte - 1)
            For i As Int32 = 0 To IntWegpunkte - 1
                Wegpunkt(i).WPNummer = i + 1
            Next i

            ' Keine Punkte mehr -> Deaktivieren.
            Me.Aktiv = (intWegpunkte > 0)
        End Sub

        ''' <summary>
        ''' Resets to the empty state with a single Nothing slot; turning Aktiv off reaches no
        ''' points, because the count is already zero.
        ''' </summary>
        Public Overridable Sub DeleteAll()
            For i As Int32 = 0 To intWegpunkte - 1
                aoWegpunkte(i) = Nothing
            Next i
            ReDim aoWegpunkte(0)
            intWegpunkte = 0

            Aktiv = False

            ' Optimalen Track löschen
            OptimalTrack = Nothing
        End Sub

        ''' <summary>
        ''' Default property, so route(i) reads or sets the position of point i. Out-of-range reads
        ''' give Nothing and out-of-range writes are ignored.
        ''' </summary>
        Default Public Overridable Property Position(ByVal intNr As Int32) As VC.cGeoPos
            Get

                If intNr < 0 Or intNr >= intWegpunkte Then Return Nothing
                Return Wegpunkt(intNr).Position

            End Get
            Set(ByVal value As VC.cGeoPos)

                If intNr < 0 Or intNr >= intWegpunkte Then Return

                If value Is Nothing Then
                    Wegpunkt(intNr).Position = Nothing
                Else
                    ' Stores a new cGeoPos built from value.x and value.y, so later changes to the
                    ' caller's object do not move the point.
                    Wegpunkt(intNr).Position = New VC.cGeoPos(value.x, value.y)

                End If
            End Set

        End Property

        Public Overridable Property OptimalTrack() As cRouteOptimiert
            Get
                Return oOptTrack
            End Get
            Set(ByVal value As cRouteOptimiert)
                oOptTrack = value
            End Set
        End Property


#End Region

#Region "Wegpunkt-Funktionen"

        ''' <summary>
        ''' Direct access to the stored point. The setter replaces the object without renumbering it
        ''' or setting its active flag; Inverse does the renumbering itself.
        ''' </summary>
        Public Overloads Property Wegpunkt(ByVal intNr As Int32) As cPunkt
            Get


                If intNr < 0 Or intNr >= intWegpunkte Then Return Nothing
                Return CType(aoWegpunkte(intNr), cPunkt)


            End Get
            Set(ByVal value As cPunkt)
                If intNr < 0 Or intNr >= intWegpunkte Then Return
                aoWegpunkte(intNr) = value
            End Set
        End Property


        ''' <summary>
        ''' Length of the leg from point intWPNr to the next one, as Distanz_Sm returns it; the last
        ''' point and out-of-range numbers give 0.
        ''' </summary>
        ReadOnly Property Distanz(ByVal intWPNr As Int32) As Single
            Get
                If intWPNr < 0 Or intWPNr >= intWegpunkte Then Return 0%
                If intWPNr = intWegpunkte - 1 Then Return 0%
                Return Wegpunkt(intWPNr).Position.Distanz_Sm(Wegpunkt(intWPNr + 1).Position)
            End Get
        End Property

        ''' <summary>
        ''' Sums the legs from intAbWPNr to the last point. Example with four points and intAbWPNr
        ''' 1: legs 1-2 and 2-3 are added. For the last point the loop from n-1 to n-2 runs no times
        ''' and 0 is returned.
        ''' </summary>
        ReadOnly Property DistanzToEnde(ByVal intAbWPNr As Int32) As Single
            Get
                Dim d As Single = 0
                If intAbWPNr < 0 Or intAbWPNr >= intWegpunkte Then Return 0%
                If intAbWPNr = intAbWPNr - 1 Then Return 0%

                For i As Int32 = intAbWPNr To intWegpunkte - 2
                    d += Wegpunkt(i).Position.Distanz_Sm(Wegpunkt(i + 1).Position)
                Next i
                Return d
            End Get
        End Property

        ''' <summary>
        ''' Total route length as the sum of all legs; with zero or one point the loop is empty and
        ''' 0 is returned.
        ''' </summary>
        ReadOnly Property Wegstrecke() As Single
            Get
                Dim d As Single = 0
                For i As Int32 = 0 To intWegpunkte - 2
                    d += Distanz(i)
                Next i
                Return d
            End Get
        End Property

        ''' <summary>
        ''' Rwk from point intWPNr toward the next point; 0 for the last point or an out-of-range
        ''' number.
        ''' </summary>
        ReadOnly Property RWK(ByVal intWPNr As Int32) As Single
            Get
                If intWPNr < 0 Or intWPNr >= intWegpunkte Then Return 0%
                If intWPNr = intWegpunkte - 1 Then Return 0%
                Return Wegpunkt(intWPNr).Position.Rwk(Wegpunkt(intWPNr + 1).Position)
            End Get
        End Property

#End Region

#Region "Weitere Eigenschaften"
        Public Property Name() As String
            Get
                Return strName
            End Get
            Set(ByVal value As String)
                strName = value
            End Set
        End Property

        Public Property DB_ID() As Integer
            Get
                Return intDB_ID
            End Get
            Set(ByVal value As Integer)
                intDB_ID = value
            End Set
        End Property
#End Region

#Region "Hilfsfunktionen"

        ''' <summary>
        ''' Reverses the order in place by swapping point i with its mirror n-1-i and setting both
        ''' WPNummer values to their new 1-based places. The loop runs to Int((n-1)/2): for n=4 it
        ''' swaps 0-3 and 1-2. For n=5 it also visits 2, which swaps the middle point with itself
        ''' and only renumbers it. The optimized track is left as is.
        ''' </summary>
        Public Sub Inverse()
            If intWegpunkte = 0 Then Return
            For i As Int32 = 0 To Int(((intWegpunkte - 1) / 2))
                Dim wp As cPunkt = Wegpunkt(i)
                Wegpunkt(i) = Wegpunkt(intWegpunkte - 1 - i)
                Wegpunkt(i).WPNummer = (i + 1)
                Wegpunkt(intWegpunkte - 1 - i) = wp
                Wegpunkt(intWegpunkte - 1 - i).WPNummer = intWegpunkte - i
            Next i
        End Sub

#End Region

#Region "Datenbank"

        ''' <summary>
        ''' Fills aoRouten with routes from Routen, sorted by Bezeichnung: either all of them, or
        ''' only the one whose ID is intID. It then loads each route's points. Returns the number of
        ''' routes, or 0 when there are none or no reader comes back (aoRouten is then Nothing), or
        ''' -1 after reporting an error.
        ''' </summary>
        Public Shared Function LoadDB(ByRef aoRouten() As cRoute, Optional ByVal intID As Integer = -1) As Integer

            ' DB öffnen
            VC.Databases.dbWPRouten.OpenConnection()

            With VC.Databases.dbWPRouten
                Try

                    Dim orecRoute As OleDb.OleDbDataReader
                    Dim i As Int32
                    Dim strWHERE As String = ""

                    ' wenn keine ID angegeben, alle Routen laden
                    If intID <> -1 Then
                        strWHERE = "Where ID=" & intID
                    End If


                    ' strWHERE is empty when all routes are wanted, so the statement stays valid
                    ' either way.
                    orecRoute = .GetOleDatareader("SELECT * FROM Routen " & strWHERE & " Order By Bezeichnung ", "", Nothing, "", Nothing)

                    aoRouten = Nothing

                    If orecRoute Is Nothing Then Return 0

                    i = 0
                    Do While orecRoute.Read()

                        ReDim Preserve aoRouten(i)
                        aoRouten(i) = New cRoute

                        With aoRouten(i)
                            .DB_ID = CInt(orecRoute.Item("ID"))
                            .Name = CStr(orecRoute.Item("Bezeichnung"))

                            ' Set while the route still has no points, so the points that
                            ' LoadPunkteDB adds later take the active flag from Add.
                            .Aktiv = True

                        End With
                        i += 1

                    Loop

                    orecRoute.Close()

                    ' Achtung: nicht mit 'i' weitermachen! 
                    ' Der Zähler wurde ja in der While-Schleife hochgezählt
                    If Not aoRouten Is Nothing Then
                        ' Points are read only after the route reader is closed, and each
                        ' LoadPunkteDB call opens and closes the connection itself. After this
                        ' loop, i is one past the upper bound, which is the route count.
                        For i = 0 To aoRouten.GetUpperBound(0)
                            aoRouten(i).LoadPunkteDB()
                        Next i
                    End If

                    Return i

                Catch ex As Exception
                    AppError.Message(ex, True)
                    Return -1
                Finally
                    ' DB schließen
                    .CloseConnection()
                End Try
            End With
        End Function

        ''' <summary>
        ''' Reads this route's rows from Routenpunkte ordered by WP_Nr and adds them in that order.
        ''' It runs on a route with no points, so passing i as the index appends each one. Lg
        ''' becomes x and Bg becomes y, matching SaveDB. After Add numbers a point by its position,
        ''' WPNummer is replaced by the stored WP_Nr. Returns the number read, or -1 on error,
        ''' keeping any points read before the error.
        ''' </summary>
        Private Function LoadPunkteDB() As Int32
            Dim orecPunkte As OleDb.OleDbDataReader

            ' DB öffnen
            VC.Databases.dbWPRouten.OpenConnection()

            With VC.Databases.dbWPRouten
                Try

                    Dim i As Int32 = 0

                    orecPunkte = .GetOleDatareader("SELECT * FROM Routenpunkte Where RouteID=" & DB_ID & " ORDER BY WP_Nr", "", Nothing, "", Nothing)

                    ' Wenn leer, wird das 0 Ergebnis zurückgegeben, die Folgebefehle ausgelassen.
                    If orecPunkte Is Nothing Then Return 0

                    Do While orecPunkte.Read()

                        Add(New VC.cGeoPos(CSng(orecPunkte("Lg")), CSng(orecPunkte("Bg"))), i)
                        Wegpunkt(i).Name = orecPunkte("Bezeichnung")
                        Wegpunkt(i).WPNummer = orecPunkte("WP_Nr")

                        i += 1

                    Loop

                    orecPunkte.Close()

                    Return i

                Catch ex As Exception
                    AppError.Message(ex, True)
                    Return -1
                Finally
                    ' DB schliessen
                    .CloseConnection()
                End Try
            End With
        End Function

        ' Route aus der Datenbank löschen
        Public Function DeleteDB() As Boolean

            ' DB öffnen
            VC.Databases.dbWPRouten.OpenConnection()

            With VC.Databases.dbWPRouten
                Try
                    ' Points go first, then the route row, both keyed by DB_ID. On an exception
                    ' the function ends without a Return, so the result is False.
                    .ExecuteCommand("DELETE FROM Routenpunkte WHERE RouteID=" & DB_ID, -1)
                    .ExecuteCommand("DELETE FROM Routen WHERE ID=" & DB_ID, -1)
                    Return True

                Catch ex As Exception
                    AppError.Message(ex, True)
                Finally
                    ' DB schließen
                    .CloseConnection()
                End Try
            End With

        End Function

        ''' <summary>
        ''' True when Routen already has a row with this route's name. Single quotes in the name are
        ''' doubled so they stay inside the SQL string literal. The Finally closes oDB's connection
        ''' in every case, and an exception yields False.
        ''' </summary>
        Private Function CheckExist(ByVal oDB As clsDatabase) As Boolean
            Try
                Dim rec As OleDb.OleDbDataReader
                Dim ret_val As Boolean = False

                ' Abfrage Bezeichnung
                rec = oDB.GetOleDatareader("SELECT Bezeichnung FROM Routen Where Bezeichnung = '" & Replace(Me.Name, "'", "''") & "'", "", Nothing, "", Nothing)
                If Not rec Is Nothing Then
                    ret_val = rec.Read()
                End If

                rec.Close()

                Return ret_val

            Catch ex As Exception
                AppError.Message(ex, True)
            Finally
                ' Datenbank schließen
                oDB.CloseConnection()
            End Try
        End Function


        ''' <summary>
        ''' With blnOverwrite, the route row with ID DB_ID gets the current name and a Stand
        ''' timestamp, and all its points are deleted and then rewritten. Without it, a route with
        ''' the same name is refused with a message and False; otherwise a new row is inserted.
        ''' Returns True when all writes ran, and False on refusal, a failed insert or an exception.
        ''' </summary>
        Public Function SaveDB(ByVal blnOverwrite As Boolean) As Boolean
            Dim oRouteRow As clsDatabase.clsRow
            Dim orecRows() As clsDatabase.clsRow
            Dim Tab As String
            Dim strWHERE As String

            ' DB oeffnen
            VC.Databases.dbWPRouten.OpenConnection()

            With VC.Databases.dbWPRouten
                Try
                    oRouteRow = New clsDatabase.clsRow
                    Tab = "Routen"

                    ' Namen und Stand schreiben
                    oRouteRow.SetFields("Bezeichnung", "Stand")
                    ' Stand is stored as text, day first, to the second.
                    oRouteRow.SetValues(strName, Now.ToString("dd.MM.yyyy HH:mm:ss"))
                    oRouteRow.SetTypes(clsDatabase.clsRow.enumTyp.enText, clsDatabase.clsRow.enumTyp.enText)

                    ' neue Route oder bestehende ueberschreiben?
                    If blnOverwrite Then
                        strWHERE = "ID=" & DB_ID
                        .UpdateRow(Tab, strWHERE, oRouteRow, "")
                        ' alle alten Punkte loeschen
                        .ExecuteCommand("DELETE FROM Routenpunkte WHERE RouteID=" & DB_ID, -1)
                    Else
                        ' Test, ob ein Eintrag mit gleichem Name schon existiert
                        If CheckExist(VC.Databases.dbWPRouten) Then
                            Msg_DK.Message(My.Resources.Route_exist.Replace("%i", Me.Name), MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
                            Return False
                        End If
                        ' neuer Eintrag
                        If Not .InsertRow(Tab, oRouteRow, "ID", DB_ID) Then Return False
                    End If

                    ' Wegpunkte eintragen
                    ReDim orecRows(intWegpunkte - 1)
                    ' One row per point, using DB_ID as RouteID, the current WPNummer, Bg from y
                    ' and Lg from x; with no points the array is empty.
                    For i As Int32 = 0 To intWegpunkte - 1
                        With Wegpunkt(i)
                            orecRows(i) = New clsDatabase.clsRow
                            orecRows(i).SetFields("RouteID", "WP_Nr", "Bg", "Lg", "Bezeichnung")
                            orecRows(i).SetValues(DB_ID, .WPNummer, .Position.y, .Position.x, .Name)
                        End With
                    Next i
                    .InsertRows("Routenpunkte", orecRows)

                    Return True

                Catch ex As Exception
                    AppError.Message(ex, True)
                    Return False
                Finally
                    ' DB schließen
                    .CloseConnection()
                End Try
            End With
        End Function
#End Region


        ''' <summary>
        ''' Runs once; later calls return at once through blnDisposed. Drops the point references
        ''' but leaves the count, name and track unchanged.
        ''' </summary>
        Public Overridable Sub Dispose()
            If blnDisposed Then Return
            For i As Int32 = 0 To intWegpunkte - 1
                aoWegpunkte(i) = Nothing
            Next i

            blnDisposed = True
        End Sub

        ReadOnly Property Disposed() As Boolean
            Get
                Return blnDisposed
            End Get
        End Property

    End Class
End Namespace
