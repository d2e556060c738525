''' <summary>
''' LanveZa as the program joins it: Form1 is My.Forms' Form1, started behind the activation dialog,
''' and every command goes through its menus.
''' </summary>
Partial Public Class LanveZaTests
    Implements IDisposable

    ''' <summary>
    ''' The notes folder, created if absent; every note file the tests make or check lives here.
    ''' </summary>
    Protected ReadOnly defdir As String = GetPath(PathType.DocQnDir, True)
    ''' <summary>
    ''' The backup file sits outside the notes folder, so backing up adds no file to it.
    ''' </summary>
    Protected ReadOnly backup As String = GetPath(PathType.DocCompanyDir, True) & "\Lanrora QuickNotes Backup.rtf"

    ''' <summary>
    ''' xUnit builds a new instance for each test, so this constructor gives every test default
    ''' settings, an empty notes folder and no backup file.
    ''' </summary>
    Public Sub New()
        LanveZa.My.Settings.Reset()
        For Each f As String In My.Computer.FileSystem.GetFiles(defdir)
            File.Delete(f)
        Next
        ' File.Delete does nothing when the file is missing, so this also holds when no backup was
        ' ever made.
        File.Delete(backup)
    End Sub

    ''' <summary>
    ''' Setting a My.Forms slot to Nothing disposes that form, and the next access builds a new one,
    ''' so no window state carries into the next test.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        LanveZa.My.MyProject.Forms.Form1 = Nothing
        LanveZa.My.MyProject.Forms.Form3 = Nothing
        LanveZa.My.MyProject.Forms.Dialog1 = Nothing
        LanveZa.My.MyProject.Forms.Dialog10 = Nothing
        LanveZa.My.MyProject.Forms.Dialog14 = Nothing
    End Sub

    Protected Function Start() As LanveZa.Form1
        Dim f As LanveZa.Form1 = LanveZa.My.MyProject.Forms.Form1
        ' Showing Form1 first raises the activation dialog; closing it lets the main form come up
        ' unactivated.
        Run(Sub() f.Show(), Reply("Dialog14", Click("Close")))
        Return f
    End Function

    ''' <summary>
    ''' Builds the answer to the new-note dialog: the name, the type index (0 gives an .rtf file and
    ''' 1 a .txt file in these tests) and a press of OK.
    ''' </summary>
    Protected Shared Function Naming(ByVal name As String, ByVal type As Integer) As Action(Of Form)
        Return Sub(d)
                   Dim dlg As LanveZa.Dialog1 = CType(d, LanveZa.Dialog1)
                   dlg.TextBox1.Text = name
                   dlg.ComboBox1.SelectedIndex = type
                   dlg.OK_Button.PerformClick()
               End Sub
    End Function

    Protected Shared Sub NewNote(ByVal f As LanveZa.Form1, ByVal name As String, Optional ByVal type As Integer = 0)
        Run(Sub() f.newfile.PerformClick(), Reply("Dialog1", Naming(name, type)))
    End Sub

    ''' <summary>
    ''' The note is the first control on the selected tab, so callers must have a note tab selected
    ''' rather than the Start Page.
    ''' </summary>
    Protected Shared Function Note(ByVal f As LanveZa.Form1) As RichTextBox
        Return CType(f.TabControl1.SelectedTab.Controls(0), RichTextBox)
    End Function

    Protected Shared Function Rtf(ByVal path As String) As String
        Dim box As New RichTextBox
        box.LoadFile(path, RichTextBoxStreamType.RichText)
        ' Trailing whitespace is trimmed because text loaded from RTF can end in a newline.
        Return box.Text.TrimEnd()
    End Function

    ''' <summary>
    ''' A new note adds a tab after the Start Page, gets the rich-text context menu, and starts as
    ''' an empty file whose extension follows the type index.
    ''' </summary>
    <Fact>
    Public Sub NewMakesATabAndAnEmptyFileOfTheChosenType()
        Dim f As LanveZa.Form1 = Start()
        NewNote(f, "first")
        NewNote(f, "plain", 1)
        Assert.Equal(New String() {"Start Page", "first", "plain"}, f.TabControl1.TabPages.Cast(Of TabPage).Select(Function(p) p.Text).ToArray)
        Assert.Same(f.rtfctxmenu, Note(f).ContextMenuStrip)
        Assert.Equal("", Rtf(defdir & "\first.rtf"))
        Assert.Equal(0, New FileInfo(defdir & "\plain.txt").Length)
        ' Pump lets the status box catch up before its text, the full path of the newest file, is
        ' read.
        Pump()
        Assert.Equal(defdir & "\plain.txt", f.currentfile.Text)
    End Sub

    <Fact>
    Public Sub Dialog1RefusesBadNamesAndExistingFiles()
        Dim f As LanveZa.Form1 = Start()
        NewNote(f, "taken")
        ' Every refusal shows a message and then the dialog again, so the replies alternate until
        ' Cancel ends the loop: a slash, an empty name, a bare extension and an existing name are
        ' each refused.
        Run(Sub() f.newfile.PerformClick(),
            Reply("Dialog1", Naming("a/b", 0)), Reply("Invalid Entry", Click("OK")),
            Reply("Dialog1", Naming("", 0)), Reply("Invalid Entry", Click("OK")),
            Reply("Dialog1", Naming(".txt", 1)), Reply("Invalid Entry", Click("OK")),
            Reply("Dialog1", Naming("taken", 0)), Reply("File Already Exists", Click("OK")),
            Reply("Dialog1", Sub(d) CType(d, LanveZa.Dialog1).Cancel_Button.PerformClick()))
        ' Only the Start Page and the first note remain, with that note's single file.
        Assert.Equal(2, f.TabControl1.TabCount)
        Assert.Single(Directory.GetFiles(defdir))
    End Sub

    <Fact>
    Public Sub OpenShowsAPickedTextFileInANewTab()
        Dim path As String = IO.Path.Combine(IO.Path.GetTempPath(), "picked.txt")
        File.WriteAllText(path, "from elsewhere")
        Dim f As LanveZa.Form1 = Start()
        ' A file outside the notes folder opens in a new tab named after the file without its
        ' extension.
        Run(Sub() f.openfile.PerformClick(), Reply("Open", Choosing(path)))
        Assert.Equal("picked", f.TabControl1.SelectedTab.Text)
        Assert.Equal("from elsewhere", Note(f).Text)
    End Sub

    <Fact>
    Public Sub SaveWritesRichOrPlainTextByExtension()
        Dim f As LanveZa.Form1 = Start()
        NewNote(f, "rich")
        Note(f).Text = "rich words"
        ' The format follows the file's extension: the .rtf note is written as rich text and read
        ' back through Rtf, the .txt note as plain text.
        f.savefile.PerformClick()
        NewNote(f, "plain", 1)
        Note(f).Text = "plain words"
        f.savefile.PerformClick()
        Assert.Equal("rich words", Rtf(defdir & "\rich.rtf"))
        Assert.Equal("plain words", File.ReadAllText(defdir & "\plain.txt"))
    End Sub

    <Fact>
    Public Sub AutoSaveSavesEveryChangeWhileChecked()
        Dim f As LanveZa.Form1 = Start()
        NewNote(f, "auto", 1)
        ' Each click toggles the autosave item; while it is checked, every text change is written
        ' to the file at once.
        f.autosave.PerformClick()
        Assert.True(f.autosave.Checked)
        Note(f).Text = "kept"
        Assert.Equal("kept", File.ReadAllText(defdir & "\auto.txt"))
        f.autosave.PerformClick()
        Note(f).Text = "not kept"
        Assert.Equal("kept", File.ReadAllText(defdir & "\auto.txt"))
    End Sub

    <Fact>
    Public Sub RemoveAllDeletesTheDocumentsAfterYesOnly()
        Dim f As LanveZa.Form1 = Start()
        NewNote(f, "one")
        NewNote(f, "two", 1)
        ' No leaves both files in place; Yes deletes them and closes every note tab, leaving only
        ' the Start Page.
        Run(Sub() f.removeall.PerformClick(), Reply("Confirm Action", Click("No")))
        Assert.Equal(2, Directory.GetFiles(defdir).Length)
        Run(Sub() f.removeall.PerformClick(), Reply("Confirm Action", Click("Yes")))
        Assert.Empty(Directory.GetFiles(defdir))
        Assert.Equal(1, f.TabControl1.TabCount)
    End Sub

    <Fact>
    Public Sub ExitEndsTheProgram()
        Dim f As LanveZa.Form1 = Start()
        f.exitapp.PerformClick()
        Assert.True(f.IsDisposed)
    End Sub

    <Fact>
    Public Sub TabMenuRenamesRemovesAndClosesNotesButNeverTheStartPage()
        Dim f As LanveZa.Form1 = Start()
        NewNote(f, "old")
        ' Renaming moves the note's file to the new name with the same extension.
        Run(Sub() f.renametab.PerformClick(), Reply("Rename", Typing("new")))
        Assert.Equal("new", f.TabControl1.SelectedTab.Text)
        Assert.True(File.Exists(defdir & "\new.rtf"))
        Assert.False(File.Exists(defdir & "\old.rtf"))
        Run(Sub() f.removetab.PerformClick(), Reply("Confirm Action", Click("Yes")))
        Assert.False(File.Exists(defdir & "\new.rtf"))
        NewNote(f, "closed")
        ' Closing a tab keeps its file and returns the selection to the Start Page.
        f.closetab.PerformClick()
        Assert.True(File.Exists(defdir & "\closed.rtf"))
        Assert.Same(f.TabPage1, f.TabControl1.SelectedTab)
        ' On the Start Page these three commands do nothing and raise no prompt, so the Start Page
        ' is never renamed, removed or disposed.
        f.renametab.PerformClick()
        f.removetab.PerformClick()
        f.closetab.PerformClick()
        Assert.Equal(1, f.TabControl1.TabCount)
        Assert.False(f.TabPage1.IsDisposed)
    End Sub

    <Fact>
    Public Sub BackedUpDataIsKeptLoadedAsANewNoteAndRemoved()
        Dim f As LanveZa.Form1 = Start()
        ' With no backup yet, loading and removing each only show a message.
        Run(Sub() f.loadback.PerformClick(), Reply("Load Backed-up Data", Click("OK")))
        Run(Sub() f.clearbackup.PerformClick(), Reply("Remove Backed-up Data", Click("OK")))
        NewNote(f, "source")
        Note(f).Text = "worth keeping"
        ' Backing up writes the backup file while the notes folder still holds only the one note
        ' file.
        Run(Sub() f.backdata.PerformClick(), Reply("Backup Data", Click("OK")))
        Assert.True(File.Exists(backup))
        Assert.Single(Directory.GetFiles(defdir))
        ' Loading asks for a note name in Dialog10 and opens the backed-up text as a new note of
        ' that name.
        Run(Sub() f.loadback.PerformClick(), Reply("Dialog10", Sub(d)
                                                                  CType(d, LanveZa.Dialog10).TextBox1.Text = "restored"
                                                                  CType(d, LanveZa.Dialog10).OK_Button.PerformClick()
                                                              End Sub))
        Assert.Equal("restored", f.TabControl1.SelectedTab.Text)
        Assert.Equal("worth keeping", Note(f).Text.TrimEnd())
        ' Removing the backup asks for confirmation before the file is deleted.
        Run(Sub() f.clearbackup.PerformClick(), Reply("Confirm Action", Click("Yes")))
        Assert.False(File.Exists(backup))
    End Sub

    <Fact>
    Public Sub Dialog10RefusesEmptyBadAndExistingNames()
        Dim f As LanveZa.Form1 = Start()
        NewNote(f, "there")
        Run(Sub() f.backdata.PerformClick(), Reply("Backup Data", Click("OK")))
        Dim typing = Function(name As String) As Action(Of Form)
                         Return Sub(d)
                                    CType(d, LanveZa.Dialog10).TextBox1.Text = name
                                    CType(d, LanveZa.Dialog10).OK_Button.PerformClick()
                                End Sub
                     End Function
        ' Dialog10 comes back after each refusal: an empty name, a forbidden character and the
        ' name of an existing note are refused in turn, and Cancel ends the load without a new
        ' tab.
        Run(Sub() f.loadback.PerformClick(),
            Reply("Dialog10", typing("")), Reply("Invalid Entry", Click("OK")),
            Reply("Dialog10", typing("a*b")), Reply("Invalid Entry", Click("OK")),
            Reply("Dialog10", typing("there")), Reply("File Exists", Click("OK")),
            Reply("Dialog10", Sub(d) CType(d, LanveZa.Dialog10).Cancel_Button.PerformClick()))
        Assert.Equal(2, f.TabControl1.TabCount)
    End Sub

    ''' <summary>
    ''' Show is called directly rather than through Start because this test works the activation
    ''' dialog itself.
    ''' </summary>
    <Fact>
    Public Sub ActivationRefusesEveryKeyAndBuyKeyOpensForm3()
        Dim f As LanveZa.Form1 = LanveZa.My.MyProject.Forms.Form1
        Dim codes As Action(Of Form) = Sub(d)
                                           Dim dlg As LanveZa.Dialog14 = CType(d, LanveZa.Dialog14)
                                           ' The same text in all five key boxes is refused as a
                                           ' product key.
                                           For Each box As TextBox In {dlg.code1, dlg.code2, dlg.code3, dlg.code4, dlg.code5}
                                               box.Text = "ABCDE"
                                           Next
                                       End Sub
        Run(Sub() f.Show(),
            Reply("Dialog14", codes),
            Reply("Dialog14", Sub(d) CType(d, LanveZa.Dialog14).activatebttn.PerformClick()),
            Reply("Invalid Product Key", Click("OK")),
            Reply("Dialog14", Sub(d) CType(d, LanveZa.Dialog14).getkeybttn.PerformClick()),
            Reply("Product Activation Instructions", Click("OK")),
            Reply("Form3", Sub(d) d.Close()),
            Reply("Dialog14", Sub(d) CType(d, LanveZa.Dialog14).Cancelbttn.PerformClick()))
        ' Cancelling leaves the program unactivated but still shows the main form.
        Assert.False(LanveZa.My.Settings.activate)
        Assert.True(f.Visible)
    End Sub

End Class
