' Builds a three-sheet PDF declaration from PDF templates and then merges the sheets into one
' file. IniziaStampa checks that the templates exist and fills two string arrays, either from the
' AB_AZIENDE and AB_MODELLO tables or with test values. It then calls CreaFoglio1, CreaFoglio2 and
' CreaFoglio3, which write the values at fixed page coordinates. Each sheet goes through
' SalvaFile, which saves it to the TEMP folder and adds its path to the list view on FrmL.
' StampaDefinitivamente must be called afterwards: it merges the listed files in list order into a
' single PDF. frmProg is a progress form that both steps refresh.
Imports System.IO
Imports ADODB
Imports PDFCreatorPilotLib
Public Class clsStampaModello
    Private PDFPrincipale As New PDFCreatorPilotLib.PDFDocument4
    Private StrTmp As String = Environment.GetEnvironmentVariable("TEMP")
    Dim PathModelli As String = ""
    Dim FrmL As New frmLista
    Dim frmProg As New frmProgresso
    ''' <summary>
    ''' serve per controllare che cono presenti tutti i modelli
    ''' </summary>
    ''' <param name="Pathm">Percorso modelli PDF</param>
    ''' <returns>"risultato True se i modelli sono presenti"</returns>
    ''' <remarks>modellli presenti nella cartella  "Modelli"
    ''' 1.pdf
    ''' 2.pdf
    ''' 2_Ante0103.pdf
    ''' 3.pdf
    ''' </remarks>
    Private Function ControllaEsistenzaModelli(ByVal Pathm As String) As Boolean
        ' Checks the templates in the order 1, 2, 2_Ante0103, 3 and stops at the first missing
        ' file, so the result is True only when all four exist in Pathm.
        ControllaEsistenzaModelli = File.Exists(Pathm & "\1.pdf")
        If ControllaEsistenzaModelli = False Then
            Exit Function
        End If
        ControllaEsistenzaModelli = File.Exists(Pathm & "\2.pdf")
        If ControllaEsistenzaModelli = False Then
            Exit Function
        End If
        ControllaEsistenzaModelli = File.Exists(Pathm & "\2_Ante0103.pdf")
        If ControllaEsistenzaModelli = False Then
            Exit Function
        End If
        ControllaEsistenzaModelli = File.Exists(Pathm & "\3.pdf")
        If ControllaEsistenzaModelli = False Then
            Exit Function
        End If

    End Function
    ''' <summary>
    ''' Apre il form di attesa
    ''' </summary>
    Public Sub ApriFormAttesa()
        ' The progress form is shown without blocking; SalvaFile and the merge loop call Refresh
        ' on it so it repaints during their one-second pauses.
        frmProg.Show()
    End Sub
    ''' <summary>
    ''' Chiude il form di attesa
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub ChiudiFormAttesa()
        ' Call this only at the end: frmProg is created once with the object, and after Dispose
        ' the same instance cannot be shown again by ApriFormAttesa.
        frmProg.Close()
        frmProg.Dispose()
    End Sub
    ''' <summary>
    ''' Crea i fogli della dichiarazione dai modelli PDF
    ''' </summary>
    ''' <param name="Path">La cartella dove si trovano i modelli PDF</param>
    ''' <param name="Idc">ID salvato in locale</param>
    ''' <param name="ConnessioneVista">Connessione al DB</param>
    ''' <param name="CodiceAzienda">CoseAZ  in caso se non fosse settato il prova</param>
    ''' <returns></returns>
    Public Function IniziaStampa(Path As String, Idc As String, ConnessioneVista As String, CodiceAzienda As String) As Boolean
        ' D holds the sheet 2 values and Foglio3 the sheet 3 values, each slot tied to one fixed
        ' print position in CreaFoglio2 or CreaFoglio3; slot 0 of either array is never printed.
        Dim D(71) As String
        Dim Foglio3(13) As String
        Dim RsT As New ADODB.Recordset

        IniziaStampa = True
        On Error GoTo errori


        PDFPrincipale = Nothing

        PathModelli = Path

        ' Opens the connection that the queries below use as Base; it is closed at the end of this
        ' method or in the error handler.
        ApriDataBase(ConnessioneVista)
        FrmL.lstvLista.Items.Clear()
        ' Test mode is switched on when a solution file sits next to the executable; this method
        ' never sets Prova back to False, so it stays on for later calls.
        If File.Exists(Application.StartupPath & "\DichiarazioniIntento2017.sln") = True Then
            Prova = True
        End If


        ' When a template is missing, no sheet is created and the function returns False, but the
        ' connection is still closed below.
        IniziaStampa = ControllaEsistenzaModelli(PathModelli)
        If IniziaStampa = True Then
            ' Arrays are reference types, so SvuotaCampi clears these very arrays even though they
            ' are passed ByVal.
            SvuotaCampi(D, 0, 71)
            SvuotaCampi(Foglio3, 0, 13)

            If Prova = True Then
                ' In test mode each slot shows its own index as text (D(12) = "12"), except the
                ' slots overwritten with "X" or the sample amounts below. The data is then printed
                ' on the post-0103 template.
                For x As Integer = 0 To 71
                    D(x) = x
                Next
                D(9) = "X"
                D(20) = "X"
                D(28) = "X"
                For x As Integer = 29 To 52
                    D(x) = "X"
                Next
                D(53) = "X"
                D(54) = "X"
                D(57) = "100,11"
                D(58) = "100,12"
                D(70) = "X"
                For X As Integer = 0 To 13
                    Foglio3(X) = "X"
                Next

                ' The call order sets the page order: each call appends one file to the list on
                ' FrmL, and StampaDefinitivamente merges the files in list order.
                CreaFoglio1()
                CreaFoglio2(D, False)
                CreaFoglio3(Foglio3)
            Else

                'prendo causate anagrafiche
                RsT = New Recordset
                ' Single quotes in the company code are doubled so the value stays inside the SQL
                ' string literal; cursor type 1 and lock type 1 open a read-only keyset recordset.
                RsT.Open("SELECT * FROM AB_AZIENDE WHERE CodiceAz='" & Replace(CodiceAzienda, "'", "''") & "'", Base, 1, 1)
                If RsT.EOF = False Then
                    ' When no company row matches, slots 5–27 and Foglio3(9) stay empty and the
                    ' sheets are still produced with those fields blank.
                    D(5) = RsT("CF").Value
                    D(6) = RsT("PIVA").Value
                    D(7) = RsT("COGNOME").Value
                    ' Falls back to the company name when the surname is empty, so slot 7 holds
                    ' either a person's surname or a legal entity's name.
                    If Len(D(7)) = 0 Then
                        D(7) = RsT("DENOMINAZIONE").Value
                    End If
                    D(8) = RsT("NOME").Value
                    D(9) = RsT("SESSO").Value
                    If Len(RsT("DATANASCITA").Value) > 0 Then
                        ' Format with "00" pads day and month to two digits (5 becomes "05"),
                        ' while the year keeps all its digits (2017 stays "2017").
                        D(10) = Format(CDate(RsT("DATANASCITA").Value).Day, "00")
                        D(11) = Format(CDate(RsT("DATANASCITA").Value).Month, "00")
                        D(12) = Format(CDate(RsT("DATANASCITA").Value).Year, "00")
                    End If
                    D(13) = RsT("COMUNENASCITA").Value
                    D(14) = RsT("PRNASCITA").Value

                    D(15) = RsT("RCF").Value
                    D(16) = RsT("RCODICECARICA").Value
                    D(17) = RsT("RCFSOC").Value
                    D(18) = RsT("RCOGNOME").Value
                    D(19) = RsT("RNOME").Value
                    D(20) = RsT("RSESSO").Value
                    If Len(RsT("RDATANASCITA").Value) > 0 Then
                        D(21) = Format(CDate(RsT("RDATANASCITA").Value).Day, "00")
                        D(22) = Format(CDate(RsT("RDATANASCITA").Value).Month, "00")
                        D(23) = Format(CDate(RsT("RDATANASCITA").Value).Year, "00")
                    End If
                    D(24) = RsT("RCOMUNENASCITA").Value
                    D(25) = RsT("RPRNASCITA").Value
                    D(26) = RsT("TEL").Value
                    D(27) = RsT("EMAIL").Value
                    Foglio3(9) = RsT("INTCF").Value

                End If
                RsT.Close
                RsT = Nothing

                ' Defaults to the pre-0103 template, which is also what is used when no AB_MODELLO
                ' row matches.
                Dim A0103 As Boolean = True
                'TESTATA
                RsT = New Recordset
                ' Val turns Idc into a number, so text like "12abc" queries ID 12 and non-numeric
                ' text queries ID 0.
                RsT.Open("SELECT * FROM AB_MODELLO WHERE ID=" & Val(Idc) & " AND CODICEAZ='" & Replace(CodiceAzienda, "'", "''") & "'", Base, 1, 1)
                If RsT.EOF = False Then
                    If RsT("POST0103").Value Then
                        A0103 = False
                    Else
                        A0103 = True
                    End If
                    D(1) = RsT("numero").Value
                    D(2) = RsT("anno").Value
                    If RsT("INTEGRATIVA").Value = True Then D(28) = "X"
                    ' Protocol 1 is split into single characters for slots 29 to 45 (at most 17),
                    ' and each character is printed in its own box on sheet 2.
                    If Len(RsT("PROTOCOLLO1").Value) > 0 Then
                        Dim PosI As Short = 29
                        For x = 1 To Len(RsT("PROTOCOLLO1").Value)
                            If x > 17 Then Exit For
                            D(PosI) = Mid(RsT("PROTOCOLLO1").Value, x, 1)
                            PosI = PosI + 1
                        Next
                    End If

                    ' Protocol 2 fills slots 47 to 52 with at most 6 characters; a 9-character
                    ' value loses its last 3.
                    If Len(RsT("PROTOCOLLO2").Value) > 0 Then
                        Dim PosI As Short = 47
                        For x = 1 To Len(RsT("PROTOCOLLO2").Value)
                            If x > 6 Then Exit For
                            D(PosI) = Mid(RsT("PROTOCOLLO2").Value, x, 1)
                            PosI = PosI + 1
                        Next
                    End If
                    If RsT("ACQUISTI").Value = True Then
                        D(53) = "X"
                    End If
                    If RsT("IMPORTAZIONI").Value = True Then
                        D(54) = "X"

                    End If
                    D(55) = RsT("ANNODICHIARAZIONE").Value
                    D(56) = RsT("DESCRIZIONEMERCE").Value
                    D(57) = RsT("IMPOPERAZIONE").Value
                    D(58) = RsT("IMPFINOACONCORRENZA").Value
                    If Len(RsT("PERIODODA").Value) > 0 Then
                        D(59) = Format(CDate(RsT("PERIODODA").Value).Day, "00")
                        D(60) = Format(CDate(RsT("PERIODODA").Value).Month, "00")
                        D(61) = Format(CDate(RsT("PERIODODA").Value).Year, "00")
                    End If
                    If Len(RsT("PERIODOA").Value) > 0 Then
                        D(62) = Format(CDate(RsT("PERIODOA").Value).Day, "00")
                        D(63) = Format(CDate(RsT("PERIODOA").Value).Month, "00")
                        D(64) = Format(CDate(RsT("PERIODOA").Value).Year, "00")
                    End If
                    If RsT("DOGANA").Value = True Then
                        D(65) = "X"
                    End If
                    D(66) = RsT("DESTCF").Value
                    D(67) = RsT("DESTPIVA").Value
                    D(68) = RsT("DESTCOGNOME").Value
                    If Len(D(68)) = 0 Then
                        D(68) = RsT("DESTDENOMINAZIONE").Value
                    End If
                    D(69) = RsT("DESTNOME").Value
                    D(70) = RsT("DESTSESSO").Value
                    D(71) = RsT("FIRMAST").Value

                    ' Only the values "1" and "2" tick a box; any other value leaves both
                    ' Foglio3(1) and Foglio3(2) empty.
                    Select Case RsT("TIPOPLAFON").Value
                        Case "1"
                            Foglio3(1) = "X"
                        Case "2"
                            Foglio3(2) = "X"
                    End Select

                    If RsT("DICIVAPRESENTATA").Value = True Then Foglio3(3) = "X"
                    If RsT("ESPORTAZIONI").Value = True Then Foglio3(4) = "X"
                    If RsT("CESSIONIINTRA").Value = True Then Foglio3(5) = "X"
                    If RsT("CESSIONISANMARINO").Value = True Then Foglio3(6) = "X"
                    If RsT("OPASSIMILATE").Value = True Then Foglio3(7) = "X"
                    If RsT("OPSTRAORDINARIE").Value = True Then Foglio3(8) = "X"

                    If Len(RsT("DATAIMPEGNO").Value) > 0 Then
                        Foglio3(10) = Format(CDate(RsT("DATAIMPEGNO").Value).Day, "00")
                        Foglio3(11) = Format(CDate(RsT("DATAIMPEGNO").Value).Month, "00")
                        Foglio3(12) = Format(CDate(RsT("DATAIMPEGNO").Value).Year, "00")

                    End If
                    Foglio3(13) = RsT("FIRMASTINT").Value
                End If
                RsT.Close
                RsT = Nothing

                ' Same order as the test branch; A0103 picks the template and layout used for
                ' sheet 2.
                CreaFoglio1()
                CreaFoglio2(D, A0103)
                CreaFoglio3(Foglio3)
            End If
        End If

        ' The connection opened by ApriDataBase is released on the normal path.
        Base.Close
        Base = Nothing
        Cursor.Current = Cursors.Default
        Exit Function
errori:
        ' Unless the handler answers "N", execution continues after the failing statement. On "N"
        ' the function returns its current value, and the connection is closed with its recordset.
        If GestioneERRORE(Err.Number, Err.Description, "InizioStampa", False) <> "N" Then
            Resume Next
        End If
        If Not Base Is Nothing Then Base.Close : Base = Nothing
        Cursor.Current = Cursors.Default
    End Function

    ''' <summary>
    ''' Fuinzione che compone gli strumenti in un documento PDF 00
    ''' </summary>
    ''' <param name="NomeFile">Nome assegnato al file</param>
    ''' <param name="CartellaDestinazioneSingoliFile"></param>
    ''' <param name="StampaSingola"></param>
    ''' <remarks></remarks>
    Public Sub StampaDefinitivamente(Optional ByVal NomeFile As String = "", Optional ByVal CartellaDestinazioneSingoliFile As String = "",
                                     Optional ByVal StampaSingola As Boolean = False)
        ' Merges the sheet files collected by IniziaStampa, so it needs a previous IniziaStampa
        ' call on the same object; errors go to GestioneERRORE, and unless it answers "N"
        ' execution continues with the next statement.
        On Error GoTo errori
        Dim P As Process = New Process()
        Dim DesktopPath As String = Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory)
        Dim Contatore As Integer = 1
        Dim N As String = ""
        Dim P1 As String
        Dim tmp As String = NomeFile
        ' Without a name the file is saved to the desktop as Modello_DI_2017.pdf; a name without a
        ' folder also goes to the desktop, with ".pdf" added.
        If Len(NomeFile) = 0 Then
            NomeFile = DesktopPath & "\Modello_DI_2017.pdf"
        Else
            If CartellaDestinazioneSingoliFile = "" Then
                NomeFile = DesktopPath & "\" & NomeFile & ".pdf"
            Else
                NomeFile = CartellaDestinazioneSingoliFile & "\" & NomeFile & ".pdf"
            End If
        End If
        tmp = NomeFile
        ' Never overwrites: each retry rebuilds the name from the first candidate, so an existing
        ' "X.pdf" gives "X- Copia(1).pdf", then "X- Copia(2).pdf", until a name is free.
        Do
            If File.Exists(NomeFile) = False Then Exit Do
            N = Path.GetFileName(tmp)

            N = Replace(N, ".pdf", "")
            P1 = Path.GetDirectoryName(tmp) & "\"

            NomeFile = P1 & N & "- Copia(" & Contatore & ").pdf"
            Contatore = Contatore + 1
        Loop

        ' With no sheet files listed (for example when a template was missing), nothing is
        ' written.
        If FrmL.lstvLista.Items.Count = 0 Then
            MsgBox("Nessuna stampa creata", vbInformation, "Controllo:")
            Exit Sub
        End If
        ' li unisco

        PDFPrincipale = New PDFCreatorPilotLib.PDFDocument4
        PDFPrincipale.SetLicenseData("YOUR_LICENSE_NAME", "YOUR_LICENSE_KEY")
        ' The first listed file becomes the base document and the others are appended in list
        ' order; the one-second pause per file makes merging n files take about n−1 seconds.
        PDFPrincipale.Open(FrmL.lstvLista.Items(0).Text)
        For x As Integer = 1 To FrmL.lstvLista.Items.Count - 1
            PDFPrincipale.Append(FrmL.lstvLista.Items(x).Text)
            Threading.Thread.Sleep(1000)
            frmProg.Refresh()
        Next

        ' After saving, the list form is closed and disposed, which ends its list of temporary
        ' sheet files.
        PDFPrincipale.SaveToFile(NomeFile)
        'distruggo modelli
        FrmL.Close()
        FrmL.Dispose()

        ' Only a single print offers to open the result, through the shell's default handler for
        ' PDF files.
        If StampaSingola = True Then
            If MsgBox("Il file PDF è stato salvato nella cartella " & NomeFile & ". Vuoi aprile il file?", vbYesNo + vbQuestion + vbDefaultButton2, "Creazione file ultimata") = vbYes Then
                P.StartInfo.FileName = NomeFile
                P.StartInfo.Arguments = ""
                P.StartInfo.UseShellExecute = True
                P.Start()
            End If
        End If


        Exit Sub
errori:
        If GestioneERRORE(Err.Number, Err.Description, "StampaDefinitivamente", False) <> "N" Then
            Resume Next
        End If
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Salva File
    ''' </summary>
    ''' <param name="Foglio">Documento PDF del foglio</param>
    Private Sub SalvaFile(ByVal Foglio As PDFCreatorPilotLib.PDFDocument4)
        Dim N As String = ""
        Dim VoceFoglio As New ListViewItem
        Dim IndiceFoglio As New ListViewItem.ListViewSubItem
        On Error GoTo errori

        ' The file name is the current date and time as text, with separators and spaces removed;
        ' for example "12/03/2017 14:05:09" gives "12032017140509PDF00.pdf" in the TEMP folder.
        N = Now()
        N = Replace(N, "/", "")
        N = Replace(N, "\", "")
        N = Replace(N, ":", "")
        N = Replace(N, ".", "")
        N = Replace(N, " ", "")
        N = Trim(N) & "PDF00.pdf"

        N = StrTmp & "\" & N
        ' Any file already saved under the same name is deleted first, so the save never fails
        ' because the file exists.
        If File.Exists(N) = True Then
            Kill(N)
        End If
        Foglio.SaveToFile(N)

        VoceFoglio.Text = N
        ' The index is taken before the item is added, so the first sheet gets "000", the second
        ' "001", and so on.
        IndiceFoglio.Text = Format(FrmL.lstvLista.Items.Count, "000")
        VoceFoglio.SubItems.Add(IndiceFoglio)
        FrmL.lstvLista.Items.Add(VoceFoglio)
        ' Returns once the saved file is visible on disk, or after five seconds when it never
        ' appears, as when saving failed and the handler resumed here.
        Dim Limite As Date = Now.AddSeconds(5)
        Do 'controllo se il file è stato salvato
            If File.Exists(N) = True Then
                Exit Do
            End If

        Loop Until Now > Limite
        ' Because the name is built from the time to the second, this pause keeps the next sheet
        ' saved in the same run from computing the same name and deleting this one.
        Threading.Thread.Sleep(1000)
        frmProg.Refresh()

        Exit Sub
errori:
        If GestioneERRORE(Err.Number, Err.Description, "SalvaFile", False) <> "N" Then
            Resume Next
        End If
        Cursor.Current = Cursors.Default
    End Sub
    ''' <summary>
    ''' Svuoto il campo
    ''' </summary>
    ''' <param name="DatoS"></param>
    ''' <param name="Da"></param>
    ''' <param name="L"></param>
    ''' <remarks></remarks>
    Private Sub SvuotaCampi(ByVal DatoS() As String, ByVal Da As Short, ByVal L As Short)
        ' Runs from Da to L inclusive; in test mode the fields are filled with "X" instead of
        ' being emptied, so every unfilled box is visible on the output.
        Dim Zx As Short
        If Prova = True Then
            For Zx = Da To L
                DatoS(Zx) = "X"
            Next Zx
        Else
            For Zx = Da To L
                DatoS(Zx) = ""
            Next Zx
        End If
    End Sub
    ''' <summary>
    ''' Creo foglio 1
    ''' </summary>
    Public Sub CreaFoglio1()
        ' Sheet 1 has no data: the template is opened and saved unchanged, which puts it first in
        ' the merge list.
        Dim Foglio As New PDFCreatorPilotLib.PDFDocument4
        Foglio.SetLicenseData("YOUR_LICENSE_NAME", "YOUR_LICENSE_KEY")
        Foglio.Open(PathModelli & "\1.pdf")
        SalvaFile(Foglio)


    End Sub
    ''' <summary>
    ''' Creo Foglio 2 nella forma 00
    ''' </summary>
    ''' <param name="Dato">compila campi</param>
    ''' <param name="Ante0103">indica se la stampa viene fatta con ante o post</param>
    ''' <remarks></remarks>
    Public Sub CreaFoglio2(ByVal Dato() As String, ByVal Ante0103 As Boolean)
        Dim X As Integer
        Dim Foglio As New PDFCreatorPilotLib.PDFDocument4
        Foglio.SetLicenseData("YOUR_LICENSE_NAME", "YOUR_LICENSE_KEY")
        ' True selects the pre-0103 template; the same flag selects below which layout the lower
        ' fields are printed with.
        If Ante0103 = True Then
            Foglio.Open(PathModelli & "\2_Ante0103.pdf")
        Else
            Foglio.Open(PathModelli & "\2.pdf")
        End If

        ' Every value on the sheet uses this font at size 8, and coordinates are fixed page
        ' positions on the chosen template.
        X = Foglio.AddFont("Lucida Console")
        Foglio.UseFont(X, 8)
        Foglio.ShowTextAt(456, 87, Dato(1))
        Foglio.ShowTextAt(523, 87, Dato(2))

        Foglio.ShowTextAt(120, 183, Dato(5))
        Foglio.ShowTextAt(360, 183, Dato(6))
        Foglio.ShowTextAt(120, 219, Dato(7))
        Foglio.ShowTextAt(360, 219, Dato(8))
        Foglio.ShowTextAt(552, 220, Dato(9))
        Foglio.ShowTextAt(129, 255, Dato(10))
        Foglio.ShowTextAt(158, 255, Dato(11))
        Foglio.ShowTextAt(194, 255, Dato(12))
        Foglio.ShowTextAt(242, 255, Dato(13))
        Foglio.ShowTextAt(532, 255, Dato(14))


        Foglio.ShowTextAt(120, 291, Dato(15))
        Foglio.ShowTextAt(360, 291, Dato(16))
        Foglio.ShowTextAt(409, 291, Dato(17))
        Foglio.ShowTextAt(120, 326, Dato(18))
        Foglio.ShowTextAt(360, 326, Dato(19))
        Foglio.ShowTextAt(552, 327, Dato(20))
        Foglio.ShowTextAt(129, 362, Dato(21))
        Foglio.ShowTextAt(158, 362, Dato(22))
        Foglio.ShowTextAt(194, 362, Dato(23))
        Foglio.ShowTextAt(242, 362, Dato(24))
        Foglio.ShowTextAt(532, 362, Dato(25))
        Foglio.ShowTextAt(157, 399, Dato(26))
        Foglio.ShowTextAt(277, 399, Dato(27))


        Foglio.ShowTextAt(157, 434, Dato(28))
        Foglio.ShowTextAt(222, 434, Dato(29))

        ' Prints slots 30 to 45 at 14-point steps after slot 29 at 222, so slot 30 goes at 236 and
        ' slot 45 at 446, one character per box.
        Dim P As Short = 222
        Dim pV As Short = 29
        Dim A As String
        Dim B As String
        For X = 2 To 17
            P = P + 14
            pV = pV + 1
            Foglio.ShowTextAt(P, 434, Dato(pV))
        Next
        ' Protocol 2 starts at 482 and its slots 48 to 52 follow at 14-point steps, ending at 552;
        ' slot 46 is not printed.
        Foglio.ShowTextAt(482, 434, Dato(47))
        P = 482
        pV = 47
        For X = 1 To 5
            P = P + 14
            pV = pV + 1
            Foglio.ShowTextAt(P, 434, Dato(pV))
        Next

        Foglio.ShowTextAt(545, 459, Dato(53))
        Foglio.ShowTextAt(167, 476, Dato(54))
        Foglio.ShowTextAt(306, 476, Dato(55))
        Foglio.ShowTextAt(225, 505, Dato(56))

        A = ""
        B = ""
        ' The amount is split at its first comma into the integer part and at most two decimals:
        ' "100,11" gives "100" and "11", "12,5" gives "12" and "5", "1500" gives "1500" and "00".
        If Len(Dato(57)) > 0 Then
            P = InStr(1, Dato(57), ",")
            If P > 0 Then
                A = Mid(Dato(57), 1, P - 1)
                B = Mid(Dato(57), P + 1, 2)
            Else
                A = Dato(57)
                B = "00"
            End If
        End If

        ' The integer part goes through FormattaADestra with 15 and 0 and is printed before the
        ' decimals box at 354.
        Foglio.ShowTextAt(270, 543, FormattaADestra(A, 15, 0))
        Foglio.ShowTextAt(354, 543, B)


        A = ""
        B = ""
        If Len(Dato(58)) > 0 Then
            P = InStr(1, Dato(58), ",")
            If P > 0 Then
                A = Mid(Dato(58), 1, P - 1)
                B = Mid(Dato(58), P + 1, 2)
            Else
                A = Dato(58)
                B = "00"
            End If
        End If
        Foglio.ShowTextAt(270, 568, FormattaADestra(A, 15, 0))
        Foglio.ShowTextAt(354, 568, B)
        ' The pre-0103 layout prints the period dates (slots 59 to 64) and places the fields after
        ' them 26 points lower; the other layout never prints slots 59 to 64.
        If Ante0103 = True Then
            Foglio.ShowTextAt(281, 590, Dato(59))
            Foglio.ShowTextAt(308, 590, Dato(60))
            Foglio.ShowTextAt(340, 590, Dato(61))
            Foglio.ShowTextAt(416, 590, Dato(62))
            Foglio.ShowTextAt(442, 590, Dato(63))
            Foglio.ShowTextAt(476, 590, Dato(64))
            Foglio.ShowTextAt(120, 616, Dato(65))
            Foglio.ShowTextAt(122, 663, Dato(66))
            Foglio.ShowTextAt(360, 663, Dato(67))
            Foglio.ShowTextAt(122, 698, Dato(68))
            Foglio.ShowTextAt(360, 698, Dato(69))
            Foglio.ShowTextAt(550, 700, Dato(70))
            Foglio.ShowTextAt(388, 729, Dato(71))


        Else
            Foglio.ShowTextAt(120, 590, Dato(65))
            Foglio.ShowTextAt(122, 637, Dato(66))
            Foglio.ShowTextAt(360, 637, Dato(67))
            Foglio.ShowTextAt(122, 672, Dato(68))
            Foglio.ShowTextAt(360, 672, Dato(69))
            Foglio.ShowTextAt(550, 674, Dato(70))
            Foglio.ShowTextAt(388, 703, Dato(71))
        End If



        SalvaFile(Foglio)

    End Sub
    ''' <summary>
    ''' Creo Foglio 3 nella forma 00
    ''' </summary>
    ''' <param name="Dato">compila campi</param>
    Public Sub CreaFoglio3(ByVal Dato() As String)
        Dim X As Integer
        Dim Foglio As New PDFCreatorPilotLib.PDFDocument4
        Foglio.SetLicenseData("YOUR_LICENSE_NAME", "YOUR_LICENSE_KEY")
        Foglio.Open(PathModelli & "\3.pdf")
        ' Prints Foglio3 slots 1 to 13 on the sheet 3 template at fixed positions in the same font
        ' and size as sheet 2, then saves it as the last page.
        X = Foglio.AddFont("Lucida Console")
        Foglio.UseFont(X, 8)
        'scrrivo
        Foglio.ShowTextAt(156, 111, Dato(1))
        Foglio.ShowTextAt(250, 111, Dato(2))
        Foglio.ShowTextAt(250, 146, Dato(3))
        Foglio.ShowTextAt(146, 180, Dato(4))
        Foglio.ShowTextAt(241, 180, Dato(5))
        Foglio.ShowTextAt(336, 180, Dato(6))
        Foglio.ShowTextAt(429, 180, Dato(7))
        Foglio.ShowTextAt(523, 180, Dato(8))
        ' Slot 9 is the only sheet 3 value read from the company record; the others come from the
        ' AB_MODELLO row.
        Foglio.ShowTextAt(121, 217, Dato(9))
        Foglio.ShowTextAt(126, 256, Dato(10))
        Foglio.ShowTextAt(156, 256, Dato(11))
        Foglio.ShowTextAt(195, 256, Dato(12))
        Foglio.ShowTextAt(364, 252, Dato(13))
        SalvaFile(Foglio)


    End Sub
End Class
