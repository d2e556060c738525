<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Dialog2
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer
        Me.GroupNameListBox = New System.Windows.Forms.ListBox
        Me.GroupsBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.ContactsDataSet = New PelbeVik.ContactsDataSet
        Me.GroupNameTextBox = New System.Windows.Forms.TextBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.editgroupbttn = New System.Windows.Forms.Button
        Me.savebttn = New System.Windows.Forms.Button
        Me.removegroupbttn = New System.Windows.Forms.Button
        Me.newgroupbttn = New System.Windows.Forms.Button
        Me.closebttn = New System.Windows.Forms.Button
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.GroupsTableAdapter = New PelbeVik.ContactsDataSetTableAdapters.GroupsTableAdapter
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        CType(Me.GroupsBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ContactsDataSet, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.AutoScroll = True
        Me.SplitContainer1.Panel1.Controls.Add(Me.GroupNameListBox)
        Me.SplitContainer1.Panel1.Controls.Add(Me.GroupNameTextBox)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.AutoScroll = True
        Me.SplitContainer1.Panel2.Controls.Add(Me.Panel1)
        Me.SplitContainer1.Panel2.Controls.Add(Me.closebttn)
        Me.SplitContainer1.Size = New System.Drawing.Size(302, 251)
        Me.SplitContainer1.SplitterDistance = 211
        Me.SplitContainer1.SplitterWidth = 1
        Me.SplitContainer1.TabIndex = 0
        '
        'GroupNameListBox
        '
        Me.GroupNameListBox.DataSource = Me.GroupsBindingSource
        Me.GroupNameListBox.DisplayMember = "GroupName"
        Me.GroupNameListBox.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupNameListBox.FormattingEnabled = True
        Me.GroupNameListBox.Location = New System.Drawing.Point(0, 20)
        Me.GroupNameListBox.Name = "GroupNameListBox"
        Me.GroupNameListBox.Size = New System.Drawing.Size(211, 225)
        Me.GroupNameListBox.TabIndex = 1
        Me.GroupNameListBox.TabStop = False
        '
        'GroupsBindingSource
        '
        Me.GroupsBindingSource.DataMember = "Groups"
        Me.GroupsBindingSource.DataSource = Me.ContactsDataSet
        '
        'ContactsDataSet
        '
        Me.ContactsDataSet.DataSetName = "ContactsDataSet"
        Me.ContactsDataSet.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'GroupNameTextBox
        '
        Me.GroupNameTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.GroupsBindingSource, "GroupName", True))
        Me.GroupNameTextBox.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupNameTextBox.Location = New System.Drawing.Point(0, 0)
        Me.GroupNameTextBox.Name = "GroupNameTextBox"
        Me.GroupNameTextBox.Size = New System.Drawing.Size(211, 20)
        Me.GroupNameTextBox.TabIndex = 0
        Me.GroupNameTextBox.TabStop = False
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.editgroupbttn)
        Me.Panel1.Controls.Add(Me.savebttn)
        Me.Panel1.Controls.Add(Me.removegroupbttn)
        Me.Panel1.Controls.Add(Me.newgroupbttn)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(90, 227)
        Me.Panel1.TabIndex = 3
        '
        'editgroupbttn
        '
        Me.editgroupbttn.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.editgroupbttn.Dock = System.Windows.Forms.DockStyle.Top
        Me.editgroupbttn.Location = New System.Drawing.Point(0, 72)
        Me.editgroupbttn.Name = "editgroupbttn"
        Me.editgroupbttn.Size = New System.Drawing.Size(90, 24)
        Me.editgroupbttn.TabIndex = 3
        Me.editgroupbttn.Text = "Edit Group"
        Me.editgroupbttn.UseVisualStyleBackColor = False
        '
        'savebttn
        '
        Me.savebttn.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.savebttn.Dock = System.Windows.Forms.DockStyle.Top
        Me.savebttn.Enabled = False
        Me.savebttn.Location = New System.Drawing.Point(0, 48)
        Me.savebttn.Name = "savebttn"
        Me.savebttn.Size = New System.Drawing.Size(90, 24)
        Me.savebttn.TabIndex = 2
        Me.savebttn.Text = "Save"
        Me.savebttn.UseVisualStyleBackColor = False
        '
        'removegroupbttn
        '
        Me.removegroupbttn.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.removegroupbttn.Dock = System.Windows.Forms.DockStyle.Top
        Me.removegroupbttn.Location = New System.Drawing.Point(0, 24)
        Me.removegroupbttn.Name = "removegroupbttn"
        Me.removegroupbttn.Size = New System.Drawing.Size(90, 24)
        Me.removegroupbttn.TabIndex = 1
        Me.removegroupbttn.Text = "Remove Group"
        Me.removegroupbttn.UseVisualStyleBackColor = False
        '
        'newgroupbttn
        '
        Me.newgroupbttn.BackColor = System.Drawing.Color.WhiteSmoke
        Me.newgroupbttn.Dock = System.Windows.Forms.DockStyle.Top
        Me.newgroupbttn.Location = New System.Drawing.Point(0, 0)
        Me.newgroupbttn.Name = "newgroupbttn"
        Me.newgroupbttn.Size = New System.Drawing.Size(90, 24)
        Me.newgroupbttn.TabIndex = 0
        Me.newgroupbttn.Text = "New Group"
        Me.newgroupbttn.UseVisualStyleBackColor = False
        '
        'closebttn
        '
        Me.closebttn.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.closebttn.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.closebttn.Location = New System.Drawing.Point(0, 227)
        Me.closebttn.Name = "closebttn"
        Me.closebttn.Size = New System.Drawing.Size(90, 24)
        Me.closebttn.TabIndex = 4
        Me.closebttn.Text = "Close"
        Me.closebttn.UseVisualStyleBackColor = False
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 1
        '
        'GroupsTableAdapter
        '
        Me.GroupsTableAdapter.ClearBeforeFill = True
        '
        'Dialog2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(302, 251)
        Me.ControlBox = False
        Me.Controls.Add(Me.SplitContainer1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Dialog2"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Contact Groups"
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.PerformLayout()
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        CType(Me.GroupsBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ContactsDataSet, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ContactsDataSet As PelbeVik.ContactsDataSet
    Friend WithEvents GroupsBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents GroupsTableAdapter As PelbeVik.ContactsDataSetTableAdapters.GroupsTableAdapter
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents GroupNameTextBox As System.Windows.Forms.TextBox
    Friend WithEvents GroupNameListBox As System.Windows.Forms.ListBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents editgroupbttn As System.Windows.Forms.Button
    Friend WithEvents savebttn As System.Windows.Forms.Button
    Friend WithEvents removegroupbttn As System.Windows.Forms.Button
    Friend WithEvents newgroupbttn As System.Windows.Forms.Button
    Friend WithEvents closebttn As System.Windows.Forms.Button
End Class
