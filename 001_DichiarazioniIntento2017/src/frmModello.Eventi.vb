' Handles the declaration form's toolbar commands, its closing logic and the interlocks between
' its fields. Toolbar commands set the ControllaUscita and InviaFile flags before calling Close,
' and FormClosing reads those flags to decide whether to ask about saving and which form opens
' next. Recipient data lives in ANA_DESTINATARI: Salva_Ana_Destinatari writes it back, and the
' recipient fields are filled from it when a tax code is typed on an unsaved declaration or picked
' from the search form. The import option, the customs checkbox, the POST0103 checkbox and the
' three reference options enable or clear one another's fields, so a change to one handler can
' affect the others.
Imports ADODB

Partial Public Class frmModello
    Inherits System.Windows.Forms.Form

    Private Sub uiCommandManagerStandard_CommandClick(sender As Object, e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles uiCommandManagerStandard.CommandClick
        ' Any error jumps to errExit, where GestioneERRORE decides whether to resume at the next
        ' statement or end the program.
        On Error GoTo errExit
        Select Case e.Command.Key
            Case "cmdCambiaModello"
                ' Setting this before Close makes FormClosing ask whether to save, and then open
                ' frmGestioneModello, even after a send that was cancelled.
                ControllaUscita = True
                ' With InviaFile False, FormClosing opens frmGestioneModello instead of
                ' frmInvioTelematico.
                InviaFile = False
                'Mi cambia il modello, quindi do avviso se necessario
                On Error Resume Next
                Me.Close()
                On Error GoTo 0
            Case "cmdInviaFile"
                ' ControllaUscita is left unchanged here, so FormClosing asks about saving and
                ' opens frmInvioTelematico only when that flag is already True.
                InviaFile = True
                On Error Resume Next
                Me.Close()
                On Error GoTo 0
            Case "cmdSalva"
                If ControllaDati() Then Salva()
            Case "cmdElimina"
                'Potrei eliminare
                'Devo chiedere conferma
                'Se ok allora vado a creare un nuovo record
                'Altrimenti rimango e faccio un controllo se sono uscito senza salvare
                If lblID.Text <> "0" Then
                    If MsgBox("Confermi eliminazione dichiarazione corrente?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, Me.Text) = MsgBoxResult.Yes Then
                        ' CLng turns the label into a number before it is concatenated into the
                        ' SQL; a non-numeric label raises an error that goes to errExit.
                        Base.Execute("DELETE * FROM AB_MODELLO WHERE ID=" & CLng(lblID.Text))
                        ' Clearing the flag before Close keeps FormClosing from offering to save
                        ' the row just deleted, which is why the management form is shown here
                        ' directly.
                        ControllaUscita = False
                        frmGestioneModello.Show()
                        Me.Close()
                        Me.Dispose()
                    End If
                Else
                    'Non sono salvato, quindi magari l'ho cliccato per sbaglio e lo chiudo senza problemi
                    If MsgBox("Confermi eliminazione dichiarazione corrente?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, Me.Text) = MsgBoxResult.Yes Then
                        frmGestioneModello.Show()
                        ControllaUscita = False
                        On Error Resume Next
                        Me.Close()
                        Me.Dispose()
                        ' Resets the error state left by the suppressed Close and Dispose.
                        Err.Number = 0
                        On Error GoTo 0
                    End If
                End If
            Case "cmdAbout"
                Dim Frm As New frmAbout
                Frm.ShowDialog()
            Case "cmdStampaModello"
                'Salvo e stampo il modello
                If ControllaDati() Then
                    Salva()
                    If lblID.Text <> "0" Then
                        ' In the demo version nothing is printed and no message is shown.
                        If Not VersioneDemo() Then
                            Me.Enabled = False
                            Cursor.Current = Cursors.WaitCursor

                            Dim Stampa As New DllStampaModello.clsStampaModello
                            Cursor.Current = Cursors.WaitCursor

                            ' Page templates are looked for in Modelli\Pagine beside the database
                            ' folder; for example, CartellaDtb C:\Dati\archivio.mdb gives
                            ' C:\Dati\Modelli\Pagine.
                            Dim CartellaModelli As String = System.IO.Path.GetDirectoryName(CartellaDtb) & "\Modelli\Pagine"

                            Stampa = New DllStampaModello.clsStampaModello

                            Stampa.ApriFormAttesa()
                            Cursor.Current = Cursors.WaitCursor

                            ' When IniziaStampa fails, the user is told the templates were not
                            ' found; the wait form is closed in both cases.
                            If Stampa.IniziaStampa(CartellaModelli, lblID.Text, ConnessioneVista, CodAnaAzienda) Then
                                Stampa.StampaDefinitivamente(Trim(txtDESTCF.Text), "", True)
                            Else
                                MsgBox("Modelli non trovati", MsgBoxStyle.Critical, "Controllo:")
                            End If

                            Stampa.ChiudiFormAttesa()

                            Stampa = Nothing

                            Cursor.Current = Cursors.Default
                            Me.Enabled = True
                        End If
                    End If
                End If
        End Select

        Exit Sub
errExit:
        ' Any answer other than "N" resumes at the statement after the failing one; "N" reaches
        ' End, which ends the whole application.
        If GestioneERRORE(Err.Number, Err.Description, Me.Text & " - uiCommandManagerStandard_CommandClick " & e.Command.Key, False) <> "N" Then Resume Next
        End
    End Sub
    ''' <summary>
    ''' When ControllaUscita is False, the form closes with no prompt and no other form is opened
    ''' from here.
    ''' </summary>
    Private Sub frmModello_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        'Controllo uscita senza salvare
        If ControllaUscita Then
            Dim Risp As MsgBoxResult
            Risp = MsgBox("Salvo le modifiche?", MsgBoxStyle.YesNoCancel + MsgBoxStyle.Question, Me.Text)
            Select Case Risp
                Case MsgBoxResult.Yes
                    ' If validation fails, the close is cancelled so the user stays on the form
                    ' with the data intact.
                    If ControllaDati() Then
                        Salva()
                        If InviaFile Then
                            frmInvioTelematico.Show()
                        Else
                            frmGestioneModello.Show()
                        End If
                        On Error Resume Next
                        ' The form is disposed from inside its own closing handler, and any error
                        ' from that is suppressed.
                        Me.Dispose()
                        On Error GoTo 0
                    Else
                        e.Cancel = True
                    End If
                Case MsgBoxResult.Cancel
                    e.Cancel = True
                ' Answering No discards the changes and goes on to the same next form as Yes.
                Case Else
                    If InviaFile Then
                        frmInvioTelematico.Show()
                    Else
                        frmGestioneModello.Show()
                    End If
                    On Error Resume Next
                    Me.Dispose()
                    On Error GoTo 0
            End Select
        End If
    End Sub
    Private Sub chkDOGANA_CheckedChanged(sender As Object, e As EventArgs) Handles chkDOGANA.CheckedChanged
        ' Checking customs disables the recipient fields and the search button and empties them.
        ' Unchecking it enables them again but does not restore the old values.
        txtDESTCF.Enabled = Not chkDOGANA.Checked
        txtDESTCOGNOME.Enabled = Not chkDOGANA.Checked
        txtDESTDENOMINAZIONE.Enabled = Not chkDOGANA.Checked
        txtDESTNOME.Enabled = Not chkDOGANA.Checked
        txtDESTPIVA.Enabled = Not chkDOGANA.Checked
        cmbDESTSESSO.Enabled = Not chkDOGANA.Checked
        cmdHelp.Enabled = Not chkDOGANA.Checked
        If chkDOGANA.Checked Then
            txtDESTCF.Text = ""
            txtDESTCOGNOME.Text = ""
            txtDESTDENOMINAZIONE.Text = ""
            txtDESTNOME.Text = ""
            txtDESTPIVA.Text = ""
            cmbDESTSESSO.SelectedValue = ""
        End If

    End Sub
    Private Sub optIMPORTAZIONI_CheckedChanged(sender As Object, e As EventArgs) Handles optIMPORTAZIONI.CheckedChanged
        ' The customs checkbox follows the import option, so selecting imports also clears the
        ' recipient fields. The period reference (option 3) is not allowed with imports: it moves
        ' to option 1 and is disabled. The handler is called explicitly so the amount and period
        ' fields are reset even when no reference option changed.
        chkDOGANA.Checked = optIMPORTAZIONI.Checked
        If optIMPORTAZIONI.Checked Then
            If optDicRif3.Checked Then
                optDicRif1.Checked = True
            End If
            optDicRif3.Checked = False
            optDicRif3.Enabled = False
            optDicRif_CheckedChanged(Nothing, Nothing)
        Else
            ' Option 3 is re-enabled only if POST0103 is not checked, which mirrors
            ' chkPOST0103_CheckedChanged.
            optDicRif3.Enabled = Not chkPOST0103.Checked
        End If
    End Sub
    ''' <summary>
    ''' Inserts or updates the recipient keyed by tax code, and does nothing when the code is blank.
    ''' If a row exists, all five fields are overwritten; the updatable cursor is needed for AddNew
    ''' and Update.
    ''' </summary>
    Private Sub Salva_Ana_Destinatari()
        If Trim(txtDESTCF.Text) <> "" Then
            Dim MyRs As Recordset

            MyRs = New Recordset
            MyRs.Open("SELECT * FROM ANA_DESTINATARI WHERE DESTCF='" & FmtSQLPar(txtDESTCF.Text) & "'", Base, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
            If MyRs.EOF Then
                MyRs.AddNew()
            End If
            MyRs.Fields("DESTCF").Value = txtDESTCF.Text
            MyRs.Fields("DESTPIVA").Value = txtDESTPIVA.Text
            MyRs.Fields("DESTCOGNOME").Value = txtDESTCOGNOME.Text
            MyRs.Fields("DESTNOME").Value = txtDESTNOME.Text
            MyRs.Fields("DESTDENOMINAZIONE").Value = txtDESTDENOMINAZIONE.Text
            MyRs.Fields("DESTSESSO").Value = cmbDESTSESSO.Text
            MyRs.Update()
            MyRs.Close()

        End If
    End Sub
    Private Sub txtDESTCF_LostFocus(sender As Object, e As EventArgs) Handles txtDESTCF.LostFocus
        If Trim(txtDESTCF.Text) <> "" Then
            ' Autofill runs only for an unsaved declaration, so retyping the code on a saved one
            ' does not overwrite its recipient fields.
            If lblID.Text = "0" Then Richiama_Ana_Destinatari()
        End If
    End Sub

    ''' <summary>
    ''' When no row matches, the fields keep what the user typed. When a row matches, every field is
    ''' replaced, and a NULL column becomes empty.
    ''' </summary>
    Private Sub Richiama_Ana_Destinatari()
        Dim MyRs As ADODB.Recordset

        MyRs = New Recordset
        MyRs.Open("SELECT * FROM ANA_DESTINATARI WHERE DESTCF='" & FmtSQLPar(txtDESTCF.Text) & "'", Base, CursorTypeEnum.adOpenForwardOnly, LockTypeEnum.adLockReadOnly)
        If Not MyRs.EOF Then
            txtDESTPIVA.Text = ""
            txtDESTCOGNOME.Text = ""
            txtDESTNOME.Text = ""
            txtDESTDENOMINAZIONE.Text = ""
            cmbDESTSESSO.SelectedValue = ""
            If Not IsDBNull(MyRs.Fields("DESTPIVA").Value) Then
                txtDESTPIVA.Text = MyRs.Fields("DESTPIVA").Value
            Else
                txtDESTPIVA.Text = ""
            End If
            If Not IsDBNull(MyRs.Fields("DESTCOGNOME").Value) Then
                txtDESTCOGNOME.Text = MyRs.Fields("DESTCOGNOME").Value
            Else
                txtDESTCOGNOME.Text = ""
            End If
            If Not IsDBNull(MyRs.Fields("DESTNOME").Value) Then
                txtDESTNOME.Text = MyRs.Fields("DESTNOME").Value
            Else
                txtDESTNOME.Text = ""
            End If
            If Not IsDBNull(MyRs.Fields("DESTDENOMINAZIONE").Value) Then
                txtDESTDENOMINAZIONE.Text = MyRs.Fields("DESTDENOMINAZIONE").Value
            Else
                txtDESTDENOMINAZIONE.Text = ""
            End If
            If Not IsDBNull(MyRs.Fields("DESTSESSO").Value) Then
                cmbDESTSESSO.SelectedValue = MyRs.Fields("DESTSESSO").Value
            Else
                cmbDESTSESSO.SelectedValue = ""
            End If
        End If
        MyRs.Close()
    End Sub

    Private Sub cmdHelp_Click(sender As Object, e As EventArgs) Handles cmdHelp.Click
        ' The search form returns its choice in the shared RisultatoRicerca, and empty means
        ' nothing was chosen. Unlike the LostFocus path, this reloads the recipient even on a
        ' saved declaration.
        frmRicerca.CostruisciRicerca("Destinatari", "")
        frmRicerca.ShowDialog()

        If RisultatoRicerca <> "" Then
            txtDESTCF.Text = RisultatoRicerca
            Richiama_Ana_Destinatari()
        End If
    End Sub

    ''' <summary>
    ''' The three reference kinds exclude one another: option 1 uses the operation amount, option 2
    ''' the up-to amount, and option 3 a date period. The fields that do not apply are zeroed or
    ''' cleared and disabled.
    ''' </summary>
    Private Sub optDicRif_CheckedChanged(sender As Object, e As EventArgs) Handles optDicRif3.CheckedChanged, optDicRif2.CheckedChanged, optDicRif1.CheckedChanged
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
            ' Existing dates are kept; otherwise the period defaults to the whole calendar year of
            ' ANNOLAVORO.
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

    Private Sub txtPROTOCOLLO1_LostFocus(sender As Object, e As EventArgs) Handles txtPROTOCOLLO1.LostFocus
        If Trim(txtPROTOCOLLO1.Text) <> "" Then
            If IsNumeric(txtPROTOCOLLO1.Text) Then
                ' A numeric protocol is padded to 17 digits, so "123" becomes "00000000000000123";
                ' non-numeric text is left unchanged.
                txtPROTOCOLLO1.Text = Format(CLng(txtPROTOCOLLO1.Text), "00000000000000000")
            End If
        End If
    End Sub

    Private Sub txtPROTOCOLLO2_LostFocus(sender As Object, e As EventArgs) Handles txtPROTOCOLLO2.LostFocus
        If Trim(txtPROTOCOLLO2.Text) <> "" Then
            If IsNumeric(txtPROTOCOLLO2.Text) Then
                ' A numeric value is padded to at least six digits, so "42" becomes "000042";
                ' longer numbers are not cut.
                txtPROTOCOLLO2.Text = Format(CLng(txtPROTOCOLLO2.Text), "000000")
            End If
        End If
    End Sub

    Private Sub chkPOST0103_CheckedChanged(sender As Object, e As EventArgs) Handles chkPOST0103.CheckedChanged
        If chkPOST0103.Checked Then
            ' POST0103 excludes the period reference just as imports do, and option 3 is
            ' re-enabled only when imports is also off.
            If optDicRif3.Checked Then optDicRif1.Checked = True
            optDicRif3.Enabled = False
        Else
            optDicRif3.Enabled = Not optIMPORTAZIONI.Checked
        End If
    End Sub

End Class
