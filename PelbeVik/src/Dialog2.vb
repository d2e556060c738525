' Manages contact groups, each kept both as a row of the Groups table and as a folder under the
' contacts directory that PathGen returns. The adapter loads ContactsDataSet.Groups, and
' GroupsBindingSource binds it to the list and the name text box. The New and Edit buttons set the
' addinggroup and renaming flags, and Save and Cancel clear them. A timer polls those flags to
' switch the controls between browsing and editing. Save and Remove change the folder first and
' the row second, and Save removes or renames back the folder when the row step throws. When
' Dialog1Visible is set, Close hands the selected group name to Dialog1.
Imports System.Windows.Forms
''' <summary>
''' Dialog for adding, renaming and removing contact groups. Each group is a Groups row plus a
''' folder of the same name in the contacts folder.
''' </summary>
Public Class Dialog2
    ''' <summary>
    ''' True from New until a successful Save or Cancel. Save and Cancel branch on it together with
    ''' renaming. The timer disables New and Edit while either flag is set.
    ''' </summary>
    Dim addinggroup As Boolean = False
    ''' <summary>
    ''' Trimmed name of the group selected when Edit was clicked. Save builds the old folder path
    ''' from it and compares the new name against it.
    ''' </summary>
    Dim beforerename As String
    Dim renaming As Boolean = False
    ''' <summary>
    ''' Public flag read by the timer and by Remove. When True, the timer disables Panel1, and Close
    ''' copies the selected group name into Dialog1's CreatedUnderTxtBox.
    ''' </summary>
    Public Dialog1Visible As Boolean = False

    ''' <summary>
    ''' The adapter is pointed at Form1.DbConnection before Fill. Any failure ends the application
    ''' once the message is acknowledged, because every other handler needs the Groups rows.
    ''' </summary>
    Private Sub Dialog2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.GroupsTableAdapter.Connection.ConnectionString = Form1.DbConnection
            Me.GroupsTableAdapter.Fill(Me.ContactsDataSet.Groups)
        Catch ex As Exception
            If MessageBox.Show("Unable to connect to the database. Try starting the application again. This should solve the problem. Application will now cloase.", "Cannot connect to the database", MessageBoxButtons.OK, MessageBoxIcon.Information) = Windows.Forms.DialogResult.OK Then
                Application.Exit()
            End If
        End Try

    End Sub

    Private Sub newgroupbttn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles newgroupbttn.Click
        Try
            ' AddNew adds a blank row behind the bound text box, so the name typed there becomes
            ' that row's GroupName.
            GroupsBindingSource.AddNew()
            GroupsBindingSource.Position = GroupsBindingSource.Count - 1 ' Mono's AddNew does not move to the new row.
            GroupNameTextBox.Focus()
            ' Setting the flag lets the next timer tick show the text box, lock the list and
            ' relabel Remove as Cancel.
            addinggroup = True
        Catch ex As Exception
            MessageBox.Show("Operation Failed." & vbCrLf & ex.Message, "Invalid Operation", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub savebttn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles savebttn.Click
        ' Both paths are in the contacts folder. The first uses the trimmed new name, the second the
        ' name saved when renaming started.
        Dim path As String = PathGen.Generator.GetPath(PathGen.Generator.PathType.DocCmContactsDir, True) & "\" & GroupNameTextBox.Text.Trim
        Dim beforerenamepath As String = PathGen.Generator.GetPath(PathGen.Generator.PathType.DocCmContactsDir, True) & "\" & beforerename


        ' Only one of the three branches saves. Each one is picked by whether a folder with the
        ' trimmed new name exists and by which flag is set.
        Try
            ' Adding is allowed only when no folder has the new name. For example, adding "Work"
            ' when contacts\Work exists falls to the third branch and shows "This group already
            ' exists".
            If IO.Directory.Exists(path) = False And renaming = False And addinggroup = True Then
                ' Writing the trimmed text back before validation gives the row exactly the name
                ' used for the folder.
                GroupNameTextBox.Text = GroupNameTextBox.Text.Trim
                Me.ValidateChildren() ' Mono's EndEdit does not write the bound text box to the row.
                GroupsBindingSource.EndEdit()
                Try
                    IO.Directory.CreateDirectory(path)
                Catch ex As Exception
                    If MessageBox.Show("Cannot create the group. " & vbCrLf & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error) = Windows.Forms.DialogResult.OK Then
                        ' A leftover folder is deleted only when it has no .icontact files at its
                        ' top level, so a folder already holding contacts is left in place.
                        If IO.Directory.Exists(path) Then
                            If My.Computer.FileSystem.GetFiles(path, FileIO.SearchOption.SearchTopLevelOnly, "*.icontact").Count = 0 Then : IO.Directory.Delete(path, True) : End If
                        End If
                        Me.GroupNameTextBox.ResetText()
                        Me.GroupNameTextBox.Focus()
                        Exit Sub
                    End If
                End Try

                ' The row is written after the folder exists. A DBConcurrencyException or
                ' ConstraintException from Update reaches the outer handlers, which delete the new
                ' folder when it holds no contacts.
                Me.GroupsTableAdapter.Update(ContactsDataSet.Groups)
                savebttn.Enabled = False
                Me.addinggroup = False
                Exit Sub
            ElseIf (IO.Directory.Exists(path) = False Or String.Compare(GroupNameTextBox.Text.Trim, beforerename, True) = 0) And renaming = True And addinggroup = False Then
                Dim str As String = GroupNameTextBox.Text.Trim

                ' If the name is unchanged, letter case aside (as for the folder), there is nothing
                ' to rename, so the row keeps its name and rename mode ends.
                If String.Compare(str, beforerename, True) = 0 Then
                    GroupsBindingSource.CancelEdit()
                    savebttn.Enabled = False
                    renaming = False
                    Exit Sub
                End If

                If str <> beforerename Then
                    Try
                        ' RenameDirectory takes a bare new name rather than a path, so the folder
                        ' stays in the contacts directory.
                        My.Computer.FileSystem.RenameDirectory(beforerenamepath, GroupNameTextBox.Text.Trim)
                    Catch ex As Exception
                        If MessageBox.Show("Cannot rename this group." & vbCrLf & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error) = Windows.Forms.DialogResult.OK Then
                            If IO.Directory.Exists(path) Then
                                If My.Computer.FileSystem.GetFiles(path, FileIO.SearchOption.SearchTopLevelOnly, "*.icontact").Count = 0 Then : IO.Directory.Delete(path, True) : End If
                            End If
                            Me.GroupNameTextBox.ResetText()
                            Me.GroupNameTextBox.Focus()
                            Exit Sub
                        End If
                    End Try
                    ' EndEdit commits the new name to the row only after the folder has been
                    ' renamed.
                    GroupsBindingSource.EndEdit()

                    ' The row is saved after the folder is renamed. If this Update throws, the
                    ' folder takes its old name again.
                    Try
                        Me.GroupsTableAdapter.Update(ContactsDataSet.Groups)
                    Catch
                        ' For example, when renaming "Work" to "Office" and Update throws, Office
                        ' is renamed back to Work. The rethrow then reaches the outer handlers,
                        ' which find no Office folder to delete.
                        My.Computer.FileSystem.RenameDirectory(path, beforerename)
                        Throw
                    End Try
                    savebttn.Enabled = False
                    Me.renaming = False
                    Exit Sub
                Else
                    MessageBox.Show("Invalid Operation", "Invalid Operation", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If
            ElseIf IO.Directory.Exists(path) = True Then
                If renaming = True Or addinggroup = True Then
                    If MessageBox.Show("This group already exists", "Group Exists", MessageBoxButtons.OK, MessageBoxIcon.Error) = Windows.Forms.DialogResult.OK Then
                        GroupNameTextBox.ResetText()
                        GroupNameTextBox.Focus()
                        Exit Sub
                    End If
                    Exit Sub
                End If
            End If

            ' Reached when no branch above exits, for example when Save runs with neither flag
            ' set.
            MessageBox.Show("Invalid Operation", "Inavlid Operation", MessageBoxButtons.OK, MessageBoxIcon.Error)

        Catch ex As DBConcurrencyException
            If MessageBox.Show("Group not saved." & vbCrLf & ex.Message, "Operation Failed", MessageBoxButtons.OK, MessageBoxIcon.Error) = Windows.Forms.DialogResult.OK Then
                If IO.Directory.Exists(path) Then
                    If My.Computer.FileSystem.GetFiles(path, FileIO.SearchOption.SearchTopLevelOnly, "*.icontact").Count = 0 Then : IO.Directory.Delete(path, True) : End If
                End If
                Me.GroupNameTextBox.ResetText()
                Me.GroupNameTextBox.Focus()
                Exit Sub
            End If
        Catch ex As ConstraintException
            If MessageBox.Show("Group not saved. Try providing a different name for the group." & vbCrLf & ex.Message, "Operation Failed", MessageBoxButtons.OK, MessageBoxIcon.Error) = Windows.Forms.DialogResult.OK Then
                If IO.Directory.Exists(path) Then
                    If My.Computer.FileSystem.GetFiles(path, FileIO.SearchOption.SearchTopLevelOnly, "*icontact").Count = 0 Then : IO.Directory.Delete(path, True) : End If
                End If
                Me.GroupNameTextBox.ResetText()
                Me.GroupNameTextBox.Focus()
                Exit Sub
            End If
        Catch ex As Exception
            If MessageBox.Show("Unexpected error occoured.Do not modify the data files and folders stored under My Documents outside of this application" & vbCrLf & ex.Message, "SydaVan Contacts", MessageBoxButtons.OK, MessageBoxIcon.Error) = Windows.Forms.DialogResult.OK Then
                If IO.Directory.Exists(path) Then
                    If My.Computer.FileSystem.GetFiles(path, FileIO.SearchOption.SearchTopLevelOnly, "*.icontact").Count = 0 Then : IO.Directory.Delete(path, True) : End If
                End If
                Me.GroupNameTextBox.ResetText()
                Me.GroupNameTextBox.Focus()
                Exit Sub
            End If
        End Try

    End Sub

    Private Sub removegroupbttn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles removegroupbttn.Click
        Try
            ' The button's text is set by the timer, and it picks the action: "Cancel" while
            ' adding or renaming, "Remove Group" otherwise.
            If removegroupbttn.Text = "Cancel" Then
                If renaming = False And addinggroup = True Then
                    ' For example, with 3 groups loaded, AddNew makes the binding source count 4
                    ' while the table still has 3 rows, so CancelEdit drops the uncommitted row.
                    ' Equal counts mean the new row already reached the table, so RemoveCurrent
                    ' deletes it. Update then brings the database in line.
                    If Me.GroupsBindingSource.Count > Me.ContactsDataSet.Groups.Rows.Count Then
                        GroupsBindingSource.CancelEdit()
                    ElseIf Me.GroupsBindingSource.Count = Me.ContactsDataSet.Groups.Rows.Count Then
                        GroupsBindingSource.RemoveCurrent()
                    End If
                    GroupsBindingSource.EndEdit()
                    GroupsTableAdapter.Update(Me.ContactsDataSet.Groups)

                    removegroupbttn.Text = "Remove Group"
                    addinggroup = False
                    Exit Sub

                ElseIf renaming = True And addinggroup = False Then
                    ' No folder has been renamed before Save, so restoring the old text and
                    ' validating it into the row is all that Cancel needs to undo.
                    GroupNameTextBox.Text = beforerename.Trim
                    Me.ValidateChildren() ' Mono writes a bound text box to the row only on validation.
                    removegroupbttn.Text = "Remove Group"
                    renaming = False
                    Exit Sub
                End If

            ElseIf removegroupbttn.Text = "Remove Group" Then

                ' When Dialog1Visible is set and Dialog1's box already shows this group's name,
                ' the removal ends silently. Any other name goes on to the confirmation.
                If Dialog1Visible = True Then
                    If Dialog1.CreatedUnderTxtBox.Text <> GroupNameTextBox.Text Then

                    ElseIf Dialog1Visible Then : Exit Sub : End If
                End If

                ' The path is built from the selected group before RemoveCurrent, because after
                ' removal the list shows the next row, and a failure may have cleared the text box.
                Dim pathF As String = PathGen.Generator.GetPath(PathGen.Generator.PathType.DocCmContactsDir, True) & "\" & GroupNameListBox.Text.Trim

                If MessageBox.Show("Deleting this group will delete all contacts under this group. Do you want to proceed?", "Confirm Action", MessageBoxButtons.YesNo, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.Yes Then

                    Try
                        ' DeleteAllContents removes the folder together with every contact file in
                        ' it, which is what the confirmation message warns about.
                        My.Computer.FileSystem.DeleteDirectory(pathF, FileIO.DeleteDirectoryOption.DeleteAllContents)
                    Catch ex As Exception
                        ' Exiting here skips RemoveCurrent and Update, so the row stays when the
                        ' folder could not be deleted.
                        If MessageBox.Show("Cannot delete this group." & vbCrLf & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error) = Windows.Forms.DialogResult.OK Then
                            Me.GroupNameTextBox.ResetText()
                            Me.GroupNameTextBox.Focus()
                            Exit Sub
                        End If
                    End Try

                    ' The row is removed only once the folder is gone.
                    GroupsBindingSource.RemoveCurrent()
                    GroupsBindingSource.EndEdit()
                    ' A DBConcurrencyException or ConstraintException here reaches the handlers
                    ' below, which only show it and clear the text box. By then the folder has
                    ' already been deleted.
                    GroupsTableAdapter.Update(Me.ContactsDataSet.Groups)

                End If


            End If

        Catch ex As DBConcurrencyException
            If MessageBox.Show("Group not deleted." & vbCrLf & ex.Message, "Operation Failed", MessageBoxButtons.OK, MessageBoxIcon.Error) = Windows.Forms.DialogResult.OK Then
                Me.GroupNameTextBox.ResetText()
                Me.GroupNameTextBox.Focus()
                Exit Sub
            End If
        Catch ex As ConstraintException
            If MessageBox.Show("Group not deleted." & vbCrLf & ex.Message, "Operation Failed", MessageBoxButtons.OK, MessageBoxIcon.Error) = Windows.Forms.DialogResult.OK Then
                Me.GroupNameTextBox.ResetText()
                Me.GroupNameTextBox.Focus()
                Exit Sub
            End If
        Catch ex As Exception
            If MessageBox.Show("Unexpected error occoured.Do not modify the data files and folders stored under My Documents outside of this application" & vbCrLf & ex.Message, "SydaVan Contacts", MessageBoxButtons.OK, MessageBoxIcon.Error) = Windows.Forms.DialogResult.OK Then
                Me.GroupNameTextBox.ResetText()
                Me.GroupNameTextBox.Focus()
                Exit Sub
            End If
        End Try

    End Sub

    Private Sub Closebttn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles closebttn.Click
        Try
            ' In picker mode with a selection, the name is handed to Dialog1 only if its folder
            ' exists. Otherwise the row is removed from the table and the database before closing.
            If Dialog1Visible = True And GroupNameListBox.SelectedItems.Count > 0 Then
                Dim path As String = PathGen.Generator.GetPath(PathGen.Generator.PathType.DocCmContactsDir, True) & "\" & GroupNameTextBox.Text.Trim
                If IO.Directory.Exists(path) Then
                    Dialog1.CreatedUnderTxtBox.Text = GroupNameTextBox.Text
                    DialogResult = Windows.Forms.DialogResult.OK
                    Me.Dispose()
                    Exit Sub

                ElseIf IO.Directory.Exists(path) = False Then
                    If MessageBox.Show("The selected group does not exist in the filesystem. This entry will now be removed.", "Invalid Group", MessageBoxButtons.OK, MessageBoxIcon.Error) = Windows.Forms.DialogResult.OK Then
                        GroupsBindingSource.RemoveCurrent()
                        GroupsBindingSource.EndEdit()
                        GroupsTableAdapter.Update(Me.ContactsDataSet.Groups)
                        DialogResult = Windows.Forms.DialogResult.OK
                        Me.Dispose()
                        Exit Sub
                    End If

                End If
            ElseIf Dialog1.Visible = True And GroupNameListBox.SelectedItems.Count = 0 Then
                Dialog1.CreatedUnderTxtBox.ResetText()
                DialogResult = Windows.Forms.DialogResult.OK
                Me.Dispose()
                Exit Sub
            Else
                ' Plain close when not picking, or when a stale entry's message was not
                ' acknowledged with OK.
                DialogResult = Windows.Forms.DialogResult.OK
                Me.Dispose()
            End If
        Catch ex As Exception
            MessageBox.Show("Operation Failed." & vbCrLf & ex.Message, "Invalid Operation", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Try
            ' The controls are driven by polling the flags on each tick, not by the handlers that
            ' change the flags. A state change shows up on the next tick.
            Select Case Dialog1Visible
                Case False
                    If Panel1.Enabled = False Then Panel1.Enabled = True

                    ' Edit layout: the list is locked so the binding position cannot move during
                    ' the edit, and Close is disabled until Save or Cancel clears the flag.
                    If addinggroup = True Or renaming = True Then
                        GroupNameTextBox.Visible = True
                        GroupNameListBox.Enabled = False
                        newgroupbttn.Enabled = False
                        removegroupbttn.Text = "Cancel"
                        savebttn.Enabled = True
                        closebttn.Enabled = False

                    ElseIf addinggroup = False And renaming = False Then
                        GroupNameTextBox.Visible = False
                        GroupNameListBox.Enabled = True
                        newgroupbttn.Enabled = True
                        removegroupbttn.Text = "Remove Group"
                        savebttn.Enabled = False
                        closebttn.Enabled = True
                    End If

                    ' Remove (or Cancel) is enabled only while the list has a selection.
                    If GroupNameListBox.SelectedItems.Count > 0 Then
                        removegroupbttn.Enabled = True
                    ElseIf GroupNameListBox.SelectedItems.Count = 0 Then
                        removegroupbttn.Enabled = False
                    End If

                    ' Edit needs a selection and no edit in progress, so renaming and adding never
                    ' overlap.
                    If GroupNameListBox.SelectedItems.Count > 0 And renaming = False And addinggroup = False Then
                        editgroupbttn.Enabled = True
                    ElseIf GroupNameListBox.SelectedItems.Count = 0 Or renaming = True Or addinggroup = True Then
                        editgroupbttn.Enabled = False
                    End If

                Case True
                    ' While Dialog1Visible is set, every control on Panel1 is disabled each tick,
                    ' whatever the flags are.
                    Panel1.Enabled = False
                    GroupNameTextBox.Visible = False
                Case Else
                    Timer1.Stop()
                    MessageBox.Show("Inavlid Operation", "Invalid Operation", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Application.Exit()
            End Select
        Catch ex As Exception
            ' The timer is stopped before the message box, so the error is reported once rather
            ' than on every tick, and then the application exits.
            Timer1.Stop()
            MessageBox.Show("Operation Failed." & vbCrLf & ex.Message, "Invalid Operation", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Application.Exit()
        End Try
    End Sub

    Private Sub editgroupbttn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles editgroupbttn.Click
        Try
            ' Keep the selected group's trimmed name so Save can locate the old folder and Cancel
            ' can restore the text, even when a failure has cleared the text box.
            beforerename = GroupNameListBox.Text.Trim
            ' Setting the flag makes the timer show the bound text box, where the new name is
            ' typed over the current one.
            renaming = True
            GroupsBindingSource.Current.BeginEdit() ' Mono's CurrencyManager begins an edit only on the first row.
            GroupNameTextBox.Focus()
        Catch ex As Exception
            MessageBox.Show("Operation Failed." & vbCrLf & ex.Message, "Invalid Operation", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub



    Private Sub GroupNameTextBox_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GroupNameTextBox.KeyUp
        Try
            Dim dblquotesign As Char = Chr(34)

            ' The whole text is checked after every key for the nine characters Windows forbids in
            ' folder names, because the name becomes a folder name.
            If GroupNameTextBox.Text.Contains("\") = True Or GroupNameTextBox.Text.Contains("/") = True Or _
            GroupNameTextBox.Text.Contains(":") = True Or GroupNameTextBox.Text.Contains("*") = True Or GroupNameTextBox.Text.Contains("?") = True _
            Or GroupNameTextBox.Text.Contains(">") = True Or GroupNameTextBox.Text.Contains("<") = True Or GroupNameTextBox.Text.Contains("|") = True Or _
            GroupNameTextBox.Text.Contains(dblquotesign) = True Then
                MessageBox.Show("This field cannot contain the following characters" & vbCrLf & "\ / : * ? " & dblquotesign & "< > |", "Invalid Entry", MessageBoxButtons.OK, MessageBoxIcon.Error)
                ' The entire entry is cleared, not just the bad character. For example, typing
                ' "A/B" leaves an empty box once the slash is typed.
                GroupNameTextBox.ResetText()
            End If
        Catch ex As Exception
            MessageBox.Show("Operation Failed." & vbCrLf & ex.Message, "Invalid Operation", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub


End Class
