Public Class frmAbout
    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        ' The key prompt appears only while F10 has left the slider visible; otherwise OK just
        ' closes the form.
        If sldPriorita.Visible Then
            Dim chiave As String = InputBox("Chiave attivazione priorità", "Priorità aggiornamenti")
            If chiave = "LIVEUPDATE" Then
                ' Saved under the same application, section and key that Load reads, so the new
                ' level shows the next time the form opens.
                SaveSetting("ElvaRo", "DI2017", "Priorità", CStr(sldPriorita.Value))
                MsgBox("Variazione priorità accettata", MsgBoxStyle.Information, "Priorità")
            Else
                MsgBox("Variazione priorità NON accettata", MsgBoxStyle.Exclamation, "Priorità")
            End If
        End If
        Me.Close()
        Call MyBase.Dispose()
    End Sub

    Private Sub frmAbout_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyUp
        If e.KeyCode = System.Windows.Forms.Keys.F10 Then
            If Not sldPriorita.Visible Then
                sldPriorita.Visible = True
            Else
                sldPriorita.Visible = False
            End If
        End If
    End Sub

    Private Sub frmAbout_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Dim valore As String = GetSetting("ElvaRo", "DI2017", "Priorità", "")
        ' An empty value means nothing has been saved yet. Defaulting to 10 keeps CInt from
        ' failing on an empty string.
        If valore = "" Then valore = "10"

        sldPriorita.Value = CInt(valore)


        Version.Text = "Versione: " & My.Application.Info.Version.Major & "." & My.Application.Info.Version.Minor

        ' Shows the stored level, not the slider's live value. On a first run this gives
        ' "Versione: 1.0 - Livello: 10".
        Version.Text = Version.Text & " - Livello: " & valore

        Copyright.Text = My.Application.Info.Copyright
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        ApriLink("https://www.azienda.example")
    End Sub

    Private Sub LinkLabel2_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        ApriLink("mailto:info@azienda.example")
    End Sub

    Private Sub PushButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PushButton1.Click
        Dim sitoAssistenza As String = "https://www.azienda.example"

        ApriLink(sitoAssistenza)
    End Sub

End Class
