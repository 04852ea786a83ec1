' Loads the declarant company's identity, legal representative, contact and intermediary details
' into the form's labels when the form opens, and pre-ticks a checkbox from today's date in the
' constructor. The company row is read once from AB_AZIENDE by the module-level code CodAnaAzienda
' through the BASE connection, and the form's year is taken from ANNOLAVORO.
Imports RegistrazioneDI2017.basModulo
Imports ADODB
Imports DichiarazioniIntento2017.basModulo

Partial Public Class frmModello
    Inherits System.Windows.Forms.Form

    Private ControllaUscita As Boolean = True
    Private Anomalia As Boolean = False
    Private InviaFile As Boolean = False

    Public Sub New()
        InitializeComponent()

        ' DateSerial gives 1 March 2017 whatever the regional date order. The time of day is
        ' included, so all of 1 March counts as on or after.
        If Now >= DateSerial(2017, 3, 1) Then
            chkPOST0103.Checked = True
        Else
            chkPOST0103.Checked = False
        End If
    End Sub

    Private Sub frmModello_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        ' Any runtime error below jumps to Trattamento_Errore, which either resumes at the
        ' statement after the failing one or ends the application.
        On Error GoTo Trattamento_Errore


        tabModello.TabIndex = 0


        grpTipoModello.Text = "Numero dichiarazione per l'anno " & ANNOLAVORO
        lblANNODICHIARAZIONE.Text = ANNOLAVORO

        Dim rs As New ADODB.Recordset

        ' With an empty company code no query runs and every label keeps its designer text.
        If CodAnaAzienda <> "" Then
            ' Doubling apostrophes keeps the code inside the SQL literal, so A'B is sent as
            ' 'A''B'. A forward-only, read-only cursor is enough because the row is read once.
            rs.Open("SELECT * FROM AB_AZIENDE WHERE CodiceAZ='" & Replace(CodAnaAzienda, "'", "''") & "'", BASE, CursorTypeEnum.adOpenForwardOnly, LockTypeEnum.adLockReadOnly)
            ' EOF means no company matches; the labels stay unchanged and the recordset is just
            ' closed.
            If rs.EOF = False Then
                If IsDBNull(rs.Fields("CF").Value) = False Then lblCF.Text = rs.Fields("CF").Value
                If IsDBNull(rs.Fields("PIVA").Value) = False Then lblPIVA.Text = rs.Fields("PIVA").Value
                If IsDBNull(rs.Fields("Persona").Value) = False Then
                    ' A true Persona flag fills the personal-name and birth labels; false uses
                    ' DENOMINAZIONE; a null flag fills neither.
                    If rs.Fields("Persona").Value Then
                        If IsDBNull(rs.Fields("COGNOME").Value) = False Then lblDenominazione.Text = rs.Fields("COGNOME").Value
                        ' NOME is appended after a space, so a null COGNOME leaves the label's
                        ' previous text in front of the first name.
                        If IsDBNull(rs.Fields("NOME").Value) = False Then lblDenominazione.Text = lblDenominazione.Text & " " & rs.Fields("NOME").Value

                        If IsDBNull(rs.Fields("DATANASCITA").Value) = False Then lblDATANASCITA.Text = rs.Fields("DATANASCITA").Value
                        If IsDBNull(rs.Fields("COMUNENASCITA").Value) = False Then lblCOMUNENASCITA.Text = rs.Fields("COMUNENASCITA").Value
                        If IsDBNull(rs.Fields("PRNASCITA").Value) = False Then lblPRNASCITA.Text = rs.Fields("PRNASCITA").Value
                        If IsDBNull(rs.Fields("SESSO").Value) = False Then lblSESSO.Text = rs.Fields("SESSO").Value

                    Else
                        If IsDBNull(rs.Fields("DENOMINAZIONE").Value) = False Then lblDenominazione.Text = rs.Fields("DENOMINAZIONE").Value
                    End If
                End If
                If IsDBNull(rs.Fields("RCF").Value) = False Then lblRCF.Text = rs.Fields("RCF").Value
                If IsDBNull(rs.Fields("RCODICECARICA").Value) = False Then lblRCODICECARICA.Text = rs.Fields("RCODICECARICA").Value
                If IsDBNull(rs.Fields("RCFSOC").Value) = False Then lblRCFSOC.Text = rs.Fields("RCFSOC").Value

                If IsDBNull(rs.Fields("RCOGNOME").Value) = False Then lblRDenominazione.Text = rs.Fields("RCOGNOME").Value
                ' Built the same way as the company name: surname, then a space and the first
                ' name.
                If IsDBNull(rs.Fields("RNOME").Value) = False Then lblRDenominazione.Text = lblRDenominazione.Text & " " & rs.Fields("RNOME").Value

                If IsDBNull(rs.Fields("RSESSO").Value) = False Then lblRSESSO.Text = rs.Fields("RSESSO").Value
                If IsDBNull(rs.Fields("RDATANASCITA").Value) = False Then lblRDATANASCITA.Text = rs.Fields("RDATANASCITA").Value
                If IsDBNull(rs.Fields("RCOMUNENASCITA").Value) = False Then lblRCOMUNENASCITA.Text = rs.Fields("RCOMUNENASCITA").Value
                If IsDBNull(rs.Fields("RPRNASCITA").Value) = False Then lblRPRNASCITA.Text = rs.Fields("RPRNASCITA").Value

                If IsDBNull(rs.Fields("TEL").Value) = False Then lblTEL.Text = rs.Fields("TEL").Value
                If IsDBNull(rs.Fields("EMAIL").Value) = False Then lblEMAIL.Text = rs.Fields("EMAIL").Value

                If IsDBNull(rs.Fields("INTCF").Value) = False Then lblINTCF.Text = rs.Fields("INTCF").Value
                ' The status bar repeats whatever name was composed above.
                stbPanelLeftAna.Text = lblDenominazione.Text
            End If
            rs.Close()
        End If
        Exit Sub

Trattamento_Errore:
        ' Any answer other than "N" from GestioneERRORE skips the failing statement; "N" falls
        ' through to End.
        If GestioneERRORE(Err.Number, Err.Description, Me.Text & " frmModello_Load", False) <> "N" Then
            Resume Next
        End If
        End

    End Sub

End Class
