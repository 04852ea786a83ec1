' Stand-in for the licence server's activation web service (ServizioAttivazioniDI2017) that the
' activation wizard calls for online activation. The stand-in knows no licence key, so it refuses
' every one: it gives no activation code and answers "licenza non valida" (stato 1). It never
' activates a licence; the wizard then moves to phone activation.
Public Class ServizioAttivazioniDI2017

    Const LicenzaNonValida As Integer = 1

    'codice di attivazione della chiave per questa macchina: nessuno per una chiave sconosciuta
    Public Function CodiceAttivazione(ByVal CodiceMacchina As String, ByVal CodiceLicenza As String) As String
        Return ""
    End Function

    Public Function AttivaLicenza(ByVal CodiceMacchina As String, ByVal CodiceAttivazione As String, ByVal CodiceLicenza As String, ByVal DataAttivazione As Date, ByVal Attiva As Boolean) As Integer
        Return LicenzaNonValida
    End Function
End Class
