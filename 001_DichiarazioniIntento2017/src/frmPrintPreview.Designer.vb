<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPrintPreview
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer
    Friend WithEvents PrintPreviewControl1 As System.Windows.Forms.PrintPreviewControl
    Friend PageSetupDialog1 As System.Windows.Forms.PageSetupDialog

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata solo tramite Progettazione Windows Form.
    'Non modificarla all'interno dell'editor del codice.
    Friend imlSmall As System.Windows.Forms.ImageList
    Private WithEvents ribbon1 As Janus.Windows.Ribbon.Ribbon
    Private rtabPrintPreview As Janus.Windows.Ribbon.RibbonTab
    Private r As Janus.Windows.Ribbon.RibbonGroup
    Private rcmdPrint As Janus.Windows.Ribbon.ButtonCommand
    Private rcmdPageSetup As Janus.Windows.Ribbon.ButtonCommand
    Private rbngView As Janus.Windows.Ribbon.RibbonGroup
    Private rcmdActualSize As Janus.Windows.Ribbon.ButtonCommand
    Private rcmdOnePage As Janus.Windows.Ribbon.ButtonCommand
    Private rcmdTwoPages As Janus.Windows.Ribbon.ButtonCommand
    Private rbngPreview As Janus.Windows.Ribbon.RibbonGroup
    Private rcmdNextPage As Janus.Windows.Ribbon.ButtonCommand
    Private rcmdPreviousPage As Janus.Windows.Ribbon.ButtonCommand
    Private separatorCommand1 As Janus.Windows.Ribbon.SeparatorCommand
    Private rcmdClose As Janus.Windows.Ribbon.ButtonCommand
    Private imlLarge As System.Windows.Forms.ImageList
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPrintPreview))
        Me.imlSmall = New System.Windows.Forms.ImageList(Me.components)
        Me.PrintPreviewControl1 = New System.Windows.Forms.PrintPreviewControl()
        Me.PageSetupDialog1 = New System.Windows.Forms.PageSetupDialog()
        Me.ribbon1 = New Janus.Windows.Ribbon.Ribbon()
        Me.imlLarge = New System.Windows.Forms.ImageList(Me.components)
        Me.rtabPrintPreview = New Janus.Windows.Ribbon.RibbonTab()
        Me.r = New Janus.Windows.Ribbon.RibbonGroup()
        Me.rcmdPrint = New Janus.Windows.Ribbon.ButtonCommand()
        Me.rcmdPageSetup = New Janus.Windows.Ribbon.ButtonCommand()
        Me.rbngView = New Janus.Windows.Ribbon.RibbonGroup()
        Me.rcmdActualSize = New Janus.Windows.Ribbon.ButtonCommand()
        Me.rcmdOnePage = New Janus.Windows.Ribbon.ButtonCommand()
        Me.rcmdTwoPages = New Janus.Windows.Ribbon.ButtonCommand()
        Me.rbngPreview = New Janus.Windows.Ribbon.RibbonGroup()
        Me.rcmdNextPage = New Janus.Windows.Ribbon.ButtonCommand()
        Me.rcmdPreviousPage = New Janus.Windows.Ribbon.ButtonCommand()
        Me.separatorCommand1 = New Janus.Windows.Ribbon.SeparatorCommand()
        Me.rcmdClose = New Janus.Windows.Ribbon.ButtonCommand()
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        CType(Me.ribbon1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'imlSmall
        '
        Me.imlSmall.ImageStream = CType(resources.GetObject("imlSmall.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imlSmall.TransparentColor = System.Drawing.Color.Transparent
        Me.imlSmall.Images.SetKeyName(0, "NextPage.ico")
        Me.imlSmall.Images.SetKeyName(1, "PreviousPage.ico")
        '
        'PrintPreviewControl1
        '
        Me.PrintPreviewControl1.AutoZoom = False
        Me.PrintPreviewControl1.BackColor = System.Drawing.SystemColors.ControlLight
        Me.PrintPreviewControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PrintPreviewControl1.Location = New System.Drawing.Point(0, 144)
        Me.PrintPreviewControl1.Name = "PrintPreviewControl1"
        Me.PrintPreviewControl1.Size = New System.Drawing.Size(971, 548)
        Me.PrintPreviewControl1.TabIndex = 1
        Me.PrintPreviewControl1.UseAntiAlias = True
        Me.PrintPreviewControl1.Zoom = 1.0R
        '
        'ribbon1
        '
        Me.ribbon1.BackstageMenuData = "<?xml version=""1.0"" encoding=""utf-8""?><BackstageMenu><ImageKey /><Key /><Text>" & _
            "File</Text></BackstageMenu>"
        Me.ribbon1.HelpButton.Image = CType(resources.GetObject("ribbon1.HelpButton.Image"), System.Drawing.Image)
        Me.ribbon1.HelpButton.Key = "HelpButton"
        Me.ribbon1.ImageList = Me.imlSmall
        Me.ribbon1.LargeImageList = Me.imlLarge
        Me.ribbon1.Location = New System.Drawing.Point(0, 0)
        Me.ribbon1.Name = "ribbon1"
        Me.ribbon1.ShowCustomizeButton = False
        Me.ribbon1.Size = New System.Drawing.Size(971, 144)
        Me.ribbon1.SuperTipComponent.AutoPopDelay = 2000
        Me.ribbon1.SuperTipComponent.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ribbon1.SuperTipComponent.ImageList = Me.imlSmall
        Me.ribbon1.TabIndex = 2
        Me.ribbon1.Tabs.AddRange(New Janus.Windows.Ribbon.RibbonTab() {Me.rtabPrintPreview})
        Me.ribbon1.Text = ""
        Me.ribbon1.VisualStyle = Janus.Windows.Ribbon.VisualStyle.Office2010
        '
        'imlLarge
        '
        Me.imlLarge.ImageStream = CType(resources.GetObject("imlLarge.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imlLarge.TransparentColor = System.Drawing.Color.Transparent
        Me.imlLarge.Images.SetKeyName(0, "Printing.ico")
        Me.imlLarge.Images.SetKeyName(1, "Page Setup.ico")
        Me.imlLarge.Images.SetKeyName(2, "Actual Size.ico")
        Me.imlLarge.Images.SetKeyName(3, "One Page.ico")
        Me.imlLarge.Images.SetKeyName(4, "Two Pages.ico")
        Me.imlLarge.Images.SetKeyName(5, "Close.ico")
        '
        'rtabPrintPreview
        '
        Me.rtabPrintPreview.Groups.AddRange(New Janus.Windows.Ribbon.RibbonGroup() {Me.r, Me.rbngView, Me.rbngPreview})
        Me.rtabPrintPreview.Key = "rtabPrintPreview"
        Me.rtabPrintPreview.Name = "rtabPrintPreview"
        Me.rtabPrintPreview.Text = "Anteprima di stampa"
        '
        'r
        '
        Me.r.Commands.AddRange(New Janus.Windows.Ribbon.CommandBase() {Me.rcmdPrint, Me.rcmdPageSetup})
        Me.r.DialogButtonSuperTipSettings.ImageListProvider = Me.r
        Me.r.Key = "ribbonGroup1"
        Me.r.Name = "r"
        Me.r.Text = "Stampa"
        '
        'rcmdPrint
        '
        Me.rcmdPrint.Key = "rcmdPrint"
        Me.rcmdPrint.LargeImageKey = "Printing.ico"
        Me.rcmdPrint.Name = "rcmdPrint"
        Me.rcmdPrint.Text = "Stampa"
        '
        'rcmdPageSetup
        '
        Me.rcmdPageSetup.Key = "rcmdPageSetup"
        Me.rcmdPageSetup.LargeImageKey = "Page Setup.ico"
        Me.rcmdPageSetup.Name = "rcmdPageSetup"
        Me.rcmdPageSetup.Text = "Imposta pagina"
        '
        'rbngView
        '
        Me.rbngView.Commands.AddRange(New Janus.Windows.Ribbon.CommandBase() {Me.rcmdActualSize, Me.rcmdOnePage, Me.rcmdTwoPages})
        Me.rbngView.DialogButtonSuperTipSettings.ImageListProvider = Me.rbngView
        Me.rbngView.Key = "rbngView"
        Me.rbngView.Name = "rbngView"
        Me.rbngView.Text = "Visualizza"
        '
        'rcmdActualSize
        '
        Me.rcmdActualSize.Checked = True
        Me.rcmdActualSize.CheckOnClick = True
        Me.rcmdActualSize.Key = "rcmdActualSize"
        Me.rcmdActualSize.LargeImageKey = "Actual Size.ico"
        Me.rcmdActualSize.Name = "rcmdActualSize"
        Me.rcmdActualSize.Text = "Pagina intera"
        '
        'rcmdOnePage
        '
        Me.rcmdOnePage.CheckOnClick = True
        Me.rcmdOnePage.Key = "rcmdOnePage"
        Me.rcmdOnePage.LargeImageKey = "One Page.ico"
        Me.rcmdOnePage.Name = "rcmdOnePage"
        Me.rcmdOnePage.Text = "Una Pagina"
        '
        'rcmdTwoPages
        '
        Me.rcmdTwoPages.Checked = True
        Me.rcmdTwoPages.CheckOnClick = True
        Me.rcmdTwoPages.Key = "rcmdTwoPages"
        Me.rcmdTwoPages.LargeImageKey = "Two Pages.ico"
        Me.rcmdTwoPages.Name = "rcmdTwoPages"
        Me.rcmdTwoPages.Text = "Due Pagine"
        '
        'rbngPreview
        '
        Me.rbngPreview.Commands.AddRange(New Janus.Windows.Ribbon.CommandBase() {Me.rcmdNextPage, Me.rcmdPreviousPage, Me.separatorCommand1, Me.rcmdClose})
        Me.rbngPreview.DialogButtonSuperTipSettings.ImageListProvider = Me.rbngPreview
        Me.rbngPreview.Key = "rbngPreview"
        Me.rbngPreview.Name = "rbngPreview"
        Me.rbngPreview.Text = "Anteprima"
        '
        'rcmdNextPage
        '
        Me.rcmdNextPage.ImageIndex = 0
        Me.rcmdNextPage.Key = "rcmdNextPage"
        Me.rcmdNextPage.Name = "rcmdNextPage"
        Me.rcmdNextPage.SizeStyle = Janus.Windows.Ribbon.CommandSizeStyle.Small
        Me.rcmdNextPage.Text = "Pagina successiva"
        '
        'rcmdPreviousPage
        '
        Me.rcmdPreviousPage.Enabled = False
        Me.rcmdPreviousPage.ImageIndex = 1
        Me.rcmdPreviousPage.Key = "rcmdPreviousPage"
        Me.rcmdPreviousPage.Name = "rcmdPreviousPage"
        Me.rcmdPreviousPage.SizeStyle = Janus.Windows.Ribbon.CommandSizeStyle.Small
        Me.rcmdPreviousPage.Text = "Pagina Precedente"
        '
        'separatorCommand1
        '
        Me.separatorCommand1.Key = "separatorCommand1"
        Me.separatorCommand1.Name = "separatorCommand1"
        '
        'rcmdClose
        '
        Me.rcmdClose.Key = "rcmdClose"
        Me.rcmdClose.LargeImageKey = "Close.ico"
        Me.rcmdClose.Name = "rcmdClose"
        Me.rcmdClose.Text = "Chiudi Anteprima"
        '
        'PrintDialog1
        '
        Me.PrintDialog1.UseEXDialog = True
        '
        'frmPrintPreview
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(971, 692)
        Me.Controls.Add(Me.PrintPreviewControl1)
        Me.Controls.Add(Me.ribbon1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmPrintPreview"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Anteprima di stampa:"
        CType(Me.ribbon1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
