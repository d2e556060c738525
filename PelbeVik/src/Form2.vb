''' <summary>
''' Keeps a browser window's navigation controls in step with WebBrowser1's events. Navigating shows
''' Label1 and disables refreshbttn while a page loads. DocumentCompleted hides Label1, re-enables
''' refreshbttn and sets backbttn and fwdbttn from the control's history. The three buttons call
''' GoBack, GoForward and Refresh, and every handler catches its own exceptions and shows them in a
''' warning box instead of letting them escape.
''' </summary>
Public Class Form2

    ''' <summary>
    ''' Each of the three Try blocks is separate, so if one step throws, the remaining buttons are
    ''' still updated for the new page.
    ''' </summary>
    Private Sub WebBrowser1_DocumentCompleted(ByVal sender As System.Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles WebBrowser1.DocumentCompleted
        Try
            Label1.Visible = False
            refreshbttn.Enabled = True
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Operation Failed", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
        Try
            ' History changes only through navigation, so both buttons are re-read after each
            ' load; for example, after the first page loads CanGoBack is False, so backbttn stays
            ' disabled.
            If WebBrowser1.CanGoBack = True Then
                backbttn.Enabled = True
            ElseIf WebBrowser1.CanGoBack = False Then
                backbttn.Enabled = False
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Operation Failed", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
        Try
            If WebBrowser1.CanGoForward = True Then
                fwdbttn.Enabled = True
            ElseIf WebBrowser1.CanGoForward = False Then
                fwdbttn.Enabled = False
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Operation Failed", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    ''' <summary>
    ''' This runs before a load starts; refreshbttn stays disabled until DocumentCompleted turns it
    ''' back on.
    ''' </summary>
    Private Sub WebBrowser1_Navigating(ByVal sender As System.Object, ByVal e As System.Windows.Forms.WebBrowserNavigatingEventArgs) Handles WebBrowser1.Navigating
        Try
            Label1.Visible = True
            refreshbttn.Enabled = False
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Operation Failed", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    Private Sub backbttn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles backbttn.Click
        Try
            WebBrowser1.GoBack()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Operation Failed", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    Private Sub fwdbttn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fwdbttn.Click
        Try
            WebBrowser1.GoForward()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Operation Failed", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    Private Sub refreshbttn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles refreshbttn.Click
        Try
            WebBrowser1.Refresh()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Operation Failed", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

End Class
