' Stand-in for Chilkat.Csv: loads a ';'-separated file (the program's sample format; Windows ANSI text
' unless a byte-order mark says otherwise) through the CsvHelper package and answers its cells by row
' and column.
Imports System.Globalization
Imports CsvHelper
Imports CsvHelper.Configuration

Public Class Csv
    Private Righe As New List(Of String())
    Private Colonne As Integer

    ''' <summary>When True the first line holds the column names and is not a row.</summary>
    Public Property HasColumnNames As Boolean
    Public ReadOnly Property LastErrorText As String = ""

    Public Function LoadFile(ByVal path As String) As Boolean
        Try
            Dim Lette As New List(Of String())
            Dim Impostazioni As New CsvConfiguration(CultureInfo.InvariantCulture) With {.Delimiter = ";", .HasHeaderRecord = False, .BadDataFound = Nothing}
            Using Lettore As New StreamReader(path, Text.Encoding.GetEncoding(1252), True), Parser As New CsvParser(Lettore, Impostazioni)
                Do While Parser.Read()
                    Lette.Add(Parser.Record)
                Loop
            End Using
            Colonne = If(Lette.Count > 0, Lette(0).Length, 0)
            If HasColumnNames AndAlso Lette.Count > 0 Then Lette.RemoveAt(0)
            Righe = Lette
            _LastErrorText = ""
            Return True
        Catch ex As Exception
            _LastErrorText = ex.Message
            Return False
        End Try
    End Function

    Public ReadOnly Property NumRows As Integer
        Get
            Return Righe.Count
        End Get
    End Property

    Public ReadOnly Property NumColumns As Integer
        Get
            Return Colonne
        End Get
    End Property

    Public Function GetCell(ByVal row As Integer, ByVal col As Integer) As String
        If row < 0 OrElse row >= Righe.Count OrElse col < 0 OrElse col >= Righe(row).Length Then Return ""
        Return Righe(row)(col)
    End Function
End Class
