Imports System.Management


Public Class frmStartClient
    ''' <summary>
    ''' Program name read from the registry in Load; it is also the registry section that holds this
    ''' program's stored priority.
    ''' </summary>
    Dim NomeProgramma As String
    Dim AutoVerAggiornamento As String
    Dim RelProgramma As String
    ''' <summary>
    ''' Kept as a string but holds a whole number from 2 to 10. Load uses it as a numeric filter in
    ''' the release query.
    ''' </summary>
    Dim Priorita As String
    ''' <summary>
    ''' Set in Load only when a newer release is found. cmbScarica_Click later opens this address.
    ''' </summary>
    Dim URLAggiornamento As String
    Dim CMacchina As String


    ''' <summary>
    ''' Hides the tray icon when the form closes normally. The End statements elsewhere bypass this
    ''' event, so those paths must hide the icon themselves.
    ''' </summary>
    Private Sub frmStartClient_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        NotifyIcon.Visible = False
    End Sub

    ''' <summary>
    ''' Checks a web service for a newer release of the configured program. If one exists, the form
    ''' stays alive with a tray notification; otherwise the process ends here. Any runtime failure
    ''' also ends it, through UtenteAssente.
    ''' </summary>
    Private Sub frmStartClient_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim NomeVisuale As String
        Dim StringaSQL As String
        Dim iPriorita As Integer
        Dim DsLiveUpdate As DataSet
        Dim DrLiveUpdate As DataRow
        Dim UpdateDisponibile As Boolean
        Dim WsLiveUpdate As WebServiceLiveUpdate.ServizioLiveUpdate


        Me.TopMost = True
        NomeProgramma = GetSetting("ElvaRo", "InfoProgramma", "NomeProgramma", "")
        RelProgramma = GetSetting("ElvaRo", "InfoProgramma", "RelProgramma", "")
        ' Defaults to "Si". Only the exact value "No" makes the no-update result visible to the
        ' user.
        AutoVerAggiornamento = GetSetting("ElvaRo", "InfoProgramma", "AutoVerAggiornamento", "Si")

        ' A program name not listed below is displayed exactly as stored.
        NomeVisuale = NomeProgramma
        Select Case NomeProgramma
            Case "FatturazioneNet"
                NomeVisuale = "ZallaFen Gestionale"
            Case "GMO"
                NomeVisuale = "Genera Movimenti per Jaldarel"
            Case "ImportBilanci"
                NomeVisuale = "Gestione Import Bilanci per B.Fendetia"
            Case "ParcellazioneNET"
                NomeVisuale = "Parcellazione"
            Case "RiclassificazioneBilancio"
                NomeVisuale = "Riclassificazione Bilancio"
            Case "Abaco4"
                NomeVisuale = "Abaco Enterprise"
            Case "FatturaPA"
                NomeVisuale = "Fatturazione Elettronica"
        End Select


        If NomeProgramma <> "" Then
            Priorita = GetSetting("ElvaRo", NomeProgramma, "Priorità", "")
            If Priorita = "" Then
                ' Rnd returns a value in [0,1), so Int(9 * Rnd() + 2) gives 2 to 10. For example,
                ' Rnd = 0.5 gives Int(6.5) = 6. Saving it keeps the same priority on every later
                ' run.
                Randomize()
                iPriorita = Int(9 * Rnd() + 2)
                Priorita = iPriorita
                SaveSetting("ElvaRo", NomeProgramma, "Priorità", Priorita)
            End If
        End If

        If NomeProgramma <> "" Then
            If RelProgramma <> "" Then
                WsLiveUpdate = New WebServiceLiveUpdate.ServizioLiveUpdate

                ' From here on, any error (web service, conversion, short release number) jumps to
                ' UtenteAssente and silently terminates.
                On Error GoTo UtenteAssente

                DsLiveUpdate = New DataSet
                UpdateDisponibile = False

                ' Quotes in the name are doubled for the SQL literal, and the date uses a
                ' #MM/dd/yyyy# literal. Only releases whose priority is at least this client's are
                ' returned. Descending order puts the highest release in row 0.
                StringaSQL = "SELECT * FROM Release WHERE NomeProgramma='" & Replace(NomeProgramma, "'", "''") & "' AND DataInizioValitida<=#" & Format(Now, "MM/dd/yyyy") & "# AND Priorita>=" & Val(Priorita) & " ORDER BY RelDisponibile DESC;"
                DsLiveUpdate = WsLiveUpdate.RestituisciDataset(StringaSQL, "Release")

                If DsLiveUpdate.Tables("Release").Rows.Count > 0 Then
                    DrLiveUpdate = DsLiveUpdate.Tables("Release").Rows(0)

                    ' A non-numeric stored release makes CLng fail, which leads to UtenteAssente.
                    If CLng(RelProgramma) < DrLiveUpdate("RelDisponibile") Then

                        UpdateDisponibile = True
                        ' The release number's last six digits are two three-digit parts. For
                        ' example, 1002003 has length 7, so Mid gives "1", then "002" from
                        ' position 2 and "003" from position 5, shown as 1.2.3.
                        lblMessaggio.Text = NomeVisuale & " Versione " & Mid(DrLiveUpdate("RelDisponibile"), 1, Len(CStr(DrLiveUpdate("RelDisponibile"))) - 6) & "." & CInt(Mid(DrLiveUpdate("RelDisponibile"), 1 + Len(CStr(DrLiveUpdate("RelDisponibile"))) - 6, 3)) & "." & CInt(Mid(DrLiveUpdate("RelDisponibile"), 4 + Len(CStr(DrLiveUpdate("RelDisponibile"))) - 6, 3))

                        URLAggiornamento = DrLiveUpdate("URLAggiornamento")

                    End If
                End If

                DsLiveUpdate.Clear()
                DsLiveUpdate.Dispose()
                WsLiveUpdate.Dispose()
                WsLiveUpdate = Nothing

                ' Exit Sub skips End, so the form and tray icon stay alive for the user to
                ' download.
                If UpdateDisponibile Then
                    NotifyIcon.BalloonTipTitle = NomeVisuale
                    NotifyIcon.Text = "Aggiornamento " & NomeVisuale & " disponibile"
                    NotifyIcon.Visible = True
                    NotifyIcon.ShowBalloonTip(1)
                    Exit Sub
                Else
                    ' With automatic checking off, the check was presumably requested by hand, so
                    ' the negative result is reported before ending.
                    If AutoVerAggiornamento = "No" Then
                        NotifyIcon.BalloonTipTitle = NomeVisuale
                        NotifyIcon.Text = "Nessun aggiornamento " & NomeVisuale & " disponibile"
                        NotifyIcon.Visible = True
                        NotifyIcon.BalloonTipText = "Nessun aggiornamento " & NomeVisuale & " disponibile"
                        NotifyIcon.ShowBalloonTip(1)
                        MsgBox("Nessun aggiornamento " & NomeVisuale & " disponibile", MsgBoxStyle.Information, NomeVisuale)
                    End If
                End If

                End
            Else
                End
            End If
        Else
            End
        End If

UtenteAssente:
        End
    End Sub

    ''' <summary>
    ''' Clicking the tray icon brings the form back so the download button can be reached.
    ''' </summary>
    Private Sub NotifyIcon_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NotifyIcon.MouseClick
        Me.Visible = True
        Me.WindowState = FormWindowState.Normal
    End Sub

    ''' <summary>
    ''' Hides the icon before End, because End skips FormClosing.
    ''' </summary>
    Private Sub cmbScarica_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbScarica.Click
        ApriLink(URLAggiornamento)
        NotifyIcon.Visible = False
        End
    End Sub

    ''' <summary>
    ''' Opens the link through the shell's default handler. If that throws, it falls back to the
    ''' Windows "Open With" dialog; an error from the fallback is not caught.
    ''' </summary>
    Private Sub ApriLink(ByVal ILink As String)

        Dim ls As New Process
        Dim lSystemFolder As String

        lSystemFolder = Environment.GetFolderPath(Environment.SpecialFolder.System)

        Try
            ls.StartInfo.FileName = ILink
            ls.StartInfo.Arguments = ""
            ls.StartInfo.UseShellExecute = True
            ls.Start()
        Catch ex As Exception
            ls.StartInfo.FileName = "rundll32.exe"
            ls.StartInfo.Arguments = "shell32.dll,OpenAs_RunDLL " & ILink
            ls.Start()
        Finally
        End Try
    End Sub

    ''' <summary>
    ''' Queries WMI for processors and returns the ProcessorID of the last one enumerated. It
    ''' returns an empty string when none are found.
    ''' </summary>
    Private Function CodiceMacchinaRilevato() As String
        Dim SearchString As New ManagementObjectSearcher("Select * From Win32_Processor")
        Dim ManagementObject As Management.ManagementObject
        Dim Moc As ManagementObjectCollection

        Moc = SearchString.Get

        CodiceMacchinaRilevato = ""
        For Each ManagementObject In Moc
            CodiceMacchinaRilevato = ManagementObject("ProcessorID")
        Next

        SearchString = Nothing
        ManagementObject = Nothing
    End Function

    Private Sub NotifyIcon_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NotifyIcon.MouseDoubleClick
    End Sub
End Class
