Imports Contact
Imports System.IO
Imports PathGen
Imports System.Runtime.Serialization.Formatters.Binary

Public Class Dialog1

    ''' <summary>
    ''' True while an existing address is being edited in place. Timer1_Tick reads it to enable Save
    ''' and Cancel Edit and to disable the Add/New button, and it keeps Remove, Edit and Set Default
    ''' off until the edit is saved or cancelled.
    ''' </summary>
    Dim editemailon As Boolean = False
    ''' <summary>
    ''' Filled from the opened file, or new when there is none. Its Name and Group are overwritten
    ''' from the row at load, so during a save they still hold the contact's original key, which is
    ''' compared with the edited fields.
    ''' </summary>
    Dim CurrentContact As Contact.Contact
    ''' <summary>
    ''' In edit mode this is the file the contact was read from; the save path deletes it after a
    ''' rename. In add mode it is set on Save to the path the new file will take.
    ''' </summary>
    Dim OpenedContactPath As String = ""
    ''' <summary>
    ''' Read at load and on Save to pick between adding a row and editing the current one; nothing
    ''' in this class sets it, so the caller sets it before showing the dialog.
    ''' </summary>
    Public addnew As Boolean = False
    ''' <summary>
    ''' Stays True until the Shown event, so TabPage1_Enter does not copy the summary fields while
    ''' the form is still being built and filled.
    ''' </summary>
    Dim dialogloading As Boolean = True

    Sub initialization()
        Try
            Dim page As TabPage
            ' Calls Show on every page of TabControl1 before any data is loaded.
            For Each page In TabControl1.TabPages
                page.Show()
            Next


            GenderTextBox.Text = "Unspecified"
            BirthDayTextBox.ResetText()


            If ContactPicture.Image Is Nothing = True Then
                ContactPicture.Image = My.Resources.UserTile
            End If

            Try
                ' Both adapters get the connection string before either Fill, because Fill uses
                ' the connection it holds.
                Me.GroupsTableAdapter.Connection.ConnectionString = Form1.DbConnection
                Me.ContactsTableAdapter.Connection.ConnectionString = Form1.DbConnection
                Me.GroupsTableAdapter.Fill(Me.ContactsDataSet.Groups)
                Me.ContactsTableAdapter.Fill(Me.ContactsDataSet.Contacts)
            Catch ex As Exception
                ' After the user presses OK, Application.Exit is called, and the rest of this
                ' method still runs after the call.
                If MessageBox.Show("Unable to connect to the database. Try starting the application again. This should solve the problem. Application will now cloase.", "Cannot connect to the database", MessageBoxButtons.OK, MessageBoxIcon.Information) = Windows.Forms.DialogResult.OK Then
                    Application.Exit()
                End If
            End Try


            If addnew = True Then
                Me.Text = "SydaVan Contacts (Beta) (New Contact)"
                ' AddNew appends a blank row, and the bound text boxes show it once Position is on
                ' it.
                Me.ContactsBindingSource.AddNew()
                Me.ContactsBindingSource.Position = Me.ContactsBindingSource.Count - 1 ' Mono's AddNew does not move to the new row.


            ElseIf addnew = False Then
                ' The position is copied from the main form's binding source, so it selects the
                ' same contact only when both sources list the contact rows in the same order.
                Me.ContactsBindingSource.Position = Form1.ContactsBindingSource.Position
                Me.ContactsBindingSource.Current.BeginEdit() ' Mono's CurrencyManager begins an edit only on the first row.
                ' Rows(Position) matches the current item only while the binding source is neither
                ' sorted nor filtered, because table row order and binding order then agree.
                Me.Text = "SydaVan Contacts (Beta) (" & Me.ContactsDataSet.Contacts.Rows(Me.ContactsBindingSource.Position).Item("SavedAs") & ")"
                ' Form1.CreateContactPath supplies the file of the contact being edited.
                ' loadcontactdetails reads it, and a rename deletes it.
                OpenedContactPath = Form1.CreateContactPath


            End If

        Catch ex As Exception
            MessageBox.Show("Operation Failed." & vbNewLine & ex.Message, "Invalid Operation", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try
    End Sub

    Private Sub loadcontactdetails()
        Try

            ' A file is read only when editing and the path is non-blank and exists. In every
            ' other case, including add mode, a blank Contact is made, so CurrentContact is never
            ' left unset after a load that does not throw.
            If addnew = False AndAlso String.IsNullOrEmpty(OpenedContactPath.Trim) = False AndAlso File.Exists(OpenedContactPath) = True Then
                ' The binder limits the types the file may hold. A file with any other type
                ' throws, and that ends in the Catch below, which cancels the dialog.
                Dim bf As New BinaryFormatter With {.Binder = New ContactBinder}
                Using f As New FileStream(OpenedContactPath, filemode.Open)

                    CurrentContact = bf.Deserialize(f)
                End Using

                ' The row's key, not the file's stored values, becomes the contact's Name and
                ' Group. savecontactbttn_Click compares the edited fields with these to decide
                ' whether the contact is being renamed or moved.
                CurrentContact.Name = Me.ContactsDataSet.Contacts.Rows(Me.ContactsBindingSource.Position).Item("SavedAs")
                CurrentContact.Group = Me.ContactsDataSet.Contacts.Rows(Me.ContactsBindingSource.Position).Item("CreatedUnder")

                If CurrentContact.Details Is Nothing = False Then

                    ' Every save adds a "Picture" entry, so files this dialog writes carry one.
                    ' When the entry is Nothing, the default tile is shown instead.
                    If CurrentContact.Details.Item("Picture") Is Nothing = False Then
                        ContactPicture.Image = CurrentContact.Details.Item("Picture")
                    ElseIf CurrentContact.Details.Item("Picture") Is Nothing = True Then
                        ContactPicture.Image = My.Resources.UserTile
                    End If


                    Dim c1 As Control
                    ' Details is keyed by control name. A text box on this page is filled only
                    ' when its name contains "TextBox" and a value was stored under that name.
                    ' Fields left blank at save time were never stored, so they keep what the
                    ' binding or initialization gave them.
                    For Each c1 In TabPage2.Controls
                        If CurrentContact.Details.Contains(c1.Name) AndAlso c1.Name.Contains("TextBox") Then
                            c1.Text = CurrentContact.Details.Item(c1.Name)
                        End If
                    Next

                    Dim c2 As Control
                    For Each c2 In TabPage3.Controls
                        If CurrentContact.Details.Contains(c2.Name) AndAlso c2.Name.Contains("TextBox") Then
                            c2.Text = CurrentContact.Details.Item(c2.Name)
                        End If
                    Next

                    Dim c3 As Control
                    For Each c3 In TabPage4.Controls
                        If CurrentContact.Details.Contains(c3.Name) AndAlso c3.Name.Contains("TextBox") Then
                            c3.Text = CurrentContact.Details.Item(c3.Name)
                        End If
                    Next
                End If

                If CurrentContact.Emails Is Nothing = False Then
                    ' BeginUpdate and EndUpdate bracket the adds, so the list is redrawn once
                    ' rather than once per address.
                    EmailListBox.BeginUpdate()
                    Dim s2 As String
                    For Each s2 In CurrentContact.Emails
                        EmailListBox.Items.Add(s2)
                    Next
                    EmailListBox.EndUpdate()
                End If
            Else
                CurrentContact = New Contact.Contact

            End If

        Catch ex As Exception
            ' The only button is OK, so this branch always runs. Setting Cancel tells the caller
            ' nothing was saved.
            If MessageBox.Show("Failed to load contact." & vbNewLine & ex.Message, "Invalid Operation", MessageBoxButtons.OK, MessageBoxIcon.Error) = Windows.Forms.DialogResult.OK Then
                Me.DialogResult = Windows.Forms.DialogResult.Cancel
                Me.BeginInvoke(New MethodInvoker(AddressOf Me.Dispose)) ' Mono's ShowDialog fails on a form disposed during its Load and leaves the main window disabled
            End If
        End Try
    End Sub


    ''' <summary>
    ''' Writes the contact to a file named after the group and Save As fields and pushes the row to
    ''' the database. Renamed selects the path that deletes the original file afterwards. It returns
    ''' True on success and False after showing an error, with the temporary file removed.
    ''' </summary>
    Private Function createcontactdetails(ByVal Renamed As Boolean) As Boolean
        ' Target path: the contacts folder, then a subfolder named after the group, then the Save
        ' As name plus ".icontact". For example, group "Work" and name "Ann" give
        ' ...\Work\Ann.icontact.
        Dim contactpath As String = PathGen.Generator.GetPath(PathGen.Generator.PathType.DocCmContactsDir, True) & "\" & Me.CreatedUnderTxtBox.Text.Trim & "\" & Me.SaveContactAsTxtBox.Text.Trim & ".icontact"

        ' The contact is written to the temporary folder first, so the real file is only replaced
        ' by a move once serialization and the database update have both succeeded.
        Dim tempdata As String = Form1.tempdir & "\" & Me.SaveContactAsTxtBox.Text.Trim & ".icontact"

        Try
            ' FullName is rebuilt from the three name parts before committing. With an empty
            ' middle name, "Ann", "" and "Lee" give "Ann  Lee", with two spaces.
            Me.FullNameTextBox.Text = Me.FirstNameTextBox.Text.Trim & " " & Me.MiddleNameTextBox.Text.Trim & " " & Me.LastNameTextBox.Text.Trim
            Me.ValidateChildren() ' Mono's EndEdit does not write the bound text boxes to the row.
            ' Committing the row here applies the table's key. A Save As and group pair that
            ' already exists raises the ConstraintException handled at the end of this method,
            ' before any file is written.
            Me.ContactsBindingSource.EndEdit()

            ' Details and Emails are rebuilt from scratch on each save, so removing an address or
            ' blanking a field also removes it from the file.
            Me.CurrentContact.Details = New Collection

            Me.CurrentContact.Emails = New System.Collections.Specialized.StringCollection

            Me.CurrentContact.AppVersion = My.Application.Info.Version

            ' The picture goes in under the key "Picture", the key loadcontactdetails reads back.
            Me.CurrentContact.Details.Add(ContactPicture.Image, "Picture")

            Dim c1 As Control
            For Each c1 In TabPage2.Controls
                ' Only non-empty text boxes are stored, trimmed, keyed by control name. A second
                ' control with the same name would make Collection.Add throw.
                If c1.Name.Contains("TextBox") = True AndAlso String.IsNullOrEmpty(c1.Text.Trim) = False Then
                    Me.CurrentContact.Details.Add(c1.Text.Trim, c1.Name)
                ElseIf c1.Name = "EmailListBox" Then
                    Dim s2 As String
                    For Each s2 In EmailListBox.Items
                        Me.CurrentContact.Emails.Add(s2)
                    Next

                End If
            Next

            Dim c2 As Control
            For Each c2 In TabPage3.Controls
                If c2.Name.Contains("TextBox") = True AndAlso String.IsNullOrEmpty(c2.Text.Trim) = False Then
                    Me.CurrentContact.Details.Add(c2.Text.Trim, c2.Name)
                End If
            Next

            Dim c3 As Control
            For Each c3 In TabPage4.Controls
                If c3.Name.Contains("TextBox") = True AndAlso String.IsNullOrEmpty(c3.Text.Trim) = False Then
                    Me.CurrentContact.Details.Add(c3.Text.Trim, c3.Name)
                End If
            Next

            ' This formatter has no binder, because the binder is only needed when reading.
            Dim bf As New BinaryFormatter
            Using fs As New FileStream(tempdata, filemode.Create)
                bf.Serialize(fs, Me.CurrentContact)
            End Using


            ' The database is updated before the file is moved. When the update fails, the
            ' handlers below delete the temporary file and leave the existing contact file
            ' untouched.
            Me.ContactsTableAdapter.Update(Me.ContactsDataSet.Contacts)


            ' Renamed is a Boolean, so one of the first two branches always runs and the Else
            ' branch never does.
            If Renamed = True Then
                Try
                    ' Overwrite is True, so an existing file at the new path is replaced. The
                    ' callers check that the path is free before passing Renamed = True.
                    My.Computer.FileSystem.MoveFile(tempdata, contactpath, True)
                Catch
                    ' The file stays where it was, so the row takes its old name and group again.
                    Me.ContactsDataSet.Contacts.Rows(Me.ContactsBindingSource.Position).Item("SavedAs") = Me.CurrentContact.Name
                    Me.ContactsDataSet.Contacts.Rows(Me.ContactsBindingSource.Position).Item("CreatedUnder") = Me.CurrentContact.Group
                    ' Reverting the row and updating again puts the database back in step with the
                    ' file that stayed at the old path. The rethrow then reaches the general
                    ' handler, which deletes the temporary file and returns False.
                    Me.ContactsTableAdapter.Update(Me.ContactsDataSet.Contacts)
                    Throw
                End Try
                ' The old file is deleted only after the move succeeded, so a failure never leaves
                ' the contact without a file.
                My.Computer.FileSystem.DeleteFile(OpenedContactPath)


            ElseIf Renamed = False Then
                ' Without a rename the new path equals the old one, so the move simply overwrites
                ' the existing file.
                My.Computer.FileSystem.MoveFile(tempdata, contactpath, True)

            Else
                MessageBox.Show("Invalid Operation.", "Invalid Operation", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If

            Try


                ' After a successful move the temporary file is normally gone. This check covers
                ' any copy that remains.
                If File.Exists(tempdata) = True Then
                    File.Delete(tempdata)
                End If
            Catch ex As Exception
                MessageBox.Show("Unable to delete backup file.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)

                Return False
            End Try

            Return True

        Catch ex As DBConcurrencyException
            ' With only an OK button, each handler always deletes the temporary file and returns
            ' False, so the dialog stays open for another attempt.
            If MessageBox.Show("Operation Failed. Unable to save the data." & vbNewLine & ex.Message, "Operation Failed", MessageBoxButtons.OK, MessageBoxIcon.Error) = Windows.Forms.DialogResult.OK Then
                If File.Exists(tempdata) = True Then
                    File.Delete(tempdata)
                End If
                Return False
            End If

        Catch ex As ConstraintException
            ' Reached when the edited row breaks the table's key, for example a second "Ann" under
            ' "Work". The message suggests changing one half of the key.
            If MessageBox.Show("Failed to update the data. Try:" & vbNewLine & "1) Creating the contact under different group" & vbNewLine & "2) Providing a different name is 'Save As' field", "Operation Failed", MessageBoxButtons.OK, MessageBoxIcon.Error) = Windows.Forms.DialogResult.OK Then
                If File.Exists(tempdata) = True Then
                    File.Delete(tempdata)
                End If
                Return False
            End If

        Catch ex As Exception
            If MessageBox.Show("Unexpected error occoured.Contact could not be saved. Do not modify the data files and folders stored under My Documents outside of this application" & vbNewLine & ex.Message, "SydaVan Contacts (Beta)", MessageBoxButtons.OK, MessageBoxIcon.Error) = Windows.Forms.DialogResult.OK Then
                If File.Exists(tempdata) = True Then
                    File.Delete(tempdata)
                End If
                Return False
            End If

        End Try
    End Function

    ''' <summary>
    ''' Each time the first tab is entered, the summary fields are refreshed from the detail fields
    ''' on the other tabs. The refresh is skipped until the dialog has been shown.
    ''' </summary>
    Private Sub TabPage1_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabPage1.Enter
        Try
            If dialogloading = False Then
                Me.FullNameTextBox.Text = Me.FirstNameTextBox.Text.Trim & " " & Me.MiddleNameTextBox.Text.Trim & " " & Me.LastNameTextBox.Text.Trim
                Me.HomeCellTextBox2.Text = Me.HomeCellTxtBox.Text.Trim
                Me.WorkCellTextBox2.Text = Me.WorkCellTxtBox.Text.Trim
                Me.WorkCompanyTextBox2.Text = Me.WorkCompanyTxtBox.Text.Trim
            End If

        Catch ex As Exception
            MessageBox.Show("Operation Failed." & vbNewLine & ex.Message, "Invalid Operation", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try

    End Sub

    ''' <summary>
    ''' From here on, TabPage1_Enter refreshes the summary fields.
    ''' </summary>
    Private Sub Dialog1_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        dialogloading = False
    End Sub

    Private Sub showgroupsbttn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles showgroupsbttn.Click
        Try
            ' Dialog2 is told it was opened from this dialog before it is shown modally.
            Dialog2.Dialog1Visible = True
            Dialog2.ShowDialog()

        Catch ex As Exception
            MessageBox.Show("Operation Failed." & vbNewLine & ex.Message, "Invalid Operation", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub SaveContactAsTextBox_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles SaveContactAsTxtBox.KeyUp
        Try
            Dim dblquotesign As Char = Chr(34)
            ' Any one of \ / : * ? " < > | anywhere in the name clears the whole field and shows
            ' the message. The checks run on every key release, and the name later becomes a file
            ' name.
            If SaveContactAsTxtBox.Text.Contains("\") = False AndAlso SaveContactAsTxtBox.Text.Contains("/") = False AndAlso SaveContactAsTxtBox.Text.Contains(":") = False AndAlso SaveContactAsTxtBox.Text.Contains("*") = False AndAlso SaveContactAsTxtBox.Text.Contains("?") = False AndAlso SaveContactAsTxtBox.Text.Contains(">") = False AndAlso SaveContactAsTxtBox.Text.Contains("<") = False AndAlso SaveContactAsTxtBox.Text.Contains("|") = False AndAlso SaveContactAsTxtBox.Text.Contains(dblquotesign) = False Then
            Else : MessageBox.Show("This field cannot contain the following characters" & vbNewLine & "\ / : * ? " & dblquotesign & "< > |", "Invalid Entry", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Me.SaveContactAsTxtBox.ResetText()

            End If

        Catch ex As Exception
            MessageBox.Show("Operation Failed." & vbNewLine & ex.Message, "Invalid Operation", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub SaveContactAsTextBox_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles SaveContactAsTxtBox.LostFocus
        Try
            Me.Text = "SydaVan Contacts (Beta) (" & Me.SaveContactAsTxtBox.Text.Trim & ")"
        Catch ex As Exception
            MessageBox.Show("Operation Failed." & vbNewLine & ex.Message, "Invalid Operation", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Try
            ' Polled on every tick rather than driven by events, so the button states always
            ' follow the current mode. Height 56 means the entry box is open for a new or edited
            ' address, and 82 means list mode. A SelectedItem of Nothing compares equal to ""
            ' here, so "no selection" counts as empty.
            If Me.addemail.Text = "New" AndAlso Me.editemailon = False AndAlso Me.EmailListBox.SelectedItem <> "" Then
                Me.removeemail.Enabled = True
            ElseIf Me.addemail.Text = "Add" AndAlso Me.EmailListBox.Height = 56 Then
                Me.removeemail.Enabled = False
            ElseIf Me.EmailListBox.SelectedItem = "" OrElse Me.editemailon = True Then
                Me.removeemail.Enabled = False
            End If

            ' And binds tighter than OrElse, so this reads: (Add mode with the short list) or
            ' editing or nothing selected.
            If Me.addemail.Text = "Add" AndAlso Me.EmailListBox.Height = 56 OrElse Me.editemailon = True OrElse Me.EmailListBox.SelectedItem = "" Then
                Me.editemailbttn.Enabled = False

            ElseIf Me.addemail.Text = "New" AndAlso Me.EmailListBox.Height = 82 AndAlso Me.editemailon = False AndAlso Me.EmailListBox.SelectedItem <> "" Then
                Me.editemailbttn.Enabled = True

            End If
            ' The same button cancels entry while adding, and sets the default address while a
            ' list item is selected.
            If Me.addemail.Text = "Add" AndAlso Me.EmailListBox.Height = 56 AndAlso Me.editemailon = False Then
                Me.cancelemail.Text = "Cancel"
                Me.cancelemail.Enabled = True

            ElseIf Me.addemail.Text = "New" AndAlso Me.EmailListBox.Height = 82 AndAlso Me.editemailon = False AndAlso Me.EmailListBox.SelectedItems.Count > 0 Then
                Me.cancelemail.Text = "Set Default"
                Me.cancelemail.Enabled = True

            Else
                Me.cancelemail.Enabled = False

            End If

            If Me.editemailon = True Then
                Me.saveemail.Enabled = True
                Me.cancelemailedit.Enabled = True
                Me.addemail.Enabled = False

            ElseIf Me.editemailon = False Then
                Me.saveemail.Enabled = False
                Me.cancelemailedit.Enabled = False
                Me.addemail.Enabled = True

            End If
        Catch ex As Exception
            ' The timer is stopped before the message so that the next ticks do not raise more
            ' boxes, and then the application exits.
            Me.Timer1.Stop()
            MessageBox.Show("Operation Failed." & vbNewLine & ex.Message, "Invalid Operation", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Application.Exit()

        End Try

    End Sub

    Private Sub Dialog1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' initialization must run first: it fills the dataset and sets the position whose row
        ' loadcontactdetails reads for the contact's name and group.
        Me.initialization()
        Me.loadcontactdetails()


    End Sub


    Private Sub savecontactbttn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles savecontactbttn.Click
        Try
            Select Case Me.addnew
                Case True
                    ' In add mode the target path is computed from the fields and kept in
                    ' OpenedContactPath, and the checks below run against it.
                    Me.OpenedContactPath = PathGen.Generator.GetPath(PathGen.Generator.PathType.DocCmContactsDir, True) & "\" & Me.CreatedUnderTxtBox.Text.Trim & "\" & Me.SaveContactAsTxtBox.Text.Trim & ".icontact"

                    ' A save is attempted only when no file already exists at that path and both
                    ' the group and the name are non-blank. The ElseIf branches report whichever
                    ' condition failed first.
                    If File.Exists(OpenedContactPath) = False AndAlso String.IsNullOrEmpty(Me.CreatedUnderTxtBox.Text.Trim) = False AndAlso String.IsNullOrEmpty(Me.SaveContactAsTxtBox.Text.Trim) = False Then

                        'Here we are adding a new contact
                        Dim success As Boolean = Me.createcontactdetails(False)
                        If success = True Then
                            Me.DialogResult = Windows.Forms.DialogResult.OK
                            Me.Dispose()
                        End If

                    ElseIf File.Exists(OpenedContactPath) = True Then
                        MessageBox.Show("Contact already exists.", "Contact Exists", MessageBoxButtons.OK, MessageBoxIcon.Error)

                    ElseIf Me.CreatedUnderTxtBox.Text.Trim = "" Then
                        MessageBox.Show("Provide a valid group name, under which this contact should be created", "Invalid Group", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Me.CreatedUnderTxtBox.ResetText()

                    ElseIf Me.SaveContactAsTxtBox.Text.Trim = "" Then
                        MessageBox.Show("Provide a valid contact name", "Invalid Contact Name", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Me.SaveContactAsTxtBox.ResetText()

                    End If


                Case False


                    If String.IsNullOrEmpty(Me.CreatedUnderTxtBox.Text.Trim) = False AndAlso String.IsNullOrEmpty(Me.SaveContactAsTxtBox.Text.Trim) = False Then
                        ' Both comparisons are case-sensitive, so changing "Ann" to "ann" counts
                        ' as a rename. Each check is 0 when the trimmed field equals the original
                        ' key loaded from the row.
                        Dim namecheck As Integer = String.Compare(Me.SaveContactAsTxtBox.Text.Trim, Me.CurrentContact.Name.Trim, ignoreCase:=False)
                        Dim groupcheck As Integer = String.Compare(Me.CreatedUnderTxtBox.Text.Trim, Me.CurrentContact.Group.Trim, ignoreCase:=False)

                        If namecheck = 0 AndAlso groupcheck = 0 Then
                            'Here we are editing the old contact after writting some changes. We are nor changing the name of the Save as field and neither are we creating the contact under a different group
                            Dim success As Boolean = Me.createcontactdetails(False)
                            If success = True Then
                                Me.DialogResult = Windows.Forms.DialogResult.OK
                                Me.Dispose()
                            End If

                        ElseIf namecheck = 0 AndAlso (groupcheck <> 0 OrElse groupcheck = 1) Then
                            'Here we are creating the contact under a different group with the same name as origional.
                            Dim newpath As String = PathGen.Generator.GetPath(PathGen.Generator.PathType.DocCmContactsDir, True) & "\" & Me.CreatedUnderTxtBox.Text.Trim & "\" & Me.CurrentContact.Name.Trim & ".icontact"

                            ' A Boolean Select has only True and False to match, so its Case Else
                            ' never runs.
                            Select Case File.Exists(newpath)
                                Case False
                                    Dim success As Boolean = Me.createcontactdetails(True)
                                    If success = True Then
                                        Me.DialogResult = Windows.Forms.DialogResult.OK
                                        Me.Dispose()
                                    Else : Exit Sub
                                    End If

                                Case True
                                    MessageBox.Show("Contact with this name already exists under this group. Provide a different name in 'Save As' field and try again", "Contact Exists", MessageBoxButtons.OK, MessageBoxIcon.Error)

                                Case Else
                                    MessageBox.Show("Invalid Operation", "Invalid Operation", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            End Select

                        ElseIf (namecheck = 1 OrElse namecheck <> 0) AndAlso groupcheck = 0 Then
                            'Here we are changing the name of the contact but the group name remains the same
                            Dim newpath As String = PathGen.Generator.GetPath(PathGen.Generator.PathType.DocCmContactsDir, True) & "\" & Me.CreatedUnderTxtBox.Text.Trim & "\" & Me.SaveContactAsTxtBox.Text.Trim & ".icontact"

                            Select Case File.Exists(newpath)
                                Case False
                                    Dim success As Boolean = Me.createcontactdetails(True)
                                    If success = True Then
                                        Me.DialogResult = Windows.Forms.DialogResult.OK
                                        Me.Dispose()
                                    Else : Exit Sub
                                    End If

                                Case True
                                    MessageBox.Show("Contact with this name already exists under this group. Provide a different name in 'Save As' field and try again", "Contact Exists", MessageBoxButtons.OK, MessageBoxIcon.Error)

                                Case Else
                                    MessageBox.Show("Invalid Operation", "Invalid Operation", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            End Select

                        ElseIf (namecheck = 1 OrElse namecheck <> 0) AndAlso (groupcheck <> 0 OrElse groupcheck = 1) Then
                            'Here we are changing the name and group under which the contact should be created

                            Dim newpath As String = PathGen.Generator.GetPath(PathGen.Generator.PathType.DocCmContactsDir, True) & "\" & Me.CreatedUnderTxtBox.Text.Trim & "\" & Me.SaveContactAsTxtBox.Text.Trim & ".icontact"

                            Select Case File.Exists(newpath)
                                Case False
                                    Dim success As Boolean = Me.createcontactdetails(True)
                                    If success = True Then
                                        Me.DialogResult = Windows.Forms.DialogResult.OK
                                        Me.Dispose()
                                    Else : Exit Sub
                                    End If

                                Case True
                                    MessageBox.Show("Contact with this name already exists under this group. Provide a different name in 'Save As' field and try again", "Contact Exists", MessageBoxButtons.OK, MessageBoxIcon.Error)

                                Case Else
                                    MessageBox.Show("Invalid Operation", "Invalid Operation", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            End Select

                        End If

                    ElseIf String.IsNullOrEmpty(Me.CreatedUnderTxtBox.Text.Trim) = True Then
                        MessageBox.Show("Provide a valid group name, under which this contact should be created", "Invalid Group", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Me.CreatedUnderTxtBox.ResetText()

                    ElseIf String.IsNullOrEmpty(Me.SaveContactAsTxtBox.Text.Trim) = True Then
                        MessageBox.Show("Provide a valid contact name", "Invalid Contact Name", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Me.SaveContactAsTxtBox.ResetText()

                    End If

            End Select

        Catch ex As Exception
            MessageBox.Show("Operation Failed." & vbNewLine & ex.Message, "Invalid Operation", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub EmailTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles EmailTxtBox.KeyDown
        Try
            ' A space is ignored only while the box is empty, so an address cannot start with a
            ' space; spaces later in the text are allowed.
            If e.KeyValue = Keys.Space Then
                If EmailTxtBox.Text.Length = 0 Then
                    e.SuppressKeyPress = True

                End If
            End If
        Catch ex As Exception
            MessageBox.Show("Operation Failed." & vbNewLine & ex.Message, "Invalid Operation", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub addemail_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles addemail.Click
        Try

            ' The button's caption is its mode. "New" opens the entry box (height 56) and becomes
            ' "Add"; a successful "Add" puts the list back to height 82 and the caption back to
            ' "New".
            Select Case Me.addemail.Text
                Case "New"
                    Me.EmailListBox.Height = 56
                    Me.addemail.Text = "Add"
                    Me.EmailTxtBox.Focus()

                Case "Add"
                    ' An address counts as valid when it is not already listed and contains both
                    ' "@" and ".". The lookup uses the untrimmed text, while the added item is
                    ' trimmed. For example, "bob@mail" lacks a "." and leads to the prompt below.
                    If Me.EmailListBox.FindStringExact(Me.EmailTxtBox.Text) = ListBox.NoMatches AndAlso Me.EmailTxtBox.Text.Contains("@") AndAlso Me.EmailTxtBox.Text.Contains(".") Then
                        'Email is valid add it to the list box
                        Me.EmailListBox.Items.Add(Me.EmailTxtBox.Text.Trim)
                        Me.addemail.Text = "New"
                        Me.EmailListBox.Height = 82
                        Me.EmailTxtBox.ResetText()

                    ElseIf Me.EmailListBox.FindStringExact(Me.EmailTxtBox.Text) <> ListBox.NoMatches Then
                        'Email already exists 
                        MessageBox.Show("This email already exists.", "Email Exists", MessageBoxButtons.OK, MessageBoxIcon.Error)

                    ElseIf Me.EmailListBox.FindStringExact(Me.EmailTxtBox.Text) = ListBox.NoMatches AndAlso (Me.EmailTxtBox.Text.Contains("@") = False OrElse Me.EmailTxtBox.Text.Contains(".") = False) Then
                        ' Email is not valid
                        Select Case MessageBox.Show("This email address appears to be invalid. Do you want to add it anyway?", "Invalid Email", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                            Case Windows.Forms.DialogResult.Yes
                                'Here we will pretend as if email is valid
                                Me.EmailListBox.Items.Add(Me.EmailTxtBox.Text.Trim)
                                Me.addemail.Text = "New"
                                Me.EmailListBox.Height = 82
                                Me.EmailTxtBox.ResetText()

                        End Select

                    End If
            End Select
        Catch ex As Exception
            MessageBox.Show("Operation Failed." & vbNewLine & ex.Message, "Invalid Operation", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub removeemail_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles removeemail.Click
        Try
            Select Case MessageBox.Show("Are you sure you want to delete this email ?", "Confirm Action", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                Case Windows.Forms.DialogResult.Yes
                    ' Removes only the selected item; Timer1_Tick keeps this button disabled when
                    ' nothing is selected.
                    Me.EmailListBox.Items.Remove(Me.EmailListBox.SelectedItem)

            End Select

        Catch ex As Exception
            MessageBox.Show("Operation Failed." & vbNewLine & ex.Message, "Invalid Operation", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub cancelemail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cancelemail.Click
        Try
            If Me.cancelemail.Text = "Cancel" Then
                Me.addemail.Text = "New"
                Me.EmailTxtBox.ResetText()
                Me.EmailListBox.Height = 82
                Me.EmailListBox.Focus()

            ElseIf Me.cancelemail.Text = "Set Default" Then
                ' Copies the selected address into EmailTxtBox2; Timer1_Tick enables this caption
                ' only while an item is selected.
                Me.EmailTxtBox2.Text = Me.EmailListBox.SelectedItem.ToString

            End If
        Catch ex As Exception
            MessageBox.Show("Operation Failed." & vbNewLine & ex.Message, "Invalid Operation", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub editemail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles editemailbttn.Click
        Try
            ' Sets the edit flag, so Timer1_Tick switches on Save and Cancel Edit and locks Add,
            ' Remove and Set Default until the edit ends.
            Me.editemailon = True
            Me.EmailListBox.Height = 56
            Me.EmailTxtBox.Text = Me.EmailListBox.SelectedItem
            Me.EmailTxtBox.Focus()
        Catch ex As Exception
            MessageBox.Show("Operation Failed." & vbNewLine & ex.Message, "Invalid Operation", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try
    End Sub

    Private Sub saveemail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles saveemail.Click
        Try
            ' The lookup includes the item being edited, so saving its text unchanged finds that
            ' item and takes the "already exists" branch.
            If Me.EmailTxtBox.Text <> "" AndAlso Me.EmailListBox.FindStringExact(Me.EmailTxtBox.Text) = ListBox.NoMatches Then
                If Me.EmailTxtBox.Text.Contains("@") AndAlso Me.EmailTxtBox.Text.Contains(".") Then
                    Dim i As Integer = Me.EmailListBox.SelectedIndex
                    ' Removing and inserting at the same index keeps the address in its original
                    ' list position.
                    Me.EmailListBox.Items.RemoveAt(i)
                    Me.EmailListBox.Items.Insert(i, Me.EmailTxtBox.Text.Trim)
                    Me.EmailListBox.Height = 82
                    Me.EmailTxtBox.ResetText()
                    Me.editemailon = False

                ElseIf Me.EmailTxtBox.Text.Contains("@") = False OrElse Me.EmailTxtBox.Text.Contains(".") = False Then
                    Select Case MessageBox.Show("This email address appears to be invalid. Do you want to add it anyway?", "Invalid Email", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                        Case Windows.Forms.DialogResult.Yes

                            Dim i As Integer = Me.EmailListBox.SelectedIndex
                            Me.EmailListBox.Items.RemoveAt(i)
                            Me.EmailListBox.Items.Insert(i, Me.EmailTxtBox.Text.Trim)
                            Me.EmailListBox.Height = 82
                            Me.EmailTxtBox.ResetText()
                            Me.editemailon = False

                        Case Else
                            Me.EmailTxtBox.Focus()

                    End Select

                End If
            ElseIf Me.EmailTxtBox.Text = "" Then
                MessageBox.Show("Please enter a valid email address.", "Invalid Entry", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Me.EmailTxtBox.Focus()
            ElseIf Me.EmailListBox.FindStringExact(Me.EmailTxtBox.Text) <> ListBox.NoMatches Then
                MessageBox.Show("This email already exists", "Email Exists", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Me.EmailTxtBox.Focus()
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try
    End Sub

    Private Sub cancelemailedit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cancelemailedit.Click
        Try
            Me.EmailListBox.Focus()
            Me.EmailTxtBox.ResetText()
            Me.EmailListBox.Height = 82
            Me.editemailon = False
        Catch ex As Exception
            MessageBox.Show("Operation Failed." & vbNewLine & ex.Message, "Invalid Operation", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub


    Private Sub changepic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles changepic.Click
        Try
            If OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
                Dim finfo As New FileInfo(OpenFileDialog1.FileName)
                ' 15360 bytes is 15 × 1024, the "15 KB" limit shown in the message.
                If finfo.Length < 15360 Then
                    Dim orgimg As New Bitmap(OpenFileDialog1.FileName)

                    Dim resimg As Bitmap = New Bitmap(100, 100)
                    Dim gr As Graphics = Graphics.FromImage(resimg)
                    ' The picture is stretched to 100×100 whatever its shape, so a 200×50 image is
                    ' squashed horizontally and stretched vertically.
                    gr.DrawImage(orgimg, 0, 0, resimg.Width, resimg.Height)
                    gr.Save()
                    gr.Dispose()
                    ' The source bitmap is disposed once it has been drawn, which releases the
                    ' file GDI+ holds open for a Bitmap loaded from a path.
                    orgimg.Dispose()
                    Me.ContactPicture.Image = resimg

                Else
                    MessageBox.Show("Size of the image should be less than 15 KB", "Invalid Action", MessageBoxButtons.OK, MessageBoxIcon.Warning)

                End If
            End If

        Catch ex As Exception
            MessageBox.Show("Operation Failed." & vbNewLine & ex.Message, "Invalid Operation", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub removepic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles resetpic.Click
        Try
            ' A copy of the resource is scaled to the same 100×100 size as a chosen picture, so
            ' the stored image has the same dimensions either way.
            Dim orgimg As New Bitmap(My.Resources.UserTile)

            Dim resimg As Bitmap = New Bitmap(100, 100)
            Dim gr As Graphics = Graphics.FromImage(resimg)
            gr.DrawImage(orgimg, 0, 0, resimg.Width, resimg.Height)
            gr.Save()
            gr.Dispose()
            orgimg.Dispose()
            Me.ContactPicture.Image = resimg

        Catch ex As Exception
            MessageBox.Show("Operation Failed." & vbNewLine & ex.Message, "Invalid Operation", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try
    End Sub

    Private Sub ContactPicture_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ContactPicture.MouseClick
        ' Clicking shows the bottom tool strip panel with the picture menu open, and
        ' ImageCtxMenu_DropDownClosed hides the panel again.
        If Me.ToolStripContainer1.BottomToolStripPanelVisible = False Then
            Me.ToolStripContainer1.BottomToolStripPanelVisible = True
            Me.ImageCtxMenu.ShowDropDown()

        End If
    End Sub

    Private Sub ContactPicture_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles ContactPicture.MouseHover
        ' While the pointer is over the picture it fills its container, and MouseLeave restores
        ' the previous docking.
        If Me.ContactPicture.Dock <> DockStyle.Fill Then
            Me.ContactPicture.Dock = DockStyle.Fill
        End If
    End Sub

    Private Sub ContactPicture_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ContactPicture.MouseLeave
        If Me.ContactPicture.Dock = DockStyle.Fill Then
            Me.ContactPicture.Dock = DockStyle.None
        End If
    End Sub

    Private Sub ImageCtxMenu_DropDownClosed(ByVal sender As Object, ByVal e As System.EventArgs) Handles ImageCtxMenu.DropDownClosed
        If Me.ToolStripContainer1.BottomToolStripPanelVisible = True Then
            Me.ToolStripContainer1.BottomToolStripPanelVisible = False
        End If
    End Sub

    Private Sub gobttn1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles gobttn1.Click
        Try
            ' The text is passed to the shell as typed. An empty or unopenable value throws, and
            ' the message below shows the error.
            Process.Start(Me.HomeWebsiteTextBox.Text)
        Catch ex As Exception
            MessageBox.Show("Operation Failed." & vbNewLine & ex.Message, "Invalid Operation", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub gobttn2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles gobttn2.Click
        Try
            Process.Start(Me.WorkWebsiteTextBox.Text)

        Catch ex As Exception
            MessageBox.Show("Operation Failed." & vbNewLine & ex.Message, "Invalid Operation", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Try
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
            ' The dialog disposes itself after setting the result, as the save paths do on
            ' success.
            Me.Dispose()

        Catch ex As Exception
            MessageBox.Show("Operation Failed." & vbNewLine & ex.Message, "Invalid Operation", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.ContactsBindingSource.EndEdit()
    End Sub

    ''' <summary>
    ''' Lets a contact file bring back only the types that a saved contact holds; any other type in
    ''' the file stops the load before an object of it is made.
    ''' </summary>
    Private Class ContactBinder
        Inherits System.Runtime.Serialization.SerializationBinder

        ''' <summary>
        ''' Returning Nothing leaves the formatter to load the type by its own rules. Only the exact
        ''' full type names listed, plus names starting with "System.Globalization.", get that far.
        ''' The assembly name is not checked.
        ''' </summary>
        Public Overrides Function BindToType(ByVal assemblyName As String, ByVal typeName As String) As Type
            Select Case typeName
                Case "Contact.Contact", "Microsoft.VisualBasic.Collection", "System.Collections.Specialized.StringCollection", "System.Collections.ArrayList", "System.Version", "System.Drawing.Bitmap"
                    Return Nothing ' the formatter's own binding
            End Select
            ' The culture that a Collection written under the .NET Framework keeps for its keys.
            If typeName.StartsWith("System.Globalization.") Then Return Nothing
            ' The exception ends Deserialize, and loadcontactdetails' handler then reports that
            ' the contact could not be loaded.
            Throw New System.Runtime.Serialization.SerializationException("A contact file cannot hold " & typeName & ".")
        End Function
    End Class
End Class
