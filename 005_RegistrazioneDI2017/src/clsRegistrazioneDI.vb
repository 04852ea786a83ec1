''' <summary>
''' Joins the main program to the activation wizard. ControlloAttivazione opens frmAttivazioneLicenza
''' (modeless: the callers pump messages until FinitoAttivazione) when no valid licence is stored, or
''' always when asked; PresenzaLicenza then tells whether a valid licence is stored.
''' </summary>
Public Class clsRegistrazioneDI

    Private WithEvents FrmAttivazione As frmAttivazioneLicenza
    Private mFinitoAttivazione As Boolean

    Public ReadOnly Property FinitoAttivazione As Boolean
        Get
            Return mFinitoAttivazione
        End Get
    End Property

    Public ReadOnly Property PresenzaLicenza As Boolean
        Get
            Return LicenzaValida()
        End Get
    End Property

    Public Sub ControlloAttivazione(ByVal MostraSempre As Boolean)
        mFinitoAttivazione = False
        If MostraSempre = False AndAlso LicenzaValida() Then
            mFinitoAttivazione = True
            Exit Sub
        End If
        FrmAttivazione = New frmAttivazioneLicenza
        FrmAttivazione.Show()
    End Sub

    Private Sub FrmAttivazione_FormClosed(sender As Object, e As FormClosedEventArgs) Handles FrmAttivazione.FormClosed
        FrmAttivazione = Nothing
        mFinitoAttivazione = True
    End Sub

    ''' <summary>
    ''' A full licence of this machine, or a demo within its 15 days counted as the wizard counts them.
    ''' </summary>
    Private Function LicenzaValida() As Boolean
        Dim s As New SKeyLicenzaDI2017.Licenza
        Dim mRestante As Long
        s.RecuperaLicenza()
        s.ControlloLicenza()
        If s.mLicenza Then Return True
        If s.RestuisciM15GG Then
            mRestante = DateDiff(DateInterval.Day, Now, DateAdd(DateInterval.Day, 15, s.RestituiscimDataAttivazione))
            Return mRestante >= 0 And mRestante <= 15
        End If
        Return False
    End Function
End Class
