Public Class PriceTests
    Inherits Fresh

    ''' <summary>
    ''' MakeUSDouble writes prices rounded to two decimals: a double a hair below them (1.15, 6.30)
    ''' and a price read back as a Single (2.10) keep their cent through Save and Load.
    ''' </summary>
    <Fact>
    Public Sub PricesKeepTheirCentThroughSaveAndLoad()
        Seed({"MILK:1.15:2", "BREAD:2.10:2"}, {"WEEKEND:2:12/19/2026"}, {"WEEKEND:MILK:1:6.3:0", "WEEKEND:BREAD:1:2.1:0"})
        Dim frm As frmData = OpenData("Shopping", False)
        frm.cbxShoppingSelect.SelectedItem = "WEEKEND"
        frm.lvwShoppingList.Items.Cast(Of ListViewItem).First(Function(i) i.Text = "BREAD").Checked = True
        frm.Close()
        Dim objArticles As New clsArticles
        objArticles.Load()
        Assert.Equal("1.15", Format(objArticles("MILK"), "0.00"))
        Dim objLines As New clsShopJobLines
        objLines.Load("Article")
        Assert.Equal({"2.10", "6.30"}, objLines.Cast(Of clsShopJobLine).Select(Function(l) Format(l.Price, "0.00")).ToArray())
        Assert.True(objLines(0).IsDone)
    End Sub
End Class
