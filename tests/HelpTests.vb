''' <summary>
''' Checks that each help menu item opens a page carrying its expected title, by setting
''' MONO_HELP_VIEWER to a script in the test output folder and VIEWER_RECORD to a temporary file the
''' test then reads.
''' </summary>
Public Class HelpTests
    <Fact>
    Public Sub TheHelpMenuOpensEachPageInTheViewer()
        Dim folder = AppDomain.CurrentDomain.BaseDirectory
        Dim record = IO.Path.Combine(IO.Path.GetTempPath(), "ezBatesViewer.txt")
        Environment.SetEnvironmentVariable("MONO_HELP_VIEWER", IO.Path.Combine(folder, "data", "viewer.sh"))
        Environment.SetEnvironmentVariable("VIEWER_RECORD", record)
        Environment.CurrentDirectory = folder
        RunProgram(Sub(main)
                       For Each menu In {(Item:=main.EzBatesHelpToolStripMenuItem, Title:="<title>ezBates help</title>"),
                                         (Item:=main.AboutEzBAtesToolStripMenuItem, Title:="<title>About ezBates</title>")}
                           ' Deleting the record first keeps the wait from ending on the previous
                           ' item's record.
                           IO.File.Delete(record)
                           menu.Item.PerformClick()
                           For wait = 1 To 100
                               If IO.File.Exists(record) Then Exit For
                               Threading.Thread.Sleep(100)
                           Next
                           ' The record holds a path, and the page at that path must contain the
                           ' title.
                           Assert.Contains(menu.Title, IO.File.ReadAllText(IO.File.ReadAllText(record).Trim()))
                       Next
                   End Sub)
    End Sub
End Class
