Imports System.Windows.Forms
Imports TeamKernel
Imports elvelix.vistanaut.VistaCore
Imports elvelix.vistanaut.Hafenhandbuch
Imports elvelix.vistanaut.Detailplaene
Imports C1.Win.C1FlexGrid

' Tests zu Hafenhandbuch und Detailplänen auf Kopien von HafHabu.mdb und DetPlan.mdb
Public Class HafenTests

    ''' <summary>
    ''' Collects the message of every exception the application routes through AppError.ErrorDialog;
    ''' each test ends with Assert.Empty on it, so an error the code reports instead of throwing
    ''' still fails the test.
    ''' </summary>
    Private ReadOnly lstFehler As New List(Of String)

    Public Sub New()
        ' Replaces the error dialog so that no modal window blocks the test run; the handler only
        ' records the message and returns False.
        AppError.ErrorDialog = Function(ex As Exception, t As String, n As Integer, b As Boolean)
                                   lstFehler.Add(ex.Message)
                                   Return False
                               End Function
        ' Runs before the databases are opened and sets up Path, which Hafenfoto and Detailplan
        ' later use to place their image files.
        LogbuchTests.Benutzerordner()
        ' xUnit builds a new instance for every test, and Kopie hands out a new file each time, so
        ' rows inserted by one test never reach another.
        Databases.dbHafenhandbuch = New clsDatabase(LogbuchTests.Kopie("HafHabu.mdb"))
        Databases.dbDetailPlan = New clsDatabase(LogbuchTests.Kopie("DetPlan.mdb"))
    End Sub

    ''' <summary>Hafen auf 10° E in der angegebenen Breite, ohne Einrichtungen</summary>
    Private Shared Sub Hafen(ByVal strName As String, ByVal intMinuten As Integer)
        Dim r As New clsDatabase.clsRow
        r.SetFields("Hafenname", "BreiteDir", "hbreitegrad", "hbreiteminuten", "LaengeDir", "hlaengegrad", "hlaengeminuten")
        ' The latitude is 54° plus intMinuten, the longitude is fixed at 10° 0' E; Hafen("Zeta",
        ' 10) lies at 54°10' N, which is 10 sm north of the form position used by the tests (10 E,
        ' 54 N).
        r.SetValues(strName, "N", 54, intMinuten, "E", 10, 0)
        For Each c As DataColumn In Databases.dbHafenhandbuch.GetDataset("SELECT * FROM hafen1").Tables(0).Columns
            ' VB Like treats ? as any single character and * as any run, so this sets "0" in each
            ' column whose name has an underscore as its third character.
            If c.ColumnName Like "??_*" Then r.Add(c.ColumnName, "0", clsDatabase.clsRow.enumTyp.enText)
        Next
        Databases.dbHafenhandbuch.InsertRow("hafen1", r)
    End Sub

    Private Shared Function Namen(ByVal frm As Form) As String()
        Dim grd As C1FlexGrid = CType(LogbuchTests.Ctl(frm, "grd"), C1FlexGrid)
        ' Reads column 1 of every grid row from index 0 upward, so the assertions compare the
        ' whole list in display order.
        Return Enumerable.Range(0, grd.Rows.Count).Select(Function(i) CStr(grd(i, 1))).ToArray()
    End Function

    <Fact>
    Public Sub Hafenliste_NachEntfernungNameUndUmkreis()
        ' Distances from 54° N are 10, 20 and 50 sm, because one minute of latitude is one
        ' nautical mile along a meridian.
        Hafen("Zeta", 10) : Hafen("Alpha", 20) : Hafen("Mitte", 50)
        Using frm As New frmHafenhandbuch(10, 54)
            ' The default order is by distance, so Zeta (10 sm) comes before Alpha (20 sm) and
            ' Mitte (50 sm).
            Assert.Equal({"Zeta", "Alpha", "Mitte"}, Namen(frm))
            CType(LogbuchTests.Ctl(frm, "rbSortAlph"), RadioButton).Checked = True
            Assert.Equal({"Alpha", "Mitte", "Zeta"}, Namen(frm))
            CType(LogbuchTests.Ctl(frm, "rb30sm"), RadioButton).Checked = True
            ' The 30 sm radius drops Mitte at 50 sm, and the alphabetical order from the step
            ' before stays in force.
            Assert.Equal({"Alpha", "Zeta"}, Namen(frm))
            LogbuchTests.Klick(frm, "btnZurKarte")
            Assert.Equal(DialogResult.OK, frm.DialogResult)
            ' 54 + 10/60 ≈ 54.1667 is Zeta's latitude; it is compared to four decimals because
            ' sngBgRet is a Single.
            Assert.Equal(54 + 10 / 60, frm.sngBgRet, 4)
        End Using
        Assert.Empty(lstFehler)
    End Sub

    <Fact>
    Public Sub Hafennotiz_GespeichertUndGelesen()
        Using frm As New frmNotiz("Alpha")
            LogbuchTests.Ctl(frm, "txtNotiz").Text = "Gastplatz am Steg 3"
            LogbuchTests.Klick(frm, "btnSave")
        End Using
        ' A new form instance reads the note again, so the text can only be there if btnSave wrote
        ' it to the database.
        Using frm As New frmNotiz("Alpha")
            Assert.Equal("Gastplatz am Steg 3", LogbuchTests.Ctl(frm, "txtNotiz").Text)
        End Using
        Assert.Empty(lstFehler)
    End Sub

    <Fact>
    Public Sub Detailplan_OhnePositionNichtZurKarte()
        Dim r As New clsDatabase.clsRow
        ' Three plans: Nord has a full position and the show flag set, Ohne has no position and
        ' the flag cleared, and Halb has the flag set but no latitude.
        r.SetFields("DetailKarteName", "DetailBezeichnung", "DetailBreiteDir", "DetailBreiteGrad", "DetailLaengeDir", "DetailLaengeGrad", "DetailPositionAnzeigen")
        r.SetValues("nord.tgf", "Nord", "N", 54.5, "E", 10, 1)
        Databases.dbDetailPlan.InsertRow("detail1", r)
        r.SetValues("ohne.tgf", "Ohne", "N", DBNull.Value, "E", DBNull.Value, 0)
        Databases.dbDetailPlan.InsertRow("detail1", r)
        ' Position anzeigen, aber ohne Breite
        r.SetValues("halb.tgf", "Halb", "N", DBNull.Value, "E", 10, 1)
        Databases.dbDetailPlan.InsertRow("detail1", r)
        Using frm As New frmDetPlan(10, 54)
            Dim grd As C1FlexGrid = CType(LogbuchTests.Ctl(frm, "grd"), C1FlexGrid)
            ' Selects the row whose column 1 matches the designation exactly, ignoring case.
            grd.Row = grd.FindRow("Halb", 0, 1, False, True, False)
            Assert.False(LogbuchTests.Ctl(frm, "btnZurKarte").Enabled)
            grd.Row = grd.FindRow("Ohne", 0, 1, False, True, False)
            LogbuchTests.Klick(frm, "btnZurKarte")
            ' The click on a plan without a position must leave DialogResult at None, so the form
            ' stays open.
            Assert.Equal(DialogResult.None, frm.DialogResult)
            grd.Row = grd.FindRow("Nord", 0, 1, False, True, False)
            LogbuchTests.Klick(frm, "btnZurKarte")
            ' For Nord the latitude 54.5 comes back as the Single 54.5!.
            Assert.Equal(54.5!, frm.sngBgRet)
        End Using
        Assert.Empty(lstFehler)
    End Sub

    Private Shared Sub Bild(ByVal strDatei As String, ByVal fmt As Imaging.ImageFormat)
        ' BMP files are written as 8-bit indexed images and every other format as 24-bit RGB,
        ' always 40 × 30 pixels.
        Using bmp As New Bitmap(40, 30, If(fmt Is Imaging.ImageFormat.Bmp, Imaging.PixelFormat.Format8bppIndexed, Imaging.PixelFormat.Format24bppRgb)), ms As New IO.MemoryStream
            bmp.Save(ms, fmt)
            ' The image is encoded into memory first and then written to disk in one call.
            IO.File.WriteAllBytes(strDatei, ms.ToArray)
        End Using
    End Sub

    <Fact>
    Public Sub Hafenfoto_AlsJpeg_ImDetailfenster()
        Bild(Path.Photos & "\hafen.jpg", Imaging.ImageFormat.Jpeg)
        Databases.dbHafenhandbuch.ExecuteCommand("INSERT INTO hafen1 (Hafenname, Hafenbild, BreiteDir, hbreitegrad, hbreiteminuten, LaengeDir, hlaengegrad, hlaengeminuten) " &
                                                  "VALUES ('Kiel', 'hafen.jpg', 'N', 54, 20, 'E', 10, 10)")
        ' Receives the type name of the first window the timer closes.
        Dim strGezeigt As String = ""
        ' Schließt das Fotofenster oder die Fehlermeldung, je nachdem, was erscheint
        Dim t As New Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               ' A Windows Forms timer only ticks while a message loop runs, such
                               ' as the loop of a window that the click opens modally; this finds
                               ' either the photo window or the error dialog.
                               Dim f As Form = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(x) (x.GetType.Name = "frmDetails" OrElse x.GetType.Name = "frmDialog") AndAlso x.Visible)
                               If f Is Nothing Then Exit Sub
                               ' Stops first, so only the first window that appears is recorded.
                               t.Stop()
                               strGezeigt = f.GetType.Name
                               ' BeginInvoke delays Close until the tick handler has returned,
                               ' which ends the modal loop and lets Klick return.
                               f.BeginInvoke(New MethodInvoker(Sub() f.Close()))
                           End Sub
        Using frm As New frmHafenhandbuch(10, 54)
            ' Show is needed because a child control reports Visible as False while its form is
            ' not shown.
            frm.Show()
            Assert.True(LogbuchTests.Ctl(frm, "btnFoto").Visible)
            t.Start()
            LogbuchTests.Klick(frm, "btnFoto")
        End Using
        t.Dispose()
        ' frmDetails rather than frmDialog proves that the JPEG was loaded and shown instead of
        ' raising an error message.
        Assert.Equal("frmDetails", strGezeigt)
        Assert.Empty(lstFehler)
    End Sub

    <Fact>
    Public Sub Detailplan_MitInfoUndBild_KnoepfeUndPositionFrei()
        ' Puts the background image named in the row into the detail plan folder, so the form can
        ' load it.
        Bild(Path.Detailplaene & "\hg.bmp", Imaging.ImageFormat.Bmp)
        Databases.dbDetailPlan.ExecuteCommand("INSERT INTO detail1 (DetailKarteName, DetailBezeichnung, DetailHintergrundBild, DetailFoto1, DetailInfo, DetailBreiteDir, DetailBreiteGrad, DetailLaengeDir, DetailLaengeGrad, DetailPositionAnzeigen) " &
                                               "VALUES ('plan.bmp', 'Schlei', 'hg.bmp', 'f1.jpg', 'Ansteuerung über die Tonne', 'N', 54.67, 'E', 10.03, 1)")
        Using frm As New frmDetPlan(10, 54)
            frm.Show()
            Dim panText As Control = LogbuchTests.Ctl(frm, "panInfoText"), panBild As Control = LogbuchTests.Ctl(frm, "panInfo")
            Assert.True(panText.Visible AndAlso panBild.Visible)
            For Each s In {"panButtons", "lblBreite", "lblLaenge"}
                Dim r As Rectangle = LogbuchTests.Ctl(frm, s).Bounds
                ' Buttons and position labels must not overlap either info panel; the control name
                ' is passed as the assertion message so a failure names the control.
                Assert.False(r.IntersectsWith(panText.Bounds) OrElse r.IntersectsWith(panBild.Bounds), s)
            Next
        End Using
        Assert.Empty(lstFehler)
    End Sub

End Class
