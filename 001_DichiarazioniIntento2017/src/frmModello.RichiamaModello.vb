' Fills the model form either from an existing AB_MODELLO row or, when no row matches, with a new
' model number for the current company. RichiamaModelloEsistente reads through the shared ADODB
' connection Base and copies each non-null column into its control. It then derives the reference
' options from the loaded amounts and period. It also sets the form-level Anomalia flag, which
' controls whether lblAnomalia is visible in both branches. Errors are routed to GestioneERRORE,
' which decides whether execution continues at the next statement.
Partial Public Class frmModello
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The method only fills controls and the Anomalia flag, and writes nothing back. An rmID with
    ''' no matching row is handled as a new model, because the empty result falls into the numbering
    ''' branch.
    ''' </summary>
    Public Sub RichiamaModelloEsistente(ByVal rmID As Long)
        On Error GoTo errori
        ' Because rmID is a Long, the criterion can only contain a number; for example, rmID = 42
        ' gives " WHERE ID=42".
        Dim criterio As String = " WHERE ID=" & rmID & ""

        Dim rsModelloLettura As New ADODB.Recordset
        Dim rsModelloScrittura As New ADODB.Recordset
        Cursor.Current = Cursors.WaitCursor

        ' Today's short date is shown first so that a new model (no row found) also displays a
        ' creation date. A found row overwrites it below.
        lblDATACREAZIONEMOD.Text = FormatDateTime(Now, DateFormat.ShortDate)

        rsModelloLettura.Open("SELECT * FROM AB_MODELLO " & criterio & "", Base, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        If Not rsModelloLettura.EOF Then
            lblID.Text = rsModelloLettura.Fields("ID").Value


            ' Each column below is copied only when it is not null. A null column leaves the
            ' control holding whatever it already had, so values from an earlier load are not
            ' cleared here.
            If Not IsDBNull(rsModelloLettura("NUMERO").Value) Then
                txtNUMERO.Text = rsModelloLettura("NUMERO").Value
            End If

            If Not IsDBNull(rsModelloLettura.Fields("DATACREAZIONEMOD").Value) Then
                lblDATACREAZIONEMOD.Text = rsModelloLettura("DATACREAZIONEMOD").Value
            Else
                lblDATACREAZIONEMOD.Text = FormatDateTime(Now, DateFormat.ShortDate)
            End If

            If Not IsDBNull(rsModelloLettura.Fields("DATAIMPEGNO").Value) Then
                txtDATAIMPEGNO.Text = rsModelloLettura.Fields("DATAIMPEGNO").Value
            End If

            If Not IsDBNull(rsModelloLettura.Fields("FIRMA").Value) Then
                chkFIRMA.Checked = rsModelloLettura.Fields("FIRMA").Value
            End If

            If Not IsDBNull(rsModelloLettura.Fields("DATAFIRMA").Value) Then
                txtDATAFIRMA.Text = rsModelloLettura.Fields("DATAFIRMA").Value
            End If

            If Not IsDBNull(rsModelloLettura.Fields("FIRMASTINT").Value) Then
                txtFIRMASTINT.Text = rsModelloLettura.Fields("FIRMASTINT").Value
            End If

            If Not IsDBNull(rsModelloLettura.Fields("FIRMAST").Value) Then
                txtFIRMAST.Text = rsModelloLettura.Fields("FIRMAST").Value
            End If


            ' Option 1 is the default. Any non-null TIPO_IMPEGNO other than "1", for example "2",
            ' selects option 2, and a null value keeps the default.
            optTIPO_IMPEGNO_1.Checked = True
            optTIPO_IMPEGNO_2.Checked = False

            If Not IsDBNull(rsModelloLettura.Fields("TIPO_IMPEGNO").Value) Then
                If rsModelloLettura.Fields("TIPO_IMPEGNO").Value = "1" Then
                    optTIPO_IMPEGNO_1.Checked = True
                    optTIPO_IMPEGNO_2.Checked = False
                Else
                    optTIPO_IMPEGNO_1.Checked = False
                    optTIPO_IMPEGNO_2.Checked = True
                End If
            End If

            If Not IsDBNull(rsModelloLettura.Fields("INTEGRATIVA").Value) Then
                chkINTEGRATIVA.Checked = rsModelloLettura.Fields("INTEGRATIVA").Value
            End If


            If Not IsDBNull(rsModelloLettura.Fields("PROTOCOLLO1").Value) Then
                txtPROTOCOLLO1.Text = rsModelloLettura.Fields("PROTOCOLLO1").Value
            End If

            If Not IsDBNull(rsModelloLettura.Fields("PROTOCOLLO2").Value) Then
                txtPROTOCOLLO2.Text = rsModelloLettura.Fields("PROTOCOLLO2").Value
            End If


            If Not IsDBNull(rsModelloLettura.Fields("ACQUISTI").Value) Then
                optACQUISTI.Checked = rsModelloLettura.Fields("ACQUISTI").Value
            End If

            If Not IsDBNull(rsModelloLettura.Fields("IMPORTAZIONI").Value) Then
                optIMPORTAZIONI.Checked = rsModelloLettura.Fields("IMPORTAZIONI").Value
            End If

            If Not IsDBNull(rsModelloLettura.Fields("ANNODICHIARAZIONE").Value) Then
                lblANNODICHIARAZIONE.Text = rsModelloLettura.Fields("ANNODICHIARAZIONE").Value
            End If

            If Not IsDBNull(rsModelloLettura.Fields("DESCRIZIONEMERCE").Value) Then
                txtDESCRIZIONEMERCE.Text = rsModelloLettura.Fields("DESCRIZIONEMERCE").Value
            End If

            If Not IsDBNull(rsModelloLettura.Fields("IMPOPERAZIONE").Value) Then
                ' The amount controls expose a numeric Value rather than Text, and the derived
                ' reference options below compare these values against 0.
                txtIMPOPERAZIONE.Value = rsModelloLettura.Fields("IMPOPERAZIONE").Value
            End If

            If Not IsDBNull(rsModelloLettura.Fields("IMPFINOACONCORRENZA").Value) Then
                txtIMPFINOACONCORRENZA.Value = rsModelloLettura.Fields("IMPFINOACONCORRENZA").Value
            End If

            If Not IsDBNull(rsModelloLettura.Fields("PERIODODA").Value) Then
                txtPERIODODA.Text = rsModelloLettura.Fields("PERIODODA").Value
            End If

            If Not IsDBNull(rsModelloLettura.Fields("PERIODOA").Value) Then
                txtPERIODOA.Text = rsModelloLettura.Fields("PERIODOA").Value
            End If


            ' The reference options come from what was just loaded, not from a column. The checks
            ' run in this order, so if the three options share a group and several apply, the last
            ' true one wins: an amount of 500 with PERIODODA filled ends with optDicRif3 selected.
            ' When none applies, no option is touched.
            If txtIMPOPERAZIONE.Value <> 0 Then optDicRif1.Checked = True
            If txtIMPFINOACONCORRENZA.Value <> 0 Then optDicRif2.Checked = True
            If Trim(txtPERIODODA.Text) <> "" Then optDicRif3.Checked = True

            If Not IsDBNull(rsModelloLettura.Fields("DOGANA").Value) Then
                chkDOGANA.Checked = rsModelloLettura.Fields("DOGANA").Value
            End If

            If Not IsDBNull(rsModelloLettura.Fields("DESTCF").Value) Then
                txtDESTCF.Text = rsModelloLettura.Fields("DESTCF").Value
            End If

            If Not IsDBNull(rsModelloLettura.Fields("DESTPIVA").Value) Then
                txtDESTPIVA.Text = rsModelloLettura.Fields("DESTPIVA").Value
            End If

            If Not IsDBNull(rsModelloLettura.Fields("DESTCOGNOME").Value) Then
                txtDESTCOGNOME.Text = rsModelloLettura.Fields("DESTCOGNOME").Value
            End If

            If Not IsDBNull(rsModelloLettura.Fields("DESTNOME").Value) Then
                txtDESTNOME.Text = rsModelloLettura.Fields("DESTNOME").Value
            End If

            If Not IsDBNull(rsModelloLettura.Fields("DESTDENOMINAZIONE").Value) Then
                txtDESTDENOMINAZIONE.Text = rsModelloLettura.Fields("DESTDENOMINAZIONE").Value
            End If

            If Not IsDBNull(rsModelloLettura.Fields("DESTSESSO").Value) Then
                cmbDESTSESSO.Text = rsModelloLettura.Fields("DESTSESSO").Value
            End If

            ' Only "1" and "2" change the plafond options. Any other value leaves both options as
            ' they were.
            If Not IsDBNull(rsModelloLettura.Fields("TIPOPLAFON").Value) Then
                If rsModelloLettura.Fields("TIPOPLAFON").Value = "1" Then
                    optTIPOPLAFON_1.Checked = True
                End If
                If rsModelloLettura.Fields("TIPOPLAFON").Value = "2" Then
                    optTIPOPLAFON_2.Checked = True
                End If
            End If

            If Not IsDBNull(rsModelloLettura.Fields("DICIVAPRESENTATA").Value) Then
                chkDICIVAPRESENTATA.Checked = rsModelloLettura.Fields("DICIVAPRESENTATA").Value
            End If

            If Not IsDBNull(rsModelloLettura.Fields("ESPORTAZIONI").Value) Then
                chkESPORTAZIONI.Checked = rsModelloLettura.Fields("ESPORTAZIONI").Value
            End If

            If Not IsDBNull(rsModelloLettura.Fields("CESSIONIINTRA").Value) Then
                chkCESSIONIINTRA.Checked = rsModelloLettura.Fields("CESSIONIINTRA").Value
            End If

            If Not IsDBNull(rsModelloLettura.Fields("CESSIONISANMARINO").Value) Then
                chkCESSIONISANMARINO.Checked = rsModelloLettura.Fields("CESSIONISANMARINO").Value
            End If

            If Not IsDBNull(rsModelloLettura.Fields("OPASSIMILATE").Value) Then
                chkOPASSIMILATE.Checked = rsModelloLettura.Fields("OPASSIMILATE").Value
            End If

            If Not IsDBNull(rsModelloLettura.Fields("OPSTRAORDINARIE").Value) Then
                chkOPSTRAORDINARIE.Checked = rsModelloLettura.Fields("OPSTRAORDINARIE").Value
            End If

            If Not IsDBNull(rsModelloLettura.Fields("POST0103").Value) Then
                chkPOST0103.Checked = rsModelloLettura.Fields("POST0103").Value
            End If

            ' Anomalia is a class-level flag. A null column leaves its previous value in place,
            ' and the label then reflects that value.
            If Not IsDBNull(rsModelloLettura.Fields("Anomalia").Value) Then
                Anomalia = rsModelloLettura.Fields("Anomalia").Value
            End If

            lblAnomalia.Visible = Anomalia

        Else
            Dim rsModelli As New ADODB.Recordset
            ' Doubling single quotes stops a company code that contains an apostrophe from ending
            ' the SQL string literal early.
            rsModelli.Open("SELECT NUMERO FROM AB_MODELLO WHERE CodiceAz='" & Replace(CodAnaAzienda, "'", "''") & "'", Base, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            ' NumeroLetto starts as "0". A null NUMERO keeps the previous row's value, which was
            ' already counted and so cannot change the maximum.
            Dim NumeroLetto As String = 0
            Dim NumeroMassimo As Integer = 0
            Do While Not rsModelli.EOF
                If Not IsDBNull(rsModelli("NUMERO").Value) Then
                    NumeroLetto = rsModelli("NUMERO").Value
                End If
                ' Non-numeric numbers are skipped. For example, stored numbers "3", "7" and "A12"
                ' give NumeroMassimo = 7, so 8 is proposed. With no rows for the company, 1 is
                ' proposed. A numeric value too large for Integer makes CInt fail and jumps to the
                ' error handler.
                If IsNumeric(NumeroLetto) Then
                    If CInt(NumeroLetto) > NumeroMassimo Then NumeroMassimo = CInt(NumeroLetto)
                End If
                rsModelli.MoveNext()
            Loop
            rsModelli.Close()

            ' The Integer result is converted to text for the number box.
            txtNUMERO.Text = NumeroMassimo + 1
            ' A new model starts with no anomaly, so the label is hidden.
            Anomalia = False
            lblAnomalia.Visible = Anomalia
        End If

        ' Both branches reach this Close, and so does an error, since the handler resumes at the
        ' next statement.
        rsModelloLettura.Close()
        Exit Sub

errori:

        ' GestioneERRORE receives the error, the form caption plus the method name, and
        ' ERR_CONTINUA. An answer of "N" resumes at the statement after the failing one, and any
        ' other answer ends the program with End.
        If GestioneERRORE(Err.Number, Err.Description, Me.Text & " RichiamaModelloEsistente", ERR_CONTINUA) = "N" Then Resume Next
        End

    End Sub

End Class
