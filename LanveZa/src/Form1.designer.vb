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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.Tabcontrolctxmenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.renametab = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator
        Me.removetab = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator14 = New System.Windows.Forms.ToolStripSeparator
        Me.closetab = New System.Windows.Forms.ToolStripMenuItem
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.TabControl2 = New System.Windows.Forms.TabControl
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.defforecolorbttn = New System.Windows.Forms.Button
        Me.deffontbttn = New System.Windows.Forms.Button
        Me.defforecolortxtbox = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.deffontsizetxtbox = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.deffontnametxtbox = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.controlboxchk = New System.Windows.Forms.CheckBox
        Me.detecturl = New System.Windows.Forms.CheckBox
        Me.wordwrap = New System.Windows.Forms.CheckBox
        Me.dragdropitem = New System.Windows.Forms.CheckBox
        Me.accepttab = New System.Windows.Forms.CheckBox
        Me.loadfiles = New System.Windows.Forms.CheckBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.savesetting = New System.Windows.Forms.Button
        Me.ziptxtbox = New System.Windows.Forms.MaskedTextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.countrytxtbox = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.statetxtbox = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.citytxtbox = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.streettxtbox = New System.Windows.Forms.TextBox
        Me.cellphtxtbox = New System.Windows.Forms.MaskedTextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.workphtxtbox = New System.Windows.Forms.MaskedTextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.homephtxtbox = New System.Windows.Forms.MaskedTextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.emailtxtbox = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.nametxtbox = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.backbttn = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.fwdbttn = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.stopbttn = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.refreshbttn = New System.Windows.Forms.ToolStripButton
        Me.WebBrowser1 = New System.Windows.Forms.WebBrowser
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.WebBrowser2 = New System.Windows.Forms.WebBrowser
        Me.RichTextBox1 = New System.Windows.Forms.RichTextBox
        Me.rtfctxmenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.cuts2 = New System.Windows.Forms.ToolStripMenuItem
        Me.copys2 = New System.Windows.Forms.ToolStripMenuItem
        Me.pastes2 = New System.Windows.Forms.ToolStripMenuItem
        Me.clears2 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator
        Me.selects2 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator
        Me.txtfont2 = New System.Windows.Forms.ToolStripMenuItem
        Me.txtparagraph2 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator
        Me.txtfind2 = New System.Windows.Forms.ToolStripMenuItem
        Me.findreplace2 = New System.Windows.Forms.ToolStripMenuItem
        Me.richtextbox2 = New RichTextBoxPrintCtrl.RichTextBoxPrintCtrl.RichTextBoxPrintCtrl
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.currentfile = New System.Windows.Forms.ToolStripStatusLabel
        Me.progressbar2 = New System.Windows.Forms.ToolStripProgressBar
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.filemenu = New System.Windows.Forms.ToolStripMenuItem
        Me.newfile = New System.Windows.Forms.ToolStripMenuItem
        Me.openfile = New System.Windows.Forms.ToolStripMenuItem
        Me.removeall = New System.Windows.Forms.ToolStripMenuItem
        Me.toolStripSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.savefile = New System.Windows.Forms.ToolStripMenuItem
        Me.autosave = New System.Windows.Forms.ToolStripMenuItem
        Me.toolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.btnPrint = New System.Windows.Forms.ToolStripMenuItem
        Me.btnPrintPreview = New System.Windows.Forms.ToolStripMenuItem
        Me.btnPageSetup = New System.Windows.Forms.ToolStripMenuItem
        Me.toolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.exitapp = New System.Windows.Forms.ToolStripMenuItem
        Me.editmenu = New System.Windows.Forms.ToolStripMenuItem
        Me.undos = New System.Windows.Forms.ToolStripMenuItem
        Me.redos = New System.Windows.Forms.ToolStripMenuItem
        Me.toolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator
        Me.cuts = New System.Windows.Forms.ToolStripMenuItem
        Me.copys = New System.Windows.Forms.ToolStripMenuItem
        Me.pastes = New System.Windows.Forms.ToolStripMenuItem
        Me.clears = New System.Windows.Forms.ToolStripMenuItem
        Me.toolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator
        Me.selects = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator
        Me.clearclip = New System.Windows.Forms.ToolStripMenuItem
        Me.formatmenu = New System.Windows.Forms.ToolStripMenuItem
        Me.txtfont = New System.Windows.Forms.ToolStripMenuItem
        Me.txthighlight = New System.Windows.Forms.ToolStripMenuItem
        Me.highlighter = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator
        Me.highlightcolor = New System.Windows.Forms.ToolStripMenuItem
        Me.txtparagraph = New System.Windows.Forms.ToolStripMenuItem
        Me.findmenu = New System.Windows.Forms.ToolStripMenuItem
        Me.txtfind = New System.Windows.Forms.ToolStripMenuItem
        Me.findreplace = New System.Windows.Forms.ToolStripMenuItem
        Me.findfile = New System.Windows.Forms.ToolStripMenuItem
        Me.insertmenu = New System.Windows.Forms.ToolStripMenuItem
        Me.insertimg = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.NotifyIcon1 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.notifyctxmenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.showapp = New System.Windows.Forms.ToolStripMenuItem
        Me.hideapp = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator15 = New System.Windows.Forms.ToolStripSeparator
        Me.read = New System.Windows.Forms.ToolStripMenuItem
        Me.newpass = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator16 = New System.Windows.Forms.ToolStripSeparator
        Me.loadback = New System.Windows.Forms.ToolStripMenuItem
        Me.backdata = New System.Windows.Forms.ToolStripMenuItem
        Me.clearbackup = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator17 = New System.Windows.Forms.ToolStripSeparator
        Me.showtop = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator18 = New System.Windows.Forms.ToolStripSeparator
        Me.restoredef = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator19 = New System.Windows.Forms.ToolStripSeparator
        Me.aboutapp = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator20 = New System.Windows.Forms.ToolStripSeparator
        Me.exitapp2 = New System.Windows.Forms.ToolStripMenuItem
        Me.OpenFileDialog2 = New System.Windows.Forms.OpenFileDialog
        Me.FontDialog1 = New System.Windows.Forms.FontDialog
        Me.FontDialog2 = New System.Windows.Forms.FontDialog
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog
        Me.PageSetupDialog1 = New System.Windows.Forms.PageSetupDialog
        Me.TabControl1.SuspendLayout()
        Me.Tabcontrolctxmenu.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabControl2.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.rtfctxmenu.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.notifyctxmenu.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.ContextMenuStrip = Me.Tabcontrolctxmenu
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(0, 24)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(518, 436)
        Me.TabControl1.TabIndex = 1
        '
        'Tabcontrolctxmenu
        '
        Me.Tabcontrolctxmenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.renametab, Me.ToolStripSeparator13, Me.removetab, Me.ToolStripSeparator14, Me.closetab})
        Me.Tabcontrolctxmenu.Name = "Tabcontrolctxmenu"
        Me.Tabcontrolctxmenu.Size = New System.Drawing.Size(118, 82)
        '
        'renametab
        '
        Me.renametab.Name = "renametab"
        Me.renametab.Size = New System.Drawing.Size(117, 22)
        Me.renametab.Text = "Rename"
        '
        'ToolStripSeparator13
        '
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        Me.ToolStripSeparator13.Size = New System.Drawing.Size(114, 6)
        '
        'removetab
        '
        Me.removetab.Name = "removetab"
        Me.removetab.Size = New System.Drawing.Size(117, 22)
        Me.removetab.Text = "Remove"
        '
        'ToolStripSeparator14
        '
        Me.ToolStripSeparator14.Name = "ToolStripSeparator14"
        Me.ToolStripSeparator14.Size = New System.Drawing.Size(114, 6)
        '
        'closetab
        '
        Me.closetab.Name = "closetab"
        Me.closetab.Size = New System.Drawing.Size(117, 22)
        Me.closetab.Text = "Close"
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.TabControl2)
        Me.TabPage1.Controls.Add(Me.RichTextBox1)
        Me.TabPage1.Controls.Add(Me.richtextbox2)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(510, 410)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Start Page"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'TabControl2
        '
        Me.TabControl2.Controls.Add(Me.TabPage2)
        Me.TabControl2.Controls.Add(Me.TabPage3)
        Me.TabControl2.Controls.Add(Me.TabPage4)
        Me.TabControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl2.Location = New System.Drawing.Point(3, 3)
        Me.TabControl2.Name = "TabControl2"
        Me.TabControl2.SelectedIndex = 0
        Me.TabControl2.Size = New System.Drawing.Size(504, 404)
        Me.TabControl2.TabIndex = 1
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.GroupBox2)
        Me.TabPage2.Controls.Add(Me.GroupBox1)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(496, 378)
        Me.TabPage2.TabIndex = 0
        Me.TabPage2.Text = "User Information & Application Settings"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.defforecolorbttn)
        Me.GroupBox2.Controls.Add(Me.deffontbttn)
        Me.GroupBox2.Controls.Add(Me.defforecolortxtbox)
        Me.GroupBox2.Controls.Add(Me.Label13)
        Me.GroupBox2.Controls.Add(Me.deffontsizetxtbox)
        Me.GroupBox2.Controls.Add(Me.Label12)
        Me.GroupBox2.Controls.Add(Me.deffontnametxtbox)
        Me.GroupBox2.Controls.Add(Me.Label11)
        Me.GroupBox2.Controls.Add(Me.controlboxchk)
        Me.GroupBox2.Controls.Add(Me.detecturl)
        Me.GroupBox2.Controls.Add(Me.wordwrap)
        Me.GroupBox2.Controls.Add(Me.dragdropitem)
        Me.GroupBox2.Controls.Add(Me.accepttab)
        Me.GroupBox2.Controls.Add(Me.loadfiles)
        Me.GroupBox2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox2.Location = New System.Drawing.Point(3, 206)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(490, 169)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Application Settings"
        '
        'defforecolorbttn
        '
        Me.defforecolorbttn.Location = New System.Drawing.Point(450, 122)
        Me.defforecolorbttn.Name = "defforecolorbttn"
        Me.defforecolorbttn.Size = New System.Drawing.Size(25, 21)
        Me.defforecolorbttn.TabIndex = 13
        Me.defforecolorbttn.Text = "..."
        Me.defforecolorbttn.UseVisualStyleBackColor = True
        '
        'deffontbttn
        '
        Me.deffontbttn.Location = New System.Drawing.Point(450, 56)
        Me.deffontbttn.Name = "deffontbttn"
        Me.deffontbttn.Size = New System.Drawing.Size(25, 21)
        Me.deffontbttn.TabIndex = 8
        Me.deffontbttn.Text = "..."
        Me.deffontbttn.UseVisualStyleBackColor = True
        '
        'defforecolortxtbox
        '
        Me.defforecolortxtbox.Location = New System.Drawing.Point(250, 125)
        Me.defforecolortxtbox.Name = "defforecolortxtbox"
        Me.defforecolortxtbox.Size = New System.Drawing.Size(191, 20)
        Me.defforecolortxtbox.TabIndex = 12
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(247, 109)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(95, 13)
        Me.Label13.TabIndex = 11
        Me.Label13.Text = "Default Fore Color:"
        '
        'deffontsizetxtbox
        '
        Me.deffontsizetxtbox.Location = New System.Drawing.Point(250, 80)
        Me.deffontsizetxtbox.Name = "deffontsizetxtbox"
        Me.deffontsizetxtbox.Size = New System.Drawing.Size(191, 20)
        Me.deffontsizetxtbox.TabIndex = 10
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(247, 64)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(91, 13)
        Me.Label12.TabIndex = 9
        Me.Label12.Text = "Default Font Size:"
        '
        'deffontnametxtbox
        '
        Me.deffontnametxtbox.Location = New System.Drawing.Point(250, 34)
        Me.deffontnametxtbox.Name = "deffontnametxtbox"
        Me.deffontnametxtbox.Size = New System.Drawing.Size(191, 20)
        Me.deffontnametxtbox.TabIndex = 7
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(247, 18)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(68, 13)
        Me.Label11.TabIndex = 6
        Me.Label11.Text = "Default Font:"
        '
        'controlboxchk
        '
        Me.controlboxchk.AutoSize = True
        Me.controlboxchk.Location = New System.Drawing.Point(13, 148)
        Me.controlboxchk.Name = "controlboxchk"
        Me.controlboxchk.Size = New System.Drawing.Size(223, 17)
        Me.controlboxchk.TabIndex = 5
        Me.controlboxchk.Text = "Show Minimize, Maximize & Close controls"
        Me.controlboxchk.UseMnemonic = False
        Me.controlboxchk.UseVisualStyleBackColor = True
        '
        'detecturl
        '
        Me.detecturl.AutoSize = True
        Me.detecturl.Location = New System.Drawing.Point(13, 125)
        Me.detecturl.Name = "detecturl"
        Me.detecturl.Size = New System.Drawing.Size(88, 17)
        Me.detecturl.TabIndex = 4
        Me.detecturl.Text = "Detect URLs"
        Me.detecturl.UseVisualStyleBackColor = True
        '
        'wordwrap
        '
        Me.wordwrap.AutoSize = True
        Me.wordwrap.Location = New System.Drawing.Point(13, 102)
        Me.wordwrap.Name = "wordwrap"
        Me.wordwrap.Size = New System.Drawing.Size(81, 17)
        Me.wordwrap.TabIndex = 3
        Me.wordwrap.Text = "Word Wrap"
        Me.wordwrap.UseVisualStyleBackColor = True
        '
        'dragdropitem
        '
        Me.dragdropitem.AutoSize = True
        Me.dragdropitem.Location = New System.Drawing.Point(13, 79)
        Me.dragdropitem.Name = "dragdropitem"
        Me.dragdropitem.Size = New System.Drawing.Size(123, 17)
        Me.dragdropitem.TabIndex = 2
        Me.dragdropitem.Text = "Enable Drag &  Drop"
        Me.dragdropitem.UseMnemonic = False
        Me.dragdropitem.UseVisualStyleBackColor = True
        '
        'accepttab
        '
        Me.accepttab.AutoSize = True
        Me.accepttab.Location = New System.Drawing.Point(13, 56)
        Me.accepttab.Name = "accepttab"
        Me.accepttab.Size = New System.Drawing.Size(82, 17)
        Me.accepttab.TabIndex = 1
        Me.accepttab.Text = "Accept Tab"
        Me.accepttab.UseVisualStyleBackColor = True
        '
        'loadfiles
        '
        Me.loadfiles.AutoSize = True
        Me.loadfiles.Location = New System.Drawing.Point(13, 33)
        Me.loadfiles.Name = "loadfiles"
        Me.loadfiles.Size = New System.Drawing.Size(121, 17)
        Me.loadfiles.TabIndex = 0
        Me.loadfiles.Text = "Load files on startup"
        Me.loadfiles.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.savesetting)
        Me.GroupBox1.Controls.Add(Me.ziptxtbox)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.countrytxtbox)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.statetxtbox)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.citytxtbox)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.streettxtbox)
        Me.GroupBox1.Controls.Add(Me.cellphtxtbox)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.workphtxtbox)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.homephtxtbox)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.emailtxtbox)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.nametxtbox)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBox1.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(490, 203)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "User Information"
        '
        'savesetting
        '
        Me.savesetting.BackColor = System.Drawing.SystemColors.Info
        Me.savesetting.Location = New System.Drawing.Point(222, 174)
        Me.savesetting.Name = "savesetting"
        Me.savesetting.Size = New System.Drawing.Size(50, 23)
        Me.savesetting.TabIndex = 20
        Me.savesetting.Text = "Save"
        Me.savesetting.UseVisualStyleBackColor = False
        '
        'ziptxtbox
        '
        Me.ziptxtbox.Location = New System.Drawing.Point(322, 154)
        Me.ziptxtbox.Mask = "00000000000000000000"
        Me.ziptxtbox.Name = "ziptxtbox"
        Me.ziptxtbox.Size = New System.Drawing.Size(142, 20)
        Me.ziptxtbox.TabIndex = 19
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(291, 157)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(25, 13)
        Me.Label10.TabIndex = 18
        Me.Label10.Text = "Zip:"
        '
        'countrytxtbox
        '
        Me.countrytxtbox.Location = New System.Drawing.Point(322, 128)
        Me.countrytxtbox.Name = "countrytxtbox"
        Me.countrytxtbox.Size = New System.Drawing.Size(142, 20)
        Me.countrytxtbox.TabIndex = 17
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(270, 131)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(46, 13)
        Me.Label9.TabIndex = 16
        Me.Label9.Text = "Country:"
        '
        'statetxtbox
        '
        Me.statetxtbox.Location = New System.Drawing.Point(322, 102)
        Me.statetxtbox.Name = "statetxtbox"
        Me.statetxtbox.Size = New System.Drawing.Size(142, 20)
        Me.statetxtbox.TabIndex = 15
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(281, 105)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(35, 13)
        Me.Label8.TabIndex = 14
        Me.Label8.Text = "State:"
        '
        'citytxtbox
        '
        Me.citytxtbox.Location = New System.Drawing.Point(322, 76)
        Me.citytxtbox.Name = "citytxtbox"
        Me.citytxtbox.Size = New System.Drawing.Size(142, 20)
        Me.citytxtbox.TabIndex = 13
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(289, 79)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(27, 13)
        Me.Label7.TabIndex = 12
        Me.Label7.Text = "City:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(278, 25)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(38, 13)
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "Street:"
        '
        'streettxtbox
        '
        Me.streettxtbox.Location = New System.Drawing.Point(322, 22)
        Me.streettxtbox.Multiline = True
        Me.streettxtbox.Name = "streettxtbox"
        Me.streettxtbox.Size = New System.Drawing.Size(142, 48)
        Me.streettxtbox.TabIndex = 11
        '
        'cellphtxtbox
        '
        Me.cellphtxtbox.Location = New System.Drawing.Point(97, 141)
        Me.cellphtxtbox.Mask = "00000000000000000000"
        Me.cellphtxtbox.Name = "cellphtxtbox"
        Me.cellphtxtbox.Size = New System.Drawing.Size(142, 20)
        Me.cellphtxtbox.TabIndex = 9
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(19, 144)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(67, 13)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "Phone (Cell):"
        '
        'workphtxtbox
        '
        Me.workphtxtbox.Location = New System.Drawing.Point(97, 115)
        Me.workphtxtbox.Mask = "00000000000000000000"
        Me.workphtxtbox.Name = "workphtxtbox"
        Me.workphtxtbox.Size = New System.Drawing.Size(142, 20)
        Me.workphtxtbox.TabIndex = 7
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(10, 118)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(76, 13)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Phone (Work):"
        '
        'homephtxtbox
        '
        Me.homephtxtbox.Location = New System.Drawing.Point(97, 89)
        Me.homephtxtbox.Mask = "00000000000000000000"
        Me.homephtxtbox.Name = "homephtxtbox"
        Me.homephtxtbox.Size = New System.Drawing.Size(142, 20)
        Me.homephtxtbox.TabIndex = 5
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(10, 92)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(78, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Phone (Home):"
        '
        'emailtxtbox
        '
        Me.emailtxtbox.Location = New System.Drawing.Point(97, 63)
        Me.emailtxtbox.Name = "emailtxtbox"
        Me.emailtxtbox.Size = New System.Drawing.Size(142, 20)
        Me.emailtxtbox.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(53, 66)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(35, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Email:"
        '
        'nametxtbox
        '
        Me.nametxtbox.Location = New System.Drawing.Point(97, 37)
        Me.nametxtbox.Name = "nametxtbox"
        Me.nametxtbox.Size = New System.Drawing.Size(142, 20)
        Me.nametxtbox.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(10, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(38, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Name:"
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.ToolStrip1)
        Me.TabPage3.Controls.Add(Me.WebBrowser1)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(496, 378)
        Me.TabPage3.TabIndex = 1
        Me.TabPage3.Text = "Help & Support"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'ToolStrip1
        '
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.backbttn, Me.ToolStripSeparator1, Me.fwdbttn, Me.ToolStripSeparator2, Me.stopbttn, Me.ToolStripSeparator3, Me.refreshbttn})
        Me.ToolStrip1.Location = New System.Drawing.Point(3, 3)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(490, 25)
        Me.ToolStrip1.TabIndex = 0
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'backbttn
        '
        Me.backbttn.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.backbttn.Image = Global.LanveZa.My.Resources.Resources.back
        Me.backbttn.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.backbttn.Name = "backbttn"
        Me.backbttn.Size = New System.Drawing.Size(23, 22)
        Me.backbttn.Text = "Back"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'fwdbttn
        '
        Me.fwdbttn.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.fwdbttn.Image = Global.LanveZa.My.Resources.Resources.fwd
        Me.fwdbttn.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.fwdbttn.Name = "fwdbttn"
        Me.fwdbttn.Size = New System.Drawing.Size(23, 22)
        Me.fwdbttn.Text = "Forward"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'stopbttn
        '
        Me.stopbttn.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.stopbttn.Image = Global.LanveZa.My.Resources.Resources.Stopbttn
        Me.stopbttn.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.stopbttn.Name = "stopbttn"
        Me.stopbttn.Size = New System.Drawing.Size(23, 22)
        Me.stopbttn.Text = "Stop"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'refreshbttn
        '
        Me.refreshbttn.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.refreshbttn.Image = Global.LanveZa.My.Resources.Resources.refresh
        Me.refreshbttn.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.refreshbttn.Name = "refreshbttn"
        Me.refreshbttn.Size = New System.Drawing.Size(23, 22)
        Me.refreshbttn.Text = "Refresh"
        '
        'WebBrowser1
        '
        Me.WebBrowser1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.WebBrowser1.Location = New System.Drawing.Point(3, 3)
        Me.WebBrowser1.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WebBrowser1.Name = "WebBrowser1"
        Me.WebBrowser1.ScriptErrorsSuppressed = True
        Me.WebBrowser1.Size = New System.Drawing.Size(490, 372)
        Me.WebBrowser1.TabIndex = 1
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.WebBrowser2)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(496, 378)
        Me.TabPage4.TabIndex = 2
        Me.TabPage4.Text = "Contact Us / Feedback"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'WebBrowser2
        '
        Me.WebBrowser2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.WebBrowser2.Location = New System.Drawing.Point(0, 0)
        Me.WebBrowser2.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WebBrowser2.Name = "WebBrowser2"
        Me.WebBrowser2.ScriptErrorsSuppressed = True
        Me.WebBrowser2.Size = New System.Drawing.Size(496, 378)
        Me.WebBrowser2.TabIndex = 0
        '
        'RichTextBox1
        '
        Me.RichTextBox1.BackColor = System.Drawing.Color.White
        Me.RichTextBox1.ContextMenuStrip = Me.rtfctxmenu
        Me.RichTextBox1.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.RichTextBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RichTextBox1.Location = New System.Drawing.Point(3, 3)
        Me.RichTextBox1.Name = "RichTextBox1"
        Me.RichTextBox1.Size = New System.Drawing.Size(504, 404)
        Me.RichTextBox1.TabIndex = 0
        Me.RichTextBox1.Text = ""
        '
        'rtfctxmenu
        '
        Me.rtfctxmenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cuts2, Me.copys2, Me.pastes2, Me.clears2, Me.ToolStripSeparator8, Me.selects2, Me.ToolStripSeparator11, Me.txtfont2, Me.txtparagraph2, Me.ToolStripSeparator12, Me.txtfind2, Me.findreplace2})
        Me.rtfctxmenu.Name = "rtfctxmenu"
        Me.rtfctxmenu.Size = New System.Drawing.Size(165, 220)
        '
        'cuts2
        '
        Me.cuts2.Image = Global.LanveZa.My.Resources.Resources.Cut
        Me.cuts2.Name = "cuts2"
        Me.cuts2.Size = New System.Drawing.Size(164, 22)
        Me.cuts2.Text = "Cut"
        '
        'copys2
        '
        Me.copys2.Image = Global.LanveZa.My.Resources.Resources.Copy
        Me.copys2.Name = "copys2"
        Me.copys2.Size = New System.Drawing.Size(164, 22)
        Me.copys2.Text = "Copy"
        '
        'pastes2
        '
        Me.pastes2.Image = Global.LanveZa.My.Resources.Resources.Paste
        Me.pastes2.Name = "pastes2"
        Me.pastes2.Size = New System.Drawing.Size(164, 22)
        Me.pastes2.Text = "Paste"
        '
        'clears2
        '
        Me.clears2.Name = "clears2"
        Me.clears2.Size = New System.Drawing.Size(164, 22)
        Me.clears2.Text = "Clear"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(161, 6)
        '
        'selects2
        '
        Me.selects2.Image = Global.LanveZa.My.Resources.Resources.SelectAll
        Me.selects2.Name = "selects2"
        Me.selects2.Size = New System.Drawing.Size(164, 22)
        Me.selects2.Text = "Select All"
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(161, 6)
        '
        'txtfont2
        '
        Me.txtfont2.Name = "txtfont2"
        Me.txtfont2.Size = New System.Drawing.Size(164, 22)
        Me.txtfont2.Text = "Font"
        '
        'txtparagraph2
        '
        Me.txtparagraph2.Image = Global.LanveZa.My.Resources.Resources.Paragraph
        Me.txtparagraph2.Name = "txtparagraph2"
        Me.txtparagraph2.Size = New System.Drawing.Size(164, 22)
        Me.txtparagraph2.Text = "Paragraph"
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.ToolStripSeparator12.Size = New System.Drawing.Size(161, 6)
        '
        'txtfind2
        '
        Me.txtfind2.Image = Global.LanveZa.My.Resources.Resources.Find
        Me.txtfind2.Name = "txtfind2"
        Me.txtfind2.Size = New System.Drawing.Size(164, 22)
        Me.txtfind2.Text = "Find"
        '
        'findreplace2
        '
        Me.findreplace2.Name = "findreplace2"
        Me.findreplace2.Size = New System.Drawing.Size(164, 22)
        Me.findreplace2.Text = "Find and Peplace"
        '
        'richtextbox2
        '
        Me.richtextbox2.BackColor = System.Drawing.Color.White
        Me.richtextbox2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.richtextbox2.Location = New System.Drawing.Point(3, 3)
        Me.richtextbox2.Name = "richtextbox2"
        Me.richtextbox2.Size = New System.Drawing.Size(504, 404)
        Me.richtextbox2.TabIndex = 2
        Me.richtextbox2.TabStop = False
        Me.richtextbox2.Text = ""
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.currentfile, Me.progressbar2})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 460)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(518, 22)
        Me.StatusStrip1.TabIndex = 1
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'currentfile
        '
        Me.currentfile.Name = "currentfile"
        Me.currentfile.Size = New System.Drawing.Size(218, 17)
        Me.currentfile.Text = "User Information && Application Settings"
        '
        'progressbar2
        '
        Me.progressbar2.Name = "progressbar2"
        Me.progressbar2.Size = New System.Drawing.Size(100, 16)
        Me.progressbar2.Visible = False
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.filemenu, Me.editmenu, Me.formatmenu, Me.findmenu, Me.insertmenu})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(518, 24)
        Me.MenuStrip1.TabIndex = 0
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'filemenu
        '
        Me.filemenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.newfile, Me.openfile, Me.removeall, Me.toolStripSeparator, Me.savefile, Me.autosave, Me.toolStripSeparator4, Me.btnPrint, Me.btnPrintPreview, Me.btnPageSetup, Me.toolStripSeparator5, Me.exitapp})
        Me.filemenu.Name = "filemenu"
        Me.filemenu.Size = New System.Drawing.Size(37, 20)
        Me.filemenu.Text = "&File"
        '
        'newfile
        '
        Me.newfile.Image = CType(resources.GetObject("newfile.Image"), System.Drawing.Image)
        Me.newfile.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.newfile.Name = "newfile"
        Me.newfile.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.newfile.Size = New System.Drawing.Size(146, 22)
        Me.newfile.Text = "&New"
        Me.newfile.ToolTipText = "Creates a new document"
        '
        'openfile
        '
        Me.openfile.Image = CType(resources.GetObject("openfile.Image"), System.Drawing.Image)
        Me.openfile.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.openfile.Name = "openfile"
        Me.openfile.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.O), System.Windows.Forms.Keys)
        Me.openfile.Size = New System.Drawing.Size(146, 22)
        Me.openfile.Text = "&Open"
        Me.openfile.ToolTipText = "Opens an existing document"
        '
        'removeall
        '
        Me.removeall.Name = "removeall"
        Me.removeall.Size = New System.Drawing.Size(146, 22)
        Me.removeall.Text = "Remove All"
        Me.removeall.ToolTipText = "Deletes all documents from Quick Notes filesystem"
        '
        'toolStripSeparator
        '
        Me.toolStripSeparator.Name = "toolStripSeparator"
        Me.toolStripSeparator.Size = New System.Drawing.Size(143, 6)
        '
        'savefile
        '
        Me.savefile.Image = CType(resources.GetObject("savefile.Image"), System.Drawing.Image)
        Me.savefile.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.savefile.Name = "savefile"
        Me.savefile.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.savefile.Size = New System.Drawing.Size(146, 22)
        Me.savefile.Text = "&Save"
        Me.savefile.ToolTipText = "Saves the active document"
        '
        'autosave
        '
        Me.autosave.Name = "autosave"
        Me.autosave.Size = New System.Drawing.Size(146, 22)
        Me.autosave.Text = "Auto Save"
        Me.autosave.ToolTipText = "Automatically saves the active document"
        '
        'toolStripSeparator4
        '
        Me.toolStripSeparator4.Name = "toolStripSeparator4"
        Me.toolStripSeparator4.Size = New System.Drawing.Size(143, 6)
        '
        'btnPrint
        '
        Me.btnPrint.Image = CType(resources.GetObject("btnPrint.Image"), System.Drawing.Image)
        Me.btnPrint.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
        Me.btnPrint.Size = New System.Drawing.Size(146, 22)
        Me.btnPrint.Text = "&Print"
        Me.btnPrint.ToolTipText = "Prints active document"
        '
        'btnPrintPreview
        '
        Me.btnPrintPreview.Image = CType(resources.GetObject("btnPrintPreview.Image"), System.Drawing.Image)
        Me.btnPrintPreview.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnPrintPreview.Name = "btnPrintPreview"
        Me.btnPrintPreview.Size = New System.Drawing.Size(146, 22)
        Me.btnPrintPreview.Text = "Print Pre&view"
        Me.btnPrintPreview.ToolTipText = "Displays full pages"
        '
        'btnPageSetup
        '
        Me.btnPageSetup.Name = "btnPageSetup"
        Me.btnPageSetup.Size = New System.Drawing.Size(146, 22)
        Me.btnPageSetup.Text = "Page Setup"
        Me.btnPageSetup.ToolTipText = "Changes page layout settings"
        '
        'toolStripSeparator5
        '
        Me.toolStripSeparator5.Name = "toolStripSeparator5"
        Me.toolStripSeparator5.Size = New System.Drawing.Size(143, 6)
        '
        'exitapp
        '
        Me.exitapp.Name = "exitapp"
        Me.exitapp.Size = New System.Drawing.Size(146, 22)
        Me.exitapp.Text = "E&xit"
        Me.exitapp.ToolTipText = "Exits application"
        '
        'editmenu
        '
        Me.editmenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.undos, Me.redos, Me.toolStripSeparator6, Me.cuts, Me.copys, Me.pastes, Me.clears, Me.toolStripSeparator7, Me.selects, Me.ToolStripSeparator9, Me.clearclip})
        Me.editmenu.Name = "editmenu"
        Me.editmenu.Size = New System.Drawing.Size(39, 20)
        Me.editmenu.Text = "&Edit"
        '
        'undos
        '
        Me.undos.Image = Global.LanveZa.My.Resources.Resources.Undo
        Me.undos.Name = "undos"
        Me.undos.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Z), System.Windows.Forms.Keys)
        Me.undos.Size = New System.Drawing.Size(156, 22)
        Me.undos.Text = "&Undo"
        Me.undos.ToolTipText = "Reverses the last action"
        '
        'redos
        '
        Me.redos.Image = Global.LanveZa.My.Resources.Resources.Redo
        Me.redos.Name = "redos"
        Me.redos.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Y), System.Windows.Forms.Keys)
        Me.redos.Size = New System.Drawing.Size(156, 22)
        Me.redos.Text = "&Redo"
        Me.redos.ToolTipText = "Reapplies the last action"
        '
        'toolStripSeparator6
        '
        Me.toolStripSeparator6.Name = "toolStripSeparator6"
        Me.toolStripSeparator6.Size = New System.Drawing.Size(153, 6)
        '
        'cuts
        '
        Me.cuts.Image = CType(resources.GetObject("cuts.Image"), System.Drawing.Image)
        Me.cuts.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cuts.Name = "cuts"
        Me.cuts.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.X), System.Windows.Forms.Keys)
        Me.cuts.Size = New System.Drawing.Size(156, 22)
        Me.cuts.Text = "Cu&t"
        Me.cuts.ToolTipText = "Cuts the current selection and puts it on the Clipboard"
        '
        'copys
        '
        Me.copys.Image = CType(resources.GetObject("copys.Image"), System.Drawing.Image)
        Me.copys.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.copys.Name = "copys"
        Me.copys.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.copys.Size = New System.Drawing.Size(156, 22)
        Me.copys.Text = "&Copy"
        Me.copys.ToolTipText = "Copies the current selection to the Clipboard"
        '
        'pastes
        '
        Me.pastes.Image = CType(resources.GetObject("pastes.Image"), System.Drawing.Image)
        Me.pastes.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.pastes.Name = "pastes"
        Me.pastes.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.V), System.Windows.Forms.Keys)
        Me.pastes.Size = New System.Drawing.Size(156, 22)
        Me.pastes.Text = "&Paste"
        Me.pastes.ToolTipText = "Inserts Clipboard contents"
        '
        'clears
        '
        Me.clears.Name = "clears"
        Me.clears.ShortcutKeyDisplayString = "Del"
        Me.clears.Size = New System.Drawing.Size(156, 22)
        Me.clears.Text = "Clear"
        Me.clears.ToolTipText = "Erases the selection"
        '
        'toolStripSeparator7
        '
        Me.toolStripSeparator7.Name = "toolStripSeparator7"
        Me.toolStripSeparator7.Size = New System.Drawing.Size(153, 6)
        '
        'selects
        '
        Me.selects.Image = Global.LanveZa.My.Resources.Resources.SelectAll
        Me.selects.Name = "selects"
        Me.selects.Size = New System.Drawing.Size(156, 22)
        Me.selects.Text = "Select &All"
        Me.selects.ToolTipText = "Selects the entire document"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(153, 6)
        '
        'clearclip
        '
        Me.clearclip.Name = "clearclip"
        Me.clearclip.Size = New System.Drawing.Size(156, 22)
        Me.clearclip.Text = "Clear Clipboard"
        Me.clearclip.ToolTipText = "Emptys the Clipboard"
        '
        'formatmenu
        '
        Me.formatmenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.txtfont, Me.txthighlight, Me.txtparagraph})
        Me.formatmenu.Name = "formatmenu"
        Me.formatmenu.Size = New System.Drawing.Size(57, 20)
        Me.formatmenu.Text = "For&mat"
        '
        'txtfont
        '
        Me.txtfont.Name = "txtfont"
        Me.txtfont.Size = New System.Drawing.Size(134, 22)
        Me.txtfont.Text = "Font"
        Me.txtfont.ToolTipText = "Sselects font for the current selection"
        '
        'txthighlight
        '
        Me.txthighlight.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.highlighter, Me.ToolStripSeparator10, Me.highlightcolor})
        Me.txthighlight.Image = Global.LanveZa.My.Resources.Resources.Highlighter
        Me.txthighlight.Name = "txthighlight"
        Me.txthighlight.Size = New System.Drawing.Size(134, 22)
        Me.txthighlight.Text = "Highlighter"
        Me.txthighlight.ToolTipText = "Highlights the current selection"
        '
        'highlighter
        '
        Me.highlighter.Image = Global.LanveZa.My.Resources.Resources.Highlighter
        Me.highlighter.Name = "highlighter"
        Me.highlighter.Size = New System.Drawing.Size(134, 22)
        Me.highlighter.Text = "Highlighter"
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(131, 6)
        '
        'highlightcolor
        '
        Me.highlightcolor.Name = "highlightcolor"
        Me.highlightcolor.Size = New System.Drawing.Size(134, 22)
        Me.highlightcolor.Text = "Color"
        Me.highlightcolor.ToolTipText = "Picks a color to highlight the current selection"
        '
        'txtparagraph
        '
        Me.txtparagraph.Image = Global.LanveZa.My.Resources.Resources.Paragraph
        Me.txtparagraph.Name = "txtparagraph"
        Me.txtparagraph.Size = New System.Drawing.Size(134, 22)
        Me.txtparagraph.Text = "Paragraph"
        Me.txtparagraph.ToolTipText = "Formats current or selected paragraph(s)."
        '
        'findmenu
        '
        Me.findmenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.txtfind, Me.findreplace, Me.findfile})
        Me.findmenu.Name = "findmenu"
        Me.findmenu.Size = New System.Drawing.Size(42, 20)
        Me.findmenu.Text = "Fin&d"
        '
        'txtfind
        '
        Me.txtfind.Image = Global.LanveZa.My.Resources.Resources.Find
        Me.txtfind.Name = "txtfind"
        Me.txtfind.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F), System.Windows.Forms.Keys)
        Me.txtfind.Size = New System.Drawing.Size(207, 22)
        Me.txtfind.Text = "Find"
        Me.txtfind.ToolTipText = "Finds the specified text"
        '
        'findreplace
        '
        Me.findreplace.Name = "findreplace"
        Me.findreplace.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.H), System.Windows.Forms.Keys)
        Me.findreplace.Size = New System.Drawing.Size(207, 22)
        Me.findreplace.Text = "Find and Replace"
        Me.findreplace.ToolTipText = "Replaces specific text with different text"
        '
        'findfile
        '
        Me.findfile.Name = "findfile"
        Me.findfile.Size = New System.Drawing.Size(207, 22)
        Me.findfile.Text = "Find File"
        Me.findfile.ToolTipText = "Finds specific file under Quick Notes filesystem"
        '
        'insertmenu
        '
        Me.insertmenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.insertimg})
        Me.insertmenu.Name = "insertmenu"
        Me.insertmenu.Size = New System.Drawing.Size(48, 20)
        Me.insertmenu.Text = "&Insert"
        '
        'insertimg
        '
        Me.insertimg.Name = "insertimg"
        Me.insertimg.Size = New System.Drawing.Size(107, 22)
        Me.insertimg.Text = "Image"
        Me.insertimg.ToolTipText = "Inserts an image into the active document"
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 1
        '
        'NotifyIcon1
        '
        Me.NotifyIcon1.ContextMenuStrip = Me.notifyctxmenu
        Me.NotifyIcon1.Icon = CType(resources.GetObject("NotifyIcon1.Icon"), System.Drawing.Icon)
        Me.NotifyIcon1.Text = "LanveZa"
        Me.NotifyIcon1.Visible = True
        '
        'notifyctxmenu
        '
        Me.notifyctxmenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.showapp, Me.hideapp, Me.ToolStripSeparator15, Me.read, Me.newpass, Me.ToolStripSeparator16, Me.loadback, Me.backdata, Me.clearbackup, Me.ToolStripSeparator17, Me.showtop, Me.ToolStripSeparator18, Me.restoredef, Me.ToolStripSeparator19, Me.aboutapp, Me.ToolStripSeparator20, Me.exitapp2})
        Me.notifyctxmenu.Name = "notifyctxmenu"
        Me.notifyctxmenu.Size = New System.Drawing.Size(205, 282)
        '
        'showapp
        '
        Me.showapp.Name = "showapp"
        Me.showapp.Size = New System.Drawing.Size(204, 22)
        Me.showapp.Text = "Show"
        '
        'hideapp
        '
        Me.hideapp.Name = "hideapp"
        Me.hideapp.Size = New System.Drawing.Size(204, 22)
        Me.hideapp.Text = "Hide"
        '
        'ToolStripSeparator15
        '
        Me.ToolStripSeparator15.Name = "ToolStripSeparator15"
        Me.ToolStripSeparator15.Size = New System.Drawing.Size(201, 6)
        '
        'read
        '
        Me.read.Name = "read"
        Me.read.Size = New System.Drawing.Size(204, 22)
        Me.read.Text = "Read-Only Mode"
        '
        'newpass
        '
        Me.newpass.Name = "newpass"
        Me.newpass.Size = New System.Drawing.Size(204, 22)
        Me.newpass.Text = "Set New Password"
        '
        'ToolStripSeparator16
        '
        Me.ToolStripSeparator16.Name = "ToolStripSeparator16"
        Me.ToolStripSeparator16.Size = New System.Drawing.Size(201, 6)
        '
        'loadback
        '
        Me.loadback.Image = Global.LanveZa.My.Resources.Resources.LoadBackup
        Me.loadback.Name = "loadback"
        Me.loadback.Size = New System.Drawing.Size(204, 22)
        Me.loadback.Text = "Load Backed-up Data"
        '
        'backdata
        '
        Me.backdata.Name = "backdata"
        Me.backdata.Size = New System.Drawing.Size(204, 22)
        Me.backdata.Text = "Backup Data"
        '
        'clearbackup
        '
        Me.clearbackup.Image = Global.LanveZa.My.Resources.Resources.RemoveBackup2
        Me.clearbackup.Name = "clearbackup"
        Me.clearbackup.Size = New System.Drawing.Size(204, 22)
        Me.clearbackup.Text = "Remove Backed-up Data"
        '
        'ToolStripSeparator17
        '
        Me.ToolStripSeparator17.Name = "ToolStripSeparator17"
        Me.ToolStripSeparator17.Size = New System.Drawing.Size(201, 6)
        '
        'showtop
        '
        Me.showtop.Name = "showtop"
        Me.showtop.Size = New System.Drawing.Size(204, 22)
        Me.showtop.Text = "Display On Top"
        '
        'ToolStripSeparator18
        '
        Me.ToolStripSeparator18.Name = "ToolStripSeparator18"
        Me.ToolStripSeparator18.Size = New System.Drawing.Size(201, 6)
        '
        'restoredef
        '
        Me.restoredef.Name = "restoredef"
        Me.restoredef.Size = New System.Drawing.Size(204, 22)
        Me.restoredef.Text = "Restore Defaults"
        '
        'ToolStripSeparator19
        '
        Me.ToolStripSeparator19.Name = "ToolStripSeparator19"
        Me.ToolStripSeparator19.Size = New System.Drawing.Size(201, 6)
        '
        'aboutapp
        '
        Me.aboutapp.Name = "aboutapp"
        Me.aboutapp.Size = New System.Drawing.Size(204, 22)
        Me.aboutapp.Text = "About"
        '
        'ToolStripSeparator20
        '
        Me.ToolStripSeparator20.Name = "ToolStripSeparator20"
        Me.ToolStripSeparator20.Size = New System.Drawing.Size(201, 6)
        '
        'exitapp2
        '
        Me.exitapp2.Name = "exitapp2"
        Me.exitapp2.Size = New System.Drawing.Size(204, 22)
        Me.exitapp2.Text = "Exit"
        '
        'FontDialog1
        '
        Me.FontDialog1.AllowScriptChange = False
        Me.FontDialog1.FontMustExist = True
        Me.FontDialog1.ShowColor = True
        '
        'FontDialog2
        '
        Me.FontDialog2.AllowScriptChange = False
        Me.FontDialog2.AllowSimulations = False
        Me.FontDialog2.FontMustExist = True
        Me.FontDialog2.ShowEffects = False
        '
        'ColorDialog1
        '
        Me.ColorDialog1.AnyColor = True
        Me.ColorDialog1.Color = System.Drawing.Color.Yellow
        '
        'PrintDialog1
        '
        Me.PrintDialog1.Document = Me.PrintDocument1
        Me.PrintDialog1.UseEXDialog = True
        '
        'PrintPreviewDialog1
        '
        Me.PrintPreviewDialog1.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.ClientSize = New System.Drawing.Size(400, 300)
        Me.PrintPreviewDialog1.Document = Me.PrintDocument1
        Me.PrintPreviewDialog1.Enabled = True
        Me.PrintPreviewDialog1.Icon = CType(resources.GetObject("PrintPreviewDialog1.Icon"), System.Drawing.Icon)
        Me.PrintPreviewDialog1.Name = "PrintPreviewDialog1"
        Me.PrintPreviewDialog1.Visible = False
        '
        'PageSetupDialog1
        '
        Me.PageSetupDialog1.Document = Me.PrintDocument1
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(518, 482)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "LanveZa (Beta)"
        Me.TabControl1.ResumeLayout(False)
        Me.Tabcontrolctxmenu.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabControl2.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.rtfctxmenu.ResumeLayout(False)
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.notifyctxmenu.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#Region " Windows Form Designer generated code "

    Friend WithEvents WebBrowser1 As System.Windows.Forms.WebBrowser
    Friend WithEvents WebBrowser2 As System.Windows.Forms.WebBrowser
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents filemenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents newfile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents openfile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents toolStripSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents savefile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents autosave As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents toolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnPrint As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnPrintPreview As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents toolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents exitapp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents editmenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents undos As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents redos As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents toolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cuts As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents copys As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents pastes As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents toolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents selects As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents formatmenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents txtfont As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents txthighlight As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents insertmenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents insertimg As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents removeall As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnPageSetup As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents clears As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents clearclip As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents highlighter As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents highlightcolor As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents txtparagraph As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents findmenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents rtfctxmenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents txtfind As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents findreplace As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents findfile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cuts2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents copys2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents pastes2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents clears2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents selects2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator11 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents txtfont2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents txtparagraph2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator12 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Tabcontrolctxmenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents renametab As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator13 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents removetab As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator14 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents closetab As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents txtfind2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents findreplace2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents richtextbox2 As RichTextBoxPrintCtrl.RichTextBoxPrintCtrl.RichTextBoxPrintCtrl
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents NotifyIcon1 As System.Windows.Forms.NotifyIcon
    Friend WithEvents notifyctxmenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents showapp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents hideapp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator15 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents read As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents newpass As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator16 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents loadback As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents backdata As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents clearbackup As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator17 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents showtop As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator18 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents restoredef As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator19 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents aboutapp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator20 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents exitapp2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenFileDialog2 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents FontDialog1 As System.Windows.Forms.FontDialog
    Friend WithEvents FontDialog2 As System.Windows.Forms.FontDialog
    Friend WithEvents ColorDialog1 As System.Windows.Forms.ColorDialog
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents PrintPreviewDialog1 As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents PageSetupDialog1 As System.Windows.Forms.PageSetupDialog
#End Region
End Class
