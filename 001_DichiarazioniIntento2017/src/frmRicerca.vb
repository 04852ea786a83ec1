''' <summary>
''' Shows a list to pick from and hands the choice back through RisultatoRicerca: CostruisciRicerca
''' fills grdRisultati, and a double-click on a data row stores that row's DESTCF and closes the
''' form.
''' </summary>
Public Class frmRicerca

    ' Prepara l'elenco da cui scegliere: "Destinatari" elenca ANA_DESTINATARI, ristretto dal filtro
    ' quando non è vuoto. Il doppio clic su una riga mette il DESTCF in RisultatoRicerca.
    Public Sub CostruisciRicerca(ByVal Tipo As String, ByVal Filtro As String)
        Dim Elenco As New DataSet
        Dim Rs As New ADODB.Recordset
        Dim Cmd As New ADODB.Command

        ' Cleared first, so a Tipo with no matching case, or a form closed without a double-click,
        ' leaves RisultatoRicerca empty.
        RisultatoRicerca = ""
        Select Case Tipo
            Case "Destinatari"
                Me.Text = "Ricerca destinatari"
                Cmd.ActiveConnection = Base
                Cmd.CommandText = "SELECT DESTCF, DESTPIVA, DESTDENOMINAZIONE, DESTCOGNOME, DESTNOME FROM ANA_DESTINATARI"
                If Filtro <> "" Then
                    ' The three ? markers are filled by position, so the three parameters appended
                    ' next must stay in the same order and count.
                    Cmd.CommandText = Cmd.CommandText & " WHERE DESTCF LIKE ? OR DESTDENOMINAZIONE LIKE ? OR DESTCOGNOME LIKE ?"
                    For i As Integer = 1 To 3
                        ' Each parameter wraps the filter in %, so it matches anywhere in the
                        ' field: "ROSSI" becomes "%ROSSI%".
                        Cmd.Parameters.Append(Cmd.CreateParameter("Filtro" & i, ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, 255, "%" & Filtro & "%"))
                    Next
                End If
                Cmd.CommandText = Cmd.CommandText & " ORDER BY DESTCF"
                Rs.Open(Cmd, , ADODB.CursorTypeEnum.adOpenForwardOnly, ADODB.LockTypeEnum.adLockReadOnly)
                Dim Adattatore As New OleDb.OleDbDataAdapter
                ' The table name given here is the one the grid's DataSource looks up below.
                Adattatore.Fill(Elenco, Rs, "ANA_DESTINATARI")
                Rs.Close()
                grdRisultati.DataSource = Elenco.Tables("ANA_DESTINATARI")
        End Select
    End Sub

    Private Sub grdRisultati_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles grdRisultati.CellDoubleClick
        ' Header cells report row index -1; they carry no DESTCF.
        If e.RowIndex < 0 Then Exit Sub
        RisultatoRicerca = grdRisultati.Rows(e.RowIndex).Cells("DESTCF").Value & ""
        Me.Close()
    End Sub

End Class
