Imports DichiarazioniIntento2017
Imports Mono.Data.Sqlite

' The start through frmStart, as My.Application shows it.
Public Class AvvioTest

    ' A database of an older version (without POST0103 and Anomalia) and a demo licence: after the
    ' splash's timer the database is open, brought to the columns the code reads, and the company
    ' list shows.
    <Fact>
    Public Sub ApreIlDatabaseConverteEMostraLeAziende()
        Dim FileDati = NuovaBancaDati()
        Using Cn As New SqliteConnection("Data Source=" & FileDati), Cmd As New SqliteCommand("ALTER TABLE AB_MODELLO DROP COLUMN POST0103; ALTER TABLE AB_MODELLO DROP COLUMN Anomalia", Cn)
            Cn.Open()
            Cmd.ExecuteNonQuery()
        End Using
        CreaDemo(FileDati)
        Try
            Using R As New Risponditore
                Dim Avvio As New frmStart
                Avvio.Show()
                Assert.True(Risponditore.Attendi(Function() Application.OpenForms.OfType(Of frmInputAzienda).Any(Function(f) f.Visible), 30))
                Assert.Equal(FileDati, CartellaDtb)
                Assert.Empty(Leggi("SELECT POST0103 FROM AB_MODELLO"))
                Assert.Empty(Leggi("SELECT Anomalia FROM AB_MODELLO"))
                Assert.Empty(R.Messaggi)
            End Using
        Finally
            Chiudi()
        End Try
    End Sub

    ' With no database at the setting's path the start asks for one and opens the file chosen.
    <Fact>
    Public Sub SenzaDatabaseLoChiede()
        Dim FileDati = NuovaBancaDati()
        CreaDemo(FileDati)
        SaveSetting("DI2017", "Costanti", "Connessione", Path.Combine(Path.GetDirectoryName(FileDati), "Manca.mdb"))
        Try
            Using R As New Risponditore
                Dim Chiesto As Boolean = False
                R.Quando(Function(f As Form)
                             Chiesto = Risponditore.Scegli(f, FileDati)
                             Return Chiesto
                         End Function)
                Dim Avvio As New frmStart
                Avvio.Show()
                Assert.True(Risponditore.Attendi(Function() Application.OpenForms.OfType(Of frmInputAzienda).Any(Function(f) f.Visible), 30))
                Assert.True(Chiesto)
                Assert.Equal(FileDati, GetSetting("DI2017", "Costanti", "Connessione", ""))
            End Using
        Finally
            Chiudi()
        End Try
    End Sub
End Class
