' A Windows Forms dialog that creates one declaration record in AB_MODELLO for each recipient
' checked in a grid filled from ANA_DESTINATARI. The constructor presets chkPOST0103 and loads the
' grid. Load shows the current company, reads its intermediary code into lblINTCF and proposes the
' next free declaration number. The Genera button checks the shared form fields once with
' ControllaDati. Then, for each checked row, ControllaDatiAnomalia sets the form-level Anomalia
' flag and GeneraDichiarazione writes a record that stores that flag and a consecutive number.
Imports Microsoft.VisualBasic.Interaction
Public Class frmGeneraModelliDaAnag

    ''' <summary>
    ''' Shared between the two per-row methods. ControllaDatiAnomalia resets it to False and sets it
    ''' True on the first failed check, and GeneraDichiarazione copies it into the Anomalia field of
    ''' the new record.
    ''' </summary>
    Dim Anomalia As Boolean = False

    Public Sub New()

        ' Chiamata richiesta da Progettazione Windows Form.
        InitializeComponent()

        ' DateSerial gives 1 March 2017 whatever the regional date order.
        If Now >= DateSerial(2017, 3, 1) Then
            ' When this changes the box's value, chkPOST0103_CheckedChanged runs and, if the box
            ' is now checked, disables optDicRif3.
            chkPOST0103.Checked = True
        Else
            chkPOST0103.Checked = False
        End If

        ' Aggiungere le eventuali istruzioni di inizializzazione dopo la chiamata a InitializeComponent().
        RiempiListaAna()

    End Sub
    ''' <summary>
    ''' Reads every recipient through a forward-only, read-only ADO recordset and copies it into a
    ''' new DataSet with OleDbDataAdapter.Fill(DataSet, Object, String). It then binds the grid to
    ''' that table, so the grid holds a copy of the rows.
    ''' </summary>
    Private Sub RiempiListaAna()
        Dim MyDAAna As OleDb.OleDbDataAdapter
        Dim MyDSAna As DataSet
        Dim MyTable As String = "ANA_DESTINATARI"
        Dim MyRS As ADODB.Recordset


        MyDAAna = New OleDb.OleDbDataAdapter
        MyDSAna = New DataSet


        Cursor.Current = Cursors.WaitCursor

        MyRS = New ADODB.Recordset

        ' The adapter copies the recordset into the DataSet, ordered by tax code.
        MyRS.Open("SELECT * FROM ANA_DESTINATARI ORDER BY DESTCF", basModulo.Base, ADODB.CursorTypeEnum.adOpenForwardOnly, ADODB.LockTypeEnum.adLockReadOnly)
        MyDAAna.Fill(MyDSAna, MyRS, MyTable)

        Me.rptcListaAna.SetDataBinding(MyDSAna, "ANA_DESTINATARI")
        ' Positions on the first row only when there is one, so an empty table leaves the grid
        ' without a current row.
        If Me.rptcListaAna.RowCount > 0 Then
            Me.rptcListaAna.Row = 0
        End If

        Cursor.Current = Cursors.Default
        Me.Enabled = True

    End Sub

    ''' <summary>
    ''' Disposes the form as it closes, so its controls are released with it.
    ''' </summary>
    Private Sub frmGeneraModelliDaAnag_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing

        Me.Dispose()

    End Sub

    ''' <summary>
    ''' Reads the company row for CodAnaAzienda. A natural person (Persona true) gets COGNOME
    ''' followed by NOME, and anyone else gets DENOMINAZIONE. If COGNOME is null and NOME is
    ''' present, Trim drops the leading space, so the name alone is shown.
    ''' </summary>
    Private Sub frmGeneraModelliDaAnag_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim oRs As ADODB.Recordset
        Dim oCmd As New ADODB.Command

        oRs = New ADODB.Recordset

        oCmd.ActiveConnection = basModulo.Base
        oCmd.CommandText = "SELECT * FROM AB_AZIENDE WHERE CodiceAz=?"
        ' Appending "" turns a Nothing company code into an empty string, so the parameter always
        ' receives a string.
        oCmd.Parameters.Append(oCmd.CreateParameter("CodiceAz", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, 255, basModulo.CodAnaAzienda & ""))
        oRs.Open(oCmd, , ADODB.CursorTypeEnum.adOpenForwardOnly, ADODB.LockTypeEnum.adLockReadOnly)

        Dim TESTO As String = ""
        ' With no matching company, TESTO stays "" and lblINTCF keeps whatever text it already
        ' had.
        If Not oRs.EOF Then
            If oRs.Fields("Persona").Value Then ' Persona Fisica
                If Not IsDBNull(oRs.Fields("COGNOME").Value) Then
                    TESTO = oRs.Fields("COGNOME").Value
                Else
                    TESTO = ""
                End If
                If Not IsDBNull(oRs.Fields("NOME").Value) Then
                    TESTO = Trim(TESTO & " " & oRs.Fields("NOME").Value)
                End If
            Else ' Persona Giuridica
                If Not IsDBNull(oRs.Fields("DENOMINAZIONE").Value) Then
                    TESTO = oRs.Fields("DENOMINAZIONE").Value
                Else
                    TESTO = ""
                End If
            End If
            If Not IsDBNull(oRs.Fields("INTCF").Value) Then
                lblINTCF.Text = oRs.Fields("INTCF").Value
            Else
                lblINTCF.Text = ""
            End If
        End If
        oRs.Close()

        ' lblINTCF matters later: when it is not blank, ControllaDati requires a valid commitment
        ' date.
        Me.UiStatusBar.Panels("lblAzienda").Text = TESTO

        ' The progress panel stays hidden until generation starts.
        Me.UiStatusBar.Panels("pgbTempo").Visible = False

        Me.UiStatusBar.Panels("pgbTempo").ProgressBarMaxValue = 10000
        Me.UiStatusBar.Panels("pgbTempo").ProgressBarMinValue = 0
        Me.UiStatusBar.Panels("pgbTempo").ProgressBarValue = 0

        ' ANNOLAVORO is also the year ControllaDati enforces on the period dates and the year used
        ' for the default period in optDicRif_CheckedChanged.
        lblANNODICHIARAZIONE.Text = ANNOLAVORO

        ImpostaPrimoNumeroLibero()

    End Sub

    ''' <summary>
    ''' Under the post-0103 setting the period option is unavailable. If it was selected, selecting
    ''' optDicRif1 instead makes optDicRif_CheckedChanged clear and disable the period fields.
    ''' </summary>
    Private Sub chkPOST0103_CheckedChanged(sender As Object, e As EventArgs) Handles chkPOST0103.CheckedChanged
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
    ''' Runs for both the option that loses the check and the one that gains it, but only the block
    ''' for the checked option acts. Each block enables only its own input and zeroes or clears the
    ''' others, so stale values never reach GeneraDichiarazione. Choosing optDicRif3 with empty
    ''' periods and ANNOLAVORO 2017 fills "01/01/2017" and "31/12/2017"; text already present is
    ''' kept.
    ''' </summary>
    Private Sub optDicRif_CheckedChanged(sender As Object, e As EventArgs) Handles optDicRif1.CheckedChanged, optDicRif2.CheckedChanged, optDicRif3.CheckedChanged

        If Me.optDicRif1.Checked Then
            txtIMPOPERAZIONE.Enabled = True
            txtIMPFINOACONCORRENZA.Value = 0
            txtIMPFINOACONCORRENZA.Enabled = False
            txtPERIODODA.Text = ""
            txtPERIODODA.Enabled = False
            txtPERIODOA.Text = ""
            txtPERIODOA.Enabled = False
        End If
        If Me.optDicRif2.Checked Then
            txtIMPOPERAZIONE.Value = 0
            txtIMPOPERAZIONE.Enabled = False
            txtIMPFINOACONCORRENZA.Enabled = True
            txtPERIODODA.Text = ""
            txtPERIODODA.Enabled = False
            txtPERIODOA.Text = ""
            txtPERIODOA.Enabled = False
        End If
        If Me.optDicRif3.Checked Then
            txtIMPOPERAZIONE.Value = 0
            txtIMPOPERAZIONE.Enabled = False
            txtIMPFINOACONCORRENZA.Value = 0
            txtIMPFINOACONCORRENZA.Enabled = False
            If txtPERIODODA.Text = "" Then
                txtPERIODODA.Text = "01/01/" & ANNOLAVORO
            End If
            txtPERIODODA.Enabled = True
            If txtPERIODOA.Text = "" Then
                txtPERIODOA.Text = "31/12/" & ANNOLAVORO
            End If
            txtPERIODOA.Enabled = True
        End If

    End Sub
    ''' <summary>
    ''' Validation runs once, because all rows share the form fields. Only checked rows produce
    ''' records, and their numbers are consecutive from txtNUMERO. For example, starting at 5 with
    ''' the second, third and fifth rows checked gives 5, 6 and 7, since unchecked rows use no
    ''' number. Progress advances once per row, checked or not, so it ends at RowCount.
    ''' </summary>
    Private Sub cmdGenera_Click(sender As Object, e As EventArgs) Handles cmdGenera.Click
        Dim ind As Integer = 0
        Dim APRODIC As Janus.Windows.GridEX.GridEXRow
        Dim NRDIC As Long

        If ControllaDati() = True Then

            Me.Enabled = False
            Me.UseWaitCursor = True

            NRDIC = txtNUMERO.Value

            UiStatusBar.Panels(1).Visible = True
            UiStatusBar.Panels(1).ProgressBarMaxValue = rptcListaAna.RowCount
            UiStatusBar.Panels(1).ProgressBarMinValue = 0
            UiStatusBar.Panels(1).ProgressBarValue = 0

            For ind = 0 To rptcListaAna.RowCount - 1


                APRODIC = rptcListaAna.GetRow(ind)
                ' A row that GetRow cannot return is skipped, but it still advances the progress
                ' bar below.
                If Not APRODIC Is Nothing Then
                    If APRODIC.CheckState = Janus.Windows.GridEX.RowCheckState.Checked Then

                        Dim DESTSESSO As String = ""

                        If Not IsDBNull(APRODIC.Cells("DESTSESSO").Value) Then
                            DESTSESSO = APRODIC.Cells("DESTSESSO").Value
                        End If

                        ' This must run before GeneraDichiarazione for the same row, because the
                        ' saved Anomalia field takes whatever value this call leaves in the shared
                        ' flag. A null cell is passed as "", like DESTSESSO.
                        ControllaDatiAnomalia(APRODIC.Cells("DESTCF").Value & "", APRODIC.Cells("DESTPIVA").Value & "", APRODIC.Cells("DESTCOGNOME").Value & "", APRODIC.Cells("DESTNOME").Value & "", APRODIC.Cells("DESTDENOMINAZIONE").Value & "", DESTSESSO)
                        GeneraDichiarazione(APRODIC.Cells("DESTCF").Value & "", APRODIC.Cells("DESTPIVA").Value & "", APRODIC.Cells("DESTCOGNOME").Value & "", APRODIC.Cells("DESTNOME").Value & "", APRODIC.Cells("DESTDENOMINAZIONE").Value & "", DESTSESSO, NRDIC)

                        ' Incremented only after a record is written, so the numbers have no gaps.
                        NRDIC = NRDIC + 1

                    End If
                End If

                UiStatusBar.Panels(1).ProgressBarValue = UiStatusBar.Panels(1).ProgressBarValue + 1

            Next

            UiStatusBar.Panels(1).ProgressBarValue = 0
            UiStatusBar.Panels(1).Visible = False

            ' GeneraDichiarazione leaves the form disabled after each successful record, so it is
            ' re-enabled only here, once the loop has finished.
            Me.Enabled = True
            Me.UseWaitCursor = False

            MsgBox("Generazione dichiarazioni terminata.", MsgBoxStyle.Information, Me.Text)

            ' Returns OK to the caller before the form closes itself.
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
            Me.Close()
            Me.Dispose()

        End If

    End Sub
    ''' <summary>
    ''' Adds one AB_MODELLO record through a dynamic, optimistic recordset. Every declaration field
    ''' comes from the shared form controls, while the recipient fields, the number and the Anomalia
    ''' flag are set per call. Any error jumps to Errore.
    ''' </summary>
    Private Sub GeneraDichiarazione(DESTCF As String, DESTPIVA As String, DESTCOGNOME As String, DESTNOME As String, DESTDENOMINAZIONE As String, DESTSESSO As String, NRdic As Long)
        Dim oRs As ADODB.Recordset
        Dim TIPO_IMPEGNO As String = "1"

        On Error GoTo Errore

        Cursor.Current = Cursors.WaitCursor
        Me.Enabled = False

        ' TIPO_IMPEGNO is "1" unless the second option is chosen.
        If optTIPO_IMPEGNO_2.Checked Then
            TIPO_IMPEGNO = "2"
        End If

        oRs = New ADODB.Recordset

        oRs.Open("SELECT * FROM AB_MODELLO", basModulo.Base, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        oRs.AddNew()

        oRs.Fields("CodiceAZ").Value = CodAnaAzienda

        ' FormattaDataDb is called on each date box just before its Text is stored.
        FormattaDataDb(txtDATAIMPEGNO)
        oRs.Fields("DATAIMPEGNO").Value = txtDATAIMPEGNO.Text
        ' IMPEGNO is True only when a commitment date was entered.
        If Trim(txtDATAIMPEGNO.Text) = "" Then
            oRs.Fields("IMPEGNO").Value = False
        Else
            oRs.Fields("IMPEGNO").Value = True
        End If
        oRs.Fields("INVIATO").Value = False
        oRs.Fields("NUMERO").Value = NRdic
        oRs.Fields("ANNO").Value = ANNOLAVORO
        oRs.Fields("INTEGRATIVA").Value = False
        oRs.Fields("PROTOCOLLO1").Value = ""
        oRs.Fields("PROTOCOLLO2").Value = ""
        oRs.Fields("FIRMA").Value = True
        FormattaDataDb(txtDATAFIRMA)
        oRs.Fields("DATAFIRMA").Value = txtDATAFIRMA.Text
        oRs.Fields("FIRMAST").Value = txtFIRMAST.Text
        oRs.Fields("FIRMASTINT").Value = txtFIRMASTINT.Text
        ' Formatting Now as a short date and converting it back stores today's date without the
        ' time.
        oRs.Fields("DATACREAZIONEMOD").Value = CDate(FormatDateTime(Now, DateFormat.ShortDate))
        oRs.Fields("TIPO_IMPEGNO").Value = TIPO_IMPEGNO
        oRs.Fields("POST0103").Value = chkPOST0103.Checked

        oRs.Fields("ACQUISTI").Value = optACQUISTI.Checked
        oRs.Fields("IMPORTAZIONI").Value = optIMPORTAZIONI.Checked
        oRs.Fields("IMPOPERAZIONE").Value = txtIMPOPERAZIONE.Value
        oRs.Fields("IMPFINOACONCORRENZA").Value = txtIMPFINOACONCORRENZA.Value
        FormattaDataDb(txtPERIODODA)
        oRs.Fields("PERIODODA").Value = txtPERIODODA.Text
        FormattaDataDb(txtPERIODOA)
        oRs.Fields("PERIODOA").Value = txtPERIODOA.Text
        oRs.Fields("DESCRIZIONEMERCE").Value = txtDESCRIZIONEMERCE.Text
        oRs.Fields("ANNODICHIARAZIONE").Value = lblANNODICHIARAZIONE.Text
        oRs.Fields("DOGANA").Value = False

        oRs.Fields("DESTCF").Value = DESTCF
        oRs.Fields("DESTPIVA").Value = DESTPIVA
        oRs.Fields("DESTCOGNOME").Value = DESTCOGNOME
        oRs.Fields("DESTNOME").Value = DESTNOME
        oRs.Fields("DESTDENOMINAZIONE").Value = DESTDENOMINAZIONE
        oRs.Fields("DESTSESSO").Value = DESTSESSO

        ' Starts at "0" and is overwritten by "1" or "2" when one of the two options is checked.
        oRs.Fields("TIPOPLAFON").Value = "0"
        If optTIPOPLAFON_1.Checked Then
            oRs.Fields("TIPOPLAFON").Value = "1"
        End If
        If optTIPOPLAFON_2.Checked Then
            oRs.Fields("TIPOPLAFON").Value = "2"
        End If
        oRs.Fields("DICIVAPRESENTATA").Value = chkDICIVAPRESENTATA.Checked
        oRs.Fields("ESPORTAZIONI").Value = chkESPORTAZIONI.Checked
        oRs.Fields("CESSIONIINTRA").Value = chkCESSIONIINTRA.Checked
        oRs.Fields("CESSIONISANMARINO").Value = chkCESSIONISANMARINO.Checked
        oRs.Fields("OPASSIMILATE").Value = chkOPASSIMILATE.Checked
        oRs.Fields("OPSTRAORDINARIE").Value = chkOPSTRAORDINARIE.Checked

        ' Holds the result of the ControllaDatiAnomalia call that cmdGenera_Click makes just
        ' before this one for the same row.
        oRs.Fields("Anomalia").Value = Anomalia

        oRs.Update()
        oRs.Close()

        basModulo.Base.Close()
        basModulo.Base.Open()

        ' Lets pending window messages, such as repainting the status bar progress, be handled
        ' between records.
        Application.DoEvents()

        Exit Sub

' Re-enables the form and reports the error with the " Salva" context. Unless GestioneERRORE
' returns "N", Resume Next continues with the statement after the failing one; "N" reaches End,
' which ends the application.
Errore:
        Cursor.Current = Cursors.Default
        Me.Enabled = True

        If GestioneERRORE(Err.Number, Err.Description, Me.Text & " Salva", False) <> "N" Then
            Resume Next
        End If
        End

    End Sub
    ''' <summary>
    ''' Checks run in a fixed order and stop at the first failure, which shows a message, focuses
    ''' the field and returns False. A commitment date is needed only when there is an intermediary,
    ''' and the signature date is always needed. Period dates are optional, but when given they must
    ''' fall in ANNOLAVORO, with the end not before the start. With ANNOLAVORO 2017, a start of
    ''' 01/06/2017 and an end of 31/05/2017 pass the year checks and fail the ordering check.
    ''' </summary>
    Private Function ControllaDati() As Boolean
        ControllaDati = True

        On Error GoTo Errore

        If Trim(lblINTCF.Text) <> "" Then
            If txtDATAIMPEGNO.Text = "" Then
                MsgBox("Data dell'impegno a trasmettere obbligatoria in presenza di intermediario.", MsgBoxStyle.Exclamation, "Controllo")
                txtDATAIMPEGNO.Focus()
                ControllaDati = False
                Exit Function
            Else
                If Not IsDate(txtDATAIMPEGNO.Text) Then
                    MsgBox("Data dell'impegno a trasmettere non corretta.", MsgBoxStyle.Exclamation, "Controllo")
                    txtDATAIMPEGNO.Focus()
                    ControllaDati = False
                    Exit Function
                End If
            End If
        End If

        If txtDATAFIRMA.Text = "" Then
            MsgBox("Data firma dichiarante obbligatoria in presenza della firma.", MsgBoxStyle.Exclamation, "Controllo")
            txtDATAFIRMA.Focus()
            ControllaDati = False
            Exit Function
        Else
            If Not IsDate(txtDATAFIRMA.Text) Then
                MsgBox("Data firma dichiarante non valida.", MsgBoxStyle.Exclamation, "Controllo")
                txtDATAFIRMA.Focus()
                ControllaDati = False
                Exit Function
            End If
        End If

        If Trim(txtPERIODODA.Text) <> "" Then
            If Not IsDate(txtPERIODODA.Text) Then
                MsgBox("Formato data errato.", MsgBoxStyle.Exclamation, "Controllo")
                txtPERIODODA.Focus()
                ControllaDati = False
                Exit Function
            Else
                ' Year converts the text to a date; IsDate has already accepted it just above.
                If Year(txtPERIODODA.Text) <> ANNOLAVORO Then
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
                If Year(txtPERIODOA.Text) <> ANNOLAVORO Then
                    MsgBox("La data di fine periodo non è compresa nell'anno della dichiarazione.", MsgBoxStyle.Exclamation, "Controllo")
                    txtPERIODOA.Focus()
                    ControllaDati = False
                    Exit Function
                End If
            End If
        End If

        If Trim(txtPERIODOA.Text) <> "" Then
            If Trim(txtPERIODODA.Text) <> "" Then
                If CDate(txtPERIODOA.Text) < CDate(txtPERIODODA.Text) Then
                    MsgBox("La data di fine periodo non può essere minire della data di inizio periodo.", MsgBoxStyle.Exclamation, "Controllo")
                    txtPERIODOA.Focus()
                    ControllaDati = False
                    Exit Function
                End If
            End If
        End If

        ' Each reference option requires its own input: a nonzero amount for the first two, both
        ' period dates for the third.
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

        ' QUADRO A2
        If chkDICIVAPRESENTATA.Checked = False Then ' Dichiarazione annuale IVA presentata (1)
            If chkESPORTAZIONI.Checked = False Then ' Esportazioni (2)
                If chkCESSIONIINTRA.Checked = False Then ' Cessioni intracomunitarie (3)
                    If chkCESSIONISANMARINO.Checked = False Then ' Cessioni verso San Marino (4)
                        If chkOPASSIMILATE.Checked = False Then ' Operazioni assimilate (5)
                            If chkOPSTRAORDINARIE.Checked = False Then ' Operazioni straordinarie (6)
                                If MsgBox("Non è stata selezionata nessuna opzione nelle operazioni che concorrono alla formazione del plafond (quadro A2). Forzatura?", MsgBoxStyle.YesNo + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2, "Controllo") = MsgBoxResult.No Then
                                    ControllaDati = False
                                    Exit Function
                                End If
                            End If
                        End If
                    End If
                End If
            End If
        End If

        Exit Function

' Resume Next continues with the check after the failing statement, and ControllaDati keeps
' whatever value it has at that point.
Errore:
        If GestioneERRORE(Err.Number, Err.Description, Me.Text & " ControllaDati", False) <> "N" Then
            Resume Next
        End If
        End
    End Function
    ''' <summary>
    ''' Sets Anomalia True at the first problem. A blank fiscal code counts as a problem. An
    ''' all-digit code is checked as a VAT number for "IT", and any other code as a personal fiscal
    ''' code. The VAT number must then be present and valid. A valid fiscal code with a blank VAT
    ''' number still gives True.
    ''' </summary>
    Private Sub ControllaDatiAnomalia(DESTCF As String, DESTPIVA As String, DESTCOGNOME As String, DESTNOME As String, DESTDENOMINAZIONE As String, DESTSESSO As String)

        Anomalia = False

        If Trim(DESTCF) = "" Then
            Anomalia = True
            Exit Sub
        End If

        ' Codice fiscale destinatario
        ' In presenza del codice fiscale destinatario vado a controllarne la formale validità sia nel caso di codice fiscale persona fisica sia nel caso di codice fiscale persona giuridica
        If Trim(DESTCF) <> "" Then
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

        ' Partita iva destinatario
        If Trim(DESTPIVA) = "" Then
            Anomalia = True
            Exit Sub
        End If
        If Trim(DESTPIVA) <> "" Then
            If Not CheckPartitaIVA(DESTPIVA, "IT") Then
                Anomalia = True
                Exit Sub
            End If
        End If

    End Sub
    ''' <summary>
    ''' Shows or hides the grid's filter row, with a condition-operator dropdown when shown.
    ''' </summary>
    Private Sub chkAttivaFiltro_CheckedChanged(sender As Object, e As EventArgs) Handles chkAttivaFiltro.CheckedChanged
        If chkAttivaFiltro.Checked Then
            rptcListaAna.FilterMode = Janus.Windows.GridEX.FilterMode.Automatic
            rptcListaAna.FilterRowButtonStyle = Janus.Windows.GridEX.FilterRowButtonStyle.ConditionOperatorDropDown
        Else
            rptcListaAna.FilterMode = Janus.Windows.GridEX.FilterMode.None
            rptcListaAna.FilterRowButtonStyle = Janus.Windows.GridEX.FilterRowButtonStyle.NoButton
        End If
    End Sub

    ''' <summary>
    ''' Builds one Contains condition per root-table column from the filter text and joins them with
    ''' Or, the first one added without an operator. With three columns and "ab", a row matches when
    ''' any of the three columns contains "ab".
    ''' </summary>
    Private Sub txtFiltro_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFiltro.TextChanged
        Dim theCondition As New Janus.Windows.GridEX.GridEXFilterCondition
        Dim theConditionMultiple As New Janus.Windows.GridEX.GridEXFilterCondition
        Dim d As Int16
        Dim pr As Boolean = True
        Dim conditionOperator As Janus.Windows.GridEX.ConditionOperator = Janus.Windows.GridEX.ConditionOperator.Contains
        For d = 0 To rptcListaAna.RootTable.Columns.Count - 1
            theCondition = New Janus.Windows.GridEX.GridEXFilterCondition(rptcListaAna.RootTable.Columns(d), conditionOperator, Me.txtFiltro.Text)
            If pr Then
                theConditionMultiple.AddCondition(theCondition)
                pr = False
            Else
                theConditionMultiple.AddCondition(Janus.Windows.GridEX.LogicalOperator.Or, theCondition)
            End If
        Next
        rptcListaAna.RootTable.FilterCondition = theConditionMultiple

    End Sub

    ''' <summary>
    ''' Jumps to the declaration tab, where the shared fields are entered.
    ''' </summary>
    Private Sub cmdModello_Click(sender As Object, e As EventArgs) Handles cmdModello.Click
        tabGenModDaAnag.TabPages("tabDichiarazione").Selected = True
    End Sub


    ''' <summary>
    ''' Scans every NUMERO stored for the company, keeps the largest numeric value and proposes that
    ''' value plus one. For example, 3, "x" and 7 give 8, and no rows give 1.
    ''' </summary>
    Private Sub ImpostaPrimoNumeroLibero()
        Dim oRs As New ADODB.Recordset
        Dim oCmd As New ADODB.Command
        oCmd.ActiveConnection = basModulo.Base
        oCmd.CommandText = "SELECT NUMERO FROM AB_MODELLO WHERE CodiceAz=?"
        oCmd.Parameters.Append(oCmd.CreateParameter("CodiceAz", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, 255, CodAnaAzienda & ""))
        oRs.Open(oCmd, , ADODB.CursorTypeEnum.adOpenForwardOnly, ADODB.LockTypeEnum.adLockReadOnly)
        Dim NumeroLetto As String = 0
        Dim NumeroMassimo As Integer = 0
        While Not oRs.EOF
            ' A null NUMERO leaves NumeroLetto at the previous value, which cannot raise the
            ' maximum.
            If Not IsDBNull(oRs.Fields("NUMERO").Value) Then NumeroLetto = oRs.Fields("NUMERO").Value
            If IsNumeric(NumeroLetto) Then
                If CInt(NumeroLetto) > NumeroMassimo Then NumeroMassimo = CInt(NumeroLetto)
            End If
            oRs.MoveNext()
        End While
        oRs.Close()
        txtNUMERO.Text = NumeroMassimo + 1
    End Sub

End Class
