<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmImportaCSV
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
    'Può essere modificata in Progettazione Window Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim UiStatusBarPanel1 As Janus.Windows.UI.StatusBar.UIStatusBarPanel = New Janus.Windows.UI.StatusBar.UIStatusBarPanel()
        Dim UiStatusBarPanel2 As Janus.Windows.UI.StatusBar.UIStatusBarPanel = New Janus.Windows.UI.StatusBar.UIStatusBarPanel()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmImportaCSV))
        Me.chkIntestazioneSuPrimaRigaCSV = New Janus.Windows.EditControls.UICheckBox()
        Me.UiGroupBox2 = New Janus.Windows.EditControls.UIGroupBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmdGeneraFileEsempio = New Janus.Windows.EditControls.UIButton()
        Me.cmdImporta = New Janus.Windows.EditControls.UIButton()
        Me.SaveFileDialogCSV = New System.Windows.Forms.SaveFileDialog()
        Me.OpenFileDialogCSV = New System.Windows.Forms.OpenFileDialog()
        Me.optTipoImport1 = New Janus.Windows.EditControls.UIRadioButton()
        Me.optTipoImport2 = New Janus.Windows.EditControls.UIRadioButton()
        Me.grpImpegno = New Janus.Windows.EditControls.UIGroupBox()
        Me.optTIPO_IMPEGNO_2 = New Janus.Windows.EditControls.UIRadioButton()
        Me.optTIPO_IMPEGNO_1 = New Janus.Windows.EditControls.UIRadioButton()
        Me.txtFIRMASTINT = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.txtDATAIMPEGNO = New Janus.Windows.GridEX.EditControls.MaskedEditBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblINTCF = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.grpFirma = New Janus.Windows.EditControls.UIGroupBox()
        Me.txtFIRMAST = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.txtDATAFIRMA = New Janus.Windows.GridEX.EditControls.MaskedEditBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.grpQA2 = New Janus.Windows.EditControls.UIGroupBox()
        Me.chkOPSTRAORDINARIE = New Janus.Windows.EditControls.UICheckBox()
        Me.chkOPASSIMILATE = New Janus.Windows.EditControls.UICheckBox()
        Me.chkCESSIONISANMARINO = New Janus.Windows.EditControls.UICheckBox()
        Me.chkCESSIONIINTRA = New Janus.Windows.EditControls.UICheckBox()
        Me.chkESPORTAZIONI = New Janus.Windows.EditControls.UICheckBox()
        Me.chkDICIVAPRESENTATA = New Janus.Windows.EditControls.UICheckBox()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.grpQA1 = New Janus.Windows.EditControls.UIGroupBox()
        Me.optTIPOPLAFON_2 = New Janus.Windows.EditControls.UIRadioButton()
        Me.optTIPOPLAFON_1 = New Janus.Windows.EditControls.UIRadioButton()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.grpDichiarazione = New Janus.Windows.EditControls.UIGroupBox()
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
        Me.UiStatusBar = New Janus.Windows.UI.StatusBar.UIStatusBar()
        Me.grpNumero = New Janus.Windows.EditControls.UIGroupBox()
        Me.txtNUMERO = New Janus.Windows.GridEX.EditControls.NumericEditBox()
        Me.chkPOST0103 = New Janus.Windows.EditControls.UICheckBox()
        CType(Me.UiGroupBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UiGroupBox2.SuspendLayout()
        CType(Me.grpImpegno, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpImpegno.SuspendLayout()
        CType(Me.grpFirma, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpFirma.SuspendLayout()
        CType(Me.grpQA2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpQA2.SuspendLayout()
        CType(Me.grpQA1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpQA1.SuspendLayout()
        CType(Me.grpDichiarazione, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpDichiarazione.SuspendLayout()
        CType(Me.UiGroupBox11, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UiGroupBox11.SuspendLayout()
        CType(Me.grpNumero, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpNumero.SuspendLayout()
        Me.SuspendLayout()
        '
        'chkIntestazioneSuPrimaRigaCSV
        '
        Me.chkIntestazioneSuPrimaRigaCSV.Checked = True
        Me.chkIntestazioneSuPrimaRigaCSV.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkIntestazioneSuPrimaRigaCSV.Location = New System.Drawing.Point(608, 467)
        Me.chkIntestazioneSuPrimaRigaCSV.Name = "chkIntestazioneSuPrimaRigaCSV"
        Me.chkIntestazioneSuPrimaRigaCSV.Size = New System.Drawing.Size(99, 48)
        Me.chkIntestazioneSuPrimaRigaCSV.TabIndex = 39
        Me.chkIntestazioneSuPrimaRigaCSV.Text = "Escludi prima riga (Titoli dei campi)"
        Me.chkIntestazioneSuPrimaRigaCSV.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        '
        'UiGroupBox2
        '
        Me.UiGroupBox2.Controls.Add(Me.Label3)
        Me.UiGroupBox2.Controls.Add(Me.cmdGeneraFileEsempio)
        Me.UiGroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UiGroupBox2.Location = New System.Drawing.Point(4, 464)
        Me.UiGroupBox2.Name = "UiGroupBox2"
        Me.UiGroupBox2.Size = New System.Drawing.Size(598, 51)
        Me.UiGroupBox2.TabIndex = 38
        Me.UiGroupBox2.Text = "N.B."
        Me.UiGroupBox2.VisualStyle = Janus.Windows.UI.Dock.PanelVisualStyle.Office2007
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(6, 16)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(495, 28)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "I file da importare devono essere con estensione .CSV e i campi devono essere del" & _
    "imitati dal punto e virgola (;), devono poi rispettare il numero di campi previs" & _
    "to. "
        '
        'cmdGeneraFileEsempio
        '
        Me.cmdGeneraFileEsempio.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdGeneraFileEsempio.Location = New System.Drawing.Point(507, 16)
        Me.cmdGeneraFileEsempio.Name = "cmdGeneraFileEsempio"
        Me.cmdGeneraFileEsempio.Size = New System.Drawing.Size(83, 28)
        Me.cmdGeneraFileEsempio.TabIndex = 37
        Me.cmdGeneraFileEsempio.Text = "&File di esempio"
        Me.cmdGeneraFileEsempio.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        '
        'cmdImporta
        '
        Me.cmdImporta.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdImporta.Location = New System.Drawing.Point(726, 479)
        Me.cmdImporta.Name = "cmdImporta"
        Me.cmdImporta.Size = New System.Drawing.Size(90, 29)
        Me.cmdImporta.TabIndex = 35
        Me.cmdImporta.Text = "&Importa"
        Me.cmdImporta.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        '
        'SaveFileDialogCSV
        '
        Me.SaveFileDialogCSV.Filter = "Testo delimitato (*.csv)|*.csv"
        '
        'OpenFileDialogCSV
        '
        Me.OpenFileDialogCSV.Filter = "Testo delimitato (*.csv)|*.csv"
        '
        'optTipoImport1
        '
        Me.optTipoImport1.AutoSize = True
        Me.optTipoImport1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optTipoImport1.Location = New System.Drawing.Point(542, 26)
        Me.optTipoImport1.Name = "optTipoImport1"
        Me.optTipoImport1.Size = New System.Drawing.Size(175, 17)
        Me.optTipoImport1.TabIndex = 42
        Me.optTipoImport1.Text = "Importa solo le anagrafiche"
        Me.optTipoImport1.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        '
        'optTipoImport2
        '
        Me.optTipoImport2.AutoSize = True
        Me.optTipoImport2.Checked = True
        Me.optTipoImport2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optTipoImport2.Location = New System.Drawing.Point(15, 26)
        Me.optTipoImport2.Name = "optTipoImport2"
        Me.optTipoImport2.Size = New System.Drawing.Size(340, 17)
        Me.optTipoImport2.TabIndex = 42
        Me.optTipoImport2.TabStop = True
        Me.optTipoImport2.Text = "Importa anagrafiche e genera dichiarazioni (consigliato)."
        Me.optTipoImport2.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        '
        'grpImpegno
        '
        Me.grpImpegno.BackColor = System.Drawing.Color.Transparent
        Me.grpImpegno.Controls.Add(Me.optTIPO_IMPEGNO_2)
        Me.grpImpegno.Controls.Add(Me.optTIPO_IMPEGNO_1)
        Me.grpImpegno.Controls.Add(Me.txtFIRMASTINT)
        Me.grpImpegno.Controls.Add(Me.Label28)
        Me.grpImpegno.Controls.Add(Me.txtDATAIMPEGNO)
        Me.grpImpegno.Controls.Add(Me.Label4)
        Me.grpImpegno.Controls.Add(Me.lblINTCF)
        Me.grpImpegno.Controls.Add(Me.Label30)
        Me.grpImpegno.Location = New System.Drawing.Point(261, 348)
        Me.grpImpegno.Name = "grpImpegno"
        Me.grpImpegno.Size = New System.Drawing.Size(569, 105)
        Me.grpImpegno.TabIndex = 53
        Me.grpImpegno.Text = "IMPEGNO ALLA PRESENTAZIONE TELEMATICA"
        Me.grpImpegno.VisualStyle = Janus.Windows.UI.Dock.PanelVisualStyle.Office2007
        '
        'optTIPO_IMPEGNO_2
        '
        Me.optTIPO_IMPEGNO_2.Location = New System.Drawing.Point(311, 70)
        Me.optTIPO_IMPEGNO_2.Name = "optTIPO_IMPEGNO_2"
        Me.optTIPO_IMPEGNO_2.Size = New System.Drawing.Size(217, 18)
        Me.optTIPO_IMPEGNO_2.TabIndex = 7
        Me.optTIPO_IMPEGNO_2.Text = "(2) Com. predisposta da chi effettua l'invio"
        Me.optTIPO_IMPEGNO_2.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        '
        'optTIPO_IMPEGNO_1
        '
        Me.optTIPO_IMPEGNO_1.Checked = True
        Me.optTIPO_IMPEGNO_1.Location = New System.Drawing.Point(311, 45)
        Me.optTIPO_IMPEGNO_1.Name = "optTIPO_IMPEGNO_1"
        Me.optTIPO_IMPEGNO_1.Size = New System.Drawing.Size(246, 18)
        Me.optTIPO_IMPEGNO_1.TabIndex = 6
        Me.optTIPO_IMPEGNO_1.TabStop = True
        Me.optTIPO_IMPEGNO_1.Text = "(1) Comunicazione predisposta dal contribuente"
        Me.optTIPO_IMPEGNO_1.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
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
        'grpFirma
        '
        Me.grpFirma.BackColor = System.Drawing.Color.Transparent
        Me.grpFirma.Controls.Add(Me.txtFIRMAST)
        Me.grpFirma.Controls.Add(Me.Label29)
        Me.grpFirma.Controls.Add(Me.txtDATAFIRMA)
        Me.grpFirma.Controls.Add(Me.Label7)
        Me.grpFirma.Location = New System.Drawing.Point(7, 348)
        Me.grpFirma.Name = "grpFirma"
        Me.grpFirma.Size = New System.Drawing.Size(248, 105)
        Me.grpFirma.TabIndex = 52
        Me.grpFirma.Text = "FIRMA"
        Me.grpFirma.VisualStyle = Janus.Windows.UI.Dock.PanelVisualStyle.Office2007
        '
        'txtFIRMAST
        '
        Me.txtFIRMAST.Location = New System.Drawing.Point(6, 70)
        Me.txtFIRMAST.MaxLength = 30
        Me.txtFIRMAST.Name = "txtFIRMAST"
        Me.txtFIRMAST.Size = New System.Drawing.Size(223, 20)
        Me.txtFIRMAST.TabIndex = 4
        Me.txtFIRMAST.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.BackColor = System.Drawing.Color.Transparent
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(3, 54)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(210, 13)
        Me.Label29.TabIndex = 3
        Me.Label29.Text = "Firma in stampa del dichiarante (facoltativo)"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtDATAFIRMA
        '
        Me.txtDATAFIRMA.Location = New System.Drawing.Point(6, 31)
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
        Me.Label7.Location = New System.Drawing.Point(3, 15)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(80, 13)
        Me.Label7.TabIndex = 1
        Me.Label7.Text = "Data della firma"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'grpQA2
        '
        Me.grpQA2.BackColor = System.Drawing.Color.Transparent
        Me.grpQA2.Controls.Add(Me.chkOPSTRAORDINARIE)
        Me.grpQA2.Controls.Add(Me.chkOPASSIMILATE)
        Me.grpQA2.Controls.Add(Me.chkCESSIONISANMARINO)
        Me.grpQA2.Controls.Add(Me.chkCESSIONIINTRA)
        Me.grpQA2.Controls.Add(Me.chkESPORTAZIONI)
        Me.grpQA2.Controls.Add(Me.chkDICIVAPRESENTATA)
        Me.grpQA2.Controls.Add(Me.Label51)
        Me.grpQA2.Location = New System.Drawing.Point(7, 283)
        Me.grpQA2.Name = "grpQA2"
        Me.grpQA2.Size = New System.Drawing.Size(822, 64)
        Me.grpQA2.TabIndex = 51
        Me.grpQA2.Text = "Quadro A - Operazioni che concorrono alla formazione del plafond"
        Me.grpQA2.VisualStyle = Janus.Windows.UI.Dock.PanelVisualStyle.Office2007
        '
        'chkOPSTRAORDINARIE
        '
        Me.chkOPSTRAORDINARIE.AutoSize = True
        Me.chkOPSTRAORDINARIE.Location = New System.Drawing.Point(605, 41)
        Me.chkOPSTRAORDINARIE.Name = "chkOPSTRAORDINARIE"
        Me.chkOPSTRAORDINARIE.Size = New System.Drawing.Size(146, 17)
        Me.chkOPSTRAORDINARIE.TabIndex = 6
        Me.chkOPSTRAORDINARIE.Text = "Operazioni straordinarie (6)"
        Me.chkOPSTRAORDINARIE.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        '
        'chkOPASSIMILATE
        '
        Me.chkOPASSIMILATE.AutoSize = True
        Me.chkOPASSIMILATE.Location = New System.Drawing.Point(465, 41)
        Me.chkOPASSIMILATE.Name = "chkOPASSIMILATE"
        Me.chkOPASSIMILATE.Size = New System.Drawing.Size(134, 17)
        Me.chkOPASSIMILATE.TabIndex = 5
        Me.chkOPASSIMILATE.Text = "Operazioni assimilate (5)"
        Me.chkOPASSIMILATE.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        '
        'chkCESSIONISANMARINO
        '
        Me.chkCESSIONISANMARINO.AutoSize = True
        Me.chkCESSIONISANMARINO.Location = New System.Drawing.Point(298, 41)
        Me.chkCESSIONISANMARINO.Name = "chkCESSIONISANMARINO"
        Me.chkCESSIONISANMARINO.Size = New System.Drawing.Size(161, 17)
        Me.chkCESSIONISANMARINO.TabIndex = 4
        Me.chkCESSIONISANMARINO.Text = "Cessioni verso San Marino (4)"
        Me.chkCESSIONISANMARINO.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        '
        'chkCESSIONIINTRA
        '
        Me.chkCESSIONIINTRA.AutoSize = True
        Me.chkCESSIONIINTRA.Location = New System.Drawing.Point(140, 41)
        Me.chkCESSIONIINTRA.Name = "chkCESSIONIINTRA"
        Me.chkCESSIONIINTRA.Size = New System.Drawing.Size(152, 17)
        Me.chkCESSIONIINTRA.TabIndex = 3
        Me.chkCESSIONIINTRA.Text = "Cessioni intracomunitarie (3)"
        Me.chkCESSIONIINTRA.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        '
        'chkESPORTAZIONI
        '
        Me.chkESPORTAZIONI.AutoSize = True
        Me.chkESPORTAZIONI.Location = New System.Drawing.Point(34, 41)
        Me.chkESPORTAZIONI.Name = "chkESPORTAZIONI"
        Me.chkESPORTAZIONI.Size = New System.Drawing.Size(93, 17)
        Me.chkESPORTAZIONI.TabIndex = 2
        Me.chkESPORTAZIONI.Text = "Esportazioni (2)"
        Me.chkESPORTAZIONI.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        '
        'chkDICIVAPRESENTATA
        '
        Me.chkDICIVAPRESENTATA.AutoSize = True
        Me.chkDICIVAPRESENTATA.Location = New System.Drawing.Point(34, 18)
        Me.chkDICIVAPRESENTATA.Name = "chkDICIVAPRESENTATA"
        Me.chkDICIVAPRESENTATA.Size = New System.Drawing.Size(214, 17)
        Me.chkDICIVAPRESENTATA.TabIndex = 0
        Me.chkDICIVAPRESENTATA.Text = "Dichiarazione annuale IVA presentata (1)"
        Me.chkDICIVAPRESENTATA.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label51.Location = New System.Drawing.Point(6, 22)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(22, 13)
        Me.Label51.TabIndex = 1
        Me.Label51.Text = "A2"
        '
        'grpQA1
        '
        Me.grpQA1.BackColor = System.Drawing.Color.Transparent
        Me.grpQA1.Controls.Add(Me.optTIPOPLAFON_2)
        Me.grpQA1.Controls.Add(Me.optTIPOPLAFON_1)
        Me.grpQA1.Controls.Add(Me.Label50)
        Me.grpQA1.Location = New System.Drawing.Point(7, 243)
        Me.grpQA1.Name = "grpQA1"
        Me.grpQA1.Size = New System.Drawing.Size(229, 37)
        Me.grpQA1.TabIndex = 50
        Me.grpQA1.Text = "Quadro A - Tipo"
        Me.grpQA1.VisualStyle = Janus.Windows.UI.Dock.PanelVisualStyle.Office2007
        '
        'optTIPOPLAFON_2
        '
        Me.optTIPOPLAFON_2.Location = New System.Drawing.Point(145, 13)
        Me.optTIPOPLAFON_2.Name = "optTIPOPLAFON_2"
        Me.optTIPOPLAFON_2.Size = New System.Drawing.Size(68, 18)
        Me.optTIPOPLAFON_2.TabIndex = 2
        Me.optTIPOPLAFON_2.Text = "Mobile"
        Me.optTIPOPLAFON_2.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        '
        'optTIPOPLAFON_1
        '
        Me.optTIPOPLAFON_1.Checked = True
        Me.optTIPOPLAFON_1.Location = New System.Drawing.Point(71, 13)
        Me.optTIPOPLAFON_1.Name = "optTIPOPLAFON_1"
        Me.optTIPOPLAFON_1.Size = New System.Drawing.Size(68, 18)
        Me.optTIPOPLAFON_1.TabIndex = 1
        Me.optTIPOPLAFON_1.TabStop = True
        Me.optTIPOPLAFON_1.Text = "Fisso"
        Me.optTIPOPLAFON_1.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label50.Location = New System.Drawing.Point(6, 16)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(22, 13)
        Me.Label50.TabIndex = 0
        Me.Label50.Text = "A1"
        '
        'grpDichiarazione
        '
        Me.grpDichiarazione.BackColor = System.Drawing.Color.Transparent
        Me.grpDichiarazione.Controls.Add(Me.UiGroupBox11)
        Me.grpDichiarazione.Controls.Add(Me.lblANNODICHIARAZIONE)
        Me.grpDichiarazione.Controls.Add(Me.optIMPORTAZIONI)
        Me.grpDichiarazione.Controls.Add(Me.optACQUISTI)
        Me.grpDichiarazione.Controls.Add(Me.txtDESCRIZIONEMERCE)
        Me.grpDichiarazione.Controls.Add(Me.Label15)
        Me.grpDichiarazione.Controls.Add(Me.Label16)
        Me.grpDichiarazione.Controls.Add(Me.Label21)
        Me.grpDichiarazione.Controls.Add(Me.Label22)
        Me.grpDichiarazione.Location = New System.Drawing.Point(6, 58)
        Me.grpDichiarazione.Name = "grpDichiarazione"
        Me.grpDichiarazione.Size = New System.Drawing.Size(823, 183)
        Me.grpDichiarazione.TabIndex = 49
        Me.grpDichiarazione.Text = "DICHIARAZIONE"
        Me.grpDichiarazione.VisualStyle = Janus.Windows.UI.Dock.PanelVisualStyle.Office2007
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
        Me.UiGroupBox11.Location = New System.Drawing.Point(9, 77)
        Me.UiGroupBox11.Name = "UiGroupBox11"
        Me.UiGroupBox11.Size = New System.Drawing.Size(591, 100)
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
        Me.optDicRif3.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        '
        'optDicRif2
        '
        Me.optDicRif2.AutoSize = True
        Me.optDicRif2.Location = New System.Drawing.Point(9, 45)
        Me.optDicRif2.Name = "optDicRif2"
        Me.optDicRif2.Size = New System.Drawing.Size(195, 17)
        Me.optDicRif2.TabIndex = 25
        Me.optDicRif2.Text = "operazioni fino a concorrenza di euro"
        Me.optDicRif2.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        '
        'optDicRif1
        '
        Me.optDicRif1.AutoSize = True
        Me.optDicRif1.Location = New System.Drawing.Point(9, 19)
        Me.optDicRif1.Name = "optDicRif1"
        Me.optDicRif1.Size = New System.Drawing.Size(239, 17)
        Me.optDicRif1.TabIndex = 24
        Me.optDicRif1.Text = "una sola operazione per un importo fino a euro"
        Me.optDicRif1.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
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
        Me.Label34.Text = "_____________________________________________________________________________________________"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(9, 28)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(397, 13)
        Me.Label23.TabIndex = 12
        Me.Label23.Text = "_________________________________________________________________"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(9, 54)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(397, 13)
        Me.Label12.TabIndex = 16
        Me.Label12.Text = "_________________________________________________________________"
        '
        'lblANNODICHIARAZIONE
        '
        Me.lblANNODICHIARAZIONE.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblANNODICHIARAZIONE.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblANNODICHIARAZIONE.Location = New System.Drawing.Point(411, 34)
        Me.lblANNODICHIARAZIONE.Name = "lblANNODICHIARAZIONE"
        Me.lblANNODICHIARAZIONE.Size = New System.Drawing.Size(38, 13)
        Me.lblANNODICHIARAZIONE.TabIndex = 5
        Me.lblANNODICHIARAZIONE.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'optIMPORTAZIONI
        '
        Me.optIMPORTAZIONI.Enabled = False
        Me.optIMPORTAZIONI.Location = New System.Drawing.Point(102, 31)
        Me.optIMPORTAZIONI.Name = "optIMPORTAZIONI"
        Me.optIMPORTAZIONI.Size = New System.Drawing.Size(106, 18)
        Me.optIMPORTAZIONI.TabIndex = 3
        Me.optIMPORTAZIONI.Text = "IMPORTAZIONI"
        Me.optIMPORTAZIONI.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        '
        'optACQUISTI
        '
        Me.optACQUISTI.Checked = True
        Me.optACQUISTI.Location = New System.Drawing.Point(9, 31)
        Me.optACQUISTI.Name = "optACQUISTI"
        Me.optACQUISTI.Size = New System.Drawing.Size(68, 18)
        Me.optACQUISTI.TabIndex = 1
        Me.optACQUISTI.TabStop = True
        Me.optACQUISTI.Text = "ACQUISTI"
        Me.optACQUISTI.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        '
        'txtDESCRIZIONEMERCE
        '
        Me.txtDESCRIZIONEMERCE.CharacterCasing = System.Windows.Forms.CharacterCasing.Lower
        Me.txtDESCRIZIONEMERCE.Location = New System.Drawing.Point(180, 51)
        Me.txtDESCRIZIONEMERCE.MaxLength = 100
        Me.txtDESCRIZIONEMERCE.Name = "txtDESCRIZIONEMERCE"
        Me.txtDESCRIZIONEMERCE.Size = New System.Drawing.Size(601, 20)
        Me.txtDESCRIZIONEMERCE.TabIndex = 7
        Me.txtDESCRIZIONEMERCE.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(6, 14)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(653, 13)
        Me.Label15.TabIndex = 0
        Me.Label15.Text = "Intendo avvalermi della facoltà, prevista per i soggetti che hanno effettuato cess" & _
    "ioni all'importazione od operazioni assimilate, di effettuare "
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(83, 34)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(13, 13)
        Me.Label16.TabIndex = 2
        Me.Label16.Text = "o"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(214, 34)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(190, 13)
        Me.Label21.TabIndex = 4
        Me.Label21.Text = "senza applicazione dell'IVA nell'ANNO "
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(5, 52)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(169, 13)
        Me.Label22.TabIndex = 6
        Me.Label22.Text = "e chiedo di acquistare o importare "
        '
        'UiStatusBar
        '
        Me.UiStatusBar.Location = New System.Drawing.Point(0, 523)
        Me.UiStatusBar.Name = "UiStatusBar"
        UiStatusBarPanel1.AutoSize = System.Windows.Forms.StatusBarPanelAutoSize.Spring
        UiStatusBarPanel1.BorderColor = System.Drawing.Color.Empty
        UiStatusBarPanel1.Key = "lblAzienda"
        UiStatusBarPanel1.ProgressBarValue = 0
        UiStatusBarPanel1.Text = "Azienda:"
        UiStatusBarPanel1.Width = 842
        UiStatusBarPanel2.AutoSize = System.Windows.Forms.StatusBarPanelAutoSize.Spring
        UiStatusBarPanel2.BorderColor = System.Drawing.Color.Empty
        UiStatusBarPanel2.Key = "pgbTempo"
        UiStatusBarPanel2.PanelType = Janus.Windows.UI.StatusBar.StatusBarPanelType.ProgressBar
        UiStatusBarPanel2.ProgressBarValue = 0
        UiStatusBarPanel2.Visible = False
        Me.UiStatusBar.Panels.AddRange(New Janus.Windows.UI.StatusBar.UIStatusBarPanel() {UiStatusBarPanel1, UiStatusBarPanel2})
        Me.UiStatusBar.Size = New System.Drawing.Size(848, 23)
        Me.UiStatusBar.TabIndex = 54
        Me.UiStatusBar.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        '
        'grpNumero
        '
        Me.grpNumero.Controls.Add(Me.txtNUMERO)
        Me.grpNumero.Location = New System.Drawing.Point(361, 9)
        Me.grpNumero.Name = "grpNumero"
        Me.grpNumero.Size = New System.Drawing.Size(175, 43)
        Me.grpNumero.TabIndex = 55
        Me.grpNumero.Text = "N. da cui iniziare la generazione"
        Me.grpNumero.VisualStyle = Janus.Windows.UI.Dock.PanelVisualStyle.Office2007
        '
        'txtNUMERO
        '
        Me.txtNUMERO.DecimalDigits = 0
        Me.txtNUMERO.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNUMERO.Location = New System.Drawing.Point(29, 16)
        Me.txtNUMERO.Name = "txtNUMERO"
        Me.txtNUMERO.Size = New System.Drawing.Size(116, 20)
        Me.txtNUMERO.TabIndex = 25
        Me.txtNUMERO.Text = "1"
        Me.txtNUMERO.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Me.txtNUMERO.Value = 1
        Me.txtNUMERO.ValueType = Janus.Windows.GridEX.NumericEditValueType.Integer
        Me.txtNUMERO.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'chkPOST0103
        '
        Me.chkPOST0103.AutoSize = True
        Me.chkPOST0103.BackColor = System.Drawing.Color.Transparent
        Me.chkPOST0103.Checked = True
        Me.chkPOST0103.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkPOST0103.Location = New System.Drawing.Point(15, 5)
        Me.chkPOST0103.Name = "chkPOST0103"
        Me.chkPOST0103.Size = New System.Drawing.Size(219, 17)
        Me.chkPOST0103.TabIndex = 61
        Me.chkPOST0103.Text = "Dichiarazione emessa dopo il 01/03/2017"
        Me.chkPOST0103.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        '
        'frmImportaCSV
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(848, 546)
        Me.Controls.Add(Me.chkPOST0103)
        Me.Controls.Add(Me.grpNumero)
        Me.Controls.Add(Me.UiStatusBar)
        Me.Controls.Add(Me.grpImpegno)
        Me.Controls.Add(Me.grpFirma)
        Me.Controls.Add(Me.grpQA2)
        Me.Controls.Add(Me.grpQA1)
        Me.Controls.Add(Me.grpDichiarazione)
        Me.Controls.Add(Me.chkIntestazioneSuPrimaRigaCSV)
        Me.Controls.Add(Me.cmdImporta)
        Me.Controls.Add(Me.optTipoImport2)
        Me.Controls.Add(Me.optTipoImport1)
        Me.Controls.Add(Me.UiGroupBox2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmImportaCSV"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Import anagrafiche da file .CSV e genera modelli"
        CType(Me.UiGroupBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UiGroupBox2.ResumeLayout(False)
        CType(Me.grpImpegno, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpImpegno.ResumeLayout(False)
        Me.grpImpegno.PerformLayout()
        CType(Me.grpFirma, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpFirma.ResumeLayout(False)
        Me.grpFirma.PerformLayout()
        CType(Me.grpQA2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpQA2.ResumeLayout(False)
        Me.grpQA2.PerformLayout()
        CType(Me.grpQA1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpQA1.ResumeLayout(False)
        Me.grpQA1.PerformLayout()
        CType(Me.grpDichiarazione, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpDichiarazione.ResumeLayout(False)
        Me.grpDichiarazione.PerformLayout()
        CType(Me.UiGroupBox11, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UiGroupBox11.ResumeLayout(False)
        Me.UiGroupBox11.PerformLayout()
        CType(Me.grpNumero, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpNumero.ResumeLayout(False)
        Me.grpNumero.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents chkIntestazioneSuPrimaRigaCSV As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents UiGroupBox2 As Janus.Windows.EditControls.UIGroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmdGeneraFileEsempio As Janus.Windows.EditControls.UIButton
    Friend WithEvents cmdImporta As Janus.Windows.EditControls.UIButton
    Friend WithEvents SaveFileDialogCSV As System.Windows.Forms.SaveFileDialog
    Friend WithEvents OpenFileDialogCSV As System.Windows.Forms.OpenFileDialog
    Friend WithEvents optTipoImport2 As Janus.Windows.EditControls.UIRadioButton
    Friend WithEvents optTipoImport1 As Janus.Windows.EditControls.UIRadioButton
    Friend WithEvents grpImpegno As Janus.Windows.EditControls.UIGroupBox
    Friend WithEvents optTIPO_IMPEGNO_2 As Janus.Windows.EditControls.UIRadioButton
    Friend WithEvents optTIPO_IMPEGNO_1 As Janus.Windows.EditControls.UIRadioButton
    Friend WithEvents txtFIRMASTINT As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents txtDATAIMPEGNO As Janus.Windows.GridEX.EditControls.MaskedEditBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lblINTCF As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents grpFirma As Janus.Windows.EditControls.UIGroupBox
    Friend WithEvents txtFIRMAST As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents txtDATAFIRMA As Janus.Windows.GridEX.EditControls.MaskedEditBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents grpQA2 As Janus.Windows.EditControls.UIGroupBox
    Friend WithEvents chkOPSTRAORDINARIE As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents chkOPASSIMILATE As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents chkCESSIONISANMARINO As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents chkCESSIONIINTRA As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents chkESPORTAZIONI As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents chkDICIVAPRESENTATA As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents grpQA1 As Janus.Windows.EditControls.UIGroupBox
    Friend WithEvents optTIPOPLAFON_2 As Janus.Windows.EditControls.UIRadioButton
    Friend WithEvents optTIPOPLAFON_1 As Janus.Windows.EditControls.UIRadioButton
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents grpDichiarazione As Janus.Windows.EditControls.UIGroupBox
    Friend WithEvents UiGroupBox11 As Janus.Windows.EditControls.UIGroupBox
    Friend WithEvents optDicRif3 As Janus.Windows.EditControls.UIRadioButton
    Friend WithEvents optDicRif2 As Janus.Windows.EditControls.UIRadioButton
    Friend WithEvents optDicRif1 As Janus.Windows.EditControls.UIRadioButton
    Friend WithEvents txtPERIODOA As Janus.Windows.GridEX.EditControls.MaskedEditBox
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents txtPERIODODA As Janus.Windows.GridEX.EditControls.MaskedEditBox
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents txtIMPFINOACONCORRENZA As Janus.Windows.GridEX.EditControls.NumericEditBox
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents txtIMPOPERAZIONE As Janus.Windows.GridEX.EditControls.NumericEditBox
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents lblANNODICHIARAZIONE As System.Windows.Forms.Label
    Friend WithEvents optIMPORTAZIONI As Janus.Windows.EditControls.UIRadioButton
    Friend WithEvents optACQUISTI As Janus.Windows.EditControls.UIRadioButton
    Friend WithEvents txtDESCRIZIONEMERCE As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents UiStatusBar As Janus.Windows.UI.StatusBar.UIStatusBar
    Friend WithEvents grpNumero As Janus.Windows.EditControls.UIGroupBox
    Friend WithEvents txtNUMERO As Janus.Windows.GridEX.EditControls.NumericEditBox
    Friend WithEvents chkPOST0103 As Janus.Windows.EditControls.UICheckBox
End Class
