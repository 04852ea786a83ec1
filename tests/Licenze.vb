' Test helper for the stored licence (LocalApplicationData\ZallaFen\backupdi2017.xml). The demo is
' made only by the program's own code: the activation wizard's 15-day option.
Imports System.Threading
Imports RegistrazioneDI2017

Public Module Licenze

    Public ReadOnly FileLicenza As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData), "ZallaFen", "backupdi2017.xml")

    ''' <summary>Removes the stored licence: the machine has none.</summary>
    Public Sub CancellaLicenza()
        If File.Exists(FileLicenza) Then File.Delete(FileLicenza)
    End Sub

    ''' <summary>The open activation wizard, once it shows.</summary>
    Public Function Procedura() As frmAttivazioneLicenza
        Dim Finestra As frmAttivazioneLicenza = Nothing
        Risponditore.Attendi(Function()
                                 Finestra = Application.OpenForms.OfType(Of frmAttivazioneLicenza).FirstOrDefault()
                                 Return Finestra IsNot Nothing AndAlso Finestra.Visible
                             End Function)
        Return Finestra
    End Function

    ''' <summary>
    ''' Stores a fresh 15-day demo as a user makes it: with no licence stored, the wizard opens and
    ''' Avanti is clicked with the demo option. Its first day comes from _AttivazioneDB of FileDati
    ''' (today when the table is empty). The setting DI2017/Costanti/Connessione is set to FileDati.
    ''' </summary>
    Public Sub CreaDemo(FileDati As String)
        Dim Cultura = Thread.CurrentThread.CurrentCulture
        Dim Registrazione As New clsRegistrazioneDI
        CancellaLicenza()
        SaveSetting("DI2017", "Costanti", "Connessione", FileDati)
        Try
            Registrazione.ControlloAttivazione(False)
            Dim Finestra = Procedura()
            Finestra.optTipoLicenza30.Checked = True
            Finestra.cmdNext.PerformClick()
            Risponditore.Attendi(Function() Registrazione.FinitoAttivazione)
        Finally
            ' The wizard sets the Italian culture on the thread.
            Thread.CurrentThread.CurrentCulture = Cultura
        End Try
    End Sub
End Module
