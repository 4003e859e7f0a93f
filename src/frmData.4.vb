Partial Public Class frmData
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmData))
        Me.btnAdd = New System.Windows.Forms.Button
        Me.lblShop = New System.Windows.Forms.Label
        Me.cbxShop = New System.Windows.Forms.ComboBox
        Me.lblUnit = New System.Windows.Forms.Label
        Me.txtArticle = New System.Windows.Forms.TextBox
        Me.cbxUnit = New System.Windows.Forms.ComboBox
        Me.cbxType = New System.Windows.Forms.ComboBox
        Me.lbxArticles = New System.Windows.Forms.ListBox
        Me.txtPrice = New System.Windows.Forms.TextBox
        Me.lblPrice = New System.Windows.Forms.Label
        Me.lblType = New System.Windows.Forms.Label
        Me.lblArticle = New System.Windows.Forms.Label
        Me.btnDelete = New System.Windows.Forms.Button
        Me.btnDeleteUnit = New System.Windows.Forms.Button
        Me.btnAddUnit = New System.Windows.Forms.Button
        Me.lbxUnits = New System.Windows.Forms.ListBox
        Me.txtUnit = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.btnDeleteStore = New System.Windows.Forms.Button
        Me.btnAddStore = New System.Windows.Forms.Button
        Me.lbxStores = New System.Windows.Forms.ListBox
        Me.txtStore = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.btnDeleteShopper = New System.Windows.Forms.Button
        Me.btnAddShopper = New System.Windows.Forms.Button
        Me.lbxShoppers = New System.Windows.Forms.ListBox
        Me.txtShopper = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.btnDeleteType = New System.Windows.Forms.Button
        Me.btnAddType = New System.Windows.Forms.Button
        Me.lbxTypes = New System.Windows.Forms.ListBox
        Me.txtType = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.mnuData = New System.Windows.Forms.MainMenu
        Me.mnuDataExit = New System.Windows.Forms.MenuItem
        Me.pnlUnits = New System.Windows.Forms.Panel
        Me.pnlStores = New System.Windows.Forms.Panel
        Me.pnlTypes = New System.Windows.Forms.Panel
        Me.pnlShoppers = New System.Windows.Forms.Panel
        Me.pnlButton1 = New System.Windows.Forms.Panel
        Me.btnPnlShopping = New System.Windows.Forms.Button
        Me.btnPnlUnits = New System.Windows.Forms.Button
        Me.btnPnlTypes = New System.Windows.Forms.Button
        Me.btnPnlStores = New System.Windows.Forms.Button
        Me.btnPnlShoppers = New System.Windows.Forms.Button
        Me.BtnPnlArticles = New System.Windows.Forms.Button
        Me.btnPnlEdit = New System.Windows.Forms.Button
        Me.btnPnlCreate = New System.Windows.Forms.Button
        Me.pnlButton2 = New System.Windows.Forms.Panel
        Me.btnPnlDoCreate = New System.Windows.Forms.Button
        Me.pnlArticle = New System.Windows.Forms.Panel
        Me.btnMiniArtStore = New System.Windows.Forms.Button
        Me.btnMiniArtUnit = New System.Windows.Forms.Button
        Me.btnMiniArtType = New System.Windows.Forms.Button
        Me.pnlEdit = New System.Windows.Forms.Panel
        Me.btnMiniAddJob = New System.Windows.Forms.Button
        Me.txtPriceEdit = New System.Windows.Forms.TextBox
        Me.cbxJobList = New System.Windows.Forms.ComboBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.btnQtyUp = New System.Windows.Forms.PictureBox
        Me.btnQtyDown = New System.Windows.Forms.PictureBox
        Me.txtQtyEdit = New System.Windows.Forms.TextBox
        Me.lbxArtEdit = New System.Windows.Forms.ListBox
        Me.lvwShopList = New System.Windows.Forms.ListView
        Me.colArticle = New System.Windows.Forms.ColumnHeader
        Me.colQty = New System.Windows.Forms.ColumnHeader
        Me.colPrice = New System.Windows.Forms.ColumnHeader
        Me.colShop2 = New System.Windows.Forms.ColumnHeader
        Me.colDone = New System.Windows.Forms.ColumnHeader
        Me.pnlCreate = New System.Windows.Forms.Panel
        Me.btnDeleteCreate = New System.Windows.Forms.Button
        Me.btnAddCreate = New System.Windows.Forms.Button
        Me.cbxShoppers = New System.Windows.Forms.ComboBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtShopJob = New System.Windows.Forms.TextBox
        Me.lvwJobList = New System.Windows.Forms.ListView
        Me.itmJob = New System.Windows.Forms.ColumnHeader
        Me.itmShopper = New System.Windows.Forms.ColumnHeader
        Me.itmDate = New System.Windows.Forms.ColumnHeader
        Me.itmDone = New System.Windows.Forms.ColumnHeader
        Me.txtDateTime = New System.Windows.Forms.TextBox
        Me.btnMiniJobShopper = New System.Windows.Forms.Button
        Me.pnlShopping = New System.Windows.Forms.Panel
        Me.Label13 = New System.Windows.Forms.Label
        Me.txtPrxTotal = New System.Windows.Forms.TextBox
        Me.txtQtyTotal = New System.Windows.Forms.TextBox
        Me.txtPRX = New System.Windows.Forms.TextBox
        Me.txtQTY = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.cbxShoppingSelect = New System.Windows.Forms.ComboBox
        Me.lvwShoppingList = New System.Windows.Forms.ListView
        Me.colArt = New System.Windows.Forms.ColumnHeader
        Me.colQuant = New System.Windows.Forms.ColumnHeader
        Me.colPrx = New System.Windows.Forms.ColumnHeader
        Me.colShop = New System.Windows.Forms.ColumnHeader
        Me.colDone2 = New System.Windows.Forms.ColumnHeader
        Me.pnlMiniUnit = New System.Windows.Forms.Panel
        Me.btnMiniUnitCancel = New System.Windows.Forms.Button
        Me.btnMiniUnitAdd = New System.Windows.Forms.Button
        Me.txtMiniUnit = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.pnlMiniStore = New System.Windows.Forms.Panel
        Me.Label20 = New System.Windows.Forms.Label
        Me.btnMiniStoreCancel = New System.Windows.Forms.Button
        Me.btnMiniStoreAdd = New System.Windows.Forms.Button
        Me.txtMiniStore = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.pnlMiniType = New System.Windows.Forms.Panel
        Me.btnMiniTypeCancel = New System.Windows.Forms.Button
        Me.btnMiniTypeAdd = New System.Windows.Forms.Button
        Me.txtMiniType = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.pnlMiniShopper = New System.Windows.Forms.Panel
        Me.btnMiniShopperCancel = New System.Windows.Forms.Button
        Me.btnMiniShopperAdd = New System.Windows.Forms.Button
        Me.txtMiniShopper = New System.Windows.Forms.TextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.pnlMiniShopList = New System.Windows.Forms.Panel
        Me.btnMiniShopListShopper = New System.Windows.Forms.Button
        Me.cbxMiniShoppers = New System.Windows.Forms.ComboBox
        Me.btnMiniShopListCancel = New System.Windows.Forms.Button
        Me.btnMiniShopListAdd = New System.Windows.Forms.Button
        Me.txtMiniDate = New System.Windows.Forms.TextBox
        Me.txtMiniShopList = New System.Windows.Forms.TextBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.btnAddArt = New System.Windows.Forms.Button
        Me.btnDelArt = New System.Windows.Forms.Button
        '
        'btnAdd
        '
        Me.btnAdd.Font = New System.Drawing.Font("Tahoma", 7.5!, System.Drawing.FontStyle.Regular)
        Me.btnAdd.Location = New System.Drawing.Point(148, 100)
        Me.btnAdd.Size = New System.Drawing.Size(40, 20)
        Me.btnAdd.Text = "Add"
        '
        'lblShop
        '
        Me.lblShop.Font = New System.Drawing.Font("Tahoma", 7.5!, System.Drawing.FontStyle.Regular)
        Me.lblShop.Location = New System.Drawing.Point(8, 80)
        Me.lblShop.Size = New System.Drawing.Size(48, 16)
        Me.lblShop.Text = "Store : "
        Me.lblShop.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cbxShop
        '
        Me.cbxShop.Font = New System.Drawing.Font("Tahoma", 7.5!, System.Drawing.FontStyle.Regular)
        Me.cbxShop.Location = New System.Drawing.Point(60, 76)
        Me.cbxShop.Size = New System.Drawing.Size(156, 20)
        '
        'lblUnit
        '
        Me.lblUnit.Font = New System.Drawing.Font("Tahoma", 7.5!, System.Drawing.FontStyle.Regular)
        Me.lblUnit.Location = New System.Drawing.Point(8, 56)
        Me.lblUnit.Size = New System.Drawing.Size(48, 16)
        Me.lblUnit.Text = "Unit : "
        Me.lblUnit.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtArticle
        '
        Me.txtArticle.Font = New System.Drawing.Font("Tahoma", 7.5!, System.Drawing.FontStyle.Regular)
        Me.txtArticle.Location = New System.Drawing.Point(60, 4)
        Me.txtArticle.Size = New System.Drawing.Size(176, 20)
        Me.txtArticle.Text = ""
        '
        'cbxUnit
        '
        Me.cbxUnit.Font = New System.Drawing.Font("Tahoma", 7.5!, System.Drawing.FontStyle.Regular)
        Me.cbxUnit.Location = New System.Drawing.Point(60, 52)
        Me.cbxUnit.Size = New System.Drawing.Size(156, 20)
        '
        'cbxType
        '
        Me.cbxType.Font = New System.Drawing.Font("Tahoma", 7.5!, System.Drawing.FontStyle.Regular)
        Me.cbxType.Location = New System.Drawing.Point(60, 28)
        Me.cbxType.Size = New System.Drawing.Size(156, 20)
        '
        'lbxArticles
        '
        Me.lbxArticles.Font = New System.Drawing.Font("Tahoma", 7.5!, System.Drawing.FontStyle.Regular)
        Me.lbxArticles.Location = New System.Drawing.Point(4, 124)
        Me.lbxArticles.Size = New System.Drawing.Size(232, 98)
        '
        'txtPrice
        '
        Me.txtPrice.Font = New System.Drawing.Font("Tahoma", 7.5!, System.Drawing.FontStyle.Regular)
        Me.txtPrice.Location = New System.Drawing.Point(60, 100)
        Me.txtPrice.Size = New System.Drawing.Size(80, 20)
        Me.txtPrice.Text = ""
        '
        'lblPrice
        '
        Me.lblPrice.Font = New System.Drawing.Font("Tahoma", 7.5!, System.Drawing.FontStyle.Regular)
        Me.lblPrice.Location = New System.Drawing.Point(8, 104)
        Me.lblPrice.Size = New System.Drawing.Size(48, 16)
        Me.lblPrice.Text = "Price : "
        Me.lblPrice.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblType
        '
        Me.lblType.Font = New System.Drawing.Font("Tahoma", 7.5!, System.Drawing.FontStyle.Regular)
        Me.lblType.Location = New System.Drawing.Point(8, 32)
        Me.lblType.Size = New System.Drawing.Size(48, 16)
        Me.lblType.Text = "Type : "
        Me.lblType.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblArticle
        '
        Me.lblArticle.Font = New System.Drawing.Font("Tahoma", 7.5!, System.Drawing.FontStyle.Regular)
        Me.lblArticle.Location = New System.Drawing.Point(8, 8)
        Me.lblArticle.Size = New System.Drawing.Size(48, 16)
        Me.lblArticle.Text = "Article : "
        Me.lblArticle.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'btnDelete
        '
        Me.btnDelete.Font = New System.Drawing.Font("Tahoma", 7.5!, System.Drawing.FontStyle.Regular)
        Me.btnDelete.Location = New System.Drawing.Point(196, 100)
        Me.btnDelete.Size = New System.Drawing.Size(40, 20)
        Me.btnDelete.Text = "Del"
        '
        'btnDeleteUnit
        '
        Me.btnDeleteUnit.Font = New System.Drawing.Font("Tahoma", 7.5!, System.Drawing.FontStyle.Regular)
        Me.btnDeleteUnit.Location = New System.Drawing.Point(184, 28)
        Me.btnDeleteUnit.Size = New System.Drawing.Size(48, 20)
        Me.btnDeleteUnit.Text = "Delete"
        '
        'btnAddUnit
        '
        Me.btnAddUnit.Font = New System.Drawing.Font("Tahoma", 7.5!, System.Drawing.FontStyle.Regular)
        Me.btnAddUnit.Location = New System.Drawing.Point(120, 28)
        Me.btnAddUnit.Size = New System.Drawing.Size(48, 20)
        Me.btnAddUnit.Text = "Add"
        '
        'lbxUnits
        '
        Me.lbxUnits.Font = New System.Drawing.Font("Tahoma", 7.5!, System.Drawing.FontStyle.Regular)
        Me.lbxUnits.Location = New System.Drawing.Point(8, 52)
        Me.lbxUnits.Size = New System.Drawing.Size(224, 170)
        '
        'txtUnit
        '
        Me.txtUnit.Font = New System.Drawing.Font("Tahoma", 7.5!, System.Drawing.FontStyle.Regular)
        Me.txtUnit.Location = New System.Drawing.Point(56, 4)
        Me.txtUnit.Size = New System.Drawing.Size(176, 20)
        Me.txtUnit.Text = ""
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 7.5!, System.Drawing.FontStyle.Regular)
        Me.Label1.Location = New System.Drawing.Point(8, 4)
        Me.Label1.Size = New System.Drawing.Size(40, 16)
        Me.Label1.Text = "Unit :"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'btnDeleteStore
        '
        Me.btnDeleteStore.Font = New System.Drawing.Font("Tahoma", 7.5!, System.Drawing.FontStyle.Regular)
        Me.btnDeleteStore.Location = New System.Drawing.Point(184, 28)
        Me.btnDeleteStore.Size = New System.Drawing.Size(48, 20)
        Me.btnDeleteStore.Text = "Delete"
        '
        'btnAddStore
        '
        Me.btnAddStore.Font = New System.Drawing.Font("Tahoma", 7.5!, System.Drawing.FontStyle.Regular)
        Me.btnAddStore.Location = New System.Drawing.Point(120, 28)
        Me.btnAddStore.Size = New System.Drawing.Size(48, 20)
        Me.btnAddStore.Text = "Add"
        '
        'lbxStores
        '
        Me.lbxStores.Font = New System.Drawing.Font("Tahoma", 7.5!, System.Drawing.FontStyle.Regular)
        Me.lbxStores.Location = New System.Drawing.Point(8, 52)
        Me.lbxStores.Size = New System.Drawing.Size(224, 170)
        '
        'txtStore
        '
        Me.txtStore.Font = New System.Drawing.Font("Tahoma", 7.5!, System.Drawing.FontStyle.Regular)
        Me.txtStore.Location = New System.Drawing.Point(56, 4)
        Me.txtStore.Size = New System.Drawing.Size(176, 20)
        Me.txtStore.Text = ""
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 7.5!, System.Drawing.FontStyle.Regular)
        Me.Label2.Location = New System.Drawing.Point(8, 4)
        Me.Label2.Size = New System.Drawing.Size(40, 16)
        Me.Label2.Text = "Store :"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'btnDeleteShopper
        '
        Me.btnDeleteShopper.Font = New System.Drawing.Font("Tahoma", 7.5!, System.Drawing.FontStyle.Regular)
        Me.btnDeleteShopper.Location = New System.Drawing.Point(184, 28)
        Me.btnDeleteShopper.Size = New System.Drawing.Size(48, 20)
        Me.btnDeleteShopper.Text = "Delete"
        '
        'btnAddShopper
        '
        Me.btnAddShopper.Font = New System.Drawing.Font("Tahoma", 7.5!, System.Drawing.FontStyle.Regular)
        Me.btnAddShopper.Location = New System.Drawing.Point(120, 28)
        Me.btnAddShopper.Size = New System.Drawing.Size(48, 20)
        Me.btnAddShopper.Text = "Add"
        '
        'lbxShoppers
        '
        Me.lbxShoppers.Font = New System.Drawing.Font("Tahoma", 7.5!, System.Drawing.FontStyle.Regular)
        Me.lbxShoppers.Location = New System.Drawing.Point(8, 52)
        Me.lbxShoppers.Size = New System.Drawing.Size(224, 170)
        '
        'txtShopper
        '
        Me.txtShopper.Font = New System.Drawing.Font("Tahoma", 7.5!, System.Drawing.FontStyle.Regular)
        Me.txtShopper.Location = New System.Drawing.Point(56, 4)
        Me.txtShopper.Size = New System.Drawing.Size(176, 20)
        Me.txtShopper.Text = ""
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 7.5!, System.Drawing.FontStyle.Regular)
        Me.Label4.Location = New System.Drawing.Point(4, 4)
        Me.Label4.Size = New System.Drawing.Size(48, 16)
        Me.Label4.Text = "Shopper :"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'btnDeleteType
        '
        Me.btnDeleteType.Font = New System.Drawing.Font("Tahoma", 7.5!, System.Drawing.FontStyle.Regular)
        Me.btnDeleteType.Location = New System.Drawing.Point(184, 28)
        Me.btnDeleteType.Size = New System.Drawing.Size(48, 20)
        Me.btnDeleteType.Text = "Delete"
        '
        'btnAddType
        '
        Me.btnAddType.Font = New System.Drawing.Font("Tahoma", 7.5!, System.Drawing.FontStyle.Regular)
        Me.btnAddType.Location = New System.Drawing.Point(120, 28)
        Me.btnAddType.Size = New System.Drawing.Size(48, 20)
        Me.btnAddType.Text = "Add"
        '
        'lbxTypes
        '
        Me.lbxTypes.Font = New System.Drawing.Font("Tahoma", 7.5!, System.Drawing.FontStyle.Regular)
        Me.lbxTypes.Location = New System.Drawing.Point(8, 52)
        Me.lbxTypes.Size = New System.Drawing.Size(224, 170)
        '
        'txtType
        '
        Me.txtType.Font = New System.Drawing.Font("Tahoma", 7.5!, System.Drawing.FontStyle.Regular)
        Me.txtType.Location = New System.Drawing.Point(56, 4)
        Me.txtType.Size = New System.Drawing.Size(176, 20)
        Me.txtType.Text = ""
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 7.5!, System.Drawing.FontStyle.Regular)
        Me.Label3.Location = New System.Drawing.Point(8, 4)
        Me.Label3.Size = New System.Drawing.Size(40, 16)
        Me.Label3.Text = "Type : "
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'mnuData
        '
        Me.mnuData.MenuItems.Add(Me.mnuDataExit)
        '
        'mnuDataExit
        '
        Me.mnuDataExit.Text = "&Exit"
        '
        'pnlUnits
        '
        Me.pnlUnits.BackColor = System.Drawing.Color.Khaki
        Me.pnlUnits.Controls.Add(Me.btnAddUnit)
        Me.pnlUnits.Controls.Add(Me.lbxUnits)
        Me.pnlUnits.Controls.Add(Me.txtUnit)
        Me.pnlUnits.Controls.Add(Me.Label1)
        Me.pnlUnits.Controls.Add(Me.btnDeleteUnit)
        Me.pnlUnits.Location = New System.Drawing.Point(8, 260)
        Me.pnlUnits.Size = New System.Drawing.Size(240, 224)
        '
        'pnlStores
        '
        Me.pnlStores.BackColor = System.Drawing.Color.PowderBlue
        Me.pnlStores.Controls.Add(Me.btnDeleteStore)
        Me.pnlStores.Controls.Add(Me.btnAddStore)
        Me.pnlStores.Controls.Add(Me.lbxStores)
        Me.pnlStores.Controls.Add(Me.txtStore)
        Me.pnlStores.Controls.Add(Me.Label2)
        Me.pnlStores.Location = New System.Drawing.Point(256, 260)
        Me.pnlStores.Size = New System.Drawing.Size(240, 224)
        '
        'pnlTypes
        '
        Me.pnlTypes.BackColor = System.Drawing.Color.Plum
        Me.pnlTypes.Controls.Add(Me.txtType)
        Me.pnlTypes.Controls.Add(Me.Label3)
        Me.pnlTypes.Controls.Add(Me.btnDeleteType)
        Me.pnlTypes.Controls.Add(Me.btnAddType)
        Me.pnlTypes.Controls.Add(Me.lbxTypes)
        Me.pnlTypes.Location = New System.Drawing.Point(504, 260)
        Me.pnlTypes.Size = New System.Drawing.Size(240, 224)
        '
        'pnlShoppers
        '
        Me.pnlShoppers.BackColor = System.Drawing.Color.Aquamarine
        Me.pnlShoppers.Controls.Add(Me.btnDeleteShopper)
        Me.pnlShoppers.Controls.Add(Me.btnAddShopper)
        Me.pnlShoppers.Controls.Add(Me.lbxShoppers)
        Me.pnlShoppers.Controls.Add(Me.txtShopper)
        Me.pnlShoppers.Controls.Add(Me.Label4)
        Me.pnlShoppers.Location = New System.Drawing.Point(752, 260)
        Me.pnlShoppers.Size = New System.Drawing.Size(240, 224)
        '
        'pnlButton1
        '
        Me.pnlButton1.BackColor = System.Drawing.Color.Transparent
        Me.pnlButton1.Controls.Add(Me.btnPnlShopping)
        Me.pnlButton1.Controls.Add(Me.btnPnlUnits)
        Me.pnlButton1.Controls.Add(Me.btnPnlTypes)
        Me.pnlButton1.Controls.Add(Me.btnPnlStores)
        Me.pnlButton1.Controls.Add(Me.btnPnlShoppers)
        Me.pnlButton1.Controls.Add(Me.BtnPnlArticles)
        Me.pnlButton1.Controls.Add(Me.btnPnlEdit)
        Me.pnlButton1.Controls.Add(Me.btnPnlCreate)
        Me.pnlButton1.Location = New System.Drawing.Point(8, 488)
        Me.pnlButton1.Size = New System.Drawing.Size(240, 40)
        '
        'btnPnlShopping
        '
        Me.btnPnlShopping.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.btnPnlShopping.Location = New System.Drawing.Point(180, 0)
        Me.btnPnlShopping.Size = New System.Drawing.Size(60, 20)
        Me.btnPnlShopping.Text = "Shopping"
        '
        'btnPnlUnits
        '
        Me.btnPnlUnits.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.btnPnlUnits.Location = New System.Drawing.Point(180, 20)
        Me.btnPnlUnits.Size = New System.Drawing.Size(60, 20)
        Me.btnPnlUnits.Text = "Units"
        '
        'btnPnlTypes
        '
        Me.btnPnlTypes.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.btnPnlTypes.Location = New System.Drawing.Point(120, 20)
        Me.btnPnlTypes.Size = New System.Drawing.Size(60, 20)
        Me.btnPnlTypes.Text = "Types"
        '
        'btnPnlStores
        '
        Me.btnPnlStores.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.btnPnlStores.Location = New System.Drawing.Point(60, 20)
        Me.btnPnlStores.Size = New System.Drawing.Size(60, 20)
        Me.btnPnlStores.Text = "Stores"
        '
        'btnPnlShoppers
        '
        Me.btnPnlShoppers.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.btnPnlShoppers.Location = New System.Drawing.Point(0, 20)
        Me.btnPnlShoppers.Size = New System.Drawing.Size(60, 20)
        Me.btnPnlShoppers.Text = "Shoppers"
        '
        'BtnPnlArticles
        '
        Me.BtnPnlArticles.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.BtnPnlArticles.Size = New System.Drawing.Size(60, 20)
        Me.BtnPnlArticles.Text = "Articles"
        '
        'btnPnlEdit
        '
        Me.btnPnlEdit.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.btnPnlEdit.Location = New System.Drawing.Point(120, 0)
        Me.btnPnlEdit.Size = New System.Drawing.Size(60, 20)
        Me.btnPnlEdit.Text = "Edit"
        '
        'btnPnlCreate
        '
        Me.btnPnlCreate.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.btnPnlCreate.Location = New System.Drawing.Point(60, 0)
        Me.btnPnlCreate.Size = New System.Drawing.Size(60, 20)
        Me.btnPnlCreate.Text = "Create"
        '
        'pnlButton2
        '
        Me.pnlButton2.Controls.Add(Me.btnPnlDoCreate)
        Me.pnlButton2.Location = New System.Drawing.Point(256, 488)
        Me.pnlButton2.Size = New System.Drawing.Size(240, 20)
        '
        'btnPnlDoCreate
        '
        Me.btnPnlDoCreate.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.btnPnlDoCreate.Size = New System.Drawing.Size(240, 20)
        Me.btnPnlDoCreate.Text = "<< --- Back"
        '
        'pnlArticle
        '
        Me.pnlArticle.BackColor = System.Drawing.Color.Gainsboro
        Me.pnlArticle.Controls.Add(Me.btnMiniArtStore)
        Me.pnlArticle.Controls.Add(Me.btnMiniArtUnit)
        Me.pnlArticle.Controls.Add(Me.lblShop)
        Me.pnlArticle.Controls.Add(Me.cbxShop)
        Me.pnlArticle.Controls.Add(Me.lblUnit)
        Me.pnlArticle.Controls.Add(Me.txtArticle)
        Me.pnlArticle.Controls.Add(Me.cbxUnit)
        Me.pnlArticle.Controls.Add(Me.cbxType)
        Me.pnlArticle.Controls.Add(Me.lbxArticles)
        Me.pnlArticle.Controls.Add(Me.txtPrice)
        Me.pnlArticle.Controls.Add(Me.lblPrice)
        Me.pnlArticle.Controls.Add(Me.lblType)
        Me.pnlArticle.Controls.Add(Me.btnDelete)
        Me.pnlArticle.Controls.Add(Me.lblArticle)
        Me.pnlArticle.Controls.Add(Me.btnAdd)
        Me.pnlArticle.Controls.Add(Me.btnMiniArtType)
        Me.pnlArticle.Location = New System.Drawing.Point(8, 8)
        Me.pnlArticle.Size = New System.Drawing.Size(240, 224)
        '
        'btnMiniArtStore
        '
        Me.btnMiniArtStore.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.btnMiniArtStore.Location = New System.Drawing.Point(216, 76)
        Me.btnMiniArtStore.Size = New System.Drawing.Size(20, 20)
        Me.btnMiniArtStore.Text = "."
        '
        'btnMiniArtUnit
        '
        Me.btnMiniArtUnit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.btnMiniArtUnit.Location = New System.Drawing.Point(216, 52)
        Me.btnMiniArtUnit.Size = New System.Drawing.Size(20, 20)
        Me.btnMiniArtUnit.Text = "."
        '
        'btnMiniArtType
        '
        Me.btnMiniArtType.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.btnMiniArtType.Location = New System.Drawing.Point(216, 28)
        Me.btnMiniArtType.Size = New System.Drawing.Size(20, 20)
        Me.btnMiniArtType.Text = "."
        '
        'pnlEdit
        '
        Me.pnlEdit.BackColor = System.Drawing.Color.PeachPuff
        Me.pnlEdit.Controls.Add(Me.btnDelArt)
        Me.pnlEdit.Controls.Add(Me.btnAddArt)
        Me.pnlEdit.Controls.Add(Me.btnMiniAddJob)
        Me.pnlEdit.Controls.Add(Me.txtPriceEdit)
        Me.pnlEdit.Controls.Add(Me.cbxJobList)
        Me.pnlEdit.Controls.Add(Me.Label8)
        Me.pnlEdit.Controls.Add(Me.btnQtyUp)
        Me.pnlEdit.Controls.Add(Me.btnQtyDown)
        Me.pnlEdit.Controls.Add(Me.txtQtyEdit)
        Me.pnlEdit.Controls.Add(Me.lbxArtEdit)
        Me.pnlEdit.Controls.Add(Me.lvwShopList)
        Me.pnlEdit.Location = New System.Drawing.Point(504, 8)
        Me.pnlEdit.Size = New System.Drawing.Size(240, 224)
        '
        'btnMiniAddJob
        '
        Me.btnMiniAddJob.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.btnMiniAddJob.Location = New System.Drawing.Point(216, 4)
        Me.btnMiniAddJob.Size = New System.Drawing.Size(20, 20)
        Me.btnMiniAddJob.Text = "."
        '
        'txtPriceEdit
        '
        Me.txtPriceEdit.Font = New System.Drawing.Font("Tahoma", 7.5!, System.Drawing.FontStyle.Regular)
        Me.txtPriceEdit.Location = New System.Drawing.Point(186, 128)
        Me.txtPriceEdit.Size = New System.Drawing.Size(50, 20)
        Me.txtPriceEdit.Text = ""
        '
        'cbxJobList
        '
        Me.cbxJobList.Font = New System.Drawing.Font("Tahoma", 7.5!, System.Drawing.FontStyle.Regular)
        Me.cbxJobList.Location = New System.Drawing.Point(28, 4)
        Me.cbxJobList.Size = New System.Drawing.Size(184, 20)
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 7.5!, System.Drawing.FontStyle.Regular)
        Me.Label8.Location = New System.Drawing.Point(3, 6)
        Me.Label8.Size = New System.Drawing.Size(28, 16)
        Me.Label8.Text = "List : "
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'btnQtyUp
        '
        Me.btnQtyUp.Image = CType(resources.GetObject("btnQtyUp.Image"), System.Drawing.Image)
        Me.btnQtyUp.Location = New System.Drawing.Point(96, 131)
        Me.btnQtyUp.Size = New System.Drawing.Size(16, 16)
        '
        'btnQtyDown
        '
        Me.btnQtyDown.Image = CType(resources.GetObject("btnQtyDown.Image"), System.Drawing.Image)
        Me.btnQtyDown.Location = New System.Drawing.Point(164, 131)
        Me.btnQtyDown.Size = New System.Drawing.Size(16, 16)
        '
        'txtQtyEdit
        '
        Me.txtQtyEdit.Font = New System.Drawing.Font("Tahoma", 7.5!, System.Drawing.FontStyle.Regular)
        Me.txtQtyEdit.Location = New System.Drawing.Point(113, 127)
        Me.txtQtyEdit.Size = New System.Drawing.Size(51, 20)
        Me.txtQtyEdit.Text = ""
        '
        'lbxArtEdit
        '
        Me.lbxArtEdit.Font = New System.Drawing.Font("Tahoma", 7.5!, System.Drawing.FontStyle.Regular)
        Me.lbxArtEdit.Location = New System.Drawing.Point(4, 150)
        Me.lbxArtEdit.Size = New System.Drawing.Size(232, 74)
        '
        'lvwShopList
        '
        Me.lvwShopList.Columns.Add(Me.colArticle)
        Me.lvwShopList.Columns.Add(Me.colQty)
        Me.lvwShopList.Columns.Add(Me.colPrice)
        Me.lvwShopList.Columns.Add(Me.colShop2)
        Me.lvwShopList.Columns.Add(Me.colDone)
        Me.lvwShopList.FullRowSelect = True
        Me.lvwShopList.Location = New System.Drawing.Point(4, 28)
        Me.lvwShopList.Size = New System.Drawing.Size(232, 96)
        Me.lvwShopList.View = System.Windows.Forms.View.Details
        '
        'colArticle
        '
        Me.colArticle.Text = "Article"
        Me.colArticle.Width = 120
        '
        'colQty
        '
        Me.colQty.Text = "QTY"
        Me.colQty.Width = 55
        '
        'colPrice
        '
        Me.colPrice.Text = "Price"
        Me.colPrice.Width = 55
        '
        'colShop2
        '
        Me.colShop2.Text = "Store"
        Me.colShop2.Width = 60
        '
        'colDone
        '
        Me.colDone.Text = "Done"
        Me.colDone.Width = 60
        '
        'pnlCreate
        '
        Me.pnlCreate.BackColor = System.Drawing.Color.MistyRose
        Me.pnlCreate.Controls.Add(Me.btnDeleteCreate)
        Me.pnlCreate.Controls.Add(Me.btnAddCreate)
        Me.pnlCreate.Controls.Add(Me.cbxShoppers)
        Me.pnlCreate.Controls.Add(Me.Label5)
        Me.pnlCreate.Controls.Add(Me.Label6)
        Me.pnlCreate.Controls.Add(Me.Label7)
        Me.pnlCreate.Controls.Add(Me.txtShopJob)
        Me.pnlCreate.Controls.Add(Me.lvwJobList)
        Me.pnlCreate.Controls.Add(Me.txtDateTime)
        Me.pnlCreate.Controls.Add(Me.btnMiniJobShopper)
        Me.pnlCreate.Location = New System.Drawing.Point(256, 8)
        Me.pnlCreate.Size = New System.Drawing.Size(240, 224)
        '
        'btnDeleteCreate
        '
        Me.btnDeleteCreate.Font = New System.Drawing.Font("Tahoma", 7.5!, System.Drawing.FontStyle.Regular)
        Me.btnDeleteCreate.Location = New System.Drawing.Point(188, 76)
        Me.btnDeleteCreate.Size = New System.Drawing.Size(48, 20)
        Me.btnDeleteCreate.Text = "Del"
        '
        'btnAddCreate
        '
        Me.btnAddCreate.Font = New System.Drawing.Font("Tahoma", 7.5!, System.Drawing.FontStyle.Regular)
        Me.btnAddCreate.Location = New System.Drawing.Point(124, 76)
        Me.btnAddCreate.Size = New System.Drawing.Size(48, 20)
        Me.btnAddCreate.Text = "Add"
        '
        'cbxShoppers
        '
        Me.cbxShoppers.Font = New System.Drawing.Font("Tahoma", 7.5!, System.Drawing.FontStyle.Regular)
        Me.cbxShoppers.Location = New System.Drawing.Point(60, 28)
        Me.cbxShoppers.Size = New System.Drawing.Size(156, 20)
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 7.5!, System.Drawing.FontStyle.Regular)
        Me.Label5.Location = New System.Drawing.Point(4, 52)
        Me.Label5.Size = New System.Drawing.Size(48, 16)
        Me.Label5.Text = "Date :"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 7.5!, System.Drawing.FontStyle.Regular)
        Me.Label6.Location = New System.Drawing.Point(4, 28)
        Me.Label6.Size = New System.Drawing.Size(48, 16)
        Me.Label6.Text = "Shopper :"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 7.5!, System.Drawing.FontStyle.Regular)
        Me.Label7.Location = New System.Drawing.Point(4, 4)
        Me.Label7.Size = New System.Drawing.Size(48, 16)
        Me.Label7.Text = "Shoplist :"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtShopJob
        '
        Me.txtShopJob.Font = New System.Drawing.Font("Tahoma", 7.5!, System.Drawing.FontStyle.Regular)
        Me.txtShopJob.Location = New System.Drawing.Point(60, 4)
        Me.txtShopJob.Size = New System.Drawing.Size(176, 20)
        Me.txtShopJob.Text = ""
        '
        'lvwJobList
        '
        Me.lvwJobList.Columns.Add(Me.itmJob)
        Me.lvwJobList.Columns.Add(Me.itmShopper)
        Me.lvwJobList.Columns.Add(Me.itmDate)
        Me.lvwJobList.Columns.Add(Me.itmDone)
        Me.lvwJobList.FullRowSelect = True
        Me.lvwJobList.Location = New System.Drawing.Point(4, 100)
        Me.lvwJobList.Size = New System.Drawing.Size(232, 120)
        Me.lvwJobList.View = System.Windows.Forms.View.Details
        '
        'itmJob
        '
        Me.itmJob.Text = "Job"
        Me.itmJob.Width = 90
        '
        'itmShopper
        '
        Me.itmShopper.Text = "Shopper"
        Me.itmShopper.Width = 90
        '
        'itmDate
        '
        Me.itmDate.Text = "Date"
        Me.itmDate.Width = 60
        '
        'itmDone
        '
        Me.itmDone.Text = "Done"
        Me.itmDone.Width = 60
        '
        'txtDateTime
        '
        Me.txtDateTime.Font = New System.Drawing.Font("Tahoma", 7.5!, System.Drawing.FontStyle.Regular)
        Me.txtDateTime.Location = New System.Drawing.Point(60, 52)
        Me.txtDateTime.Size = New System.Drawing.Size(176, 20)
        Me.txtDateTime.Text = ""
        '
        'btnMiniJobShopper
        '
        Me.btnMiniJobShopper.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.btnMiniJobShopper.Location = New System.Drawing.Point(216, 28)
        Me.btnMiniJobShopper.Size = New System.Drawing.Size(20, 20)
        Me.btnMiniJobShopper.Text = "."
        '
        'pnlShopping
        '
        Me.pnlShopping.BackColor = System.Drawing.Color.AntiqueWhite
        Me.pnlShopping.Controls.Add(Me.Label13)
        Me.pnlShopping.Controls.Add(Me.txtPrxTotal)
        Me.pnlShopping.Controls.Add(Me.txtQtyTotal)
        Me.pnlShopping.Controls.Add(Me.txtPRX)
        Me.pnlShopping.Controls.Add(Me.txtQTY)
        Me.pnlShopping.Controls.Add(Me.Label9)
        Me.pnlShopping.Controls.Add(Me.Label10)
        Me.pnlShopping.Controls.Add(Me.Label11)
        Me.pnlShopping.Controls.Add(Me.Label12)
        Me.pnlShopping.Controls.Add(Me.cbxShoppingSelect)
        Me.pnlShopping.Controls.Add(Me.lvwShoppingList)
        Me.pnlShopping.Location = New System.Drawing.Point(752, 8)
        Me.pnlShopping.Size = New System.Drawing.Size(240, 248)
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 7.5!, System.Drawing.FontStyle.Regular)
        Me.Label13.Location = New System.Drawing.Point(8, 8)
        Me.Label13.Size = New System.Drawing.Size(28, 16)
        Me.Label13.Text = "List : "
        '
        'txtPrxTotal
        '
        Me.txtPrxTotal.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.txtPrxTotal.Location = New System.Drawing.Point(164, 224)
        Me.txtPrxTotal.Size = New System.Drawing.Size(68, 19)
        Me.txtPrxTotal.Text = ""
        '
        'txtQtyTotal
        '
        Me.txtQtyTotal.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.txtQtyTotal.Location = New System.Drawing.Point(164, 204)
        Me.txtQtyTotal.Size = New System.Drawing.Size(68, 19)
        Me.txtQtyTotal.Text = ""
        '
        'txtPRX
        '
        Me.txtPRX.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.txtPRX.Location = New System.Drawing.Point(60, 224)
        Me.txtPRX.Size = New System.Drawing.Size(52, 19)
        Me.txtPRX.Text = ""
        '
        'txtQTY
        '
        Me.txtQTY.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.txtQTY.Location = New System.Drawing.Point(60, 204)
        Me.txtQTY.Size = New System.Drawing.Size(52, 19)
        Me.txtQTY.Text = ""
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.Label9.Location = New System.Drawing.Point(124, 224)
        Me.Label9.Size = New System.Drawing.Size(40, 16)
        Me.Label9.Text = "out of : "
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.Label10.Location = New System.Drawing.Point(124, 208)
        Me.Label10.Size = New System.Drawing.Size(40, 16)
        Me.Label10.Text = "out of : "
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.Label11.Location = New System.Drawing.Point(4, 224)
        Me.Label11.Size = New System.Drawing.Size(56, 16)
        Me.Label11.Text = "Price : "
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.Label12.Location = New System.Drawing.Point(4, 204)
        Me.Label12.Size = New System.Drawing.Size(56, 16)
        Me.Label12.Text = "# of Items : "
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cbxShoppingSelect
        '
        Me.cbxShoppingSelect.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.cbxShoppingSelect.Location = New System.Drawing.Point(48, 4)
        Me.cbxShoppingSelect.Size = New System.Drawing.Size(184, 21)
        '
        'lvwShoppingList
        '
        Me.lvwShoppingList.CheckBoxes = True
        Me.lvwShoppingList.Columns.Add(Me.colArt)
        Me.lvwShoppingList.Columns.Add(Me.colQuant)
        Me.lvwShoppingList.Columns.Add(Me.colPrx)
        Me.lvwShoppingList.Columns.Add(Me.colShop)
        Me.lvwShoppingList.Columns.Add(Me.colDone2)
        Me.lvwShoppingList.Location = New System.Drawing.Point(4, 32)
        Me.lvwShoppingList.Size = New System.Drawing.Size(228, 164)
        Me.lvwShoppingList.View = System.Windows.Forms.View.Details
        '
        'colArt
        '
        Me.colArt.Text = "Article"
        Me.colArt.Width = 110
        '
        'colQuant
        '
        Me.colQuant.Text = "QTY"
        Me.colQuant.Width = 55
        '
        'colPrx
        '
        Me.colPrx.Text = "Price"
        Me.colPrx.Width = 55
        '
        'colShop
        '
        Me.colShop.Text = "Store"
        Me.colShop.Width = 60
        '
        'colDone2
        '
        Me.colDone2.Text = "Done"
        Me.colDone2.Width = 60
        '
        'pnlMiniUnit
        '
        Me.pnlMiniUnit.BackColor = System.Drawing.Color.PaleTurquoise
        Me.pnlMiniUnit.Controls.Add(Me.btnMiniUnitCancel)
        Me.pnlMiniUnit.Controls.Add(Me.btnMiniUnitAdd)
        Me.pnlMiniUnit.Controls.Add(Me.txtMiniUnit)
        Me.pnlMiniUnit.Controls.Add(Me.Label15)
        Me.pnlMiniUnit.Location = New System.Drawing.Point(28, 536)
        Me.pnlMiniUnit.Size = New System.Drawing.Size(200, 80)
        '
        'btnMiniUnitCancel
        '
        Me.btnMiniUnitCancel.Location = New System.Drawing.Point(100, 52)
        Me.btnMiniUnitCancel.Size = New System.Drawing.Size(60, 20)
        Me.btnMiniUnitCancel.Text = "Cancel"
        '
        'btnMiniUnitAdd
        '
        Me.btnMiniUnitAdd.Location = New System.Drawing.Point(36, 52)
        Me.btnMiniUnitAdd.Size = New System.Drawing.Size(60, 20)
        Me.btnMiniUnitAdd.Text = "Add"
        '
        'txtMiniUnit
        '
        Me.txtMiniUnit.Location = New System.Drawing.Point(6, 28)
        Me.txtMiniUnit.Size = New System.Drawing.Size(188, 20)
        Me.txtMiniUnit.Text = ""
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label15.ForeColor = System.Drawing.Color.Red
        Me.Label15.Location = New System.Drawing.Point(4, 8)
        Me.Label15.Size = New System.Drawing.Size(192, 16)
        Me.Label15.Text = "New Unit"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'pnlMiniStore
        '
        Me.pnlMiniStore.BackColor = System.Drawing.Color.PaleTurquoise
        Me.pnlMiniStore.Controls.Add(Me.Label20)
        Me.pnlMiniStore.Controls.Add(Me.btnMiniStoreCancel)
        Me.pnlMiniStore.Controls.Add(Me.btnMiniStoreAdd)
        Me.pnlMiniStore.Controls.Add(Me.txtMiniStore)
        Me.pnlMiniStore.Controls.Add(Me.Label16)
        Me.pnlMiniStore.Location = New System.Drawing.Point(284, 536)
        Me.pnlMiniStore.Size = New System.Drawing.Size(200, 80)
        '
        'Label20
        '
        Me.Label20.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label20.ForeColor = System.Drawing.Color.Red
        Me.Label20.Location = New System.Drawing.Point(4, 8)
        Me.Label20.Size = New System.Drawing.Size(192, 16)
        Me.Label20.Text = "New Store"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'btnMiniStoreCancel
        '
        Me.btnMiniStoreCancel.Location = New System.Drawing.Point(100, 52)
        Me.btnMiniStoreCancel.Size = New System.Drawing.Size(60, 20)
        Me.btnMiniStoreCancel.Text = "Cancel"
        '
        'btnMiniStoreAdd
        '
        Me.btnMiniStoreAdd.Location = New System.Drawing.Point(36, 52)
        Me.btnMiniStoreAdd.Size = New System.Drawing.Size(60, 20)
        Me.btnMiniStoreAdd.Text = "Add"
        '
        'txtMiniStore
        '
        Me.txtMiniStore.Location = New System.Drawing.Point(6, 28)
        Me.txtMiniStore.Size = New System.Drawing.Size(188, 20)
        Me.txtMiniStore.Text = ""
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label16.ForeColor = System.Drawing.Color.Red
        Me.Label16.Location = New System.Drawing.Point(280, 8)
        Me.Label16.Size = New System.Drawing.Size(192, 16)
        Me.Label16.Text = "Unit"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'pnlMiniType
        '
        Me.pnlMiniType.BackColor = System.Drawing.Color.PaleTurquoise
        Me.pnlMiniType.Controls.Add(Me.btnMiniTypeCancel)
        Me.pnlMiniType.Controls.Add(Me.btnMiniTypeAdd)
        Me.pnlMiniType.Controls.Add(Me.txtMiniType)
        Me.pnlMiniType.Controls.Add(Me.Label17)
        Me.pnlMiniType.Location = New System.Drawing.Point(28, 628)
        Me.pnlMiniType.Size = New System.Drawing.Size(200, 80)
        '
        'btnMiniTypeCancel
        '
        Me.btnMiniTypeCancel.Location = New System.Drawing.Point(100, 52)
        Me.btnMiniTypeCancel.Size = New System.Drawing.Size(60, 20)
        Me.btnMiniTypeCancel.Text = "Cancel"
        '
        'btnMiniTypeAdd
        '
        Me.btnMiniTypeAdd.Location = New System.Drawing.Point(36, 52)
        Me.btnMiniTypeAdd.Size = New System.Drawing.Size(60, 20)
        Me.btnMiniTypeAdd.Text = "Add"
        '
        'txtMiniType
        '
        Me.txtMiniType.Location = New System.Drawing.Point(6, 28)
        Me.txtMiniType.Size = New System.Drawing.Size(188, 20)
        Me.txtMiniType.Text = ""
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label17.ForeColor = System.Drawing.Color.Red
        Me.Label17.Location = New System.Drawing.Point(4, 8)
        Me.Label17.Size = New System.Drawing.Size(192, 16)
        Me.Label17.Text = "New Type"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'pnlMiniShopper
        '
        Me.pnlMiniShopper.BackColor = System.Drawing.Color.PaleTurquoise
        Me.pnlMiniShopper.Controls.Add(Me.btnMiniShopperCancel)
        Me.pnlMiniShopper.Controls.Add(Me.btnMiniShopperAdd)
        Me.pnlMiniShopper.Controls.Add(Me.txtMiniShopper)
        Me.pnlMiniShopper.Controls.Add(Me.Label18)
        Me.pnlMiniShopper.Location = New System.Drawing.Point(284, 628)
        Me.pnlMiniShopper.Size = New System.Drawing.Size(200, 80)
        '
        'btnMiniShopperCancel
        '
        Me.btnMiniShopperCancel.Location = New System.Drawing.Point(100, 52)
        Me.btnMiniShopperCancel.Size = New System.Drawing.Size(60, 20)
        Me.btnMiniShopperCancel.Text = "Cancel"
        '
        'btnMiniShopperAdd
        '
        Me.btnMiniShopperAdd.Location = New System.Drawing.Point(36, 52)
        Me.btnMiniShopperAdd.Size = New System.Drawing.Size(60, 20)
        Me.btnMiniShopperAdd.Text = "Add"
        '
        'txtMiniShopper
        '
        Me.txtMiniShopper.Location = New System.Drawing.Point(6, 28)
        Me.txtMiniShopper.Size = New System.Drawing.Size(188, 20)
        Me.txtMiniShopper.Text = ""
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label18.ForeColor = System.Drawing.Color.Red
        Me.Label18.Location = New System.Drawing.Point(4, 8)
        Me.Label18.Size = New System.Drawing.Size(192, 16)
        Me.Label18.Text = "New Shopper"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'pnlMiniShopList
        '
        Me.pnlMiniShopList.BackColor = System.Drawing.Color.CornflowerBlue
        Me.pnlMiniShopList.Controls.Add(Me.btnMiniShopListShopper)
        Me.pnlMiniShopList.Controls.Add(Me.cbxMiniShoppers)
        Me.pnlMiniShopList.Controls.Add(Me.btnMiniShopListCancel)
        Me.pnlMiniShopList.Controls.Add(Me.btnMiniShopListAdd)
        Me.pnlMiniShopList.Controls.Add(Me.txtMiniDate)
        Me.pnlMiniShopList.Controls.Add(Me.txtMiniShopList)
        Me.pnlMiniShopList.Controls.Add(Me.Label19)
        Me.pnlMiniShopList.Location = New System.Drawing.Point(524, 536)
        Me.pnlMiniShopList.Size = New System.Drawing.Size(200, 120)
        '
        'btnMiniShopListShopper
        '
        Me.btnMiniShopListShopper.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.btnMiniShopListShopper.Location = New System.Drawing.Point(174, 48)
        Me.btnMiniShopListShopper.Size = New System.Drawing.Size(20, 20)
        Me.btnMiniShopListShopper.Text = "."
        '
        'cbxMiniShoppers
        '
        Me.cbxMiniShoppers.Location = New System.Drawing.Point(6, 48)
        Me.cbxMiniShoppers.Size = New System.Drawing.Size(166, 21)
        '
        'btnMiniShopListCancel
        '
        Me.btnMiniShopListCancel.Location = New System.Drawing.Point(102, 96)
        Me.btnMiniShopListCancel.Size = New System.Drawing.Size(60, 20)
        Me.btnMiniShopListCancel.Text = "Cancel"
        '
        'btnMiniShopListAdd
        '
        Me.btnMiniShopListAdd.Location = New System.Drawing.Point(38, 96)
        Me.btnMiniShopListAdd.Size = New System.Drawing.Size(60, 20)
        Me.btnMiniShopListAdd.Text = "Add"
        '
        'txtMiniDate
        '
        Me.txtMiniDate.Location = New System.Drawing.Point(6, 72)
        Me.txtMiniDate.Size = New System.Drawing.Size(188, 20)
        Me.txtMiniDate.Text = ""
        '
        'txtMiniShopList
        '
        Me.txtMiniShopList.Location = New System.Drawing.Point(6, 24)
        Me.txtMiniShopList.Size = New System.Drawing.Size(188, 20)
        Me.txtMiniShopList.Text = ""
        '
        'Label19
        '
        Me.Label19.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label19.ForeColor = System.Drawing.Color.White
        Me.Label19.Location = New System.Drawing.Point(4, 4)
        Me.Label19.Size = New System.Drawing.Size(192, 16)
        Me.Label19.Text = "New ShopList"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'btnAddArt
        '
        Me.btnAddArt.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.btnAddArt.Location = New System.Drawing.Point(4, 129)
        Me.btnAddArt.Size = New System.Drawing.Size(33, 18)
        Me.btnAddArt.Text = "Add"
        '
        'btnDelArt
        '
        Me.btnDelArt.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.btnDelArt.Location = New System.Drawing.Point(49, 129)
        Me.btnDelArt.Size = New System.Drawing.Size(33, 18)
        Me.btnDelArt.Text = "Del"
        '
        'frmData
        '
        Me.ClientSize = New System.Drawing.Size(1002, 717)
        Me.Controls.Add(Me.pnlMiniShopList)
        Me.Controls.Add(Me.pnlMiniShopper)
        Me.Controls.Add(Me.pnlMiniType)
        Me.Controls.Add(Me.pnlMiniStore)
        Me.Controls.Add(Me.pnlMiniUnit)
        Me.Controls.Add(Me.pnlShopping)
        Me.Controls.Add(Me.pnlButton2)
        Me.Controls.Add(Me.pnlButton1)
        Me.Controls.Add(Me.pnlShoppers)
        Me.Controls.Add(Me.pnlTypes)
        Me.Controls.Add(Me.pnlStores)
        Me.Controls.Add(Me.pnlUnits)
        Me.Controls.Add(Me.pnlArticle)
        Me.Controls.Add(Me.pnlEdit)
        Me.Controls.Add(Me.pnlCreate)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Menu = Me.mnuData
        Me.MinimizeBox = False
        Me.Text = "Shopping Buddy"

    End Sub

#End Region

End Class
