''' <summary>
''' The updater as the program joins it: My.Forms' Form1 checks the pages served by Sites. Its
''' program folder is the test's own while a test runs; one that was there is put back after.
''' </summary>
Public Class UpdaterTests
    Implements IDisposable

    ''' <summary>
    ''' Form1 needs this program folder when it starts. The constructor moves any existing folder
    ''' aside as ".kept" and leaves an empty one, and Dispose puts the original back.
    ''' </summary>
    Private ReadOnly folder As String = GetPath(PathType.SysSuDir, False)
    ''' <summary>
    ''' The installer is downloaded to this path. One test checks that startup deletes a leftover
    ''' copy, and another checks that a successful install leaves a copy here.
    ''' </summary>
    Private ReadOnly installer As String = My.Computer.FileSystem.SpecialDirectories.Temp & "\LanroraSoftwareUpdater.msi"
    Private Const Updates As String = "http://www.productsite.example/suupdates.aspx"
    Private Const Latest As String = "<html><body>You are connected to SydaVan's server. Lanrora QuickNotes1.0.0.4 SydaVan Contacts1.0.0.1 Lanrora SoftwareUpdater1.0.0.0</body></html>"

    ''' <summary>
    ''' xUnit builds a new instance for each test, so this runs before every Fact. Resetting
    ''' Settings stops a saved formloc from leaking between tests, and clearing Pages before serving
    ''' again means each test starts with only the update page, which it may override or remove.
    ''' </summary>
    Public Sub New()
        If Directory.Exists(folder) Then Directory.Move(folder, folder & ".kept")
        Directory.CreateDirectory(folder)
        Lanrora_Software_Updater.My.Settings.Reset()
        Sites.Pages.Clear()
        Serve(Updates, Latest)
    End Sub

    ''' <summary>
    ''' Closes the test's windows and clears the My.Forms defaults, so the next test gets a fresh
    ''' Form1 and Dialog2 rather than disposed ones.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        ' ToArray takes a copy first, because disposing a form removes it from OpenForms while the
        ' loop is still running.
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToArray
            f.Dispose()
        Next
        Lanrora_Software_Updater.My.MyProject.Forms.Form1 = Nothing
        Lanrora_Software_Updater.My.MyProject.Forms.Dialog2 = Nothing
        ' The test folder must be gone before the kept one is moved back, because Directory.Move
        ' fails when the target exists.
        If Directory.Exists(folder) Then Directory.Delete(folder, True)
        If Directory.Exists(folder & ".kept") Then Directory.Move(folder & ".kept", folder)
    End Sub

    ''' <summary>
    ''' Form1 checks for updates as it opens. An enabled check button marks the end of that check.
    ''' If it never ends, Until gives up after ten seconds and the assert fails.
    ''' </summary>
    Private Function Start() As Lanrora_Software_Updater.Form1
        Dim f As Lanrora_Software_Updater.Form1 = Lanrora_Software_Updater.My.MyProject.Forms.Form1
        f.Show()
        Assert.True(Until(Function() f.checkupdatesbttn.Enabled))
        Return f
    End Function

    ''' <summary>
    ''' Reads the second column of the list's first row, where the YES, NO or DISCONNECTED status is
    ''' shown.
    ''' </summary>
    Private Shared Function Status(ByVal list As ListView) As String
        Return list.Items(0).SubItems(1).Text
    End Function

    <Fact>
    Public Sub StartEndsWithAMessageWhenTheProgramFolderIsMissing()
        ' A non-recursive delete is enough because the constructor left the folder empty.
        Directory.Delete(folder)
        Dim f As Lanrora_Software_Updater.Form1 = Lanrora_Software_Updater.My.MyProject.Forms.Form1
        Run(Sub() f.Show(), Reply("Files Not Found", Click("OK")))
        Assert.True(Until(Function() f.IsDisposed OrElse Not f.Visible))
    End Sub

    <Fact>
    Public Sub StartDeletesAStaleInstallerRestoresThePlaceAndChecksAtOnce()
        ' This file is planted so the test can prove that Start deletes it.
        File.WriteAllText(installer, "stale")
        Lanrora_Software_Updater.My.Settings.formloc = New Point(40, 50)
        Dim f As Lanrora_Software_Updater.Form1 = Start()
        Assert.False(File.Exists(installer))
        Assert.Equal(New Point(40, 50), f.Location)
        Assert.Equal("Total 1 update(s) available", f.updatestatuslabel.Text)
        ' Moving the form and then closing it should write (60, 70) back to formloc.
        f.Location = New Point(60, 70)
        f.Close()
        Assert.Equal(New Point(60, 70), Lanrora_Software_Updater.My.Settings.formloc)
    End Sub

    <Fact>
    Public Sub CheckComparesEachInstalledVersionAgainEveryTime()
        Dim f As Lanrora_Software_Updater.Form1 = Start()
        ' Two passes show that a second check recomputes the same answers instead of adding to the
        ' earlier ones.
        For i As Integer = 1 To 2
            Assert.Equal("NO", Status(f.qnlistview))
            Assert.Equal("YES", Status(f.cmlistview))
            Assert.Equal("LanveZa", f.qnlistview.Items(0).Text)
            Assert.Equal("Total 1 update(s) available", f.updatestatuslabel.Text)
            Assert.True(f.updatesdetailslinklabel.Visible)
            Assert.True(f.installupdatesbttn.Enabled)
            f.checkupdatesbttn.PerformClick()
            Assert.True(Until(Function() f.checkupdatesbttn.Enabled))
        Next
        Dim listed As Object() = Nothing
        Run(Sub() ClickLink(f.updatesdetailslinklabel), Reply("Dialog2", Sub(d)
                                                                          listed = CType(d, Lanrora_Software_Updater.Dialog2).ListBox1.Items.Cast(Of Object).ToArray
                                                                          CType(d, Lanrora_Software_Updater.Dialog2).OK_Button.PerformClick()
                                                                      End Sub))
        ' The details dialog lists only the entry whose server version is newer.
        Assert.Equal(New Object() {"SydaVan Contacts(New Version)"}, listed)
    End Sub

    <Fact>
    Public Sub CheckSaysSoWhenNothingIsNewer()
        ' Serve keys pages by absolute URI, so this replaces the page the constructor served. The
        ' listener already runs.
        Serve(Updates, Latest.Replace("Contacts1.0.0.1", "Contacts1.0.0.0"))
        Dim f As Lanrora_Software_Updater.Form1 = Start()
        Assert.Equal("NO", Status(f.cmlistview))
        Assert.Equal("No update(s) available.", f.updatestatuslabel.Text)
        Assert.False(f.installupdatesbttn.Enabled)
    End Sub

    <Fact>
    Public Sub CheckShowsDisconnectedWithoutTheServer()
        ' With no pages, the local server answers 404 to every request.
        Sites.Pages.Clear()
        Dim f As Lanrora_Software_Updater.Form1 = Start()
        Assert.Equal("DISCONNECTED", Status(f.qnlistview))
        Assert.Equal("DISCONNECTED", Status(f.cmlistview))
        Assert.Equal("You are not connected to the Internet", f.updatestatuslabel.Text)
        Assert.False(f.updatesdetailslinklabel.Visible)
    End Sub

    <Fact>
    Public Sub InstallDownloadsAndStartsTheInstallerThenEnds()
        ' Serves real bytes at the download address. Without this the download gets a 404, as in
        ' the next test.
        Serve("http://files.example/suv/LanroraSoftwareUpdater.msi", File.ReadAllBytes(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Installer.exe")))
        Dim f As Lanrora_Software_Updater.Form1 = Start()
        Run(Sub() f.installupdatesbttn.PerformClick(), Reply("Action Required", Click("OK")))
        Assert.True(Until(Function() f.IsDisposed OrElse Not f.Visible))
        Assert.True(File.Exists(installer))
    End Sub

    <Fact>
    Public Sub AFailedDownloadSaysSoAndLeavesNoFile()
        Dim f As Lanrora_Software_Updater.Form1 = Start()
        ' Nothing is served for the installer here, so the download fails and the form must stay
        ' open.
        Run(Sub() f.installupdatesbttn.PerformClick(), Reply("Operation Cancelled", Click("OK")))
        Assert.True(Until(Function() Not f.updatestatuslabel.Visible))
        Assert.False(File.Exists(installer))
        Assert.True(f.Visible)
    End Sub

    <Fact>
    Public Sub LaunchStartsTheInstalledPrograms()
        ' Each program is a script that notes its own path when it starts.
        Dim started As String = Path.Combine(Path.GetTempPath(), "launched.txt")
        File.Delete(started)
        For Each exe As String In {GetPath(PathType.SysQnExe, False), GetPath(PathType.SysCmExe, False)}
            ' The test runs under a Unix shell (sh and chmod), so backslashes become slashes
            ' before the script is written and made executable.
            exe = exe.Replace("\", "/")
            Directory.CreateDirectory(Path.GetDirectoryName(exe))
            File.WriteAllText(exe, "#!/bin/sh" & vbLf & "echo ""$0"" >> " & started & vbLf)
            Process.Start("chmod", "+x """ & exe & """").WaitForExit()
        Next
        Dim f As Lanrora_Software_Updater.Form1 = Start()
        Run(Sub()
                f.launchqnbttn.PerformClick()
                f.launchcmbttn.PerformClick()
            End Sub)
        ' Each launched script appends one line, so two lines mean both programs started.
        Assert.True(Until(Function() File.Exists(started) AndAlso File.ReadAllLines(started).Length = 2))
        ' The two launches may finish in either order, so the names are sorted before comparing.
        Assert.Equal({"Lanrora QuickNotes.exe", "SydaVan Contacts.exe"}, File.ReadAllLines(started).Select(Function(l) l.Substring(l.LastIndexOfAny({"/"c, "\"c}) + 1)).OrderBy(Function(n) n))
    End Sub

    <Fact>
    Public Sub HelpAwardsAndAboutOpenTheirWindows()
        ' Both help addresses are served through the proxy so that Form2's WebBrowser can load
        ' them.
        Serve("http://quicknoteshelp.example/", "<html><body>QuickNotes help</body></html>")
        Serve("http://contactmanagerhelp.example/", "<html><body>Contacts help</body></html>")
        Dim f As Lanrora_Software_Updater.Form1 = Start()
        f.qnhelpbttn.PerformClick()
        Dim help As Lanrora_Software_Updater.Form2 = Lanrora_Software_Updater.My.MyProject.Forms.Form2
        Assert.Equal("LanveZa- Help", help.Text)
        Assert.True(Until(Function() help.WebBrowser1.DocumentText.Contains("QuickNotes help")))
        f.cmhelpbttn.PerformClick()
        Assert.True(Until(Function() help.WebBrowser1.DocumentText.Contains("Contacts help")))
        Run(Sub() f.qnawardbttn.PerformClick(), Reply("Dialog1", Sub(d) CType(d, Lanrora_Software_Updater.Dialog1).OK_Button.PerformClick()))
        Run(Sub() f.aboutsu.PerformClick(), Reply("AboutBox1", Sub(d) CType(d, Lanrora_Software_Updater.AboutBox1).OKButton.PerformClick()))
    End Sub

    <Fact>
    Public Sub ColumnWidthsStayFixed()
        Dim f As Lanrora_Software_Updater.Form1 = Start()
        For Each list As ListView In {f.qnlistview, f.cmlistview}
            ' Asks to resize column 1 to 200. The handler is expected to cancel the change and set
            ' the width back to 133.
            Dim change As New ColumnWidthChangingEventArgs(1, 200)
            ' OnColumnWidthChanging is protected, so reflection raises the event the same way a
            ' drag would.
            list.GetType.GetMethod("OnColumnWidthChanging", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(list, {change})
            Assert.True(change.Cancel)
            Assert.Equal(133, change.NewWidth)
        Next
    End Sub

End Class
