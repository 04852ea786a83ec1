' Checks the declaration form's fields and writes them to the AB_MODELLO table. ControllaDati runs
' the checks in a fixed order and stops at the first hard failure: it shows a message, selects the
' tab holding the field, focuses it and returns False. Some formal errors can be accepted after a
' Yes/No prompt; accepting sets the shared Anomalia flag and shows lblAnomalia. Salva stores the
' form in a new or existing row chosen by lblID and saves Anomalia with it, so the flag only
' matches the current fields if ControllaDati ran first. Both routines pass runtime errors to
' GestioneERRORE.
Partial Public Class frmModello
    Inherits System.Windows.Forms.Form


#Region " Controllo Dati "

    Private Function ControllaDati() As Boolean
        On Error GoTo Errore
        ' The result starts as True. Each failing check sets it to False and exits at once, so
        ' only the first problem found is reported and focused.
        ControllaDati = True

        ' Anomalia is cleared here so a forced acceptance from an earlier run does not carry over.
        ' It becomes True again only if the user answers Yes to one of the forcing prompts below.
        Anomalia = False
        lblAnomalia.Visible = Anomalia

        ' When an intermediary tax code is shown, the commitment date is required and must parse
        ' as a date. An empty and an invalid date give different messages.
        If Trim(lblINTCF.Text) <> "" Then

            If txtDATAIMPEGNO.Text = "" Then
                MsgBox("Data dell'impegno a trasmettere obbligatoria in presenza di intermediario.", MsgBoxStyle.Exclamation, "Controllo")
                tabModello.TabPages("UiTabPageDati").Selected = True
                txtDATAIMPEGNO.Focus()
                ControllaDati = False
                Exit Function
            End If

            If Not IsDate(txtDATAIMPEGNO.Text) Then
                MsgBox("Data dell'impegno a trasmettere non corretta.", MsgBoxStyle.Exclamation, "Controllo")
                tabModello.TabPages("UiTabPageDati").Selected = True
                txtDATAIMPEGNO.Focus()
                ControllaDati = False
                Exit Function
            End If

        End If

        ' A ticked signature needs a signature date that IsDate accepts. IsDate and CDate use the
        ' current culture's date format.
        If chkFIRMA.Checked = True Then

            If txtDATAFIRMA.Text = "" Then
                MsgBox("Data firma dichiarante obbligatoria in presenza della firma.", MsgBoxStyle.Exclamation, "Controllo")
                tabModello.TabPages("UiTabPageDati").Selected = True
                txtDATAFIRMA.Focus()
                ControllaDati = False
                Exit Function
            End If

            If Not IsDate(txtDATAFIRMA.Text) Then
                MsgBox("Data firma dichiarante non valida.", MsgBoxStyle.Exclamation, "Controllo")
                tabModello.TabPages("UiTabPageDati").Selected = True
                txtDATAFIRMA.Focus()
                ControllaDati = False
                Exit Function
            End If

        End If


        ' The purchases option forbids the customs flag and requires both the destination tax code
        ' and the VAT number.
        If optACQUISTI.Checked = True Then

            If chkDOGANA.Checked = True Then
                MsgBox("Il campo 'Dogana' va selezionato solo in caso di importazioni", MsgBoxStyle.Exclamation, "Controllo")
                tabModello.TabPages("UiTabPageDichiarazione").Selected = True
                chkDOGANA.Focus()
                ControllaDati = False
                Exit Function
            End If

            If Trim(txtDESTCF.Text) = "" Then
                MsgBox("Codice fiscale destinatario obbligatorio.", MsgBoxStyle.Exclamation, "Controllo")
                tabModello.TabPages("UiTabPageDichiarazione").Selected = True
                txtDESTCF.Focus()
                ControllaDati = False
                Exit Function
            End If

            If Trim(txtDESTCF.Text) <> "" Then

                ' An all-numeric destination code is checked as an Italian VAT number, and any
                ' other code as a personal tax code. For example, an 11-digit code goes through
                ' CheckPartitaIVA with "IT".
                If IsNumeric(txtDESTCF.Text) = True Then

                    If CheckPartitaIVA(txtDESTCF.Text, "IT") = False Then

                        ' DefaultButton2 makes No the default answer. No stops the check; Yes
                        ' keeps the value and marks the record as anomalous.
                        If MsgBox("Campo 'codice fiscale destinatario' formalmente errato. Forzatura?", MsgBoxStyle.YesNo + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2, "Controllo") = MsgBoxResult.No Then
                            tabModello.TabPages("UiTabPageDichiarazione").Selected = True
                            txtDESTCF.Focus()
                            ControllaDati = False
                            Exit Function
                        Else
                            Anomalia = True
                            lblAnomalia.Visible = Anomalia
                        End If

                    End If

                Else

                    If CheckCodFiscale(txtDESTCF.Text) = False Then

                        If MsgBox("Campo 'codice fiscale destinatario' formalmente errato. Forzatura?", MsgBoxStyle.YesNo + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2, "Controllo") = MsgBoxResult.No Then
                            tabModello.TabPages("UiTabPageDichiarazione").Selected = True
                            txtDESTCF.Focus()
                            ControllaDati = False
                            Exit Function
                        Else
                            Anomalia = True
                            lblAnomalia.Visible = Anomalia
                        End If

                    End If

                End If
            End If

            If Trim(txtDESTPIVA.Text) = "" Then
                MsgBox("Partita IVA destinatario obbligatorio.", MsgBoxStyle.Exclamation, "Controllo")
                tabModello.TabPages("UiTabPageDichiarazione").Selected = True
                txtDESTPIVA.Focus()
                ControllaDati = False
                Exit Function
            End If

            If Trim(txtDESTPIVA.Text) <> "" Then
                If CheckPartitaIVA(txtDESTPIVA.Text, "IT") = False Then

                    If MsgBox("Partita IVA destinatario formalmente errato. Forzatura?", MsgBoxStyle.YesNo + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2, "Controllo") = MsgBoxResult.No Then
                        tabModello.TabPages("UiTabPageDichiarazione").Selected = True
                        txtDESTPIVA.Focus()
                        ControllaDati = False
                        Exit Function
                    Else
                        Anomalia = True
                        lblAnomalia.Visible = Anomalia
                    End If

                End If
            End If

        End If


        ' Period dates are optional here, but if present each must parse and fall within
        ' ANNOLAVORO. For example, a start date in the previous year is rejected even though it is
        ' a valid date.
        If Trim(txtPERIODODA.Text) <> "" Then

            If Not IsDate(txtPERIODODA.Text) Then
                MsgBox("Formato data errato.", MsgBoxStyle.Exclamation, "Controllo")
                tabModello.TabPages("UiTabPageDichiarazione").Selected = True
                txtPERIODODA.Focus()
                ControllaDati = False
                Exit Function
            End If

            If Not Year(CDate(txtPERIODODA.Text)) = ANNOLAVORO Then
                MsgBox("La data di inzio periodo non è compresa nell'anno della dichiarazione.", MsgBoxStyle.Exclamation, "Controllo")
                tabModello.TabPages("UiTabPageDichiarazione").Selected = True
                txtPERIODODA.Focus()
                ControllaDati = False
                Exit Function
            End If

        End If

        If Trim(txtPERIODOA.Text) <> "" Then

            If Not IsDate(txtPERIODOA.Text) Then
                MsgBox("Formato data errato.", MsgBoxStyle.Exclamation, "Controllo")
                tabModello.TabPages("UiTabPageDichiarazione").Selected = True
                txtPERIODOA.Focus()
                ControllaDati = False
                Exit Function
            End If

            If Not Year(CDate(txtPERIODOA.Text)) = ANNOLAVORO Then
                MsgBox("La data di fine periodo non è compresa nell'anno della dichiarazione.", MsgBoxStyle.Exclamation, "Controllo")
                tabModello.TabPages("UiTabPageDichiarazione").Selected = True
                txtPERIODOA.Focus()
                ControllaDati = False
                Exit Function
            End If

        End If

        ' This comparison is made only when both dates are filled. It runs after each date has
        ' passed its own format check, so CDate gets text that IsDate accepted. For example, start
        ' 15/03 and end 10/03 of the same year is rejected here.
        If Trim(txtPERIODOA.Text) <> "" Then
            If Trim(txtPERIODODA.Text) <> "" Then

                If CDate(txtPERIODOA.Text) < CDate(txtPERIODODA.Text) Then
                    MsgBox("La data di fine periodo non può essere minire della data di inizio periodo.", MsgBoxStyle.Exclamation, "Controllo")
                    tabModello.TabPages("UiTabPageDichiarazione").Selected = True
                    txtPERIODOA.Focus()
                    ControllaDati = False
                    Exit Function
                End If
            End If
        End If


        ' This block runs whatever the purchases/imports choice. A destination tax code needs a
        ' VAT number, and also either a surname with a first name or, when there is no surname, a
        ' company name.
        If Trim(txtDESTCF.Text) <> "" Then

            If Trim(txtDESTPIVA.Text) = "" Then
                MsgBox("Partita IVA destinatario obbligatorio.", MsgBoxStyle.Exclamation, "Controllo")
                tabModello.TabPages("UiTabPageDichiarazione").Selected = True
                txtDESTPIVA.Focus()
                ControllaDati = False
                Exit Function
            End If

            If Trim(txtDESTCOGNOME.Text) <> "" Then
                If Trim(txtDESTNOME.Text) = "" Then
                    MsgBox("Nome destinatario obbligatorio.", MsgBoxStyle.Exclamation, "Controllo")
                    tabModello.TabPages("UiTabPageDichiarazione").Selected = True
                    txtDESTNOME.Focus()
                    ControllaDati = False
                    Exit Function
                End If
            Else
                If Trim(txtDESTDENOMINAZIONE.Text) = "" Then
                    MsgBox("Indicare il cognome o la denominazione del destinatario.", MsgBoxStyle.Exclamation, "Controllo")
                    tabModello.TabPages("UiTabPageDichiarazione").Selected = True
                    txtDESTDENOMINAZIONE.Focus()
                    ControllaDati = False
                    Exit Function
                End If
            End If
        End If


        If Trim(txtDESTNOME.Text) <> "" Then
            ' Sex counts as missing whether the combo's SelectedValue is empty or Nothing, so a
            ' combo with no selection is caught too.
            If cmbDESTSESSO.SelectedValue = "" Or cmbDESTSESSO.SelectedValue = Nothing Then
                MsgBox("Sesso destinatario obbligatorio.", MsgBoxStyle.Exclamation, "Controllo")
                tabModello.TabPages("UiTabPageDichiarazione").Selected = True
                cmbDESTSESSO.Focus()
                ControllaDati = False
                Exit Function
            End If

        End If

        ' For an integrative declaration, the two parts of the sending protocol must be exactly 17
        ' and 6 characters long. Only the length is tested, so for example a 16-character first
        ' part fails but non-digit characters are not caught.
        If chkINTEGRATIVA.Checked = True Then
            If Len(txtPROTOCOLLO1.Text) <> 17 Then
                MsgBox("Numero protocollo di invio non corretto.", MsgBoxStyle.Exclamation, "Controllo prima parte n.protocollo (17 numeri)")
                tabModello.TabPages("UiTabPageDichiarazione").Selected = True
                txtPROTOCOLLO1.Focus()
                ControllaDati = False
                Exit Function
            End If

            If Len(txtPROTOCOLLO2.Text) <> 6 Then
                MsgBox("Numero protocollo di invio non corretto.", MsgBoxStyle.Exclamation, "Controllo seconda parte n.protocollo (6 numeri)")
                tabModello.TabPages("UiTabPageDichiarazione").Selected = True
                txtPROTOCOLLO2.Focus()
                ControllaDati = False
                Exit Function
            End If
        End If

        ' Each reference option requires its own data: a nonzero operation amount, a nonzero "up
        ' to" amount, or both period dates. A zero amount counts as not entered.
        If optDicRif1.Checked = True Then
            If txtIMPOPERAZIONE.Value = 0 Then
                MsgBox("Indicare un valore.", MsgBoxStyle.Exclamation, "Controllo")
                tabModello.TabPages("UiTabPageDichiarazione").Selected = True
                txtIMPOPERAZIONE.Focus()
                ControllaDati = False
                Exit Function
            End If
        End If

        If optDicRif2.Checked = True Then
            If txtIMPFINOACONCORRENZA.Value = 0 Then
                MsgBox("Indicare un valore.", MsgBoxStyle.Exclamation, "Controllo")
                tabModello.TabPages("UiTabPageDichiarazione").Selected = True
                txtIMPFINOACONCORRENZA.Focus()
                ControllaDati = False
                Exit Function
            End If
        End If

        If optDicRif3.Checked = True Then
            If Trim(txtPERIODODA.Text) = "" Then
                MsgBox("Indicare il periodo.", MsgBoxStyle.Exclamation, "Controllo")
                tabModello.TabPages("UiTabPageDichiarazione").Selected = True
                txtPERIODODA.Focus()
                ControllaDati = False
                Exit Function
            End If
            If Trim(txtPERIODOA.Text) = "" Then
                MsgBox("Indicare il periodo.", MsgBoxStyle.Exclamation, "Controllo")
                tabModello.TabPages("UiTabPageDichiarazione").Selected = True
                txtPERIODOA.Focus()
                ControllaDati = False
                Exit Function
            End If
        End If

        ' The nested Ifs show the forcing prompt only when all six plafond operation boxes are
        ' unticked. Ticking any one of them skips it. Answering No selects the Quadro A tab
        ' without focusing a particular control.
        If chkDICIVAPRESENTATA.Checked = False Then
            If chkESPORTAZIONI.Checked = False Then
                If chkCESSIONIINTRA.Checked = False Then
                    If chkCESSIONISANMARINO.Checked = False Then
                        If chkOPASSIMILATE.Checked = False Then
                            If chkOPSTRAORDINARIE.Checked = False Then
                                If MsgBox("Non è stata selezionata nessuna opzione nelle operazioni che concorrono alla formazione del plafond (quadro A2). Forzatura?", MsgBoxStyle.YesNo + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2, "Controllo") = MsgBoxResult.No Then
                                    tabModello.TabPages("UiTabPageQuadroA").Selected = True
                                    ControllaDati = False
                                    Exit Function
                                Else
                                    Anomalia = True
                                    lblAnomalia.Visible = Anomalia
                                End If

                            End If
                        End If
                    End If
                End If
            End If
        End If
        Exit Function
Errore:
        ' If GestioneERRORE returns anything other than "N", execution resumes at the statement
        ' after the failing one and the checks carry on. Otherwise End terminates the application.
        If GestioneERRORE(Err.Number, Err.Description, Me.Text & " ControllaDati", False) <> "N" Then Resume Next
        End

    End Function

#End Region

#Region " Salva "

    Private Sub Salva()
        On Error GoTo Errore

        ' The wait cursor and the disabled form block further input while the record is written.
        ' Both are restored at the end and in the error handler.
        Cursor.Current = Cursors.WaitCursor
        Enabled = False

        Dim TipoImpegno As String

        ' The commitment type defaults to "1" and becomes "2" only when the second option is
        ' checked.
        TipoImpegno = "1"
        If optTIPO_IMPEGNO_2.Checked = True Then
            TipoImpegno = "2"
        End If

        Dim RsMod As New ADODB.Recordset

        ' An ID of "0" means a record not yet saved, so a new row is added. Any other ID opens
        ' that row with a dynamic cursor and optimistic locking.
        If lblID.Text = "0" Then

            RsMod.Open("SELECT * FROM AB_MODELLO", Base, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            RsMod.AddNew()

        Else

            ' Val followed by CLng turns non-numeric label text into 0, so the query always gets a
            ' number.
            RsMod.Open("SELECT * FROM AB_MODELLO WHERE ID=" & CLng(Val(lblID.Text)) & "", Base, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            ' If no row has that ID, a new row is added instead of failing, so the save still
            ' stores the form.
            If RsMod.EOF Then
                RsMod.AddNew()
            End If

        End If

        RsMod.Fields("CodiceAZ").Value = CodAnaAzienda
        ' The commitment date is stored as text. The IMPEGNO flag comes from whether that text is
        ' blank, so any non-blank date sets it to True.
        RsMod.Fields("DATAIMPEGNO").Value = txtDATAIMPEGNO.Text
        If Trim(txtDATAIMPEGNO.Text) = "" Then
            RsMod.Fields("IMPEGNO").Value = False
        Else
            RsMod.Fields("IMPEGNO").Value = True
        End If

        ' Every save clears the sent flag, so an edited model is marked as not yet transmitted.
        RsMod.Fields("INVIATO").Value = False
        RsMod.Fields("NUMERO").Value = txtNUMERO.Text
        RsMod.Fields("ANNO").Value = ANNOLAVORO

        RsMod.Fields("INTEGRATIVA").Value = chkINTEGRATIVA.Checked
        ' Protocol numbers are kept only for integrative declarations. Otherwise both fields are
        ' emptied so old values do not remain.
        If chkINTEGRATIVA.Checked = True Then
            RsMod.Fields("PROTOCOLLO1").Value = txtPROTOCOLLO1.Text
            RsMod.Fields("PROTOCOLLO2").Value = txtPROTOCOLLO2.Text
        Else
            RsMod.Fields("PROTOCOLLO1").Value = ""
            RsMod.Fields("PROTOCOLLO2").Value = ""
        End If


        RsMod.Fields("FIRMA").Value = chkFIRMA.Checked
        RsMod.Fields("DATAFIRMA").Value = txtDATAFIRMA.Text
        RsMod.Fields("FIRMAST").Value = txtFIRMAST.Text

        RsMod.Fields("FIRMASTINT").Value = txtFIRMASTINT.Text

        ' A valid creation date already on the form is kept. Otherwise today's date is used, with
        ' the time removed by formatting Now as a short date and parsing it back.
        If IsDate(lblDATACREAZIONEMOD.Text) = True Then
            RsMod.Fields("DATACREAZIONEMOD").Value = CDate(lblDATACREAZIONEMOD.Text)
        Else
            RsMod.Fields("DATACREAZIONEMOD").Value = CDate(FormatDateTime(Now, DateFormat.ShortDate))
        End If
        RsMod.Fields("TIPO_IMPEGNO").Value = TipoImpegno

        RsMod.Fields("POST0103").Value = chkPOST0103.Checked

        RsMod.Fields("ACQUISTI").Value = optACQUISTI.Checked
        RsMod.Fields("IMPORTAZIONI").Value = optIMPORTAZIONI.Checked
        RsMod.Fields("IMPOPERAZIONE").Value = txtIMPOPERAZIONE.Value
        RsMod.Fields("IMPFINOACONCORRENZA").Value = txtIMPFINOACONCORRENZA.Value
        RsMod.Fields("PERIODODA").Value = txtPERIODODA.Text
        RsMod.Fields("PERIODOA").Value = txtPERIODOA.Text
        RsMod.Fields("DESCRIZIONEMERCE").Value = txtDESCRIZIONEMERCE.Text
        RsMod.Fields("ANNODICHIARAZIONE").Value = lblANNODICHIARAZIONE.Text
        RsMod.Fields("DOGANA").Value = chkDOGANA.Checked
        RsMod.Fields("DESTCF").Value = txtDESTCF.Text
        RsMod.Fields("DESTPIVA").Value = txtDESTPIVA.Text
        RsMod.Fields("DESTCOGNOME").Value = txtDESTCOGNOME.Text
        RsMod.Fields("DESTNOME").Value = txtDESTNOME.Text
        RsMod.Fields("DESTDENOMINAZIONE").Value = txtDESTDENOMINAZIONE.Text
        RsMod.Fields("DESTSESSO").Value = cmbDESTSESSO.Text
        ' TIPOPLAFON starts as "0" and is overwritten by each checked option in turn. If both
        ' options were checked, "2" would win because it is tested last.
        RsMod.Fields("TIPOPLAFON").Value = "0"
        If optTIPOPLAFON_1.Checked = True Then
            RsMod.Fields("TIPOPLAFON").Value = "1"
        End If
        If optTIPOPLAFON_2.Checked = True Then
            RsMod.Fields("TIPOPLAFON").Value = "2"
        End If

        RsMod.Fields("DICIVAPRESENTATA").Value = chkDICIVAPRESENTATA.Checked
        RsMod.Fields("ESPORTAZIONI").Value = chkESPORTAZIONI.Checked
        RsMod.Fields("CESSIONIINTRA").Value = chkCESSIONIINTRA.Checked
        RsMod.Fields("CESSIONISANMARINO").Value = chkCESSIONISANMARINO.Checked
        RsMod.Fields("OPASSIMILATE").Value = chkOPASSIMILATE.Checked
        RsMod.Fields("OPSTRAORDINARIE").Value = chkOPSTRAORDINARIE.Checked
        ' The anomaly flag saved here is whatever the current Anomalia value is, normally set by
        ' ControllaDati.
        RsMod.Fields("Anomalia").Value = Anomalia
        lblAnomalia.Visible = Anomalia

        ' For a new row, the ID is copied to the label so a later save opens this row by ID
        ' instead of adding another.
        If lblID.Text = "0" Then
            lblID.Text = CStr(RsMod.Fields("ID").Value)
        End If

        RsMod.Update()

        RsMod.Close()

        ' The recipient data is saved through Salva_Ana_Destinatari after the model row has been
        ' updated and closed.
        Call Salva_Ana_Destinatari()

        stbPanelLeftTempo.Visible = False
        pgbTempo.Visible = False

        Cursor.Current = Cursors.Default
        Enabled = True
        ' DoEvents lets pending window messages run so the re-enabled form and default cursor show
        ' before control returns.
        Application.DoEvents()

        Exit Sub
Errore:
        ' The cursor and the form are restored before the error dialog appears. If execution
        ' resumes, the remaining field assignments and the update are still attempted.
        Cursor.Current = Cursors.Default
        Enabled = True
        If GestioneERRORE(Err.Number, Err.Description, Me.Text & " Salva", False) <> "N" Then Resume Next
        End
    End Sub

#End Region

End Class
