' PelbeVik's jobs through Form1's buttons and the dialogs that they open, on a database made from
' PelbeVik/Contacts.sql. The message boxes and dialogs are answered by Ui.Run.
Public Class PelbeVikTests
    Implements IDisposable

    ''' <summary>
    ''' The default form instances of the contacts program; tests reach and reset its forms through
    ''' this.
    ''' </summary>
    Private ReadOnly Forms As PelbeVik.My.MyProject.MyForms = PelbeVik.My.MyProject.Forms
    ''' <summary>
    ''' Written with forward slashes, the separator every path built from Folder uses below.
    ''' </summary>
    Private ReadOnly Folder As String = GetPath(PathType.DocCmContactsDir, False).Replace("\", "/")

    ''' <summary>
    ''' Each test starts from an empty contacts folder and a database built afresh from the schema
    ''' script at Form1's destination path.
    ''' </summary>
    Public Sub New()
        If Directory.Exists(Folder) Then Directory.Delete(Folder, True)
        Directory.CreateDirectory(Folder)
        MakeDatabase(Forms.Form1.DestDbPath)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Form1 is closed before its slot is cleared, and clearing the slots makes the next test
        ' build new forms.
        Forms.Form1.Close()
        Forms.Form1 = Nothing
        Forms.Dialog3 = Nothing
        Forms.Form2 = Nothing
        Forms.Form3 = Nothing
    End Sub

#Region "Helpers"

    ''' <summary>
    ''' Finds a repository file by climbing from the test output folder through its parents until
    ''' the relative name exists there.
    ''' </summary>
    Private Shared Function RepoFile(ByVal name As String) As String
        Dim dir As String = AppDomain.CurrentDomain.BaseDirectory
        Do Until File.Exists(Path.Combine(dir, name))
            ' Trimming a trailing slash makes GetDirectoryName return the parent: "/a/b/" would
            ' give "/a/b" again, while "/a/b" gives "/a".
            dir = Path.GetDirectoryName(dir.TrimEnd("/"c))
        Loop
        Return Path.Combine(dir, name)
    End Function

    Private Shared Sub MakeDatabase(ByVal path As String)
        ' The whole script runs as one command, so Sql must accept text holding several
        ' statements.
        Sql(path, File.ReadAllText(RepoFile("PelbeVik/Contacts.sql")))
    End Sub

    ' Runs SQL on the database file, values as parameters @p0, @p1, ...; gives the first value it selects.
    Private Shared Function Sql(ByVal path As String, ByVal command As String, ParamArray values() As String) As Object
        Using db As New Mono.Data.Sqlite.SqliteConnection("Data Source=" & path.Replace("\", "/"))
            db.Open()
            Using cmd As Mono.Data.Sqlite.SqliteCommand = db.CreateCommand()
                cmd.CommandText = "PRAGMA foreign_keys = ON; " & command
                For i As Integer = 0 To values.Length - 1
                    cmd.Parameters.AddWithValue("@p" & i, values(i))
                Next
                ' Returns the first column of the first row selected, or Nothing when no row comes
                ' back; callers that only insert ignore it.
                Return cmd.ExecuteScalar()
            End Using
        End Using
    End Function

    ' A group as the program keeps it (row and folder), and optionally a contact in it (row and file).
    Private Sub Seed(ByVal group As String, Optional ByVal contact As String = Nothing)
        ' OR IGNORE lets a group be seeded twice, as when two contacts are seeded into the same
        ' group, without a duplicate error.
        Sql(Forms.Form1.DestDbPath, "INSERT OR IGNORE INTO Groups (GroupName) VALUES (@p0)", group)
        Directory.CreateDirectory(Folder & "/" & group)
        If contact Is Nothing Then Return
        ' The row's full name and email are derived from the contact name, so each seeded contact
        ' has distinct values.
        Sql(Forms.Form1.DestDbPath, "INSERT INTO Contacts (SavedAs, FullName, Email, CreatedUnder) VALUES (@p0, @p1, @p2, @p3)", contact, contact & " Doe", contact & "@example.org", group)
        ' The file keys its details by the dialog's control names; the nickname is the name in
        ' upper case, so a contact seeded as "bob" opens with "BOB".
        Dim c As New Contact.Contact With {.Name = contact, .Details = New Collection, .Emails = New Specialized.StringCollection}
        ' A 100 by 100 red picture, so reading pixel (50, 50) after a load tells it apart from a
        ' reset picture.
        Dim picture As New Bitmap(100, 100)
        Graphics.FromImage(picture).Clear(Color.Red)
        c.Details.Add(picture, "Picture")
        c.Details.Add(contact.ToUpper(), "NickNameTextBox")
        c.Details.Add("Main Street", "HomeStreetTextBox")
        c.Details.Add("Acme", "WorkDepartmentTextBox")
        c.Emails.Add(contact & "@example.org")
        ' FileMode.Create replaces any earlier file for the same group and name.
        Using f As New FileStream(ContactFile(group, contact), FileMode.Create)
            Call New BinaryFormatter().Serialize(f, c)
        End Using
    End Sub

    Private Function ContactFile(ByVal group As String, ByVal contact As String) As String
        Return Folder & "/" & group & "/" & contact & ".icontact"
    End Function

    Private Function ReadContact(ByVal group As String, ByVal contact As String) As Contact.Contact
        Using f As New FileStream(ContactFile(group, contact), FileMode.Open)
            Return CType(New BinaryFormatter().Deserialize(f), Contact.Contact)
        End Using
    End Function

    Private Function Column(ByVal table As DataTable, ByVal name As String) As String
        ' Values are sorted and comma-joined so assertions do not depend on row order: groups Work
        ' and Friends give "Friends,Work".
        Return String.Join(",", table.Rows.Cast(Of DataRow).Select(Function(r) CStr(r(name))).OrderBy(Function(s) s))
    End Function

    ' Brings the tab that holds the control to the front, as the user does before using it, and lets the
    ' forms' own timers (1 ms, they set which buttons are enabled) tick.
    Private Shared Sub Reveal(ByVal c As Control)
        Dim page As TabPage = TryCast(c.Parent, TabPage)
        ' Only a control placed directly on a tab page brings its tab forward; one nested deeper
        ' is left where it is.
        If page IsNot Nothing Then DirectCast(page.Parent, TabControl).SelectedTab = page
        Pump(30)
    End Sub

    ' Typing into a box, on whichever tab it is.
    Private Shared Sub Type(ByVal box As Control, ByVal text As String)
        Reveal(box)
        box.Focus()
        box.Text = text
    End Sub

    Private Function Count(ByVal condition As String, ParamArray values() As String) As Integer
        Return CInt(Sql(Forms.Form1.DestDbPath, "SELECT COUNT(*) FROM Contacts" & condition, values))
    End Function

    ' Selects the contact's row in Form1's grid (the last of that name), as a click on it does.
    Private Sub SelectContact(ByVal name As String)
        Dim grid As DataGridView = Forms.Form1.ContactsDataGridView
        ' Column 1 holds the saved name; Last takes the final match when the name is in several
        ' groups and throws when none matches, and setting CurrentCell moves the grid's current
        ' row there.
        grid.CurrentCell = grid.Rows.Cast(Of DataGridViewRow).Last(Function(r) CStr(r.Cells(1).Value) = name).Cells(0)
        Pump(30)
    End Sub

    ' Shows Form1 as the program does, past the activation dialog (Close).
    Private Sub ShowForm1()
        Run(Sub() Forms.Form1.Show(), Reply("Dialog3", Click("Close")))
    End Sub

    ' A file or folder that cannot be changed, deleted or renamed, as when another program holds it.
    Private Shared Sub Locked(ByVal path As String, ByVal value As Boolean)
        ' chattr +i sets the immutable attribute, so nothing can change, delete or rename the path
        ' until -i clears it; the quotes keep a path with spaces as one argument, and WaitForExit
        ' makes the flag hold before the test goes on.
        Process.Start("chattr", If(value, "+i """, "-i """) & path & """").WaitForExit()
    End Sub

#End Region

    ''' <summary>
    ''' On first run the database is copied from its source when the destination is missing; the
    ''' window opens at the saved location and size and saves its new size when closed.
    ''' </summary>
    <Fact>
    Public Sub StartCopiesTheDatabaseOnFirstRunRestoresTheWindowAndListsContacts()
        Dim source As String = Path.GetTempFileName()
        ' GetTempFileName creates the file and File.Copy will not overwrite it, so it is deleted
        ' first.
        File.Delete(source)
        File.Copy(Forms.Form1.DestDbPath, source)
        ' Deleting the destination makes the start look like a first run.
        File.Delete(Forms.Form1.DestDbPath)
        ' Rows added only to the source show that the listed data came from the copy.
        Sql(source, "INSERT INTO Groups (GroupName) VALUES (@p0)", "Family")
        Sql(source, "INSERT INTO Contacts (SavedAs, CreatedUnder) VALUES (@p0, @p1)", "jane", "Family")
        Forms.Form1.SourceDbPath = source
        PelbeVik.My.MySettings.Default.f1loc = New Point(40, 30)
        PelbeVik.My.MySettings.Default.f1width = 700
        PelbeVik.My.MySettings.Default.f1height = 500
        Dim listed As String = Nothing, bounds As Rectangle
        ' The Form1 reply reads the lists and bounds while the form is live, then resizes and
        ' closes it so that closing saves the new size.
        Run(Sub() PelbeVik.My.MyProject.Application.Run(New String() {}),
            Reply("Dialog3", Click("Close")),
            Reply("Form1", Sub(f)
                               listed = Column(Forms.Form1.ContactsDataSet.Groups, "GroupName") & "/" & Column(Forms.Form1.ContactsDataSet.Contacts, "SavedAs")
                               bounds = f.Bounds
                               f.Size = New Size(800, 600)
                               f.Close()
                           End Sub))

        Assert.Equal("Family/jane", listed)
        Assert.Equal(New Rectangle(40, 30, 700, 500), bounds)
        Assert.Equal(800, PelbeVik.My.MySettings.Default.f1width)
        Assert.Equal(600, PelbeVik.My.MySettings.Default.f1height)
        Assert.True(File.Exists(Forms.Form1.DestDbPath))
        File.Delete(source)
    End Sub

    <Fact>
    Public Sub StartWithoutTheInstalledDatabaseSaysSoAndEnds()
        File.Delete(Forms.Form1.DestDbPath)
        ' Pointing the source at a name that does not exist leaves nothing to copy, so start shows
        ' a message and ends without creating the database.
        Forms.Form1.SourceDbPath = Forms.Form1.DestDbPath & ".missing"
        Run(Sub() PelbeVik.My.MyProject.Application.Run(New String() {}), Reply("SydaVan Contacts (Beta)", Click("OK")))

        Assert.False(File.Exists(Forms.Form1.DestDbPath))
    End Sub

    ''' <summary>
    ''' A new group's name is trimmed, as " Friends " becomes "Friends"; a rename moves the folder
    ''' and the contacts' CreatedUnder with it; removing a group after Yes deletes its row, its
    ''' folder and its contacts.
    ''' </summary>
    <Fact>
    Public Sub ManageGroupsMakesRenamesAndRemovesGroupsWithTheirFoldersAndContacts()
        Seed("Family", "jane")
        Seed("Work", "bob")
        ShowForm1()
        Dim groups As Action(Of Form) = Sub(f)
                                            Dim d As PelbeVik.Dialog2 = DirectCast(f, PelbeVik.Dialog2)
                                            Click(d.newgroupbttn)
                                            Type(d.GroupNameTextBox, " Friends ")
                                            Click(d.savebttn)
                                            d.GroupNameListBox.SelectedIndex = d.GroupNameListBox.FindStringExact("Work")
                                            Click(d.editgroupbttn)
                                            Type(d.GroupNameTextBox, "Office")
                                            Click(d.savebttn)
                                            d.GroupNameListBox.SelectedIndex = d.GroupNameListBox.FindStringExact("Family")
                                            Click(d.removegroupbttn)
                                            Click(d.closebttn)
                                        End Sub
        Run(Sub() Click(Forms.Form1.groupsbttn), Reply("Contact Groups", groups), Reply("Confirm Action", Click("Yes")))

        Assert.Equal("Friends,Office", Column(Forms.Form1.ContactsDataSet.Groups, "GroupName"))
        ' Only the moved contact remains, since the removed group's contact went with it.
        Assert.Equal("Office", Column(Forms.Form1.ContactsDataSet.Contacts, "CreatedUnder"))
        Assert.True(File.Exists(ContactFile("Office", "bob")))
        Assert.True(Directory.Exists(Folder & "/Friends"))
        Assert.False(Directory.Exists(Folder & "/Work"))
        Assert.False(Directory.Exists(Folder & "/Family"))
    End Sub

    ''' <summary>
    ''' Saving a new group whose name already exists is refused with a message, and no second row is
    ''' added.
    ''' </summary>
    <Fact>
    Public Sub AnExistingGroupIsRefused()
        Seed("Family")
        ShowForm1()
        Dim groups As Action(Of Form) = Sub(f)
                                            Dim d As PelbeVik.Dialog2 = DirectCast(f, PelbeVik.Dialog2)
                                            Click(d.newgroupbttn)
                                            Type(d.GroupNameTextBox, "Family")
                                            Click(d.savebttn)
                                            Click(d.removegroupbttn)
                                            Click(d.closebttn)
                                        End Sub
        Run(Sub() Click(Forms.Form1.groupsbttn), Reply("Contact Groups", groups), Reply("Group Exists", Click("OK")))

        Assert.Equal("Family", Column(Forms.Form1.ContactsDataSet.Groups, "GroupName"))
    End Sub

    ''' <summary>
    ''' A new group cannot be renamed to an existing name; it keeps its first name, so both rows
    ''' remain.
    ''' </summary>
    <Fact>
    Public Sub RenamingANewGroupToAnExistingOneIsRefused()
        Seed("Work")
        ShowForm1()
        Dim groups As Action(Of Form) = Sub(f)
                                            Dim d As PelbeVik.Dialog2 = DirectCast(f, PelbeVik.Dialog2)
                                            Click(d.newgroupbttn)
                                            Type(d.GroupNameTextBox, "Zed")
                                            Click(d.savebttn)
                                            d.GroupNameListBox.SelectedIndex = d.GroupNameListBox.FindStringExact("Zed")
                                            Click(d.editgroupbttn)
                                            Type(d.GroupNameTextBox, "Work")
                                            Click(d.savebttn)
                                            Click(d.removegroupbttn)
                                            Click(d.closebttn)
                                        End Sub
        Run(Sub() Click(Forms.Form1.groupsbttn), Reply("Contact Groups", groups), Reply("Group Exists", Click("OK")))

        Assert.Equal("Work,Zed", Column(Forms.Form1.ContactsDataSet.Groups, "GroupName"))
    End Sub

    ''' <summary>
    ''' Saving a rename with the unchanged name or with only its case changed shows no message and
    ''' ends the rename, so the edit button is enabled again and the folder keeps its name.
    ''' </summary>
    <Fact>
    Public Sub SavingARenameWithTheSameNameOrOnlyItsCaseChangedEndsTheRename()
        Seed("Family")
        Seed("Work")
        ShowForm1()
        Dim editable As New List(Of Boolean)
        Dim groups As Action(Of Form) = Sub(f)
                                            Dim d As PelbeVik.Dialog2 = DirectCast(f, PelbeVik.Dialog2)
                                            For Each name As String In {"Work", "WORK"}
                                                d.GroupNameListBox.SelectedIndex = d.GroupNameListBox.FindStringExact("Work")
                                                Click(d.editgroupbttn)
                                                Type(d.GroupNameTextBox, name)
                                                Click(d.savebttn)
                                                ' Type pumps only before typing, so this pump after
                                                ' the save lets the timers bring the edit button up
                                                ' to date before it is read.
                                                Pump(30)
                                                editable.Add(d.editgroupbttn.Enabled)
                                            Next
                                            Click(d.closebttn)
                                        End Sub
        Run(Sub() Click(Forms.Form1.groupsbttn), Reply("Contact Groups", groups))

        Assert.Equal({True, True}, editable)
        Assert.True(Directory.Exists(Folder & "/Work"))
    End Sub

    ''' <summary>
    ''' The locked contact file makes removing its group fail twice with an error, yet the row stays
    ''' and the group can still be renamed, its folder and file moving with it, and a new group can
    ''' still be made afterwards.
    ''' </summary>
    <Fact>
    Public Sub AGroupWhoseFolderCannotBeRemovedKeepsItsRowAndCanStillBeRenamed()
        Seed("Family", "jane")
        Seed("Work")
        Locked(ContactFile("Family", "jane"), True)
        Try
            ShowForm1()
            Dim groups As Action(Of Form) = Sub(f)
                                                Dim d As PelbeVik.Dialog2 = DirectCast(f, PelbeVik.Dialog2)
                                                d.GroupNameListBox.SelectedIndex = d.GroupNameListBox.FindStringExact("Family")
                                                Click(d.removegroupbttn)
                                                Click(d.removegroupbttn)
                                                Click(d.editgroupbttn)
                                                Type(d.GroupNameTextBox, "Kin")
                                                Click(d.savebttn)
                                                Click(d.newgroupbttn)
                                                Type(d.GroupNameTextBox, "Friends")
                                                Click(d.savebttn)
                                                Click(d.closebttn)
                                            End Sub
            ' Each remove click gives one confirmation and one error, hence the two pairs.
            Run(Sub() Click(Forms.Form1.groupsbttn), Reply("Contact Groups", groups), Reply("Confirm Action", Click("Yes")), Reply("Error", Click("OK")),
                Reply("Confirm Action", Click("Yes")), Reply("Error", Click("OK")))
        Finally
            ' After the rename the locked file lies under the new group's folder, so both paths
            ' are unlocked; the flag must be cleared before the next test deletes the folder.
            Locked(ContactFile("Family", "jane"), False)
            Locked(ContactFile("Kin", "jane"), False)
        End Try

        Assert.Equal("Friends,Kin,Work", Column(Forms.Form1.ContactsDataSet.Groups, "GroupName"))
        ' The contact's row follows the rename to the new group.
        Assert.Equal(1, Count(" WHERE CreatedUnder = @p0", "Kin"))
        Assert.True(File.Exists(ContactFile("Kin", "jane")))
    End Sub

    <Fact>
    Public Sub AGroupNameWithAForbiddenCharacterIsCleared()
        ShowForm1()
        Dim left As String = Nothing
        Dim groups As Action(Of Form) = Sub(f)
                                            Dim d As PelbeVik.Dialog2 = DirectCast(f, PelbeVik.Dialog2)
                                            Click(d.newgroupbttn)
                                            Type(d.GroupNameTextBox, "a:b")
                                            ' Setting Text raises no key event, so the protected
                                            ' OnKeyUp is called through reflection as a key
                                            ' release would be, and the handler's check runs on
                                            ' the typed name.
                                            GetType(Control).GetMethod("OnKeyUp", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(d.GroupNameTextBox, {New KeyEventArgs(Keys.B)})
                                            left = d.GroupNameTextBox.Text
                                            Click(d.removegroupbttn)
                                            Click(d.closebttn)
                                        End Sub
        Run(Sub() Click(Forms.Form1.groupsbttn), Reply("Contact Groups", groups), Reply("Invalid Entry", Click("OK")))

        Assert.Equal("", left)
    End Sub

    ''' <summary>
    ''' With no group yet, starting a new contact asks first; Yes opens the groups dialog, where the
    ''' group is made.
    ''' </summary>
    <Fact>
    Public Sub NewContactWithNoGroupOffersToMakeOneFirst()
        ShowForm1()
        Dim groups As Action(Of Form) = Sub(f)
                                            Dim d As PelbeVik.Dialog2 = DirectCast(f, PelbeVik.Dialog2)
                                            Click(d.newgroupbttn)
                                            Type(d.GroupNameTextBox, "Family")
                                            Click(d.savebttn)
                                            Click(d.closebttn)
                                        End Sub
        Run(Sub() Click(Forms.Form1.newcontactbttn), Reply("No Group Created", Click("Yes")), Reply("Contact Groups", groups))

        Assert.Equal("Family", Column(Forms.Form1.ContactsDataSet.Groups, "GroupName"))
    End Sub

    ''' <summary>
    ''' Walks the new-contact dialog through names, addresses, the email list, a picture and a group
    ''' choice, then checks the database row and the contact file.
    ''' </summary>
    <Fact>
    Public Sub NewContactWritesTheFileAndTheRow()
        Seed("Family", "bob")
        ' A small red image saved to disk for the picture file dialog to pick.
        Dim picture As String = Path.GetTempFileName() & ".png"
        Using b As New Bitmap(20, 20)
            Graphics.FromImage(b).Clear(Color.Red)
            b.Save(picture, Imaging.ImageFormat.Png)
        End Using
        ShowForm1()
        Dim contact As Action(Of Form) = Sub(f)
                                             Dim d As PelbeVik.Dialog1 = DirectCast(f, PelbeVik.Dialog1)
                                             Type(d.FirstNameTextBox, "Jane")
                                             Type(d.MiddleNameTextBox, "Q")
                                             Type(d.LastNameTextBox, "Doe")
                                             Type(d.SaveContactAsTxtBox, "jane")
                                             Type(d.HomeStreetTextBox, "Main Street")
                                             Type(d.HomePhoneTxtBox, "5550100")
                                             Type(d.WorkCompanyTxtBox, "Acme")
                                             Type(d.WorkTitleTextBox, "Boss")
                                             Reveal(d.addemail)
                                             ' The first add starts an entry and the second saves
                                             ' the typed address; the next pair saves an address
                                             ' the program calls invalid, which the Yes reply
                                             ' keeps.
                                             Click(d.addemail)
                                             Type(d.EmailTxtBox, "jane@example.org")
                                             Click(d.addemail)
                                             Click(d.addemail)
                                             Type(d.EmailTxtBox, "jane-at-home")
                                             Click(d.addemail)
                                             ' The first address is edited in place, the second is
                                             ' removed after Yes, and the final cancel leaves the
                                             ' list with the edited address alone.
                                             d.EmailListBox.SelectedIndex = 0
                                             Click(d.editemailbttn)
                                             Type(d.EmailTxtBox, "jane@work.example")
                                             Click(d.saveemail)
                                             d.EmailListBox.SelectedIndex = 1
                                             Click(d.removeemail)
                                             d.EmailListBox.SelectedIndex = 0
                                             Click(d.cancelemail)
                                             ' changepic opens the file dialog answered by
                                             ' Choosing, and showgroupsbttn opens the groups
                                             ' dialog, where the first group is picked.
                                             d.changepic.PerformClick()
                                             Click(d.showgroupsbttn)
                                             Click(d.savecontactbttn)
                                         End Sub
        Dim groups As Action(Of Form) = Sub(f)
                                            DirectCast(f, PelbeVik.Dialog2).GroupNameListBox.SelectedIndex = 0
                                            Click(DirectCast(f, PelbeVik.Dialog2).closebttn)
                                        End Sub
        Run(Sub() Click(Forms.Form1.newcontactbttn),
            Reply("SydaVan Contacts (Beta) (New Contact)", contact), Reply("Invalid Email", Click("Yes")), Reply("Confirm Action", Click("Yes")),
            Reply("Open", Choosing(picture)), Reply("Contact Groups", groups))

        ' Find takes the table's two-part key, group first and then saved name.
        Dim row As DataRow = Forms.Form1.ContactsDataSet.Contacts.Rows.Find({"Family", "jane"})
        ' The full name joins the first, middle and last names with single spaces.
        Assert.Equal({"Jane Q Doe", "jane@work.example", "5550100", "Acme"}, {row("FullName"), row("Email"), row("HomePhone"), row("Company")})
        Dim c As Contact.Contact = ReadContact("Family", "jane")
        Assert.Equal({"jane@work.example"}, c.Emails.Cast(Of String))
        Assert.Equal({"Jane", "Main Street", "Boss"}, {c.Details("FirstNameTextBox"), c.Details("HomeStreetTextBox"), c.Details("WorkTitleTextBox")})
        ' Reading pixel (50, 50) shows the stored picture is larger than the 20 by 20 file and
        ' still red.
        Assert.Equal(Color.Red.ToArgb(), DirectCast(c.Details("Picture"), Bitmap).GetPixel(50, 50).ToArgb())
    End Sub

    ''' <summary>
    ''' The three refusals come in order: no group chosen, an empty saved name, then a name already
    ''' in the group; only the seeded row remains.
    ''' </summary>
    <Fact>
    Public Sub NewContactIsRefusedWithoutGroupWithoutNameAndWhenItExists()
        Seed("Family", "bob")
        ShowForm1()
        Dim contact As Action(Of Form) = Sub(f)
                                             Dim d As PelbeVik.Dialog1 = DirectCast(f, PelbeVik.Dialog1)
                                             Type(d.SaveContactAsTxtBox, "bob")
                                             Click(d.savecontactbttn)
                                             Type(d.CreatedUnderTxtBox, "Family")
                                             Type(d.SaveContactAsTxtBox, "")
                                             Click(d.savecontactbttn)
                                             Type(d.SaveContactAsTxtBox, "bob")
                                             Click(d.savecontactbttn)
                                             Click(d.Cancel_Button)
                                         End Sub
        Run(Sub() Click(Forms.Form1.newcontactbttn), Reply("SydaVan Contacts (Beta) (New Contact)", contact),
            Reply("Invalid Group", Click("OK")), Reply("Invalid Contact Name", Click("OK")), Reply("Contact Exists", Click("OK")))

        Assert.Equal(1, Count(""))
    End Sub

    ''' <summary>
    ''' Opening fills the dialog from the contact file and saving writes it back; a new saved name
    ''' replaces the old file, and a new group moves the file to that group's folder.
    ''' </summary>
    <Fact>
    Public Sub OpenContactBringsItBackAndSavesItAgainUnderANewNameAndInAnotherGroup()
        Seed("Family", "jane")
        Seed("Work")
        ShowForm1()
        Dim nick As String = Nothing, emails As String = Nothing, red As Boolean
        SelectContact("jane")
        Run(Sub() Click(Forms.Form1.opencontactbttn), Reply("Dialog1", Sub(f)
                                                                           Dim d As PelbeVik.Dialog1 = DirectCast(f, PelbeVik.Dialog1)
                                                                           nick = d.NickNameTextBox.Text & "/" & d.HomeStreetTextBox.Text & "/" & d.WorkDepartmentTextBox.Text & "/" & d.CreatedUnderTxtBox.Text
                                                                           emails = String.Join(",", d.EmailListBox.Items.Cast(Of String))
                                                                           red = DirectCast(d.ContactPicture.Image, Bitmap).GetPixel(50, 50).ToArgb() = Color.Red.ToArgb()
                                                                           Type(d.NickNameTextBox, "Janie")
                                                                           ' resetpic replaces the picture, and the saved copy
                                                                           ' is transparent at (50, 50).
                                                                           d.resetpic.PerformClick()
                                                                           Click(d.savecontactbttn)
                                                                       End Sub))
        Assert.Equal("JANE/Main Street/Acme/Family", nick)
        Assert.Equal("jane@example.org", emails)
        Assert.True(red)
        Assert.Equal("Janie", ReadContact("Family", "jane").Details("NickNameTextBox"))
        Assert.Equal(0, DirectCast(ReadContact("Family", "jane").Details("Picture"), Bitmap).GetPixel(50, 50).A)

        SelectContact("jane")
        Run(Sub() Click(Forms.Form1.opencontactbttn), Reply("Dialog1", Sub(f)
                                                                           Type(DirectCast(f, PelbeVik.Dialog1).SaveContactAsTxtBox, "janet")
                                                                           Click(DirectCast(f, PelbeVik.Dialog1).savecontactbttn)
                                                                       End Sub))
        SelectContact("janet")
        Run(Sub() Click(Forms.Form1.opencontactbttn), Reply("Dialog1", Sub(f)
                                                                           Type(DirectCast(f, PelbeVik.Dialog1).CreatedUnderTxtBox, "Work")
                                                                           Click(DirectCast(f, PelbeVik.Dialog1).savecontactbttn)
                                                                       End Sub))

        Assert.Equal("Work/janet", Column(Forms.Form1.ContactsDataSet.Contacts, "CreatedUnder") & "/" & Column(Forms.Form1.ContactsDataSet.Contacts, "SavedAs"))
        Assert.Equal("Janie", ReadContact("Work", "janet").Details("NickNameTextBox"))
        ' Neither the first name nor the second is left in the first group's folder.
        Assert.False(File.Exists(ContactFile("Family", "jane")))
        Assert.False(File.Exists(ContactFile("Family", "janet")))
    End Sub

    ''' <summary>
    ''' With a contact of the same name already in the target group, the move is refused and the
    ''' original file and row stay where they were.
    ''' </summary>
    <Fact>
    Public Sub MovingAContactToAGroupWhereItsNameIsTakenIsRefused()
        Seed("Pals", "jane")
        Seed("Work", "jane")
        ShowForm1()
        SelectContact("jane")
        Dim contact As Action(Of Form) = Sub(f)
                                             Dim d As PelbeVik.Dialog1 = DirectCast(f, PelbeVik.Dialog1)
                                             Type(d.CreatedUnderTxtBox, "Pals")
                                             Click(d.savecontactbttn)
                                             Click(d.Cancel_Button)
                                         End Sub
        Run(Sub() Click(Forms.Form1.opencontactbttn), Reply("SydaVan Contacts (Beta) (jane)", contact), Reply("Contact Exists", Click("OK")))

        Assert.Equal(1, Count(" WHERE CreatedUnder = @p0", "Work"))
        Assert.True(File.Exists(ContactFile("Work", "jane")))
    End Sub

    ''' <summary>
    ''' The locked target folder makes the move fail with a message, and the file and row stay as
    ''' they were, still with the old nickname.
    ''' </summary>
    <Fact>
    Public Sub MovingAContactKeepsItsFileWhenTheNewGroupFolderRefusesIt()
        Seed("Family", "jane")
        Seed("Work")
        Locked(Folder & "/Work", True)
        Try
            ShowForm1()
            SelectContact("jane")
            Dim contact As Action(Of Form) = Sub(f)
                                                 Dim d As PelbeVik.Dialog1 = DirectCast(f, PelbeVik.Dialog1)
                                                 Type(d.CreatedUnderTxtBox, "Work")
                                                 Click(d.savecontactbttn)
                                                 Click(d.Cancel_Button)
                                             End Sub
            Run(Sub() Click(Forms.Form1.opencontactbttn), Reply("Dialog1", contact), Reply("MessageBoxForm", Click("OK")))
        Finally
            Locked(Folder & "/Work", False)
        End Try

        Assert.Equal("JANE", ReadContact("Family", "jane").Details("NickNameTextBox"))
        Assert.Equal(1, Count(" WHERE CreatedUnder = @p0 AND SavedAs = @p1", "Family", "jane"))
    End Sub

    ''' <summary>
    ''' Adding a Uri detail makes the program refuse the file with a message starting "Failed to
    ''' load contact.", and another contact still opens normally afterwards.
    ''' </summary>
    <Fact>
    Public Sub OpenContactRefusesAFileThatHoldsOtherThanAContactAndOpensTheNextOne()
        Seed("Family", "jane")
        Seed("Family", "bob")
        Dim c As Contact.Contact = ReadContact("Family", "jane")
        c.Details.Add(New Uri("http://www.example.org/"), "Website")
        Using f As New FileStream(ContactFile("Family", "jane"), FileMode.Create)
            Call New BinaryFormatter().Serialize(f, c)
        End Using
        ShowForm1()
        SelectContact("jane")
        Run(Sub() Click(Forms.Form1.opencontactbttn), Reply("Invalid Operation", Click("OK")))
        ' Said(0) is the text of the first message shown.
        Assert.StartsWith("Failed to load contact.", Said(0))

        Dim nick As String = Nothing
        SelectContact("bob")
        Run(Sub() Click(Forms.Form1.opencontactbttn), Reply("Dialog1", Sub(f)
                                                                           nick = DirectCast(f, PelbeVik.Dialog1).NickNameTextBox.Text
                                                                           Click(DirectCast(f, PelbeVik.Dialog1).Cancel_Button)
                                                                       End Sub))
        Assert.Equal("BOB", nick)
    End Sub

    ''' <summary>
    ''' When the file is gone, opening says so and removes the contact's row.
    ''' </summary>
    <Fact>
    Public Sub OpenContactWhoseFileIsGoneRemovesItsRow()
        Seed("Family", "jane")
        File.Delete(ContactFile("Family", "jane"))
        ShowForm1()
        SelectContact("jane")
        Run(Sub() Click(Forms.Form1.opencontactbttn), Reply("Contact Not Found", Click("OK")))

        Assert.Equal(0, Count(""))
    End Sub

    ''' <summary>
    ''' Only the selected contact's file and row go; the other contact stays.
    ''' </summary>
    <Fact>
    Public Sub RemoveContactDeletesTheFileAndTheRow()
        Seed("Family", "jane")
        Seed("Family", "bob")
        ShowForm1()
        SelectContact("jane")
        Run(Sub() Click(Forms.Form1.removecontactbttn), Reply("Confirm Action", Click("Yes")))

        Assert.False(File.Exists(ContactFile("Family", "jane")))
        Assert.Equal(1, Count(" WHERE SavedAs = @p0", "bob"))
        Assert.Equal(1, Count(""))
    End Sub

    ''' <summary>
    ''' With the file already gone, removal shows an error yet still drops the row.
    ''' </summary>
    <Fact>
    Public Sub RemoveContactWhoseFileIsGoneRemovesItsRow()
        Seed("Family", "jane")
        File.Delete(ContactFile("Family", "jane"))
        ShowForm1()
        SelectContact("jane")
        Run(Sub() Click(Forms.Form1.removecontactbttn), Reply("Confirm Action", Click("Yes")), Reply("Error", Click("OK")))

        Assert.Equal(0, Count(""))
    End Sub

    ''' <summary>
    ''' The support form's second tab loads the feedback page, and selecting the third shows the
    ''' about message and then returns to the first tab.
    ''' </summary>
    <Fact>
    Public Sub SupportShowsContactUsAndTheAboutBoxThenTheFirstTab()
        Serve("http://support-portal.example/feedback.aspx", "<html><body>Tell us</body></html>")
        ShowForm1()
        Click(Forms.Form1.supportbttn)
        Dim support As PelbeVik.Form3 = Forms.Form3
        support.TabControl1.SelectedTab = support.TabPage2
        Assert.True(Until(Function() support.WebBrowser1.DocumentText.Contains("Tell us")))
        Run(Sub() support.TabControl1.SelectedTab = support.TabPage3, Reply("About SydaVan Contacts", Click("OK")))
        ' Until polls for the switch back to the first tab.
        Assert.True(Until(Function() support.TabControl1.SelectedTab Is support.TabPage1))
        support.Close()
    End Sub

    ''' <summary>
    ''' The same text in all five boxes is refused; the get-key button shows instructions and opens
    ''' Form2, which is closed directly, and Cancel hides the dialog, leaving the program
    ''' unactivated.
    ''' </summary>
    <Fact>
    Public Sub ActivationRefusesEveryKeyAndBuyKeyOpensForm2()
        Dim activation As Action(Of Form) = Sub(f)
                                                Dim d As PelbeVik.Dialog3 = DirectCast(f, PelbeVik.Dialog3)
                                                For Each box As TextBox In {d.code1, d.code2, d.code3, d.code4, d.code5}
                                                    box.Text = "ABCDE"
                                                Next
                                                Click(d.activatebttn)
                                                Click(d.getkeybttn)
                                                Forms.Form2.Close()
                                                Click(d.Cancelbttn)
                                            End Sub
        Run(Sub() Forms.Form1.Show(), Reply("SydaVan Contacts (Beta) - Product Activation", activation),
            Reply("Invalid Product Key", Click("OK")), Reply("Product Activation Instructions", Click("OK")))

        Assert.False(Forms.Dialog3.Visible)
        Assert.False(PelbeVik.My.Settings.activate)
    End Sub

End Class
