''' <summary>
''' Asks for the name of a new rich-text file and hands it to Form1 when usable. OK_Button_Click
''' checks, in order, that the name is not empty, has no character Windows forbids in file names,
''' and matches no .rtf file in Form1.defdir. Only then does it set Form1.newfilename and
''' Form1.newfiletxt and close with OK. Each rejection shows a message and keeps the dialog open,
''' and Cancel closes without touching Form1.
''' </summary>
Public Class Dialog10

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Try
            Dim quotation As Char = Chr(34)
            ' .rtf is always appended, so entering "notes" checks defdir\notes.rtf; the path is
            ' built before validation but used only after the name passes.
            Dim tempfilename = Form1.defdir & "\" & TextBox1.Text & ".rtf"
            If TextBox1.Text <> "" Then
                If TextBox1.Text.Contains("\") = False _
                  And TextBox1.Text.Contains("/") = False _
                  And TextBox1.Text.Contains(":") = False _
                  And TextBox1.Text.Contains("*") = False _
                  And TextBox1.Text.Contains("?") = False _
                  And TextBox1.Text.Contains(">") = False _
                  And TextBox1.Text.Contains("<") = False _
                  And TextBox1.Text.Contains("|") = False _
                  And TextBox1.Text.Contains(quotation) = False Then
                    If My.Computer.FileSystem.FileExists(tempfilename) = False Then
                        ' newfilename gets "notes.rtf" and newfiletxt "notes"; the caller reads
                        ' both after the OK result.
                        Form1.newfilename = TextBox1.Text & ".rtf"
                        Form1.newfiletxt = TextBox1.Text
                        Me.DialogResult = Windows.Forms.DialogResult.OK
                        Me.Close()
                    ElseIf My.Computer.FileSystem.FileExists(tempfilename) = True Then
                        MessageBox.Show("This file already exists. Please provide another filename.", "File Exists", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        ' The existing name is cleared so a new one can be typed.
                        TextBox1.ResetText()
                    End If
                Else
                    MessageBox.Show("A file name cannot contain following characters" & vbCrLf & "\ / : * ? > < | " & quotation, "Invalid Entry", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    ' A name with a forbidden character is cleared too; the empty-name path below
                    ' has nothing to clear.
                    TextBox1.ResetText()
                End If
            ElseIf TextBox1.Text = "" Then
                MessageBox.Show("Please enter a valid name", "Invalid Entry", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
            ' Runs on every path, even after Close, returning the cursor to the name box.
            TextBox1.Focus()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Operation Failed", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Try
            TextBox1.Focus()
            ' The Cancel result leaves Form1's file name fields unchanged.
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
            Me.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Operation Failed", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

End Class
