' Represents a waypoint with a geographic position, a name, a number, catalog membership and
' flags, and stores it in the Wegpunkte table of Databases.dbWPRouten. LoadDB builds a query in
' one of two modes and fills an array through LoadDB_FromDataReader. SaveDB also uses
' LoadDB_FromDataReader to detect an existing record. SaveDB takes a number from SetMaxNummer,
' then inserts or updates the row, and may ask the user before overwriting. DeleteDB, LoadDB and
' SaveDB each open the shared connection themselves and close it in their Finally blocks.
Imports TeamKernel
Imports elvelix.vistanaut.VistaCore
Imports BelneNix


Namespace vistanaut.ChartEngine
    Public Class cPunkt
        ''Position des Punktes als GeoDimension
        Private posGeo As cGeoPos
        Private blnAktiv As Boolean = False
        Private intWPNummer As Integer = 0
        Private strName As String = ""
        Private intDB_ID As Integer = -1
        Private blnMOB As Boolean = False
        Private strKatalogName As String = ""
        Private intKatalogNr As Integer = -1
        Private blnEigene As Boolean

        ''' <summary>
        ''' Free extra value; during a radius search LoadDB_FromDataReader puts the row's Entfernung
        ''' column here.
        ''' </summary>
        Private oZusatzInfo As Object

        Public Sub New()
            MyBase.New()
            ' A new point starts at 0,0, so LoadDB_FromDataReader can set Position.x and
            ' Position.y directly on a fresh object.
            Position = New cGeoPos(0.0F, 0.0F)
        End Sub

        Public Sub New(ByVal geoPos As cGeoPos)
            MyBase.New()
            Position = geoPos
        End Sub

        ''' <summary>
        ''' Copies the fields listed below onto oWP. The target is always marked active, whatever
        ''' this point's state, and Eigene is not copied. The Position setter builds a new cGeoPos
        ''' from x and y, so the target does not share this point's position object.
        ''' </summary>
        Public Sub CopyTo(ByVal oWP As cPunkt)
            With oWP
                .Name = Name
                .WPNummer = WPNummer
                .Aktiv = True
                .KatalogName = KatalogName
                .KatalogNr = KatalogNr
                .Position = Position
                .MOB = MOB
                .ZusatzInfo = ZusatzInfo
            End With
        End Sub



        Public Property ZusatzInfo() As Object
            Get
                Return oZusatzInfo
            End Get
            Set(oWert As Object)
                oZusatzInfo = oWert
            End Set
        End Property


        Public Overridable Property Aktiv() As Boolean
            Get
                Return blnAktiv
            End Get
            Set(ByVal Wert As Boolean)
                blnAktiv = Wert
            End Set
        End Property

        Public Overridable Property Eigene() As Boolean
            Get
                Return blnEigene
            End Get
            Set(ByVal Wert As Boolean)
                blnEigene = Wert
            End Set
        End Property

        Public Overridable Property WPNummer() As Integer
            Get
                Return intWPNummer
            End Get
            Set(ByVal Wert As Integer)
                intWPNummer = Wert
            End Set
        End Property

        Public Property KatalogName() As String
            Get
                Return strKatalogName
            End Get
            Set(ByVal Wert As String)
                strKatalogName = Wert
            End Set
        End Property

        Public Property KatalogNr() As Integer
            Get
                Return intKatalogNr
            End Get
            Set(ByVal Wert As Integer)
                intKatalogNr = Wert
            End Set
        End Property

        Public Property MOB() As Boolean
            Get
                Return blnMOB
            End Get
            Set(ByVal Wert As Boolean)
                ' Name is cleared only on a change from True to False. For example, setting True
                ' and then False empties Name, while setting False twice keeps it.
                Dim blnMOB_geaendert As Boolean = (blnMOB <> Wert)

                blnMOB = Wert

                If Not blnMOB And blnMOB_geaendert Then
                    Name = ""
                End If
            End Set
        End Property

        Private Shared Function LoadDB_FromDataReader(dr As OleDb.OleDbDataReader, ByRef aoWP() As cPunkt, blnUmkreissuche As Boolean) As Integer
            Try
                Dim i As Integer = 0
                Do While dr.Read()
                    ' The array grows by one slot per row, so after n rows it holds indices 0 to
                    ' n-1 and the method returns n. With no rows the array is left as it was
                    ' passed in.
                    ReDim Preserve aoWP(i)
                    aoWP(i) = New cPunkt()
                    With aoWP(i)
                        .WPNummer = CInt(dr("wp_nummer"))
                        .Name = CStr(dr("wp_name"))
                        .KatalogName = CStr(dr("wp_karte"))
                        ' x takes the longitude and y the latitude in decimal degrees; the
                        ' assignment changes the object the Position getter returns directly.
                        .Position.x = CSng(dr("wp_laenge_grad"))
                        .Position.y = CSng(dr("wp_breite_grad"))
                        .Eigene = CBool(dr("wp_eigene"))

                        If blnUmkreissuche Then
                            .oZusatzInfo = dr("Entfernung")
                        End If

                        .Aktiv = True
                    End With
                    i += 1
                Loop

                Return i
            Catch ex As Exception
                AppError.Message(ex, True)

                ' -1 signals failure; points read before the error stay in the array.
                Return -1
            End Try
        End Function

        ''' <summary>
        ''' Deletes every row with this point's WPNummer and returns ExecuteCommand's result; any
        ''' exception is reported and gives False.
        ''' </summary>
        Public Function DeleteDB() As Boolean
            Databases.dbWPRouten.OpenConnection()
            With Databases.dbWPRouten
                Try
                    Return .ExecuteCommand("DELETE FROM Wegpunkte WHERE wp_nummer=" & WPNummer, -1)
                Catch ex As Exception
                    AppError.Message(ex, True)
                    Return False
                Finally
                    .CloseConnection()
                End Try
            End With
        End Function

        ''' <summary>
        ''' Fills aoWP and returns the number of points, or -1 on error. A negative intKatalogNr
        ''' turns off the catalog filter.
        ''' </summary>
        Public Shared Function LoadDB(ByRef aoWP() As cPunkt, intKatalogNr As Integer, blnEigene As Boolean, blnUmkreissuche As Boolean, Optional oPosAkt As cGeoPos = Nothing, Optional intDistanz As Integer = 0) As Integer
            Databases.dbWPRouten.OpenConnection()
            With Databases.dbWPRouten
                Try
                    Dim WHERE As String = ""

                    Dim arr() As String, arrp(3) As Object

                    ' Parameter names for the WegpunktEntf query. arrp supplies the values in the
                    ' same order: longitude, latitude, search distance, and the own-points flag as
                    ' text.
                    arr = New String() {"Meine Länge", "Meine Breite", "Fangbereich", "Eigene"}

                    Dim dr1 As OleDb.OleDbDataReader

                    If blnUmkreissuche Then
                        ' Without a current position the search is centred on 0,0.
                        If oPosAkt Is Nothing Then
                            arrp(0) = 0
                            arrp(1) = 0
                        Else
                            arrp(0) = oPosAkt.x
                            arrp(1) = oPosAkt.y
                        End If

                        If blnEigene Then
                            arrp(3) = "true"
                        Else
                            arrp(3) = "false"
                        End If

                        If intKatalogNr >= 0 Then
                            ' Example: intKatalogNr 3 keeps rows whose katalog contains "3/", the
                            ' form SaveDB writes. It also keeps rows marked "*", which SaveDB
                            ' writes for a MOB point.
                            WHERE = "WHERE (katalog LIKE '%" & intKatalogNr.ToString & "/%' OR katalog = '*' ) "
                        End If

                        arrp(2) = intDistanz

                        ' Results come nearest first by the Entfernung column, which
                        ' LoadDB_FromDataReader copies into ZusatzInfo.
                        dr1 = .GetOleDatareader("SELECT * FROM WegpunktEntf " & WHERE & " ORDER BY Entfernung", arr, arrp, "", "")
                    Else
                        WHERE = ""
                        If blnEigene Then
                            ' Outside a radius search the own-points flag becomes a WHERE
                            ' condition, and the catalog condition is then joined to it with AND.
                            WHERE = "Where wp_eigene = true "

                            If intKatalogNr >= 0 Then
                                WHERE &= " AND (katalog LIKE '%" & intKatalogNr.ToString & "/%' OR katalog = '*' ) "
                            End If
                        Else
                            If intKatalogNr >= 0 Then
                                WHERE = "WHERE (katalog LIKE '%" & intKatalogNr.ToString & "/%' OR katalog = '*' ) "
                            End If
                        End If

                        dr1 = .GetOleDatareader("SELECT * FROM Wegpunkte " & WHERE & " ORDER BY wp_nummer", "", Nothing, "", Nothing)
                    End If

                    Dim intAnzahl As Integer = LoadDB_FromDataReader(dr1, aoWP, blnUmkreissuche)

                    dr1.Close()

                    Return intAnzahl

                Catch ex As Exception
                    AppError.Message(ex, True)

                    Return -1
                Finally
                    .CloseConnection()
                End Try
            End With
        End Function


        ''' <summary>
        ''' Gives this point the next free own number: one more than the highest wp_nummer among own
        ''' points. For example, 25007 gives 25008, and 25000 is used when there are no own points
        ''' and MAX yields NULL. Closes oDB's connection in its Finally block.
        ''' </summary>
        Private Sub SetMaxNummer(oDB As clsDatabase)
            Try
                Dim dr1 As OleDb.OleDbDataReader
                dr1 = oDB.GetOleDatareader("SELECT max(wp_nummer)as [max] FROM wegpunkte WHERE wp_eigene=true", "", Nothing, "", Nothing)

                WPNummer = 25000

                If Not dr1 Is Nothing Then
                    If dr1.Read Then
                        If Not IsDBNull(dr1(0)) Then
                            WPNummer = CInt(dr1(0)) + 1
                        End If
                    End If
                End If

                dr1.Close()

            Catch ex As Exception
                AppError.Message(ex, True)

            Finally
                oDB.CloseConnection()
            End Try
        End Sub


        ''' <summary>
        ''' Writes this point as an own waypoint. Returns True on success, and also when the user
        ''' declines to overwrite. As a side effect it changes WPNummer, and possibly KatalogName,
        ''' on this object.
        ''' </summary>
        Public Function SaveDB() As Boolean
            Databases.dbWPRouten.OpenConnection()
            With Databases.dbWPRouten
                Try
                    Dim aoWP() As cPunkt

                    Dim row As New clsDatabase.clsRow()

                    Dim dr1 As OleDb.OleDbDataReader
                    Dim exists As Boolean = False
                    Dim sTable As String
                    sTable = "Wegpunkte"

                    Dim strKatalog As String = ""
                    Dim WHERE As String

                    ' A MOB point is always stored under wp_nummer 0 with katalog "*", so a later
                    ' MOB save finds and updates that same row.
                    If blnMOB Then
                        WHERE = " WHERE  wp_nummer=0"
                        strKatalog = "*"
                    Else
                        ' Otherwise, an existing own point counts as the same point if both its
                        ' coordinates lie within 0.000001 degree of this position. Each bound's
                        ' number text goes through ReplaceNumericalSeperators before it is placed
                        ' in the SQL.
                        WHERE = " WHERE  wp_eigene=true " &
                            " and wp_breite_grad >= " & clsDatabase.ReplaceNumericalSeperators((Position.y - 0.000001).ToString) &
                            " and wp_breite_grad <= " & clsDatabase.ReplaceNumericalSeperators((Position.y + 0.000001).ToString) &
                            " and wp_laenge_grad >= " & clsDatabase.ReplaceNumericalSeperators((Position.x - 0.000001).ToString) &
                            " and wp_laenge_grad <= " & clsDatabase.ReplaceNumericalSeperators((Position.x + 0.000001).ToString)
                        ' The number is assigned before the existence check, so the row written
                        ' below carries the new number even when it updates a matched record.
                        SetMaxNummer(Databases.dbWPRouten)

                        strKatalog = KatalogNr & "/"
                    End If

                    aoWP = Nothing
                    dr1 = .GetOleDatareader("SELECT * FROM Wegpunkte " & WHERE, "", Nothing, "", Nothing)
                    If dr1 Is Nothing Then
                        ' Exit Function here returns False, the default Boolean value.
                        Exit Function
                    End If

                    ' Only whether a match exists matters here; aoWP(0) later supplies the matched
                    ' point's name and key.
                    exists = (LoadDB_FromDataReader(dr1, aoWP, False) > 0)
                    dr1.Close()

                    With row
                        .SetFields("wp_nummer", "wp_karte", "wp_name", "wp_breite_g", "wp_breite_m", "wp_breite_grad", "wp_breite_dir", "wp_laenge_g", "wp_laenge_m", "wp_laenge_grad", "wp_laenge_dir", "wp_eigene", "wp_selbst", "Katalog")
                        ' An empty catalog name falls back to the selected catalog's name, then to
                        ' "XXXX".
                        If strKatalogName = "" Then
                            If cKatalog.Auswahl IsNot Nothing Then KatalogName = cKatalog.Auswahl.Name

                            If strKatalogName = "" Then
                                KatalogName = "XXXX"
                            End If
                        End If

                        ' Values follow the SetFields order. Position supplies the degrees,
                        ' minutes and direction parts for latitude (y) and longitude (x). Every
                        ' saved point is marked wp_eigene true and wp_selbst false.
                        .SetValues(If(blnMOB, 0, WPNummer), strKatalogName, Name, Position.y_g, Position.y_m, Position.y, Position.y_dir, Position.x_g, Position.x_m, Position.x, Position.x_dir, "true", "false", strKatalog)

                        .SetTyp("wp_nummer", clsDatabase.clsRow.enumTyp.enInteger)
                        .SetTyp("wp_karte", clsDatabase.clsRow.enumTyp.enText)
                        .SetTyp("wp_name", clsDatabase.clsRow.enumTyp.enText)
                        .SetTyp("wp_breite_dir", clsDatabase.clsRow.enumTyp.enText)
                        .SetTyp("wp_laenge_dir", clsDatabase.clsRow.enumTyp.enText)
                        .SetTyp("wp_breite_g", clsDatabase.clsRow.enumTyp.enInteger)
                        .SetTyp("wp_breite_m", clsDatabase.clsRow.enumTyp.enInteger)
                        .SetTyp("wp_breite_grad", clsDatabase.clsRow.enumTyp.enDecimal)
                        .SetTyp("wp_laenge_g", clsDatabase.clsRow.enumTyp.enInteger)
                        .SetTyp("wp_laenge_m", clsDatabase.clsRow.enumTyp.enInteger)
                        .SetTyp("wp_laenge_grad", clsDatabase.clsRow.enumTyp.enDecimal)
                        .SetTyp("Katalog", clsDatabase.clsRow.enumTyp.enText)
                        .SetTyp("wp_eigene", clsDatabase.clsRow.enumTyp.enBoolean)
                        .SetTyp("wp_selbst", clsDatabase.clsRow.enumTyp.enBoolean)

                        If Not exists Then
                            If Not Databases.dbWPRouten.InsertRow(sTable, row, "") Then
                                Return False
                            End If
                        Else
                            If Not blnMOB Then
                                ' For a non-MOB point the user is asked first, with %i in the
                                ' resource text replaced by the stored name. Answering No leaves
                                ' the record unchanged and still returns True.
                                If Msg_DK.Question(My.Resources.WP_Ueberschreiben.Replace("%i", aoWP(0).Name), MessageBoxButtons.YesNo, MessageBoxDefaultButton.Button1) = DialogResult.No Then
                                    Return True
                                End If
                            End If

                            ' The update targets the first matched row by its wp_nummer, and the
                            ' method goes on to return True after this call.
                            If Databases.dbWPRouten.UpdateRow(sTable, "wp_nummer=" & aoWP(0).WPNummer, row, "") < 0 Then
                                Databases.dbWPRouten.CloseConnection()
                            End If

                        End If
                        Return True
                    End With


                Catch ex As Exception
                    AppError.Message(ex, True)

                    Return False
                Finally
                    .CloseConnection()
                End Try
            End With
        End Function

        Overridable Property Name() As String
            Get
                Return strName
            End Get
            Set(ByVal Wert As String)
                strName = Wert
            End Set
        End Property

        Overridable Property Position() As cGeoPos
            Get
                Return posGeo
            End Get
            Set(ByVal Wert As cGeoPos)
                ' Nothing is kept as Nothing. Any other value is copied into a fresh cGeoPos built
                ' from x and y, so later changes to the passed object do not reach this point.
                If Wert Is Nothing Then
                    posGeo = Wert
                Else
                    posGeo = New cGeoPos(Wert.x, Wert.y)
                End If
            End Set
        End Property

    End Class
End Namespace
