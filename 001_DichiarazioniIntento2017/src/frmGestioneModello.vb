''' <summary>
''' Loads, edits, validates and saves a company's personal data, then hands control to either the
''' company-entry form or the model form. The constructor fills the charge-code combo before Load
''' reads the AB_AZIENDE row keyed by CodAnaAzienda into the controls. Each action button first runs
''' ControllaDati, then SalvaDatiAnagrafici, then sets frmDaAprire and closes. FormClosing reads
''' frmDaAprire to decide whether to ask about saving and which form to show next. CodAnaAzienda,
''' Base, RisultatoRicerca and AziendaAbaco are shared with the rest of the program rather than
''' owned here.
''' </summary>
Public Class frmGestioneModello
    ''' <summary>
    ''' Defaults to the company-entry route, so closing with the window's close box goes back to
    ''' frmInputAzienda; cmdModello_Click switches it to "frmModello" before calling Close.
    ''' </summary>
    Dim frmDaAprire As String = "frmInputAzienda"
    ''' <summary>
    ''' The combo is filled here, before the Load event runs, so Load can select a stored charge
    ''' code such as "03" through SelectedValue.
    ''' </summary>
    Public Sub New()

        ' Chiamata richiesta da Progettazione Windows Form.
        InitializeComponent()

        ' Aggiungere il codice di inizializzazione dopo la chiamata a InitializeComponent
        RiempiCombo()

    End Sub

    ''' <summary>
    ''' On the company-entry route, a company with no code is saved only if the user answers Yes and
    ''' ControllaDati passes. A company that already has a code is saved without validation or a
    ''' prompt. On the model route nothing is saved here, because cmdModello_Click has already
    ''' saved.
    ''' </summary>
    Private Sub frmGestioneModello_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        On Error GoTo errGest
        If frmDaAprire = "frmInputAzienda" Then
            If CodAnaAzienda = "" Then
                If MsgBox("Salvare i dati anagrafici inseriti?", vbQuestion + vbYesNo + vbDefaultButton2) = vbYes Then
                    If ControllaDati() Then
                        SalvaDatiAnagrafici()
                    Else
                        ' Cancelling the close keeps the form open, with focus on the field that
                        ' ControllaDati rejected, so the user can correct it.
                        e.Cancel = True
                        Exit Sub
                    End If
                End If
            Else
                ' An existing company is saved straight away; ControllaDati is not run on this
                ' path.
                SalvaDatiAnagrafici()
            End If
            frmInputAzienda.Show()
        Else
            If frmDaAprire = "frmModello" Then frmModello.Show()
        End If
        ' cmdModello_Click also calls Dispose right after Close, so this line can run for a form
        ' that is already being torn down.
        Me.Dispose()
Exit Sub
errGest:
        ' When GestioneERRORE returns "N", execution resumes at the statement after the one that
        ' failed. Any other value ends the whole application through End.
        If GestioneERRORE(Err.Number, Err.Description, Me.Text & " - frmGestioneModello_FormClosing", False) = "N" Then
            Resume Next
        Else
            End
        End If
    End Sub

    ''' <summary>
    ''' Gathers every control value and hands it to SalvaAB_AZIENDE along with AziendaAbaco and an
    ''' empty final argument. The person/entity choice is passed as the Boolean optPersona1.Checked.
    ''' </summary>
    Private Sub SalvaDatiAnagrafici()
        On Error GoTo errGest
        Dim varRCodCar As String = ""
        Dim varPFG As String = "0"

        ' With no signatory tax code, the charge code, surname, name and company code of the
        ' signatory are blanked, so they are not saved alone. The signatory's sex, birth date and
        ' birthplace fields are not cleared here.
        If Trim$(txtRCF.Text) = "" Then
            cmbRCODICECARICA.SelectedValue = ""
            txtRCOGNOME.Text = ""
            txtRNOME.Text = ""
            txtRCFSOC.Text = ""
        End If

        ' SelectedValue is Nothing when no item is selected; it is turned into "" so
        ' SalvaAB_AZIENDE always receives a string.
        If cmbRCODICECARICA.SelectedValue Is Nothing Then
            varRCodCar = ""
        Else
            varRCodCar = cmbRCODICECARICA.SelectedValue
        End If

        SalvaAB_AZIENDE(txtCF.Text, txtPIVA.Text, optPersona1.Checked, txtCOGNOME.Text, txtNOME.Text, txtDENOMINAZIONE.Text, txtCOMUNENASCITA.Text, txtPRNASCITA.Text, txtDATANASCITA.Text, cmbSESSO.Text, txtTEL.Text, txtEMAIL.Text, txtRCF.Text, varRCodCar, txtRCOGNOME.Text, txtRNOME.Text, cmbRSESSO.Text, txtRDATANASCITA.Text, txtRCOMUNENASCITA.Text, txtRPRNASCITA.Text, txtRCFSOC.Text, txtINTCF.Text, AziendaAbaco, "")
Exit Sub
errGest:
        If GestioneERRORE(Err.Number, Err.Description, Me.Text & " - SalvaDatiAnagrafici", False) = "N" Then
            Resume Next
        Else
            End
        End If
    End Sub

    ''' <summary>
    ''' Runs only when a company code is set. Single quotes in the code are doubled for the SQL
    ''' literal, so O'Neil becomes O''Neil. If no row matches, the controls stay empty. Every column
    ''' is checked with IsDBNull, so a NULL field leaves its control unchanged.
    ''' </summary>
    Private Sub frmGestioneModello_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        On Error GoTo errGest
        Dim adoDatiAnag = New ADODB.Recordset
        If CodAnaAzienda <> "" Then
            adoDatiAnag.Open("SELECT * FROM AB_AZIENDE WHERE CodiceAz='" & Replace(CodAnaAzienda, "'", "''") & "'", Base)
            If Not adoDatiAnag.EOF() Then
                If Not IsDBNull(adoDatiAnag.Fields("CF").Value) Then txtCF.Text = adoDatiAnag.Fields("CF").Value
                If Not IsDBNull(adoDatiAnag.Fields("PIVA").Value) Then txtPIVA.Text = adoDatiAnag.Fields("PIVA").Value
                ' Setting the option raises optPersona_CheckedChanged, which clears the fields of
                ' the other kind. The fields are filled only after that, so the clearing cannot
                ' wipe loaded values.
                If adoDatiAnag.Fields("Persona").Value = True Then
                    optPersona1.Checked = True
                    If Not IsDBNull(adoDatiAnag.Fields("COGNOME").Value) Then txtCOGNOME.Text = adoDatiAnag.Fields("COGNOME").Value
                    If Not IsDBNull(adoDatiAnag.Fields("NOME").Value) Then txtNOME.Text = adoDatiAnag.Fields("NOME").Value
                    If Not IsDBNull(adoDatiAnag.Fields("COMUNENASCITA").Value) Then txtCOMUNENASCITA.Text = adoDatiAnag.Fields("COMUNENASCITA").Value
                    If Not IsDBNull(adoDatiAnag.Fields("PRNASCITA").Value) Then txtPRNASCITA.Text = adoDatiAnag.Fields("PRNASCITA").Value
                    If Not IsDBNull(adoDatiAnag.Fields("DATANASCITA").Value) Then txtDATANASCITA.Text = adoDatiAnag.Fields("DATANASCITA").Value
                    If Not IsDBNull(adoDatiAnag.Fields("SESSO").Value) Then cmbSESSO.SelectedValue = adoDatiAnag.Fields("SESSO").Value
                Else
                    optPersona2.Checked = True
                    If Not IsDBNull(adoDatiAnag.Fields("DENOMINAZIONE").Value) Then txtDENOMINAZIONE.Text = adoDatiAnag.Fields("DENOMINAZIONE").Value
                End If
                If Not IsDBNull(adoDatiAnag.Fields("TEL").Value) Then txtTEL.Text = adoDatiAnag.Fields("TEL").Value
                If Not IsDBNull(adoDatiAnag.Fields("EMAIL").Value) Then txtEMAIL.Text = adoDatiAnag.Fields("EMAIL").Value
                If Not IsDBNull(adoDatiAnag.Fields("RCF").Value) Then txtRCF.Text = adoDatiAnag.Fields("RCF").Value
                If Not IsDBNull(adoDatiAnag.Fields("RCODICECARICA").Value) Then cmbRCODICECARICA.SelectedValue = adoDatiAnag.Fields("RCODICECARICA").Value
                If Not IsDBNull(adoDatiAnag.Fields("RCOGNOME").Value) Then txtRCOGNOME.Text = adoDatiAnag.Fields("RCOGNOME").Value
                If Not IsDBNull(adoDatiAnag.Fields("RNOME").Value) Then txtRNOME.Text = adoDatiAnag.Fields("RNOME").Value
                If Not IsDBNull(adoDatiAnag.Fields("RSESSO").Value) Then cmbRSESSO.SelectedValue = adoDatiAnag.Fields("RSESSO").Value
                If Not IsDBNull(adoDatiAnag.Fields("RDATANASCITA").Value) Then txtRDATANASCITA.Text = adoDatiAnag.Fields("RDATANASCITA").Value
                If Not IsDBNull(adoDatiAnag.Fields("RCOMUNENASCITA").Value) Then txtRCOMUNENASCITA.Text = adoDatiAnag.Fields("RCOMUNENASCITA").Value
                If Not IsDBNull(adoDatiAnag.Fields("RPRNASCITA").Value) Then txtRPRNASCITA.Text = adoDatiAnag.Fields("RPRNASCITA").Value
                If Not IsDBNull(adoDatiAnag.Fields("RCFSOC").Value) Then txtRCFSOC.Text = adoDatiAnag.Fields("RCFSOC").Value
                If Not IsDBNull(adoDatiAnag.Fields("INTCF").Value) Then txtINTCF.Text = adoDatiAnag.Fields("INTCF").Value

            End If
            ' The recordset is opened only inside this branch, so it is closed only here.
            adoDatiAnag.Close()
        End If
Exit Sub
errGest:
        If GestioneERRORE(Err.Number, Err.Description, Me.Text & " - frmGestioneModello_Load", False) = "N" Then
            Resume Next
        Else
            End
        End If
    End Sub

    ''' <summary>
    ''' Handles both radio buttons, so a single switch fires it twice, once for each button. Each
    ''' call works from both Checked states, so the result is the same either way. The fields of the
    ''' kind not chosen are disabled and emptied.
    ''' </summary>
    Private Sub optPersona_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optPersona2.CheckedChanged, optPersona1.CheckedChanged
        txtCOGNOME.Enabled = optPersona1.Checked
        txtNOME.Enabled = optPersona1.Checked
        txtDATANASCITA.Enabled = optPersona1.Checked
        cmbSESSO.Enabled = optPersona1.Checked
        txtCOMUNENASCITA.Enabled = optPersona1.Checked
        txtPRNASCITA.Enabled = optPersona1.Checked
        txtDENOMINAZIONE.Enabled = optPersona2.Checked
        If optPersona2.Checked = True Then
            txtCOGNOME.Text = ""
            txtNOME.Text = ""
            txtDATANASCITA.Text = ""
            cmbSESSO.SelectedValue = ""
            txtCOMUNENASCITA.Text = ""
            txtPRNASCITA.Text = ""
        ElseIf optPersona1.Checked = True Then
            txtDENOMINAZIONE.Text = ""
        End If
    End Sub


    ''' <summary>
    ''' Returns True unless a check fails. At the first failing field it shows a message, moves
    ''' focus there and returns False. The tax code is required. A purely numeric value such as
    ''' "12345678901" is checked with CheckPartitaIVA for "IT"; any other value goes to
    ''' CheckCodFiscale. A formally invalid code can still be accepted by answering Yes, though the
    ''' default button is No.
    ''' </summary>
    Private Function ControllaDati() As Boolean
        ControllaDati = True
        If Trim$(txtCF.Text) = "" Then
            MsgBox("Campo codice fiscale obbligatorio.", vbExclamation + vbOKOnly, "Controllo")
            txtCF.Focus()
            ControllaDati = False
            Exit Function
        Else
            If IsNumeric(txtCF.Text) Then
                If CheckPartitaIVA(txtCF.Text, "IT") = False Then
                    If MsgBox("Campo 'codice fiscale' formalmente errato. Forzatura?", vbYesNo + vbQuestion + vbDefaultButton2, "Controllo") = vbNo Then
                        txtCF.Focus()
                        ControllaDati = False
                        Exit Function
                    End If
                End If
            Else
                If CheckCodFiscale(txtCF.Text) = False Then
                    If MsgBox("Campo 'codice fiscale' formalmente errato. Forzatura?", vbYesNo + vbQuestion + vbDefaultButton2, "Controllo") = vbNo Then
                        txtCF.Focus()
                        ControllaDati = False
                        Exit Function
                    End If
                End If
            End If
            ' A natural person needs both surname and name; an entity needs a company name.
            If optPersona1.Checked = True Then
                If Trim$(txtCOGNOME.Text) = "" Then
                    MsgBox("Campo cognome obbligatorio.", vbExclamation + vbOKOnly, "Controllo")
                    txtCOGNOME.Focus()
                    ControllaDati = False
                    Exit Function
                End If
                If Trim$(txtNOME.Text) = "" Then
                    MsgBox("Campo nome obbligatorio.", vbExclamation + vbOKOnly, "Controllo")
                    txtNOME.Focus()
                    ControllaDati = False
                    Exit Function
                End If
                ' Validation also clears the unused name fields, so the save that follows carries
                ' only one kind of name.
                txtDENOMINAZIONE.Text = ""
            Else
                If Trim$(txtDENOMINAZIONE.Text) = "" Then
                    MsgBox("Campo Denominazione/Ragione Sociale obbligatorio.", vbExclamation + vbOKOnly, "Controllo")
                    txtDENOMINAZIONE.Focus()
                    ControllaDati = False
                    Exit Function
                End If
                txtCOGNOME.Text = ""
                txtNOME.Text = ""
            End If

            ' The signatory's tax code is optional and is checked only when it is not blank. It
            ' follows the same numeric versus non-numeric choice as the main code.
            If Trim$(txtRCF.Text) <> "" Then
                If IsNumeric(txtRCF.Text) Then
                    If CheckPartitaIVA(txtRCF.Text, "IT") = False Then
                        If MsgBox("Campo 'codice fiscale del rappresentante firmatario' formalmente errato. Forzatura?", vbYesNo + vbQuestion + vbDefaultButton2, "Controllo") = vbNo Then
                            txtRCF.Focus()
                            ControllaDati = False
                            Exit Function
                        End If
                    End If
                Else
                    If CheckCodFiscale(txtRCF.Text) = False Then
                        If MsgBox("Campo 'codice fiscale del rappresentante firmatario' formalmente errato. Forzatura?", vbYesNo + vbQuestion + vbDefaultButton2, "Controllo") = vbNo Then
                            txtRCF.Focus()
                            ControllaDati = False
                            Exit Function
                        End If
                    End If
                End If
            End If

            ' The signatory company's code follows the same optional rule.
            If Trim$(txtRCFSOC.Text) <> "" Then
                If IsNumeric(txtRCFSOC.Text) Then
                    If CheckPartitaIVA(txtRCFSOC.Text, "IT") = False Then
                        If MsgBox("Campo 'codice fiscale della società rappresentante firmataria' formalmente errato. Forzatura?", vbYesNo + vbQuestion + vbDefaultButton2, "Controllo") = vbNo Then
                            txtRCFSOC.Focus()
                            ControllaDati = False
                            Exit Function
                        End If
                    End If
                Else
                    If CheckCodFiscale(txtRCFSOC.Text) = False Then
                        If MsgBox("Campo 'codice fiscale della società rappresentante firmataria' formalmente errato. Forzatura?", vbYesNo + vbQuestion + vbDefaultButton2, "Controllo") = vbNo Then
                            txtRCFSOC.Focus()
                            ControllaDati = False
                            Exit Function
                        End If
                    End If
                End If
            End If

            ' The intermediary's code follows the same optional rule; it is the last check, so
            ' passing it leaves ControllaDati True.
            If Trim$(txtINTCF.Text) <> "" Then
                If IsNumeric(txtINTCF.Text) Then
                    If CheckPartitaIVA(txtINTCF.Text, "IT") = False Then
                        If MsgBox("Campo 'codice fiscale dell'intermediario' formalmente errato. Forzatura?", vbYesNo + vbQuestion + vbDefaultButton2, "Controllo") = vbNo Then
                            txtINTCF.Focus()
                            ControllaDati = False
                            Exit Function
                        End If
                    End If
                Else
                    If CheckCodFiscale(txtINTCF.Text) = False Then
                        If MsgBox("Campo 'codice fiscale dell'intermediario' formalmente errato. Forzatura?", vbYesNo + vbQuestion + vbDefaultButton2, "Controllo") = vbNo Then
                            txtINTCF.Focus()
                            ControllaDati = False
                            Exit Function
                        End If
                    End If
                End If
            End If
        End If
    End Function

    ''' <summary>
    ''' Close raises FormClosing, which on this route saves or asks about saving and then reopens
    ''' frmInputAzienda.
    ''' </summary>
    Private Sub cmdCambioAzienda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCambioAzienda.Click
        frmDaAprire = "frmInputAzienda"
        Me.Close()
    End Sub

    ''' <summary>
    ''' Validates and saves, then looks for existing AB_MODELLO rows for this company. If there are
    ''' any, frmSceltaModello lets the user pick one, and Cancel leaves this form open. The chosen
    ''' value in RisultatoRicerca, or 0 when it is empty, is passed to
    ''' frmModello.RichiamaModelloEsistente. frmDaAprire is set before Close, so FormClosing shows
    ''' frmModello and skips the save prompt.
    ''' </summary>
    Private Sub cmdModello_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdModello.Click
        On Error GoTo errGest
        If ControllaDati() Then
            SalvaDatiAnagrafici()
            Dim adoRicerca As New ADODB.Recordset
            adoRicerca.Open("SELECT * FROM [AB_MODELLO] WHERE CodiceAz='" & Replace(CodAnaAzienda, "'", "''") & "'", Base)
            If Not adoRicerca.EOF Then
                If frmSceltaModello.ShowDialog() = Windows.Forms.DialogResult.Cancel Then adoRicerca.Close() : Exit Sub
                If RisultatoRicerca = "" Then
                    frmModello.RichiamaModelloEsistente(0)
                Else
                    frmModello.RichiamaModelloEsistente(RisultatoRicerca)
                End If
                frmDaAprire = "frmModello"
                adoRicerca.Close()
                Me.Close()
                Me.Dispose()
            Else
                ' With no stored models, 0 is passed straight away, without the selection dialog.
                frmModello.RichiamaModelloEsistente(0)
                frmDaAprire = "frmModello"
                adoRicerca.Close()
                Me.Close()
                Me.Dispose()
            End If
        End If
Exit Sub
errGest:
        If GestioneERRORE(Err.Number, Err.Description, Me.Text & " - cmdModello_Click", False) = "N" Then
            Resume Next
        Else
            End
        End If

    End Sub

    ''' <summary>
    ''' The first entry has empty text and the value "", which is what SalvaDatiAnagrafici and Load
    ''' rely on to mean no charge. The other values are two-digit strings matching the stored
    ''' RCODICECARICA. The list contains no "10".
    ''' </summary>
    Private Sub RiempiCombo()
        cmbRCODICECARICA.Items.Clear()
        cmbRCODICECARICA.Items.Add("", "")
        cmbRCODICECARICA.Items.Add("1 Rappresentante legale, negoziale o di fatto, socio amministratore", "01")
        cmbRCODICECARICA.Items.Add("2 Rappresentante di minore, inabilitato o interdetto, ovvero curatore eredità gicente, amministratore dell'eredità", "02")
        cmbRCODICECARICA.Items.Add("3 Curatore fallimentare", "03")
        cmbRCODICECARICA.Items.Add("4 Commissario liquidatore", "04")
        cmbRCODICECARICA.Items.Add("5 Commissario giudizial", "05")
        cmbRCODICECARICA.Items.Add("6 Rappresentante fiscale di soggetto non residente", "06")
        cmbRCODICECARICA.Items.Add("7 Erede", "07")
        cmbRCODICECARICA.Items.Add("8 Liquidatore (liquidazione volontaria)", "08")
        cmbRCODICECARICA.Items.Add("9 Soggetto tenuto a presentare dichiarazione in caso di operazioni straordinarie", "09")
        cmbRCODICECARICA.Items.Add("11 Soggetto esercente l'attività tutoria del minore o interdetto in relazione alla funzione istituzionale rivestita", "11")
        cmbRCODICECARICA.Items.Add("12 Liquidatore (liquidazione volontaria di ditta individuale - periodo ante messa in liquidazione)", "12")
        cmbRCODICECARICA.Items.Add("13 Amministratore di condominio", "13")
        cmbRCODICECARICA.Items.Add("14 Soggetto che sottoscrive la dichiarazione per conto di una pubblica amministrazione", "14")
        cmbRCODICECARICA.Items.Add("15 Commissario liquidatore di una pubblica amministrazione", "15")
    End Sub

    ''' <summary>
    ''' Saves, runs the CSV import dialog, and unless it is cancelled reuses cmdModello_Click. That
    ''' handler validates and saves a second time before opening the model.
    ''' </summary>
    Private Sub cmdImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdImport.Click
        If ControllaDati() Then
            SalvaDatiAnagrafici()
            If frmImportaCSV.ShowDialog() = Windows.Forms.DialogResult.Cancel Then Exit Sub
            cmdModello_Click(Nothing, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Same flow as the import button, but the dialog is frmGeneraModelliDaAnag; Cancel leaves this
    ''' form open with the data already saved.
    ''' </summary>
    Private Sub cmdModAutom_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdModAutom.Click
        If ControllaDati() Then
            SalvaDatiAnagrafici()
            If frmGeneraModelliDaAnag.ShowDialog() = Windows.Forms.DialogResult.Cancel Then Exit Sub
            cmdModello_Click(Nothing, Nothing)
        End If
    End Sub

End Class
