' Lists the current company's saved declaration models in a grid, lets the user filter them, pick
' one to open, start a new one, delete the checked ones or export the checked ones to files. The
' constructor builds the in-memory MODELLI table, the Load event fills the status bar and calls
' ElencaModelli, and ElencaModelli reloads that table from AB_MODELLO. The outcome goes back
' through the shared RisultatoRicerca together with DialogResult.OK: the double-clicked row's ID,
' or an empty string for a new model. Every query is filtered on the shared CodAnaAzienda and runs
' on the shared Base connection.
Imports DllStampaModello


Public Class frmSceltaModello
    ''' <summary>
    ''' Holds the single MODELLI table that the grid is bound to; CreaDataSet replaces it and
    ''' ElencaModelli clears and refills it.
    ''' </summary>
    Dim dsT As New DataSet()

    Public Sub New()

        InitializeComponent()
        ' Runs after InitializeComponent so that MODELLI exists before the Load event calls
        ' ElencaModelli.
        CreaDataSet()
    End Sub

    Private Sub CreaDataSet()
        ' On any error the handler at the end of the method decides whether to resume at the next
        ' statement or end the program.
        On Error GoTo ErrCreadataSet

        'creazione delle tabelle in memoria
        Dim T As System.Data.DataTable

        'creazione della prima tabella
        T = New System.Data.DataTable("MODELLI")
        Dim C As System.Data.DataColumn

        C = New System.Data.DataColumn()
        ' Each column's Caption, Namespace and ColumnName take the same text, so the grid and
        ' ElencaModelli can address it by that one name.
        C.DataType = System.Type.GetType("System.Int32")
        C.Caption = "ID"
        C.Namespace = C.Caption
        C.ColumnName = C.Caption
        T.Columns.Add(C)

        C = New System.Data.DataColumn()
        C.DataType = System.Type.GetType("System.String")
        C.Caption = "NUMERO"
        C.Namespace = C.Caption
        C.ColumnName = C.Caption
        T.Columns.Add(C)

        C = New System.Data.DataColumn()
        C.DataType = System.Type.GetType("System.String")
        C.Caption = "DESTCF"
        C.Namespace = C.Caption
        C.ColumnName = C.Caption
        T.Columns.Add(C)

        C = New System.Data.DataColumn()
        C.DataType = System.Type.GetType("System.String")
        C.Caption = "DESTPIVA"
        C.Namespace = C.Caption
        C.ColumnName = C.Caption
        T.Columns.Add(C)

        C = New System.Data.DataColumn()
        C.DataType = System.Type.GetType("System.String")
        C.Caption = "DESTDENOMINAZIONE"
        C.Namespace = C.Caption
        C.ColumnName = C.Caption
        T.Columns.Add(C)

        C = New System.Data.DataColumn()
        C.DataType = System.Type.GetType("System.DateTime")
        C.Caption = "DATACREAZIONE"
        C.Namespace = C.Caption
        C.ColumnName = C.Caption
        T.Columns.Add(C)

        C = New System.Data.DataColumn()
        C.DataType = System.Type.GetType("System.Boolean")
        C.Caption = "DOGANA"
        C.Namespace = C.Caption
        C.ColumnName = C.Caption
        T.Columns.Add(C)

        'La colonna INVIATO
        C = New System.Data.DataColumn()
        C.DataType = System.Type.GetType("System.Boolean")
        C.Caption = "INVIATO"
        C.Namespace = C.Caption
        C.ColumnName = C.Caption
        T.Columns.Add(C)

        C = New System.Data.DataColumn()
        C.DataType = System.Type.GetType("System.Boolean")
        C.Caption = "Anomalia"
        C.Namespace = C.Caption
        C.ColumnName = C.Caption
        T.Columns.Add(C)

        ' Drops the dataset created with the field and keeps a fresh one holding only the
        ' nine-column MODELLI table.
        dsT = Nothing
        dsT = New DataSet()
        dsT.Tables.Add(T)

        Exit Sub

ErrCreadataSet:
        ' When GestioneERRORE returns anything other than "N", execution goes on with the
        ' statement after the failing one; on "N" the whole program stops through End.
        If GestioneERRORE(Err.Number, Err.Description, Me.Text & " - CreaDataSet", False) <> "N" Then
            Resume Next
        Else
            End
        End If
    End Sub

    Private Sub OK_Button_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ModelloNuovo = True
        ' ModelloNuovo is left False once this handler runs.
        ModelloNuovo = False
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

   
    Private Sub frmSceltaModello_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        On Error GoTo errFrmSceltaModello_Load

        'impostazioni label presenti nella status bar

        Dim rs As New ADODB.Recordset()

        Dim NomeAzienda As String
        ' Single quotes in the company code are doubled so the value stays one SQL string literal.
        rs.Open("SELECT * FROM AB_AZIENDE WHERE CodiceAz='" & Replace(CodAnaAzienda, "'", "''") & "'", Base, ADODB.CursorTypeEnum.adOpenForwardOnly, ADODB.LockTypeEnum.adLockReadOnly)
        NomeAzienda = ""
        If Not rs.EOF Then
            ' Persons are shown as surname plus first name and companies by DENOMINAZIONE; a null
            ' Persona makes CBool fail and control goes to the error handler.
            If CBool(rs.Fields("Persona").Value) Then
                If Not IsDBNull(rs.Fields("COGNOME").Value) Then
                    NomeAzienda = rs.Fields("COGNOME").Value
                Else
                    NomeAzienda = ""
                End If

                If Not IsDBNull(rs.Fields("NOME").Value) Then
                    ' Trim drops the leading space when the surname is null, so a first name of
                    ' "Y" alone gives "Y" rather than " Y".
                    NomeAzienda = Trim(NomeAzienda & " " & rs.Fields("NOME").Value)
                End If
            Else
                If Not IsDBNull(rs.Fields("DENOMINAZIONE").Value) Then
                    NomeAzienda = rs.Fields("DENOMINAZIONE").Value
                Else
                    NomeAzienda = ""
                End If
            End If
        End If
        rs.Close()
        UiStatusBar.Panels("lblAzienda").Text = NomeAzienda
        ' The anomaly label starts hidden here, and only ElencaModelli shows it again, when a
        ' loaded row carries Anomalia.
        UiStatusBar.Panels("lblAnomalia").Visible = False

        UiStatusBar.Panels("pgbTempo").Visible = False
        ' Placeholder range; ElencaModelli replaces the maximum with the record count whenever the
        ' query returns rows.
        UiStatusBar.Panels("pgbTempo").ProgressBarMaxValue = 10000
        UiStatusBar.Panels("pgbTempo").ProgressBarMinValue = 0
        UiStatusBar.Panels("pgbTempo").ProgressBarValue = 0

        ' Cleared so that closing without a choice leaves no ID from an earlier use of the form.
        RisultatoRicerca = ""
        ElencaModelli()
        Exit Sub


errFrmSceltaModello_Load:
        If GestioneERRORE(Err.Number, Err.Description, Me.Text & " - frmSceltaModello_Load", False) <> "N" Then
            Resume Next
        Else
            End
        End If
    End Sub

    Private Sub ElencaModelli()
        On Error GoTo errROW_ElencaModelli

        ' Clearing first means repeated calls, such as the one after a deletion, never duplicate
        ' rows.
        dsT.Tables("MODELLI").Clear()

        'il collegamento con la griglia deve avvenire con
        'DataSet
        rptcListaModelli.SetDataBinding(dsT, "MODELLI")

        Dim rs As New ADODB.Recordset

        ' Cursor type 3 is adOpenStatic and lock type 1 is adLockReadOnly; a static cursor lets
        ' RecordCount report the real number of rows. Rows come in model creation date order.
        rs.Open("SELECT AB_AZIENDE.*, AB_MODELLO.* FROM AB_AZIENDE INNER JOIN AB_MODELLO ON AB_AZIENDE.CodiceAz = AB_MODELLO.CodiceAz WHERE AB_AZIENDE.CodiceAz='" & Replace(CodAnaAzienda, "'", "''") & "' ORDER BY AB_MODELLO.DATACREAZIONEMOD", Base, 3, 1)
        If Not rs.EOF Then
            ' Moving to the end and back makes the full count known before the loop, so the
            ' progress bar maximum matches the rows to load.
            rs.MoveLast()
            rs.MoveFirst()
            UiStatusBar.Panels("pgbTempo").ProgressBarMaxValue = rs.RecordCount
        End If
        UiStatusBar.Panels("pgbTempo").Visible = True
        UiStatusBar.Panels("pgbTempo").ProgressBarValue = 0

        While Not rs.EOF
            Dim riga As DataRow
            riga = dsT.Tables("MODELLI").NewRow()
            ' The row is added to the table before its values are set; BeginEdit and EndEdit group
            ' the assignments into one edit.
            dsT.Tables("MODELLI").Rows.Add(riga)
            riga.BeginEdit()

            riga("ID") = rs.Fields("ID").Value
            riga("NUMERO") = rs.Fields("NUMERO").Value
            riga("DESTCF") = rs.Fields("DESTCF").Value
            riga("DESTPIVA") = rs.Fields("DESTPIVA").Value

            ' Recipient name follows the company rule: surname "X" and first name "Y" give "X Y";
            ' only if both are missing or blank does DESTDENOMINAZIONE take their place.
            Dim NomeDestinatario As String = ""
            If Not IsDBNull(rs.Fields("DESTCOGNOME").Value) Then
                NomeDestinatario = rs.Fields("DESTCOGNOME").Value
            Else
                NomeDestinatario = ""
            End If

            If Not IsDBNull(rs.Fields("DESTNOME").Value) Then
                NomeDestinatario = Trim(NomeDestinatario & " " & rs.Fields("DESTNOME").Value)
            End If

            If Trim(NomeDestinatario) = "" Then
                If Not IsDBNull(rs.Fields("DESTDENOMINAZIONE").Value) Then
                    NomeDestinatario = rs.Fields("DESTDENOMINAZIONE").Value
                Else
                    NomeDestinatario = ""
                End If
            End If


            riga("DESTDENOMINAZIONE") = NomeDestinatario


            riga("DATACREAZIONE") = rs.Fields("DATACREAZIONEMOD").Value

            riga("INVIATO") = rs.Fields("INVIATO").Value

            riga("DOGANA") = rs.Fields("DOGANA").Value

            riga("Anomalia") = rs.Fields("Anomalia").Value
            ' Once a single row with Anomalia is loaded the label stays visible; this method never
            ' hides it again.
            If CBool(rs.Fields("Anomalia").Value) = True Then
                UiStatusBar.Panels("lblAnomalia").Visible = True
            End If


            riga.EndEdit()
            rs.MoveNext()
            UiStatusBar.Panels("pgbTempo").ProgressBarValue = UiStatusBar.Panels("pgbTempo").ProgressBarValue + 1
        End While
        rs.Close()
        ' Binding again after the loop makes the grid show the refilled table.
        rptcListaModelli.SetDataBinding(dsT, "MODELLI")
        ' Re-enables the window and restores the cursor in case a caller had disabled it or set a
        ' wait cursor.
        Me.Enabled = True
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        UiStatusBar.Panels("pgbTempo").Visible = False
        Exit Sub

errROW_ElencaModelli:
        If GestioneERRORE(Err.Number, Err.Description, Me.Text & " - ElencaModelli", False) <> "N" Then
            Resume Next
        Else
            End
        End If
    End Sub

    Private Sub txtFiltro_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtFiltro.TextChanged
        ' Builds one group condition that matches a row when any grid column contains the typed
        ' text.
        Dim FCond As New Janus.Windows.GridEX.GridEXFilterCondition
        Dim FGroupCond As New Janus.Windows.GridEX.GridEXFilterCondition
        Dim S As Short
        Dim fl As Boolean

        fl = True
        For S = 0 To CShort(rptcListaModelli.RootTable.Columns.Count - 1)
            FCond = New Janus.Windows.GridEX.GridEXFilterCondition(rptcListaModelli.RootTable.Columns(S), Janus.Windows.GridEX.ConditionOperator.Contains, txtFiltro.Text)
            ' The first condition goes in without an operator and every later one is joined with
            ' Or, so three columns give C0 Or C1 Or C2.
            If fl Then
                FGroupCond.AddCondition(FCond)
                fl = False
            Else
                FGroupCond.AddCondition(Janus.Windows.GridEX.LogicalOperator.Or, FCond)
            End If
        Next S

        ' Setting the group condition on the root table applies it at once, alongside the filter
        ' row that chkAttivaFiltro turns on.
        rptcListaModelli.RootTable.FilterCondition = FGroupCond
    End Sub

    Private Sub chkAttivaFiltro_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkAttivaFiltro.CheckedChanged
        ' Checked shows the grid's filter row with an operator drop-down on each column; unchecked
        ' removes it.
        If chkAttivaFiltro.Checked = True Then
            rptcListaModelli.FilterMode = Janus.Windows.GridEX.FilterMode.Automatic
            rptcListaModelli.FilterRowButtonStyle = Janus.Windows.GridEX.FilterRowButtonStyle.ConditionOperatorDropDown
        Else
            rptcListaModelli.FilterMode = Janus.Windows.GridEX.FilterMode.None
            rptcListaModelli.FilterRowButtonStyle = Janus.Windows.GridEX.FilterRowButtonStyle.None
        End If
    End Sub

    Private Sub cmdNuovo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNuovo.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        ' An empty RisultatoRicerca with DialogResult.OK tells a new model apart from a
        ' double-clicked row, which stores its ID.
        RisultatoRicerca = ""
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub rptcListaModelli_RowDoubleClick(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowActionEventArgs) Handles rptcListaModelli.RowDoubleClick
        With rptcListaModelli
            ' Nothing is returned while the grid is empty.
            If .RowCount = 0 Then Exit Sub
            RisultatoRicerca = e.Row.Cells("ID").Value
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
            Me.Close()
            Me.Dispose()
        End With
    End Sub


    Private Sub cmdElimina_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdElimina.Click
        Dim myRow As Janus.Windows.GridEX.GridEXRow
        Dim i As Integer

        ' DefaultButton2 makes No the default answer.
        If MsgBox("Confermi eliminazione dichiarazioni selezionate?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question Or MsgBoxStyle.DefaultButton2, "Elimina dichiarazioni") = MsgBoxResult.Yes Then
            For i = 0 To rptcListaModelli.RowCount - 1
                myRow = rptcListaModelli.GetRow(i)
                ' GetRow can return Nothing, so such rows are skipped; only rows whose checkbox is
                ' checked are deleted.
                If Not myRow Is Nothing Then
                    If myRow.CheckState = Janus.Windows.GridEX.RowCheckState.Checked Then
                        ' The ID is put into the SQL text as a bare number.
                        Base.Execute("DELETE * FROM AB_MODELLO WHERE ID=" & myRow.Cells("ID").Value & "")
                    End If
                End If
            Next i
            ' Reloads the grid from the database and then reapplies the text filter.
            ElencaModelli()
            txtFiltro_TextChanged(Nothing, Nothing)

        End If
    End Sub

    Private Sub cmdStampa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdStampa.Click
        On Error GoTo errcmdStampa_Click

        ' Export runs only when VersioneDemo returns False; otherwise the click does nothing.
        If VersioneDemo() = False Then

            Dim myRow As Janus.Windows.GridEX.GridEXRow
            Dim i As Integer

            Dim mStampaModello As New clsStampaModello

            ' Page templates sit in Modelli\Pagine beside the database: a CartellaDtb of
            ' "C:\Dati\archivio.mdb" gives "C:\Dati\Modelli\Pagine".
            Dim CartellaModelli As String = System.IO.Path.GetDirectoryName(CartellaDtb) & "\Modelli\Pagine"
            Dim CartellaModelliStampati As String

            ' Every way out before this point leaves the window enabled, so nothing needs undoing
            ' here.
            If FolderBrowserDialogCartellaSingoliFile.ShowDialog() <> Windows.Forms.DialogResult.OK Then
                Exit Sub
            End If
            CartellaModelliStampati = FolderBrowserDialogCartellaSingoliFile.SelectedPath
            If Trim(CartellaModelliStampati) = "" Then
                Exit Sub
            End If
            If Not System.IO.Directory.Exists(CartellaModelliStampati) Then Exit Sub

            'disabilito la finestra
            Me.Enabled = False
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

            'Creazione nuovo strumento di stampa
            mStampaModello = New clsStampaModello
            mStampaModello.ApriFormAttesa()

            ' A first pass counts the checked rows so that the progress bar can count up to that
            ' number in the second pass.
            Dim NumeroRecordDaStampare As Integer = 0
            For i = 0 To rptcListaModelli.RowCount - 1
                myRow = rptcListaModelli.GetRow(i)
                If Not myRow Is Nothing Then
                    If myRow.CheckState = Janus.Windows.GridEX.RowCheckState.Checked Then
                        NumeroRecordDaStampare = NumeroRecordDaStampare + 1
                    End If
                End If
            Next i

            UiStatusBar.Panels("pgbTempo").Visible = True
            UiStatusBar.Panels("pgbTempo").ProgressBarMaxValue = NumeroRecordDaStampare
            UiStatusBar.Panels("pgbTempo").ProgressBarValue = 0
            For i = 0 To rptcListaModelli.RowCount - 1
                myRow = rptcListaModelli.GetRow(i)
                If Not myRow Is Nothing Then
                    If myRow.CheckState = Janus.Windows.GridEX.RowCheckState.Checked Then
                        ' IniziaStampa loads the model with this ID; only on True is the file
                        ' written, otherwise a message box appears for that row and the loop goes
                        ' on.
                        If mStampaModello.IniziaStampa(CartellaModelli, myRow.Cells("ID").Value, ConnessioneVista, CodAnaAzienda) = True Then
                            ' The wait cursor is set again for each model, since the export calls
                            ' can change it.
                            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
                            Dim strDestCF As String = myRow.Cells("CodiceFiscaleDest").Value
                            ' For rows flagged DOGANA, the text "Dogana" replaces the recipient's
                            ' fiscal code passed to the export.
                            If myRow.Cells("DOGANA").Value = True Then strDestCF = "Dogana"
                            mStampaModello.StampaDefinitivamente(strDestCF, CartellaModelliStampati, False)
                        Else
                            MsgBox("Modelli non trovati", MsgBoxStyle.Critical, "Controllo:")
                        End If
                        ' Progress counts every checked row, whether or not its model was found.
                        UiStatusBar.Panels("pgbTempo").ProgressBarValue = UiStatusBar.Panels("pgbTempo").ProgressBarValue + 1
                    End If
                End If
            Next i

            ' The wait form is closed and the window re-enabled only after all checked rows are
            ' processed.
            mStampaModello.ChiudiFormAttesa()
            mStampaModello = Nothing

            UiStatusBar.Panels("pgbTempo").ProgressBarValue = 0
            UiStatusBar.Panels("pgbTempo").Visible = False

            MsgBox("Creazione file terminata.", MsgBoxStyle.Information, "Stampa")


            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
            Me.Enabled = True
        End If
        Exit Sub

errcmdStampa_Click:
        If GestioneERRORE(Err.Number, Err.Description, Me.Text & " - cmdStampa_Click", False) <> "N" Then
            Resume Next
        Else
            End
        End If

    End Sub

    ''' <summary>
    ''' Empty handler, so rows keep the grid's default formatting.
    ''' </summary>
    Private Sub rptcListaModelli_FormattingRow(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles rptcListaModelli.FormattingRow

    End Sub

End Class
