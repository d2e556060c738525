' PelbeVik's jobs through Form1's buttons and the dialogs that they open, on a database made from
' 004_PelbeVik/Contacts.sql. The message boxes and dialogs are answered by WinForms timers.
Public Class PelbeVikTests
    Implements IDisposable

    Private ReadOnly Forms As PelbeVik.My.MyProject.MyForms = PelbeVik.My.MyProject.Forms
    Private ReadOnly Folder As String = PathGen.Generator.GetPath(PathGen.Generator.PathType.DocCmContactsDir, False).Replace("\", "/")
    ' The caption of each message box and dialog in the order they opened.
    Private ReadOnly Seen As New List(Of String)
    Private ReadOnly Handled As New List(Of Form)
    Private ReadOnly Timers As New List(Of Timer)

    Public Sub New()
        If IO.Directory.Exists(Folder) Then IO.Directory.Delete(Folder, True)
        IO.Directory.CreateDirectory(Folder)
        MakeDatabase(Forms.Form1.DestDbPath)
        ' A modal form still open after five seconds is noted and closed, so a test fails instead of hanging.
        Dim opened As New Dictionary(Of Form, Date)
        StartTimer(Sub()
                       For Each f As Form In Application.OpenForms.Cast(Of Form).Where(Function(x) x.Modal AndAlso x.Visible).ToList()
                           If Not opened.ContainsKey(f) Then opened(f) = Date.Now
                           If Date.Now - opened(f) > TimeSpan.FromSeconds(5) Then
                               Handled.Add(f)
                               Seen.Add("unanswered: " & f.Text)
                               f.DialogResult = DialogResult.Cancel
                           End If
                       Next
                   End Sub, 200)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each t As Timer In Timers
            t.Dispose()
        Next
        Forms.Form1.Close()
        Forms.Form1 = Nothing
        Forms.Dialog3 = Nothing
        Forms.Form2 = Nothing
        Forms.Form3 = Nothing
    End Sub

#Region "Helpers"

    Private Shared Function RepoFile(ByVal name As String) As String
        Dim dir As String = AppDomain.CurrentDomain.BaseDirectory
        Do Until IO.File.Exists(IO.Path.Combine(dir, name))
            dir = IO.Path.GetDirectoryName(dir.TrimEnd("/"c))
        Loop
        Return IO.Path.Combine(dir, name)
    End Function

    Private Shared Sub MakeDatabase(ByVal path As String)
        Run(path, IO.File.ReadAllText(RepoFile("004_PelbeVik/Contacts.sql")))
    End Sub

    ' Runs SQL on the database file, values as parameters @p0, @p1, ...; gives the first value it selects.
    Private Shared Function Run(ByVal path As String, ByVal sql As String, ParamArray values() As String) As Object
        Using db As New Mono.Data.Sqlite.SqliteConnection("Data Source=" & path.Replace("\", "/"))
            db.Open()
            Using cmd As Mono.Data.Sqlite.SqliteCommand = db.CreateCommand()
                cmd.CommandText = "PRAGMA foreign_keys = ON; " & sql
                For i As Integer = 0 To values.Length - 1
                    cmd.Parameters.AddWithValue("@p" & i, values(i))
                Next
                Return cmd.ExecuteScalar()
            End Using
        End Using
    End Function

    ' A group as the program keeps it (row and folder), and optionally a contact in it (row and file).
    Private Sub Seed(ByVal group As String, Optional ByVal contact As String = Nothing)
        Run(Forms.Form1.DestDbPath, "INSERT OR IGNORE INTO Groups (GroupName) VALUES (@p0)", group)
        IO.Directory.CreateDirectory(Folder & "/" & group)
        If contact Is Nothing Then Return
        Run(Forms.Form1.DestDbPath, "INSERT INTO Contacts (SavedAs, FullName, Email, CreatedUnder) VALUES (@p0, @p1, @p2, @p3)", contact, contact & " Doe", contact & "@example.org", group)
        Dim c As New Contact.Contact With {.Name = contact, .Details = New Collection, .Emails = New Specialized.StringCollection}
        Dim picture As New Bitmap(100, 100)
        Graphics.FromImage(picture).Clear(Color.Red)
        c.Details.Add(picture, "Picture")
        c.Details.Add(contact.ToUpper(), "NickNameTextBox")
        c.Details.Add("Main Street", "HomeStreetTextBox")
        c.Details.Add("Acme", "WorkDepartmentTextBox")
        c.Emails.Add(contact & "@example.org")
        Using f As New IO.FileStream(ContactFile(group, contact), IO.FileMode.Create)
            Call New Runtime.Serialization.Formatters.Binary.BinaryFormatter().Serialize(f, c)
        End Using
    End Sub

    Private Function ContactFile(ByVal group As String, ByVal contact As String) As String
        Return Folder & "/" & group & "/" & contact & ".icontact"
    End Function

    Private Function ReadContact(ByVal group As String, ByVal contact As String) As Contact.Contact
        Using f As New IO.FileStream(ContactFile(group, contact), IO.FileMode.Open)
            Return CType(New Runtime.Serialization.Formatters.Binary.BinaryFormatter().Deserialize(f), Contact.Contact)
        End Using
    End Function

    Private Function Column(ByVal table As DataTable, ByVal name As String) As String
        Return String.Join(",", table.Rows.Cast(Of DataRow).Select(Function(r) CStr(r(name))).OrderBy(Function(s) s))
    End Function

    Private Sub StartTimer(ByVal tick As Action, ByVal interval As Integer)
        Dim t As New Timer With {.Interval = interval}
        AddHandler t.Tick, Sub() tick()
        Timers.Add(t)
        t.Start()
    End Sub

    ' Answers the next modal forms (message boxes and dialogs) in turn, one step each. A step that
    ' opens a modal form itself calls Answer again first: a timer's tick does not run twice at once.
    Private Sub Answer(ParamArray steps() As Action(Of Form))
        Dim queue As New Queue(Of Action(Of Form))(steps)
        StartTimer(Sub()
                       If queue.Count = 0 Then Return
                       Dim f As Form = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(x) x.Modal AndAlso x.Visible AndAlso Not Handled.Contains(x))
                       If f Is Nothing Then Return
                       Handled.Add(f)
                       Seen.Add(f.Text)
                       queue.Dequeue()(f)
                   End Sub, 20)
    End Sub

    Private Shared Function Box(ByVal result As DialogResult) As Action(Of Form)
        Return Sub(f) f.DialogResult = result
    End Function

    ' A click as the user makes it: the button takes the focus (the text box left behind writes its
    ' value to the bound row), then clicks; when the text box keeps the focus, nothing is clicked.
    Private Shared Sub Click(ByVal b As Control)
        Reveal(b)
        If b.Focus() Then DirectCast(b, IButtonControl).PerformClick()
    End Sub

    ' Brings the tab that holds the control to the front, as the user does before using it.
    Private Shared Sub Reveal(ByVal c As Control)
        Dim page As TabPage = TryCast(c.Parent, TabPage)
        If page IsNot Nothing Then DirectCast(page.Parent, TabControl).SelectedTab = page
        Pump()
    End Sub

    ' Lets the forms' own timers (1 ms, they set which buttons are enabled) tick.
    Private Shared Sub Pump()
        For i As Integer = 1 To 3
            Threading.Thread.Sleep(10)
            Application.DoEvents()
        Next
    End Sub

    ' Typing into a box, on whichever tab it is.
    Private Shared Sub Type(ByVal box As Control, ByVal text As String)
        Reveal(box)
        box.Focus()
        box.Text = text
    End Sub

    Private Function Count(ByVal sql As String, ParamArray values() As String) As Integer
        Return CInt(Run(Forms.Form1.DestDbPath, "SELECT COUNT(*) FROM Contacts" & sql, values))
    End Function

    ' Selects the contact's row in Form1's grid (the last of that name), as a click on it does.
    Private Sub SelectContact(ByVal name As String)
        Dim grid As DataGridView = Forms.Form1.ContactsDataGridView
        grid.CurrentCell = grid.Rows.Cast(Of DataGridViewRow).Last(Function(r) CStr(r.Cells(1).Value) = name).Cells(0)
        Pump()
    End Sub

    ' Picks the file in the open file dialog.
    Private Shared Function PickFile(ByVal path As String) As Action(Of Form)
        Return Sub(f)
                   Dim all As New List(Of Control)
                   Dim walk As Action(Of Control) = Sub(c)
                                                        all.Add(c)
                                                        For Each child As Control In c.Controls
                                                            walk(child)
                                                        Next
                                                    End Sub
                   walk(f)
                   all.OfType(Of ComboBox).First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = path
                   Click(all.OfType(Of Button).First(Function(b) b.Text.Replace("&", "") = "Open"))
               End Sub
    End Function

    ' Shows Form1 as the program does, past the activation dialog (Close).
    Private Sub ShowForm1()
        Answer(Sub(f) Click(DirectCast(f, PelbeVik.Dialog3).Cancelbttn))
        Forms.Form1.Show()
        For i As Integer = 1 To 300
            If Seen.Count > 0 Then Exit For
            Pump()
        Next
        Seen.Clear()
    End Sub

#End Region

    <Xunit.Fact>
    Public Sub StartCopiesTheDatabaseOnFirstRunRestoresTheWindowAndListsContacts()
        Dim source As String = IO.Path.GetTempFileName()
        IO.File.Delete(source)
        IO.File.Copy(Forms.Form1.DestDbPath, source)
        IO.File.Delete(Forms.Form1.DestDbPath)
        Run(source, "INSERT INTO Groups (GroupName) VALUES (@p0)", "Family")
        Run(source, "INSERT INTO Contacts (SavedAs, CreatedUnder) VALUES (@p0, @p1)", "jane", "Family")
        Forms.Form1.SourceDbPath = source
        PelbeVik.My.MySettings.Default.f1loc = New Point(40, 30)
        PelbeVik.My.MySettings.Default.f1width = 700
        PelbeVik.My.MySettings.Default.f1height = 500
        Dim listed As String = Nothing, bounds As Rectangle
        StartTimer(Sub()
                       If Not Forms.Form1.Visible OrElse Seen.Count = 0 OrElse Forms.Dialog3.Visible OrElse listed IsNot Nothing Then Return
                       listed = Column(Forms.Form1.ContactsDataSet.Groups, "GroupName") & "/" & Column(Forms.Form1.ContactsDataSet.Contacts, "SavedAs")
                       bounds = Forms.Form1.Bounds
                       Forms.Form1.Size = New Size(800, 600)
                       Forms.Form1.Close()
                   End Sub, 50)
        Answer(Sub(f) Click(DirectCast(f, PelbeVik.Dialog3).Cancelbttn))
        PelbeVik.My.MyProject.Application.Run(New String() {})

        Xunit.Assert.Equal("Family/jane", listed)
        Xunit.Assert.Equal(New Rectangle(40, 30, 700, 500), bounds)
        Xunit.Assert.Equal(800, PelbeVik.My.MySettings.Default.f1width)
        Xunit.Assert.Equal(600, PelbeVik.My.MySettings.Default.f1height)
        Xunit.Assert.True(IO.File.Exists(Forms.Form1.DestDbPath))
        IO.File.Delete(source)
    End Sub

    <Xunit.Fact>
    Public Sub StartWithoutTheInstalledDatabaseSaysSoAndEnds()
        IO.File.Delete(Forms.Form1.DestDbPath)
        Forms.Form1.SourceDbPath = Forms.Form1.DestDbPath & ".missing"
        Answer(Box(DialogResult.OK))
        PelbeVik.My.MyProject.Application.Run(New String() {})

        Xunit.Assert.Equal({"SydaVan Contacts (Beta)"}, Seen)
        Xunit.Assert.False(IO.File.Exists(Forms.Form1.DestDbPath))
    End Sub

    <Xunit.Fact>
    Public Sub ManageGroupsMakesRenamesAndRemovesGroupsWithTheirFoldersAndContacts()
        Seed("Family", "jane")
        Seed("Work", "bob")
        ShowForm1()
        Answer(Sub(f)
                   Dim d As PelbeVik.Dialog2 = DirectCast(f, PelbeVik.Dialog2)
                   Click(d.newgroupbttn)
                   Type(d.GroupNameTextBox, " Friends ")
                   Click(d.savebttn)
                   d.GroupNameListBox.SelectedIndex = d.GroupNameListBox.FindStringExact("Work")
                   Click(d.editgroupbttn)
                   Type(d.GroupNameTextBox, "Office")
                   Click(d.savebttn)
                   d.GroupNameListBox.SelectedIndex = d.GroupNameListBox.FindStringExact("Family")
                   Answer(Box(DialogResult.Yes))
                   Click(d.removegroupbttn)
                   Click(d.closebttn)
               End Sub)
        Click(Forms.Form1.groupsbttn)

        Xunit.Assert.Equal({"Contact Groups", "Confirm Action"}, Seen)
        Xunit.Assert.Equal("Friends,Office", Column(Forms.Form1.ContactsDataSet.Groups, "GroupName"))
        Xunit.Assert.Equal("Office", Column(Forms.Form1.ContactsDataSet.Contacts, "CreatedUnder"))
        Xunit.Assert.True(IO.File.Exists(ContactFile("Office", "bob")))
        Xunit.Assert.True(IO.Directory.Exists(Folder & "/Friends"))
        Xunit.Assert.False(IO.Directory.Exists(Folder & "/Work"))
        Xunit.Assert.False(IO.Directory.Exists(Folder & "/Family"))
    End Sub

    <Xunit.Fact>
    Public Sub AnExistingGroupIsRefused()
        Seed("Family")
        ShowForm1()
        Answer(Sub(f)
                   Dim d As PelbeVik.Dialog2 = DirectCast(f, PelbeVik.Dialog2)
                   Click(d.newgroupbttn)
                   Type(d.GroupNameTextBox, "Family")
                   Answer(Box(DialogResult.OK))
                   Click(d.savebttn)
                   Click(d.removegroupbttn)
                   Click(d.closebttn)
               End Sub)
        Click(Forms.Form1.groupsbttn)

        Xunit.Assert.Equal({"Contact Groups", "Group Exists"}, Seen)
        Xunit.Assert.Equal("Family", Column(Forms.Form1.ContactsDataSet.Groups, "GroupName"))
    End Sub

    <Xunit.Fact>
    Public Sub RenamingANewGroupToAnExistingOneIsRefused()
        Seed("Work")
        ShowForm1()
        Answer(Sub(f)
                   Dim d As PelbeVik.Dialog2 = DirectCast(f, PelbeVik.Dialog2)
                   Click(d.newgroupbttn)
                   Type(d.GroupNameTextBox, "Zed")
                   Click(d.savebttn)
                   d.GroupNameListBox.SelectedIndex = d.GroupNameListBox.FindStringExact("Zed")
                   Click(d.editgroupbttn)
                   Type(d.GroupNameTextBox, "Work")
                   Answer(Box(DialogResult.OK))
                   Click(d.savebttn)
                   Click(d.removegroupbttn)
                   Click(d.closebttn)
               End Sub)
        Click(Forms.Form1.groupsbttn)

        Xunit.Assert.Equal({"Contact Groups", "Group Exists"}, Seen)
        Xunit.Assert.Equal("Work,Zed", Column(Forms.Form1.ContactsDataSet.Groups, "GroupName"))
    End Sub

    <Xunit.Fact>
    Public Sub AGroupNameWithAForbiddenCharacterIsCleared()
        ShowForm1()
        Dim left As String = Nothing
        Answer(Sub(f)
                   Dim d As PelbeVik.Dialog2 = DirectCast(f, PelbeVik.Dialog2)
                   Click(d.newgroupbttn)
                   Type(d.GroupNameTextBox, "a:b")
                   Answer(Box(DialogResult.OK))
                   GetType(Control).GetMethod("OnKeyUp", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(d.GroupNameTextBox, {New KeyEventArgs(Keys.B)})
                   left = d.GroupNameTextBox.Text
                   Click(d.removegroupbttn)
                   Click(d.closebttn)
               End Sub)
        Click(Forms.Form1.groupsbttn)

        Xunit.Assert.Equal({"Contact Groups", "Invalid Entry"}, Seen)
        Xunit.Assert.Equal("", left)
    End Sub

    <Xunit.Fact>
    Public Sub NewContactWithNoGroupOffersToMakeOneFirst()
        ShowForm1()
        Answer(Box(DialogResult.Yes), Sub(f)
                                          Dim d As PelbeVik.Dialog2 = DirectCast(f, PelbeVik.Dialog2)
                                          Click(d.newgroupbttn)
                                          Type(d.GroupNameTextBox, "Family")
                                          Click(d.savebttn)
                                          Click(d.closebttn)
                                      End Sub)
        Click(Forms.Form1.newcontactbttn)

        Xunit.Assert.Equal({"No Group Created", "Contact Groups"}, Seen)
        Xunit.Assert.Equal("Family", Column(Forms.Form1.ContactsDataSet.Groups, "GroupName"))
    End Sub

    <Xunit.Fact>
    Public Sub NewContactWritesTheFileAndTheRow()
        Seed("Family", "bob")
        Dim picture As String = IO.Path.GetTempFileName() & ".png"
        Using b As New Bitmap(20, 20)
            Graphics.FromImage(b).Clear(Color.Red)
            b.Save(picture, Imaging.ImageFormat.Png)
        End Using
        ShowForm1()
        Answer(Sub(f)
                   Dim d As PelbeVik.Dialog1 = DirectCast(f, PelbeVik.Dialog1)
                   Type(d.FirstNameTextBox, "Jane")
                   Type(d.MiddleNameTextBox, "Q")
                   Type(d.LastNameTextBox, "Doe")
                   Type(d.SaveContactAsTxtBox, "jane")
                   Type(d.HomeStreetTextBox, "Main Street")
                   Type(d.HomePhoneTxtBox, "5550100")
                   Type(d.WorkCompanyTxtBox, "Acme")
                   Type(d.WorkTitleTextBox, "Boss")
                   Click(d.addemail)
                   Type(d.EmailTxtBox, "jane@example.org")
                   Click(d.addemail)
                   Click(d.addemail)
                   Type(d.EmailTxtBox, "jane-at-home")
                   Answer(Box(DialogResult.Yes))
                   Click(d.addemail)
                   d.EmailListBox.SelectedIndex = 0
                   Click(d.editemailbttn)
                   Type(d.EmailTxtBox, "jane@work.example")
                   Click(d.saveemail)
                   d.EmailListBox.SelectedIndex = 1
                   Answer(Box(DialogResult.Yes))
                   Click(d.removeemail)
                   d.EmailListBox.SelectedIndex = 0
                   Click(d.cancelemail)
                   Answer(PickFile(picture))
                   d.changepic.PerformClick()
                   Answer(Sub(g)
                              Dim d2 As PelbeVik.Dialog2 = DirectCast(g, PelbeVik.Dialog2)
                              d2.GroupNameListBox.SelectedIndex = 0
                              Click(d2.closebttn)
                          End Sub)
                   Click(d.showgroupsbttn)
                   Click(d.savecontactbttn)
               End Sub)
        Click(Forms.Form1.newcontactbttn)

        Xunit.Assert.Equal({"SydaVan Contacts (Beta) (New Contact)", "Invalid Email", "Confirm Action", "Open", "Contact Groups"}, Seen)
        Dim row As DataRow = Forms.Form1.ContactsDataSet.Contacts.Rows.Find({"Family", "jane"})
        Xunit.Assert.Equal({"Jane Q Doe", "jane@work.example", "5550100", "Acme"}, {row("FullName"), row("Email"), row("HomePhone"), row("Company")})
        Dim c As Contact.Contact = ReadContact("Family", "jane")
        Xunit.Assert.Equal({"jane@work.example"}, c.Emails.Cast(Of String))
        Xunit.Assert.Equal({"Jane", "Main Street", "Boss"}, {c.Details("FirstNameTextBox"), c.Details("HomeStreetTextBox"), c.Details("WorkTitleTextBox")})
        Xunit.Assert.Equal(Color.Red.ToArgb(), DirectCast(c.Details("Picture"), Bitmap).GetPixel(50, 50).ToArgb())
    End Sub

    <Xunit.Fact>
    Public Sub NewContactIsRefusedWithoutGroupWithoutNameAndWhenItExists()
        Seed("Family", "bob")
        ShowForm1()
        Answer(Sub(f)
                   Dim d As PelbeVik.Dialog1 = DirectCast(f, PelbeVik.Dialog1)
                   Type(d.SaveContactAsTxtBox, "bob")
                   Answer(Box(DialogResult.OK))
                   Click(d.savecontactbttn)
                   Type(d.CreatedUnderTxtBox, "Family")
                   Type(d.SaveContactAsTxtBox, "")
                   Answer(Box(DialogResult.OK))
                   Click(d.savecontactbttn)
                   Type(d.SaveContactAsTxtBox, "bob")
                   Answer(Box(DialogResult.OK))
                   Click(d.savecontactbttn)
                   Click(d.Cancel_Button)
               End Sub)
        Click(Forms.Form1.newcontactbttn)

        Xunit.Assert.Equal({"SydaVan Contacts (Beta) (New Contact)", "Invalid Group", "Invalid Contact Name", "Contact Exists"}, Seen)
        Xunit.Assert.Equal(1, Count(""))
    End Sub

    <Xunit.Fact>
    Public Sub OpenContactBringsItBackAndSavesItAgainUnderANewNameAndInAnotherGroup()
        Seed("Family", "jane")
        Seed("Work")
        ShowForm1()
        Dim nick As String = Nothing, emails As String = Nothing, red As Boolean
        SelectContact("jane")
        Answer(Sub(f)
                   Dim d As PelbeVik.Dialog1 = DirectCast(f, PelbeVik.Dialog1)
                   nick = d.NickNameTextBox.Text & "/" & d.HomeStreetTextBox.Text & "/" & d.WorkDepartmentTextBox.Text & "/" & d.CreatedUnderTxtBox.Text
                   emails = String.Join(",", d.EmailListBox.Items.Cast(Of String))
                   red = DirectCast(d.ContactPicture.Image, Bitmap).GetPixel(50, 50).ToArgb() = Color.Red.ToArgb()
                   Type(d.NickNameTextBox, "Janie")
                   d.resetpic.PerformClick()
                   Click(d.savecontactbttn)
               End Sub)
        Click(Forms.Form1.opencontactbttn)
        Xunit.Assert.Equal("JANE/Main Street/Acme/Family", nick)
        Xunit.Assert.Equal("jane@example.org", emails)
        Xunit.Assert.True(red)
        Xunit.Assert.Equal("Janie", ReadContact("Family", "jane").Details("NickNameTextBox"))
        Xunit.Assert.Equal(0, DirectCast(ReadContact("Family", "jane").Details("Picture"), Bitmap).GetPixel(50, 50).A)

        SelectContact("jane")
        Answer(Sub(f)
                   Dim d As PelbeVik.Dialog1 = DirectCast(f, PelbeVik.Dialog1)
                   Type(d.SaveContactAsTxtBox, "janet")
                   Click(d.savecontactbttn)
               End Sub)
        Click(Forms.Form1.opencontactbttn)
        SelectContact("janet")
        Answer(Sub(f)
                   Dim d As PelbeVik.Dialog1 = DirectCast(f, PelbeVik.Dialog1)
                   Type(d.CreatedUnderTxtBox, "Work")
                   Click(d.savecontactbttn)
               End Sub)
        Click(Forms.Form1.opencontactbttn)

        Xunit.Assert.Equal("Work/janet", Column(Forms.Form1.ContactsDataSet.Contacts, "CreatedUnder") & "/" & Column(Forms.Form1.ContactsDataSet.Contacts, "SavedAs"))
        Xunit.Assert.Equal("Janie", ReadContact("Work", "janet").Details("NickNameTextBox"))
        Xunit.Assert.False(IO.File.Exists(ContactFile("Family", "jane")))
        Xunit.Assert.False(IO.File.Exists(ContactFile("Family", "janet")))
    End Sub

    <Xunit.Fact>
    Public Sub MovingAContactToAGroupWhereItsNameIsTakenIsRefused()
        Seed("Pals", "jane")
        Seed("Work", "jane")
        ShowForm1()
        SelectContact("jane")
        Answer(Sub(f)
                   Dim d As PelbeVik.Dialog1 = DirectCast(f, PelbeVik.Dialog1)
                   Type(d.CreatedUnderTxtBox, "Pals")
                   Answer(Box(DialogResult.OK))
                   Click(d.savecontactbttn)
                   Click(d.Cancel_Button)
               End Sub)
        Click(Forms.Form1.opencontactbttn)

        Xunit.Assert.Equal({"SydaVan Contacts (Beta) (jane)", "Contact Exists"}, Seen)
        Xunit.Assert.Equal(1, Count(" WHERE CreatedUnder = @p0", "Work"))
        Xunit.Assert.True(IO.File.Exists(ContactFile("Work", "jane")))
    End Sub

    <Xunit.Fact>
    Public Sub OpenContactWhoseFileIsGoneRemovesItsRow()
        Seed("Family", "jane")
        IO.File.Delete(ContactFile("Family", "jane"))
        ShowForm1()
        SelectContact("jane")
        Answer(Box(DialogResult.OK))
        Click(Forms.Form1.opencontactbttn)

        Xunit.Assert.Equal({"Contact Not Found"}, Seen)
        Xunit.Assert.Equal(0, Count(""))
    End Sub

    <Xunit.Fact>
    Public Sub RemoveContactDeletesTheFileAndTheRow()
        Seed("Family", "jane")
        Seed("Family", "bob")
        ShowForm1()
        SelectContact("jane")
        Answer(Box(DialogResult.Yes))
        Click(Forms.Form1.removecontactbttn)

        Xunit.Assert.Equal({"Confirm Action"}, Seen)
        Xunit.Assert.False(IO.File.Exists(ContactFile("Family", "jane")))
        Xunit.Assert.Equal(1, Count(" WHERE SavedAs = @p0", "bob"))
        Xunit.Assert.Equal(1, Count(""))
    End Sub

    <Xunit.Fact>
    Public Sub RemoveContactWhoseFileIsGoneRemovesItsRow()
        Seed("Family", "jane")
        IO.File.Delete(ContactFile("Family", "jane"))
        ShowForm1()
        SelectContact("jane")
        Answer(Box(DialogResult.Yes), Box(DialogResult.OK))
        Click(Forms.Form1.removecontactbttn)

        Xunit.Assert.Equal({"Confirm Action", "Error"}, Seen)
        Xunit.Assert.Equal(0, Count(""))
    End Sub

    <Xunit.Fact>
    Public Sub SupportShowsContactUsAndTheAboutBoxThenTheFirstTab()
        Serve("http://support-portal.example/feedback.aspx", "<html><body>Tell us</body></html>")
        ShowForm1()
        Click(Forms.Form1.supportbttn)
        Dim support As PelbeVik.Form3 = Forms.Form3
        support.TabControl1.SelectedTab = support.TabPage2
        Xunit.Assert.True(Until(Function() support.WebBrowser1.DocumentText.Contains("Tell us")))
        Answer(Sub(f) Click(DirectCast(f, PelbeVik.AboutBox1).OKButton))
        support.TabControl1.SelectedTab = support.TabPage3
        Xunit.Assert.True(Until(Function() support.TabControl1.SelectedTab Is support.TabPage1))
        Xunit.Assert.Equal({"About SydaVan Contacts"}, Seen)
        support.Close()
    End Sub

    <Xunit.Fact>
    Public Sub ActivationRefusesEveryKeyAndBuyKeyOpensForm2()
        Answer(Sub(f)
                   Dim d As PelbeVik.Dialog3 = DirectCast(f, PelbeVik.Dialog3)
                   For Each box As TextBox In {d.code1, d.code2, d.code3, d.code4, d.code5}
                       box.Text = "ABCDE"
                   Next
                   Pump()
                   Answer(Box(DialogResult.OK))
                   Click(d.activatebttn)
                   Answer(Box(DialogResult.OK))
                   Click(d.getkeybttn)
                   Forms.Form2.Close()
                   Click(d.Cancelbttn)
               End Sub)
        Forms.Form1.Show()
        Xunit.Assert.True(Until(Function() Seen.Count = 3 AndAlso Not Forms.Dialog3.Visible))
        Xunit.Assert.Equal({"SydaVan Contacts (Beta) - Product Activation", "Invalid Product Key", "Product Activation Instructions"}, Seen)
        Xunit.Assert.False(PelbeVik.My.Settings.activate)
    End Sub

End Class
