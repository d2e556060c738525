''' <summary>
''' Maps each PathType value to a folder or executable path under the user's Documents or Program
''' Files folder. When CreateDir is true, GetPath also makes sure the folder exists and marks it
''' Hidden. The executable cases return straight away and skip that step. Any exception shows an
''' error dialog, and the method then returns "".
''' </summary>
Public Class Generator

    ''' <summary>
    ''' An unmatched PathType value, such as 0, leaves strPath empty, so neither inner Return runs
    ''' and the method falls through to return "". CreateDir has no effect in that case.
    ''' </summary>
    Public Shared Function GetPath(ByVal PathType As PathType, Optional ByVal CreateDir As Boolean = True) As String
        Try
            Dim strPath As String = ""

            If PathType = PathType.DocCompanyDir Then
                strPath = My.Computer.FileSystem.SpecialDirectories.MyDocuments + "\" + "SydaVan"
            ElseIf PathType = PathType.SysCompanyDir Then
                strPath = My.Computer.FileSystem.SpecialDirectories.ProgramFiles + "\" + "SydaVan"
            ElseIf PathType = PathType.SysSuDir Then
                strPath = My.Computer.FileSystem.SpecialDirectories.ProgramFiles + "\" + "SydaVan" + "\" + "Lanrora SoftwareUpdater"

            ElseIf PathType = PathType.DocQnDir Then
                strPath = My.Computer.FileSystem.SpecialDirectories.MyDocuments + "\" + "SydaVan" + "\" + "Lanrora QuickNotes"
            ElseIf PathType = PathType.SysQnDir Then
                strPath = My.Computer.FileSystem.SpecialDirectories.ProgramFiles + "\" + "SydaVan" + "\" + "Lanrora SoftwareUpdater" + "\" + "Lanrora QuickNotes"
            ElseIf PathType = PathType.SysQnExe Then
                ' Executable paths return here, before the directory block, so nothing is created
                ' or hidden for them whatever CreateDir is.
                Return My.Computer.FileSystem.SpecialDirectories.ProgramFiles + "\" + "SydaVan" + "\" + "Lanrora SoftwareUpdater" + "\" + "Lanrora QuickNotes" + "\" + "Lanrora QuickNotes.exe"

            ElseIf PathType = PathType.DocCmContactsDir Then
                strPath = My.Computer.FileSystem.SpecialDirectories.MyDocuments + "\" + "SydaVan" + "\" + "SydaVan Contacts" + "\" + "Contacts"
            ElseIf PathType = PathType.SysCmDir Then
                strPath = My.Computer.FileSystem.SpecialDirectories.ProgramFiles + "\" + "SydaVan" + "\" + "Lanrora SoftwareUpdater" + "\" + "SydaVan Contacts"
            ElseIf PathType = PathType.SysCmExe Then
                Return My.Computer.FileSystem.SpecialDirectories.ProgramFiles + "\" + "SydaVan" + "\" + "Lanrora SoftwareUpdater" + "\" + "SydaVan Contacts" + "\" + "SydaVan Contacts.exe"
            ElseIf PathType = PathType.DocCmTempDir Then
                strPath = My.Computer.FileSystem.SpecialDirectories.MyDocuments + "\" + "SydaVan" + "\" + "SydaVan Contacts" + "\" + "temp"
            End If

            ' This block is the only place a non-empty folder path is returned, so CreateDir
            ' decides only whether the folder is touched on disk.
            If CreateDir = True Then
                If Not String.IsNullOrEmpty(strPath) Then
                    Dim diCheck As New IO.DirectoryInfo(strPath)
                    If IO.Directory.Exists(strPath) = False Then
                        IO.Directory.CreateDirectory(strPath)
                        ' Assigning Hidden replaces the folder's whole attribute set rather than
                        ' adding a flag, so other attributes such as ReadOnly are cleared.
                        diCheck.Attributes = IO.FileAttributes.Hidden
                    ElseIf IO.Directory.Exists(strPath) = True Then
                        ' Folders that already exist are re-marked Hidden on every call with
                        ' CreateDir true.
                        diCheck.Attributes = IO.FileAttributes.Hidden
                    End If
                    Return strPath
                End If
            ElseIf CreateDir = False Then
                If Not String.IsNullOrEmpty(strPath) Then
                    Return strPath
                End If
            End If
        Catch ex As Exception
            MessageBox.Show("Could not create the directory." + vbNewLine + "Error: " + ex.Message, "Error Occoured", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Return ""
    End Function

#Region " Public Enumerations "

    ''' <summary>
    ''' Numbering starts at 1, so the enum's default value of 0 matches no branch in GetPath.
    ''' </summary>
    Public Enum PathType
        DocCompanyDir = 1
        SysCompanyDir = 2
        SysSuDir = 3

        DocQnDir = 4
        SysQnDir = 5
        SysQnExe = 6

        DocCmContactsDir = 7
        DocCmTempDir = 8
        SysCmDir = 9
        SysCmExe = 10
    End Enum

#End Region

End Class
