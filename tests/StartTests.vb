''' <summary>
''' Covers the first start and the data layer. The tests check that frmMain creates the database on
''' its first start and keeps it afterward, and that every failing Save or Load shows a message.
''' They also check the sample rows and order of CreateTables and the date order of lists loaded by
''' date.
''' </summary>
Public Class StartTests
    Inherits Fresh

    <Fact>
    Public Sub FirstStartMakesTheDatabaseAndASecondKeepsIt()
        ' This removes the database made by Fresh, so constructing frmMain has to create it.
        IO.File.Delete(DB_FILENAME)
        Call New frmMain().Dispose()
        Dim objUnits As clsWidgets = Widgets("tblUnits")
        Assert.Equal(4, objUnits.Count)
        Dim objUnit As New clsWidget
        objUnit.Widget = "LITRE"
        objUnits.AddWidget(objUnit)
        objUnits.Save()
        Call New frmMain().Dispose()
        ' The second start keeps the saved LITRE: the 4 sample units plus 1.
        Assert.Equal(5, Widgets("tblUnits").Count)
        IO.File.Delete(DB_FILENAME)
        ' A folder at the database path makes the start fail, and it must say so in exactly one
        ' message box.
        IO.Directory.CreateDirectory(DB_FILENAME)
        Assert.Equal(1, Messages(Sub() Call New frmMain().Dispose()))
    End Sub

    <Fact>
    Public Sub LoadAndSaveShowWhatFails()
        ' An empty file holds no tables. Each of the four Save calls and four Load calls shows one
        ' message, 8 in all.
        IO.File.WriteAllBytes(DB_FILENAME, {})
        Dim objUnits As New clsWidgets("tblUnits"), objArticles As New clsArticles
        Dim objJobs As New clsShopJobs, objLines As New clsShopJobLines
        objUnits.AddWidget(New clsWidget With {.Widget = "LITRE"})
        objArticles.AddArticle(New clsArticle With {.Article = "APPLE"})
        objJobs.AddShopJob(New clsShopJob With {.ShopJob = "WEEKEND"})
        objLines.AddJobLine(New clsShopJobLine With {.Job = "WEEKEND", .Article = "APPLE"})
        Assert.Equal(8, Messages(Sub()
                                     objUnits.Save() : objUnits.Load()
                                     objArticles.Save() : objArticles.Load()
                                     objJobs.Save() : objJobs.Load()
                                     objLines.Save() : objLines.Load()
                                 End Sub))
    End Sub

    <Fact>
    Public Sub CreateTablesGivesSampleRowsInNameOrder()
        Dim objUnits As clsWidgets = Widgets("tblUnits")
        ' Sample units load in name order, with the empty name first, and BAG has ID 4.
        Assert.Equal({"", "BAG", "BOTTLE", "POUND"}, objUnits.Cast(Of clsWidget).Select(Function(w) w.Widget).ToArray())
        Assert.Equal(4L, objUnits.ID4Widget("BAG"))
        Assert.Equal("K-MART", Widgets("tblShops").Widget4ID(2))
        Assert.Equal("BAKERY", Widgets("tblTypes").Widget4ID(4))
        Assert.Equal("LISA GREEN", Widgets("tblShoppers").Widget4ID(4))
    End Sub

    <Fact>
    Public Sub ShopJobKeepsItsDateAndLoadsInDateOrder()
        Dim objJobs As New clsShopJobs
        For Each strJob As String In {"A:12/1/2026", "B:2/3/2026", "C:11/5/2025"}
            Dim objJob As New clsShopJob
            objJob.ShopJob = strJob.Split(":"c)(0)
            objJob.TimeStamp = Date.Parse(strJob.Split(":"c)(1), Globalization.CultureInfo.InvariantCulture)
            objJob.ShopperID = 2
            objJobs.AddShopJob(objJob)
        Next
        objJobs.Save()
        objJobs = New clsShopJobs
        ' Compared as dates, the order is C (2025), B (February 2026), A (December 2026). Compared
        ' as text it would be C, A, B, because "12/1/2026" sorts before "2/3/2026".
        objJobs.Load("Date")
        Assert.Equal({"C", "B", "A"}, objJobs.Cast(Of clsShopJob).Select(Function(j) j.ShopJob).ToArray())
        Assert.Equal(New Date(2026, 2, 3), objJobs(1).TimeStamp)
        Assert.Equal(2L, objJobs(1).ShopperID)
    End Sub
End Class
