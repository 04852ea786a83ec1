Imports DichiarazioniIntento2017

' Declarations made in bulk from the company list, through frmImportaCSV (from a CSV
' file) and frmGeneraModelliDaAnag (from the stored recipients).
Public Class ImportaCSVTest

    ' A company with declaration 4 already stored, so the first free number is 5.
    Public Sub New()
        Avvia()
        Aggiungi("AB_AZIENDE", "CodiceAz", "1", "CF", "00743110157", "DENOMINAZIONE", "ALFA SRL", "INTCF", "")
        Aggiungi("AB_MODELLO", "CodiceAz", "1", "NUMERO", "4", "ANNO", 2017)
    End Sub

    ' A recipient as the program stores them: every field a text.
    Private Shared Sub Destinatario(CF As String, PIVA As String, Cognome As String, Denominazione As String)
        Aggiungi("ANA_DESTINATARI", "DESTCF", CF, "DESTPIVA", PIVA, "DESTCOGNOME", Cognome, "DESTNOME", "", "DESTDENOMINAZIONE", Denominazione, "DESTSESSO", "")
    End Sub

    Private Shared Function Elenca(Sql As String) As String
        Return String.Join(" ", Leggi(Sql))
    End Function

    ' The sample file, with three rows added (a tax code in lowercase, then a wrong VAT number),
    ' imported with "generate": three recipients and declarations 5 to 7, only the wrong one
    ' marked. A file of five columns before it is refused and stores nothing.
    <Fact>
    Public Sub ImportaEGeneraDaFileCSV()
        Dim Cartella = Path.GetDirectoryName(CartellaDtb)
        Dim Esempio = Path.Combine(Cartella, "AnaDest.csv"), Cinque = Path.Combine(Cartella, "Cinque.csv")
        File.WriteAllText(Cinque, "CF;PIVA;DEN;COGNOME;NOME" & vbCrLf & "01234567897;01234567897;BETA SPA;;")
        Destinatario("RSSMRA80A01H501U", "", "BIANCHI", "")
        Dim Passo = 0, DopoRifiuto As Object = Nothing
        Try
            Using R As New Risponditore()
                R.Quando(Function(f As Form)
                             Dim Csv = TryCast(f, frmImportaCSV)
                             If Passo Mod 2 = 1 Then
                                 If Not Risponditore.Scegli(f, If(Passo = 3, Cinque, Esempio)) Then Return False
                             ElseIf Csv Is Nothing OrElse Not Csv.Enabled OrElse R.Messaggi.Count < Passo \ 2 Then
                                 Return False
                             ElseIf Passo = 0 Then
                                 Csv.txtIMPOPERAZIONE.Value = 1500
                                 Csv.txtDATAFIRMA.Text = "15/03/2017"
                                 Csv.chkESPORTAZIONI.Checked = True
                                 f.BeginInvoke(Sub() Csv.cmdGeneraFileEsempio.PerformClick())
                             Else
                                 If Passo = 2 Then File.AppendAllText(Esempio, vbCrLf & "01234567897;01234567897;Beta Spa;;;" & vbCrLf &
                                     "rssmra80a01h501u;12345678903;;Rossi;Mario;m" & vbCrLf & "02345678906;02345678906;Gamma Srl;;;")
                                 If Passo = 4 Then DopoRifiuto = Leggi("SELECT (SELECT COUNT(*) FROM ANA_DESTINATARI) + (SELECT COUNT(*) FROM AB_MODELLO)")(0)
                                 f.BeginInvoke(Sub() Csv.cmdImporta.PerformClick())
                             End If
                             Passo += 1
                             Return Passo = 6
                         End Function)
                Dim Elenco = Global.DichiarazioniIntento2017.My.MyProject.Forms.frmInputAzienda
                Elenco.Show()
                Elenco.cmdImport.PerformClick()
                Assert.True(Risponditore.Attendi(Function() Global.DichiarazioniIntento2017.My.MyProject.Forms.frmGestioneModello.Visible))
                Assert.Equal(6, Passo)
                Assert.Equal({"Creazione file ultimata.", "Nel file sono presenti 5 colonne invece che le 6 richieste. File non conforme.", "Import terminato."}, R.Messaggi)
            End Using
            Assert.Equal(2L, DopoRifiuto)
            Assert.Equal("01234567897 02345678906 rssmra80a01h501u", Elenca("SELECT DESTCF FROM ANA_DESTINATARI ORDER BY DESTCF"))
            Assert.Equal("ROSSI MARIO M", Elenca("SELECT DESTCOGNOME || ' ' || DESTNOME || ' ' || DESTSESSO FROM ANA_DESTINATARI WHERE DESTPIVA = '12345678903'"))
            Assert.Equal("4 5 6 7", Elenca("SELECT NUMERO FROM AB_MODELLO ORDER BY NUMERO"))
            Assert.Equal("02345678906", Elenca("SELECT DESTCF FROM AB_MODELLO WHERE Anomalia"))
            Assert.Equal("1500 1500 1500", Elenca("SELECT IMPOPERAZIONE FROM AB_MODELLO WHERE ESPORTAZIONI AND DATAFIRMA = '15/03/2017'"))
        Finally
            Chiudi()
        End Try
    End Sub

    ' From the company's data: of three recipients, the filter leaves the two companies (one with
    ' no name, sex or surname stored), both ticked get declarations 5 and 6 with the form's amount
    ' "up to"; with no A2 option the question is forced. The declaration list then shows the three declarations.
    <Fact>
    Public Sub GeneraDaiDestinatari()
        Destinatario("01234567897", "01234567897", "", "BETA SPA")
        Aggiungi("ANA_DESTINATARI", "DESTCF", "02345678906", "DESTPIVA", "02345678906", "DESTDENOMINAZIONE", "GAMMA SPA")
        Destinatario("RSSMRA80A01H501U", "12345678903", "ROSSI", "")
        CodAnaAzienda = "1"
        Dim Elencate = -1
        Try
            Using R As New Risponditore(DialogResult.Yes)
                R.Quando(Function(f As Form)
                             Dim G = TryCast(f, frmGeneraModelliDaAnag)
                             If G Is Nothing Then Return False
                             G.txtFiltro.Text = "spa"
                             G.rptcListaAna.GetRow(0).CheckState = Janus.Windows.GridEX.RowCheckState.Checked
                             G.rptcListaAna.GetRow(1).CheckState = Janus.Windows.GridEX.RowCheckState.Checked
                             G.optDicRif2.Checked = True
                             G.txtIMPFINOACONCORRENZA.Value = 20000
                             G.txtDATAFIRMA.Text = "15/03/2017"
                             G.cmdModello.PerformClick()
                             f.BeginInvoke(Sub() G.cmdGenera.PerformClick())
                             Return True
                         End Function)
                R.Quando(Function(f As Form)
                             If TypeOf f IsNot frmSceltaModello Then Return False
                             Elencate = CType(f, frmSceltaModello).rptcListaModelli.RowCount
                             f.DialogResult = DialogResult.Cancel
                             Return True
                         End Function)
                Dim Dati = Global.DichiarazioniIntento2017.My.MyProject.Forms.frmGestioneModello
                Dati.Show()
                Dati.cmdModAutom.PerformClick()
                Assert.Equal(2, R.Messaggi.Count)
            End Using
            Assert.Equal(3, Elencate)
            Assert.Equal("5 01234567897 0 6 02345678906 1", Elenca("SELECT NUMERO || ' ' || DESTCF || ' ' || Anomalia FROM AB_MODELLO WHERE NUMERO > '4' ORDER BY NUMERO"))
            Assert.Equal("20000.0 0.0 15/03/2017 20000.0 0.0 15/03/2017", Elenca("SELECT IMPFINOACONCORRENZA || ' ' || IMPOPERAZIONE || ' ' || DATAFIRMA FROM AB_MODELLO WHERE NUMERO > '4'"))
        Finally
            Chiudi()
        End Try
    End Sub
End Class
