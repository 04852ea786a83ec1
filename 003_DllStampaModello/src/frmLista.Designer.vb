<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLista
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
        Me.lstvLista = New System.Windows.Forms.ListView()
        Me.colFile = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colIndice = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.SuspendLayout()
        '
        'lstvLista
        '
        Me.lstvLista.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colFile, Me.colIndice})
        Me.lstvLista.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstvLista.Location = New System.Drawing.Point(0, 0)
        Me.lstvLista.Name = "lstvLista"
        Me.lstvLista.Size = New System.Drawing.Size(484, 211)
        Me.lstvLista.TabIndex = 0
        Me.lstvLista.UseCompatibleStateImageBehavior = False
        Me.lstvLista.View = System.Windows.Forms.View.Details
        '
        'colFile
        '
        Me.colFile.Text = "File"
        Me.colFile.Width = 400
        '
        'colIndice
        '
        Me.colIndice.Text = "Indice"
        '
        'frmLista
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(484, 211)
        Me.Controls.Add(Me.lstvLista)
        Me.Name = "frmLista"
        Me.ShowInTaskbar = False
        Me.Text = "Fogli da unire"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lstvLista As System.Windows.Forms.ListView
    Friend WithEvents colFile As System.Windows.Forms.ColumnHeader
    Friend WithEvents colIndice As System.Windows.Forms.ColumnHeader
End Class
