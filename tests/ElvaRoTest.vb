Imports ElvaRo

Public Class ElvaRoTest
    ' The update check through frmStartClient as ElvaRo creates it, with the settings 001 writes and
    ' a release list holding an older, a future and a valid newer release.
    <Fact>
    Public Sub MostraLaVersionePiuRecenteGiaValida()
        ' A fresh temporary file name on each run keeps this release list apart from any other;
        ' the Finally block deletes it.
        Dim Lista = Path.Combine(Path.GetTempPath(), "Release_" & Guid.NewGuid().ToString("N") & ".xml")
        Dim Rilasci As New DataSet("LiveUpdate")
        Dim T = Rilasci.Tables.Add("Release")
        T.Columns.Add("NomeProgramma", GetType(String))
        T.Columns.Add("DataInizioValitida", GetType(Date))
        T.Columns.Add("Priorita", GetType(Integer))
        T.Columns.Add("RelDisponibile", GetType(Long))
        T.Columns.Add("URLAggiornamento", GetType(String))
        ' These four rows set up the cases for the check against installed release 1006000: an
        ' older release, one not valid until five days from now, a newer one valid since
        ' yesterday, and a newer one for another program.
        T.Rows.Add("DI2017", Date.Today.AddDays(-30), 10, 1005000L, "https://esempio.test/vecchia")
        T.Rows.Add("DI2017", Date.Today.AddDays(5), 10, 2009000L, "https://esempio.test/futura")
        T.Rows.Add("DI2017", Date.Today.AddDays(-1), 10, 2007001L, "https://esempio.test/nuova")
        T.Rows.Add("ALTRO", Date.Today.AddDays(-1), 10, 3000000L, "https://esempio.test/altro")
        ' WriteSchema stores the column types with the rows, so the dates and numbers read back as
        ' Date and Long.
        Rilasci.WriteXml(Lista, XmlWriteMode.WriteSchema)
        SaveSetting("ElvaRo", "LiveUpdate", "FileRilasci", Lista)
        SaveSetting("ElvaRo", "InfoProgramma", "NomeProgramma", "DI2017")
        SaveSetting("ElvaRo", "InfoProgramma", "RelProgramma", "1006000")
        SaveSetting("ElvaRo", "DI2017", "Priorità", "5")
        Try
            Using Finestra As New frmStartClient
                Finestra.Show()
                ' The label must show the row 2007001, not the future 2009000 or the other
                ' program's 3000000.
                Assert.Equal("DI2017 Versione 2.7.1", Finestra.lblMessaggio.Text)
                ' URLAggiornamento is a private instance field, so only reflection can reach it.
                Dim Indirizzo = GetType(frmStartClient).GetField("URLAggiornamento", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                Assert.Equal("https://esempio.test/nuova", Indirizzo.GetValue(Finestra))
                Finestra.Close()
            End Using
        Finally
            DeleteSetting("ElvaRo", "LiveUpdate", "FileRilasci")
            File.Delete(Lista)
        End Try
    End Sub
End Class
