Partial Class f76SelRescisaoColetivaNew
	Inherits VBLibrary.VB6Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f76SelRescisaoColetivaNew))
		Me.SSTab1 = New VBLibrary.VB6SSTab()
		Me.SSTab1_TabPage0 = New System.Windows.Forms.TabPage()
		Me.cmdPlist_014 = New VBLibrary.VB6CommandButton()
		Me.txESCausaESocial = New VBLibrary.VB6TextBox()
		Me.cmdPlist_013 = New VBLibrary.VB6CommandButton()
		Me.txCausaHomologNet = New VBLibrary.VB6TextBox()
		Me.cmdPlist_012 = New VBLibrary.VB6CommandButton()
		Me.txTipoContrTRCT = New VBLibrary.VB6TextBox()
		Me.cmdPlist_005 = New VBLibrary.VB6CommandButton()
		Me.cmdPlist_004 = New VBLibrary.VB6CommandButton()
		Me.cmdPlist_003 = New VBLibrary.VB6CommandButton()
		Me.cmdPlist_002 = New VBLibrary.VB6CommandButton()
		Me.cmdPlist_001 = New VBLibrary.VB6CommandButton()
		Me.txMotSaida = New VBLibrary.VB6TextBox()
		Me.txCausaResc = New VBLibrary.VB6TextBox()
		Me.txCausaRAIS = New VBLibrary.VB6TextBox()
		Me.txCausaFGTS = New VBLibrary.VB6TextBox()
		Me.txCausaCAGED = New VBLibrary.VB6TextBox()
		Me.lblCausaESocial = New VBLibrary.VB6Label()
		Me.Label46 = New VBLibrary.VB6Label()
		Me.lblCausaHomologNet = New VBLibrary.VB6Label()
		Me.Label42 = New VBLibrary.VB6Label()
		Me.lblTipoContrTRCT = New VBLibrary.VB6Label()
		Me.Label44 = New VBLibrary.VB6Label()
		Me.Label26 = New VBLibrary.VB6Label()
		Me.Label18 = New VBLibrary.VB6Label()
		Me.Label21 = New VBLibrary.VB6Label()
		Me.Label14 = New VBLibrary.VB6Label()
		Me.Label15 = New VBLibrary.VB6Label()
		Me.Label20 = New VBLibrary.VB6Label()
		Me.Label19 = New VBLibrary.VB6Label()
		Me.Label22 = New VBLibrary.VB6Label()
		Me.Label23 = New VBLibrary.VB6Label()
		Me.Label24 = New VBLibrary.VB6Label()
		Me.Label25 = New VBLibrary.VB6Label()
		Me.SSTab1_TabPage1 = New System.Windows.Forms.TabPage()
		Me.Label32 = New VBLibrary.VB6Label()
		Me.chkAvisoPrevio = New VBLibrary.VB6CheckBox()
		Me.frAvPrevio = New VBLibrary.VB6Frame()
		Me.txDias = New VBLibrary.VB6TextBox()
		Me.chkAvisoInd = New VBLibrary.VB6CheckBox()
		Me.Label9 = New VBLibrary.VB6Label()
		Me.frRecSefip = New VBLibrary.VB6Frame()
		Me.chkIdRefDissidio = New VBLibrary.VB6CheckBox()
		Me.chkIdRecMesAnt = New VBLibrary.VB6CheckBox()
		Me.SSTab1_TabPage2 = New System.Windows.Forms.TabPage()
		Me.txDtPagto = New VBLibrary.VB6MaskEdBox()
		Me.txDtResc = New VBLibrary.VB6MaskEdBox()
		Me.txDtFimAvi = New VBLibrary.VB6MaskEdBox()
		Me.txDtIniAvi = New VBLibrary.VB6MaskEdBox()
		Me.txeESDtRecebAviso = New VBLibrary.VB6MaskEdBox()
		Me.Label34 = New VBLibrary.VB6Label()
		Me.Label48 = New VBLibrary.VB6Label()
		Me.Label4 = New VBLibrary.VB6Label()
		Me.Label3 = New VBLibrary.VB6Label()
		Me.Label5 = New VBLibrary.VB6Label()
		Me.Label7 = New VBLibrary.VB6Label()
		Me.lblDiaSemIni = New VBLibrary.VB6Label()
		Me.lblDiaSemFim = New VBLibrary.VB6Label()
		Me.lblDiaSemRes = New VBLibrary.VB6Label()
		Me.lblDiaSemPag = New VBLibrary.VB6Label()
		Me.SSTab1_TabPage3 = New System.Windows.Forms.TabPage()
		Me.txCodSaque = New VBLibrary.VB6TextBox()
		Me.chkReposVaga = New VBLibrary.VB6CheckBox()
		Me.Frame2 = New VBLibrary.VB6Frame()
		Me.txIdProc = New VBLibrary.VB6TextBox()
		Me.Label16 = New VBLibrary.VB6Label()
		Me.Label2 = New VBLibrary.VB6Label()
		Me.Label31 = New VBLibrary.VB6Label()
		Me.SSTab1_TabPage4 = New System.Windows.Forms.TabPage()
		Me.Label33 = New VBLibrary.VB6Label()
		Me.Frame3 = New VBLibrary.VB6Frame()
		Me.chkSalMesAntPago = New VBLibrary.VB6CheckBox()
		Me.chkTipoTrabUrbanoRural = New VBLibrary.VB6CheckBox()
		Me.chkContrTempoParcial = New VBLibrary.VB6CheckBox()
		Me.chkDispCumprAvPrevio = New VBLibrary.VB6CheckBox()
		Me.chkComprovNovoEmpr = New VBLibrary.VB6CheckBox()
		Me.chkJorSabCumprSemAfast = New VBLibrary.VB6CheckBox()
		Me.chkJorSemAfastCumpr = New VBLibrary.VB6CheckBox()
		Me.Line2 = New VBLibrary.VB6Line()
		Me.Picture1 = New VBLibrary.VB6PictureBox()
		Me.Label28 = New VBLibrary.VB6Label()
		Me.Label27 = New VBLibrary.VB6Label()
		Me.cmdInicialParam = New VBLibrary.VB6CommandButton()
		Me.cmdDesmarcaTodos = New VBLibrary.VB6CommandButton()
		Me.cmdSelTodos = New VBLibrary.VB6CommandButton()
		Me.cmdInicialFiltros = New VBLibrary.VB6CommandButton()
		Me.cmdPrograma = New VBLibrary.VB6CommandButton()
		Me.cmdExecSelec = New VBLibrary.VB6CommandButton()
		Me.Frame1 = New VBLibrary.VB6Frame()
		Me.txArea = New VBLibrary.VB6TextBox()
		Me.cmdPlist_011 = New VBLibrary.VB6CommandButton()
		Me.cmdPlist_000 = New VBLibrary.VB6CommandButton()
		Me.txCodGPS = New VBLibrary.VB6TextBox()
		Me.cbFilial = New VBLibrary.VB6ComboBox()
		Me.cbTpPes = New VBLibrary.VB6ComboBox()
		Me.cmdPlist_006 = New VBLibrary.VB6CommandButton()
		Me.txTpContr = New VBLibrary.VB6TextBox()
		Me.cbCond = New VBLibrary.VB6ComboBox()
		Me.cmdPlist_007 = New VBLibrary.VB6CommandButton()
		Me.txLotacI = New VBLibrary.VB6TextBox()
		Me.cmdPlist_008 = New VBLibrary.VB6CommandButton()
		Me.txLotacF = New VBLibrary.VB6TextBox()
		Me.cmdPlist_009 = New VBLibrary.VB6CommandButton()
		Me.txCargoI = New VBLibrary.VB6TextBox()
		Me.cmdPlist_010 = New VBLibrary.VB6CommandButton()
		Me.txCargoF = New VBLibrary.VB6TextBox()
		Me.txeDataAdmissao = New VBLibrary.VB6MaskEdBox()
		Me.lblArea = New VBLibrary.VB6Label()
		Me.Label30 = New VBLibrary.VB6Label()
		Me.Label29 = New VBLibrary.VB6Label()
		Me.lblCdGrps = New VBLibrary.VB6Label()
		Me.Label1 = New VBLibrary.VB6Label()
		Me.Label6 = New VBLibrary.VB6Label()
		Me.Label11 = New VBLibrary.VB6Label()
		Me.Label13 = New VBLibrary.VB6Label()
		Me.Label10 = New VBLibrary.VB6Label()
		Me.Label8 = New VBLibrary.VB6Label()
		Me.Label17 = New VBLibrary.VB6Label()
		Me.Label12 = New VBLibrary.VB6Label()
		Me.List1 = New VBLibrary.VB6CheckedListBox()
		Me.PL1 = New CRPLst80.PL()
		Me.CRTBAR1 = New CRToolBar80.CRTBAR()
		CType(Me.SSTab1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SSTab1.SuspendLayout()
		Me.SSTab1_TabPage0.SuspendLayout()
		Me.SSTab1_TabPage1.SuspendLayout()
		Me.frAvPrevio.SuspendLayout()
		Me.frRecSefip.SuspendLayout()
		Me.SSTab1_TabPage2.SuspendLayout()
		Me.SSTab1_TabPage3.SuspendLayout()
		Me.Frame2.SuspendLayout()
		Me.SSTab1_TabPage4.SuspendLayout()
		Me.Frame3.SuspendLayout()
		CType(Me.Line2, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Picture1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.Picture1.SuspendLayout()
		Me.Frame1.SuspendLayout()
		CType(Me.PL1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'SSTab1
		'
		Me.SSTab1.Controls.Add(Me.SSTab1_TabPage0)
		Me.SSTab1.Controls.Add(Me.SSTab1_TabPage1)
		Me.SSTab1.Controls.Add(Me.SSTab1_TabPage2)
		Me.SSTab1.Controls.Add(Me.SSTab1_TabPage3)
		Me.SSTab1.Controls.Add(Me.SSTab1_TabPage4)
		Me.SSTab1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.SSTab1.ItemSize = New System.Drawing.Size(62, 20)
		Me.SSTab1.Location = New System.Drawing.Point(336, 347)
		Me.SSTab1.Multiline = True
		Me.SSTab1.Name = "SSTab1"
		Me.SSTab1.SelectedIndex = 0
		Me.SSTab1.ShowToolTips = True
		Me.SSTab1.Size = New System.Drawing.Size(385, 209)
		Me.SSTab1.SizeMode = System.Windows.Forms.TabSizeMode.FillToRight
		Me.SSTab1.Tab = 0
		Me.SSTab1.TabCaptionAlignment = System.Drawing.StringAlignment.Center
		Me.SSTab1.TabIndex = 8
		Me.SSTab1.TabMaxWidth = 0.0!
		'
		'SSTab1_TabPage0
		'
		Me.SSTab1_TabPage0.BackColor = System.Drawing.SystemColors.Control
		Me.SSTab1_TabPage0.Controls.Add(Me.cmdPlist_014)
		Me.SSTab1_TabPage0.Controls.Add(Me.txESCausaESocial)
		Me.SSTab1_TabPage0.Controls.Add(Me.cmdPlist_013)
		Me.SSTab1_TabPage0.Controls.Add(Me.txCausaHomologNet)
		Me.SSTab1_TabPage0.Controls.Add(Me.cmdPlist_012)
		Me.SSTab1_TabPage0.Controls.Add(Me.txTipoContrTRCT)
		Me.SSTab1_TabPage0.Controls.Add(Me.cmdPlist_005)
		Me.SSTab1_TabPage0.Controls.Add(Me.cmdPlist_004)
		Me.SSTab1_TabPage0.Controls.Add(Me.cmdPlist_003)
		Me.SSTab1_TabPage0.Controls.Add(Me.cmdPlist_002)
		Me.SSTab1_TabPage0.Controls.Add(Me.cmdPlist_001)
		Me.SSTab1_TabPage0.Controls.Add(Me.txMotSaida)
		Me.SSTab1_TabPage0.Controls.Add(Me.txCausaResc)
		Me.SSTab1_TabPage0.Controls.Add(Me.txCausaRAIS)
		Me.SSTab1_TabPage0.Controls.Add(Me.txCausaFGTS)
		Me.SSTab1_TabPage0.Controls.Add(Me.txCausaCAGED)
		Me.SSTab1_TabPage0.Controls.Add(Me.lblCausaESocial)
		Me.SSTab1_TabPage0.Controls.Add(Me.Label46)
		Me.SSTab1_TabPage0.Controls.Add(Me.lblCausaHomologNet)
		Me.SSTab1_TabPage0.Controls.Add(Me.Label42)
		Me.SSTab1_TabPage0.Controls.Add(Me.lblTipoContrTRCT)
		Me.SSTab1_TabPage0.Controls.Add(Me.Label44)
		Me.SSTab1_TabPage0.Controls.Add(Me.Label26)
		Me.SSTab1_TabPage0.Controls.Add(Me.Label18)
		Me.SSTab1_TabPage0.Controls.Add(Me.Label21)
		Me.SSTab1_TabPage0.Controls.Add(Me.Label14)
		Me.SSTab1_TabPage0.Controls.Add(Me.Label15)
		Me.SSTab1_TabPage0.Controls.Add(Me.Label20)
		Me.SSTab1_TabPage0.Controls.Add(Me.Label19)
		Me.SSTab1_TabPage0.Controls.Add(Me.Label22)
		Me.SSTab1_TabPage0.Controls.Add(Me.Label23)
		Me.SSTab1_TabPage0.Controls.Add(Me.Label24)
		Me.SSTab1_TabPage0.Controls.Add(Me.Label25)
		Me.SSTab1_TabPage0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.SSTab1_TabPage0.Location = New System.Drawing.Point(4, 24)
		Me.SSTab1_TabPage0.Name = "SSTab1_TabPage0"
		Me.SSTab1_TabPage0.Size = New System.Drawing.Size(377, 181)
		Me.SSTab1_TabPage0.TabIndex = 0
		Me.SSTab1_TabPage0.Text = "Causas"
		'
		'cmdPlist_014
		'
		Me.cmdPlist_014.BackColor = System.Drawing.SystemColors.Control
		Me.cmdPlist_014.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdPlist_014.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdPlist_014.Location = New System.Drawing.Point(148, 157)
		Me.cmdPlist_014.Name = "cmdPlist_014"
		Me.cmdPlist_014.Picture = CType(resources.GetObject("cmdPlist_014.Picture"), System.Drawing.Image)
		Me.cmdPlist_014.Size = New System.Drawing.Size(24, 22)
		Me.cmdPlist_014.TabIndex = 111
		Me.cmdPlist_014.Text = "..."
		Me.cmdPlist_014.UseVisualStyleBackColor = False
		'
		'txESCausaESocial
		'
		Me.txESCausaESocial.Enabled = False
		Me.txESCausaESocial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txESCausaESocial.Location = New System.Drawing.Point(112, 158)
		Me.txESCausaESocial.Name = "txESCausaESocial"
		Me.txESCausaESocial.Size = New System.Drawing.Size(33, 20)
		Me.txESCausaESocial.TabIndex = 110
		'
		'cmdPlist_013
		'
		Me.cmdPlist_013.BackColor = System.Drawing.SystemColors.Control
		Me.cmdPlist_013.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdPlist_013.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdPlist_013.Location = New System.Drawing.Point(148, 135)
		Me.cmdPlist_013.Name = "cmdPlist_013"
		Me.cmdPlist_013.Picture = CType(resources.GetObject("cmdPlist_013.Picture"), System.Drawing.Image)
		Me.cmdPlist_013.Size = New System.Drawing.Size(24, 22)
		Me.cmdPlist_013.TabIndex = 98
		Me.cmdPlist_013.Text = "..."
		Me.cmdPlist_013.UseVisualStyleBackColor = False
		'
		'txCausaHomologNet
		'
		Me.txCausaHomologNet.Enabled = False
		Me.txCausaHomologNet.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txCausaHomologNet.Location = New System.Drawing.Point(112, 136)
		Me.txCausaHomologNet.Name = "txCausaHomologNet"
		Me.txCausaHomologNet.Size = New System.Drawing.Size(33, 20)
		Me.txCausaHomologNet.TabIndex = 97
		'
		'cmdPlist_012
		'
		Me.cmdPlist_012.BackColor = System.Drawing.SystemColors.Control
		Me.cmdPlist_012.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdPlist_012.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdPlist_012.Location = New System.Drawing.Point(148, 47)
		Me.cmdPlist_012.Name = "cmdPlist_012"
		Me.cmdPlist_012.Picture = CType(resources.GetObject("cmdPlist_012.Picture"), System.Drawing.Image)
		Me.cmdPlist_012.Size = New System.Drawing.Size(24, 22)
		Me.cmdPlist_012.TabIndex = 94
		Me.cmdPlist_012.Text = "..."
		Me.cmdPlist_012.UseVisualStyleBackColor = False
		'
		'txTipoContrTRCT
		'
		Me.txTipoContrTRCT.Enabled = False
		Me.txTipoContrTRCT.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txTipoContrTRCT.Location = New System.Drawing.Point(112, 48)
		Me.txTipoContrTRCT.Name = "txTipoContrTRCT"
		Me.txTipoContrTRCT.Size = New System.Drawing.Size(33, 20)
		Me.txTipoContrTRCT.TabIndex = 93
		'
		'cmdPlist_005
		'
		Me.cmdPlist_005.BackColor = System.Drawing.SystemColors.Control
		Me.cmdPlist_005.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdPlist_005.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdPlist_005.Location = New System.Drawing.Point(148, 113)
		Me.cmdPlist_005.Name = "cmdPlist_005"
		Me.cmdPlist_005.Picture = CType(resources.GetObject("cmdPlist_005.Picture"), System.Drawing.Image)
		Me.cmdPlist_005.Size = New System.Drawing.Size(24, 22)
		Me.cmdPlist_005.TabIndex = 4
		Me.cmdPlist_005.Text = "..."
		Me.cmdPlist_005.UseVisualStyleBackColor = False
		'
		'cmdPlist_004
		'
		Me.cmdPlist_004.BackColor = System.Drawing.SystemColors.Control
		Me.cmdPlist_004.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdPlist_004.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdPlist_004.Location = New System.Drawing.Point(148, 91)
		Me.cmdPlist_004.Name = "cmdPlist_004"
		Me.cmdPlist_004.Picture = CType(resources.GetObject("cmdPlist_004.Picture"), System.Drawing.Image)
		Me.cmdPlist_004.Size = New System.Drawing.Size(24, 22)
		Me.cmdPlist_004.TabIndex = 3
		Me.cmdPlist_004.Text = "..."
		Me.cmdPlist_004.UseVisualStyleBackColor = False
		'
		'cmdPlist_003
		'
		Me.cmdPlist_003.BackColor = System.Drawing.SystemColors.Control
		Me.cmdPlist_003.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdPlist_003.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdPlist_003.Location = New System.Drawing.Point(148, 69)
		Me.cmdPlist_003.Name = "cmdPlist_003"
		Me.cmdPlist_003.Picture = CType(resources.GetObject("cmdPlist_003.Picture"), System.Drawing.Image)
		Me.cmdPlist_003.Size = New System.Drawing.Size(24, 22)
		Me.cmdPlist_003.TabIndex = 2
		Me.cmdPlist_003.Text = "..."
		Me.cmdPlist_003.UseVisualStyleBackColor = False
		'
		'cmdPlist_002
		'
		Me.cmdPlist_002.BackColor = System.Drawing.SystemColors.Control
		Me.cmdPlist_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdPlist_002.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdPlist_002.Location = New System.Drawing.Point(148, 25)
		Me.cmdPlist_002.Name = "cmdPlist_002"
		Me.cmdPlist_002.Picture = CType(resources.GetObject("cmdPlist_002.Picture"), System.Drawing.Image)
		Me.cmdPlist_002.Size = New System.Drawing.Size(24, 22)
		Me.cmdPlist_002.TabIndex = 1
		Me.cmdPlist_002.Text = "..."
		Me.cmdPlist_002.UseVisualStyleBackColor = False
		'
		'cmdPlist_001
		'
		Me.cmdPlist_001.BackColor = System.Drawing.SystemColors.Control
		Me.cmdPlist_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdPlist_001.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdPlist_001.Location = New System.Drawing.Point(148, 3)
		Me.cmdPlist_001.Name = "cmdPlist_001"
		Me.cmdPlist_001.Picture = CType(resources.GetObject("cmdPlist_001.Picture"), System.Drawing.Image)
		Me.cmdPlist_001.Size = New System.Drawing.Size(24, 22)
		Me.cmdPlist_001.TabIndex = 0
		Me.cmdPlist_001.Text = "..."
		Me.cmdPlist_001.UseVisualStyleBackColor = False
		'
		'txMotSaida
		'
		Me.txMotSaida.Enabled = False
		Me.txMotSaida.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txMotSaida.Location = New System.Drawing.Point(112, 26)
		Me.txMotSaida.Name = "txMotSaida"
		Me.txMotSaida.Size = New System.Drawing.Size(33, 20)
		Me.txMotSaida.TabIndex = 21
		'
		'txCausaResc
		'
		Me.txCausaResc.Enabled = False
		Me.txCausaResc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txCausaResc.Location = New System.Drawing.Point(112, 4)
		Me.txCausaResc.Name = "txCausaResc"
		Me.txCausaResc.Size = New System.Drawing.Size(33, 20)
		Me.txCausaResc.TabIndex = 18
		'
		'txCausaRAIS
		'
		Me.txCausaRAIS.Enabled = False
		Me.txCausaRAIS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txCausaRAIS.Location = New System.Drawing.Point(112, 92)
		Me.txCausaRAIS.Name = "txCausaRAIS"
		Me.txCausaRAIS.Size = New System.Drawing.Size(33, 20)
		Me.txCausaRAIS.TabIndex = 11
		'
		'txCausaFGTS
		'
		Me.txCausaFGTS.Enabled = False
		Me.txCausaFGTS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txCausaFGTS.Location = New System.Drawing.Point(112, 70)
		Me.txCausaFGTS.Name = "txCausaFGTS"
		Me.txCausaFGTS.Size = New System.Drawing.Size(33, 20)
		Me.txCausaFGTS.TabIndex = 10
		'
		'txCausaCAGED
		'
		Me.txCausaCAGED.Enabled = False
		Me.txCausaCAGED.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txCausaCAGED.Location = New System.Drawing.Point(112, 114)
		Me.txCausaCAGED.Name = "txCausaCAGED"
		Me.txCausaCAGED.Size = New System.Drawing.Size(33, 20)
		Me.txCausaCAGED.TabIndex = 9
		'
		'lblCausaESocial
		'
		Me.lblCausaESocial.BackColor = System.Drawing.SystemColors.Control
		Me.lblCausaESocial.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
		Me.lblCausaESocial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblCausaESocial.ForeColor = System.Drawing.Color.Blue
		Me.lblCausaESocial.Location = New System.Drawing.Point(173, 162)
		Me.lblCausaESocial.Name = "lblCausaESocial"
		Me.lblCausaESocial.Size = New System.Drawing.Size(199, 13)
		Me.lblCausaESocial.TabIndex = 112
		Me.lblCausaESocial.Text = "aaaaa"
		'
		'Label46
		'
		Me.Label46.AutoSize = True
		Me.Label46.BackColor = System.Drawing.SystemColors.Control
		Me.Label46.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
		Me.Label46.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label46.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label46.Location = New System.Drawing.Point(67, 161)
		Me.Label46.Name = "Label46"
		Me.Label46.Size = New System.Drawing.Size(42, 13)
		Me.Label46.TabIndex = 109
		Me.Label46.Text = "eSocial"
		'
		'lblCausaHomologNet
		'
		Me.lblCausaHomologNet.BackColor = System.Drawing.SystemColors.Control
		Me.lblCausaHomologNet.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
		Me.lblCausaHomologNet.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblCausaHomologNet.ForeColor = System.Drawing.Color.Blue
		Me.lblCausaHomologNet.Location = New System.Drawing.Point(173, 140)
		Me.lblCausaHomologNet.Name = "lblCausaHomologNet"
		Me.lblCausaHomologNet.Size = New System.Drawing.Size(199, 13)
		Me.lblCausaHomologNet.TabIndex = 99
		Me.lblCausaHomologNet.Text = "aaaaa"
		'
		'Label42
		'
		Me.Label42.AutoSize = True
		Me.Label42.BackColor = System.Drawing.SystemColors.Control
		Me.Label42.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
		Me.Label42.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label42.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label42.Location = New System.Drawing.Point(43, 139)
		Me.Label42.Name = "Label42"
		Me.Label42.Size = New System.Drawing.Size(66, 13)
		Me.Label42.TabIndex = 96
		Me.Label42.Text = "HomologNet"
		'
		'lblTipoContrTRCT
		'
		Me.lblTipoContrTRCT.BackColor = System.Drawing.SystemColors.Control
		Me.lblTipoContrTRCT.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
		Me.lblTipoContrTRCT.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblTipoContrTRCT.ForeColor = System.Drawing.Color.Blue
		Me.lblTipoContrTRCT.Location = New System.Drawing.Point(173, 52)
		Me.lblTipoContrTRCT.Name = "lblTipoContrTRCT"
		Me.lblTipoContrTRCT.Size = New System.Drawing.Size(199, 13)
		Me.lblTipoContrTRCT.TabIndex = 95
		Me.lblTipoContrTRCT.Text = "aaaaa"
		'
		'Label44
		'
		Me.Label44.AutoSize = True
		Me.Label44.BackColor = System.Drawing.SystemColors.Control
		Me.Label44.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
		Me.Label44.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label44.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label44.Location = New System.Drawing.Point(6, 51)
		Me.Label44.Name = "Label44"
		Me.Label44.Size = New System.Drawing.Size(103, 13)
		Me.Label44.TabIndex = 92
		Me.Label44.Text = "Tipo Contrato TRCT"
		'
		'Label26
		'
		Me.Label26.BackColor = System.Drawing.SystemColors.Control
		Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label26.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label26.Location = New System.Drawing.Point(15, 87)
		Me.Label26.Name = "Label26"
		Me.Label26.Size = New System.Drawing.Size(44, 29)
		Me.Label26.TabIndex = 24
		Me.Label26.Text = "Causas para:"
		'
		'Label18
		'
		Me.Label18.AutoSize = True
		Me.Label18.BackColor = System.Drawing.SystemColors.Control
		Me.Label18.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
		Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label18.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label18.Location = New System.Drawing.Point(23, 29)
		Me.Label18.Name = "Label18"
		Me.Label18.Size = New System.Drawing.Size(86, 13)
		Me.Label18.TabIndex = 23
		Me.Label18.Text = "Motivo da Saída"
		'
		'Label21
		'
		Me.Label21.BackColor = System.Drawing.SystemColors.Control
		Me.Label21.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
		Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label21.ForeColor = System.Drawing.Color.Blue
		Me.Label21.Location = New System.Drawing.Point(173, 30)
		Me.Label21.Name = "Label21"
		Me.Label21.Size = New System.Drawing.Size(199, 13)
		Me.Label21.TabIndex = 22
		Me.Label21.Text = "aaaaa"
		'
		'Label14
		'
		Me.Label14.AutoSize = True
		Me.Label14.BackColor = System.Drawing.SystemColors.Control
		Me.Label14.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
		Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label14.Location = New System.Drawing.Point(10, 7)
		Me.Label14.Name = "Label14"
		Me.Label14.Size = New System.Drawing.Size(99, 13)
		Me.Label14.TabIndex = 20
		Me.Label14.Text = "Causa da Rescisão"
		'
		'Label15
		'
		Me.Label15.BackColor = System.Drawing.SystemColors.Control
		Me.Label15.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
		Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label15.ForeColor = System.Drawing.Color.Blue
		Me.Label15.Location = New System.Drawing.Point(173, 8)
		Me.Label15.Name = "Label15"
		Me.Label15.Size = New System.Drawing.Size(199, 13)
		Me.Label15.TabIndex = 19
		Me.Label15.Text = "aaaaaaaaaaaaaaaaaaaaaaaaaaaaaa"
		'
		'Label20
		'
		Me.Label20.AutoSize = True
		Me.Label20.BackColor = System.Drawing.SystemColors.Control
		Me.Label20.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
		Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label20.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label20.Location = New System.Drawing.Point(74, 73)
		Me.Label20.Name = "Label20"
		Me.Label20.Size = New System.Drawing.Size(35, 13)
		Me.Label20.TabIndex = 17
		Me.Label20.Text = "FGTS"
		'
		'Label19
		'
		Me.Label19.AutoSize = True
		Me.Label19.BackColor = System.Drawing.SystemColors.Control
		Me.Label19.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
		Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label19.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label19.Location = New System.Drawing.Point(77, 95)
		Me.Label19.Name = "Label19"
		Me.Label19.Size = New System.Drawing.Size(32, 13)
		Me.Label19.TabIndex = 16
		Me.Label19.Text = "RAIS"
		'
		'Label22
		'
		Me.Label22.BackColor = System.Drawing.SystemColors.Control
		Me.Label22.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
		Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label22.ForeColor = System.Drawing.Color.Blue
		Me.Label22.Location = New System.Drawing.Point(173, 74)
		Me.Label22.Name = "Label22"
		Me.Label22.Size = New System.Drawing.Size(199, 13)
		Me.Label22.TabIndex = 15
		Me.Label22.Text = "aaaaa"
		'
		'Label23
		'
		Me.Label23.BackColor = System.Drawing.SystemColors.Control
		Me.Label23.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
		Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label23.ForeColor = System.Drawing.Color.Blue
		Me.Label23.Location = New System.Drawing.Point(173, 96)
		Me.Label23.Name = "Label23"
		Me.Label23.Size = New System.Drawing.Size(199, 13)
		Me.Label23.TabIndex = 14
		Me.Label23.Text = "aaaaa"
		'
		'Label24
		'
		Me.Label24.AutoSize = True
		Me.Label24.BackColor = System.Drawing.SystemColors.Control
		Me.Label24.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
		Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label24.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label24.Location = New System.Drawing.Point(65, 117)
		Me.Label24.Name = "Label24"
		Me.Label24.Size = New System.Drawing.Size(44, 13)
		Me.Label24.TabIndex = 13
		Me.Label24.Text = "CAGED"
		'
		'Label25
		'
		Me.Label25.BackColor = System.Drawing.SystemColors.Control
		Me.Label25.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
		Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label25.ForeColor = System.Drawing.Color.Blue
		Me.Label25.Location = New System.Drawing.Point(173, 118)
		Me.Label25.Name = "Label25"
		Me.Label25.Size = New System.Drawing.Size(199, 13)
		Me.Label25.TabIndex = 12
		Me.Label25.Text = "aaaaa"
		'
		'SSTab1_TabPage1
		'
		Me.SSTab1_TabPage1.BackColor = System.Drawing.SystemColors.Control
		Me.SSTab1_TabPage1.Controls.Add(Me.Label32)
		Me.SSTab1_TabPage1.Controls.Add(Me.chkAvisoPrevio)
		Me.SSTab1_TabPage1.Controls.Add(Me.frAvPrevio)
		Me.SSTab1_TabPage1.Controls.Add(Me.frRecSefip)
		Me.SSTab1_TabPage1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.SSTab1_TabPage1.Location = New System.Drawing.Point(4, 24)
		Me.SSTab1_TabPage1.Name = "SSTab1_TabPage1"
		Me.SSTab1_TabPage1.Size = New System.Drawing.Size(377, 181)
		Me.SSTab1_TabPage1.TabIndex = 1
		Me.SSTab1_TabPage1.Text = "Aviso Prévio"
		'
		'Label32
		'
		Me.Label32.BackColor = System.Drawing.SystemColors.Control
		Me.Label32.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
		Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label32.ForeColor = System.Drawing.Color.Blue
		Me.Label32.Location = New System.Drawing.Point(12, 32)
		Me.Label32.Name = "Label32"
		Me.Label32.Size = New System.Drawing.Size(193, 41)
		Me.Label32.TabIndex = 91
		Me.Label32.Text = "A quantidade de dias de aviso prévio informado é adotado para todos os colaborado" & _
			"res selecionados."
		'
		'chkAvisoPrevio
		'
		Me.chkAvisoPrevio.BackColor = System.Drawing.SystemColors.Control
		Me.chkAvisoPrevio.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkAvisoPrevio.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkAvisoPrevio.Location = New System.Drawing.Point(12, 16)
		Me.chkAvisoPrevio.Name = "chkAvisoPrevio"
		Me.chkAvisoPrevio.Size = New System.Drawing.Size(172, 15)
		Me.chkAvisoPrevio.TabIndex = 5
		Me.chkAvisoPrevio.Text = "Rescisão com Aviso Prévio"
		Me.chkAvisoPrevio.UseVisualStyleBackColor = False
		'
		'frAvPrevio
		'
		Me.frAvPrevio.BackColor = System.Drawing.SystemColors.Control
		Me.frAvPrevio.Controls.Add(Me.txDias)
		Me.frAvPrevio.Controls.Add(Me.chkAvisoInd)
		Me.frAvPrevio.Controls.Add(Me.Label9)
		Me.frAvPrevio.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.frAvPrevio.ForeColor = System.Drawing.SystemColors.ControlText
		Me.frAvPrevio.Location = New System.Drawing.Point(212, 12)
		Me.frAvPrevio.Name = "frAvPrevio"
		Me.frAvPrevio.Size = New System.Drawing.Size(149, 56)
		Me.frAvPrevio.TabIndex = 25
		Me.frAvPrevio.TabStop = False
		Me.frAvPrevio.Text = "Dados do Aviso Prévio"
		'
		'txDias
		'
		Me.txDias.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txDias.Location = New System.Drawing.Point(93, 16)
		Me.txDias.Name = "txDias"
		Me.txDias.Size = New System.Drawing.Size(33, 20)
		Me.txDias.TabIndex = 6
		'
		'chkAvisoInd
		'
		Me.chkAvisoInd.BackColor = System.Drawing.SystemColors.Control
		Me.chkAvisoInd.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkAvisoInd.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkAvisoInd.Location = New System.Drawing.Point(19, 37)
		Me.chkAvisoInd.Name = "chkAvisoInd"
		Me.chkAvisoInd.Size = New System.Drawing.Size(97, 15)
		Me.chkAvisoInd.TabIndex = 7
		Me.chkAvisoInd.Text = " Indenizado"
		Me.chkAvisoInd.UseVisualStyleBackColor = False
		'
		'Label9
		'
		Me.Label9.AutoSize = True
		Me.Label9.BackColor = System.Drawing.SystemColors.Control
		Me.Label9.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
		Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label9.Location = New System.Drawing.Point(16, 19)
		Me.Label9.Name = "Label9"
		Me.Label9.Size = New System.Drawing.Size(72, 13)
		Me.Label9.TabIndex = 26
		Me.Label9.Text = "Dias de Aviso"
		'
		'frRecSefip
		'
		Me.frRecSefip.BackColor = System.Drawing.SystemColors.Control
		Me.frRecSefip.Controls.Add(Me.chkIdRefDissidio)
		Me.frRecSefip.Controls.Add(Me.chkIdRecMesAnt)
		Me.frRecSefip.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.frRecSefip.ForeColor = System.Drawing.SystemColors.ControlText
		Me.frRecSefip.Location = New System.Drawing.Point(12, 80)
		Me.frRecSefip.Name = "frRecSefip"
		Me.frRecSefip.Size = New System.Drawing.Size(349, 65)
		Me.frRecSefip.TabIndex = 27
		Me.frRecSefip.TabStop = False
		Me.frRecSefip.Text = "Recolhimento SEFIP"
		'
		'chkIdRefDissidio
		'
		Me.chkIdRefDissidio.BackColor = System.Drawing.SystemColors.Control
		Me.chkIdRefDissidio.Enabled = False
		Me.chkIdRefDissidio.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkIdRefDissidio.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkIdRefDissidio.Location = New System.Drawing.Point(8, 20)
		Me.chkIdRefDissidio.Name = "chkIdRefDissidio"
		Me.chkIdRefDissidio.Size = New System.Drawing.Size(180, 16)
		Me.chkIdRefDissidio.TabIndex = 29
		Me.chkIdRefDissidio.Text = "Remuneração ref. a dissídio"
		Me.chkIdRefDissidio.UseVisualStyleBackColor = False
		'
		'chkIdRecMesAnt
		'
		Me.chkIdRecMesAnt.BackColor = System.Drawing.SystemColors.Control
		Me.chkIdRecMesAnt.Enabled = False
		Me.chkIdRecMesAnt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkIdRecMesAnt.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkIdRecMesAnt.Location = New System.Drawing.Point(8, 40)
		Me.chkIdRecMesAnt.Name = "chkIdRecMesAnt"
		Me.chkIdRecMesAnt.Size = New System.Drawing.Size(188, 16)
		Me.chkIdRecMesAnt.TabIndex = 28
		Me.chkIdRecMesAnt.Text = "Rec. FGTS mês ant. via GRFC"
		Me.chkIdRecMesAnt.UseVisualStyleBackColor = False
		'
		'SSTab1_TabPage2
		'
		Me.SSTab1_TabPage2.BackColor = System.Drawing.SystemColors.Control
		Me.SSTab1_TabPage2.Controls.Add(Me.txDtPagto)
		Me.SSTab1_TabPage2.Controls.Add(Me.txDtResc)
		Me.SSTab1_TabPage2.Controls.Add(Me.txDtFimAvi)
		Me.SSTab1_TabPage2.Controls.Add(Me.txDtIniAvi)
		Me.SSTab1_TabPage2.Controls.Add(Me.txeESDtRecebAviso)
		Me.SSTab1_TabPage2.Controls.Add(Me.Label34)
		Me.SSTab1_TabPage2.Controls.Add(Me.Label48)
		Me.SSTab1_TabPage2.Controls.Add(Me.Label4)
		Me.SSTab1_TabPage2.Controls.Add(Me.Label3)
		Me.SSTab1_TabPage2.Controls.Add(Me.Label5)
		Me.SSTab1_TabPage2.Controls.Add(Me.Label7)
		Me.SSTab1_TabPage2.Controls.Add(Me.lblDiaSemIni)
		Me.SSTab1_TabPage2.Controls.Add(Me.lblDiaSemFim)
		Me.SSTab1_TabPage2.Controls.Add(Me.lblDiaSemRes)
		Me.SSTab1_TabPage2.Controls.Add(Me.lblDiaSemPag)
		Me.SSTab1_TabPage2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.SSTab1_TabPage2.Location = New System.Drawing.Point(4, 24)
		Me.SSTab1_TabPage2.Name = "SSTab1_TabPage2"
		Me.SSTab1_TabPage2.Size = New System.Drawing.Size(377, 181)
		Me.SSTab1_TabPage2.TabIndex = 2
		Me.SSTab1_TabPage2.Text = "Datas"
		'
		'txDtPagto
		'
		Me.txDtPagto.AllowPromptAsInput = False
		Me.txDtPagto.ClipMode = VBLibrary.MSMask.ClipModeConstants.ExcludeLiterals
		Me.txDtPagto.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
		Me.txDtPagto.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txDtPagto.HidePromptOnLeave = True
		Me.txDtPagto.Location = New System.Drawing.Point(96, 104)
		Me.txDtPagto.Mask = "##/##/####"
		Me.txDtPagto.Name = "txDtPagto"
		Me.txDtPagto.ResetOnPrompt = False
		Me.txDtPagto.ResetOnSpace = False
		Me.txDtPagto.Size = New System.Drawing.Size(81, 20)
		Me.txDtPagto.TabIndex = 30
		Me.txDtPagto.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
		'
		'txDtResc
		'
		Me.txDtResc.AllowPromptAsInput = False
		Me.txDtResc.ClipMode = VBLibrary.MSMask.ClipModeConstants.ExcludeLiterals
		Me.txDtResc.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
		Me.txDtResc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txDtResc.HidePromptOnLeave = True
		Me.txDtResc.Location = New System.Drawing.Point(96, 76)
		Me.txDtResc.Mask = "##/##/####"
		Me.txDtResc.Name = "txDtResc"
		Me.txDtResc.ResetOnPrompt = False
		Me.txDtResc.ResetOnSpace = False
		Me.txDtResc.Size = New System.Drawing.Size(81, 20)
		Me.txDtResc.TabIndex = 31
		Me.txDtResc.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
		'
		'txDtFimAvi
		'
		Me.txDtFimAvi.AllowPromptAsInput = False
		Me.txDtFimAvi.ClipMode = VBLibrary.MSMask.ClipModeConstants.ExcludeLiterals
		Me.txDtFimAvi.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
		Me.txDtFimAvi.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txDtFimAvi.HidePromptOnLeave = True
		Me.txDtFimAvi.Location = New System.Drawing.Point(96, 48)
		Me.txDtFimAvi.Mask = "##/##/####"
		Me.txDtFimAvi.Name = "txDtFimAvi"
		Me.txDtFimAvi.ResetOnPrompt = False
		Me.txDtFimAvi.ResetOnSpace = False
		Me.txDtFimAvi.Size = New System.Drawing.Size(81, 20)
		Me.txDtFimAvi.TabIndex = 32
		Me.txDtFimAvi.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
		'
		'txDtIniAvi
		'
		Me.txDtIniAvi.AllowPromptAsInput = False
		Me.txDtIniAvi.ClipMode = VBLibrary.MSMask.ClipModeConstants.ExcludeLiterals
		Me.txDtIniAvi.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
		Me.txDtIniAvi.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txDtIniAvi.HidePromptOnLeave = True
		Me.txDtIniAvi.Location = New System.Drawing.Point(96, 20)
		Me.txDtIniAvi.Mask = "##/##/####"
		Me.txDtIniAvi.Name = "txDtIniAvi"
		Me.txDtIniAvi.ResetOnPrompt = False
		Me.txDtIniAvi.ResetOnSpace = False
		Me.txDtIniAvi.Size = New System.Drawing.Size(81, 20)
		Me.txDtIniAvi.TabIndex = 33
		Me.txDtIniAvi.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
		'
		'txeESDtRecebAviso
		'
		Me.txeESDtRecebAviso.AllowPromptAsInput = False
		Me.txeESDtRecebAviso.ClipMode = VBLibrary.MSMask.ClipModeConstants.ExcludeLiterals
		Me.txeESDtRecebAviso.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
		Me.txeESDtRecebAviso.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txeESDtRecebAviso.HidePromptOnLeave = True
		Me.txeESDtRecebAviso.Location = New System.Drawing.Point(96, 132)
		Me.txeESDtRecebAviso.Mask = "##/##/####"
		Me.txeESDtRecebAviso.Name = "txeESDtRecebAviso"
		Me.txeESDtRecebAviso.ResetOnPrompt = False
		Me.txeESDtRecebAviso.ResetOnSpace = False
		Me.txeESDtRecebAviso.Size = New System.Drawing.Size(81, 20)
		Me.txeESDtRecebAviso.TabIndex = 113
		Me.txeESDtRecebAviso.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
		'
		'Label34
		'
		Me.Label34.BackColor = System.Drawing.SystemColors.Control
		Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label34.ForeColor = System.Drawing.Color.Blue
		Me.Label34.Location = New System.Drawing.Point(184, 136)
		Me.Label34.Name = "Label34"
		Me.Label34.Size = New System.Drawing.Size(189, 13)
		Me.Label34.TabIndex = 115
		Me.Label34.Text = "Recebimento/Comunicação do Aviso"
		'
		'Label48
		'
		Me.Label48.Appearance = VBLibrary.VB6AppearanceConstants.Flat
		Me.Label48.AutoSize = True
		Me.Label48.BackColor = System.Drawing.SystemColors.Window
		Me.Label48.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
		Me.Label48.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label48.ForeColor = System.Drawing.Color.Black
		Me.Label48.Location = New System.Drawing.Point(1, 135)
		Me.Label48.Name = "Label48"
		Me.Label48.Size = New System.Drawing.Size(92, 13)
		Me.Label48.TabIndex = 114
		Me.Label48.Text = "Data Aviso Prévio"
		Me.ToolTip1.SetToolTip(Me.Label48, "Informar a data da homologação do dissídio se o recolhimento for referente a diss" & _
				"ídio coletivo.")
		'
		'Label4
		'
		Me.Label4.Appearance = VBLibrary.VB6AppearanceConstants.Flat
		Me.Label4.AutoSize = True
		Me.Label4.BackColor = System.Drawing.SystemColors.Window
		Me.Label4.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
		Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label4.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label4.Location = New System.Drawing.Point(26, 51)
		Me.Label4.Name = "Label4"
		Me.Label4.Size = New System.Drawing.Size(67, 13)
		Me.Label4.TabIndex = 41
		Me.Label4.Text = "Fim do Aviso"
		'
		'Label3
		'
		Me.Label3.Appearance = VBLibrary.VB6AppearanceConstants.Flat
		Me.Label3.AutoSize = True
		Me.Label3.BackColor = System.Drawing.SystemColors.Window
		Me.Label3.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
		Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label3.ForeColor = System.Drawing.Color.Black
		Me.Label3.Location = New System.Drawing.Point(15, 23)
		Me.Label3.Name = "Label3"
		Me.Label3.Size = New System.Drawing.Size(78, 13)
		Me.Label3.TabIndex = 40
		Me.Label3.Text = "Início do Aviso"
		'
		'Label5
		'
		Me.Label5.Appearance = VBLibrary.VB6AppearanceConstants.Flat
		Me.Label5.AutoSize = True
		Me.Label5.BackColor = System.Drawing.SystemColors.Window
		Me.Label5.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
		Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label5.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label5.Location = New System.Drawing.Point(16, 79)
		Me.Label5.Name = "Label5"
		Me.Label5.Size = New System.Drawing.Size(77, 13)
		Me.Label5.TabIndex = 39
		Me.Label5.Text = "Data Rescisão"
		'
		'Label7
		'
		Me.Label7.Appearance = VBLibrary.VB6AppearanceConstants.Flat
		Me.Label7.AutoSize = True
		Me.Label7.BackColor = System.Drawing.SystemColors.Window
		Me.Label7.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
		Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label7.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label7.Location = New System.Drawing.Point(29, 107)
		Me.Label7.Name = "Label7"
		Me.Label7.Size = New System.Drawing.Size(64, 13)
		Me.Label7.TabIndex = 38
		Me.Label7.Text = "Data Pagto."
		'
		'lblDiaSemIni
		'
		Me.lblDiaSemIni.BackColor = System.Drawing.SystemColors.Control
		Me.lblDiaSemIni.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblDiaSemIni.ForeColor = System.Drawing.Color.Blue
		Me.lblDiaSemIni.Location = New System.Drawing.Point(184, 24)
		Me.lblDiaSemIni.Name = "lblDiaSemIni"
		Me.lblDiaSemIni.Size = New System.Drawing.Size(129, 13)
		Me.lblDiaSemIni.TabIndex = 37
		Me.lblDiaSemIni.Text = "Segunda-feira, feriado"
		'
		'lblDiaSemFim
		'
		Me.lblDiaSemFim.BackColor = System.Drawing.SystemColors.Control
		Me.lblDiaSemFim.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblDiaSemFim.ForeColor = System.Drawing.Color.Blue
		Me.lblDiaSemFim.Location = New System.Drawing.Point(184, 52)
		Me.lblDiaSemFim.Name = "lblDiaSemFim"
		Me.lblDiaSemFim.Size = New System.Drawing.Size(129, 13)
		Me.lblDiaSemFim.TabIndex = 36
		Me.lblDiaSemFim.Text = "Label27"
		'
		'lblDiaSemRes
		'
		Me.lblDiaSemRes.BackColor = System.Drawing.SystemColors.Control
		Me.lblDiaSemRes.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblDiaSemRes.ForeColor = System.Drawing.Color.Blue
		Me.lblDiaSemRes.Location = New System.Drawing.Point(184, 80)
		Me.lblDiaSemRes.Name = "lblDiaSemRes"
		Me.lblDiaSemRes.Size = New System.Drawing.Size(133, 13)
		Me.lblDiaSemRes.TabIndex = 35
		Me.lblDiaSemRes.Text = "Label28"
		'
		'lblDiaSemPag
		'
		Me.lblDiaSemPag.BackColor = System.Drawing.SystemColors.Control
		Me.lblDiaSemPag.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblDiaSemPag.ForeColor = System.Drawing.Color.Blue
		Me.lblDiaSemPag.Location = New System.Drawing.Point(184, 108)
		Me.lblDiaSemPag.Name = "lblDiaSemPag"
		Me.lblDiaSemPag.Size = New System.Drawing.Size(133, 13)
		Me.lblDiaSemPag.TabIndex = 34
		Me.lblDiaSemPag.Text = "Label29"
		'
		'SSTab1_TabPage3
		'
		Me.SSTab1_TabPage3.BackColor = System.Drawing.SystemColors.Control
		Me.SSTab1_TabPage3.Controls.Add(Me.txCodSaque)
		Me.SSTab1_TabPage3.Controls.Add(Me.chkReposVaga)
		Me.SSTab1_TabPage3.Controls.Add(Me.Frame2)
		Me.SSTab1_TabPage3.Controls.Add(Me.Label31)
		Me.SSTab1_TabPage3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.SSTab1_TabPage3.Location = New System.Drawing.Point(4, 24)
		Me.SSTab1_TabPage3.Name = "SSTab1_TabPage3"
		Me.SSTab1_TabPage3.Size = New System.Drawing.Size(377, 181)
		Me.SSTab1_TabPage3.TabIndex = 3
		Me.SSTab1_TabPage3.Text = "Identificação"
		'
		'txCodSaque
		'
		Me.txCodSaque.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txCodSaque.Location = New System.Drawing.Point(109, 20)
		Me.txCodSaque.MaxLength = 3
		Me.txCodSaque.Name = "txCodSaque"
		Me.txCodSaque.Size = New System.Drawing.Size(33, 20)
		Me.txCodSaque.TabIndex = 80
		'
		'chkReposVaga
		'
		Me.chkReposVaga.BackColor = System.Drawing.SystemColors.Control
		Me.chkReposVaga.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkReposVaga.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkReposVaga.Location = New System.Drawing.Point(176, 23)
		Me.chkReposVaga.Name = "chkReposVaga"
		Me.chkReposVaga.Size = New System.Drawing.Size(152, 17)
		Me.chkReposVaga.TabIndex = 79
		Me.chkReposVaga.Text = "Reposição da Vaga"
		Me.ToolTip1.SetToolTip(Me.chkReposVaga, "Assinalar caso a vaga seja reposta.")
		Me.chkReposVaga.UseVisualStyleBackColor = False
		'
		'Frame2
		'
		Me.Frame2.BackColor = System.Drawing.SystemColors.Control
		Me.Frame2.Controls.Add(Me.txIdProc)
		Me.Frame2.Controls.Add(Me.Label16)
		Me.Frame2.Controls.Add(Me.Label2)
		Me.Frame2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame2.Location = New System.Drawing.Point(12, 48)
		Me.Frame2.Name = "Frame2"
		Me.Frame2.Size = New System.Drawing.Size(355, 61)
		Me.Frame2.TabIndex = 68
		Me.Frame2.TabStop = False
		'
		'txIdProc
		'
		Me.txIdProc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txIdProc.Location = New System.Drawing.Point(12, 28)
		Me.txIdProc.MaxLength = 10
		Me.txIdProc.Name = "txIdProc"
		Me.txIdProc.Size = New System.Drawing.Size(109, 20)
		Me.txIdProc.TabIndex = 69
		'
		'Label16
		'
		Me.Label16.BackColor = System.Drawing.SystemColors.Control
		Me.Label16.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
		Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label16.ForeColor = System.Drawing.Color.Blue
		Me.Label16.Location = New System.Drawing.Point(136, 19)
		Me.Label16.Name = "Label16"
		Me.Label16.Size = New System.Drawing.Size(213, 35)
		Me.Label16.TabIndex = 71
		Me.Label16.Text = "(Forneça uma identificação comun às rescisões a serem programadas.)"
		'
		'Label2
		'
		Me.Label2.AutoSize = True
		Me.Label2.BackColor = System.Drawing.SystemColors.Control
		Me.Label2.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
		Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label2.Location = New System.Drawing.Point(9, 12)
		Me.Label2.Name = "Label2"
		Me.Label2.Size = New System.Drawing.Size(68, 13)
		Me.Label2.TabIndex = 70
		Me.Label2.Text = "Identificação"
		'
		'Label31
		'
		Me.Label31.AutoSize = True
		Me.Label31.BackColor = System.Drawing.SystemColors.Control
		Me.Label31.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
		Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label31.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label31.Location = New System.Drawing.Point(12, 23)
		Me.Label31.Name = "Label31"
		Me.Label31.Size = New System.Drawing.Size(94, 13)
		Me.Label31.TabIndex = 81
		Me.Label31.Text = "Cód. Saque FGTS"
		'
		'SSTab1_TabPage4
		'
		Me.SSTab1_TabPage4.BackColor = System.Drawing.SystemColors.Control
		Me.SSTab1_TabPage4.Controls.Add(Me.Label33)
		Me.SSTab1_TabPage4.Controls.Add(Me.Frame3)
		Me.SSTab1_TabPage4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.SSTab1_TabPage4.Location = New System.Drawing.Point(4, 24)
		Me.SSTab1_TabPage4.Name = "SSTab1_TabPage4"
		Me.SSTab1_TabPage4.Size = New System.Drawing.Size(377, 181)
		Me.SSTab1_TabPage4.TabIndex = 4
		Me.SSTab1_TabPage4.Text = "HomologNet"
		'
		'Label33
		'
		Me.Label33.BackColor = System.Drawing.SystemColors.Control
		Me.Label33.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
		Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label33.ForeColor = System.Drawing.Color.Blue
		Me.Label33.Location = New System.Drawing.Point(5, 140)
		Me.Label33.Name = "Label33"
		Me.Label33.Size = New System.Drawing.Size(366, 36)
		Me.Label33.TabIndex = 108
		Me.Label33.Text = "(As informações referentes às médias de 13º Salário, Férias e Aviso Prévio são bu" & _
			"scadas diretamente no sindicato do colaborador.)"
		'
		'Frame3
		'
		Me.Frame3.BackColor = System.Drawing.SystemColors.Control
		Me.Frame3.Controls.Add(Me.chkSalMesAntPago)
		Me.Frame3.Controls.Add(Me.chkTipoTrabUrbanoRural)
		Me.Frame3.Controls.Add(Me.chkContrTempoParcial)
		Me.Frame3.Controls.Add(Me.chkDispCumprAvPrevio)
		Me.Frame3.Controls.Add(Me.chkComprovNovoEmpr)
		Me.Frame3.Controls.Add(Me.chkJorSabCumprSemAfast)
		Me.Frame3.Controls.Add(Me.chkJorSemAfastCumpr)
		Me.Frame3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame3.Location = New System.Drawing.Point(8, 8)
		Me.Frame3.Name = "Frame3"
		Me.Frame3.Size = New System.Drawing.Size(362, 129)
		Me.Frame3.TabIndex = 100
		Me.Frame3.TabStop = False
		'
		'chkSalMesAntPago
		'
		Me.chkSalMesAntPago.BackColor = System.Drawing.SystemColors.Control
		Me.chkSalMesAntPago.Checked = True
		Me.chkSalMesAntPago.CheckState = System.Windows.Forms.CheckState.Checked
		Me.chkSalMesAntPago.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkSalMesAntPago.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkSalMesAntPago.Location = New System.Drawing.Point(5, 108)
		Me.chkSalMesAntPago.Name = "chkSalMesAntPago"
		Me.chkSalMesAntPago.Size = New System.Drawing.Size(350, 17)
		Me.chkSalMesAntPago.TabIndex = 107
		Me.chkSalMesAntPago.Text = "Salário do mês anterior já foi pago (se não, deixar em branco)"
		Me.chkSalMesAntPago.UseVisualStyleBackColor = False
		'
		'chkTipoTrabUrbanoRural
		'
		Me.chkTipoTrabUrbanoRural.BackColor = System.Drawing.SystemColors.Control
		Me.chkTipoTrabUrbanoRural.Checked = True
		Me.chkTipoTrabUrbanoRural.CheckState = System.Windows.Forms.CheckState.Checked
		Me.chkTipoTrabUrbanoRural.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkTipoTrabUrbanoRural.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkTipoTrabUrbanoRural.Location = New System.Drawing.Point(5, 92)
		Me.chkTipoTrabUrbanoRural.Name = "chkTipoTrabUrbanoRural"
		Me.chkTipoTrabUrbanoRural.Size = New System.Drawing.Size(350, 17)
		Me.chkTipoTrabUrbanoRural.TabIndex = 106
		Me.chkTipoTrabUrbanoRural.Text = "Tipo de trabalhador urbano (caso seja rural deixar em branco)"
		Me.chkTipoTrabUrbanoRural.UseVisualStyleBackColor = False
		'
		'chkContrTempoParcial
		'
		Me.chkContrTempoParcial.BackColor = System.Drawing.SystemColors.Control
		Me.chkContrTempoParcial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkContrTempoParcial.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkContrTempoParcial.Location = New System.Drawing.Point(5, 76)
		Me.chkContrTempoParcial.Name = "chkContrTempoParcial"
		Me.chkContrTempoParcial.Size = New System.Drawing.Size(350, 17)
		Me.chkContrTempoParcial.TabIndex = 105
		Me.chkContrTempoParcial.Text = "Contrato a tempo parcial (jornada de trabalho)"
		Me.chkContrTempoParcial.UseVisualStyleBackColor = False
		'
		'chkDispCumprAvPrevio
		'
		Me.chkDispCumprAvPrevio.BackColor = System.Drawing.SystemColors.Control
		Me.chkDispCumprAvPrevio.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkDispCumprAvPrevio.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkDispCumprAvPrevio.Location = New System.Drawing.Point(5, 60)
		Me.chkDispCumprAvPrevio.Name = "chkDispCumprAvPrevio"
		Me.chkDispCumprAvPrevio.Size = New System.Drawing.Size(350, 17)
		Me.chkDispCumprAvPrevio.TabIndex = 104
		Me.chkDispCumprAvPrevio.Text = "Empregado foi dispensado do do Aviso Prévio (Causas SJ1 e RA1)"
		Me.chkDispCumprAvPrevio.UseVisualStyleBackColor = False
		'
		'chkComprovNovoEmpr
		'
		Me.chkComprovNovoEmpr.BackColor = System.Drawing.SystemColors.Control
		Me.chkComprovNovoEmpr.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkComprovNovoEmpr.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkComprovNovoEmpr.Location = New System.Drawing.Point(5, 44)
		Me.chkComprovNovoEmpr.Name = "chkComprovNovoEmpr"
		Me.chkComprovNovoEmpr.Size = New System.Drawing.Size(350, 17)
		Me.chkComprovNovoEmpr.TabIndex = 103
		Me.chkComprovNovoEmpr.Text = "Comprovou novo emprego durante o Av.Prévio (Causas SJ2 e RA2)"
		Me.chkComprovNovoEmpr.UseVisualStyleBackColor = False
		'
		'chkJorSabCumprSemAfast
		'
		Me.chkJorSabCumprSemAfast.BackColor = System.Drawing.SystemColors.Control
		Me.chkJorSabCumprSemAfast.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkJorSabCumprSemAfast.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkJorSabCumprSemAfast.Location = New System.Drawing.Point(5, 28)
		Me.chkJorSabCumprSemAfast.Name = "chkJorSabCumprSemAfast"
		Me.chkJorSabCumprSemAfast.Size = New System.Drawing.Size(350, 17)
		Me.chkJorSabCumprSemAfast.TabIndex = 102
		Me.chkJorSabCumprSemAfast.Text = "Jornada do sábado foi compensada na semana do afastamento"
		Me.chkJorSabCumprSemAfast.UseVisualStyleBackColor = False
		'
		'chkJorSemAfastCumpr
		'
		Me.chkJorSemAfastCumpr.BackColor = System.Drawing.SystemColors.Control
		Me.chkJorSemAfastCumpr.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkJorSemAfastCumpr.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkJorSemAfastCumpr.Location = New System.Drawing.Point(5, 12)
		Me.chkJorSemAfastCumpr.Name = "chkJorSemAfastCumpr"
		Me.chkJorSemAfastCumpr.Size = New System.Drawing.Size(350, 17)
		Me.chkJorSemAfastCumpr.TabIndex = 101
		Me.chkJorSemAfastCumpr.Text = "Jornada da semana do afastamento foi cumprida integralmente"
		Me.chkJorSemAfastCumpr.UseVisualStyleBackColor = False
		'
		'Line2
		'
		Me.Line2.Container = Me.SSTab1_TabPage0
		Me.Line2.Name = "Line2"
		Me.Line2.Name6 = "Line2"
		Me.Line2.ParentForm = Me
		Me.Line2.X1 = 900.0!
		Me.Line2.X2 = 900.0!
		Me.Line2.Y1 = 1144.545!
		Me.Line2.Y2 = 2044.545!
		'
		'Picture1
		'
		Me.Picture1.BackColor = System.Drawing.SystemColors.Window
		Me.Picture1.BorderStyle = VBLibrary.VB6BorderStyleConstants.FixedSingle
		Me.Picture1.Controls.Add(Me.Label28)
		Me.Picture1.Controls.Add(Me.Label27)
		Me.Picture1.Dock = System.Windows.Forms.DockStyle.Top
		Me.Picture1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Picture1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Picture1.Location = New System.Drawing.Point(0, 0)
		Me.Picture1.Name = "Picture1"
		Me.Picture1.Size = New System.Drawing.Size(728, 49)
		Me.Picture1.TabIndex = 76
		'
		'Label28
		'
		Me.Label28.AutoSize = True
		Me.Label28.BackColor = System.Drawing.SystemColors.Control
		Me.Label28.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
		Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label28.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label28.Location = New System.Drawing.Point(12, 8)
		Me.Label28.Name = "Label28"
		Me.Label28.Size = New System.Drawing.Size(177, 13)
		Me.Label28.TabIndex = 78
		Me.Label28.Text = "Seleção Coletiva de Rescisão"
		'
		'Label27
		'
		Me.Label27.AutoSize = True
		Me.Label27.BackColor = System.Drawing.SystemColors.Control
		Me.Label27.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
		Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label27.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label27.Location = New System.Drawing.Point(36, 28)
		Me.Label27.Name = "Label27"
		Me.Label27.Size = New System.Drawing.Size(309, 13)
		Me.Label27.TabIndex = 77
		Me.Label27.Text = "Permite selecionar vários Colaboradores para serem rescindidos."
		'
		'cmdInicialParam
		'
		Me.cmdInicialParam.BackColor = System.Drawing.SystemColors.Control
		Me.cmdInicialParam.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdInicialParam.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdInicialParam.Location = New System.Drawing.Point(473, 560)
		Me.cmdInicialParam.Name = "cmdInicialParam"
		Me.cmdInicialParam.Size = New System.Drawing.Size(121, 22)
		Me.cmdInicialParam.TabIndex = 75
		Me.cmdInicialParam.Text = "Inicializa Parâmetros"
		Me.cmdInicialParam.UseVisualStyleBackColor = False
		'
		'cmdDesmarcaTodos
		'
		Me.cmdDesmarcaTodos.BackColor = System.Drawing.SystemColors.Control
		Me.cmdDesmarcaTodos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdDesmarcaTodos.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdDesmarcaTodos.Location = New System.Drawing.Point(172, 558)
		Me.cmdDesmarcaTodos.Name = "cmdDesmarcaTodos"
		Me.cmdDesmarcaTodos.Size = New System.Drawing.Size(133, 22)
		Me.cmdDesmarcaTodos.TabIndex = 74
		Me.cmdDesmarcaTodos.Text = "Desmarca Todos"
		Me.cmdDesmarcaTodos.UseVisualStyleBackColor = False
		'
		'cmdSelTodos
		'
		Me.cmdSelTodos.BackColor = System.Drawing.SystemColors.Control
		Me.cmdSelTodos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdSelTodos.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdSelTodos.Location = New System.Drawing.Point(28, 558)
		Me.cmdSelTodos.Name = "cmdSelTodos"
		Me.cmdSelTodos.Size = New System.Drawing.Size(133, 22)
		Me.cmdSelTodos.TabIndex = 73
		Me.cmdSelTodos.Text = "Seleciona Todos"
		Me.cmdSelTodos.UseVisualStyleBackColor = False
		'
		'cmdInicialFiltros
		'
		Me.cmdInicialFiltros.BackColor = System.Drawing.SystemColors.Control
		Me.cmdInicialFiltros.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdInicialFiltros.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdInicialFiltros.Location = New System.Drawing.Point(515, 321)
		Me.cmdInicialFiltros.Name = "cmdInicialFiltros"
		Me.cmdInicialFiltros.Size = New System.Drawing.Size(97, 22)
		Me.cmdInicialFiltros.TabIndex = 72
		Me.cmdInicialFiltros.Text = "Inicializa Filtros"
		Me.cmdInicialFiltros.UseVisualStyleBackColor = False
		'
		'cmdPrograma
		'
		Me.cmdPrograma.BackColor = System.Drawing.SystemColors.Control
		Me.cmdPrograma.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdPrograma.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdPrograma.Location = New System.Drawing.Point(598, 560)
		Me.cmdPrograma.Name = "cmdPrograma"
		Me.cmdPrograma.Size = New System.Drawing.Size(121, 22)
		Me.cmdPrograma.TabIndex = 67
		Me.cmdPrograma.Text = "Programa Rescisões"
		Me.cmdPrograma.UseVisualStyleBackColor = False
		'
		'cmdExecSelec
		'
		Me.cmdExecSelec.BackColor = System.Drawing.SystemColors.Control
		Me.cmdExecSelec.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdExecSelec.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdExecSelec.Location = New System.Drawing.Point(615, 321)
		Me.cmdExecSelec.Name = "cmdExecSelec"
		Me.cmdExecSelec.Size = New System.Drawing.Size(106, 22)
		Me.cmdExecSelec.TabIndex = 66
		Me.cmdExecSelec.Text = "Executa Seleção"
		Me.cmdExecSelec.UseVisualStyleBackColor = False
		'
		'Frame1
		'
		Me.Frame1.BackColor = System.Drawing.SystemColors.Control
		Me.Frame1.Controls.Add(Me.txArea)
		Me.Frame1.Controls.Add(Me.cmdPlist_011)
		Me.Frame1.Controls.Add(Me.cmdPlist_000)
		Me.Frame1.Controls.Add(Me.txCodGPS)
		Me.Frame1.Controls.Add(Me.cbFilial)
		Me.Frame1.Controls.Add(Me.cbTpPes)
		Me.Frame1.Controls.Add(Me.cmdPlist_006)
		Me.Frame1.Controls.Add(Me.txTpContr)
		Me.Frame1.Controls.Add(Me.cbCond)
		Me.Frame1.Controls.Add(Me.cmdPlist_007)
		Me.Frame1.Controls.Add(Me.txLotacI)
		Me.Frame1.Controls.Add(Me.cmdPlist_008)
		Me.Frame1.Controls.Add(Me.txLotacF)
		Me.Frame1.Controls.Add(Me.cmdPlist_009)
		Me.Frame1.Controls.Add(Me.txCargoI)
		Me.Frame1.Controls.Add(Me.cmdPlist_010)
		Me.Frame1.Controls.Add(Me.txCargoF)
		Me.Frame1.Controls.Add(Me.txeDataAdmissao)
		Me.Frame1.Controls.Add(Me.lblArea)
		Me.Frame1.Controls.Add(Me.Label30)
		Me.Frame1.Controls.Add(Me.Label29)
		Me.Frame1.Controls.Add(Me.lblCdGrps)
		Me.Frame1.Controls.Add(Me.Label1)
		Me.Frame1.Controls.Add(Me.Label6)
		Me.Frame1.Controls.Add(Me.Label11)
		Me.Frame1.Controls.Add(Me.Label13)
		Me.Frame1.Controls.Add(Me.Label10)
		Me.Frame1.Controls.Add(Me.Label8)
		Me.Frame1.Controls.Add(Me.Label17)
		Me.Frame1.Controls.Add(Me.Label12)
		Me.Frame1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame1.Location = New System.Drawing.Point(336, 92)
		Me.Frame1.Name = "Frame1"
		Me.Frame1.Size = New System.Drawing.Size(384, 225)
		Me.Frame1.TabIndex = 43
		Me.Frame1.TabStop = False
		Me.Frame1.Text = "Filtros de Seleção "
		'
		'txArea
		'
		Me.txArea.Enabled = False
		Me.txArea.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txArea.Location = New System.Drawing.Point(12, 150)
		Me.txArea.Name = "txArea"
		Me.txArea.Size = New System.Drawing.Size(121, 20)
		Me.txArea.TabIndex = 88
		'
		'cmdPlist_011
		'
		Me.cmdPlist_011.BackColor = System.Drawing.SystemColors.Control
		Me.cmdPlist_011.DisabledPicture = CType(resources.GetObject("cmdPlist_011.DisabledPicture"), System.Drawing.Image)
		Me.cmdPlist_011.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdPlist_011.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdPlist_011.Location = New System.Drawing.Point(136, 149)
		Me.cmdPlist_011.Name = "cmdPlist_011"
		Me.cmdPlist_011.Picture = CType(resources.GetObject("cmdPlist_011.Picture"), System.Drawing.Image)
		Me.cmdPlist_011.Size = New System.Drawing.Size(24, 22)
		Me.cmdPlist_011.TabIndex = 87
		Me.cmdPlist_011.Text = "..."
		Me.cmdPlist_011.UseVisualStyleBackColor = False
		'
		'cmdPlist_000
		'
		Me.cmdPlist_000.BackColor = System.Drawing.SystemColors.Control
		Me.cmdPlist_000.DisabledPicture = CType(resources.GetObject("cmdPlist_000.DisabledPicture"), System.Drawing.Image)
		Me.cmdPlist_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdPlist_000.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdPlist_000.Location = New System.Drawing.Point(136, 197)
		Me.cmdPlist_000.Name = "cmdPlist_000"
		Me.cmdPlist_000.Picture = CType(resources.GetObject("cmdPlist_000.Picture"), System.Drawing.Image)
		Me.cmdPlist_000.Size = New System.Drawing.Size(24, 22)
		Me.cmdPlist_000.TabIndex = 83
		Me.cmdPlist_000.Text = "..."
		Me.cmdPlist_000.UseVisualStyleBackColor = False
		'
		'txCodGPS
		'
		Me.txCodGPS.Enabled = False
		Me.txCodGPS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txCodGPS.Location = New System.Drawing.Point(76, 198)
		Me.txCodGPS.Name = "txCodGPS"
		Me.txCodGPS.Size = New System.Drawing.Size(57, 20)
		Me.txCodGPS.TabIndex = 82
		'
		'cbFilial
		'
		Me.cbFilial.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cbFilial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cbFilial.Location = New System.Drawing.Point(12, 32)
		Me.cbFilial.Name = "cbFilial"
		Me.cbFilial.Size = New System.Drawing.Size(199, 21)
		Me.cbFilial.Style = VBLibrary.VBRUN.ComboBoxConstants.vbComboDropdownList
		Me.cbFilial.TabIndex = 56
		'
		'cbTpPes
		'
		Me.cbTpPes.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cbTpPes.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cbTpPes.Location = New System.Drawing.Point(224, 32)
		Me.cbTpPes.Name = "cbTpPes"
		Me.cbTpPes.Size = New System.Drawing.Size(131, 21)
		Me.cbTpPes.Style = VBLibrary.VBRUN.ComboBoxConstants.vbComboDropdownList
		Me.cbTpPes.TabIndex = 55
		'
		'cmdPlist_006
		'
		Me.cmdPlist_006.BackColor = System.Drawing.SystemColors.Control
		Me.cmdPlist_006.DisabledPicture = CType(resources.GetObject("cmdPlist_006.DisabledPicture"), System.Drawing.Image)
		Me.cmdPlist_006.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdPlist_006.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdPlist_006.Location = New System.Drawing.Point(332, 71)
		Me.cmdPlist_006.Name = "cmdPlist_006"
		Me.cmdPlist_006.Picture = CType(resources.GetObject("cmdPlist_006.Picture"), System.Drawing.Image)
		Me.cmdPlist_006.Size = New System.Drawing.Size(24, 22)
		Me.cmdPlist_006.TabIndex = 54
		Me.cmdPlist_006.Text = "..."
		Me.cmdPlist_006.UseVisualStyleBackColor = False
		'
		'txTpContr
		'
		Me.txTpContr.BackColor = System.Drawing.Color.White
		Me.txTpContr.Enabled = False
		Me.txTpContr.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txTpContr.ForeColor = System.Drawing.Color.Black
		Me.txTpContr.Location = New System.Drawing.Point(272, 72)
		Me.txTpContr.Name = "txTpContr"
		Me.txTpContr.Size = New System.Drawing.Size(57, 20)
		Me.txTpContr.TabIndex = 53
		Me.txTpContr.Tag = "TIPCONTR"
		'
		'cbCond
		'
		Me.cbCond.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cbCond.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cbCond.Location = New System.Drawing.Point(12, 72)
		Me.cbCond.Name = "cbCond"
		Me.cbCond.Size = New System.Drawing.Size(117, 21)
		Me.cbCond.Style = VBLibrary.VBRUN.ComboBoxConstants.vbComboDropdownList
		Me.cbCond.TabIndex = 52
		'
		'cmdPlist_007
		'
		Me.cmdPlist_007.BackColor = System.Drawing.SystemColors.Control
		Me.cmdPlist_007.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdPlist_007.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdPlist_007.Location = New System.Drawing.Point(136, 111)
		Me.cmdPlist_007.Name = "cmdPlist_007"
		Me.cmdPlist_007.Picture = CType(resources.GetObject("cmdPlist_007.Picture"), System.Drawing.Image)
		Me.cmdPlist_007.Size = New System.Drawing.Size(24, 22)
		Me.cmdPlist_007.TabIndex = 51
		Me.cmdPlist_007.Text = "..."
		Me.cmdPlist_007.UseVisualStyleBackColor = False
		'
		'txLotacI
		'
		Me.txLotacI.Enabled = False
		Me.txLotacI.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txLotacI.Location = New System.Drawing.Point(12, 112)
		Me.txLotacI.MaxLength = 17
		Me.txLotacI.Name = "txLotacI"
		Me.txLotacI.Size = New System.Drawing.Size(121, 20)
		Me.txLotacI.TabIndex = 50
		'
		'cmdPlist_008
		'
		Me.cmdPlist_008.BackColor = System.Drawing.SystemColors.Control
		Me.cmdPlist_008.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdPlist_008.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdPlist_008.Location = New System.Drawing.Point(332, 111)
		Me.cmdPlist_008.Name = "cmdPlist_008"
		Me.cmdPlist_008.Picture = CType(resources.GetObject("cmdPlist_008.Picture"), System.Drawing.Image)
		Me.cmdPlist_008.Size = New System.Drawing.Size(24, 22)
		Me.cmdPlist_008.TabIndex = 49
		Me.cmdPlist_008.Text = "..."
		Me.cmdPlist_008.UseVisualStyleBackColor = False
		'
		'txLotacF
		'
		Me.txLotacF.Enabled = False
		Me.txLotacF.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txLotacF.Location = New System.Drawing.Point(208, 112)
		Me.txLotacF.MaxLength = 17
		Me.txLotacF.Name = "txLotacF"
		Me.txLotacF.Size = New System.Drawing.Size(121, 20)
		Me.txLotacF.TabIndex = 48
		'
		'cmdPlist_009
		'
		Me.cmdPlist_009.BackColor = System.Drawing.SystemColors.Control
		Me.cmdPlist_009.DisabledPicture = CType(resources.GetObject("cmdPlist_009.DisabledPicture"), System.Drawing.Image)
		Me.cmdPlist_009.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdPlist_009.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdPlist_009.Location = New System.Drawing.Point(136, 173)
		Me.cmdPlist_009.Name = "cmdPlist_009"
		Me.cmdPlist_009.Picture = CType(resources.GetObject("cmdPlist_009.Picture"), System.Drawing.Image)
		Me.cmdPlist_009.Size = New System.Drawing.Size(24, 22)
		Me.cmdPlist_009.TabIndex = 47
		Me.cmdPlist_009.TabStop = False
		Me.cmdPlist_009.Text = "..."
		Me.cmdPlist_009.UseVisualStyleBackColor = False
		'
		'txCargoI
		'
		Me.txCargoI.Enabled = False
		Me.txCargoI.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txCargoI.Location = New System.Drawing.Point(76, 174)
		Me.txCargoI.Name = "txCargoI"
		Me.txCargoI.Size = New System.Drawing.Size(57, 20)
		Me.txCargoI.TabIndex = 46
		Me.txCargoI.TabStop = False
		'
		'cmdPlist_010
		'
		Me.cmdPlist_010.BackColor = System.Drawing.SystemColors.Control
		Me.cmdPlist_010.DisabledPicture = CType(resources.GetObject("cmdPlist_010.DisabledPicture"), System.Drawing.Image)
		Me.cmdPlist_010.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdPlist_010.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdPlist_010.Location = New System.Drawing.Point(332, 173)
		Me.cmdPlist_010.Name = "cmdPlist_010"
		Me.cmdPlist_010.Picture = CType(resources.GetObject("cmdPlist_010.Picture"), System.Drawing.Image)
		Me.cmdPlist_010.Size = New System.Drawing.Size(24, 22)
		Me.cmdPlist_010.TabIndex = 45
		Me.cmdPlist_010.TabStop = False
		Me.cmdPlist_010.Text = "..."
		Me.cmdPlist_010.UseVisualStyleBackColor = False
		'
		'txCargoF
		'
		Me.txCargoF.Enabled = False
		Me.txCargoF.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txCargoF.Location = New System.Drawing.Point(272, 174)
		Me.txCargoF.Name = "txCargoF"
		Me.txCargoF.Size = New System.Drawing.Size(57, 20)
		Me.txCargoF.TabIndex = 44
		Me.txCargoF.TabStop = False
		'
		'txeDataAdmissao
		'
		Me.txeDataAdmissao.AllowPromptAsInput = False
		Me.txeDataAdmissao.ClipMode = VBLibrary.MSMask.ClipModeConstants.ExcludeLiterals
		Me.txeDataAdmissao.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
		Me.txeDataAdmissao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txeDataAdmissao.HidePromptOnLeave = True
		Me.txeDataAdmissao.Location = New System.Drawing.Point(136, 72)
		Me.txeDataAdmissao.Mask = "##/##/####"
		Me.txeDataAdmissao.Name = "txeDataAdmissao"
		Me.txeDataAdmissao.ResetOnPrompt = False
		Me.txeDataAdmissao.ResetOnSpace = False
		Me.txeDataAdmissao.Size = New System.Drawing.Size(77, 20)
		Me.txeDataAdmissao.TabIndex = 57
		Me.txeDataAdmissao.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
		'
		'lblArea
		'
		Me.lblArea.BackColor = System.Drawing.SystemColors.Control
		Me.lblArea.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
		Me.lblArea.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblArea.ForeColor = System.Drawing.Color.Blue
		Me.lblArea.Location = New System.Drawing.Point(163, 153)
		Me.lblArea.Name = "lblArea"
		Me.lblArea.Size = New System.Drawing.Size(196, 13)
		Me.lblArea.TabIndex = 90
		Me.lblArea.Text = "lblArea"
		'
		'Label30
		'
		Me.Label30.AutoSize = True
		Me.Label30.BackColor = System.Drawing.SystemColors.Control
		Me.Label30.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
		Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label30.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label30.Location = New System.Drawing.Point(9, 134)
		Me.Label30.Name = "Label30"
		Me.Label30.Size = New System.Drawing.Size(88, 13)
		Me.Label30.TabIndex = 89
		Me.Label30.Text = "Área da Empresa"
		'
		'Label29
		'
		Me.Label29.AutoSize = True
		Me.Label29.BackColor = System.Drawing.SystemColors.Control
		Me.Label29.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
		Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label29.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label29.Location = New System.Drawing.Point(19, 201)
		Me.Label29.Name = "Label29"
		Me.Label29.Size = New System.Drawing.Size(54, 13)
		Me.Label29.TabIndex = 85
		Me.Label29.Text = "Cód. GPS"
		'
		'lblCdGrps
		'
		Me.lblCdGrps.BackColor = System.Drawing.SystemColors.Control
		Me.lblCdGrps.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
		Me.lblCdGrps.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblCdGrps.ForeColor = System.Drawing.Color.Blue
		Me.lblCdGrps.Location = New System.Drawing.Point(163, 201)
		Me.lblCdGrps.Name = "lblCdGrps"
		Me.lblCdGrps.Size = New System.Drawing.Size(188, 13)
		Me.lblCdGrps.TabIndex = 84
		Me.lblCdGrps.Text = "GPS"
		'
		'Label1
		'
		Me.Label1.AutoSize = True
		Me.Label1.BackColor = System.Drawing.SystemColors.Control
		Me.Label1.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
		Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.Location = New System.Drawing.Point(9, 56)
		Me.Label1.Name = "Label1"
		Me.Label1.Size = New System.Drawing.Size(52, 13)
		Me.Label1.TabIndex = 65
		Me.Label1.Text = "Admissão"
		'
		'Label6
		'
		Me.Label6.AutoSize = True
		Me.Label6.BackColor = System.Drawing.SystemColors.Control
		Me.Label6.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
		Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label6.Location = New System.Drawing.Point(9, 16)
		Me.Label6.Name = "Label6"
		Me.Label6.Size = New System.Drawing.Size(27, 13)
		Me.Label6.TabIndex = 64
		Me.Label6.Text = "Filial"
		'
		'Label11
		'
		Me.Label11.AutoSize = True
		Me.Label11.BackColor = System.Drawing.SystemColors.Control
		Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label11.Location = New System.Drawing.Point(219, 16)
		Me.Label11.Name = "Label11"
		Me.Label11.Size = New System.Drawing.Size(81, 13)
		Me.Label11.TabIndex = 63
		Me.Label11.Text = "Tipo de Pessoa"
		'
		'Label13
		'
		Me.Label13.Appearance = VBLibrary.VB6AppearanceConstants.Flat
		Me.Label13.AutoSize = True
		Me.Label13.BackColor = System.Drawing.SystemColors.Window
		Me.Label13.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
		Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label13.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label13.Location = New System.Drawing.Point(269, 56)
		Me.Label13.Name = "Label13"
		Me.Label13.Size = New System.Drawing.Size(86, 13)
		Me.Label13.TabIndex = 62
		Me.Label13.Text = "Tipo de Contrato"
		'
		'Label10
		'
		Me.Label10.AutoSize = True
		Me.Label10.BackColor = System.Drawing.SystemColors.Control
		Me.Label10.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
		Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label10.Location = New System.Drawing.Point(9, 96)
		Me.Label10.Name = "Label10"
		Me.Label10.Size = New System.Drawing.Size(76, 13)
		Me.Label10.TabIndex = 61
		Me.Label10.Text = "Lotação Inicial"
		'
		'Label8
		'
		Me.Label8.AutoSize = True
		Me.Label8.BackColor = System.Drawing.SystemColors.Control
		Me.Label8.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
		Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label8.Location = New System.Drawing.Point(205, 96)
		Me.Label8.Name = "Label8"
		Me.Label8.Size = New System.Drawing.Size(71, 13)
		Me.Label8.TabIndex = 60
		Me.Label8.Text = "Lotação Final"
		'
		'Label17
		'
		Me.Label17.Appearance = VBLibrary.VB6AppearanceConstants.Flat
		Me.Label17.AutoSize = True
		Me.Label17.BackColor = System.Drawing.SystemColors.Window
		Me.Label17.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
		Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label17.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label17.Location = New System.Drawing.Point(8, 177)
		Me.Label17.Name = "Label17"
		Me.Label17.Size = New System.Drawing.Size(65, 13)
		Me.Label17.TabIndex = 59
		Me.Label17.Text = "Cargo Inicial"
		'
		'Label12
		'
		Me.Label12.Appearance = VBLibrary.VB6AppearanceConstants.Flat
		Me.Label12.AutoSize = True
		Me.Label12.BackColor = System.Drawing.SystemColors.Window
		Me.Label12.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
		Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label12.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label12.Location = New System.Drawing.Point(209, 177)
		Me.Label12.Name = "Label12"
		Me.Label12.Size = New System.Drawing.Size(60, 13)
		Me.Label12.TabIndex = 58
		Me.Label12.Text = "Cargo Final"
		'
		'List1
		'
		Me.List1.CheckOnClick = True
		Me.List1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.List1.Location = New System.Drawing.Point(8, 100)
		Me.List1.Name = "List1"
		Me.List1.Size = New System.Drawing.Size(317, 454)
		Me.List1.TabIndex = 42
		'
		'PL1
		'
		Me.PL1.BackColor = System.Drawing.SystemColors.Control
		Me.PL1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.PL1.InvisibleAtRuntime = True
		Me.PL1.KeyPreview = True
		Me.PL1.Location = New System.Drawing.Point(340, 558)
		Me.PL1.Name = "PL1"
		Me.PL1.Size = New System.Drawing.Size(22, 22)
		Me.PL1.TabIndex = 77
		'
		'CRTBAR1
		'
		Me.CRTBAR1.Align = VBLibrary.VBRUN.AlignConstants.vbAlignTop
		Me.CRTBAR1.BackColor = System.Drawing.SystemColors.Control
		Me.CRTBAR1.Dock = System.Windows.Forms.DockStyle.Top
		Me.CRTBAR1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CRTBAR1.Location = New System.Drawing.Point(0, 49)
		Me.CRTBAR1.Name = "CRTBAR1"
		Me.CRTBAR1.Size = New System.Drawing.Size(728, 39)
		Me.CRTBAR1.TabIndex = 86
		'
		'f76SelRescisaoColetivaNew
		'
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
		Me.AutoSize = True
		Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
		Me.BorderStyle = VBLibrary.VBRUN.FormBorderStyleConstants.FixedSingle
		Me.ClientSize = New System.Drawing.Size(728, 589)
		Me.Controls.Add(Me.CRTBAR1)
		Me.Controls.Add(Me.Picture1)
		Me.Controls.Add(Me.SSTab1)
		Me.Controls.Add(Me.cmdInicialParam)
		Me.Controls.Add(Me.cmdDesmarcaTodos)
		Me.Controls.Add(Me.cmdSelTodos)
		Me.Controls.Add(Me.cmdInicialFiltros)
		Me.Controls.Add(Me.cmdPrograma)
		Me.Controls.Add(Me.cmdExecSelec)
		Me.Controls.Add(Me.Frame1)
		Me.Controls.Add(Me.List1)
		Me.Controls.Add(Me.PL1)
		Me.HelpContextID = 60204200
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.Location = New System.Drawing.Point(56, 43)
		Me.MaxButton = False
		Me.MinButton = False
		Me.MinimizeBox = False
		Me.Name = "f76SelRescisaoColetivaNew"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
		Me.Text = "Seleção de Rescisão"
		CType(Me.SSTab1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.SSTab1.ResumeLayout(False)
		Me.SSTab1_TabPage0.ResumeLayout(False)
		Me.SSTab1_TabPage0.PerformLayout()
		Me.SSTab1_TabPage1.ResumeLayout(False)
		Me.frAvPrevio.ResumeLayout(False)
		Me.frAvPrevio.PerformLayout()
		Me.frRecSefip.ResumeLayout(False)
		Me.SSTab1_TabPage2.ResumeLayout(False)
		Me.SSTab1_TabPage2.PerformLayout()
		Me.SSTab1_TabPage3.ResumeLayout(False)
		Me.SSTab1_TabPage3.PerformLayout()
		Me.Frame2.ResumeLayout(False)
		Me.Frame2.PerformLayout()
		Me.SSTab1_TabPage4.ResumeLayout(False)
		Me.Frame3.ResumeLayout(False)
		CType(Me.Line2, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Picture1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.Picture1.ResumeLayout(False)
		Me.Picture1.PerformLayout()
		Me.Frame1.ResumeLayout(False)
		Me.Frame1.PerformLayout()
		CType(Me.PL1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)

	End Sub
#End Region 
End Class
