<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLicenza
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLicenza))
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.lnkSito = New System.Windows.Forms.LinkLabel()
        Me.txtMessaggio = New System.Windows.Forms.TextBox()
        Me.cmdCodice = New Janus.Windows.EditControls.UIButton()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(3, 3)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(141, 132)
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'lnkSito
        '
        Me.lnkSito.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkSito.Location = New System.Drawing.Point(172, 71)
        Me.lnkSito.Name = "lnkSito"
        Me.lnkSito.Size = New System.Drawing.Size(290, 24)
        Me.lnkSito.TabIndex = 1
        Me.lnkSito.TabStop = True
        Me.lnkSito.Text = "Clicca qui per maggiori informazioni"
        Me.lnkSito.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtMessaggio
        '
        Me.txtMessaggio.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMessaggio.Location = New System.Drawing.Point(175, 12)
        Me.txtMessaggio.Multiline = True
        Me.txtMessaggio.Name = "txtMessaggio"
        Me.txtMessaggio.Size = New System.Drawing.Size(287, 56)
        Me.txtMessaggio.TabIndex = 2
        Me.txtMessaggio.Text = "Versione demo, la creazione del file telematico non è abilitata."
        Me.txtMessaggio.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cmdCodice
        '
        Me.cmdCodice.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCodice.Image = CType(resources.GetObject("cmdCodice.Image"), System.Drawing.Image)
        Me.cmdCodice.Location = New System.Drawing.Point(175, 104)
        Me.cmdCodice.Name = "cmdCodice"
        Me.cmdCodice.Size = New System.Drawing.Size(287, 31)
        Me.cmdCodice.TabIndex = 5
        Me.cmdCodice.Text = "Sono in possesso del codice"
        Me.cmdCodice.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        '
        'frmLicenza
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(479, 154)
        Me.Controls.Add(Me.cmdCodice)
        Me.Controls.Add(Me.txtMessaggio)
        Me.Controls.Add(Me.lnkSito)
        Me.Controls.Add(Me.PictureBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmLicenza"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Dichiarazione d'Intento 2017"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents lnkSito As System.Windows.Forms.LinkLabel
    Friend WithEvents txtMessaggio As System.Windows.Forms.TextBox
    Friend WithEvents cmdCodice As Janus.Windows.EditControls.UIButton
End Class
