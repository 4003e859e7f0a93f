' Keeps the lists, combo boxes and list views of frmData in step with the collections of articles,
' shopping jobs, job lines and shoppers, switches which panel is shown, and keeps running quantity
' and price totals for lines checked off while shopping. Event handlers from the collections add
' or remove single rows, while the Populate and Update methods rebuild a view from scratch,
' skipping entries marked deleted. Job lines are tied to a job by its name text, so most lookups
' match names against the text in cbxJobList, cbxShoppingSelect or txtShopJob. Four form-level
' doubles hold the totals: UpdateShoppingLists resets and recomputes them,
' lvwShoppingList_ItemCheck adjusts the done ones, and ShowValues displays them. Every Try block
' except the one in UpdateShoppingLists has an empty Catch, so a failure leaves a view filled only
' as far as it got.
Imports System.Data.SqlServerCe

Partial Public Class frmData
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds cbxJobList, cbxShoppingSelect and lvwJobList from m_objShopJobs, skipping jobs
    ''' marked deleted, so after it runs all three list the same jobs in collection order. Each list
    ''' view row holds the name, the shopper name, the timestamp and a "1"/"0" done flag. An
    ''' exception stops the loop and leaves the controls filled only up to that job.
    ''' </summary>
    Public Sub PopulateShopJobBox()
        Dim intFind As Integer
        Dim objLine As ListViewItem
        Try
            If cbxJobList.Items.Count > 0 Then
                cbxJobList.Items.Clear()
            End If
            If lvwJobList.Items.Count > 0 Then
                lvwJobList.Items.Clear()
            End If
            If cbxShoppingSelect.Items.Count > 0 Then
                cbxShoppingSelect.Items.Clear()
            End If
            For intFind = 0 To m_objShopJobs.Count - 1
                If Not m_objShopJobs(intFind).IsDeleted Then
                    cbxJobList.Items.Add(m_objShopJobs(intFind).ShopJob)
                    cbxShoppingSelect.Items.Add(m_objShopJobs(intFind).ShopJob)
                    objLine = New ListViewItem(m_objShopJobs(intFind).ShopJob)
                    lvwJobList.Items.Add(objLine)
                    ' The shopper column shows the name that m_objShoppers.Widget4ID gives for the
                    ' job's ShopperID.
                    objLine.SubItems.Add(m_objShoppers.Widget4ID(m_objShopJobs(intFind).ShopperID))
                    objLine.SubItems.Add(m_objShopJobs(intFind).TimeStamp)
                    objLine.SubItems.Add(If(m_objShopJobs(intFind).JobIsDone, "1", "0"))
                End If
            Next
            txtShopJob.Focus()
        Catch objException As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Adds the new article's name to both article list boxes; ArticleDeleted removes it from the
    ''' same two, so they stay in step.
    ''' </summary>
    Private Sub m_objArticles_ArticleAdded(ByVal objArticle As clsArticle) Handles m_objArticles.ArticleAdded
        Try
            lbxArticles.Items.Add(objArticle.Article)
            lbxArtEdit.Items.Add(objArticle.Article)
        Catch objException As Exception
        End Try
    End Sub

    Private Sub m_objArticles_ArticleDeleted(ByVal objArticle As clsArticle) Handles m_objArticles.ArticleDeleted
        Try
            ' Items.Remove takes the first item equal to the name and does nothing when none
            ' matches, so with duplicate names each event removes one entry.
            lbxArticles.Items.Remove(objArticle.Article)
            lbxArtEdit.Items.Remove(objArticle.Article)
        Catch objException As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Appends one row for the new line to lvwShopList, with the same five columns that
    ''' cbxJobList_SelectedIndexChanged_1 builds: article, quantity, price, shop name and done flag,
    ''' which starts at "0". The row goes into whatever job list is shown; the line's job is not
    ''' checked.
    ''' </summary>
    Private Sub m_objJobLines_JobLineAdded(ByVal objJobLine As clsShopJobLine) Handles m_objJobLines.JobLineAdded
        Dim objLine As ListViewItem
        Try
            objLine = New ListViewItem(objJobLine.Article)
            lvwShopList.Items.Add(objLine)
            objLine.SubItems.Add(Format(objJobLine.Quantity, "#,##0.00"))
            objLine.SubItems.Add(Format(objJobLine.Price, "#,##0.00"))
            ' The shop name comes from the article's record: Object4Article finds it by name, and
            ' its ShopID goes through m_objShops.Widget4ID.
            objLine.SubItems.Add(m_objShops.Widget4ID(m_objArticles.Object4Article(objJobLine.Article).ShopID))
            objLine.SubItems.Add("0")
        Catch objException As Exception
        End Try
    End Sub

    Private Sub m_objJobLines_JobLineDeleted(ByVal objJobLine As clsShopJobLine) Handles m_objJobLines.JobLineDeleted
        Try
            ' The row removed is the focused row, not one found from objJobLine, so the line being
            ' deleted must be the one focused in lvwShopList.
            lvwShopList.Items.Remove(lvwShopList.FocusedItem)
            lvwShopList.Refresh()
        Catch objException As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Adds a row with three columns (name, shopper, timestamp) and puts the name in both job combo
    ''' boxes; the row has no done column of the kind PopulateShopJobBox writes.
    ''' </summary>
    Private Sub m_objShopJobs_ShopJobAdded(ByVal objShopJob As clsShopJob) Handles m_objShopJobs.ShopJobAdded
        Dim objLine As ListViewItem
        Try
            objLine = New ListViewItem(objShopJob.ShopJob)
            lvwJobList.Items.Add(objLine)
            objLine.SubItems.Add(m_objShoppers.Widget4ID(objShopJob.ShopperID))
            objLine.SubItems.Add(objShopJob.TimeStamp)
            cbxJobList.Items.Add(objShopJob.ShopJob)
            cbxShoppingSelect.Items.Add(objShopJob.ShopJob)
        Catch objException As Exception
        End Try
    End Sub

    Private Sub m_objShopJobs_ShopJobDeleted(ByVal objShopJob As clsShopJob) Handles m_objShopJobs.ShopJobDeleted
        Try
            ' The row whose text is the deleted job's name goes. cbxShoppingSelect is left as it is.
            lvwJobList.Items.Remove(lvwJobList.FindItemWithText(objShopJob.ShopJob, False, 0, False))
            cbxJobList.Items.Remove(objShopJob.ShopJob)
        Catch objException As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Enables exactly one of the five delete buttons, chosen by name; any other string leaves all
    ''' five disabled.
    ''' </summary>
    Private Sub ActivateButton(ByVal strButton As String)
        btnDeleteUnit.Enabled = False
        btnDelete.Enabled = False
        btnDeleteType.Enabled = False
        btnDeleteShopper.Enabled = False
        btnDeleteStore.Enabled = False
        Select Case strButton
            Case "Unit"
                btnDeleteUnit.Enabled = True
            Case "Article"
                btnDelete.Enabled = True
            Case "Type"
                btnDeleteType.Enabled = True
            Case "Shopper"
                btnDeleteShopper.Enabled = True
            Case "Store"
                btnDeleteStore.Enabled = True
        End Select
    End Sub

    Private Sub mnuDoShopping_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Close()
    End Sub

    ''' <summary>
    ''' On load the shopping list view is emptied and only the job combo is filled; the list itself
    ''' is built once a job is chosen there.
    ''' </summary>
    Private Sub frmShopping_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If lvwShoppingList.Items.Count > 0 Then
            lvwShoppingList.Items.Clear()
        End If
        PopulateShoppingSelect()
    End Sub

    ''' <summary>
    ''' Refills only cbxShoppingSelect, with the names of jobs not marked deleted, in collection
    ''' order; the other job controls are left untouched.
    ''' </summary>
    Public Sub PopulateShoppingSelect()
        Dim intFind As Integer
        Try
            If cbxShoppingSelect.Items.Count > 0 Then
                cbxShoppingSelect.Items.Clear()
            End If
            For intFind = 0 To m_objShopJobs.Count - 1
                If Not m_objShopJobs(intFind).IsDeleted Then
                    cbxShoppingSelect.Items.Add(m_objShopJobs(intFind).ShopJob)
                End If
            Next
        Catch objException As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Picking a job rebuilds the shopping list and its totals for the job now named in the combo
    ''' box.
    ''' </summary>
    Private Sub cbxShoppingSelect_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbxShoppingSelect.SelectedIndexChanged
        UpdateShoppingLists()
    End Sub

    ''' <summary>
    ''' Keeps m_dblQTY and m_dblPRX equal to the sums over the checked lines as the user checks them
    ''' off. The row is matched to the first job line with the same article and the job named in
    ''' cbxShoppingSelect. Checking a line with quantity 2 and price 3.50 adds 2 and 3.50, marks it
    ''' done and writes "1" in column 4; unchecking takes the same amounts away and writes "0".
    ''' Changes to or from Indeterminate alter nothing.
    ''' </summary>
    Private Sub lvwShoppingList_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles lvwShoppingList.ItemCheck
        Dim intFind As Integer

        Try
            For intFind = 0 To m_objJobLines.Count - 1
                If m_objJobLines(intFind).Article = lvwShoppingList.Items(e.Index).Text And m_objJobLines(intFind).Job = cbxShoppingSelect.Text Then
                    If e.CurrentValue = CheckState.Unchecked And e.NewValue = CheckState.Checked Then
                        m_dblQTY += m_objJobLines(intFind).Quantity
                        m_dblPRX += m_objJobLines(intFind).Price
                        m_objJobLines(intFind).IsDone = True
                        lvwShoppingList.Items(e.Index).SubItems(4).Text = "1"
                    ElseIf e.CurrentValue = CheckState.Checked And e.NewValue = CheckState.Unchecked Then
                        m_dblQTY -= m_objJobLines(intFind).Quantity
                        m_dblPRX -= m_objJobLines(intFind).Price
                        m_objJobLines(intFind).IsDone = False
                        lvwShoppingList.Items(e.Index).SubItems(4).Text = "0"
                    End If
                    Exit For
                End If
            Next
        Catch objException As Exception
        End Try
        ' ShowValues runs outside the Try, so the boxes are refreshed even when the loop failed.
        ShowValues()
    End Sub

    ''' <summary>
    ''' Writes the done quantity and price with two decimals and grouping; for example, 1234.5
    ''' becomes 1,234.50 under a culture that groups with commas.
    ''' </summary>
    Private Sub ShowValues()
        txtPRX.Text = Format(m_dblPRX, "#,##0.00")
        txtQTY.Text = Format(m_dblQTY, "#,##0.00")
    End Sub

    ''' <summary>
    ''' Both button panels are first hidden at Left 5000. Index 1 or 2 then puts that panel at the
    ''' left edge at its given Top and shows it; any other index leaves both hidden.
    ''' </summary>
    Private Sub ShowButtonPanel(ByVal nIndex As Integer)
        pnlButton1.Left = 5000
        pnlButton1.Visible = False
        pnlButton2.Left = 5000
        pnlButton2.Visible = False

        Select Case nIndex
            Case 1
                pnlButton1.Left = 0
                pnlButton1.Top = 224
                pnlButton1.Visible = True
            Case 2
                pnlButton2.Left = 0
                pnlButton2.Top = 248
                pnlButton2.Visible = True
        End Select
    End Sub

    ''' <summary>
    ''' Hides all eight content panels the same way, enables every panel button and shows button
    ''' panel 1. It then places the named panel at 0,0 and disables that panel's own button while it
    ''' is shown. An unknown name leaves every panel hidden and every button enabled.
    ''' </summary>
    Public Sub ShowPanel(ByVal strPanel As String)
        pnlArticle.Left = 5000
        pnlArticle.Visible = False
        pnlCreate.Left = 5000
        pnlCreate.Visible = False
        pnlEdit.Left = 5000
        pnlEdit.Visible = False
        pnlShoppers.Left = 5000
        pnlShoppers.Visible = False
        pnlStores.Left = 5000
        pnlStores.Visible = False
        pnlTypes.Left = 5000
        pnlTypes.Visible = False
        pnlShopping.Left = 5000
        pnlShopping.Visible = False
        pnlUnits.Left = 5000
        pnlUnits.Visible = False

        BtnPnlArticles.Enabled = True
        btnPnlCreate.Enabled = True
        btnPnlEdit.Enabled = True
        btnPnlShoppers.Enabled = True
        btnPnlStores.Enabled = True
        btnPnlTypes.Enabled = True
        btnPnlUnits.Enabled = True
        btnPnlShopping.Enabled = True

        ShowButtonPanel(1)

        Select Case strPanel
            Case "Article"
                pnlArticle.Left = 0
                pnlArticle.Top = 0
                pnlArticle.Visible = True
                BtnPnlArticles.Enabled = False
            Case "Create"
                pnlCreate.Left = 0
                pnlCreate.Top = 0
                pnlCreate.Visible = True
                btnPnlCreate.Enabled = False
            Case "Edit"
                pnlEdit.Left = 0
                pnlEdit.Top = 0
                pnlEdit.Visible = True
                btnPnlEdit.Enabled = False
            Case "Shoppers"
                pnlShoppers.Left = 0
                pnlShoppers.Top = 0
                pnlShoppers.Visible = True
                btnPnlShoppers.Enabled = False
            Case "Stores"
                pnlStores.Left = 0
                pnlStores.Top = 0
                pnlStores.Visible = True
                btnPnlStores.Enabled = False
            Case "Types"
                pnlTypes.Left = 0
                pnlTypes.Top = 0
                pnlTypes.Visible = True
                btnPnlTypes.Enabled = False
            Case "Units"
                pnlUnits.Left = 0
                pnlUnits.Top = 0
                pnlUnits.Visible = True
                btnPnlUnits.Enabled = False
            Case "Shopping"
                ' For Shopping, a non-manager gets button panel 2 in place of panel 1, while a
                ' manager keeps panel 1. The flag used is whatever StartManager last stored.
                If Not m_flgManager Then
                    ShowButtonPanel(2)
                End If
                pnlShopping.Left = 0
                pnlShopping.Top = 0
                pnlShopping.Visible = True
                btnPnlShopping.Enabled = False
        End Select
    End Sub

    ''' <summary>
    ''' Stores the flag that ShowPanel reads for the Shopping panel, so it only takes effect if it
    ''' is called before that panel is shown.
    ''' </summary>
    Public Sub StartManager(ByVal flgManager As Boolean)
        m_flgManager = flgManager
    End Sub

    Private Sub btnPnlCreate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPnlCreate.Click
        ShowPanel("Create")
    End Sub

    Private Sub btnPnlEdit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPnlEdit.Click
        ShowPanel("Edit")
    End Sub

    Private Sub BtnPnlArticles_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnPnlArticles.Click
        ShowPanel("Article")
    End Sub

    Private Sub btnPnlShoppers_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPnlShoppers.Click
        ShowPanel("Shoppers")
    End Sub

    Private Sub btnPnlTypes_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPnlTypes.Click
        ShowPanel("Types")
    End Sub

    Private Sub btnPnlUnits_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPnlUnits.Click
        ShowPanel("Units")
    End Sub

    Private Sub btnPnlStores_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPnlStores.Click
        ShowPanel("Stores")
    End Sub


    ''' <summary>
    ''' After ShowPanel, button panel 2 is shown here whatever the manager flag, and then the list
    ''' and totals are rebuilt for the job in cbxShoppingSelect.
    ''' </summary>
    Private Sub btnPnlShopping_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPnlShopping.Click
        ShowPanel("Shopping")
        ShowButtonPanel(2)
        UpdateShoppingLists()
    End Sub

    Private Sub btnPnlDoCreate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPnlDoCreate.Click
        ShowPanel("Create")
        ShowButtonPanel(1)
    End Sub

    Private Sub lbxArtEdit_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbxArtEdit.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Loads the focused job's name into txtShopJob, then the shopper name and timestamp of the
    ''' first job with that name not marked deleted. Nothing is loaded when the list is empty; with
    ''' no focused item, the exception is swallowed.
    ''' </summary>
    Private Sub lvwJobList_SelectedIndexChanged_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvwJobList.SelectedIndexChanged
        Dim intFind As Integer

        Try
            If lvwJobList.Items.Count > 0 Then
                txtShopJob.Text = lvwJobList.FocusedItem.Text
                For intFind = 0 To m_objShopJobs.Count - 1
                    If m_objShopJobs(intFind).ShopJob = txtShopJob.Text And Not m_objShopJobs(intFind).IsDeleted Then
                        cbxShoppers.Text = m_objShoppers.Widget4ID(m_objShopJobs(intFind).ShopperID)
                        txtDateTime.Text = m_objShopJobs(intFind).TimeStamp
                        Exit For
                    End If
                Next
            End If
        Catch objException As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Deletes by name only: the new clsShopJob carries just the text in txtShopJob and is handed
    ''' to DeleteShopJob together with m_objJobLines. The input boxes are then cleared and
    ''' RefreshInUse is called.
    ''' </summary>
    Private Sub btnDeleteCreate_Click_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDeleteCreate.Click
        Dim objShopJob As New clsShopJob

        Try
            objShopJob.ShopJob = txtShopJob.Text

            m_objShopJobs.DeleteShopJob(objShopJob, m_objJobLines)

            txtShopJob.Text = ""
            cbxShoppers.Text = ""
            txtDateTime.Text = ""
            txtShopJob.Focus()
            m_objShopJobs.RefreshInUse()

        Catch objException As Exception
        End Try
    End Sub

    Private Sub btnAddCreate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAddCreate.Click
        ' A list is matched by its name: a new name adds a list, a known one gets the shopper and
        ' date typed here.
        Dim objShopJob As New clsShopJob

        Try
            ' An empty name adds nothing, but the inputs are still cleared and RefreshInUse is
            ' still called below.
            If Len(txtShopJob.Text) > 0 Then
                objShopJob.ShopJob = txtShopJob.Text
                ' The shopper typed or picked is turned back into its ID through
                ' m_objShoppers.ID4Widget.
                objShopJob.ShopperID = m_objShoppers.ID4Widget(cbxShoppers.Text)
                ' Text that is not a date ends the handler before anything is added, and the typed
                ' values are kept so they can be corrected. RefreshInUse is not called on this
                ' path.
                If Not IsDate(txtDateTime.Text) Then
                    MsgBox("You need a valid Date !", vbInformation + vbOKOnly)
                    Exit Sub
                End If
                objShopJob.TimeStamp = CDate(txtDateTime.Text)
                m_objShopJobs.AddShopJob(objShopJob)
                ' After the add, the job boxes and the list are rebuilt from the collection.
                PopulateShopJobBox()
            End If

            txtShopJob.Text = ""
            cbxShoppers.Text = ""
            txtDateTime.Text = ""
            txtShopJob.Focus()
            m_objShopJobs.RefreshInUse()

        Catch objException As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds lvwShopList for the job named in cbxJobList from the job lines not marked deleted;
    ''' done lines get "1" and a check mark. If an article lookup throws, the rows built so far stay
    ''' and the remaining lines are skipped.
    ''' </summary>
    Private Sub cbxJobList_SelectedIndexChanged_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbxJobList.SelectedIndexChanged
        Dim intFind As Integer
        Dim objLine As ListViewItem

        Try
            lvwShopList.Items.Clear()
            For intFind = 0 To m_objJobLines.Count - 1
                If cbxJobList.Text = m_objJobLines(intFind).Job And Not m_objJobLines(intFind).IsDeleted Then
                    objLine = New ListViewItem(m_objJobLines(intFind).Article)
                    lvwShopList.Items.Add(objLine)
                    objLine.SubItems.Add(Format(m_objJobLines(intFind).Quantity, "#,##0.00"))
                    objLine.SubItems.Add(Format(m_objJobLines(intFind).Price, "#,##0.00"))
                    objLine.SubItems.Add(m_objShops.Widget4ID(m_objArticles.Object4Article(m_objJobLines(intFind).Article).ShopID))
                    If m_objJobLines(intFind).IsDone Then
                        objLine.SubItems.Add("1")
                        objLine.Checked = True
                    Else
                        objLine.SubItems.Add("0")
                    End If


                End If
            Next
        Catch objException As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Fills the shopper and date from the job named in txtShopJob, not from the list. It then
    ''' copies the focused row's quantity and price into the edit boxes, reading them back from
    ''' their formatted text and formatting them again.
    ''' </summary>
    Private Sub lvwShopList_SelectedIndexChanged_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvwShopList.SelectedIndexChanged
        Dim intFind As Integer

        Try
            For intFind = 0 To m_objShopJobs.Count - 1
                If m_objShopJobs(intFind).ShopJob = txtShopJob.Text And Not m_objShopJobs(intFind).IsDeleted Then
                    cbxShoppers.Text = m_objShoppers.Widget4ID(m_objShopJobs(intFind).ShopperID)
                    txtDateTime.Text = m_objShopJobs(intFind).TimeStamp
                    Exit For
                End If
            Next
            If lvwShopList.Items.Count > 0 Then
                txtQtyEdit.Text = Format(CDbl(lvwShopList.FocusedItem.SubItems(1).Text), "#,##0.00")
                txtPriceEdit.Text = Format(CDbl(lvwShopList.FocusedItem.SubItems(2).Text), "#,##0.00")
            End If
        Catch objException As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Lowers the focused line's quantity by one only while it is above 1, so 3 becomes 2 and 1.5
    ''' becomes 0.5, but 1 or less stays as it is. The line is found by the row's article and the
    ''' job in cbxJobList.
    ''' </summary>
    Private Sub btnQtyDown_Click1(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnQtyDown.Click
        Dim intFind As Integer

        Try
            If lvwShopList.SelectedIndices.Count > 0 Then
                For intFind = 0 To m_objJobLines.Count - 1
                    If m_objJobLines(intFind).Article = lvwShopList.FocusedItem.Text And m_objJobLines(intFind).Job = cbxJobList.Text Then
                        If m_objJobLines(intFind).Quantity > 1.0# Then
                            m_objJobLines(intFind).Quantity -= 1.0#
                            txtQtyEdit.Text = Format(m_objJobLines(intFind).Quantity, "#,##0.00")
                            ' The price is the quantity times the value m_objArticles gives for
                            ' the article name, rounded by formatting and read back. So quantity 3
                            ' at 1.333 shows 4.00 and stores 4 as the line price. The same happens
                            ' in btnQtyUp_Click1 and txtQtyEdit_LostFocus1.
                            txtPriceEdit.Text = Format((m_objJobLines(intFind).Quantity * m_objArticles(m_objJobLines(intFind).Article)), "#,##0.00")
                            m_objJobLines(intFind).Price = CDbl(txtPriceEdit.Text)
                            lvwShopList.FocusedItem.SubItems(1).Text = txtQtyEdit.Text
                            lvwShopList.FocusedItem.SubItems(2).Text = txtPriceEdit.Text
                        End If
                        Exit For
                    End If
                Next
            End If
        Catch objException As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Raises the focused line's quantity by one with no upper limit, then recomputes the price and
    ''' the row text as btnQtyDown_Click1 does.
    ''' </summary>
    Private Sub btnQtyUp_Click1(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnQtyUp.Click
        Dim intFind As Integer

        Try
            If lvwShopList.SelectedIndices.Count > 0 Then
                For intFind = 0 To m_objJobLines.Count - 1
                    If m_objJobLines(intFind).Article = lvwShopList.FocusedItem.Text And m_objJobLines(intFind).Job = cbxJobList.Text Then
                        m_objJobLines(intFind).Quantity += 1.0#
                        txtQtyEdit.Text = Format(m_objJobLines(intFind).Quantity, "#,##0.00")
                        txtPriceEdit.Text = Format((m_objJobLines(intFind).Quantity * m_objArticles(m_objJobLines(intFind).Article)), "#,##0.00")
                        m_objJobLines(intFind).Price = CDbl(txtPriceEdit.Text)
                        lvwShopList.FocusedItem.SubItems(1).Text = txtQtyEdit.Text
                        lvwShopList.FocusedItem.SubItems(2).Text = txtPriceEdit.Text
                        Exit For
                    End If
                Next
            End If
        Catch objException As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Takes the typed quantity when the box loses focus. If CDbl cannot read the text, it throws
    ''' before anything is stored, so the line and row stay unchanged and the box keeps the
    ''' unreadable text.
    ''' </summary>
    Private Sub txtQtyEdit_LostFocus1(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtQtyEdit.LostFocus
        Dim intFind As Integer
        Try
            If lvwShopList.SelectedIndices.Count > 0 Then
                For intFind = 0 To m_objJobLines.Count - 1
                    If m_objJobLines(intFind).Article = lvwShopList.FocusedItem.Text And m_objJobLines(intFind).Job = cbxJobList.Text Then
                        m_objJobLines(intFind).Quantity = CDbl(txtQtyEdit.Text)
                        txtQtyEdit.Text = Format(m_objJobLines(intFind).Quantity, "#,##0.00")
                        txtPriceEdit.Text = Format((m_objJobLines(intFind).Quantity * m_objArticles(m_objJobLines(intFind).Article)), "#,##0.00")
                        m_objJobLines(intFind).Price = CDbl(txtPriceEdit.Text)
                        lvwShopList.FocusedItem.SubItems(1).Text = txtQtyEdit.Text
                        lvwShopList.FocusedItem.SubItems(2).Text = txtPriceEdit.Text
                        Exit For
                    End If
                Next
            End If
        Catch objException As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds lvwShoppingList for the job in cbxShoppingSelect and recomputes all four totals
    ''' from zero: m_dblQTY and m_dblPRX over done lines, and m_dblTotalQty and m_dblTotalPrx over
    ''' all lines. Lines of quantity 2 at 3.00 done and 1 at 5.00 not done give done values of 2 and
    ''' 3.00, and totals of 3 and 8.00.
    ''' </summary>
    Public Sub UpdateShoppingLists()
        Dim intFind As Integer
        Dim objLine As ListViewItem

        ' The totals are reset before the Try, so sums from an earlier job are cleared even if the
        ' rebuild fails.
        m_dblQTY = 0.0#
        m_dblPRX = 0.0#
        m_dblTotalPrx = 0.0#
        m_dblTotalQty = 0.0#

        Try
            lvwShoppingList.Items.Clear()
            For intFind = 0 To m_objJobLines.Count - 1
                If cbxShoppingSelect.Text = m_objJobLines(intFind).Job And Not m_objJobLines(intFind).IsDeleted Then
                    objLine = New ListViewItem(m_objJobLines(intFind).Article)
                    objLine.SubItems.Add(Format(m_objJobLines(intFind).Quantity, "#,##0.00"))
                    objLine.SubItems.Add(Format(m_objJobLines(intFind).Price, "#,##0.00"))
                    objLine.SubItems.Add(m_objShops.Widget4ID(m_objArticles.Object4Article(m_objJobLines(intFind).Article).ShopID))
                    If m_objJobLines(intFind).IsDone Then
                        objLine.SubItems.Add("1")
                        objLine.Checked = True
                        m_dblQTY += m_objJobLines(intFind).Quantity
                        m_dblPRX += m_objJobLines(intFind).Price
                    Else
                        objLine.SubItems.Add("0")
                    End If
                    ' Added only once its check mark is set, so that lvwShoppingList_ItemCheck
                    ' does not count a done line a second time.
                    lvwShoppingList.Items.Add(objLine)
                    m_dblTotalPrx += m_objJobLines(intFind).Price
                    m_dblTotalQty += m_objJobLines(intFind).Quantity
                End If
            Next
        Catch objException As Exception
            ' Unlike the other methods here, a failure is shown to the user.
            MsgBox(objException.Message, MsgBoxStyle.Critical)
        End Try
        ' Shows whatever was summed before any failure in the loop, after the failure is shown.
        txtPrxTotal.Text = Format(m_dblTotalPrx, "#,##0.00")
        txtQtyTotal.Text = Format(m_dblTotalQty, "#,##0.00")
        ShowValues()
    End Sub

End Class
