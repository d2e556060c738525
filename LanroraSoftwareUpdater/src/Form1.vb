''' <summary>
''' Checks for newer versions of two installed applications and of the updater itself by loading a
''' status page in WebBrowser1, then downloads and launches an installer package. Each navigation
''' passes through three handlers. Navigating resets the list views, the status label and Dialog2's
''' list; Navigated steps the progress bar; DocumentCompleted searches the page text for each
''' product name joined to its installed version, marks the rows and counts updates. The install
''' button starts BackgroundWorker1: DoWork downloads the package to updatepath and sets
''' updatecancelled on failure, and RunWorkerCompleted reads that flag to decide whether to launch
''' it. Other handlers start the applications, open help and dialogs, and keep the window position
''' in My.Settings.formloc.
''' </summary>
Public Class Form1
    ''' <summary>
    ''' DoWork sets this when the download fails, and RunWorkerCompleted reads it.
    ''' installupdatesbttn_Click resets it to False before each run, so an earlier failure does not
    ''' block the next one.
    ''' </summary>
    Dim updatecancelled As Boolean = False
    ''' <summary>
    ''' Fixed package location in the user's temp folder. Form1_Load and a failed download delete
    ''' it, and a successful download overwrites it before RunWorkerCompleted starts it.
    ''' </summary>
    Dim updatepath As String = My.Computer.FileSystem.SpecialDirectories.Temp & "\" & "LanroraSoftwareUpdater.msi"

    Private Sub Form1_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            ' The position is saved only while the first tab is selected; closing with another tab
            ' selected keeps the position stored earlier.
            If TabControl1.SelectedIndex = 0 Then
                My.Settings.formloc = Me.Location
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Me.NotifyIcon1.Dispose() ' Mono leaves the tray icon to its finalizer, which fails once the X connection has closed
    End Sub
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Without the directory returned for SysSuDir the updater does not go on. Exit Sub
            ' keeps the rest of Load from running while the application shuts down.
            If Not System.IO.Directory.Exists(PathGen.Generator.GetPath(PathGen.Generator.PathType.SysSuDir, False)) = True Then
                MessageBox.Show("Program files not found. Re-install the application.", "Files Not Found", MessageBoxButtons.OK, MessageBoxIcon.Error)
                System.Windows.Forms.Application.Exit()
                Exit Sub
            End If
            ' Removes a package left by an earlier run, so each install starts from a fresh
            ' download.
            If System.IO.File.Exists(updatepath) Then
                System.IO.File.Delete(updatepath)

            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Try
            Me.MaximizeBox = False
            Me.MinimizeBox = False
            ' A stored location of (0,0) is read as never saved, so the first run centers the
            ' window; a window really closed at the screen's top-left corner is also centered next
            ' time.
            If My.Settings.formloc.X = 0 AndAlso My.Settings.formloc.Y = 0 Then
                Me.StartPosition = FormStartPosition.CenterScreen
            Else
                Me.StartPosition = FormStartPosition.Manual
                Me.Location = My.Settings.formloc
            End If
            ' Raises the check button's Click, so a check starts as soon as the form loads.
            Me.checkupdatesbttn.PerformClick()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub checkupdatesbttn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles checkupdatesbttn.Click
        Try
            ' This only starts loading; the result arrives through Navigating, Navigated and
            ' DocumentCompleted. The button stays disabled until DocumentCompleted enables it
            ' again, so a second check cannot start over a running one.
            Me.WebBrowser1.Navigate("http://www.productsite.example/suupdates.aspx")
            Me.checkupdatesbttn.Enabled = False
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub installupdatesbttn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles installupdatesbttn.Click
        Try
            ' Disabling the button keeps a second click from calling RunWorkerAsync while the
            ' worker is busy, which would throw InvalidOperationException.
            Me.installupdatesbttn.Enabled = False
            Me.updatecancelled = False
            Me.BackgroundWorker1.RunWorkerAsync()

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub updatesdetailslinklabel_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles updatesdetailslinklabel.LinkClicked
        Try
            Dialog2.ShowDialog()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Shared by both product list views. Every drag of a column edge is cancelled, and NewWidth is
    ''' also set for columns 0 to 3, so users cannot change the layout.
    ''' </summary>
    Private Sub listview_ColumnWidthChanging(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnWidthChangingEventArgs) _
Handles qnlistview.ColumnWidthChanging, cmlistview.ColumnWidthChanging

        Try
            e.Cancel = True
            If (e.ColumnIndex = 0) Then

                e.NewWidth = 358
            End If
            If (e.ColumnIndex = 1) Then
                e.NewWidth = 133
            End If
            If (e.ColumnIndex = 2) Then
                e.NewWidth = 109
            End If
            If (e.ColumnIndex = 3) Then
                e.NewWidth = 60
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try

    End Sub

    Private Sub aboutsu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles aboutsu.Click
        Try
            AboutBox1.ShowDialog()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try


    End Sub

    Private Sub launchqnbttn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles launchqnbttn.Click
        Try
            Dim running() As Process
            ' GetProcessesByName matches the process name without its extension. An empty array
            ' means no copy is running, and only then is the executable path from PathGen started.
            running = Process.GetProcessesByName("Lanrora QuickNotes")

            If running.GetLength(0) = 0 Then

                Process.Start(PathGen.Generator.GetPath(PathGen.Generator.PathType.SysQnExe, False))
            ElseIf running.GetLength(0) > 0 Then

                MessageBox.Show("Lanrora QuickNotes is already running.", "Application Running", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch er As Exception
            MessageBox.Show(er.Message, "Lanrora Software Updater", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub qnawardbttn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles qnawardbttn.Click
        Try
            Dialog1.ShowDialog()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub qnmorelabel_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles qnmorelabel.LinkClicked
        Try
            System.Diagnostics.Process.Start("http://www.productsite.example/qnoverview.aspx")
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub qnhelpbttn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles qnhelpbttn.Click
        Try
            ' Form2 is one default instance shared by both help buttons. Each click retitles it,
            ' shows it only if it is hidden, and points its browser at that product's help page,
            ' replacing what it showed before.
            Form2.Text = "LanveZa- Help"
            If Form2.Visible = False Then
                Form2.Show()
            End If
            Form2.WebBrowser1.Navigate("http://quicknoteshelp.example/")
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    Private Sub launchcmbttn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles launchcmbttn.Click
        Try

            Dim running() As Process
            ' Same rule as the other launcher: the executable is started only when no process of
            ' this name is found.
            running = Process.GetProcessesByName("SydaVan Contacts")

            If running.GetLength(0) = 0 Then

                Process.Start(PathGen.Generator.GetPath(PathGen.Generator.PathType.SysCmExe, False))
            ElseIf running.GetLength(0) > 0 Then

                MessageBox.Show("SydaVan Contacts is already running.", "Application Running", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch er As Exception
            MessageBox.Show(er.Message, "Lanrora Software Updater", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub cmmorelabel_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles cmmorelabel.LinkClicked
        Try
            System.Diagnostics.Process.Start("http://www.productsite.example/cmoverview.aspx")
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub cmhelpbttn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmhelpbttn.Click
        Try
            Form2.Text = "Lanrora Contact Manager- Help"
            If Form2.Visible = False Then
                Form2.Show()
            End If
            Form2.WebBrowser1.Navigate("http://contactmanagerhelp.example")
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Runs when the status page has loaded. A page without the connection text is treated as
    ''' offline. Otherwise a product counts as up to date only when the page contains its name
    ''' followed directly by its installed version, with no space between them.
    ''' </summary>
    Private Sub WebBrowser1_DocumentCompleted(ByVal sender As System.Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles WebBrowser1.DocumentCompleted
        Try
            ' Counts the three possible updates, so it ends between 0 and 3.
            Dim updatecount As Integer = 0
            ' Fills the bar before hiding it, then resets it to 0 so the next check's Navigating
            ' starts from empty.
            Me.ProgressBar1.Value = 100
            Me.ProgressBar1.Visible = False
            Me.ProgressBar1.Value = 0
            updatechecklabel.Visible = False
            If (Me.WebBrowser1.Document.Body.InnerText.Contains("You are connected to SydaVan's server")) Then
                ' The installed version comes from column 2 of the row's first item. If that
                ' column reads 2.0, the page must contain the product name followed directly by
                ' 2.0; otherwise the row is marked YES, counted and listed in Dialog2.
                If (Me.WebBrowser1.DocumentText.Contains("Lanrora QuickNotes" + Me.qnlistview.Items(0).SubItems(2).Text) = True) Then
                    Me.qnlistview.Items(0).SubItems(1).Text = "NO"

                ElseIf (Me.WebBrowser1.Document.Body.InnerText.Contains("Lanrora QuickNotes" + Me.qnlistview.Items(0).SubItems(2).Text) = False) Then
                    Me.qnlistview.Items(0).SubItems(1).Text = "YES"
                    updatecount = updatecount + 1
                    Dialog2.ListBox1.Items.Add("LanveZa(New Version)")

                End If
                If (Me.WebBrowser1.Document.Body.InnerText.Contains("SydaVan Contacts" + Me.cmlistview.Items(0).SubItems(2).Text) = True) Then
                    Me.cmlistview.Items(0).SubItems(1).Text = "NO"
                ElseIf (Me.WebBrowser1.Document.Body.InnerText.Contains("SydaVan Contacts" + Me.cmlistview.Items(0).SubItems(2).Text) = False) Then
                    Me.cmlistview.Items(0).SubItems(1).Text = "YES"
                    updatecount = updatecount + 1
                    Dialog2.ListBox1.Items.Add("SydaVan Contacts(New Version)")

                End If
                ' The updater checks itself against its own assembly version, which ToString gives
                ' in four parts, such as 1.0.0.0. It has no list view row, so it only adds to the
                ' count and to Dialog2.
                If (Me.WebBrowser1.Document.Body.InnerText.Contains("Lanrora SoftwareUpdater" + My.Application.Info.Version.ToString)) = False Then
                    updatecount = updatecount + 1
                    Dialog2.ListBox1.Items.Add("Lanrora Ssoftware Updater(New Version)")
                End If
                ' Example: notes up to date, contacts and updater outdated gives updatecount 2 and
                ' the text Total 2 update(s) available, with the install button and the details
                ' link turned on.
                If updatecount > 0 Then
                    Me.installupdatesbttn.Enabled = True
                    Me.updatestatuslabel.Text = "Total " + CType(updatecount, String) + " update(s) available"
                    Me.updatesdetailslinklabel.Visible = True
                ElseIf updatecount = 0 Then
                    Me.updatestatuslabel.Text = "No update(s) available."
                    Me.updatesdetailslinklabel.Visible = False
                    Me.installupdatesbttn.Enabled = False
                End If
            ElseIf Not (Me.WebBrowser1.Document.Body.InnerText.Contains("You are connected to SydaVan's server")) Then
                Me.qnlistview.Items(0).SubItems(1).Text = "DISCONNECTED"
                Me.cmlistview.Items(0).SubItems(1).Text = "DISCONNECTED"
                Me.updatestatuslabel.Text = "You are not connected to the Internet"
                If Me.installupdatesbttn.Enabled = True Then
                    Me.installupdatesbttn.Enabled = False
                End If
                If Me.updatesdetailslinklabel.Visible = True Then
                    Me.updatesdetailslinklabel.Visible = False
                End If
                If Me.checkupdatesbttn.Enabled = False Then
                    Me.checkupdatesbttn.Enabled = True
                End If
            End If
            ' Re-enabled on every path through the Try, so another check can be started; an
            ' exception above skips this line.
            Me.checkupdatesbttn.Enabled = True

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub WebBrowser1_Navigated(ByVal sender As Object, ByVal e As System.Windows.Forms.WebBrowserNavigatedEventArgs) Handles WebBrowser1.Navigated
        Try
            ' Each completed navigation advances the bar by its Step.
            Me.ProgressBar1.PerformStep()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub WebBrowser1_Navigating(ByVal sender As Object, ByVal e As System.Windows.Forms.WebBrowserNavigatingEventArgs) Handles WebBrowser1.Navigating
        Try
            Me.ProgressBar1.Value = 0
            Me.ProgressBar1.Visible = True
            Me.ProgressBar1.PerformStep()
            ' DocumentCompleted only adds to Dialog2's list, so clearing it here keeps entries
            ' from a previous check from piling up.
            Dialog2.ListBox1.Items.Clear()
            Me.updatesdetailslinklabel.Visible = False
            updatechecklabel.Visible = True
            Me.installupdatesbttn.Enabled = False
            Me.updatestatuslabel.Text = "Checking for Updates..."
            Me.qnlistview.Items(0).SubItems(1).Text = "Checking...."
            Me.cmlistview.Items(0).SubItems(1).Text = "Checking...."

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub updatesub()
        Try
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try
    End Sub
    Private Sub BackgroundWorker1_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork

        Try

            ' Runs on the worker thread. With showUI True the framework shows its own progress
            ' dialog, and cancelling it raises an exception that lands in the Catch. 100000 is the
            ' connection timeout in milliseconds, and the final True overwrites an existing file
            ' at updatepath.
            My.Computer.Network.DownloadFile("http://files.example/suv/LanroraSoftwareUpdater.msi", updatepath, "", "", True, 100000, True)

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Operation Cancelled", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' Flags the failure for RunWorkerCompleted and removes any partial file, so a
            ' half-written package is not launched.
            updatecancelled = True
            Try
                If IO.File.Exists(updatepath) Then
                    IO.File.Delete(updatepath)
                End If
            Catch exx As Exception
                MessageBox.Show(exx.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)

            End Try
        End Try
    End Sub


    Private Sub BackgroundWorker1_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted
        Try
            ' After a failure the status label and details link are hidden and nothing is started;
            ' installupdatesbttn stays disabled until a later check enables it.
            If Me.updatecancelled = True Then
                Me.updatestatuslabel.Visible = False
                Me.updatesdetailslinklabel.Visible = False
                Exit Sub
            End If
            If Me.updatecancelled = False Then
                ' Once the user confirms, the downloaded package is opened through the shell and
                ' the updater exits, leaving the installer running on its own.
                Dim result As DialogResult = MessageBox.Show("Please close the following applications (if open) and click OK to continue:" + Environment.NewLine + "1) LanveZa" + Environment.NewLine + "2) Lanrora Contact Manager", "Action Required", MessageBoxButtons.OK, MessageBoxIcon.Information)
                If (result = DialogResult.OK) Then
                    Process.Start(Me.updatepath)
                    System.Windows.Forms.Application.Exit()
                End If


            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
End Class
