' Maintains the unit, type, shop and shopper name lists, the articles and the shopping jobs,
' working on collection objects handed in through Component. Component has to run before the form
' loads, because Load fills every list box and combo box from those collections once, skipping
' entries flagged as deleted. After that, the visible lists change only through the WidgetAdded
' and WidgetDeleted events the collections raise; the Add and Delete buttons just call the
' collections. Selecting an entry copies it into the edit fields and checks the in-use flags,
' which btnAdd_Click sets, to decide what ActivateButton gets. JoblistChanged rebuilds the
' shopping list view for one named job.
Imports System.Data.SqlTypes
Imports System.Data.SqlServerCe

Partial Public Class frmData
    Inherits System.Windows.Forms.Form

#Region " Data Definition - Private Type Variables"
    ''' <summary>
    ''' WithEvents lets the WidgetAdded and WidgetDeleted handlers below subscribe to these
    ''' collections; each of the seven fields is assigned only in Component.
    ''' </summary>
    Private WithEvents m_objUnits As clsWidgets
    Private WithEvents m_objTypes As clsWidgets
    Private WithEvents m_objShops As clsWidgets
    Private WithEvents m_objShoppers As clsWidgets
    Private WithEvents m_objArticles As clsArticles
    Private WithEvents m_objShopJobs As clsShopJobs
    Private WithEvents m_objJobLines As clsShopJobLines
#End Region

#Region "Data Definition - Public Type Variables"
    ''' <summary>
    ''' Stores the seven shared collections without copying them. The form then edits those same
    ''' collections, which keeps the caller's data in step with the form. If Load runs before this,
    ''' the populate loops throw on the unset fields, their Catch ends them silently, and the lists
    ''' stay empty.
    ''' </summary>
    Public Sub Component(ByVal objUnits As clsWidgets, ByVal objTypes As clsWidgets, ByVal objShops As clsWidgets, _
                         ByVal objShoppers As clsWidgets, ByVal objArticles As clsArticles, ByVal objShopJobs As clsShopJobs, _
                         ByVal objJobLines As clsShopJobLines)
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        m_objUnits = objUnits
        m_objTypes = objTypes
        m_objShops = objShops
        m_objShoppers = objShoppers
        m_objArticles = objArticles
        m_objShopJobs = objShopJobs
        m_objJobLines = objJobLines
        System.Windows.Forms.Cursor.Current = Cursors.Default
    End Sub

#End Region

#Region "Data Definition - Event Procedures"

    ''' <summary>
    ''' The m_flgIsLoaded guard matters because the populate methods append to the lists. A second
    ''' pass would add every name twice.
    ''' </summary>
    Private Sub frmData_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Not (m_flgIsLoaded) Then
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            ' Passing an empty name starts the form with no section selected, the same value the
            ' selection handlers pass when deleting is not allowed.
            ActivateButton("")
            PopulateUnitsBox()
            PopulateTypesBox()
            PopulateShopsBox()
            PopulateShoppersBox()
            PopulateArticleBox()
            PopulateShopJobBox()
            m_flgIsLoaded = True
        End If
        ' The cursor is reset outside the If, so it returns to normal even when the loading is
        ' skipped.
        System.Windows.Forms.Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Only hands the new name to the collection. The list box and combo box gain the entry in
    ''' m_objTypes_WidgetAdded when the collection raises the event, not here.
    ''' </summary>
    Private Sub btnAddType_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAddType.Click
        Dim objWidget As New clsWidget
        Try
            objWidget.Widget = txtType.Text
            m_objTypes.AddWidget(objWidget)
            txtType.Text = ""
            txtType.Focus()
        Catch exc As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Builds a throwaway clsWidget that holds only the typed name as the delete key. Any exception
    ''' skips the clearing and refocus of the text box.
    ''' </summary>
    Private Sub btnDeleteType_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDeleteType.Click
        Dim objWidget As New clsWidget

        Try
            objWidget.Widget = txtType.Text
            m_objTypes.DeleteWidget(objWidget)
            txtType.Text = ""
            txtType.Focus()
        Catch exc As Exception
        End Try
    End Sub

    Private Sub btnAddUnit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAddUnit.Click
        Dim objWidget As New clsWidget
        Try
            objWidget.Widget = txtUnit.Text
            m_objUnits.AddWidget(objWidget)
            txtUnit.Text = ""
            txtUnit.Focus()
        Catch exc As Exception
        End Try
    End Sub

    Private Sub btnDeleteUnit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDeleteUnit.Click
        Dim objWidget As New clsWidget
        Try
            objWidget.Widget = txtUnit.Text
            m_objUnits.DeleteWidget(objWidget)
            txtUnit.Text = ""
            txtUnit.Focus()
        Catch exc As Exception
        End Try
    End Sub

    ''' <summary>
    ''' The Store controls feed the m_objShops collection; the two names refer to the same list.
    ''' </summary>
    Private Sub btnAddStore_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAddStore.Click
        Dim objWidget As New clsWidget
        Try
            objWidget.Widget = txtStore.Text
            m_objShops.AddWidget(objWidget)
            txtStore.Text = ""
            txtStore.Focus()
        Catch exc As Exception
        End Try
    End Sub

    Private Sub btnDeleteStore_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDeleteStore.Click
        Dim objWidget As New clsWidget
        Try
            objWidget.Widget = txtStore.Text
            m_objShops.DeleteWidget(objWidget)
            txtStore.Text = ""
            txtStore.Focus()
        Catch exc As Exception
        End Try
    End Sub

    Private Sub btnAddShopper_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAddShopper.Click
        Dim objWidget As New clsWidget
        Try
            objWidget.Widget = txtShopper.Text
            m_objShoppers.AddWidget(objWidget)
            txtShopper.Text = ""
            txtShopper.Focus()
        Catch exc As Exception
        End Try
    End Sub

    Private Sub btnDeleteShopper_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDeleteShopper.Click
        Dim objWidget As New clsWidget
        Try
            objWidget.Widget = txtShopper.Text
            m_objShoppers.DeleteWidget(objWidget)
            txtShopper.Text = ""
            txtShopper.Focus()
        Catch exc As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Creates an article from the edit fields and records that its shop, type and unit are now in
    ''' use.
    ''' </summary>
    Private Sub btnAdd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Dim objArticle As New clsArticle
        Try
            ' VB's And evaluates both sides. For example, article "Milk" with price "abc" fails
            ' IsNumeric and shows the message, and so does an empty article with price "2".
            If Len(txtArticle.Text) > 0 And IsNumeric(txtPrice.Text) Then
                objArticle.Article = txtArticle.Text
                objArticle.Price = CDbl(txtPrice.Text)
                ' ID4Widget turns the chosen name into the ID that is stored on the article.
                objArticle.ShopID = m_objShops.ID4Widget(cbxShop.Text)
                objArticle.TypeID = m_objTypes.ID4Widget(cbxType.Text)
                objArticle.UnitID = m_objUnits.ID4Widget(cbxUnit.Text)

                m_objArticles.AddArticle(objArticle)
                txtArticle.Text = ""
                cbxUnit.Text = ""
                cbxType.Text = ""
                cbxShop.Text = ""
                txtPrice.Text = ""
                txtArticle.Focus()
                ' Setting these flags is what stops the shop, type and unit list handlers from
                ' offering deletion of a name an article now refers to.
                m_objArticles.IsShopInUse(objArticle.ShopID) = True
                m_objArticles.IsTypeInUse(objArticle.TypeID) = True
                m_objArticles.IsUnitInUse(objArticle.UnitID) = True
            Else
                MsgBox("You need at least an Article and a Price !", vbInformation + vbOKOnly)
            End If
        Catch exc As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Deletes by article name only; the other fields of objArticle are left at their defaults.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Dim objArticle As New clsArticle
        Try
            objArticle.Article = txtArticle.Text
            m_objArticles.DeleteArticle(objArticle)
            txtArticle.Focus()
            ' A single flag cannot simply be cleared here, because the removed article's shop,
            ' type or unit may still be used by another article. The in-use state is therefore
            ' refreshed as a whole.
            m_objArticles.RefreshInUse()
        Catch exc As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Loads the chosen article into the edit fields by turning its stored IDs back into names.
    ''' </summary>
    Private Sub lbxArticles_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbxArticles.SelectedIndexChanged
        Try
            ' When the selection is cleared, SelectedIndex is -1 and indexing throws. The Catch
            ' then leaves the fields and the button state as they were.
            txtArticle.Text = lbxArticles.Items(lbxArticles.SelectedIndex)
            Dim objArticle As clsArticle = m_objArticles.Object4Article(txtArticle.Text)
            cbxType.Text = m_objTypes.Widget4ID(objArticle.TypeID)
            cbxUnit.Text = m_objUnits.Widget4ID(objArticle.UnitID)
            cbxShop.Text = m_objShops.Widget4ID(objArticle.ShopID)
            ' Shows two decimals with grouping, for example 3 becomes "3.00" and 1234.5 becomes
            ' "1,234.50".
            txtPrice.Text = Format(objArticle.Price, "#,##0.00")
            txtArticle.Focus()
            ' An article that any job line still refers to gets the empty name, so only unused
            ' articles get "Article".
            If Not (Me.m_objJobLines.IsArticleInUse(txtArticle.Text)) Then
                ActivateButton("Article")
            Else
                ActivateButton("")
            End If
        Catch exc As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Normalises the price text whenever the article list loses focus.
    ''' </summary>
    Private Sub lbxArticles_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbxArticles.LostFocus
        '
        ' Make sure the Price has only 2 decimal places
        '
        Try
            ' Len returns an Integer, and VB treats any non-zero length as True. Text such as
            ' "12.5" becomes "12.50". Non-numeric text makes CDbl throw, and the Catch leaves the
            ' text unchanged.
            If Len(txtPrice.Text) Then
                txtPrice.Text = Format(CDbl(txtPrice.Text), "#,##0.00")
            Else
                ' An empty price becomes "0.00".
                txtPrice.Text = Format(0.0, "#,##0.00")
            End If
        Catch exc As Exception
        End Try
    End Sub

    Private Sub lbxTypes_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbxTypes.SelectedIndexChanged
        Try
            txtType.Text = lbxTypes.Items(lbxTypes.SelectedIndex)
            ' A type can be deleted only if no article uses it and its name is not blank. VB's And
            ' still calls ID4Widget for a blank name.
            If Not (m_objArticles.IsTypeInUse(m_objTypes.ID4Widget(txtType.Text))) And Len(Trim(txtType.Text)) > 0 Then
                ActivateButton("Type")
            Else
                ActivateButton("")
            End If
        Catch exc As Exception
        End Try
    End Sub

    Private Sub lbxUnits_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbxUnits.SelectedIndexChanged
        Try
            txtUnit.Text = lbxUnits.Items(lbxUnits.SelectedIndex)
            ' The same rule as for types: a unit is offered for deletion only if no article uses
            ' it and its name is not blank.
            If Not (m_objArticles.IsUnitInUse(m_objUnits.ID4Widget(txtUnit.Text))) And Len(Trim(txtUnit.Text)) > 0 Then
                ActivateButton("Unit")
            Else
                ActivateButton("")
            End If
        Catch exc As Exception
        End Try
    End Sub

    Private Sub lbxStores_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbxStores.SelectedIndexChanged
        Try
            txtStore.Text = lbxStores.Items(lbxStores.SelectedIndex)
            If Not (m_objArticles.IsShopInUse(m_objShops.ID4Widget(txtStore.Text))) And Len(Trim(txtStore.Text)) > 0 Then
                ActivateButton("Store")
            Else
                ActivateButton("")
            End If
        Catch exc As Exception
        End Try
    End Sub

    Private Sub lbxShoppers_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbxShoppers.SelectedIndexChanged
        Try
            txtShopper.Text = lbxShoppers.Items(lbxShoppers.SelectedIndex)
            ' Shoppers are checked against the shopping job headers in m_objShopJobs, not against
            ' the articles, since jobs are what refer to shoppers.
            If Not (m_objShopJobs.IsShopperInUse(m_objShoppers.ID4Widget(txtShopper.Text))) And Len(Trim(txtShopper.Text)) > 0 Then
                ActivateButton("Shopper")
            Else
                ActivateButton("")
            End If
        Catch exc As Exception
        End Try
    End Sub
#End Region

#Region "Data Definition - Private Procedures"

    ''' <summary>
    ''' Shows one job, named by strSelect. It fills the shopper and time stamp fields from the job's
    ''' header and lists the job's lines in lvwShopList.
    ''' </summary>
    Private Sub JoblistChanged(ByVal strSelect As String)

        Dim intIndex As Integer
        Dim lviItem As ListViewItem
        Dim exc As Exception

        Try
            ' Clearing first means the view holds only the lines of the newly selected job.
            Me.lvwShopList.Items.Clear()
            txtShopJob.Text = strSelect

            '
            ' First we update the contents of the Add/Edit fields
            '
            For intIndex = 0 To Me.m_objShopJobs.Count - 1
                ' Only the first header that matches and is not deleted is used. If none matches,
                ' cbxShoppers and txtDateTime keep the previous job's values.
                If Me.m_objShopJobs.Item(intIndex).ShopJob = txtShopJob.Text And _
                   Not (Me.m_objShopJobs.Item(intIndex).IsDeleted) Then
                    '
                    ' We found the combination of ShopJob and Shopper in the Job header; time to show them
                    '
                    cbxShoppers.Text = Me.m_objShoppers.Widget4ID(Me.m_objShopJobs.Item(intIndex).ShopperID)
                    txtDateTime.Text = Me.m_objShopJobs.Item(intIndex).TimeStamp
                    Exit For
                End If
            Next

            '
            ' Now we have to update the listview
            '
            For intIndex = 0 To Me.m_objJobLines.Count - 1
                ' Every line of the job that is not deleted is added; there is no early exit here.
                If Me.m_objJobLines.Item(intIndex).Job = txtShopJob.Text And _
                   Not (Me.m_objJobLines.Item(intIndex).IsDeleted) Then
                    '
                    ' We found another article in the ShopJob; add it to the lvCollection
                    '
                    lviItem = New ListViewItem(Me.m_objJobLines.Item(intIndex).Article)
                    ' The item is added to the view before its sub-items. The columns are article,
                    ' quantity, total price, shop name and a done flag.
                    Me.lvwShopList.Items.Add(lviItem)
                    lviItem.SubItems.Add(Format(Me.m_objJobLines.Item(intIndex).Quantity, "#,##0.00"))     'Quantity
                    ' The total is quantity times price. For example, 2 at 1.25 shows "2.00" in
                    ' the quantity column and "2.50" as the total.
                    lviItem.SubItems.Add(Format(Me.m_objJobLines.Item(intIndex).Quantity * _
                        Me.m_objJobLines.Item(intIndex).Price, "#,##0.00"))                               'Total Price
                    ' The shop is not stored on the job line. It is found by looking up the
                    ' article by name and turning the article's ShopID into a shop name.
                    lviItem.SubItems.Add(Me.m_objShops.Widget4ID(Me.m_objArticles.Object4Article( _
                        Me.m_objJobLines.Item(intIndex).Article).ShopID))                                 'Shop
                    ' IsDone is shown as "1" or "0" text in the last column. Any exception in this
                    ' loop stops it, leaving only the lines added so far.
                    If Me.m_objJobLines.Item(intIndex).IsDone Then
                        lviItem.SubItems.Add("1")                                                         'Is Done
                    Else
                        lviItem.SubItems.Add("0")                                                         'Is Done
                    End If
                End If
            Next

        Catch exc
            '
            ' It did not like to add someting to the combobox. Not even sure it exists
            '
        End Try

    End Sub

#End Region

#Region "Data Definition - Event Handlers"

    ''' <summary>
    ''' Keeps all three shopper lists in step with the collection, including the mini combo box that
    ''' the other sections do not have.
    ''' </summary>
    Private Sub m_objShoppers_WidgetAdded(ByVal objWidget As clsWidget) Handles m_objShoppers.WidgetAdded
        Try
            lbxShoppers.Items.Add(objWidget.Widget)
            cbxShoppers.Items.Add(objWidget.Widget)
            cbxMiniShoppers.Items.Add(objWidget.Widget)
        Catch exc As Exception
        End Try
    End Sub

    Private Sub m_objShoppers_WidgetDeleted(ByVal objWidget As clsWidget) Handles m_objShoppers.WidgetDeleted
        Try
            ' Items.Remove drops the first item equal to the name. If the same name appears twice,
            ' one copy remains.
            lbxShoppers.Items.Remove(objWidget.Widget)
            cbxShoppers.Items.Remove(objWidget.Widget)
            cbxMiniShoppers.Items.Remove(objWidget.Widget)
        Catch exc As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Store list and shop combo box mirror the m_objShops collection, so a new shop can be picked
    ''' for articles at once.
    ''' </summary>
    Private Sub m_objShops_WidgetAdded(ByVal objWidget As clsWidget) Handles m_objShops.WidgetAdded
        Try
            lbxStores.Items.Add(objWidget.Widget)
            cbxShop.Items.Add(objWidget.Widget)
        Catch exc As Exception
        End Try
    End Sub

    Private Sub m_objShops_WidgetDeleted(ByVal objWidget As clsWidget) Handles m_objShops.WidgetDeleted
        Try
            lbxStores.Items.Remove(objWidget.Widget)
            cbxShop.Items.Remove(objWidget.Widget)
        Catch exc As Exception
        End Try
    End Sub

    Private Sub m_objTypes_WidgetAdded(ByVal objWidget As clsWidget) Handles m_objTypes.WidgetAdded
        Try
            lbxTypes.Items.Add(objWidget.Widget)
            cbxType.Items.Add(objWidget.Widget)
        Catch exc As Exception
        End Try
    End Sub

    Private Sub m_objTypes_WidgetDeleted(ByVal objWidget As clsWidget) Handles m_objTypes.WidgetDeleted
        Try
            lbxTypes.Items.Remove(objWidget.Widget)
            cbxType.Items.Remove(objWidget.Widget)
        Catch exc As Exception
        End Try
    End Sub

    Private Sub m_objUnits_WidgetAdded(ByVal objWidget As clsWidget) Handles m_objUnits.WidgetAdded
        Try
            lbxUnits.Items.Add(objWidget.Widget)
            cbxUnit.Items.Add(objWidget.Widget)
        Catch exc As Exception
        End Try
    End Sub

    Private Sub m_objUnits_WidgetDeleted(ByVal objWidget As clsWidget) Handles m_objUnits.WidgetDeleted
        Try
            lbxUnits.Items.Remove(objWidget.Widget)
            cbxUnit.Items.Remove(objWidget.Widget)
        Catch exc As Exception
        End Try
    End Sub

#End Region

#Region "Data Definition - Public Procedures"

    ''' <summary>
    ''' Appends every unit that is not deleted to both the list box and the combo box. Nothing is
    ''' cleared first, so this relies on being called only once, as Load ensures.
    ''' </summary>
    Public Sub PopulateUnitsBox()
        Dim intCounter As Integer
        Dim exc As Exception

        Try
            For intCounter = 0 To Me.m_objUnits.Count - 1
                If Not (m_objUnits.Item(intCounter).IsDeleted) Then 'Only show active units
                    lbxUnits.Items.Add(m_objUnits.Item(intCounter).Widget)
                    cbxUnit.Items.Add(m_objUnits.Item(intCounter).Widget)
                End If
            Next
        Catch exc
        End Try
    End Sub

    Public Sub PopulateTypesBox()
        Dim intCounter As Integer
        Dim exc As Exception

        Try
            For intCounter = 0 To Me.m_objTypes.Count - 1
                If Not (m_objTypes.Item(intCounter).IsDeleted) Then 'Only show active types
                    lbxTypes.Items.Add(m_objTypes.Item(intCounter).Widget)
                    cbxType.Items.Add(m_objTypes.Item(intCounter).Widget)
                End If
            Next

        Catch exc

        End Try
    End Sub

    Public Sub PopulateShopsBox()
        Dim intCounter As Integer
        Dim exc As Exception

        Try
            For intCounter = 0 To Me.m_objShops.Count - 1
                If Not (m_objShops.Item(intCounter).IsDeleted) Then 'Only show active Shops
                    lbxStores.Items.Add(m_objShops.Item(intCounter).Widget)
                    cbxShop.Items.Add(m_objShops.Item(intCounter).Widget)
                End If
            Next
        Catch exc
        End Try
    End Sub

    ''' <summary>
    ''' Fills the same three shopper controls that the shopper event handlers keep in step.
    ''' </summary>
    Public Sub PopulateShoppersBox()
        Dim intCounter As Integer
        Dim exc As Exception

        Try
            For intCounter = 0 To Me.m_objShoppers.Count - 1
                If Not (m_objShoppers.Item(intCounter).IsDeleted) Then 'Only show active Shoppers
                    lbxShoppers.Items.Add(m_objShoppers.Item(intCounter).Widget)
                    cbxShoppers.Items.Add(m_objShoppers.Item(intCounter).Widget)
                    cbxMiniShoppers.Items.Add(m_objShoppers.Item(intCounter).Widget)
                End If
            Next
        Catch exc
        End Try
    End Sub

    ''' <summary>
    ''' Fills two list boxes, lbxArticles and lbxArtEdit, with the names of articles that are not
    ''' deleted. No event handler for articles appears here, so these lists are not updated by the
    ''' collection's events.
    ''' </summary>
    Public Sub PopulateArticleBox()
        Dim intCounter As Integer
        Dim exc As Exception

        Try
            For intCounter = 0 To Me.m_objArticles.Count - 1
                If Not (m_objArticles.Item(intCounter).IsDeleted) Then 'Only show active Articles
                    lbxArticles.Items.Add(m_objArticles.Item(intCounter).Article)
                    lbxArtEdit.Items.Add(m_objArticles.Item(intCounter).Article)
                End If
            Next
        Catch exc
        End Try
    End Sub

#End Region


End Class
