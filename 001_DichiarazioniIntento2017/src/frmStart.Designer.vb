<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmStart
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
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmStart))
        Me.openfiledialogDatabase = New System.Windows.Forms.OpenFileDialog()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Copyright = New System.Windows.Forms.Label()
        Me.Version = New System.Windows.Forms.Label()
        Me.ApplicationTitle = New System.Windows.Forms.Label()
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.lblConversioni = New System.Windows.Forms.Label()
        Me.PictureBoxOnda = New System.Windows.Forms.PictureBox()
        Me.PictureBoxLogo = New System.Windows.Forms.PictureBox()
        CType(Me.PictureBoxOnda, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'openfiledialogDatabase
        '
        Me.openfiledialogDatabase.FileName = "Dati2017.mdb"
        Me.openfiledialogDatabase.Filter = "File Dati|*.mdb"
        '
        'Timer1
        '
        Me.Timer1.Interval = 5000
        '
        'Copyright
        '
        Me.Copyright.AutoSize = True
        Me.Copyright.BackColor = System.Drawing.Color.Transparent
        Me.Copyright.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Copyright.Location = New System.Drawing.Point(12, 173)
        Me.Copyright.Name = "Copyright"
        Me.Copyright.Size = New System.Drawing.Size(142, 15)
        Me.Copyright.TabIndex = 5
        Me.Copyright.Text = "Copyright Esempio Software"
        '
        'Version
        '
        Me.Version.AutoSize = True
        Me.Version.BackColor = System.Drawing.Color.Transparent
        Me.Version.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Version.Location = New System.Drawing.Point(13, 198)
        Me.Version.Name = "Version"
        Me.Version.Size = New System.Drawing.Size(0, 15)
        Me.Version.TabIndex = 4
        '
        'ApplicationTitle
        '
        Me.ApplicationTitle.AutoSize = True
        Me.ApplicationTitle.BackColor = System.Drawing.Color.Transparent
        Me.ApplicationTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ApplicationTitle.Location = New System.Drawing.Point(12, 149)
        Me.ApplicationTitle.Name = "ApplicationTitle"
        Me.ApplicationTitle.Size = New System.Drawing.Size(238, 24)
        Me.ApplicationTitle.TabIndex = 3
        Me.ApplicationTitle.Text = "Dichiarazioni d'Intento 2017"
        Me.ApplicationTitle.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Timer2
        '
        Me.Timer2.Interval = 500
        '
        'lblConversioni
        '
        Me.lblConversioni.AutoSize = True
        Me.lblConversioni.Location = New System.Drawing.Point(12, 207)
        Me.lblConversioni.Name = "lblConversioni"
        Me.lblConversioni.Size = New System.Drawing.Size(230, 13)
        Me.lblConversioni.TabIndex = 8
        Me.lblConversioni.Text = "Verifica conversioni in corso. Attendere prego..."
        Me.lblConversioni.Visible = False
        '
        'PictureBoxOnda
        '
        Me.PictureBoxOnda.Dock = System.Windows.Forms.DockStyle.Top
        Me.PictureBoxOnda.Image = CType(resources.GetObject("PictureBoxOnda.Image"), System.Drawing.Image)
        Me.PictureBoxOnda.InitialImage = CType(resources.GetObject("PictureBoxOnda.InitialImage"), System.Drawing.Image)
        Me.PictureBoxOnda.Location = New System.Drawing.Point(0, 0)
        Me.PictureBoxOnda.Name = "PictureBoxOnda"
        Me.PictureBoxOnda.Size = New System.Drawing.Size(484, 71)
        Me.PictureBoxOnda.TabIndex = 9
        Me.PictureBoxOnda.TabStop = False
        '
        'PictureBoxLogo
        '
        Me.PictureBoxLogo.Image = CType(resources.GetObject("PictureBoxLogo.Image"), System.Drawing.Image)
        Me.PictureBoxLogo.InitialImage = CType(resources.GetObject("PictureBoxLogo.InitialImage"), System.Drawing.Image)
        Me.PictureBoxLogo.Location = New System.Drawing.Point(1, 66)
        Me.PictureBoxLogo.Name = "PictureBoxLogo"
        Me.PictureBoxLogo.Size = New System.Drawing.Size(431, 71)
        Me.PictureBoxLogo.TabIndex = 10
        Me.PictureBoxLogo.TabStop = False
        '
        'frmStart
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(484, 243)
        Me.ControlBox = False
        Me.Controls.Add(Me.PictureBoxLogo)
        Me.Controls.Add(Me.PictureBoxOnda)
        Me.Controls.Add(Me.lblConversioni)
        Me.Controls.Add(Me.Copyright)
        Me.Controls.Add(Me.Version)
        Me.Controls.Add(Me.ApplicationTitle)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmStart"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        CType(Me.PictureBoxOnda, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxLogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents openfiledialogDatabase As System.Windows.Forms.OpenFileDialog
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Copyright As System.Windows.Forms.Label
    Friend WithEvents Version As System.Windows.Forms.Label
    Friend WithEvents ApplicationTitle As System.Windows.Forms.Label
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents lblConversioni As System.Windows.Forms.Label
    Friend WithEvents PictureBoxOnda As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxLogo As System.Windows.Forms.PictureBox

End Class
