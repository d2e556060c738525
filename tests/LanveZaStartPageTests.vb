''' <summary>LanveZa's Start Page, help browsers and tray menu.</summary>
Partial Public Class LanveZaTests

    ''' <summary>
    ''' Saved settings take effect at once on the open note and on the form, reach persistent
    ''' storage, and are loaded back into the boxes whenever the settings tab is selected again.
    ''' </summary>
    <Fact>
    Public Sub SavedUserInformationAndSettingsAreKeptAndApplied()
        Dim f As LanveZa.Form1 = Start()
        NewNote(f, "open")
        Dim n As RichTextBox = Note(f)
        f.TabControl1.SelectedTab = f.TabPage1
        f.nametxtbox.Text = "Jane Doe"
        f.citytxtbox.Text = "Springfield"
        f.ziptxtbox.Text = "12345"
        f.wordwrap.Checked = False
        f.accepttab.Checked = True
        f.controlboxchk.Checked = False
        Run(Sub() f.savesetting.PerformClick(), Reply("Settings Saved", Click("OK")))
        Assert.False(n.WordWrap)
        Assert.True(n.AcceptsTab)
        Assert.False(f.ControlBox)
        ' A fresh MySettings instance reads what was persisted, so these checks show the save went
        ' beyond the in-memory Default object.
        Dim kept As New LanveZa.My.MySettings
        Assert.Equal("Jane Doe", kept.username)
        Assert.Equal("Springfield", kept.city)
        Assert.False(kept.wordwrap)
        ' Clearing the name, selecting another tab and coming back must refill the box from the
        ' saved value; Pump lets the selection events run before the check.
        f.nametxtbox.Text = ""
        f.TabControl1.SelectedIndex = 1
        f.TabControl1.SelectedTab = f.TabPage1
        Pump()
        Assert.Equal("Jane Doe", f.nametxtbox.Text)
    End Sub

    ''' <summary>
    ''' The font and colour dialogs fill the default boxes, and after a save the next new note is
    ''' created with that size and colour.
    ''' </summary>
    <Fact>
    Public Sub DefaultFontAndColourArePickedAndTakenByNewNotes()
        Dim f As LanveZa.Form1 = Start()
        ' The dialog is preset, so pressing OK returns exactly this font, and its size 12 is what
        ' the size box must then show.
        f.FontDialog2.Font = New Font(FontFamily.GenericMonospace, 12)
        Run(Sub() f.deffontbttn.PerformClick(), Reply("Font", Click("OK")))
        Assert.Equal("12", f.deffontsizetxtbox.Text)
        f.ColorDialog1.Color = Color.Blue
        Run(Sub() f.defforecolorbttn.PerformClick(), Reply("Color", Click("OK")))
        Assert.Equal("Blue", f.defforecolortxtbox.Text)
        Run(Sub() f.savesetting.PerformClick(), Reply("Settings Saved", Click("OK")))
        NewNote(f, "styled")
        Assert.Equal(12, Note(f).Font.Size)
        ' Colours are compared by ARGB value because Color equality also compares names.
        Assert.Equal(Color.Blue.ToArgb, Note(f).ForeColor.ToArgb)
    End Sub

    ''' <summary>
    ''' With loadfiles on, a file already in the notes folder is opened at start in the tab after
    ''' the Start Page, titled by its name without the extension.
    ''' </summary>
    <Fact>
    Public Sub NotesAreReopenedAtStartWhenLoadFilesIsSet()
        File.WriteAllText(defdir & "\kept.txt", "still here")
        ' Set before Start, so it is in force when the form loads.
        LanveZa.My.Settings.loadfiles = True
        Dim f As LanveZa.Form1 = Start()
        Assert.Equal("kept", f.TabControl1.TabPages(1).Text)
        Assert.Equal("still here", CType(f.TabControl1.TabPages(1).Controls(0), RichTextBox).Text)
    End Sub

    <Fact>
    Public Sub HelpBrowserLoadsItsPagesAndGoesBackWithItsButton()
        Serve("http://quicknoteshelp.example/", "<html><body>Help home</body></html>")
        Serve("http://quicknoteshelp.example/more", "<html><body>More help</body></html>")
        Serve("http://support-portal.example/feedback.aspx", "<html><body>Feedback</body></html>")
        Dim f As LanveZa.Form1 = Start()
        ' Navigation is asynchronous, so Until polls until both browsers hold their pages.
        Assert.True(Until(Function() f.WebBrowser1.DocumentText.Contains("Help home") AndAlso f.WebBrowser2.DocumentText.Contains("Feedback")))
        Assert.False(f.progressbar2.Visible)
        f.WebBrowser1.Navigate("http://quicknoteshelp.example/more")
        Assert.True(Until(Function() f.WebBrowser1.DocumentText.Contains("More help")))
        ' Following a link gives the browser history to return to, and the back button is then
        ' enabled.
        Assert.True(f.backbttn.Enabled)
        f.backbttn.PerformClick()
        Assert.True(Until(Function() f.WebBrowser1.DocumentText.Contains("Help home")))
    End Sub

    <Fact>
    Public Sub TrayShowsHidesKeepsOnTopAndTellsAbout()
        Dim f As LanveZa.Form1 = Start()
        f.hideapp.PerformClick()
        Assert.False(f.Visible)
        f.showapp.PerformClick()
        Assert.True(f.Visible)
        f.showtop.PerformClick()
        Assert.True(f.TopMost)
        Run(Sub() f.aboutapp.PerformClick(), Reply("About", Click("OK")))
        ' Single requires exactly one message to have been shown, and that message must contain
        ' the assembly version.
        Assert.Contains(LanveZa.My.Application.Info.Version.ToString, Said.Single)
    End Sub

    ''' <summary>
    ''' A wrong password leaves the note read-only and the menu item checked, and a new-password
    ''' attempt made during read-only mode leaves the stored password unchanged.
    ''' </summary>
    <Fact>
    Public Sub ReadOnlyModeNeedsThePasswordToEnd()
        Dim f As LanveZa.Form1 = Start()
        NewNote(f, "locked")
        Run(Sub() f.newpass.PerformClick(), Reply("Set New Password", Typing("secret")), Reply("Set New Password", Click("OK")))
        f.read.PerformClick()
        Assert.True(Note(f).ReadOnly)
        Run(Sub() f.read.PerformClick(), Reply("Read-Only Mode", Typing("wrong")), Reply("Read-Only Mode", Click("OK")))
        Assert.True(f.read.Checked)
        Assert.True(Note(f).ReadOnly)
        Run(Sub() f.newpass.PerformClick(), Reply("Set New Password", Typing("wrong")), Reply("Set New Password", Click("OK")))
        Assert.Equal("secret", LanveZa.My.Settings.password)
        ' The right password ends the mode with a single prompt and no message after it.
        Run(Sub() f.read.PerformClick(), Reply("Read-Only Mode", Typing("secret")))
        Assert.False(Note(f).ReadOnly)
    End Sub

    ''' <summary>
    ''' Restoring defaults resets the options on the form but leaves the saved user name and the
    ''' password as they were.
    ''' </summary>
    <Fact>
    Public Sub RestoreDefaultsResetsTheApplicationSettingsOnly()
        Dim f As LanveZa.Form1 = Start()
        f.nametxtbox.Text = "Jane Doe"
        f.detecturl.Checked = False
        f.loadfiles.Checked = True
        Run(Sub() f.savesetting.PerformClick(), Reply("Settings Saved", Click("OK")))
        LanveZa.My.Settings.password = "secret"
        Run(Sub() f.restoredef.PerformClick(), Reply("Confirm Action", Click("Yes")))
        Assert.True(f.detecturl.Checked)
        Assert.False(f.loadfiles.Checked)
        Assert.Equal("Jane Doe", LanveZa.My.Settings.username)
        Assert.Equal("secret", LanveZa.My.Settings.password)
    End Sub

End Class
