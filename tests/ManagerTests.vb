''' <summary>
''' Exercises the manager panels of frmData on a fresh database. The tests cover adding and deleting
''' stores and articles, the mini panels that add a type or unit, and whether a delete button is
''' enabled for a row in use. The last test checks that closing the form keeps its changes. Every
''' check that reloads through Widgets or a new collection reads the database rather than the form.
''' </summary>
Public Class ManagerTests
    Inherits Fresh

    <Fact>
    Public Sub LookupPanelAddsAndDeletesEverywhere()
        Dim frm As frmData = OpenData("Stores")
        frm.txtStore.Text = "LIDL"
        frm.btnAddStore.PerformClick()
        Assert.Contains("LIDL", Texts(frm.lbxStores.Items))
        ' A new store must also reach the shop combo box of the article panel.
        Assert.Contains("LIDL", Texts(frm.cbxShop.Items))
        frm.lbxStores.SelectedItem = "LIDL"
        ' Delete is enabled because no article uses LIDL yet.
        Assert.True(frm.btnDeleteStore.Enabled)
        frm.btnDeleteStore.PerformClick()
        Assert.DoesNotContain("LIDL", Texts(frm.lbxStores.Items))
        Assert.DoesNotContain("LIDL", Texts(frm.cbxShop.Items))
        frm.txtStore.Text = "LIDL"
        ' Adding the same name again after a delete must leave exactly one entry, both in the list
        ' and in the collection behind it.
        frm.btnAddStore.PerformClick()
        Assert.Single(Texts(frm.lbxStores.Items), "LIDL")
        Assert.Single(m_objShops.Cast(Of clsWidget).Where(Function(w) w.Widget = "LIDL"))
    End Sub

    <Fact>
    Public Sub ArticleAddsSelectsAndDeletes()
        Dim frm As frmData = OpenData("Article")
        AddArticle(frm, "APPLE", "1234.5", "K-MART", "FRUITS", "POUND")
        Assert.Contains("APPLE", Texts(frm.lbxArticles.Items))
        Assert.Contains("APPLE", Texts(frm.lbxArtEdit.Items))
        frm.lbxArticles.SelectedItem = "APPLE"
        ' The price typed as "1234.5" comes back formatted with a thousands separator and two
        ' decimals.
        Assert.Equal("1,234.50", frm.txtPrice.Text)
        Assert.Equal("FRUITS", frm.cbxType.Text)
        Assert.True(frm.btnDelete.Enabled)
        frm.btnDelete.PerformClick()
        Assert.DoesNotContain("APPLE", Texts(frm.lbxArticles.Items))
        Assert.DoesNotContain("APPLE", Texts(frm.lbxArtEdit.Items))
        AddArticle(frm, "APPLE", "2", "K-MART", "FRUITS", "POUND")
        Assert.Single(Texts(frm.lbxArticles.Items), "APPLE")
        Assert.Single(m_objArticles.Cast(Of clsArticle).Where(Function(a) a.Article = "APPLE"))
    End Sub

    <Fact>
    Public Sub MiniPanelAddSavesAtOnceAndEmptyAddOnlyCloses()
        Dim frm As frmData = OpenData("Article")
        frm.btnMiniArtType.PerformClick()
        Assert.True(frm.pnlMiniType.Visible)
        frm.txtMiniType.Text = "DAIRY"
        frm.btnMiniTypeAdd.PerformClick()
        Assert.False(frm.pnlMiniType.Visible)
        Assert.Equal("DAIRY", frm.cbxType.Text)
        ' Widgets reloads from the database, so a nonzero ID shows that DAIRY was saved at once
        ' rather than on close.
        Assert.NotEqual(0L, Widgets("tblTypes").ID4Widget("DAIRY"))
        frm.btnMiniArtUnit.PerformClick()
        ' With an empty text box, Add only closes the panel, and the four sample units remain.
        frm.btnMiniUnitAdd.PerformClick()
        Assert.False(frm.pnlMiniUnit.Visible)
        Assert.Equal(4, Widgets("tblUnits").Count)
    End Sub

    <Fact>
    Public Sub InUseFlagsHoldAfterASecondArticleOfTheSameStore()
        Dim frm As frmData = OpenData("Article")
        AddArticle(frm, "APPLE", "1.25", "K-MART", "FRUITS", "POUND")
        AddArticle(frm, "BREAD", "2.10", "K-MART", "BAKERY", "BAG")
        frm.ShowPanel("Types")
        frm.lbxTypes.SelectedItem = "BAKERY"
        ' BAKERY and BAG belong to the second K-MART article, and they must still count as in use.
        Assert.False(frm.btnDeleteType.Enabled)
        frm.ShowPanel("Units")
        frm.lbxUnits.SelectedItem = "BAG"
        Assert.False(frm.btnDeleteUnit.Enabled)
        frm.lbxUnits.SelectedItem = "BOTTLE"
        Assert.True(frm.btnDeleteUnit.Enabled)
    End Sub

    <Fact>
    Public Sub ClosingTheDataFormKeepsWhatChanged()
        Dim frm As frmData = OpenData("Units")
        frm.lbxUnits.SelectedItem = "BOTTLE"
        frm.btnDeleteUnit.PerformClick()
        AddArticle(frm, "APPLE", "1.25", "K-MART", "FRUITS", "POUND")
        frm.Close()
        ' Units and articles are read back from the database after closing, so these checks see
        ' only what was written.
        Assert.DoesNotContain("BOTTLE", Texts(Widgets("tblUnits").Cast(Of clsWidget).Select(Function(w) w.Widget)))
        Dim objArticles As New clsArticles
        objArticles.Load()
        Assert.Equal(1.25, objArticles("APPLE"), 2)
        ' ShopID 2 is K-MART among the sample shops.
        Assert.Equal(2L, objArticles.Object4Article("APPLE").ShopID)
    End Sub
End Class
