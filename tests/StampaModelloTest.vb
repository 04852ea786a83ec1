Imports System.Text.RegularExpressions
Imports DllStampaModello

' A declaration printed through clsStampaModello as 001 calls it, under the Italian culture
' that frmStart sets, with the templates in Modelli\Pagine beside the database and TEMP set.
Public Class StampaModelloTest
    ''' <summary>
    ''' Holds the test thread's culture from before the constructor switches it to Italian; each
    ''' test puts it back in its Finally block.
    ''' </summary>
    Private ReadOnly Cultura As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
    Private Connessione, Modelli, Uscita As String
    ''' <summary>
    ''' ID of the AB_MODELLO row written in the constructor, the declaration that both tests print.
    ''' </summary>
    Private Idc As Integer

    ''' <summary>
    ''' Under xUnit each test gets its own instance, so each starts with a new database, its own
    ''' copy of the templates, an empty output folder and its own TEMP folder.
    ''' </summary>
    Public Sub New()
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("it-IT")
        Dim Banca = NuovaBancaDati()
        Dim Cartella = Path.GetDirectoryName(Banca)
        Connessione = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Banca & ";Persist Security Info=False;"
        ' The templates are copied beside the database so a test can delete one, as the second
        ' test does with 3.pdf, without touching the originals in the test folder.
        Modelli = Path.Combine(Cartella, "Modelli", "Pagine")
        Directory.CreateDirectory(Modelli)
        For Each F In Directory.GetFiles(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Modelli", "Pagine"))
            File.Copy(F, Path.Combine(Modelli, Path.GetFileName(F)))
        Next
        ' StampaDefinitivamente saves its PDFs here, and the tests count the files in this folder.
        Uscita = Directory.CreateDirectory(Path.Combine(Cartella, "Stampe")).FullName
        Environment.SetEnvironmentVariable("TEMP", Directory.CreateDirectory(Path.Combine(Cartella, "Temp")).FullName)

        Dim Cn As New ADODB.Connection With {.ConnectionString = Connessione}
        Cn.Open()
        ' Company code "1" is the same code passed to IniziaStampa in Stampa, which links the
        ' printed declaration to this company.
        Scrivi(Cn, "AB_AZIENDE", "CodiceAz", "1", "CF", "RSSMRA80A01H501U", "PIVA", "01234567890", "PERSONA", True,
               "COGNOME", "ROSSI", "NOME", "MARIO", "DENOMINAZIONE", "", "COMUNENASCITA", "ROMA", "PRNASCITA", "RM",
               "DATANASCITA", "01/01/1980", "SESSO", "M", "TEL", "061234567", "EMAIL", "m@esempio.it", "RCF", "",
               "RCODICECARICA", "", "RCFSOC", "", "RCOGNOME", "", "RNOME", "", "RSESSO", "", "RDATANASCITA", "",
               "RCOMUNENASCITA", "", "RPRNASCITA", "", "INTCF", "VRDLGU70B02F205X")
        ' The values are the ones the assertions look for: 12345.67 is read back as "12345" and
        ' "67", and DATAIMPEGNO "10/03/2017" as "10 03 2017".
        Idc = Scrivi(Cn, "AB_MODELLO", "CodiceAz", "1", "NUMERO", "7", "ANNO", 2017, "INTEGRATIVA", True,
               "PROTOCOLLO1", "17031012345678901", "PROTOCOLLO2", "000123", "POST0103", True, "ACQUISTI", True,
               "ANNODICHIARAZIONE", "2017", "DESCRIZIONEMERCE", "MERCI", "IMPOPERAZIONE", 12345.67,
               "IMPFINOACONCORRENZA", 0.0, "PERIODODA", "", "PERIODOA", "", "DOGANA", True, "DESTCF", "",
               "DESTPIVA", "", "DESTCOGNOME", "", "DESTDENOMINAZIONE", "AGENZIA DOGANE", "DESTNOME", "",
               "DESTSESSO", "", "FIRMAST", "ROSSI", "TIPOPLAFON", "1", "DICIVAPRESENTATA", True,
               "ESPORTAZIONI", True, "DATAIMPEGNO", "10/03/2017", "FIRMASTINT", "VERDI")
        Cn.Close()
    End Sub

    ''' <summary>
    ''' WHERE 1=0 matches no row, so the recordset brings only the table's fields for AddNew. Campi
    ''' must alternate field name and value: with an odd count, Campi(I + 1) goes past the end.
    ''' </summary>
    Private Shared Function Scrivi(Cn As ADODB.Connection, Tabella As String, ParamArray Campi() As Object) As Integer
        Dim Rs As New ADODB.Recordset
        Rs.Open("SELECT * FROM " & Tabella & " WHERE 1=0", Cn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        Rs.AddNew()
        For I = 0 To Campi.Length - 1 Step 2
            Rs.Fields(Campi(I)).Value = Campi(I + 1)
        Next
        Rs.Update()
        ' ID is read after Update, once the row is stored. Every table other than AB_MODELLO gives
        ' 0.
        Scrivi = If(Tabella = "AB_MODELLO", Rs("ID").Value, 0)
        Rs.Close()
    End Function

    ''' <summary>
    ''' Returns IniziaStampa's answer, and the sheet is saved as "Dogana" in Uscita only when that
    ''' answer is True.
    ''' </summary>
    Private Function Stampa(S As clsStampaModello) As Boolean
        Stampa = S.IniziaStampa(Modelli, Idc, Connessione, "1")
        If Stampa Then S.StampaDefinitivamente("Dogana", Uscita, False)
    End Function

    ' Pages of the PDF's text as pdftotext -layout gives them.
    Private Shared Function Pagine(Pdf As String) As String()
        ' "-" sends the text to standard output. It is read to the end before WaitForExit, so a
        ' full pipe cannot leave pdftotext blocked.
        Dim Avvio As New ProcessStartInfo("pdftotext", "-layout """ & Pdf & """ -") With {.UseShellExecute = False, .RedirectStandardOutput = True}
        Using P = Process.Start(Avvio)
            Dim Testo = P.StandardOutput.ReadToEnd()
            P.WaitForExit()
            ' pdftotext ends every page with a form feed. Trimming the trailing one first means a
            ' three-page PDF splits into three strings, not four.
            Return Testo.TrimEnd(ChrW(12)).Split(ChrW(12))
        End Using
    End Function

    <Fact>
    Public Sub StampaLaDichiarazioneInUnSoloPdf()
        Using R As New Risponditore()
            Try
                Dim S As New clsStampaModello
                S.ApriFormAttesa()
                Assert.True(Stampa(S))
                S.ChiudiFormAttesa()
                ' Exactly one file: the sheets end up in a single PDF named after the "Dogana"
                ' argument.
                Assert.Equal({"Dogana.pdf"}, Directory.GetFiles(Uscita).Select(Function(F) Path.GetFileName(F)))
                Dim P = Pagine(Path.Combine(Uscita, "Dogana.pdf"))
                Assert.Equal(3, P.Length)
                ' The first page carries no text.
                Assert.Equal("", P(0).Trim())
                For Each Campo In {"RSSMRA80A01H501U", "01234567890", "ROSSI", "MARIO", "ROMA", "AGENZIA DOGANE"}
                    Assert.Contains(Campo, P(1))
                Next
                ' In multiline mode, the amount must stand at the end of a line, with its integer
                ' and decimal parts in separate boxes.
                Assert.Matches("(?m)^\s+12345\s+67$", P(1))
                ' Integrativa X, then the protocols one character per box.
                Assert.Contains("X17031012345678901000123", Regex.Replace(P(1), "\s", ""))
                ' Integrativa, acquisti, dogana on page 2; plafond 1, IVA presentata, esportazioni on page 3.
                Assert.Equal(3, Regex.Matches(P(1), "\bX\b").Count)
                ' Page 3 holds the three X marks for plafond 1, IVA presentata and esportazioni.
                Assert.Equal(3, Regex.Matches(P(2), "\bX\b").Count)
                Assert.Contains("VRDLGU70B02F205X", P(2))
                Assert.Matches("10\s+03\s+2017", P(2))
                Assert.Empty(R.Messaggi)
            Finally
                ' Restored here even when an assertion fails, so later tests on this thread do not
                ' inherit the Italian culture.
                Threading.Thread.CurrentThread.CurrentCulture = Cultura
            End Try
        End Using
    End Sub

    ' frmSceltaModello prints every ticked declaration with one clsStampaModello: a name already
    ' taken gets "- Copia(1)"; with a template missing IniziaStampa answers False and prints nothing;
    ' sheets that can't be saved stop nothing.
    <Fact>
    Public Sub CopiaConNomeGiaUsatoEModelloMancante()
        Using R As New Risponditore(DialogResult.Yes)
            Try
                Dim S As New clsStampaModello
                Assert.True(Stampa(S))
                Assert.True(Stampa(S))
                ' The copy is a full print too, with the same three pages.
                Assert.Equal(3, Pagine(Path.Combine(Uscita, "Dogana- Copia(1).pdf")).Length)
                File.Delete(Path.Combine(Modelli, "3.pdf"))
                ' The missing template makes IniziaStampa answer False, so Stampa skips
                ' StampaDefinitivamente and Uscita keeps its two PDFs.
                Assert.False(Stampa(S))
                Assert.Equal(2, Directory.GetFiles(Uscita).Length)
                Assert.Empty(R.Messaggi)

                ' With TEMP missing no sheet is saved: going on after the first error, the print
                ' still ends, with an error for each sheet and for the merge.
                File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Modelli", "Pagine", "3.pdf"), Path.Combine(Modelli, "3.pdf"))
                Dim Temp = Environment.GetEnvironmentVariable("TEMP")
                ' TEMP points to a folder that does not exist only while the new instance is
                ' built. The test relies on the instance keeping that folder after TEMP is
                ' restored.
                Environment.SetEnvironmentVariable("TEMP", Path.Combine(Uscita, "Manca"))
                S = New clsStampaModello
                Environment.SetEnvironmentVariable("TEMP", Temp)
                Assert.True(Stampa(S))
                ' The three sheets each give one error and the merge gives one more, which makes 4
                ' messages.
                Assert.Equal(4, R.Messaggi.Count)
                ' The failed run still adds no PDF.
                Assert.Equal(2, Directory.GetFiles(Uscita).Length)
            Finally
                Threading.Thread.CurrentThread.CurrentCulture = Cultura
            End Try
        End Using
    End Sub
End Class
