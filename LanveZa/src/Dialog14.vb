''' <summary>
''' Runs a product activation dialog where a key is typed in five segment boxes and checked against
''' the text of the page loaded in WebBrowser1. Each segment box upper-cases its text when it loses
''' focus, before activatebttn compares it against that page. A successful check stores the activate
''' flag in My.Settings. Timer1 keeps activatebttn disabled while every segment is empty or once
''' that flag is set. The get-key button shows instructions, then opens Form3.
''' </summary>
Public Class Dialog14

    ''' <summary>
    ''' Clearing all five boxes lets the next Timer1 tick find every segment empty and keep
    ''' activatebttn disabled until something is typed.
    ''' </summary>
    Private Sub Dialog16_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try

            code1.Text = ""
            code2.Text = ""
            code3.Text = ""
            code4.Text = ""
            code5.Text = ""

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Operation Failed", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    Private Sub activatebttn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles activatebttn.Click
        Try
            ' Each segment is searched for separately, anywhere in the page's raw HTML and
            ' case-sensitively, so their order and adjacency are not checked. For example, "AB12"
            ' and "CD34" both match a page containing "CD34-AB12". An empty segment counts as
            ' found, since String.Contains with an empty string returns True.
            If WebBrowser1.DocumentText.Contains(code1.Text) = True AndAlso WebBrowser1.DocumentText.Contains(code2.Text) = True AndAlso WebBrowser1.DocumentText.Contains(code3.Text) = True AndAlso WebBrowser1.DocumentText.Contains(code4.Text) = True AndAlso WebBrowser1.DocumentText.Contains(code5.Text) = True Then

                MessageBox.Show("Product Successfully Activated." & vbNewLine & "Please keep a copy of this product key for future reference", "Activation Successful", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' Disabling here takes effect at once; Timer1 keeps it disabled afterwards because
                ' it reads the saved flag.
                activatebttn.Enabled = False

                My.Settings.activate = True
                ' Save writes the flag to the user settings store so it persists after the
                ' application restarts.
                My.Settings.Save()


            Else
                MessageBox.Show("Invalid Product Key.", "Invalid Product Key", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Operation Failed", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    Private Sub cancelbttn_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cancelbttn.Click
        Try
            ' Setting Cancel lets a caller that opened this dialog with ShowDialog tell it was
            ' dismissed.
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
            Me.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Operation Failed", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    Private Sub getkeybttn_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles getkeybttn.Click
        Try
            MessageBox.Show("Activation Instructions:" _
                            & vbNewLine & vbNewLine _
                            & "1) After buying the product key, click on ' Return to LanroraDesign ' button, if you are not automatically redirected to ' Product Activation Key ' webpage." _
                            & vbNewLine & vbNewLine _
                            & "2) After navigating to the ' Product Activation Key' webpage, do as instructed to activate the product.", _
                            "Product Activation Instructions", MessageBoxButtons.OK, MessageBoxIcon.Information)

            ' Form3 opens modelessly only after the instructions box is closed, because
            ' MessageBox.Show blocks until then.
            Form3.Show()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Operation Failed", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Try
            ' The button is enabled only when at least one segment has text and the product is not
            ' yet activated. For example, with only code3 = "X" and activate False, the code falls
            ' through and enables it.
            If code1.Text = "" AndAlso code2.Text = "" AndAlso code3.Text = "" AndAlso code4.Text = "" AndAlso code5.Text = "" Then
                activatebttn.Enabled = False
                Exit Sub
            Else
                If My.Settings.activate = True Then
                    activatebttn.Enabled = False
                    Exit Sub
                End If
            End If

            activatebttn.Enabled = True
        Catch ex As Exception
            ' Stopping the timer first keeps later ticks from raising more error boxes while this
            ' one is shown, before the whole application exits.
            Timer1.Enabled = False
            MessageBox.Show(ex.Message, "Operation Failed", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Application.Exit()
        End Try
    End Sub

    Private Sub code1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles code1.LostFocus
        Try
            Dim str As String
            str = code1.Text
            ' ToUpper uses the current culture, so the stored text can differ from invariant
            ' upper-casing for some letters.
            str = str.ToUpper()
            code1.Text = str
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Operation Failed", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    Private Sub code2_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles code2.LostFocus
        Try
            Dim str As String
            str = code2.Text
            str = str.ToUpper()
            code2.Text = str
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Operation Failed", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    Private Sub code3_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles code3.LostFocus
        Try
            Dim str As String
            str = code3.Text
            str = str.ToUpper()
            code3.Text = str
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Operation Failed", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    Private Sub code4_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles code4.LostFocus
        Try
            Dim str As String
            str = code4.Text
            str = str.ToUpper()
            code4.Text = str
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Operation Failed", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    Private Sub code5_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles code5.LostFocus
        Try
            Dim str As String
            str = code5.Text
            ' The same upper-casing as for code1 is applied to the last segment, so all five
            ' segments reach the comparison in upper case.
            str = str.ToUpper()
            code5.Text = str
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Operation Failed", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

End Class
