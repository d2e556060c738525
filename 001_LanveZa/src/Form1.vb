Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "Designer Generated Fields"

    ''' <summary>
    ''' WithEvents lets Handles clauses in this partial class bind to these controls, so renaming a
    ''' field also means renaming every Handles clause that names it, or the build fails.
    ''' </summary>
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabControl2 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    ''' <summary>
    ''' A MaskedTextBox's Text depends on its TextMaskFormat, which keeps the mask literals by
    ''' default, so a phone number read from Text may include them.
    ''' </summary>
    Friend WithEvents homephtxtbox As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents emailtxtbox As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents nametxtbox As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents streettxtbox As System.Windows.Forms.TextBox
    Friend WithEvents cellphtxtbox As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents workphtxtbox As System.Windows.Forms.MaskedTextBox
    Friend WithEvents savesetting As System.Windows.Forms.Button
    ''' <summary>
    ''' The postal code is also a MaskedTextBox, so its Text follows the same TextMaskFormat rule as
    ''' the phone fields.
    ''' </summary>
    Friend WithEvents ziptxtbox As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents countrytxtbox As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents statetxtbox As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents citytxtbox As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents controlboxchk As System.Windows.Forms.CheckBox
    Friend WithEvents detecturl As System.Windows.Forms.CheckBox
    Friend WithEvents wordwrap As System.Windows.Forms.CheckBox
    Friend WithEvents dragdropitem As System.Windows.Forms.CheckBox
    Friend WithEvents accepttab As System.Windows.Forms.CheckBox
    Friend WithEvents loadfiles As System.Windows.Forms.CheckBox
    Friend WithEvents defforecolorbttn As System.Windows.Forms.Button
    Friend WithEvents deffontbttn As System.Windows.Forms.Button
    Friend WithEvents defforecolortxtbox As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents deffontsizetxtbox As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents deffontnametxtbox As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    ''' <summary>
    ''' A ToolStripProgressBar's Value must stay between Minimum and Maximum (0 to 100 unless
    ''' changed), and setting a value outside that range throws ArgumentOutOfRangeException.
    ''' </summary>
    Friend WithEvents progressbar2 As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents RichTextBox1 As System.Windows.Forms.RichTextBox
    Friend WithEvents currentfile As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents backbttn As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents fwdbttn As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents stopbttn As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents refreshbttn As System.Windows.Forms.ToolStripButton

#End Region

End Class
