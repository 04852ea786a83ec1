' Test helper: the state frmStart leaves the program in (Italian culture, a fresh database opened in
' basModulo.Base, a 15-day demo made by the program's own wizard), and its clean-up.
Imports System.Globalization
Imports System.Threading
Imports DichiarazioniIntento2017

Public Module Programma

    ''' <summary>Prepares the program as after its start; returns the database file.</summary>
    Public Function Avvia() As String
        Dim FileDati = NuovaBancaDati()
        CreaDemo(FileDati)
        SaveSetting("DI2017", "Costanti", "Connessione", FileDati)
        Dim Cultura As New CultureInfo("it-IT")
        Cultura.DateTimeFormat.DateSeparator = "/"
        Thread.CurrentThread.CurrentCulture = Cultura
        CartellaDtb = FileDati
        ConnessioneVista = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FileDati & ";"
        Base = New ADODB.Connection
        Base.ConnectionString = ConnessioneVista
        Base.Open()
        CodAnaAzienda = ""
        Return FileDati
    End Function

    ''' <summary>Closes the program's forms and connection and removes the stored licence.</summary>
    Public Sub Chiudi()
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            f.Dispose()
        Next
        Base.Close()
        CancellaLicenza()
        DeleteSetting("DI2017", "Costanti", "Connessione")
    End Sub

    ''' <summary>Stores a row of the table with these field/value pairs.</summary>
    Public Sub Aggiungi(Tabella As String, ParamArray Campi() As Object)
        Dim Rs As New ADODB.Recordset
        Rs.Open("SELECT * FROM " & Tabella & " WHERE 1=0", Base, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        Rs.AddNew()
        For I = 0 To Campi.Length - 1 Step 2
            Rs.Fields(Campi(I)).Value = Campi(I + 1)
        Next
        Rs.Update()
        Rs.Close()
    End Sub

    ''' <summary>Runs a query on the program's database and returns the first column of each row.</summary>
    Public Function Leggi(sql As String) As List(Of Object)
        Dim Valori As New List(Of Object)
        Dim Rs As New ADODB.Recordset
        Rs.Open(sql, Base)
        Do While Not Rs.EOF
            Valori.Add(Rs.Fields(0).Value)
            Rs.MoveNext()
        Loop
        Rs.Close()
        Return Valori
    End Function
End Module
