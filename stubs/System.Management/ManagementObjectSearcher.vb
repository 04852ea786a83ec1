' Stand-in for WMI's ManagementObjectSearcher (System.Management), a device of the host that Mono
' lacks. It answers only "Select * From Win32_Processor", with one object whose ProcessorID is an id
' read from this machine (/etc/machine-id, else the host name), upper-case hexadecimal of 16 digits.
Public Class ManagementObjectSearcher
    Private ReadOnly Interrogazione As String

    Public Sub New(ByVal queryString As String)
        Interrogazione = queryString
    End Sub

    Public Function [Get]() As ManagementObjectCollection
        Dim Risultato As New ManagementObjectCollection
        If Interrogazione.IndexOf("Win32_Processor", StringComparison.OrdinalIgnoreCase) >= 0 Then
            Dim Processore As New ManagementObject
            Processore.Proprieta("ProcessorID") = IdMacchina()
            Risultato.Add(Processore)
        End If
        Return Risultato
    End Function

    Private Shared Function IdMacchina() As String
        Dim Id As String = ""
        If File.Exists("/etc/machine-id") Then Id = File.ReadAllText("/etc/machine-id").Trim()
        If Id = "" Then
            For Each Carattere As Char In Environment.MachineName
                Id &= Hex(AscW(Carattere))
            Next
        End If
        Return Left(UCase(Id) & New String("0"c, 16), 16)
    End Function
End Class

Public Class ManagementObjectCollection
    Inherits List(Of ManagementObject)
End Class

Public Class ManagementObject
    Friend ReadOnly Proprieta As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)

    Default Public ReadOnly Property Item(ByVal propertyName As String) As Object
        Get
            Return Proprieta(propertyName)
        End Get
    End Property
End Class
