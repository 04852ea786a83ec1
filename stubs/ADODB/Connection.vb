' Stand-in for ADODB.Connection. It opens the SQLite file named by the connection string's
' "Data Source=" (a Jet string: provider, mode and password are not used). The code builds the path
' with "\", which becomes the platform's separator. A missing file is an error, as with Jet.
Public Class Connection
    Friend Sqlite As SqliteConnection

    Public Property ConnectionString As String = ""
    Public Property CursorLocation As CursorLocationEnum

    Public Sub Open(Optional ByVal ConnectionString As String = "", Optional ByVal UserID As String = "", Optional ByVal Password As String = "", Optional ByVal Options As Integer = -1)
        If ConnectionString <> "" Then Me.ConnectionString = ConnectionString
        Dim File As String = Regex.Match(Me.ConnectionString, "Data Source\s*=\s*([^;]*)", RegexOptions.IgnoreCase).Groups(1).Value.Trim()
        Sqlite = New SqliteConnection("Data Source=" & File.Replace("\"c, IO.Path.DirectorySeparatorChar) & ";FailIfMissing=True")
        Sqlite.Open()
    End Sub

    ' Jet accepts "DELETE * FROM", SQLite only "DELETE FROM".
    Public Sub Execute(ByVal CommandText As String)
        Using Comando As New SqliteCommand(Regex.Replace(CommandText, "^\s*DELETE\s+\*\s+FROM\b", "DELETE FROM", RegexOptions.IgnoreCase), Sqlite)
            Comando.ExecuteNonQuery()
        End Using
    End Sub

    Public Sub Close()
        Sqlite.Dispose()
        Sqlite = Nothing
    End Sub
End Class
