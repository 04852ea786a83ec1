Module basModulo

    ''' <summary>
    ''' Connessione della libreria di stampa: aperta da ApriDataBase a ogni stampa, chiusa e annullata
    ''' da IniziaStampa alla fine.
    ''' </summary>
    Public Base As ADODB.Connection
    ''' <summary>
    ''' Modalità prova: IniziaStampa la accende quando DichiarazioniIntento2017.sln si trova accanto al
    ''' programma, e allora ogni campo stampa il proprio indice.
    ''' </summary>
    Public Prova As Boolean

    ' Apre il database con la stringa di connessione del programma principale.
    Public Sub ApriDataBase(ByVal Connessione As String)
        Base = New ADODB.Connection
        Base.ConnectionString = Connessione
        Base.Open()
    End Sub

    ' Mostra l'errore con numero, descrizione e routine e chiede se continuare: Sì risponde "R"
    ' (riprende dall'istruzione successiva), No risponde "N". In questa libreria Continua è sempre False.
    Public Function GestioneERRORE(ByVal Numero As Integer, ByVal Descrizione As String, ByVal Routine As String, ByVal Continua As Boolean) As String
        Cursor.Current = Cursors.Default
        If MsgBox("Errore n. " & Numero & ": " & Descrizione & Environment.NewLine & "in " & Routine & Environment.NewLine & Environment.NewLine & "Continuare?", MsgBoxStyle.YesNo Or MsgBoxStyle.Critical, "Errore") = MsgBoxResult.Yes Then
            Return "R"
        End If
        Return "N"
    End Function

    ' Allinea a destra in Larghezza caratteri il numero con Decimali cifre decimali (un testo non
    ' numerico, anche vuoto, è solo allineato): "1234" con 15 e 0 dà 11 spazi e "1234".
    Public Function FormattaADestra(ByVal Testo As String, ByVal Larghezza As Integer, ByVal Decimali As Integer) As String
        If IsNumeric(Testo) Then Testo = FormatNumber(Testo, Decimali, TriState.True, TriState.False, TriState.False)
        Return Testo.PadLeft(Larghezza)
    End Function

End Module
