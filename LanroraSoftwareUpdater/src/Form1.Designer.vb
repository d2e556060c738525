<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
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
        Me.components = New System.ComponentModel.Container()
        Dim ListViewItem1 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New System.Windows.Forms.ListViewItem.ListViewSubItem() {New System.Windows.Forms.ListViewItem.ListViewSubItem(Nothing, "SydaVan Contacts"), New System.Windows.Forms.ListViewItem.ListViewSubItem(Nothing, "DISCONNECTED", System.Drawing.SystemColors.WindowText, System.Drawing.SystemColors.Window, New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))), New System.Windows.Forms.ListViewItem.ListViewSubItem(Nothing, "1.0.0.0"), New System.Windows.Forms.ListViewItem.ListViewSubItem(Nothing, "$15")}, -1)
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Dim ListViewItem2 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New System.Windows.Forms.ListViewItem.ListViewSubItem() {New System.Windows.Forms.ListViewItem.ListViewSubItem(Nothing, "LanveZa", System.Drawing.SystemColors.WindowText, System.Drawing.SystemColors.Window, New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))), New System.Windows.Forms.ListViewItem.ListViewSubItem(Nothing, "DISCONNECTED", System.Drawing.SystemColors.WindowText, System.Drawing.SystemColors.Window, New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))), New System.Windows.Forms.ListViewItem.ListViewSubItem(Nothing, "1.0.0.4"), New System.Windows.Forms.ListViewItem.ListViewSubItem(Nothing, "$10")}, -1)
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.checkupdatesbttn = New System.Windows.Forms.Button
        Me.updatesdetailslinklabel = New System.Windows.Forms.LinkLabel
        Me.updatechecklabel = New System.Windows.Forms.Label
        Me.installupdatesbttn = New System.Windows.Forms.Button
        Me.updatestatuslabel = New System.Windows.Forms.Label
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.cmhelpbttn = New System.Windows.Forms.Button
        Me.launchcmbttn = New System.Windows.Forms.Button
        Me.cmmorelabel = New System.Windows.Forms.LinkLabel
        Me.cmoverviewlabel = New System.Windows.Forms.Label
        Me.cmlistview = New System.Windows.Forms.ListView
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader4 = New System.Windows.Forms.ColumnHeader
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.qnmorelabel = New System.Windows.Forms.LinkLabel
        Me.qnoverview = New System.Windows.Forms.Label
        Me.qnhelpbttn = New System.Windows.Forms.Button
        Me.qnawardbttn = New System.Windows.Forms.Button
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.launchqnbttn = New System.Windows.Forms.Button
        Me.qnlistview = New System.Windows.Forms.ListView
        Me.ColumnHeader5 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader6 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader7 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader8 = New System.Windows.Forms.ColumnHeader
        Me.WebBrowser1 = New System.Windows.Forms.WebBrowser
        Me.NotifyIcon1 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.aboutsu = New System.Windows.Forms.ToolStripMenuItem
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 1
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(684, 391)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.checkupdatesbttn)
        Me.TabPage1.Controls.Add(Me.updatesdetailslinklabel)
        Me.TabPage1.Controls.Add(Me.updatechecklabel)
        Me.TabPage1.Controls.Add(Me.installupdatesbttn)
        Me.TabPage1.Controls.Add(Me.updatestatuslabel)
        Me.TabPage1.Controls.Add(Me.ProgressBar1)
        Me.TabPage1.Controls.Add(Me.GroupBox3)
        Me.TabPage1.Controls.Add(Me.GroupBox2)
        Me.TabPage1.Controls.Add(Me.WebBrowser1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(676, 365)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Installed Software(s)"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'checkupdatesbttn
        '
        Me.checkupdatesbttn.Location = New System.Drawing.Point(132, 301)
        Me.checkupdatesbttn.Name = "checkupdatesbttn"
        Me.checkupdatesbttn.Size = New System.Drawing.Size(119, 23)
        Me.checkupdatesbttn.TabIndex = 3
        Me.checkupdatesbttn.Text = "Check for Update(s)"
        Me.checkupdatesbttn.UseVisualStyleBackColor = True
        '
        'updatesdetailslinklabel
        '
        Me.updatesdetailslinklabel.AutoSize = True
        Me.updatesdetailslinklabel.Location = New System.Drawing.Point(9, 342)
        Me.updatesdetailslinklabel.Name = "updatesdetailslinklabel"
        Me.updatesdetailslinklabel.Size = New System.Drawing.Size(65, 13)
        Me.updatesdetailslinklabel.TabIndex = 7
        Me.updatesdetailslinklabel.TabStop = True
        Me.updatesdetailslinklabel.Text = "View Details"
        Me.updatesdetailslinklabel.Visible = False
        '
        'updatechecklabel
        '
        Me.updatechecklabel.AutoSize = True
        Me.updatechecklabel.Location = New System.Drawing.Point(547, 302)
        Me.updatechecklabel.Name = "updatechecklabel"
        Me.updatechecklabel.Size = New System.Drawing.Size(123, 13)
        Me.updatechecklabel.TabIndex = 4
        Me.updatechecklabel.Text = "Checking for update(s)..."
        Me.updatechecklabel.Visible = False
        '
        'installupdatesbttn
        '
        Me.installupdatesbttn.Enabled = False
        Me.installupdatesbttn.Location = New System.Drawing.Point(12, 301)
        Me.installupdatesbttn.Name = "installupdatesbttn"
        Me.installupdatesbttn.Size = New System.Drawing.Size(114, 23)
        Me.installupdatesbttn.TabIndex = 2
        Me.installupdatesbttn.Text = "Install Update(s)"
        Me.installupdatesbttn.UseVisualStyleBackColor = True
        '
        'updatestatuslabel
        '
        Me.updatestatuslabel.AutoSize = True
        Me.updatestatuslabel.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.updatestatuslabel.Location = New System.Drawing.Point(9, 327)
        Me.updatestatuslabel.Name = "updatestatuslabel"
        Me.updatestatuslabel.Size = New System.Drawing.Size(219, 15)
        Me.updatestatuslabel.TabIndex = 6
        Me.updatestatuslabel.Text = "You are not connected to the Internet."
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(550, 318)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(120, 23)
        Me.ProgressBar1.Step = 50
        Me.ProgressBar1.TabIndex = 5
        Me.ProgressBar1.Visible = False
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.PictureBox2)
        Me.GroupBox3.Controls.Add(Me.cmhelpbttn)
        Me.GroupBox3.Controls.Add(Me.launchcmbttn)
        Me.GroupBox3.Controls.Add(Me.cmmorelabel)
        Me.GroupBox3.Controls.Add(Me.cmoverviewlabel)
        Me.GroupBox3.Controls.Add(Me.cmlistview)
        Me.GroupBox3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.GroupBox3.Location = New System.Drawing.Point(3, 147)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(670, 144)
        Me.GroupBox3.TabIndex = 1
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Lanrora Contact Manager"
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = My.Resources.Resources.cmicon
        Me.PictureBox2.Location = New System.Drawing.Point(623, 99)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(41, 39)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 37
        Me.PictureBox2.TabStop = False
        '
        'cmhelpbttn
        '
        Me.cmhelpbttn.BackColor = System.Drawing.Color.White
        Me.cmhelpbttn.Location = New System.Drawing.Point(502, 73)
        Me.cmhelpbttn.Name = "cmhelpbttn"
        Me.cmhelpbttn.Size = New System.Drawing.Size(75, 23)
        Me.cmhelpbttn.TabIndex = 8
        Me.cmhelpbttn.Text = "Help"
        Me.cmhelpbttn.UseVisualStyleBackColor = False
        '
        'launchcmbttn
        '
        Me.launchcmbttn.BackColor = System.Drawing.Color.White
        Me.launchcmbttn.Location = New System.Drawing.Point(421, 73)
        Me.launchcmbttn.Name = "launchcmbttn"
        Me.launchcmbttn.Size = New System.Drawing.Size(75, 23)
        Me.launchcmbttn.TabIndex = 7
        Me.launchcmbttn.Text = "Launch"
        Me.launchcmbttn.UseVisualStyleBackColor = False
        '
        'cmmorelabel
        '
        Me.cmmorelabel.AutoSize = True
        Me.cmmorelabel.Location = New System.Drawing.Point(295, 58)
        Me.cmmorelabel.Name = "cmmorelabel"
        Me.cmmorelabel.Size = New System.Drawing.Size(41, 15)
        Me.cmmorelabel.TabIndex = 3
        Me.cmmorelabel.TabStop = True
        Me.cmmorelabel.Text = "MORE"
        '
        'cmoverviewlabel
        '
        Me.cmoverviewlabel.AutoSize = True
        Me.cmoverviewlabel.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmoverviewlabel.Location = New System.Drawing.Point(6, 43)
        Me.cmoverviewlabel.Name = "cmoverviewlabel"
        Me.cmoverviewlabel.Size = New System.Drawing.Size(314, 30)
        Me.cmoverviewlabel.TabIndex = 2
        Me.cmoverviewlabel.Text = "Provides a convenient interface to manage your contacts" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "and store imp" & _
            "ortant information about your contacts."
        '
        'cmlistview
        '
        Me.cmlistview.AutoArrange = False
        Me.cmlistview.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4})
        Me.cmlistview.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmlistview.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmlistview.GridLines = True
        Me.cmlistview.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.cmlistview.HideSelection = False
        Me.cmlistview.Items.AddRange(New System.Windows.Forms.ListViewItem() {ListViewItem1})
        Me.cmlistview.Location = New System.Drawing.Point(3, 17)
        Me.cmlistview.MultiSelect = False
        Me.cmlistview.Name = "cmlistview"
        Me.cmlistview.ShowGroups = False
        Me.cmlistview.Size = New System.Drawing.Size(664, 124)
        Me.cmlistview.TabIndex = 1
        Me.cmlistview.TabStop = False
        Me.cmlistview.UseCompatibleStateImageBehavior = False
        Me.cmlistview.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Overview"
        Me.ColumnHeader1.Width = 358
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Updates Available"
        Me.ColumnHeader2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader2.Width = 133
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Installed Version"
        Me.ColumnHeader3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader3.Width = 109
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "Price"
        Me.ColumnHeader4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.qnmorelabel)
        Me.GroupBox2.Controls.Add(Me.qnoverview)
        Me.GroupBox2.Controls.Add(Me.qnhelpbttn)
        Me.GroupBox2.Controls.Add(Me.qnawardbttn)
        Me.GroupBox2.Controls.Add(Me.PictureBox1)
        Me.GroupBox2.Controls.Add(Me.launchqnbttn)
        Me.GroupBox2.Controls.Add(Me.qnlistview)
        Me.GroupBox2.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBox2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.GroupBox2.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(670, 144)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "LanveZa"
        '
        'qnmorelabel
        '
        Me.qnmorelabel.AutoSize = True
        Me.qnmorelabel.Location = New System.Drawing.Point(311, 73)
        Me.qnmorelabel.Name = "qnmorelabel"
        Me.qnmorelabel.Size = New System.Drawing.Size(41, 15)
        Me.qnmorelabel.TabIndex = 3
        Me.qnmorelabel.TabStop = True
        Me.qnmorelabel.Text = "MORE"
        '
        'qnoverview
        '
        Me.qnoverview.AutoSize = True
        Me.qnoverview.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qnoverview.Location = New System.Drawing.Point(6, 43)
        Me.qnoverview.Name = "qnoverview"
        Me.qnoverview.Size = New System.Drawing.Size(346, 45)
        Me.qnoverview.TabIndex = 2
        Me.qnoverview.Text = "This word processor allows easy management of documents." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "It opens each docu" & _
            "ment in a separate tab, which sets this" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "softw" & _
            "are apart from other word processing softwares."
        '
        'qnhelpbttn
        '
        Me.qnhelpbttn.BackColor = System.Drawing.Color.White
        Me.qnhelpbttn.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qnhelpbttn.Location = New System.Drawing.Point(502, 81)
        Me.qnhelpbttn.Name = "qnhelpbttn"
        Me.qnhelpbttn.Size = New System.Drawing.Size(75, 23)
        Me.qnhelpbttn.TabIndex = 8
        Me.qnhelpbttn.Text = "Help"
        Me.qnhelpbttn.UseVisualStyleBackColor = False
        '
        'qnawardbttn
        '
        Me.qnawardbttn.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me.qnawardbttn.Location = New System.Drawing.Point(450, 105)
        Me.qnawardbttn.Name = "qnawardbttn"
        Me.qnawardbttn.Size = New System.Drawing.Size(94, 30)
        Me.qnawardbttn.TabIndex = 9
        Me.qnawardbttn.Text = "AWARDS"
        Me.qnawardbttn.UseVisualStyleBackColor = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(623, 99)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(41, 39)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 4
        Me.PictureBox1.TabStop = False
        '
        'launchqnbttn
        '
        Me.launchqnbttn.BackColor = System.Drawing.Color.White
        Me.launchqnbttn.Location = New System.Drawing.Point(421, 81)
        Me.launchqnbttn.Name = "launchqnbttn"
        Me.launchqnbttn.Size = New System.Drawing.Size(75, 23)
        Me.launchqnbttn.TabIndex = 7
        Me.launchqnbttn.Text = "Launch"
        Me.launchqnbttn.UseVisualStyleBackColor = False
        '
        'qnlistview
        '
        Me.qnlistview.AutoArrange = False
        Me.qnlistview.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader5, Me.ColumnHeader6, Me.ColumnHeader7, Me.ColumnHeader8})
        Me.qnlistview.Dock = System.Windows.Forms.DockStyle.Fill
        Me.qnlistview.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qnlistview.GridLines = True
        Me.qnlistview.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.qnlistview.HideSelection = False
        Me.qnlistview.Items.AddRange(New System.Windows.Forms.ListViewItem() {ListViewItem2})
        Me.qnlistview.Location = New System.Drawing.Point(3, 17)
        Me.qnlistview.MultiSelect = False
        Me.qnlistview.Name = "qnlistview"
        Me.qnlistview.ShowGroups = False
        Me.qnlistview.Size = New System.Drawing.Size(664, 124)
        Me.qnlistview.TabIndex = 1
        Me.qnlistview.TabStop = False
        Me.qnlistview.UseCompatibleStateImageBehavior = False
        Me.qnlistview.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "Overview"
        Me.ColumnHeader5.Width = 358
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "Updates Available"
        Me.ColumnHeader6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader6.Width = 133
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Text = "Installed Version"
        Me.ColumnHeader7.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader7.Width = 109
        '
        'ColumnHeader8
        '
        Me.ColumnHeader8.Text = "Price"
        Me.ColumnHeader8.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'WebBrowser1
        '
        Me.WebBrowser1.AllowWebBrowserDrop = False
        Me.WebBrowser1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.WebBrowser1.Location = New System.Drawing.Point(3, 3)
        Me.WebBrowser1.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WebBrowser1.Name = "WebBrowser1"
        Me.WebBrowser1.ScriptErrorsSuppressed = True
        Me.WebBrowser1.Size = New System.Drawing.Size(670, 359)
        Me.WebBrowser1.TabIndex = 0
        Me.WebBrowser1.Visible = False
        '
        'NotifyIcon1
        '
        Me.NotifyIcon1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.NotifyIcon1.Icon = CType(resources.GetObject("NotifyIcon1.Icon"), System.Drawing.Icon)
        Me.NotifyIcon1.Text = "Lanrora Software Updater"
        Me.NotifyIcon1.Visible = True
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.aboutsu})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(108, 26)
        '
        'aboutsu
        '
        Me.aboutsu.Name = "aboutsu"
        Me.aboutsu.Size = New System.Drawing.Size(107, 22)
        Me.aboutsu.Text = "About"
        '
        'BackgroundWorker1
        '
        Me.BackgroundWorker1.WorkerSupportsCancellation = True
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(684, 391)
        Me.Controls.Add(Me.TabControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Lanrora SoftwareUpdater (Beta)"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents NotifyIcon1 As System.Windows.Forms.NotifyIcon
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents aboutsu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents checkupdatesbttn As System.Windows.Forms.Button
    Friend WithEvents updatesdetailslinklabel As System.Windows.Forms.LinkLabel
    Friend WithEvents updatechecklabel As System.Windows.Forms.Label
    Friend WithEvents installupdatesbttn As System.Windows.Forms.Button
    Friend WithEvents updatestatuslabel As System.Windows.Forms.Label
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents cmhelpbttn As System.Windows.Forms.Button
    Friend WithEvents launchcmbttn As System.Windows.Forms.Button
    Friend WithEvents cmmorelabel As System.Windows.Forms.LinkLabel
    Friend WithEvents cmoverviewlabel As System.Windows.Forms.Label
    Friend WithEvents cmlistview As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents qnmorelabel As System.Windows.Forms.LinkLabel
    Friend WithEvents qnoverview As System.Windows.Forms.Label
    Friend WithEvents qnhelpbttn As System.Windows.Forms.Button
    Friend WithEvents qnawardbttn As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents launchqnbttn As System.Windows.Forms.Button
    Friend WithEvents qnlistview As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader7 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader8 As System.Windows.Forms.ColumnHeader
    Friend WithEvents WebBrowser1 As System.Windows.Forms.WebBrowser
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker

End Class
