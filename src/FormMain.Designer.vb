<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormMain
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormMain))
        Me.LabelBeginningPageNumber = New System.Windows.Forms.Label
        Me.LabelEndingPageNumber = New System.Windows.Forms.Label
        Me.LabelTextToPrecedePageNumber = New System.Windows.Forms.Label
        Me.ButtonPrintNext = New System.Windows.Forms.Button
        Me.ButtonPrintAll = New System.Windows.Forms.Button
        Me.ButtonExit = New System.Windows.Forms.Button
        Me.FontDialog1 = New System.Windows.Forms.FontDialog
        Me.ButtonSelectFont = New System.Windows.Forms.Button
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument
        Me.MaskedTextBoxBeginningPageNumber = New System.Windows.Forms.MaskedTextBox
        Me.MaskedTextBoxEndingPageNumber = New System.Windows.Forms.MaskedTextBox
        Me.PrintDocument2 = New System.Drawing.Printing.PrintDocument
        Me.LabelInchesFromTop = New System.Windows.Forms.Label
        Me.GroupBoxHorizontalPosition = New System.Windows.Forms.GroupBox
        Me.RadioButtonRightMargin = New System.Windows.Forms.RadioButton
        Me.RadioButtonMidRight = New System.Windows.Forms.RadioButton
        Me.RadioButtonCenter = New System.Windows.Forms.RadioButton
        Me.RadioButtonMidLeft = New System.Windows.Forms.RadioButton
        Me.RadioButtonLeftMargin = New System.Windows.Forms.RadioButton
        Me.GroupBoxVerticalPosition = New System.Windows.Forms.GroupBox
        Me.MaskedTextBoxInchesFromTop = New System.Windows.Forms.MaskedTextBox
        Me.CheckBoxLeadingZeros = New System.Windows.Forms.CheckBox
        Me.GroupBoxPaperSize = New System.Windows.Forms.GroupBox
        Me.RadioButtonLabels2 = New System.Windows.Forms.RadioButton
        Me.RadioButtonLabels1 = New System.Windows.Forms.RadioButton
        Me.RadioButtonPaperSize2 = New System.Windows.Forms.RadioButton
        Me.RadioButtonPaperSize1 = New System.Windows.Forms.RadioButton
        Me.LabelCopyright = New System.Windows.Forms.Label
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EzBatesHelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AboutEzBAtesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PrintDocument3 = New System.Drawing.Printing.PrintDocument
        Me.PrintDocument4 = New System.Drawing.Printing.PrintDocument
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.PrintDocument5 = New System.Drawing.Printing.PrintDocument
        Me.TextBoxTextToPrecedePageNumber = New System.Windows.Forms.TextBox
        Me.LabelPageNumberIncrement = New System.Windows.Forms.Label
        Me.MaskedTextBoxPageNumberIncrement = New System.Windows.Forms.MaskedTextBox
        Me.PrintDocument6 = New System.Drawing.Printing.PrintDocument
        Me.PrintDocument7 = New System.Drawing.Printing.PrintDocument
        Me.PrintDocument8 = New System.Drawing.Printing.PrintDocument
        Me.PrintDocument9 = New System.Drawing.Printing.PrintDocument
        Me.GroupBoxHorizontalPosition.SuspendLayout()
        Me.GroupBoxVerticalPosition.SuspendLayout()
        Me.GroupBoxPaperSize.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'LabelBeginningPageNumber
        '
        Me.LabelBeginningPageNumber.AutoSize = True
        Me.LabelBeginningPageNumber.Location = New System.Drawing.Point(16, 55)
        Me.LabelBeginningPageNumber.Name = "LabelBeginningPageNumber"
        Me.LabelBeginningPageNumber.Size = New System.Drawing.Size(164, 13)
        Me.LabelBeginningPageNumber.TabIndex = 0
        Me.LabelBeginningPageNumber.Text = "Beginning Page Number or Letter"
        '
        'LabelEndingPageNumber
        '
        Me.LabelEndingPageNumber.AutoSize = True
        Me.LabelEndingPageNumber.Location = New System.Drawing.Point(18, 83)
        Me.LabelEndingPageNumber.Name = "LabelEndingPageNumber"
        Me.LabelEndingPageNumber.Size = New System.Drawing.Size(150, 13)
        Me.LabelEndingPageNumber.TabIndex = 1
        Me.LabelEndingPageNumber.Text = "Ending Page Number or Letter"
        '
        'LabelTextToPrecedePageNumber
        '
        Me.LabelTextToPrecedePageNumber.AutoSize = True
        Me.LabelTextToPrecedePageNumber.Location = New System.Drawing.Point(18, 141)
        Me.LabelTextToPrecedePageNumber.Name = "LabelTextToPrecedePageNumber"
        Me.LabelTextToPrecedePageNumber.Size = New System.Drawing.Size(159, 13)
        Me.LabelTextToPrecedePageNumber.TabIndex = 2
        Me.LabelTextToPrecedePageNumber.Text = "Text To Precede Number/Letter"
        '
        'ButtonPrintNext
        '
        Me.ButtonPrintNext.Location = New System.Drawing.Point(21, 359)
        Me.ButtonPrintNext.Name = "ButtonPrintNext"
        Me.ButtonPrintNext.Size = New System.Drawing.Size(93, 23)
        Me.ButtonPrintNext.TabIndex = 9
        Me.ButtonPrintNext.Text = "Print Next"
        Me.ButtonPrintNext.UseVisualStyleBackColor = True
        '
        'ButtonPrintAll
        '
        Me.ButtonPrintAll.Location = New System.Drawing.Point(303, 359)
        Me.ButtonPrintAll.Name = "ButtonPrintAll"
        Me.ButtonPrintAll.Size = New System.Drawing.Size(97, 23)
        Me.ButtonPrintAll.TabIndex = 10
        Me.ButtonPrintAll.Text = "Print All"
        Me.ButtonPrintAll.UseVisualStyleBackColor = True
        '
        'ButtonExit
        '
        Me.ButtonExit.Location = New System.Drawing.Point(580, 359)
        Me.ButtonExit.Name = "ButtonExit"
        Me.ButtonExit.Size = New System.Drawing.Size(85, 23)
        Me.ButtonExit.TabIndex = 11
        Me.ButtonExit.Text = "Exit"
        Me.ButtonExit.UseVisualStyleBackColor = True
        '
        'FontDialog1
        '
        Me.FontDialog1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        '
        'ButtonSelectFont
        '
        Me.ButtonSelectFont.Location = New System.Drawing.Point(378, 50)
        Me.ButtonSelectFont.Name = "ButtonSelectFont"
        Me.ButtonSelectFont.Size = New System.Drawing.Size(86, 23)
        Me.ButtonSelectFont.TabIndex = 6
        Me.ButtonSelectFont.Text = "Select Font"
        Me.ButtonSelectFont.UseVisualStyleBackColor = True
        '
        'PrintDialog1
        '
        Me.PrintDialog1.Document = Me.PrintDocument1
        Me.PrintDialog1.UseEXDialog = True
        '
        'PrintDocument1
        '
        '
        'MaskedTextBoxBeginningPageNumber
        '
        Me.HelpProvider1.SetHelpKeyword(Me.MaskedTextBoxBeginningPageNumber, "")
        Me.MaskedTextBoxBeginningPageNumber.Location = New System.Drawing.Point(186, 50)
        Me.MaskedTextBoxBeginningPageNumber.Mask = "AAAAAA"
        Me.MaskedTextBoxBeginningPageNumber.Name = "MaskedTextBoxBeginningPageNumber"
        Me.HelpProvider1.SetShowHelp(Me.MaskedTextBoxBeginningPageNumber, True)
        Me.MaskedTextBoxBeginningPageNumber.Size = New System.Drawing.Size(58, 20)
        Me.MaskedTextBoxBeginningPageNumber.TabIndex = 0
        Me.MaskedTextBoxBeginningPageNumber.Text = "1"
        '
        'MaskedTextBoxEndingPageNumber
        '
        Me.HelpProvider1.SetHelpKeyword(Me.MaskedTextBoxEndingPageNumber, "")
        Me.MaskedTextBoxEndingPageNumber.Location = New System.Drawing.Point(186, 80)
        Me.MaskedTextBoxEndingPageNumber.Mask = "AAAAAA"
        Me.MaskedTextBoxEndingPageNumber.Name = "MaskedTextBoxEndingPageNumber"
        Me.HelpProvider1.SetShowHelp(Me.MaskedTextBoxEndingPageNumber, True)
        Me.MaskedTextBoxEndingPageNumber.Size = New System.Drawing.Size(58, 20)
        Me.MaskedTextBoxEndingPageNumber.TabIndex = 1
        Me.MaskedTextBoxEndingPageNumber.Text = "1"
        '
        'PrintDocument2
        '
        '
        'LabelInchesFromTop
        '
        Me.LabelInchesFromTop.AutoSize = True
        Me.LabelInchesFromTop.Location = New System.Drawing.Point(60, 29)
        Me.LabelInchesFromTop.Name = "LabelInchesFromTop"
        Me.LabelInchesFromTop.Size = New System.Drawing.Size(190, 13)
        Me.LabelInchesFromTop.TabIndex = 18
        Me.LabelInchesFromTop.Text = "Inches From Top (Min=0.2 Max=10.60)"
        '
        'GroupBoxHorizontalPosition
        '
        Me.GroupBoxHorizontalPosition.Controls.Add(Me.RadioButtonRightMargin)
        Me.GroupBoxHorizontalPosition.Controls.Add(Me.RadioButtonMidRight)
        Me.GroupBoxHorizontalPosition.Controls.Add(Me.RadioButtonCenter)
        Me.GroupBoxHorizontalPosition.Controls.Add(Me.RadioButtonMidLeft)
        Me.GroupBoxHorizontalPosition.Controls.Add(Me.RadioButtonLeftMargin)
        Me.GroupBoxHorizontalPosition.Location = New System.Drawing.Point(380, 95)
        Me.GroupBoxHorizontalPosition.Name = "GroupBoxHorizontalPosition"
        Me.GroupBoxHorizontalPosition.Size = New System.Drawing.Size(285, 143)
        Me.GroupBoxHorizontalPosition.TabIndex = 7
        Me.GroupBoxHorizontalPosition.TabStop = False
        Me.GroupBoxHorizontalPosition.Text = "Horizontal Position"
        '
        'RadioButtonRightMargin
        '
        Me.RadioButtonRightMargin.AutoSize = True
        Me.RadioButtonRightMargin.Checked = True
        Me.RadioButtonRightMargin.Location = New System.Drawing.Point(6, 111)
        Me.RadioButtonRightMargin.Name = "RadioButtonRightMargin"
        Me.RadioButtonRightMargin.Size = New System.Drawing.Size(85, 17)
        Me.RadioButtonRightMargin.TabIndex = 13
        Me.RadioButtonRightMargin.TabStop = True
        Me.RadioButtonRightMargin.Text = "Right Margin"
        Me.RadioButtonRightMargin.UseVisualStyleBackColor = True
        '
        'RadioButtonMidRight
        '
        Me.RadioButtonMidRight.AutoSize = True
        Me.RadioButtonMidRight.Location = New System.Drawing.Point(7, 88)
        Me.RadioButtonMidRight.Name = "RadioButtonMidRight"
        Me.RadioButtonMidRight.Size = New System.Drawing.Size(70, 17)
        Me.RadioButtonMidRight.TabIndex = 12
        Me.RadioButtonMidRight.Text = "Mid Right"
        Me.RadioButtonMidRight.UseVisualStyleBackColor = True
        '
        'RadioButtonCenter
        '
        Me.RadioButtonCenter.AutoSize = True
        Me.RadioButtonCenter.Location = New System.Drawing.Point(7, 65)
        Me.RadioButtonCenter.Name = "RadioButtonCenter"
        Me.RadioButtonCenter.Size = New System.Drawing.Size(56, 17)
        Me.RadioButtonCenter.TabIndex = 11
        Me.RadioButtonCenter.Text = "Center"
        Me.RadioButtonCenter.UseVisualStyleBackColor = True
        '
        'RadioButtonMidLeft
        '
        Me.RadioButtonMidLeft.AutoSize = True
        Me.RadioButtonMidLeft.Location = New System.Drawing.Point(6, 42)
        Me.RadioButtonMidLeft.Name = "RadioButtonMidLeft"
        Me.RadioButtonMidLeft.Size = New System.Drawing.Size(63, 17)
        Me.RadioButtonMidLeft.TabIndex = 10
        Me.RadioButtonMidLeft.Text = "Mid Left"
        Me.RadioButtonMidLeft.UseVisualStyleBackColor = True
        '
        'RadioButtonLeftMargin
        '
        Me.RadioButtonLeftMargin.AutoSize = True
        Me.RadioButtonLeftMargin.Location = New System.Drawing.Point(6, 19)
        Me.RadioButtonLeftMargin.Name = "RadioButtonLeftMargin"
        Me.RadioButtonLeftMargin.Size = New System.Drawing.Size(78, 17)
        Me.RadioButtonLeftMargin.TabIndex = 9
        Me.RadioButtonLeftMargin.Text = "Left Margin"
        Me.RadioButtonLeftMargin.UseVisualStyleBackColor = True
        '
        'GroupBoxVerticalPosition
        '
        Me.GroupBoxVerticalPosition.Controls.Add(Me.MaskedTextBoxInchesFromTop)
        Me.GroupBoxVerticalPosition.Controls.Add(Me.LabelInchesFromTop)
        Me.GroupBoxVerticalPosition.Location = New System.Drawing.Point(380, 256)
        Me.GroupBoxVerticalPosition.Name = "GroupBoxVerticalPosition"
        Me.GroupBoxVerticalPosition.Size = New System.Drawing.Size(285, 67)
        Me.GroupBoxVerticalPosition.TabIndex = 14
        Me.GroupBoxVerticalPosition.TabStop = False
        Me.GroupBoxVerticalPosition.Text = "Vertical Position"
        '
        'MaskedTextBoxInchesFromTop
        '
        Me.MaskedTextBoxInchesFromTop.Location = New System.Drawing.Point(16, 26)
        Me.MaskedTextBoxInchesFromTop.Mask = "00.00"
        Me.MaskedTextBoxInchesFromTop.Name = "MaskedTextBoxInchesFromTop"
        Me.MaskedTextBoxInchesFromTop.Size = New System.Drawing.Size(38, 20)
        Me.MaskedTextBoxInchesFromTop.TabIndex = 8
        Me.MaskedTextBoxInchesFromTop.Text = "1060"
        '
        'CheckBoxLeadingZeros
        '
        Me.CheckBoxLeadingZeros.AutoSize = True
        Me.CheckBoxLeadingZeros.Location = New System.Drawing.Point(21, 174)
        Me.CheckBoxLeadingZeros.Name = "CheckBoxLeadingZeros"
        Me.CheckBoxLeadingZeros.Size = New System.Drawing.Size(200, 17)
        Me.CheckBoxLeadingZeros.TabIndex = 4
        Me.CheckBoxLeadingZeros.Text = "Insert Leading Zeros In Number Field"
        Me.CheckBoxLeadingZeros.UseVisualStyleBackColor = True
        '
        'GroupBoxPaperSize
        '
        Me.GroupBoxPaperSize.Controls.Add(Me.RadioButtonLabels2)
        Me.GroupBoxPaperSize.Controls.Add(Me.RadioButtonLabels1)
        Me.GroupBoxPaperSize.Controls.Add(Me.RadioButtonPaperSize2)
        Me.GroupBoxPaperSize.Controls.Add(Me.RadioButtonPaperSize1)
        Me.GroupBoxPaperSize.Location = New System.Drawing.Point(21, 206)
        Me.GroupBoxPaperSize.Name = "GroupBoxPaperSize"
        Me.GroupBoxPaperSize.Size = New System.Drawing.Size(313, 120)
        Me.GroupBoxPaperSize.TabIndex = 5
        Me.GroupBoxPaperSize.TabStop = False
        Me.GroupBoxPaperSize.Text = "Paper Or Label Size"
        '
        'RadioButtonLabels2
        '
        Me.RadioButtonLabels2.AutoSize = True
        Me.RadioButtonLabels2.Location = New System.Drawing.Point(7, 88)
        Me.RadioButtonLabels2.Name = "RadioButtonLabels2"
        Me.RadioButtonLabels2.Size = New System.Drawing.Size(111, 17)
        Me.RadioButtonLabels2.TabIndex = 21
        Me.RadioButtonLabels2.TabStop = True
        Me.RadioButtonLabels2.Text = "Labels -- 1 x 2-5/8"
        Me.RadioButtonLabels2.UseVisualStyleBackColor = True
        '
        'RadioButtonLabels1
        '
        Me.RadioButtonLabels1.AutoSize = True
        Me.RadioButtonLabels1.Location = New System.Drawing.Point(7, 65)
        Me.RadioButtonLabels1.Name = "RadioButtonLabels1"
        Me.RadioButtonLabels1.Size = New System.Drawing.Size(125, 17)
        Me.RadioButtonLabels1.TabIndex = 20
        Me.RadioButtonLabels1.TabStop = True
        Me.RadioButtonLabels1.Text = "Labels -- 1/2  x 1-3/4"
        Me.RadioButtonLabels1.UseVisualStyleBackColor = True
        '
        'RadioButtonPaperSize2
        '
        Me.RadioButtonPaperSize2.AutoSize = True
        Me.RadioButtonPaperSize2.Location = New System.Drawing.Point(7, 42)
        Me.RadioButtonPaperSize2.Name = "RadioButtonPaperSize2"
        Me.RadioButtonPaperSize2.Size = New System.Drawing.Size(77, 17)
        Me.RadioButtonPaperSize2.TabIndex = 6
        Me.RadioButtonPaperSize2.Text = "8-1/2  x 14"
        Me.RadioButtonPaperSize2.UseVisualStyleBackColor = True
        '
        'RadioButtonPaperSize1
        '
        Me.RadioButtonPaperSize1.AutoSize = True
        Me.RadioButtonPaperSize1.Checked = True
        Me.RadioButtonPaperSize1.Location = New System.Drawing.Point(7, 19)
        Me.RadioButtonPaperSize1.Name = "RadioButtonPaperSize1"
        Me.RadioButtonPaperSize1.Size = New System.Drawing.Size(77, 17)
        Me.RadioButtonPaperSize1.TabIndex = 5
        Me.RadioButtonPaperSize1.TabStop = True
        Me.RadioButtonPaperSize1.Text = "8-1/2  x 11"
        Me.RadioButtonPaperSize1.UseVisualStyleBackColor = True
        '
        'LabelCopyright
        '
        Me.LabelCopyright.AutoSize = True
        Me.LabelCopyright.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCopyright.Location = New System.Drawing.Point(273, 404)
        Me.LabelCopyright.Name = "LabelCopyright"
        Me.LabelCopyright.Size = New System.Drawing.Size(51, 13)
        Me.LabelCopyright.TabIndex = 19
        Me.LabelCopyright.Text = "Copyright"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.HelpToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(693, 24)
        Me.MenuStrip1.TabIndex = 20
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ExitToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(35, 20)
        Me.FileToolStripMenuItem.Text = "File"
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(92, 22)
        Me.ExitToolStripMenuItem.Text = "Exit"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EzBatesHelpToolStripMenuItem, Me.AboutEzBAtesToolStripMenuItem})
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(40, 20)
        Me.HelpToolStripMenuItem.Text = "Help"
        '
        'EzBatesHelpToolStripMenuItem
        '
        Me.EzBatesHelpToolStripMenuItem.Name = "EzBatesHelpToolStripMenuItem"
        Me.EzBatesHelpToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.EzBatesHelpToolStripMenuItem.Text = "ezBates help"
        '
        'AboutEzBAtesToolStripMenuItem
        '
        Me.AboutEzBAtesToolStripMenuItem.Name = "AboutEzBAtesToolStripMenuItem"
        Me.AboutEzBAtesToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.AboutEzBAtesToolStripMenuItem.Text = "About ezBAtes"
        '
        'PrintDocument3
        '
        '
        'PrintDocument4
        '
        '
        'HelpProvider1
        '
        Me.HelpProvider1.HelpNamespace = "ezBatesHelp.htm"
        '
        'PrintDocument5
        '
        '
        'TextBoxTextToPrecedePageNumber
        '
        Me.TextBoxTextToPrecedePageNumber.Location = New System.Drawing.Point(186, 136)
        Me.TextBoxTextToPrecedePageNumber.Name = "TextBoxTextToPrecedePageNumber"
        Me.TextBoxTextToPrecedePageNumber.ReadOnly = True
        Me.TextBoxTextToPrecedePageNumber.Size = New System.Drawing.Size(148, 20)
        Me.TextBoxTextToPrecedePageNumber.TabIndex = 3
        Me.TextBoxTextToPrecedePageNumber.Text = "Demo_"
        '
        'LabelPageNumberIncrement
        '
        Me.LabelPageNumberIncrement.AutoSize = True
        Me.LabelPageNumberIncrement.Location = New System.Drawing.Point(18, 111)
        Me.LabelPageNumberIncrement.Name = "LabelPageNumberIncrement"
        Me.LabelPageNumberIncrement.Size = New System.Drawing.Size(154, 13)
        Me.LabelPageNumberIncrement.TabIndex = 21
        Me.LabelPageNumberIncrement.Text = "Page Number/Letter Increment"
        '
        'MaskedTextBoxPageNumberIncrement
        '
        Me.MaskedTextBoxPageNumberIncrement.Location = New System.Drawing.Point(186, 108)
        Me.MaskedTextBoxPageNumberIncrement.Mask = "000000"
        Me.MaskedTextBoxPageNumberIncrement.Name = "MaskedTextBoxPageNumberIncrement"
        Me.MaskedTextBoxPageNumberIncrement.Size = New System.Drawing.Size(58, 20)
        Me.MaskedTextBoxPageNumberIncrement.TabIndex = 2
        Me.MaskedTextBoxPageNumberIncrement.Text = "1"
        '
        'PrintDocument6
        '
        '
        'PrintDocument7
        '
        '
        'PrintDocument8
        '
        '
        'PrintDocument9
        '
        '
        'FormMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(693, 417)
        Me.Controls.Add(Me.MaskedTextBoxPageNumberIncrement)
        Me.Controls.Add(Me.LabelPageNumberIncrement)
        Me.Controls.Add(Me.TextBoxTextToPrecedePageNumber)
        Me.Controls.Add(Me.LabelCopyright)
        Me.Controls.Add(Me.GroupBoxPaperSize)
        Me.Controls.Add(Me.CheckBoxLeadingZeros)
        Me.Controls.Add(Me.GroupBoxVerticalPosition)
        Me.Controls.Add(Me.GroupBoxHorizontalPosition)
        Me.Controls.Add(Me.MaskedTextBoxEndingPageNumber)
        Me.Controls.Add(Me.MaskedTextBoxBeginningPageNumber)
        Me.Controls.Add(Me.ButtonSelectFont)
        Me.Controls.Add(Me.ButtonExit)
        Me.Controls.Add(Me.ButtonPrintAll)
        Me.Controls.Add(Me.ButtonPrintNext)
        Me.Controls.Add(Me.LabelTextToPrecedePageNumber)
        Me.Controls.Add(Me.LabelEndingPageNumber)
        Me.Controls.Add(Me.LabelBeginningPageNumber)
        Me.Controls.Add(Me.MenuStrip1)
        Me.HelpButton = True
        Me.HelpProvider1.SetHelpKeyword(Me, "")
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = False
        Me.Name = "FormMain"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ezBates Special Edition 1.0 Demo"
        Me.GroupBoxHorizontalPosition.ResumeLayout(False)
        Me.GroupBoxHorizontalPosition.PerformLayout()
        Me.GroupBoxVerticalPosition.ResumeLayout(False)
        Me.GroupBoxVerticalPosition.PerformLayout()
        Me.GroupBoxPaperSize.ResumeLayout(False)
        Me.GroupBoxPaperSize.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LabelBeginningPageNumber As System.Windows.Forms.Label
    Friend WithEvents LabelEndingPageNumber As System.Windows.Forms.Label
    Friend WithEvents LabelTextToPrecedePageNumber As System.Windows.Forms.Label
    Friend WithEvents ButtonPrintNext As System.Windows.Forms.Button
    Friend WithEvents ButtonPrintAll As System.Windows.Forms.Button
    Friend WithEvents ButtonExit As System.Windows.Forms.Button
    Friend WithEvents FontDialog1 As System.Windows.Forms.FontDialog
    Friend WithEvents ButtonSelectFont As System.Windows.Forms.Button
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents MaskedTextBoxBeginningPageNumber As System.Windows.Forms.MaskedTextBox
    Friend WithEvents MaskedTextBoxEndingPageNumber As System.Windows.Forms.MaskedTextBox
    Friend WithEvents PrintDocument2 As System.Drawing.Printing.PrintDocument
    Friend WithEvents LabelInchesFromTop As System.Windows.Forms.Label
    Friend WithEvents GroupBoxHorizontalPosition As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButtonRightMargin As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonMidRight As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonCenter As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonMidLeft As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonLeftMargin As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBoxVerticalPosition As System.Windows.Forms.GroupBox
    Friend WithEvents MaskedTextBoxInchesFromTop As System.Windows.Forms.MaskedTextBox
    Friend WithEvents CheckBoxLeadingZeros As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBoxPaperSize As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButtonPaperSize2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonPaperSize1 As System.Windows.Forms.RadioButton
    Friend WithEvents LabelCopyright As System.Windows.Forms.Label
    Friend WithEvents RadioButtonLabels1 As System.Windows.Forms.RadioButton
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RadioButtonLabels2 As System.Windows.Forms.RadioButton
    Friend WithEvents PrintDocument3 As System.Drawing.Printing.PrintDocument
    Friend WithEvents PrintDocument4 As System.Drawing.Printing.PrintDocument
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents EzBatesHelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutEzBAtesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintDocument5 As System.Drawing.Printing.PrintDocument
    Friend WithEvents TextBoxTextToPrecedePageNumber As System.Windows.Forms.TextBox
    Friend WithEvents LabelPageNumberIncrement As System.Windows.Forms.Label
    Friend WithEvents MaskedTextBoxPageNumberIncrement As System.Windows.Forms.MaskedTextBox
    Friend WithEvents PrintDocument6 As System.Drawing.Printing.PrintDocument
    Friend WithEvents PrintDocument7 As System.Drawing.Printing.PrintDocument
    Friend WithEvents PrintDocument8 As System.Drawing.Printing.PrintDocument
    Friend WithEvents PrintDocument9 As System.Drawing.Printing.PrintDocument

End Class
