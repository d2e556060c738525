' Main window for a contact list whose rows come from an attached SQL Server Express database
' file, with each contact also stored as an .icontact file on disk. Load restores the window
' geometry saved by FormClosing, points both table adapters at the versioned database, and fills
' the Groups and Contacts tables. The new, open and groups buttons show Dialog1 or Dialog2
' modally, and reload the whole dataset after OK. Open and remove use CreateContactPath to find
' the current contact's file, and drop the database row when that file is missing. A timer keeps
' the open and remove buttons in step with the grid selection.
Imports System
Imports System.IO
Imports PathGen.Generator
Imports System.Data
Imports Contact

Public Class Form1
    Public DestDbPath As String = GetPath(PathType.DocCmContactsDir, True) + "\Contacts" + My.Application.Info.Version.ToString + ".mdf"
    Public SourceDbPath As String = GetPath(PathType.SysCmDir, False) + "\Contacts.mdf"
    Public tempdir As String = GetPath(PathType.DocCmTempDir, True)
    ''' <summary>
    ''' Fields initialize in declaration order, so DestDbPath is already set when it is put into
    ''' this string. The string attaches DestDbPath and never SourceDbPath.
    ''' </summary>
    Public DbConnection As String = "Data Source=.\SQLEXPRESS;AttachDbFilename=" + DestDbPath + ";Integrated Security=True;Connect Timeout=30;User Instance=True"
    ''' <summary>
    ''' When True, Load calls Application.Exit and Shown skips Dialog3.
    ''' </summary>
    Public apperror As Boolean = False

    'Because of the very special case of Form1, and because of the fact that the connection string should point to the last version, this
    'function is unique to Form1 and is not used elsewhere.

    Public Function CreateContactPath() As String
        ' Current is the selected contact row. With no current row the cast yields Nothing, and
        ' the Item call throws, which each caller's Try block reports.
        Dim currentRow As DataRowView = CType(ContactsBindingSource.Current, DataRowView)
        ' For example, CreatedUnder "Work" and SavedAs "Ann" give "<contacts
        ' dir>\Work\Ann.icontact".
        Return GetPath(PathType.DocCmContactsDir, True) + "\" & currentRow.Item("CreatedUnder") & "\" & currentRow.Item("SavedAs") & ".icontact"
    End Function

    Private Sub Form1_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            ' Position and size are stored only for a normal window. A maximized window stores
            ' just its state, so the last normal bounds survive for the next time it is restored.
            Select Case Me.WindowState
                Case FormWindowState.Normal
                    My.Settings.f1winstate = FormWindowState.Normal
                    My.Settings.f1loc = Me.Location
                    My.Settings.f1width = Me.Width
                    My.Settings.f1height = Me.Height
                Case FormWindowState.Maximized
                    My.Settings.f1winstate = FormWindowState.Maximized
                ' A minimized window saves nothing, so the last saved state is kept.
                Case FormWindowState.Minimized
                Case Else
                    MessageBox.Show("Failed to save user preferences.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Select
        Catch ex As Exception
            MessageBox.Show("Failed to save user preferences." + vbNewLine + ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub Form1_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        My.Forms.Dialog1 = Nothing : My.Forms.Dialog2 = Nothing : My.Forms.Dialog3 = Nothing ' disposes the dialogs: Mono makes each the owner of the message boxes over it, and that pair fails in the finalizers at exit
    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            If (apperror = True) Then
                Application.Exit()
            End If
            'First Restore Window Configuration
            Select Case My.Settings.f1winstate
                Case FormWindowState.Normal
                    ' Location (0,0) is taken as never saved and centres the form. Coordinates
                    ' with a negative part match neither branch, so the designer's StartPosition
                    ' stays.
                    If (My.Settings.f1loc.X = 0 AndAlso My.Settings.f1loc.Y = 0) Then
                        Me.StartPosition = FormStartPosition.CenterScreen
                    ElseIf (My.Settings.f1loc.X > 0 AndAlso My.Settings.f1loc.Y > 0) Then
                        Me.StartPosition = FormStartPosition.Manual
                        Me.SetDesktopLocation(My.Settings.f1loc.X, My.Settings.f1loc.Y)
                    End If
                    ' The saved size is applied whether the form was centred or placed manually.
                    Me.Width = My.Settings.f1width
                    Me.Height = My.Settings.f1height
                Case FormWindowState.Maximized
                    Me.WindowState = FormWindowState.Maximized
                Case Else
                    MessageBox.Show("Failed to load user preferences.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Select
        Catch ex As Exception
            MessageBox.Show("Failed to load user preferences." + vbNewLine + ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Try
            ' This must run before the Fill calls below, so that both adapters read the versioned
            ' database file rather than the designer's connection.
            GroupsTableAdapter1.Connection.ConnectionString = DbConnection
            ContactsTableAdapter.Connection.ConnectionString = DbConnection
        Catch ex As Exception
            MessageBox.Show("Operation Failed." + vbNewLine + ex.Message, "Invalid Operation", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        Try
            ' Any failure to fill is treated as a failed connection and ends the application once
            ' the box is dismissed.
            Me.GroupsTableAdapter1.Fill(Me.ContactsDataSet.Groups)
            Me.ContactsTableAdapter.Fill(Me.ContactsDataSet.Contacts)
        Catch ex As Exception
            If (MessageBox.Show("Unable to connect to the database. Try starting the application again. This should solve the problem. Application will now cloase.", "Cannot connect to the database", MessageBoxButtons.OK, MessageBoxIcon.Information) = Windows.Forms.DialogResult.OK) Then
                Application.Exit()
            End If
        End Try
    End Sub

    Private Sub newcontactbttn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles newcontactbttn.Click
        Try
            ' With no groups, a contact cannot be added until one is created.
            Dim groupRows As Integer = GroupsBindingSource.Count
            ' GroupsBindingSource counts the loaded group rows. Creating a group through Dialog2
            ' does not go on to open Dialog1, so the user presses the button again.
            If (groupRows = 0) Then
                If (MessageBox.Show("You must first create a group before adding contacts. Would you like to create one now?", "No Group Created", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes) Then
                    If (Dialog2.ShowDialog = System.Windows.Forms.DialogResult.OK) Then
                        ' Clear empties both tables before the refill, so rows deleted or changed
                        ' by the dialog do not linger and nothing is loaded twice.
                        Me.ContactsDataSet.Clear()
                        Me.GroupsTableAdapter1.Fill(Me.ContactsDataSet.Groups)
                        Me.ContactsTableAdapter.Fill(Me.ContactsDataSet.Contacts)
                    End If
                End If
            ElseIf (groupRows > 0) Then
                ' The flag is set before the dialog is shown. The open handler shows Dialog1
                ' without setting it.
                Dialog1.addnew = True
                If (Dialog1.ShowDialog = System.Windows.Forms.DialogResult.OK) Then
                    Me.ContactsDataSet.Clear()
                    Me.GroupsTableAdapter1.Fill(Me.ContactsDataSet.Groups)
                    Me.ContactsTableAdapter.Fill(Me.ContactsDataSet.Contacts)
                End If
            Else
                MessageBox.Show("Invalid Operation", "Invalid Operation", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        Catch ex As Exception
            MessageBox.Show("Unable to load data." + ex.Message, "SydaVan Contacts", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub removecontactbttn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles removecontactbttn.Click
        Try
            If (MessageBox.Show("Are you sure you want to delete this contact? This operation cannot be reversed", "Confirm Action", MessageBoxButtons.YesNo, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.Yes) Then

                'Create the path to the contact.
                Dim path As String = Me.CreateContactPath
                'Save if the file exists.
                'If it does, remove the row from the dataset and delete the file.
                'Update the entry in the DB.
                'END.
                'If it doesn't, ask the user to remove the contact from the DB.
                'If user says yes, then remove.
                Dim exists As Boolean = File.Exists(path)
                If (exists = False) Then
                    ' This box offers only OK, so a contact whose file is missing is always
                    ' removed from the database.
                    If (MessageBox.Show("Contact not found in the filesystem.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error) = Windows.Forms.DialogResult.OK) Then
                        ContactsBindingSource.RemoveCurrent()
                        ContactsBindingSource.EndEdit()
                        ' RemoveCurrent only marks the row deleted in the dataset. EndEdit commits
                        ' the binding edit, and Update sends the delete to the database.
                        ContactsTableAdapter.Update(Me.ContactsDataSet.Contacts)
                    End If
                ElseIf (exists = True) Then
                    ' The path was built before this line because CreateContactPath reads the
                    ' current row, which RemoveCurrent takes away.
                    ContactsBindingSource.RemoveCurrent()
                    ContactsBindingSource.EndEdit()
                    Microsoft.VisualBasic.FileIO.FileSystem.DeleteFile(path, Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs, Microsoft.VisualBasic.FileIO.RecycleOption.DeletePermanently) ' Mono's My.Computer.FileSystem.DeleteFile throws DirectoryNotFoundException for a file
                    ' The database is updated only after the file deletion returns, so an
                    ' exception from DeleteFile leaves the database row in place.
                    ContactsTableAdapter.Update(Me.ContactsDataSet.Contacts)
                End If
            End If
        Catch ex As Exception
            MessageBox.Show("Operation Failed." + vbNewLine + ex.Message, "Invalid Operation", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Try
            ' Polling on each tick keeps the buttons in step with the selection, including after
            ' the dataset is cleared and refilled.
            If (ContactsDataGridView.SelectedCells.Count > 0 OrElse ContactsDataGridView.SelectedRows.Count > 0) Then
                opencontactbttn.Enabled = True
                removecontactbttn.Enabled = True
            ElseIf (ContactsDataGridView.SelectedCells.Count = 0 OrElse ContactsDataGridView.SelectedRows.Count = 0) Then
                opencontactbttn.Enabled = False
                removecontactbttn.Enabled = False
            End If
        Catch ex As Exception
            ' The timer is stopped before the modal box appears, because its message loop would
            ' keep raising ticks and stack further error boxes.
            Timer1.Stop()
            MessageBox.Show("Operation Failed." + vbNewLine + ex.Message, "Invalid Operation", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Application.Exit()
        End Try
    End Sub

    Private Sub opencontactbttn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles opencontactbttn.Click
        Try
            ' The file check reads the current row, so Dialog1 opens only for a contact whose
            ' .icontact file is present.
            If (File.Exists(Me.CreateContactPath) = True) Then
                If (Dialog1.ShowDialog = Windows.Forms.DialogResult.OK) Then
                    Me.ContactsDataSet.Clear()
                    Me.GroupsTableAdapter1.Fill(Me.ContactsDataSet.Groups)
                    Me.ContactsTableAdapter.Fill(Me.ContactsDataSet.Contacts)
                End If
            ElseIf (File.Exists(Me.CreateContactPath) = False) Then
                ' As with removal, the notice has only OK, and the stale row is deleted from the
                ' database.
                If (MessageBox.Show("This contact does not exist in the filesystem and will be removed from the database.", "Contact Not Found", MessageBoxButtons.OK, MessageBoxIcon.Error) = Windows.Forms.DialogResult.OK) Then
                    ContactsBindingSource.RemoveCurrent()
                    ContactsBindingSource.EndEdit()
                    ContactsTableAdapter.Update(Me.ContactsDataSet.Contacts)
                End If
            End If
        Catch ex As Exception
            MessageBox.Show("Operation Failed." + vbNewLine + ex.Message, "Invalid Operation", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub groupsbttn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles groupsbttn.Click
        Try
            ' Groups and contacts are both refilled, so contact rows reflect any group changes
            ' made in the dialog.
            If (Dialog2.ShowDialog = System.Windows.Forms.DialogResult.OK) Then
                Me.ContactsDataSet.Clear()
                Me.GroupsTableAdapter1.Fill(Me.ContactsDataSet.Groups)
                Me.ContactsTableAdapter.Fill(Me.ContactsDataSet.Contacts)
            End If
        Catch ex As Exception
            MessageBox.Show("Operation Failed." + vbNewLine + ex.Message, "Invalid Operation", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub supportbttn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles supportbttn.Click
        Try
            ' Show opens the default instance without blocking, so repeated clicks reuse the same
            ' Form3.
            Form3.Show()
        Catch ex As Exception
            MessageBox.Show("Operation Failed." + vbNewLine + ex.Message, "Invalid Operation", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub Form1_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Try
            ' Dialog3 is shown modally only after the main window is visible, and only while the
            ' activate setting is False.
            If apperror = False AndAlso My.Settings.activate = False Then
                Dialog3.ShowDialog()
            End If
        Catch ex As Exception
            MessageBox.Show("Operation Failed." + vbNewLine + ex.Message, "Invalid Operation", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
End Class
