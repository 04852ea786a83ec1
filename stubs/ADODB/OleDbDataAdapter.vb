' Stand-in for System.Data.OleDb.OleDbDataAdapter.Fill(DataSet, ADO Recordset, table), which Mono
' lacks. The code names it OleDb.OleDbDataAdapter: this root namespace OleDb is found before the one
' in System.Data. Fill copies the recordset's rows, from the current one to the end, into the
' DataSet's table, its columns typed as the database gives them, and returns how many it copied.
Namespace Global.OleDb
    Public Class OleDbDataAdapter
        Public Function Fill(ByVal dataSet As DataSet, ByVal ADODBRecordSet As ADODB.Recordset, ByVal srcTable As String) As Integer
            Dim Tabella As DataTable = dataSet.Tables(srcTable)
            If Tabella Is Nothing Then Tabella = dataSet.Tables.Add(srcTable)
            For I = 0 To ADODBRecordSet.Nomi.Length - 1
                If Not Tabella.Columns.Contains(ADODBRecordSet.Nomi(I)) Then Tabella.Columns.Add(ADODBRecordSet.Nomi(I), ADODBRecordSet.Tipi(I))
            Next
            Dim Righe As Integer = 0
            Do While Not ADODBRecordSet.EOF
                Dim Riga As DataRow = Tabella.NewRow()
                For Each Nome In ADODBRecordSet.Nomi
                    Riga(Nome) = ADODBRecordSet(Nome).Value
                Next
                Tabella.Rows.Add(Riga)
                Righe += 1
                ADODBRecordSet.MoveNext()
            Loop
            Return Righe
        End Function
    End Class
End Namespace
