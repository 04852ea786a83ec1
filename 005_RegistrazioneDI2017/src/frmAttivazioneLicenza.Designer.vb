<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAttivazioneLicenza
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAttivazioneLicenza))
        Me.cmdNext = New System.Windows.Forms.Button()
        Me.cmdExit = New System.Windows.Forms.Button()
        Me.grp1 = New System.Windows.Forms.GroupBox()
        Me.txtLicenza = New System.Windows.Forms.TextBox()
        Me.lblAttivaLicenza = New System.Windows.Forms.Label()
        Me.optAcquista = New System.Windows.Forms.RadioButton()
        Me.optAttivazione = New System.Windows.Forms.RadioButton()
        Me.optTipoLicenza30 = New System.Windows.Forms.RadioButton()
        Me.grp2 = New System.Windows.Forms.GroupBox()
        Me.optAttivazioneTel = New System.Windows.Forms.RadioButton()
        Me.optAttivazioneOnline = New System.Windows.Forms.RadioButton()
        Me.grp3 = New System.Windows.Forms.GroupBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblCM = New System.Windows.Forms.Label()
        Me.lblGUID = New System.Windows.Forms.Label()
        Me.txtCodiceLicenzaOperatore = New System.Windows.Forms.TextBox()
        Me.lblCodiceLicenzaOperatore = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblStep1 = New System.Windows.Forms.Label()
        Me.cmdPrev = New System.Windows.Forms.Button()
        Me.ToolTipCodice = New System.Windows.Forms.ToolTip(Me.components)
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.grp1.SuspendLayout()
        Me.grp2.SuspendLayout()
        Me.grp3.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdNext
        '
        Me.cmdNext.Location = New System.Drawing.Point(378, 340)
        Me.cmdNext.Name = "cmdNext"
        Me.cmdNext.Size = New System.Drawing.Size(84, 25)
        Me.cmdNext.TabIndex = 0
        Me.cmdNext.Text = "Avanti >>"
        Me.cmdNext.UseVisualStyleBackColor = True
        '
        'cmdExit
        '
        Me.cmdExit.BackColor = System.Drawing.Color.White
        Me.cmdExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdExit.Location = New System.Drawing.Point(9, 340)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.Size = New System.Drawing.Size(84, 25)
        Me.cmdExit.TabIndex = 1
        Me.cmdExit.Text = "Esci"
        Me.cmdExit.UseVisualStyleBackColor = False
        '
        'grp1
        '
        Me.grp1.Controls.Add(Me.txtLicenza)
        Me.grp1.Controls.Add(Me.lblAttivaLicenza)
        Me.grp1.Controls.Add(Me.optAcquista)
        Me.grp1.Controls.Add(Me.optAttivazione)
        Me.grp1.Controls.Add(Me.optTipoLicenza30)
        Me.grp1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grp1.Location = New System.Drawing.Point(9, 80)
        Me.grp1.Name = "grp1"
        Me.grp1.Size = New System.Drawing.Size(459, 254)
        Me.grp1.TabIndex = 3
        Me.grp1.TabStop = False
        Me.grp1.Text = "Attivazione licenza - Dichiarazione d'Intento 2017"
        '
        'txtLicenza
        '
        Me.txtLicenza.Enabled = False
        Me.txtLicenza.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLicenza.Location = New System.Drawing.Point(133, 101)
        Me.txtLicenza.MaxLength = 255
        Me.txtLicenza.Name = "txtLicenza"
        Me.txtLicenza.Size = New System.Drawing.Size(308, 22)
        Me.txtLicenza.TabIndex = 4
        Me.txtLicenza.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTipCodice.SetToolTip(Me.txtLicenza, "XXXXXXX-XXXX-XXXX-XXXX-XXXXXXXXXXXX")
        '
        'lblAttivaLicenza
        '
        Me.lblAttivaLicenza.AutoSize = True
        Me.lblAttivaLicenza.Enabled = False
        Me.lblAttivaLicenza.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAttivaLicenza.Location = New System.Drawing.Point(31, 104)
        Me.lblAttivaLicenza.Name = "lblAttivaLicenza"
        Me.lblAttivaLicenza.Size = New System.Drawing.Size(96, 16)
        Me.lblAttivaLicenza.TabIndex = 3
        Me.lblAttivaLicenza.Text = "Codice licenza"
        Me.lblAttivaLicenza.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'optAcquista
        '
        Me.optAcquista.AutoSize = True
        Me.optAcquista.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optAcquista.Location = New System.Drawing.Point(33, 152)
        Me.optAcquista.Name = "optAcquista"
        Me.optAcquista.Size = New System.Drawing.Size(170, 20)
        Me.optAcquista.TabIndex = 2
        Me.optAcquista.Text = "Acquista licenza ora."
        Me.optAcquista.UseVisualStyleBackColor = True
        '
        'optAttivazione
        '
        Me.optAttivazione.AutoSize = True
        Me.optAttivazione.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optAttivazione.Location = New System.Drawing.Point(33, 81)
        Me.optAttivazione.Name = "optAttivazione"
        Me.optAttivazione.Size = New System.Drawing.Size(306, 20)
        Me.optAttivazione.TabIndex = 1
        Me.optAttivazione.Text = "Sono già in possesso del codice licenza"
        Me.optAttivazione.UseVisualStyleBackColor = True
        '
        'optTipoLicenza30
        '
        Me.optTipoLicenza30.AutoSize = True
        Me.optTipoLicenza30.Checked = True
        Me.optTipoLicenza30.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optTipoLicenza30.Location = New System.Drawing.Point(33, 36)
        Me.optTipoLicenza30.Name = "optTipoLicenza30"
        Me.optTipoLicenza30.Size = New System.Drawing.Size(285, 20)
        Me.optTipoLicenza30.TabIndex = 0
        Me.optTipoLicenza30.TabStop = True
        Me.optTipoLicenza30.Text = "Modalità dimostrativa valida 15 giorni"
        Me.optTipoLicenza30.UseVisualStyleBackColor = True
        '
        'grp2
        '
        Me.grp2.Controls.Add(Me.optAttivazioneTel)
        Me.grp2.Controls.Add(Me.optAttivazioneOnline)
        Me.grp2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grp2.Location = New System.Drawing.Point(9, 80)
        Me.grp2.Name = "grp2"
        Me.grp2.Size = New System.Drawing.Size(459, 254)
        Me.grp2.TabIndex = 5
        Me.grp2.TabStop = False
        Me.grp2.Text = "Metodo di attivazione"
        Me.grp2.Visible = False
        '
        'optAttivazioneTel
        '
        Me.optAttivazioneTel.AutoSize = True
        Me.optAttivazioneTel.Location = New System.Drawing.Point(29, 138)
        Me.optAttivazioneTel.Name = "optAttivazioneTel"
        Me.optAttivazioneTel.Size = New System.Drawing.Size(187, 21)
        Me.optAttivazioneTel.TabIndex = 1
        Me.optAttivazioneTel.Text = "Attivazione Telefonica"
        Me.optAttivazioneTel.UseVisualStyleBackColor = True
        '
        'optAttivazioneOnline
        '
        Me.optAttivazioneOnline.AutoSize = True
        Me.optAttivazioneOnline.Checked = True
        Me.optAttivazioneOnline.Location = New System.Drawing.Point(29, 57)
        Me.optAttivazioneOnline.Name = "optAttivazioneOnline"
        Me.optAttivazioneOnline.Size = New System.Drawing.Size(164, 21)
        Me.optAttivazioneOnline.TabIndex = 0
        Me.optAttivazioneOnline.TabStop = True
        Me.optAttivazioneOnline.Text = "Attivazione in linea"
        Me.optAttivazioneOnline.UseVisualStyleBackColor = True
        '
        'grp3
        '
        Me.grp3.Controls.Add(Me.Label5)
        Me.grp3.Controls.Add(Me.Label4)
        Me.grp3.Controls.Add(Me.lblCM)
        Me.grp3.Controls.Add(Me.lblGUID)
        Me.grp3.Controls.Add(Me.txtCodiceLicenzaOperatore)
        Me.grp3.Controls.Add(Me.lblCodiceLicenzaOperatore)
        Me.grp3.Controls.Add(Me.Label2)
        Me.grp3.Controls.Add(Me.Label1)
        Me.grp3.Controls.Add(Me.lblStep1)
        Me.grp3.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grp3.Location = New System.Drawing.Point(9, 80)
        Me.grp3.Name = "grp3"
        Me.grp3.Size = New System.Drawing.Size(459, 254)
        Me.grp3.TabIndex = 6
        Me.grp3.TabStop = False
        Me.grp3.Text = "Attivazione via telefono"
        Me.grp3.Visible = False
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(8, 124)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(423, 15)
        Me.Label5.TabIndex = 12
        Me.Label5.Text = "Codice Macchina"
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(8, 83)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(423, 15)
        Me.Label4.TabIndex = 11
        Me.Label4.Text = "Codice Licenza"
        '
        'lblCM
        '
        Me.lblCM.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblCM.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCM.Location = New System.Drawing.Point(9, 139)
        Me.lblCM.Name = "lblCM"
        Me.lblCM.Size = New System.Drawing.Size(418, 19)
        Me.lblCM.TabIndex = 10
        Me.lblCM.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblGUID
        '
        Me.lblGUID.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblGUID.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblGUID.Location = New System.Drawing.Point(11, 102)
        Me.lblGUID.Name = "lblGUID"
        Me.lblGUID.Size = New System.Drawing.Size(418, 19)
        Me.lblGUID.TabIndex = 9
        Me.lblGUID.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtCodiceLicenzaOperatore
        '
        Me.txtCodiceLicenzaOperatore.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodiceLicenzaOperatore.Location = New System.Drawing.Point(8, 220)
        Me.txtCodiceLicenzaOperatore.MaxLength = 255
        Me.txtCodiceLicenzaOperatore.Name = "txtCodiceLicenzaOperatore"
        Me.txtCodiceLicenzaOperatore.Size = New System.Drawing.Size(417, 22)
        Me.txtCodiceLicenzaOperatore.TabIndex = 8
        Me.txtCodiceLicenzaOperatore.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblCodiceLicenzaOperatore
        '
        Me.lblCodiceLicenzaOperatore.AutoSize = True
        Me.lblCodiceLicenzaOperatore.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCodiceLicenzaOperatore.Location = New System.Drawing.Point(8, 204)
        Me.lblCodiceLicenzaOperatore.Name = "lblCodiceLicenzaOperatore"
        Me.lblCodiceLicenzaOperatore.Size = New System.Drawing.Size(105, 13)
        Me.lblCodiceLicenzaOperatore.TabIndex = 7
        Me.lblCodiceLicenzaOperatore.Text = "Codice di attivazione"
        Me.lblCodiceLicenzaOperatore.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(8, 181)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(417, 17)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "3 - Inserire il codice di attivazione dettato dall'operatore"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(6, 57)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(423, 21)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "2 - Comunicare all'operatore i seguenti codici"
        '
        'lblStep1
        '
        Me.lblStep1.AutoSize = True
        Me.lblStep1.Location = New System.Drawing.Point(6, 24)
        Me.lblStep1.Name = "lblStep1"
        Me.lblStep1.Size = New System.Drawing.Size(288, 17)
        Me.lblStep1.TabIndex = 0
        Me.lblStep1.Text = "1 - Chiamare il numero 02.12.34.56.78"
        '
        'cmdPrev
        '
        Me.cmdPrev.Location = New System.Drawing.Point(288, 340)
        Me.cmdPrev.Name = "cmdPrev"
        Me.cmdPrev.Size = New System.Drawing.Size(84, 25)
        Me.cmdPrev.TabIndex = 4
        Me.cmdPrev.Text = "<<Indietro"
        Me.cmdPrev.UseVisualStyleBackColor = True
        Me.cmdPrev.Visible = False
        '
        'ToolTipCodice
        '
        Me.ToolTipCodice.ToolTipTitle = "Suggerimento"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(9, 12)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(308, 57)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 7
        Me.PictureBox1.TabStop = False
        '
        'frmAttivazioneLicenza
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.cmdExit
        Me.ClientSize = New System.Drawing.Size(474, 379)
        Me.ControlBox = False
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.cmdPrev)
        Me.Controls.Add(Me.grp1)
        Me.Controls.Add(Me.cmdExit)
        Me.Controls.Add(Me.cmdNext)
        Me.Controls.Add(Me.grp3)
        Me.Controls.Add(Me.grp2)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAttivazioneLicenza"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Attivazione licenza Dichiarazione d'Intento 2017"
        Me.grp1.ResumeLayout(False)
        Me.grp1.PerformLayout()
        Me.grp2.ResumeLayout(False)
        Me.grp2.PerformLayout()
        Me.grp3.ResumeLayout(False)
        Me.grp3.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmdNext As System.Windows.Forms.Button
    Friend WithEvents cmdExit As System.Windows.Forms.Button
    Friend WithEvents grp1 As System.Windows.Forms.GroupBox
    Friend WithEvents optAcquista As System.Windows.Forms.RadioButton
    Friend WithEvents optAttivazione As System.Windows.Forms.RadioButton
    Friend WithEvents optTipoLicenza30 As System.Windows.Forms.RadioButton
    Friend WithEvents lblAttivaLicenza As System.Windows.Forms.Label
    Friend WithEvents txtLicenza As System.Windows.Forms.TextBox
    Friend WithEvents cmdPrev As System.Windows.Forms.Button
    Friend WithEvents grp2 As System.Windows.Forms.GroupBox
    Friend WithEvents optAttivazioneTel As System.Windows.Forms.RadioButton
    Friend WithEvents optAttivazioneOnline As System.Windows.Forms.RadioButton
    Friend WithEvents grp3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblStep1 As System.Windows.Forms.Label
    Friend WithEvents txtCodiceLicenzaOperatore As System.Windows.Forms.TextBox
    Friend WithEvents lblCodiceLicenzaOperatore As System.Windows.Forms.Label
    Friend WithEvents lblGUID As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lblCM As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents ToolTipCodice As System.Windows.Forms.ToolTip
    Friend WithEvents PictureBox1 As PictureBox
End Class
