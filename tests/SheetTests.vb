''' <summary>
''' Prints on a plain sheet, one number or letter per page, and checks both the rendered ink and how
''' the beginning and ending boxes step afterwards. PrintNext presses Print Next and answers only
''' the print dialog, so any other dialog fails the test; PrintAll does the same for Print All over
''' a given range and returns one picture per page. Positions are read from the preview pages in
''' hundredths of an inch, one pixel each. The remaining tests cover the inches box: its limits,
''' what the font and paper size set it to, and the messages for blank or unusable input.
''' </summary>
Public Class SheetTests
    Private Shared Function PrintNext(ByVal main As FormMain) As (Bounds As Rectangle, Picture As String)
        ' Single fails unless the job rendered exactly one page.
        Assert.Equal({"Print"}, Answering(AddressOf main.ButtonPrintNext.PerformClick, AcceptToPreview(main.PrintDocument1)))
        Return InkOf(Pages(main.PrintDocument1).Single())
    End Function

    ''' <summary>
    ''' The caller names the document to render; in the tests below a single value, an upward range,
    ''' a downward range and a stepped letter range each print through a different one.
    ''' </summary>
    Private Shared Function PrintAll(ByVal main As FormMain, ByVal beginning As String, ByVal ending As String, ByVal document As PrintDocument) As String()
        main.MaskedTextBoxBeginningPageNumber.Text = beginning
        main.MaskedTextBoxEndingPageNumber.Text = ending
        Assert.Equal({"Print"}, Answering(AddressOf main.ButtonPrintAll.PerformClick, AcceptToPreview(document)))
        Return Array.ConvertAll(Pages(document), Function(page) InkOf(page).Picture)
    End Function

    <Fact>
    Public Sub PrintNextPrintsTheNumberAndStepsTheBoxes()
        RunProgram(Sub(main)
                       main.MaskedTextBoxBeginningPageNumber.Text = "5"
                       main.MaskedTextBoxEndingPageNumber.Text = "7"
                       main.CheckBoxLeadingZeros.Checked = True
                       Dim ink = PrintNext(main)
                       ' Leading zeros pad the number to six digits.
                       Assert.Equal(Printed(DefaultFont, "Demo 000005"), {ink.Picture})
                       ' With the default settings the ink ends 7.35 to 7.60 inches across and
                       ' starts 10.40 to 10.46 inches down.
                       Assert.InRange(ink.Bounds.Right, 735, 760)
                       Assert.InRange(ink.Bounds.Top, 1040, 1046)
                       ' The ending 7 is not yet passed, so only the beginning steps.
                       AssertBoxes(main, "6", "7")

                       main.MaskedTextBoxBeginningPageNumber.Text = "5"
                       main.CheckBoxLeadingZeros.Checked = False
                       Assert.Equal(Printed(DefaultFont, "Demo 5"), {PrintNext(main).Picture})
                   End Sub)
    End Sub

    <Fact>
    Public Sub PrintNextPrintsTheLetterAndPutsTheEndingInItsCase()
        RunProgram(Sub(main)
                       main.MaskedTextBoxBeginningPageNumber.Text = "c"
                       main.MaskedTextBoxEndingPageNumber.Text = "F"
                       Assert.Equal(Printed(DefaultFont, "Demo c"), {PrintNext(main).Picture})
                       ' The ending F takes the beginning's lower case and becomes f.
                       AssertBoxes(main, "d", "f")
                   End Sub)
    End Sub

    <Fact>
    Public Sub PrintAllPrintsAPageForEachNumberUpOrDown()
        RunProgram(Sub(main)
                       ' After each run both boxes stand one step past the ending in the direction
                       ' counted: 5 to 5 gives 6, 5 to 7 gives 8 and 7 to 5 gives 4.
                       Assert.Equal(Printed(DefaultFont, "Demo 5"), PrintAll(main, "5", "5", main.PrintDocument1))
                       AssertBoxes(main, "6", "6")
                       Assert.Equal(Printed(DefaultFont, "Demo 5", "Demo 6", "Demo 7"), PrintAll(main, "5", "7", main.PrintDocument2))
                       AssertBoxes(main, "8", "8")
                       Assert.Equal(Printed(DefaultFont, "Demo 7", "Demo 6", "Demo 5"), PrintAll(main, "7", "5", main.PrintDocument5))
                       AssertBoxes(main, "4", "4")
                   End Sub)
    End Sub

    <Fact>
    Public Sub PrintAllPrintsAPageForEachLetterInSteps()
        RunProgram(Sub(main)
                       main.MaskedTextBoxPageNumberIncrement.Text = "2"
                       ' With an increment of 2, X and then Z print, and the boxes stay at Z
                       ' rather than stepping past it.
                       Assert.Equal(Printed(DefaultFont, "Demo X", "Demo Z"), PrintAll(main, "X", "Z", main.PrintDocument7))
                       AssertBoxes(main, "Z", "Z")
                   End Sub)
    End Sub

    <Fact>
    Public Sub TheTextStandsWhereThePositionAndInchesPutIt()
        RunProgram(Sub(main)
                       main.RadioButtonLeftMargin.Checked = True
                       ' The inches 0200 put the left-margin ink 1.00 to 1.04 inches across and
                       ' 1.80 to 1.86 inches down.
                       main.MaskedTextBoxInchesFromTop.Text = "0200"
                       Dim bounds = PrintNext(main).Bounds
                       Assert.InRange(bounds.Left, 100, 104)
                       Assert.InRange(bounds.Top, 180, 186)

                       main.RadioButtonCenter.Checked = True
                       bounds = PrintNext(main).Bounds
                       ' Centred, the middle of the ink falls 4.15 to 4.30 inches across.
                       Assert.InRange((bounds.Left + bounds.Right) / 2, 415, 430)

                       ' Above 0.2 inches the line snaps to the top; below the sheet's last line, to that line.
                       main.MaskedTextBoxInchesFromTop.Text = "0010"
                       Assert.InRange(PrintNext(main).Bounds.Top, 0, 6)
                       main.MaskedTextBoxInchesFromTop.Text = "1200"
                       Assert.InRange(PrintNext(main).Bounds.Top, 1080, 1087)
                   End Sub)
    End Sub

    <Fact>
    Public Sub TheFontPickedIsPrintedAndSetsTheMaximumInches()
        RunProgram(Sub(main)
                       Dim said = Answering(AddressOf main.ButtonSelectFont.PerformClick,
                                            Sub(dialog)
                                                ' The size list is found by its showing 12, the
                                                ' default font's size, and is set to 20 before OK.
                                                Dim sizes = dialog.Controls.OfType(Of ListBox)().First(Function(list) list.Text = "12")
                                                sizes.SelectedIndex = sizes.FindStringExact("20")
                                                Accept(dialog)
                                            End Sub)
                       Assert.Equal({"Font"}, said)
                       Dim picked = main.FontDialog1.Font
                       Assert.Equal(20, picked.Size)
                       ' The maximum is the whole hundredths left after taking the font's height
                       ' from 1079; a height of 40.5 would give Int(1038.5) = 1038, shown as
                       ' 10.38.
                       Dim maximum = Format(Int(1079 - picked.GetHeight()) / 100, "00.00")
                       Assert.Equal(maximum, main.MaskedTextBoxInchesFromTop.Text)
                       Assert.Equal("Inches From Top (Min=0.2 Max=" & maximum & ")", main.LabelInchesFromTop.Text)
                       ' The page is compared with the text drawn alone in the picked font, not
                       ' the default one.
                       Assert.Equal(Printed(picked, "Demo 1"), {PrintNext(main).Picture})
                   End Sub)
    End Sub

    <Fact>
    Public Sub ThePaperSizeSetsTheMaximumInches()
        RunProgram(Sub(main)
                       main.RadioButtonPaperSize2.PerformClick()
                       ' The second paper size raises the maximum to 13.60, three inches more than
                       ' the first's 10.60, and the box is set to that maximum.
                       Assert.Equal("13.60", main.MaskedTextBoxInchesFromTop.Text)
                       Assert.Equal("Inches From Top (Min=0.2 Max=13.60)", main.LabelInchesFromTop.Text)
                       main.RadioButtonPaperSize1.PerformClick()
                       Assert.Equal("10.60", main.MaskedTextBoxInchesFromTop.Text)
                       Assert.Equal("Inches From Top (Min=0.2 Max=10.60)", main.LabelInchesFromTop.Text)
                   End Sub)
    End Sub

    <Fact>
    Public Sub InputErrorsAreShownAndNothingPrints()
        RunProgram(Sub(main)
                       main.MaskedTextBoxBeginningPageNumber.Text = ""
                       ' Each blank box is refused with its own message, and closing that message
                       ' is the only answer needed, so no print dialog follows.
                       Assert.Equal({"ERROR - Invalid Data - Beginning Page Number/Letter"}, Answering(AddressOf main.ButtonPrintNext.PerformClick, AddressOf Accept))
                       main.MaskedTextBoxBeginningPageNumber.Text = "5"
                       main.MaskedTextBoxPageNumberIncrement.Text = ""
                       Assert.Equal({"ERROR - Invalid Data - Page Number Increment"}, Answering(AddressOf main.ButtonPrintNext.PerformClick, AddressOf Accept))
                       main.MaskedTextBoxPageNumberIncrement.Text = "1"
                       main.MaskedTextBoxInchesFromTop.Text = ""
                       Assert.Equal({"ERROR - Invalid Data - Inches From Top"}, Answering(AddressOf main.ButtonPrintNext.PerformClick, AddressOf Accept))
                       main.MaskedTextBoxInchesFromTop.Text = "1060"
                       main.MaskedTextBoxEndingPageNumber.Text = ""
                       Assert.Equal({"ERROR - Invalid Data - Ending Page Number"}, Answering(AddressOf main.ButtonPrintAll.PerformClick, AddressOf Accept))
                       ' Print All refuses a range that an increment of 0 never ends, and a letter range with no
                       ' inches. Closing each dialog lets a print dialog in the message's place print nothing.
                       main.MaskedTextBoxEndingPageNumber.Text = "7"
                       main.MaskedTextBoxPageNumberIncrement.Text = "0"
                       Assert.Equal({"ERROR - Invalid Data - Page Number Increment"}, Answering(AddressOf main.ButtonPrintAll.PerformClick))
                       main.MaskedTextBoxBeginningPageNumber.Text = "a"
                       main.MaskedTextBoxEndingPageNumber.Text = "c"
                       ' The increment is still 0 here, so the letter range fails on the increment
                       ' as well.
                       Assert.Equal({"ERROR - Invalid Data - Page Number Increment"}, Answering(AddressOf main.ButtonPrintAll.PerformClick))
                       main.MaskedTextBoxPageNumberIncrement.Text = "1"
                       main.MaskedTextBoxInchesFromTop.Text = ""
                       Assert.Equal({"ERROR - Invalid Data - Inches From Top"}, Answering(AddressOf main.ButtonPrintAll.PerformClick))
                   End Sub)
    End Sub
End Class
