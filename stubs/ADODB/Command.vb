' Stand-in for ADODB.Command, Parameters and Parameter: a query with "?" placeholders, whose values
' Recordset.Open binds in the order they were appended.
Public Class Command
    Public Property ActiveConnection As Connection
    Public Property CommandText As String
    Public ReadOnly Property Parameters As New Parameters

    Public Function CreateParameter(ByVal Name As String, ByVal Type As DataTypeEnum, ByVal Direction As ParameterDirectionEnum, ByVal Size As Integer, ByVal Value As Object) As Parameter
        Return New Parameter With {.Valore = Value}
    End Function
End Class

Public Class Parameters
    Friend ReadOnly Elenco As New List(Of Parameter)

    Public Sub Append(ByVal [Object] As Parameter)
        Elenco.Add([Object])
    End Sub
End Class

Public Class Parameter
    Friend Valore As Object
End Class
