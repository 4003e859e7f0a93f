''' <summary>
''' Drives the shopping panel on a seeded list and the main form's data menus. SeedExample stores
''' one list, Figures reads the done and total quantity and price boxes, and the first test watches
''' them as the open line is ticked and unticked. The second test opens frmData from both menu items
''' of a real frmMain and records which panel shows each time.
''' </summary>
Public Class GoShoppingTests
    Inherits Fresh

    ''' <summary>
    ''' The example of UpdateShoppingLists: done lines of 2 at 3.00 and 1 at 1.50, an open line of
    ''' 4 at 2.00.
    ''' </summary>
    Private Shared Sub SeedExample()
        Seed({"BEANS:1.50:2", "MILK:1.50:2", "RICE:0.50:2"}, {"WEEKEND:2:12/19/2026"}, _
             {"WEEKEND:BEANS:2:3:1", "WEEKEND:MILK:1:1.5:1", "WEEKEND:RICE:4:2:0"})
    End Sub

    Private Shared Function Figures(ByVal frm As frmData) As String()
        Return {frm.txtQTY.Text, frm.txtPRX.Text, frm.txtQtyTotal.Text, frm.txtPrxTotal.Text}
    End Function

    <Fact>
    Public Sub CheckMarksMoveTheRunningFigures()
        SeedExample()
        Dim frm As frmData = OpenData("Shopping", False)
        frm.cbxShoppingSelect.SelectedItem = "WEEKEND"
        Assert.Equal({True, True, False}, frm.lvwShoppingList.Items.Cast(Of ListViewItem).Select(Function(i) i.Checked).ToArray())
        ' Done quantity is 2 + 1 = 3.00 and done price is 3 + 1.50 = 4.50. The totals add the open
        ' line: quantity 7.00 and price 6.50.
        Assert.Equal({"3.00", "4.50", "7.00", "6.50"}, Figures(frm))
        frm.lvwShoppingList.Items(2).Checked = True
        ' Ticking RICE moves its 4 and 2.00 into the done figures, so they now equal the totals.
        Assert.Equal({"7.00", "6.50", "7.00", "6.50"}, Figures(frm))
        ' Sub-item 4 carries the line's done flag as "1" or "0".
        Assert.Equal("1", frm.lvwShoppingList.Items(2).SubItems(4).Text)
        frm.lvwShoppingList.Items(2).Checked = False
        Assert.Equal({"3.00", "4.50", "7.00", "6.50"}, Figures(frm))
        Assert.Equal("0", frm.lvwShoppingList.Items(2).SubItems(4).Text)
    End Sub

    <Fact>
    Public Sub DataMenuOpensTheShoppingPanelThenTheManager()
        Dim frm As New frmMain
        frm.Show()
        ' Both menu items are expected to show this same private form instance, so it is read once
        ' through reflection.
        Dim frmData As frmData = CType(GetType(frmMain).GetField("m_frmData", Reflection.BindingFlags.NonPublic Or _
                                           Reflection.BindingFlags.Instance).GetValue(frm), frmData)
        Dim lstShown As New List(Of String)
        Dim tmr As New Timer With {.Interval = 300}
        ' Each tick stops the timer, records the two panels' visibility and closes the form, so
        ' the click can return. The timer is therefore started again before the second click.
        AddHandler tmr.Tick, Sub()
                                 tmr.Stop()
                                 lstShown.Add(frmData.pnlShopping.Visible & " " & frmData.pnlCreate.Visible)
                                 frmData.Close()
                             End Sub
        tmr.Start()
        frm.mnuDataDoshop.PerformClick()
        tmr.Start()
        frm.mnuMainDataManager.PerformClick()
        frm.Dispose()
        Assert.Equal({"True False", "False True"}, lstShown)
    End Sub
End Class
