Partial Class frmMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents mnuMainFile As System.Windows.Forms.MenuItem
    Friend WithEvents mnuMainFileExit As System.Windows.Forms.MenuItem
    Friend WithEvents mnuMain As System.Windows.Forms.MainMenu
    Friend WithEvents mnuMainHelp As System.Windows.Forms.MenuItem
    Friend WithEvents mnuMainHelpAbout As System.Windows.Forms.MenuItem
    Friend WithEvents mnuMainData As System.Windows.Forms.MenuItem
    Friend WithEvents mnuMainDataManager As System.Windows.Forms.MenuItem
    Friend WithEvents mnuDataDoshop As System.Windows.Forms.MenuItem
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents btnHelp As System.Windows.Forms.Button
    Friend WithEvents btnAbout As System.Windows.Forms.Button
    Friend WithEvents btnShopping As System.Windows.Forms.Button
    Friend WithEvents btnManager As System.Windows.Forms.Button
    Friend WithEvents mnuMainHelpHelp As System.Windows.Forms.MenuItem

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer. 
    'Do not modify it using the code editor.
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmMain))
        Me.mnuMain = New System.Windows.Forms.MainMenu
        Me.mnuMainFile = New System.Windows.Forms.MenuItem
        Me.mnuMainFileExit = New System.Windows.Forms.MenuItem
        Me.mnuMainData = New System.Windows.Forms.MenuItem
        Me.mnuMainDataManager = New System.Windows.Forms.MenuItem
        Me.mnuDataDoshop = New System.Windows.Forms.MenuItem
        Me.mnuMainHelp = New System.Windows.Forms.MenuItem
        Me.mnuMainHelpAbout = New System.Windows.Forms.MenuItem
        Me.mnuMainHelpHelp = New System.Windows.Forms.MenuItem
        Me.btnShopping = New System.Windows.Forms.Button
        Me.btnManager = New System.Windows.Forms.Button
        Me.btnAbout = New System.Windows.Forms.Button
        Me.btnHelp = New System.Windows.Forms.Button
        Me.btnExit = New System.Windows.Forms.Button
        '
        'mnuMain
        '
        Me.mnuMain.MenuItems.Add(Me.mnuMainFile)
        Me.mnuMain.MenuItems.Add(Me.mnuMainData)
        Me.mnuMain.MenuItems.Add(Me.mnuMainHelp)
        '
        'mnuMainFile
        '
        Me.mnuMainFile.MenuItems.Add(Me.mnuMainFileExit)
        Me.mnuMainFile.Text = "&File"
        '
        'mnuMainFileExit
        '
        Me.mnuMainFileExit.Text = "&Exit"
        '
        'mnuMainData
        '
        Me.mnuMainData.MenuItems.Add(Me.mnuMainDataManager)
        Me.mnuMainData.MenuItems.Add(Me.mnuDataDoshop)
        Me.mnuMainData.Text = "&Data"
        '
        'mnuMainDataManager
        '
        Me.mnuMainDataManager.Text = "&Manager"
        '
        'mnuDataDoshop
        '
        Me.mnuDataDoshop.Text = "DoShopping"
        '
        'mnuMainHelp
        '
        Me.mnuMainHelp.MenuItems.Add(Me.mnuMainHelpAbout)
        Me.mnuMainHelp.MenuItems.Add(Me.mnuMainHelpHelp)
        Me.mnuMainHelp.Text = "&Help"
        '
        'mnuMainHelpAbout
        '
        Me.mnuMainHelpAbout.Text = "&About"
        '
        'mnuMainHelpHelp
        '
        Me.mnuMainHelpHelp.Text = "&Help"
        '
        'btnShopping
        '
        Me.btnShopping.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.btnShopping.Location = New System.Drawing.Point(8, 8)
        Me.btnShopping.Size = New System.Drawing.Size(224, 40)
        Me.btnShopping.Text = "Go Shopping"
        '
        'btnManager
        '
        Me.btnManager.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.btnManager.Location = New System.Drawing.Point(8, 56)
        Me.btnManager.Size = New System.Drawing.Size(224, 40)
        Me.btnManager.Text = "Manager"
        '
        'btnAbout
        '
        Me.btnAbout.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.btnAbout.Location = New System.Drawing.Point(8, 104)
        Me.btnAbout.Size = New System.Drawing.Size(224, 40)
        Me.btnAbout.Text = "About this program"
        '
        'btnHelp
        '
        Me.btnHelp.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.btnHelp.Location = New System.Drawing.Point(8, 152)
        Me.btnHelp.Size = New System.Drawing.Size(224, 40)
        Me.btnHelp.Text = "Help"
        '
        'btnExit
        '
        Me.btnExit.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.btnExit.Location = New System.Drawing.Point(8, 200)
        Me.btnExit.Size = New System.Drawing.Size(224, 40)
        Me.btnExit.Text = "Exit application"
        '
        'frmMain
        '
        Me.BackColor = System.Drawing.Color.Silver
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.btnHelp)
        Me.Controls.Add(Me.btnAbout)
        Me.Controls.Add(Me.btnManager)
        Me.Controls.Add(Me.btnShopping)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Menu = Me.mnuMain
        Me.Text = "Shopping Buddy"

    End Sub
End Class
