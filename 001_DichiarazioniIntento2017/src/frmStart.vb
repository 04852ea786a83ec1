' Splash form that fades out and then starts the program, on the first Timer1 tick or on any click
' of the form or its labels. Loading forces Italian number and date formats, shows the major.minor
' version and starts both timers. EseguiProgramma gets the database path from the registry, a
' default under CommonApplicationData or a file dialog, and sets Base's connection string. It then
' waits for the licence check, opens Base and runs Conversioni; only when that returns True does
' it open frmInputAzienda and close this form.
Imports ADODB
Imports RegistrazioneDI2017


Public NotInheritable Class frmStart

    ''' <summary>
    ''' Current opacity, starting at 1 and lowered by Timer2.
    ''' </summary>
    Private ValoreOP As Double

    Private Sub frmStart_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Impostazione della cultura italiana.
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("it-IT")
        ' The separators are set explicitly so numbers and dates use comma decimals, dot grouping
        ' and slash dates.
        With Threading.Thread.CurrentThread.CurrentCulture
            .NumberFormat.CurrencyDecimalSeparator = ","
            .NumberFormat.CurrencyGroupSeparator = "."
            .NumberFormat.NumberDecimalSeparator = ","
            .NumberFormat.NumberGroupSeparator = "."
            .DateTimeFormat.DateSeparator = "/"
            .DateTimeFormat.TimeSeparator = ":"

        End With

        Version.Text = "Versione: " & My.Application.Info.Version.Major & "." & My.Application.Info.Version.Minor
        Copyright.Text = My.Application.Info.Copyright
        Timer1.Enabled = True
        Timer2.Enabled = True
        ValoreOP = 1

    End Sub

    Private Sub Form_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseClick, Version.MouseClick, Copyright.MouseClick, PictureBoxLogo.MouseClick, ApplicationTitle.MouseClick
        EseguiProgramma()
    End Sub

    Private Sub EseguiProgramma()
        SaveSetting("DI2017", "Costanti", "Rel", My.Application.Info.Version.Major & "." & My.Application.Info.Version.Minor)
        ' A failing access log must not stop startup, so errors are ignored only for this call.
        On Error Resume Next
        LanciaLogDiAccesso()
        On Error GoTo 0
        On Error GoTo Errore
        ' Disabling the timers and the form stops later ticks or clicks from running this again.
        Timer1.Enabled = False
        Timer2.Enabled = False
        Me.Enabled = False
        Cursor.Current = Cursors.WaitCursor
        CartellaDtb = GetSetting("DI2017", "Costanti", "Connessione", "")
        ' An empty or blank saved path falls back to the default file and is written back to the
        ' registry.
        If Trim(CartellaDtb) = "" Then
            CartellaDtb = System.Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData)
            CartellaDtb = CartellaDtb & "\ZallaFen\DI2017\Dati2017.mdb"
            SaveSetting("DI2017", "Costanti", "Connessione", CartellaDtb)
        End If
        If System.IO.File.Exists(CartellaDtb) Then
            ConnessioneVista = ("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & CartellaDtb & ";Mode=ReadWrite|Share Deny None;" & "Persist Security Info=False;Jet OLEDB:Database Password=<DATABASE_PASSWORD>;")
            Base.ConnectionString = ConnessioneVista
        Else
            Me.Enabled = True
            openfiledialogDatabase.InitialDirectory = System.Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData)
            openfiledialogDatabase.ShowDialog()
            Me.Enabled = False
            ' Any file name other than the literal "Dati2017.mdb" is saved as the new path; that
            ' exact value ends the program.
            If openfiledialogDatabase.FileName <> "Dati2017.mdb" Then
                SaveSetting("DI2017", "Costanti", "Connessione", openfiledialogDatabase.FileName)
                CartellaDtb = openfiledialogDatabase.FileName
                ConnessioneVista = ("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & CartellaDtb & ";Mode=ReadWrite|Share Deny None;" & "Persist Security Info=False;Jet OLEDB:Database Password=<DATABASE_PASSWORD>;")
                Base.ConnectionString = ConnessioneVista
            Else
                End
            End If
        End If
        ' This runs before Base.Open, so the program ends without a licence before any database
        ' access.
        PrimoControlloLicenza()
        Base.CursorLocation = CursorLocationEnum.adUseServer
        Base.Open()

        lblConversioni.Visible = True
        ' When Conversioni returns False the splash stays open and disabled.
        If Conversioni() = True Then
            lblConversioni.Visible = False
            Cursor.Current = Cursors.Default
            Me.Enabled = True
            frmInputAzienda.Show()
            Me.Close()
            Me.Dispose()
        End If
        Exit Sub
Errore:
        ' GestioneERRORE returning "N" ends the program; any other value resumes after the failing
        ' statement.
        If GestioneERRORE(Err.Number, Err.Description, "EseguiProgramma", False) <> "N" Then
            Resume Next
        Else
            End
        End If
    End Sub

    Public Sub New()
        ' Chiamata richiesta da Progettazione Windows Form.
        InitializeComponent()
        ' Aggiungere il codice di inizializzazione dopo la chiamata a InitializeComponent
    End Sub

    Private Sub PrimoControlloLicenza()
        Dim FrmLicenza As New clsRegistrazioneDI

        FrmLicenza.ControlloAttivazione(False)
        Cursor.Current = Cursors.Default
        ' DoEvents keeps the message loop running so the activation can finish and set
        ' FinitoAttivazione.
        Do While FrmLicenza.FinitoAttivazione = False
            System.Windows.Forms.Application.DoEvents()
        Loop
        If FrmLicenza.PresenzaLicenza = False Then
            End
        End If
        FrmLicenza = Nothing

    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        EseguiProgramma()
    End Sub

    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        ' Each tick removes 0.05, so after 10 ticks the opacity is 0.5 and after 20 it is about 0.
        ValoreOP = ValoreOP - 0.05
        Me.Opacity = ValoreOP
    End Sub

End Class
