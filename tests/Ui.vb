<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Drives the program as a user does. Each test runs on a thread of its own, and My.Forms keeps
''' its default instances per thread, so every test starts with a fresh FormMain, Form2 and Form3.
''' Modal dialogs are answered from a timer that ticks inside their own message loops.
''' </summary>
Friend Module Ui
    Friend Sub OnUiThread(ByVal body As Action)
        Dim failure As ExceptionDispatchInfo = Nothing
        Dim worker As New Threading.Thread(Sub()
                                     Try
                                         body()
                                     Catch ex As Exception
                                         failure = ExceptionDispatchInfo.Capture(ex)
                                     End Try
                                 End Sub)
        worker.SetApartmentState(Threading.ApartmentState.STA)
        worker.Start()
        worker.Join()
        If failure IsNot Nothing Then failure.Throw()
    End Sub

    ''' <summary>
    ''' Shows the main window, the default instance, and hands it to the test.
    ''' </summary>
    Friend Sub RunProgram(ByVal body As Action(Of FormMain))
        OnUiThread(Sub()
                       Dim main As FormMain = Program.Forms.FormMain
                       main.Show()
                       Try
                           body(main)
                       Finally
                           main.Dispose()
                       End Try
                   End Sub)
    End Sub

    ''' <summary>
    ''' Runs the action and hands each dialog that comes on top to the next answer. Returns what
    ''' each answered dialog said: a message box its message, any other dialog its title. A dialog
    ''' that finds no answer left is closed as cancelled, so that a wrong turn fails instead of hanging.
    ''' </summary>
    Friend Function Answering(ByVal act As Action, ByVal ParamArray answers() As Action(Of Form)) As List(Of String)
        Dim pending As New Queue(Of Action(Of Form))(answers)
        Dim said As New List(Of String)
        Dim lastTop As Form = Nothing
        Using timer As New Timer With {.Interval = 50}
            AddHandler timer.Tick, Sub()
                                       Dim top As Form = Application.OpenForms(Application.OpenForms.Count - 1)
                                       If top Is lastTop OrElse Not top.Modal Then Return
                                       lastTop = top
                                       Dim message = top.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                                       said.Add(If(message Is Nothing, top.Text, message.GetValue(top)))
                                       ' Mono's timer doesn't tick again until its handler returns, so the answer runs
                                       ' later from the dialog's loop, where a message box it opens is answered too.
                                       Dim answer As Action(Of Form) = If(pending.Count > 0, pending.Dequeue(), Sub(d) d.DialogResult = DialogResult.Cancel)
                                       top.BeginInvoke(answer, top)
                                   End Sub
            timer.Start()
            act()
        End Using
        Assert.Empty(pending)
        Return said
    End Function

    Friend Sub Accept(ByVal dialog As Form)
        dialog.AcceptButton.PerformClick()
    End Sub

    Friend Sub Cancel(ByVal dialog As Form)
        dialog.CancelButton.PerformClick()
    End Sub

    ''' <summary>
    ''' Types the starting label into Form2 or Form3 and presses OK.
    ''' </summary>
    Friend Function StartingLabel(ByVal number As String) As Action(Of Form)
        Return Sub(dialog)
                   dialog.Controls("MaskedTextBox1").Text = number
                   Accept(dialog)
               End Sub
    End Function
End Module
