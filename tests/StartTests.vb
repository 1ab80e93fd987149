''' <summary>
''' Starts the program through its entry point and checks the main window, the two label dialogs and
''' both ways to exit.
''' </summary>
Public Class StartTests
    <Fact>
    Public Sub TheProgramStartsWithTheMainWindow()
        Dim isDefaultInstance As Boolean
        Dim title As String = Nothing
        Assert.True(EndsAfter(Sub()
                                  ' The first open form must be FormMain's default instance, and
                                  ' closing it must end the program for EndsAfter to return True.
                                  isDefaultInstance = Application.OpenForms(0) Is Program.Forms.FormMain
                                  title = Application.OpenForms(0).Text
                                  Application.OpenForms(0).Close()
                              End Sub))
        Assert.True(isDefaultInstance)
        Assert.Equal("ezBates Special Edition 1.0 Demo", title)
    End Sub

    <Fact>
    Public Sub TheLabelDialogsAcceptOnlyALabelOnTheirSheet()
        RunProgram(Sub(main)
                       Dim result As DialogResult
                       ' A blank label is refused with a message; Accept closes that message and
                       ' the dialog, still open, then takes 7.
                       Dim said = Answering(Sub() result = Program.Forms.Form2.ShowDialog(), StartingLabel(""), AddressOf Accept, StartingLabel("7"))
                       Assert.Equal({"Labels -- 1/2  x 1-3/4", "ERROR - Invalid Data - Starting Label Number", "Labels -- 1/2  x 1-3/4"}, said)
                       Assert.Equal(DialogResult.OK, result)
                       Assert.Equal("7", main.MaskedTextBoxInchesFromTop.Text.Substring(0, 2).Trim())

                       ' 31 is past Form3's sheet of 30; after the message, Cancel closes the
                       ' dialog without writing.
                       said = Answering(Sub() result = Program.Forms.Form3.ShowDialog(), StartingLabel("31"), AddressOf Accept, AddressOf Cancel)
                       Assert.Equal({"Labels -- 1 x 2-5/8", "ERROR - Invalid Data - Starting Label Number", "Labels -- 1 x 2-5/8"}, said)
                       Assert.Equal(DialogResult.Cancel, result)
                       Assert.Equal("7", main.MaskedTextBoxInchesFromTop.Text.Substring(0, 2).Trim())
                   End Sub)
    End Sub

    <Fact>
    Public Sub ExitEndsTheProgram()
        ' Each call starts a new run through the entry point, so the button and the menu item are
        ' each checked on a fresh program.
        Assert.True(EndsAfter(Sub() Program.Forms.FormMain.ButtonExit.PerformClick()))
        Assert.True(EndsAfter(Sub() Program.Forms.FormMain.ExitToolStripMenuItem.PerformClick()))
    End Sub
End Class
