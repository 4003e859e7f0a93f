' Each test works on a ShopBuddy.sdf of its own: a new folder becomes the working folder, and the
' program's first-start CreateTables fills it. The working folder is the process's, so the tests
' run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public MustInherit Class Fresh
    Implements IDisposable

    Protected m_objUnits, m_objTypes, m_objShops, m_objShoppers As clsWidgets
    Protected m_objArticles As clsArticles
    Protected m_objShopJobs As clsShopJobs
    Protected m_objJobLines As clsShopJobLines
    Protected m_frmData As frmData

    Protected Sub New()
        Dim strFolder As String = IO.Path.Combine(IO.Path.GetTempPath(), "sbtest-" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(strFolder)
        Environment.CurrentDirectory = strFolder
        Call New clsConfiguration().CreateTables()
    End Sub

    Protected Shared Function Widgets(ByVal strTable As String) As clsWidgets
        Widgets = New clsWidgets(strTable)
        Widgets.Load()
    End Function

    ''' <summary>
    ''' Loads the collections as frmMain does and opens the data form on a panel, as Manager does.
    ''' </summary>
    Protected Function OpenData(ByVal strPanel As String, Optional ByVal flgManager As Boolean = True) As frmData
        m_objUnits = Widgets("tblUnits")
        m_objTypes = Widgets("tblTypes")
        m_objShops = Widgets("tblShops")
        m_objShoppers = Widgets("tblShoppers")
        m_objArticles = New clsArticles
        m_objArticles.Load()
        m_objShopJobs = New clsShopJobs
        m_objShopJobs.Load("Job")
        m_objJobLines = New clsShopJobLines
        m_objJobLines.Load("Article")
        m_frmData = New frmData
        m_frmData.Component(m_objUnits, m_objTypes, m_objShops, m_objShoppers, m_objArticles, m_objShopJobs, m_objJobLines)
        m_frmData.StartManager(flgManager)
        m_frmData.ShowPanel(strPanel)
        m_frmData.Show()
        Return m_frmData
    End Function

    Protected Shared Function Texts(ByVal colItems As IEnumerable) As String()
        Return colItems.Cast(Of Object).Select(Function(o) If(TypeOf o Is ListViewItem, CType(o, ListViewItem).Text, _
            If(TypeOf o Is ListViewItem.ListViewSubItem, CType(o, ListViewItem.ListViewSubItem).Text, CStr(o)))).ToArray()
    End Function

    Protected Shared Sub AddArticle(ByVal frm As frmData, ByVal strArticle As String, ByVal strPrice As String, _
                           ByVal strShop As String, ByVal strType As String, ByVal strUnit As String)
        frm.ShowPanel("Article")
        frm.txtArticle.Text = strArticle
        frm.txtPrice.Text = strPrice
        frm.cbxShop.Text = strShop
        frm.cbxType.Text = strType
        frm.cbxUnit.Text = strUnit
        frm.btnAdd.PerformClick()
    End Sub

    ''' <summary>
    ''' Saves articles ("name:price:shopID"), lists ("name:shopperID:date") and lines
    ''' ("list:article:qty:price:done") straight to the database, for a form opened after it.
    ''' </summary>
    Protected Shared Sub Seed(ByVal astrArticles As String(), ByVal astrJobs As String(), Optional ByVal astrLines As String() = Nothing)
        Dim objArticles As New clsArticles
        For Each strArticle As String In astrArticles
            Dim astr As String() = strArticle.Split(":"c)
            Dim objArticle As New clsArticle
            objArticle.Article = astr(0)
            objArticle.Price = Double.Parse(astr(1), Globalization.CultureInfo.InvariantCulture)
            objArticle.ShopID = CLng(astr(2))
            objArticles.AddArticle(objArticle)
        Next
        objArticles.Save()
        Dim objJobs As New clsShopJobs
        For Each strJob As String In astrJobs
            Dim astr As String() = strJob.Split(":"c)
            Dim objJob As New clsShopJob
            objJob.ShopJob = astr(0)
            objJob.ShopperID = CLng(astr(1))
            objJob.TimeStamp = Date.Parse(astr(2), Globalization.CultureInfo.InvariantCulture)
            objJobs.AddShopJob(objJob)
        Next
        objJobs.Save()
        Dim objLines As New clsShopJobLines
        For Each strLine As String In If(astrLines, {})
            Dim astr As String() = strLine.Split(":"c)
            Dim objLine As New clsShopJobLine
            objLine.Job = astr(0)
            objLine.Article = astr(1)
            objLine.Quantity = CDbl(astr(2))
            objLine.Price = Double.Parse(astr(3), Globalization.CultureInfo.InvariantCulture)
            objLine.IsDone = astr(4) = "1"
            objLines.AddJobLine(objLine)
        Next
        objLines.Save()
    End Sub

    ''' <summary>
    ''' Raises a control's event through its protected On method, as a click or a column click does.
    ''' </summary>
    Protected Shared Sub Raise(ByVal ctl As Control, ByVal strOn As String, ByVal e As EventArgs)
        ctl.GetType().GetMethod(strOn, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance, _
                                Nothing, {e.GetType()}, Nothing).Invoke(ctl, {e})
    End Sub

    ''' <summary>
    ''' Runs act, closing each message box that it shows, and returns how many there were.
    ''' </summary>
    Protected Shared Function Messages(ByVal act As Action) As Integer
        Dim nShown As Integer = 0
        Dim tmr As New Timer With {.Interval = 100}
        AddHandler tmr.Tick, Sub()
                                 For Each frm As Form In Application.OpenForms.Cast(Of Form).Where(Function(f) f.Modal).ToArray()
                                     nShown += 1
                                     frm.Close()
                                 Next
                             End Sub
        tmr.Start()
        act()
        tmr.Dispose()
        Return nShown
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        If m_frmData IsNot Nothing Then m_frmData.Dispose()
    End Sub
End Class
