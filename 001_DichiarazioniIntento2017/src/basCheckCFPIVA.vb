''' <summary>
''' Checks 16-character tax codes and 11-digit numeric VAT numbers by recomputing their check
''' character, and reads place of birth, birth date and sex back out of a 16-character code.
''' CheckCodFiscale hands any 11-digit numeric input to CheckPartitaIVA with country "IT", so both
''' kinds of code can be checked through one call. The three extraction functions return a fallback
''' (an empty string, or "M") when the trimmed code is not 16 characters long, and send runtime
''' errors to GestioneERRORE. ComuneNascitaDaCodiceFiscale also needs the connection held in Base,
''' since it looks the place code up in the _Comuni table.
''' </summary>
Module basCheckCFPIVA
    ''' <summary>
    ''' Returns True for an 11-digit numeric value that passes CheckPartitaIVA, or for a
    ''' 16-character code whose last character equals the letter recomputed from the first 15; any
    ''' other length gives False. Characters other than digits and A–Z match no Case, so they add
    ''' nothing to either sum instead of failing the check outright.
    ''' </summary>
    Function CheckCodFiscale(aValue As String) As Boolean

        Dim Cont As Integer
        Dim aChar As String
        Dim Pari As Long
        Dim Dispari As Long, Somma As Long
        Dim CodControllo As String = ""

        'assumo vero
        CheckCodFiscale = True
        ' The tables below list capitals only, so a code typed in lowercase is read as capitals.
        aValue = UCase(aValue)
        ' A numeric value of another length is not rejected here: it falls through to the length
        ' test below, so a 16-digit value is still checked as a 16-character code.
        If IsNumeric(aValue) Then
            If Len(aValue) = 11 Then
                CheckCodFiscale = CheckPartitaIVA(aValue, "IT")
                Exit Function
            End If
        End If

        'CF= 16 o 11 numerico
        If Len(aValue) <> 16 Then
            CheckCodFiscale = False
        Else
            If CheckCodFiscale Then
                'carattere di controllo

                Pari = 0
                ' Len - 1 is 15, so this covers positions 2, 4, ..., 14 and leaves out the check
                ' character at 16. Digits count at face value, and letters count by their place in
                ' the alphabet from 0, so A–J score the same as 0–9.
                For Cont = 2 To Len(aValue) - 1 Step 2
                    aChar = Mid(aValue, Cont, 1)
                    Select Case aChar
                        Case "0" : Pari = Pari + 0
                        Case "1" : Pari = Pari + 1
                        Case "2" : Pari = Pari + 2
                        Case "3" : Pari = Pari + 3
                        Case "4" : Pari = Pari + 4
                        Case "5" : Pari = Pari + 5
                        Case "6" : Pari = Pari + 6
                        Case "7" : Pari = Pari + 7
                        Case "8" : Pari = Pari + 8
                        Case "9" : Pari = Pari + 9
                        Case "A" : Pari = Pari + 0
                        Case "B" : Pari = Pari + 1
                        Case "C" : Pari = Pari + 2
                        Case "D" : Pari = Pari + 3
                        Case "E" : Pari = Pari + 4
                        Case "F" : Pari = Pari + 5
                        Case "G" : Pari = Pari + 6
                        Case "H" : Pari = Pari + 7
                        Case "I" : Pari = Pari + 8
                        Case "J" : Pari = Pari + 9
                        Case "K" : Pari = Pari + 10
                        Case "L" : Pari = Pari + 11
                        Case "M" : Pari = Pari + 12
                        Case "N" : Pari = Pari + 13
                        Case "O" : Pari = Pari + 14
                        Case "P" : Pari = Pari + 15
                        Case "Q" : Pari = Pari + 16
                        Case "R" : Pari = Pari + 17
                        Case "S" : Pari = Pari + 18
                        Case "T" : Pari = Pari + 19
                        Case "U" : Pari = Pari + 20
                        Case "V" : Pari = Pari + 21
                        Case "W" : Pari = Pari + 22
                        Case "X" : Pari = Pari + 23
                        Case "Y" : Pari = Pari + 24
                        Case "Z" : Pari = Pari + 25
                    End Select
                Next

                Dispari = 0
                ' Positions 1, 3, ..., 15 use a separate fixed table in which each digit scores
                ' the same as the letter in the same place (0 and A, 1 and B, 2 and C, ...).
                For Cont = 1 To Len(aValue) - 1 Step 2
                    aChar = Mid(aValue, Cont, 1)
                    Select Case aChar
                        Case "0" : Dispari = Dispari + 1
                        Case "1" : Dispari = Dispari + 0
                        Case "2" : Dispari = Dispari + 5
                        Case "3" : Dispari = Dispari + 7
                        Case "4" : Dispari = Dispari + 9
                        Case "5" : Dispari = Dispari + 13
                        Case "6" : Dispari = Dispari + 15
                        Case "7" : Dispari = Dispari + 17
                        Case "8" : Dispari = Dispari + 19
                        Case "9" : Dispari = Dispari + 21
                        Case "A" : Dispari = Dispari + 1
                        Case "B" : Dispari = Dispari + 0
                        Case "C" : Dispari = Dispari + 5
                        Case "D" : Dispari = Dispari + 7
                        Case "E" : Dispari = Dispari + 9
                        Case "F" : Dispari = Dispari + 13
                        Case "G" : Dispari = Dispari + 15
                        Case "H" : Dispari = Dispari + 17
                        Case "I" : Dispari = Dispari + 19
                        Case "J" : Dispari = Dispari + 21
                        Case "K" : Dispari = Dispari + 2
                        Case "L" : Dispari = Dispari + 4
                        Case "M" : Dispari = Dispari + 18
                        Case "N" : Dispari = Dispari + 20
                        Case "O" : Dispari = Dispari + 11
                        Case "P" : Dispari = Dispari + 3
                        Case "Q" : Dispari = Dispari + 6
                        Case "R" : Dispari = Dispari + 8
                        Case "S" : Dispari = Dispari + 12
                        Case "T" : Dispari = Dispari + 14
                        Case "U" : Dispari = Dispari + 16
                        Case "V" : Dispari = Dispari + 10
                        Case "W" : Dispari = Dispari + 22
                        Case "X" : Dispari = Dispari + 25
                        Case "Y" : Dispari = Dispari + 24
                        Case "Z" : Dispari = Dispari + 23
                    End Select
                Next

                Somma = Pari + Dispari

                ' These three steps leave Somma = (Pari + Dispari) mod 26. For example, a total of
                ' 160 gives Int(160 / 26) = 6, then 6 * 26 = 156, then 160 - 156 = 4.
                Somma = Int(Somma / 26)
                Somma = Somma * 26
                Somma = Pari + Dispari - Somma

                ' Somma is always in 0–25 here, so exactly one of these lines sets CodControllo;
                ' the remainder 4 from the example above maps to E.
                If Somma = 0 Then CodControllo = "A"
                If Somma = 1 Then CodControllo = "B"
                If Somma = 2 Then CodControllo = "C"
                If Somma = 3 Then CodControllo = "D"
                If Somma = 4 Then CodControllo = "E"
                If Somma = 5 Then CodControllo = "F"
                If Somma = 6 Then CodControllo = "G"
                If Somma = 7 Then CodControllo = "H"
                If Somma = 8 Then CodControllo = "I"
                If Somma = 9 Then CodControllo = "J"
                If Somma = 10 Then CodControllo = "K"
                If Somma = 11 Then CodControllo = "L"
                If Somma = 12 Then CodControllo = "M"
                If Somma = 13 Then CodControllo = "N"
                If Somma = 14 Then CodControllo = "O"
                If Somma = 15 Then CodControllo = "P"
                If Somma = 16 Then CodControllo = "Q"
                If Somma = 17 Then CodControllo = "R"
                If Somma = 18 Then CodControllo = "S"
                If Somma = 19 Then CodControllo = "T"
                If Somma = 20 Then CodControllo = "U"
                If Somma = 21 Then CodControllo = "V"
                If Somma = 22 Then CodControllo = "W"
                If Somma = 23 Then CodControllo = "X"
                If Somma = 24 Then CodControllo = "Y"
                If Somma = 25 Then CodControllo = "Z"

                If Right(aValue, 1) <> CodControllo Then
                    CheckCodFiscale = False
                End If

            End If
        End If

    End Function

    ''' <summary>
    ''' Odd positions 1–9 are summed as they are; even positions 2–10 are doubled and reduced to a
    ''' single digit. The digit at position 11 must bring the total up to the next multiple of 10.
    ''' Any StatoPiva other than "IT" gives True at the end whatever the digits are, and an empty
    ''' StatoPiva is treated as "IT".
    ''' </summary>
    Public Function CheckPartitaIVA(PIVA As String, Optional StatoPiva As String = "IT") As Boolean
        Dim vet(5) As Integer
        Dim vet1(5) As Integer

        Dim P As Decimal
        Dim Uscita(3) As Integer

        Dim i As Integer, k As Integer

        Dim vet3(1) As Integer

        CheckPartitaIVA = True
        ' With Resume Next, a CDec failure on non-numeric text raises nothing and leaves P at its
        ' default of 0, so the next test sets the result to False.
        On Error Resume Next
        P = CDec(PIVA)
        If StatoPiva = "" Then StatoPiva = "IT"
        'partiva diversa da 0
        If P = 0 Then CheckPartitaIVA = False
        ' Only a minimum length is enforced; the checksum reads positions 1 to 11 only.
        If Len(PIVA) < 11 Then CheckPartitaIVA = False
        'partiva numerica
        k = 1
        ' Only the odd positions are tested for digits in this loop.
        For i = 1 To 5
            If Not IsNumeric(Mid(PIVA, k, 1)) Then
                CheckPartitaIVA = False
            End If
            k = k + 2
        Next
        On Error GoTo 0
        ' The checksum runs only when all the earlier tests passed, so the implicit digit
        ' conversions below receive digit characters.
        If CheckPartitaIVA Then
            'partiva numerica
            k = 1
            For i = 1 To 5
                vet(i) = Mid(PIVA, k, 1)
                k = k + 2
            Next
            Uscita(1) = vet(1) + vet(2) + vet(3) + vet(4) + vet(5)
            k = 2
            For i = 1 To 5
                vet1(i) = Mid(PIVA, k, 1)
                k = k + 2
                ' Each even-position digit is doubled, for example 7 becomes 14.
                vet1(i) = vet1(i) + vet1(i)
If1:
                ' Two-digit results are replaced by the sum of their digits, so 14 becomes 1 + 4 =
                ' 5. A doubled digit is at most 18, so one pass always brings it below 10, and the
                ' GoTo never repeats.
                If vet1(i) > 9 Then
                    vet3(0) = Mid(vet1(i), 1, 1)

                    vet3(1) = Mid(vet1(i), 2, 1)
                    vet1(i) = vet3(0) + vet3(1)
                End If
                If vet1(i) > 9 Then GoTo If1
            Next
            Uscita(2) = vet1(1) + vet1(2) + vet1(3) + vet1(4) + vet1(5)
            Uscita(3) = Uscita(1) + Uscita(2)

            ' Ten terms of at most 9 give a total of at most 90, so the second character is the
            ' units digit; a total of 43 leaves 3.
            If Uscita(3) > 9 Then Uscita(3) = Mid(Uscita(3), 2, 1)

            ' The expected check digit is (10 - total mod 10) mod 10. A units digit of 3 gives 7,
            ' and a units digit of 0 gives 10, which the next line turns into 0.
            Uscita(3) = 10 - Uscita(3)

            If Uscita(3) = 10 Then Uscita(3) = 0

            vet3(0) = Mid(PIVA, 11, 1)

            If Uscita(3) = vet3(0) Then
                CheckPartitaIVA = True
            Else
                CheckPartitaIVA = False
            End If
        End If
        'p.iva estera
        If StatoPiva <> "IT" Then CheckPartitaIVA = True
    End Function

    ''' <summary>
    ''' Returns the Comune of the first _Comuni row whose CodiceFiscale equals characters 12–15 of
    ''' CF, or an empty string when no row matches or the trimmed CF is not 16 characters.
    ''' </summary>
    Public Function ComuneNascitaDaCodiceFiscale(ByVal CF As String) As String
        On Error GoTo errdef

        Dim CodCatastale As String
        Dim Rs As New ADODB.Recordset

        ComuneNascitaDaCodiceFiscale = ""
        If Len(Trim(CF)) = 16 Then
            CodCatastale = Mid(CF, 12, 4)
            ' Doubling single quotes keeps the code inside the SQL string literal. Only the first
            ' row is read, so a forward-only, read-only cursor is enough.
            Rs.Open("SELECT Comune FROM _Comuni WHERE CodiceFiscale='" & Replace(CodCatastale, "'", "''") & "'", Base, ADODB.CursorTypeEnum.adOpenForwardOnly, ADODB.LockTypeEnum.adLockReadOnly)
            If Not Rs.EOF Then
                ComuneNascitaDaCodiceFiscale = Rs.Fields("Comune").Value
            End If
            Rs.Close()
        End If
        Exit Function
errdef:

        Cursor.Current = Cursors.Default
        ' Any reply other than "N" from GestioneERRORE resumes at the statement after the one that
        ' failed. "N" falls through to End, which stops the whole application.
        If GestioneERRORE(Err.Number, Err.Description, "ComuneNascitaDaCodiceFiscale", False) <> "N" Then Resume Next
        End
    End Function

    ''' <summary>
    ''' Returns the birth date as day/month/four-digit-year, or an empty string when any of the
    ''' three parts cannot be read as a number.
    ''' </summary>
    Public Function DataNascitaDaCodiceFiscale(ByVal CF As String) As String
        On Error GoTo errdef

        Dim giorno As String
        Dim mese As String
        Dim anno As String

        DataNascitaDaCodiceFiscale = ""
        If Len(Trim(CF)) = 16 Then
            CF = UCase(CF)
            anno = Mid(CF, 7, 2)
            giorno = Mid(CF, 10, 2)
            If IsNumeric(giorno) Then
                ' A day above 40 has 40 subtracted, so "45" becomes "05". SessoDaCodiceFiscale
                ' reads the same offset as female.
                If CInt(giorno) > 40 Then giorno = Format(CInt(giorno) - 40, "00")
            End If
            ' Only these twelve letters stand for months. Any other letter gives "NO", which fails
            ' the numeric test below and makes the result empty.
            Select Case Mid(CF, 9, 1)
                Case "A"
                    mese = "01"
                Case "B"
                    mese = "02"
                Case "C"
                    mese = "03"
                Case "D"
                    mese = "04"
                Case "E"
                    mese = "05"
                Case "H"
                    mese = "06"
                Case "L"
                    mese = "07"
                Case "M"
                    mese = "08"
                Case "P"
                    mese = "09"
                Case "R"
                    mese = "10"
                Case "S"
                    mese = "11"
                Case "T"
                    mese = "12"
                Case Else
                    mese = "NO"
            End Select
            If IsNumeric(anno) Then
                ' The century is chosen by comparing with the last two digits of the current year.
                ' When the current year ends in 30, a code year of 45 goes to the 1900s and 12
                ' goes to the 2000s.
                If CInt(anno) > CInt(Mid(Year(Now), 3, 2)) Then
                    anno = "19" & anno
                Else
                    anno = "20" & anno
                End If
            Else
                anno = "NO"
            End If
            If IsNumeric(giorno) Then
                If IsNumeric(mese) Then
                    If IsNumeric(anno) Then
                        DataNascitaDaCodiceFiscale = giorno & "/" & mese & "/" & anno
                    End If
                End If
            End If
        End If
        Exit Function
errdef:

        Cursor.Current = Cursors.Default
        ' Unlike the other handlers, this one has no End: a reply of "N" just returns whatever
        ' result has been set so far.
        If GestioneERRORE(Err.Number, Err.Description, "DataNascitaDaCodiceFiscale", False) <> "N" Then Resume Next
    End Function

    ''' <summary>
    ''' Defaults to "M". It returns "F" only for a 16-character code whose day digits are numeric
    ''' and above 40, so a malformed code also reads as "M".
    ''' </summary>
    Public Function SessoDaCodiceFiscale(ByVal CF As String) As String
        On Error GoTo errdef

        Dim giorno As String

        SessoDaCodiceFiscale = "M"

        If Len(Trim(CF)) = 16 Then
            CF = UCase(CF)
            giorno = Mid(CF, 10, 2)
            If IsNumeric(giorno) Then
                If CInt(giorno) > 40 Then SessoDaCodiceFiscale = "F"
            End If

        End If

        Exit Function
errdef:
        Cursor.Current = Cursors.Default
        If GestioneERRORE(Err.Number, Err.Description, "SessoDaCodiceFiscale", False) <> "N" Then Resume Next
        End
    End Function

End Module
