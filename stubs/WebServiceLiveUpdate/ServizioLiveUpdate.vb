' Stand-in for the LiveUpdate web service (ServizioLiveUpdate) that ElvaRo queries.
' A small working replacement of the update server: the releases live in a DataSet XML file on this
' machine (table Release: NomeProgramma, DataInizioValitida, Priorita, RelDisponibile,
' URLAggiornamento), and the query's WHERE and ORDER BY are applied to it with DataTable.Select.
' The file is the setting ElvaRo/LiveUpdate/FileRilasci, else Release.xml in the program's folder.
Imports System.Text.RegularExpressions

Public Class ServizioLiveUpdate
    Implements IDisposable

    Public Function RestituisciDataset(ByVal StringaSQL As String, ByVal NomeTabella As String) As DataSet
        Dim Fonte As New DataSet
        Dim Risposta As New DataSet
        Dim Sql As Match = Regex.Match(StringaSQL, "^\s*SELECT\s+\*\s+FROM\s+\[?(\w+)\]?(?:\s+WHERE\s+(.*?))?(?:\s+ORDER\s+BY\s+(.*?))?\s*;?\s*$", RegexOptions.IgnoreCase Or RegexOptions.Singleline)
        If Not Sql.Success Then Throw New ArgumentException("Query non supportata: " & StringaSQL)

        Fonte.ReadXml(FileRilasci(), XmlReadMode.ReadSchema)
        Dim Tabella As DataTable = Fonte.Tables(Sql.Groups(1).Value)
        Dim Risultato As DataTable = Tabella.Clone()
        Risultato.TableName = NomeTabella
        For Each Riga As DataRow In Tabella.Select(Sql.Groups(2).Value, Sql.Groups(3).Value)
            Risultato.ImportRow(Riga)
        Next
        Risposta.Tables.Add(Risultato)
        Return Risposta
    End Function

    Private Shared Function FileRilasci() As String
        Return GetSetting("ElvaRo", "LiveUpdate", "FileRilasci", Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Release.xml"))
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
    End Sub
End Class
