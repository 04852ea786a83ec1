<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSceltaModello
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSceltaModello))
        Dim rptcListaModelli_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim SuperTipSettings1 As Janus.Windows.Common.SuperTipSettings = New Janus.Windows.Common.SuperTipSettings()
        Dim UiStatusBarPanel1 As Janus.Windows.UI.StatusBar.UIStatusBarPanel = New Janus.Windows.UI.StatusBar.UIStatusBarPanel()
        Dim UiStatusBarPanel2 As Janus.Windows.UI.StatusBar.UIStatusBarPanel = New Janus.Windows.UI.StatusBar.UIStatusBarPanel()
        Dim UiStatusBarPanel3 As Janus.Windows.UI.StatusBar.UIStatusBarPanel = New Janus.Windows.UI.StatusBar.UIStatusBarPanel()
        Me.rptcListaModelli = New Janus.Windows.GridEX.GridEX()
        Me.UiStatusBar = New Janus.Windows.UI.StatusBar.UIStatusBar()
        Me.UiGroupBox2 = New Janus.Windows.EditControls.UIGroupBox()
        Me.chkAttivaFiltro = New Janus.Windows.EditControls.UICheckBox()
        Me.txtFiltro = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.fraPiede = New Janus.Windows.EditControls.UIGroupBox()
        Me.cmdStampa = New Janus.Windows.EditControls.UIButton()
        Me.cmdElimina = New Janus.Windows.EditControls.UIButton()
        Me.cmdNuovo = New Janus.Windows.EditControls.UIButton()
        Me.printDocument = New Janus.Windows.GridEX.GridEXPrintDocument()
        Me.JanusSuperTip1 = New Janus.Windows.Common.JanusSuperTip(Me.components)
        Me.FolderBrowserDialogCartellaSingoliFile = New System.Windows.Forms.FolderBrowserDialog()
        CType(Me.rptcListaModelli, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiGroupBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UiGroupBox2.SuspendLayout()
        CType(Me.fraPiede, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraPiede.SuspendLayout()
        Me.SuspendLayout()
        '
        'rptcListaModelli
        '
        Me.rptcListaModelli.AccessibleRole = System.Windows.Forms.AccessibleRole.Document
        Me.rptcListaModelli.AllowColumnDrag = False
        Me.rptcListaModelli.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.rptcListaModelli.AlternatingColors = True
        Me.rptcListaModelli.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rptcListaModelli.BuiltInTextsData = resources.GetString("rptcListaModelli.BuiltInTextsData")
        Me.rptcListaModelli.ColumnAutoResize = True
        rptcListaModelli_DesignTimeLayout.LayoutString = resources.GetString("rptcListaModelli_DesignTimeLayout.LayoutString")
        Me.rptcListaModelli.DesignTimeLayout = rptcListaModelli_DesignTimeLayout
        Me.rptcListaModelli.DynamicFiltering = True
        Me.rptcListaModelli.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.TabToNextColumn
        Me.rptcListaModelli.FilterRowButtonStyle = Janus.Windows.GridEX.FilterRowButtonStyle.ConditionOperatorDropDown
        Me.rptcListaModelli.FilterRowUpdateMode = Janus.Windows.GridEX.FilterRowUpdateMode.WhenValueChanges
        Me.rptcListaModelli.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.rptcListaModelli.GroupByBoxVisible = False
        Me.rptcListaModelli.Location = New System.Drawing.Point(12, 64)
        Me.rptcListaModelli.Name = "rptcListaModelli"
        Me.rptcListaModelli.SettingsKey = "rptcListaModelli"
        Me.rptcListaModelli.Size = New System.Drawing.Size(831, 476)
        SuperTipSettings1.HeaderImage = CType(resources.GetObject("SuperTipSettings1.HeaderImage"), System.Drawing.Image)
        SuperTipSettings1.HeaderText = "Doppio click per modificare la dichiarazione"
        SuperTipSettings1.ImageListProvider = Nothing
        Me.JanusSuperTip1.SetSuperTip(Me.rptcListaModelli, SuperTipSettings1)
        Me.rptcListaModelli.TabIndex = 2
        Me.rptcListaModelli.UseCompatibleTextRendering = True
        Me.rptcListaModelli.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'UiStatusBar
        '
        Me.UiStatusBar.Location = New System.Drawing.Point(0, 541)
        Me.UiStatusBar.Name = "UiStatusBar"
        UiStatusBarPanel1.AutoSize = System.Windows.Forms.StatusBarPanelAutoSize.Contents
        UiStatusBarPanel1.BorderColor = System.Drawing.Color.Empty
        UiStatusBarPanel1.Key = "lblAzienda"
        UiStatusBarPanel1.ProgressBarValue = 0
        UiStatusBarPanel1.Text = "Azienda:"
        UiStatusBarPanel1.Width = 56
        UiStatusBarPanel2.AutoSize = System.Windows.Forms.StatusBarPanelAutoSize.Contents
        UiStatusBarPanel2.BorderColor = System.Drawing.Color.Empty
        UiStatusBarPanel2.FormatStyle.FontBold = Janus.Windows.UI.TriState.[True]
        UiStatusBarPanel2.FormatStyle.ForeColor = System.Drawing.Color.Red
        UiStatusBarPanel2.Key = "lblAnomalia"
        UiStatusBarPanel2.ProgressBarValue = 0
        UiStatusBarPanel2.Text = "Presenza di anomalie"
        UiStatusBarPanel2.Visible = False
        UiStatusBarPanel2.Width = 416
        UiStatusBarPanel3.AutoSize = System.Windows.Forms.StatusBarPanelAutoSize.Spring
        UiStatusBarPanel3.BorderColor = System.Drawing.Color.Empty
        UiStatusBarPanel3.Key = "pgbTempo"
        UiStatusBarPanel3.PanelType = Janus.Windows.UI.StatusBar.StatusBarPanelType.ProgressBar
        UiStatusBarPanel3.ProgressBarValue = 0
        UiStatusBarPanel3.Visible = False
        Me.UiStatusBar.Panels.AddRange(New Janus.Windows.UI.StatusBar.UIStatusBarPanel() {UiStatusBarPanel1, UiStatusBarPanel2, UiStatusBarPanel3})
        Me.UiStatusBar.Size = New System.Drawing.Size(847, 23)
        Me.UiStatusBar.TabIndex = 8
        Me.UiStatusBar.VisualStyle = Janus.Windows.UI.VisualStyle.Office2010
        '
        'UiGroupBox2
        '
        Me.UiGroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.UiGroupBox2.BackColor = System.Drawing.Color.White
        Me.UiGroupBox2.Controls.Add(Me.chkAttivaFiltro)
        Me.UiGroupBox2.Controls.Add(Me.txtFiltro)
        Me.UiGroupBox2.Location = New System.Drawing.Point(12, 11)
        Me.UiGroupBox2.Name = "UiGroupBox2"
        Me.UiGroupBox2.Size = New System.Drawing.Size(238, 47)
        Me.UiGroupBox2.TabIndex = 9
        Me.UiGroupBox2.Text = "Cerca..."
        Me.UiGroupBox2.VisualStyle = Janus.Windows.UI.Dock.PanelVisualStyle.Office2007
        '
        'chkAttivaFiltro
        '
        Me.chkAttivaFiltro.AutoSize = True
        Me.chkAttivaFiltro.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAttivaFiltro.Location = New System.Drawing.Point(58, 0)
        Me.chkAttivaFiltro.Name = "chkAttivaFiltro"
        Me.chkAttivaFiltro.Size = New System.Drawing.Size(111, 17)
        Me.chkAttivaFiltro.TabIndex = 57
        Me.chkAttivaFiltro.Text = "Attiva filtro colonna"
        Me.chkAttivaFiltro.VisualStyle = Janus.Windows.UI.VisualStyle.Office2010
        '
        'txtFiltro
        '
        Me.txtFiltro.Location = New System.Drawing.Point(6, 21)
        Me.txtFiltro.Name = "txtFiltro"
        Me.txtFiltro.Size = New System.Drawing.Size(216, 20)
        Me.txtFiltro.TabIndex = 0
        Me.txtFiltro.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'fraPiede
        '
        Me.fraPiede.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.fraPiede.Controls.Add(Me.cmdStampa)
        Me.fraPiede.Controls.Add(Me.cmdElimina)
        Me.fraPiede.Controls.Add(Me.cmdNuovo)
        Me.fraPiede.Location = New System.Drawing.Point(256, 10)
        Me.fraPiede.Name = "fraPiede"
        Me.fraPiede.Size = New System.Drawing.Size(587, 47)
        Me.fraPiede.TabIndex = 10
        Me.fraPiede.VisualStyle = Janus.Windows.UI.Dock.PanelVisualStyle.Office2007
        '
        'cmdStampa
        '
        Me.cmdStampa.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdStampa.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdStampa.Image = CType(resources.GetObject("cmdStampa.Image"), System.Drawing.Image)
        Me.cmdStampa.Location = New System.Drawing.Point(422, 14)
        Me.cmdStampa.Name = "cmdStampa"
        Me.cmdStampa.Size = New System.Drawing.Size(159, 29)
        Me.cmdStampa.TabIndex = 7
        Me.cmdStampa.Text = "Stampa dichiarazioni"
        Me.cmdStampa.VisualStyle = Janus.Windows.UI.VisualStyle.Office2010
        '
        'cmdElimina
        '
        Me.cmdElimina.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdElimina.Image = CType(resources.GetObject("cmdElimina.Image"), System.Drawing.Image)
        Me.cmdElimina.Location = New System.Drawing.Point(214, 15)
        Me.cmdElimina.Name = "cmdElimina"
        Me.cmdElimina.Size = New System.Drawing.Size(202, 28)
        Me.cmdElimina.TabIndex = 2
        Me.cmdElimina.Text = "&Elimina dichiarazioni selezionate"
        Me.cmdElimina.VisualStyle = Janus.Windows.UI.VisualStyle.Office2010
        '
        'cmdNuovo
        '
        Me.cmdNuovo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdNuovo.Image = CType(resources.GetObject("cmdNuovo.Image"), System.Drawing.Image)
        Me.cmdNuovo.Location = New System.Drawing.Point(6, 14)
        Me.cmdNuovo.Name = "cmdNuovo"
        Me.cmdNuovo.Size = New System.Drawing.Size(202, 29)
        Me.cmdNuovo.TabIndex = 2
        Me.cmdNuovo.Text = "&Inserisci nuova dichiarazione"
        Me.cmdNuovo.VisualStyle = Janus.Windows.UI.VisualStyle.Office2010
        '
        'printDocument
        '
        Me.printDocument.CardColumnsPerPage = 7
        Me.printDocument.ExpandFarColumn = False
        Me.printDocument.FitColumns = Janus.Windows.GridEX.FitColumnsMode.SizingColumns
        Me.printDocument.GridEX = Me.rptcListaModelli
        '
        'JanusSuperTip1
        '
        Me.JanusSuperTip1.AutoPopDelay = 10000
        Me.JanusSuperTip1.ImageList = Nothing
        '
        'FolderBrowserDialogCartellaSingoliFile
        '
        Me.FolderBrowserDialogCartellaSingoliFile.Description = "Seleziona la cartella di destinazione"
        '
        'frmSceltaModello
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(847, 564)
        Me.Controls.Add(Me.fraPiede)
        Me.Controls.Add(Me.UiGroupBox2)
        Me.Controls.Add(Me.UiStatusBar)
        Me.Controls.Add(Me.rptcListaModelli)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximumSize = New System.Drawing.Size(863, 604)
        Me.Name = "frmSceltaModello"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Elenco dichiarazioni esistenti"
        CType(Me.rptcListaModelli, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiGroupBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UiGroupBox2.ResumeLayout(False)
        Me.UiGroupBox2.PerformLayout()
        CType(Me.fraPiede, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraPiede.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents rptcListaModelli As Janus.Windows.GridEX.GridEX
    Friend WithEvents UiStatusBar As Janus.Windows.UI.StatusBar.UIStatusBar
    Friend WithEvents UiGroupBox2 As Janus.Windows.EditControls.UIGroupBox
    Friend WithEvents chkAttivaFiltro As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents txtFiltro As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents fraPiede As Janus.Windows.EditControls.UIGroupBox
    Friend WithEvents cmdStampa As Janus.Windows.EditControls.UIButton
    Friend WithEvents cmdElimina As Janus.Windows.EditControls.UIButton
    Friend WithEvents cmdNuovo As Janus.Windows.EditControls.UIButton
    Protected WithEvents printDocument As Janus.Windows.GridEX.GridEXPrintDocument
    Friend WithEvents JanusSuperTip1 As Janus.Windows.Common.JanusSuperTip
    Friend WithEvents FolderBrowserDialogCartellaSingoliFile As System.Windows.Forms.FolderBrowserDialog
End Class
