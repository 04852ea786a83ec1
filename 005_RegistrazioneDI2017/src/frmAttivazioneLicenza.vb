' Drives a three-step license wizard. grp1 chooses between a time-limited demo, activating a key,
' or buying. grp2 chooses online or telephone activation, and grp3 takes a code read back by an
' operator. Load reads any stored license and GUID through SKeyLicenzaDI2017.Licenza and
' preselects an option; cmdNext advances or completes the current step and cmdPrev walks back.
' Each completing path sets the shared Uscita flag, and the activation paths also save through
' Licenza.SalvaLicenza before closing and disposing the form.
Imports System.IO
Imports System.Threading
Imports System.Globalization


Public Class frmAttivazioneLicenza


    ''' <summary>
    ''' Runs on both checking and unchecking because it ignores Checked, so it always enables the
    ''' key fields; like the other option handlers it also clears any typed key.
    ''' </summary>
    Private Sub optAttivazione_CheckedChanged(sender As Object, e As EventArgs) Handles optAttivazione.CheckedChanged
        AbilitaCampiAttivazione(True)
    End Sub

    Private Sub AbilitaCampiAttivazione(ByVal Abilita As Boolean)
        lblAttivaLicenza.Enabled = Abilita
        txtLicenza.Enabled = Abilita
        txtLicenza.Text = ""
    End Sub

    Private Sub optTipoLicenza30_CheckedChanged(sender As Object, e As EventArgs) Handles optTipoLicenza30.CheckedChanged
        AbilitaCampiAttivazione(False)
    End Sub

    Private Sub optAcquista_CheckedChanged(sender As Object, e As EventArgs) Handles optAcquista.CheckedChanged
        AbilitaCampiAttivazione(False)
    End Sub

    Private Sub cmdNext_Click(sender As Object, e As EventArgs) Handles cmdNext.Click
        Dim m As New SKeyLicenzaDI2017.Licenza
        System.Windows.Forms.Cursor.Current = Cursors.Default
        ' Only one group is visible at a time, so the order of these tests picks the current
        ' wizard step and each click handles only that step.
        If grp1.Visible Then
            If optTipoLicenza30.Checked = True Then
                ' Modalita dimostrativa
                If optTipoLicenza30.Text = "Modalità dimostrativa valida 15 giorni" Then
                    ' A new demo license is written only while the option keeps its designer text;
                    ' when Load has replaced it with the remaining-days text, the existing demo
                    ' license is kept and the form just closes.
                    Call CreaLicenza30GG()
                End If

                Uscita = True
                System.Windows.Forms.Cursor.Current = Cursors.Default
                Me.Close()
                Me.Dispose()
                Exit Sub
            End If
            If optAttivazione.Checked Then
                grp1.Visible = False
                cmdPrev.Visible = True
                grp2.Visible = True
                Exit Sub
            End If

            If optAcquista.Checked Then
                System.Windows.Forms.Cursor.Current = Cursors.Default
                ' Opens the price list in the default browser and closes the form without saving
                ' any license.
                ApriLink("https://www.zallafen.it/listino-dichiarazione-intento-2017.aspx")
                System.Windows.Forms.Cursor.Current = Cursors.Default
                StoUscendo = True
                Uscita = True
                LicenzaCorretta = False
                Me.Close()
                Me.Dispose()
            End If
            Exit Sub
        End If

        If grp2.Visible Then
            ' On line
            If optAttivazioneOnline.Checked = True Then
                System.Windows.Forms.Cursor.Current = Cursors.Default
                Dim mWService As New WebServiceServizioAttivazioni.ServizioAttivazioniDI2017

                Dim mLCM As String
                Dim mGUID As String
                Dim mStato As Integer = 999
                ' With Resume Next a failing call skips its own assignment: mStato then keeps 999
                ' and lands in Case Else, and a failed code lookup leaves mGUID unset for the
                ' activation call.
                On Error Resume Next
                mLCM = m.CodiceMacchinaRilevato
                On Error Resume Next
                mGUID = mWService.CodiceAttivazione(mLCM, txtLicenza.Text)
                On Error Resume Next
                mStato = mWService.AttivaLicenza(mLCM, mGUID, txtLicenza.Text, Now, True)

                Select Case mStato
                    Case 0
                        ' La licenza e stata attivata per questo prodotto
                        MsgBox("Licenza attivata correttamente.", vbInformation + vbOKOnly, Me.Text)
                        ' The code returned by the service, not the typed key, becomes the stored
                        ' license number.
                        m.NLicenza = mGUID
                        m.SalvaLicenza()
                        Uscita = True
                        Me.Close()
                        Me.Dispose()
                    Case 1
                        ' Licenza non valida
                        MsgBox("Impossibile attivare la licenza. Chiamare il numero 02.12.34.56.78.", vbExclamation + vbOKOnly, Me.Text & " Stato 1")
                        ' Each failure status switches the choice to telephone activation, so the
                        ' next click moves to grp3 with the same typed key.
                        optAttivazioneOnline.Checked = False
                        optAttivazioneTel.Checked = True
                    Case 2
                        ' La Licenza esiste ma e gia attivata
                        MsgBox("La licenza già attivata. Chiamare il numero 02.12.34.56.78.", vbExclamation + vbOKOnly, Me.Text & " Stato 2")
                        optAttivazioneOnline.Checked = False
                        optAttivazioneTel.Checked = True

                    Case 3
                        ' Licenza non valida
                        MsgBox("La licenza non valida. Chiamare il numero 02.12.34.56.78.", vbExclamation + vbOKOnly, Me.Text & " Stato 3")
                        optAttivazioneOnline.Checked = False
                        optAttivazioneTel.Checked = True
                    Case Else
                        ' Altro errore 
                        MsgBox("Si è verificato un errore sconosciuto durante l'attivazione. Chiamare il numero 02.12.34.56.78.", vbExclamation + vbOKOnly, Me.Text & " Stato sconoscito")
                        optAttivazioneOnline.Checked = False
                        optAttivazioneTel.Checked = True
                End Select
                On Error GoTo 0
                System.Windows.Forms.Cursor.Current = Cursors.Default
                Exit Sub
            End If

            If optAttivazioneTel.Checked = True Then
                cmdPrev.Visible = True
                grp2.Visible = False
                grp3.Visible = True
                ' Shows the typed key and this machine's code so they can be read to the operator,
                ' whose reply is typed into txtCodiceLicenzaOperatore.
                lblGUID.Text = txtLicenza.Text
                lblCM.Text = m.CodiceMacchinaRilevato
            End If
            Exit Sub
        End If

        If grp3.Visible Then
            m.NLicenza = txtCodiceLicenzaOperatore.Text
            ' The operator's code is checked by Licenza before saving; an invalid code keeps the
            ' form on grp3 for another try.
            If m.VerificaNumeroLicenza = False Then
                System.Windows.Forms.Cursor.Current = Cursors.Default
                MsgBox("Licenza NON valida.", vbCritical + vbOKOnly, Me.Text)
                Exit Sub
            End If
            m.NLicenza = txtCodiceLicenzaOperatore.Text
            m.SalvaLicenza()
            System.Windows.Forms.Cursor.Current = Cursors.Default
            MsgBox("Codice licenza attivato.", vbExclamation + vbOKOnly, Me.Text)
            Uscita = True
            Me.Close()
            Me.Dispose()
            Exit Sub
        End If

        System.Windows.Forms.Cursor.Current = Cursors.Default


    End Sub

    ''' <summary>
    ''' Hands ILink to the shell so the system's default handler for it is started.
    ''' </summary>
    Sub ApriLink(ByVal ILink As String)
        'rappresenta un processo generico
        Dim prc As New Process
        'mette nella variabile SysDir la cartella di sistema 
        Dim SysDir As String = System.Environment.GetFolderPath(Environment.SpecialFolder.System)
        'imposta il nome del file da eseguire(programma)

        Try
            prc.StartInfo.FileName = ILink
            'imposta gli argomenti da passare al programma
            prc.StartInfo.Arguments = ""
            prc.StartInfo.UseShellExecute = True
            'avvia il processo (carica il programma in memoria ed assegna le proprietà impostate)
            'esegue  il  programma 
            prc.Start()
        Catch ex As Exception
            ' se si verifica l'errore, lancia il file con le vecchie procedure
            prc.StartInfo.FileName = "rundll32.exe"  'nome del file
            ' If shell execution throws, rundll32 with OpenAs_RunDLL shows the Windows Open With
            ' dialog for ILink instead.
            prc.StartInfo.Arguments = "shell32.dll,OpenAs_RunDLL " & ILink
            prc.Start()
        End Try

    End Sub

    Private Sub frmAttivazioneLicenza_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim s As New SKeyLicenzaDI2017.Licenza
        ' Formattazione date modalita italiana
        Thread.CurrentThread.CurrentCulture = New CultureInfo("it-IT")
        Thread.CurrentThread.CurrentCulture.NumberFormat.CurrencyDecimalSeparator = ","
        Thread.CurrentThread.CurrentCulture.NumberFormat.CurrencyGroupSeparator = "."
        Thread.CurrentThread.CurrentCulture.NumberFormat.NumberDecimalSeparator = ","
        Thread.CurrentThread.CurrentCulture.NumberFormat.NumberGroupSeparator = "."
        Thread.CurrentThread.CurrentCulture.DateTimeFormat.DateSeparator = "/"
        Thread.CurrentThread.CurrentCulture.DateTimeFormat.TimeSeparator = ":"
        StoUscendo = False
        Dim xLicenza As String
        Dim xGUID As String
        xLicenza = s.RecuperaLicenza()
        xGUID = s.RecuperaGUID()
        ' An empty stored license leads to the purchase option; a stored GUID means an online key
        ' exists and the activation option is preselected.
        If xLicenza <> "" Then
            If xGUID = "" Then
                s.NLicenza = xLicenza
                ' ControlloLicenza fills the demo flag, activation date and mLicenza that are read
                ' below.
                s.ControlloLicenza()
                If s.RestuisciM15GG = True Then
                    Dim mDataAttivazione As Date

                    mDataAttivazione = s.RestituiscimDataAttivazione
                    Dim mRestante As Int16
                    ' Days left until activation date plus 15: a demo activated ten days ago gives
                    ' 5, shown as 6 because today counts; a negative value, or one over 15 for a
                    ' future date, is treated as expired.
                    mRestante = DateDiff(DateInterval.Day, Now, DateAdd(DateInterval.Day, 15, mDataAttivazione))
                    If mRestante < 0 Or mRestante > 15 Then
                        mRestante = 0
                        optTipoLicenza30.Enabled = False
                        optTipoLicenza30.Text = "Periodo di valutazione prodotto scaduta."
                    Else
                        optTipoLicenza30.Text = "Continua valutazione prodotto.  Scadenza tra " & (mRestante + 1) & " giorni."
                    End If
                    optAttivazione.Checked = False
                    optTipoLicenza30.Checked = False
                    optAcquista.Checked = True


                End If
                If s.mLicenza = True Then
                    optAttivazione.Checked = True
                    optTipoLicenza30.Checked = False
                    optTipoLicenza30.Enabled = False
                    optAcquista.Checked = False
                End If
                ' Whichever branch ran above, this test sets the final selection from whether the
                ' demo option is still enabled.
                If optTipoLicenza30.Enabled = True Then
                    optAttivazione.Checked = False
                    optAcquista.Checked = False
                    optTipoLicenza30.Checked = True
                Else
                    optAttivazione.Checked = False
                    optTipoLicenza30.Checked = False
                    optAcquista.Checked = True
                End If
            Else
                txtLicenza.Text = xGUID
                optAcquista.Checked = False
                optTipoLicenza30.Checked = False
                optAttivazione.Checked = True

            End If
        Else
            optAttivazione.Checked = False
            optTipoLicenza30.Checked = False
            optAcquista.Checked = True

        End If
    End Sub

    ''' <summary>
    ''' Builds a 14-digit decimal record from six anchor digits and the first-activation date, adds
    ''' the machine code as a 14-digit decimal and a fixed constant, and saves the hexadecimal sum
    ''' as the license number.
    ''' </summary>
    Private Sub CreaLicenza30GG()
        Dim mNLicenza As String = ""
        Dim mData As String
        Dim i As Integer
        Dim mAnchor(15) As String
        Dim mCMHEX As String
        Dim mCM As String
        Dim mRecord As String
        Dim mPath As String
        Dim s As New SKeyLicenzaDI2017.Licenza
        For i = 1 To 14
            mAnchor(i) = "9"
        Next
        ' Only indexes 1 to 6 are read below, so the prefix is always 919999.
        mAnchor(2) = "1"
        mPath = My.Application.Info.DirectoryPath & "\"

        ' The short date without separators turns dd/MM/yyyy into eight digits ddMMyyyy; this
        ' value is kept when the database cannot be reached.
        mData = Replace(FormatDateTime(Now, DateFormat.ShortDate), "/", "")
        mData = Replace(mData, ".", "")

        Dim mConnessione As String
        Dim mFileDB As String
        mConnessione = GetSetting("DI2017", "Costanti", "Connessione")
        Dim Cn As New ADODB.Connection
        Dim Rs As New ADODB.Recordset

        ' Without a stored connection setting, the default database path under
        ' CommonApplicationData is saved in the registry and used if the file exists; otherwise
        ' mConnessione stays empty and the date above is kept.
        If Len(mConnessione) = 0 Then
            mFileDB = GetSetting("DI2017", "Costanti", "Connessione")
            If Trim(mFileDB) = "" Then
                mFileDB = System.Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData)
                mFileDB = mFileDB & "\ZallaFen\DI2017\Dati2017.mdb"
                SaveSetting("DI2017", "Costanti", "Connessione", mFileDB)
            End If
            If File.Exists(mFileDB) = True Then
                mConnessione = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & mFileDB & ";Mode=ReadWrite|Share Deny None;" &
                     "Persist Security Info=False;Jet OLEDB:Database Password=DB_PASSWORD_PLACEHOLDER;"
                Cn.ConnectionString = mConnessione
            Else
                MsgBox("Imossibile trovare il database Dati2017.mdb", vbCritical + vbOKOnly, "Controllo:")
            End If
        Else
            ' A stored setting is taken as the database file path, without checking that the file
            ' exists.
            mConnessione = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & mConnessione & ";Mode=ReadWrite|Share Deny None;" &
              "Persist Security Info=False;Jet OLEDB:Database Password=DB_PASSWORD_PLACEHOLDER;"
        End If

        If mConnessione <> "" Then
            Cn.ConnectionString = mConnessione
            Cn.Open()
            ' Keyset cursor with optimistic locking (ADO values 1 and 3), so the AddNew and Update
            ' below can write.
            Rs.Open("SELECT AttivazioneDB FROM _AttivazioneDB", Cn, 1, 3)
            '****************************************************
            If Not Rs.EOF Then
                If Not IsDBNull(Rs.Fields.Item("AttivazioneDB").Value) Then
                    mData = Replace(FormatDateTime(CDate(Rs.Fields.Item("AttivazioneDB").Value), DateFormat.ShortDate), "/", "")
                    mData = Replace(mData, ".", "")
                End If
            Else
                Rs.AddNew()
                Rs.Fields.Item("AttivazioneDB").Value = Now
                Rs.Update()
                mData = Replace(FormatDateTime(CDate(Rs.Fields.Item("AttivazioneDB").Value), DateFormat.ShortDate), "/", "")
                mData = Replace(mData, ".", "")
            End If
            '****************************************************

            Rs.Close()
            Cn.Close()
            Cn = Nothing
            Rs = Nothing
        End If

        ' Prefix plus date: 919999 followed by ddMMyyyy gives 14 digits.
        mRecord = ""
        For i = 1 To 6
            mRecord = mRecord & mAnchor(i)      ' Inserisce nella licenza la parte di controllo 30GG
        Next
        mRecord = mRecord & mData
        'CODICE MACCHINA IN DECIMALE
        mCMHEX = s.CodiceMacchinaRilevato
        mCMHEX = Hex2Dec(mCMHEX)
        ' Keeps the last 14 decimal digits and pads shorter values on the right, so 12345 becomes
        ' 12345000000000.
        mCM = Microsoft.VisualBasic.Right(mCMHEX, 14)
        For i = 1 To 14 - Len(mCM)
            mCM = mCM & "0"
        Next
        ' Both 14-digit values stay far below 2^53, so the Double sum is exact; Hex then turns the
        ' decimal text into uppercase hexadecimal.
        mNLicenza = CStr(CDbl(mCM) + CDbl(mRecord) + 12021971)
        mNLicenza = Hex(mNLicenza)
        s.NLicenza = mNLicenza
        s.SalvaLicenza()
    End Sub

    ''' <summary>
    ''' Multiplies the running value by 16 and adds each character's position in the digit string
    ''' minus one: 1F gives 1, then 1*16+15 = 31. The untyped result is converted to text on return.
    ''' </summary>
    Private Function Hex2Dec(numero) As String
        Dim potenza, cifra, decimale, i
        decimale = 0
        potenza = Len(numero)
        For i = 1 To potenza
            decimale = decimale * 16
            cifra = Mid(numero, i, 1)
            decimale = decimale + InStr("0123456789ABCDEF", cifra) - 1
        Next i
        Return decimale
    End Function

    ''' <summary>
    ''' Steps back one group: grp3 returns to grp2, and grp2 returns to grp1, where Prev is hidden
    ''' again.
    ''' </summary>
    Private Sub cmdPrev_Click(sender As Object, e As EventArgs) Handles cmdPrev.Click
        If grp3.Visible Then
            grp3.Visible = False
            grp1.Visible = False
            grp2.Visible = True
        Else
            If grp2.Visible Then
                grp3.Visible = False
                cmdPrev.Visible = False
                grp1.Visible = True
                grp2.Visible = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Leaves without activating, setting the same flags as the purchase path before closing.
    ''' </summary>
    Private Sub cmdExit_Click(sender As Object, e As EventArgs) Handles cmdExit.Click
        StoUscendo = True
        Uscita = True
        LicenzaCorretta = False
        Me.Close()
        Me.Dispose()

    End Sub


End Class
