Imports DichiarazioniIntento2017

' The company list (frmInputAzienda) and the company data (frmGestioneModello).
Public Class AziendeTest

    ' The list as frmStart and the other forms show it: My.Forms' default instance.
    Private Shared Function ListaAziende() As frmInputAzienda
        Return DichiarazioniIntento2017.My.MyProject.Forms.frmInputAzienda
    End Function

    ' Listed with the name joined from DENOMINAZIONE / COGNOME NOME; delete removes the company and
    ' its declarations only, also after the instructions PDF was opened through rundll32's stand-in;
    ' a second new company in the demo version shows the single-company
    ' message and creates nothing.
    <Fact>
    Public Sub ElencoEliminazioneELimiteDemo()
        Avvia()
        Try
            CodAnaAzienda = "" : SalvaAB_AZIENDE("RSSMRA80A01H501U", "", True, "ROSSI", "MARIO", "", "", "", "", "M", "", "", "", "", "", "", "", "", "", "", "", "", False, "")
            Dim Rossi = CodAnaAzienda
            CodAnaAzienda = "" : SalvaAB_AZIENDE("01234567897", "01234567897", False, "", "", "ALFA SRL", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", False, "")
            Aggiungi("AB_MODELLO", "CodiceAz", Rossi, "NUMERO", "1")
            Aggiungi("AB_MODELLO", "CodiceAz", CodAnaAzienda, "NUMERO", "1")
            Using R As New Risponditore(DialogResult.Yes)
                Dim Elenco = ListaAziende()
                Elenco.Show()
                Assert.Equal(2, Elenco.rptcLista.RowCount)
                Assert.Equal("ALFA SRL", Elenco.rptcLista.GetRow(0).Cells(1).Value)
                Assert.Equal("ROSSI MARIO", Elenco.rptcLista.GetRow(1).Cells(1).Value)
                Elenco.cmdIstruzioni_Ministeriali.PerformClick()

                Elenco.rptcLista.Row = 0
                Elenco.cmdEliminaAzienda.PerformClick()
                Assert.Equal(1, Elenco.rptcLista.RowCount)
                Assert.Equal({CObj(Rossi)}, Leggi("SELECT CodiceAz FROM AB_AZIENDE").ToArray())
                Assert.Equal({CObj(Rossi)}, Leggi("SELECT CodiceAz FROM AB_MODELLO").ToArray())

                Elenco.cmdCreaNuova.PerformClick()
                Dim Messaggio = Application.OpenForms.OfType(Of frmLicenza).Single()
                Assert.Equal("Versione licenza demo o mono aziendale impossibile creare una nuova azienda.", Messaggio.txtMessaggio.Text)
                Assert.False(Application.OpenForms.OfType(Of frmGestioneModello).Any())
                Assert.Single(Leggi("SELECT CodiceAz FROM AB_AZIENDE"))
            End Using
        Finally
            Chiudi()
        End Try
    End Sub

    ' A person with a wrong tax code is refused when forcing is refused; a right one is saved on
    ' leaving and read back on opening; a company with no name is refused.
    <Fact>
    Public Sub ControlliSalvataggioERilettura()
        Avvia()
        Try
            Using R As New Risponditore(DialogResult.Yes, DialogResult.No, DialogResult.Yes)
                ListaAziende().Show()
                ListaAziende().cmdCreaNuova.PerformClick()
                Dim Dati = Application.OpenForms.OfType(Of frmGestioneModello).Single()
                Dati.optPersona1.Checked = True
                Dati.txtCF.Text = "RSSMRA80A01H501X"
                Dati.txtCOGNOME.Text = "ROSSI"
                Dati.txtNOME.Text = "MARIO"
                Dati.Close()
                Assert.Equal("Campo 'codice fiscale' formalmente errato. Forzatura?", R.Messaggi(1))
                Assert.False(Dati.IsDisposed)
                Assert.Empty(Leggi("SELECT CF FROM AB_AZIENDE"))

                Dati.txtCF.Text = "RSSMRA80A01H501U"
                Dati.Close()
                Assert.Equal(3, R.Messaggi.Count)
                Assert.Equal({CObj("ROSSI")}, Leggi("SELECT COGNOME FROM AB_AZIENDE WHERE PERSONA=1").ToArray())

                Dim Elenco = Application.OpenForms.OfType(Of frmInputAzienda).Single()
                Elenco.cmdGestioneModello.PerformClick()
                Dati = Application.OpenForms.OfType(Of frmGestioneModello).Single()
                Assert.True(Dati.optPersona1.Checked)
                Assert.Equal("RSSMRA80A01H501U", Dati.txtCF.Text)
                Assert.Equal("MARIO", Dati.txtNOME.Text)

                Dati.optPersona2.Checked = True
                Dati.cmdModello.PerformClick()
                Assert.Equal("Campo Denominazione/Ragione Sociale obbligatorio.", R.Messaggi.Last())
                Assert.Equal({CObj("ROSSI")}, Leggi("SELECT COGNOME FROM AB_AZIENDE WHERE PERSONA=1").ToArray())
            End Using
        Finally
            Chiudi()
        End Try
    End Sub
End Class
