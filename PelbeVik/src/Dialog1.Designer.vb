<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Dialog1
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
        Me.components = New System.ComponentModel.Container()
        Dim WorkCompanyLabel1 As System.Windows.Forms.Label
        Dim WorkCellLabel1 As System.Windows.Forms.Label
        Dim HomeCellLabel1 As System.Windows.Forms.Label
        Dim FullNameLabel1 As System.Windows.Forms.Label
        Dim Label2 As System.Windows.Forms.Label
        Dim SaveContactAsLabel As System.Windows.Forms.Label
        Dim BirthdayLabel As System.Windows.Forms.Label
        Dim NickNameLabel As System.Windows.Forms.Label
        Dim PersonalTitleLabel As System.Windows.Forms.Label
        Dim LastNameLabel As System.Windows.Forms.Label
        Dim MiddleNameLabel As System.Windows.Forms.Label
        Dim FirstNameLabel As System.Windows.Forms.Label
        Dim HomeWebsiteLabel As System.Windows.Forms.Label
        Dim HomeFaxLabel As System.Windows.Forms.Label
        Dim HomeCellLabel As System.Windows.Forms.Label
        Dim HomePhoneLabel As System.Windows.Forms.Label
        Dim HomeZipLabel As System.Windows.Forms.Label
        Dim HomeCountryLabel As System.Windows.Forms.Label
        Dim HomeStateLabel As System.Windows.Forms.Label
        Dim HomeCityLabel As System.Windows.Forms.Label
        Dim HomeStreetLabel As System.Windows.Forms.Label
        Dim WorkWebsiteLabel As System.Windows.Forms.Label
        Dim WorkTitleLabel As System.Windows.Forms.Label
        Dim WorkOfficeLabel As System.Windows.Forms.Label
        Dim WorkDepartmentLabel As System.Windows.Forms.Label
        Dim WorkCompanyLabel As System.Windows.Forms.Label
        Dim WorkFaxLabel As System.Windows.Forms.Label
        Dim WorkCellLabel As System.Windows.Forms.Label
        Dim WorkPhoneLabel As System.Windows.Forms.Label
        Dim WorkZipLabel As System.Windows.Forms.Label
        Dim WorkCountryLabel As System.Windows.Forms.Label
        Dim WorkStateLabel As System.Windows.Forms.Label
        Dim WorkCityLabel As System.Windows.Forms.Label
        Dim WorkStreetLabel As System.Windows.Forms.Label
        Dim GroupNameLabel As System.Windows.Forms.Label
        Dim EmailLabel As System.Windows.Forms.Label
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Dialog1))
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.savecontactbttn = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.EmailTxtBox2 = New System.Windows.Forms.TextBox()
        Me.ContactsBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.ContactsDataSet = New PelbeVik.ContactsDataSet()
        Me.ToolStripContainer1 = New System.Windows.Forms.ToolStripContainer()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ImageCtxMenu = New System.Windows.Forms.ToolStripDropDownButton()
        Me.changepic = New System.Windows.Forms.ToolStripMenuItem()
        Me.resetpic = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContactPicture = New System.Windows.Forms.PictureBox()
        Me.WorkCompanyTextBox2 = New System.Windows.Forms.TextBox()
        Me.WorkCellTextBox2 = New System.Windows.Forms.TextBox()
        Me.HomeCellTextBox2 = New System.Windows.Forms.TextBox()
        Me.FullNameTextBox = New System.Windows.Forms.TextBox()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.CreatedUnderTxtBox = New System.Windows.Forms.TextBox()
        Me.showgroupsbttn = New System.Windows.Forms.Button()
        Me.EmailListBox = New System.Windows.Forms.ListBox()
        Me.cancelemail = New System.Windows.Forms.Button()
        Me.EmailTxtBox = New System.Windows.Forms.TextBox()
        Me.cancelemailedit = New System.Windows.Forms.Button()
        Me.saveemail = New System.Windows.Forms.Button()
        Me.editemailbttn = New System.Windows.Forms.Button()
        Me.removeemail = New System.Windows.Forms.Button()
        Me.addemail = New System.Windows.Forms.Button()
        Me.SaveContactAsTxtBox = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GenderTextBox = New System.Windows.Forms.ComboBox()
        Me.BirthDayTextBox = New System.Windows.Forms.DateTimePicker()
        Me.NickNameTextBox = New System.Windows.Forms.TextBox()
        Me.PersonalTitleTextBox = New System.Windows.Forms.TextBox()
        Me.LastNameTextBox = New System.Windows.Forms.TextBox()
        Me.MiddleNameTextBox = New System.Windows.Forms.TextBox()
        Me.FirstNameTextBox = New System.Windows.Forms.TextBox()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.gobttn1 = New System.Windows.Forms.Button()
        Me.HomeWebsiteTextBox = New System.Windows.Forms.TextBox()
        Me.HomeFaxTextBox = New System.Windows.Forms.MaskedTextBox()
        Me.HomeCellTxtBox = New System.Windows.Forms.MaskedTextBox()
        Me.HomePhoneTxtBox = New System.Windows.Forms.MaskedTextBox()
        Me.HomeZipTextBox = New System.Windows.Forms.MaskedTextBox()
        Me.HomeCountryTextBox = New System.Windows.Forms.TextBox()
        Me.HomeStateTextBox = New System.Windows.Forms.TextBox()
        Me.HomeCityTextBox = New System.Windows.Forms.TextBox()
        Me.HomeStreetTextBox = New System.Windows.Forms.TextBox()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.gobttn2 = New System.Windows.Forms.Button()
        Me.WorkWebsiteTextBox = New System.Windows.Forms.TextBox()
        Me.WorkTitleTextBox = New System.Windows.Forms.TextBox()
        Me.WorkOfficeTextBox = New System.Windows.Forms.TextBox()
        Me.WorkDepartmentTextBox = New System.Windows.Forms.TextBox()
        Me.WorkCompanyTxtBox = New System.Windows.Forms.TextBox()
        Me.WorkFaxTextBox = New System.Windows.Forms.MaskedTextBox()
        Me.WorkCellTxtBox = New System.Windows.Forms.MaskedTextBox()
        Me.WorkPhoneTxtBox = New System.Windows.Forms.MaskedTextBox()
        Me.WorkZipTextBox = New System.Windows.Forms.MaskedTextBox()
        Me.WorkCountryTextBox = New System.Windows.Forms.TextBox()
        Me.WorkStateTextBox = New System.Windows.Forms.TextBox()
        Me.WorkCityTextBox = New System.Windows.Forms.TextBox()
        Me.WorkStreetTextBox = New System.Windows.Forms.TextBox()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ContactsTableAdapter = New PelbeVik.ContactsDataSetTableAdapters.ContactsTableAdapter()
        Me.GroupsBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.GroupsTableAdapter = New PelbeVik.ContactsDataSetTableAdapters.GroupsTableAdapter()
        WorkCompanyLabel1 = New System.Windows.Forms.Label()
        WorkCellLabel1 = New System.Windows.Forms.Label()
        HomeCellLabel1 = New System.Windows.Forms.Label()
        FullNameLabel1 = New System.Windows.Forms.Label()
        Label2 = New System.Windows.Forms.Label()
        SaveContactAsLabel = New System.Windows.Forms.Label()
        BirthdayLabel = New System.Windows.Forms.Label()
        NickNameLabel = New System.Windows.Forms.Label()
        PersonalTitleLabel = New System.Windows.Forms.Label()
        LastNameLabel = New System.Windows.Forms.Label()
        MiddleNameLabel = New System.Windows.Forms.Label()
        FirstNameLabel = New System.Windows.Forms.Label()
        HomeWebsiteLabel = New System.Windows.Forms.Label()
        HomeFaxLabel = New System.Windows.Forms.Label()
        HomeCellLabel = New System.Windows.Forms.Label()
        HomePhoneLabel = New System.Windows.Forms.Label()
        HomeZipLabel = New System.Windows.Forms.Label()
        HomeCountryLabel = New System.Windows.Forms.Label()
        HomeStateLabel = New System.Windows.Forms.Label()
        HomeCityLabel = New System.Windows.Forms.Label()
        HomeStreetLabel = New System.Windows.Forms.Label()
        WorkWebsiteLabel = New System.Windows.Forms.Label()
        WorkTitleLabel = New System.Windows.Forms.Label()
        WorkOfficeLabel = New System.Windows.Forms.Label()
        WorkDepartmentLabel = New System.Windows.Forms.Label()
        WorkCompanyLabel = New System.Windows.Forms.Label()
        WorkFaxLabel = New System.Windows.Forms.Label()
        WorkCellLabel = New System.Windows.Forms.Label()
        WorkPhoneLabel = New System.Windows.Forms.Label()
        WorkZipLabel = New System.Windows.Forms.Label()
        WorkCountryLabel = New System.Windows.Forms.Label()
        WorkStateLabel = New System.Windows.Forms.Label()
        WorkCityLabel = New System.Windows.Forms.Label()
        WorkStreetLabel = New System.Windows.Forms.Label()
        GroupNameLabel = New System.Windows.Forms.Label()
        EmailLabel = New System.Windows.Forms.Label()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.ContactsBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ContactsDataSet, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStripContainer1.BottomToolStripPanel.SuspendLayout()
        Me.ToolStripContainer1.ContentPanel.SuspendLayout()
        Me.ToolStripContainer1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        CType(Me.ContactPicture, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        CType(Me.GroupsBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'WorkCompanyLabel1
        '
        WorkCompanyLabel1.AutoSize = True
        WorkCompanyLabel1.Location = New System.Drawing.Point(23, 216)
        WorkCompanyLabel1.Name = "WorkCompanyLabel1"
        WorkCompanyLabel1.Size = New System.Drawing.Size(54, 13)
        WorkCompanyLabel1.TabIndex = 37
        WorkCompanyLabel1.Text = "Company:"
        '
        'WorkCellLabel1
        '
        WorkCellLabel1.AutoSize = True
        WorkCellLabel1.Location = New System.Drawing.Point(23, 181)
        WorkCellLabel1.Name = "WorkCellLabel1"
        WorkCellLabel1.Size = New System.Drawing.Size(62, 13)
        WorkCellLabel1.TabIndex = 35
        WorkCellLabel1.Text = "Cell (Work):"
        '
        'HomeCellLabel1
        '
        HomeCellLabel1.AutoSize = True
        HomeCellLabel1.Location = New System.Drawing.Point(23, 146)
        HomeCellLabel1.Name = "HomeCellLabel1"
        HomeCellLabel1.Size = New System.Drawing.Size(64, 13)
        HomeCellLabel1.TabIndex = 34
        HomeCellLabel1.Text = "Cell (Home):"
        '
        'FullNameLabel1
        '
        FullNameLabel1.AutoSize = True
        FullNameLabel1.Location = New System.Drawing.Point(23, 76)
        FullNameLabel1.Name = "FullNameLabel1"
        FullNameLabel1.Size = New System.Drawing.Size(57, 13)
        FullNameLabel1.TabIndex = 32
        FullNameLabel1.Text = "Full Name:"
        '
        'Label2
        '
        Label2.AutoSize = True
        Label2.Location = New System.Drawing.Point(219, 199)
        Label2.Name = "Label2"
        Label2.Size = New System.Drawing.Size(35, 13)
        Label2.TabIndex = 19
        Label2.Text = "Email:"
        '
        'SaveContactAsLabel
        '
        SaveContactAsLabel.AutoSize = True
        SaveContactAsLabel.Location = New System.Drawing.Point(64, 37)
        SaveContactAsLabel.Name = "SaveContactAsLabel"
        SaveContactAsLabel.Size = New System.Drawing.Size(50, 13)
        SaveContactAsLabel.TabIndex = 0
        SaveContactAsLabel.Text = "Save As:"
        '
        'BirthdayLabel
        '
        BirthdayLabel.AutoSize = True
        BirthdayLabel.Location = New System.Drawing.Point(276, 60)
        BirthdayLabel.Name = "BirthdayLabel"
        BirthdayLabel.Size = New System.Drawing.Size(48, 13)
        BirthdayLabel.TabIndex = 15
        BirthdayLabel.Text = "Birthday:"
        '
        'NickNameLabel
        '
        NickNameLabel.AutoSize = True
        NickNameLabel.Location = New System.Drawing.Point(51, 167)
        NickNameLabel.Name = "NickNameLabel"
        NickNameLabel.Size = New System.Drawing.Size(63, 13)
        NickNameLabel.TabIndex = 11
        NickNameLabel.Text = "Nick Name:"
        '
        'PersonalTitleLabel
        '
        PersonalTitleLabel.AutoSize = True
        PersonalTitleLabel.Location = New System.Drawing.Point(250, 36)
        PersonalTitleLabel.Name = "PersonalTitleLabel"
        PersonalTitleLabel.Size = New System.Drawing.Size(74, 13)
        PersonalTitleLabel.TabIndex = 13
        PersonalTitleLabel.Text = "Personal Title:"
        '
        'LastNameLabel
        '
        LastNameLabel.AutoSize = True
        LastNameLabel.Location = New System.Drawing.Point(53, 136)
        LastNameLabel.Name = "LastNameLabel"
        LastNameLabel.Size = New System.Drawing.Size(61, 13)
        LastNameLabel.TabIndex = 9
        LastNameLabel.Text = "Last Name:"
        '
        'MiddleNameLabel
        '
        MiddleNameLabel.AutoSize = True
        MiddleNameLabel.Location = New System.Drawing.Point(42, 110)
        MiddleNameLabel.Name = "MiddleNameLabel"
        MiddleNameLabel.Size = New System.Drawing.Size(72, 13)
        MiddleNameLabel.TabIndex = 7
        MiddleNameLabel.Text = "Middle Name:"
        '
        'FirstNameLabel
        '
        FirstNameLabel.AutoSize = True
        FirstNameLabel.Location = New System.Drawing.Point(54, 84)
        FirstNameLabel.Name = "FirstNameLabel"
        FirstNameLabel.Size = New System.Drawing.Size(60, 13)
        FirstNameLabel.TabIndex = 5
        FirstNameLabel.Text = "First Name:"
        '
        'HomeWebsiteLabel
        '
        HomeWebsiteLabel.AutoSize = True
        HomeWebsiteLabel.Location = New System.Drawing.Point(5, 242)
        HomeWebsiteLabel.Name = "HomeWebsiteLabel"
        HomeWebsiteLabel.Size = New System.Drawing.Size(49, 13)
        HomeWebsiteLabel.TabIndex = 16
        HomeWebsiteLabel.Text = "Website:"
        '
        'HomeFaxLabel
        '
        HomeFaxLabel.AutoSize = True
        HomeFaxLabel.Location = New System.Drawing.Point(274, 131)
        HomeFaxLabel.Name = "HomeFaxLabel"
        HomeFaxLabel.Size = New System.Drawing.Size(27, 13)
        HomeFaxLabel.TabIndex = 14
        HomeFaxLabel.Text = "Fax:"
        '
        'HomeCellLabel
        '
        HomeCellLabel.AutoSize = True
        HomeCellLabel.Location = New System.Drawing.Point(274, 105)
        HomeCellLabel.Name = "HomeCellLabel"
        HomeCellLabel.Size = New System.Drawing.Size(27, 13)
        HomeCellLabel.TabIndex = 12
        HomeCellLabel.Text = "Cell:"
        '
        'HomePhoneLabel
        '
        HomePhoneLabel.AutoSize = True
        HomePhoneLabel.Location = New System.Drawing.Point(260, 79)
        HomePhoneLabel.Name = "HomePhoneLabel"
        HomePhoneLabel.Size = New System.Drawing.Size(41, 13)
        HomePhoneLabel.TabIndex = 10
        HomePhoneLabel.Text = "Phone:"
        '
        'HomeZipLabel
        '
        HomeZipLabel.AutoSize = True
        HomeZipLabel.Location = New System.Drawing.Point(29, 193)
        HomeZipLabel.Name = "HomeZipLabel"
        HomeZipLabel.Size = New System.Drawing.Size(25, 13)
        HomeZipLabel.TabIndex = 8
        HomeZipLabel.Text = "Zip:"
        '
        'HomeCountryLabel
        '
        HomeCountryLabel.AutoSize = True
        HomeCountryLabel.Location = New System.Drawing.Point(8, 167)
        HomeCountryLabel.Name = "HomeCountryLabel"
        HomeCountryLabel.Size = New System.Drawing.Size(46, 13)
        HomeCountryLabel.TabIndex = 6
        HomeCountryLabel.Text = "Country:"
        '
        'HomeStateLabel
        '
        HomeStateLabel.AutoSize = True
        HomeStateLabel.Location = New System.Drawing.Point(20, 144)
        HomeStateLabel.Name = "HomeStateLabel"
        HomeStateLabel.Size = New System.Drawing.Size(35, 13)
        HomeStateLabel.TabIndex = 4
        HomeStateLabel.Text = "State:"
        '
        'HomeCityLabel
        '
        HomeCityLabel.AutoSize = True
        HomeCityLabel.Location = New System.Drawing.Point(27, 119)
        HomeCityLabel.Name = "HomeCityLabel"
        HomeCityLabel.Size = New System.Drawing.Size(27, 13)
        HomeCityLabel.TabIndex = 2
        HomeCityLabel.Text = "City:"
        '
        'HomeStreetLabel
        '
        HomeStreetLabel.AutoSize = True
        HomeStreetLabel.Location = New System.Drawing.Point(16, 69)
        HomeStreetLabel.Name = "HomeStreetLabel"
        HomeStreetLabel.Size = New System.Drawing.Size(38, 13)
        HomeStreetLabel.TabIndex = 0
        HomeStreetLabel.Text = "Street:"
        '
        'WorkWebsiteLabel
        '
        WorkWebsiteLabel.AutoSize = True
        WorkWebsiteLabel.Location = New System.Drawing.Point(6, 255)
        WorkWebsiteLabel.Name = "WorkWebsiteLabel"
        WorkWebsiteLabel.Size = New System.Drawing.Size(49, 13)
        WorkWebsiteLabel.TabIndex = 24
        WorkWebsiteLabel.Text = "Website:"
        '
        'WorkTitleLabel
        '
        WorkTitleLabel.AutoSize = True
        WorkTitleLabel.Location = New System.Drawing.Point(277, 213)
        WorkTitleLabel.Name = "WorkTitleLabel"
        WorkTitleLabel.Size = New System.Drawing.Size(30, 13)
        WorkTitleLabel.TabIndex = 22
        WorkTitleLabel.Text = "Title:"
        '
        'WorkOfficeLabel
        '
        WorkOfficeLabel.AutoSize = True
        WorkOfficeLabel.Location = New System.Drawing.Point(269, 187)
        WorkOfficeLabel.Name = "WorkOfficeLabel"
        WorkOfficeLabel.Size = New System.Drawing.Size(38, 13)
        WorkOfficeLabel.TabIndex = 20
        WorkOfficeLabel.Text = "Office:"
        '
        'WorkDepartmentLabel
        '
        WorkDepartmentLabel.AutoSize = True
        WorkDepartmentLabel.Location = New System.Drawing.Point(242, 161)
        WorkDepartmentLabel.Name = "WorkDepartmentLabel"
        WorkDepartmentLabel.Size = New System.Drawing.Size(65, 13)
        WorkDepartmentLabel.TabIndex = 18
        WorkDepartmentLabel.Text = "Department:"
        '
        'WorkCompanyLabel
        '
        WorkCompanyLabel.AutoSize = True
        WorkCompanyLabel.Location = New System.Drawing.Point(253, 135)
        WorkCompanyLabel.Name = "WorkCompanyLabel"
        WorkCompanyLabel.Size = New System.Drawing.Size(54, 13)
        WorkCompanyLabel.TabIndex = 16
        WorkCompanyLabel.Text = "Company:"
        '
        'WorkFaxLabel
        '
        WorkFaxLabel.AutoSize = True
        WorkFaxLabel.Location = New System.Drawing.Point(280, 95)
        WorkFaxLabel.Name = "WorkFaxLabel"
        WorkFaxLabel.Size = New System.Drawing.Size(27, 13)
        WorkFaxLabel.TabIndex = 14
        WorkFaxLabel.Text = "Fax:"
        '
        'WorkCellLabel
        '
        WorkCellLabel.AutoSize = True
        WorkCellLabel.Location = New System.Drawing.Point(280, 69)
        WorkCellLabel.Name = "WorkCellLabel"
        WorkCellLabel.Size = New System.Drawing.Size(27, 13)
        WorkCellLabel.TabIndex = 12
        WorkCellLabel.Text = "Cell:"
        '
        'WorkPhoneLabel
        '
        WorkPhoneLabel.AutoSize = True
        WorkPhoneLabel.Location = New System.Drawing.Point(266, 43)
        WorkPhoneLabel.Name = "WorkPhoneLabel"
        WorkPhoneLabel.Size = New System.Drawing.Size(41, 13)
        WorkPhoneLabel.TabIndex = 10
        WorkPhoneLabel.Text = "Phone:"
        '
        'WorkZipLabel
        '
        WorkZipLabel.AutoSize = True
        WorkZipLabel.Location = New System.Drawing.Point(35, 200)
        WorkZipLabel.Name = "WorkZipLabel"
        WorkZipLabel.Size = New System.Drawing.Size(25, 13)
        WorkZipLabel.TabIndex = 8
        WorkZipLabel.Text = "Zip:"
        '
        'WorkCountryLabel
        '
        WorkCountryLabel.AutoSize = True
        WorkCountryLabel.Location = New System.Drawing.Point(14, 174)
        WorkCountryLabel.Name = "WorkCountryLabel"
        WorkCountryLabel.Size = New System.Drawing.Size(46, 13)
        WorkCountryLabel.TabIndex = 6
        WorkCountryLabel.Text = "Country:"
        '
        'WorkStateLabel
        '
        WorkStateLabel.AutoSize = True
        WorkStateLabel.Location = New System.Drawing.Point(25, 148)
        WorkStateLabel.Name = "WorkStateLabel"
        WorkStateLabel.Size = New System.Drawing.Size(35, 13)
        WorkStateLabel.TabIndex = 4
        WorkStateLabel.Text = "State:"
        '
        'WorkCityLabel
        '
        WorkCityLabel.AutoSize = True
        WorkCityLabel.Location = New System.Drawing.Point(33, 122)
        WorkCityLabel.Name = "WorkCityLabel"
        WorkCityLabel.Size = New System.Drawing.Size(27, 13)
        WorkCityLabel.TabIndex = 2
        WorkCityLabel.Text = "City:"
        '
        'WorkStreetLabel
        '
        WorkStreetLabel.AutoSize = True
        WorkStreetLabel.Location = New System.Drawing.Point(22, 73)
        WorkStreetLabel.Name = "WorkStreetLabel"
        WorkStreetLabel.Size = New System.Drawing.Size(38, 13)
        WorkStreetLabel.TabIndex = 0
        WorkStreetLabel.Text = "Street:"
        '
        'GroupNameLabel
        '
        GroupNameLabel.AutoSize = True
        GroupNameLabel.Location = New System.Drawing.Point(41, 60)
        GroupNameLabel.Name = "GroupNameLabel"
        GroupNameLabel.Size = New System.Drawing.Size(73, 13)
        GroupNameLabel.TabIndex = 2
        GroupNameLabel.Text = "Create Under:"
        '
        'EmailLabel
        '
        EmailLabel.AutoSize = True
        EmailLabel.Location = New System.Drawing.Point(23, 111)
        EmailLabel.Name = "EmailLabel"
        EmailLabel.Size = New System.Drawing.Size(35, 13)
        EmailLabel.TabIndex = 49
        EmailLabel.Text = "Email:"
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.savecontactbttn, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Cancel_Button, 1, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(352, 353)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(146, 29)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'savecontactbttn
        '
        Me.savecontactbttn.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.savecontactbttn.Location = New System.Drawing.Point(3, 3)
        Me.savecontactbttn.Name = "savecontactbttn"
        Me.savecontactbttn.Size = New System.Drawing.Size(67, 23)
        Me.savecontactbttn.TabIndex = 0
        Me.savecontactbttn.Text = "OK"
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(76, 3)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(67, 23)
        Me.Cancel_Button.TabIndex = 1
        Me.Cancel_Button.Text = "Cancel"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(500, 350)
        Me.TabControl1.TabIndex = 1
        Me.TabControl1.TabStop = False
        '
        'TabPage1
        '
        Me.TabPage1.AutoScroll = True
        Me.TabPage1.Controls.Add(EmailLabel)
        Me.TabPage1.Controls.Add(Me.EmailTxtBox2)
        Me.TabPage1.Controls.Add(Me.ToolStripContainer1)
        Me.TabPage1.Controls.Add(WorkCompanyLabel1)
        Me.TabPage1.Controls.Add(Me.WorkCompanyTextBox2)
        Me.TabPage1.Controls.Add(Me.WorkCellTextBox2)
        Me.TabPage1.Controls.Add(Me.HomeCellTextBox2)
        Me.TabPage1.Controls.Add(WorkCellLabel1)
        Me.TabPage1.Controls.Add(HomeCellLabel1)
        Me.TabPage1.Controls.Add(FullNameLabel1)
        Me.TabPage1.Controls.Add(Me.FullNameTextBox)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(492, 324)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Summary"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'EmailTxtBox2
        '
        Me.EmailTxtBox2.BackColor = System.Drawing.Color.White
        Me.EmailTxtBox2.Cursor = System.Windows.Forms.Cursors.Default
        Me.EmailTxtBox2.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.ContactsBindingSource, "Email", True))
        Me.EmailTxtBox2.Location = New System.Drawing.Point(93, 108)
        Me.EmailTxtBox2.Name = "EmailTxtBox2"
        Me.EmailTxtBox2.ReadOnly = True
        Me.EmailTxtBox2.Size = New System.Drawing.Size(239, 20)
        Me.EmailTxtBox2.TabIndex = 50
        Me.EmailTxtBox2.TabStop = False
        '
        'ContactsBindingSource
        '
        Me.ContactsBindingSource.DataMember = "Contacts"
        Me.ContactsBindingSource.DataSource = Me.ContactsDataSet
        '
        'ContactsDataSet
        '
        Me.ContactsDataSet.DataSetName = "ContactsDataSet"
        Me.ContactsDataSet.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'ToolStripContainer1
        '
        '
        'ToolStripContainer1.BottomToolStripPanel
        '
        Me.ToolStripContainer1.BottomToolStripPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ToolStripContainer1.BottomToolStripPanel.Controls.Add(Me.ToolStrip1)
        Me.ToolStripContainer1.BottomToolStripPanelVisible = False
        '
        'ToolStripContainer1.ContentPanel
        '
        Me.ToolStripContainer1.ContentPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ToolStripContainer1.ContentPanel.Controls.Add(Me.ContactPicture)
        Me.ToolStripContainer1.ContentPanel.Size = New System.Drawing.Size(132, 132)
        Me.ToolStripContainer1.Location = New System.Drawing.Point(354, 8)
        Me.ToolStripContainer1.Name = "ToolStripContainer1"
        Me.ToolStripContainer1.Size = New System.Drawing.Size(132, 132)
        Me.ToolStripContainer1.TabIndex = 48
        Me.ToolStripContainer1.TabStop = False
        Me.ToolStripContainer1.Text = "ToolStripContainer1"
        Me.ToolStripContainer1.TopToolStripPanelVisible = False
        '
        'ToolStrip1
        '
        Me.ToolStrip1.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ToolStrip1.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ImageCtxMenu})
        Me.ToolStrip1.Location = New System.Drawing.Point(13, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(16, 25)
        Me.ToolStrip1.TabIndex = 50
        '
        'ImageCtxMenu
        '
        Me.ImageCtxMenu.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.None
        Me.ImageCtxMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.changepic, Me.resetpic})
        Me.ImageCtxMenu.Image = CType(resources.GetObject("ImageCtxMenu.Image"), System.Drawing.Image)
        Me.ImageCtxMenu.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ImageCtxMenu.Name = "ImageCtxMenu"
        Me.ImageCtxMenu.Size = New System.Drawing.Size(13, 22)
        Me.ImageCtxMenu.Text = "ToolStripDropDownButton1"
        '
        'changepic
        '
        Me.changepic.Name = "changepic"
        Me.changepic.Size = New System.Drawing.Size(115, 22)
        Me.changepic.Text = "Change"
        '
        'resetpic
        '
        Me.resetpic.Name = "resetpic"
        Me.resetpic.Size = New System.Drawing.Size(115, 22)
        Me.resetpic.Text = "Reset"
        '
        'ContactPicture
        '
        Me.ContactPicture.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ContactPicture.Image = My.Resources.Resources.UserTile
        Me.ContactPicture.Location = New System.Drawing.Point(3, 3)
        Me.ContactPicture.Name = "ContactPicture"
        Me.ContactPicture.Size = New System.Drawing.Size(126, 126)
        Me.ContactPicture.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.ContactPicture.TabIndex = 46
        Me.ContactPicture.TabStop = False
        '
        'WorkCompanyTextBox2
        '
        Me.WorkCompanyTextBox2.BackColor = System.Drawing.Color.White
        Me.WorkCompanyTextBox2.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.WorkCompanyTextBox2.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.ContactsBindingSource, "Company", True))
        Me.WorkCompanyTextBox2.Location = New System.Drawing.Point(93, 213)
        Me.WorkCompanyTextBox2.Name = "WorkCompanyTextBox2"
        Me.WorkCompanyTextBox2.ReadOnly = True
        Me.WorkCompanyTextBox2.Size = New System.Drawing.Size(239, 20)
        Me.WorkCompanyTextBox2.TabIndex = 39
        Me.WorkCompanyTextBox2.TabStop = False
        '
        'WorkCellTextBox2
        '
        Me.WorkCellTextBox2.BackColor = System.Drawing.Color.White
        Me.WorkCellTextBox2.Cursor = System.Windows.Forms.Cursors.Default
        Me.WorkCellTextBox2.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.ContactsBindingSource, "BusinessCell", True))
        Me.WorkCellTextBox2.Location = New System.Drawing.Point(93, 178)
        Me.WorkCellTextBox2.Name = "WorkCellTextBox2"
        Me.WorkCellTextBox2.ReadOnly = True
        Me.WorkCellTextBox2.Size = New System.Drawing.Size(239, 20)
        Me.WorkCellTextBox2.TabIndex = 38
        Me.WorkCellTextBox2.TabStop = False
        '
        'HomeCellTextBox2
        '
        Me.HomeCellTextBox2.BackColor = System.Drawing.Color.White
        Me.HomeCellTextBox2.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.HomeCellTextBox2.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.ContactsBindingSource, "HomeCell", True))
        Me.HomeCellTextBox2.Location = New System.Drawing.Point(93, 143)
        Me.HomeCellTextBox2.Name = "HomeCellTextBox2"
        Me.HomeCellTextBox2.ReadOnly = True
        Me.HomeCellTextBox2.Size = New System.Drawing.Size(239, 20)
        Me.HomeCellTextBox2.TabIndex = 36
        Me.HomeCellTextBox2.TabStop = False
        '
        'FullNameTextBox
        '
        Me.FullNameTextBox.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.FullNameTextBox.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.FullNameTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.ContactsBindingSource, "FullName", True))
        Me.FullNameTextBox.Location = New System.Drawing.Point(93, 73)
        Me.FullNameTextBox.Name = "FullNameTextBox"
        Me.FullNameTextBox.ReadOnly = True
        Me.FullNameTextBox.Size = New System.Drawing.Size(239, 20)
        Me.FullNameTextBox.TabIndex = 33
        Me.FullNameTextBox.TabStop = False
        '
        'TabPage2
        '
        Me.TabPage2.AutoScroll = True
        Me.TabPage2.Controls.Add(Me.CreatedUnderTxtBox)
        Me.TabPage2.Controls.Add(Me.showgroupsbttn)
        Me.TabPage2.Controls.Add(GroupNameLabel)
        Me.TabPage2.Controls.Add(Me.EmailListBox)
        Me.TabPage2.Controls.Add(Me.cancelemail)
        Me.TabPage2.Controls.Add(Me.EmailTxtBox)
        Me.TabPage2.Controls.Add(Me.cancelemailedit)
        Me.TabPage2.Controls.Add(Me.saveemail)
        Me.TabPage2.Controls.Add(Me.editemailbttn)
        Me.TabPage2.Controls.Add(Me.removeemail)
        Me.TabPage2.Controls.Add(Me.addemail)
        Me.TabPage2.Controls.Add(Label2)
        Me.TabPage2.Controls.Add(SaveContactAsLabel)
        Me.TabPage2.Controls.Add(Me.SaveContactAsTxtBox)
        Me.TabPage2.Controls.Add(Me.Label1)
        Me.TabPage2.Controls.Add(Me.GenderTextBox)
        Me.TabPage2.Controls.Add(BirthdayLabel)
        Me.TabPage2.Controls.Add(Me.BirthDayTextBox)
        Me.TabPage2.Controls.Add(NickNameLabel)
        Me.TabPage2.Controls.Add(Me.NickNameTextBox)
        Me.TabPage2.Controls.Add(PersonalTitleLabel)
        Me.TabPage2.Controls.Add(Me.PersonalTitleTextBox)
        Me.TabPage2.Controls.Add(LastNameLabel)
        Me.TabPage2.Controls.Add(Me.LastNameTextBox)
        Me.TabPage2.Controls.Add(MiddleNameLabel)
        Me.TabPage2.Controls.Add(Me.MiddleNameTextBox)
        Me.TabPage2.Controls.Add(FirstNameLabel)
        Me.TabPage2.Controls.Add(Me.FirstNameTextBox)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(492, 324)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Personal"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'CreatedUnderTxtBox
        '
        Me.CreatedUnderTxtBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.ContactsBindingSource, "CreatedUnder", True))
        Me.CreatedUnderTxtBox.Location = New System.Drawing.Point(120, 57)
        Me.CreatedUnderTxtBox.Name = "CreatedUnderTxtBox"
        Me.CreatedUnderTxtBox.Size = New System.Drawing.Size(100, 20)
        Me.CreatedUnderTxtBox.TabIndex = 3
        '
        'showgroupsbttn
        '
        Me.showgroupsbttn.Location = New System.Drawing.Point(226, 60)
        Me.showgroupsbttn.Name = "showgroupsbttn"
        Me.showgroupsbttn.Size = New System.Drawing.Size(26, 16)
        Me.showgroupsbttn.TabIndex = 4
        Me.showgroupsbttn.Text = "..."
        Me.showgroupsbttn.UseVisualStyleBackColor = True
        '
        'EmailListBox
        '
        Me.EmailListBox.FormattingEnabled = True
        Me.EmailListBox.IntegralHeight = False ' Mono's taller items would round the 56 and 82 that Dialog1 reads back from Height
        Me.EmailListBox.Location = New System.Drawing.Point(81, 212)
        Me.EmailListBox.Name = "EmailListBox"
        Me.EmailListBox.Size = New System.Drawing.Size(320, 82)
        Me.EmailListBox.TabIndex = 24
        '
        'cancelemail
        '
        Me.cancelemail.Location = New System.Drawing.Point(407, 273)
        Me.cancelemail.Name = "cancelemail"
        Me.cancelemail.Size = New System.Drawing.Size(77, 21)
        Me.cancelemail.TabIndex = 22
        Me.cancelemail.Text = "Cancel"
        Me.cancelemail.UseVisualStyleBackColor = True
        '
        'EmailTxtBox
        '
        Me.EmailTxtBox.BackColor = System.Drawing.Color.White
        Me.EmailTxtBox.Location = New System.Drawing.Point(81, 273)
        Me.EmailTxtBox.Name = "EmailTxtBox"
        Me.EmailTxtBox.Size = New System.Drawing.Size(320, 20)
        Me.EmailTxtBox.TabIndex = 17
        Me.EmailTxtBox.TabStop = False
        '
        'cancelemailedit
        '
        Me.cancelemailedit.Location = New System.Drawing.Point(25, 273)
        Me.cancelemailedit.Name = "cancelemailedit"
        Me.cancelemailedit.Size = New System.Drawing.Size(50, 23)
        Me.cancelemailedit.TabIndex = 25
        Me.cancelemailedit.Text = "Cancel"
        Me.cancelemailedit.UseVisualStyleBackColor = True
        '
        'saveemail
        '
        Me.saveemail.Location = New System.Drawing.Point(29, 244)
        Me.saveemail.Name = "saveemail"
        Me.saveemail.Size = New System.Drawing.Size(46, 23)
        Me.saveemail.TabIndex = 24
        Me.saveemail.Text = "Save"
        Me.saveemail.UseVisualStyleBackColor = True
        '
        'editemailbttn
        '
        Me.editemailbttn.Location = New System.Drawing.Point(32, 215)
        Me.editemailbttn.Name = "editemailbttn"
        Me.editemailbttn.Size = New System.Drawing.Size(43, 23)
        Me.editemailbttn.TabIndex = 23
        Me.editemailbttn.Text = "Edit"
        Me.editemailbttn.UseVisualStyleBackColor = True
        '
        'removeemail
        '
        Me.removeemail.Location = New System.Drawing.Point(407, 244)
        Me.removeemail.Name = "removeemail"
        Me.removeemail.Size = New System.Drawing.Size(61, 23)
        Me.removeemail.TabIndex = 21
        Me.removeemail.Text = "Remove"
        Me.removeemail.UseVisualStyleBackColor = True
        '
        'addemail
        '
        Me.addemail.Location = New System.Drawing.Point(407, 215)
        Me.addemail.Name = "addemail"
        Me.addemail.Size = New System.Drawing.Size(42, 23)
        Me.addemail.TabIndex = 20
        Me.addemail.Text = "New"
        Me.addemail.UseVisualStyleBackColor = True
        '
        'SaveContactAsTxtBox
        '
        Me.SaveContactAsTxtBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.ContactsBindingSource, "SavedAs", True))
        Me.SaveContactAsTxtBox.Location = New System.Drawing.Point(120, 33)
        Me.SaveContactAsTxtBox.Name = "SaveContactAsTxtBox"
        Me.SaveContactAsTxtBox.Size = New System.Drawing.Size(100, 20)
        Me.SaveContactAsTxtBox.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(279, 85)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(45, 13)
        Me.Label1.TabIndex = 17
        Me.Label1.Text = "Gender:"
        '
        'GenderTextBox
        '
        Me.GenderTextBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.GenderTextBox.FormattingEnabled = True
        Me.GenderTextBox.Items.AddRange(New Object() {"Unspecified", "Male", "Female"})
        Me.GenderTextBox.Location = New System.Drawing.Point(330, 80)
        Me.GenderTextBox.Name = "GenderTextBox"
        Me.GenderTextBox.Size = New System.Drawing.Size(121, 21)
        Me.GenderTextBox.TabIndex = 18
        '
        'BirthDayTextBox
        '
        Me.BirthDayTextBox.Location = New System.Drawing.Point(330, 56)
        Me.BirthDayTextBox.Name = "BirthDayTextBox"
        Me.BirthDayTextBox.Size = New System.Drawing.Size(131, 20)
        Me.BirthDayTextBox.TabIndex = 16
        '
        'NickNameTextBox
        '
        Me.NickNameTextBox.Location = New System.Drawing.Point(120, 164)
        Me.NickNameTextBox.Name = "NickNameTextBox"
        Me.NickNameTextBox.Size = New System.Drawing.Size(100, 20)
        Me.NickNameTextBox.TabIndex = 12
        '
        'PersonalTitleTextBox
        '
        Me.PersonalTitleTextBox.Location = New System.Drawing.Point(330, 30)
        Me.PersonalTitleTextBox.Name = "PersonalTitleTextBox"
        Me.PersonalTitleTextBox.Size = New System.Drawing.Size(131, 20)
        Me.PersonalTitleTextBox.TabIndex = 14
        '
        'LastNameTextBox
        '
        Me.LastNameTextBox.Location = New System.Drawing.Point(120, 133)
        Me.LastNameTextBox.Name = "LastNameTextBox"
        Me.LastNameTextBox.Size = New System.Drawing.Size(100, 20)
        Me.LastNameTextBox.TabIndex = 10
        '
        'MiddleNameTextBox
        '
        Me.MiddleNameTextBox.Location = New System.Drawing.Point(120, 107)
        Me.MiddleNameTextBox.Name = "MiddleNameTextBox"
        Me.MiddleNameTextBox.Size = New System.Drawing.Size(100, 20)
        Me.MiddleNameTextBox.TabIndex = 8
        '
        'FirstNameTextBox
        '
        Me.FirstNameTextBox.Location = New System.Drawing.Point(120, 81)
        Me.FirstNameTextBox.Name = "FirstNameTextBox"
        Me.FirstNameTextBox.Size = New System.Drawing.Size(100, 20)
        Me.FirstNameTextBox.TabIndex = 6
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.gobttn1)
        Me.TabPage3.Controls.Add(HomeWebsiteLabel)
        Me.TabPage3.Controls.Add(Me.HomeWebsiteTextBox)
        Me.TabPage3.Controls.Add(HomeFaxLabel)
        Me.TabPage3.Controls.Add(Me.HomeFaxTextBox)
        Me.TabPage3.Controls.Add(HomeCellLabel)
        Me.TabPage3.Controls.Add(Me.HomeCellTxtBox)
        Me.TabPage3.Controls.Add(HomePhoneLabel)
        Me.TabPage3.Controls.Add(Me.HomePhoneTxtBox)
        Me.TabPage3.Controls.Add(HomeZipLabel)
        Me.TabPage3.Controls.Add(Me.HomeZipTextBox)
        Me.TabPage3.Controls.Add(HomeCountryLabel)
        Me.TabPage3.Controls.Add(Me.HomeCountryTextBox)
        Me.TabPage3.Controls.Add(HomeStateLabel)
        Me.TabPage3.Controls.Add(Me.HomeStateTextBox)
        Me.TabPage3.Controls.Add(HomeCityLabel)
        Me.TabPage3.Controls.Add(Me.HomeCityTextBox)
        Me.TabPage3.Controls.Add(HomeStreetLabel)
        Me.TabPage3.Controls.Add(Me.HomeStreetTextBox)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(492, 324)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Home"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'gobttn1
        '
        Me.gobttn1.Location = New System.Drawing.Point(457, 238)
        Me.gobttn1.Name = "gobttn1"
        Me.gobttn1.Size = New System.Drawing.Size(30, 21)
        Me.gobttn1.TabIndex = 18
        Me.gobttn1.Text = "Go"
        Me.gobttn1.UseVisualStyleBackColor = True
        '
        'HomeWebsiteTextBox
        '
        Me.HomeWebsiteTextBox.Location = New System.Drawing.Point(61, 239)
        Me.HomeWebsiteTextBox.Name = "HomeWebsiteTextBox"
        Me.HomeWebsiteTextBox.Size = New System.Drawing.Size(390, 20)
        Me.HomeWebsiteTextBox.TabIndex = 17
        '
        'HomeFaxTextBox
        '
        Me.HomeFaxTextBox.Location = New System.Drawing.Point(307, 128)
        Me.HomeFaxTextBox.Mask = "00000000000000000000"
        Me.HomeFaxTextBox.Name = "HomeFaxTextBox"
        Me.HomeFaxTextBox.Size = New System.Drawing.Size(150, 20)
        Me.HomeFaxTextBox.TabIndex = 15
        '
        'HomeCellTxtBox
        '
        Me.HomeCellTxtBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.ContactsBindingSource, "HomeCell", True))
        Me.HomeCellTxtBox.Location = New System.Drawing.Point(307, 102)
        Me.HomeCellTxtBox.Mask = "00000000000000000000"
        Me.HomeCellTxtBox.Name = "HomeCellTxtBox"
        Me.HomeCellTxtBox.Size = New System.Drawing.Size(150, 20)
        Me.HomeCellTxtBox.TabIndex = 13
        '
        'HomePhoneTxtBox
        '
        Me.HomePhoneTxtBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.ContactsBindingSource, "HomePhone", True))
        Me.HomePhoneTxtBox.Location = New System.Drawing.Point(307, 76)
        Me.HomePhoneTxtBox.Mask = "00000000000000000000"
        Me.HomePhoneTxtBox.Name = "HomePhoneTxtBox"
        Me.HomePhoneTxtBox.Size = New System.Drawing.Size(150, 20)
        Me.HomePhoneTxtBox.TabIndex = 11
        '
        'HomeZipTextBox
        '
        Me.HomeZipTextBox.Location = New System.Drawing.Point(61, 190)
        Me.HomeZipTextBox.Mask = "00000000000000000000"
        Me.HomeZipTextBox.Name = "HomeZipTextBox"
        Me.HomeZipTextBox.Size = New System.Drawing.Size(150, 20)
        Me.HomeZipTextBox.TabIndex = 9
        '
        'HomeCountryTextBox
        '
        Me.HomeCountryTextBox.Location = New System.Drawing.Point(61, 164)
        Me.HomeCountryTextBox.Name = "HomeCountryTextBox"
        Me.HomeCountryTextBox.Size = New System.Drawing.Size(150, 20)
        Me.HomeCountryTextBox.TabIndex = 7
        '
        'HomeStateTextBox
        '
        Me.HomeStateTextBox.Location = New System.Drawing.Point(61, 141)
        Me.HomeStateTextBox.Name = "HomeStateTextBox"
        Me.HomeStateTextBox.Size = New System.Drawing.Size(150, 20)
        Me.HomeStateTextBox.TabIndex = 5
        '
        'HomeCityTextBox
        '
        Me.HomeCityTextBox.Location = New System.Drawing.Point(61, 115)
        Me.HomeCityTextBox.Name = "HomeCityTextBox"
        Me.HomeCityTextBox.Size = New System.Drawing.Size(150, 20)
        Me.HomeCityTextBox.TabIndex = 3
        '
        'HomeStreetTextBox
        '
        Me.HomeStreetTextBox.Location = New System.Drawing.Point(61, 45)
        Me.HomeStreetTextBox.Multiline = True
        Me.HomeStreetTextBox.Name = "HomeStreetTextBox"
        Me.HomeStreetTextBox.Size = New System.Drawing.Size(150, 64)
        Me.HomeStreetTextBox.TabIndex = 1
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.gobttn2)
        Me.TabPage4.Controls.Add(WorkWebsiteLabel)
        Me.TabPage4.Controls.Add(Me.WorkWebsiteTextBox)
        Me.TabPage4.Controls.Add(WorkTitleLabel)
        Me.TabPage4.Controls.Add(Me.WorkTitleTextBox)
        Me.TabPage4.Controls.Add(WorkOfficeLabel)
        Me.TabPage4.Controls.Add(Me.WorkOfficeTextBox)
        Me.TabPage4.Controls.Add(WorkDepartmentLabel)
        Me.TabPage4.Controls.Add(Me.WorkDepartmentTextBox)
        Me.TabPage4.Controls.Add(WorkCompanyLabel)
        Me.TabPage4.Controls.Add(Me.WorkCompanyTxtBox)
        Me.TabPage4.Controls.Add(WorkFaxLabel)
        Me.TabPage4.Controls.Add(Me.WorkFaxTextBox)
        Me.TabPage4.Controls.Add(WorkCellLabel)
        Me.TabPage4.Controls.Add(Me.WorkCellTxtBox)
        Me.TabPage4.Controls.Add(WorkPhoneLabel)
        Me.TabPage4.Controls.Add(Me.WorkPhoneTxtBox)
        Me.TabPage4.Controls.Add(WorkZipLabel)
        Me.TabPage4.Controls.Add(Me.WorkZipTextBox)
        Me.TabPage4.Controls.Add(WorkCountryLabel)
        Me.TabPage4.Controls.Add(Me.WorkCountryTextBox)
        Me.TabPage4.Controls.Add(WorkStateLabel)
        Me.TabPage4.Controls.Add(Me.WorkStateTextBox)
        Me.TabPage4.Controls.Add(WorkCityLabel)
        Me.TabPage4.Controls.Add(Me.WorkCityTextBox)
        Me.TabPage4.Controls.Add(WorkStreetLabel)
        Me.TabPage4.Controls.Add(Me.WorkStreetTextBox)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(492, 324)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Work"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'gobttn2
        '
        Me.gobttn2.Location = New System.Drawing.Point(451, 251)
        Me.gobttn2.Name = "gobttn2"
        Me.gobttn2.Size = New System.Drawing.Size(35, 21)
        Me.gobttn2.TabIndex = 26
        Me.gobttn2.Text = "Go"
        Me.gobttn2.UseVisualStyleBackColor = True
        '
        'WorkWebsiteTextBox
        '
        Me.WorkWebsiteTextBox.Location = New System.Drawing.Point(58, 252)
        Me.WorkWebsiteTextBox.Name = "WorkWebsiteTextBox"
        Me.WorkWebsiteTextBox.Size = New System.Drawing.Size(387, 20)
        Me.WorkWebsiteTextBox.TabIndex = 25
        '
        'WorkTitleTextBox
        '
        Me.WorkTitleTextBox.Location = New System.Drawing.Point(313, 210)
        Me.WorkTitleTextBox.Name = "WorkTitleTextBox"
        Me.WorkTitleTextBox.Size = New System.Drawing.Size(150, 20)
        Me.WorkTitleTextBox.TabIndex = 23
        '
        'WorkOfficeTextBox
        '
        Me.WorkOfficeTextBox.Location = New System.Drawing.Point(313, 184)
        Me.WorkOfficeTextBox.Name = "WorkOfficeTextBox"
        Me.WorkOfficeTextBox.Size = New System.Drawing.Size(150, 20)
        Me.WorkOfficeTextBox.TabIndex = 21
        '
        'WorkDepartmentTextBox
        '
        Me.WorkDepartmentTextBox.Location = New System.Drawing.Point(313, 158)
        Me.WorkDepartmentTextBox.Name = "WorkDepartmentTextBox"
        Me.WorkDepartmentTextBox.Size = New System.Drawing.Size(150, 20)
        Me.WorkDepartmentTextBox.TabIndex = 19
        '
        'WorkCompanyTxtBox
        '
        Me.WorkCompanyTxtBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.ContactsBindingSource, "Company", True))
        Me.WorkCompanyTxtBox.Location = New System.Drawing.Point(313, 132)
        Me.WorkCompanyTxtBox.Name = "WorkCompanyTxtBox"
        Me.WorkCompanyTxtBox.Size = New System.Drawing.Size(150, 20)
        Me.WorkCompanyTxtBox.TabIndex = 17
        '
        'WorkFaxTextBox
        '
        Me.WorkFaxTextBox.Location = New System.Drawing.Point(313, 92)
        Me.WorkFaxTextBox.Mask = "00000000000000000000"
        Me.WorkFaxTextBox.Name = "WorkFaxTextBox"
        Me.WorkFaxTextBox.Size = New System.Drawing.Size(150, 20)
        Me.WorkFaxTextBox.TabIndex = 15
        '
        'WorkCellTxtBox
        '
        Me.WorkCellTxtBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.ContactsBindingSource, "BusinessCell", True))
        Me.WorkCellTxtBox.Location = New System.Drawing.Point(313, 66)
        Me.WorkCellTxtBox.Mask = "00000000000000000000"
        Me.WorkCellTxtBox.Name = "WorkCellTxtBox"
        Me.WorkCellTxtBox.Size = New System.Drawing.Size(150, 20)
        Me.WorkCellTxtBox.TabIndex = 13
        '
        'WorkPhoneTxtBox
        '
        Me.WorkPhoneTxtBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.ContactsBindingSource, "BusinessPhone", True))
        Me.WorkPhoneTxtBox.Location = New System.Drawing.Point(313, 40)
        Me.WorkPhoneTxtBox.Mask = "00000000000000000000"
        Me.WorkPhoneTxtBox.Name = "WorkPhoneTxtBox"
        Me.WorkPhoneTxtBox.Size = New System.Drawing.Size(150, 20)
        Me.WorkPhoneTxtBox.TabIndex = 11
        '
        'WorkZipTextBox
        '
        Me.WorkZipTextBox.Location = New System.Drawing.Point(66, 197)
        Me.WorkZipTextBox.Mask = "00000000000000000000"
        Me.WorkZipTextBox.Name = "WorkZipTextBox"
        Me.WorkZipTextBox.Size = New System.Drawing.Size(150, 20)
        Me.WorkZipTextBox.TabIndex = 9
        '
        'WorkCountryTextBox
        '
        Me.WorkCountryTextBox.Location = New System.Drawing.Point(66, 171)
        Me.WorkCountryTextBox.Name = "WorkCountryTextBox"
        Me.WorkCountryTextBox.Size = New System.Drawing.Size(150, 20)
        Me.WorkCountryTextBox.TabIndex = 7
        '
        'WorkStateTextBox
        '
        Me.WorkStateTextBox.Location = New System.Drawing.Point(66, 145)
        Me.WorkStateTextBox.Name = "WorkStateTextBox"
        Me.WorkStateTextBox.Size = New System.Drawing.Size(150, 20)
        Me.WorkStateTextBox.TabIndex = 5
        '
        'WorkCityTextBox
        '
        Me.WorkCityTextBox.Location = New System.Drawing.Point(66, 119)
        Me.WorkCityTextBox.Name = "WorkCityTextBox"
        Me.WorkCityTextBox.Size = New System.Drawing.Size(150, 20)
        Me.WorkCityTextBox.TabIndex = 3
        '
        'WorkStreetTextBox
        '
        Me.WorkStreetTextBox.Location = New System.Drawing.Point(66, 49)
        Me.WorkStreetTextBox.Multiline = True
        Me.WorkStreetTextBox.Name = "WorkStreetTextBox"
        Me.WorkStreetTextBox.Size = New System.Drawing.Size(150, 64)
        Me.WorkStreetTextBox.TabIndex = 1
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.Filter = resources.GetString("OpenFileDialog1.Filter")
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 1
        '
        'ContactsTableAdapter
        '
        Me.ContactsTableAdapter.ClearBeforeFill = True
        '
        'GroupsBindingSource
        '
        Me.GroupsBindingSource.DataMember = "Groups"
        Me.GroupsBindingSource.DataSource = Me.ContactsDataSet
        '
        'GroupsTableAdapter
        '
        Me.GroupsTableAdapter.ClearBeforeFill = True
        '
        'Dialog1
        '
        Me.AcceptButton = Me.savecontactbttn
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(500, 384)
        Me.ControlBox = False
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Dialog1"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "SydaVan Contacts (Beta)"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        CType(Me.ContactsBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ContactsDataSet, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStripContainer1.BottomToolStripPanel.ResumeLayout(False)
        Me.ToolStripContainer1.BottomToolStripPanel.PerformLayout()
        Me.ToolStripContainer1.ContentPanel.ResumeLayout(False)
        Me.ToolStripContainer1.ResumeLayout(False)
        Me.ToolStripContainer1.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        CType(Me.ContactPicture, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        CType(Me.GroupsBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents savecontactbttn As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents WorkCompanyTextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents WorkCellTextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents HomeCellTextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents FullNameTextBox As System.Windows.Forms.TextBox
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents EmailListBox As System.Windows.Forms.ListBox
    Friend WithEvents cancelemail As System.Windows.Forms.Button
    Friend WithEvents EmailTxtBox As System.Windows.Forms.TextBox
    Friend WithEvents cancelemailedit As System.Windows.Forms.Button
    Friend WithEvents saveemail As System.Windows.Forms.Button
    Friend WithEvents editemailbttn As System.Windows.Forms.Button
    Friend WithEvents removeemail As System.Windows.Forms.Button
    Friend WithEvents addemail As System.Windows.Forms.Button
    Friend WithEvents SaveContactAsTxtBox As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GenderTextBox As System.Windows.Forms.ComboBox
    Friend WithEvents BirthDayTextBox As System.Windows.Forms.DateTimePicker
    Friend WithEvents NickNameTextBox As System.Windows.Forms.TextBox
    Friend WithEvents PersonalTitleTextBox As System.Windows.Forms.TextBox
    Friend WithEvents LastNameTextBox As System.Windows.Forms.TextBox
    Friend WithEvents MiddleNameTextBox As System.Windows.Forms.TextBox
    Friend WithEvents FirstNameTextBox As System.Windows.Forms.TextBox
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents gobttn1 As System.Windows.Forms.Button
    Friend WithEvents HomeWebsiteTextBox As System.Windows.Forms.TextBox
    Friend WithEvents HomeFaxTextBox As System.Windows.Forms.MaskedTextBox
    Friend WithEvents HomeCellTxtBox As System.Windows.Forms.MaskedTextBox
    Friend WithEvents HomePhoneTxtBox As System.Windows.Forms.MaskedTextBox
    Friend WithEvents HomeZipTextBox As System.Windows.Forms.MaskedTextBox
    Friend WithEvents HomeCountryTextBox As System.Windows.Forms.TextBox
    Friend WithEvents HomeStateTextBox As System.Windows.Forms.TextBox
    Friend WithEvents HomeCityTextBox As System.Windows.Forms.TextBox
    Friend WithEvents HomeStreetTextBox As System.Windows.Forms.TextBox
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents gobttn2 As System.Windows.Forms.Button
    Friend WithEvents WorkWebsiteTextBox As System.Windows.Forms.TextBox
    Friend WithEvents WorkTitleTextBox As System.Windows.Forms.TextBox
    Friend WithEvents WorkOfficeTextBox As System.Windows.Forms.TextBox
    Friend WithEvents WorkDepartmentTextBox As System.Windows.Forms.TextBox
    Friend WithEvents WorkCompanyTxtBox As System.Windows.Forms.TextBox
    Friend WithEvents WorkFaxTextBox As System.Windows.Forms.MaskedTextBox
    Friend WithEvents WorkCellTxtBox As System.Windows.Forms.MaskedTextBox
    Friend WithEvents WorkPhoneTxtBox As System.Windows.Forms.MaskedTextBox
    Friend WithEvents WorkZipTextBox As System.Windows.Forms.MaskedTextBox
    Friend WithEvents WorkCountryTextBox As System.Windows.Forms.TextBox
    Friend WithEvents WorkStateTextBox As System.Windows.Forms.TextBox
    Friend WithEvents WorkCityTextBox As System.Windows.Forms.TextBox
    Friend WithEvents WorkStreetTextBox As System.Windows.Forms.TextBox
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents ContactsDataSet As PelbeVik.ContactsDataSet
    Friend WithEvents ContactsBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents ContactsTableAdapter As PelbeVik.ContactsDataSetTableAdapters.ContactsTableAdapter
    Friend WithEvents ContactPicture As System.Windows.Forms.PictureBox
    Friend WithEvents showgroupsbttn As System.Windows.Forms.Button
    Friend WithEvents ToolStripContainer1 As System.Windows.Forms.ToolStripContainer
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ImageCtxMenu As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents changepic As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents resetpic As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GroupsBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents GroupsTableAdapter As PelbeVik.ContactsDataSetTableAdapters.GroupsTableAdapter
    Friend WithEvents EmailTxtBox2 As System.Windows.Forms.TextBox
    Friend WithEvents CreatedUnderTxtBox As System.Windows.Forms.TextBox

End Class
