Imports DichiarazioniIntento2017

' The telematic file written by frmInvioTelematico, its list printed through
' frmPrintPreview, and a file read back by frmImportaFile, each opened from the company list.
Public Class TelematicoTest
    Implements IDisposable

    Private Const Intermediario As String = "VRDLGU70B02F205X"
    Private Const Testa As String = "A              IVI1510" & Intermediario
    Private ReadOnly Desktop As String = Environment.GetEnvironmentVariable("XDG_DESKTOP_DIR")
    Private ReadOnly Scrivania As String = Path.Combine(Path.GetDirectoryName(Avvia()), "Scrivania")

    ' The folder and file dialogs open on the desktop: this folder.
    Public Sub New()
        Directory.CreateDirectory(Scrivania)
        Environment.SetEnvironmentVariable("XDG_DESKTOP_DIR", Scrivania)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Chiudi()
        Environment.SetEnvironmentVariable("XDG_DESKTOP_DIR", Desktop)
    End Sub

    ' A person and a company sent by one intermediary: ROSSI's declarations 7 (with no goods
    ' description stored) and 9, ACME's 8.
    Private Shared Sub Aziende()
        CodAnaAzienda = ""
        SalvaAB_AZIENDE("RSSMRA80A01H501U", "01234567890", True, "ROSSI", "MARIO", "", "ROMA", "RM", "01/01/1980", "M", "", "",
                        "", "", "", "", "", "", "", "", "", Intermediario, False, "")
        Dichiarazione("NUMERO", "7", "ACQUISTI", True, "IMPOPERAZIONE", 12345.67, "PERIODODA", "01/03/2017", "PERIODOA", "31/12/2017",
                      "DATAIMPEGNO", "10/03/2017", "DESCRIZIONEMERCE", DBNull.Value)
        Dichiarazione("NUMERO", "9")
        CodAnaAzienda = ""
        SalvaAB_AZIENDE("12345678901", "12345678901", False, "", "", "ACME SRL", "", "", "", "", "", "", "", "", "", "", "", "", "", "",
                        "", Intermediario, False, "")
        Dichiarazione("NUMERO", "8", "INTEGRATIVA", True, "PROTOCOLLO1", "17031012345678901", "PROTOCOLLO2", "000123", "POST0103", True,
                      "IMPFINOACONCORRENZA", 5000, "DOGANA", True, "DICIVAPRESENTATA", True, "ESPORTAZIONI", True)
    End Sub

    ' A declaration of the company CodAnaAzienda, its text fields "" as the editor leaves them.
    Private Shared Sub Dichiarazione(ParamArray Campi() As Object)
        Dim Vuoti = Split("PROTOCOLLO1 PROTOCOLLO2 PERIODODA PERIODOA DESCRIZIONEMERCE DESTCF DESTPIVA DESTCOGNOME DESTNOME DESTDENOMINAZIONE DESTSESSO DATAIMPEGNO").SelectMany(Function(c) New Object() {c, ""})
        Aggiungi("AB_MODELLO", Vuoti.Concat({"CodiceAz", CodAnaAzienda, "ANNO", 2017, "ANNODICHIARAZIONE", "2017", "TIPOPLAFON", "1", "IMPOPERAZIONE", 0,
                               "IMPFINOACONCORRENZA", 0, "DATACREAZIONEMOD", Today}).Concat(Campi).ToArray())
    End Sub

    ' The company list's button opens the telematic form.
    Private Shared Function InvioTelematico() As frmInvioTelematico
        Dim Elenco As New frmInputAzienda
        Elenco.Show()
        Elenco.cmdTelematico.PerformClick()
        Return Application.OpenForms.OfType(Of frmInvioTelematico).Single()
    End Function

    ' The code behind the demo gate of "Crea file", run directly; the folder dialog accepted.
    Private Shared Sub ScriviFile(R As Risponditore, Invio As frmInvioTelematico)
        R.Quando(Function(f) Risponditore.Scegli(f))
        GetType(frmInvioTelematico).GetMethod("ScriviFileTelematico", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Invio, Nothing)
    End Sub

    ' A B record for each ticked declaration, its fields at their columns; the user would go on
    ' past an error message.
    <Fact>
    Public Sub ScriveIRecordAByZ()
        Aziende()
        Using R As New Risponditore(DialogResult.Yes)
            Dim Invio = InvioTelematico()
            Assert.Equal(3, Invio.rptcListaModelli.RowCount)
            Invio.rptcListaModelli.GetRow(0).CheckState = Janus.Windows.GridEX.RowCheckState.Checked
            Invio.rptcListaModelli.GetRow(2).CheckState = Janus.Windows.GridEX.RowCheckState.Checked

            ' The demo version refuses the file.
            Invio.cmdTelematico.PerformClick()
            Assert.True(Application.OpenForms.OfType(Of frmLicenza).Single().Visible)
            Assert.Empty(Directory.GetFiles(Scrivania))

            ' The code behind that gate.
            ScriviFile(R, Invio)
            Dim Nome = "DI2017_" & Format(Today, "yyyyMMdd") & "_0_0"
            Assert.Equal({"Creazione file terminata. Nome file creato: " & Nome & "."}, R.Messaggi)
            Dim Righe = File.ReadAllLines(Path.Combine(Scrivania, Nome))
            Assert.Equal(4, Righe.Length)
            Assert.All(Righe, Sub(Riga) Assert.Matches("^.{1897}A$", Riga))
            Assert.Equal(Testa, Left(Righe(0), 38))
            ' ROSSI, a person: not supplementary, purchases, amount, period, intermediary.
            Dim B = Righe(1)
            Assert.Equal("BRSSMRA80A01H501U00000001", Left(B, 25))
            Assert.Equal(New String("0"c, 24) & "ROSSI" & Space(19) & "MARIO" & Space(75) & "01234567890ROMA" & Space(36) & "RM01011980M", Mid(B, 90, 190))
            Assert.Equal("102017" & Space(8) & "12345,67" & Space(12) & "0,000103201731122017", Mid(B, 516, 54))
            Assert.Equal(Intermediario & "100320171", Mid(B, 891, 25))
            ' ACME, a company: supplementary, after 1 March (no period), customs and plafond boxes.
            B = Righe(2)
            Assert.Equal("117031012345678901000123" & Space(44) & "ACME SRL", Mid(B, 90, 76))
            Assert.Equal("002017" & Space(12) & "0,00" & Space(9) & "5000,00" & Space(16), Mid(B, 516, 54))
            Assert.Equal("1 11110000", Mid(B, 690, 1) & " " & Mid(B, 823, 8))
            Assert.Equal("Z" & Space(14) & "000000002", Left(Righe(3), 24))

            ' The ticked two are marked sent and leave the list.
            Assert.Equal({"9"}, Leggi("SELECT NUMERO FROM AB_MODELLO WHERE INVIATO=0"))
            Assert.Equal(1, Invio.rptcListaModelli.RowCount)
        End Using
    End Sub

    ' Past the per-file line limit (here 4: the A record and three B) the run is split into files 1
    ' and 2 of 2, each with its A and Z records.
    <Fact>
    Public Sub DivideOltreIlLimiteDiRighe()
        Dim Limite = GetSetting("DI2017", "Costanti", "LimiteRecordXFile", "")
        Aziende()
        Dichiarazione("NUMERO", "10")
        Dichiarazione("NUMERO", "11")
        Try
            SaveSetting("DI2017", "Costanti", "LimiteRecordXFile", "4")
            Using R As New Risponditore
                Dim Invio = InvioTelematico()
                For I = 0 To Invio.rptcListaModelli.RowCount - 1
                    Invio.rptcListaModelli.GetRow(I).CheckState = Janus.Windows.GridEX.RowCheckState.Checked
                Next
                ScriviFile(R, Invio)
                Dim Nome = "DI2017_" & Format(Today, "yyyyMMdd") & "_"
                Assert.Equal({"Creazione file terminata. Creati 2 file con nome: " & Nome & "X_2."}, R.Messaggi)
                Assert.Equal({5, 4}, {File.ReadAllLines(Path.Combine(Scrivania, Nome & "1_2")).Length, File.ReadAllLines(Path.Combine(Scrivania, Nome & "2_2")).Length})
            End Using
        Finally
            If Limite = "" Then DeleteSetting("DI2017", "Costanti", "LimiteRecordXFile") Else SaveSetting("DI2017", "Costanti", "LimiteRecordXFile", Limite)
        End Try
    End Sub

    ' A line of the file: its type and these values at their columns, 1898 characters.
    Private Shared Function Record(Tipo As String, ParamArray Campi() As Object) As String
        Record = Tipo & Space(1896) & "A"
        For I = 0 To Campi.Length - 1 Step 2
            Mid(Record, CInt(Campi(I))) = CStr(Campi(I + 1))
        Next
    End Function

    ' ROSSI's columns, repeated in each of its B records.
    Private Shared Function Rossi(ParamArray Campi() As Object) As String
        Return Record("B", New Object() {2, "RSSMRA80A01H501U", 114, "ROSSI", 271, "01011980", 891, Intermediario}.Concat(Campi).ToArray())
    End Function

    ' The company list's import button, the file chosen in the file dialog; the list reloaded.
    ' A refused file leaves the import form open: the user closes it.
    Private Function Importa(R As Risponditore, ParamArray Righe() As String) As frmInputAzienda
        File.WriteAllLines(Path.Combine(Scrivania, "Invio"), Righe)
        R.Quando(Function(f)
                     If Not TypeOf f Is frmImportaFile Then Return False
                     f.BeginInvoke(Sub()
                                       CType(f, frmImportaFile).cmdImporta.PerformClick()
                                       If Not f.IsDisposed Then f.Close()
                                   End Sub)
                     Return True
                 End Function)
        R.Quando(Function(f) Risponditore.Scegli(f, "Invio"))
        Importa = New frmInputAzienda
        Importa.Show()
        Importa.txtImportCEE.PerformClick()
    End Function

    ' A first line that is no A record of this kind is refused and stores nothing. Two B records of
    ' ROSSI give the company, its declarations and recipients. In the demo version a second company
    ' then stops the import where it comes, with the licence message.
    <Fact>
    Public Sub ImportaUnFileInUnDatabaseVuoto()
        Using R As New Risponditore(DialogResult.Yes, DialogResult.OK, DialogResult.Yes, DialogResult.OK, DialogResult.Yes)
            Importa(R, "A              IVI16", Rossi())
            Assert.Equal("Il file non è un flusso di tipo corretto.", R.Messaggi.Last())
            Assert.Empty(Leggi("SELECT CF FROM AB_AZIENDE"))

            Dim Elenco = Importa(R, Testa, Rossi(522, "        12345,67", 554, "01032017", 670, "7", 691, "98765432109", 762, "FORNITORE SPA"),
                                 Rossi(90, "117031012345678901000123", 670, "9", 690, "1", 691, "11122233344", 762, "ALTRO SPA"), "Z")
            Assert.Equal("Importazione file terminata.", R.Messaggi.Last())
            Assert.Equal("RSSMRA80A01H501U", Elenco.rptcLista.GetDataRows().Single().Cells(0).Value)
            Assert.Equal({"1 ROSSI 01/01/1980 " & Intermediario}, Leggi("SELECT PERSONA||' '||COGNOME||' '||DATANASCITA||' '||INTCF FROM AB_AZIENDE"))
            Assert.Equal({"7 0 12345.67 01/03/2017 0 ", "9 1 0.0  1 17031012345678901000123"},
                         Leggi("SELECT NUMERO||' '||INTEGRATIVA||' '||IMPOPERAZIONE||' '||PERIODODA||' '||DOGANA||' '||PROTOCOLLO1||PROTOCOLLO2 FROM AB_MODELLO"))
            Assert.Equal({"98765432109 FORNITORE SPA", "11122233344 ALTRO SPA"}, Leggi("SELECT DESTCF||' '||DESTDENOMINAZIONE FROM ANA_DESTINATARI"))

            Importa(R, Testa, Record("B", 2, "12345678901", 158, "ACME SRL", 670, "8"), Rossi(670, "10"))
            Assert.Equal(5, R.Messaggi.Count)
            Assert.True(Application.OpenForms.OfType(Of frmLicenza).Single().Visible)
            Assert.Equal(1, Leggi("SELECT CF FROM AB_AZIENDE").Count)
            Assert.Equal(2, Leggi("SELECT ID FROM AB_MODELLO").Count)
        End Using
    End Sub

    ' Stampa elenco: frmPrintPreview draws the list's pages in place of the form, until it is closed.
    <Fact>
    Public Sub AnteprimaDellElenco()
        Aziende()
        Using R As New Risponditore
            Dim Invio = InvioTelematico()
            Invio.cmdStampa.PerformClick()
            Dim Anteprima = Application.OpenForms.OfType(Of frmPrintPreview).Single()
            Dim Pagine = 0
            AddHandler Anteprima.PrintPreviewControl1.Document.PrintPage, Sub() Pagine += 1
            Assert.True(Risponditore.Attendi(Function() Pagine > 0))
            Assert.False(Invio.Visible)
            Dim Comandi = Risponditore.Tutti(Anteprima).OfType(Of ToolStrip).SelectMany(Function(t) t.Items.Cast(Of ToolStripItem))
            Comandi.Single(Function(c) c.Text = "Due Pagine").PerformClick()
            Assert.Equal(2, Anteprima.PrintPreviewControl1.Columns)
            Comandi.Single(Function(c) c.Text = "Chiudi Anteprima").PerformClick()
            Assert.True(Invio.Visible)
            Assert.Empty(R.Messaggi)
        End Using
    End Sub
End Class
