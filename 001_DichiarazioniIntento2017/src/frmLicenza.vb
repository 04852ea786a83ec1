''' <summary>
''' A licence notice form: TipoMessaggio sets its message, the link opens a web page, and the button
''' hides the form, waits for a licence activation check, ends the program if no licence is found,
''' and otherwise closes and disposes the form.
''' </summary>
Public Class frmLicenza

    Public Sub TipoMessaggio(Demo As Boolean, MultiAziendale As Boolean)

        If Demo Then txtMessaggio.Text = "Versione demo, funzionalità non abilitata."
        ' When both flags are true this message replaces the demo one; when neither is true the
        ' text stays unchanged.
        If MultiAziendale Then txtMessaggio.Text = "Versione licenza demo o mono aziendale impossibile creare una nuova azienda."

    End Sub


    Private Sub LinkLabel1_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkSito.LinkClicked
        Call ApriLink("https://www.softwarehouse.example/prodotti/di/listino.aspx")
    End Sub


    'controllo licenza
    Private Sub PrimoControlloLicenza()

        Dim di As New RegistrazioneDI2017.clsRegistrazioneDI

        'richiesta di accesso al controllo licenza
        di.ControlloAttivazione(True)
        Cursor.Current = Cursors.Default
        ' DoEvents keeps the interface responsive while this loop waits for FinitoAttivazione to
        ' become true.
        Do Until di.FinitoAttivazione
            System.Windows.Forms.Application.DoEvents()
        Loop

        ' End stops the whole application at once, so the lines below run only when a licence is
        ' present.
        If di.PresenzaLicenza = False Then
            End
        End If
        di = Nothing

    End Sub

    Private Sub cmdCodice_Click(sender As System.Object, e As System.EventArgs) Handles cmdCodice.Click
        Me.Visible = False
        Call PrimoControlloLicenza()
        Me.Close()
        Me.Dispose()

    End Sub
End Class
