Imports Mono.Data.Sqlite

' A fresh Dati2017 database for a test: the schema that 001 ships (Dati2017.sql, copied to the
' test output folder) run into Dati2017.mdb in a new temporary folder. Returns the file's path.
Module BancaDati
    Function NuovaBancaDati() As String
        Dim Cartella As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Directory.CreateDirectory(Cartella)
        Dim File As String = Path.Combine(Cartella, "Dati2017.mdb")
        Dim Schema As String = IO.File.ReadAllText(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Dati2017.sql"))
        Using Cn As New SqliteConnection("Data Source=" & File), Comando As New SqliteCommand(Schema, Cn)
            Cn.Open()
            Comando.ExecuteNonQuery()
        End Using
        Return File
    End Function
End Module
