Public Class Form3

    ''' <summary>
    ''' FormMain takes the starting label number from the first two characters of its inches box,
    ''' so OK writes the number there. An empty box, label 0 or a label past the sheet of 30 is
    ''' refused and the dialog stays open.
    ''' </summary>
    Private Sub ButtonOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonOK.Click
        Dim StartingLabelNumber As Integer
        Try
            StartingLabelNumber = MaskedTextBox1.Text
        Catch ex As Exception
            StartingLabelNumber = 0
        End Try

        If StartingLabelNumber < 1 Or StartingLabelNumber > 30 Then
            MessageBox.Show("ERROR - Invalid Data - Starting Label Number", "ezBates", MessageBoxButtons.OK, _
                            MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.DefaultDesktopOnly)
            Exit Sub
        End If

        FormMain.MaskedTextBoxInchesFromTop.Text = Trim(Str(StartingLabelNumber))
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub
End Class
