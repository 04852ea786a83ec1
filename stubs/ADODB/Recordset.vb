' Stand-in for ADODB.Recordset, Fields and Field. Open reads the whole result into memory and closes
' the SQLite reader at once; cursor and lock types make no difference. Field names are found without
' regard to case, the first of a repeated name winning. A recordset on one table
' (SELECT ... FROM T [WHERE ...] [ORDER BY ...]) can be changed: AddNew gives the AutoNumber at once, as
' Jet does, and Update inserts the row or updates it by rowid, then reads it back and stays on it.
Public Class Recordset
    Private Connessione As Connection
    Private Tabella As String
    Private Colonne As String
    Friend Nomi As String()
    Friend Tipi As Type()
    ' Each row holds the values of Nomi, then its rowid (Nothing for a row not yet inserted).
    Private Righe As List(Of Object())
    Private Posizione As Integer
    Private ReadOnly Modificati As New List(Of Integer)

    Public ReadOnly Property Fields As Fields

    Public Sub New()
        Fields = New Fields(Me)
    End Sub

    Default Public ReadOnly Property Item(ByVal Nome As String) As Field
        Get
            Return Fields(Nome)
        End Get
    End Property

    Public Sub Open(ByVal Source As Object, Optional ByVal ActiveConnection As Connection = Nothing, Optional ByVal CursorType As CursorTypeEnum = CursorTypeEnum.adOpenForwardOnly, Optional ByVal LockType As LockTypeEnum = LockTypeEnum.adLockReadOnly, Optional ByVal Options As Integer = -1)
        Dim Sql As String
        Dim Valori As New List(Of Object)
        If TypeOf Source Is Command Then
            Dim Cmd As Command = Source
            Sql = Cmd.CommandText
            Connessione = Cmd.ActiveConnection
            Valori.AddRange(Cmd.Parameters.Elenco.Select(Function(P) P.Valore))
        Else
            Sql = Source
            Connessione = ActiveConnection
        End If
        Dim Singola As Match = Regex.Match(Sql, "^\s*SELECT\s+([^()]+?)\s+FROM\s+\[?(\w+)\]?(\s+(?:WHERE|ORDER\s+BY)\s.*)?\s*$", RegexOptions.IgnoreCase Or RegexOptions.Singleline)
        Tabella = Nothing
        If Singola.Success Then
            Colonne = Singola.Groups(1).Value
            Tabella = Singola.Groups(2).Value
            Sql = "SELECT " & Colonne & ", rowid FROM [" & Tabella & "]" & Singola.Groups(3).Value
        End If
        Righe = New List(Of Object())
        Posizione = 0
        Modificati.Clear()
        Using Comando = NuovoComando(Sql, Valori), Lettore = Comando.ExecuteReader()
            Dim N As Integer = Lettore.FieldCount - If(Tabella Is Nothing, 0, 1)
            ReDim Nomi(N - 1), Tipi(N - 1)
            For I = 0 To N - 1
                Nomi(I) = Lettore.GetName(I)
                Tipi(I) = Lettore.GetFieldType(I)
            Next
            While Lettore.Read()
                Dim Riga(N) As Object
                For I = 0 To Lettore.FieldCount - 1
                    Riga(I) = Lettore.GetValue(I)
                Next
                Righe.Add(Riga)
            End While
        End Using
    End Sub

    Public ReadOnly Property EOF As Boolean
        Get
            Return Posizione >= Righe.Count
        End Get
    End Property

    ''' <summary>
    ''' The count of rows read, for every cursor type; ADO gives -1 when it cannot tell, as with a
    ''' forward-only cursor.
    ''' </summary>
    Public ReadOnly Property RecordCount As Integer
        Get
            Return Righe.Count
        End Get
    End Property

    ''' <summary>
    ''' Past the last row the position keeps growing while EOF stays True, where ADO raises an
    ''' error. Pending changes also stay unwritten here, where ADO calls Update when the cursor
    ''' leaves an edited row.
    ''' </summary>
    Public Sub MoveNext()
        Posizione += 1
    End Sub

    Public Sub MoveFirst()
        Posizione = 0
    End Sub

    Public Sub MoveLast()
        Posizione = Righe.Count - 1
    End Sub

    Public Sub AddNew()
        Dim Riga(Nomi.Length) As Object
        For I = 0 To Nomi.Length - 1
            Riga(I) = DBNull.Value
        Next
        Righe.Add(Riga)
        Posizione = Righe.Count - 1
        ' Changes pending on the row left behind are dropped here, where ADO first saves them with
        ' an implicit Update.
        Modificati.Clear()
        ' The next AutoNumber comes from sqlite_sequence, so numbers of deleted rows are not reused.
        Dim Schema As String
        Using Comando = NuovoComando("SELECT sql FROM sqlite_master WHERE type='table' AND name=? COLLATE NOCASE", {Tabella})
            Schema = Comando.ExecuteScalar() & ""
        End Using
        Dim Contatore As Match = Regex.Match(Schema, "(\w+)\]?\s+INTEGER\s+PRIMARY\s+KEY\s+AUTOINCREMENT", RegexOptions.IgnoreCase)
        If Contatore.Success AndAlso Nomi.Contains(Contatore.Groups(1).Value, StringComparer.OrdinalIgnoreCase) Then
            Dim Campo As String = Contatore.Groups(1).Value
            Using Comando = NuovoComando("SELECT COALESCE(MAX(n), 0) + 1 FROM (SELECT seq AS n FROM sqlite_sequence WHERE name=? COLLATE NOCASE UNION ALL SELECT MAX([" & Campo & "]) FROM [" & Tabella & "])", {Tabella})
                Fields(Campo).Value = Comando.ExecuteScalar()
            End Using
        End If
    End Sub

    Public Sub Update()
        Dim Riga As Object() = Righe(Posizione)
        Dim Valori As List(Of Object) = Modificati.Select(Function(I) Riga(I)).ToList()
        Dim Assegnati As String() = Modificati.Select(Function(I) "[" & Nomi(I) & "]").ToArray()
        Dim Sql As String = Nothing
        If Riga(Nomi.Length) Is Nothing Then
            Sql = "INSERT INTO [" & Tabella & "] DEFAULT VALUES"
            If Assegnati.Length > 0 Then Sql = "INSERT INTO [" & Tabella & "] (" & Join(Assegnati, ", ") & ") VALUES (" & Join(Assegnati.Select(Function(C) "?").ToArray(), ", ") & ")"
        ElseIf Assegnati.Length > 0 Then
            Sql = "UPDATE [" & Tabella & "] SET " & Join(Assegnati, "=?, ") & "=? WHERE rowid=?"
            Valori.Add(Riga(Nomi.Length))
        End If
        If Sql IsNot Nothing Then
            Using Comando = NuovoComando(Sql, Valori)
                Comando.ExecuteNonQuery()
            End Using
            If Riga(Nomi.Length) Is Nothing Then
                Using Comando = NuovoComando("SELECT last_insert_rowid()", {})
                    Riga(Nomi.Length) = Comando.ExecuteScalar()
                End Using
            End If
        End If
        Modificati.Clear()
        Using Comando = NuovoComando("SELECT " & Colonne & ", rowid FROM [" & Tabella & "] WHERE rowid=?", {Riga(Nomi.Length)}), Lettore = Comando.ExecuteReader()
            Lettore.Read()
            For I = 0 To Nomi.Length
                Riga(I) = Lettore.GetValue(I)
            Next
        End Using
    End Sub

    Public Sub Close()
        Righe = Nothing
        Tabella = Nothing
    End Sub

    Friend Function Indice(ByVal Nome As String) As Integer
        Dim I As Integer = Array.FindIndex(Nomi, Function(N) String.Equals(N, Nome, StringComparison.OrdinalIgnoreCase))
        ' ADO raises a COM error for an unknown name. This throws an IndexOutOfRangeException
        ' instead, which a Catch for COMException does not take.
        If I < 0 Then Throw New IndexOutOfRangeException("Item cannot be found in the collection: " & Nome)
        Return I
    End Function

    Friend Property Valore(ByVal I As Integer) As Object
        Get
            Return Righe(Posizione)(I)
        End Get
        Set(ByVal value As Object)
            Righe(Posizione)(I) = value
            If Not Modificati.Contains(I) Then Modificati.Add(I)
        End Set
    End Property

    ' Values go in as parameters (Mono.Data.Sqlite stores Boolean as 1/0, Date as ISO text).
    Private Function NuovoComando(ByVal Sql As String, ByVal Valori As IEnumerable(Of Object)) As SqliteCommand
        Dim Comando As New SqliteCommand(Sql, Connessione.Sqlite)
        For Each Dato In Valori
            Comando.Parameters.Add(New SqliteParameter With {.Value = If(Dato, DBNull.Value)})
        Next
        Return Comando
    End Function
End Class

Public Class Fields
    Private ReadOnly Insieme As Recordset

    Friend Sub New(ByVal Insieme As Recordset)
        Me.Insieme = Insieme
    End Sub

    Default Public ReadOnly Property Item(ByVal Nome As String) As Field
        Get
            Return New Field(Insieme, Insieme.Indice(Nome))
        End Get
    End Property

    Default Public ReadOnly Property Item(ByVal Indice As Integer) As Field
        Get
            ' The index is not checked here, unlike ADO, which fails at once on a bad index. Here
            ' a bad one fails only when Value is read or set.
            Return New Field(Insieme, Indice)
        End Get
    End Property
End Class

Public Class Field
    Private ReadOnly Insieme As Recordset
    Private ReadOnly Indice As Integer

    Friend Sub New(ByVal Insieme As Recordset, ByVal Indice As Integer)
        Me.Insieme = Insieme
        Me.Indice = Indice
    End Sub

    Public Property Value As Object
        Get
            Return Insieme.Valore(Indice)
        End Get
        Set(ByVal value As Object)
            Insieme.Valore(Indice) = value
        End Set
    End Property
End Class
