''' <summary>
''' Main window: the constructor builds the configuration and creates the tables when the database
''' file is missing, then Load shows the splash dialog and loads every data collection. Button and
''' menu handlers hand those same collections to one reused data form, opening it in manager mode on
''' the "Create" panel or in shopping mode on the "Shopping" panel. Help and About reuse one splash
''' form, choosing its content before each modal display. The data handlers rely on Load having
''' assigned the collections first.
''' </summary>
Public Class frmMain

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Any exception from the configuration or the table creation is shown, and construction
        ' still completes.
        Try
            g_objConfiguration = New clsConfiguration

            ' Tables are created only when the database file is absent, so an existing file is
            ' opened as it is.
            If Not System.IO.File.Exists(DB_FILENAME) Then
                g_objConfiguration.CreateTables()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    Private m_flgIsLoaded As Boolean = False

    Private g_objConfiguration As clsConfiguration
    Private g_objUnits As clsWidgets
    Private g_objTypes As clsWidgets
    Private g_objShops As clsWidgets
    Private g_objShoppers As clsWidgets
    Private g_objArticles As clsArticles
    Private g_objShopJobs As clsShopJobs
    Private g_objJobLines As clsShopJobLines

    Private m_frmSplash As frmSplash = New frmSplash
    Private m_frmData As frmData = New frmData

    Private Sub mnuMainFileExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuMainFileExit.Click
        Me.Dispose()
    End Sub

    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        m_frmSplash.ShowSplash()
        ' ShowDialog is modal, so loading below starts only after the user closes the splash.
        m_frmSplash.ShowDialog()

        Cursor.Current = Cursors.WaitCursor

        ' The four lookup tables share one collection class and differ only by the table name
        ' passed in.
        g_objUnits = New clsWidgets("tblUnits")
        g_objTypes = New clsWidgets("tblTypes")
        g_objShops = New clsWidgets("tblShops")
        g_objShoppers = New clsWidgets("tblShoppers")
        g_objArticles = New clsArticles
        g_objShopJobs = New clsShopJobs
        g_objJobLines = New clsShopJobLines

        g_objUnits.Load()
        g_objTypes.Load()
        g_objShops.Load()
        g_objShoppers.Load()
        g_objArticles.Load()

        g_objShopJobs.Load("Job")
        g_objJobLines.Load("Article")

        Cursor.Current = Cursors.Default

        m_flgIsLoaded = True
    End Sub

    Private Sub mnuMainHelpAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuMainHelpAbout.Click
        m_frmSplash.ShowAbout()
        m_frmSplash.ShowDialog()
    End Sub

    Private Sub mnuMainDataManager_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuMainDataManager.Click
        ' Routing the menu item through the button handler keeps both paths identical.
        btnManager_Click(sender, e)
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Dispose()
    End Sub

    Private Sub btnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp.Click
        m_frmSplash.ShowHelp()
        m_frmSplash.ShowDialog()
    End Sub

    Private Sub btnAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAbout.Click
        m_frmSplash.ShowAbout()
        m_frmSplash.ShowDialog()
    End Sub

    Private Sub btnManager_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnManager.Click
        ' Component runs on every open, so the single reused data form always receives the
        ' collections loaded at startup.
        m_frmData.Component(g_objUnits, g_objTypes, g_objShops, g_objShoppers, g_objArticles, g_objShopJobs, g_objJobLines)
        m_frmData.StartManager(True)
        m_frmData.ShowPanel("Create")
        m_frmData.ShowDialog()
    End Sub

    ''' <summary>
    ''' Handles both the button and the menu item.
    ''' </summary>
    Private Sub btnShopping_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShopping.Click, mnuDataDoshop.Click
        m_frmData.Component(g_objUnits, g_objTypes, g_objShops, g_objShoppers, g_objArticles, g_objShopJobs, g_objJobLines)
        ' Shopping mode passes False, unlike the manager, and refreshes the shopping lists before
        ' the modal display.
        m_frmData.StartManager(False)
        m_frmData.ShowPanel("Shopping")
        m_frmData.UpdateShoppingLists()
        m_frmData.ShowDialog()
    End Sub

    Private Sub mnuMainHelpHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuMainHelpHelp.Click
        m_frmSplash.ShowHelp()
        m_frmSplash.ShowDialog()
    End Sub
End Class
