' Shows the companies stored in AB_AZIENDE in the rptcLista grid and acts as the hub that opens
' the other forms for the chosen company. Before opening frmGestioneModello, the import dialogs or
' the automatic model generator, each handler puts the selected row's CodiceAz into CodAnaAzienda
' and its ABACO flag into AziendaAbaco. Those shared globals are how the next form learns which
' company to work on. Most handlers jump to gestioneErrori on error: execution resumes at the next
' statement unless GestioneERRORE returns "N", in which case End terminates the application.
Imports ADODB

Public Class frmInputAzienda

    Private Sub frmInputAzienda_Load(sender As Object, e As EventArgs) Handles MyBase.Load
On Error GoTo gestioneErrori
        ControlloAggiornamentoSito(True)
        CaricaListaAziende()
        ' The ABACO flag is reset here, so it only becomes True when a row whose column 3 converts
        ' to True is opened.
        AziendaAbaco = False
Uscita:
        Exit Sub
gestioneErrori:
        If GestioneERRORE(Err.Number, Err.Description, Me.Text & " - frmInputAzienda_Load", False) <> "N" Then
            Resume Next
        End If
        End
    End Sub

    Private Sub CaricaListaAziende()
On Error GoTo gestioneErrori
        Dim Trovato As Boolean
        Dim rsPos As New Recordset
        Dim rsAzienda As New Recordset
        Dim i As Integer
        Dim rIstanza As Janus.Windows.GridEX.GridEXRow
        Cursor.Current = Cursors.WaitCursor
        Me.Enabled = False
        rptcLista.ClearItems()
        '----------------------------------------------------------------------------
        rsAzienda.Open("SELECT * FROM AB_AZIENDE ORDER BY CF", Base, CursorTypeEnum.adOpenForwardOnly, LockTypeEnum.adLockReadOnly)
        ' Buttons that need a selected company are enabled only when the table has at least one
        ' row, which keeps their SelectedItems(0) lookups off an empty grid.
        If Not rsAzienda.EOF Then
            cmdGestioneModello.Enabled = True
            cmdEliminaAzienda.Enabled = True
            cmdTelematico.Enabled = True
            cmdImport.Enabled = True
            cmdModAutom.Enabled = True
        Else
            cmdGestioneModello.Enabled = False
            cmdEliminaAzienda.Enabled = False
            cmdTelematico.Enabled = False
            cmdImport.Enabled = False
            cmdModAutom.Enabled = False
        End If
        Do While Not rsAzienda.EOF
            rIstanza = rptcLista.AddItem
            rIstanza.BeginEdit()
            If Not IsDBNull(rsAzienda.Fields("CF").Value) Then
                rIstanza.Cells(0).Value = rsAzienda.Fields("CF").Value
            Else
                rIstanza.Cells(0).Value = ""
            End If
            ' Column 1 starts from DENOMINAZIONE and then gets COGNOME and NOME appended, trimmed
            ' at each step. For example, a NULL denomination with surname S and name N gives "",
            ' then "S", then "S N".
            If Not IsDBNull(rsAzienda.Fields("DENOMINAZIONE").Value) Then
                rIstanza.Cells(1).Value = rsAzienda.Fields("DENOMINAZIONE").Value
            Else
                rIstanza.Cells(1).Value = ""
            End If
            If Not IsDBNull(rsAzienda.Fields("COGNOME").Value) Then
                rIstanza.Cells(1).Value = Trim(rIstanza.Cells(1).Value & " " & rsAzienda.Fields("COGNOME").Value)
            End If
            If Not IsDBNull(rsAzienda.Fields("NOME").Value) Then
                rIstanza.Cells(1).Value = Trim(rIstanza.Cells(1).Value & " " & rsAzienda.Fields("NOME").Value)
            End If
            If Not IsDBNull(rsAzienda.Fields("CodiceAz").Value) Then
                rIstanza.Cells(2).Value = rsAzienda.Fields("CodiceAz").Value
            Else
                rIstanza.Cells(2).Value = ""
            End If
            ' The boolean ABACO is stored as text via DaBooleanAX, and the handlers turn it back
            ' into a Boolean with DaXABoolean.
            If Not IsDBNull(rsAzienda.Fields("ABACO").Value) Then
                rIstanza.Cells(3).Value = DaBooleanAX(CBool(rsAzienda.Fields("ABACO").Value))
            Else
                rIstanza.Cells(3).Value = ""
            End If
            rIstanza.EndEdit()
            rsAzienda.MoveNext()
        Loop
        rsAzienda.Close()
        '--------------------------------------------------------------------------------------------
        If rptcLista.RowCount > 0 Then
            rptcLista.Row = 0
        End If
        Cursor.Current = Cursors.Default
        Me.Enabled = True
Uscita:
        Exit Sub
gestioneErrori:
        If GestioneERRORE(Err.Number, Err.Description, Me.Text & " - CaricaListaAziende", False) <> "N" Then
            Resume Next
        End If
        End
    End Sub

    Private Sub rptcLista_RowDoubleClick(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowActionEventArgs) Handles rptcLista.RowDoubleClick
        ' Column 2 holds CodiceAz, which is the key used to delete the company and its models.
        CodAnaAzienda = e.Row.Cells(2).Value
        AziendaAbaco = DaXABoolean(e.Row.Cells(3).Value)
        frmGestioneModello.Show()
        Me.Close()
        Me.Dispose()
    End Sub


    Private Sub cmdCreaNuova_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCreaNuova.Click
On Error GoTo gestioneErrori
        Dim rsAzienda As New Recordset

        ' When at least one company already exists, a new one is allowed only if
        ' VersioneMultiaziendale returns True; otherwise the click does nothing.
        rsAzienda.Open("SELECT CodiceAz FROM AB_AZIENDE", Base, CursorTypeEnum.adOpenForwardOnly, LockTypeEnum.adLockReadOnly)
        If Not rsAzienda.EOF Then
            If Not VersioneMultiaziendale() Then
                rsAzienda.Close()
                Exit Sub
            End If
        End If
        rsAzienda.Close()
        ' The company key is cleared, so frmGestioneModello receives no existing company code.
        CodAnaAzienda = ""
        AziendaAbaco = False
        frmGestioneModello.Show()
        Me.Close()
        Me.Dispose()

Uscita:
        Exit Sub
gestioneErrori:
        If GestioneERRORE(Err.Number, Err.Description, Me.Text & " - cmdCreaNuova_Click", False) <> "N" Then
            Resume Next
        End If
        End
    End Sub


    Private Sub cmdAnnulla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAnnulla.Click
        ' Closes the shared connection Base and ends the whole application, not just this form.
        Base.Close()
        End
    End Sub

    Private Sub cmdGestioneModello_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdGestioneModello.Click
        Dim riga As Janus.Windows.GridEX.GridEXRow
        riga = rptcLista.SelectedItems(0).GetRow
        CodAnaAzienda = riga.Cells(2).Value
        AziendaAbaco = DaXABoolean(riga.Cells(3).Value)
        frmGestioneModello.Show()
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub cmdEliminaAzienda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEliminaAzienda.Click
On Error GoTo gestioneErrori
        Dim CodiceAzienda As String
        Dim Denominazione As String
        Dim riga As Janus.Windows.GridEX.GridEXRow
        ' RecordCount guards the SelectedItems(0) lookup when the grid is empty.
        If rptcLista.RecordCount > 0 Then
            CodiceAzienda = ""
            Denominazione = ""
            riga = rptcLista.SelectedItems(0).GetRow
            CodiceAzienda = riga.Cells(2).Value
            Denominazione = riga.Cells(1).Value
            ' DefaultButton2 makes "No" the default answer, so pressing Enter does not delete
            ' anything.
            If MsgBox("Attenzione! Eliminando l'azienda " & Denominazione & " verranno eliminati anche tutti i suoi modelli. Confermi?", MsgBoxStyle.YesNo + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2, "Eliminazione archivio azienda") = MsgBoxResult.Yes Then
                Me.Cursor = Cursors.WaitCursor
                ' The company's rows in AB_MODELLO are deleted before the company itself, with
                ' apostrophes doubled so the code stays a valid SQL string literal.
                Base.Execute("DELETE * FROM AB_MODELLO WHERE CodiceAz='" & Replace(CodiceAzienda, "'", "''") & "'")
                Base.Execute("DELETE * FROM AB_AZIENDE WHERE CodiceAz='" & Replace(CodiceAzienda, "'", "''") & "'")
                ' Reloading the list also re-evaluates which buttons are enabled, so they turn off
                ' once the last company is deleted.
                Call CaricaListaAziende()
                Me.Cursor = Cursors.Default
            End If
        End If
Uscita:
        Exit Sub
gestioneErrori:
        If GestioneERRORE(Err.Number, Err.Description, Me.Text & " - cmdEliminaAzienda_Click", False) <> "N" Then
            Resume Next
        End If
        End
    End Sub

    Private Sub cmdIstruzioni_Ministeriali_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdIstruzioni_Ministeriali.Click
        Dim Percorso As String
        ' The PDF is expected in Modelli\Pagine under the folder that contains the database file
        ' CartellaDtb.
        Percorso = System.IO.Path.GetDirectoryName(CartellaDtb) & "\Modelli\Pagine\"
        ApriLink(Percorso & "Istruzioni_DI_2017.pdf")
    End Sub

    Private Sub cmdHelp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdHelp.Click
        ApriLink("https://www.produttore.example/prodotti/di/manuale.aspx")
    End Sub

    Private Sub cmdTelematico_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdTelematico.Click
        frmInvioTelematico.Show()
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub txtImportCEE_Click(sender As Object, e As EventArgs) Handles txtImportCEE.Click
        frmImportaFile.ShowDialog()

        ' The list is reloaded after the modal import dialog closes, so the grid shows what is now
        ' in AB_AZIENDE.
        CaricaListaAziende()
    End Sub

    Private Sub cmdImport_Click(sender As Object, e As EventArgs) Handles cmdImport.Click
        Dim anaAz As Janus.Windows.GridEX.GridEXRow
        ' The shared globals are set before the dialog opens, so frmImportaCSV works on the
        ' selected company.
        anaAz = rptcLista.SelectedItems(0).GetRow
        CodAnaAzienda = anaAz.Cells(2).Value
        AziendaAbaco = DaXABoolean(anaAz.Cells(3).Value)

        If frmImportaCSV.ShowDialog() <> DialogResult.Cancel Then
            ' Unless the dialog was cancelled, the handler reuses cmdGestioneModello_Click, which
            ' reads the selection again, opens the model form and closes this one.
            cmdGestioneModello_Click(Nothing, Nothing)
        End If

    End Sub

    Private Sub cmdModAutom_Click(sender As Object, e As EventArgs) Handles cmdModAutom.Click
        Dim anaAz As Janus.Windows.GridEX.GridEXRow
        anaAz = rptcLista.SelectedItems(0).GetRow
        CodAnaAzienda = anaAz.Cells(2).Value
        AziendaAbaco = DaXABoolean(anaAz.Cells(3).Value)

        ' Follows the same flow as cmdImport_Click: if the generator dialog is not cancelled, the
        ' handler goes on to the model form for the same selected row.
        If frmGeneraModelliDaAnag.ShowDialog() <> DialogResult.Cancel Then
            cmdGestioneModello_Click(Nothing, Nothing)
        End If
    End Sub
End Class
