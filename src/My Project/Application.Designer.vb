Namespace My
    Partial Friend Class MyApplication
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.ezBates_SE_Demo.FormMain
        End Sub
    End Class
End Namespace
