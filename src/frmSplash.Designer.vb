<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSplash
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        InitializeComponent()
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents pnlSplash As System.Windows.Forms.Panel
    Friend WithEvents pnlAbout As System.Windows.Forms.Panel
    Friend WithEvents pbxSplash As System.Windows.Forms.PictureBox
    Friend WithEvents tmrSplash As System.Windows.Forms.Timer
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents pnlSbHelp As System.Windows.Forms.Panel
    Friend WithEvents pnlEditList As System.Windows.Forms.Panel
    Friend WithEvents pnlAddDelete As System.Windows.Forms.Panel
    Friend WithEvents pnlCreateList As System.Windows.Forms.Panel
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Public WithEvents lblAddDelete As System.Windows.Forms.Label
    Public WithEvents lblCreateList As System.Windows.Forms.Label
    Public WithEvents lblEditList As System.Windows.Forms.Label
    Public WithEvents lblShopping As System.Windows.Forms.Label
    Friend WithEvents btnBack As System.Windows.Forms.Button
    Friend WithEvents btnBack1 As System.Windows.Forms.Button
    Friend WithEvents btnBack2 As System.Windows.Forms.Button
    Friend WithEvents btnAddDelete As System.Windows.Forms.Button
    Friend WithEvents btnCreateList As System.Windows.Forms.Button
    Friend WithEvents btnEditList As System.Windows.Forms.Button
    Friend WithEvents btnShopping As System.Windows.Forms.Button
    Friend WithEvents pnlShopping As System.Windows.Forms.Panel
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents btnBack4 As System.Windows.Forms.Button
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmSplash))
        Me.tmrSplash = New System.Windows.Forms.Timer
        Me.pnlSplash = New System.Windows.Forms.Panel
        Me.pbxSplash = New System.Windows.Forms.PictureBox
        Me.pnlAbout = New System.Windows.Forms.Panel
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.PictureBox4 = New System.Windows.Forms.PictureBox
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.pnlSbHelp = New System.Windows.Forms.Panel
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.btnShopping = New System.Windows.Forms.Button
        Me.btnEditList = New System.Windows.Forms.Button
        Me.btnCreateList = New System.Windows.Forms.Button
        Me.btnAddDelete = New System.Windows.Forms.Button
        Me.lblShopping = New System.Windows.Forms.Label
        Me.lblEditList = New System.Windows.Forms.Label
        Me.lblCreateList = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.lblAddDelete = New System.Windows.Forms.Label
        Me.pnlEditList = New System.Windows.Forms.Panel
        Me.btnBack2 = New System.Windows.Forms.Button
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.pnlAddDelete = New System.Windows.Forms.Panel
        Me.btnBack = New System.Windows.Forms.Button
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.pnlCreateList = New System.Windows.Forms.Panel
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.btnBack1 = New System.Windows.Forms.Button
        Me.pnlShopping = New System.Windows.Forms.Panel
        Me.btnBack4 = New System.Windows.Forms.Button
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Label17 = New System.Windows.Forms.Label
        Me.PictureBox5 = New System.Windows.Forms.PictureBox
        '
        'pnlSplash
        '
        Me.pnlSplash.Controls.Add(Me.pbxSplash)
        Me.pnlSplash.Location = New System.Drawing.Point(4, 4)
        Me.pnlSplash.Size = New System.Drawing.Size(240, 305)
        '
        'pbxSplash
        '
        Me.pbxSplash.Image = CType(resources.GetObject("pbxSplash.Image"), System.Drawing.Image)
        Me.pbxSplash.Size = New System.Drawing.Size(248, 328)
        '
        'pnlAbout
        '
        Me.pnlAbout.Controls.Add(Me.PictureBox2)
        Me.pnlAbout.Controls.Add(Me.PictureBox1)
        Me.pnlAbout.Controls.Add(Me.Label5)
        Me.pnlAbout.Controls.Add(Me.Label4)
        Me.pnlAbout.Controls.Add(Me.Label3)
        Me.pnlAbout.Controls.Add(Me.Label2)
        Me.pnlAbout.Controls.Add(Me.Label1)
        Me.pnlAbout.Controls.Add(Me.Label7)
        Me.pnlAbout.Controls.Add(Me.PictureBox3)
        Me.pnlAbout.Location = New System.Drawing.Point(248, 4)
        Me.pnlAbout.Size = New System.Drawing.Size(240, 305)
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(20, 172)
        Me.PictureBox2.Size = New System.Drawing.Size(32, 32)
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(40, 4)
        Me.PictureBox1.Size = New System.Drawing.Size(160, 72)
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Verdana", 7.0!, System.Drawing.FontStyle.Bold)
        Me.Label5.ForeColor = System.Drawing.Color.DarkRed
        Me.Label5.Location = New System.Drawing.Point(16, 170)
        Me.Label5.Size = New System.Drawing.Size(208, 16)
        Me.Label5.Text = "Example Company"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Verdana", 7.0!, System.Drawing.FontStyle.Bold)
        Me.Label4.ForeColor = System.Drawing.Color.DarkRed
        Me.Label4.Location = New System.Drawing.Point(16, 148)
        Me.Label4.Size = New System.Drawing.Size(208, 16)
        Me.Label4.Text = "http://www.vendor.example"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Verdana", 7.0!, System.Drawing.FontStyle.Bold)
        Me.Label3.ForeColor = System.Drawing.Color.DarkRed
        Me.Label3.Location = New System.Drawing.Point(16, 126)
        Me.Label3.Size = New System.Drawing.Size(208, 16)
        Me.Label3.Text = "mailto:info@vendor.example"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Verdana", 7.0!, System.Drawing.FontStyle.Bold)
        Me.Label2.ForeColor = System.Drawing.Color.DarkRed
        Me.Label2.Location = New System.Drawing.Point(16, 104)
        Me.Label2.Size = New System.Drawing.Size(208, 16)
        Me.Label2.Text = "Version 1.4.0"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Stencil", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Label1.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label1.Location = New System.Drawing.Point(16, 84)
        Me.Label1.Size = New System.Drawing.Size(208, 20)
        Me.Label1.Text = "Shopping Buddy"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label6.ForeColor = System.Drawing.Color.Blue
        Me.Label6.Location = New System.Drawing.Point(20, 184)
        Me.Label6.Size = New System.Drawing.Size(208, 16)
        Me.Label6.Text = "http://www.pocketgear.com"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'PictureBox4
        '
        Me.PictureBox4.Image = CType(resources.GetObject("PictureBox4.Image"), System.Drawing.Image)
        Me.PictureBox4.Location = New System.Drawing.Point(72, 124)
        Me.PictureBox4.Size = New System.Drawing.Size(100, 36)
        '
        'PictureBox3
        '
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(70, 204)
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label7.ForeColor = System.Drawing.Color.Blue
        Me.Label7.Location = New System.Drawing.Point(16, 268)
        Me.Label7.Size = New System.Drawing.Size(208, 16)
        Me.Label7.Text = "http://www.handango.com"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'pnlSbHelp
        '
        Me.pnlSbHelp.Controls.Add(Me.Label16)
        Me.pnlSbHelp.Controls.Add(Me.Label15)
        Me.pnlSbHelp.Controls.Add(Me.btnShopping)
        Me.pnlSbHelp.Controls.Add(Me.btnEditList)
        Me.pnlSbHelp.Controls.Add(Me.btnCreateList)
        Me.pnlSbHelp.Controls.Add(Me.btnAddDelete)
        Me.pnlSbHelp.Controls.Add(Me.lblShopping)
        Me.pnlSbHelp.Controls.Add(Me.lblEditList)
        Me.pnlSbHelp.Controls.Add(Me.lblCreateList)
        Me.pnlSbHelp.Controls.Add(Me.Label9)
        Me.pnlSbHelp.Controls.Add(Me.lblAddDelete)
        Me.pnlSbHelp.Location = New System.Drawing.Point(248, 324)
        Me.pnlSbHelp.Size = New System.Drawing.Size(240, 305)
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline)
        Me.Label16.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label16.Location = New System.Drawing.Point(8, 244)
        Me.Label16.Size = New System.Drawing.Size(224, 28)
        Me.Label16.Text = "http://www.vendor.example/ShopBud"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label15.Location = New System.Drawing.Point(8, 216)
        Me.Label15.Size = New System.Drawing.Size(224, 28)
        Me.Label15.Text = "For more information consult our website at  :"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'btnShopping
        '
        Me.btnShopping.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Regular)
        Me.btnShopping.Location = New System.Drawing.Point(8, 188)
        Me.btnShopping.Size = New System.Drawing.Size(16, 16)
        Me.btnShopping.Text = ">"
        '
        'btnEditList
        '
        Me.btnEditList.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Regular)
        Me.btnEditList.Location = New System.Drawing.Point(8, 128)
        Me.btnEditList.Size = New System.Drawing.Size(16, 16)
        Me.btnEditList.Text = ">"
        '
        'btnCreateList
        '
        Me.btnCreateList.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Regular)
        Me.btnCreateList.Location = New System.Drawing.Point(8, 68)
        Me.btnCreateList.Size = New System.Drawing.Size(16, 16)
        Me.btnCreateList.Text = ">"
        '
        'btnAddDelete
        '
        Me.btnAddDelete.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Regular)
        Me.btnAddDelete.Location = New System.Drawing.Point(8, 8)
        Me.btnAddDelete.Size = New System.Drawing.Size(16, 16)
        Me.btnAddDelete.Text = ">"
        '
        'lblShopping
        '
        Me.lblShopping.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline)
        Me.lblShopping.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.lblShopping.Location = New System.Drawing.Point(28, 188)
        Me.lblShopping.Size = New System.Drawing.Size(188, 20)
        Me.lblShopping.Text = "- Go Shopping"
        '
        'lblEditList
        '
        Me.lblEditList.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline)
        Me.lblEditList.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.lblEditList.Location = New System.Drawing.Point(28, 128)
        Me.lblEditList.Size = New System.Drawing.Size(188, 20)
        Me.lblEditList.Text = "- Edit ShoppingList"
        '
        'lblCreateList
        '
        Me.lblCreateList.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline)
        Me.lblCreateList.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.lblCreateList.Location = New System.Drawing.Point(28, 68)
        Me.lblCreateList.Size = New System.Drawing.Size(188, 20)
        Me.lblCreateList.Text = "- Create a ShoppingList"
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.Label9.Location = New System.Drawing.Point(20, 32)
        Me.Label9.Size = New System.Drawing.Size(212, 36)
        Me.Label9.Text = "Applicable to Articles, Shoppers, Stores, Types and units"
        '
        'lblAddDelete
        '
        Me.lblAddDelete.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline)
        Me.lblAddDelete.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.lblAddDelete.Location = New System.Drawing.Point(28, 8)
        Me.lblAddDelete.Size = New System.Drawing.Size(188, 20)
        Me.lblAddDelete.Text = "-Add / Delete Items"
        '
        'pnlEditList
        '
        Me.pnlEditList.Controls.Add(Me.btnBack2)
        Me.pnlEditList.Controls.Add(Me.Label10)
        Me.pnlEditList.Controls.Add(Me.Label11)
        Me.pnlEditList.Controls.Add(Me.Label12)
        Me.pnlEditList.Location = New System.Drawing.Point(4, 324)
        Me.pnlEditList.Size = New System.Drawing.Size(240, 305)
        '
        'btnBack2
        '
        Me.btnBack2.Location = New System.Drawing.Point(22, 248)
        Me.btnBack2.Size = New System.Drawing.Size(196, 20)
        Me.btnBack2.Text = "<<-- Back"
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.Label10.Location = New System.Drawing.Point(8, 96)
        Me.Label10.Size = New System.Drawing.Size(224, 144)
        Me.Label10.Text = "In the main menu select the ""Manager"" button. Select the Edit tab button . Choose the Shopping List you want to edit on  in the Combo Box. Now you can add and modify or edit the articles into the shopping list. You can select the articles you want to add to the list out of the articles list below the Shopping List. Use the arrows to increase or decrease the quantity of items you want topurchase."
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Label11.ForeColor = System.Drawing.Color.Red
        Me.Label11.Location = New System.Drawing.Point(8, 60)
        Me.Label11.Size = New System.Drawing.Size(224, 40)
        Me.Label11.Text = "To add or delete articles to or from  the Shopping List"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold)
        Me.Label12.ForeColor = System.Drawing.Color.Red
        Me.Label12.Location = New System.Drawing.Point(8, 32)
        Me.Label12.Size = New System.Drawing.Size(224, 24)
        Me.Label12.Text = "Edit the Shopping List"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'pnlAddDelete
        '
        Me.pnlAddDelete.Controls.Add(Me.btnBack)
        Me.pnlAddDelete.Controls.Add(Me.Label28)
        Me.pnlAddDelete.Controls.Add(Me.Label26)
        Me.pnlAddDelete.Controls.Add(Me.Label25)
        Me.pnlAddDelete.Location = New System.Drawing.Point(492, 4)
        Me.pnlAddDelete.Size = New System.Drawing.Size(240, 305)
        '
        'btnBack
        '
        Me.btnBack.Location = New System.Drawing.Point(22, 248)
        Me.btnBack.Size = New System.Drawing.Size(196, 20)
        Me.btnBack.Text = "<<-- Back"
        '
        'Label28
        '
        Me.Label28.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.Label28.Location = New System.Drawing.Point(12, 76)
        Me.Label28.Size = New System.Drawing.Size(224, 132)
        Me.Label28.Text = "In the main menu select the ""Manager"" button. Select the articles, types, shoppers or Stores tab below. Now you can fill in the textboxes. Press the add button to add or modify to the list below. For deleting select the item in the list and press the delete button. You can also add and delete items while you're creating the shopping list without losing data"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label26
        '
        Me.Label26.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Label26.ForeColor = System.Drawing.Color.Red
        Me.Label26.Location = New System.Drawing.Point(12, 36)
        Me.Label26.Size = New System.Drawing.Size(224, 40)
        Me.Label26.Text = "To Articles, Types, Units, Stores or Shoppers"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label25
        '
        Me.Label25.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold)
        Me.Label25.ForeColor = System.Drawing.Color.Red
        Me.Label25.Location = New System.Drawing.Point(12, 8)
        Me.Label25.Size = New System.Drawing.Size(224, 24)
        Me.Label25.Text = "Add / Delete Items"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'pnlCreateList
        '
        Me.pnlCreateList.Controls.Add(Me.Label22)
        Me.pnlCreateList.Controls.Add(Me.Label24)
        Me.pnlCreateList.Controls.Add(Me.btnBack1)
        Me.pnlCreateList.Location = New System.Drawing.Point(736, 4)
        Me.pnlCreateList.Size = New System.Drawing.Size(240, 305)
        '
        'Label22
        '
        Me.Label22.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.Label22.Location = New System.Drawing.Point(8, 100)
        Me.Label22.Size = New System.Drawing.Size(224, 132)
        Me.Label22.Text = "- in the main menu select the Manager button. Select the ""Create"" tab selection. Fill in the form and click the add button to create or modify a Shopping List."
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label24
        '
        Me.Label24.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold)
        Me.Label24.ForeColor = System.Drawing.Color.Red
        Me.Label24.Location = New System.Drawing.Point(8, 32)
        Me.Label24.Size = New System.Drawing.Size(224, 24)
        Me.Label24.Text = "Create Shopping List"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'btnBack1
        '
        Me.btnBack1.Location = New System.Drawing.Point(22, 248)
        Me.btnBack1.Size = New System.Drawing.Size(196, 20)
        Me.btnBack1.Text = "<<-- Back"
        '
        'pnlShopping
        '
        Me.pnlShopping.Controls.Add(Me.btnBack4)
        Me.pnlShopping.Controls.Add(Me.Label8)
        Me.pnlShopping.Controls.Add(Me.Label13)
        Me.pnlShopping.Controls.Add(Me.Label14)
        Me.pnlShopping.Location = New System.Drawing.Point(492, 324)
        Me.pnlShopping.Size = New System.Drawing.Size(240, 305)
        '
        'btnBack4
        '
        Me.btnBack4.Location = New System.Drawing.Point(22, 250)
        Me.btnBack4.Size = New System.Drawing.Size(196, 20)
        Me.btnBack4.Text = "<<-- Back"
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.Label8.Location = New System.Drawing.Point(8, 102)
        Me.Label8.Size = New System.Drawing.Size(224, 132)
        Me.Label8.Text = "In the main menu select the ""Go Shopping"" button. Select the Shopping List you want to use in the Combo Box of Shopping Lists. Now the list you have created earlier appears. The only things to do is to check the purchases articles. Watch the result boxes at the bottom."
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Label13.ForeColor = System.Drawing.Color.Red
        Me.Label13.Location = New System.Drawing.Point(8, 62)
        Me.Label13.Size = New System.Drawing.Size(224, 40)
        Me.Label13.Text = "This is the list you use to go shopping."
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold)
        Me.Label14.ForeColor = System.Drawing.Color.Red
        Me.Label14.Location = New System.Drawing.Point(8, 34)
        Me.Label14.Size = New System.Drawing.Size(224, 24)
        Me.Label14.Text = "Go Shopping"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.PictureBox4)
        Me.Panel1.Controls.Add(Me.Label17)
        Me.Panel1.Controls.Add(Me.PictureBox5)
        Me.Panel1.Location = New System.Drawing.Point(736, 324)
        Me.Panel1.Size = New System.Drawing.Size(240, 305)
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label17.ForeColor = System.Drawing.Color.Blue
        Me.Label17.Location = New System.Drawing.Point(24, 268)
        Me.Label17.Size = New System.Drawing.Size(208, 16)
        Me.Label17.Text = "http://www.vendor.example"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'PictureBox5
        '
        Me.PictureBox5.Image = CType(resources.GetObject("PictureBox5.Image"), System.Drawing.Image)
        Me.PictureBox5.Location = New System.Drawing.Point(56, 212)
        Me.PictureBox5.Size = New System.Drawing.Size(148, 50)
        '
        'frmSplash
        '
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.ClientSize = New System.Drawing.Size(1164, 648)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.pnlShopping)
        Me.Controls.Add(Me.pnlCreateList)
        Me.Controls.Add(Me.pnlAddDelete)
        Me.Controls.Add(Me.pnlEditList)
        Me.Controls.Add(Me.pnlSbHelp)
        Me.Controls.Add(Me.pnlAbout)
        Me.Controls.Add(Me.pnlSplash)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Text = "Shopping Buddy"

    End Sub
End Class
