Public Class HelpTests
    <Fact>
    Public Sub TheHelpMenuOpensEachPageInTheViewer()
        Dim folder = AppDomain.CurrentDomain.BaseDirectory
        Dim record = IO.Path.Combine(IO.Path.GetTempPath(), "ezBatesViewer.txt")
        Environment.SetEnvironmentVariable("MONO_HELP_VIEWER", IO.Path.Combine(folder, "data", "viewer.sh"))
        Environment.SetEnvironmentVariable("VIEWER_RECORD", record)
        Environment.CurrentDirectory = folder
        For Each menu In {(Item:=CType(Function(main As FormMain) main.EzBatesHelpToolStripMenuItem, Func(Of FormMain, ToolStripMenuItem)), Title:="<title>ezBates help</title>"),
                          (Item:=Function(main As FormMain) main.AboutEzBAtesToolStripMenuItem, Title:="<title>About ezBates</title>")}
            IO.File.Delete(record)
            RunProgram(Sub(main) menu.Item(main).PerformClick())
            For wait = 1 To 100
                If IO.File.Exists(record) Then Exit For
                Threading.Thread.Sleep(100)
            Next
            Assert.Contains(menu.Title, IO.File.ReadAllText(IO.File.ReadAllText(record).Trim()))
        Next
    End Sub
End Class
