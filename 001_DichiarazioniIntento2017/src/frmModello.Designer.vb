Partial Class frmModello
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmModello))
        Dim UiComboBoxItem1 As Janus.Windows.EditControls.UIComboBoxItem = New Janus.Windows.EditControls.UIComboBoxItem()
        Dim UiComboBoxItem2 As Janus.Windows.EditControls.UIComboBoxItem = New Janus.Windows.EditControls.UIComboBoxItem()
        Dim UiComboBoxItem3 As Janus.Windows.EditControls.UIComboBoxItem = New Janus.Windows.EditControls.UIComboBoxItem()
        Me.smallImageListStandard = New System.Windows.Forms.ImageList(Me.components)
        Me.uiCommandManagerStandard = New Janus.Windows.UI.CommandBars.UICommandManager(Me.components)
        Me.BottomRebar1 = New Janus.Windows.UI.CommandBars.UIRebar()
        Me.UiCommandBarMenu = New Janus.Windows.UI.CommandBars.UICommandBar()
        Me.File1 = New Janus.Windows.UI.CommandBars.UICommand("File")
        Me.MenuAbout1 = New Janus.Windows.UI.CommandBars.UICommand("MenuAbout")
        Me.UiCommandBarBottoni = New Janus.Windows.UI.CommandBars.UICommandBar()
        Me.cmdCambiaModello2 = New Janus.Windows.UI.CommandBars.UICommand("cmdCambiaModello")
        Me.Separator5 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
        Me.cmdSalva2 = New Janus.Windows.UI.CommandBars.UICommand("cmdSalva")
        Me.cmdInviaFile2 = New Janus.Windows.UI.CommandBars.UICommand("cmdInviaFile")
        Me.cmdStampaModello2 = New Janus.Windows.UI.CommandBars.UICommand("cmdStampaModello")
        Me.Separator6 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
        Me.cmdElimina2 = New Janus.Windows.UI.CommandBars.UICommand("cmdElimina")
        Me.File = New Janus.Windows.UI.CommandBars.UICommand("File")
        Me.cmdCambiaModello1 = New Janus.Windows.UI.CommandBars.UICommand("cmdCambiaModello")
        Me.Separator1 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
        Me.cmdSalva1 = New Janus.Windows.UI.CommandBars.UICommand("cmdSalva")
        Me.cmdInviaFile1 = New Janus.Windows.UI.CommandBars.UICommand("cmdInviaFile")
        Me.cmdStampaModello1 = New Janus.Windows.UI.CommandBars.UICommand("cmdStampaModello")
        Me.Separator2 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
        Me.cmdElimina1 = New Janus.Windows.UI.CommandBars.UICommand("cmdElimina")
        Me.MenuAbout = New Janus.Windows.UI.CommandBars.UICommand("MenuAbout")
        Me.cmdAbout2 = New Janus.Windows.UI.CommandBars.UICommand("cmdAbout")
        Me.cmdSalva = New Janus.Windows.UI.CommandBars.UICommand("cmdSalva")
        Me.cmdElimina = New Janus.Windows.UI.CommandBars.UICommand("cmdElimina")
        Me.cmdCambiaModello = New Janus.Windows.UI.CommandBars.UICommand("cmdCambiaModello")
        Me.cmdInformazioniSu = New Janus.Windows.UI.CommandBars.UICommand("cmdInformazioniSu")
        Me.cmdAbout1 = New Janus.Windows.UI.CommandBars.UICommand("cmdAbout")
        Me.cmdInviaFile = New Janus.Windows.UI.CommandBars.UICommand("cmdInviaFile")
        Me.cmdStampaModello = New Janus.Windows.UI.CommandBars.UICommand("cmdStampaModello")
        Me.cmdAbout = New Janus.Windows.UI.CommandBars.UICommand("cmdAbout")
        Me.LeftRebar1 = New Janus.Windows.UI.CommandBars.UIRebar()
        Me.RightRebar1 = New Janus.Windows.UI.CommandBars.UIRebar()
        Me.TopRebar1 = New Janus.Windows.UI.CommandBars.UIRebar()
        Me.cmdElimina3 = New Janus.Windows.UI.CommandBars.UICommand("cmdElimina")
        Me.UiTabPageDichiarazione = New Janus.Windows.UI.Tab.UITabPage()
        Me.UiGroupBox6 = New Janus.Windows.EditControls.UIGroupBox()
        Me.UiGroupBox9 = New Janus.Windows.EditControls.UIGroupBox()
        Me.cmdHelp = New Janus.Windows.EditControls.UIButton()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.cmbDESTSESSO = New Janus.Windows.EditControls.UIComboBox()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.txtDESTNOME = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtDESTPIVA = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtDESTDENOMINAZIONE = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtDESTCOGNOME = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtDESTCF = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.chkDOGANA = New Janus.Windows.EditControls.UICheckBox()
        Me.UiGroupBox4 = New Janus.Windows.EditControls.UIGroupBox()
        Me.UiGroupBox11 = New Janus.Windows.EditControls.UIGroupBox()
        Me.optDicRif3 = New Janus.Windows.EditControls.UIRadioButton()
        Me.optDicRif2 = New Janus.Windows.EditControls.UIRadioButton()
        Me.optDicRif1 = New Janus.Windows.EditControls.UIRadioButton()
        Me.txtPERIODOA = New Janus.Windows.GridEX.EditControls.MaskedEditBox()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.txtPERIODODA = New Janus.Windows.GridEX.EditControls.MaskedEditBox()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.txtIMPFINOACONCORRENZA = New Janus.Windows.GridEX.EditControls.NumericEditBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.txtIMPOPERAZIONE = New Janus.Windows.GridEX.EditControls.NumericEditBox()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.lblANNODICHIARAZIONE = New System.Windows.Forms.Label()
        Me.optIMPORTAZIONI = New Janus.Windows.EditControls.UIRadioButton()
        Me.optACQUISTI = New Janus.Windows.EditControls.UIRadioButton()
        Me.txtDESCRIZIONEMERCE = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.UiGroupBox3 = New Janus.Windows.EditControls.UIGroupBox()
        Me.txtPROTOCOLLO2 = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtPROTOCOLLO1 = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.chkINTEGRATIVA = New Janus.Windows.EditControls.UICheckBox()
        Me.UiTabPageQuadroA = New Janus.Windows.UI.Tab.UITabPage()
        Me.UiGroupBox10 = New Janus.Windows.EditControls.UIGroupBox()
        Me.chkOPSTRAORDINARIE = New Janus.Windows.EditControls.UICheckBox()
        Me.chkOPASSIMILATE = New Janus.Windows.EditControls.UICheckBox()
        Me.chkCESSIONISANMARINO = New Janus.Windows.EditControls.UICheckBox()
        Me.chkCESSIONIINTRA = New Janus.Windows.EditControls.UICheckBox()
        Me.chkESPORTAZIONI = New Janus.Windows.EditControls.UICheckBox()
        Me.chkDICIVAPRESENTATA = New Janus.Windows.EditControls.UICheckBox()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.UiGroupBox7 = New Janus.Windows.EditControls.UIGroupBox()
        Me.optTIPOPLAFON_2 = New Janus.Windows.EditControls.UIRadioButton()
        Me.optTIPOPLAFON_1 = New Janus.Windows.EditControls.UIRadioButton()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.tabModello = New Janus.Windows.UI.Tab.UITab()
        Me.UiTabPageDati = New Janus.Windows.UI.Tab.UITabPage()
        Me.UiGroupBox2 = New Janus.Windows.EditControls.UIGroupBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblTEL = New System.Windows.Forms.Label()
        Me.lblEMAIL = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.UiGroupBox8 = New Janus.Windows.EditControls.UIGroupBox()
        Me.txtFIRMAST = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.chkFIRMA = New Janus.Windows.EditControls.UICheckBox()
        Me.txtDATAFIRMA = New Janus.Windows.GridEX.EditControls.MaskedEditBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.UiGroupBox1 = New Janus.Windows.EditControls.UIGroupBox()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.lblRSESSO = New System.Windows.Forms.Label()
        Me.lblRPRNASCITA = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lblRCODICECARICA = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.lblRCFSOC = New System.Windows.Forms.Label()
        Me.lblRDATANASCITA = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.lblRCF = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.lblRCOMUNENASCITA = New System.Windows.Forms.Label()
        Me.lblRDenominazione = New System.Windows.Forms.Label()
        Me.UiGroupBox24 = New Janus.Windows.EditControls.UIGroupBox()
        Me.optTIPO_IMPEGNO_2 = New Janus.Windows.EditControls.UIRadioButton()
        Me.optTIPO_IMPEGNO_1 = New Janus.Windows.EditControls.UIRadioButton()
        Me.txtFIRMASTINT = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.txtDATAIMPEGNO = New Janus.Windows.GridEX.EditControls.MaskedEditBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblINTCF = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.UiGroupBox5 = New Janus.Windows.EditControls.UIGroupBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.lblPRNASCITA = New System.Windows.Forms.Label()
        Me.lblSESSO = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblPIVA = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.lblDATANASCITA = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.lblCOMUNENASCITA = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lblCF = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.lblDenominazione = New System.Windows.Forms.Label()
        Me.grpTipoModello = New Janus.Windows.EditControls.UIGroupBox()
        Me.chkPOST0103 = New Janus.Windows.EditControls.UICheckBox()
        Me.lblAnomalia = New System.Windows.Forms.Label()
        Me.txtNUMERO = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.lblDATACREAZIONEMOD = New System.Windows.Forms.Label()
        Me.lblID = New System.Windows.Forms.Label()
        Me.UiTabPage1 = New Janus.Windows.UI.Tab.UITabPage()
        Me.stbModello = New Janus.Windows.Ribbon.RibbonStatusBar()
        Me.LabelCommand2 = New Janus.Windows.Ribbon.LabelCommand()
        Me.stbPanelLeftAna = New Janus.Windows.Ribbon.LabelCommand()
        Me.stbPanelLeftTempo = New Janus.Windows.Ribbon.ContainerControlCommand()
        Me.pgbTempo = New System.Windows.Forms.ProgressBar()
        Me.LabelCommand3 = New Janus.Windows.Ribbon.LabelCommand()
        Me.stbPanelLeft = New Janus.Windows.Ribbon.LabelCommand()
        Me.LabelCommand1 = New Janus.Windows.Ribbon.LabelCommand()
        Me.FolderBrowserDialogCartellaSingoliFile = New System.Windows.Forms.FolderBrowserDialog()
        Me.OpenFileDialog = New System.Windows.Forms.OpenFileDialog()
        CType(Me.uiCommandManagerStandard, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BottomRebar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandBarMenu, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandBarBottoni, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LeftRebar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RightRebar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TopRebar1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TopRebar1.SuspendLayout()
        Me.UiTabPageDichiarazione.SuspendLayout()
        CType(Me.UiGroupBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UiGroupBox6.SuspendLayout()
        CType(Me.UiGroupBox9, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UiGroupBox9.SuspendLayout()
        CType(Me.UiGroupBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UiGroupBox4.SuspendLayout()
        CType(Me.UiGroupBox11, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UiGroupBox11.SuspendLayout()
        CType(Me.UiGroupBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UiGroupBox3.SuspendLayout()
        Me.UiTabPageQuadroA.SuspendLayout()
        CType(Me.UiGroupBox10, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UiGroupBox10.SuspendLayout()
        CType(Me.UiGroupBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UiGroupBox7.SuspendLayout()
        CType(Me.tabModello, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabModello.SuspendLayout()
        Me.UiTabPageDati.SuspendLayout()
        CType(Me.UiGroupBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UiGroupBox2.SuspendLayout()
        CType(Me.UiGroupBox8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UiGroupBox8.SuspendLayout()
        CType(Me.UiGroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UiGroupBox1.SuspendLayout()
        CType(Me.UiGroupBox24, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UiGroupBox24.SuspendLayout()
        CType(Me.UiGroupBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UiGroupBox5.SuspendLayout()
        CType(Me.grpTipoModello, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpTipoModello.SuspendLayout()
        Me.SuspendLayout()
        '
        'smallImageListStandard
        '
        Me.smallImageListStandard.ImageStream = CType(resources.GetObject("smallImageListStandard.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.smallImageListStandard.TransparentColor = System.Drawing.Color.Transparent
        Me.smallImageListStandard.Images.SetKeyName(0, "save.ico")
        Me.smallImageListStandard.Images.SetKeyName(1, "undo.ico")
        Me.smallImageListStandard.Images.SetKeyName(2, "delete.ico")
        Me.smallImageListStandard.Images.SetKeyName(3, "print.ico")
        Me.smallImageListStandard.Images.SetKeyName(4, "exit.ico")
        Me.smallImageListStandard.Images.SetKeyName(5, "filter.ico")
        Me.smallImageListStandard.Images.SetKeyName(6, "grid row insert.ico")
        Me.smallImageListStandard.Images.SetKeyName(7, "edit.ico")
        Me.smallImageListStandard.Images.SetKeyName(8, "eu1.jpg")
        Me.smallImageListStandard.Images.SetKeyName(9, "cambia_Modello.jpg")
        Me.smallImageListStandard.Images.SetKeyName(10, "grid row delete-2.ico")
        Me.smallImageListStandard.Images.SetKeyName(11, "db previous.ico")
        Me.smallImageListStandard.Images.SetKeyName(12, "invio.jpg")
        Me.smallImageListStandard.Images.SetKeyName(13, "save as pdf.ico")
        Me.smallImageListStandard.Images.SetKeyName(14, "Abaco4.ico")
        Me.smallImageListStandard.Images.SetKeyName(15, "excel.ico")
        Me.smallImageListStandard.Images.SetKeyName(16, "clear.ico")
        Me.smallImageListStandard.Images.SetKeyName(17, "zoom-2.ico")
        Me.smallImageListStandard.Images.SetKeyName(18, "folder options.ico")
        '
        'uiCommandManagerStandard
        '
        Me.uiCommandManagerStandard.BottomRebar = Me.BottomRebar1
        Me.uiCommandManagerStandard.BuiltInTextsData = "<LocalizableData ID=""LocalizableStrings"" Collection=""true""><AddRemoveButtons>Agg" & _
    "iungi Rimuovi bottoni</AddRemoveButtons></LocalizableData>"
        Me.uiCommandManagerStandard.CommandBars.AddRange(New Janus.Windows.UI.CommandBars.UICommandBar() {Me.UiCommandBarMenu, Me.UiCommandBarBottoni})
        Me.uiCommandManagerStandard.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.File, Me.MenuAbout, Me.cmdSalva, Me.cmdElimina, Me.cmdCambiaModello, Me.cmdInformazioniSu, Me.cmdInviaFile, Me.cmdStampaModello, Me.cmdAbout})
        Me.uiCommandManagerStandard.ContainerControl = Me
        Me.uiCommandManagerStandard.EditContextMenu.Key = ""
        Me.uiCommandManagerStandard.Id = New System.Guid("a954a9b9-f7a5-4b1d-b682-7a2f90c2b978")
        Me.uiCommandManagerStandard.ImageList = Me.smallImageListStandard
        Me.uiCommandManagerStandard.LeftRebar = Me.LeftRebar1
        Me.uiCommandManagerStandard.RightRebar = Me.RightRebar1
        Me.uiCommandManagerStandard.ShowAddRemoveButton = Janus.Windows.UI.InheritableBoolean.[True]
        Me.uiCommandManagerStandard.ShowCustomizeButton = Janus.Windows.UI.InheritableBoolean.[True]
        Me.uiCommandManagerStandard.TopRebar = Me.TopRebar1
        Me.uiCommandManagerStandard.VisualStyle = Janus.Windows.UI.VisualStyle.Office2010
        '
        'BottomRebar1
        '
        Me.BottomRebar1.CommandManager = Me.uiCommandManagerStandard
        Me.BottomRebar1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BottomRebar1.Location = New System.Drawing.Point(0, 0)
        Me.BottomRebar1.Name = "BottomRebar1"
        Me.BottomRebar1.Size = New System.Drawing.Size(0, 0)
        '
        'UiCommandBarMenu
        '
        Me.UiCommandBarMenu.CommandBarType = Janus.Windows.UI.CommandBars.CommandBarType.Menu
        Me.UiCommandBarMenu.CommandManager = Me.uiCommandManagerStandard
        Me.UiCommandBarMenu.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.File1, Me.MenuAbout1})
        Me.UiCommandBarMenu.FullRow = True
        Me.UiCommandBarMenu.Key = "UiCommandBarMenu"
        Me.UiCommandBarMenu.Location = New System.Drawing.Point(0, 0)
        Me.UiCommandBarMenu.LockCommandBar = Janus.Windows.UI.InheritableBoolean.[False]
        Me.UiCommandBarMenu.Name = "UiCommandBarMenu"
        Me.UiCommandBarMenu.RowIndex = 0
        Me.UiCommandBarMenu.ShowCustomizeButton = Janus.Windows.UI.InheritableBoolean.[True]
        Me.UiCommandBarMenu.ShowToolTips = Janus.Windows.UI.InheritableBoolean.[False]
        Me.UiCommandBarMenu.Size = New System.Drawing.Size(971, 22)
        Me.UiCommandBarMenu.Text = "Menu"
        '
        'File1
        '
        Me.File1.Key = "File"
        Me.File1.Name = "File1"
        '
        'MenuAbout1
        '
        Me.MenuAbout1.Key = "MenuAbout"
        Me.MenuAbout1.Name = "MenuAbout1"
        '
        'UiCommandBarBottoni
        '
        Me.UiCommandBarBottoni.AllowClose = Janus.Windows.UI.InheritableBoolean.[True]
        Me.UiCommandBarBottoni.Animation = Janus.Windows.UI.DropDownAnimation.Fade
        Me.UiCommandBarBottoni.CommandManager = Me.uiCommandManagerStandard
        Me.UiCommandBarBottoni.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.cmdCambiaModello2, Me.Separator5, Me.cmdSalva2, Me.cmdInviaFile2, Me.cmdStampaModello2, Me.Separator6, Me.cmdElimina2})
        Me.UiCommandBarBottoni.CommandsStyle = Janus.Windows.UI.CommandBars.CommandStyle.Image
        Me.UiCommandBarBottoni.Key = "UiCommandBarBottoni"
        Me.UiCommandBarBottoni.Location = New System.Drawing.Point(0, 22)
        Me.UiCommandBarBottoni.Name = "UiCommandBarBottoni"
        Me.UiCommandBarBottoni.RowIndex = 1
        Me.UiCommandBarBottoni.Size = New System.Drawing.Size(137, 28)
        Me.UiCommandBarBottoni.Text = "Bottoni"
        Me.UiCommandBarBottoni.VisualStyle = Janus.Windows.UI.VisualStyle.Office2010
        '
        'cmdCambiaModello2
        '
        Me.cmdCambiaModello2.Key = "cmdCambiaModello"
        Me.cmdCambiaModello2.Name = "cmdCambiaModello2"
        Me.cmdCambiaModello2.ToolTipText = "Cambia dichiarazione"
        '
        'Separator5
        '
        Me.Separator5.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        Me.Separator5.Key = "Separator"
        Me.Separator5.Name = "Separator5"
        '
        'cmdSalva2
        '
        Me.cmdSalva2.Key = "cmdSalva"
        Me.cmdSalva2.Name = "cmdSalva2"
        Me.cmdSalva2.ToolTipText = "Salva dichiarazione"
        '
        'cmdInviaFile2
        '
        Me.cmdInviaFile2.Key = "cmdInviaFile"
        Me.cmdInviaFile2.Name = "cmdInviaFile2"
        Me.cmdInviaFile2.ToolTipText = "Crea telematico"
        '
        'cmdStampaModello2
        '
        Me.cmdStampaModello2.Key = "cmdStampaModello"
        Me.cmdStampaModello2.Name = "cmdStampaModello2"
        Me.cmdStampaModello2.ToolTipText = "Stampa dichiarazione d'intento"
        '
        'Separator6
        '
        Me.Separator6.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        Me.Separator6.Key = "Separator"
        Me.Separator6.Name = "Separator6"
        '
        'cmdElimina2
        '
        Me.cmdElimina2.Key = "cmdElimina"
        Me.cmdElimina2.Name = "cmdElimina2"
        Me.cmdElimina2.ToolTipText = "Elimina dichiarazione"
        '
        'File
        '
        Me.File.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.cmdCambiaModello1, Me.Separator1, Me.cmdSalva1, Me.cmdInviaFile1, Me.cmdStampaModello1, Me.Separator2, Me.cmdElimina1})
        Me.File.Key = "File"
        Me.File.Name = "File"
        Me.File.Text = "&File"
        '
        'cmdCambiaModello1
        '
        Me.cmdCambiaModello1.Key = "cmdCambiaModello"
        Me.cmdCambiaModello1.Name = "cmdCambiaModello1"
        '
        'Separator1
        '
        Me.Separator1.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        Me.Separator1.Key = "Separator"
        Me.Separator1.Name = "Separator1"
        '
        'cmdSalva1
        '
        Me.cmdSalva1.Key = "cmdSalva"
        Me.cmdSalva1.Name = "cmdSalva1"
        '
        'cmdInviaFile1
        '
        Me.cmdInviaFile1.Key = "cmdInviaFile"
        Me.cmdInviaFile1.Name = "cmdInviaFile1"
        '
        'cmdStampaModello1
        '
        Me.cmdStampaModello1.Key = "cmdStampaModello"
        Me.cmdStampaModello1.Name = "cmdStampaModello1"
        '
        'Separator2
        '
        Me.Separator2.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        Me.Separator2.Key = "Separator"
        Me.Separator2.Name = "Separator2"
        '
        'cmdElimina1
        '
        Me.cmdElimina1.Key = "cmdElimina"
        Me.cmdElimina1.Name = "cmdElimina1"
        '
        'MenuAbout
        '
        Me.MenuAbout.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.cmdAbout2})
        Me.MenuAbout.Key = "MenuAbout"
        Me.MenuAbout.Name = "MenuAbout"
        Me.MenuAbout.Text = "&?"
        '
        'cmdAbout2
        '
        Me.cmdAbout2.Key = "cmdAbout"
        Me.cmdAbout2.Name = "cmdAbout2"
        '
        'cmdSalva
        '
        Me.cmdSalva.ImageIndex = 0
        Me.cmdSalva.Key = "cmdSalva"
        Me.cmdSalva.Name = "cmdSalva"
        Me.cmdSalva.Text = "&Salva"
        '
        'cmdElimina
        '
        Me.cmdElimina.ImageIndex = 2
        Me.cmdElimina.Key = "cmdElimina"
        Me.cmdElimina.Name = "cmdElimina"
        Me.cmdElimina.Text = "&Elimina dichiarazione"
        '
        'cmdCambiaModello
        '
        Me.cmdCambiaModello.ImageIndex = 11
        Me.cmdCambiaModello.Key = "cmdCambiaModello"
        Me.cmdCambiaModello.Name = "cmdCambiaModello"
        Me.cmdCambiaModello.Text = "Torna alla scelta modelli."
        '
        'cmdInformazioniSu
        '
        Me.cmdInformazioniSu.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.cmdAbout1})
        Me.cmdInformazioniSu.Key = "cmdInformazioniSu"
        Me.cmdInformazioniSu.Name = "cmdInformazioniSu"
        Me.cmdInformazioniSu.Text = "Informazioni Su..."
        '
        'cmdAbout1
        '
        Me.cmdAbout1.Key = "cmdAbout"
        Me.cmdAbout1.Name = "cmdAbout1"
        '
        'cmdInviaFile
        '
        Me.cmdInviaFile.ImageIndex = 12
        Me.cmdInviaFile.Key = "cmdInviaFile"
        Me.cmdInviaFile.Name = "cmdInviaFile"
        Me.cmdInviaFile.Text = "Invia file"
        '
        'cmdStampaModello
        '
        Me.cmdStampaModello.ImageIndex = 13
        Me.cmdStampaModello.Key = "cmdStampaModello"
        Me.cmdStampaModello.Name = "cmdStampaModello"
        Me.cmdStampaModello.Text = "Stampa Dichiarazione d'Intento"
        '
        'cmdAbout
        '
        Me.cmdAbout.ImageIndex = 9
        Me.cmdAbout.Key = "cmdAbout"
        Me.cmdAbout.Name = "cmdAbout"
        Me.cmdAbout.Text = "Informazioni su..."
        '
        'LeftRebar1
        '
        Me.LeftRebar1.CommandManager = Me.uiCommandManagerStandard
        Me.LeftRebar1.Dock = System.Windows.Forms.DockStyle.Left
        Me.LeftRebar1.Location = New System.Drawing.Point(0, 0)
        Me.LeftRebar1.Name = "LeftRebar1"
        Me.LeftRebar1.Size = New System.Drawing.Size(0, 0)
        '
        'RightRebar1
        '
        Me.RightRebar1.CommandManager = Me.uiCommandManagerStandard
        Me.RightRebar1.Dock = System.Windows.Forms.DockStyle.Right
        Me.RightRebar1.Location = New System.Drawing.Point(0, 0)
        Me.RightRebar1.Name = "RightRebar1"
        Me.RightRebar1.Size = New System.Drawing.Size(0, 0)
        '
        'TopRebar1
        '
        Me.TopRebar1.CommandBars.AddRange(New Janus.Windows.UI.CommandBars.UICommandBar() {Me.UiCommandBarMenu, Me.UiCommandBarBottoni})
        Me.TopRebar1.CommandManager = Me.uiCommandManagerStandard
        Me.TopRebar1.Controls.Add(Me.UiCommandBarMenu)
        Me.TopRebar1.Controls.Add(Me.UiCommandBarBottoni)
        Me.TopRebar1.Dock = System.Windows.Forms.DockStyle.Top
        Me.TopRebar1.Location = New System.Drawing.Point(0, 0)
        Me.TopRebar1.Name = "TopRebar1"
        Me.TopRebar1.Size = New System.Drawing.Size(971, 50)
        Me.TopRebar1.VisualStyle = Janus.Windows.UI.VisualStyle.Office2010
        '
        'cmdElimina3
        '
        Me.cmdElimina3.Key = "cmdElimina"
        Me.cmdElimina3.Name = "cmdElimina3"
        '
        'UiTabPageDichiarazione
        '
        Me.UiTabPageDichiarazione.Controls.Add(Me.UiGroupBox6)
        Me.UiTabPageDichiarazione.Controls.Add(Me.UiGroupBox4)
        Me.UiTabPageDichiarazione.Controls.Add(Me.UiGroupBox3)
        Me.UiTabPageDichiarazione.Key = "UiTabPageDichiarazione"
        Me.UiTabPageDichiarazione.Location = New System.Drawing.Point(1, 21)
        Me.UiTabPageDichiarazione.Name = "UiTabPageDichiarazione"
        Me.UiTabPageDichiarazione.Size = New System.Drawing.Size(969, 589)
        Me.UiTabPageDichiarazione.TabStop = True
        Me.UiTabPageDichiarazione.Text = "Dichiarazione"
        '
        'UiGroupBox6
        '
        Me.UiGroupBox6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.UiGroupBox6.BackColor = System.Drawing.Color.Transparent
        Me.UiGroupBox6.Controls.Add(Me.UiGroupBox9)
        Me.UiGroupBox6.Controls.Add(Me.chkDOGANA)
        Me.UiGroupBox6.Location = New System.Drawing.Point(18, 317)
        Me.UiGroupBox6.Name = "UiGroupBox6"
        Me.UiGroupBox6.Size = New System.Drawing.Size(940, 203)
        Me.UiGroupBox6.TabIndex = 2
        Me.UiGroupBox6.Text = "DESTINATARIO DELLA DICHIARAZIONE"
        Me.UiGroupBox6.VisualStyle = Janus.Windows.UI.Dock.PanelVisualStyle.Office2007
        '
        'UiGroupBox9
        '
        Me.UiGroupBox9.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.UiGroupBox9.BackColor = System.Drawing.Color.Transparent
        Me.UiGroupBox9.Controls.Add(Me.cmdHelp)
        Me.UiGroupBox9.Controls.Add(Me.Label48)
        Me.UiGroupBox9.Controls.Add(Me.cmbDESTSESSO)
        Me.UiGroupBox9.Controls.Add(Me.Label47)
        Me.UiGroupBox9.Controls.Add(Me.Label27)
        Me.UiGroupBox9.Controls.Add(Me.Label49)
        Me.UiGroupBox9.Controls.Add(Me.Label19)
        Me.UiGroupBox9.Controls.Add(Me.Label25)
        Me.UiGroupBox9.Controls.Add(Me.txtDESTNOME)
        Me.UiGroupBox9.Controls.Add(Me.txtDESTPIVA)
        Me.UiGroupBox9.Controls.Add(Me.txtDESTDENOMINAZIONE)
        Me.UiGroupBox9.Controls.Add(Me.txtDESTCOGNOME)
        Me.UiGroupBox9.Controls.Add(Me.txtDESTCF)
        Me.UiGroupBox9.Location = New System.Drawing.Point(6, 43)
        Me.UiGroupBox9.Name = "UiGroupBox9"
        Me.UiGroupBox9.Size = New System.Drawing.Size(928, 150)
        Me.UiGroupBox9.TabIndex = 1
        Me.UiGroupBox9.Text = "Altra parte contraente"
        Me.UiGroupBox9.VisualStyle = Janus.Windows.UI.Dock.PanelVisualStyle.Office2007
        '
        'cmdHelp
        '
        Me.cmdHelp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdHelp.Image = CType(resources.GetObject("cmdHelp.Image"), System.Drawing.Image)
        Me.cmdHelp.Location = New System.Drawing.Point(8, 32)
        Me.cmdHelp.Name = "cmdHelp"
        Me.cmdHelp.Size = New System.Drawing.Size(20, 20)
        Me.cmdHelp.TabIndex = 12
        Me.cmdHelp.ToolTipText = "Gestione dichiarazione"
        Me.cmdHelp.VisualStyle = Janus.Windows.UI.VisualStyle.Office2010
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Location = New System.Drawing.Point(463, 94)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(36, 13)
        Me.Label48.TabIndex = 10
        Me.Label48.Text = "Sesso"
        '
        'cmbDESTSESSO
        '
        Me.cmbDESTSESSO.ComboStyle = Janus.Windows.EditControls.ComboStyle.DropDownList
        UiComboBoxItem1.FormatStyle.Alpha = 0
        UiComboBoxItem1.IsSeparator = False
        UiComboBoxItem1.Text = ""
        UiComboBoxItem1.Value = ""
        UiComboBoxItem2.FormatStyle.Alpha = 0
        UiComboBoxItem2.IsSeparator = False
        UiComboBoxItem2.Text = "M"
        UiComboBoxItem2.Value = "M"
        UiComboBoxItem3.FormatStyle.Alpha = 0
        UiComboBoxItem3.IsSeparator = False
        UiComboBoxItem3.Text = "F"
        UiComboBoxItem3.Value = "F"
        Me.cmbDESTSESSO.Items.AddRange(New Janus.Windows.EditControls.UIComboBoxItem() {UiComboBoxItem1, UiComboBoxItem2, UiComboBoxItem3})
        Me.cmbDESTSESSO.Location = New System.Drawing.Point(460, 110)
        Me.cmbDESTSESSO.Name = "cmbDESTSESSO"
        Me.cmbDESTSESSO.Size = New System.Drawing.Size(39, 20)
        Me.cmbDESTSESSO.TabIndex = 11
        Me.cmbDESTSESSO.VisualStyle = Janus.Windows.UI.VisualStyle.Office2010
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Location = New System.Drawing.Point(200, 16)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(57, 13)
        Me.Label47.TabIndex = 2
        Me.Label47.Text = "Partita IVA"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(254, 94)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(35, 13)
        Me.Label27.TabIndex = 8
        Me.Label27.Text = "Nome"
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Location = New System.Drawing.Point(8, 55)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(163, 13)
        Me.Label49.TabIndex = 4
        Me.Label49.Text = "Denominazione o ragione sociale"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(8, 94)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(52, 13)
        Me.Label19.TabIndex = 6
        Me.Label19.Text = "Cognome"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(29, 16)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(73, 13)
        Me.Label25.TabIndex = 0
        Me.Label25.Text = "Codice fiscale"
        '
        'txtDESTNOME
        '
        Me.txtDESTNOME.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDESTNOME.Location = New System.Drawing.Point(254, 110)
        Me.txtDESTNOME.MaxLength = 20
        Me.txtDESTNOME.Name = "txtDESTNOME"
        Me.txtDESTNOME.Size = New System.Drawing.Size(200, 20)
        Me.txtDESTNOME.TabIndex = 9
        Me.txtDESTNOME.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'txtDESTPIVA
        '
        Me.txtDESTPIVA.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDESTPIVA.Location = New System.Drawing.Point(200, 32)
        Me.txtDESTPIVA.MaxLength = 11
        Me.txtDESTPIVA.Name = "txtDESTPIVA"
        Me.txtDESTPIVA.Size = New System.Drawing.Size(110, 20)
        Me.txtDESTPIVA.TabIndex = 3
        Me.txtDESTPIVA.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'txtDESTDENOMINAZIONE
        '
        Me.txtDESTDENOMINAZIONE.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDESTDENOMINAZIONE.Location = New System.Drawing.Point(8, 71)
        Me.txtDESTDENOMINAZIONE.MaxLength = 60
        Me.txtDESTDENOMINAZIONE.Name = "txtDESTDENOMINAZIONE"
        Me.txtDESTDENOMINAZIONE.Size = New System.Drawing.Size(600, 20)
        Me.txtDESTDENOMINAZIONE.TabIndex = 5
        Me.txtDESTDENOMINAZIONE.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'txtDESTCOGNOME
        '
        Me.txtDESTCOGNOME.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDESTCOGNOME.Location = New System.Drawing.Point(8, 110)
        Me.txtDESTCOGNOME.MaxLength = 24
        Me.txtDESTCOGNOME.Name = "txtDESTCOGNOME"
        Me.txtDESTCOGNOME.Size = New System.Drawing.Size(240, 20)
        Me.txtDESTCOGNOME.TabIndex = 7
        Me.txtDESTCOGNOME.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'txtDESTCF
        '
        Me.txtDESTCF.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDESTCF.Location = New System.Drawing.Point(30, 32)
        Me.txtDESTCF.MaxLength = 16
        Me.txtDESTCF.Name = "txtDESTCF"
        Me.txtDESTCF.Size = New System.Drawing.Size(160, 20)
        Me.txtDESTCF.TabIndex = 1
        Me.txtDESTCF.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'chkDOGANA
        '
        Me.chkDOGANA.Location = New System.Drawing.Point(6, 19)
        Me.chkDOGANA.Name = "chkDOGANA"
        Me.chkDOGANA.Size = New System.Drawing.Size(81, 18)
        Me.chkDOGANA.TabIndex = 0
        Me.chkDOGANA.Text = "Dogana"
        Me.chkDOGANA.VisualStyle = Janus.Windows.UI.VisualStyle.Office2010
        '
        'UiGroupBox4
        '
        Me.UiGroupBox4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.UiGroupBox4.BackColor = System.Drawing.Color.Transparent
        Me.UiGroupBox4.Controls.Add(Me.UiGroupBox11)
        Me.UiGroupBox4.Controls.Add(Me.lblANNODICHIARAZIONE)
        Me.UiGroupBox4.Controls.Add(Me.optIMPORTAZIONI)
        Me.UiGroupBox4.Controls.Add(Me.optACQUISTI)
        Me.UiGroupBox4.Controls.Add(Me.txtDESCRIZIONEMERCE)
        Me.UiGroupBox4.Controls.Add(Me.Label15)
        Me.UiGroupBox4.Controls.Add(Me.Label16)
        Me.UiGroupBox4.Controls.Add(Me.Label21)
        Me.UiGroupBox4.Controls.Add(Me.Label22)
        Me.UiGroupBox4.Location = New System.Drawing.Point(18, 95)
        Me.UiGroupBox4.Name = "UiGroupBox4"
        Me.UiGroupBox4.Size = New System.Drawing.Size(940, 216)
        Me.UiGroupBox4.TabIndex = 1
        Me.UiGroupBox4.Text = "DICHIARAZIONE"
        Me.UiGroupBox4.VisualStyle = Janus.Windows.UI.Dock.PanelVisualStyle.Office2007
        '
        'UiGroupBox11
        '
        Me.UiGroupBox11.Controls.Add(Me.optDicRif3)
        Me.UiGroupBox11.Controls.Add(Me.optDicRif2)
        Me.UiGroupBox11.Controls.Add(Me.optDicRif1)
        Me.UiGroupBox11.Controls.Add(Me.txtPERIODOA)
        Me.UiGroupBox11.Controls.Add(Me.Label46)
        Me.UiGroupBox11.Controls.Add(Me.txtPERIODODA)
        Me.UiGroupBox11.Controls.Add(Me.Label40)
        Me.UiGroupBox11.Controls.Add(Me.txtIMPFINOACONCORRENZA)
        Me.UiGroupBox11.Controls.Add(Me.Label42)
        Me.UiGroupBox11.Controls.Add(Me.txtIMPOPERAZIONE)
        Me.UiGroupBox11.Controls.Add(Me.Label44)
        Me.UiGroupBox11.Controls.Add(Me.Label45)
        Me.UiGroupBox11.Controls.Add(Me.Label34)
        Me.UiGroupBox11.Controls.Add(Me.Label23)
        Me.UiGroupBox11.Controls.Add(Me.Label12)
        Me.UiGroupBox11.Location = New System.Drawing.Point(9, 106)
        Me.UiGroupBox11.Name = "UiGroupBox11"
        Me.UiGroupBox11.Size = New System.Drawing.Size(626, 104)
        Me.UiGroupBox11.TabIndex = 24
        Me.UiGroupBox11.Text = "LA DICHIARAZIONE SI RIFERISCE A:"
        Me.UiGroupBox11.VisualStyle = Janus.Windows.UI.Dock.PanelVisualStyle.Office2007
        '
        'optDicRif3
        '
        Me.optDicRif3.AutoSize = True
        Me.optDicRif3.Checked = True
        Me.optDicRif3.Location = New System.Drawing.Point(9, 71)
        Me.optDicRif3.Name = "optDicRif3"
        Me.optDicRif3.Size = New System.Drawing.Size(191, 17)
        Me.optDicRif3.TabIndex = 26
        Me.optDicRif3.TabStop = True
        Me.optDicRif3.Text = "operazioni comprese nel periodo da "
        Me.optDicRif3.VisualStyle = Janus.Windows.UI.VisualStyle.Office2010
        '
        'optDicRif2
        '
        Me.optDicRif2.AutoSize = True
        Me.optDicRif2.Location = New System.Drawing.Point(9, 45)
        Me.optDicRif2.Name = "optDicRif2"
        Me.optDicRif2.Size = New System.Drawing.Size(195, 17)
        Me.optDicRif2.TabIndex = 25
        Me.optDicRif2.Text = "operazioni fino a concorrenza di euro"
        Me.optDicRif2.VisualStyle = Janus.Windows.UI.VisualStyle.Office2010
        '
        'optDicRif1
        '
        Me.optDicRif1.AutoSize = True
        Me.optDicRif1.Location = New System.Drawing.Point(9, 19)
        Me.optDicRif1.Name = "optDicRif1"
        Me.optDicRif1.Size = New System.Drawing.Size(239, 17)
        Me.optDicRif1.TabIndex = 24
        Me.optDicRif1.Text = "una sola operazione per un importo fino a euro"
        Me.optDicRif1.VisualStyle = Janus.Windows.UI.VisualStyle.Office2010
        '
        'txtPERIODOA
        '
        Me.txtPERIODOA.Location = New System.Drawing.Point(455, 70)
        Me.txtPERIODOA.Mask = "00/00/0000"
        Me.txtPERIODOA.MaxLength = 10
        Me.txtPERIODOA.Name = "txtPERIODOA"
        Me.txtPERIODOA.Numeric = True
        Me.txtPERIODOA.Size = New System.Drawing.Size(116, 20)
        Me.txtPERIODOA.TabIndex = 22
        Me.txtPERIODOA.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtPERIODOA.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Location = New System.Drawing.Point(420, 74)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(13, 13)
        Me.Label46.TabIndex = 20
        Me.Label46.Text = "a"
        '
        'txtPERIODODA
        '
        Me.txtPERIODODA.Location = New System.Drawing.Point(290, 70)
        Me.txtPERIODODA.Mask = "00/00/0000"
        Me.txtPERIODODA.MaxLength = 10
        Me.txtPERIODODA.Name = "txtPERIODODA"
        Me.txtPERIODODA.Numeric = True
        Me.txtPERIODODA.Size = New System.Drawing.Size(116, 20)
        Me.txtPERIODODA.TabIndex = 19
        Me.txtPERIODODA.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtPERIODODA.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(275, 22)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(13, 13)
        Me.Label40.TabIndex = 10
        Me.Label40.Text = "1"
        '
        'txtIMPFINOACONCORRENZA
        '
        Me.txtIMPFINOACONCORRENZA.DecimalDigits = 2
        Me.txtIMPFINOACONCORRENZA.Enabled = False
        Me.txtIMPFINOACONCORRENZA.Location = New System.Drawing.Point(290, 44)
        Me.txtIMPFINOACONCORRENZA.Name = "txtIMPFINOACONCORRENZA"
        Me.txtIMPFINOACONCORRENZA.Size = New System.Drawing.Size(116, 20)
        Me.txtIMPFINOACONCORRENZA.TabIndex = 15
        Me.txtIMPFINOACONCORRENZA.Text = "0,00"
        Me.txtIMPFINOACONCORRENZA.Value = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtIMPFINOACONCORRENZA.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(275, 48)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(13, 13)
        Me.Label42.TabIndex = 14
        Me.Label42.Text = "2"
        '
        'txtIMPOPERAZIONE
        '
        Me.txtIMPOPERAZIONE.DecimalDigits = 2
        Me.txtIMPOPERAZIONE.Enabled = False
        Me.txtIMPOPERAZIONE.Location = New System.Drawing.Point(290, 18)
        Me.txtIMPOPERAZIONE.Name = "txtIMPOPERAZIONE"
        Me.txtIMPOPERAZIONE.Size = New System.Drawing.Size(116, 20)
        Me.txtIMPOPERAZIONE.TabIndex = 11
        Me.txtIMPOPERAZIONE.Text = "0,00"
        Me.txtIMPOPERAZIONE.Value = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtIMPOPERAZIONE.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(275, 74)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(13, 13)
        Me.Label44.TabIndex = 18
        Me.Label44.Text = "3"
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(440, 74)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(13, 13)
        Me.Label45.TabIndex = 21
        Me.Label45.Text = "4"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(6, 79)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(565, 13)
        Me.Label34.TabIndex = 23
        Me.Label34.Text = "__________" & "__________" & "__________" & "__________" & "__________" & _
            "__________" & "__________" & "__________" & "__________" & "___"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(9, 28)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(397, 13)
        Me.Label23.TabIndex = 12
        Me.Label23.Text = "__________" & "__________" & "__________" & "__________" & "__________" & _
            "__________" & "_____"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(9, 54)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(397, 13)
        Me.Label12.TabIndex = 16
        Me.Label12.Text = "__________" & "__________" & "__________" & "__________" & "__________" & _
            "__________" & "_____"
        '
        'lblANNODICHIARAZIONE
        '
        Me.lblANNODICHIARAZIONE.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblANNODICHIARAZIONE.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblANNODICHIARAZIONE.Location = New System.Drawing.Point(405, 43)
        Me.lblANNODICHIARAZIONE.Name = "lblANNODICHIARAZIONE"
        Me.lblANNODICHIARAZIONE.Size = New System.Drawing.Size(38, 13)
        Me.lblANNODICHIARAZIONE.TabIndex = 5
        Me.lblANNODICHIARAZIONE.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'optIMPORTAZIONI
        '
        Me.optIMPORTAZIONI.Location = New System.Drawing.Point(104, 41)
        Me.optIMPORTAZIONI.Name = "optIMPORTAZIONI"
        Me.optIMPORTAZIONI.Size = New System.Drawing.Size(106, 18)
        Me.optIMPORTAZIONI.TabIndex = 3
        Me.optIMPORTAZIONI.Text = "IMPORTAZIONI"
        Me.optIMPORTAZIONI.VisualStyle = Janus.Windows.UI.VisualStyle.Office2010
        '
        'optACQUISTI
        '
        Me.optACQUISTI.Checked = True
        Me.optACQUISTI.Location = New System.Drawing.Point(9, 41)
        Me.optACQUISTI.Name = "optACQUISTI"
        Me.optACQUISTI.Size = New System.Drawing.Size(68, 18)
        Me.optACQUISTI.TabIndex = 1
        Me.optACQUISTI.TabStop = True
        Me.optACQUISTI.Text = "ACQUISTI"
        Me.optACQUISTI.VisualStyle = Janus.Windows.UI.VisualStyle.Office2010
        '
        'txtDESCRIZIONEMERCE
        '
        Me.txtDESCRIZIONEMERCE.CharacterCasing = System.Windows.Forms.CharacterCasing.Lower
        Me.txtDESCRIZIONEMERCE.Location = New System.Drawing.Point(180, 66)
        Me.txtDESCRIZIONEMERCE.MaxLength = 100
        Me.txtDESCRIZIONEMERCE.Multiline = True
        Me.txtDESCRIZIONEMERCE.Name = "txtDESCRIZIONEMERCE"
        Me.txtDESCRIZIONEMERCE.Size = New System.Drawing.Size(754, 34)
        Me.txtDESCRIZIONEMERCE.TabIndex = 7
        Me.txtDESCRIZIONEMERCE.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(6, 25)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(653, 13)
        Me.Label15.TabIndex = 0
        Me.Label15.Text = "Intendo avvalermi della facoltà, prevista per i soggetti che hanno effettuato ces" & _
            "sioni all'importazione od operazioni assimilate, di effettuare "
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(85, 44)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(13, 13)
        Me.Label16.TabIndex = 2
        Me.Label16.Text = "o"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(209, 43)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(190, 13)
        Me.Label21.TabIndex = 4
        Me.Label21.Text = "senza applicazione dell'IVA nell'ANNO "
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(6, 70)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(169, 13)
        Me.Label22.TabIndex = 6
        Me.Label22.Text = "e chiedo di acquistare o importare "
        '
        'UiGroupBox3
        '
        Me.UiGroupBox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.UiGroupBox3.BackColor = System.Drawing.Color.Transparent
        Me.UiGroupBox3.Controls.Add(Me.txtPROTOCOLLO2)
        Me.UiGroupBox3.Controls.Add(Me.Label9)
        Me.UiGroupBox3.Controls.Add(Me.txtPROTOCOLLO1)
        Me.UiGroupBox3.Controls.Add(Me.Label14)
        Me.UiGroupBox3.Controls.Add(Me.chkINTEGRATIVA)
        Me.UiGroupBox3.Location = New System.Drawing.Point(18, 19)
        Me.UiGroupBox3.Name = "UiGroupBox3"
        Me.UiGroupBox3.Size = New System.Drawing.Size(940, 60)
        Me.UiGroupBox3.TabIndex = 0
        Me.UiGroupBox3.Text = "INTEGRATIVA"
        Me.UiGroupBox3.VisualStyle = Janus.Windows.UI.Dock.PanelVisualStyle.Office2007
        '
        'txtPROTOCOLLO2
        '
        Me.txtPROTOCOLLO2.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtPROTOCOLLO2.Location = New System.Drawing.Point(288, 30)
        Me.txtPROTOCOLLO2.MaxLength = 6
        Me.txtPROTOCOLLO2.Name = "txtPROTOCOLLO2"
        Me.txtPROTOCOLLO2.Size = New System.Drawing.Size(60, 20)
        Me.txtPROTOCOLLO2.TabIndex = 4
        Me.txtPROTOCOLLO2.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(272, 34)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(10, 13)
        Me.Label9.TabIndex = 3
        Me.Label9.Text = "-"
        '
        'txtPROTOCOLLO1
        '
        Me.txtPROTOCOLLO1.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtPROTOCOLLO1.Location = New System.Drawing.Point(96, 31)
        Me.txtPROTOCOLLO1.MaxLength = 17
        Me.txtPROTOCOLLO1.Name = "txtPROTOCOLLO1"
        Me.txtPROTOCOLLO1.Size = New System.Drawing.Size(170, 20)
        Me.txtPROTOCOLLO1.TabIndex = 2
        Me.txtPROTOCOLLO1.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(93, 15)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(129, 13)
        Me.Label14.TabIndex = 1
        Me.Label14.Text = "Numero protocollo di invio"
        '
        'chkINTEGRATIVA
        '
        Me.chkINTEGRATIVA.Location = New System.Drawing.Point(9, 29)
        Me.chkINTEGRATIVA.Name = "chkINTEGRATIVA"
        Me.chkINTEGRATIVA.Size = New System.Drawing.Size(81, 18)
        Me.chkINTEGRATIVA.TabIndex = 0
        Me.chkINTEGRATIVA.Text = "Integrativa"
        Me.chkINTEGRATIVA.VisualStyle = Janus.Windows.UI.VisualStyle.Office2010
        '
        'UiTabPageQuadroA
        '
        Me.UiTabPageQuadroA.Controls.Add(Me.UiGroupBox10)
        Me.UiTabPageQuadroA.Controls.Add(Me.UiGroupBox7)
        Me.UiTabPageQuadroA.Key = "UiTabPageQuadroA"
        Me.UiTabPageQuadroA.Location = New System.Drawing.Point(1, 21)
        Me.UiTabPageQuadroA.Name = "UiTabPageQuadroA"
        Me.UiTabPageQuadroA.Size = New System.Drawing.Size(969, 589)
        Me.UiTabPageQuadroA.TabStop = True
        Me.UiTabPageQuadroA.Text = "Quadro A - Plafond"
        '
        'UiGroupBox10
        '
        Me.UiGroupBox10.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.UiGroupBox10.BackColor = System.Drawing.Color.Transparent
        Me.UiGroupBox10.Controls.Add(Me.chkOPSTRAORDINARIE)
        Me.UiGroupBox10.Controls.Add(Me.chkOPASSIMILATE)
        Me.UiGroupBox10.Controls.Add(Me.chkCESSIONISANMARINO)
        Me.UiGroupBox10.Controls.Add(Me.chkCESSIONIINTRA)
        Me.UiGroupBox10.Controls.Add(Me.chkESPORTAZIONI)
        Me.UiGroupBox10.Controls.Add(Me.chkDICIVAPRESENTATA)
        Me.UiGroupBox10.Controls.Add(Me.Label51)
        Me.UiGroupBox10.Location = New System.Drawing.Point(11, 69)
        Me.UiGroupBox10.Name = "UiGroupBox10"
        Me.UiGroupBox10.Size = New System.Drawing.Size(947, 110)
        Me.UiGroupBox10.TabIndex = 1
        Me.UiGroupBox10.Text = "Operazioni che concorrono alla formazione del plafond"
        Me.UiGroupBox10.VisualStyle = Janus.Windows.UI.Dock.PanelVisualStyle.Office2007
        '
        'chkOPSTRAORDINARIE
        '
        Me.chkOPSTRAORDINARIE.AutoSize = True
        Me.chkOPSTRAORDINARIE.Location = New System.Drawing.Point(733, 72)
        Me.chkOPSTRAORDINARIE.Name = "chkOPSTRAORDINARIE"
        Me.chkOPSTRAORDINARIE.Size = New System.Drawing.Size(146, 17)
        Me.chkOPSTRAORDINARIE.TabIndex = 6
        Me.chkOPSTRAORDINARIE.Text = "Operazioni straordinarie (6)"
        Me.chkOPSTRAORDINARIE.VisualStyle = Janus.Windows.UI.VisualStyle.Office2010
        '
        'chkOPASSIMILATE
        '
        Me.chkOPASSIMILATE.AutoSize = True
        Me.chkOPASSIMILATE.Location = New System.Drawing.Point(567, 72)
        Me.chkOPASSIMILATE.Name = "chkOPASSIMILATE"
        Me.chkOPASSIMILATE.Size = New System.Drawing.Size(134, 17)
        Me.chkOPASSIMILATE.TabIndex = 5
        Me.chkOPASSIMILATE.Text = "Operazioni assimilate (5)"
        Me.chkOPASSIMILATE.VisualStyle = Janus.Windows.UI.VisualStyle.Office2010
        '
        'chkCESSIONISANMARINO
        '
        Me.chkCESSIONISANMARINO.AutoSize = True
        Me.chkCESSIONISANMARINO.Location = New System.Drawing.Point(389, 72)
        Me.chkCESSIONISANMARINO.Name = "chkCESSIONISANMARINO"
        Me.chkCESSIONISANMARINO.Size = New System.Drawing.Size(161, 17)
        Me.chkCESSIONISANMARINO.TabIndex = 4
        Me.chkCESSIONISANMARINO.Text = "Cessioni verso San Marino (4)"
        Me.chkCESSIONISANMARINO.VisualStyle = Janus.Windows.UI.VisualStyle.Office2010
        '
        'chkCESSIONIINTRA
        '
        Me.chkCESSIONIINTRA.AutoSize = True
        Me.chkCESSIONIINTRA.Location = New System.Drawing.Point(200, 72)
        Me.chkCESSIONIINTRA.Name = "chkCESSIONIINTRA"
        Me.chkCESSIONIINTRA.Size = New System.Drawing.Size(152, 17)
        Me.chkCESSIONIINTRA.TabIndex = 3
        Me.chkCESSIONIINTRA.Text = "Cessioni intracomunitarie (3)"
        Me.chkCESSIONIINTRA.VisualStyle = Janus.Windows.UI.VisualStyle.Office2010
        '
        'chkESPORTAZIONI
        '
        Me.chkESPORTAZIONI.AutoSize = True
        Me.chkESPORTAZIONI.Location = New System.Drawing.Point(69, 72)
        Me.chkESPORTAZIONI.Name = "chkESPORTAZIONI"
        Me.chkESPORTAZIONI.Size = New System.Drawing.Size(93, 17)
        Me.chkESPORTAZIONI.TabIndex = 2
        Me.chkESPORTAZIONI.Text = "Esportazioni (2)"
        Me.chkESPORTAZIONI.VisualStyle = Janus.Windows.UI.VisualStyle.Office2010
        '
        'chkDICIVAPRESENTATA
        '
        Me.chkDICIVAPRESENTATA.AutoSize = True
        Me.chkDICIVAPRESENTATA.Location = New System.Drawing.Point(69, 27)
        Me.chkDICIVAPRESENTATA.Name = "chkDICIVAPRESENTATA"
        Me.chkDICIVAPRESENTATA.Size = New System.Drawing.Size(214, 17)
        Me.chkDICIVAPRESENTATA.TabIndex = 0
        Me.chkDICIVAPRESENTATA.Text = "Dichiarazione annuale IVA presentata (1)"
        Me.chkDICIVAPRESENTATA.VisualStyle = Janus.Windows.UI.VisualStyle.Office2010
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label51.Location = New System.Drawing.Point(15, 52)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(22, 13)
        Me.Label51.TabIndex = 1
        Me.Label51.Text = "A2"
        '
        'UiGroupBox7
        '
        Me.UiGroupBox7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.UiGroupBox7.BackColor = System.Drawing.Color.Transparent
        Me.UiGroupBox7.Controls.Add(Me.optTIPOPLAFON_2)
        Me.UiGroupBox7.Controls.Add(Me.optTIPOPLAFON_1)
        Me.UiGroupBox7.Controls.Add(Me.Label50)
        Me.UiGroupBox7.Location = New System.Drawing.Point(11, 3)
        Me.UiGroupBox7.Name = "UiGroupBox7"
        Me.UiGroupBox7.Size = New System.Drawing.Size(947, 60)
        Me.UiGroupBox7.TabIndex = 0
        Me.UiGroupBox7.Text = "Tipo"
        Me.UiGroupBox7.VisualStyle = Janus.Windows.UI.Dock.PanelVisualStyle.Office2007
        '
        'optTIPOPLAFON_2
        '
        Me.optTIPOPLAFON_2.Location = New System.Drawing.Point(143, 27)
        Me.optTIPOPLAFON_2.Name = "optTIPOPLAFON_2"
        Me.optTIPOPLAFON_2.Size = New System.Drawing.Size(68, 18)
        Me.optTIPOPLAFON_2.TabIndex = 2
        Me.optTIPOPLAFON_2.Text = "Mobile"
        Me.optTIPOPLAFON_2.VisualStyle = Janus.Windows.UI.VisualStyle.Office2010
        '
        'optTIPOPLAFON_1
        '
        Me.optTIPOPLAFON_1.Checked = True
        Me.optTIPOPLAFON_1.Location = New System.Drawing.Point(69, 27)
        Me.optTIPOPLAFON_1.Name = "optTIPOPLAFON_1"
        Me.optTIPOPLAFON_1.Size = New System.Drawing.Size(68, 18)
        Me.optTIPOPLAFON_1.TabIndex = 1
        Me.optTIPOPLAFON_1.TabStop = True
        Me.optTIPOPLAFON_1.Text = "Fisso"
        Me.optTIPOPLAFON_1.VisualStyle = Janus.Windows.UI.VisualStyle.Office2010
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label50.Location = New System.Drawing.Point(15, 30)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(22, 13)
        Me.Label50.TabIndex = 0
        Me.Label50.Text = "A1"
        '
        'tabModello
        '
        Me.tabModello.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabModello.Location = New System.Drawing.Point(0, 50)
        Me.tabModello.MultiLine = True
        Me.tabModello.Name = "tabModello"
        Me.tabModello.Size = New System.Drawing.Size(971, 611)
        Me.tabModello.TabIndex = 0
        Me.tabModello.TabPages.AddRange(New Janus.Windows.UI.Tab.UITabPage() {Me.UiTabPageDati, Me.UiTabPageDichiarazione, Me.UiTabPageQuadroA})
        Me.tabModello.VisualStyle = Janus.Windows.UI.Tab.TabVisualStyle.Office2010
        '
        'UiTabPageDati
        '
        Me.UiTabPageDati.Controls.Add(Me.UiGroupBox2)
        Me.UiTabPageDati.Controls.Add(Me.UiGroupBox8)
        Me.UiTabPageDati.Controls.Add(Me.UiGroupBox1)
        Me.UiTabPageDati.Controls.Add(Me.UiGroupBox24)
        Me.UiTabPageDati.Controls.Add(Me.UiGroupBox5)
        Me.UiTabPageDati.Controls.Add(Me.grpTipoModello)
        Me.UiTabPageDati.Key = "UiTabPageDati"
        Me.UiTabPageDati.Location = New System.Drawing.Point(1, 21)
        Me.UiTabPageDati.Name = "UiTabPageDati"
        Me.UiTabPageDati.Size = New System.Drawing.Size(969, 589)
        Me.UiTabPageDati.TabStop = True
        Me.UiTabPageDati.Text = "Dati generali e anagrafici dichiarazione"
        '
        'UiGroupBox2
        '
        Me.UiGroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.UiGroupBox2.BackColor = System.Drawing.Color.Transparent
        Me.UiGroupBox2.Controls.Add(Me.Label2)
        Me.UiGroupBox2.Controls.Add(Me.lblTEL)
        Me.UiGroupBox2.Controls.Add(Me.lblEMAIL)
        Me.UiGroupBox2.Controls.Add(Me.Label3)
        Me.UiGroupBox2.Location = New System.Drawing.Point(10, 309)
        Me.UiGroupBox2.Name = "UiGroupBox2"
        Me.UiGroupBox2.Size = New System.Drawing.Size(948, 56)
        Me.UiGroupBox2.TabIndex = 3
        Me.UiGroupBox2.Text = "RECAPITI"
        Me.UiGroupBox2.VisualStyle = Janus.Windows.UI.Dock.PanelVisualStyle.Office2007
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(69, 13)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Telefono, fax"
        '
        'lblTEL
        '
        Me.lblTEL.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblTEL.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTEL.Location = New System.Drawing.Point(9, 29)
        Me.lblTEL.Name = "lblTEL"
        Me.lblTEL.Size = New System.Drawing.Size(340, 20)
        Me.lblTEL.TabIndex = 1
        Me.lblTEL.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblEMAIL
        '
        Me.lblEMAIL.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblEMAIL.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblEMAIL.Location = New System.Drawing.Point(355, 29)
        Me.lblEMAIL.Name = "lblEMAIL"
        Me.lblEMAIL.Size = New System.Drawing.Size(585, 20)
        Me.lblEMAIL.TabIndex = 3
        Me.lblEMAIL.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(352, 16)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(137, 13)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Indirizzo di posta elettronica"
        '
        'UiGroupBox8
        '
        Me.UiGroupBox8.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.UiGroupBox8.BackColor = System.Drawing.Color.Transparent
        Me.UiGroupBox8.Controls.Add(Me.txtFIRMAST)
        Me.UiGroupBox8.Controls.Add(Me.Label29)
        Me.UiGroupBox8.Controls.Add(Me.chkFIRMA)
        Me.UiGroupBox8.Controls.Add(Me.txtDATAFIRMA)
        Me.UiGroupBox8.Controls.Add(Me.Label7)
        Me.UiGroupBox8.Location = New System.Drawing.Point(11, 368)
        Me.UiGroupBox8.Name = "UiGroupBox8"
        Me.UiGroupBox8.Size = New System.Drawing.Size(948, 94)
        Me.UiGroupBox8.TabIndex = 4
        Me.UiGroupBox8.Text = "FIRMA"
        Me.UiGroupBox8.VisualStyle = Janus.Windows.UI.Dock.PanelVisualStyle.Office2007
        '
        'txtFIRMAST
        '
        Me.txtFIRMAST.Location = New System.Drawing.Point(10, 66)
        Me.txtFIRMAST.MaxLength = 30
        Me.txtFIRMAST.Name = "txtFIRMAST"
        Me.txtFIRMAST.Size = New System.Drawing.Size(300, 20)
        Me.txtFIRMAST.TabIndex = 4
        Me.txtFIRMAST.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.BackColor = System.Drawing.Color.Transparent
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(7, 50)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(210, 13)
        Me.Label29.TabIndex = 3
        Me.Label29.Text = "Firma in stampa del dichiarante (facoltativo)"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkFIRMA
        '
        Me.chkFIRMA.Checked = True
        Me.chkFIRMA.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkFIRMA.Location = New System.Drawing.Point(10, 16)
        Me.chkFIRMA.Name = "chkFIRMA"
        Me.chkFIRMA.Size = New System.Drawing.Size(75, 25)
        Me.chkFIRMA.TabIndex = 0
        Me.chkFIRMA.Text = "Firmato"
        Me.chkFIRMA.VisualStyle = Janus.Windows.UI.VisualStyle.Office2010
        '
        'txtDATAFIRMA
        '
        Me.txtDATAFIRMA.Location = New System.Drawing.Point(210, 19)
        Me.txtDATAFIRMA.Mask = "00/00/0000"
        Me.txtDATAFIRMA.MaxLength = 10
        Me.txtDATAFIRMA.Name = "txtDATAFIRMA"
        Me.txtDATAFIRMA.Numeric = True
        Me.txtDATAFIRMA.Size = New System.Drawing.Size(81, 20)
        Me.txtDATAFIRMA.TabIndex = 2
        Me.txtDATAFIRMA.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtDATAFIRMA.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(113, 23)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(80, 13)
        Me.Label7.TabIndex = 1
        Me.Label7.Text = "Data della firma"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'UiGroupBox1
        '
        Me.UiGroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.UiGroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.UiGroupBox1.Controls.Add(Me.Label43)
        Me.UiGroupBox1.Controls.Add(Me.Label36)
        Me.UiGroupBox1.Controls.Add(Me.lblRSESSO)
        Me.UiGroupBox1.Controls.Add(Me.lblRPRNASCITA)
        Me.UiGroupBox1.Controls.Add(Me.Label6)
        Me.UiGroupBox1.Controls.Add(Me.lblRCODICECARICA)
        Me.UiGroupBox1.Controls.Add(Me.Label8)
        Me.UiGroupBox1.Controls.Add(Me.Label41)
        Me.UiGroupBox1.Controls.Add(Me.lblRCFSOC)
        Me.UiGroupBox1.Controls.Add(Me.lblRDATANASCITA)
        Me.UiGroupBox1.Controls.Add(Me.Label11)
        Me.UiGroupBox1.Controls.Add(Me.Label39)
        Me.UiGroupBox1.Controls.Add(Me.lblRCF)
        Me.UiGroupBox1.Controls.Add(Me.Label13)
        Me.UiGroupBox1.Controls.Add(Me.lblRCOMUNENASCITA)
        Me.UiGroupBox1.Controls.Add(Me.lblRDenominazione)
        Me.UiGroupBox1.Location = New System.Drawing.Point(11, 185)
        Me.UiGroupBox1.Name = "UiGroupBox1"
        Me.UiGroupBox1.Size = New System.Drawing.Size(948, 118)
        Me.UiGroupBox1.TabIndex = 2
        Me.UiGroupBox1.Text = "DATI RELATIVI AL RAPPRESENTANTE FIRMATARIO DELLA DICHIARAZIONE"
        Me.UiGroupBox1.VisualStyle = Janus.Windows.UI.Dock.PanelVisualStyle.Office2007
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(520, 73)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(81, 13)
        Me.Label43.TabIndex = 14
        Me.Label43.Text = "Provincia (sigla)"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(612, 40)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(65, 13)
        Me.Label36.TabIndex = 8
        Me.Label36.Text = "Sesso (M/F)"
        '
        'lblRSESSO
        '
        Me.lblRSESSO.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblRSESSO.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblRSESSO.Location = New System.Drawing.Point(630, 53)
        Me.lblRSESSO.Name = "lblRSESSO"
        Me.lblRSESSO.Size = New System.Drawing.Size(30, 20)
        Me.lblRSESSO.TabIndex = 9
        Me.lblRSESSO.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblRPRNASCITA
        '
        Me.lblRPRNASCITA.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblRPRNASCITA.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblRPRNASCITA.Location = New System.Drawing.Point(523, 86)
        Me.lblRPRNASCITA.Name = "lblRPRNASCITA"
        Me.lblRPRNASCITA.Size = New System.Drawing.Size(78, 20)
        Me.lblRPRNASCITA.TabIndex = 15
        Me.lblRPRNASCITA.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(252, 20)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(72, 13)
        Me.Label6.TabIndex = 2
        Me.Label6.Text = "Codice carica"
        '
        'lblRCODICECARICA
        '
        Me.lblRCODICECARICA.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblRCODICECARICA.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblRCODICECARICA.Location = New System.Drawing.Point(330, 16)
        Me.lblRCODICECARICA.Name = "lblRCODICECARICA"
        Me.lblRCODICECARICA.Size = New System.Drawing.Size(30, 20)
        Me.lblRCODICECARICA.TabIndex = 3
        Me.lblRCODICECARICA.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(380, 20)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(198, 13)
        Me.Label8.TabIndex = 4
        Me.Label8.Text = "Codice fiscale società o ente dichiarante"
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(8, 73)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(78, 13)
        Me.Label41.TabIndex = 10
        Me.Label41.Text = "Data di nascita"
        '
        'lblRCFSOC
        '
        Me.lblRCFSOC.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblRCFSOC.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblRCFSOC.Location = New System.Drawing.Point(584, 16)
        Me.lblRCFSOC.Name = "lblRCFSOC"
        Me.lblRCFSOC.Size = New System.Drawing.Size(160, 20)
        Me.lblRCFSOC.TabIndex = 5
        Me.lblRCFSOC.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblRDATANASCITA
        '
        Me.lblRDATANASCITA.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblRDATANASCITA.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblRDATANASCITA.Location = New System.Drawing.Point(9, 86)
        Me.lblRDATANASCITA.Name = "lblRDATANASCITA"
        Me.lblRDATANASCITA.Size = New System.Drawing.Size(100, 20)
        Me.lblRDATANASCITA.TabIndex = 11
        Me.lblRDATANASCITA.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(6, 20)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(76, 13)
        Me.Label11.TabIndex = 0
        Me.Label11.Text = "Codice fiscale:"
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(114, 73)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(172, 13)
        Me.Label39.TabIndex = 12
        Me.Label39.Text = "Comune (o Stato estero) di nascita."
        '
        'lblRCF
        '
        Me.lblRCF.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblRCF.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblRCF.Location = New System.Drawing.Point(86, 16)
        Me.lblRCF.Name = "lblRCF"
        Me.lblRCF.Size = New System.Drawing.Size(160, 20)
        Me.lblRCF.TabIndex = 1
        Me.lblRCF.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(6, 40)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(92, 13)
        Me.Label13.TabIndex = 6
        Me.Label13.Text = "Cognome e Nome"
        '
        'lblRCOMUNENASCITA
        '
        Me.lblRCOMUNENASCITA.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblRCOMUNENASCITA.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblRCOMUNENASCITA.Location = New System.Drawing.Point(117, 86)
        Me.lblRCOMUNENASCITA.Name = "lblRCOMUNENASCITA"
        Me.lblRCOMUNENASCITA.Size = New System.Drawing.Size(400, 20)
        Me.lblRCOMUNENASCITA.TabIndex = 13
        Me.lblRCOMUNENASCITA.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblRDenominazione
        '
        Me.lblRDenominazione.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblRDenominazione.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblRDenominazione.Location = New System.Drawing.Point(9, 53)
        Me.lblRDenominazione.Name = "lblRDenominazione"
        Me.lblRDenominazione.Size = New System.Drawing.Size(600, 20)
        Me.lblRDenominazione.TabIndex = 7
        Me.lblRDenominazione.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'UiGroupBox24
        '
        Me.UiGroupBox24.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.UiGroupBox24.BackColor = System.Drawing.Color.Transparent
        Me.UiGroupBox24.Controls.Add(Me.optTIPO_IMPEGNO_2)
        Me.UiGroupBox24.Controls.Add(Me.optTIPO_IMPEGNO_1)
        Me.UiGroupBox24.Controls.Add(Me.txtFIRMASTINT)
        Me.UiGroupBox24.Controls.Add(Me.Label28)
        Me.UiGroupBox24.Controls.Add(Me.txtDATAIMPEGNO)
        Me.UiGroupBox24.Controls.Add(Me.Label4)
        Me.UiGroupBox24.Controls.Add(Me.lblINTCF)
        Me.UiGroupBox24.Controls.Add(Me.Label30)
        Me.UiGroupBox24.Location = New System.Drawing.Point(10, 468)
        Me.UiGroupBox24.Name = "UiGroupBox24"
        Me.UiGroupBox24.Size = New System.Drawing.Size(947, 94)
        Me.UiGroupBox24.TabIndex = 5
        Me.UiGroupBox24.Text = "IMPEGNO ALLA PRESENTAZIONE TELEMATICA"
        Me.UiGroupBox24.VisualStyle = Janus.Windows.UI.Dock.PanelVisualStyle.Office2007
        '
        'optTIPO_IMPEGNO_2
        '
        Me.optTIPO_IMPEGNO_2.Location = New System.Drawing.Point(564, 66)
        Me.optTIPO_IMPEGNO_2.Name = "optTIPO_IMPEGNO_2"
        Me.optTIPO_IMPEGNO_2.Size = New System.Drawing.Size(217, 18)
        Me.optTIPO_IMPEGNO_2.TabIndex = 7
        Me.optTIPO_IMPEGNO_2.Text = "(2) Com. predisposta da chi effettua l'invio"
        Me.optTIPO_IMPEGNO_2.VisualStyle = Janus.Windows.UI.VisualStyle.Office2010
        '
        'optTIPO_IMPEGNO_1
        '
        Me.optTIPO_IMPEGNO_1.Checked = True
        Me.optTIPO_IMPEGNO_1.Location = New System.Drawing.Point(312, 66)
        Me.optTIPO_IMPEGNO_1.Name = "optTIPO_IMPEGNO_1"
        Me.optTIPO_IMPEGNO_1.Size = New System.Drawing.Size(246, 18)
        Me.optTIPO_IMPEGNO_1.TabIndex = 6
        Me.optTIPO_IMPEGNO_1.TabStop = True
        Me.optTIPO_IMPEGNO_1.Text = "(1) Comunicazione predisposta dal contribuente"
        Me.optTIPO_IMPEGNO_1.VisualStyle = Janus.Windows.UI.VisualStyle.Office2010
        '
        'txtFIRMASTINT
        '
        Me.txtFIRMASTINT.Location = New System.Drawing.Point(6, 66)
        Me.txtFIRMASTINT.MaxLength = 30
        Me.txtFIRMASTINT.Name = "txtFIRMASTINT"
        Me.txtFIRMASTINT.Size = New System.Drawing.Size(300, 20)
        Me.txtFIRMASTINT.TabIndex = 5
        Me.txtFIRMASTINT.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.BackColor = System.Drawing.Color.Transparent
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(11, 50)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(218, 13)
        Me.Label28.TabIndex = 4
        Me.Label28.Text = "Firma in stampa dell'intermediario (facoltativo)"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtDATAIMPEGNO
        '
        Me.txtDATAIMPEGNO.Location = New System.Drawing.Point(437, 16)
        Me.txtDATAIMPEGNO.Mask = "00/00/0000"
        Me.txtDATAIMPEGNO.MaxLength = 10
        Me.txtDATAIMPEGNO.Name = "txtDATAIMPEGNO"
        Me.txtDATAIMPEGNO.Numeric = True
        Me.txtDATAIMPEGNO.Size = New System.Drawing.Size(81, 20)
        Me.txtDATAIMPEGNO.TabIndex = 3
        Me.txtDATAIMPEGNO.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtDATAIMPEGNO.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(340, 20)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(91, 13)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = "Data dell'impegno"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblINTCF
        '
        Me.lblINTCF.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblINTCF.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblINTCF.Location = New System.Drawing.Point(174, 16)
        Me.lblINTCF.Name = "lblINTCF"
        Me.lblINTCF.Size = New System.Drawing.Size(160, 20)
        Me.lblINTCF.TabIndex = 1
        Me.lblINTCF.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(14, 20)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(156, 13)
        Me.Label30.TabIndex = 0
        Me.Label30.Text = "Codice fiscale dell'intermediario:"
        '
        'UiGroupBox5
        '
        Me.UiGroupBox5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.UiGroupBox5.BackColor = System.Drawing.Color.Transparent
        Me.UiGroupBox5.Controls.Add(Me.Label35)
        Me.UiGroupBox5.Controls.Add(Me.Label17)
        Me.UiGroupBox5.Controls.Add(Me.lblPRNASCITA)
        Me.UiGroupBox5.Controls.Add(Me.lblSESSO)
        Me.UiGroupBox5.Controls.Add(Me.Label1)
        Me.UiGroupBox5.Controls.Add(Me.lblPIVA)
        Me.UiGroupBox5.Controls.Add(Me.Label31)
        Me.UiGroupBox5.Controls.Add(Me.lblDATANASCITA)
        Me.UiGroupBox5.Controls.Add(Me.Label33)
        Me.UiGroupBox5.Controls.Add(Me.lblCOMUNENASCITA)
        Me.UiGroupBox5.Controls.Add(Me.Label5)
        Me.UiGroupBox5.Controls.Add(Me.lblCF)
        Me.UiGroupBox5.Controls.Add(Me.Label10)
        Me.UiGroupBox5.Controls.Add(Me.lblDenominazione)
        Me.UiGroupBox5.Location = New System.Drawing.Point(11, 62)
        Me.UiGroupBox5.Name = "UiGroupBox5"
        Me.UiGroupBox5.Size = New System.Drawing.Size(948, 117)
        Me.UiGroupBox5.TabIndex = 1
        Me.UiGroupBox5.Text = "DATI DEL DICHIARANTE"
        Me.UiGroupBox5.VisualStyle = Janus.Windows.UI.Dock.PanelVisualStyle.Office2007
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(520, 73)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(81, 13)
        Me.Label35.TabIndex = 11
        Me.Label35.Text = "Provincia (sigla)"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(612, 40)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(65, 13)
        Me.Label17.TabIndex = 6
        Me.Label17.Text = "Sesso (M/F)"
        '
        'lblPRNASCITA
        '
        Me.lblPRNASCITA.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblPRNASCITA.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPRNASCITA.Location = New System.Drawing.Point(523, 86)
        Me.lblPRNASCITA.Name = "lblPRNASCITA"
        Me.lblPRNASCITA.Size = New System.Drawing.Size(78, 20)
        Me.lblPRNASCITA.TabIndex = 12
        Me.lblPRNASCITA.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSESSO
        '
        Me.lblSESSO.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblSESSO.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSESSO.Location = New System.Drawing.Point(630, 53)
        Me.lblSESSO.Name = "lblSESSO"
        Me.lblSESSO.Size = New System.Drawing.Size(30, 20)
        Me.lblSESSO.TabIndex = 16
        Me.lblSESSO.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(252, 23)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(60, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Partita IVA:"
        '
        'lblPIVA
        '
        Me.lblPIVA.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblPIVA.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPIVA.Location = New System.Drawing.Point(315, 19)
        Me.lblPIVA.Name = "lblPIVA"
        Me.lblPIVA.Size = New System.Drawing.Size(160, 20)
        Me.lblPIVA.TabIndex = 3
        Me.lblPIVA.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(8, 73)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(78, 13)
        Me.Label31.TabIndex = 7
        Me.Label31.Text = "Data di nascita"
        '
        'lblDATANASCITA
        '
        Me.lblDATANASCITA.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblDATANASCITA.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblDATANASCITA.Location = New System.Drawing.Point(9, 86)
        Me.lblDATANASCITA.Name = "lblDATANASCITA"
        Me.lblDATANASCITA.Size = New System.Drawing.Size(100, 20)
        Me.lblDATANASCITA.TabIndex = 8
        Me.lblDATANASCITA.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(119, 73)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(172, 13)
        Me.Label33.TabIndex = 9
        Me.Label33.Text = "Comune (o Stato estero) di nascita."
        '
        'lblCOMUNENASCITA
        '
        Me.lblCOMUNENASCITA.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblCOMUNENASCITA.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCOMUNENASCITA.Location = New System.Drawing.Point(117, 86)
        Me.lblCOMUNENASCITA.Name = "lblCOMUNENASCITA"
        Me.lblCOMUNENASCITA.Size = New System.Drawing.Size(400, 20)
        Me.lblCOMUNENASCITA.TabIndex = 14
        Me.lblCOMUNENASCITA.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(6, 20)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(76, 13)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "Codice fiscale:"
        '
        'lblCF
        '
        Me.lblCF.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblCF.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCF.Location = New System.Drawing.Point(86, 16)
        Me.lblCF.Name = "lblCF"
        Me.lblCF.Size = New System.Drawing.Size(160, 20)
        Me.lblCF.TabIndex = 1
        Me.lblCF.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(6, 40)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(261, 13)
        Me.Label10.TabIndex = 4
        Me.Label10.Text = "Cognome e Nome o Denominazione/Ragione sociale:"
        '
        'lblDenominazione
        '
        Me.lblDenominazione.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblDenominazione.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblDenominazione.Location = New System.Drawing.Point(9, 53)
        Me.lblDenominazione.Name = "lblDenominazione"
        Me.lblDenominazione.Size = New System.Drawing.Size(600, 20)
        Me.lblDenominazione.TabIndex = 5
        Me.lblDenominazione.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'grpTipoModello
        '
        Me.grpTipoModello.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpTipoModello.BackColor = System.Drawing.Color.Transparent
        Me.grpTipoModello.Controls.Add(Me.chkPOST0103)
        Me.grpTipoModello.Controls.Add(Me.lblAnomalia)
        Me.grpTipoModello.Controls.Add(Me.txtNUMERO)
        Me.grpTipoModello.Controls.Add(Me.lblDATACREAZIONEMOD)
        Me.grpTipoModello.Controls.Add(Me.lblID)
        Me.grpTipoModello.Location = New System.Drawing.Point(11, 13)
        Me.grpTipoModello.Name = "grpTipoModello"
        Me.grpTipoModello.Size = New System.Drawing.Size(948, 43)
        Me.grpTipoModello.TabIndex = 0
        Me.grpTipoModello.Text = "Numero dichiarazione per l'anno"
        Me.grpTipoModello.VisualStyle = Janus.Windows.UI.Dock.PanelVisualStyle.Office2007
        '
        'chkPOST0103
        '
        Me.chkPOST0103.AutoSize = True
        Me.chkPOST0103.Checked = True
        Me.chkPOST0103.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkPOST0103.Location = New System.Drawing.Point(720, 15)
        Me.chkPOST0103.Name = "chkPOST0103"
        Me.chkPOST0103.Size = New System.Drawing.Size(219, 17)
        Me.chkPOST0103.TabIndex = 8
        Me.chkPOST0103.Text = "Dichiarazione emessa dopo il 01/03/2017"
        Me.chkPOST0103.VisualStyle = Janus.Windows.UI.VisualStyle.Office2010
        '
        'lblAnomalia
        '
        Me.lblAnomalia.AutoSize = True
        Me.lblAnomalia.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAnomalia.ForeColor = System.Drawing.Color.Red
        Me.lblAnomalia.Location = New System.Drawing.Point(176, 19)
        Me.lblAnomalia.Name = "lblAnomalia"
        Me.lblAnomalia.Size = New System.Drawing.Size(127, 13)
        Me.lblAnomalia.TabIndex = 7
        Me.lblAnomalia.Text = "Presenza di anomalie"
        Me.lblAnomalia.Visible = False
        '
        'txtNUMERO
        '
        Me.txtNUMERO.Location = New System.Drawing.Point(10, 14)
        Me.txtNUMERO.MaxLength = 16
        Me.txtNUMERO.Name = "txtNUMERO"
        Me.txtNUMERO.Size = New System.Drawing.Size(160, 20)
        Me.txtNUMERO.TabIndex = 0
        Me.txtNUMERO.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtNUMERO.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'lblDATACREAZIONEMOD
        '
        Me.lblDATACREAZIONEMOD.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblDATACREAZIONEMOD.Location = New System.Drawing.Point(560, 17)
        Me.lblDATACREAZIONEMOD.Name = "lblDATACREAZIONEMOD"
        Me.lblDATACREAZIONEMOD.Size = New System.Drawing.Size(67, 18)
        Me.lblDATACREAZIONEMOD.TabIndex = 1
        Me.lblDATACREAZIONEMOD.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblDATACREAZIONEMOD.Visible = False
        '
        'lblID
        '
        Me.lblID.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblID.Location = New System.Drawing.Point(633, 19)
        Me.lblID.Name = "lblID"
        Me.lblID.Size = New System.Drawing.Size(67, 18)
        Me.lblID.TabIndex = 2
        Me.lblID.Text = "0"
        Me.lblID.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblID.Visible = False
        '
        'UiTabPage1
        '
        Me.UiTabPage1.Key = "UiTabPageDati"
        Me.UiTabPage1.Location = New System.Drawing.Point(1, 21)
        Me.UiTabPage1.Name = "UiTabPage1"
        Me.UiTabPage1.Size = New System.Drawing.Size(708, 95)
        Me.UiTabPage1.TabStop = True
        Me.UiTabPage1.Text = "Dati generali e anagrafici dichiarazione"
        '
        'stbModello
        '
        Me.stbModello.ImageList = Me.smallImageListStandard
        Me.stbModello.LeftPanelCommands.AddRange(New Janus.Windows.Ribbon.CommandBase() {Me.LabelCommand2, Me.stbPanelLeftAna, Me.stbPanelLeftTempo})
        Me.stbModello.Location = New System.Drawing.Point(0, 639)
        Me.stbModello.Name = "stbModello"
        Me.stbModello.RightPanelCommands.AddRange(New Janus.Windows.Ribbon.CommandBase() {Me.LabelCommand3})
        Me.stbModello.ShowToolTips = False
        Me.stbModello.Size = New System.Drawing.Size(971, 22)
        Me.stbModello.SuperTipComponent.AutoPopDelay = 2000
        Me.stbModello.SuperTipComponent.ImageList = Nothing
        Me.stbModello.TabIndex = 1
        Me.stbModello.UseCompatibleTextRendering = False
        '
        'LabelCommand2
        '
        Me.LabelCommand2.ImageKey = "cambia_Modello.jpg"
        Me.LabelCommand2.Key = "stbPanelLeft"
        Me.LabelCommand2.Name = "LabelCommand2"
        '
        'stbPanelLeftAna
        '
        Me.stbPanelLeftAna.ImageKey = "eu1.jpg"
        Me.stbPanelLeftAna.Key = "stbPanelLeftAna"
        Me.stbPanelLeftAna.Name = "stbPanelLeftAna"
        '
        'stbPanelLeftTempo
        '
        Me.stbPanelLeftTempo.Control = Me.pgbTempo
        Me.stbPanelLeftTempo.ControlWidth = 300
        Me.stbPanelLeftTempo.Key = "stbPanelLeftTempo"
        Me.stbPanelLeftTempo.Name = "stbPanelLeftTempo"
        Me.stbPanelLeftTempo.Visible = False
        '
        'pgbTempo
        '
        Me.pgbTempo.Location = New System.Drawing.Point(48, 5)
        Me.pgbTempo.Name = "pgbTempo"
        Me.pgbTempo.Size = New System.Drawing.Size(300, 14)
        Me.pgbTempo.TabIndex = 6
        Me.pgbTempo.Visible = False
        '
        'LabelCommand3
        '
        Me.LabelCommand3.Key = "stbPanelRight"
        Me.LabelCommand3.Name = "LabelCommand3"
        '
        'stbPanelLeft
        '
        Me.stbPanelLeft.ImageKey = "cambia_Modello.jpg"
        Me.stbPanelLeft.Key = "stbPanelLeft"
        Me.stbPanelLeft.Name = "stbPanelLeft"
        '
        'LabelCommand1
        '
        Me.LabelCommand1.ImageKey = "cambia_Modello.jpg"
        Me.LabelCommand1.Key = "stbPanelLeft"
        Me.LabelCommand1.Name = "stbPanelLeft"
        '
        'FolderBrowserDialogCartellaSingoliFile
        '
        Me.FolderBrowserDialogCartellaSingoliFile.Description = "Seleziona la cartella di destinazione"
        '
        'frmModello
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(971, 661)
        Me.Controls.Add(Me.stbModello)
        Me.Controls.Add(Me.tabModello)
        Me.Controls.Add(Me.TopRebar1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmModello"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Dichiarazione d'Intento 2017"
        CType(Me.uiCommandManagerStandard, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BottomRebar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandBarMenu, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandBarBottoni, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LeftRebar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RightRebar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TopRebar1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TopRebar1.ResumeLayout(False)
        Me.UiTabPageDichiarazione.ResumeLayout(False)
        CType(Me.UiGroupBox6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UiGroupBox6.ResumeLayout(False)
        CType(Me.UiGroupBox9, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UiGroupBox9.ResumeLayout(False)
        Me.UiGroupBox9.PerformLayout()
        CType(Me.UiGroupBox4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UiGroupBox4.ResumeLayout(False)
        Me.UiGroupBox4.PerformLayout()
        CType(Me.UiGroupBox11, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UiGroupBox11.ResumeLayout(False)
        Me.UiGroupBox11.PerformLayout()
        CType(Me.UiGroupBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UiGroupBox3.ResumeLayout(False)
        Me.UiGroupBox3.PerformLayout()
        Me.UiTabPageQuadroA.ResumeLayout(False)
        CType(Me.UiGroupBox10, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UiGroupBox10.ResumeLayout(False)
        Me.UiGroupBox10.PerformLayout()
        CType(Me.UiGroupBox7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UiGroupBox7.ResumeLayout(False)
        Me.UiGroupBox7.PerformLayout()
        CType(Me.tabModello, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabModello.ResumeLayout(False)
        Me.UiTabPageDati.ResumeLayout(False)
        CType(Me.UiGroupBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UiGroupBox2.ResumeLayout(False)
        Me.UiGroupBox2.PerformLayout()
        CType(Me.UiGroupBox8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UiGroupBox8.ResumeLayout(False)
        Me.UiGroupBox8.PerformLayout()
        CType(Me.UiGroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UiGroupBox1.ResumeLayout(False)
        Me.UiGroupBox1.PerformLayout()
        CType(Me.UiGroupBox24, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UiGroupBox24.ResumeLayout(False)
        Me.UiGroupBox24.PerformLayout()
        CType(Me.UiGroupBox5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UiGroupBox5.ResumeLayout(False)
        Me.UiGroupBox5.PerformLayout()
        CType(Me.grpTipoModello, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpTipoModello.ResumeLayout(False)
        Me.grpTipoModello.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
