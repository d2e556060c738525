' Stand-in for SQL Server Express, which does not run on Linux. The TableAdapters keep the
' SqlConnection that the forms give a SQL Server connection string; this adapter opens the file that
' the string names by AttachDbFilename as a SQLite database (Mono.Data.Sqlite), fills a table from
' its SELECT and writes a table's changes back through a command builder. Native SQLite does not see
' MONO_IOMAP, so the backslashes in the file name are mapped here.
Public Class DataAdapter

    Private ReadOnly selectText As String
    Private ReadOnly connection As System.Data.SqlClient.SqlConnection

    Public Sub New(ByVal selectCommandText As String, ByVal connection As System.Data.SqlClient.SqlConnection)
        Me.selectText = selectCommandText
        Me.connection = connection
    End Sub

    Public Function Fill(ByVal dataTable As DataTable) As Integer
        Using db As Mono.Data.Sqlite.SqliteConnection = Me.Open(), adapter As New Mono.Data.Sqlite.SqliteDataAdapter(Me.selectText, db)
            Return adapter.Fill(dataTable)
        End Using
    End Function

    Public Function Update(ByVal dataTable As DataTable) As Integer
        Using db As Mono.Data.Sqlite.SqliteConnection = Me.Open(), adapter As New Mono.Data.Sqlite.SqliteDataAdapter(Me.selectText, db), builder As New Mono.Data.Sqlite.SqliteCommandBuilder(adapter)
            Return adapter.Update(dataTable)
        End Using
    End Function

    ' Like SQL Server attaching the .mdf, a missing file is an error rather than a new database.
    Private Function Open() As Mono.Data.Sqlite.SqliteConnection
        Dim file As String = New System.Data.SqlClient.SqlConnectionStringBuilder(Me.connection.ConnectionString).AttachDBFilename
        Dim cs As New Mono.Data.Sqlite.SqliteConnectionStringBuilder()
        cs.DataSource = file.Replace("\"c, IO.Path.DirectorySeparatorChar)
        cs.FailIfMissing = True
        Dim db As New Mono.Data.Sqlite.SqliteConnection(cs.ToString())
        db.Open()
        ' SQLite leaves foreign keys off unless each connection asks; the schema's cascades need them.
        Using pragma As Mono.Data.Sqlite.SqliteCommand = db.CreateCommand()
            pragma.CommandText = "PRAGMA foreign_keys = ON"
            pragma.ExecuteNonQuery()
        End Using
        Return db
    End Function

End Class
