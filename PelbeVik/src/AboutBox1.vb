''' <summary>
''' The About box: the program's title, version, copyright, company name and description, taken
''' from My.Application.Info of the program that compiles this file, with an OK button.
''' </summary>
Public Class AboutBox1
    Inherits System.Windows.Forms.Form

    Friend WithEvents InfoLabel As New System.Windows.Forms.Label
    Friend WithEvents OKButton As New System.Windows.Forms.Button

    Public Sub New()
        Me.Text = "About " & My.Application.Info.Title
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.ClientSize = New System.Drawing.Size(360, 160)
        Me.InfoLabel.SetBounds(12, 12, 336, 100)
        Me.InfoLabel.Text = My.Application.Info.Title & vbNewLine & "Version " & My.Application.Info.Version.ToString & vbNewLine & My.Application.Info.Copyright & vbNewLine & My.Application.Info.CompanyName & vbNewLine & My.Application.Info.Description
        Me.OKButton.SetBounds(273, 125, 75, 23)
        Me.OKButton.Text = "OK"
        Me.OKButton.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.AcceptButton = Me.OKButton
        Me.CancelButton = Me.OKButton
        Me.Controls.Add(Me.InfoLabel)
        Me.Controls.Add(Me.OKButton)
    End Sub

End Class
