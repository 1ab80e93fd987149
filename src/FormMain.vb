''' <summary>
''' Prints a stamp made of a prefix followed by a number or a single letter. It prints either one
''' stamp per sheet at a chosen height and alignment, or one stamp per label on one of two fixed
''' label grids. The two print buttons validate the text boxes, pick one of nine PrintDocument
''' objects by mode (number or letter, next or all, sheet or label, rising or falling) and call
''' Print. Each PrintPage handler draws from shared fields and advances the counter. The handlers
''' then rewrite the beginning and ending boxes, so the next click carries on from where the last
''' job stopped. OutputString must be rebuilt by SetOutputString or SetOutputStringLetters before
''' any draw that depends on the current value.
''' </summary>
Public Class FormMain
    ''' <summary>
    ''' Text drawn by every PrintPage handler. SetOutputString and SetOutputStringLetters rebuild it
    ''' from the prefix box and the current number or letter. A handler that draws without calling
    ''' one of them prints whatever the button handler last built.
    ''' </summary>
    Private OutputString As String = "1"
    ''' <summary>
    ''' Scratch strings reused across methods. TempString and TempString2 mostly hold a Str result
    ''' before and after trimming, so nothing in them should be relied on from one call to the next.
    ''' </summary>
    Private TempString As String = ""
    Private TempString2 As String = ""
    ''' <summary>
    ''' TempString3 and TempString4 hold the prefix box text and its underscore-to-space form while
    ''' OutputString is built.
    ''' </summary>
    Private TempString3 As String = ""
    Private TempString4 As String = ""
    ''' <summary>
    ''' Page length in the units used for positions, where 100 units make one inch (the limit
    ''' calculation divides by 100 to get inches). The paper-size radio button and the font dialog
    ''' switch it between two values, and SetLocationXY sets its own value before clamping.
    ''' </summary>
    Private PaperLength As Single = 1099
    Private InchesFromTop As Single = 10.5
    ''' <summary>
    ''' Copy of the inches box taken before a label dialog, because the label path reads that box as
    ''' a label position; the copy is written back after printing.
    ''' </summary>
    Private InchesFromTopAsString As String
    ''' <summary>
    ''' Largest allowed inches-from-top value, recomputed whenever the font or the paper size
    ''' changes.
    ''' </summary>
    Private TempNumber As Single = 10.5
    ''' <summary>
    ''' Font for every stamp; the font dialog replaces it when the user confirms a choice.
    ''' </summary>
    Private Drawfont As New Font("Arial", 12, FontStyle.Bold)
    Private TextSize As Size
    Private TextWidth As Integer = 10
    ''' <summary>
    ''' Line height of Drawfont measured on the printer's Graphics at the start of each page. It
    ''' centres text vertically in a label and keeps sheet text above the bottom edge.
    ''' </summary>
    Private FontHeightPrinter As Single = 18.398
    Private Drawbrush As New SolidBrush(Color.Black)
    ''' <summary>
    ''' Top-left point of the next DrawString call. Button handlers set Y while checking the inches
    ''' box, and SetLocationXY or the label formulas then overwrite both coordinates before any
    ''' draw.
    ''' </summary>
    Private Drawpoint As PointF = Nothing
    ''' <summary>
    ''' Next number to print. The stepping code keeps it between 1 and 999999 and changes direction
    ''' at either limit.
    ''' </summary>
    Private BeginningPageNumber As Integer = 1
    Private BeginningPageNumberAsString As String
    Private BeginningPageLetterAsCharacter As Char = "a"
    ''' <summary>
    ''' Next letter to print, held as its character code so it can be stepped by
    ''' PageNumberIncrement. Only codes of A to Z and a to z pass validation.
    ''' </summary>
    Private BeginningPageLetterAsInteger As Integer = Asc("a")
    ''' <summary>
    ''' Last number of a range. The range is done once the beginning passes it. The stepping code
    ''' drags it along so that it never falls behind the beginning in the current direction.
    ''' </summary>
    Private EndingPageNumber As Integer = 1
    Private EndingPageNumberAsString As String
    Private EndingPageLetterAsCharacter As Char = "a"
    Private EndingPageLetterAsInteger As Integer = Asc("a")
    ''' <summary>
    ''' Step between stamps, for numbers and letters alike; an increment of 2 prints every other
    ''' number or letter.
    ''' </summary>
    Private PageNumberIncrement As Integer = 1
    Private PageNumberIncrementAsString As String
    ''' <summary>
    ''' Hard printer margins in hundredths of an inch, the unit the page's Graphics uses by default,
    ''' read again on each page. The Graphics origin sits at the printable area, so subtracting them
    ''' places text relative to the paper edge.
    ''' </summary>
    Private TopMargin As Single = 10
    Private LeftMargin As Single = 10
    ''' <summary>
    ''' Set True at the start of each button click and cleared by several failed parses, so later
    ''' steps are skipped. PrintDocument3 reuses it to tell whether the ending box holds a number.
    ''' </summary>
    Private ContinueFlag As Boolean = False
    ''' <summary>
    ''' Direction of the count, kept between clicks. When the beginning equals the ending, the
    ''' stored direction decides whether the next stamp goes up or down, and many paths reverse it
    ''' at 1, 999999 or the ends of the alphabet.
    ''' </summary>
    Private IncreaseNumberFlag As Boolean = True
    Private BeginningLabelNumber As Integer = 1
    ''' <summary>
    ''' LabelNumber is the 1-based position on the label sheet, counted across each row and then
    ''' down. Row and column are derived from it, then advanced in step with it while a sheet fills.
    ''' </summary>
    Private LabelRowNumber As Integer = 1
    Private LabelColumnNumber As Integer = 1
    Private LabelNumber As Integer = 1

    ''' <summary>
    ''' Label grid geometry in printer units. These defaults equal the 80-label layout, and the
    ''' button handlers set the 80-label or 30-label values before each label print.
    ''' </summary>
    Private LabelsPerPage As Integer = 80
    Private LabelHeightInPixels As Integer = 50
    Private LabelWidthInPixels As Integer = 175
    Private LabelsSpaceBetween As Integer = 25
    Private LabelColumns As Integer = 4
    ''' <summary>
    ''' Results of the parse checks on the beginning and ending boxes, reset to True at the start of
    ''' each print-button click.
    ''' </summary>
    Private ValidBeginningNumberFlag = True
    Private ValidBeginningLetterFlag = True
    Private ValidEndingLetterFlag = True

    Private Sub FormMain_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        LabelCopyright.Text = "Copyright " + Chr(169) + " 2007 Sam Q. Porter"
    End Sub

    ''' <summary>
    ''' Application.Exit ends the whole application, not just this form.
    ''' </summary>
    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Application.Exit()
    End Sub

    ''' <summary>
    ''' Same exit as the menu item.
    ''' </summary>
    Private Sub ButtonExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExit.Click
        Application.Exit()
    End Sub

    ''' <summary>
    ''' Applies a confirmed font and recomputes the largest inches-from-top value, since a taller
    ''' font leaves less room at the bottom of the page.
    ''' </summary>
    Private Sub ButtonSelectFont_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSelectFont.Click
        If FontDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' Paper length is refreshed here too, so the limit matches the paper size currently
            ' selected.
            If RadioButtonPaperSize2.Checked Then
                PaperLength = 1399
            Else
                PaperLength = 1099
            End If

            Drawfont = FontDialog1.Font
            ' Bottom limit in inches: the paper length less 20 units and one line of the font,
            ' divided by 100. For 1099 and a font 19 units tall, (1099 - 20 - 19) / 100 = 10.6.
            ' GetHeight without a Graphics measures at screen resolution.
            TempNumber = (PaperLength - 20 - FontDialog1.Font.GetHeight) / 100
            ' Str puts a leading space before a positive number, so the result is trimmed before
            ' it goes into the box.
            TempString = Str(TempNumber)
            TempString2 = Trim(TempString)
            MaskedTextBoxInchesFromTop.Text = TempString2
            ' The caption shows the limit as read back from the box, so it matches what the box
            ' now holds.
            LabelInchesFromTop.Text = "Inches From Top (Min=0.2 Max=" + MaskedTextBoxInchesFromTop.Text + ")"
        End If
    End Sub

    ''' <summary>
    ''' Same limit calculation as after a font choice, run whenever the second paper size is checked
    ''' or unchecked. It uses FontDialog1.Font, the dialog's current font, even if the user never
    ''' confirmed a choice.
    ''' </summary>
    Private Sub RadioButtonPaperSize2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonPaperSize2.CheckedChanged
        If RadioButtonPaperSize2.Checked Then
            PaperLength = 1399
        Else
            PaperLength = 1099
        End If

        TempNumber = (PaperLength - 20 - FontDialog1.Font.GetHeight) / 100
        TempString = Str(TempNumber)
        TempString2 = Trim(TempString)
        MaskedTextBoxInchesFromTop.Text = TempString2
        LabelInchesFromTop.Text = "Inches From Top (Min=0.2 Max=" + MaskedTextBoxInchesFromTop.Text + ")"

    End Sub

    ''' <summary>
    ''' Prints a single stamp and advances the beginning box by one increment, so repeated clicks
    ''' walk through a range one stamp at a time. A numeric beginning prints through PrintDocument1
    ''' (sheet) or PrintDocument3 (label); a letter prints through PrintDocument1 or PrintDocument6.
    ''' </summary>
    Private Sub ButtonPrintNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonPrintNext.Click

        ' Flags are reset on every click because an earlier click may have cleared them.
        ContinueFlag = True
        ValidBeginningNumberFlag = True
        ValidBeginningLetterFlag = True
        ValidEndingLetterFlag = True
        ' Implicit conversion from the box text; a non-numeric text throws, which marks the
        ' beginning as not a number.
        Try
            BeginningPageNumber = MaskedTextBoxBeginningPageNumber.Text
        Catch ex As Exception
            ValidBeginningNumberFlag = False
        End Try

        ' Both readings are tried on the same text. A digit such as "5" converts as a number, but
        ' its character code falls outside both letter ranges; a letter such as "c" fails the
        ' numeric conversion and passes here. Asc throws on an empty box.
        Try
            BeginningPageLetterAsInteger = Asc(MaskedTextBoxBeginningPageNumber.Text)
        Catch ex As Exception
            ValidBeginningLetterFlag = False
        End Try

        If ValidBeginningLetterFlag = True Then
            Select Case BeginningPageLetterAsInteger
                Case 65 To 90 'A to Z
                    ValidBeginningLetterFlag = True
                Case 97 To 122 'a to z
                    ValidBeginningLetterFlag = True
                Case Else
                    ValidBeginningLetterFlag = False
            End Select
        End If

        ' Stops only when the text is neither a number nor a letter. A number takes the branch
        ' below; otherwise the letter branch runs.
        If ValidBeginningNumberFlag = False And ValidBeginningLetterFlag = False Then
            MessageBox.Show("ERROR - Invalid Data - Beginning Page Number/Letter", "ezBates", MessageBoxButtons.OK, _
                            MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.DefaultDesktopOnly)
            Exit Sub
        End If

        If ValidBeginningNumberFlag = True Then
            Try
                ' The increment is read before any dialog, so a bad increment ends the click
                ' without printing.
                PageNumberIncrement = MaskedTextBoxPageNumberIncrement.Text
            Catch ex As Exception
                MessageBox.Show("ERROR - Invalid Data - Page Number Increment", "ezBates", MessageBoxButtons.OK, _
                                MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.DefaultDesktopOnly)
                ContinueFlag = False
            End Try

            If ContinueFlag = True Then
                ' Form2 is shown modally first. Only after it closes with OK are the grid values
                ' for this layout set and the label position derived from them.
                If RadioButtonLabels1.Checked Then
                    ' The inches box is saved because the lines below read its first two
                    ' characters as the label number; it is restored after printing.
                    InchesFromTopAsString = MaskedTextBoxInchesFromTop.Text
                    Form2.ShowDialog()
                    ' Any way of closing the dialog other than OK skips printing.
                    If Form2.DialogResult = Windows.Forms.DialogResult.OK Then
                        ' The grid values must be set before the row and column calculation, which
                        ' divides by LabelColumns.
                        LabelsPerPage = 80
                        LabelHeightInPixels = 50
                        LabelWidthInPixels = 175
                        LabelColumns = 4
                        LabelsSpaceBetween = 25
                        ' Left takes at most two characters, and Trim removes padding before the
                        ' implicit conversion to Integer.
                        TempString = Microsoft.VisualBasic.Left(MaskedTextBoxInchesFromTop.Text, 2)
                        TempString2 = Trim(TempString)
                        LabelNumber = TempString2
                        ' Row and column come from the 1-based label number and the column count.
                        ' With 4 columns, label 7 gives row 1 + 6 \ 4 = 2 and column 7 - 4 = 3.
                        LabelRowNumber = 1 + ((LabelNumber - 1) \ LabelColumns)
                        LabelColumnNumber = LabelNumber - ((LabelRowNumber - 1) * LabelColumns)

                        ' PrintDocument3 prints one label at the derived row and column.
                        ' SetOutputString must run first because that handler draws OutputString
                        ' as it stands.
                        PrintDialog1.Document = PrintDocument3
                        If PrintDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
                            Call SetOutputString()
                            PrintDocument3.Print()
                        End If
                        ' The inches box gets its saved value back whether or not the print dialog
                        ' was confirmed. The label number, advanced by the handler when a page
                        ' printed, is copied into Form2's box.
                        MaskedTextBoxInchesFromTop.Text = InchesFromTopAsString
                        TempString = Str(LabelNumber)
                        Form2.MaskedTextBox1.Text = Trim(TempString)
                    End If


                ElseIf RadioButtonLabels2.Checked Then
                    InchesFromTopAsString = MaskedTextBoxInchesFromTop.Text
                    Form3.ShowDialog()
                    If Form3.DialogResult = Windows.Forms.DialogResult.OK Then
                        ' Second label layout: 3 columns and 30 labels. With 3 columns, label 7
                        ' gives row 1 + 6 \ 3 = 3 and column 7 - 6 = 1.
                        LabelsPerPage = 30
                        LabelHeightInPixels = 100
                        LabelWidthInPixels = 262
                        LabelColumns = 3
                        LabelsSpaceBetween = 4
                        TempString = Microsoft.VisualBasic.Left(MaskedTextBoxInchesFromTop.Text, 2)
                        TempString2 = Trim(TempString)
                        LabelNumber = TempString2
                        LabelRowNumber = 1 + ((LabelNumber - 1) \ LabelColumns)
                        LabelColumnNumber = LabelNumber - ((LabelRowNumber - 1) * LabelColumns)
                        PrintDialog1.Document = PrintDocument3
                        If PrintDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
                            Call SetOutputString()
                            PrintDocument3.Print()
                        End If
                        MaskedTextBoxInchesFromTop.Text = InchesFromTopAsString
                        TempString = Str(LabelNumber)
                        Form3.MaskedTextBox1.Text = Trim(TempString)
                    End If

                Else
                    Try
                        ' Parsing the inches box here only validates it; SetLocationXY recomputes
                        ' Y from the same box on the page. For 10.5 inches, Y = 1050 - 20 = 1030.
                        Drawpoint.Y = 100 * CSng(MaskedTextBoxInchesFromTop.Text) - 20
                    Catch ex As Exception
                        MessageBox.Show("ERROR - Invalid Data - Inches From Top", "ezBates", MessageBoxButtons.OK, _
                                        MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.DefaultDesktopOnly)
                        ContinueFlag = False
                    End Try

                    If ContinueFlag = True Then
                        ' Sheet path: one page from PrintDocument1. The counters below advance
                        ' only after the print dialog was confirmed.
                        PrintDialog1.Document = PrintDocument1
                        If PrintDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
                            Call SetOutputString()
                            PrintDocument1.Print()

                            Try
                                ' An unreadable ending box is treated as equal to the beginning,
                                ' so the stamp is handled as a one-number range.
                                EndingPageNumber = MaskedTextBoxEndingPageNumber.Text
                            Catch ex As Exception
                                EndingPageNumber = BeginningPageNumber
                            End Try

                            ' The ending decides the direction when it differs from the beginning;
                            ' otherwise the stored direction is kept.
                            If EndingPageNumber < BeginningPageNumber Then
                                IncreaseNumberFlag = False
                            ElseIf EndingPageNumber > BeginningPageNumber Then
                                IncreaseNumberFlag = True
                            Else 'EndingPageNumber = BeginningPageNumber
                                ' When the range has collapsed to one number, the ending is pushed
                                ' one increment ahead in the current direction. It is not pushed
                                ' to 999999 or beyond, nor down to 1 or below. Beginning 5, ending
                                ' 5, increment 1, rising: the ending becomes 6.
                                If IncreaseNumberFlag = True Then
                                    If (EndingPageNumber + PageNumberIncrement) < 999999 Then
                                        EndingPageNumber = EndingPageNumber + PageNumberIncrement
                                    End If
                                Else 'IncreaseNumberFlag = False
                                    If (EndingPageNumber - PageNumberIncrement) > 1 Then
                                        EndingPageNumber = EndingPageNumber - PageNumberIncrement
                                    End If
                                End If
                                TempString = Str(EndingPageNumber)
                                TempString2 = Trim(TempString)
                                MaskedTextBoxEndingPageNumber.Text = TempString2
                            End If

                            ' Advances the beginning for the next click and clamps it. Reaching
                            ' 999999 exactly, or passing it, reverses the direction; 999998 plus
                            ' an increment of 5 gives 1000003, which is clamped to 999999.
                            If IncreaseNumberFlag Then
                                BeginningPageNumber = BeginningPageNumber + PageNumberIncrement
                                If BeginningPageNumber = 999999 Then
                                    IncreaseNumberFlag = False
                                ElseIf BeginningPageNumber > 999999 Then
                                    BeginningPageNumber = 999999
                                    IncreaseNumberFlag = False
                                End If
                                ' A rising beginning that passes the ending pulls the ending up
                                ' with it. Beginning 999998, ending 999998, increment 5: the
                                ' ending cannot be pushed, the beginning clamps to 999999, and the
                                ' ending follows to 999999.
                                If BeginningPageNumber > EndingPageNumber Then
                                    EndingPageNumber = BeginningPageNumber
                                    TempString = Str(EndingPageNumber)
                                    TempString2 = Trim(TempString)
                                    MaskedTextBoxEndingPageNumber.Text = TempString2
                                End If
                            Else 'IncreaseNumberFlag = False
                                ' The falling direction mirrors the rising case with 1 as the
                                ' floor, and a beginning below the ending pulls the ending down.
                                BeginningPageNumber = BeginningPageNumber - PageNumberIncrement
                                If BeginningPageNumber = 1 Then
                                    IncreaseNumberFlag = True
                                ElseIf BeginningPageNumber < 1 Then
                                    BeginningPageNumber = 1
                                    IncreaseNumberFlag = True
                                End If
                                If BeginningPageNumber < EndingPageNumber Then
                                    EndingPageNumber = BeginningPageNumber
                                    TempString = Str(EndingPageNumber)
                                    TempString2 = Trim(TempString)
                                    MaskedTextBoxEndingPageNumber.Text = TempString2
                                End If
                            End If

                            ' The advanced beginning is written back so the next click, and
                            ' SetOutputString, which reads this box, see the new value.
                            TempString = Str(BeginningPageNumber)
                            TempString2 = Trim(TempString)
                            MaskedTextBoxBeginningPageNumber.Text = TempString2
                        End If
                    End If
                End If
            End If
        Else 'ValidBeginningLetterFlag = True
            ' Letter branch: the same layout choices as for numbers, but labels print through
            ' PrintDocument6 and the text comes from SetOutputStringLetters.
            Try
                PageNumberIncrement = MaskedTextBoxPageNumberIncrement.Text
            Catch ex As Exception
                MessageBox.Show("ERROR - Invalid Data - Page Number Increment", "ezBates", MessageBoxButtons.OK, _
                                MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.DefaultDesktopOnly)
                ContinueFlag = False
            End Try

            If ContinueFlag = True Then
                If RadioButtonLabels1.Checked Then
                    InchesFromTopAsString = MaskedTextBoxInchesFromTop.Text
                    Form2.ShowDialog()
                    If Form2.DialogResult = Windows.Forms.DialogResult.OK Then
                        LabelsPerPage = 80
                        LabelHeightInPixels = 50
                        LabelWidthInPixels = 175
                        LabelColumns = 4
                        LabelsSpaceBetween = 25
                        TempString = Microsoft.VisualBasic.Left(MaskedTextBoxInchesFromTop.Text, 2)
                        TempString2 = Trim(TempString)
                        LabelNumber = TempString2
                        LabelRowNumber = 1 + ((LabelNumber - 1) \ LabelColumns)
                        LabelColumnNumber = LabelNumber - ((LabelRowNumber - 1) * LabelColumns)
                        PrintDialog1.Document = PrintDocument6
                        If PrintDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
                            ' PrintDocument6 draws this prebuilt text, then advances the beginning
                            ' letter and rewrites both boxes itself.
                            Call SetOutputStringLetters()
                            PrintDocument6.Print()
                        End If
                        MaskedTextBoxInchesFromTop.Text = InchesFromTopAsString
                        TempString = Str(LabelNumber)
                        Form2.MaskedTextBox1.Text = Trim(TempString)
                    End If


                ElseIf RadioButtonLabels2.Checked Then
                    InchesFromTopAsString = MaskedTextBoxInchesFromTop.Text
                    Form3.ShowDialog()
                    If Form3.DialogResult = Windows.Forms.DialogResult.OK Then
                        LabelsPerPage = 30
                        LabelHeightInPixels = 100
                        LabelWidthInPixels = 262
                        LabelColumns = 3
                        LabelsSpaceBetween = 4
                        TempString = Microsoft.VisualBasic.Left(MaskedTextBoxInchesFromTop.Text, 2)
                        TempString2 = Trim(TempString)
                        LabelNumber = TempString2
                        LabelRowNumber = 1 + ((LabelNumber - 1) \ LabelColumns)
                        LabelColumnNumber = LabelNumber - ((LabelRowNumber - 1) * LabelColumns)
                        PrintDialog1.Document = PrintDocument6
                        If PrintDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
                            Call SetOutputStringLetters()
                            PrintDocument6.Print()
                        End If
                        MaskedTextBoxInchesFromTop.Text = InchesFromTopAsString
                        TempString = Str(LabelNumber)
                        Form3.MaskedTextBox1.Text = Trim(TempString)
                    End If

                Else 'Not RadioButtonLabels1.Checked and not RadioButtonLabels2.Checked
                    Try
                        Drawpoint.Y = 100 * CSng(MaskedTextBoxInchesFromTop.Text) - 20
                    Catch ex As Exception
                        MessageBox.Show("ERROR - Invalid Data - Inches From Top", "ezBates", MessageBoxButtons.OK, _
                                        MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.DefaultDesktopOnly)
                        ContinueFlag = False
                    End Try

                    If ContinueFlag = True Then
                        PrintDialog1.Document = PrintDocument1
                        ' Sheet path for letters: prints one page, then advances the letters here
                        ' rather than in the page handler.
                        If PrintDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
                            Call SetOutputStringLetters()
                            PrintDocument1.Print()

                            Try
                                ' Only the first character of the ending box is used.
                                EndingPageLetterAsInteger = Asc(MaskedTextBoxEndingPageNumber.Text)
                            Catch ex As Exception
                                ValidEndingLetterFlag = False
                            End Try

                            If ValidEndingLetterFlag = True Then
                                Select Case EndingPageLetterAsInteger
                                    Case 65 To 90 'A to Z
                                        ValidEndingLetterFlag = True
                                    Case 97 To 122 'a to z
                                        ValidEndingLetterFlag = True
                                    Case Else
                                        ValidEndingLetterFlag = False
                                End Select
                            End If

                            If ValidEndingLetterFlag = True Then
                                ' The ending is moved to the beginning's case so the two codes can
                                ' be compared, since ASCII upper- and lower-case letters differ by
                                ' 32. A beginning of 'C' with an ending of 'f' turns the ending
                                ' into 'F'.
                                If BeginningPageLetterAsInteger <= Asc("Z") Then
                                    If EndingPageLetterAsInteger >= Asc("a") Then
                                        EndingPageLetterAsInteger = EndingPageLetterAsInteger - 32
                                    End If
                                Else
                                    If BeginningPageLetterAsInteger >= Asc("a") Then
                                        If EndingPageLetterAsInteger <= Asc("Z") Then
                                            EndingPageLetterAsInteger = EndingPageLetterAsInteger + 32
                                        End If
                                    End If
                                End If
                            Else 'ValidEndingLetterFlag = False
                                ' An invalid ending is treated as equal to the beginning, which
                                ' makes a one-letter range.
                                EndingPageLetterAsInteger = BeginningPageLetterAsInteger
                            End If

                            If EndingPageLetterAsInteger < BeginningPageLetterAsInteger Then
                                IncreaseNumberFlag = False
                            ElseIf EndingPageLetterAsInteger > BeginningPageLetterAsInteger Then
                                IncreaseNumberFlag = True
                            Else 'EndingPageLetterAsInteger = BeginningPageLetterAsInteger
                                ' With a one-letter range the ending is pushed one increment
                                ' ahead. It moves only while it stays strictly before Z or z going
                                ' up, or strictly after A or a going down.
                                If IncreaseNumberFlag = True Then
                                    Select Case EndingPageLetterAsInteger
                                        Case 65 To 90 'A to Z
                                            If (EndingPageLetterAsInteger + PageNumberIncrement) < Asc("Z") Then
                                                EndingPageLetterAsInteger = EndingPageLetterAsInteger + PageNumberIncrement
                                            End If
                                        Case 97 To 122 'a to z
                                            If (EndingPageLetterAsInteger + PageNumberIncrement) < Asc("z") Then
                                                EndingPageLetterAsInteger = EndingPageLetterAsInteger + PageNumberIncrement
                                            End If
                                    End Select
                                Else 'IncreaseNumberFlag = False
                                    Select Case EndingPageLetterAsInteger
                                        Case 65 To 90 'A to Z
                                            If (EndingPageLetterAsInteger - PageNumberIncrement) > Asc("A") Then
                                                EndingPageLetterAsInteger = EndingPageLetterAsInteger - PageNumberIncrement
                                            End If
                                        Case 97 To 122 'a to z
                                            If (EndingPageLetterAsInteger - PageNumberIncrement) > Asc("a") Then
                                                EndingPageLetterAsInteger = EndingPageLetterAsInteger - PageNumberIncrement
                                            End If
                                    End Select
                                End If
                            End If
                            ' The possibly adjusted ending is shown in the beginning's case.
                            MaskedTextBoxEndingPageNumber.Text = Chr(EndingPageLetterAsInteger)

                            ' The beginning is advanced and clamped to its case's range. The range
                            ' is chosen by the ending letter's case, which was matched to the
                            ' beginning's case above, and reaching Z or z exactly reverses the
                            ' direction.
                            If IncreaseNumberFlag Then
                                BeginningPageLetterAsInteger = BeginningPageLetterAsInteger + PageNumberIncrement
                                Select Case EndingPageLetterAsInteger
                                    Case 65 To 90 'A to Z
                                        If BeginningPageLetterAsInteger = Asc("Z") Then
                                            IncreaseNumberFlag = False
                                        ElseIf BeginningPageLetterAsInteger > Asc("Z") Then
                                            BeginningPageLetterAsInteger = Asc("Z")
                                            IncreaseNumberFlag = False
                                        End If
                                    Case 97 To 122 'a to z
                                        If BeginningPageLetterAsInteger = Asc("z") Then
                                            IncreaseNumberFlag = False
                                        ElseIf BeginningPageLetterAsInteger > Asc("z") Then
                                            BeginningPageLetterAsInteger = Asc("z")
                                            IncreaseNumberFlag = False
                                        End If
                                End Select
                                ' A rising beginning that passes the ending drags the ending box
                                ' along. Only the box changes, and the next click reads it again.
                                If BeginningPageLetterAsInteger > EndingPageLetterAsInteger Then
                                    MaskedTextBoxEndingPageNumber.Text = Chr(BeginningPageLetterAsInteger)
                                End If
                            Else 'IncreaseNumberFlag = False
                                BeginningPageLetterAsInteger = BeginningPageLetterAsInteger - PageNumberIncrement
                                Select Case EndingPageLetterAsInteger
                                    Case 65 To 90 'A to Z
                                        If BeginningPageLetterAsInteger = Asc("A") Then
                                            IncreaseNumberFlag = True
                                        ElseIf BeginningPageLetterAsInteger < Asc("A") Then
                                            BeginningPageLetterAsInteger = Asc("A")
                                            IncreaseNumberFlag = True
                                        End If
                                    Case 97 To 122 'a to z
                                        If BeginningPageLetterAsInteger = Asc("a") Then
                                            IncreaseNumberFlag = True
                                        ElseIf BeginningPageLetterAsInteger < Asc("a") Then
                                            BeginningPageLetterAsInteger = Asc("a")
                                            IncreaseNumberFlag = True
                                        End If
                                End Select
                                If BeginningPageLetterAsInteger < EndingPageLetterAsInteger Then
                                    MaskedTextBoxEndingPageNumber.Text = Chr(BeginningPageLetterAsInteger)
                                End If
                            End If

                            ' Chr turns the code back into the letter shown in the box.
                            MaskedTextBoxBeginningPageNumber.Text = Chr(BeginningPageLetterAsInteger)
                        End If
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Prints a whole range from beginning to ending in one job, or one stamp when they are equal.
    ''' Numbers use PrintDocument2 (rising sheets), PrintDocument5 (falling sheets), PrintDocument1
    ''' (single sheet) or PrintDocument4 (labels). Letters use PrintDocument7, PrintDocument8,
    ''' PrintDocument1 or PrintDocument9.
    ''' </summary>
    Private Sub ButtonPrintAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonPrintAll.Click

        ' Same flag reset and two-way reading of the beginning as in ButtonPrintNext_Click.
        ContinueFlag = True
        ValidBeginningNumberFlag = True
        ValidBeginningLetterFlag = True
        ValidEndingLetterFlag = True
        Try
            BeginningPageNumber = MaskedTextBoxBeginningPageNumber.Text
        Catch ex As Exception
            ValidBeginningNumberFlag = False
        End Try

        Try
            BeginningPageLetterAsInteger = Asc(MaskedTextBoxBeginningPageNumber.Text)
        Catch ex As Exception
            ValidBeginningLetterFlag = False
        End Try

        If ValidBeginningLetterFlag = True Then
            Select Case BeginningPageLetterAsInteger
                Case 65 To 90 'A to Z
                    ValidBeginningLetterFlag = True
                Case 97 To 122 'a to z
                    ValidBeginningLetterFlag = True
                Case Else
                    ValidBeginningLetterFlag = False
            End Select
        End If

        If ValidBeginningNumberFlag = False And ValidBeginningLetterFlag = False Then
            MessageBox.Show("ERROR - Invalid Data - Beginning Page Number/Letter", "ezBates", MessageBoxButtons.OK, _
                            MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.DefaultDesktopOnly)
            Exit Sub
        End If

        ' Here the increment is read once, before the number/letter split, for both branches.
        Try
            PageNumberIncrement = MaskedTextBoxPageNumberIncrement.Text
        Catch ex As Exception
            MessageBox.Show("ERROR - Invalid Data - Page Number Increment", "ezBates", MessageBoxButtons.OK, _
                            MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.DefaultDesktopOnly)
            ContinueFlag = False
        End Try

        If ContinueFlag = True Then
            If ValidBeginningNumberFlag = True Then
                Try
                    ' A range needs a readable ending, so here a bad ending stops the job instead
                    ' of defaulting to the beginning.
                    EndingPageNumber = MaskedTextBoxEndingPageNumber.Text
                Catch ex As Exception
                    MessageBox.Show("ERROR - Invalid Data - Ending Page Number", "ezBates", MessageBoxButtons.OK, _
                                    MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.DefaultDesktopOnly)
                    ContinueFlag = False
                End Try

                If ContinueFlag = True Then
                    ' With an increment of 0 a range would never reach its ending.
                    If PageNumberIncrement = 0 And EndingPageNumber <> BeginningPageNumber Then
                        MessageBox.Show("ERROR - Invalid Data - Page Number Increment", "ezBates", MessageBoxButtons.OK, _
                                        MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.DefaultDesktopOnly)
                        Exit Sub
                    End If

                    ' The direction is set only for a real range; equal values keep the previous
                    ' direction, which then decides the single step after printing.
                    If EndingPageNumber > BeginningPageNumber Then
                        IncreaseNumberFlag = True
                    ElseIf EndingPageNumber < BeginningPageNumber Then
                        IncreaseNumberFlag = False
                    End If

                    ' Label path: PrintDocument4 fills labels from the derived row and column,
                    ' continuing over further sheets until the range ends. It builds its own text,
                    ' so no SetOutputString call is needed here.
                    If RadioButtonLabels1.Checked Then
                        InchesFromTopAsString = MaskedTextBoxInchesFromTop.Text
                        Form2.ShowDialog()
                        If Form2.DialogResult = Windows.Forms.DialogResult.OK Then
                            LabelsPerPage = 80
                            LabelHeightInPixels = 50
                            LabelWidthInPixels = 175
                            LabelColumns = 4
                            LabelsSpaceBetween = 25
                            TempString = Microsoft.VisualBasic.Left(MaskedTextBoxInchesFromTop.Text, 2)
                            TempString2 = Trim(TempString)
                            LabelNumber = TempString2
                            LabelRowNumber = 1 + ((LabelNumber - 1) \ LabelColumns)
                            LabelColumnNumber = LabelNumber - ((LabelRowNumber - 1) * LabelColumns)
                            PrintDialog1.Document = PrintDocument4
                            If PrintDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
                                PrintDocument4.Print()
                            End If
                        End If
                        ' These lines run even when the layout dialog was cancelled. They restore
                        ' the inches box and copy LabelNumber into Form2's box.
                        MaskedTextBoxInchesFromTop.Text = InchesFromTopAsString
                        TempString = Str(LabelNumber)
                        Form2.MaskedTextBox1.Text = Trim(TempString)


                    ElseIf RadioButtonLabels2.Checked Then
                        InchesFromTopAsString = MaskedTextBoxInchesFromTop.Text
                        Form3.ShowDialog()
                        If Form3.DialogResult = Windows.Forms.DialogResult.OK Then
                            LabelsPerPage = 30
                            LabelHeightInPixels = 100
                            LabelWidthInPixels = 262
                            LabelColumns = 3
                            LabelsSpaceBetween = 4
                            TempString = Microsoft.VisualBasic.Left(MaskedTextBoxInchesFromTop.Text, 2)
                            ' OutputString holds the label-number text only briefly here;
                            ' PrintDocument4 rebuilds it before drawing.
                            OutputString = Trim(TempString)
                            LabelNumber = OutputString
                            LabelRowNumber = 1 + ((LabelNumber - 1) \ LabelColumns)
                            LabelColumnNumber = LabelNumber - ((LabelRowNumber - 1) * LabelColumns)
                            PrintDialog1.Document = PrintDocument4
                            If PrintDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
                                PrintDocument4.Print()
                            End If
                        End If
                        MaskedTextBoxInchesFromTop.Text = InchesFromTopAsString
                        TempString = Str(LabelNumber)
                        Form3.MaskedTextBox1.Text = Trim(TempString)

                    Else
                        Try
                            Drawpoint.Y = 100 * CSng(MaskedTextBoxInchesFromTop.Text) - 20
                        Catch ex As Exception
                            MessageBox.Show("ERROR - Invalid Data - Inches From Top", "ezBates", MessageBoxButtons.OK, _
                                            MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.DefaultDesktopOnly)
                            ContinueFlag = False
                        End Try

                        If ContinueFlag = True Then
                            ' Single-number sheet: prints once, then steps one increment in the
                            ' stored direction and turns back at 999999 or 1. A beginning of
                            ' 999999 while rising reverses and steps down to 999998 with an
                            ' increment of 1.
                            If BeginningPageNumber = EndingPageNumber Then
                                PrintDialog1.Document = PrintDocument1
                                If PrintDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
                                    Call SetOutputString()
                                    PrintDocument1.Print()
                                    If IncreaseNumberFlag Then
                                        If BeginningPageNumber < 999999 Then
                                            BeginningPageNumber = BeginningPageNumber + PageNumberIncrement
                                        Else
                                            IncreaseNumberFlag = False
                                            BeginningPageNumber = BeginningPageNumber - PageNumberIncrement
                                        End If
                                    Else
                                        If BeginningPageNumber > 1 Then
                                            BeginningPageNumber = BeginningPageNumber - PageNumberIncrement
                                        Else
                                            IncreaseNumberFlag = True
                                            BeginningPageNumber = BeginningPageNumber + PageNumberIncrement
                                        End If
                                    End If

                                    TempString = Str(BeginningPageNumber)
                                    TempString2 = Trim(TempString)
                                    MaskedTextBoxBeginningPageNumber.Text = TempString2
                                    ' Both boxes show the new value, so the next click is again a
                                    ' one-number range.
                                    MaskedTextBoxEndingPageNumber.Text = MaskedTextBoxBeginningPageNumber.Text
                                End If

                            ElseIf EndingPageNumber > BeginningPageNumber Then
                                ' Rising range on sheets: PrintDocument2 prints one number per
                                ' page until the beginning passes the ending, rebuilding the text
                                ' on each page.
                                PrintDialog1.Document = PrintDocument2
                                If PrintDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
                                    Call SetOutputString()
                                    PrintDocument2.Print()
                                End If

                            Else 'EndingPageNumber < BeginningPageNumber
                                ' Falling range on sheets through PrintDocument5, which subtracts
                                ' the increment on each page.
                                PrintDialog1.Document = PrintDocument5
                                If PrintDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
                                    Call SetOutputString()
                                    PrintDocument5.Print()
                                End If
                            End If
                        End If
                    End If
                End If

            Else 'ValidBeginningLetterFlag = True
                ' A letter range needs a letter ending. An empty box shows an error, and any code
                ' outside both letter ranges clears the flag, so nothing below runs.
                Try
                    EndingPageLetterAsInteger = Asc(MaskedTextBoxEndingPageNumber.Text)
                Catch ex As Exception
                    ValidEndingLetterFlag = False
                End Try

                If ValidEndingLetterFlag = True Then
                    Select Case EndingPageLetterAsInteger
                        Case 65 To 90 'A to Z
                            ValidEndingLetterFlag = True
                        Case 97 To 122 'a to z
                            ValidEndingLetterFlag = True
                        Case Else
                            ValidEndingLetterFlag = False
                    End Select
                Else 'ValidEndingLetterFlag = False
                    MessageBox.Show("ERROR - Invalid Data - Ending Page Number/Letter", "ezBates", MessageBoxButtons.OK, _
                                    MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.DefaultDesktopOnly)
                End If

                ' The ending is moved to the beginning's case and written back, so the user sees
                ' the letter that bounds the run. A beginning of 'b' with an ending of 'E' shows
                ' 'e'.
                If ValidEndingLetterFlag = True Then
                    If BeginningPageLetterAsInteger <= Asc("Z") Then
                        If EndingPageLetterAsInteger >= Asc("a") Then
                            EndingPageLetterAsInteger = EndingPageLetterAsInteger - 32
                            MaskedTextBoxEndingPageNumber.Text = Chr(EndingPageLetterAsInteger)
                        End If
                    Else
                        If BeginningPageLetterAsInteger >= Asc("a") Then
                            If EndingPageLetterAsInteger <= Asc("Z") Then
                                EndingPageLetterAsInteger = EndingPageLetterAsInteger + 32
                                MaskedTextBoxEndingPageNumber.Text = Chr(EndingPageLetterAsInteger)
                            End If
                        End If
                    End If

                    ' With an increment of 0 a range would never reach its ending.
                    If PageNumberIncrement = 0 And EndingPageLetterAsInteger <> BeginningPageLetterAsInteger Then
                        MessageBox.Show("ERROR - Invalid Data - Page Number Increment", "ezBates", MessageBoxButtons.OK, _
                                        MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.DefaultDesktopOnly)
                        Exit Sub
                    End If

                    ' Same direction rule as for numbers: the direction is set only when beginning
                    ' and ending differ.
                    If EndingPageLetterAsInteger < BeginningPageLetterAsInteger Then
                        IncreaseNumberFlag = False
                    ElseIf EndingPageLetterAsInteger <> BeginningPageLetterAsInteger Then
                        IncreaseNumberFlag = True
                    End If

                    ' Letter labels go through PrintDocument9, which builds each label's text
                    ' itself.
                    If RadioButtonLabels1.Checked Then
                        InchesFromTopAsString = MaskedTextBoxInchesFromTop.Text
                        Form2.ShowDialog()
                        If Form2.DialogResult = Windows.Forms.DialogResult.OK Then
                            LabelsPerPage = 80
                            LabelHeightInPixels = 50
                            LabelWidthInPixels = 175
                            LabelColumns = 4
                            LabelsSpaceBetween = 25
                            TempString = Microsoft.VisualBasic.Left(MaskedTextBoxInchesFromTop.Text, 2)
                            TempString2 = Trim(TempString)
                            LabelNumber = TempString2
                            LabelRowNumber = 1 + ((LabelNumber - 1) \ LabelColumns)
                            LabelColumnNumber = LabelNumber - ((LabelRowNumber - 1) * LabelColumns)
                            PrintDialog1.Document = PrintDocument9
                            If PrintDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
                                PrintDocument9.Print()
                            End If
                        End If
                        MaskedTextBoxInchesFromTop.Text = InchesFromTopAsString
                        TempString = Str(LabelNumber)
                        Form2.MaskedTextBox1.Text = Trim(TempString)


                    ElseIf RadioButtonLabels2.Checked Then
                        InchesFromTopAsString = MaskedTextBoxInchesFromTop.Text
                        Form3.ShowDialog()
                        If Form3.DialogResult = Windows.Forms.DialogResult.OK Then
                            LabelsPerPage = 30
                            LabelHeightInPixels = 100
                            LabelWidthInPixels = 262
                            LabelColumns = 3
                            LabelsSpaceBetween = 4
                            TempString = Microsoft.VisualBasic.Left(MaskedTextBoxInchesFromTop.Text, 2)
                            ' As in the numeric branch, OutputString is only scratch here;
                            ' PrintDocument9 rebuilds it.
                            OutputString = Trim(TempString)
                            LabelNumber = OutputString
                            LabelRowNumber = 1 + ((LabelNumber - 1) \ LabelColumns)
                            LabelColumnNumber = LabelNumber - ((LabelRowNumber - 1) * LabelColumns)
                            PrintDialog1.Document = PrintDocument9
                            If PrintDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
                                PrintDocument9.Print()
                            End If
                        End If
                        MaskedTextBoxInchesFromTop.Text = InchesFromTopAsString
                        TempString = Str(LabelNumber)
                        Form3.MaskedTextBox1.Text = Trim(TempString)

                    Else 'Not RadioButtonLabels1.Checked and not RadioButtonLabels2.Checked
                        ' Unlike the numeric branch, a bad inches box leaves the method at once.
                        Try
                            Drawpoint.Y = 100 * CSng(MaskedTextBoxInchesFromTop.Text) - 20
                        Catch ex As Exception
                            MessageBox.Show("ERROR - Invalid Data - Inches From Top", "ezBates", MessageBoxButtons.OK, _
                                            MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.DefaultDesktopOnly)
                            Exit Sub
                        End Try

                        ' Single-letter sheet: prints once, then steps in the stored direction
                        ' within the letter's own case, reversing at A or Z and at a or z. 'Z'
                        ' rising with an increment of 1 becomes 'Y', and the direction turns to
                        ' falling.
                        If BeginningPageLetterAsInteger = EndingPageLetterAsInteger Then
                            PrintDialog1.Document = PrintDocument1
                            If PrintDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
                                Call SetOutputStringLetters()
                                PrintDocument1.Print()
                                Select Case BeginningPageLetterAsInteger
                                    Case 65 To 90 'A to Z
                                        If IncreaseNumberFlag Then
                                            If BeginningPageLetterAsInteger < 90 Then
                                                BeginningPageLetterAsInteger = BeginningPageLetterAsInteger + PageNumberIncrement
                                            Else
                                                IncreaseNumberFlag = False
                                                BeginningPageLetterAsInteger = BeginningPageLetterAsInteger - PageNumberIncrement
                                            End If
                                        Else
                                            If BeginningPageLetterAsInteger > 65 Then
                                                BeginningPageLetterAsInteger = BeginningPageLetterAsInteger - PageNumberIncrement
                                            Else
                                                IncreaseNumberFlag = True
                                                BeginningPageLetterAsInteger = BeginningPageLetterAsInteger + PageNumberIncrement
                                            End If
                                        End If
                                    Case 97 To 122 'a to z
                                        If IncreaseNumberFlag Then
                                            If BeginningPageLetterAsInteger < 122 Then
                                                BeginningPageLetterAsInteger = BeginningPageLetterAsInteger + PageNumberIncrement
                                            Else
                                                IncreaseNumberFlag = False
                                                BeginningPageLetterAsInteger = BeginningPageLetterAsInteger - PageNumberIncrement
                                            End If
                                        Else
                                            If BeginningPageLetterAsInteger > 97 Then
                                                BeginningPageLetterAsInteger = BeginningPageLetterAsInteger - PageNumberIncrement
                                            Else
                                                IncreaseNumberFlag = True
                                                BeginningPageLetterAsInteger = BeginningPageLetterAsInteger + PageNumberIncrement
                                            End If
                                        End If
                                End Select
                                ' Both boxes get the new letter, so the next click is again a
                                ' one-letter range.
                                MaskedTextBoxBeginningPageNumber.Text = Chr(BeginningPageLetterAsInteger)
                                MaskedTextBoxEndingPageNumber.Text = MaskedTextBoxBeginningPageNumber.Text
                            End If
                        Else
                            ' Rising letters print through PrintDocument7 and falling ones through
                            ' PrintDocument8, one letter per page.
                            If BeginningPageLetterAsInteger < EndingPageLetterAsInteger Then
                                PrintDialog1.Document = PrintDocument7
                                If PrintDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
                                    Call SetOutputStringLetters()
                                    PrintDocument7.Print()
                                End If
                            Else
                                PrintDialog1.Document = PrintDocument8
                                If PrintDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
                                    Call SetOutputStringLetters()
                                    PrintDocument8.Print()
                                End If
                            End If
                        End If
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Draws the prebuilt OutputString once; HasMorePages is left False, so the job is one page.
    ''' The text width is measured first because SetLocationXY uses it to centre or right-align.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        ' Font height on the printer's Graphics, which SetLocationXY uses to keep the line above
        ' the bottom edge.
        FontHeightPrinter = Drawfont.GetHeight(e.Graphics)
        TextSize = TextRenderer.MeasureText(OutputString, Drawfont)
        TextWidth = TextSize.Width
        LeftMargin = e.PageSettings.HardMarginX
        TopMargin = e.PageSettings.HardMarginY
        Call SetLocationXY()
        e.Graphics.DrawString(OutputString, Drawfont, Drawbrush, Drawpoint)
    End Sub

    ''' <summary>
    ''' One number per page for a rising range: each page rebuilds the text, draws it, adds the
    ''' increment and decides whether another page follows. Beginning 3, ending 5, increment 1
    ''' prints 3, 4 and 5. After 5 the beginning is 6, so the job ends and both boxes show 6.
    ''' </summary>
    Private Sub PrintDocument2_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument2.PrintPage
        FontHeightPrinter = Drawfont.GetHeight(e.Graphics)
        LeftMargin = e.PageSettings.HardMarginX
        TopMargin = e.PageSettings.HardMarginY
        ' SetOutputString reads the beginning box, which the previous page updated, so it must run
        ' before the increment below.
        Call SetOutputString()
        TextSize = TextRenderer.MeasureText(OutputString, Drawfont)
        TextWidth = TextSize.Width
        Call SetLocationXY()
        e.Graphics.DrawString(OutputString, Drawfont, Drawbrush, Drawpoint)
        BeginningPageNumber = BeginningPageNumber + PageNumberIncrement
        TempString = Str(BeginningPageNumber)
        BeginningPageNumberAsString = Trim(TempString)
        MaskedTextBoxBeginningPageNumber.Text = BeginningPageNumberAsString
        If BeginningPageNumber > EndingPageNumber Then
            ' Past the cap, the box shows 999999 and the direction turns to falling for the next
            ' job.
            If BeginningPageNumber > 999999 Then
                MaskedTextBoxBeginningPageNumber.Text = "999999"
                IncreaseNumberFlag = False
            End If
            e.HasMorePages = False
            MaskedTextBoxEndingPageNumber.Text = MaskedTextBoxBeginningPageNumber.Text
        Else
            e.HasMorePages = True
        End If

    End Sub

    ''' <summary>
    ''' One numeric label per job, at the row and column the button handler derived, using
    ''' OutputString as built before Print. X centres the text in its column: for column 3, spacing
    ''' 25, width 175 and text 55 wide, 75 + 350 + 60 = 485, less the left margin.
    ''' </summary>
    Private Sub PrintDocument3_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument3.PrintPage
        FontHeightPrinter = Drawfont.GetHeight(e.Graphics)
        TextSize = TextRenderer.MeasureText(OutputString, Drawfont)
        TextWidth = TextSize.Width
        LeftMargin = e.PageSettings.HardMarginX
        TopMargin = e.PageSettings.HardMarginY
        Drawpoint.X = (LabelColumnNumber * LabelsSpaceBetween) + ((LabelColumnNumber - 1) * LabelWidthInPixels) + (LabelWidthInPixels - TextWidth) / 2 - LeftMargin
        ' Y centres the line in its row below a 50-unit top offset: row 2, height 50 and a font 20
        ' units tall give 50 + 50 + 25 - 10 = 115, less the top margin.
        Drawpoint.Y = 50 + ((LabelRowNumber - 1) * LabelHeightInPixels) + (LabelHeightInPixels / 2) - (FontHeightPrinter / 2) - TopMargin

        ' ContinueFlag is reused here to record whether the ending box holds a number.
        ContinueFlag = True
        Try
            EndingPageNumber = MaskedTextBoxEndingPageNumber.Text
        Catch ex As Exception
            ContinueFlag = False
        End Try

        If ContinueFlag = False Then 'Print All labels with page numbers
            ' Without an ending the count rises, stopping at 999999, where the direction turns,
            ' and the ending follows the beginning.
            If (BeginningPageNumber + PageNumberIncrement) <= 999999 Then
                e.Graphics.DrawString(OutputString, Drawfont, Drawbrush, Drawpoint)
                BeginningPageNumber = BeginningPageNumber + PageNumberIncrement
                IncreaseNumberFlag = True
            Else
                e.Graphics.DrawString(OutputString, Drawfont, Drawbrush, Drawpoint)
                BeginningPageNumber = 999999
                IncreaseNumberFlag = False
            End If
            EndingPageNumber = BeginningPageNumber

        Else 'Print a range of labels with page numbers  
            ' With an ending, the direction follows it; equal values keep the stored direction.
            If BeginningPageNumber > EndingPageNumber Then
                IncreaseNumberFlag = False
            ElseIf BeginningPageNumber < EndingPageNumber Then
                IncreaseNumberFlag = True
            End If

            e.Graphics.DrawString(OutputString, Drawfont, Drawbrush, Drawpoint)
            Select Case IncreaseNumberFlag
                Case True
                    ' A step beyond a limit sets both values to that limit and reverses the
                    ' direction; otherwise the ending is dragged along when the beginning passes
                    ' it.
                    If (BeginningPageNumber + PageNumberIncrement) > 999999 Then
                        BeginningPageNumber = 999999
                        EndingPageNumber = 999999
                        IncreaseNumberFlag = False
                        Exit Select
                    Else
                        BeginningPageNumber = BeginningPageNumber + PageNumberIncrement
                        If EndingPageNumber < BeginningPageNumber Then
                            EndingPageNumber = BeginningPageNumber
                        End If
                        Exit Select
                    End If
                Case False
                    If (BeginningPageNumber - PageNumberIncrement) < 1 Then
                        BeginningPageNumber = 1
                        EndingPageNumber = 1
                        IncreaseNumberFlag = True
                    Else
                        BeginningPageNumber = BeginningPageNumber - PageNumberIncrement
                        If EndingPageNumber > BeginningPageNumber Then
                            EndingPageNumber = BeginningPageNumber
                        End If
                    End If
            End Select
        End If

        ' Only LabelNumber advances, wrapping to 1 after the last label on the sheet; the button
        ' handler derives row and column afresh on the next click.
        LabelNumber = LabelNumber + 1
        If LabelNumber > LabelsPerPage Then
            LabelNumber = 1
        End If

        ' Both boxes are rewritten so the next click reads the advanced values.
        TempString = Str(BeginningPageNumber)
        BeginningPageNumberAsString = Trim(TempString)
        MaskedTextBoxBeginningPageNumber.Text = BeginningPageNumberAsString

        TempString = Str(EndingPageNumber)
        EndingPageNumberAsString = Trim(TempString)
        MaskedTextBoxEndingPageNumber.Text = EndingPageNumberAsString
    End Sub

    ''' <summary>
    ''' Prints numbers onto a label sheet from the current row and column. Equal beginning and
    ''' ending print one label and step once. Otherwise a loop fills labels until the sheet is full
    ''' or the range is passed, and HasMorePages asks for another sheet while numbers remain.
    ''' </summary>
    Private Sub PrintDocument4_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument4.PrintPage
        FontHeightPrinter = Drawfont.GetHeight(e.Graphics)
        LeftMargin = e.PageSettings.HardMarginX
        TopMargin = e.PageSettings.HardMarginY
        If BeginningPageNumber = EndingPageNumber Then
            SetOutputString()
            TextSize = TextRenderer.MeasureText(OutputString, Drawfont)
            TextWidth = TextSize.Width
            Drawpoint.X = (LabelColumnNumber * LabelsSpaceBetween) + ((LabelColumnNumber - 1) * LabelWidthInPixels) + (LabelWidthInPixels - TextWidth) / 2 - LeftMargin
            Drawpoint.Y = 50 + ((LabelRowNumber - 1) * LabelHeightInPixels) + (LabelHeightInPixels / 2) - (FontHeightPrinter / 2) - TopMargin
            e.Graphics.DrawString(OutputString, Drawfont, Drawbrush, Drawpoint)

            ' The single-label step turns back at 1 and at 999999, as the sheet path does.
            Select Case IncreaseNumberFlag
                Case False
                    If (BeginningPageNumber - PageNumberIncrement) < 1 Then
                        BeginningPageNumber = 1
                        IncreaseNumberFlag = True
                    Else
                        BeginningPageNumber = BeginningPageNumber - PageNumberIncrement
                    End If
                Case True
                    If (BeginningPageNumber + PageNumberIncrement) > 999999 Then
                        BeginningPageNumber = 999999
                        IncreaseNumberFlag = False
                    Else
                        BeginningPageNumber = BeginningPageNumber + PageNumberIncrement
                    End If
            End Select

            ' Only LabelNumber advances here; the button handler recomputes row and column before
            ' the next job.
            LabelNumber = LabelNumber + 1
            If LabelNumber > LabelsPerPage Then
                LabelNumber = 1
            End If

            TempString = Str(BeginningPageNumber)
            BeginningPageNumberAsString = Trim(TempString)
            MaskedTextBoxBeginningPageNumber.Text = BeginningPageNumberAsString
            MaskedTextBoxEndingPageNumber.Text = BeginningPageNumberAsString
            e.HasMorePages = False


        ElseIf BeginningPageNumber < EndingPageNumber Then '200, 300 - increasing
            ' The direction records whether one more step would stay within 999999.
            If (BeginningPageNumber + PageNumberIncrement) <= 999999 Then
                IncreaseNumberFlag = True
            Else
                IncreaseNumberFlag = False
            End If

            ' Runs once per label. With 80 labels, starting at label 79 for the range 200 to 300
            ' with step 1, 200 goes on label 79 and 201 on label 80. The loop then leaves with
            ' LabelNumber 81 and a beginning of 202, so another page is requested and the grid
            ' resets to label 1, row 1, column 1.
            Do While LabelNumber <= LabelsPerPage And BeginningPageNumber <= EndingPageNumber
                ' SetOutputString reads the beginning box, which the previous pass updated, so
                ' each label gets its own number.
                SetOutputString()
                TextSize = TextRenderer.MeasureText(OutputString, Drawfont)
                TextWidth = TextSize.Width
                Drawpoint.X = (LabelColumnNumber * LabelsSpaceBetween) + ((LabelColumnNumber - 1) * LabelWidthInPixels) + (LabelWidthInPixels - TextWidth) / 2 - LeftMargin
                Drawpoint.Y = 50 + ((LabelRowNumber - 1) * LabelHeightInPixels) + (LabelHeightInPixels / 2) - (FontHeightPrinter / 2) - TopMargin
                e.Graphics.DrawString(OutputString, Drawfont, Drawbrush, Drawpoint)

                BeginningPageNumber = BeginningPageNumber + PageNumberIncrement
                TempString = Str(BeginningPageNumber)
                BeginningPageNumberAsString = Trim(TempString)
                MaskedTextBoxBeginningPageNumber.Text = BeginningPageNumberAsString

                LabelNumber = LabelNumber + 1
                ' The column advances with the label and wraps to the next row after the last
                ' column.
                LabelColumnNumber = LabelColumnNumber + 1
                If LabelColumnNumber > LabelColumns Then
                    LabelColumnNumber = 1
                    LabelRowNumber = LabelRowNumber + 1
                End If
            Loop

            ' Range finished: the ending box follows the beginning, which is clamped to 999999
            ' with a reversed direction if the last step went past it.
            If BeginningPageNumber > EndingPageNumber Then
                If BeginningPageNumber > 999999 Then
                    BeginningPageNumber = 999999
                    TempString = Str(BeginningPageNumber)
                    BeginningPageNumberAsString = Trim(TempString)
                    MaskedTextBoxBeginningPageNumber.Text = BeginningPageNumberAsString
                    MaskedTextBoxEndingPageNumber.Text = BeginningPageNumberAsString
                    IncreaseNumberFlag = False
                End If
                e.HasMorePages = False
                MaskedTextBoxEndingPageNumber.Text = BeginningPageNumberAsString
            Else
                e.HasMorePages = True
            End If

            ' A full sheet resets the grid so the next page starts at its first label.
            If LabelNumber > LabelsPerPage Then
                LabelNumber = 1
                LabelRowNumber = 1
                LabelColumnNumber = 1
            End If

        Else 'decreasing    300, 200
            ' Falling mirror of the loop above, continuing while the beginning is at or above the
            ' ending.
            Do While LabelNumber <= LabelsPerPage And BeginningPageNumber >= EndingPageNumber
                SetOutputString()
                TextSize = TextRenderer.MeasureText(OutputString, Drawfont)
                TextWidth = TextSize.Width
                Drawpoint.X = (LabelColumnNumber * LabelsSpaceBetween) + ((LabelColumnNumber - 1) * LabelWidthInPixels) + (LabelWidthInPixels - TextWidth) / 2 - LeftMargin
                Drawpoint.Y = 50 + ((LabelRowNumber - 1) * LabelHeightInPixels) + (LabelHeightInPixels / 2) - (FontHeightPrinter / 2) - TopMargin
                e.Graphics.DrawString(OutputString, Drawfont, Drawbrush, Drawpoint)

                BeginningPageNumber = BeginningPageNumber - PageNumberIncrement
                TempString = Str(BeginningPageNumber)
                BeginningPageNumberAsString = Trim(TempString)
                MaskedTextBoxBeginningPageNumber.Text = BeginningPageNumberAsString

                LabelNumber = LabelNumber + 1
                LabelColumnNumber = LabelColumnNumber + 1
                If LabelColumnNumber > LabelColumns Then
                    LabelColumnNumber = 1
                    LabelRowNumber = LabelRowNumber + 1
                End If
            Loop

            ' Finished falling range: a beginning below 1 is shown as 1 and the direction turns to
            ' rising.
            If BeginningPageNumber < EndingPageNumber Then
                If BeginningPageNumber < 1 Then
                    BeginningPageNumber = 1
                    TempString = Str(BeginningPageNumber)
                    BeginningPageNumberAsString = Trim(TempString)
                    MaskedTextBoxBeginningPageNumber.Text = BeginningPageNumberAsString
                    MaskedTextBoxEndingPageNumber.Text = BeginningPageNumberAsString
                    IncreaseNumberFlag = True
                End If
                e.HasMorePages = False
                MaskedTextBoxEndingPageNumber.Text = BeginningPageNumberAsString
            Else
                e.HasMorePages = True
            End If

            If LabelNumber > LabelsPerPage Then
                LabelNumber = 1
                LabelRowNumber = 1
                LabelColumnNumber = 1
            End If
        End If
    End Sub

    ''' <summary>
    ''' One number per page for a falling range, the mirror of PrintDocument2. Beginning 5, ending
    ''' 3, increment 1 prints 5, 4 and 3. The beginning then drops to 2, below the ending, so the
    ''' job ends and both boxes show 2.
    ''' </summary>
    Private Sub PrintDocument5_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument5.PrintPage
        FontHeightPrinter = Drawfont.GetHeight(e.Graphics)
        LeftMargin = e.PageSettings.HardMarginX
        TopMargin = e.PageSettings.HardMarginY
        SetOutputString()
        TextSize = TextRenderer.MeasureText(OutputString, Drawfont)
        TextWidth = TextSize.Width
        Call SetLocationXY()
        e.Graphics.DrawString(OutputString, Drawfont, Drawbrush, Drawpoint)
        BeginningPageNumber = BeginningPageNumber - PageNumberIncrement
        TempString = Str(BeginningPageNumber)
        BeginningPageNumberAsString = Trim(TempString)
        MaskedTextBoxBeginningPageNumber.Text = BeginningPageNumberAsString
        If EndingPageNumber > BeginningPageNumber Then
            ' Below the floor, the box is set to 1 and the direction reverses.
            If BeginningPageNumber < 1 Then
                MaskedTextBoxBeginningPageNumber.Text = "1"
                IncreaseNumberFlag = True
            End If
            MaskedTextBoxEndingPageNumber.Text = MaskedTextBoxBeginningPageNumber.Text
            e.HasMorePages = False
        Else
            e.HasMorePages = True
        End If
    End Sub


    ''' <summary>
    ''' One letter label per job, drawn from the OutputString built before Print. It is followed by
    ''' the same letter stepping as the sheet path in ButtonPrintNext_Click.
    ''' </summary>
    Private Sub PrintDocument6_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument6.PrintPage
        FontHeightPrinter = Drawfont.GetHeight(e.Graphics)
        TextSize = TextRenderer.MeasureText(OutputString, Drawfont)
        TextWidth = TextSize.Width
        LeftMargin = e.PageSettings.HardMarginX
        TopMargin = e.PageSettings.HardMarginY
        Drawpoint.X = (LabelColumnNumber * LabelsSpaceBetween) + ((LabelColumnNumber - 1) * LabelWidthInPixels) + (LabelWidthInPixels - TextWidth) / 2 - LeftMargin
        Drawpoint.Y = 50 + ((LabelRowNumber - 1) * LabelHeightInPixels) + (LabelHeightInPixels / 2) - (FontHeightPrinter / 2) - TopMargin
        e.Graphics.DrawString(OutputString, Drawfont, Drawbrush, Drawpoint)

        ' ValidEndingLetterFlag is not reset here; this relies on the button handler having set it
        ' True before Print.
        Try
            EndingPageLetterAsInteger = Asc(MaskedTextBoxEndingPageNumber.Text)
        Catch ex As Exception
            ValidEndingLetterFlag = False
        End Try

        If ValidEndingLetterFlag = True Then
            Select Case EndingPageLetterAsInteger
                Case 65 To 90 'A to Z
                    ValidEndingLetterFlag = True
                Case 97 To 122 'a to z
                    ValidEndingLetterFlag = True
                Case Else
                    ValidEndingLetterFlag = False
            End Select
        End If

        ' Case matching and the one-letter push work as in ButtonPrintNext_Click.
        If ValidEndingLetterFlag = True Then
            If BeginningPageLetterAsInteger <= Asc("Z") Then
                If EndingPageLetterAsInteger >= Asc("a") Then
                    EndingPageLetterAsInteger = EndingPageLetterAsInteger - 32
                End If
            Else
                If BeginningPageLetterAsInteger >= Asc("a") Then
                    If EndingPageLetterAsInteger <= Asc("Z") Then
                        EndingPageLetterAsInteger = EndingPageLetterAsInteger + 32
                    End If
                End If
            End If
        Else 'ValidEndingLetterFlag = False
            EndingPageLetterAsInteger = BeginningPageLetterAsInteger
        End If

        If EndingPageLetterAsInteger < BeginningPageLetterAsInteger Then
            IncreaseNumberFlag = False
        ElseIf EndingPageLetterAsInteger > BeginningPageLetterAsInteger Then
            IncreaseNumberFlag = True
        Else 'EndingPageLetterAsInteger = BeginningPageLetterAsInteger
            If IncreaseNumberFlag = True Then
                Select Case EndingPageLetterAsInteger
                    Case 65 To 90 'A to Z
                        If (EndingPageLetterAsInteger + PageNumberIncrement) < Asc("Z") Then
                            EndingPageLetterAsInteger = EndingPageLetterAsInteger + PageNumberIncrement
                        End If
                    Case 97 To 122 'a to z
                        If (EndingPageLetterAsInteger + PageNumberIncrement) < Asc("z") Then
                            EndingPageLetterAsInteger = EndingPageLetterAsInteger + PageNumberIncrement
                        End If
                End Select
            Else 'IncreaseNumberFlag = False
                Select Case EndingPageLetterAsInteger
                    Case 65 To 90 'A to Z
                        If (EndingPageLetterAsInteger - PageNumberIncrement) > Asc("A") Then
                            EndingPageLetterAsInteger = EndingPageLetterAsInteger - PageNumberIncrement
                        End If
                    Case 97 To 122 'a to z
                        If (EndingPageLetterAsInteger - PageNumberIncrement) > Asc("a") Then
                            EndingPageLetterAsInteger = EndingPageLetterAsInteger - PageNumberIncrement
                        End If
                End Select
            End If
        End If
        MaskedTextBoxEndingPageNumber.Text = Chr(EndingPageLetterAsInteger)

        ' The beginning is advanced and clamped by the ending letter's case, then written to the
        ' box.
        If IncreaseNumberFlag Then
            BeginningPageLetterAsInteger = BeginningPageLetterAsInteger + PageNumberIncrement
            Select Case EndingPageLetterAsInteger
                Case 65 To 90 'A to Z
                    If BeginningPageLetterAsInteger = Asc("Z") Then
                        IncreaseNumberFlag = False
                    ElseIf BeginningPageLetterAsInteger > Asc("Z") Then
                        BeginningPageLetterAsInteger = Asc("Z")
                        IncreaseNumberFlag = False
                    End If
                Case 97 To 122 'a to z
                    If BeginningPageLetterAsInteger = Asc("z") Then
                        IncreaseNumberFlag = False
                    ElseIf BeginningPageLetterAsInteger > Asc("z") Then
                        BeginningPageLetterAsInteger = Asc("z")
                        IncreaseNumberFlag = False
                    End If
            End Select
            If BeginningPageLetterAsInteger > EndingPageLetterAsInteger Then
                MaskedTextBoxEndingPageNumber.Text = Chr(BeginningPageLetterAsInteger)
            End If
        Else 'IncreaseNumberFlag = False
            BeginningPageLetterAsInteger = BeginningPageLetterAsInteger - PageNumberIncrement
            Select Case EndingPageLetterAsInteger
                Case 65 To 90 'A to Z
                    If BeginningPageLetterAsInteger = Asc("A") Then
                        IncreaseNumberFlag = True
                    ElseIf BeginningPageLetterAsInteger < Asc("A") Then
                        BeginningPageLetterAsInteger = Asc("A")
                        IncreaseNumberFlag = True
                    End If
                Case 97 To 122 'a to z
                    If BeginningPageLetterAsInteger = Asc("a") Then
                        IncreaseNumberFlag = True
                    ElseIf BeginningPageLetterAsInteger < Asc("a") Then
                        BeginningPageLetterAsInteger = Asc("a")
                        IncreaseNumberFlag = True
                    End If
            End Select
            If BeginningPageLetterAsInteger < EndingPageLetterAsInteger Then
                MaskedTextBoxEndingPageNumber.Text = Chr(BeginningPageLetterAsInteger)
            End If
        End If

        MaskedTextBoxBeginningPageNumber.Text = Chr(BeginningPageLetterAsInteger)
        ' LabelNumber wraps after the last label, but row and column are not advanced; the next
        ' click derives them again.
        LabelNumber = LabelNumber + 1
        If LabelNumber > LabelsPerPage Then
            LabelNumber = 1
        End If

    End Sub

    ''' <summary>
    ''' One letter per page for a rising letter range, stepping by the increment until the beginning
    ''' passes the ending. From 'x' to 'z' with an increment of 2, the pages show x and z. The next
    ''' code, 124, is past z, so the box shows 'z' and the job ends.
    ''' </summary>
    Private Sub PrintDocument7_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument7.PrintPage
        FontHeightPrinter = Drawfont.GetHeight(e.Graphics)
        LeftMargin = e.PageSettings.HardMarginX
        TopMargin = e.PageSettings.HardMarginY
        Call SetOutputStringLetters()
        TextSize = TextRenderer.MeasureText(OutputString, Drawfont)
        TextWidth = TextSize.Width
        Call SetLocationXY()
        e.Graphics.DrawString(OutputString, Drawfont, Drawbrush, Drawpoint)
        BeginningPageLetterAsInteger = BeginningPageLetterAsInteger + PageNumberIncrement
        MaskedTextBoxBeginningPageNumber.Text = Chr(BeginningPageLetterAsInteger)

        If BeginningPageLetterAsInteger > EndingPageLetterAsInteger Then
            e.HasMorePages = False
            ' An overshoot past the last letter of the case is clamped only in the box.
            Select Case EndingPageLetterAsInteger
                Case 65 To 90 'A to Z
                    If BeginningPageLetterAsInteger > Asc("Z") Then
                        MaskedTextBoxBeginningPageNumber.Text = "Z"
                    End If
                Case 97 To 122 'a to z
                    If BeginningPageLetterAsInteger > Asc("z") Then
                        MaskedTextBoxBeginningPageNumber.Text = "z"
                    End If
            End Select

            MaskedTextBoxEndingPageNumber.Text = MaskedTextBoxBeginningPageNumber.Text
        Else
            e.HasMorePages = True
        End If

    End Sub

    ''' <summary>
    ''' Falling mirror of PrintDocument7; the box is clamped at A or a when the beginning drops
    ''' below the first letter.
    ''' </summary>
    Private Sub PrintDocument8_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument8.PrintPage
        FontHeightPrinter = Drawfont.GetHeight(e.Graphics)
        LeftMargin = e.PageSettings.HardMarginX
        TopMargin = e.PageSettings.HardMarginY
        Call SetOutputStringLetters()
        TextSize = TextRenderer.MeasureText(OutputString, Drawfont)
        TextWidth = TextSize.Width
        Call SetLocationXY()
        e.Graphics.DrawString(OutputString, Drawfont, Drawbrush, Drawpoint)
        BeginningPageLetterAsInteger = BeginningPageLetterAsInteger - PageNumberIncrement
        MaskedTextBoxBeginningPageNumber.Text = Chr(BeginningPageLetterAsInteger)

        If BeginningPageLetterAsInteger < EndingPageLetterAsInteger Then
            e.HasMorePages = False
            Select Case EndingPageLetterAsInteger
                Case 65 To 90 'A to Z
                    If BeginningPageLetterAsInteger < Asc("A") Then
                        MaskedTextBoxBeginningPageNumber.Text = "A"
                    End If
                Case 97 To 122 'a to z
                    If BeginningPageLetterAsInteger < Asc("a") Then
                        MaskedTextBoxBeginningPageNumber.Text = "a"
                    End If
            End Select

            MaskedTextBoxEndingPageNumber.Text = MaskedTextBoxBeginningPageNumber.Text
        Else
            e.HasMorePages = True
        End If
    End Sub

    ''' <summary>
    ''' Letter counterpart of PrintDocument4. When beginning equals ending it prints one label and
    ''' makes a single bounded step. Otherwise a loop fills the sheet until the range is passed.
    ''' </summary>
    Private Sub PrintDocument9_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument9.PrintPage
        FontHeightPrinter = Drawfont.GetHeight(e.Graphics)
        LeftMargin = e.PageSettings.HardMarginX
        TopMargin = e.PageSettings.HardMarginY
        If BeginningPageLetterAsInteger = EndingPageLetterAsInteger Then
            SetOutputStringLetters()
            TextSize = TextRenderer.MeasureText(OutputString, Drawfont)
            TextWidth = TextSize.Width
            Drawpoint.X = (LabelColumnNumber * LabelsSpaceBetween) + ((LabelColumnNumber - 1) * LabelWidthInPixels) + (LabelWidthInPixels - TextWidth) / 2 - LeftMargin
            Drawpoint.Y = 50 + ((LabelRowNumber - 1) * LabelHeightInPixels) + (LabelHeightInPixels / 2) - (FontHeightPrinter / 2) - TopMargin
            e.Graphics.DrawString(OutputString, Drawfont, Drawbrush, Drawpoint)

            ' A one-letter job steps in the stored direction.
            If IncreaseNumberFlag = True Then
                BeginningPageLetterAsInteger = BeginningPageLetterAsInteger + PageNumberIncrement
            Else
                BeginningPageLetterAsInteger = BeginningPageLetterAsInteger - PageNumberIncrement
            End If

            ' When a step passes Z and the ending itself is Z, the beginning bounces back one
            ' increment below it, so the next job falls: 'Z' rising by 1 becomes 'Y'. Otherwise
            ' only the box is set to the last letter. The same rules hold at A and for lower case.
            Select Case EndingPageLetterAsInteger
                Case 65 To 90 'A to Z
                    If BeginningPageLetterAsInteger > Asc("Z") Then
                        If EndingPageLetterAsInteger = Asc("Z") Then
                            BeginningPageLetterAsInteger = Asc("Z") - PageNumberIncrement
                            MaskedTextBoxBeginningPageNumber.Text = Chr(BeginningPageLetterAsInteger)
                            IncreaseNumberFlag = False
                        Else
                            MaskedTextBoxBeginningPageNumber.Text = "Z"
                            IncreaseNumberFlag = False
                        End If
                    ElseIf BeginningPageLetterAsInteger < Asc("A") Then
                        If EndingPageLetterAsInteger = Asc("A") Then
                            BeginningPageLetterAsInteger = Asc("A") + PageNumberIncrement
                            MaskedTextBoxBeginningPageNumber.Text = Chr(BeginningPageLetterAsInteger)
                            IncreaseNumberFlag = True
                        Else
                            MaskedTextBoxBeginningPageNumber.Text = "A"
                            IncreaseNumberFlag = True
                        End If
                    Else
                        MaskedTextBoxBeginningPageNumber.Text = Chr(BeginningPageLetterAsInteger)
                    End If
                Case 97 To 122 'a to z
                    If BeginningPageLetterAsInteger > Asc("z") Then
                        If EndingPageLetterAsInteger = Asc("z") Then
                            BeginningPageLetterAsInteger = Asc("z") - PageNumberIncrement
                            MaskedTextBoxBeginningPageNumber.Text = Chr(BeginningPageLetterAsInteger)
                            IncreaseNumberFlag = False
                        Else
                            MaskedTextBoxBeginningPageNumber.Text = "z"
                            IncreaseNumberFlag = False
                        End If
                    ElseIf BeginningPageLetterAsInteger < Asc("a") Then
                        If EndingPageLetterAsInteger = Asc("a") Then
                            BeginningPageLetterAsInteger = Asc("a") + PageNumberIncrement
                            MaskedTextBoxBeginningPageNumber.Text = Chr(BeginningPageLetterAsInteger)
                            IncreaseNumberFlag = True
                        Else
                            MaskedTextBoxBeginningPageNumber.Text = "a"
                            IncreaseNumberFlag = True
                        End If
                    Else
                        MaskedTextBoxBeginningPageNumber.Text = Chr(BeginningPageLetterAsInteger)
                    End If
            End Select

            ' Both boxes end on the same letter, so the next job is again a single letter.
            MaskedTextBoxEndingPageNumber.Text = MaskedTextBoxBeginningPageNumber.Text
            LabelNumber = LabelNumber + 1
            If LabelNumber > LabelsPerPage Then
                LabelNumber = 1
            End If
            e.HasMorePages = False

        ElseIf BeginningPageLetterAsInteger < EndingPageLetterAsInteger Then 'increasing a to z
            ' Each pass draws the current letter, steps it by one increment and moves one position
            ' along the grid, wrapping columns into rows.
            Do While LabelNumber <= LabelsPerPage And BeginningPageLetterAsInteger <= EndingPageLetterAsInteger
                SetOutputStringLetters()
                TextSize = TextRenderer.MeasureText(OutputString, Drawfont)
                TextWidth = TextSize.Width
                Drawpoint.X = (LabelColumnNumber * LabelsSpaceBetween) + ((LabelColumnNumber - 1) * LabelWidthInPixels) + (LabelWidthInPixels - TextWidth) / 2 - LeftMargin
                Drawpoint.Y = 50 + ((LabelRowNumber - 1) * LabelHeightInPixels) + (LabelHeightInPixels / 2) - (FontHeightPrinter / 2) - TopMargin
                e.Graphics.DrawString(OutputString, Drawfont, Drawbrush, Drawpoint)

                BeginningPageLetterAsInteger = BeginningPageLetterAsInteger + PageNumberIncrement
                MaskedTextBoxBeginningPageNumber.Text = Chr(BeginningPageLetterAsInteger)

                LabelNumber = LabelNumber + 1
                LabelColumnNumber = LabelColumnNumber + 1
                If LabelColumnNumber > LabelColumns Then
                    LabelColumnNumber = 1
                    LabelRowNumber = LabelRowNumber + 1
                End If
            Loop

            ' Letters remain after a full sheet, so another page is requested.
            If BeginningPageLetterAsInteger <= EndingPageLetterAsInteger Then
                e.HasMorePages = True
            Else
                ' Range finished: the beginning box is clamped to the last letter of the ending's
                ' case and the direction reverses; the ending box then copies it.
                Select Case EndingPageLetterAsInteger
                    Case 65 To 90 'A to Z
                        If BeginningPageLetterAsInteger > Asc("Z") Then
                            MaskedTextBoxBeginningPageNumber.Text = "Z"
                            IncreaseNumberFlag = False
                        End If
                    Case 97 To 122 'a to z
                        If BeginningPageLetterAsInteger > Asc("z") Then
                            MaskedTextBoxBeginningPageNumber.Text = "z"
                            IncreaseNumberFlag = False
                        End If
                    Case Else
                        MaskedTextBoxBeginningPageNumber.Text = Chr(BeginningPageLetterAsInteger)
                End Select

                MaskedTextBoxEndingPageNumber.Text = MaskedTextBoxBeginningPageNumber.Text
                e.HasMorePages = False
            End If

            ' A full sheet resets the grid to its first label for the next page.
            If LabelNumber > LabelsPerPage Then
                LabelNumber = 1
                LabelRowNumber = 1
                LabelColumnNumber = 1
            End If
        Else 'decreasing z to a
            ' Falling loop, running while the beginning is at or above the ending.
            Do While LabelNumber <= LabelsPerPage And BeginningPageLetterAsInteger >= EndingPageLetterAsInteger
                SetOutputStringLetters()
                TextSize = TextRenderer.MeasureText(OutputString, Drawfont)
                TextWidth = TextSize.Width
                Drawpoint.X = (LabelColumnNumber * LabelsSpaceBetween) + ((LabelColumnNumber - 1) * LabelWidthInPixels) + (LabelWidthInPixels - TextWidth) / 2 - LeftMargin
                Drawpoint.Y = 50 + ((LabelRowNumber - 1) * LabelHeightInPixels) + (LabelHeightInPixels / 2) - (FontHeightPrinter / 2) - TopMargin
                e.Graphics.DrawString(OutputString, Drawfont, Drawbrush, Drawpoint)

                BeginningPageLetterAsInteger = BeginningPageLetterAsInteger - PageNumberIncrement
                MaskedTextBoxBeginningPageNumber.Text = Chr(BeginningPageLetterAsInteger)

                LabelNumber = LabelNumber + 1
                LabelColumnNumber = LabelColumnNumber + 1
                If LabelColumnNumber > LabelColumns Then
                    LabelColumnNumber = 1
                    LabelRowNumber = LabelRowNumber + 1
                End If
            Loop

            If BeginningPageLetterAsInteger >= EndingPageLetterAsInteger Then
                e.HasMorePages = True
            Else
                ' Finished falling range: the box is clamped at A or a and the direction turns to
                ' rising.
                Select Case EndingPageLetterAsInteger
                    Case 65 To 90 'A to Z
                        If BeginningPageLetterAsInteger < Asc("A") Then
                            MaskedTextBoxBeginningPageNumber.Text = "A"
                            IncreaseNumberFlag = True
                        End If
                    Case 97 To 122 'a to z
                        If BeginningPageLetterAsInteger < Asc("a") Then
                            MaskedTextBoxBeginningPageNumber.Text = "a"
                            IncreaseNumberFlag = True
                        End If
                    Case Else
                        MaskedTextBoxBeginningPageNumber.Text = Chr(BeginningPageLetterAsInteger)
                End Select

                MaskedTextBoxEndingPageNumber.Text = MaskedTextBoxBeginningPageNumber.Text
                e.HasMorePages = False
            End If

            If LabelNumber > LabelsPerPage Then
                LabelNumber = 1
                LabelRowNumber = 1
                LabelColumnNumber = 1
            End If

        End If
    End Sub

    ''' <summary>
    ''' Spaces typed into the prefix box are stored as underscores. SetOutputString and
    ''' SetOutputStringLetters turn every underscore back into a space, so an underscore typed by
    ''' the user also prints as a space.
    ''' </summary>
    Private Sub TextBoxTextToPrecedePageNumber_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxTextToPrecedePageNumber.TextChanged
        TempString3 = TextBoxTextToPrecedePageNumber.Text
        If Len(TempString3) > 0 Then
            ' Setting Text puts the caret at the start; it goes back where the user was typing.
            Dim Caret As Integer = TextBoxTextToPrecedePageNumber.SelectionStart
            TextBoxTextToPrecedePageNumber.Text = TempString3.Replace(" ", "_")
            TextBoxTextToPrecedePageNumber.SelectionStart = Caret
        End If
    End Sub

    ''' <summary>
    ''' Builds OutputString from the prefix and the beginning box. With leading zeros checked, the
    ''' number is padded to six digits: 42 becomes 000042 and 7 becomes 000007. The digit count
    ''' comes from BeginningPageNumber but the digits come from the box, so callers must write the
    ''' current number into the box first.
    ''' </summary>
    Private Sub SetOutputString()
        TempString3 = TextBoxTextToPrecedePageNumber.Text
        If Len(TempString3) > 0 Then
            TempString4 = TempString3.Replace("_", " ")
        Else
            TempString4 = ""
        End If

        ' Numbers above 99999 already have at least six digits, and an unchecked box skips
        ' padding; the branches below pick the zero count by magnitude.
        If CheckBoxLeadingZeros.Checked = False Or BeginningPageNumber > 99999 Then
            OutputString = TempString4 + Trim(MaskedTextBoxBeginningPageNumber.Text)
        ElseIf BeginningPageNumber < 10 Then
            OutputString = TempString4 + "00000" + Trim(MaskedTextBoxBeginningPageNumber.Text)
        ElseIf BeginningPageNumber < 100 Then
            OutputString = TempString4 + "0000" + Trim(MaskedTextBoxBeginningPageNumber.Text)
        ElseIf BeginningPageNumber < 1000 Then
            OutputString = TempString4 + "000" + Trim(MaskedTextBoxBeginningPageNumber.Text)
        ElseIf BeginningPageNumber < 10000 Then
            OutputString = TempString4 + "00" + Trim(MaskedTextBoxBeginningPageNumber.Text)
        ElseIf BeginningPageNumber < 100000 Then
            OutputString = TempString4 + "0" + Trim(MaskedTextBoxBeginningPageNumber.Text)
        End If
    End Sub

    ''' <summary>
    ''' Prefix plus the current beginning letter; unlike SetOutputString, this reads the letter-code
    ''' field rather than the box.
    ''' </summary>
    Private Sub SetOutputStringLetters()
        TempString3 = TextBoxTextToPrecedePageNumber.Text
        If Len(TempString3) > 0 Then
            TempString4 = TempString3.Replace("_", " ")
        Else
            TempString4 = ""
        End If
        OutputString = TempString4 + Chr(BeginningPageLetterAsInteger)
    End Sub

    ''' <summary>
    ''' Places sheet text, taking X from the selected alignment and Y from the inches box, clamped
    ''' to the page. TextWidth, FontHeightPrinter and the margins must already be set for the
    ''' current page. Centre alignment with text 60 wide and a left margin of 25 gives 425 - 25 - 30
    ''' = 370.
    ''' </summary>
    Private Sub SetLocationXY()
        ' Left alignment fixes the text's left edge, and right alignment fixes its right edge, so
        ' the full width is subtracted. If no alignment button is checked, X keeps its previous
        ' value.
        If RadioButtonLeftMargin.Checked = True Then
            Drawpoint.X = 100 - LeftMargin
        ElseIf RadioButtonMidLeft.Checked = True Then
            Drawpoint.X = 212.5 - LeftMargin - (TextWidth / 2)
        ElseIf RadioButtonCenter.Checked = True Then
            Drawpoint.X = 425 - LeftMargin - (TextWidth / 2)
        ElseIf RadioButtonMidRight.Checked = True Then
            Drawpoint.X = 637.5 - LeftMargin - (TextWidth / 2)
        ElseIf RadioButtonRightMargin.Checked = True Then
            Drawpoint.X = 750 - LeftMargin - TextWidth
        End If

        ' Paper length is set here for the bottom clamp below.
        If RadioButtonPaperSize1.Checked = True Then
            PaperLength = 1100
        Else
            PaperLength = 1400
        End If

        ' Inches to units: 10.5 gives 1030. With a 1100 page, a top margin of 25 and a font 19
        ' tall, the bottom limit is 1100 - 1 - 50 - 19 = 1030, so 10.5 inches sits exactly on it
        ' and is not moved.
        Drawpoint.Y = 100 * CSng(MaskedTextBoxInchesFromTop.Text) - 20
        If (Drawpoint.Y) < (TopMargin) Or (Drawpoint.Y) < 20 Then   'Upper lest of text in sheet printing. 20 to accomodate HP printer
            Drawpoint.Y = 0
        ElseIf (Drawpoint.Y) > (PaperLength - 1 - (2 * TopMargin) - FontHeightPrinter) Then
            Drawpoint.Y = (PaperLength - 1 - (2 * TopMargin) - FontHeightPrinter)
        End If
    End Sub
    
    ''' <summary>
    ''' Help files are looked up in the process's current directory, which can differ from the
    ''' folder that holds the program.
    ''' </summary>
    Private Sub FormMain_HelpButtonClicked(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.HelpButtonClicked
        Windows.Forms.Help.ShowHelp(Me, Environment.CurrentDirectory + "\ezBatesHelp.htm")
    End Sub

    ''' <summary>
    ''' Same current-directory lookup as the help button.
    ''' </summary>
    Private Sub AboutEzBAtesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutEzBAtesToolStripMenuItem.Click
        Windows.Forms.Help.ShowHelp(Me, Environment.CurrentDirectory + "\About.htm")
    End Sub

    ''' <summary>
    ''' Opens the same help page as the form's help button.
    ''' </summary>
    Private Sub EzBatesHelpToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EzBatesHelpToolStripMenuItem.Click
        Windows.Forms.Help.ShowHelp(Me, Environment.CurrentDirectory + "\ezBatesHelp.htm")
    End Sub
End Class
