' Lets the user pick a sender code, either an intermediary or a company that sends for itself, and
' lists that sender's declarations in a grid with a tick box on each row. The ticked declarations
' are written to a fixed-width ASCII file made of one A header line, one B line per declaration
' and one Z trailer line. CompilaComboCF fills the combo, RichiamaModelli fills the grid from the
' chosen code, and ScriviFileTelematico reads the ticked rows back. ContaRecord must run before
' writing, because the file names and the split into several files depend on TotInvii and
' ProgrInvio. Each ticked declaration found in AB_MODELLO is flagged INVIATO once it is processed.
Imports System.IO
Imports RegistrazioneDI2017
Public Class frmInvioTelematico
    ''' <summary>
    ''' Writer for the file being produced. ScriviFileTelematico opens it, reassigns it when a run
    ''' is split into several files, and closes it after each Z trailer.
    ''' </summary>
    Dim wNomeFile As IO.StreamWriter

    ''' <summary>
    ''' Number of files in a run, as set by ContaRecord. It is 0 when everything fits in one file;
    ''' otherwise it is the total that appears in every file name and enables the split check.
    ''' </summary>
    Private TotInvii As Long = 0
    ''' <summary>
    ''' Sequence number of the file being written: 0 for a single file, and from 1 upward when the
    ''' run is split. It is the first number after the date in the file name.
    ''' </summary>
    Private ProgrInvio As Long = 0
    ''' <summary>
    ''' Lines written to the current file, the A header included. It is compared with
    ''' LimiteRecordXFile after each B line and goes back to 0 for each new file and at the end of a
    ''' run.
    ''' </summary>
    Private NRecordScritto As Long = 0
    ''' <summary>
    ''' Line limit per file, read in the Load handler from the stored application settings; it holds
    ''' 0 until Load has run.
    ''' </summary>
    Private LimiteRecordXFile As Long
    Private Sub frmInvioTelematico_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Closing this form by any route, including cmdCambioAzienda, brings the company input
        ' form back.
        frmInputAzienda.Show()
    End Sub
    Private Sub frmInvioTelematico_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        On Error GoTo Gest_Errore
        Dim rs As New ADODB.Recordset
        Dim rs1 As New ADODB.Recordset
        ' An empty stored value means the setting was never written, so the default of 40000 lines
        ' per file is used and saved, and later sessions take the else branch.
        If GetSetting("DI2017", "Costanti", "LimiteRecordXFile", "") = "" Then
            LimiteRecordXFile = 40000
            SaveSetting("DI2017", "Costanti", "LimiteRecordXFile", "40000")
        Else
            ' The stored text is converted to Long on assignment; text that is not a number raises
            ' an error and goes to Gest_Errore.
            LimiteRecordXFile = GetSetting("DI2017", "Costanti", "LimiteRecordXFile", "")
        End If
        ' When AB_MODELLO has no rows at all, the combo and the grid are left empty and nothing
        ' else is loaded.
        rs1.Open("SELECT ID FROM AB_MODELLO", Base)
        If Not rs1.EOF Then
            rs.Open("SELECT INTCF FROM AB_AZIENDE WHERE INTCF<>'' GROUP BY INTCF ORDER BY INTCF", Base)
            ' No company has an intermediary code, so the form switches to companies that send for
            ' themselves. Checking the option raises CheckedChanged, whose handler already refills
            ' the combo; the explicit call below refills it again.
            If rs.EOF Then
                optIntermediario2.Checked = True
            End If
            rs.Close()
            CompilaComboCF()
            ' Loads the grid when a sender is selected; CompilaComboCF may already have done so
            ' when it selected the only available code.
            If Trim(cmbCF.SelectedValue) <> "" Then
                RichiamaModelli()
            End If
        End If
        rs1.Close()
        Exit Sub
Gest_Errore:
        ' When GestioneERRORE answers anything other than "N", Resume Next continues with the
        ' statement after the one that failed. On "N", the End statement stops the whole
        ' application, not just this form. Every handler in this form follows the same policy.
        If GestioneERRORE(Err.Number, Err.Description, Me.Text & " - frmInvioTelematico_Load", False) <> "N" Then
            Resume Next
        End If
        End
    End Sub
    ''' <summary>
    ''' Refills the sender combo for the chosen option: intermediary codes from INTCF, or the CF of
    ''' companies whose INTCF is empty. Each entry shows "code - name" and carries the bare code as
    ''' its value; GROUP BY lists a code once even when several companies share it.
    ''' </summary>
    Private Sub CompilaComboCF()
        On Error GoTo Gest_Errore
        Dim rs As New ADODB.Recordset
        cmbCF.Items.Clear()
        ' A blank first entry with a blank value stands for no selection. RichiamaModelli and the
        ' event handlers treat a blank value as nothing chosen.
        cmbCF.Items.Add("", "")
        If optIntermediario1.Checked Then
            rs.Open("SELECT INTCF FROM AB_AZIENDE WHERE INTCF<>'' GROUP BY INTCF ORDER BY INTCF", Base)
            While Not rs.EOF
                cmbCF.Items.Add(rs.Fields("INTCF").Value & " - " & DenominazioneDaCF(rs.Fields("INTCF").Value, True), rs.Fields("INTCF").Value)
                rs.MoveNext()
            End While
            rs.Close()
        Else
            rs.Open("SELECT CF FROM AB_AZIENDE WHERE INTCF='' GROUP BY CF ORDER BY CF", Base)
            While Not rs.EOF
                cmbCF.Items.Add(rs.Fields("CF").Value & " - " & DenominazioneDaCF(rs.Fields("CF").Value, False), rs.Fields("CF").Value)
                rs.MoveNext()
            End While
            rs.Close()
        End If
        ' The grid is emptied before any new selection, so models of the previous sender never
        ' stay listed under a new code.
        rptcListaModelli.ClearItems()
        ' A count of 2 means the blank entry plus exactly one code, which is selected
        ' automatically. Setting SelectedIndex also raises SelectedIndexChanged, whose handler
        ' loads the models too, so the grid may be loaded twice.
        If cmbCF.Items.Count = 2 Then
            cmbCF.SelectedIndex = 1
            If Trim(cmbCF.SelectedValue) <> "" Then
                RichiamaModelli()
            End If
        Else
            ' With zero codes or several codes the user must choose, and the blank value keeps the
            ' grid empty until then.
            cmbCF.SelectedValue = ""
        End If
        Exit Sub
Gest_Errore:
        If GestioneERRORE(Err.Number, Err.Description, Me.Text & " - CompilaComboCF", False) <> "N" Then
            Resume Next
        End If
        End
    End Sub
    ''' <summary>
    ''' Gives the display name for a combo entry. Intermediaries get a fixed label without any
    ''' query. For other codes, the company row with that CF gives COGNOME and NOME for a person, or
    ''' DENOMINAZIONE otherwise. No matching row, or null fields, give an empty string; a null
    ''' COGNOME with NOME "MARIO" gives " MARIO", with a leading space.
    ''' </summary>
    Private Function DenominazioneDaCF(ByVal CF As String, ByVal INTERMEDIARIO As Boolean)
        On Error GoTo Gest_Errore
        Dim rs As New ADODB.Recordset
        DenominazioneDaCF = ""
        If INTERMEDIARIO = True Then
            DenominazioneDaCF = "** Intermediario **"
        Else
            ' Single quotes are doubled so that a code containing one stays a single SQL string
            ' literal.
            rs.Open("SELECT * FROM AB_AZIENDE WHERE CF='" & Replace(CF, "'", "''") & "'", Base)
            If Not rs.EOF Then
                ' Only the first row is read when several companies share the same CF.
                If IIf(rs.Fields("Persona").Value = True, True, False) Then
                    If Not IsDBNull(rs.Fields("COGNOME").Value) Then
                        DenominazioneDaCF = rs.Fields("COGNOME").Value
                    End If
                    If Not IsDBNull(rs.Fields("NOME").Value) Then
                        DenominazioneDaCF = DenominazioneDaCF & " " & rs.Fields("NOME").Value
                    End If
                Else
                    If Not IsDBNull(rs.Fields("DENOMINAZIONE").Value) Then
                        DenominazioneDaCF = rs.Fields("DENOMINAZIONE").Value
                    End If
                End If
            End If
            rs.Close()
        End If
        Exit Function
Gest_Errore:
        If GestioneERRORE(Err.Number, Err.Description, Me.Text & " - DenominazioneDaCF", False) <> "N" Then
            Resume Next
        End If
        End
        Return (DenominazioneDaCF)
    End Function
    ''' <summary>
    ''' Grid columns: 0 is the tick, 1 ID, 2 CF, 3 company name, 4 NUMERO, 5 recipient tax code, 6
    ''' recipient name, 7 creation date. ScriviFileTelematico reads columns 0 and 1 by index,
    ''' ContaRecord and Controlladati column 0.
    ''' </summary>
    Private Sub RichiamaModelli()
        On Error GoTo Gest_Errore
        Dim DIAtt As Janus.Windows.GridEX.GridEXRow
        Dim rs As New ADODB.Recordset
        rptcListaModelli.ClearItems()
        ' Without a sender the grid stays empty, the user is told, and focus returns to the combo.
        If Trim(cmbCF.SelectedValue) = "" Then
            MsgBox("Selezionare il codice fiscale del soggetto che invia.", MsgBoxStyle.Exclamation, "Controllo")
            cmbCF.Focus()
            Exit Sub
        End If
        Cursor.Current = Cursors.WaitCursor
        Dim DaInviati As String = ""
        ' Unless sent models are requested, only rows with INVIATO=0 are listed.
        ' ScriviFileTelematico sets INVIATO, so declarations it has written drop out of the list
        ' when the grid is reloaded.
        If chkModelliInviati.Checked = False Then
            DaInviati = " AND AB_MODELLO.INVIATO=0"
        End If
        ' In intermediary mode the chosen code is matched against INTCF, so one intermediary lists
        ' the models of all its companies. Otherwise it is matched against the company's own CF.
        ' Rows come ordered by company code.
        If optIntermediario1.Checked Then
            rs.Open("SELECT AB_AZIENDE.*, AB_MODELLO.* FROM AB_AZIENDE" & _
                    " INNER JOIN AB_MODELLO ON AB_AZIENDE.CodiceAz = AB_MODELLO.CodiceAz" & _
                    " WHERE AB_AZIENDE.INTCF='" & Replace(cmbCF.SelectedValue, "'", "''") & "'" & DaInviati & _
                    " ORDER BY AB_MODELLO.CodiceAz", Base)
        Else
            rs.Open("SELECT AB_AZIENDE.*, AB_MODELLO.* FROM AB_AZIENDE" & _
                    " INNER JOIN AB_MODELLO ON AB_AZIENDE.CodiceAz = AB_MODELLO.CodiceAz" & _
                    " WHERE AB_AZIENDE.CF='" & Replace(cmbCF.SelectedValue, "'", "''") & "'" & DaInviati & _
                    " ORDER BY AB_MODELLO.CodiceAz", Base)
        End If
        Do While Not rs.EOF
            DIAtt = rptcListaModelli.AddItem
            DIAtt.BeginEdit()
            ' Every row starts unticked; only the rows the user ticks are counted and written.
            DIAtt.CheckState = Janus.Windows.GridEX.RowCheckState.Unchecked
            If Not IsDBNull(rs.Fields("ID").Value) Then
                DIAtt.Cells(1).Value = rs.Fields("ID").Value
            Else
                ' A null ID is shown as 0, and 0 is the ID ScriviFileTelematico will look up if
                ' this row is ticked.
                DIAtt.Cells(1).Value = "0"
            End If
            If Not IsDBNull(rs.Fields("CF").Value) Then
                DIAtt.Cells(2).Value = rs.Fields("CF").Value
            Else
                DIAtt.Cells(2).Value = ""
            End If
            ' A person shows surname and name trimmed together, and any other company shows
            ' DENOMINAZIONE. For example, COGNOME "ROSSI" with a null NOME gives "ROSSI" without a
            ' trailing space.
            If IIf(rs.Fields("Persona").Value = True, True, False) Then
                If Not IsDBNull(rs.Fields("COGNOME").Value) Then
                    DIAtt.Cells(3).Value = rs.Fields("COGNOME").Value
                Else
                    DIAtt.Cells(3).Value = ""
                End If
                If Not IsDBNull(rs.Fields("NOME").Value) Then
                    DIAtt.Cells(3).Value = Trim(DIAtt.Cells(3).Value & " " & rs.Fields("NOME").Value)
                End If

            Else
                If Not IsDBNull(rs.Fields("DENOMINAZIONE").Value) Then
                    DIAtt.Cells(3).Value = rs.Fields("DENOMINAZIONE").Value
                Else
                    DIAtt.Cells(3).Value = ""
                End If
            End If
            If Not IsDBNull(rs.Fields("NUMERO").Value) Then
                DIAtt.Cells(4).Value = rs.Fields("NUMERO").Value
            Else
                DIAtt.Cells(4).Value = ""
            End If
            If Not IsDBNull(rs.Fields("DESTCF").Value) Then
                DIAtt.Cells(5).Value = rs.Fields("DESTCF").Value
            Else
                DIAtt.Cells(5).Value = ""
            End If
            ' The recipient column takes DESTCOGNOME plus DESTNOME; DESTDENOMINAZIONE fills it
            ' only when those give blank text.
            If Not IsDBNull(rs.Fields("DESTCOGNOME").Value) Then
                DIAtt.Cells(6).Value = rs.Fields("DESTCOGNOME").Value
            Else
                DIAtt.Cells(6).Value = ""
            End If
            If Not IsDBNull(rs.Fields("DESTNOME").Value) Then
                DIAtt.Cells(6).Value = Trim(DIAtt.Cells(6).Value & " " & rs.Fields("DESTNOME").Value)
            End If
            If Trim(DIAtt.Cells(6).Value) = "" Then
                If Not IsDBNull(rs.Fields("DESTDENOMINAZIONE").Value) Then
                    DIAtt.Cells(6).Value = rs.Fields("DESTDENOMINAZIONE").Value
                Else
                    DIAtt.Cells(6).Value = ""
                End If
            End If
            ' A customs declaration overrides the recipient columns set above: the tax code is
            ' cleared and the name shows a fixed marker.
            If Not IsDBNull(rs.Fields("DOGANA").Value) Then
                If rs.Fields("DOGANA").Value = True Then
                    DIAtt.Cells(5).Value = ""
                    DIAtt.Cells(6).Value = " *** Dogana ***"
                End If
            End If
            ' Dates are shown in the short date format of the current culture; a value that is not
            ' a date leaves the cell unset.
            If Not IsDBNull(rs.Fields("DATACREAZIONEMOD").Value) Then
                If IsDate(rs.Fields("DATACREAZIONEMOD").Value) Then
                    DIAtt.Cells(7).Value = FormatDateTime(rs.Fields("DATACREAZIONEMOD").Value, DateFormat.ShortDate)
                End If
            End If
            DIAtt.EndEdit()
            rs.MoveNext()
        Loop
        rs.Close()
        ' Makes the first row current after loading, when there is one.
        If rptcListaModelli.RowCount > 0 Then
            rptcListaModelli.Row = 0
        End If
        Cursor.Current = Cursors.Default
        ' Leaves the form usable after loading; ScriviFileTelematico disables it while it writes.
        Me.Enabled = True
        Exit Sub
Gest_Errore:
        If GestioneERRORE(Err.Number, Err.Description, Me.Text & " - RichiamaModelli", False) <> "N" Then
            Resume Next
        End If
        End
    End Sub
    Private Sub cmdRichiamaModelli_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRichiamaModelli.Click
        RichiamaModelli()
    End Sub
    Private Sub optIntermediario_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles optIntermediario1.Click, optIntermediario2.Click
        CompilaComboCF()
    End Sub
    Private Sub cmdTelematico_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTelematico.Click
        ' When VersioneDemo returns True, nothing is checked and no file is written.
        If VersioneDemo() Then
            Exit Sub
        End If
        ScriviFileTelematico()
    End Sub
    ' Scrive il file telematico delle dichiarazioni spuntate.
    Private Sub ScriviFileTelematico()
        On Error GoTo Gest_Errore
        Dim DIAtt As Janus.Windows.GridEX.GridEXRow
        ' Indexes 1 to 73 hold the B record fields in file order, and index 0 is never used. When
        ' every field fills its width, the widths set below add up to 1898 characters, the same
        ' length as the A and Z records.
        Dim RecordB(73) As String
        Dim RecordQ As String = ""
        Dim rs As New ADODB.Recordset
        Dim rs1 As New ADODB.Recordset
        ' The folder picker starts on the user's desktop.
        Dim SelectedPath As String = System.Environment.GetFolderPath(System.Environment.SpecialFolder.DesktopDirectory)
        Dim NomeFileTelematico As String = ""
        ' Stops before asking for a folder when the grid is empty or no row is ticked.
        If Controlladati() = False Then Exit Sub
        'Modificato 2.2.9.1
        FolderBrowserDialogFileTelematico.SelectedPath = SelectedPath
        If FolderBrowserDialogFileTelematico.ShowDialog() = Windows.Forms.DialogResult.Cancel Then
            Exit Sub
        Else
            SelectedPath = FolderBrowserDialogFileTelematico.SelectedPath
        End If
        ' Must run before the file name is built, because it sets TotInvii and ProgrInvio. For
        ' example, a single file written on 5 March 2017 is named DI2017_20170305_0_0, and a run
        ' split into three files starts with DI2017_20170305_1_3.
        ContaRecord()
        NomeFileTelematico = SelectedPath & "\DI2017_" & FormattaDataFile(FormatDateTime(Now, DateFormat.ShortDate)) & "_" & Trim(ProgrInvio) & "_" & Trim(TotInvii)
        ' Answering No here leaves nothing written and no model flagged.
        If File.Exists(NomeFileTelematico) Then
            If MsgBox("File già esistente. Sovrascrivo?", MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2 + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                File.Delete(NomeFileTelematico)
            Else
                Exit Sub
            End If
        End If
        Me.UseWaitCursor = True
        Me.Cursor = Cursors.WaitCursor
        lblAttesa.Visible = True
        ' The form stays disabled for the whole write so the grid cannot change while it is read;
        ' every exit after this point enables it again.
        Me.Enabled = False
        'Apertura file
        'Modificato 2.2.9.1
        wNomeFile = My.Computer.FileSystem.OpenTextFileWriter(NomeFileTelematico, False, System.Text.Encoding.ASCII)
        ' The sender code is read once, so the header of every file in the run uses the same code.
        Dim CFInvio As String = cmbCF.SelectedValue
        wNomeFile.WriteLine(RecordAdiTesta(CFInvio))
        NRecordScritto = NRecordScritto + 1
        Dim NRecordMB As Integer = 0
        ' Each row is read by making it current and taking the first selected item, so the loop
        ' moves the grid's current row through every row in turn.
        For I = 0 To rptcListaModelli.RowCount - 1
            rptcListaModelli.Row = I
            DIAtt = rptcListaModelli.SelectedItems(0).GetRow()
            If DIAtt.Cells(0).Value = True Then
                ' Opened updatable so that INVIATO can be set on this row after it is written. The
                ' ID comes from grid cell 1.
                rs.Open("SELECT * FROM AB_MODELLO WHERE ID=" & DIAtt.Cells(1).Value & "", Base, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                If Not rs.EOF Then
                    ' The company data for the B record come from AB_AZIENDE through the model's
                    ' CodiceAz. A model whose company row is missing writes no B line.
                    rs1.Open("SELECT * FROM AB_AZIENDE WHERE CodiceAz='" & Replace(rs.Fields("CodiceAz").Value & "", "'", "''") & "'", Base)
                    If Not rs1.EOF Then
                        ' Counts the B lines of the current file only, for its Z trailer.
                        NRecordMB = NRecordMB + 1
                        ' Clears all fields so that nothing carries over from the previous
                        ' declaration.
                        For J = 1 To 73
                            RecordB(J) = ""
                        Next
                        RecordB(1) = "B"
                        RecordB(2) = FormattaStringaCPosizionali(rs1.Fields("CF").Value, 16, "AN")                               '2 Codice fiscale
                        ' The number 1 becomes 00000001: right aligned and zero padded to 8
                        ' digits.
                        RecordB(3) = FormattaStringaCPosizionali(1, 8, "NU")                                                    '3 Tipo trasmissione
                        RecordB(4) = Space(3)                                                                                   '4 Filler posizioni 25 - 27
                        RecordB(5) = Space(25)                                                                                  '5 Filler posizioni 28 - 52
                        RecordB(6) = Space(20)                                                                                  '6 Filler posizioni 53 - 72
                        'Modificato 2.6.6.5
                        RecordB(7) = FormattaStringaCPosizionali("01234567890", 16, "AN")                                       '7 Codice fiscale
                        ' A supplementary declaration takes its protocol and progressive from the
                        ' model; otherwise both are zero filled, to 17 and 6 digits.
                        If rs.Fields("INTEGRATIVA").Value = True Then
                            RecordB(8) = "1"                                                                                        '8 Dichiarazione integrativa
                            RecordB(9) = FormattaStringaCPosizionali(rs.Fields("PROTOCOLLO1").Value, 17, "NU")                      '9 Protocollo dichiarazione lizioni 165 - 181 da sostituire
                            RecordB(10) = FormattaStringaCPosizionali(rs.Fields("PROTOCOLLO2").Value, 6, "NU")                      '10 Progressivo dichiarazione lizioni 182 - 187 da sostituire
                        Else
                            RecordB(8) = "0"                                                                                        '8 Dichiarazione integrativa
                            RecordB(9) = FormattaStringaCPosizionali("0", 17, "NU")                                                 '9 Protocollo dichiarazione lizioni 165 - 181 da sostituire
                            RecordB(10) = FormattaStringaCPosizionali("0", 6, "NU")                                                 '10 Progressivo dichiarazione lizioni 182 - 187
                        End If
                        ' A person fills surname, name, birth place, province, date and sex, and
                        ' leaves the company name blank. Any other company fills only the name,
                        ' with blank birth data and a zero date. Both branches give the same total
                        ' width, so later fields keep their positions.
                        If rs1.Fields("PERSONA").Value Then
                            RecordB(11) = FormattaStringaCPosizionali(rs1.Fields("COGNOME").Value, 24, "AN")                        '11 Cognome
                            RecordB(12) = FormattaStringaCPosizionali(rs1.Fields("NOME").Value, 20, "AN")                           '12 Nome
                            RecordB(13) = Space(60)                                                                                 '13 Denominazione
                            RecordB(14) = FormattaStringaCPosizionali(rs1.Fields("PIVA").Value, 11, "PI")                           '14 Codice Iva
                            RecordB(15) = FormattaStringaCPosizionali(rs1.Fields("COMUNENASCITA").Value, 40, "AN")                  '15 Comune nascita
                            RecordB(16) = FormattaStringaCPosizionali(rs1.Fields("PRNASCITA").Value, 2, "PR")                       '16 Provincia di nascita
                            RecordB(17) = FormattaStringaCPosizionali(rs1.Fields("DATANASCITA").Value, 8, "DT")                     '17 Data di nascita
                            RecordB(18) = FormattaStringaCPosizionali(rs1.Fields("SESSO").Value, 1, "AN")                           '18 Sesso
                        Else
                            RecordB(11) = Space(24)                                                                                 '11 Cognome
                            RecordB(12) = Space(20)                                                                                 '12 Nome
                            RecordB(13) = FormattaStringaCPosizionali(rs1.Fields("DENOMINAZIONE").Value, 60, "AN")                  '13 Denominazione
                            RecordB(14) = FormattaStringaCPosizionali(rs1.Fields("PIVA").Value, 11, "PI")                           '14 Codice Iva
                            RecordB(15) = Space(40)                                                                                 '15 Comune nascita
                            RecordB(16) = Space(2)                                                                                  '16 Provincia di nascita
                            RecordB(17) = "00000000"                                                                                '17 Data di nascita
                            RecordB(18) = Space(1)                                                                                  '18 Sesso
                        End If
                        ' The signatory's data in fields 19 to 27 come from the company row in
                        ' both branches.
                        RecordB(19) = FormattaStringaCPosizionali(rs1.Fields("RCF").Value, 16, "CF")                                '19 Codice fiscale
                        RecordB(20) = FormattaStringaCPosizionali(rs1.Fields("RCFSOC").Value, 11, "CN")                             '20 Codice fiscale della societa'
                        RecordB(21) = FormattaStringaCPosizionali(rs1.Fields("RCODICECARICA").Value, 2, "NU")                       '21 Codice della carica
                        RecordB(22) = FormattaStringaCPosizionali(rs1.Fields("RCOGNOME").Value, 24, "AN")                           '22 Cognome
                        RecordB(23) = FormattaStringaCPosizionali(rs1.Fields("RNOME").Value, 20, "AN")                              '23 Nome
                        RecordB(24) = FormattaStringaCPosizionali(rs1.Fields("RSESSO").Value, 1, "AN")                              '24 Sesso
                        RecordB(25) = FormattaStringaCPosizionali(rs1.Fields("RDATANASCITA").Value, 8, "DT")                        '25 Data di nascita
                        RecordB(26) = FormattaStringaCPosizionali(rs1.Fields("RCOMUNENASCITA").Value, 40, "AN")                     '26 Comune nascita
                        RecordB(27) = FormattaStringaCPosizionali(rs1.Fields("RPRNASCITA").Value, 2, "PR")                          '27 Prov. Nascita
                        RecordB(28) = FormattaStringaCPosizionali(rs1.Fields("TEL").Value, 12, "AN")                                '28 Telefono
                        RecordB(29) = FormattaStringaCPosizionali(rs1.Fields("EMAIL").Value, 100, "AN")                             '29 Email
                        ' Check-box fields: FormattaStringaCPosizionali writes 1 only when the
                        ' value passed is the text X, and 0 for anything else.
                        RecordB(30) = FormattaStringaCPosizionali(DaBooleanAX(rs.Fields("ACQUISTI").Value), 1, "CB")                '30 Acquisti
                        RecordB(31) = FormattaStringaCPosizionali(DaBooleanAX(rs.Fields("IMPORTAZIONI").Value), 1, "CB")            '31 Importazione
                        RecordB(32) = FormattaStringaCPosizionali(rs.Fields("ANNO").Value, 4, "NU")                                 '32 Anno
                        ' Amounts are right aligned in 16 characters with two decimals. For
                        ' example, 1500 gives nine spaces followed by 1500.00 or 1500,00,
                        ' depending on the decimal separator of the current culture.
                        RecordB(33) = FormattaStringaCPosizionali(rs.Fields("IMPOPERAZIONE").Value, 16, "VP")                        '33 Importo approssimativo
                        RecordB(34) = FormattaStringaCPosizionali(rs.Fields("IMPFINOACONCORRENZA").Value, 16, "VP")                  '34 Importo complessivo
                        'Modificato 2.4.0.0
                        If rs.Fields("POST0103").Value = False Then
                            RecordB(35) = FormattaStringaCPosizionali(rs.Fields("PERIODODA").Value, 8, "DT")                            '35 Importo complessivo Periodo dal
                            RecordB(36) = FormattaStringaCPosizionali(rs.Fields("PERIODOA").Value, 8, "DT")                             '36 Importo complessivo Periodo al
                        Else
                            If chkForzaAnte0103.Checked Then
                                RecordB(35) = "00000000"                                                                                '35 Importo complessivo Periodo dal
                                RecordB(36) = "00000000"                                                                                '36 Importo complessivo Periodo al
                            Else
                                RecordB(35) = Space(8)                                                                                  '35 Importo complessivo Periodo dal
                                RecordB(36) = Space(8)                                                                                  '36 Importo complessivo Periodo al
                            End If
                        End If
                        RecordB(37) = FormattaStringaCPosizionali(rs.Fields("DESCRIZIONEMERCE").Value, 100, "AN")                   '37 Descrizione merce
                        RecordB(38) = FormattaStringaCPosizionali(rs.Fields("NUMERO").Value, 16, "AN")                              '38 Numero documento SAP
                        RecordB(39) = FormattaStringaCPosizionali(rs.Fields("ANNODICHIARAZIONE").Value, 4, "NU")                    '39 Anno di emissione del documento SAP
                        RecordB(40) = FormattaStringaCPosizionali(DaBooleanAX(rs.Fields("DOGANA").Value), 1, "CB")                  '40 Dogana
                        ' The recipient fields are written as stored, even for a customs
                        ' declaration whose grid row hides them.
                        RecordB(41) = FormattaStringaCPosizionali(rs.Fields("DESTCF").Value, 16, "CF")                              '41 Codice fiscale dogana
                        RecordB(42) = FormattaStringaCPosizionali(rs.Fields("DESTPIVA").Value, 11, "PI")                            '42 Partita iva dogana
                        RecordB(43) = FormattaStringaCPosizionali(rs.Fields("DESTCOGNOME").Value, 24, "AN")                         '43 Cognome dogana
                        RecordB(44) = FormattaStringaCPosizionali(rs.Fields("DESTNOME").Value, 20, "AN")                            '44 Nome dogana
                        RecordB(45) = FormattaStringaCPosizionali(rs.Fields("DESTDENOMINAZIONE").Value, 60, "AN")                   '45 Denominazione dogana
                        RecordB(46) = FormattaStringaCPosizionali(rs.Fields("DESTSESSO").Value, 1, "AN")                            '46 Sesso della dogana
                        RecordB(47) = "1"                                                                                           '47 Tipo di soggetto che firma
                        RecordB(48) = FormattaStringaCPosizionali(rs.Fields("TIPOPLAFON").Value, 1, "NU")                           '48 Tipo Plafond
                        RecordB(49) = FormattaStringaCPosizionali(DaBooleanAX(rs.Fields("DICIVAPRESENTATA").Value), 1, "CB")        '49 IVA presentata
                        RecordB(50) = FormattaStringaCPosizionali(DaBooleanAX(rs.Fields("ESPORTAZIONI").Value), 1, "CB")             '50 Presenza di esportazioni
                        RecordB(51) = FormattaStringaCPosizionali(DaBooleanAX(rs.Fields("CESSIONIINTRA").Value), 1, "CB")            '51 Presenza di cessioni intracomunitarie
                        RecordB(52) = FormattaStringaCPosizionali(DaBooleanAX(rs.Fields("CESSIONISANMARINO").Value), 1, "CB")        '52 Presenza di cessioni verso San Marino
                        RecordB(53) = FormattaStringaCPosizionali(DaBooleanAX(rs.Fields("OPASSIMILATE").Value), 1, "CB")             '53 Presenza di operazioni assimilate
                        RecordB(54) = FormattaStringaCPosizionali(DaBooleanAX(rs.Fields("OPSTRAORDINARIE").Value), 1, "CB")          '54 Presenza di operazioni straordinarie
                        RecordB(55) = Space(30)                                                                                     '55 Filler
                        RecordB(56) = Space(30)                                                                                     '56 Filler
                        ' A non-blank intermediary code on the company decides fields 58 and 59:
                        ' with a code they get the commitment date and 1, without one a zero date
                        ' and 0.
                        RecordB(57) = FormattaStringaCPosizionali(rs1.Fields("INTCF").Value, 16, "CF")                              '57 Codice fiscale dell'intermediario
                        If Trim(RecordB(57)) <> "" Then
                            RecordB(58) = FormattaStringaCPosizionali(rs.Fields("DATAIMPEGNO").Value, 8, "DT")                      '58 Data impegno a presentare telematicamente
                            RecordB(59) = "1"                                                                                       '59 Invio telematico diretto
                        Else
                            RecordB(58) = "00000000"                                                                                '58 Data impegno a presentare telematicamente
                            RecordB(59) = "0"                                                                                       '59 Invio non telematico
                        End If
                        RecordB(60) = Space(3)                                                                                      '60 Filler
                        RecordB(61) = Space(925)                                                                                    '61 Filler
                        RecordB(62) = Space(20)                                                                                     '62 Filler
                        RecordB(63) = Space(7)                                                                                      '63 Filler
                        RecordB(64) = Space(3)                                                                                      '64 Codice carica
                        RecordB(65) = Space(5)                                                                                      '65 Codice fiscale CAF
                        RecordB(66) = Space(1)                                                                                      '66 Tipo firma relativo alla caf
                        RecordB(67) = Space(1)                                                                                      '67 Controllo codice fiscale errato
                        RecordB(68) = Space(1)                                                                                      '68 Controllo numero giornale
                        RecordB(69) = Space(1)                                                                                      '69 Controllo numero foglio
                        RecordB(70) = Space(1)                                                                                      '70 Controllo numero modello
                        RecordB(71) = Space(1)                                                                                      '71 Controllo sub modello
                        RecordB(72) = Space(13)                                                                                     '72 Filler
                        RecordB(73) = "A"                                                                                           '73 Vuoto
                        ' Joins the 73 fields in order into one line, so each field's width fixes
                        ' where every later field starts.
                        RecordQ = ""
                        For J = 1 To 73
                            RecordQ = RecordQ & RecordB(J)
                        Next
                        wNomeFile.WriteLine(RecordQ)
                        ' Counts the B line towards the per-file limit.
                        NRecordScritto = NRecordScritto + 1
                        'controllo se il limite raggiunto
                        If NRecordScritto >= LimiteRecordXFile And TotInvii > 1 Then
                            ' The trailer closes the current file with that file's own B count.
                            wNomeFile.WriteLine(RecordZdiCoda(NRecordMB))
                            ProgrInvio = ProgrInvio + 1
                            FileClose(1)
                            wNomeFile.Close()
                            ' Same naming pattern with the next sequence number, for example
                            ' DI2017_20170305_2_3.
                            NomeFileTelematico = SelectedPath & "\DI2017_" & FormattaDataFile(FormatDateTime(Now, DateFormat.ShortDate)) & "_" & Trim(ProgrInvio) & "_" & Trim(TotInvii)
                            If File.Exists(NomeFileTelematico) Then
                                ' Answering No stops the run here. Earlier files stay written, the
                                ' declarations already in them stay flagged, and the form is
                                ' enabled again.
                                If MsgBox("File già esistente. Sovrascrivo?", MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2 + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                                    File.Delete(NomeFileTelematico)
                                Else
                                    Me.UseWaitCursor = False
                                    Me.Cursor = Cursors.Default
                                    lblAttesa.Visible = False
                                    Me.Enabled = True
                                    Exit Sub
                                End If
                            End If
                            'Apertura file
                            wNomeFile = My.Computer.FileSystem.OpenTextFileWriter(NomeFileTelematico, False, System.Text.Encoding.ASCII)
                            ' The counts restart at 0: the lines, which then include the new file's
                            ' A header, and the B records for its Z trailer. The same sender code
                            ' and intermediary choice are reused, so every file in a run has the
                            ' same header.
                            NRecordScritto = 0
                            NRecordMB = 0
                            wNomeFile.WriteLine(RecordAdiTesta(CFInvio))
                            NRecordScritto = NRecordScritto + 1
                        End If
                    End If
                    ' The model is flagged as sent once its AB_MODELLO row is found, whether or
                    ' not its company row was found, and the change is saved to that row straight
                    ' away.
                    rs1.Close()
                    rs.Fields("INVIATO").Value = True
                    rs.Update()
                End If
                rs.Close()
            End If
        Next
        ' Trailer of the last file, or of the only one, with the B count of that file.
        wNomeFile.WriteLine(RecordZdiCoda(NRecordMB))
        NRecordScritto = NRecordScritto + 1
        FileClose(1)
        wNomeFile.Close()
        Me.UseWaitCursor = False
        Me.Cursor = Cursors.Default
        lblAttesa.Visible = False
        Me.Enabled = True
        ' TotInvii 0 means a single file, whose exact name is shown; otherwise the message shows
        ' the name pattern with X in place of the sequence number.
        If TotInvii = 0 Then
            MsgBox("Creazione file terminata. Nome file creato: DI2017_" & FormattaDataFile(FormatDateTime(Now, DateFormat.ShortDate)) & "_" & Trim(ProgrInvio) & "_" & TotInvii & ".", MsgBoxStyle.Information, Me.Text)
        Else
            MsgBox("Creazione file terminata. Creati " & Trim(TotInvii) & " file con nome: DI2017_" & FormattaDataFile(FormatDateTime(Now, DateFormat.ShortDate)) & "_" & "X_" & Trim(TotInvii) & ".", MsgBoxStyle.Information, Me.Text)
        End If
        ' Resets the counters after the run; ContaRecord sets TotInvii and ProgrInvio again before
        ' the next one.
        TotInvii = 1
        ProgrInvio = 1
        NRecordScritto = 0
        ' Reloading the grid drops the declarations just written, unless sent models are shown.
        If Trim(cmbCF.SelectedValue) <> "" Then
            RichiamaModelli()
        End If
        Exit Sub
Gest_Errore:
        If GestioneERRORE(Err.Number, Err.Description, Me.Text & " - cmdTelematico_Click", False) <> "N" Then
            Resume Next
        End If
        End
    End Sub
    ''' <summary>
    ''' Builds the Z trailer: a Z, blanks, the count of B lines in the file as nine zero-padded
    ''' digits, more blanks and a final A, 1898 characters in all. For example, 3 declarations give
    ''' 000000003 at positions 16 to 24.
    ''' </summary>
    Private Function RecordZdiCoda(ByVal zNRModuloB As Long) As String
        Dim zRecordZ As String

        zRecordZ = ""
        zRecordZ = "Z"                                                      '1 Tipo record
        zRecordZ = zRecordZ & Space(14)                                     '2 Filler posizione 2 - 15
        zRecordZ = zRecordZ & FormattaStringaCPosizionali(zNRModuloB, 9, "NU") '3 Numero record modello comunica
        zRecordZ = zRecordZ & Space(9)                                      '4 Filler
        zRecordZ = zRecordZ & Space(1864)                                   '5 Filler
        zRecordZ = zRecordZ & "A"                                           '6 Vuoto
        Return zRecordZ
    End Function
    ''' <summary>
    ''' Builds the A header: the record type, a fixed model code, a two-character code set by which
    ''' sender option is checked, and the sender code left aligned in 16 characters. Blanks and a
    ''' final A follow, 1898 characters in all. The options are read at call time, and the form is
    ''' disabled while files are written.
    ''' </summary>
    Private Function RecordAdiTesta(ByVal CFrA As String)
        Dim zRecordA
        zRecordA = "A"
        zRecordA = zRecordA + Space(14)                                         '2 Filler
        zRecordA = zRecordA + "IVI15"                                           '3 Tipo modello
        If optIntermediario1.Checked Then
            zRecordA = zRecordA + "10"                                          '4 Tipo colonna
        Else
            zRecordA = zRecordA + "01"
        End If
        zRecordA = zRecordA + FormattaStringaCPosizionali(CFrA, 16, "AN")       '5 Codice fiscale soggetto che invia
        zRecordA = zRecordA + Space(483)                                        '6 Filler
        zRecordA = zRecordA + Space(4)                                          '7 Esito protocollazione
        zRecordA = zRecordA + Space(4)                                          '8 Filler
        zRecordA = zRecordA + Space(100)                                        '9 Progressivo file inviato
        zRecordA = zRecordA + Space(1068)                                       '10 Filler
        zRecordA = zRecordA + Space(200)                                        '11 Filler
        zRecordA = zRecordA + "A"                                               '12 Vuoto
        RecordAdiTesta = zRecordA
    End Function
    ''' <summary>
    ''' Turns a date text into digits by dropping slashes and dots, so "05/03/2017" gives
    ''' "05032017". Day, month and year keep the order they have in the input. Blank or non-date
    ''' text gives eight zeros.
    ''' </summary>
    Private Function FormattaData(ByVal DData As String) As String
        If Trim(DData) <> "" Then
            If IsDate(DData) Then
                FormattaData = Replace(DData, "/", "")
                FormattaData = Replace(FormattaData, ".", "")
            Else
                FormattaData = "00000000"
            End If
        Else
            FormattaData = "00000000"
        End If
    End Function
    ''' <summary>
    ''' Turns a date text into yyyyMMdd for file names by parsing it with Year, Month and Day under
    ''' the current culture, so 5 March 2017 gives 20170305. Blank or non-date text gives eight
    ''' zeros.
    ''' </summary>
    Private Function FormattaDataFile(ByVal DData As String) As String
        If Trim(DData) <> "" Then
            If IsDate(DData) Then
                Return (Year(DData) & Format(Month(DData), "00") & Format(Microsoft.VisualBasic.DateAndTime.Day(DData), "00"))
            Else
                Return "00000000"
            End If
        Else
            Return "00000000"
        End If
    End Function
    ''' <summary>
    ''' Returns True only when the grid has rows and at least one of them is ticked. Each failing
    ''' case tells the user and returns False. It visits every row by moving the current row, as
    ''' ContaRecord and ScriviFileTelematico do.
    ''' </summary>
    Private Function Controlladati() As Boolean
        Dim zSel As Boolean
        Dim DIAtt As Janus.Windows.GridEX.GridEXRow
        Controlladati = True
        If rptcListaModelli.RecordCount = 0 Then
            MsgBox("Non esistono modelli in elenco.", MsgBoxStyle.Exclamation, "Controllo")
            Controlladati = False
            Exit Function
        Else
            zSel = False
            For i As Integer = 0 To rptcListaModelli.RowCount - 1
                rptcListaModelli.Row = i
                DIAtt = rptcListaModelli.SelectedItems(0).GetRow()
                If DIAtt.Cells(0).Value = True Then
                    zSel = True
                End If
            Next
            If zSel = False Then
                MsgBox("Non è stato selezionato nessuna Dichiarazione in elenco.", MsgBoxStyle.Exclamation, "Controllo")
                Controlladati = False
                Exit Function
            End If
        End If
    End Function
    Private Sub cmdCambioAzienda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCambioAzienda.Click
        ' Close raises FormClosing, which shows the company form again, before the form is
        ' disposed.
        Me.Close()
        MyBase.Dispose()
    End Sub
    Private Sub cmdStampa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdStampa.Click
        ' The print preview takes the form's printDocument, titled with this form's caption and
        ' with today's date in the footer.
        printDocument.DocumentName = Me.Text
        printDocument.PageHeaderCenter = Me.Text
        printDocument.PageFooterCenter = FormatDateTime(Now, DateFormat.ShortDate)
        Dim pr As frmPrintPreview = New frmPrintPreview
        pr.Show(Me.printDocument, Me, Me.Text)
    End Sub
    ''' <summary>
    ''' Formats one record field to its width according to a type code, so that concatenated fields
    ''' land at fixed positions. Text types pad or cut to the width. Numeric types go through CLng
    ''' or CDbl, so text that is not a number raises an error, which reaches the caller's error
    ''' handler. An unknown type shows a message and returns an empty string.
    ''' </summary>
    Private Function FormattaStringaCPosizionali(ByVal Valore As Object, ByVal Lung As Integer, ByVal Tipo As String) As String
        ' A null field is written as an empty one.
        Dim Stringa As String = Valore & ""
        Dim NSpazi As Integer = 0
        Dim StrZeri As String
        Dim I As Integer
        'Se tipo AN allineamento a sinistra e riempimento spazi a destra
        'Tutti gli altri tipi allineamento a destra e riempimento spazi a sinistra
        FormattaStringaCPosizionali = ""
        Select Case Tipo
            ' For example, "ROSSI" with width 24 gives ROSSI followed by 19 spaces, and a
            ' 30-character name keeps its first 24 characters.
            Case "AN" 'ALLINEAMENTO A SINISTRA A RIEMPIMENTO SU SPAZI A DESTRA
                If Len(Stringa) > Lung Then Stringa = Microsoft.VisualBasic.Left(Stringa, Lung)
                NSpazi = Lung - Len(Stringa)
                FormattaStringaCPosizionali = Stringa & Space(NSpazi)
                If Not Len(FormattaStringaCPosizionali) = Lung And Len(FormattaStringaCPosizionali) = 0 Then
                    FormattaStringaCPosizionali = Space(Lung)
                End If
            Case "NU" 'ALLINEAMENTO A DESTRA NUMERO RIEMPIMENTO SULLA SINISTRA
                ' Blank becomes 0 and only the rightmost Lung characters are kept; the number is
                ' then zero padded to Lung digits. For example, 2017 in width 4 stays 2017 and 7
                ' in width 2 gives 07.
                If Trim(Stringa) = "" Then Stringa = "0"
                If Len(Stringa) > Lung Then Stringa = Microsoft.VisualBasic.Right(Stringa, Lung)
                StrZeri = ""
                For I = 1 To Lung
                    StrZeri = StrZeri & "0"
                Next
                FormattaStringaCPosizionali = Format(CLng(Stringa), StrZeri)
            Case "VP"
                ' The text is cut to Lung before formatting, then given two decimals and right
                ' aligned. If the formatted amount is longer than Lung, Space gets a negative
                ' count and raises an error.
                If Len(Stringa) > Lung Then Stringa = Microsoft.VisualBasic.Left(Stringa, Lung)
                Stringa = Format(CDbl(Stringa), "0.00")
                NSpazi = Lung - Len(Stringa)
                FormattaStringaCPosizionali = Space(NSpazi) & Stringa
                If Not Len(FormattaStringaCPosizionali) = Lung And Len(FormattaStringaCPosizionali) = 0 Then
                    FormattaStringaCPosizionali = Space(Lung)
                End If
            Case "CF" 'CODICE FISCALE
                ' Always cut at 16 characters whatever Lung is, then padded on the right up to
                ' Lung.
                If Len(Stringa) > 16 Then Stringa = Microsoft.VisualBasic.Left(Stringa, 16)
                NSpazi = Lung - Len(Stringa)
                FormattaStringaCPosizionali = Stringa & Space(NSpazi)
                If Not Len(FormattaStringaCPosizionali) = Lung And Len(FormattaStringaCPosizionali) = 0 Then
                    FormattaStringaCPosizionali = Space(Lung)
                End If
            Case "PI", "CN" 'CODICE IVA E CODICE FISCALI SOCIETà
                ' Always 11 digits whatever Lung is. Blank becomes 0 and leading zeros are
                ' restored, so "00123456789", read as 123456789, is written back as 00123456789.
                If Trim(Stringa) = "" Then Stringa = "0"
                StrZeri = ""
                For I = 1 To 11
                    StrZeri = StrZeri & "0"
                Next
                FormattaStringaCPosizionali = Format(CLng(Stringa), StrZeri)
            Case "DT" 'DATE
                ' Non-dates become eight zeros. Otherwise slashes and dots are removed from the
                ' value's text, which for a date field follows the current culture's short date.
                ' With a dd/MM/yyyy culture, 5 March 1980 gives 05031980, right aligned in Lung.
                If Not IsDate(Stringa) Then Stringa = "00000000"
                Stringa = Replace(Stringa, "/", "")
                Stringa = Replace(Stringa, ".", "")
                If Len(Stringa) > 8 Then Stringa = Microsoft.VisualBasic.Left(Stringa, 8)
                NSpazi = Lung - Len(Stringa)
                FormattaStringaCPosizionali = Space(NSpazi) & Stringa
                If Not Len(FormattaStringaCPosizionali) = Lung And Len(FormattaStringaCPosizionali) = 0 Then
                    FormattaStringaCPosizionali = Space(Lung)
                End If
            Case "DA"
                ' Zero padded to four digits whatever Lung is.
                If Trim(Stringa) = "" Then Stringa = "0"
                StrZeri = ""
                For I = 1 To 4
                    StrZeri = StrZeri & "0"
                Next
                FormattaStringaCPosizionali = Format(CLng(Stringa), StrZeri)
            Case "PN", "PE", "PR" 'PROVINCIA DI NASCITA E PROVINCIA DI EMISSIONE MANDATO
                ' Right aligned in Lung, so a one-letter value in width 2 gets a leading space.
                If Len(Stringa) > Lung Then Stringa = Microsoft.VisualBasic.Left(Stringa, Lung)
                NSpazi = Lung - Len(Stringa)
                FormattaStringaCPosizionali = Space(NSpazi) & Stringa
                If Not Len(FormattaStringaCPosizionali) = Lung And Len(FormattaStringaCPosizionali) = 0 Then
                    FormattaStringaCPosizionali = Space(Lung)
                End If
            Case "CB"
                ' Only the exact text X gives 1; anything else, including True or 1, gives 0.
                If Stringa = "X" Then
                    Stringa = "1"
                Else
                    Stringa = "0"
                End If
                If Stringa <> "0" Then
                    If Stringa <> "1" Then
                        Stringa = "0"
                    End If
                End If
                FormattaStringaCPosizionali = Stringa
            Case Else
                MsgBox("Casistica " & Tipo & " non prevista")
        End Select
    End Function
    ''' <summary>
    ''' Variant of the field formatter that gives every type the same 16-character width, NVirgole,
    ''' instead of a width per field. Text types are left aligned; numbers, dates and check boxes
    ''' are right aligned. The optional x_Nx only sets the zero padding of the Nx type, and an
    ''' unknown type shows a message and returns 16 spaces.
    ''' </summary>
    Private Function FormattaStringaCNonPosizionali(ByVal Stringa As String, ByVal Tipo As String, Optional ByVal x_Nx As Integer = 1) As String
        Dim NSpazi As Integer = 0
        Dim NVirgole As Integer = 16
        FormattaStringaCNonPosizionali = Space(NVirgole)
        Select Case Tipo
            Case "AN", "PI", "CN", "CF" 'ALLINEAMENTO A SINISTRA A RIEMPIMENTO SU SPAZI A DESTRA
                If Len(Stringa) > NVirgole Then Stringa = Microsoft.VisualBasic.Left(Stringa, NVirgole)
                NSpazi = NVirgole - Len(Stringa)
                FormattaStringaCNonPosizionali = Stringa & Space(NSpazi)
                If Not Len(FormattaStringaCNonPosizionali) = NVirgole And Len(FormattaStringaCNonPosizionali) = 0 Then
                    FormattaStringaCNonPosizionali = Space(NVirgole)
                End If
            Case "CB"
                ' Check box as in FormattaStringaCPosizionali, then right aligned, so X gives 15
                ' spaces followed by 1.
                If Stringa = "X" Then
                    Stringa = "1"
                Else
                    Stringa = "0"
                End If
                If Stringa <> "0" Then
                    If Stringa <> "1" Then
                        Stringa = "0"
                    End If
                End If
                NSpazi = NVirgole - Len(Stringa)
                FormattaStringaCNonPosizionali = Space(NSpazi) & Stringa
                If Not Len(FormattaStringaCNonPosizionali) = NVirgole And Len(FormattaStringaCNonPosizionali) = 0 Then
                    FormattaStringaCNonPosizionali = Space(NVirgole)
                End If
            Case "PN", "PR", "PE" 'PROVINCIA DI NASCITA E PROVINCIA DI EMISSIONE MANDATO
                If Len(Stringa) > NVirgole Then Stringa = Microsoft.VisualBasic.Left(Stringa, NVirgole)
                NSpazi = NVirgole - Len(Stringa)
                FormattaStringaCNonPosizionali = Stringa & Space(NSpazi)
                If Not Len(FormattaStringaCNonPosizionali) = NVirgole And Len(FormattaStringaCNonPosizionali) = 0 Then
                    FormattaStringaCNonPosizionali = Space(NVirgole)
                End If
            Case "NU", "NP", "DA", "PC", "QU"
                If Len(Stringa) > NVirgole Then Stringa = Microsoft.VisualBasic.Left(Stringa, NVirgole)
                NSpazi = NVirgole - Len(Stringa)
                FormattaStringaCNonPosizionali = Space(NSpazi) & Stringa
                If Not Len(FormattaStringaCNonPosizionali) = NVirgole And Len(FormattaStringaCNonPosizionali) = 0 Then
                    FormattaStringaCNonPosizionali = Space(NVirgole)
                End If
            Case "VP", "VN"
                If Len(Stringa) > NVirgole Then Stringa = Microsoft.VisualBasic.Left(Stringa, NVirgole)
                ' Amount with two decimals, right aligned in 16 characters; text that is not a
                ' number raises an error in CDbl.
                Stringa = Format(CDbl(Stringa), "0.00")
                NSpazi = NVirgole - Len(Stringa)
                FormattaStringaCNonPosizionali = Space(NSpazi) & Stringa
                If Not Len(FormattaStringaCNonPosizionali) = NVirgole And Len(FormattaStringaCNonPosizionali) = 0 Then
                    FormattaStringaCNonPosizionali = Space(NVirgole)
                End If
            Case "Nx"
                ' Blank or non-numeric text becomes 0, so this type does not raise an error on
                ' text that is not a number. x_Nx sets the minimum number of digits: 5 with x_Nx 3
                ' gives 005 after 13 spaces.
                If Trim(Stringa) = "" Then Stringa = "0"
                If Not IsNumeric(Stringa) Then Stringa = "0"
                If Len(Stringa) > NVirgole Then Stringa = Microsoft.VisualBasic.Right(Stringa, NVirgole)
                Dim StrZeri As String = ""
                For I As Integer = 1 To x_Nx
                    StrZeri = StrZeri & "0"
                Next
                Stringa = Format(CLng(Stringa), StrZeri)
                NSpazi = NVirgole - Len(Stringa)
                FormattaStringaCNonPosizionali = Space(NSpazi) & Stringa
                If Not Len(FormattaStringaCNonPosizionali) = NVirgole And Len(FormattaStringaCNonPosizionali) = 0 Then
                    FormattaStringaCNonPosizionali = Space(NVirgole)
                End If
            Case "DT", "DN" 'DATE
                ' The date types differ only in the zero text used for non-dates: eight zeros
                ' here, four for D4 and six for D6.
                If Not IsDate(Stringa) Then Stringa = "00000000"
                Stringa = Replace(Stringa, "/", "")
                Stringa = Replace(Stringa, ".", "")
                If Len(Stringa) > NVirgole Then Stringa = Microsoft.VisualBasic.Left(Stringa, NVirgole)
                NSpazi = NVirgole - Len(Stringa)
                FormattaStringaCNonPosizionali = Space(NSpazi) & Stringa
                If Not Len(FormattaStringaCNonPosizionali) = NVirgole And Len(FormattaStringaCNonPosizionali) = 0 Then
                    FormattaStringaCNonPosizionali = Space(NVirgole)
                End If
            Case "D4"
                If Not IsDate(Stringa) Then Stringa = "0000"
                Stringa = Replace(Stringa, "/", "")
                Stringa = Replace(Stringa, ".", "")
                If Len(Stringa) > NVirgole Then Stringa = Microsoft.VisualBasic.Left(Stringa, NVirgole)
                NSpazi = NVirgole - Len(Stringa)
                FormattaStringaCNonPosizionali = Space(NSpazi) & Stringa
                If Not Len(FormattaStringaCNonPosizionali) = NVirgole And Len(FormattaStringaCNonPosizionali) = 0 Then
                    FormattaStringaCNonPosizionali = Space(NVirgole)
                End If
            Case "D6"
                If Not IsDate(Stringa) Then Stringa = "000000"
                Stringa = Replace(Stringa, "/", "")
                Stringa = Replace(Stringa, ".", "")
                If Len(Stringa) > NVirgole Then Stringa = Microsoft.VisualBasic.Left(Stringa, NVirgole)
                NSpazi = NVirgole - Len(Stringa)
                FormattaStringaCNonPosizionali = Space(NSpazi) & Stringa
                If Not Len(FormattaStringaCNonPosizionali) = NVirgole And Len(FormattaStringaCNonPosizionali) = 0 Then
                    FormattaStringaCNonPosizionali = Space(NVirgole)
                End If
            Case Else
                MsgBox("Casistica " & Tipo & " non prevista")
        End Select
    End Function
    ''' <summary>
    ''' Sets TotInvii and ProgrInvio, for the file names and the split check, before each file is
    ''' written; the write loop then advances ProgrInvio.
    ''' </summary>
    Private Sub ContaRecord()
        On Error GoTo Gest_Errore
        Dim rs As New ADODB.Recordset
        Dim DIAtt As Janus.Windows.GridEX.GridEXRow
        Dim NSelezionati As Long = 0
        Dim NModuli As Long = 0

        ' First pass: counts the ticked rows.
        For I = 0 To rptcListaModelli.RowCount - 1
            rptcListaModelli.Row = I
            DIAtt = rptcListaModelli.SelectedItems(0).GetRow()
            If DIAtt.Cells(0).Value = True Then
                NSelezionati = NSelezionati + 1
            End If
        Next
        'Modifica del 25/01/2015
        'Se ci sono moduli da inviare, ricalcolo il totale moduli + (2) sezioni comuni
        If NSelezionati >= 1 Then
            ' Second pass: counts the ticked rows again, so NModuli ends equal to NSelezionati.
            For I = 0 To rptcListaModelli.RowCount - 1
                rptcListaModelli.Row = I
                DIAtt = rptcListaModelli.SelectedItems(0).GetRow()
                If DIAtt.Cells(0).Value = True Then
                    NModuli = NModuli + 1
                End If
            Next
        End If
        ' A split is planned only when there are more ticked declarations than the line limit.
        ' Each division gives a Double that is rounded to the nearest Long on assignment, with
        ' halves going to the even number. With limit 40000 and 100000 declarations, 2.5 rounds to
        ' 2, two lines per file make 100004, and 100004 / 40000 + 0.5 = 3.0001 gives 3 files,
        ' numbered from 1.
        If NModuli > LimiteRecordXFile Then
            TotInvii = NModuli / LimiteRecordXFile
            NModuli = (TotInvii * 2) + NModuli
            TotInvii = (NModuli / LimiteRecordXFile) + 0.5
            ProgrInvio = 1
        Else
            ' Everything fits in one file: both counters are 0, which gives the _0_0 file name and
            ' keeps the split check off.
            TotInvii = 0
            ProgrInvio = 0
        End If
        Exit Sub
Gest_Errore:
        If GestioneERRORE(Err.Number, Err.Description, Me.Text & " - ContaRecord", False) <> "N" Then
            Resume Next
        End If
        End
    End Sub
    Private Sub chkModelliInviati_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkModelliInviati.CheckedChanged
        ' Showing or hiding sent models reloads the grid for the current sender.
        If Trim(cmbCF.SelectedValue) <> "" Then
            RichiamaModelli()
        End If
    End Sub
    Private Sub cmbCF_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCF.SelectedIndexChanged
        ' Selecting a code loads its models; picking the blank entry leaves the grid as it is.
        If Trim(cmbCF.SelectedValue) <> "" Then
            RichiamaModelli()
        End If
    End Sub
    Private Sub optIntermediario_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optIntermediario1.CheckedChanged, optIntermediario2.CheckedChanged
        ' Each refill clears the grid, so switching options always empties the model list before a
        ' new code is chosen.
        CompilaComboCF()
    End Sub
End Class
