''' <summary>
''' Prints through the two label layouts and checks where each number or letter lands. Each test
''' answers the starting-label dialog (Form2 for the sheet of 80, Form3 for the sheet of 30) and the
''' print dialog, renders the pages and compares each label's ink with the same text printed alone.
''' Labels are numbered across each row, four to a row on the sheet of 80 and three on the sheet of
''' 30, which is how a label number becomes the row and column given to the helpers below.
''' </summary>
Public Class LabelTests
    ''' <summary>
    ''' A label of the sheet of 80 (1/2 x 1-3/4) or of 30 (1 x 2-5/8), in hundredths of an inch:
    ''' each column has its gap before it, and the first row begins half an inch down.
    ''' </summary>
    Private Shared Function Of80(ByVal row As Integer, ByVal column As Integer) As Rectangle
        ' Row 2, column 3 gives x = 3*25 + 2*175 = 425 and y = 50 + 50 = 100, a 175 by 50 box.
        Return New Rectangle(column * 25 + (column - 1) * 175, 50 + (row - 1) * 50, 175, 50)
    End Function

    Private Shared Function Of30(ByVal row As Integer, ByVal column As Integer) As Rectangle
        ' Row 3, column 1 gives x = 4 and y = 50 + 2*100 = 250; each further column adds 4 of gap
        ' and 262 of width.
        Return New Rectangle(column * 4 + (column - 1) * 262, 50 + (row - 1) * 100, 262, 100)
    End Function

    ''' <summary>
    ''' The pictures on the given labels of a page, each checked to be centred in its label, after
    ''' checking that the page holds no other ink.
    ''' </summary>
    Private Shared Function OnLabels(ByVal page As Bitmap, ByVal ParamArray labels() As Rectangle) As String()
        Dim inks = Array.ConvertAll(labels, Function(label) InkIn(page, label))
        Dim inkCount = Function(picture As String) picture.Count(Function(c) c = "#"c)
        ' When the ink on the whole page equals the sum of the ink inside the labels, no ink lies
        ' outside them, given that the labels do not overlap.
        Assert.Equal(inkCount(InkOf(page).Picture), inks.Sum(Function(ink) inkCount(ink.Picture)))
        For i = 0 To labels.Length - 1
            ' The centre of the ink must lie within 5 hundredths of an inch of the label's centre,
            ' across and then down.
            Assert.InRange(inks(i).Bounds.Left + inks(i).Bounds.Width / 2 - (labels(i).Left + labels(i).Width / 2), -5, 5)
            Assert.InRange(inks(i).Bounds.Top + inks(i).Bounds.Height / 2 - (labels(i).Top + labels(i).Height / 2), -5, 5)
        Next
        Return Array.ConvertAll(inks, Function(ink) ink.Picture)
    End Function

    <Fact>
    Public Sub PrintNextPrintsANumberOnTheChosenLabel()
        RunProgram(Sub(main)
                       main.RadioButtonLabels1.Checked = True
                       main.MaskedTextBoxBeginningPageNumber.Text = "5"
                       main.MaskedTextBoxEndingPageNumber.Text = "5"
                       Dim said = Answering(AddressOf main.ButtonPrintNext.PerformClick, StartingLabel("7"), AcceptToPreview(main.PrintDocument3))
                       Assert.Equal({"Labels -- 1/2  x 1-3/4", "Print"}, said)
                       ' Label 7 is row 2, column 3 when four labels fill each row.
                       Assert.Equal(Printed(DefaultFont, "Demo 5"), OnLabels(Pages(main.PrintDocument3).Single(), Of80(2, 3)))
                       ' The ending 5 was passed, so both boxes move on to 6.
                       AssertBoxes(main, "6", "6")
                       ' The label number Form2 wrote into the inches box is replaced again by
                       ' 10.60, the first paper size's maximum.
                       Assert.Equal("10.60", main.MaskedTextBoxInchesFromTop.Text)
                       Assert.Equal("8", Program.Forms.Form2.MaskedTextBox1.Text)

                       ' After the last label the dialog offers the first one of a new sheet.
                       Answering(AddressOf main.ButtonPrintNext.PerformClick, StartingLabel("80"), AcceptToPreview(main.PrintDocument3))
                       ' Label 80 is row 20, column 4: x = 100 + 525 = 625 and y = 50 + 950 =
                       ' 1000.
                       Assert.Equal(Printed(DefaultFont, "Demo 6"), OnLabels(Pages(main.PrintDocument3).Single(), Of80(20, 4)))
                       Assert.Equal("1", Program.Forms.Form2.MaskedTextBox1.Text)
                   End Sub)
    End Sub

    <Fact>
    Public Sub PrintNextPrintsALetterOnTheChosenLabel()
        RunProgram(Sub(main)
                       main.RadioButtonLabels2.Checked = True
                       main.MaskedTextBoxBeginningPageNumber.Text = "a"
                       main.MaskedTextBoxEndingPageNumber.Text = "c"
                       Dim said = Answering(AddressOf main.ButtonPrintNext.PerformClick, StartingLabel("7"), AcceptToPreview(main.PrintDocument6))
                       Assert.Equal({"Labels -- 1 x 2-5/8", "Print"}, said)
                       ' Three labels fill each row here, so label 7 is row 3, column 1.
                       Assert.Equal(Printed(DefaultFont, "Demo a"), OnLabels(Pages(main.PrintDocument6).Single(), Of30(3, 1)))
                       ' The ending c is not passed yet, so only the beginning steps to b.
                       AssertBoxes(main, "b", "c")
                       Assert.Equal("8", Program.Forms.Form3.MaskedTextBox1.Text)
                   End Sub)
    End Sub

    <Fact>
    Public Sub PrintAllFillsTheSheetAndGoesOnToTheNext()
        RunProgram(Sub(main)
                       main.RadioButtonLabels1.Checked = True
                       main.MaskedTextBoxBeginningPageNumber.Text = "1"
                       main.MaskedTextBoxEndingPageNumber.Text = "10"
                       Answering(AddressOf main.ButtonPrintAll.PerformClick, StartingLabel("78"), AcceptToPreview(main.PrintDocument4))
                       Dim sheets = Pages(main.PrintDocument4)
                       Assert.Equal(2, sheets.Length)
                       ' Labels 78 to 80 are the rest of row 20, so only three of the ten numbers
                       ' fit on the first sheet.
                       Assert.Equal(Printed(DefaultFont, "Demo 1", "Demo 2", "Demo 3"), OnLabels(sheets(0), Of80(20, 2), Of80(20, 3), Of80(20, 4)))
                       ' The second sheet starts again at label 1, and Demo 10 is its seventh
                       ' label, row 2, column 3.
                       Assert.Equal(Printed(DefaultFont, "Demo 4", "Demo 5", "Demo 6", "Demo 7", "Demo 8", "Demo 9", "Demo 10"),
                                    OnLabels(sheets(1), Of80(1, 1), Of80(1, 2), Of80(1, 3), Of80(1, 4), Of80(2, 1), Of80(2, 2), Of80(2, 3)))
                       AssertBoxes(main, "11", "11")
                   End Sub)
    End Sub

    <Fact>
    Public Sub PrintAllPutsLettersOnTheLabelsInRows()
        RunProgram(Sub(main)
                       main.RadioButtonLabels2.Checked = True
                       main.MaskedTextBoxBeginningPageNumber.Text = "A"
                       main.MaskedTextBoxEndingPageNumber.Text = "E"
                       Answering(AddressOf main.ButtonPrintAll.PerformClick, StartingLabel("1"), AcceptToPreview(main.PrintDocument9))
                       ' Five letters from label 1 fill row 1's three labels and then the start of
                       ' row 2.
                       Assert.Equal(Printed(DefaultFont, "Demo A", "Demo B", "Demo C", "Demo D", "Demo E"),
                                    OnLabels(Pages(main.PrintDocument9).Single(), Of30(1, 1), Of30(1, 2), Of30(1, 3), Of30(2, 1), Of30(2, 2)))
                       AssertBoxes(main, "F", "F")
                   End Sub)
    End Sub

    <Fact>
    Public Sub CancelInTheLabelDialogPrintsNothing()
        RunProgram(Sub(main)
                       main.MaskedTextBoxEndingPageNumber.Text = "3"
                       main.RadioButtonLabels1.Checked = True
                       ' Cancel in the label dialog means no print dialog follows, so only the
                       ' dialog's title is said.
                       Assert.Equal({"Labels -- 1/2  x 1-3/4"}, Answering(AddressOf main.ButtonPrintNext.PerformClick, AddressOf Cancel))
                       main.RadioButtonLabels2.Checked = True
                       Assert.Equal({"Labels -- 1 x 2-5/8"}, Answering(AddressOf main.ButtonPrintAll.PerformClick, AddressOf Cancel))
                       AssertBoxes(main, "1", "3")
                   End Sub)
    End Sub

    <Fact>
    Public Sub PrintAllOnOneLetterLabelTurnsUpwardAtA()
        RunProgram(Sub(main)
                       ' Print Next from c toward a leaves the count going down.
                       main.MaskedTextBoxBeginningPageNumber.Text = "c"
                       main.MaskedTextBoxEndingPageNumber.Text = "a"
                       Answering(AddressOf main.ButtonPrintNext.PerformClick, AcceptToPreview(main.PrintDocument1))
                       main.RadioButtonLabels2.Checked = True
                       main.MaskedTextBoxBeginningPageNumber.Text = "A"
                       main.MaskedTextBoxEndingPageNumber.Text = "A"
                       Answering(AddressOf main.ButtonPrintAll.PerformClick, StartingLabel("1"), AcceptToPreview(main.PrintDocument9))
                       Assert.Equal(Printed(DefaultFont, "Demo A"), OnLabels(Pages(main.PrintDocument9).Single(), Of30(1, 1)))
                       ' The count went up from A rather than down, so both boxes move to B.
                       AssertBoxes(main, "B", "B")

                       ' Accept alone takes the label Form3 now offers, 2 after label 1, so B
                       ' lands at Of30(1, 2), x = 8 + 262 = 270.
                       Answering(AddressOf main.ButtonPrintAll.PerformClick, AddressOf Accept, AcceptToPreview(main.PrintDocument9))
                       Assert.Equal(Printed(DefaultFont, "Demo B"), OnLabels(Pages(main.PrintDocument9).Single(), Of30(1, 2)))
                       AssertBoxes(main, "C", "C")
                   End Sub)
    End Sub
End Class
