''' <summary>
''' Exercises the panels that create lists and edit their lines. CreateList keeps one data form open
''' across calls, OpenEdit opens a new form on a chosen list, and AddLine adds the article selected
''' in lbxArtEdit. The tests cover adding, renaming by a second add, deleting, the mini panel for a
''' new list, the in-use flags of shoppers and articles, the quantity arrows and sorting by store.
''' </summary>
Public Class ShopListTests
    Inherits Fresh

    Private Function CreateList(ByVal strJob As String, ByVal strShopper As String, ByVal datDate As Date) As frmData
        ' The first call opens the form on the Create panel; later calls reuse it, so the lists
        ' build up in one form.
        If m_frmData Is Nothing Then OpenData("Create")
        m_frmData.txtShopJob.Text = strJob
        m_frmData.cbxShoppers.Text = strShopper
        ' The date is typed as yyyy-MM-dd, but the list row shows CStr of the date, which is in
        ' the current culture's form.
        m_frmData.txtDateTime.Text = datDate.ToString("yyyy-MM-dd")
        m_frmData.btnAddCreate.PerformClick()
        Return m_frmData
    End Function

    Private Function OpenEdit(ByVal strJob As String) As frmData
        Dim frm As frmData = OpenData("Edit")
        frm.cbxJobList.SelectedItem = strJob
        Return frm
    End Function

    Private Sub AddLine(ByVal frm As frmData, ByVal strArticle As String)
        frm.lbxArtEdit.SelectedItem = strArticle
        frm.btnAddArt.PerformClick()
    End Sub

    <Fact>
    Public Sub CreatePanelAddsAListAndItsShopperIsInUse()
        Dim frm As frmData = CreateList("WEEKEND", "MARY SMITH", New Date(2026, 12, 19))
        Dim lvi As ListViewItem = frm.lvwJobList.Items(0)
        Assert.Equal({"WEEKEND", "MARY SMITH", CStr(New Date(2026, 12, 19))}, Texts(lvi.SubItems).Take(3).ToArray())
        Assert.Contains("WEEKEND", Texts(frm.cbxJobList.Items))
        Assert.Contains("WEEKEND", Texts(frm.cbxShoppingSelect.Items))
        frm.ShowPanel("Shoppers")
        frm.lbxShoppers.SelectedItem = "MARY SMITH"
        ' MARY SMITH now shopper of WEEKEND cannot be deleted, while LISA GREEN has no list until
        ' MONDAY is added below.
        Assert.False(frm.btnDeleteShopper.Enabled)
        frm.lbxShoppers.SelectedItem = "LISA GREEN"
        Assert.True(frm.btnDeleteShopper.Enabled)
        frm.ShowPanel("Create")
        CreateList("MONDAY", "LISA GREEN", New Date(2026, 12, 14))
        frm.txtShopJob.Text = "SUNDAY"
        ' This add shows exactly one message box; Messages closes it so that PerformClick returns.
        Assert.Equal(1, Messages(Sub() frm.btnAddCreate.PerformClick()))
        frm.lvwJobList.Items(0).Focused = True
        frm.txtShopJob.Text = "MONDAY"
        ' The focused row is WEEKEND, yet MONDAY is the one deleted, so delete goes by the name in
        ' txtShopJob.
        frm.btnDeleteCreate.PerformClick()
        Assert.Equal({"WEEKEND"}, Texts(frm.lvwJobList.Items))
    End Sub

    <Fact>
    Public Sub SecondAddOfAListNameChangesItAndAddsNoRow()
        CreateList("WEEKEND", "MARY SMITH", New Date(2026, 12, 19))
        ' A second add of WEEKEND changes the shopper and date of the existing row instead of
        ' adding a row.
        Dim frm As frmData = CreateList("WEEKEND", "PETER BROWN", New Date(2026, 12, 24))
        Assert.Equal(1, frm.lvwJobList.Items.Count)
        Assert.Equal("PETER BROWN", frm.lvwJobList.Items(0).SubItems(1).Text)
        frm.txtShopJob.Text = "WEEKEND"
        frm.btnDeleteCreate.PerformClick()
        ' After a delete and a fresh add, the database holds one WEEKEND with the last date and
        ' shopper ID 3.
        CreateList("WEEKEND", "PETER BROWN", New Date(2026, 12, 24))
        Assert.Equal(1, frm.lvwJobList.Items.Count)
        frm.Close()
        Dim objJobs As New clsShopJobs
        objJobs.Load()
        Assert.Equal(1, objJobs.Count)
        Assert.Equal(New Date(2026, 12, 24), objJobs(0).TimeStamp)
        Assert.Equal(3L, objJobs(0).ShopperID)
    End Sub

    <Fact>
    Public Sub EditPanelAddsALineAndItsArticleIsInUse()
        Seed({"APPLE:1.25:2"}, {"WEEKEND:2:12/19/2026"})
        Dim frm As frmData = OpenEdit("WEEKEND")
        AddLine(frm, "APPLE")
        ' The new line shows quantity 1.00, price 1.25, store K-MART (shop ID 2) and done flag 0.
        Assert.Equal({"APPLE", "1.00", "1.25", "K-MART", "0"}, Texts(frm.lvwShopList.Items(0).SubItems))
        frm.ShowPanel("Article")
        frm.lbxArticles.SelectedItem = "APPLE"
        Assert.False(frm.btnDelete.Enabled)
    End Sub

    <Fact>
    Public Sub NewShopListPanelSavesTheList()
        Dim frm As frmData = OpenData("Edit")
        frm.btnMiniAddJob.PerformClick()
        Assert.True(frm.pnlMiniShopList.Visible)
        frm.txtMiniShopList.Text = "PARTY"
        ' An add with no shopper and no date shows one message and leaves the panel open.
        Assert.Equal(1, Messages(Sub() frm.btnMiniShopListAdd.PerformClick()))
        Assert.True(frm.pnlMiniShopList.Visible)
        frm.cbxMiniShoppers.Text = "LISA GREEN"
        frm.txtMiniDate.Text = "2026-12-31"
        frm.btnMiniShopListAdd.PerformClick()
        Assert.False(frm.pnlMiniShopList.Visible)
        Assert.Equal("PARTY", frm.cbxJobList.Text)
        Dim objJobs As New clsShopJobs
        objJobs.Load()
        ' Shopper ID 4 is LISA GREEN among the sample shoppers.
        Assert.Equal(4L, objJobs(0).ShopperID)
        Assert.Equal(New Date(2026, 12, 31), objJobs(0).TimeStamp)
    End Sub

    <Fact>
    Public Sub QuantityArrowsStopAtOneAndKeepThePriceInStep()
        Seed({"APPLE:1.25:2"}, {"WEEKEND:2:12/19/2026"})
        Dim frm As frmData = OpenEdit("WEEKEND")
        AddLine(frm, "APPLE")
        frm.lvwShopList.Items(0).Selected = True
        frm.lvwShopList.Items(0).Focused = True
        ' Two clicks take the quantity from 1 to 3, and the line price follows: 3 × 1.25 = 3.75.
        Raise(frm.btnQtyUp, "OnClick", EventArgs.Empty)
        Raise(frm.btnQtyUp, "OnClick", EventArgs.Empty)
        Assert.Equal("3.75", frm.lvwShopList.Items(0).SubItems(2).Text)
        ' Three clicks down go 3 → 2 → 1 and then stay at 1, bringing the price back to 1.25.
        For nIndex As Integer = 1 To 3
            Raise(frm.btnQtyDown, "OnClick", EventArgs.Empty)
        Next
        Assert.Equal(1.0, m_objJobLines(0).Quantity)
        Assert.Equal(1.25, m_objJobLines(0).Price)
        frm.txtQtyEdit.Text = "4"
        ' Leaving the box after typing 4 recomputes the price as 4 × 1.25 = 5.00.
        Raise(frm.txtQtyEdit, "OnLostFocus", EventArgs.Empty)
        Assert.Equal("5.00", frm.txtPriceEdit.Text)
        frm.btnDelArt.PerformClick()
        Assert.Equal(0, frm.lvwShopList.Items.Count)
        ' After a delete, adding the same article gives one row and one line in the collection,
        ' with no leftover.
        AddLine(frm, "APPLE")
        Assert.Equal(1, frm.lvwShopList.Items.Count)
        Assert.Equal(1, m_objJobLines.Count)
    End Sub

    <Fact>
    Public Sub AnArticleOnTwoListsLeavesTheOthersInUse()
        ' BREAD is only on MONDAY. Adding APPLE to WEEKEND must not clear the in-use flag that
        ' MONDAY's line gives BREAD.
        Seed({"APPLE:1.25:2", "BREAD:2.10:2"}, {"MONDAY:2:12/14/2026", "WEEKEND:2:12/19/2026"}, _
             {"MONDAY:APPLE:1:1.25:0", "WEEKEND:APPLE:1:1.25:0", "MONDAY:BREAD:1:2.1:0"})
        Dim frm As frmData = OpenEdit("WEEKEND")
        AddLine(frm, "APPLE")
        frm.ShowPanel("Article")
        frm.lbxArticles.SelectedItem = "BREAD"
        Assert.False(frm.btnDelete.Enabled)
    End Sub

    <Fact>
    Public Sub StoreColumnSortsLinesByStoreWithMoreListsThanLines()
        ' There are three lists but only two lines, so list and line positions do not match.
        Seed({}, {"A:2:12/19/2026", "B:2:12/20/2026", "WEEKEND:2:12/21/2026"})
        Dim frm As frmData = OpenData("Article")
        ' Type and unit are left empty.
        AddArticle(frm, "APPLE", "1.25", "HARRODS", "", "")
        AddArticle(frm, "BREAD", "2.10", "BIG BEAR", "", "")
        frm.ShowPanel("Edit")
        frm.cbxJobList.SelectedItem = "WEEKEND"
        AddLine(frm, "APPLE")
        AddLine(frm, "BREAD")
        ' Column 3 is the store, and sorting puts BIG BEAR before HARRODS.
        Raise(frm.lvwShopList, "OnColumnClick", New ColumnClickEventArgs(3))
        Assert.Equal({"BREAD", "APPLE"}, Texts(frm.lvwShopList.Items))
        Assert.Equal("BIG BEAR", frm.lvwShopList.Items(0).SubItems(3).Text)
    End Sub
End Class
