' Shared helpers for the intent-declaration program. They cover global connection and state
' fields, saving a company record into AB_AZIENDE and generating its code, number and date
' formatting for display and SQL, licence checks, launching external helper programs, version
' comparison, grid searches and municipality lookups. The database helpers run their queries on
' the module-level Base connection, so it must be open before they are called; BaseAbaco is opened
' separately by ApriDBAbaco. Most routines share one error pattern: On Error jumps to a handler
' that asks GestioneERRORE for a code, where N leaves the routine, R resumes at the statement
' after the failing one, and in most handlers E ends the program. CodAnaAzienda is shared state:
' SalvaAB_AZIENDE assigns it only when it is empty and then uses it as the record key.
Imports RegistrazioneDI2017.basModulo
Imports System.IO
Imports ADODB
Imports System.Security.Cryptography
Imports DichiarazioniIntento2017.basGestioneRecord
Imports Janus.Windows
Imports Janus.Windows.GridEX

Module basModulo

    ''' <summary>
    ''' Folder of the executable with a trailing backslash, so a file name can be appended directly.
    ''' </summary>
    Public strAppPath As String = My.Application.Info.DirectoryPath + "\"
    Public ConnessioneVista As String
    Public BaseAbaco As New ADODB.Connection
    ''' <summary>
    ''' Base is the connection every query in this module runs on, so it must already be open.
    ''' </summary>
    Public Base As New ADODB.Connection
    Public TipoFileTelematico As Boolean = True
    Public ModelloNuovo As Boolean = True
    Public InserisciNuovo As Boolean = False
    ''' <summary>
    ''' Key of the current company; an empty value tells SalvaAB_AZIENDE to assign a new one.
    ''' </summary>
    Public CodAnaAzienda As String
    Public CartellaDtb As String
    Public Const ImportoMassimo As Long = 3000
    Public Const AnnoModello As Long = 2017
    Public Dato(0 To 31) As Object
    ''' <summary>
    ''' All four are String, because in VB.NET the As clause applies to every name in the list.
    ''' </summary>
    Public RisultatoRicerca, RisultatoRicerca1, RisultatoRicerca2, RisultatoRicerca3 As String
    Public CampoDOrdinamentoStampa, CampoOrdinamentoDaStampare As String
    Public AziendaAbaco As Boolean
    Public P852 As Boolean

    ' Salva un'azienda o una persona fisica nella tabella AB_AZIENDE. La chiave è il codice azienda.
    ' Salva in un solo colpo tutti i campi, compresi quelli opzionali che conterrano vuoti.
    Public Sub SalvaAB_AZIENDE(CF As String, PIVA As String, PERSONA As Boolean, _
                               COGNOME As String, NOME As String, DENOMINAZIONE As String, _
                               COMUNENASCITA As String, PRNASCITA As String, DATANASCITA As String, _
                               SESSO As String, TEL As String, EMAIL As String, _
                               RCF As String, RCODICECARICA As String, RCOGNOME As String, RNOME As String, _
                               RSESSO As String, RDATANASCITA As String, RCOMUNENASCITA As String, RPRNASCITA As String, _
                               RCFSOC As String, INTCF As String, ABACO As Boolean, CodiceAnaABACO As String)

        On Error GoTo GestioneErrori
        Dim RecApp As New ADODB.Recordset

        'Codice ciclico per identificazione dell'azienda associata ala  dichiarazione di intento
        If CodAnaAzienda = "" Then
            ' An imported record keeps the code it already has in the source archive; otherwise a
            ' fresh one is generated. Once set, CodAnaAzienda stays set, so later calls rewrite
            ' the same row until it is cleared.
            If ABACO Then
                CodAnaAzienda = CodiceAnaABACO
            Else
                CodAnaAzienda = CreaCodiceAzienda()
            End If
        End If

        '----------------------------------
        RecApp.Open("SELECT * FROM AB_AZIENDE WHERE CodiceAz= '" & FmtSQLPar(CodAnaAzienda) & "'", Base, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
        ' Opening by key with a dynamic optimistic cursor makes this an upsert: an existing row is
        ' edited in place, a missing one is appended, and the single Update below writes either
        ' case.
        If RecApp.EOF Then RecApp.AddNew()

        ' Written on both paths; for an existing row it writes back the same key.
        RecApp.Fields("CodiceAz").Value = CodAnaAzienda

        '-------------------------------

        RecApp.Fields("CF").Value = CF
        RecApp.Fields("PIVA").Value = PIVA

        RecApp.Fields("PERSONA").Value = PERSONA
        RecApp.Fields("COGNOME").Value = COGNOME
        RecApp.Fields("NOME").Value = NOME
        RecApp.Fields("DENOMINAZIONE").Value = DENOMINAZIONE

        RecApp.Fields("COMUNENASCITA").Value = COMUNENASCITA
        RecApp.Fields("PRNASCITA").Value = PRNASCITA
        RecApp.Fields("DATANASCITA").Value = DATANASCITA
        RecApp.Fields("SESSO").Value = SESSO
        RecApp.Fields("TEL").Value = TEL
        RecApp.Fields("EMAIL").Value = EMAIL

        RecApp.Fields("RCF").Value = RCF
        RecApp.Fields("RCODICECARICA").Value = RCODICECARICA
        RecApp.Fields("RCOGNOME").Value = RCOGNOME
        RecApp.Fields("RNOME").Value = RNOME
        RecApp.Fields("RSESSO").Value = RSESSO
        RecApp.Fields("RDATANASCITA").Value = RDATANASCITA
        RecApp.Fields("RCOMUNENASCITA").Value = RCOMUNENASCITA
        RecApp.Fields("RPRNASCITA").Value = RPRNASCITA
        RecApp.Fields("RCFSOC").Value = RCFSOC
        RecApp.Fields("INTCF").Value = INTCF
        RecApp.Fields("ABACO").Value = ABACO

        RecApp.Update()
        RecApp.Close()

        Exit Sub
GestioneErrori:

        Select Case GestioneERRORE(Err.Number, Err.Description, "SalvaAB_AZIENDE", False)
            Case "N" 'Non faccio niente
            Case "R"
                Resume Next
            Case "E"
                End
        End Select
    End Sub
    ' Crea il codice Azienda
    Public Function CreaCodiceAzienda() As String

        On Error GoTo GestioneErrori
        Dim Rec3 As New ADODB.Recordset
        Dim Cont As Integer

        Cont = 1
        ' The row count is the first candidate code, converted to text on assignment, e.g. 12 rows
        ' give "12".
        Rec3.Open("SELECT COUNT(*) FROM AB_AZIENDE", Base, , LockTypeEnum.adLockReadOnly)
        CreaCodiceAzienda = Rec3.Fields(0).Value
        Rec3.Close()
        ' Each pass probes the candidate, and on a clash it recounts and adds Cont, which grows by
        ' one each time. With 12 rows and codes 12 and 13 already taken, the candidates are 12,
        ' then 12+1=13, then 12+2=14, and 14 is returned.
        Do
            Rec3.Open("SELECT * FROM AB_AZIENDE WHERE CodiceAz='" & CreaCodiceAzienda & "'", Base, , LockTypeEnum.adLockReadOnly)
            If Rec3.EOF Then
                Rec3.Close()
                Exit Do
            End If
            Rec3.Close()
            Rec3.Open("SELECT COUNT(*) FROM AB_AZIENDE", Base, , LockTypeEnum.adLockReadOnly)
            CreaCodiceAzienda = (Rec3.Fields(0).Value) + Cont
            Cont = Cont + 1
            Rec3.Close()
        Loop
        Exit Function
GestioneErrori:

        Select Case GestioneERRORE(Err.Number, Err.Description, "CreaCodiceAzienda", False)
            Case "N" 'Non faccio niente
            Case "R"
                Resume Next
            Case "E"
                End
        End Select

        Exit Function
    End Function
    Public Function ArrotondaImporto(ByVal Importo As String) As String

        ' Empty or non-numeric input counts as zero.
        If Trim(Importo) = "" Then Importo = "0"
        If IsNumeric(Importo) = False Then Importo = "0"
        ' Amounts strictly between 0 and 1 are raised to 1, so a small positive amount never shows
        ' as zero; e.g. 0.4 gives 1.
        If CDec(Importo) > 0 And CDec(Importo) < 1 Then
            Importo = "1"
        End If
        ' CLng rounds to the nearest integer, sending halves to the even one (2.5 gives 2, 3.5
        ' gives 4). FormatNumber with 0 decimals then adds the current culture's group separators.
        ArrotondaImporto = FormatNumber(CLng(Importo), 0)
    End Function
    Public Function FormattaNumero(ByVal Importo As String) As String

        If Trim(Importo) = "" Then Importo = "0"
        If IsNumeric(Importo) = False Then Importo = "0"
        ' Same cleanup and rounding as ArrotondaImporto, but without the 0–1 bump or grouping; the
        ' Long comes back as plain text, e.g. 1234.6 gives "1235".
        FormattaNumero = CLng(Importo)
    End Function
    Public Sub ApriLink(ByVal ILink As String)
        Dim PathSystem As String
        Dim Pr As New Process
        PathSystem = System.Environment.GetFolderPath(Environment.SpecialFolder.System)
        Try
            Pr.StartInfo.FileName = (ILink) 'passo il comando stringa al process
            Pr.StartInfo.Arguments = "" 'eventuali argomenti
            ' With the shell deciding how to open it, ILink can be an executable, a document or a
            ' URL.
            Pr.StartInfo.UseShellExecute = True 'valorizzo con true per aprire con la shell di windows
            Pr.Start() 'avvio il processo
        Catch ex As Exception
            ' If the shell start throws, for instance because no program is associated, the
            ' Windows Open With dialog is shown for the same path.
            Pr.StartInfo.FileName = "rundll32.exe"
            Pr.StartInfo.Arguments = "shell32.dll,OpenAs_RunDLL " & ILink
            Pr.Start()
        End Try
    End Sub
    ' Verifica la versione demo/completa
    Public Function VersioneDemo() As Boolean
        Dim LicSKey As New SKeyLicenzaDI2017.Licenza
        ' The licence is read and checked before its flags are queried, the same sequence used in
        ' VersioneMultiaziendale.
        LicSKey.RecuperaLicenza()
        LicSKey.ControlloLicenza()
        VersioneDemo = LicSKey.RestuisciM15GG()
        ' When the flag is True, a licence form is shown modelessly and kept on top; the function
        ' returns the flag without waiting for the form.
        If LicSKey.RestuisciM15GG = True Then
            Dim frmL As New frmLicenza
            frmL.TipoMessaggio(True, False)
            frmL.Show()
            frmL.TopMost = True
        End If
        LicSKey = Nothing
    End Function
    ' Verifica la licenza multiaziendale.
    Public Function VersioneMultiaziendale() As Boolean
        Dim LicSKey As New SKeyLicenzaDI2017.Licenza
        LicSKey.RecuperaLicenza()
        LicSKey.ControlloLicenza()
        VersioneMultiaziendale = LicSKey.RestuisciMultiAzienda()
        ' This is the reverse of VersioneDemo: the form appears when the flag is False, with the
        ' other message type.
        If LicSKey.RestuisciMultiAzienda() = False Then
            Dim frmL As New frmLicenza
            frmL.TipoMessaggio(False, True)
            frmL.Show()
            frmL.TopMost = True
        End If
        LicSKey = Nothing
    End Function
    Public Sub LanciaLogDiAccesso()
        Dim Priorita, PathLiveUpdate, VersioneDriconos As String


        ' A stored priority of "0" disables the launch; a missing value reads as empty and lets it
        ' go ahead.
        Priorita = GetSetting("ElvaRo", "DI2017", "Priorità", "")
        If Priorita = "0" Then Exit Sub
        PathLiveUpdate = GetSetting("ElvaRo", "Costanti", "PathLiveUpdate", Environment.GetFolderPath(Environment.SpecialFolder.ProgramFiles) & "\WelvaNor\ElvaRo\")
        ' Reading with a default and saving straight back ensures the setting exists afterwards.
        SaveSetting("ElvaRo", "Costanti", "PathLiveUpdate", PathLiveUpdate)
        SaveSetting("ElvaRo", "InfoProgramma", "NomeProgramma", "DI2017")
        ' Major version followed by minor and revision, each padded to three digits, e.g. 1.2.5
        ' gives "1002005"; the build number is left out.
        VersioneDriconos = My.Application.Info.Version.Major & Format(My.Application.Info.Version.Minor, "000") & Format(My.Application.Info.Version.Revision, "000")
        SaveSetting("ElvaRo", "InfoProgramma", "RelProgramma", VersioneDriconos)
        ' The helper is started only if the file exists, and it is not awaited.
        If System.IO.File.Exists(PathLiveUpdate & "MondoAbacoLogAccesso.exe") Then
            ApriLink(PathLiveUpdate & "MondoAbacoLogAccesso.exe")
        End If
    End Sub
    ' Esegue l'LIVE UPDATE
    Public Sub ControlloAggiornamentoSito(ByVal Automatico As Boolean)
        Dim RecC As New ADODB.Recordset
        Dim Controllaggiornamento As Boolean
        Dim PathLiveUpdate, VersioneDriconos As String
        Dim Priorita As String


        Controllaggiornamento = False
        ' A priority of "0" forces manual mode, which skips the date gate below.
        Priorita = GetSetting("ElvaRo", "DI2017", "Priorità", "")
        Try
            'aggiunta la non presenza del tasto
            If Priorita = "0" Then Automatico = False
            'Solo in automatico viene controllata la data.
            If Automatico = True Then
                'controllo la data 
                RecC.Open("SELECT * FROM _COSTANTI WHERE CODICE='AGGIORNAMENTO'", Base, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                ' On the first automatic run the row is created with today's date and the check
                ' runs at once.
                If RecC.EOF Then
                    RecC.AddNew()
                    RecC.Fields("Codice").Value = "AGGIORNAMENTO"
                    RecC.Fields("descrizione").Value = CStr(CDate(FormatDateTime(Now, DateFormat.ShortDate)))
                    RecC.Update()
                    Controllaggiornamento = True
                Else
                    'controllo
                    If IsDate(RecC.Fields("descrizione").Value) = True Then
                        'se è diverso allora controllo l'aggiornamento
                        If CDate(FormatDateTime(Now, DateFormat.ShortDate)) > CDate(FormatDateTime(CDate(RecC.Fields("descrizione").Value), DateFormat.ShortDate)) Then 'Se la data odierna è maggiore
                            ' Both sides are cut to the short date, so the time of day is ignored
                            ' and the check runs at most once per calendar day. A stored value
                            ' that is not a date leaves the check off.
                            Controllaggiornamento = True
                        End If
                    End If
                End If
                RecC.Close()

            Else
                'Aggiorno esplicitamente. (Tasto sul programma)
                Controllaggiornamento = True
            End If

            If Controllaggiornamento = True Then
                ' Same settings setup as LanciaLogDiAccesso; then the updater is started and the
                ' stored date is moved to today.
                PathLiveUpdate = GetSetting("ElvaRo", "Costanti", "PathLiveUpdate", Environment.GetFolderPath(Environment.SpecialFolder.ProgramFiles) & "\WelvaNor\ElvaRo\")
                SaveSetting("ElvaRo", "Costanti", "PathLiveUpdate", PathLiveUpdate)
                SaveSetting("ElvaRo", "InfoProgramma", "NomeProgramma", "DI2017")
                VersioneDriconos = My.Application.Info.Version.Major & Format(My.Application.Info.Version.Minor, "000") & Format(My.Application.Info.Version.Revision, "000")
                SaveSetting("ElvaRo", "InfoProgramma", "RelProgramma", VersioneDriconos)
                If System.IO.File.Exists(PathLiveUpdate & "ElvaRo.exe") Then
                    ApriLink(PathLiveUpdate & "ElvaRo.exe")
                End If
                'Aggiorno la data
                RecC.Open("SELECT * FROM _COSTANTI WHERE CODICE='AGGIORNAMENTO'", Base, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                ' Only an existing row is refreshed. After a manual run where the row was never
                ' created, nothing is written, and the next automatic run creates it.
                If Not RecC.EOF Then
                    RecC.Fields("Codice").Value = "AGGIORNAMENTO"
                    RecC.Fields("descrizione").Value = CStr(CDate(FormatDateTime(Now, DateFormat.ShortDate)))
                    RecC.Update()
                End If
                RecC.Close()
            End If
        Catch ex As Exception
            ' Any error, from the database or from starting the process, is shown to the user
            ' instead of propagating.
            MsgBox(ex.Message, MsgBoxStyle.Information, "Controllo:")

        End Try
    End Sub
    ' Attende il numero di millisecondi indicato
    Public Sub Aspetta(ByVal Millisecondi As Long)

        ' This blocks the calling thread, so on the UI thread the window does not respond for that
        ' time.
        System.Threading.Thread.Sleep(Millisecondi)

    End Sub
    Public Function ControlloVersione(ByVal MajV As Integer, ByVal MinV As Integer, ByVal RevV As Integer, ByVal MajN As Integer, ByVal MinN As Integer, ByVal RevN As Integer, ByVal Minore As Boolean) As Boolean
        'Se minore = true: controllo true se la vecchia < di quella impostata come input
        Dim Verifica As Boolean
        Verifica = False

        ' A lower component counts only when no higher component is greater on the old side. Equal
        ' versions return False in both modes.
        If Minore = True Then
            'Controllo se la vecchia è minore della nuova
            If MajV < MajN Then GoTo Vero
            ' E.g. old 1.2.9 against new 1.3.0: majors are equal and 2 < 3, so True. Old 2.0.0
            ' against new 1.5.0 is False, because the greater old major blocks the minor rule.
            If MinV < MinN Then If Not (MajV > MajN) Then GoTo Vero
            If RevV < RevN Then If Not (MajV > MajN) Then If Not (MinV > MinN) Then GoTo Vero
        Else
            'Controllo se la vecchia è maggiore della nuova
            If MajN < MajV Then GoTo Vero
            If MinN < MinV Then If Not (MajN > MajV) Then GoTo Vero
            If RevN < RevV Then If Not (MajN > MajV) Then If Not (MinN > MinV) Then GoTo Vero
        End If
        GoTo Fine
Vero:
        Verifica = True
Fine:
        ControlloVersione = Verifica
    End Function
    Public Function DQ(ByVal DataVB As Date, Optional ByVal Formato As String = "MM/dd/yyyy", Optional ByVal TipoConnessione As String = "ACCESS") As String

        'Lo standard internazionale per mysql è AAAA/MM/GG
        'Access ok con statement; AAAA/MM/GG - MM/GG/AAAA, Non ok con GG/MM/AAAA anche se specificato il formato
        'Lo standard internazionale per SQL (Microsoft server) è MM/gg/yyyy

        If TipoConnessione = "ACCESS" Then
            ' Access reads date literals between # signs; other servers get a quoted string. With
            ' the default pattern, month comes before day, e.g. #03/05/2017# for 5 March 2017 when
            ' the culture's date separator is a slash.
            DQ = "#" & Format(DataVB, Formato) & "#"
        Else
            DQ = "'" & Format(DataVB, Formato) & "'"
        End If
    End Function
    Public Function FmtSQLPar(ByVal Par As String) As String
        Dim Cont As Integer

        ' Each single quote is doubled so the value can sit inside a '...' SQL literal. Cont then
        ' skips the inserted quote so it is not doubled again, and the length is read again at
        ' each step, as it grows. Example: l'Aquila becomes l''Aquila.
        Cont = 1
        Do While Cont <= Len(Par)
            If Mid(Par, Cont, 1) = "'" Then
                Par = Left(Par, Cont) & "'" & Mid(Par, Cont + 1)
                Cont = Cont + 1
            End If
            Cont = Cont + 1
        Loop
        FmtSQLPar = Par
    End Function
    Public Function CreateSchemaFile(ByVal sPath As String, ByVal sFileName As String, ByVal iNCampi As Integer) As Boolean
        Dim oSchema As System.IO.StreamWriter
        Dim iCont As Integer
        ' sPath must end with a backslash. Any existing schema.ini there is overwritten, and the
        ' text driver uses it to read sFileName as semicolon-delimited data, with no header row
        ' and every column as Text.
        oSchema = New System.IO.StreamWriter(sPath & "schema.ini")

        Using (oSchema)
            oSchema.WriteLine("[" & sFileName & "]")
            oSchema.WriteLine("ColNameHeader = False")
            oSchema.WriteLine("CharacterSet = ANSI")
            oSchema.WriteLine("Format = Delimited(;)")
            oSchema.WriteLine("MaxScanRows = 0")
            ' One entry per column, e.g. iNCampi 3 writes Col1, Col2 and Col3; with 0, only the
            ' section header and options are written.
            For iCont = 0 To iNCampi - 1
                oSchema.WriteLine("Col" & Format(iCont + 1) & "=Col" & Format(iCont + 1) & "  Text")

            Next iCont

            ' True is set only after every line is written; a write error propagates, since there
            ' is no handler here.
            CreateSchemaFile = True
            oSchema.Close()
        End Using
    End Function
    Public Function DaBooleanAX(ByVal Valore As Boolean) As String

        If Valore = True Then
            DaBooleanAX = "X"
        Else
            DaBooleanAX = ""

        End If
    End Function
    Public Function DaXABoolean(ByVal Valore As String) As Boolean

        ' Reverse of DaBooleanAX: only an exact uppercase "X" is True, so "x", " X" or an empty
        ' value all read as False.
        If Valore = "X" Then
            DaXABoolean = True
        Else
            DaXABoolean = False

        End If
    End Function
    Public Function ApriDBAbaco() As Boolean
        Dim ConnString, ServerSQL, DatabaseSQL, PathDB, TipoServer As String
        ApriDBAbaco = False
        ' Without a stored program folder, the archive is taken as not installed and False is
        ' returned without connecting.
        If GetSetting("AbaAziendale", "Costanti", "CartellaProgramma", "") = "" Then
            Exit Function
        End If
        TipoServer = GetSetting("AbaAziendale", "Costanti", "TipoServer", "ACCESS")
        ConnString = ""
        ServerSQL = ""
        DatabaseSQL = ""
        PathDB = ""
        ' The server type chooses between a Jet file database and a SQL Server catalogue, both
        ' located through stored settings.
        If TipoServer = "ACCESS" Then
            PathDB = GetSetting("AbaAziendale", "Costanti", "PathDBAccess", "")
            ServerSQL = ""
            DatabaseSQL = ""
            ConnString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & PathDB & ";Mode=ReadWrite|Share Deny None;Persist Security Info=False;Jet OLEDB:Database Password=<PASSWORD_DB>;"
        Else
            PathDB = ""
            ' Choosing the SQL path clears the stored Access path.
            SaveSetting("AbaAziendale", "Costanti", "PathDBAccess", "")
            ServerSQL = GetSetting("AbaAziendale", "Costanti", "NomeServerSQL", "")
            DatabaseSQL = GetSetting("AbaAziendale", "Costanti", "NomeDBSQL", "")
            ConnString = "Provider=sqloledb;Data Source=" & ServerSQL & ";Initial Catalog=" & DatabaseSQL & ";User Id=ABACOAZIENDALE;Password=<PASSWORD_DB>"
        End If
        BaseAbaco.ConnectionString = ConnString
        ' -1 leaves the open options unspecified. A failed Open raises out of the function, since
        ' it has no handler, so True is set only after a successful connection.
        BaseAbaco.Open("", "", "", -1)
        ApriDBAbaco = True
    End Function
    Public Function CercaCFPIVAInItem(ByVal ListaR As Janus.Windows.GridEX.GridEX, ByVal NColonnaPIVA As String, ValorePIVA As String, _
                                        ByVal NColonnaCF As String, ValoreCF As String) As Janus.Windows.GridEX.GridEXRow
        Dim Cont As Integer
        Dim grItemsC() As Janus.Windows.GridEX.GridEXRow = ListaR.GetDataRows()

        CercaCFPIVAInItem = Nothing


        On Error GoTo GestioneErrori
        CercaCFPIVAInItem = Nothing
        ' A linear scan that returns the first row whose two cells both equal the given values as
        ' text, or Nothing if no row matches. Column indexes arrive as strings and are converted
        ' with CInt.
        For Cont = 0 To grItemsC.Length - 1
            If CType(grItemsC(Cont).Cells(CInt(NColonnaPIVA)).Value, String) = ValorePIVA Then
                If CType(grItemsC(Cont).Cells(CInt(NColonnaCF)).Value, String) = ValoreCF Then
                    CercaCFPIVAInItem = grItemsC(Cont)
                    Exit For

                End If
            End If
        Next

        Exit Function
GestioneErrori:

        Select Case GestioneERRORE(Err.Number, Err.Description, "CercaCFPIVAInItem", False)
            Case "N" 'Non faccio niente
            Case "R"
                Resume Next
            Case "E"
                End
        End Select

        Exit Function
    End Function
    Public Function CercaRAGSOCInItem(ByVal ListaR As Janus.Windows.GridEX.GridEX, ByVal NColonnaRagSoc As String, ValoreRagSoc As String) As Janus.Windows.GridEX.GridEXRow
        Dim Cont As Integer
        Dim grItemsC() As Janus.Windows.GridEX.GridEXRow = ListaR.GetDataRows()

        CercaRAGSOCInItem = Nothing
        On Error GoTo GestioneErrori
        CercaRAGSOCInItem = Nothing
        ' Same first-match scan as CercaCFPIVAInItem, on a single column.
        For Cont = 0 To grItemsC.Length - 1
            If CType(grItemsC(Cont).Cells(CInt(NColonnaRagSoc)).Value, String) = ValoreRagSoc Then
                CercaRAGSOCInItem = grItemsC(Cont)
                Exit For
            End If
        Next

        Exit Function
GestioneErrori:

        Select Case GestioneERRORE(Err.Number, Err.Description, "CercaAnagInItem", False)
            Case "N" 'Non faccio niente
            Case "R"
                Resume Next
            Case "E"
                End
        End Select

        Exit Function
    End Function
    Public Sub Messaggio()

        ' Shows a fixed reminder and blocks until the user closes the box; it reads no data.
        MsgBox("Attenzione! I dati importati da Mondo Abaco devono essere controllati nel merito. In particolare verificare: " & Environment.NewLine &
               "- Partite IVA  e codici fiscali errati o mancanti" & Environment.NewLine &
               "- Acquisti di forniture di servizi da escludere (es. gas, energia elettrica, ecc...)" & Environment.NewLine &
               "- Corrispettivi e ricevute fiscali pari o superiori a 3600 euro" & Environment.NewLine &
               "- Operazioni particolari (San Marino e operazioni Intrastat)" & Environment.NewLine &
               "- Dati anagrafici soggetti non residenti da integrare", MsgBoxStyle.Information, "Controllo:")
    End Sub
    Public Function ProvinciaDaComune(Comune As String) As String


        On Error GoTo GestioneErrori
        Dim RecComuni As New ADODB.Recordset

        ProvinciaDaComune = ""
        ' Exact match on the municipality name after quotes are doubled. With several matches the
        ' first row returned is used; with none the result stays empty.
        RecComuni.Open("SELECT ProvinciaID FROM _Comuni WHERE Comune='" & FmtSQLPar(Comune) & "'", Base, , LockTypeEnum.adLockReadOnly)
        If Not RecComuni.EOF Then
            ' A NULL province also yields an empty string.
            If Not IsDBNull(RecComuni.Fields("ProvinciaID").Value) Then ProvinciaDaComune = RecComuni.Fields("ProvinciaID").Value
        End If
        RecComuni.Close()

        Exit Function
GestioneErrori:

        ' The cursor is reset so a wait cursor set by the caller does not stay on while the error
        ' box is shown.
        Windows.Forms.Cursor.Current = Windows.Forms.Cursors.Default
        Select Case GestioneERRORE(Err.Number, Err.Description, "ProvinciaDaComune", False)
            Case "N" 'Non faccio niente
            Case "R"
                Resume Next
            ' Here E does not end the program: like N, it falls through to the exit and returns an
            ' empty string.
            Case "E"
        End Select

        Exit Function
    End Function
    Public Function CodiceComuneDaComune(Comune As String) As String


        On Error GoTo GestioneErrori
        Dim RecComuni As New ADODB.Recordset

        CodiceComuneDaComune = ""
        ' Same lookup as ProvinciaDaComune, returning the CodiceFiscale column of the first
        ' matching municipality, or an empty string if there is none.
        RecComuni.Open("SELECT CodiceFiscale FROM _Comuni WHERE Comune='" & FmtSQLPar(Comune) & "'", Base, , LockTypeEnum.adLockReadOnly)
        If Not RecComuni.EOF Then
            CodiceComuneDaComune = RecComuni.Fields("CodiceFiscale").Value
        End If
        RecComuni.Close()

        Exit Function
GestioneErrori:

        Windows.Forms.Cursor.Current = Windows.Forms.Cursors.Default
        Select Case GestioneERRORE(Err.Number, Err.Description, "CodiceComuneDaPRComune", False)
            Case "N" 'Non faccio niente
            Case "R"
                Resume Next
            Case "E"
                End
        End Select

        Exit Function
    End Function

End Module
