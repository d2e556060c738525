''' <summary>
''' Tabs act as actions when they are entered: the second tab loads a feedback page into
''' WebBrowser1, and the third opens AboutBox1 modally and switches back to the first tab if that
''' dialog closes with OK. Any failure is shown in an error box.
''' </summary>
Public Class Form3

    Private Sub TabPage2_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabPage2.Enter
        Try
            WebBrowser1.Navigate("http://support-portal.example/feedback.aspx")
        Catch ex As Exception
            MessageBox.Show("Operation Failed." & vbCrLf & ex.Message, "Invalid Operation", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub TabPage3_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabPage3.Enter
        Try
            If My.Forms.AboutBox1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                TabControl1.SelectedTab = TabPage1
            End If
        Catch ex As Exception
            MessageBox.Show("Operation Failed." & vbCrLf & ex.Message, "Invalid Operation", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
End Class
