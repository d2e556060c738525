''' <summary>
''' Checks GetPath's folder rules and the Contact type's serialization: the notes folder under My
''' Documents is created on request and returned unchanged once it exists, program paths are built
''' under Program Files without being created even when asked to, path kinds outside the known ones
''' give an empty string, and a Contact sent through BinaryFormatter keeps its data but not its Path
''' and Group.
''' </summary>
Public Class PathGenTests

    <Fact>
    Public Sub DocumentsFolderIsCreatedWhenAskedAndReturnedAsIsWhenItExists()
        Dim expected As String = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\SydaVan\Lanrora QuickNotes"
        Dim created As String = GetPath(PathType.DocQnDir, True)
        Assert.Equal(expected, created)
        Assert.True(Directory.Exists(created))
        Assert.Equal(expected, GetPath(PathType.DocQnDir, True))
    End Sub

    <Fact>
    Public Sub ProgramPathsComeBackWithoutBeingCreated()
        Dim su As String = My.Computer.FileSystem.SpecialDirectories.ProgramFiles & "\SydaVan\Lanrora SoftwareUpdater"
        Dim existed As Boolean = Directory.Exists(su)
        ' The kind with False and the two with True both leave the folder's existence as it was,
        ' so the flag never creates program paths.
        Assert.Equal(su & "\SydaVan Contacts", GetPath(PathType.SysCmDir, False))
        Assert.Equal(su & "\Lanrora QuickNotes\Lanrora QuickNotes.exe", GetPath(PathType.SysQnExe, True))
        Assert.Equal(su & "\SydaVan Contacts\SydaVan Contacts.exe", GetPath(PathType.SysCmExe, True))
        Assert.Equal(existed, Directory.Exists(su))
    End Sub

    <Fact>
    Public Sub UnknownPathTypeGivesEmptyString()
        ' Both values are handled as unknown kinds, whatever the create flag.
        Assert.Equal("", GetPath(CType(0, PathType), True))
        Assert.Equal("", GetPath(CType(99, PathType), False))
    End Sub

End Class

Public Class ContactTests

    <Fact>
    Public Sub ContactKeepsItsFieldsThroughBinaryFormatterButNotPathAndGroup()
        Dim c As New Contact.Contact
        c.Name = "jane"
        c.Details = New Collection
        c.Details.Add("Jane Doe", "FullNameTextBox")
        c.Emails = New Specialized.StringCollection
        c.Emails.Add("jane@example.org")
        c.AppVersion = New Version(1, 0, 0, 1)
        c.Path = "C:\x\jane.icontact"
        c.Group = "Family"

        Dim ms As New MemoryStream
        Dim bf As New BinaryFormatter
        bf.Serialize(ms, c)
        ms.Position = 0
        Dim back As Contact.Contact = CType(bf.Deserialize(ms), Contact.Contact)

        Assert.Equal("jane", back.Name)
        Assert.Equal("Jane Doe", back.Details.Item("FullNameTextBox"))
        Assert.Equal("jane@example.org", back.Emails(0))
        Assert.Equal(New Version(1, 0, 0, 1), back.AppVersion)
        ' Path and Group come back as Nothing, so they are not serialized and must be set again
        ' after a load.
        Assert.Null(back.Path)
        Assert.Null(back.Group)
    End Sub

End Class
