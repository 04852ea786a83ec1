' Imports a fixed-width declaration file into the database after a confirmation prompt.
' ProvaLetturaFileTelematico first reads the whole file to check that its first non-blank line has
' the expected 20-character header. Importa then reads the file again line by line. For each line
' starting with "B" it slices columns into the form-level BDato array, looks up the company by tax
' code into CodAnaAzienda, and calls SalvaModello. SalvaModello reads both of those values to save
' the company, append a row to AB_MODELLO and insert or update the recipient in ANA_DESTINATARI,
' so BDato and CodAnaAzienda must be filled before each call.
Imports ADODB
Imports System.IO

Public Class frmImportaFile
    ''' <summary>
    ''' Holds one parsed "B" line, indexed as the import uses it (2 to 59). Slots 0 and 1 are never
    ''' touched, and slots 4 to 7, 55 and 56 are cleared for each record but never filled.
    ''' </summary>
    Dim BDato(59) As String
    Dim TipoInvio As String = "0"
    Dim IDcomAziendaPresente As Long = 0
    ''' <summary>
    ''' DefaultButton2 makes "No" the default, so pressing Enter cancels the import without touching
    ''' the database.
    ''' </summary>
    Private Sub cmdImporta_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdImporta.Click

        If MsgBox("Attenzione! Se la comunicazione contiene un'azienda già presente, le dichiarazioni presenti verranno accodate a quelle esistenti. Continuo l'importazione?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, Text) = MsgBoxResult.No Then
            Exit Sub
        End If
        Importa()
    End Sub

    ''' <summary>
    ''' Runs the import loop and owns the UI state for its duration. Every exit path (success,
    ''' aborting on an unknown company, or exception) restores the cursor and re-enables the form.
    ''' </summary>
    Private Sub Importa()
        Dim Percorso As String = ""
        Dim RecordTrovato As Boolean = False
        Dim TipoRecord As String = ""

        ' Clearing FileName first means a cancelled dialog leaves it empty, which is how the check
        ' below detects cancel, since the ShowDialog result is ignored.
        OpenFileDialog.FileName = ""
        OpenFileDialog.Title = "Importa file"
        OpenFileDialog.InitialDirectory = System.Environment.GetFolderPath(System.Environment.SpecialFolder.DesktopDirectory)
        OpenFileDialog.ShowDialog()
        Percorso = OpenFileDialog.FileName
        If Percorso = "" Then
            Exit Sub
        End If
        ' The header check opens and reads the file on its own, so the file is read twice; nothing
        ' is written unless this returns True.
        If ProvaLetturaFileTelematico(Percorso) = False Then Exit Sub

        lblAttesa.Visible = True

        Cursor = Cursors.WaitCursor
        ' Disabling the whole form blocks further clicks while records are being written.
        Enabled = False
        Dim riga As String = ""
        Try
            Using MyReader As StreamReader = New StreamReader(Percorso)
                Dim rs As Recordset = New Recordset

                ' ReadLine returns Nothing at end of file; the inner test skips that final pass
                ' and the loop condition then ends it.
                Do
                    riga = MyReader.ReadLine()
                    If Not riga Is Nothing Then


                        If Trim(riga) = "" Then Continue Do
                        TipoRecord = ""
                        ' Any non-blank line counts, including the header and lines that are not
                        ' "B" records. A file that is all blank lines passes the header check,
                        ' because no line is ever tested, and so ends with "Nessun record
                        ' trovato".
                        RecordTrovato = True
                        ' Only "B" has a Case, so header and any other record types are read but
                        ' ignored.
                        TipoRecord = Trim(Mid(riga, 1, 1))
                        Select Case TipoRecord
                            Case "B"
                                Dim i As Integer
                                ' Reset on every "B" line so unread slots do not carry values over
                                ' from the previous record.
                                For i = 2 To 59
                                    BDato(i) = ""
                                Next
                                ' Mid is 1-based with a length, so this field covers columns 2 to
                                ' 17 and the next covers 18 to 25. On a short line, a start beyond
                                ' its end gives "" rather than an error.
                                BDato(2) = Trim(Mid(riga, 2, 16)) ' Codice  Fiscale
                                BDato(3) = Trim(Mid(riga, 18, 8)) 'Codice fornitura (fisso=ANNISOTTXX)
                                BDato(8) = Trim(Mid(riga, 90, 1)) 'Dichiarazione d'intento integrativa
                                BDato(9) = Trim(Mid(riga, 91, 17)) 'Protocollo dichiarazione integrativa
                                BDato(10) = Trim(Mid(riga, 108, 6)) 'Progressivo dichiarazione integrativa
                                BDato(11) = Trim(Mid(riga, 114, 24)) 'Cognome
                                BDato(12) = Trim(Mid(riga, 138, 20)) 'Nome
                                BDato(13) = Trim(Mid(riga, 158, 60)) 'Denominazione
                                BDato(14) = Trim(Mid(riga, 218, 11)) 'Partita iva
                                BDato(15) = Trim(Mid(riga, 229, 40)) 'Comune di nascita
                                BDato(16) = Trim(Mid(riga, 269, 2)) 'Provincia di nascita
                                BDato(17) = Trim(Mid(riga, 271, 8)) 'Data di nascita
                                BDato(18) = Trim(Mid(riga, 279, 1)) 'Sesso
                                BDato(19) = Trim(Mid(riga, 280, 16)) 'Codice fiscale del rappresentante
                                BDato(20) = Trim(Mid(riga, 296, 11)) 'Codice fiscale della società rappresentante
                                BDato(21) = Trim(Mid(riga, 307, 2)) 'Codice della carica
                                BDato(22) = Trim(Mid(riga, 309, 24)) 'Cognome del rappresentante
                                BDato(23) = Trim(Mid(riga, 333, 20)) 'Nome
                                BDato(24) = Trim(Mid(riga, 353, 1)) 'Sesso
                                BDato(25) = Trim(Mid(riga, 354, 8)) 'Data nascita
                                BDato(26) = Trim(Mid(riga, 362, 40)) 'Località nascita
                                BDato(27) = Trim(Mid(riga, 402, 2)) 'Sigla provincia
                                BDato(28) = Trim(Mid(riga, 404, 12)) 'Telefono
                                BDato(29) = Trim(Mid(riga, 416, 100)) 'Email
                                BDato(30) = Trim(Mid(riga, 516, 1)) 'Acquisti
                                BDato(31) = Trim(Mid(riga, 517, 1)) 'Importazioni
                                BDato(32) = Trim(Mid(riga, 518, 4)) 'Anno
                                BDato(33) = Trim(Mid(riga, 522, 16)) 'Importo
                                BDato(34) = Trim(Mid(riga, 538, 16)) 'Fino a concorrenza
                                BDato(35) = Trim(Mid(riga, 554, 8)) 'Periodo impegno (da)
                                BDato(36) = Trim(Mid(riga, 562, 8)) 'Periodo impegno (a)
                                BDato(37) = Trim(Mid(riga, 570, 100)) 'Descrizione della mercé (beni e servizi)
                                BDato(38) = Trim(Mid(riga, 670, 16)) 'Numero di protocollo
                                BDato(39) = Trim(Mid(riga, 686, 4)) 'Anno
                                BDato(40) = Trim(Mid(riga, 690, 1)) 'Dogana
                                BDato(41) = Trim(Mid(riga, 691, 16)) 'Codice fiscale
                                BDato(42) = Trim(Mid(riga, 707, 11)) 'Partita iva
                                BDato(43) = Trim(Mid(riga, 718, 24)) 'Cognome
                                BDato(44) = Trim(Mid(riga, 742, 20)) 'Nome
                                BDato(45) = Trim(Mid(riga, 762, 60)) 'Denominazione
                                BDato(46) = Trim(Mid(riga, 822, 1)) 'sesso
                                BDato(47) = Trim(Mid(riga, 823, 1)) 'firma
                                BDato(48) = Trim(Mid(riga, 824, 1)) 'Tipo plafon
                                BDato(49) = Trim(Mid(riga, 825, 1)) 'Dichiarazione iva presentata
                                BDato(50) = Trim(Mid(riga, 826, 1)) 'Nell'anno sono state fatte dichiarazioni di Esportazioni, Rifornimento di carburante 
                                BDato(51) = Trim(Mid(riga, 827, 1)) 'Nell'anno sono state fatte dichiarazioni di Cessioni intracomunitarie 
                                BDato(52) = Trim(Mid(riga, 828, 1)) 'Nell'anno sono state fatte dichiarazioni di Cessioni a San Marino 
                                BDato(53) = Trim(Mid(riga, 829, 1)) 'Nell'anno sono state fatte dichiarazioni di Prestazioni e/o cessioni assimilate alle esportazioni 
                                BDato(54) = Trim(Mid(riga, 830, 1)) 'Nell'anno sono state fatte dichiarazioni di Lavorazioni/Prestazioni in triangolazione solo in qualità di "cedenti/prestatori intermedi" su operazioni extraUE 
                                BDato(57) = Trim(Mid(riga, 891, 16)) 'Codice fiscale dell'intermediario
                                BDato(58) = Trim(Mid(riga, 907, 8)) 'Data Impegno
                                BDato(59) = Trim(Mid(riga, 915, 1))

                                ' An all-zero company tax code such as "00000000000" is stored
                                ' as empty. Non-numeric text is kept as it is.
                                If IsNumeric(BDato(20)) Then
                                    If CLng(BDato(20)) = 0 Then BDato(20) = ""
                                End If


                                ' Cleared per record so a code found for an earlier company is
                                ' never written for this one; it stays empty when the company is
                                ' not found.
                                CodAnaAzienda = ""
                                ' Read-only, forward-only access is enough because the cursor is
                                ' only tested for EOF and read once.
                                rs.Open("SELECT * FROM AB_AZIENDE WHERE CF= '" & FmtSQLPar(BDato(2)) & "'", Base, CursorTypeEnum.adOpenForwardOnly, LockTypeEnum.adLockReadOnly)
                                If rs.EOF = False Then
                                    ' A null CodiceAz leaves the code empty instead of assigning
                                    ' DBNull.
                                    If IsDBNull(rs.Fields("CodiceAz").Value) = False Then CodAnaAzienda = rs.Fields("CodiceAz").Value
                                Else
                                    ' Reached only when the tax code is unknown. The import then
                                    ' continues if AB_AZIENDE is empty, but stops when the table
                                    ' already has companies and VersioneDemo is True or
                                    ' VersioneMultiaziendale is False.
                                    Dim rs1 As Recordset = New Recordset
                                    rs1.Open("SELECT CF FROM AB_AZIENDE", Base, CursorTypeEnum.adOpenUnspecified, CType(0, LockTypeEnum), CommandTypeEnum.adCmdText)
                                    If rs1.EOF = False Then
                                        ' Both abort branches close the form without a message;
                                        ' records saved from earlier "B" lines remain in the
                                        ' database.
                                        If VersioneDemo() = True Then
                                            rs.Close()
                                            MyReader.Close()
                                            rs1.Close()
                                            Cursor = Cursors.Default
                                            Enabled = True
                                            Me.Close()
                                            Exit Sub
                                        ElseIf VersioneMultiaziendale() = False Then
                                            rs.Close()
                                            MyReader.Close()
                                            rs1.Close()
                                            Cursor = Cursors.Default
                                            Enabled = True
                                            Me.Close()
                                            Exit Sub
                                        End If
                                    End If
                                    rs1.Close()

                                End If
                                ' rs is reused for every "B" line, so it must be closed before the
                                ' next Open.
                                rs.Close()


                                ' Called for every "B" record, including one whose company was not
                                ' found in AB_AZIENDE, in which case CodiceAz is stored empty.
                                SalvaModello()


                        End Select
                    End If
                Loop While Not riga Is Nothing
                'chiudo il file
                MyReader.Close()
                If RecordTrovato = True Then
                    MsgBox("Importazione file terminata.", MsgBoxStyle.Information, Me.Text)
                Else
                    MsgBox("Nessun record trovato nel file.", MsgBoxStyle.Exclamation, Me.Text)
                End If

                Cursor = Cursors.Default
                Enabled = True
                ' Closing raises FormClosed, which disposes the form.
                Me.Close()
            End Using
        Catch ex As Exception
            ' On an exception the form stays open with the cursor and Enabled restored, so the
            ' user can retry; rows written before the failure remain.
            MsgBox("Errore durante la lettura del file. " & ex.Message, MsgBoxStyle.Exclamation, "Controllo file")
            Cursor = Cursors.Default
            Enabled = True
            Exit Sub
        End Try
    End Sub
    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        basModulo.ApriLink("https://www.softwarehouse.example/prodotti/di/faq.asp")
    End Sub
    ''' <summary>
    ''' Disposing on close means this form instance cannot be shown again after the import finishes.
    ''' </summary>
    Private Sub frmImportaFile_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Dispose()
    End Sub
    ''' <summary>
    ''' Returns "X" only for exactly "1"; "0", "" or " 1" (not trimmed) give "".
    ''' </summary>
    Private Function csX(ByVal val As String) As String
        Dim RitornoFunzione As String = ""

        If val = "1" Then RitornoFunzione = "X"
        Return RitornoFunzione

    End Function
    ''' <summary>
    ''' Blank or non-numeric text gives 0 instead of an exception from CLng. For example "000150"
    ''' gives 150, and "12.7" is rounded by CLng to 13.
    ''' </summary>
    Private Function csLong(ByVal val As String) As Long
        Dim RitornoFunzione As Long = 0
        If Trim(val) = "" Then val = "0"
        If IsNumeric(val) = False Then val = "0"
        RitornoFunzione = CLng(val)
        Return RitornoFunzione
    End Function
    ''' <summary>
    ''' Blank or non-numeric text gives 0, so an amount field that is missing on a short line is
    ''' stored as 0.
    ''' </summary>
    Private Function csDbl(ByVal val As String) As Double
        Dim RitornoFunzione As Double = 0
        If Trim(val) = "" Then val = "0"
        If IsNumeric(val) = False Then val = "0"
        RitornoFunzione = CDbl(val)
        Return RitornoFunzione
    End Function
    ''' <summary>
    ''' Blank or non-numeric text becomes "0" and so False. Any other number is True: "1" and "2"
    ''' both give True.
    ''' </summary>
    Private Function csBl(ByVal val As String) As Boolean
        Dim RitornoFunzione As Boolean = False
        If Trim(val) = "" Then val = "0"
        If IsNumeric(val) = False Then val = "0"
        RitornoFunzione = CBool(val)
        Return RitornoFunzione
    End Function
    ''' <summary>
    ''' Inserts slashes after the 2nd and 4th characters, so "15032017" gives "15/03/2017".
    ''' "00000000" and non-numeric text give "". A numeric string of another length is returned
    ''' unchanged, e.g. "1532017".
    ''' </summary>
    Private Function csData(ByVal val As String) As String
        Dim RitornoFunzione As String = ""

        If Trim(val) = "00000000" Then val = ""
        If IsNumeric(val) = False Then val = ""
        If Len(val) = 8 Then val = Mid(val, 1, 2) & "/" & Mid(val, 3, 2) & "/" & Mid(val, 5, 4)

        RitornoFunzione = val
        Return RitornoFunzione

    End Function
    ''' <summary>
    ''' Saves one parsed record. With On Error GoTo, any failing step jumps to the handler below,
    ''' which may resume at the step after the one that failed.
    ''' </summary>
    Private Sub SalvaModello()
        On Error GoTo ERR_SalvaModello

        Dim Persona As Boolean = True
        If BDato(11) = "" Then Persona = False
        ' Arguments are positional and must follow SalvaAB_AZIENDE's parameter order. Persona
        ' (a natural person) is True only when the surname, BDato(11), is not empty.
        SalvaAB_AZIENDE(BDato(2), BDato(14), Persona, BDato(11), BDato(12), BDato(13), BDato(15), BDato(16), csData(BDato(17)), _
                        BDato(18), BDato(28), BDato(29), BDato(19), BDato(21), BDato(22), BDato(23), BDato(24), csData(BDato(25)), _
                        BDato(26), BDato(27), BDato(20), BDato(57), False, "")

        ' Opening the whole table with an updatable cursor is only for AddNew. Each record always
        ' adds a new row, so importing the same file twice doubles the declarations, as the
        ' confirmation prompt warns.
        Dim rs As Recordset = New Recordset
        rs.Open("SELECT * FROM AB_MODELLO", Base, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
        rs.AddNew()

        rs.Fields("CodiceAz").Value = CodAnaAzienda
        ' DATAIMPEGNO uses csData, so an all-zero field is stored as "".
        rs.Fields("DATAIMPEGNO").Value = csData(BDato(58))
        ' Only exactly "00000000" sets IMPEGNO to False. An empty field (a line shorter than
        ' column 907) is not equal to it, so IMPEGNO becomes True with an empty DATAIMPEGNO.
        If Trim(BDato(58)) = "00000000" Then
            rs.Fields("IMPEGNO").Value = False
        Else
            rs.Fields("IMPEGNO").Value = True
        End If
        rs.Fields("INVIATO").Value = False
        rs.Fields("NUMERO").Value = BDato(38)
        ' The year is taken from ANNOLAVORO, not from the file.
        rs.Fields("ANNO").Value = ANNOLAVORO
        rs.Fields("INTEGRATIVA").Value = csBl(BDato(8))
        ' Protocol and progressive number are kept only for supplementary declarations and blanked
        ' otherwise.
        If rs.Fields("INTEGRATIVA").Value = True Then
            rs.Fields("PROTOCOLLO1").Value = BDato(9)
            rs.Fields("PROTOCOLLO2").Value = BDato(10)
        Else
            rs.Fields("PROTOCOLLO1").Value = ""
            rs.Fields("PROTOCOLLO2").Value = ""
        End If

        rs.Fields("FIRMA").Value = csBl(BDato(47))
        rs.Fields("DATAFIRMA").Value = ""
        rs.Fields("FIRMAST").Value = ""
        rs.Fields("FIRMASTINT").Value = ""
        ' Formatting Now as a short date and converting back drops the time, so only the day is
        ' stored.
        rs.Fields("DATACREAZIONEMOD").Value = CDate(FormatDateTime(Now(), DateFormat.ShortDate))

        rs.Fields("TIPO_IMPEGNO").Value = "1"
        rs.Fields("ACQUISTI").Value = csBl(BDato(30))
        rs.Fields("IMPORTAZIONI").Value = csBl(BDato(31))
        rs.Fields("IMPOPERAZIONE").Value = csDbl(BDato(33))
        rs.Fields("IMPFINOACONCORRENZA").Value = csDbl(BDato(34))
        rs.Fields("PERIODODA").Value = csData(BDato(35))
        rs.Fields("PERIODOA").Value = csData(BDato(36))
        rs.Fields("DESCRIZIONEMERCE").Value = BDato(37)
        rs.Fields("ANNODICHIARAZIONE").Value = BDato(39)
        rs.Fields("DOGANA").Value = csBl(BDato(40))
        rs.Fields("DESTCF").Value = BDato(41)
        rs.Fields("DESTPIVA").Value = BDato(42)
        rs.Fields("DESTCOGNOME").Value = BDato(43)
        rs.Fields("DESTNOME").Value = BDato(44)
        rs.Fields("DESTDENOMINAZIONE").Value = BDato(45)
        rs.Fields("DESTSESSO").Value = BDato(46)
        rs.Fields("TIPOPLAFON").Value = BDato(48)
        rs.Fields("DICIVAPRESENTATA").Value = csBl(BDato(49))
        rs.Fields("ESPORTAZIONI").Value = csBl(BDato(50))
        rs.Fields("CESSIONIINTRA").Value = csBl(BDato(51))
        rs.Fields("CESSIONISANMARINO").Value = csBl(BDato(52))
        rs.Fields("OPASSIMILATE").Value = csBl(BDato(53))
        rs.Fields("OPSTRAORDINARIE").Value = csBl(BDato(54))
        rs.Fields("Anomalia").Value = False

        rs.Update()
        ' Closed before the same Recordset object is reopened on ANA_DESTINATARI.
        rs.Close()


        ' Without a recipient tax code the recipient registry is left untouched.
        If Trim(BDato(41)) = "" Then Exit Sub

        ' Inserts or updates: a matching row is overwritten with the file's values, otherwise a
        ' new row is added. With duplicate DESTCF rows, only the first one returned is updated.
        rs.Open("SELECT * FROM ANA_DESTINATARI WHERE DESTCF='" & FmtSQLPar(BDato(41)) & "'", Base, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
        If rs.EOF Then rs.AddNew()
        rs.Fields("DESTCF").Value = BDato(41)
        rs.Fields("DESTPIVA").Value = BDato(42)
        rs.Fields("DESTCOGNOME").Value = BDato(43)
        rs.Fields("DESTNOME").Value = BDato(44)
        rs.Fields("DESTDENOMINAZIONE").Value = BDato(45)
        rs.Fields("DESTSESSO").Value = BDato(46)
        rs.Update()
        rs.Close()

        Exit Sub

ERR_SalvaModello:
        ' Continues with the next statement unless GestioneERRORE returns "N", in which case End
        ' terminates the whole application.
        If GestioneERRORE(Err.Number, Err.Description, Text & " SalvaModello", False) <> "N" Then Resume Next
        End

    End Sub
    ''' <summary>
    ''' Returns False and shows a message when the file cannot be read or its first non-blank line
    ''' lacks the expected header. Otherwise it returns True, including for an empty file.
    ''' </summary>
    Private Function ProvaLetturaFileTelematico(ByVal NF As String) As Boolean
        Dim RitornoFunzione As Boolean = True
        Dim riga As String = ""
        ' Tracks whether the first non-blank line has been seen, so later lines are read but never
        ' checked.
        Dim Inizio As Boolean = True
        Try
            Using MyReader As StreamReader = New StreamReader(NF)
                Do
                    riga = MyReader.ReadLine()
                    If Not riga Is Nothing Then
                        If Trim(riga) <> "" Then
                            ' Only the first non-blank line can fail this check, because Inizio
                            ' is cleared after it. The 20-character literal must match columns 1
                            ' to 20 exactly, spaces included.
                            If Mid(riga, 1, 20) <> "A              IVI15" Then
                                If Inizio = True Then
                                    RitornoFunzione = False
                                    MsgBox("Il file non è un flusso di tipo corretto.", MsgBoxStyle.Exclamation, "Controllo file")
                                    ' Exit Try leaves the block at once; the Using still disposes
                                    ' the reader, and the False result is returned.
                                    Exit Try
                                End If
                            End If
                            Inizio = False
                        End If
                    End If
                Loop While Not riga Is Nothing
                'chiudo il file
                MyReader.Close()
            End Using
        Catch ex As Exception
            RitornoFunzione = False
            MsgBox("Errore durante la lettura del file. " & ex.Message, MsgBoxStyle.Exclamation, "Controllo file")
        End Try
        ' An exception while opening or reading, such as a locked file, also gives False, so
        ' Importa stops before its own read.
        Return RitornoFunzione
    End Function
End Class
