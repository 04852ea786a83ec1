''' <summary>
''' Imports a CSV of recipients into ANA_DESTINATARI and, depending on the import mode, also creates
''' one AB_MODELLO declaration per CSV row. On load it shows the company name from AB_AZIENDE and
''' proposes the next free declaration number. cmdImporta runs ControllaDati first, and Importa only
''' if it passes. Importa reads each row, cleans and truncates the fields, and upserts the recipient
''' by fiscal code. When optTipoImport2 is selected, each row then goes through
''' ControllaDatiAnomalia and then GeneraDichiarazione; that order matters because they share the
''' Anomalia field. cmdGeneraFileEsempio writes a header-only template with the same six columns
''' that Importa requires.
''' </summary>
Public Class frmImportaCSV
    ''' <summary>
    ''' Per-row flag written by ControllaDatiAnomalia and read by GeneraDichiarazione into the
    ''' Anomalia column. ControllaDatiAnomalia must run first for each row, otherwise the previous
    ''' row's value is stored.
    ''' </summary>
    Dim Anomalia As Boolean = False

    Public Sub New()

        ' Chiamata richiesta da Progettazione Windows Form.
        InitializeComponent()

        ' DateSerial gives 1 March 2017 whatever the regional date order. The designer default
        ' (checked) is replaced by the result of this comparison.
        If Now >= DateSerial(2017, 3, 1) Then
            chkPOST0103.Checked = True
        Else
            chkPOST0103.Checked = False
        End If

        ' Aggiungere le eventuali istruzioni di inizializzazione dopo la chiamata a InitializeComponent().

    End Sub

    ''' <summary>
    ''' Reads the company record. When Persona is true the name is surname plus name, joined by a
    ''' space and trimmed, so "ROSSI" and "MARIO" give "ROSSI MARIO" and a null NOME leaves just
    ''' "ROSSI". Otherwise DENOMINAZIONE is used. If no record exists, the name stays empty and
    ''' lblINTCF keeps its designer text.
    ''' </summary>
    Private Sub frmImportaCSV_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim B As ADODB.Recordset
        Dim vNomeAzienda As String

        B = New ADODB.Recordset
        B.Open("SELECT * FROM AB_AZIENDE WHERE CodiceAz='" & CodAnaAzienda & "'", Base, ADODB.CursorTypeEnum.adOpenForwardOnly, ADODB.LockTypeEnum.adLockReadOnly)
        vNomeAzienda = ""
        If B.EOF = False Then
            If B.Fields("Persona").Value Then
                '--------------------RAGIONE SOCIALE---------------------------
                If Not IsDBNull(B.Fields("COGNOME").Value) Then
                    vNomeAzienda = B.Fields("COGNOME").Value
                Else
                    vNomeAzienda = ""
                End If
                If Not IsDBNull(B.Fields("NOME").Value) Then
                    vNomeAzienda = Trim(vNomeAzienda & " " & B.Fields("NOME").Value)
                End If
            Else
                '--------------------DENOMINAZIONE---------------------------
                If Not IsDBNull(B.Fields("DENOMINAZIONE").Value) Then
                    vNomeAzienda = B.Fields("DENOMINAZIONE").Value
                Else
                    vNomeAzienda = ""
                End If
            End If
            If Not IsDBNull(B.Fields("INTCF").Value) Then
                ' lblINTCF is read by ControllaDati: when it is not blank, a commitment date
                ' becomes mandatory.
                lblINTCF.Text = B.Fields("INTCF").Value
            Else
                lblINTCF.Text = ""
            End If
        End If
        B.Close()

        UiStatusBar.Panels("lblAzienda").Text = vNomeAzienda
        ' The time progress panel stays hidden until an import shows its own progress panel.
        UiStatusBar.Panels("pgbTempo").Visible = False
        UiStatusBar.Panels("pgbTempo").ProgressBarMaxValue = 10000
        UiStatusBar.Panels("pgbTempo").ProgressBarMinValue = 0
        UiStatusBar.Panels("pgbTempo").ProgressBarValue = 0

        lblANNODICHIARAZIONE.Text = ANNOLAVORO

        ' Must run after the company code is known, because the proposed number is scoped to
        ' CodAnaAzienda.
        ImpostaPrimoNumeroLibero()

    End Sub

    ''' <summary>
    ''' Writes a single header line with six semicolon-separated titles, matching the exact column
    ''' count Importa checks. There is no trailing separator after the last title and no line
    ''' terminator.
    ''' </summary>
    Private Sub cmdGeneraFileEsempio_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdGeneraFileEsempio.Click

        On Error GoTo Errore

        Dim PathFile As String = ""

        SaveFileDialogCSV.FileName = "AnaDest.csv"
        SaveFileDialogCSV.Title = "Crea file CSV"
        SaveFileDialogCSV.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Personal)
        If SaveFileDialogCSV.ShowDialog = Windows.Forms.DialogResult.Cancel Then
            Exit Sub
        End If

        PathFile = SaveFileDialogCSV.FileName
        '-----------------------------------------------------------------------------------------------------------
        If PathFile <> "" Then
            Me.Enabled = False
            Me.UseWaitCursor = True
            If IO.File.Exists(PathFile) Then Kill(PathFile)

            ' Encoding.UTF8 makes the StreamWriter emit a byte order mark at the start of the
            ' file.
            Using outputfile As System.IO.StreamWriter = New System.IO.StreamWriter(PathFile, False, System.Text.Encoding.UTF8)
                outputfile.Write("1CodiceFiscale;")
                outputfile.Write("2PartitaIVA;")
                outputfile.Write("3Denominazione;")
                outputfile.Write("4Cognome;")
                outputfile.Write("5SNome;")
                outputfile.Write("6Sesso(M/F)")

                outputfile.Close()
            End Using
        End If

        MsgBox("Creazione file ultimata.", MsgBoxStyle.Information, "Crea file")

        Me.Enabled = True
        Me.UseWaitCursor = False

        Exit Sub
Errore:
        ' Answer "N" resumes at the statement after the failing one; any other answer ends the
        ' whole application through End.
        If GestioneERRORE(Err.Number, Err.Description, Me.Text & " - cmdGeneraFileEsempio_Click", False) = "N" Then
            Resume Next
        Else
            End
        End If

    End Sub

    ''' <summary>
    ''' Reads the chosen CSV, checks it has exactly six columns, then processes every row while
    ''' advancing the status bar progress. In declaration mode, numbers start at txtNUMERO and rise
    ''' by one per row: starting at 5 with three rows gives 5, 6 and 7. Rows without a fiscal code
    ''' also get a number in that mode.
    ''' </summary>
    Private Sub Importa()

        On Error GoTo Errore

        Dim PathFileCSV As String
        Dim csv As Chilkat.Csv = New Chilkat.Csv
        Dim success As Boolean
        Dim NumeroCorrente As Long
        Dim RifModello As String

        RifModello = My.Application.Info.DirectoryPath & "\"

        NumeroCorrente = txtNUMERO.Value

        ' Set before LoadFile, which parses the file. When true, the first line is taken as column
        ' names instead of as a data row.
        csv.HasColumnNames = chkIntestazioneSuPrimaRigaCSV.Checked

        OpenFileDialogCSV.Title = "Seleziona file CSV"
        OpenFileDialogCSV.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Personal)
        If OpenFileDialogCSV.ShowDialog = Windows.Forms.DialogResult.Cancel Then
            Exit Sub
        End If

        PathFileCSV = OpenFileDialogCSV.FileName
        success = csv.LoadFile(PathFileCSV)

        ' The form has not been disabled yet, so exiting here needs no UI restore.
        If success <> True Then
            MsgBox(csv.LastErrorText, MsgBoxStyle.Critical, Me.Text)
            Exit Sub
        End If

        Me.Enabled = False
        Me.UseWaitCursor = True

        If optTipoImport2.Checked Then
        End If

        UiStatusBar.Panels(0).Text = "Importazioni dati ... Attendere."

        Dim NroRecord As Long = csv.NumRows
        Dim ContaRec As Long = 0

        Dim NumColAnagrafe As Long
        Dim NumColDaControllare As Integer

        NumColAnagrafe = csv.NumColumns

        ' Only exactly six columns are accepted. A file with 7 columns shows "7 colonne invece che
        ' le 6" and restores the form before exiting.
        NumColDaControllare = 6
        If NumColAnagrafe <> NumColDaControllare Then
            MsgBox("Nel file sono presenti " & NumColAnagrafe & " colonne invece che le " & NumColDaControllare & " richieste. File non conforme.", MsgBoxStyle.Information, "Controllo")
            Me.UseWaitCursor = False
            Me.Enabled = True
            Exit Sub
        End If

        UiStatusBar.Panels(1).Visible = True
        ' The maximum equals the row count and the value grows by one per row, so the bar is full
        ' when the loop ends.
        UiStatusBar.Panels(1).ProgressBarMaxValue = NroRecord
        UiStatusBar.Panels(1).ProgressBarMinValue = 0
        UiStatusBar.Panels(1).ProgressBarValue = 0

        Dim UltimoDataLimite As Long = 0
        Dim VECCHIODataLimite As String = "0"

        For ContaRec = 0 To NroRecord - 1
            '----------------------------------------------------------------------
            Dato(0) = "1"

            ' Fiscal code and VAT number go through TogliSpazi and are then cut to 16 and 11
            ' characters, so "IT-012.345" becomes "IT012345". Names are uppercased and cut without
            ' removing punctuation.
            Dato(1) = VBL(TogliSpazi(csv.GetCell(ContaRec, 0)), 16) 'CODICE FISCALE [16 C]
            Dato(2) = VBL(TogliSpazi(csv.GetCell(ContaRec, 1)), 11) 'PARTITA IVA [11 C]
            Dato(3) = UCase(VBL(csv.GetCell(ContaRec, 2), 60)) 'DENOMINAZIONE [60 C]
            Dato(4) = UCase(VBL(csv.GetCell(ContaRec, 3), 24)) 'COGNOME [24 C]
            Dato(5) = UCase(VBL(csv.GetCell(ContaRec, 4), 20)) 'NOME [20 C]
            ' Sex is cleaned, cut to its first character and uppercased, so " f " becomes "F".
            Dato(6) = UCase(VBL(TogliSpazi(csv.GetCell(ContaRec, 5)), 1)) 'SESSO [1 C]

            ' Upsert keyed on DESTCF: an existing row is overwritten, otherwise a new one is
            ' added. A duplicate code later in the file overwrites the earlier row's values. Rows
            ' with a blank code are not stored here.
            If Trim(Dato(1)) <> "" Then
                Dim rs As ADODB.Recordset = New ADODB.Recordset
                rs.Open("SELECT * FROM ANA_DESTINATARI WHERE DESTCF='" & FmtSQLPar(Dato(1)) & "'", Base, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                If rs.EOF Then rs.AddNew()
                rs.Fields("DESTCF").Value = Dato(1)
                rs.Fields("DESTPIVA").Value = Dato(2)
                rs.Fields("DESTCOGNOME").Value = Dato(4)
                rs.Fields("DESTNOME").Value = Dato(5)
                rs.Fields("DESTDENOMINAZIONE").Value = Dato(3)
                rs.Fields("DESTSESSO").Value = Dato(6)
                rs.Update()
                rs.Close()
            End If

            ' The anomaly check must come before GeneraDichiarazione, because the flag it sets is
            ' what gets saved.
            If optTipoImport2.Checked Then
                ControllaDatiAnomalia(Dato(1), Dato(2), Dato(4), Dato(5), Dato(3), Dato(6))
                GeneraDichiarazione(Dato(1), Dato(2), Dato(4), Dato(5), Dato(3), Dato(6), NumeroCorrente)
                NumeroCorrente = NumeroCorrente + 1
            End If

            '============================================================================
            UiStatusBar.Panels(1).ProgressBarValue = UiStatusBar.Panels(1).ProgressBarValue + 1
            ' Lets the status bar repaint during long imports. The form is disabled, so user input
            ' is not processed meanwhile.
            Application.DoEvents()
        Next ContaRec

        UiStatusBar.Panels(1).ProgressBarValue = 0
        UiStatusBar.Panels(1).Visible = False
        Me.Enabled = True
        Me.UseWaitCursor = False

        MsgBox("Import terminato.", MsgBoxStyle.Information, Me.Text)

        ' Signals success to the caller before the form is closed and disposed.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
        Me.Dispose()

        Exit Sub
Errore:
        ' Resume Next continues after the failing statement, so the loop goes on with the
        ' remaining rows.
        If GestioneERRORE(Err.Number, Err.Description, Me.Text & " ImportaG", False) = "N" Then
            Resume Next
        Else
            End
        End If
    End Sub

    ''' <summary>
    ''' Removes dots, dashes, colons, semicolons and commas and trims the ends; inner spaces are
    ''' kept. For example, " AB 12.3 " becomes "AB 123". The untyped parameter is received as
    ''' Object.
    ''' </summary>
    Private Function TogliSpazi(ByVal tsCampo) As String
        Dim TempoCampo As String

        TempoCampo = Trim(tsCampo)
        TempoCampo = Trim(Replace(TempoCampo, ".", ""))
        TempoCampo = Trim(Replace(TempoCampo, "-", ""))
        TempoCampo = Trim(Replace(TempoCampo, ":", ""))
        TempoCampo = Trim(Replace(TempoCampo, ";", ""))
        TempoCampo = Trim(Replace(TempoCampo, ",", ""))
        TogliSpazi = TempoCampo

    End Function

    ''' <summary>
    ''' Left returns the whole string when it is shorter than vblLen, so short values are not
    ''' padded.
    ''' </summary>
    Private Function VBL(ByVal vblCampo As String, ByVal vblLen As Integer) As String
        VBL = Microsoft.VisualBasic.Left(vblCampo, vblLen)
    End Function

    ''' <summary>
    ''' When checked, option 3 becomes unavailable and a selection on it moves to option 1. When
    ''' unchecked, option 3 is enabled again.
    ''' </summary>
    Private Sub chkPOST0103_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkPOST0103.CheckedChanged
        If chkPOST0103.Checked Then
            If optDicRif3.Checked Then
                optDicRif1.Checked = True
            End If
            optDicRif3.Enabled = False
        Else
            optDicRif3.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Handles all three options. Each branch tests the current state, so only the checked option's
    ''' inputs are enabled and the others are zeroed or cleared. Option 3 fills an empty period with
    ''' the whole working year, for example 01/01/2017 to 31/12/2017 when ANNOLAVORO is 2017.
    ''' </summary>
    Private Sub optDicRif_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optDicRif1.CheckedChanged, optDicRif2.CheckedChanged, optDicRif3.CheckedChanged
        If optDicRif1.Checked Then
            txtIMPOPERAZIONE.Enabled = True

            txtIMPFINOACONCORRENZA.Value = 0
            txtIMPFINOACONCORRENZA.Enabled = False

            txtPERIODODA.Text = ""
            txtPERIODODA.Enabled = False
            txtPERIODOA.Text = ""
            txtPERIODOA.Enabled = False
        End If
        If optDicRif2.Checked Then
            txtIMPOPERAZIONE.Value = 0
            txtIMPOPERAZIONE.Enabled = False

            txtIMPFINOACONCORRENZA.Enabled = True

            txtPERIODODA.Text = ""
            txtPERIODODA.Enabled = False
            txtPERIODOA.Text = ""
            txtPERIODOA.Enabled = False
        End If
        If optDicRif3.Checked Then
            txtIMPOPERAZIONE.Value = 0
            txtIMPOPERAZIONE.Enabled = False

            txtIMPFINOACONCORRENZA.Value = 0
            txtIMPFINOACONCORRENZA.Enabled = False

            If txtPERIODODA.Text = "" Then txtPERIODODA.Text = "01/01/" & ANNOLAVORO
            txtPERIODODA.Enabled = True

            If txtPERIODOA.Text = "" Then txtPERIODOA.Text = "31/12/" & ANNOLAVORO
            txtPERIODOA.Enabled = True
        End If
    End Sub

    Private Sub optTipoImport1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optTipoImport1.CheckedChanged
        ' Import-only mode disables every declaration group; selecting the other mode re-enables
        ' them.
        grpNumero.Enabled = Not optTipoImport1.Checked
        grpDichiarazione.Enabled = Not optTipoImport1.Checked
        grpQA1.Enabled = Not optTipoImport1.Checked
        grpQA2.Enabled = Not optTipoImport1.Checked
        grpFirma.Enabled = Not optTipoImport1.Checked
        grpImpegno.Enabled = Not optTipoImport1.Checked
    End Sub

    Private Sub cmdImporta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdImporta.Click
        If ControllaDati() Then
            Importa()
        End If
    End Sub

    ''' <summary>
    ''' Appends one AB_MODELLO row. It combines form values, identical for every row of an import,
    ''' with the recipient data of the current CSV row, and uses the number passed in by Importa. On
    ''' success the form is left disabled, and Importa re-enables it after the loop.
    ''' </summary>
    Private Sub GeneraDichiarazione(ByVal DESTCF As String, ByVal DESTPIVA As String, ByVal DESTCOGNOME As String, ByVal DESTNOME As String, ByVal DESTDENOMINAZIONE As String, ByVal DESTSESSO As String, ByVal NRdic As Long)

        On Error GoTo Errore

        Dim vTipoImpegno As String

        Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        Me.Enabled = False

        ' TIPO_IMPEGNO is "2" only when option 2 is checked; every other state stores "1".
        vTipoImpegno = "1"
        If optTIPO_IMPEGNO_2.Checked Then vTipoImpegno = "2"

        Dim rs As New ADODB.Recordset
        ' A dynamic cursor with optimistic locking allows AddNew and Update.
        rs.Open("SELECT * FROM AB_MODELLO", Base, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        rs.AddNew()

        rs.Fields("CodiceAZ").Value = CodAnaAzienda
        rs.Fields("DATAIMPEGNO").Value = txtDATAIMPEGNO.Text
        ' IMPEGNO records whether a commitment date was typed at all.
        If Trim(txtDATAIMPEGNO.Text) = "" Then
            rs.Fields("IMPEGNO").Value = False
        Else
            rs.Fields("IMPEGNO").Value = True
        End If
        rs.Fields("INVIATO").Value = False
        rs.Fields("NUMERO").Value = NRdic
        rs.Fields("ANNO").Value = ANNOLAVORO
        rs.Fields("INTEGRATIVA").Value = False
        rs.Fields("PROTOCOLLO1").Value = ""
        rs.Fields("PROTOCOLLO2").Value = ""
        rs.Fields("FIRMA").Value = True
        rs.Fields("DATAFIRMA").Value = txtDATAFIRMA.Text
        rs.Fields("FIRMAST").Value = txtFIRMAST.Text
        rs.Fields("FIRMASTINT").Value = txtFIRMASTINT.Text

        ' The round trip through the short date string drops the time of day, so an afternoon
        ' timestamp is stored as midnight of the same day.
        rs.Fields("DATACREAZIONEMOD").Value = CDate(FormatDateTime(Now, DateFormat.ShortDate))
        rs.Fields("TIPO_IMPEGNO").Value = vTipoImpegno

        rs.Fields("POST0103").Value = chkPOST0103.Checked

        rs.Fields("ACQUISTI").Value = optACQUISTI.Checked
        rs.Fields("IMPORTAZIONI").Value = optIMPORTAZIONI.Checked
        rs.Fields("IMPOPERAZIONE").Value = txtIMPOPERAZIONE.Value
        rs.Fields("IMPFINOACONCORRENZA").Value = txtIMPFINOACONCORRENZA.Value
        rs.Fields("PERIODODA").Value = txtPERIODODA.Text
        rs.Fields("PERIODOA").Value = txtPERIODOA.Text
        rs.Fields("DESCRIZIONEMERCE").Value = txtDESCRIZIONEMERCE.Text
        rs.Fields("ANNODICHIARAZIONE").Value = lblANNODICHIARAZIONE.Text
        rs.Fields("DOGANA").Value = False

        rs.Fields("DESTCF").Value = DESTCF
        rs.Fields("DESTPIVA").Value = DESTPIVA
        rs.Fields("DESTCOGNOME").Value = DESTCOGNOME
        rs.Fields("DESTNOME").Value = DESTNOME
        rs.Fields("DESTDENOMINAZIONE").Value = DESTDENOMINAZIONE
        rs.Fields("DESTSESSO").Value = DESTSESSO

        ' TIPOPLAFON defaults to "0" and becomes "1" or "2" only if the matching option is
        ' checked.
        rs.Fields("TIPOPLAFON").Value = "0"
        If optTIPOPLAFON_1.Checked Then rs.Fields("TIPOPLAFON").Value = "1"
        If optTIPOPLAFON_2.Checked Then rs.Fields("TIPOPLAFON").Value = "2"

        rs.Fields("DICIVAPRESENTATA").Value = chkDICIVAPRESENTATA.Checked
        rs.Fields("ESPORTAZIONI").Value = chkESPORTAZIONI.Checked
        rs.Fields("CESSIONIINTRA").Value = chkCESSIONIINTRA.Checked
        rs.Fields("CESSIONISANMARINO").Value = chkCESSIONISANMARINO.Checked
        rs.Fields("OPASSIMILATE").Value = chkOPASSIMILATE.Checked
        rs.Fields("OPSTRAORDINARIE").Value = chkOPSTRAORDINARIE.Checked

        rs.Fields("Anomalia").Value = Anomalia

        rs.Update()
        rs.Close()

        ' The shared connection is reopened after every insert, so Importa's next ANA_DESTINATARI
        ' query runs on a freshly opened connection.
        Base.Close()
        Base.Open()

        Application.DoEvents()

        Exit Sub
Errore:
        ' The error path restores cursor and form state before asking how to continue.
        Cursor.Current = System.Windows.Forms.Cursors.Default
        Me.Enabled = True
        If GestioneERRORE(Err.Number, Err.Description, Me.Text & " Salva", False) = "N" Then
            Resume Next
        Else
            End
        End If
    End Sub

    ''' <summary>
    ''' Checks only apply in declaration mode; import-only mode returns True at once. Checks run in
    ''' a fixed order, and the first failure shows a message, focuses the field and returns False.
    ''' The result is True at entry, so it stays True unless a check sets it to False.
    ''' </summary>
    Private Function ControllaDati() As Boolean
        On Error GoTo Errore

        ControllaDati = True

        If optTipoImport2.Checked Then
            If Trim(lblINTCF.Text) <> "" Then
                If txtDATAIMPEGNO.Text = "" Then
                    MsgBox("Data dell'impegno a trasmettere obbligatoria in presenza di intermediario.", MsgBoxStyle.Exclamation, "Controllo")
                    txtDATAIMPEGNO.Focus()
                    ControllaDati = False
                    Exit Function
                End If
                If Not IsDate(txtDATAIMPEGNO.Text) Then
                    MsgBox("Data dell'impegno a trasmettere non corretta.", MsgBoxStyle.Exclamation, "Controllo")
                    txtDATAIMPEGNO.Focus()
                    ControllaDati = False
                    Exit Function
                End If
            End If

            If txtDATAFIRMA.Text = "" Then
                MsgBox("Data firma dichiarante obbligatoria in presenza della firma.", MsgBoxStyle.Exclamation, "Controllo")
                txtDATAFIRMA.Focus()
                ControllaDati = False
                Exit Function
            End If

            If Not IsDate(txtDATAFIRMA.Text) Then
                MsgBox("Data firma dichiarante non valida.", MsgBoxStyle.Exclamation, "Controllo")
                txtDATAFIRMA.Focus()
                ControllaDati = False
                Exit Function
            End If

            If Trim(txtPERIODODA.Text) <> "" Then
                If Not IsDate(txtPERIODODA.Text) Then
                    MsgBox("Formato data errato.", MsgBoxStyle.Exclamation, "Controllo")
                    txtPERIODODA.Focus()
                    ControllaDati = False
                    Exit Function
                Else
                    ' Each period date must fall inside the working year: "15/03/2016" is rejected
                    ' when ANNOLAVORO is 2017.
                    If DateAndTime.Year(txtPERIODODA.Text) <> ANNOLAVORO Then
                        MsgBox("La data di inzio periodo non è compresa nell'anno della dichiarazione.", MsgBoxStyle.Exclamation, "Controllo")
                        txtPERIODODA.Focus()
                        ControllaDati = False
                        Exit Function
                    End If
                End If
            End If

            If Trim(txtPERIODOA.Text) <> "" Then
                If Not IsDate(txtPERIODOA.Text) Then
                    MsgBox("Formato data errato.", MsgBoxStyle.Exclamation, "Controllo")
                    txtPERIODOA.Focus()
                    ControllaDati = False
                    Exit Function
                Else
                    If DateAndTime.Year(txtPERIODOA.Text) <> ANNOLAVORO Then
                        MsgBox("La data di fine periodo non è compresa nell'anno della dichiarazione.", MsgBoxStyle.Exclamation, "Controllo")
                        txtPERIODOA.Focus()
                        ControllaDati = False
                        Exit Function
                    End If
                End If
            End If

            If Trim(txtPERIODOA.Text) <> "" Then
                If Trim(txtPERIODODA.Text) <> "" Then
                    ' Both dates were already confirmed parseable above, so CDate here works on
                    ' valid values.
                    If CDate(txtPERIODOA.Text) < CDate(txtPERIODODA.Text) Then
                        MsgBox("La data di fine periodo non può essere minire della data di inizio periodo.", MsgBoxStyle.Exclamation, "Controllo")
                        txtPERIODOA.Focus()
                        ControllaDati = False
                        Exit Function
                    End If
                End If
            End If

            ' Operation amount and ceiling amount must be non-zero for their respective options,
            ' and option 3 needs both period ends.
            If optDicRif1.Checked Then
                If txtIMPOPERAZIONE.Value = 0 Then
                    MsgBox("Indicare un valore.", MsgBoxStyle.Exclamation, "Controllo")
                    txtIMPOPERAZIONE.Focus()
                    ControllaDati = False
                    Exit Function
                End If
            End If

            If optDicRif2.Checked Then
                If txtIMPFINOACONCORRENZA.Value = 0 Then
                    MsgBox("Indicare un valore.", MsgBoxStyle.Exclamation, "Controllo")
                    txtIMPFINOACONCORRENZA.Focus()
                    ControllaDati = False
                    Exit Function
                End If
            End If

            If optDicRif3.Checked Then
                If txtPERIODODA.Text = "" Then
                    MsgBox("Indicare il periodo.", MsgBoxStyle.Exclamation, "Controllo")
                    txtPERIODODA.Focus()
                    ControllaDati = False
                    Exit Function
                End If
                If txtPERIODOA.Text = "" Then
                    MsgBox("Indicare il periodo.", MsgBoxStyle.Exclamation, "Controllo")
                    txtPERIODOA.Focus()
                    ControllaDati = False
                    Exit Function
                End If
            End If

            ' When none of the six A2 boxes is checked, the user is asked whether to continue.
            ' DefaultButton2 makes No the default; answering Yes lets validation pass.
            If chkDICIVAPRESENTATA.Checked = False Then
                If chkESPORTAZIONI.Checked = False Then
                    If chkCESSIONIINTRA.Checked = False Then
                        If chkCESSIONISANMARINO.Checked = False Then
                            If chkOPASSIMILATE.Checked = False Then
                                If chkOPSTRAORDINARIE.Checked = False Then
                                    Dim RisGuida As Integer
                                    RisGuida = MsgBox("Non è stata selezionata nessuna opzione nelle operazioni che concorrono alla formazione del plafond (quadro A2). Forzatura?", MsgBoxStyle.YesNo + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2, "Controllo")
                                    If RisGuida = MsgBoxResult.No Then
                                        ControllaDati = False
                                        Exit Function
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            End If
        End If

        Exit Function
Errore:
        If GestioneERRORE(Err.Number, Err.Description, Me.Text & " ControllaDati", False) = "N" Then
            Resume Next
        Else
            End
        End If
    End Function

    ''' <summary>
    ''' Only sets a flag and never blocks the row, which is still imported and saved with the flag.
    ''' A blank fiscal code flags the row but still lets the VAT check run. An all-digit code such
    ''' as "01234567890" is validated as a VAT number, any other code as a fiscal code. An invalid
    ''' code flags the row and exits, skipping the VAT check. A blank or invalid VAT number also
    ''' flags it.
    ''' </summary>
    Private Sub ControllaDatiAnomalia(ByVal DESTCF As String, ByVal DESTPIVA As String, ByVal DESTCOGNOME As String, ByVal DESTNOME As String, ByVal DESTDENOMINAZIONE As String, ByVal DESTSESSO As String)

        'AZIENDE "CONTROLLI EFFETTUATI SU CF E PIVA"

        Anomalia = False

        'CF
        If Trim(DESTCF) = "" Then
            Anomalia = True

        ElseIf Trim(DESTCF) <> "" Then
            If IsNumeric(DESTCF) Then
                If Not CheckPartitaIVA(DESTCF, "IT") Then
                    Anomalia = True
                    Exit Sub
                End If
            Else
                If Not CheckCodFiscale(DESTCF) Then
                    Anomalia = True
                    Exit Sub
                End If
            End If
        End If

        'PIVA 
        If Trim(DESTPIVA) = "" Then
            Anomalia = True

        ElseIf Trim(DESTPIVA) <> "" Then
            If Not CheckPartitaIVA(DESTPIVA, "IT") Then Anomalia = True
        End If

    End Sub

    ''' <summary>
    ''' Scans every NUMERO of the current company and keeps the largest numeric one. Numbers 3, 7
    ''' and 5 propose 8, and a company with no declarations gets 1. A null NUMERO leaves NumeroLetto
    ''' at the previous row's value, and non-numeric values are ignored.
    ''' </summary>
    Private Sub ImpostaPrimoNumeroLibero()
        Dim B As ADODB.Recordset
        Dim NumeroLetto As String
        Dim NumeroMassimo As Integer

        B = New ADODB.Recordset
        B.Open("SELECT NUMERO FROM AB_MODELLO WHERE CodiceAz='" & CodAnaAzienda & "'", Base, ADODB.CursorTypeEnum.adOpenForwardOnly, ADODB.LockTypeEnum.adLockReadOnly)

        NumeroLetto = 0
        NumeroMassimo = 0

        Do Until B.EOF
            If Not IsDBNull(B.Fields("NUMERO").Value) Then
                NumeroLetto = B.Fields("NUMERO").Value
            End If

            If IsNumeric(NumeroLetto) Then
                If CInt(NumeroLetto) > NumeroMassimo Then NumeroMassimo = CInt(NumeroLetto)
            End If

            B.MoveNext()
        Loop

        B.Close()

        ' Importa later reads this proposal through txtNUMERO.Value as the first number to assign.
        txtNUMERO.Text = NumeroMassimo + 1

    End Sub
End Class
