''' <summary>
''' Holds one contact's name, details collection, email list and a Version as a serializable record.
''' Path and Group are skipped during serialization, so after deserialization they are Nothing until
''' the caller sets them again. Each property only reads or writes its backing field, with no
''' checks.
''' </summary>
<Serializable()> Public Class Contact
#Region "Not Saved"
    ''' <summary>
    ''' The NonSerialized attribute applies to both fields declared on this line.
    ''' </summary>
    <NonSerialized()> Private PathProperty, GroupProperty As String

    Public Property Path() As String
        Get
            Return PathProperty
        End Get
        Set(ByVal value As String)
            PathProperty = value
        End Set
    End Property

    Public Property Group() As String
        Get
            Return GroupProperty
        End Get
        Set(ByVal value As String)
            GroupProperty = value
        End Set
    End Property
#End Region

    Private NameProperty As String
    ''' <summary>
    ''' Details and Emails start as Nothing, so callers must check for Nothing before reading them.
    ''' </summary>
    Private DetailsProperty As Collection = Nothing
    Private EmailsProperty As System.Collections.Specialized.StringCollection = Nothing
    Private AppVersionProperty As Version


    Public Property Name() As String
        Get
            Return NameProperty
        End Get
        Set(ByVal value As String)
            NameProperty = value
        End Set
    End Property
    Public Property Details() As Collection
        Get
            ' Returns the stored reference, so changes to the returned collection alter this
            ' contact.
            Return DetailsProperty
        End Get
        Set(ByVal value As Collection)
            DetailsProperty = value
        End Set
    End Property
    Public Property Emails() As System.Collections.Specialized.StringCollection
        Get
            Return EmailsProperty
        End Get
        Set(ByVal value As System.Collections.Specialized.StringCollection)
            EmailsProperty = value
        End Set
    End Property
    Public Property AppVersion() As Version
        Get
            Return AppVersionProperty
        End Get
        Set(ByVal value As Version)
            AppVersionProperty = value
        End Set
    End Property

End Class
