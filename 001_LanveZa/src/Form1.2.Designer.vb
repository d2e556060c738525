Partial Class Form1
    Inherits System.Windows.Forms.Form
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
#End Region

End Class
