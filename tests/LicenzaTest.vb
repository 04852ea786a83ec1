' The activation wizard (005) as 001 starts it through clsRegistrazioneDI, and the licence
' class (004) reading what the wizard stored.
Imports System.Threading
Imports RegistrazioneDI2017

Public Class LicenzaTest
    Implements IDisposable

    Private ReadOnly FileDati As String = NuovaBancaDati()
    Private ReadOnly Cultura As Globalization.CultureInfo = Thread.CurrentThread.CurrentCulture
    Private ReadOnly Connessione As String = GetSetting("DI2017", "Costanti", "Connessione", "")

    Public Sub New()
        CancellaLicenza()
        SaveSetting("DI2017", "Costanti", "Connessione", FileDati)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each Finestra In Application.OpenForms.OfType(Of frmAttivazioneLicenza).ToList()
            Finestra.Close()
        Next
        Thread.CurrentThread.CurrentCulture = Cultura
        CancellaLicenza()
        If Connessione = "" Then DeleteSetting("DI2017", "Costanti", "Connessione") Else SaveSetting("DI2017", "Costanti", "Connessione", Connessione)
        Directory.Delete(Path.GetDirectoryName(FileDati), True)
    End Sub

    Private Function PrimoGiorno() As Object
        Dim Cn As New ADODB.Connection
        Dim Rs As New ADODB.Recordset
        Cn.Open("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FileDati & ";")
        Rs.Open("SELECT AttivazioneDB FROM _AttivazioneDB", Cn, 1, 3)
        PrimoGiorno = If(Rs.EOF, Nothing, Rs.Fields("AttivazioneDB").Value)
        Rs.Close()
        Cn.Close()
    End Function

    ' A fresh machine: the check opens the wizard; the demo stores the licence and its first day.
    ' The next check passes without the wizard, and the wizard opened again shows the days left.
    <Fact>
    Public Sub DemoQuindiciGiorni()
        Dim Registrazione As New clsRegistrazioneDI
        Registrazione.ControlloAttivazione(False)
        Dim Finestra = Procedura()
        Assert.False(Registrazione.FinitoAttivazione)
        Assert.Equal("Modalità dimostrativa valida 15 giorni", Finestra.optTipoLicenza30.Text)
        Finestra.optTipoLicenza30.Checked = True
        Finestra.cmdNext.PerformClick()
        Assert.True(Risponditore.Attendi(Function() Registrazione.FinitoAttivazione))

        Assert.True(Registrazione.PresenzaLicenza)
        Assert.Equal(Date.Today, CDate(PrimoGiorno()).Date)
        Dim Lic As New SKeyLicenzaDI2017.Licenza
        Lic.RecuperaLicenza()
        Lic.ControlloLicenza()
        Assert.True(Lic.RestuisciM15GG())
        Assert.False(Lic.mLicenza)
        Assert.False(Lic.RestuisciMultiAzienda())
        Assert.Equal(Date.Today, Lic.RestituiscimDataAttivazione())

        Registrazione.ControlloAttivazione(False)
        Assert.True(Registrazione.FinitoAttivazione)
        Registrazione.ControlloAttivazione(True)
        Finestra = Procedura()
        Assert.Equal("Continua valutazione prodotto.  Scadenza tra 15 giorni.", Finestra.optTipoLicenza30.Text)
        Assert.True(Finestra.optTipoLicenza30.Checked)
        Finestra.cmdNext.PerformClick()
        Assert.True(Risponditore.Attendi(Function() Registrazione.FinitoAttivazione))
        Assert.True(Registrazione.PresenzaLicenza)
    End Sub

    ' The demo's first day stays in the database: a demo made again after 15 days keeps that day,
    ' is no valid licence, and the wizard then offers only purchase or activation.
    <Fact>
    Public Sub DemoScadutaNonValida()
        Dim Cn As New ADODB.Connection
        Dim Rs As New ADODB.Recordset
        Cn.Open("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FileDati & ";")
        Rs.Open("SELECT AttivazioneDB FROM _AttivazioneDB", Cn, 1, 3)
        Rs.AddNew()
        Rs.Fields("AttivazioneDB").Value = Date.Today.AddDays(-17)
        Rs.Update()
        Rs.Close()
        Cn.Close()

        CreaDemo(FileDati)
        Dim Lic As New SKeyLicenzaDI2017.Licenza
        Lic.RecuperaLicenza()
        Lic.ControlloLicenza()
        Assert.True(Lic.RestuisciM15GG())
        Assert.Equal(Date.Today.AddDays(-17), Lic.RestituiscimDataAttivazione())

        Dim Registrazione As New clsRegistrazioneDI
        Assert.False(Registrazione.PresenzaLicenza)
        Registrazione.ControlloAttivazione(False)
        Dim Finestra = Procedura()
        Assert.False(Finestra.optTipoLicenza30.Enabled)
        Assert.Equal("Periodo di valutazione prodotto scaduta.", Finestra.optTipoLicenza30.Text)
        Assert.True(Finestra.optAcquista.Checked)
        Finestra.cmdExit.PerformClick()
        Assert.True(Risponditore.Attendi(Function() Registrazione.FinitoAttivazione))
        Assert.False(Registrazione.PresenzaLicenza)
    End Sub

    ' Online activation is refused by the server's stand-in and leads to phone activation, where a
    ' wrong operator code is refused; nothing is stored.
    <Fact>
    Public Sub AttivazioneRifiutata()
        Using R As New Risponditore()
            Dim Registrazione As New clsRegistrazioneDI
            Registrazione.ControlloAttivazione(False)
            Dim Finestra = Procedura()
            Finestra.optAttivazione.Checked = True
            Finestra.txtLicenza.Text = "ABCDEFG-1234-5678-9ABC-DEF012345678"
            Finestra.cmdNext.PerformClick()
            Assert.True(Finestra.grp2.Visible)
            Finestra.cmdNext.PerformClick()
            Assert.Equal("Impossibile attivare la licenza. Chiamare il numero 02.12.34.56.78.", R.Messaggi.Single())
            Assert.True(Finestra.optAttivazioneTel.Checked)
            Finestra.cmdNext.PerformClick()
            Assert.True(Finestra.grp3.Visible)
            Assert.Equal(New SKeyLicenzaDI2017.Licenza().CodiceMacchinaRilevato(), Finestra.lblCM.Text)
            Finestra.txtCodiceLicenzaOperatore.Text = "12345ABCDEF"
            Finestra.cmdNext.PerformClick()
            Assert.Equal("Licenza NON valida.", R.Messaggi.Last())
            Assert.True(Finestra.grp3.Visible)
            Dim Nessuna As New SKeyLicenzaDI2017.Licenza
            Assert.Equal("", Nessuna.RecuperaLicenza())
            ' With no licence the demo's limits stay in force.
            Nessuna.ControlloLicenza()
            Assert.True(Nessuna.RestuisciM15GG())
            Assert.False(Nessuna.RestuisciMultiAzienda())
            Finestra.cmdExit.PerformClick()
            Assert.True(Risponditore.Attendi(Function() Registrazione.FinitoAttivazione))
            Assert.False(Registrazione.PresenzaLicenza)
        End Using
    End Sub

    ' 001's VersioneDemo shows frmLicenza's message in the demo version; its button runs the
    ' activation again, and with the demo still valid the program goes on.
    <Fact>
    Public Sub MessaggioDemoRiapreLaProcedura()
        CreaDemo(FileDati)
        Using R As New Risponditore()
            Dim Riaperta As Boolean = False
            R.Quando(Function(f As Form)
                         If Not TypeOf f Is frmAttivazioneLicenza Then Return False
                         Riaperta = True
                         DirectCast(f, frmAttivazioneLicenza).cmdNext.PerformClick()
                         Return True
                     End Function)
            Assert.True(DichiarazioniIntento2017.basModulo.VersioneDemo())
            Dim Messaggio = Application.OpenForms.OfType(Of DichiarazioniIntento2017.frmLicenza).Single()
            Assert.Equal("Versione demo, funzionalità non abilitata.", Messaggio.txtMessaggio.Text)
            Messaggio.cmdCodice.PerformClick()
            Assert.True(Riaperta)
            Assert.True(Messaggio.IsDisposed)
        End Using
    End Sub
End Class
