' Each test works on a ShopBuddy.sdf of its own: a new folder becomes the working folder, and the
' program's first-start CreateTables fills it. The working folder is the process's, so the tests
' run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public MustInherit Class Fresh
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
End Class
