<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Dialog14
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.code1 = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.code2 = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.code3 = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.code4 = New System.Windows.Forms.TextBox
        Me.code5 = New System.Windows.Forms.TextBox
        Me.activatebttn = New System.Windows.Forms.Button
        Me.getkeybttn = New System.Windows.Forms.Button
        Me.Cancelbttn = New System.Windows.Forms.Button
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.WebBrowser1 = New System.Windows.Forms.WebBrowser
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(242, 15)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Enter the product key to activate the product"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(12, 37)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(83, 15)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Product Key"
        '
        'code1
        '
        Me.code1.Location = New System.Drawing.Point(15, 55)
        Me.code1.Name = "code1"
        Me.code1.Size = New System.Drawing.Size(42, 20)
        Me.code1.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(63, 58)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(10, 13)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "-"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(127, 58)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(10, 13)
        Me.Label4.TabIndex = 5
        Me.Label4.Text = "-"
        '
        'code2
        '
        Me.code2.Location = New System.Drawing.Point(79, 55)
        Me.code2.Name = "code2"
        Me.code2.Size = New System.Drawing.Size(42, 20)
        Me.code2.TabIndex = 4
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(191, 58)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(10, 13)
        Me.Label5.TabIndex = 7
        Me.Label5.Text = "-"
        '
        'code3
        '
        Me.code3.Location = New System.Drawing.Point(143, 55)
        Me.code3.Name = "code3"
        Me.code3.Size = New System.Drawing.Size(42, 20)
        Me.code3.TabIndex = 6
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(255, 58)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(10, 13)
        Me.Label6.TabIndex = 9
        Me.Label6.Text = "-"
        '
        'code4
        '
        Me.code4.Location = New System.Drawing.Point(207, 55)
        Me.code4.Name = "code4"
        Me.code4.Size = New System.Drawing.Size(42, 20)
        Me.code4.TabIndex = 8
        '
        'code5
        '
        Me.code5.Location = New System.Drawing.Point(271, 55)
        Me.code5.Name = "code5"
        Me.code5.Size = New System.Drawing.Size(42, 20)
        Me.code5.TabIndex = 10
        '
        'activatebttn
        '
        Me.activatebttn.Location = New System.Drawing.Point(36, 92)
        Me.activatebttn.Name = "activatebttn"
        Me.activatebttn.Size = New System.Drawing.Size(75, 23)
        Me.activatebttn.TabIndex = 11
        Me.activatebttn.Text = "Activate"
        Me.activatebttn.UseVisualStyleBackColor = True
        '
        'getkeybttn
        '
        Me.getkeybttn.Location = New System.Drawing.Point(117, 92)
        Me.getkeybttn.Name = "getkeybttn"
        Me.getkeybttn.Size = New System.Drawing.Size(96, 23)
        Me.getkeybttn.TabIndex = 12
        Me.getkeybttn.Text = "Buy Product Key"
        Me.getkeybttn.UseVisualStyleBackColor = True
        '
        'Cancelbttn
        '
        Me.Cancelbttn.Location = New System.Drawing.Point(219, 92)
        Me.Cancelbttn.Name = "Cancelbttn"
        Me.Cancelbttn.Size = New System.Drawing.Size(75, 23)
        Me.Cancelbttn.TabIndex = 13
        Me.Cancelbttn.Text = "Close"
        Me.Cancelbttn.UseVisualStyleBackColor = True
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 1
        '
        'WebBrowser1
        '
        Me.WebBrowser1.AllowWebBrowserDrop = False
        Me.WebBrowser1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.WebBrowser1.Location = New System.Drawing.Point(0, 0)
        Me.WebBrowser1.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WebBrowser1.Name = "WebBrowser1"
        Me.WebBrowser1.ScriptErrorsSuppressed = True
        Me.WebBrowser1.Size = New System.Drawing.Size(330, 132)
        Me.WebBrowser1.TabIndex = 14
        Me.WebBrowser1.Url = New System.Uri("http://notes-vendor.example/qnactivate.aspx", System.UriKind.Absolute)
        Me.WebBrowser1.Visible = False
        '
        'Dialog14
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(330, 132)
        Me.ControlBox = False
        Me.Controls.Add(Me.Cancelbttn)
        Me.Controls.Add(Me.getkeybttn)
        Me.Controls.Add(Me.activatebttn)
        Me.Controls.Add(Me.code5)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.code4)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.code3)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.code2)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.code1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.WebBrowser1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Dialog14"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Lanrora QuickNotes (Beta) - Product Activation"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents code1 As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents code2 As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents code3 As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents code4 As System.Windows.Forms.TextBox
    Friend WithEvents code5 As System.Windows.Forms.TextBox
    Friend WithEvents activatebttn As System.Windows.Forms.Button
    Friend WithEvents getkeybttn As System.Windows.Forms.Button
    Friend WithEvents Cancelbttn As System.Windows.Forms.Button
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents WebBrowser1 As System.Windows.Forms.WebBrowser
End Class
