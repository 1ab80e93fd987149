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
    ''' Starts the program through its entry point, as mono does, and calls whenRunning from its
    ''' message loop. True when the program then ends by itself; otherwise its main window is
    ''' closed a moment later and the answer is False.
    ''' </summary>
    Friend Function EndsAfter(ByVal whenRunning As Action) As Boolean
        Dim ticks As Integer
        OnUiThread(Sub()
                       Using timer As New Timer With {.Interval = 200}
                           AddHandler timer.Tick, Sub()
                                                      ticks += 1
                                                      If ticks = 1 Then whenRunning() Else Application.OpenForms(0).Close()
                                                  End Sub
                           timer.Start()
                           GetType(FormMain).Assembly.EntryPoint.Invoke(Nothing, New Object() {New String() {}})
                       End Using
                   End Sub)
        Return ticks = 1
    End Function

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
    ''' that finds no answer left is closed as cancelled, so that a wrong turn fails instead of
    ''' hanging.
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

    ''' <summary>
    ''' Renders the pages of the document's next print job instead of sending them to the printer.
    ''' </summary>
    Friend Sub Preview(ByVal document As PrintDocument)
        document.PrintController = New PreviewPrintController()
    End Sub

    ''' <summary>
    ''' Presses OK in the print dialog and has the job rendered: Mono's print dialog sets its own
    ''' print controller on OK.
    ''' </summary>
    Friend Function AcceptToPreview(ByVal document As PrintDocument) As Action(Of Form)
        Return Sub(dialog)
                   Accept(dialog)
                   Preview(document)
               End Sub
    End Function

    Friend Function Pages(ByVal document As PrintDocument) As Bitmap()
        Return Array.ConvertAll(CType(document.PrintController, PreviewPrintController).GetPreviewPageInfo(), Function(page) CType(page.Image, Bitmap))
    End Function

    ''' <summary>
    ''' The ink inside area of a page: its bounds, a pixel being a hundredth of an inch, and its
    ''' picture, rows of # and . that compare with Assert.Equal.
    ''' </summary>
    Friend Function InkIn(ByVal page As Bitmap, ByVal area As Rectangle) As (Bounds As Rectangle, Picture As String)
        area.Intersect(New Rectangle(Point.Empty, page.Size))
        Dim isInk = Function(x As Integer, y As Integer)
                        Dim pixel = page.GetPixel(x, y)
                        Return pixel.A > 127 AndAlso pixel.R < 128
                    End Function
        Dim left = area.Right, top = area.Bottom, right = area.Left - 1, bottom = area.Top - 1
        For y = area.Top To area.Bottom - 1
            For x = area.Left To area.Right - 1
                If isInk(x, y) Then
                    left = Math.Min(left, x) : right = Math.Max(right, x)
                    top = Math.Min(top, y) : bottom = Math.Max(bottom, y)
                End If
            Next
        Next
        Dim picture As New Text.StringBuilder
        For y = top To bottom
            For x = left To right
                picture.Append(If(isInk(x, y), "#"c, "."c))
            Next
            picture.AppendLine()
        Next
        Return (Rectangle.FromLTRB(left, top, right + 1, bottom + 1), picture.ToString())
    End Function

    Friend Function InkOf(ByVal page As Bitmap) As (Bounds As Rectangle, Picture As String)
        Return InkIn(page, New Rectangle(Point.Empty, page.Size))
    End Function

    ''' <summary>
    ''' FormMain's Drawfont until another font is picked.
    ''' </summary>
    Friend ReadOnly DefaultFont As New Font("Arial", 12, FontStyle.Bold)

    ''' <summary>
    ''' The pictures of texts drawn in font on pages of the same printer, to compare with the
    ''' program's pages.
    ''' </summary>
    Friend Function Printed(ByVal font As Font, ByVal ParamArray texts() As String) As String()
        Return Array.ConvertAll(texts, Function(text)
                                           Using document As New PrintDocument
                                               AddHandler document.PrintPage, Sub(sender, e) e.Graphics.DrawString(text, font, Brushes.Black, 100, 100)
                                               Preview(document)
                                               document.Print()
                                               Return InkOf(Pages(document)(0)).Picture
                                           End Using
                                       End Function)
    End Function

    Friend Sub AssertBoxes(ByVal main As FormMain, ByVal beginning As String, ByVal ending As String)
        Assert.Equal(beginning, main.MaskedTextBoxBeginningPageNumber.Text)
        Assert.Equal(ending, main.MaskedTextBoxEndingPageNumber.Text)
    End Sub
End Module
