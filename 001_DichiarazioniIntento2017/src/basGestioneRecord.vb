Imports ADODB

Module basGestioneRecord

    ''' <summary>
    ''' The year the program works on.
    ''' </summary>
    Public Const ANNOLAVORO As Long = AnnoModello
    ''' <summary>
    ''' Passed by callers that go on with the next statement whatever the user answers.
    ''' </summary>
    Public Const ERR_CONTINUA As Boolean = True

    ' Mostra l'errore con numero, descrizione e routine e chiede se continuare: Sì risponde "R", No
    ' "N", Annulla "E". Con Continua mostra solo l'errore e risponde "N".
    Public Function GestioneERRORE(ByVal Numero As Integer, ByVal Descrizione As String, ByVal Routine As String, ByVal Continua As Boolean) As String
        Dim Testo As String = "Errore n. " & Numero & ": " & Descrizione & Environment.NewLine & "in " & Routine
        Cursor.Current = Cursors.Default
        If Continua Then
            MsgBox(Testo, MsgBoxStyle.Exclamation, "Controllo:")
            Return "N"
        End If
        Select Case MsgBox(Testo & Environment.NewLine & Environment.NewLine & "Continuare? (Annulla chiude il programma)", MsgBoxStyle.YesNoCancel Or MsgBoxStyle.Critical, "Errore")
            Case MsgBoxResult.Yes
                Return "R"
            Case MsgBoxResult.Cancel
                Return "E"
            Case Else
                Return "N"
        End Select
    End Function

    ' Porta un Dati2017 di una versione precedente alle colonne che il programma legge.
    Public Function Conversioni() As Boolean
        Dim Colonne(,) As String = {{"AB_MODELLO", "POST0103"}, {"AB_MODELLO", "Anomalia"}}
        Dim Rs As New ADODB.Recordset
        Dim Campo As ADODB.Field
        Dim i As Integer

        On Error GoTo GestioneErrori
        For i = 0 To Colonne.GetUpperBound(0)
            Rs.Open("SELECT * FROM " & Colonne(i, 0) & " WHERE 1=0", Base, CursorTypeEnum.adOpenForwardOnly, LockTypeEnum.adLockReadOnly)
            Campo = Nothing
            On Error Resume Next
            Campo = Rs.Fields(Colonne(i, 1))
            On Error GoTo GestioneErrori
            Rs.Close()
            If Campo Is Nothing Then
                Base.Execute("ALTER TABLE " & Colonne(i, 0) & " ADD COLUMN " & Colonne(i, 1) & " BIT NOT NULL DEFAULT 0")
            End If
        Next
        Conversioni = True
        Exit Function
GestioneErrori:
        Select Case GestioneERRORE(Err.Number, Err.Description, "Conversioni", False)
            Case "R"
                Resume Next
            Case "E"
                End
        End Select
    End Function

    ' Scrive la data digitata nella forma gg/mm/aaaa che le altre maschere salvano; vuota se non è una data.
    Public Sub FormattaDataDb(ByVal Casella As Janus.Windows.GridEX.EditControls.MaskedEditBox)
        If IsDate(Casella.Text) Then
            Casella.Text = Format(CDate(Casella.Text), "dd/MM/yyyy")
        Else
            Casella.Text = ""
        End If
    End Sub

End Module
