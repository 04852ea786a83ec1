<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGestioneModello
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
        Dim UIComboBoxItem1 As Janus.Windows.EditControls.UIComboBoxItem = New Janus.Windows.EditControls.UIComboBoxItem()
        Dim UIComboBoxItem2 As Janus.Windows.EditControls.UIComboBoxItem = New Janus.Windows.EditControls.UIComboBoxItem()
        Dim UIComboBoxItem3 As Janus.Windows.EditControls.UIComboBoxItem = New Janus.Windows.EditControls.UIComboBoxItem()
        Dim UIComboBoxItem4 As Janus.Windows.EditControls.UIComboBoxItem = New Janus.Windows.EditControls.UIComboBoxItem()
        Dim UIComboBoxItem5 As Janus.Windows.EditControls.UIComboBoxItem = New Janus.Windows.EditControls.UIComboBoxItem()
        Dim UIComboBoxItem6 As Janus.Windows.EditControls.UIComboBoxItem = New Janus.Windows.EditControls.UIComboBoxItem()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmGestioneModello))
        Me.UiGroupBox1 = New Janus.Windows.EditControls.UIGroupBox()
        Me.txtINTCF = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.UiGroupBox2 = New Janus.Windows.EditControls.UIGroupBox()
        Me.txtPIVA = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.grpPerosnaGiuridica = New Janus.Windows.EditControls.UIGroupBox()
        Me.txtDENOMINAZIONE = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.grpPerosnaFisica = New Janus.Windows.EditControls.UIGroupBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtPRNASCITA = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtDATANASCITA = New Janus.Windows.GridEX.EditControls.MaskedEditBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.cmbSESSO = New Janus.Windows.EditControls.UIComboBox()
        Me.txtNOME = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtCOMUNENASCITA = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtCOGNOME = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.optPersona2 = New Janus.Windows.EditControls.UIRadioButton()
        Me.optPersona1 = New Janus.Windows.EditControls.UIRadioButton()
        Me.txtCF = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtTEL = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtEMAIL = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.UiGroupBox3 = New Janus.Windows.EditControls.UIGroupBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtRPRNASCITA = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtRDATANASCITA = New Janus.Windows.GridEX.EditControls.MaskedEditBox()
        Me.cmbRSESSO = New Janus.Windows.EditControls.UIComboBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.txtRCFSOC = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtRNOME = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtRCOGNOME = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.cmbRCODICECARICA = New Janus.Windows.EditControls.UIComboBox()
        Me.txtRCOMUNENASCITA = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.txtRCF = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.cmdModello = New Janus.Windows.EditControls.UIButton()
        Me.cmdCambioAzienda = New Janus.Windows.EditControls.UIButton()
        Me.UiGroupBox5 = New Janus.Windows.EditControls.UIGroupBox()
        Me.cmdImport = New Janus.Windows.EditControls.UIButton()
        Me.cmdModAutom = New Janus.Windows.EditControls.UIButton()
        CType(Me.UiGroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UiGroupBox1.SuspendLayout()
        CType(Me.UiGroupBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UiGroupBox2.SuspendLayout()
        CType(Me.grpPerosnaGiuridica, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpPerosnaGiuridica.SuspendLayout()
        CType(Me.grpPerosnaFisica, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpPerosnaFisica.SuspendLayout()
        CType(Me.UiGroupBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UiGroupBox3.SuspendLayout()
        CType(Me.UiGroupBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UiGroupBox5.SuspendLayout()
        Me.SuspendLayout()
        '
        'UiGroupBox1
        '
        Me.UiGroupBox1.Controls.Add(Me.txtINTCF)
        Me.UiGroupBox1.Location = New System.Drawing.Point(12, 474)
        Me.UiGroupBox1.Name = "UiGroupBox1"
        Me.UiGroupBox1.Size = New System.Drawing.Size(681, 50)
        Me.UiGroupBox1.TabIndex = 3
        Me.UiGroupBox1.Text = "Codice fiscale dell'intermediario"
        Me.UiGroupBox1.VisualStyle = Janus.Windows.UI.Dock.PanelVisualStyle.Office2007
        '
        'txtINTCF
        '
        Me.txtINTCF.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtINTCF.Location = New System.Drawing.Point(9, 19)
        Me.txtINTCF.MaxLength = 16
        Me.txtINTCF.Name = "txtINTCF"
        Me.txtINTCF.Size = New System.Drawing.Size(160, 20)
        Me.txtINTCF.TabIndex = 0
        Me.txtINTCF.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'UiGroupBox2
        '
        Me.UiGroupBox2.Controls.Add(Me.txtPIVA)
        Me.UiGroupBox2.Controls.Add(Me.Label2)
        Me.UiGroupBox2.Controls.Add(Me.grpPerosnaGiuridica)
        Me.UiGroupBox2.Controls.Add(Me.grpPerosnaFisica)
        Me.UiGroupBox2.Controls.Add(Me.optPersona2)
        Me.UiGroupBox2.Controls.Add(Me.optPersona1)
        Me.UiGroupBox2.Controls.Add(Me.txtCF)
        Me.UiGroupBox2.Controls.Add(Me.Label1)
        Me.UiGroupBox2.Location = New System.Drawing.Point(12, 12)
        Me.UiGroupBox2.Name = "UiGroupBox2"
        Me.UiGroupBox2.Size = New System.Drawing.Size(681, 227)
        Me.UiGroupBox2.TabIndex = 0
        Me.UiGroupBox2.Text = "Dati del dichiarante"
        Me.UiGroupBox2.VisualStyle = Janus.Windows.UI.Dock.PanelVisualStyle.Office2007
        '
        'txtPIVA
        '
        Me.txtPIVA.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtPIVA.Location = New System.Drawing.Point(321, 18)
        Me.txtPIVA.MaxLength = 11
        Me.txtPIVA.Name = "txtPIVA"
        Me.txtPIVA.Size = New System.Drawing.Size(110, 20)
        Me.txtPIVA.TabIndex = 3
        Me.txtPIVA.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(258, 22)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(57, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Partita IVA"
        '
        'grpPerosnaGiuridica
        '
        Me.grpPerosnaGiuridica.Controls.Add(Me.txtDENOMINAZIONE)
        Me.grpPerosnaGiuridica.Location = New System.Drawing.Point(6, 65)
        Me.grpPerosnaGiuridica.Name = "grpPerosnaGiuridica"
        Me.grpPerosnaGiuridica.Size = New System.Drawing.Size(615, 50)
        Me.grpPerosnaGiuridica.TabIndex = 6
        Me.grpPerosnaGiuridica.Text = "Denominazione/Ragione Sociale:"
        Me.grpPerosnaGiuridica.VisualStyle = Janus.Windows.UI.Dock.PanelVisualStyle.Office2007
        '
        'txtDENOMINAZIONE
        '
        Me.txtDENOMINAZIONE.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDENOMINAZIONE.Location = New System.Drawing.Point(9, 19)
        Me.txtDENOMINAZIONE.MaxLength = 60
        Me.txtDENOMINAZIONE.Name = "txtDENOMINAZIONE"
        Me.txtDENOMINAZIONE.Size = New System.Drawing.Size(600, 20)
        Me.txtDENOMINAZIONE.TabIndex = 0
        Me.txtDENOMINAZIONE.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'grpPerosnaFisica
        '
        Me.grpPerosnaFisica.Controls.Add(Me.Label11)
        Me.grpPerosnaFisica.Controls.Add(Me.txtPRNASCITA)
        Me.grpPerosnaFisica.Controls.Add(Me.txtDATANASCITA)
        Me.grpPerosnaFisica.Controls.Add(Me.Label4)
        Me.grpPerosnaFisica.Controls.Add(Me.Label8)
        Me.grpPerosnaFisica.Controls.Add(Me.Label9)
        Me.grpPerosnaFisica.Controls.Add(Me.Label6)
        Me.grpPerosnaFisica.Controls.Add(Me.Label7)
        Me.grpPerosnaFisica.Controls.Add(Me.cmbSESSO)
        Me.grpPerosnaFisica.Controls.Add(Me.txtNOME)
        Me.grpPerosnaFisica.Controls.Add(Me.txtCOMUNENASCITA)
        Me.grpPerosnaFisica.Controls.Add(Me.txtCOGNOME)
        Me.grpPerosnaFisica.Location = New System.Drawing.Point(6, 121)
        Me.grpPerosnaFisica.Name = "grpPerosnaFisica"
        Me.grpPerosnaFisica.Size = New System.Drawing.Size(615, 100)
        Me.grpPerosnaFisica.TabIndex = 7
        Me.grpPerosnaFisica.Text = "Persona Fisica"
        Me.grpPerosnaFisica.VisualStyle = Janus.Windows.UI.Dock.PanelVisualStyle.Office2007
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(509, 55)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(81, 13)
        Me.Label11.TabIndex = 10
        Me.Label11.Text = "Provincia (sigla)"
        '
        'txtPRNASCITA
        '
        Me.txtPRNASCITA.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtPRNASCITA.Location = New System.Drawing.Point(528, 71)
        Me.txtPRNASCITA.MaxLength = 12
        Me.txtPRNASCITA.Name = "txtPRNASCITA"
        Me.txtPRNASCITA.Size = New System.Drawing.Size(40, 20)
        Me.txtPRNASCITA.TabIndex = 11
        Me.txtPRNASCITA.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
        Me.txtPRNASCITA.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'txtDATANASCITA
        '
        Me.txtDATANASCITA.Location = New System.Drawing.Point(6, 71)
        Me.txtDATANASCITA.Mask = "00/00/0000"
        Me.txtDATANASCITA.MaxLength = 10
        Me.txtDATANASCITA.Name = "txtDATANASCITA"
        Me.txtDATANASCITA.Numeric = True
        Me.txtDATANASCITA.Size = New System.Drawing.Size(81, 20)
        Me.txtDATANASCITA.TabIndex = 7
        Me.txtDATANASCITA.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
        Me.txtDATANASCITA.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(6, 55)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(69, 13)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Data Nascita"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(475, 16)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(36, 13)
        Me.Label8.TabIndex = 4
        Me.Label8.Text = "Sesso"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(93, 55)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(169, 13)
        Me.Label9.TabIndex = 8
        Me.Label9.Text = "Comune (o Stato estero) di nascita"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(6, 16)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(52, 13)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "Cognome"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(255, 16)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(35, 13)
        Me.Label7.TabIndex = 2
        Me.Label7.Text = "Nome"
        '
        'cmbSESSO
        '
        Me.cmbSESSO.ComboStyle = Janus.Windows.EditControls.ComboStyle.DropDownList
        UIComboBoxItem1.FormatStyle.Alpha = 0
        UIComboBoxItem1.IsSeparator = False
        UIComboBoxItem1.Text = ""
        UIComboBoxItem1.Value = ""
        UIComboBoxItem2.FormatStyle.Alpha = 0
        UIComboBoxItem2.IsSeparator = False
        UIComboBoxItem2.Text = "M"
        UIComboBoxItem2.Value = "M"
        UIComboBoxItem3.FormatStyle.Alpha = 0
        UIComboBoxItem3.IsSeparator = False
        UIComboBoxItem3.Text = "F"
        UIComboBoxItem3.Value = "F"
        Me.cmbSESSO.Items.AddRange(New Janus.Windows.EditControls.UIComboBoxItem() {UIComboBoxItem1, UIComboBoxItem2, UIComboBoxItem3})
        Me.cmbSESSO.Location = New System.Drawing.Point(472, 32)
        Me.cmbSESSO.Name = "cmbSESSO"
        Me.cmbSESSO.Size = New System.Drawing.Size(39, 20)
        Me.cmbSESSO.TabIndex = 5
        Me.cmbSESSO.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        '
        'txtNOME
        '
        Me.txtNOME.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtNOME.Location = New System.Drawing.Point(252, 32)
        Me.txtNOME.MaxLength = 20
        Me.txtNOME.Name = "txtNOME"
        Me.txtNOME.Size = New System.Drawing.Size(200, 20)
        Me.txtNOME.TabIndex = 3
        Me.txtNOME.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'txtCOMUNENASCITA
        '
        Me.txtCOMUNENASCITA.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCOMUNENASCITA.Location = New System.Drawing.Point(93, 71)
        Me.txtCOMUNENASCITA.MaxLength = 40
        Me.txtCOMUNENASCITA.Name = "txtCOMUNENASCITA"
        Me.txtCOMUNENASCITA.Size = New System.Drawing.Size(400, 20)
        Me.txtCOMUNENASCITA.TabIndex = 9
        Me.txtCOMUNENASCITA.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'txtCOGNOME
        '
        Me.txtCOGNOME.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCOGNOME.Location = New System.Drawing.Point(6, 32)
        Me.txtCOGNOME.MaxLength = 24
        Me.txtCOGNOME.Name = "txtCOGNOME"
        Me.txtCOGNOME.Size = New System.Drawing.Size(240, 20)
        Me.txtCOGNOME.TabIndex = 1
        Me.txtCOGNOME.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'optPersona2
        '
        Me.optPersona2.Checked = True
        Me.optPersona2.Location = New System.Drawing.Point(9, 44)
        Me.optPersona2.Name = "optPersona2"
        Me.optPersona2.Size = New System.Drawing.Size(198, 15)
        Me.optPersona2.TabIndex = 4
        Me.optPersona2.TabStop = True
        Me.optPersona2.Text = "Soggetto diverso da persona fisica"
        Me.optPersona2.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        '
        'optPersona1
        '
        Me.optPersona1.Location = New System.Drawing.Point(213, 44)
        Me.optPersona1.Name = "optPersona1"
        Me.optPersona1.Size = New System.Drawing.Size(98, 15)
        Me.optPersona1.TabIndex = 5
        Me.optPersona1.Text = "Persona Fisica"
        Me.optPersona1.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        '
        'txtCF
        '
        Me.txtCF.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCF.Location = New System.Drawing.Point(88, 18)
        Me.txtCF.MaxLength = 16
        Me.txtCF.Name = "txtCF"
        Me.txtCF.Size = New System.Drawing.Size(160, 20)
        Me.txtCF.TabIndex = 1
        Me.txtCF.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(76, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Codice Fiscale"
        '
        'txtTEL
        '
        Me.txtTEL.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtTEL.Location = New System.Drawing.Point(11, 33)
        Me.txtTEL.MaxLength = 12
        Me.txtTEL.Name = "txtTEL"
        Me.txtTEL.Size = New System.Drawing.Size(120, 20)
        Me.txtTEL.TabIndex = 1
        Me.txtTEL.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'txtEMAIL
        '
        Me.txtEMAIL.CharacterCasing = System.Windows.Forms.CharacterCasing.Lower
        Me.txtEMAIL.Location = New System.Drawing.Point(137, 33)
        Me.txtEMAIL.MaxLength = 100
        Me.txtEMAIL.Name = "txtEMAIL"
        Me.txtEMAIL.Size = New System.Drawing.Size(341, 20)
        Me.txtEMAIL.TabIndex = 3
        Me.txtEMAIL.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(14, 17)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(49, 13)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "Telefono"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(134, 14)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(137, 13)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Indirizzo di posta elettronica"
        '
        'UiGroupBox3
        '
        Me.UiGroupBox3.Controls.Add(Me.Label19)
        Me.UiGroupBox3.Controls.Add(Me.Label16)
        Me.UiGroupBox3.Controls.Add(Me.txtRPRNASCITA)
        Me.UiGroupBox3.Controls.Add(Me.txtRDATANASCITA)
        Me.UiGroupBox3.Controls.Add(Me.cmbRSESSO)
        Me.UiGroupBox3.Controls.Add(Me.Label18)
        Me.UiGroupBox3.Controls.Add(Me.txtRCFSOC)
        Me.UiGroupBox3.Controls.Add(Me.Label14)
        Me.UiGroupBox3.Controls.Add(Me.Label17)
        Me.UiGroupBox3.Controls.Add(Me.Label15)
        Me.UiGroupBox3.Controls.Add(Me.Label13)
        Me.UiGroupBox3.Controls.Add(Me.txtRNOME)
        Me.UiGroupBox3.Controls.Add(Me.txtRCOGNOME)
        Me.UiGroupBox3.Controls.Add(Me.cmbRCODICECARICA)
        Me.UiGroupBox3.Controls.Add(Me.txtRCOMUNENASCITA)
        Me.UiGroupBox3.Controls.Add(Me.Label26)
        Me.UiGroupBox3.Controls.Add(Me.txtRCF)
        Me.UiGroupBox3.Controls.Add(Me.Label12)
        Me.UiGroupBox3.Location = New System.Drawing.Point(13, 245)
        Me.UiGroupBox3.Name = "UiGroupBox3"
        Me.UiGroupBox3.Size = New System.Drawing.Size(680, 157)
        Me.UiGroupBox3.TabIndex = 1
        Me.UiGroupBox3.Text = "Dati relativi al rappresentante firmatario della comunicazione"
        Me.UiGroupBox3.VisualStyle = Janus.Windows.UI.Dock.PanelVisualStyle.Office2007
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(511, 94)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(81, 13)
        Me.Label19.TabIndex = 16
        Me.Label19.Text = "Provincia (sigla)"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(462, 55)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(36, 13)
        Me.Label16.TabIndex = 10
        Me.Label16.Text = "Sesso"
        '
        'txtRPRNASCITA
        '
        Me.txtRPRNASCITA.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtRPRNASCITA.Location = New System.Drawing.Point(530, 110)
        Me.txtRPRNASCITA.MaxLength = 12
        Me.txtRPRNASCITA.Name = "txtRPRNASCITA"
        Me.txtRPRNASCITA.Size = New System.Drawing.Size(40, 20)
        Me.txtRPRNASCITA.TabIndex = 17
        Me.txtRPRNASCITA.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
        Me.txtRPRNASCITA.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'txtRDATANASCITA
        '
        Me.txtRDATANASCITA.Location = New System.Drawing.Point(8, 110)
        Me.txtRDATANASCITA.Mask = "00/00/0000"
        Me.txtRDATANASCITA.MaxLength = 10
        Me.txtRDATANASCITA.Name = "txtRDATANASCITA"
        Me.txtRDATANASCITA.Numeric = True
        Me.txtRDATANASCITA.Size = New System.Drawing.Size(81, 20)
        Me.txtRDATANASCITA.TabIndex = 13
        Me.txtRDATANASCITA.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
        Me.txtRDATANASCITA.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'cmbRSESSO
        '
        Me.cmbRSESSO.ComboStyle = Janus.Windows.EditControls.ComboStyle.DropDownList
        UIComboBoxItem4.FormatStyle.Alpha = 0
        UIComboBoxItem4.IsSeparator = False
        UIComboBoxItem4.Text = ""
        UIComboBoxItem4.Value = ""
        UIComboBoxItem5.FormatStyle.Alpha = 0
        UIComboBoxItem5.IsSeparator = False
        UIComboBoxItem5.Text = "M"
        UIComboBoxItem5.Value = "M"
        UIComboBoxItem6.FormatStyle.Alpha = 0
        UIComboBoxItem6.IsSeparator = False
        UIComboBoxItem6.Text = "F"
        UIComboBoxItem6.Value = "F"
        Me.cmbRSESSO.Items.AddRange(New Janus.Windows.EditControls.UIComboBoxItem() {UIComboBoxItem4, UIComboBoxItem5, UIComboBoxItem6})
        Me.cmbRSESSO.Location = New System.Drawing.Point(463, 71)
        Me.cmbRSESSO.Name = "cmbRSESSO"
        Me.cmbRSESSO.Size = New System.Drawing.Size(39, 20)
        Me.cmbRSESSO.TabIndex = 11
        Me.cmbRSESSO.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(8, 94)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(69, 13)
        Me.Label18.TabIndex = 12
        Me.Label18.Text = "Data Nascita"
        '
        'txtRCFSOC
        '
        Me.txtRCFSOC.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtRCFSOC.Location = New System.Drawing.Point(561, 32)
        Me.txtRCFSOC.MaxLength = 11
        Me.txtRCFSOC.Name = "txtRCFSOC"
        Me.txtRCFSOC.Size = New System.Drawing.Size(110, 20)
        Me.txtRCFSOC.TabIndex = 5
        Me.txtRCFSOC.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(8, 55)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(52, 13)
        Me.Label14.TabIndex = 6
        Me.Label14.Text = "Cognome"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(95, 94)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(169, 13)
        Me.Label17.TabIndex = 14
        Me.Label17.Text = "Comune (o Stato estero) di nascita"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(561, 16)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(110, 13)
        Me.Label15.TabIndex = 4
        Me.Label15.Text = "Codice fiscale società"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(257, 55)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(35, 13)
        Me.Label13.TabIndex = 8
        Me.Label13.Text = "Nome"
        '
        'txtRNOME
        '
        Me.txtRNOME.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtRNOME.Location = New System.Drawing.Point(257, 71)
        Me.txtRNOME.MaxLength = 20
        Me.txtRNOME.Name = "txtRNOME"
        Me.txtRNOME.Size = New System.Drawing.Size(200, 20)
        Me.txtRNOME.TabIndex = 9
        Me.txtRNOME.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'txtRCOGNOME
        '
        Me.txtRCOGNOME.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtRCOGNOME.Location = New System.Drawing.Point(9, 71)
        Me.txtRCOGNOME.MaxLength = 24
        Me.txtRCOGNOME.Name = "txtRCOGNOME"
        Me.txtRCOGNOME.Size = New System.Drawing.Size(240, 20)
        Me.txtRCOGNOME.TabIndex = 7
        Me.txtRCOGNOME.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'cmbRCODICECARICA
        '
        Me.cmbRCODICECARICA.ComboStyle = Janus.Windows.EditControls.ComboStyle.DropDownList
        Me.cmbRCODICECARICA.Location = New System.Drawing.Point(175, 32)
        Me.cmbRCODICECARICA.Name = "cmbRCODICECARICA"
        Me.cmbRCODICECARICA.Size = New System.Drawing.Size(380, 20)
        Me.cmbRCODICECARICA.TabIndex = 3
        Me.cmbRCODICECARICA.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        '
        'txtRCOMUNENASCITA
        '
        Me.txtRCOMUNENASCITA.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtRCOMUNENASCITA.Location = New System.Drawing.Point(95, 110)
        Me.txtRCOMUNENASCITA.MaxLength = 40
        Me.txtRCOMUNENASCITA.Name = "txtRCOMUNENASCITA"
        Me.txtRCOMUNENASCITA.Size = New System.Drawing.Size(400, 20)
        Me.txtRCOMUNENASCITA.TabIndex = 15
        Me.txtRCOMUNENASCITA.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(172, 16)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(75, 13)
        Me.Label26.TabIndex = 2
        Me.Label26.Text = "Codice carica:"
        '
        'txtRCF
        '
        Me.txtRCF.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtRCF.Location = New System.Drawing.Point(9, 32)
        Me.txtRCF.MaxLength = 16
        Me.txtRCF.Name = "txtRCF"
        Me.txtRCF.Size = New System.Drawing.Size(160, 20)
        Me.txtRCF.TabIndex = 1
        Me.txtRCF.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(6, 16)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(76, 13)
        Me.Label12.TabIndex = 0
        Me.Label12.Text = "Codice Fiscale"
        '
        'cmdModello
        '
        Me.cmdModello.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdModello.Image = CType(resources.GetObject("cmdModello.Image"), System.Drawing.Image)
        Me.cmdModello.Location = New System.Drawing.Point(524, 530)
        Me.cmdModello.Name = "cmdModello"
        Me.cmdModello.Size = New System.Drawing.Size(169, 46)
        Me.cmdModello.TabIndex = 5
        Me.cmdModello.Text = "Dichiarazione"
        Me.cmdModello.ToolTipText = "Gestione Dichiarazione"
        Me.cmdModello.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        '
        'cmdCambioAzienda
        '
        Me.cmdCambioAzienda.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCambioAzienda.Image = CType(resources.GetObject("cmdCambioAzienda.Image"), System.Drawing.Image)
        Me.cmdCambioAzienda.Location = New System.Drawing.Point(12, 530)
        Me.cmdCambioAzienda.Name = "cmdCambioAzienda"
        Me.cmdCambioAzienda.Size = New System.Drawing.Size(170, 46)
        Me.cmdCambioAzienda.TabIndex = 4
        Me.cmdCambioAzienda.Text = "Elenco Aziende"
        Me.cmdCambioAzienda.ToolTipText = "Elenco Aziende"
        Me.cmdCambioAzienda.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        '
        'UiGroupBox5
        '
        Me.UiGroupBox5.Controls.Add(Me.Label3)
        Me.UiGroupBox5.Controls.Add(Me.Label5)
        Me.UiGroupBox5.Controls.Add(Me.txtEMAIL)
        Me.UiGroupBox5.Controls.Add(Me.txtTEL)
        Me.UiGroupBox5.Location = New System.Drawing.Point(12, 408)
        Me.UiGroupBox5.Name = "UiGroupBox5"
        Me.UiGroupBox5.Size = New System.Drawing.Size(681, 60)
        Me.UiGroupBox5.TabIndex = 2
        Me.UiGroupBox5.Text = "Recapiti"
        Me.UiGroupBox5.VisualStyle = Janus.Windows.UI.Dock.PanelVisualStyle.Office2007
        '
        'cmdImport
        '
        Me.cmdImport.Image = CType(resources.GetObject("cmdImport.Image"), System.Drawing.Image)
        Me.cmdImport.Location = New System.Drawing.Point(357, 530)
        Me.cmdImport.Name = "cmdImport"
        Me.cmdImport.Size = New System.Drawing.Size(161, 46)
        Me.cmdImport.TabIndex = 6
        Me.cmdImport.Text = "&Importa anagrafiche e genera dichiarazioni"
        Me.cmdImport.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        '
        'cmdModAutom
        '
        Me.cmdModAutom.Image = CType(resources.GetObject("cmdModAutom.Image"), System.Drawing.Image)
        Me.cmdModAutom.Location = New System.Drawing.Point(190, 530)
        Me.cmdModAutom.Name = "cmdModAutom"
        Me.cmdModAutom.Size = New System.Drawing.Size(161, 46)
        Me.cmdModAutom.TabIndex = 7
        Me.cmdModAutom.Text = "&Generazione automatica dichiarazioni da anagrafiche"
        Me.cmdModAutom.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        '
        'frmGestioneModello
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(703, 590)
        Me.Controls.Add(Me.cmdModAutom)
        Me.Controls.Add(Me.cmdImport)
        Me.Controls.Add(Me.UiGroupBox5)
        Me.Controls.Add(Me.cmdModello)
        Me.Controls.Add(Me.cmdCambioAzienda)
        Me.Controls.Add(Me.UiGroupBox3)
        Me.Controls.Add(Me.UiGroupBox2)
        Me.Controls.Add(Me.UiGroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmGestioneModello"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Dichiarazione d'Intento 2017 - Dati del dichiarante"
        CType(Me.UiGroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UiGroupBox1.ResumeLayout(False)
        Me.UiGroupBox1.PerformLayout()
        CType(Me.UiGroupBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UiGroupBox2.ResumeLayout(False)
        Me.UiGroupBox2.PerformLayout()
        CType(Me.grpPerosnaGiuridica, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpPerosnaGiuridica.ResumeLayout(False)
        Me.grpPerosnaGiuridica.PerformLayout()
        CType(Me.grpPerosnaFisica, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpPerosnaFisica.ResumeLayout(False)
        Me.grpPerosnaFisica.PerformLayout()
        CType(Me.UiGroupBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UiGroupBox3.ResumeLayout(False)
        Me.UiGroupBox3.PerformLayout()
        CType(Me.UiGroupBox5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UiGroupBox5.ResumeLayout(False)
        Me.UiGroupBox5.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents UiGroupBox3 As Janus.Windows.EditControls.UIGroupBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtRNOME As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtRCOGNOME As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents cmbRCODICECARICA As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents txtRCF As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents UiGroupBox2 As Janus.Windows.EditControls.UIGroupBox
    Friend WithEvents grpPerosnaGiuridica As Janus.Windows.EditControls.UIGroupBox
    Friend WithEvents txtDENOMINAZIONE As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents grpPerosnaFisica As Janus.Windows.EditControls.UIGroupBox
    Friend WithEvents txtNOME As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtCOGNOME As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents optPersona2 As Janus.Windows.EditControls.UIRadioButton
    Friend WithEvents optPersona1 As Janus.Windows.EditControls.UIRadioButton
    Friend WithEvents txtTEL As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtEMAIL As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtCF As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents UiGroupBox1 As Janus.Windows.EditControls.UIGroupBox
    Friend WithEvents cmdModello As Janus.Windows.EditControls.UIButton
    Friend WithEvents cmdCambioAzienda As Janus.Windows.EditControls.UIButton
    Friend WithEvents txtINTCF As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents UiGroupBox5 As Janus.Windows.EditControls.UIGroupBox
    Friend WithEvents txtPIVA As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtPRNASCITA As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtDATANASCITA As Janus.Windows.GridEX.EditControls.MaskedEditBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cmbSESSO As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents txtCOMUNENASCITA As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txtRPRNASCITA As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtRDATANASCITA As Janus.Windows.GridEX.EditControls.MaskedEditBox
    Friend WithEvents cmbRSESSO As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents txtRCFSOC As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtRCOMUNENASCITA As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents cmdImport As Janus.Windows.EditControls.UIButton
    Friend WithEvents cmdModAutom As Janus.Windows.EditControls.UIButton
End Class
