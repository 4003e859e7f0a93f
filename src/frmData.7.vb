' Holds the data form's handlers for the shop list view, the small pop-up panels that add a unit,
' type, store, shopper or job, and the column sorting of the list views. A pop-up is shown by
' moving it to 20,20 and hidden by moving it to Left 5000 and clearing Visible. Each Add button
' writes through the matching collection with AddWidget, Save and Load, then puts the new name in
' a combo box. Column clicks save a collection before reloading it in another order, and closing
' the form saves and reloads every collection.
Partial Public Class frmData
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds the view from the job lines held in memory. It shows only lines whose job name
    ''' equals the combo text and that are not flagged deleted, with columns for article, quantity,
    ''' price, store and a done flag shown as 1 or 0.
    ''' </summary>
    Public Sub UpdateShopLists()
        ' Errors are swallowed, so a lookup that throws partway leaves the view holding only the
        ' lines added before it.
        Try
            Dim objLine As ListViewItem

            lvwShopList.Items.Clear()
            For nIndex As Integer = 0 To m_objJobLines.Count - 1
                If cbxJobList.Text = m_objJobLines.Item(nIndex).Job _
                    And m_objJobLines.Item(nIndex).IsDeleted = False Then
                    objLine = New ListViewItem(m_objJobLines.Item(nIndex).Article)
                    lvwShopList.Items.Add(objLine)
                    ' Two decimals with group separators: 1234.5 shows as "1,234.50" and 2 as "2.00".
                    objLine.SubItems.Add(Format(m_objJobLines.Item(nIndex).Quantity, "#,##0.00"))
                    objLine.SubItems.Add(Format(m_objJobLines.Item(nIndex).Price, "#,##0.00"))
                    ' The store name comes from the article's ShopID; if no shop has that ID,
                    ' Widget4ID gives Nothing.
                    objLine.SubItems.Add(m_objShops.Widget4ID(m_objArticles.Object4Article(m_objJobLines.Item(nIndex).Article).ShopID))
                    If m_objJobLines.Item(nIndex).IsDone = True Then
                        objLine.SubItems.Add("1")
                    Else
                        objLine.SubItems.Add("0")
                    End If
                End If
            Next
        Catch ex As Exception
        End Try
    End Sub

    Private Sub mnuDataExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDataExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Whether closed by Exit or by the close box, the form writes what it changed. Save leaves the
    ''' flags set, so each collection is loaded again.
    ''' </summary>
    Private Sub frmData_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' Each Save comes before its Load because Load clears the list and rereads the table;
        ' loading first would drop every unsaved change.
        m_objUnits.Save()
        m_objUnits.Load()
        m_objTypes.Save()
        m_objTypes.Load()
        m_objShops.Save()
        m_objShops.Load()
        m_objShoppers.Save()
        m_objShoppers.Load()
        m_objArticles.Save()
        m_objArticles.Load()
        m_objShopJobs.Save()
        ' Shop jobs are reloaded by job name and job lines by article, the same orders the column
        ' handlers use for their first column.
        m_objShopJobs.Load("Job")
        m_objJobLines.Save()
        m_objJobLines.Load("Article")
    End Sub

    Private Sub btnMiniArtType_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMiniArtType.Click
        ' A hidden panel is parked at Left 5000, so showing one must set its position as well as
        ' its visibility.
        Me.pnlMiniType.Left = 20
        Me.pnlMiniType.Top = 20
        Me.pnlMiniType.Visible = True
        Me.txtMiniType.Focus()
    End Sub

    Private Sub btnMiniArtUnit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMiniArtUnit.Click
        Me.pnlMiniUnit.Left = 20
        Me.pnlMiniUnit.Top = 20
        Me.pnlMiniUnit.Visible = True
        Me.txtMiniUnit.Focus()
    End Sub

    Private Sub btnMiniArtStore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMiniArtStore.Click
        Me.pnlMiniStore.Left = 20
        Me.pnlMiniStore.Top = 20
        Me.pnlMiniStore.Visible = True
        Me.txtMiniStore.Focus()
    End Sub

    Private Sub btnMiniJobShopper_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMiniJobShopper.Click
        Me.pnlMiniShopper.Left = 20
        Me.pnlMiniShopper.Top = 20
        Me.pnlMiniShopper.Visible = True
        Me.txtMiniShopper.Focus()
    End Sub

    Private Sub btnMiniUnitAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMiniUnitAdd.Click
        Dim objUnit As New clsWidget

        ' An empty text box adds nothing, but the panel is still cleared and hidden.
        If Len(Me.txtMiniUnit.Text) > 0 Then
            objUnit.Widget = Me.txtMiniUnit.Text
            m_objUnits.AddWidget(objUnit)
            ' The reload after Save resets the new item's IsNew flag, so a later Save does not
            ' insert it a second time.
            m_objUnits.Save()
            m_objUnits.Load()
            ' Puts the added name into the unit combo box so it becomes the current choice.
            Me.cbxUnit.Text = Me.txtMiniUnit.Text
        End If
        Me.txtMiniUnit.Text = ""
        Me.pnlMiniUnit.Left = 5000
        Me.pnlMiniUnit.Visible = False
    End Sub

    Private Sub btnMiniStoreAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMiniStoreAdd.Click
        Dim objStore As New clsWidget

        If Len(Me.txtMiniStore.Text) > 0 Then
            objStore.Widget = Me.txtMiniStore.Text
            m_objShops.AddWidget(objStore)
            m_objShops.Save()
            m_objShops.Load()
            Me.cbxShop.Text = Me.txtMiniStore.Text
        End If
        Me.txtMiniStore.Text = ""
        Me.pnlMiniStore.Left = 5000
        Me.pnlMiniStore.Visible = False

    End Sub

    Private Sub btnMiniTypeAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMiniTypeAdd.Click
        Dim objType As New clsWidget

        If Len(Me.txtMiniType.Text) > 0 Then
            objType.Widget = Me.txtMiniType.Text
            m_objTypes.AddWidget(objType)
            m_objTypes.Save()
            m_objTypes.Load()
            Me.cbxType.Text = Me.txtMiniType.Text
        End If

        Me.txtMiniType.Text = ""
        Me.pnlMiniType.Left = 5000
        Me.pnlMiniType.Visible = False

    End Sub


    Private Sub btnMiniShopperAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMiniShopperAdd.Click
        Dim objShopper As New clsWidget

        If Len(Me.txtMiniShopper.Text) > 0 Then
            objShopper.Widget = Me.txtMiniShopper.Text
            m_objShoppers.AddWidget(objShopper)
            m_objShoppers.Save()
            m_objShoppers.Load()
            Me.cbxShoppers.Text = Me.txtMiniShopper.Text
            ' The name also goes into the job panel's shopper box, ready for the job being
            ' entered.
            Me.cbxMiniShoppers.Text = Me.txtMiniShopper.Text
        End If
        Me.txtMiniShopper.Text = ""
        Me.pnlMiniShopper.Left = 5000
        Me.pnlMiniShopper.Visible = False
        ' The job panel is shown again whichever button opened this panel, since
        ' btnMiniShopListShopper hides it on the way in.
        Me.pnlMiniShopList.Visible = True

    End Sub

    Private Sub btnMiniUnitCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMiniUnitCancel.Click
        Me.txtMiniUnit.Text = ""
        Me.pnlMiniUnit.Left = 5000
        Me.pnlMiniUnit.Visible = False
    End Sub

    Private Sub btnMiniTypeCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMiniTypeCancel.Click
        Me.txtMiniType.Text = ""
        Me.pnlMiniType.Left = 5000
        Me.pnlMiniType.Visible = False
    End Sub

    Private Sub btnMiniStoreCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMiniStoreCancel.Click
        Me.txtMiniStore.Text = ""
        Me.pnlMiniStore.Left = 5000
        Me.pnlMiniStore.Visible = False
    End Sub

    Private Sub btnMiniShopperCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMiniShopperCancel.Click
        Me.txtMiniShopper.Text = ""
        Me.pnlMiniShopper.Left = 5000
        Me.pnlMiniShopper.Visible = False
        ' As after an add, the job panel is shown again.
        Me.pnlMiniShopList.Visible = True
    End Sub

    ''' <summary>
    ''' Saves first because Load clears the list and rereads it. Column 0 sorts by job, 1 by
    ''' shopper, 2 by date, and any other column by job.
    ''' </summary>
    Private Sub lvwJobList_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lvwJobList.ColumnClick
        m_objShopJobs.Save()
        Select Case e.Column
            Case 0
                m_objShopJobs.Load("Job")
            Case 1
                m_objShopJobs.Load("Shopper")
            Case 2
                m_objShopJobs.Load("Date")
            Case Else
                m_objShopJobs.Load("Job")
        End Select
        PopulateShopJobBox()
    End Sub

    Private Sub lvwShopList_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lvwShopList.ColumnClick

        m_objJobLines.Save()
        ' Column 3 first fills the store sort collection; the other columns map straight to a sort
        ' key, with Article as the fallback.
        Select Case e.Column
            Case 0
                m_objJobLines.Load("Article")
            Case 1
                m_objJobLines.Load("Quantity")
            Case 2
                m_objJobLines.Load("Price")
            Case 3
                fillstoresortcollection()
                m_objJobLines.Load("Store")
            Case 4
                m_objJobLines.Load("Done")
            Case Else
                m_objJobLines.Load("Article")
        End Select
        UpdateShopLists()

    End Sub

    ''' <summary>
    ''' Sorts the same way as the shop list view but redraws through UpdateShoppingLists.
    ''' </summary>
    Private Sub lvwShoppingList_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lvwShoppingList.ColumnClick

        m_objJobLines.Save()
        Select Case e.Column
            Case 0
                m_objJobLines.Load("Article")
            Case 1
                m_objJobLines.Load("Quantity")
            Case 2
                m_objJobLines.Load("Price")
            Case 3
                fillstoresortcollection()
                m_objJobLines.Load("Store")
            Case 4
                m_objJobLines.Load("Done")
            Case Else
                m_objJobLines.Load("Article")
        End Select
        UpdateShoppingLists()
    End Sub

    Private Sub btnMiniShopListAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMiniShopListAdd.Click
        Dim objShopJob As New clsShopJob

        If Len(Me.txtMiniShopList.Text) > 0 Then
            objShopJob.ShopJob = Me.txtMiniShopList.Text
            ' A shopper name that is not in the list gives ID 0.
            objShopJob.ShopperID = m_objShoppers.ID4Widget(Me.cbxMiniShoppers.Text)
            ' txtMiniDate must hold text that CDate can read; otherwise the panel stays open.
            If Not IsDate(Me.txtMiniDate.Text) Then
                MsgBox("You need a valid Date !", vbInformation + vbOKOnly)
                Exit Sub
            End If
            objShopJob.TimeStamp = CDate(Me.txtMiniDate.Text)
            ' The job is added, saved, then reloaded by name, so it comes back with its database
            ' ID before its name is selected in cbxJobList.
            m_objShopJobs.AddShopJob(objShopJob)
            m_objShopJobs.Save()
            m_objShopJobs.Load("Job")
            Me.cbxJobList.Text = Me.txtMiniShopList.Text
        End If
        ' These fields are cleared when a job was added or the name was left empty.
        Me.txtMiniShopList.Text = ""
        Me.txtMiniDate.Text = ""
        Me.cbxMiniShoppers.Text = ""

        Me.pnlMiniShopList.Left = 5000
        Me.pnlMiniShopList.Visible = False
    End Sub

    Private Sub btnMiniShopListCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMiniShopListCancel.Click
        Me.txtMiniShopList.Text = ""
        Me.txtMiniDate.Text = ""
        Me.cbxMiniShoppers.Text = ""

        Me.pnlMiniShopList.Left = 5000
        Me.pnlMiniShopList.Visible = False

    End Sub

    Public Sub fillstoresortcollection()
        ' Shops and articles are saved and reloaded first, so that the store sort finds new stores
        ' and articles in the database.
        m_objShops.Save()
        m_objShops.Load()
        m_objArticles.Save()
        m_objArticles.Load()

        Dim nIndex As Integer
        Dim col As Collection
        ' Each job line's ID is appended in the list's current order, and the collection is not
        ' emptied first.
        col = m_objJobLines.StoreSortCollection
        For nIndex = 0 To m_objJobLines.Count - 1
            col.Add(m_objJobLines.Item(nIndex).ID)
        Next
    End Sub

    ''' <summary>
    ''' Opens the job panel with empty name, date and shopper fields and the cursor in the name box.
    ''' </summary>
    Private Sub btnMiniAddJob_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMiniAddJob.Click
        pnlMiniShopList.Left = 20
        pnlMiniShopList.Top = 20
        pnlMiniShopList.Visible = True
        txtMiniDate.Text = ""
        cbxMiniShoppers.Text = ""
        txtMiniShopList.Text = ""
        txtMiniShopList.Focus()
    End Sub

    ''' <summary>
    ''' Swaps the job panel for the shopper panel; the shopper panel's Add and Cancel both show the
    ''' job panel again.
    ''' </summary>
    Private Sub btnMiniShopListShopper_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMiniShopListShopper.Click
        Me.pnlMiniShopList.Visible = False
        Me.pnlMiniShopper.Left = 20
        Me.pnlMiniShopper.Top = 20
        Me.pnlMiniShopper.Visible = True
        Me.txtMiniShopper.Focus()
    End Sub

    Private Sub btnAddArt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddArt.Click
        Try

            Dim objLine As New clsShopJobLine

            ' With no article selected, Items(-1) throws and the exception is swallowed, so
            ' nothing is added.
            objLine.Article = lbxArtEdit.Items(lbxArtEdit.SelectedIndex)
            ' The line is tied to its job by the name in cbxJobList, not by an ID.
            objLine.Job = Me.cbxJobList.Text
            objLine.Quantity = 1
            ' As with the quantity arrows, the stored price is the one rounded to two decimals.
            objLine.Price = CDbl(Format(m_objArticles(objLine.Article), "#,##0.00"))

            m_objJobLines.AddJobLine(objLine)
            ' An article on a list can no longer be deleted.
            m_objJobLines.RefreshInUse()

        Catch ex As Exception
        End Try
    End Sub

    Private Sub btnDelArt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelArt.Click
        Try

            Dim objLine As New clsShopJobLine

            ' With no focused row, FocusedItem is Nothing and the exception is swallowed, so
            ' nothing is deleted.
            objLine.Article = lvwShopList.FocusedItem.Text
            objLine.Job = Me.cbxJobList.Text

            ' The line to delete is identified only by article name and job name.
            m_objJobLines.DeleteJobLine(objLine)
            m_objJobLines.RefreshInUse()
            ' The view is redrawn so that the line now flagged deleted disappears from it.
            Me.UpdateShopLists()

        Catch ex As Exception
        End Try
    End Sub

End Class
