''' <summary>
''' The contacts database as the forms bind it: table Groups, keyed by GroupName, and table
''' Contacts, where SavedAs is unique within the group that the contact is CreatedUnder.
''' </summary>
<System.ComponentModel.DesignerCategory("code")> _
Partial Public Class ContactsDataSet
    Inherits System.Data.DataSet

    ''' <summary>
    ''' Holds the same table that is added to Tables in the constructor, so the typed property and
    ''' the DataSet's own Tables collection both refer to one object.
    ''' </summary>
    Private tableGroups As GroupsDataTable
    Private tableContacts As ContactsDataTable

    ''' <summary>
    ''' Both tables are created and added here, so every instance starts with Groups and Contacts
    ''' empty but with their columns and keys in place.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        Me.DataSetName = "ContactsDataSet"
        Me.tableGroups = New GroupsDataTable
        Me.tableContacts = New ContactsDataTable
        Me.Tables.Add(Me.tableGroups)
        Me.Tables.Add(Me.tableContacts)
    End Sub

    Public ReadOnly Property Groups() As GroupsDataTable
        Get
            Return Me.tableGroups
        End Get
    End Property

    Public ReadOnly Property Contacts() As ContactsDataTable
        Get
            Return Me.tableContacts
        End Get
    End Property

    ''' <summary>
    ''' The primary key on GroupName makes a second row with the same group name raise a
    ''' ConstraintException when it is added to the table.
    ''' </summary>
    Public Class GroupsDataTable
        Inherits System.Data.DataTable

        Public Sub New()
            MyBase.New("Groups")
            Me.Columns.Add("GroupName", GetType(String))
            Me.PrimaryKey = New DataColumn() {Me.Columns("GroupName")}
        End Sub
    End Class

    ''' <summary>
    ''' The key pairs CreatedUnder with SavedAs, so "Ann" may exist under both "Work" and "Family",
    ''' but a second "Ann" under "Work" is rejected with a ConstraintException.
    ''' </summary>
    Public Class ContactsDataTable
        Inherits System.Data.DataTable

        Public Sub New()
            MyBase.New("Contacts")
            Dim name As String
            ' All nine columns are strings, and their order matches the column list in
            ' ContactsTableAdapter's SELECT text.
            For Each name In New String() {"SavedAs", "FullName", "Email", "BusinessPhone", "BusinessCell", "HomePhone", "HomeCell", "Company", "CreatedUnder"}
                Me.Columns.Add(name, GetType(String))
            Next
            Me.PrimaryKey = New DataColumn() {Me.Columns("CreatedUnder"), Me.Columns("SavedAs")}
        End Sub
    End Class

End Class

Namespace ContactsDataSetTableAdapters

    ''' <summary>
    ''' Fills and updates table Groups. Connection carries the SQL Server connection string; the
    ''' SQL Server Express stand-in opens the database it names.
    ''' </summary>
    <System.ComponentModel.DesignerCategory("code")> _
    Partial Public Class GroupsTableAdapter
        Inherits System.ComponentModel.Component

        ''' <summary>
        ''' The connection string is empty until a caller sets it; Dialog1 sets it from
        ''' Form1.DbConnection before the first Fill.
        ''' </summary>
        Public Property Connection As New System.Data.SqlClient.SqlConnection
        Public Property ClearBeforeFill As Boolean = True

        ''' <summary>
        ''' When ClearBeforeFill is True, the table is emptied first, so the rows afterwards are
        ''' exactly those the query returns. The count that the adapter reports is returned
        ''' unchanged.
        ''' </summary>
        Public Function Fill(ByVal dataTable As ContactsDataSet.GroupsDataTable) As Integer
            If Me.ClearBeforeFill = True Then
                dataTable.Clear()
            End If
            Return New SqlExpress.DataAdapter("SELECT GroupName FROM Groups", Me.Connection).Fill(dataTable)
        End Function

        ''' <summary>
        ''' A fresh adapter is built over the same SELECT text that Fill uses, so Update works on
        ''' the same column list that was read.
        ''' </summary>
        Public Function Update(ByVal dataTable As ContactsDataSet.GroupsDataTable) As Integer
            Return New SqlExpress.DataAdapter("SELECT GroupName FROM Groups", Me.Connection).Update(dataTable)
        End Function
    End Class

    ''' <summary>
    ''' Fills and updates table Contacts, in the same way as GroupsTableAdapter.
    ''' </summary>
    <System.ComponentModel.DesignerCategory("code")> _
    Partial Public Class ContactsTableAdapter
        Inherits System.ComponentModel.Component

        ''' <summary>
        ''' Lists the columns in the same order as ContactsDataTable's constructor, so the filled
        ''' columns line up by name with the typed table.
        ''' </summary>
        Private Const SelectText As String = "SELECT SavedAs, FullName, Email, BusinessPhone, BusinessCell, HomePhone, HomeCell, Company, CreatedUnder FROM Contacts"

        Public Property Connection As New System.Data.SqlClient.SqlConnection
        Public Property ClearBeforeFill As Boolean = True

        Public Function Fill(ByVal dataTable As ContactsDataSet.ContactsDataTable) As Integer
            If Me.ClearBeforeFill = True Then
                dataTable.Clear()
            End If
            Return New SqlExpress.DataAdapter(SelectText, Me.Connection).Fill(dataTable)
        End Function

        Public Function Update(ByVal dataTable As ContactsDataSet.ContactsDataTable) As Integer
            Return New SqlExpress.DataAdapter(SelectText, Me.Connection).Update(dataTable)
        End Function
    End Class

End Namespace
