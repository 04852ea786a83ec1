Imports System.Reflection
Imports DichiarazioniIntento2017
Imports DichiarazioniIntento2017.My
Imports Janus.Windows.GridEX

' The declaration list and editor from the company form's button, the about box.
Public Class DichiarazioniTest

    ' A company stored and its data form shown as the company list does.
    Private Shared Function Azienda() As frmGestioneModello
        Avvia()
        SalvaAB_AZIENDE("00743110157", "00743110157", False, "", "", "ACME SPA", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", False, "")
        MyProject.Forms.frmGestioneModello.Show()
        Return MyProject.Forms.frmGestioneModello
    End Function

    Private Shared Function Editor(G As frmGestioneModello) As frmModello
        G.cmdModello.PerformClick()
        Assert.True(Risponditore.Attendi(Function() Application.OpenForms.OfType(Of frmModello).Any(Function(f) f.Visible)))
        Return Application.OpenForms.OfType(Of frmModello).First(Function(f) f.Visible)
    End Function

    ' A command of the editor's bars, clicked by its text.
    Private Shared Sub Comando(M As Form, Testo As String)
        Dim Barre = M.Controls.OfType(Of Control).SelectMany(Function(c) c.Controls.OfType(Of ToolStrip))
        Barre.SelectMany(Function(b) b.Items.OfType(Of ToolStripItem)).First(Function(v) v.Text.Replace("&", "") = Testo).PerformClick()
    End Sub

    ' A double-click on a grid row, or a key released on a form.
    Private Shared Sub Evento(Oggetto As Control, Nome As String, Argomento As EventArgs)
        Oggetto.GetType().GetMethod(Nome, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Oggetto, {Argomento})
    End Sub

    ' A row as the program stores one; the new ID for AB_MODELLO.
    Private Shared Function Scrivi(Tabella As String, ParamArray Campi() As Object) As Object
        Dim Rs As New ADODB.Recordset
        Rs.Open("SELECT * FROM " & Tabella & " WHERE 1=0", Base, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        Rs.AddNew()
        For I = 0 To Campi.Length - 1 Step 2
            Rs(Campi(I)).Value = Campi(I + 1)
        Next
        If Tabella = "AB_MODELLO" Then Scrivi = Rs("ID").Value
        Rs.Update()
        Rs.Close()
    End Function

    ' A stored recipient with a wrong VAT number, and the rest of a purchase.
    Private Shared Sub Acquisto(M As frmModello)
        Scrivi("ANA_DESTINATARI", "DESTCF", "12345678903", "DESTPIVA", "12345678901", "DESTDENOMINAZIONE", "BETA SRL")
        M.txtDATAFIRMA.Text = "10/03/2017"
        M.txtIMPOPERAZIONE.Value = 5000
        M.chkESPORTAZIONI.Checked = True
        M.tabModello.SelectedTab = M.tabModello.TabPages("UiTabPageDichiarazione")
    End Sub

    ' New with number 1, recipient from frmRicerca; two saves keep one row; print refused in the
    ' demo; "Invia file" asks to save and opens the telematic form.
    <Fact>
    Public Sub NuovaDichiarazioneSalvataUnaVolta()
        Using R As New Risponditore(DialogResult.Yes)
            Try
                Dim M = Editor(Azienda())
                Assert.Equal("1", M.txtNUMERO.Text)
                Acquisto(M)
                R.Quando(Function(f As Form)
                             If TypeOf f Is frmRicerca Then Evento(CType(f, frmRicerca).grdRisultati, "OnCellDoubleClick", New DataGridViewCellEventArgs(0, 0))
                             Return TypeOf f Is frmRicerca
                         End Function)
                M.cmdHelp.PerformClick()
                Assert.Equal({"12345678903", "12345678901", "BETA SRL"}, {M.txtDESTCF.Text, M.txtDESTPIVA.Text, M.txtDESTDENOMINAZIONE.Text})
                M.txtDESTPIVA.Text = "12345678903"
                Comando(M, "Salva")
                Comando(M, "Salva")
                Assert.Equal({CObj(CLng(M.lblID.Text))}, Leggi("SELECT ID FROM AB_MODELLO"))
                Comando(M, "Stampa Dichiarazione d'Intento")
                Assert.Equal("Versione demo, funzionalità non abilitata.", Application.OpenForms.OfType(Of frmLicenza).Single().txtMessaggio.Text)
                Comando(M, "Invia file")
                Assert.True(Risponditore.Attendi(Function() Application.OpenForms.OfType(Of frmInvioTelematico).Any(Function(f) f.Visible)))
                Assert.Equal({"Salvo le modifiche?"}, R.Messaggi)
                Assert.Equal({"12345678903"}, Leggi("SELECT DESTPIVA FROM ANA_DESTINATARI"))
            Finally
                Chiudi()
            End Try
        End Using
    End Sub

    ' Leaving the tax code fills the recipient (a text with quotes finds none); a wrong VAT number is
    ' refused unless forced, then stored as an anomaly; type 3 needs a 2017 period; protocols are
    ' padded; customs clears the recipient.
    <Fact>
    Public Sub ControlliEOpzioni()
        Using R As New Risponditore(DialogResult.No, DialogResult.Yes)
            Try
                Dim M = Editor(Azienda())
                Acquisto(M)
                M.Activate()
                M.txtDESTCF.Focus()
                M.txtDESTCF.Text = "L'UNITA'"
                M.txtPROTOCOLLO1.Focus()
                M.txtDESTCF.Focus()
                M.txtDESTCF.Text = "12345678903"
                M.txtPROTOCOLLO1.Focus()
                Assert.Equal({"12345678901", "BETA SRL"}, {M.txtDESTPIVA.Text, M.txtDESTDENOMINAZIONE.Text})
                Comando(M, "Salva")
                Assert.Empty(Leggi("SELECT ID FROM AB_MODELLO"))
                Comando(M, "Salva")
                Assert.Equal({CObj(True)}, Leggi("SELECT Anomalia FROM AB_MODELLO"))

                M.txtDESTPIVA.Text = "12345678903"
                M.chkPOST0103.Checked = False
                M.optDicRif3.Checked = True
                M.txtPERIODODA.Text = "01/12/2016"
                Comando(M, "Salva")
                Assert.Equal("La data di inzio periodo non è compresa nell'anno della dichiarazione.", R.Messaggi.Last())
                Assert.Equal({CObj("")}, Leggi("SELECT PERIODODA FROM AB_MODELLO"))

                M.txtPROTOCOLLO1.Focus()
                M.txtPROTOCOLLO1.Text = "123"
                M.txtPROTOCOLLO2.Focus()
                M.txtPROTOCOLLO2.Text = "42"
                M.txtDESTCF.Focus()
                Assert.Equal({"00000000000000123", "000042"}, {M.txtPROTOCOLLO1.Text, M.txtPROTOCOLLO2.Text})

                M.chkDOGANA.Checked = True
                Assert.Equal({"", "", "False", "False"}, {M.txtDESTCF.Text, M.txtDESTDENOMINAZIONE.Text, CStr(M.txtDESTCF.Enabled), CStr(M.cmdHelp.Enabled)})
            Finally
                Chiudi()
            End Try
        End Using
    End Sub

    Private ReadOnly Visti As New List(Of String)
    Private Passo As Integer
    Private Tenuta As Object

    ' Rows of the list: number, then D customs, I sent, A anomaly.
    Private Shared Function Righe(L As frmSceltaModello) As String
        Return String.Join(" ", L.rptcListaModelli.GetDataRows().Select(Function(x) x.Cells("NUMERO").Value & If(x.Cells("DOGANA").Value, "D", "") & If(x.Cells("INVIATO").Value, "I", "") & If(x.Cells("Anomalia").Value, "A", "")))
    End Function

    ' The user on the modal list, a step a tick; buttons that open message boxes run after the tick.
    Private Function Elenco(f As Form) As Boolean
        Dim L = TryCast(f, frmSceltaModello)
        If L Is Nothing Then Return False
        Select Case Passo
            Case 0
                Visti.Add(Righe(L))
                L.txtFiltro.Text = "GAMMA"
                Visti.Add(Righe(L))
                Visti.Add(L.rptcListaModelli.GetRow(0).Cells("CodiceFiscaleDest").Value)
                L.txtFiltro.Text = ""
                For Each Riga In L.rptcListaModelli.GetDataRows().Where(Function(x) x.Cells("ID").Value <> Tenuta)
                    Riga.CheckState = RowCheckState.Checked
                Next
                L.BeginInvoke(Sub() L.cmdElimina.PerformClick())
            Case 1
                If Leggi("SELECT ID FROM AB_MODELLO").Count > 1 Then Return False
                Visti.Add(Righe(L))
                L.BeginInvoke(Sub() L.cmdStampa.PerformClick())
            Case 2
                Dim Licenza = Application.OpenForms.OfType(Of frmLicenza).FirstOrDefault()
                If Licenza Is Nothing Then Return False
                Visti.Add(Licenza.txtMessaggio.Text)
                Evento(L.rptcListaModelli, "OnCellDoubleClick", New DataGridViewCellEventArgs(2, 0))
        End Select
        Passo += 1
        Return Passo = 3
    End Function

    ' Marks, text filter, delete the ticked ones, print refused in the demo; a stored one opened
    ' by double-click and deleted in the editor, which goes back to the company.
    <Fact>
    Public Sub ElencoFiltroEliminaEStampaDemo()
        Using R As New Risponditore(DialogResult.Yes, DialogResult.Yes)
            Try
                Dim G = Azienda()
                Dim Modello = Function(N, CF, Nome, D, I, A) Scrivi("AB_MODELLO", "CodiceAz", CodAnaAzienda, "DATACREAZIONEMOD", Today, "NUMERO", N, "DESTCF", CF, "DESTDENOMINAZIONE", Nome, "DOGANA", D, "INVIATO", I, "Anomalia", A)
                Modello("1", "12345678903", "BETA SRL", False, False, True)
                Tenuta = Modello("2", "00488410010", "GAMMA SNC", False, True, False)
                Modello("3", "", "", True, False, False)
                R.Quando(AddressOf Elenco)
                Dim M = Editor(G)
                Assert.Equal({"1A 2I 3D", "2I", "00488410010", "2I", "Versione demo, funzionalità non abilitata."}, Visti)
                Assert.Equal({Tenuta}, Leggi("SELECT ID FROM AB_MODELLO"))
                Assert.Equal({CStr(Tenuta), "2", "GAMMA SNC"}, {M.lblID.Text, M.txtNUMERO.Text, M.txtDESTDENOMINAZIONE.Text})
                Comando(M, "Elimina dichiarazione")
                Assert.Empty(Leggi("SELECT ID FROM AB_MODELLO"))
                Assert.True(MyProject.Forms.frmGestioneModello.Visible)
            Finally
                Chiudi()
            End Try
        End Using
    End Sub

    ' Version and level; F10 shows the slider; OK stores the level only with the right key.
    <Fact>
    Public Sub LivelloSoloConLaChiave()
        Dim Prima = GetSetting("ElvaRo", "DI2017", "Priorità", "")
        Using R As New Risponditore()
            Try
                SaveSetting("ElvaRo", "DI2017", "Priorità", "7")
                For Each Chiave In {"ALTRA", "LIVEUPDATE"}
                    Dim Info As New frmAbout
                    Info.Show()
                    Assert.Equal("Versione: 1.0 - Livello: 7", Info.Version.Text)
                    Evento(Info, "OnKeyUp", New KeyEventArgs(Keys.F10))
                    Info.sldPriorita.Value = 3
                    R.Quando(Function(f As Form)
                                 Dim Casella = f.Controls.OfType(Of TextBox).FirstOrDefault()
                                 If Casella Is Nothing OrElse TypeOf f Is frmAbout Then Return False
                                 Casella.Text = Chiave
                                 f.Controls.OfType(Of Button).First().PerformClick()
                                 Return True
                             End Function)
                    Info.cmdOK.PerformClick()
                    Assert.Equal(If(Chiave = "LIVEUPDATE", "3", "7"), GetSetting("ElvaRo", "DI2017", "Priorità", ""))
                Next
                Assert.Equal({"Variazione priorità NON accettata", "Variazione priorità accettata"}, R.Messaggi)
            Finally
                If Prima = "" Then DeleteSetting("ElvaRo", "DI2017", "Priorità") Else SaveSetting("ElvaRo", "DI2017", "Priorità", Prima)
            End Try
        End Using
    End Sub
End Class
