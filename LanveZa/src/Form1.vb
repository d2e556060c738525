Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "Designer Generated Fields"

    ''' <summary>
    ''' WithEvents lets Handles clauses in this partial class bind to these controls, so renaming a
    ''' field also means renaming every Handles clause that names it, or the build fails.
    ''' </summary>
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    ''' <summary>
    ''' The Start Page, holding the user information and settings fields. ActiveNote and
    ''' ApplySettings skip it by reference, and removeall_Click skips it by treating index 0 as this
    ''' page.
    ''' </summary>
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    ''' <summary>
    ''' The text of its selected tab appears in the status bar whenever the Start Page is active.
    ''' </summary>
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
    ''' <summary>
    ''' Writes every Start Page field to My.Settings in one step; editing the fields alone changes
    ''' nothing stored.
    ''' </summary>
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
    ''' <summary>
    ''' Sets whether the main window shows its control box, applied by ApplySettings.
    ''' </summary>
    Friend WithEvents controlboxchk As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' detecturl, wordwrap, dragdropitem and accepttab mirror settings that SetUpNote copies into
    ''' each note; loadfiles instead decides whether Form1_Load opens every stored note.
    ''' </summary>
    Friend WithEvents detecturl As System.Windows.Forms.CheckBox
    Friend WithEvents wordwrap As System.Windows.Forms.CheckBox
    Friend WithEvents dragdropitem As System.Windows.Forms.CheckBox
    Friend WithEvents accepttab As System.Windows.Forms.CheckBox
    Friend WithEvents loadfiles As System.Windows.Forms.CheckBox
    Friend WithEvents defforecolorbttn As System.Windows.Forms.Button
    Friend WithEvents deffontbttn As System.Windows.Forms.Button
    ''' <summary>
    ''' Holds the default text color in HTML form. ShowSettings and defforecolorbttn write it, and
    ''' ColorTranslator.FromHtml parses it when settings are saved.
    ''' </summary>
    Friend WithEvents defforecolortxtbox As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    ''' <summary>
    ''' Must hold a number when settings are saved, since CSng turns it into the font size and
    ''' throws otherwise.
    ''' </summary>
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
    ''' <summary>
    ''' Rewritten on every Timer1 tick with the active note's path or the Start Page's sub-tab name.
    ''' </summary>
    Friend WithEvents currentfile As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    ''' <summary>
    ''' The back, forward, stop and refresh buttons act only on WebBrowser1, though the progress bar
    ''' also follows WebBrowser2.
    ''' </summary>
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
    ''' <summary>
    ''' A single backup slot shared by backdata, loadback and clearbackup. Each backup overwrites
    ''' it, always in rich text form even when the note came from a .txt file.
    ''' </summary>
    Dim backupfile As String = PathGen.Generator.GetPath(PathGen.Generator.PathType.DocCompanyDir, True) & "\Lanrora QuickNotes Backup.rtf"

    Private Sub Form1_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Try
            ' Dialog14 is shown modally after the main window appears, and only while the activate
            ' setting is False; its result is not checked.
            If My.Settings.activate = False Then
                Dialog14.ShowDialog()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Operation Failed", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' Builds one note tab and hands back its editor for the caller to load or save. Every note tab
    ''' holds exactly this editor as Controls(0) and its file path in Tag; ActiveNote, SaveNote,
    ''' ApplySettings and removeall_Click all depend on that layout.
    ''' </summary>
    Private Function NewNote(ByVal path As String, ByVal title As String) As RichTextBox
        Dim note As New RichTextBox
        ' RichTextBox1 serves here only as the source of the background color.
        note.BackColor = RichTextBox1.BackColor
        note.ContextMenuStrip = rtfctxmenu
        note.Dock = DockStyle.Fill
        ' Only new notes take the default font and color; ApplySettings leaves them unchanged on
        ' notes already open.
        note.Font = My.Settings.deffont
        note.ForeColor = My.Settings.defforecolor
        ' SetUpNote applies the toggle settings and the current read-only state, so a note opened
        ' while read-only mode is on starts read-only.
        SetUpNote(note)
        ' All notes share one TextChanged handler, which tells them apart by sender.
        AddHandler note.TextChanged, AddressOf note_TextChanged
        Dim page As New TabPage(title)
        page.Tag = path
        page.Controls.Add(note)
        TabControl1.TabPages.Add(page)
        ' Selecting the new page makes it the active note, so a LoadFile or SaveFile on the
        ' returned editor runs while it is selected.
        TabControl1.SelectedTab = page
        Return note
    End Function

    Private Function NoteType(ByVal path As String) As RichTextBoxStreamType
        ' Only a .rtf ending, in any letter case, loads and saves as rich text. Notes.RTF is rich
        ' text, while .txt files and names without an extension are plain text.
        If path.ToLower.EndsWith(".rtf") Then Return RichTextBoxStreamType.RichText
        Return RichTextBoxStreamType.PlainText
    End Function

    Private Sub OpenNote(ByVal path As String)
        ' The tab title is the file name without its extension, so Notes\Shopping.rtf opens as a
        ' tab named Shopping and loads as rich text. LoadFile errors reach the caller's Catch.
        NewNote(path, IO.Path.GetFileNameWithoutExtension(path)).LoadFile(path, NoteType(path))
    End Sub

    ''' <summary>
    ''' The note editor of the selected tab, or Nothing on the Start Page.
    ''' </summary>
    Private Function ActiveNote() As RichTextBox
        If TabControl1.SelectedTab Is Nothing OrElse TabControl1.SelectedTab Is TabPage1 Then Return Nothing
        ' The cast needs the editor to be the page's first control, as NewNote builds it.
        Return CType(TabControl1.SelectedTab.Controls(0), RichTextBox)
    End Function

    Private Sub SaveNote()
        If ActiveNote() IsNot Nothing Then
            ' Writes to the path kept in the tab's Tag, in the format its extension selects; on
            ' the Start Page nothing is saved.
            ActiveNote.SaveFile(TabControl1.SelectedTab.Tag, NoteType(TabControl1.SelectedTab.Tag))
        End If
    End Sub

    Private Sub newfile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles newfile.Click
        Try
            ' Dialog1 must set newfilename and newfiletxt before returning OK. They keep the last
            ' values set and are not cleared here.
            If Dialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
                Dim path As String = defdir & "\" & newfilename
                ' Saving the empty note at once creates its file, so renametab can move it and
                ' removeall does not treat the tab as having no file.
                NewNote(path, newfiletxt).SaveFile(path, NoteType(path))
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Operation Failed", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub openfile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles openfile.Click
        Try
            ' The filter is set on every open because insertimg_Click reuses OpenFileDialog2 with
            ' an image filter. Opened files keep their own path, which may lie outside defdir.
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
        ' The menu item's check state is toggled here, and it is the only switch note_TextChanged
        ' reads.
        autosave.Checked = Not autosave.Checked
    End Sub

    Private Sub note_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            ' Each change rewrites the whole file. Only the selected tab's editor saves, because
            ' SaveNote always writes the selected tab; a change raised in another tab's editor is
            ' not saved here.
            If autosave.Checked = True AndAlso sender Is ActiveNote() Then
                SaveNote()
            End If
        Catch ex As Exception
            ' Turning autosave off after a failed save keeps the same error from coming back on
            ' every keystroke.
            autosave.Checked = False
            MessageBox.Show(ex.Message, "Operation Failed", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub removeall_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles removeall.Click
        Try
            If MessageBox.Show("All documents in Quick Notes filesystem will be deleted. Do you want to continue?", "Confirm Action", MessageBoxButtons.YesNo, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.Yes Then
                ' GetFiles without a search option lists only files directly inside defdir, so
                ' subfolders and their files survive.
                For Each f As String In My.Computer.FileSystem.GetFiles(defdir)
                    IO.File.Delete(f)
                Next
                ' Closes the tabs whose files are gone.
                For i As Integer = TabControl1.TabPages.Count - 1 To 1 Step -1
                    ' The loop walks from the last tab down to index 1. Disposing a page removes
                    ' it from the collection, so going downward keeps the indexes still to visit
                    ' valid, and stopping at 1 leaves the Start Page alone. A tab opened from
                    ' outside defdir still has its file and stays open.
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

    Private Sub Form1_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.NotifyIcon1.Dispose() ' Mono leaves the tray icon to its finalizer, which fails once the X connection has closed
        My.Forms.Dialog1 = Nothing : My.Forms.Dialog10 = Nothing : My.Forms.Dialog14 = Nothing ' disposes the dialogs: Mono makes each the owner of the message boxes over it, and that pair fails in the finalizers at exit
    End Sub

    Private Sub renametab_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles renametab.Click
        Try
            If ActiveNote() Is Nothing Then Exit Sub
            Dim page As TabPage = TabControl1.SelectedTab
            ' InputBox returns an empty string on Cancel, and trimming makes a blank entry the
            ' same, so both leave the name unchanged.
            Dim newname As String = InputBox("Enter a new name for this document.", "Rename", page.Text).Trim
            If newname <> "" AndAlso newname <> page.Text Then
                Dim path As String = page.Tag
                ' Keeps the folder part, including its trailing separator, and the old extension:
                ' Notes\old.rtf renamed to plans becomes Notes\plans.rtf.
                Dim newpath As String = path.Substring(0, path.Length - IO.Path.GetFileName(path).Length) & newname & IO.Path.GetExtension(path)
                ' The file moves first. If File.Move throws, for example because the target name
                ' already exists, Tag and the tab title keep their old values.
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
                ' The file is deleted before the tab is disposed, so when the delete fails the tab
                ' stays open.
                IO.File.Delete(TabControl1.SelectedTab.Tag)
                TabControl1.SelectedTab.Dispose()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Operation Failed", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub closetab_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles closetab.Click
        If ActiveNote() IsNot Nothing Then
            ' Closing only removes the tab; the file stays on disk as it was last saved.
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
            ' Each ampersand is doubled because a single & in a tool strip item's text is read as
            ' a mnemonic prefix and would not be shown.
            currentfile.Text = TabControl2.SelectedTab.Text.Replace("&", "&&")
        End If
    End Sub

    Private Sub backdata_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles backdata.Click
        Try
            If ActiveNote() IsNot Nothing Then
                ' Writes the active note as rich text over any earlier backup.
                ActiveNote.SaveFile(backupfile, RichTextBoxStreamType.RichText)
                MessageBox.Show("The active document has been backed up.", "Backup Data", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Operation Failed", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub loadback_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles loadback.Click
        Try
            ' The backup must exist before Dialog10 is shown; otherwise the user only gets a
            ' notice.
            If IO.File.Exists(backupfile) = False Then
                MessageBox.Show("No backed-up data found.", "Load Backed-up Data", MessageBoxButtons.OK, MessageBoxIcon.Information)
            ElseIf Dialog10.ShowDialog = Windows.Forms.DialogResult.OK Then
                ' Dialog10 supplies newfilename. File.Copy here does not overwrite, so a name
                ' already used in defdir throws before any tab opens; the backup file itself is
                ' kept.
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

    Private Sub undos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles undos.Click
        If ActiveNote() IsNot Nothing Then ActiveNote.Undo()
    End Sub

    Private Sub redos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles redos.Click
        If ActiveNote() IsNot Nothing Then ActiveNote.Redo()
    End Sub

    ''' <summary>
    ''' Clipboard access can throw while another process holds the clipboard, so cut, copy and paste
    ''' report such errors in a message box.
    ''' </summary>
    Private Sub cuts_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cuts.Click, cuts2.Click
        Try
            If ActiveNote() IsNot Nothing Then ActiveNote.Cut()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Operation Failed", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub copys_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles copys.Click, copys2.Click
        Try
            If ActiveNote() IsNot Nothing Then ActiveNote.Copy()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Operation Failed", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub pastes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pastes.Click, pastes2.Click
        Try
            If ActiveNote() IsNot Nothing Then ActiveNote.Paste()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Operation Failed", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub clears_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles clears.Click, clears2.Click
        If ActiveNote() IsNot Nothing Then ActiveNote.SelectedText = ""
    End Sub

    Private Sub selects_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles selects.Click, selects2.Click
        If ActiveNote() IsNot Nothing Then ActiveNote.SelectAll()
    End Sub

    Private Sub clearclip_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles clearclip.Click
        Try
            Clipboard.Clear()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Operation Failed", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub txtfont_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtfont.Click, txtfont2.Click
        Try
            If ActiveNote() IsNot Nothing AndAlso FontDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
                ActiveNote.SelectionFont = CType(FontDialog1.Font.Clone, Font) ' Mono's FontDialog disposes its Font when it is used again
                ActiveNote.SelectionColor = FontDialog1.Color
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Operation Failed", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub highlighter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles highlighter.Click
        ' Applies ColorDialog1's current color without opening the dialog: the color last chosen
        ' in highlightcolor_Click, or in defforecolorbttn_Click, which uses the same dialog.
        If ActiveNote() IsNot Nothing Then ActiveNote.SelectionBackColor = ColorDialog1.Color
    End Sub

    Private Sub highlightcolor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles highlightcolor.Click
        Try
            If ActiveNote() IsNot Nothing AndAlso ColorDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
                ActiveNote.SelectionBackColor = ColorDialog1.Color
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Operation Failed", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub txtparagraph_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtparagraph.Click, txtparagraph2.Click
        If ActiveNote() Is Nothing Then Exit Sub
        ' Matching ignores case and surrounding spaces; any other answer, including Cancel, leaves
        ' alignment unchanged.
        Select Case InputBox("Align the selected paragraph(s): Left, Center or Right", "Paragraph").Trim.ToLower
            Case "left"
                ActiveNote.SelectionAlignment = HorizontalAlignment.Left
            Case "center"
                ActiveNote.SelectionAlignment = HorizontalAlignment.Center
            Case "right"
                ActiveNote.SelectionAlignment = HorizontalAlignment.Right
        End Select
    End Sub

    Private Sub txtfind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtfind.Click, txtfind2.Click
        Try
            If ActiveNote() Is Nothing Then Exit Sub
            Dim what As String = InputBox("Find what:", "Find")
            If what = "" Then Exit Sub
            ' The search starts just after the current selection, so each Find moves to the next
            ' match. In abcabc with the first abc selected, it starts at 3 and selects the second
            ' one.
            Dim at As Integer = ActiveNote.SelectionStart + ActiveNote.SelectionLength
            ' A start at the end of the text counts as no match without calling Find, and the
            ' search never wraps back to the beginning. RichTextBoxFinds.None ignores case and
            ' matches inside words.
            If at < ActiveNote.TextLength Then at = ActiveNote.Find(what, at, RichTextBoxFinds.None) Else at = -1
            If at >= 0 Then
                ActiveNote.Select(at, what.Length)
                ActiveNote.ScrollToCaret()
            Else
                MessageBox.Show("No more matches found for """ & what & """.", "Find", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Operation Failed", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub findreplace_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles findreplace.Click, findreplace2.Click
        Try
            If ActiveNote() Is Nothing Then Exit Sub
            Dim what As String = InputBox("Find what:", "Find and Replace")
            If what = "" Then Exit Sub
            Dim replacement As String = InputBox("Replace """ & what & """ with:", "Find and Replace")
            Dim count As Integer = 0
            ' Replacement runs from the start of the note, whatever the selection is.
            Dim at As Integer = ActiveNote.Find(what, 0, RichTextBoxFinds.None)
            While at >= 0
                ActiveNote.Select(at, what.Length)
                ActiveNote.SelectedText = replacement
                count += 1
                ' Resuming after the inserted text keeps a replacement that contains the search
                ' text from being matched again. Replacing a with aa in a gives aa; the next start
                ' is 2, which equals TextLength, so the loop ends with one replacement.
                at = at + replacement.Length
                If at >= ActiveNote.TextLength Then Exit While
                at = ActiveNote.Find(what, at, RichTextBoxFinds.None)
            End While
            MessageBox.Show(count & " occurrence(s) replaced.", "Find and Replace", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Operation Failed", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub findfile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles findfile.Click
        Try
            Dim name As String = InputBox("Find the documents whose names contain:", "Find File")
            If name = "" Then Exit Sub
            Dim found As Boolean = False
            For Each f As String In My.Computer.FileSystem.GetFiles(defdir)
                ' Matching ignores case and includes the extension, so shop matches Shopping.rtf,
                ' and rtf matches every rich text note.
                If IO.Path.GetFileName(f).ToLower.Contains(name.ToLower) Then
                    ' Every match opens in a new tab, even when that file is already open in
                    ' another one.
                    OpenNote(f)
                    found = True
                End If
            Next
            If found = False Then
                MessageBox.Show("No document matches """ & name & """.", "Find File", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Operation Failed", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub insertimg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles insertimg.Click
        Try
            If ActiveNote() Is Nothing Then Exit Sub
            OpenFileDialog2.Filter = "Images (*.bmp;*.gif;*.jpg;*.jpeg;*.png)|*.bmp;*.gif;*.jpg;*.jpeg;*.png"
            If OpenFileDialog2.ShowDialog = Windows.Forms.DialogResult.OK Then
                ' The image goes into the note through the clipboard, so whatever the clipboard
                ' held before is replaced.
                Clipboard.SetImage(Image.FromFile(OpenFileDialog2.FileName))
                ActiveNote.Paste()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Operation Failed", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' The character index where the next printed page starts; PrintPage advances it and BeginPrint
    ''' resets it.
    ''' </summary>
    Dim printfrom As Integer

    ''' <summary>
    ''' Print and Print Preview both print richtextbox2, which holds a copy of the active note.
    ''' </summary>
    Private Function CopyForPrint() As Boolean
        If ActiveNote() Is Nothing Then Return False
        ' Copying through Rtf keeps the formatting, and printing from the copy leaves the note's
        ' own selection untouched.
        richtextbox2.Rtf = ActiveNote.Rtf
        PrintDocument1.PrintController = New Drawing.Printing.StandardPrintController ' Mono keeps the controller of the last print or preview and uses it again
        Return True
    End Function

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Try
            If CopyForPrint() AndAlso PrintDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
                PrintDocument1.Print()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Operation Failed", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub btnPrintPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrintPreview.Click
        Try
            If CopyForPrint() Then
                PrintPreviewDialog1.ShowDialog()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Operation Failed", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub btnPageSetup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPageSetup.Click
        Try
            PageSetupDialog1.ShowDialog()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Operation Failed", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub PrintDocument1_BeginPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles PrintDocument1.BeginPrint
        ' Reset for every print job, so a preview followed by a real print both start from the
        ' first character.
        printfrom = 0
    End Sub

    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        ' The value Print returns becomes the start of the next page, and more pages are asked for
        ' while it is below TextLength. For 5000 characters with 2100 fitting on the first page,
        ' page two starts at 2100.
        printfrom = richtextbox2.Print(printfrom, richtextbox2.TextLength, e)
        e.HasMorePages = printfrom < richtextbox2.TextLength
    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' ShowSettings fills the Start Page, and ApplySettings sets the control box before any
            ' note exists; the notes opened below get their toggles from SetUpNote inside NewNote.
            ShowSettings()
            ApplySettings()
            If My.Settings.loadfiles = True Then
                ' Opens every file directly inside defdir, whatever its extension; files not
                ' ending in .rtf load as plain text.
                For Each f As String In My.Computer.FileSystem.GetFiles(defdir)
                    OpenNote(f)
                Next
                ' Each OpenNote selects its new tab, so the Start Page is selected again at the
                ' end.
                TabControl1.SelectedTab = TabPage1
            End If
            WebBrowser1.Navigate("http://quicknoteshelp.example/")
            WebBrowser2.Navigate("http://support-portal.example/feedback.aspx")
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Operation Failed", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' Shows the kept user information and application settings on the Start Page.
    ''' </summary>
    Private Sub ShowSettings()
        nametxtbox.Text = My.Settings.username
        emailtxtbox.Text = My.Settings.useremail
        homephtxtbox.Text = My.Settings.homephone
        workphtxtbox.Text = My.Settings.workphone
        cellphtxtbox.Text = My.Settings.cellphone
        streettxtbox.Text = My.Settings.street
        citytxtbox.Text = My.Settings.city
        statetxtbox.Text = My.Settings.state
        countrytxtbox.Text = My.Settings.country
        ziptxtbox.Text = My.Settings.zip
        loadfiles.Checked = My.Settings.loadfiles
        accepttab.Checked = My.Settings.accepttab
        dragdropitem.Checked = My.Settings.dragdrop
        wordwrap.Checked = My.Settings.wordwrap
        detecturl.Checked = My.Settings.detecturl
        controlboxchk.Checked = My.Settings.controlbox
        deffontnametxtbox.Text = My.Settings.deffont.Name
        ' The font size, a Single, is turned into text implicitly; savesetting_Click converts it
        ' back with CSng.
        deffontsizetxtbox.Text = My.Settings.deffont.Size
        ' ToHtml gives the color in a form that ColorTranslator.FromHtml reads back when settings
        ' are saved.
        defforecolortxtbox.Text = ColorTranslator.ToHtml(My.Settings.defforecolor)
    End Sub

    Private Sub ApplySettings()
        Me.ControlBox = My.Settings.controlbox
        For Each page As TabPage In TabControl1.TabPages
            ' Every page except the Start Page is a note whose Controls(0) is its editor.
            If page IsNot TabPage1 Then SetUpNote(page.Controls(0))
        Next
    End Sub

    Private Sub SetUpNote(ByVal note As RichTextBox)
        note.AcceptsTab = My.Settings.accepttab
        note.EnableAutoDragDrop = My.Settings.dragdrop
        note.WordWrap = My.Settings.wordwrap
        note.DetectUrls = My.Settings.detecturl
        ' The read-only state comes from the read menu item, not from My.Settings, so it is not
        ' kept between runs.
        note.ReadOnly = read.Checked
    End Sub

    Private Sub TabPage1_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabPage1.Enter
        Try
            ' Entering the Start Page reloads the fields from My.Settings, dropping edits that
            ' were not saved.
            ShowSettings()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Operation Failed", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub savesetting_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles savesetting.Click
        Try
            ' The font and color are parsed first. A size that CSng cannot convert, or a color
            ' FromHtml cannot read, throws before Save, so nothing is written to disk, although
            ' deffont may already hold the new font in memory when only the color fails.
            My.Settings.deffont = New Font(deffontnametxtbox.Text, CSng(deffontsizetxtbox.Text))
            My.Settings.defforecolor = ColorTranslator.FromHtml(defforecolortxtbox.Text)
            My.Settings.username = nametxtbox.Text
            My.Settings.useremail = emailtxtbox.Text
            My.Settings.homephone = homephtxtbox.Text
            My.Settings.workphone = workphtxtbox.Text
            My.Settings.cellphone = cellphtxtbox.Text
            My.Settings.street = streettxtbox.Text
            My.Settings.city = citytxtbox.Text
            My.Settings.state = statetxtbox.Text
            My.Settings.country = countrytxtbox.Text
            My.Settings.zip = ziptxtbox.Text
            My.Settings.loadfiles = loadfiles.Checked
            My.Settings.accepttab = accepttab.Checked
            My.Settings.dragdrop = dragdropitem.Checked
            My.Settings.wordwrap = wordwrap.Checked
            My.Settings.detecturl = detecturl.Checked
            My.Settings.controlbox = controlboxchk.Checked
            ' Save keeps the values; ApplySettings then pushes the toggles into every open note,
            ' while their font and color stay as they are.
            My.Settings.Save()
            ApplySettings()
            MessageBox.Show("Your settings have been saved.", "Settings Saved", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Operation Failed", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub deffontbttn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles deffontbttn.Click
        Try
            If FontDialog2.ShowDialog = Windows.Forms.DialogResult.OK Then
                deffontnametxtbox.Text = FontDialog2.Font.Name
                ' Only fills the fields; the choice takes effect when savesetting_Click runs.
                deffontsizetxtbox.Text = FontDialog2.Font.Size
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Operation Failed", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub defforecolorbttn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles defforecolorbttn.Click
        Try
            If ColorDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
                ' Stores the picked color as HTML text; like the font fields, it is kept only when
                ' settings are saved.
                defforecolortxtbox.Text = ColorTranslator.ToHtml(ColorDialog1.Color)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Operation Failed", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub WebBrowser_Navigating(ByVal sender As Object, ByVal e As System.Windows.Forms.WebBrowserNavigatingEventArgs) Handles WebBrowser1.Navigating, WebBrowser2.Navigating
        ' Shared by both browsers: the progress bar shows for either one, but the stop and refresh
        ' buttons follow WebBrowser1 only.
        progressbar2.Visible = True
        If sender Is WebBrowser1 Then
            refreshbttn.Enabled = False
            stopbttn.Enabled = True
        End If
    End Sub

    Private Sub WebBrowser_DocumentCompleted(ByVal sender As Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles WebBrowser1.DocumentCompleted, WebBrowser2.DocumentCompleted
        progressbar2.Visible = False
        refreshbttn.Enabled = True
        stopbttn.Enabled = False
        ' Back and forward always reflect WebBrowser1's history, even when it was WebBrowser2 that
        ' finished loading.
        backbttn.Enabled = WebBrowser1.CanGoBack
        fwdbttn.Enabled = WebBrowser1.CanGoForward
    End Sub

    Private Sub backbttn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles backbttn.Click
        Try
            WebBrowser1.GoBack()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Operation Failed", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub fwdbttn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fwdbttn.Click
        Try
            WebBrowser1.GoForward()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Operation Failed", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub stopbttn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles stopbttn.Click
        Try
            WebBrowser1.Stop()
            ' Puts the progress bar and refresh button back to their idle state right after
            ' stopping.
            progressbar2.Visible = False
            refreshbttn.Enabled = True
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Operation Failed", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub refreshbttn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles refreshbttn.Click
        Try
            WebBrowser1.Refresh()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Operation Failed", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub showapp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles showapp.Click
        ' Show followed by Activate brings a hidden window back and gives it focus.
        Me.Show()
        Me.Activate()
    End Sub

    Private Sub hideapp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles hideapp.Click
        ' Hiding only makes the window invisible; the form stays loaded until it is closed.
        Me.Hide()
    End Sub

    Private Sub read_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles read.Click
        Try
            ' Only leaving read-only mode asks for the password, and only when one is set; turning
            ' the mode on never asks. A cancelled or wrong entry keeps read-only mode on.
            If read.Checked = True AndAlso My.Settings.password <> "" _
               AndAlso InputBox("Enter the password to leave Read-Only Mode.", "Read-Only Mode") <> My.Settings.password Then
                MessageBox.Show("Incorrect password.", "Read-Only Mode", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
            ' ApplySettings copies the new state into every open note through SetUpNote.
            read.Checked = Not read.Checked
            ApplySettings()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Operation Failed", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub newpass_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles newpass.Click
        Try
            ' With a password set, the current one must be entered first; with none set, the new
            ' one is asked for directly.
            If My.Settings.password <> "" AndAlso InputBox("Enter the current password.", "Set New Password") <> My.Settings.password Then
                MessageBox.Show("Incorrect password.", "Set New Password", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
            Dim password As String = InputBox("Enter the new password.", "Set New Password")
            ' A blank answer, including Cancel, keeps the old password, so this command cannot
            ' remove a password.
            If password <> "" Then
                My.Settings.password = password
                My.Settings.Save()
                MessageBox.Show("The new password has been set.", "Set New Password", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Operation Failed", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub showtop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles showtop.Click
        showtop.Checked = Not showtop.Checked
        ' TopMost follows the item's check state and is not kept in settings.
        Me.TopMost = showtop.Checked
    End Sub

    ''' <summary>
    ''' Puts the application settings back to their defaults; user information, the password and
    ''' the activation are kept.
    ''' </summary>
    Private Sub restoredef_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles restoredef.Click
        Try
            If MessageBox.Show("The application settings will be restored to their defaults. Do you want to continue?", "Confirm Action", MessageBoxButtons.YesNo, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.Yes Then
                ' Settings named here keep their values through the reset; a new user setting that
                ' must survive has to be added to this list.
                Dim kept() As String = {"username", "useremail", "homephone", "workphone", "cellphone", "street", "city", "state", "country", "zip", "password", "activate"}
                Dim values(kept.Length - 1) As Object
                For i As Integer = 0 To kept.Length - 1
                    ' Values are read by name before Reset, since Reset returns every setting, the
                    ' kept ones included, to its default.
                    values(i) = My.Settings(kept(i))
                Next
                My.Settings.Reset()
                For i As Integer = 0 To kept.Length - 1
                    My.Settings(kept(i)) = values(i)
                Next
                ' Save writes the defaults together with the restored values; ShowSettings and
                ' ApplySettings then bring the Start Page and the open notes in line.
                My.Settings.Save()
                ShowSettings()
                ApplySettings()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Operation Failed", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub aboutapp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles aboutapp.Click
        ' Title and version come from the assembly information; Version.ToString gives the version
        ' in four parts.
        MessageBox.Show(My.Application.Info.Title & vbNewLine & "Version " & My.Application.Info.Version.ToString, "About", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

End Class
