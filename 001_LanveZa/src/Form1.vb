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

    ''' <summary>
    ''' Notes live in defdir. Dialog1 and Dialog10 leave the new note's file name in newfilename and
    ''' its bare name in newfiletxt. A note's tab keeps its file's path in Tag.
    ''' </summary>
    Public defdir As String = PathGen.Generator.GetPath(PathGen.Generator.PathType.DocQnDir, True)
    Public newfilename As String = ""
    Public newfiletxt As String = ""
    Dim backupfile As String = PathGen.Generator.GetPath(PathGen.Generator.PathType.DocCompanyDir, True) & "\Lanrora QuickNotes Backup.rtf"

    Private Sub Form1_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Try
            If My.Settings.activate = False Then
                Dialog14.ShowDialog()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Operation Failed", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Function NewNote(ByVal path As String, ByVal title As String) As RichTextBox
        Dim note As New RichTextBox
        note.BackColor = RichTextBox1.BackColor
        note.ContextMenuStrip = rtfctxmenu
        note.Dock = DockStyle.Fill
        AddHandler note.TextChanged, AddressOf note_TextChanged
        Dim page As New TabPage(title)
        page.Tag = path
        page.Controls.Add(note)
        TabControl1.TabPages.Add(page)
        TabControl1.SelectedTab = page
        Return note
    End Function

    Private Function NoteType(ByVal path As String) As RichTextBoxStreamType
        If path.ToLower.EndsWith(".rtf") Then Return RichTextBoxStreamType.RichText
        Return RichTextBoxStreamType.PlainText
    End Function

    Private Sub OpenNote(ByVal path As String)
        NewNote(path, IO.Path.GetFileNameWithoutExtension(path)).LoadFile(path, NoteType(path))
    End Sub

    ''' <summary>
    ''' The note editor of the selected tab, or Nothing on the Start Page.
    ''' </summary>
    Private Function ActiveNote() As RichTextBox
        If TabControl1.SelectedTab Is Nothing OrElse TabControl1.SelectedTab Is TabPage1 Then Return Nothing
        Return CType(TabControl1.SelectedTab.Controls(0), RichTextBox)
    End Function

    Private Sub SaveNote()
        If ActiveNote() IsNot Nothing Then
            ActiveNote.SaveFile(TabControl1.SelectedTab.Tag, NoteType(TabControl1.SelectedTab.Tag))
        End If
    End Sub

    Private Sub newfile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles newfile.Click
        Try
            If Dialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
                Dim path As String = defdir & "\" & newfilename
                NewNote(path, newfiletxt).SaveFile(path, NoteType(path))
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Operation Failed", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub openfile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles openfile.Click
        Try
            OpenFileDialog2.Filter = "Documents (*.rtf;*.txt)|*.rtf;*.txt"
            If OpenFileDialog2.ShowDialog = Windows.Forms.DialogResult.OK Then
                OpenNote(OpenFileDialog2.FileName)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Operation Failed", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub savefile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles savefile.Click
        Try
            SaveNote()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Operation Failed", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub autosave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles autosave.Click
        autosave.Checked = Not autosave.Checked
    End Sub

    Private Sub note_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            If autosave.Checked = True AndAlso sender Is ActiveNote() Then
                SaveNote()
            End If
        Catch ex As Exception
            autosave.Checked = False
            MessageBox.Show(ex.Message, "Operation Failed", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub removeall_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles removeall.Click
        Try
            If MessageBox.Show("All documents in Quick Notes filesystem will be deleted. Do you want to continue?", "Confirm Action", MessageBoxButtons.YesNo, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.Yes Then
                For Each f As String In My.Computer.FileSystem.GetFiles(defdir)
                    IO.File.Delete(f)
                Next
                ' Closes the tabs whose files are gone.
                For i As Integer = TabControl1.TabPages.Count - 1 To 1 Step -1
                    If IO.File.Exists(TabControl1.TabPages(i).Tag) = False Then
                        TabControl1.TabPages(i).Dispose()
                    End If
                Next
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Operation Failed", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub exitapp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles exitapp.Click, exitapp2.Click
        Me.Close()
    End Sub

    Private Sub renametab_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles renametab.Click
        Try
            If ActiveNote() Is Nothing Then Exit Sub
            Dim page As TabPage = TabControl1.SelectedTab
            Dim newname As String = InputBox("Enter a new name for this document.", "Rename", page.Text).Trim
            If newname <> "" AndAlso newname <> page.Text Then
                Dim path As String = page.Tag
                Dim newpath As String = path.Substring(0, path.Length - IO.Path.GetFileName(path).Length) & newname & IO.Path.GetExtension(path)
                IO.File.Move(path, newpath)
                page.Tag = newpath
                page.Text = newname
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Operation Failed", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub removetab_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles removetab.Click
        Try
            If ActiveNote() Is Nothing Then Exit Sub
            If MessageBox.Show("This document will be deleted. Do you want to continue?", "Confirm Action", MessageBoxButtons.YesNo, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.Yes Then
                IO.File.Delete(TabControl1.SelectedTab.Tag)
                TabControl1.SelectedTab.Dispose()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Operation Failed", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub closetab_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles closetab.Click
        If ActiveNote() IsNot Nothing Then
            TabControl1.SelectedTab.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Keeps the status bar on the active note's file.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If ActiveNote() IsNot Nothing Then
            currentfile.Text = TabControl1.SelectedTab.Tag
        Else
            currentfile.Text = TabControl2.SelectedTab.Text.Replace("&", "&&")
        End If
    End Sub

    Private Sub backdata_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles backdata.Click
        Try
            If ActiveNote() IsNot Nothing Then
                ActiveNote.SaveFile(backupfile, RichTextBoxStreamType.RichText)
                MessageBox.Show("The active document has been backed up.", "Backup Data", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Operation Failed", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub loadback_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles loadback.Click
        Try
            If IO.File.Exists(backupfile) = False Then
                MessageBox.Show("No backed-up data found.", "Load Backed-up Data", MessageBoxButtons.OK, MessageBoxIcon.Information)
            ElseIf Dialog10.ShowDialog = Windows.Forms.DialogResult.OK Then
                IO.File.Copy(backupfile, defdir & "\" & newfilename)
                OpenNote(defdir & "\" & newfilename)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Operation Failed", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub clearbackup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles clearbackup.Click
        Try
            If IO.File.Exists(backupfile) = False Then
                MessageBox.Show("No backed-up data found.", "Remove Backed-up Data", MessageBoxButtons.OK, MessageBoxIcon.Information)
            ElseIf MessageBox.Show("The backed-up data will be deleted. Do you want to continue?", "Confirm Action", MessageBoxButtons.YesNo, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.Yes Then
                IO.File.Delete(backupfile)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Operation Failed", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

End Class
