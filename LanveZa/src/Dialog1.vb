''' <summary>
''' Asks for a new file's name and type, then hands them to Form1 if the name is usable.
''' OK_Button_Click checks for characters Windows forbids in file names. It picks .rtf or .txt from
''' the combo text, rejects empty or extension-only names, and refuses a name already in
''' Form1.defdir. Only a name passing every check is written to Form1.newfilename and
''' Form1.newfiletxt, and the dialog closes with OK. Any rejection shows a message and keeps the
''' dialog open.
''' </summary>
Public Class Dialog1

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Try
            ' Starts as the bare name; it is replaced only when the combo text names an extension,
            ' so with neither extension the existence check tests the name without one.
            Dim tempfilename As String = Form1.defdir & "\" & TextBox1.Text
            Dim quotation As Char = Chr(34)
            ' VB's And evaluates every Contains call; one forbidden character sends control to the
            ' Else message.
            If TextBox1.Text.Contains("\") = False _
                      And TextBox1.Text.Contains("/") = False _
                      And TextBox1.Text.Contains(":") = False _
                      And TextBox1.Text.Contains("*") = False _
                      And TextBox1.Text.Contains("?") = False _
                      And TextBox1.Text.Contains(">") = False _
                      And TextBox1.Text.Contains("<") = False _
                      And TextBox1.Text.Contains("|") = False _
                      And TextBox1.Text.Contains(quotation) = False Then
                ' .rtf is tested before .txt; e.g. "notes" with a .rtf entry gives
                ' defdir\notes.rtf.
                If ComboBox1.Text.Contains(".rtf") Then
                    tempfilename = Form1.defdir & "\" & TextBox1.Text & ".rtf"
                ElseIf ComboBox1.Text.Contains(".txt") Then
                    tempfilename = Form1.defdir & "\" & TextBox1.Text & ".txt"
                End If
                ' Runs after the character check, so an empty name, an unchosen type, or a name
                ' that is only ".txt" or ".rtf" gets the invalid-filename message.
                If TextBox1.Text <> "" _
                   And ComboBox1.Text <> "" _
                   And TextBox1.Text <> ".txt" _
                   And TextBox1.Text <> ".rtf" Then
                    ' For "notes" as .rtf, newfilename becomes "notes.rtf" and newfiletxt "notes";
                    ' the caller reads them after the OK result.
                    If System.IO.File.Exists(tempfilename) = False Then
                        If ComboBox1.Text.Contains(".rtf") Then
                            Form1.newfilename = TextBox1.Text & ".rtf"
                            Form1.newfiletxt = TextBox1.Text
                            Me.DialogResult = Windows.Forms.DialogResult.OK
                            Me.Close()
                        ElseIf ComboBox1.Text.Contains(".txt") Then
                            Form1.newfilename = TextBox1.Text & ".txt"
                            Form1.newfiletxt = TextBox1.Text
                            Me.DialogResult = Windows.Forms.DialogResult.OK
                            Me.Close()
                        End If
                    ElseIf System.IO.File.Exists(tempfilename) = True Then
                        MessageBox.Show("This file already exists. Please provide a different name.", "File Already Exists", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        ' Only the duplicate name is cleared; the chosen type stays and the dialog
                        ' stays open.
                        TextBox1.ResetText()
                    End If
                ElseIf TextBox1.Text = "" _
                   Or ComboBox1.Text = "" _
                   Or TextBox1.Text = ".txt" _
                   Or TextBox1.Text = ".rtf" Then
                    MessageBox.Show("Invalid filename. Please provide a valid filename to continue", "Invalid Entry", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
            Else : MessageBox.Show("A file name cannot contain following characters" & vbCrLf & "\ / : * ? > < | " & quotation, "Invalid Entry", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
            ' Runs on every path, even after Close, returning the cursor to the name box when the
            ' dialog stays open.
            TextBox1.Focus()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Operation Failed", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Try
            TextBox1.Focus()
            ' The Cancel result leaves Form1.newfilename and newfiletxt with their earlier values.
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
            Me.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Operation Failed", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub Dialog1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Clears both fields on load, so the dialog opens with no name and no type chosen.
            TextBox1.ResetText()
            ComboBox1.ResetText()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Operation Failed", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

End Class
