Partial Class f76RetencaoIRRFImp
	Inherits VBLibrary.VB6Form

#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f76RetencaoIRRFImp))
		Me.Picture1 = New VBLibrary.VB6PictureBox
		Me.Label16 = New VBLibrary.VB6Label
		Me.Label17 = New VBLibrary.VB6Label
		Me.SSTab1 = New VBLibrary.VB6SSTab
		Me.SSTab1_TabPage0 = New System.Windows.Forms.TabPage
		Me.chkQuebraLotac = New VBLibrary.VB6CheckBox
		Me.chkQuebraGPS = New VBLibrary.VB6CheckBox
		Me.Frame7 = New VBLibrary.VB6Frame
		Me.optAbrangencia_000 = New VBLibrary.VB6OptionButton
		Me.optAbrangencia_001 = New VBLibrary.VB6OptionButton
		Me.Frame6 = New VBLibrary.VB6Frame
		Me.txDenomGrupo = New VBLibrary.VB6TextBox
		Me.cmdPLst_004 = New VBLibrary.VB6CommandButton
		Me.opGrupo_001 = New VBLibrary.VB6OptionButton
		Me.opGrupo_000 = New VBLibrary.VB6OptionButton
		Me.Frame3 = New VBLibrary.VB6Frame
		Me.opEmissao_000 = New VBLibrary.VB6OptionButton
		Me.opEmissao_001 = New VBLibrary.VB6OptionButton
		Me.txNomeFilial = New VBLibrary.VB6TextBox
		Me.cmdPLst_000 = New VBLibrary.VB6CommandButton
		Me.Frame2 = New VBLibrary.VB6Frame
		Me.opTpRel_000 = New VBLibrary.VB6OptionButton
		Me.opTpRel_001 = New VBLibrary.VB6OptionButton
		Me.Label4 = New VBLibrary.VB6Label
		Me.Label2 = New VBLibrary.VB6Label
		Me.SSTab1_TabPage1 = New System.Windows.Forms.TabPage
		Me.SSTab2 = New VBLibrary.VB6SSTab
		Me.SSTab2_TabPage0 = New System.Windows.Forms.TabPage
		Me.Frame4 = New VBLibrary.VB6Frame
		Me.opEmissaoDARF_000 = New VBLibrary.VB6OptionButton
		Me.opEmissaoDARF_001 = New VBLibrary.VB6OptionButton
		Me.opEmissaoDARF_002 = New VBLibrary.VB6OptionButton
		Me.Frame9 = New VBLibrary.VB6Frame
		Me.txNomeGpsSelec = New VBLibrary.VB6TextBox
		Me.cmdPLst_005 = New VBLibrary.VB6CommandButton
		Me.txNomeFilialSelec = New VBLibrary.VB6TextBox
		Me.cmdPLst_001 = New VBLibrary.VB6CommandButton
		Me.Label18 = New VBLibrary.VB6Label
		Me.Label19 = New VBLibrary.VB6Label
		Me.Frame8 = New VBLibrary.VB6Frame
		Me.opTpCNPJ_000 = New VBLibrary.VB6OptionButton
		Me.opTpCNPJ_001 = New VBLibrary.VB6OptionButton
		Me.cmdPLst_003 = New VBLibrary.VB6CommandButton
		Me.txNomeFilialCentr = New VBLibrary.VB6TextBox
		Me.Label10 = New VBLibrary.VB6Label
		Me.Label8 = New VBLibrary.VB6Label
		Me.Label6 = New VBLibrary.VB6Label
		Me.SSTab2_TabPage1 = New System.Windows.Forms.TabPage
		Me.Label11 = New VBLibrary.VB6Label
		Me.Label9 = New VBLibrary.VB6Label
		Me.Label5 = New VBLibrary.VB6Label
		Me.Label26 = New VBLibrary.VB6Label
		Me.Label7 = New VBLibrary.VB6Label
		Me.Label13 = New VBLibrary.VB6Label
		Me.txeDtVencto = New VBLibrary.VB6MaskEdBox
		Me.txePerApuracao = New VBLibrary.VB6MaskEdBox
		Me.txValorMulta = New VBLibrary.VB6TextBox
		Me.txNroRefer = New VBLibrary.VB6TextBox
		Me.cmdPLst_002 = New VBLibrary.VB6CommandButton
		Me.txCdRetIR = New VBLibrary.VB6TextBox
		Me.txJurosEncargos = New VBLibrary.VB6TextBox
		Me.chkFiltraCodRetencao = New VBLibrary.VB6CheckBox
		Me.SSTab2_TabPage2 = New System.Windows.Forms.TabPage
		Me.txObservacao = New VBLibrary.VB6TextBox
		Me.Label14 = New VBLibrary.VB6Label
		Me.Label15 = New VBLibrary.VB6Label
		Me.lbCodRec = New VBLibrary.VB6Label
		Me.txTelef = New VBLibrary.VB6TextBox
		Me.Frame10 = New VBLibrary.VB6Frame
		Me.Frame11 = New VBLibrary.VB6Frame
		Me.opRegCaixaCompet_001 = New VBLibrary.VB6OptionButton
		Me.opRegCaixaCompet_000 = New VBLibrary.VB6OptionButton
		Me.opGrupoDarf_000 = New VBLibrary.VB6OptionButton
		Me.opGrupoDarf_001 = New VBLibrary.VB6OptionButton
		Me.cmdPLst_006 = New VBLibrary.VB6CommandButton
		Me.txDenomGrupoDarf = New VBLibrary.VB6TextBox
		Me.Frame5 = New VBLibrary.VB6Frame
		Me.lstTpFol = New VBLibrary.VB6CheckedListBox
		Me.cmdSelTodos = New VBLibrary.VB6CommandButton
		Me.cmdDesmTodos = New VBLibrary.VB6CommandButton
		Me.Frame1 = New VBLibrary.VB6Frame
		Me.txeDataInicio = New VBLibrary.VB6MaskEdBox
		Me.txeDataFinal = New VBLibrary.VB6MaskEdBox
		Me.Label1 = New VBLibrary.VB6Label
		Me.Label3 = New VBLibrary.VB6Label
		Me.PL1 = New CRPLst80.PL
		Me.CRTBAR1 = New CRToolBar80.CRTBAR
		CType(Me.Picture1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.Picture1.SuspendLayout()
		CType(Me.SSTab1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SSTab1.SuspendLayout()
		Me.SSTab1_TabPage0.SuspendLayout()
		Me.Frame7.SuspendLayout()
		Me.Frame6.SuspendLayout()
		Me.Frame3.SuspendLayout()
		Me.Frame2.SuspendLayout()
		Me.SSTab1_TabPage1.SuspendLayout()
		CType(Me.SSTab2, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SSTab2.SuspendLayout()
		Me.SSTab2_TabPage0.SuspendLayout()
		Me.Frame4.SuspendLayout()
		Me.Frame9.SuspendLayout()
		Me.Frame8.SuspendLayout()
		Me.SSTab2_TabPage1.SuspendLayout()
		Me.SSTab2_TabPage2.SuspendLayout()
		Me.Frame10.SuspendLayout()
		Me.Frame11.SuspendLayout()
		Me.Frame5.SuspendLayout()
		Me.Frame1.SuspendLayout()
		CType(Me.PL1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'Picture1
		'
		Me.Picture1.BackColor = System.Drawing.SystemColors.Window
		Me.Picture1.BorderStyle = VBLibrary.VB6BorderStyleConstants.vbBSSingle
		Me.Picture1.Controls.Add(Me.Label16)
		Me.Picture1.Controls.Add(Me.Label17)
		Me.Picture1.Dock = System.Windows.Forms.DockStyle.Top
		Me.Picture1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Picture1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Picture1.Location = New System.Drawing.Point(0, 0)
		Me.Picture1.Name = "Picture1"
		Me.Picture1.Size = New System.Drawing.Size(645, 49)
		Me.Picture1.TabIndex = 42
		'
		'Label16
		'
		Me.Label16.AutoSize = True
		Me.Label16.BackColor = System.Drawing.SystemColors.Control
		Me.Label16.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
		Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label16.Location = New System.Drawing.Point(8, 4)
		Me.Label16.Name = "Label16"
		Me.Label16.Size = New System.Drawing.Size(191, 13)
		Me.Label16.TabIndex = 43
		Me.Label16.Text = "Retenção de Imposto de Renda "
		'
		'Label17
		'
		Me.Label17.AutoSize = True
		Me.Label17.BackColor = System.Drawing.SystemColors.Control
		Me.Label17.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
		Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label17.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label17.Location = New System.Drawing.Point(20, 24)
		Me.Label17.Name = "Label17"
		Me.Label17.Size = New System.Drawing.Size(394, 13)
		Me.Label17.TabIndex = 44
		Me.Label17.Text = "Emissão de relatório demonstrativo da retenção de Imposto de Renda e da DARF."
		'
		'SSTab1
		'
		Me.SSTab1.Controls.Add(Me.SSTab1_TabPage0)
		Me.SSTab1.Controls.Add(Me.SSTab1_TabPage1)
		Me.SSTab1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.SSTab1.ItemSize = New System.Drawing.Size(62, 20)
		Me.SSTab1.Location = New System.Drawing.Point(292, 88)
		Me.SSTab1.Multiline = True
		Me.SSTab1.Name = "SSTab1"
		Me.SSTab1.SelectedIndex = 0
		Me.SSTab1.ShowToolTips = True
		Me.SSTab1.Size = New System.Drawing.Size(345, 319)
		Me.SSTab1.SizeMode = System.Windows.Forms.TabSizeMode.FillToRight
		Me.SSTab1.Tab = 0
		Me.SSTab1.TabCaptionAlignment = System.Drawing.StringAlignment.Center
		Me.SSTab1.TabIndex = 9
		Me.SSTab1.TabMaxWidth = 0.0!
		'
		'SSTab1_TabPage0
		'
		Me.SSTab1_TabPage0.BackColor = System.Drawing.SystemColors.Control
		Me.SSTab1_TabPage0.Controls.Add(Me.chkQuebraLotac)
		Me.SSTab1_TabPage0.Controls.Add(Me.chkQuebraGPS)
		Me.SSTab1_TabPage0.Controls.Add(Me.Frame7)
		Me.SSTab1_TabPage0.Controls.Add(Me.Frame6)
		Me.SSTab1_TabPage0.Controls.Add(Me.Frame3)
		Me.SSTab1_TabPage0.Controls.Add(Me.Frame2)
		Me.SSTab1_TabPage0.Controls.Add(Me.Label4)
		Me.SSTab1_TabPage0.Controls.Add(Me.Label2)
		Me.SSTab1_TabPage0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.SSTab1_TabPage0.Location = New System.Drawing.Point(4, 24)
		Me.SSTab1_TabPage0.Name = "SSTab1_TabPage0"
		Me.SSTab1_TabPage0.Size = New System.Drawing.Size(337, 291)
		Me.SSTab1_TabPage0.TabIndex = 0
		Me.SSTab1_TabPage0.Text = "Retenção de IRRF"
		'
		'chkQuebraLotac
		'
		Me.chkQuebraLotac.BackColor = System.Drawing.SystemColors.Control
		Me.chkQuebraLotac.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkQuebraLotac.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkQuebraLotac.Location = New System.Drawing.Point(15, 270)
		Me.chkQuebraLotac.Name = "chkQuebraLotac"
		Me.chkQuebraLotac.Size = New System.Drawing.Size(129, 17)
		Me.chkQuebraLotac.TabIndex = 55
		Me.chkQuebraLotac.Text = "Quebra por Lotação"
		Me.chkQuebraLotac.UseVisualStyleBackColor = False
		'
		'chkQuebraGPS
		'
		Me.chkQuebraGPS.BackColor = System.Drawing.SystemColors.Control
		Me.chkQuebraGPS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkQuebraGPS.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkQuebraGPS.Location = New System.Drawing.Point(219, 270)
		Me.chkQuebraGPS.Name = "chkQuebraGPS"
		Me.chkQuebraGPS.Size = New System.Drawing.Size(114, 17)
		Me.chkQuebraGPS.TabIndex = 54
		Me.chkQuebraGPS.Text = "Quebra por GPS"
		Me.chkQuebraGPS.UseVisualStyleBackColor = False
		'
		'Frame7
		'
		Me.Frame7.BackColor = System.Drawing.SystemColors.Control
		Me.Frame7.Controls.Add(Me.optAbrangencia_000)
		Me.Frame7.Controls.Add(Me.optAbrangencia_001)
		Me.Frame7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame7.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame7.Location = New System.Drawing.Point(16, 140)
		Me.Frame7.Name = "Frame7"
		Me.Frame7.Size = New System.Drawing.Size(312, 37)
		Me.Frame7.TabIndex = 50
		Me.Frame7.TabStop = False
		Me.Frame7.Text = "Opções de Abrangência"
		'
		'optAbrangencia_000
		'
		Me.optAbrangencia_000.BackColor = System.Drawing.SystemColors.Control
		Me.optAbrangencia_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optAbrangencia_000.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optAbrangencia_000.Location = New System.Drawing.Point(12, 15)
		Me.optAbrangencia_000.Name = "optAbrangencia_000"
		Me.optAbrangencia_000.Size = New System.Drawing.Size(107, 17)
		Me.optAbrangencia_000.TabIndex = 52
		Me.optAbrangencia_000.TabStop = True
		Me.optAbrangencia_000.Text = "Global"
		Me.optAbrangencia_000.UseVisualStyleBackColor = False
		'
		'optAbrangencia_001
		'
		Me.optAbrangencia_001.BackColor = System.Drawing.SystemColors.Control
		Me.optAbrangencia_001.Checked = True
		Me.optAbrangencia_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optAbrangencia_001.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optAbrangencia_001.Location = New System.Drawing.Point(179, 15)
		Me.optAbrangencia_001.Name = "optAbrangencia_001"
		Me.optAbrangencia_001.Size = New System.Drawing.Size(107, 17)
		Me.optAbrangencia_001.TabIndex = 51
		Me.optAbrangencia_001.TabStop = True
		Me.optAbrangencia_001.Text = "Empresa"
		Me.optAbrangencia_001.UseVisualStyleBackColor = False
		'
		'Frame6
		'
		Me.Frame6.BackColor = System.Drawing.SystemColors.Control
		Me.Frame6.Controls.Add(Me.txDenomGrupo)
		Me.Frame6.Controls.Add(Me.cmdPLst_004)
		Me.Frame6.Controls.Add(Me.opGrupo_001)
		Me.Frame6.Controls.Add(Me.opGrupo_000)
		Me.Frame6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame6.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame6.Location = New System.Drawing.Point(16, 8)
		Me.Frame6.Name = "Frame6"
		Me.Frame6.Size = New System.Drawing.Size(312, 85)
		Me.Frame6.TabIndex = 45
		Me.Frame6.TabStop = False
		Me.Frame6.Text = "Grupo de Rubricas"
		'
		'txDenomGrupo
		'
		Me.txDenomGrupo.Enabled = False
		Me.txDenomGrupo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txDenomGrupo.Location = New System.Drawing.Point(32, 56)
		Me.txDenomGrupo.MaxLength = 50
		Me.txDenomGrupo.Name = "txDenomGrupo"
		Me.txDenomGrupo.Size = New System.Drawing.Size(237, 20)
		Me.txDenomGrupo.TabIndex = 49
		Me.txDenomGrupo.TabStop = False
		Me.txDenomGrupo.Text = " "
		'
		'cmdPLst_004
		'
		Me.cmdPLst_004.BackColor = System.Drawing.SystemColors.Control
		Me.cmdPLst_004.DisabledPicture = CType(resources.GetObject("cmdPLst_004.DisabledPicture"), System.Drawing.Image)
		Me.cmdPLst_004.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdPLst_004.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdPLst_004.Location = New System.Drawing.Point(272, 55)
		Me.cmdPLst_004.Name = "cmdPLst_004"
		Me.cmdPLst_004.Picture = CType(resources.GetObject("cmdPLst_004.Picture"), System.Drawing.Image)
		Me.cmdPLst_004.Size = New System.Drawing.Size(24, 22)
		Me.cmdPLst_004.TabIndex = 48
		Me.cmdPLst_004.Text = "..."
		Me.cmdPLst_004.UseVisualStyleBackColor = False
		'
		'opGrupo_001
		'
		Me.opGrupo_001.BackColor = System.Drawing.SystemColors.Control
		Me.opGrupo_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.opGrupo_001.ForeColor = System.Drawing.SystemColors.ControlText
		Me.opGrupo_001.Location = New System.Drawing.Point(12, 37)
		Me.opGrupo_001.Name = "opGrupo_001"
		Me.opGrupo_001.Size = New System.Drawing.Size(237, 17)
		Me.opGrupo_001.TabIndex = 47
		Me.opGrupo_001.TabStop = True
		Me.opGrupo_001.Text = "Grupo Selecionado"
		Me.opGrupo_001.UseVisualStyleBackColor = False
		'
		'opGrupo_000
		'
		Me.opGrupo_000.BackColor = System.Drawing.SystemColors.Control
		Me.opGrupo_000.Checked = True
		Me.opGrupo_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.opGrupo_000.ForeColor = System.Drawing.SystemColors.ControlText
		Me.opGrupo_000.Location = New System.Drawing.Point(12, 17)
		Me.opGrupo_000.Name = "opGrupo_000"
		Me.opGrupo_000.Size = New System.Drawing.Size(203, 17)
		Me.opGrupo_000.TabIndex = 46
		Me.opGrupo_000.TabStop = True
		Me.opGrupo_000.Text = "Grupo Padrão (Grupo 4)"
		Me.opGrupo_000.UseVisualStyleBackColor = False
		'
		'Frame3
		'
		Me.Frame3.BackColor = System.Drawing.SystemColors.Control
		Me.Frame3.Controls.Add(Me.opEmissao_000)
		Me.Frame3.Controls.Add(Me.opEmissao_001)
		Me.Frame3.Controls.Add(Me.txNomeFilial)
		Me.Frame3.Controls.Add(Me.cmdPLst_000)
		Me.Frame3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame3.Location = New System.Drawing.Point(16, 180)
		Me.Frame3.Name = "Frame3"
		Me.Frame3.Size = New System.Drawing.Size(312, 85)
		Me.Frame3.TabIndex = 15
		Me.Frame3.TabStop = False
		Me.Frame3.Text = "Opções de Emissão"
		'
		'opEmissao_000
		'
		Me.opEmissao_000.BackColor = System.Drawing.SystemColors.Control
		Me.opEmissao_000.Checked = True
		Me.opEmissao_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.opEmissao_000.ForeColor = System.Drawing.SystemColors.ControlText
		Me.opEmissao_000.Location = New System.Drawing.Point(12, 17)
		Me.opEmissao_000.Name = "opEmissao_000"
		Me.opEmissao_000.Size = New System.Drawing.Size(133, 17)
		Me.opEmissao_000.TabIndex = 19
		Me.opEmissao_000.TabStop = True
		Me.opEmissao_000.Text = "Empresa"
		Me.ToolTip1.SetToolTip(Me.opEmissao_000, "Emite para toda empresa.")
		Me.opEmissao_000.UseVisualStyleBackColor = False
		'
		'opEmissao_001
		'
		Me.opEmissao_001.BackColor = System.Drawing.SystemColors.Control
		Me.opEmissao_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.opEmissao_001.ForeColor = System.Drawing.SystemColors.ControlText
		Me.opEmissao_001.Location = New System.Drawing.Point(12, 37)
		Me.opEmissao_001.Name = "opEmissao_001"
		Me.opEmissao_001.Size = New System.Drawing.Size(141, 17)
		Me.opEmissao_001.TabIndex = 18
		Me.opEmissao_001.TabStop = True
		Me.opEmissao_001.Text = "Filial Selecionada"
		Me.opEmissao_001.UseVisualStyleBackColor = False
		'
		'txNomeFilial
		'
		Me.txNomeFilial.Enabled = False
		Me.txNomeFilial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txNomeFilial.Location = New System.Drawing.Point(28, 56)
		Me.txNomeFilial.Name = "txNomeFilial"
		Me.txNomeFilial.Size = New System.Drawing.Size(249, 20)
		Me.txNomeFilial.TabIndex = 17
		'
		'cmdPLst_000
		'
		Me.cmdPLst_000.BackColor = System.Drawing.SystemColors.Control
		Me.cmdPLst_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdPLst_000.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdPLst_000.Location = New System.Drawing.Point(280, 55)
		Me.cmdPLst_000.Name = "cmdPLst_000"
		Me.cmdPLst_000.Picture = CType(resources.GetObject("cmdPLst_000.Picture"), System.Drawing.Image)
		Me.cmdPLst_000.Size = New System.Drawing.Size(24, 22)
		Me.cmdPLst_000.TabIndex = 16
		Me.cmdPLst_000.Text = "..."
		Me.cmdPLst_000.UseVisualStyleBackColor = False
		'
		'Frame2
		'
		Me.Frame2.BackColor = System.Drawing.SystemColors.Control
		Me.Frame2.Controls.Add(Me.opTpRel_000)
		Me.Frame2.Controls.Add(Me.opTpRel_001)
		Me.Frame2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame2.Location = New System.Drawing.Point(16, 96)
		Me.Frame2.Name = "Frame2"
		Me.Frame2.Size = New System.Drawing.Size(312, 41)
		Me.Frame2.TabIndex = 12
		Me.Frame2.TabStop = False
		Me.Frame2.Text = "Relatórios"
		'
		'opTpRel_000
		'
		Me.opTpRel_000.BackColor = System.Drawing.SystemColors.Control
		Me.opTpRel_000.Checked = True
		Me.opTpRel_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.opTpRel_000.ForeColor = System.Drawing.SystemColors.ControlText
		Me.opTpRel_000.Location = New System.Drawing.Point(12, 17)
		Me.opTpRel_000.Name = "opTpRel_000"
		Me.opTpRel_000.Size = New System.Drawing.Size(180, 17)
		Me.opTpRel_000.TabIndex = 14
		Me.opTpRel_000.TabStop = True
		Me.opTpRel_000.Text = "Individualizado por Colaborador"
		Me.opTpRel_000.UseVisualStyleBackColor = False
		'
		'opTpRel_001
		'
		Me.opTpRel_001.BackColor = System.Drawing.SystemColors.Control
		Me.opTpRel_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.opTpRel_001.ForeColor = System.Drawing.SystemColors.ControlText
		Me.opTpRel_001.Location = New System.Drawing.Point(196, 17)
		Me.opTpRel_001.Name = "opTpRel_001"
		Me.opTpRel_001.Size = New System.Drawing.Size(111, 17)
		Me.opTpRel_001.TabIndex = 13
		Me.opTpRel_001.TabStop = True
		Me.opTpRel_001.Text = "Resumo por Filial"
		Me.opTpRel_001.UseVisualStyleBackColor = False
		'
		'Label4
		'
		Me.Label4.Appearance = VBLibrary.VB6AppearanceConstants.vbFlat
		Me.Label4.AutoSize = True
		Me.Label4.BackColor = System.Drawing.SystemColors.Window
		Me.Label4.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
		Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label4.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label4.Location = New System.Drawing.Point(196, 36)
		Me.Label4.Name = "Label4"
		Me.Label4.Size = New System.Drawing.Size(67, 13)
		Me.Label4.TabIndex = 11
		Me.Label4.Text = "Fim do Aviso"
		'
		'Label2
		'
		Me.Label2.Appearance = VBLibrary.VB6AppearanceConstants.vbFlat
		Me.Label2.AutoSize = True
		Me.Label2.BackColor = System.Drawing.SystemColors.Window
		Me.Label2.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
		Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label2.ForeColor = System.Drawing.Color.Black
		Me.Label2.Location = New System.Drawing.Point(184, 12)
		Me.Label2.Name = "Label2"
		Me.Label2.Size = New System.Drawing.Size(78, 13)
		Me.Label2.TabIndex = 10
		Me.Label2.Text = "Início do Aviso"
		'
		'SSTab1_TabPage1
		'
		Me.SSTab1_TabPage1.BackColor = System.Drawing.SystemColors.Control
		Me.SSTab1_TabPage1.Controls.Add(Me.SSTab2)
		Me.SSTab1_TabPage1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.SSTab1_TabPage1.Location = New System.Drawing.Point(4, 24)
		Me.SSTab1_TabPage1.Name = "SSTab1_TabPage1"
		Me.SSTab1_TabPage1.Size = New System.Drawing.Size(337, 291)
		Me.SSTab1_TabPage1.TabIndex = 1
		Me.SSTab1_TabPage1.Text = "DARF"
		'
		'SSTab2
		'
		Me.SSTab2.Controls.Add(Me.SSTab2_TabPage0)
		Me.SSTab2.Controls.Add(Me.SSTab2_TabPage1)
		Me.SSTab2.Controls.Add(Me.SSTab2_TabPage2)
		Me.SSTab2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.SSTab2.ItemSize = New System.Drawing.Size(62, 20)
		Me.SSTab2.Location = New System.Drawing.Point(12, 12)
		Me.SSTab2.Multiline = True
		Me.SSTab2.Name = "SSTab2"
		Me.SSTab2.SelectedIndex = 0
		Me.SSTab2.ShowToolTips = True
		Me.SSTab2.Size = New System.Drawing.Size(321, 274)
		Me.SSTab2.SizeMode = System.Windows.Forms.TabSizeMode.FillToRight
		Me.SSTab2.Tab = 0
		Me.SSTab2.TabCaptionAlignment = System.Drawing.StringAlignment.Center
		Me.SSTab2.TabIndex = 20
		Me.SSTab2.TabMaxWidth = 0.0!
		'
		'SSTab2_TabPage0
		'
		Me.SSTab2_TabPage0.BackColor = System.Drawing.SystemColors.Control
		Me.SSTab2_TabPage0.Controls.Add(Me.Frame4)
		Me.SSTab2_TabPage0.Controls.Add(Me.Frame9)
		Me.SSTab2_TabPage0.Controls.Add(Me.Frame8)
		Me.SSTab2_TabPage0.Controls.Add(Me.Label10)
		Me.SSTab2_TabPage0.Controls.Add(Me.Label8)
		Me.SSTab2_TabPage0.Controls.Add(Me.Label6)
		Me.SSTab2_TabPage0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.SSTab2_TabPage0.Location = New System.Drawing.Point(4, 24)
		Me.SSTab2_TabPage0.Name = "SSTab2_TabPage0"
		Me.SSTab2_TabPage0.Size = New System.Drawing.Size(313, 246)
		Me.SSTab2_TabPage0.TabIndex = 0
		Me.SSTab2_TabPage0.Text = "Seleção"
		'
		'Frame4
		'
		Me.Frame4.BackColor = System.Drawing.SystemColors.Control
		Me.Frame4.Controls.Add(Me.opEmissaoDARF_000)
		Me.Frame4.Controls.Add(Me.opEmissaoDARF_001)
		Me.Frame4.Controls.Add(Me.opEmissaoDARF_002)
		Me.Frame4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame4.Location = New System.Drawing.Point(16, 8)
		Me.Frame4.Name = "Frame4"
		Me.Frame4.Size = New System.Drawing.Size(289, 41)
		Me.Frame4.TabIndex = 68
		Me.Frame4.TabStop = False
		Me.Frame4.Text = "Opções de Quebras de Emissão"
		'
		'opEmissaoDARF_000
		'
		Me.opEmissaoDARF_000.BackColor = System.Drawing.SystemColors.Control
		Me.opEmissaoDARF_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.opEmissaoDARF_000.ForeColor = System.Drawing.SystemColors.ControlText
		Me.opEmissaoDARF_000.Location = New System.Drawing.Point(12, 18)
		Me.opEmissaoDARF_000.Name = "opEmissaoDARF_000"
		Me.opEmissaoDARF_000.Size = New System.Drawing.Size(85, 16)
		Me.opEmissaoDARF_000.TabIndex = 71
		Me.opEmissaoDARF_000.TabStop = True
		Me.opEmissaoDARF_000.Text = "Empresa"
		Me.ToolTip1.SetToolTip(Me.opEmissaoDARF_000, "Emite uma DARF para toda empresa.")
		Me.opEmissaoDARF_000.UseVisualStyleBackColor = False
		'
		'opEmissaoDARF_001
		'
		Me.opEmissaoDARF_001.BackColor = System.Drawing.SystemColors.Control
		Me.opEmissaoDARF_001.Checked = True
		Me.opEmissaoDARF_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.opEmissaoDARF_001.ForeColor = System.Drawing.SystemColors.ControlText
		Me.opEmissaoDARF_001.Location = New System.Drawing.Point(104, 18)
		Me.opEmissaoDARF_001.Name = "opEmissaoDARF_001"
		Me.opEmissaoDARF_001.Size = New System.Drawing.Size(85, 16)
		Me.opEmissaoDARF_001.TabIndex = 70
		Me.opEmissaoDARF_001.TabStop = True
		Me.opEmissaoDARF_001.Text = "Filial"
		Me.ToolTip1.SetToolTip(Me.opEmissaoDARF_001, "Emite uma DARF para cada filial.")
		Me.opEmissaoDARF_001.UseVisualStyleBackColor = False
		'
		'opEmissaoDARF_002
		'
		Me.opEmissaoDARF_002.BackColor = System.Drawing.SystemColors.Control
		Me.opEmissaoDARF_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.opEmissaoDARF_002.ForeColor = System.Drawing.SystemColors.ControlText
		Me.opEmissaoDARF_002.Location = New System.Drawing.Point(196, 18)
		Me.opEmissaoDARF_002.Name = "opEmissaoDARF_002"
		Me.opEmissaoDARF_002.Size = New System.Drawing.Size(65, 16)
		Me.opEmissaoDARF_002.TabIndex = 69
		Me.opEmissaoDARF_002.TabStop = True
		Me.opEmissaoDARF_002.Text = "GPS"
		Me.ToolTip1.SetToolTip(Me.opEmissaoDARF_002, "Emite uma DARF para cada GPS.")
		Me.opEmissaoDARF_002.UseVisualStyleBackColor = False
		'
		'Frame9
		'
		Me.Frame9.BackColor = System.Drawing.SystemColors.Control
		Me.Frame9.Controls.Add(Me.txNomeGpsSelec)
		Me.Frame9.Controls.Add(Me.cmdPLst_005)
		Me.Frame9.Controls.Add(Me.txNomeFilialSelec)
		Me.Frame9.Controls.Add(Me.cmdPLst_001)
		Me.Frame9.Controls.Add(Me.Label18)
		Me.Frame9.Controls.Add(Me.Label19)
		Me.Frame9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame9.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame9.Location = New System.Drawing.Point(16, 52)
		Me.Frame9.Name = "Frame9"
		Me.Frame9.Size = New System.Drawing.Size(289, 97)
		Me.Frame9.TabIndex = 61
		Me.Frame9.TabStop = False
		Me.Frame9.Text = "Seleções Específicas"
		'
		'txNomeGpsSelec
		'
		Me.txNomeGpsSelec.Enabled = False
		Me.txNomeGpsSelec.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txNomeGpsSelec.Location = New System.Drawing.Point(12, 72)
		Me.txNomeGpsSelec.MaxLength = 4
		Me.txNomeGpsSelec.Name = "txNomeGpsSelec"
		Me.txNomeGpsSelec.Size = New System.Drawing.Size(245, 20)
		Me.txNomeGpsSelec.TabIndex = 65
		Me.txNomeGpsSelec.TabStop = False
		Me.txNomeGpsSelec.Text = " "
		'
		'cmdPLst_005
		'
		Me.cmdPLst_005.BackColor = System.Drawing.SystemColors.Control
		Me.cmdPLst_005.DisabledPicture = CType(resources.GetObject("cmdPLst_005.DisabledPicture"), System.Drawing.Image)
		Me.cmdPLst_005.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdPLst_005.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdPLst_005.Location = New System.Drawing.Point(260, 71)
		Me.cmdPLst_005.Name = "cmdPLst_005"
		Me.cmdPLst_005.Picture = CType(resources.GetObject("cmdPLst_005.Picture"), System.Drawing.Image)
		Me.cmdPLst_005.Size = New System.Drawing.Size(24, 22)
		Me.cmdPLst_005.TabIndex = 64
		Me.cmdPLst_005.Text = "..."
		Me.cmdPLst_005.UseVisualStyleBackColor = False
		'
		'txNomeFilialSelec
		'
		Me.txNomeFilialSelec.Enabled = False
		Me.txNomeFilialSelec.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txNomeFilialSelec.Location = New System.Drawing.Point(12, 32)
		Me.txNomeFilialSelec.Name = "txNomeFilialSelec"
		Me.txNomeFilialSelec.Size = New System.Drawing.Size(245, 20)
		Me.txNomeFilialSelec.TabIndex = 63
		'
		'cmdPLst_001
		'
		Me.cmdPLst_001.BackColor = System.Drawing.SystemColors.Control
		Me.cmdPLst_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdPLst_001.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdPLst_001.Location = New System.Drawing.Point(260, 31)
		Me.cmdPLst_001.Name = "cmdPLst_001"
		Me.cmdPLst_001.Picture = CType(resources.GetObject("cmdPLst_001.Picture"), System.Drawing.Image)
		Me.cmdPLst_001.Size = New System.Drawing.Size(24, 22)
		Me.cmdPLst_001.TabIndex = 62
		Me.cmdPLst_001.Text = "..."
		Me.cmdPLst_001.UseVisualStyleBackColor = False
		'
		'Label18
		'
		Me.Label18.Appearance = VBLibrary.VB6AppearanceConstants.vbFlat
		Me.Label18.AutoSize = True
		Me.Label18.BackColor = System.Drawing.SystemColors.Window
		Me.Label18.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
		Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label18.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label18.Location = New System.Drawing.Point(10, 56)
		Me.Label18.Name = "Label18"
		Me.Label18.Size = New System.Drawing.Size(240, 13)
		Me.Label18.TabIndex = 67
		Me.Label18.Text = "GPS Específica (Filtra somente a GPS informada)"
		'
		'Label19
		'
		Me.Label19.Appearance = VBLibrary.VB6AppearanceConstants.vbFlat
		Me.Label19.AutoSize = True
		Me.Label19.BackColor = System.Drawing.SystemColors.Window
		Me.Label19.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
		Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label19.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label19.Location = New System.Drawing.Point(9, 16)
		Me.Label19.Name = "Label19"
		Me.Label19.Size = New System.Drawing.Size(233, 13)
		Me.Label19.TabIndex = 66
		Me.Label19.Text = "Filial Específica (Filtra somente a filial informada)"
		'
		'Frame8
		'
		Me.Frame8.BackColor = System.Drawing.SystemColors.Control
		Me.Frame8.Controls.Add(Me.opTpCNPJ_000)
		Me.Frame8.Controls.Add(Me.opTpCNPJ_001)
		Me.Frame8.Controls.Add(Me.cmdPLst_003)
		Me.Frame8.Controls.Add(Me.txNomeFilialCentr)
		Me.Frame8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame8.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame8.Location = New System.Drawing.Point(16, 152)
		Me.Frame8.Name = "Frame8"
		Me.Frame8.Size = New System.Drawing.Size(289, 87)
		Me.Frame8.TabIndex = 56
		Me.Frame8.TabStop = False
		Me.Frame8.Text = "CNPJ Impresso"
		'
		'opTpCNPJ_000
		'
		Me.opTpCNPJ_000.BackColor = System.Drawing.SystemColors.Control
		Me.opTpCNPJ_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.opTpCNPJ_000.ForeColor = System.Drawing.SystemColors.ControlText
		Me.opTpCNPJ_000.Location = New System.Drawing.Point(8, 17)
		Me.opTpCNPJ_000.Name = "opTpCNPJ_000"
		Me.opTpCNPJ_000.Size = New System.Drawing.Size(142, 17)
		Me.opTpCNPJ_000.TabIndex = 60
		Me.opTpCNPJ_000.TabStop = True
		Me.opTpCNPJ_000.Text = "Filial Centralizadora"
		Me.ToolTip1.SetToolTip(Me.opTpCNPJ_000, "Imprime o CNPJ selecionado em todas as DARF´s geradas.")
		Me.opTpCNPJ_000.UseVisualStyleBackColor = False
		'
		'opTpCNPJ_001
		'
		Me.opTpCNPJ_001.BackColor = System.Drawing.SystemColors.Control
		Me.opTpCNPJ_001.Checked = True
		Me.opTpCNPJ_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.opTpCNPJ_001.ForeColor = System.Drawing.SystemColors.ControlText
		Me.opTpCNPJ_001.Location = New System.Drawing.Point(8, 60)
		Me.opTpCNPJ_001.Name = "opTpCNPJ_001"
		Me.opTpCNPJ_001.Size = New System.Drawing.Size(120, 19)
		Me.opTpCNPJ_001.TabIndex = 59
		Me.opTpCNPJ_001.TabStop = True
		Me.opTpCNPJ_001.Text = "Filial Original"
		Me.ToolTip1.SetToolTip(Me.opTpCNPJ_001, "Imprime o CNPJ original na DARF.")
		Me.opTpCNPJ_001.UseVisualStyleBackColor = False
		'
		'cmdPLst_003
		'
		Me.cmdPLst_003.BackColor = System.Drawing.SystemColors.Control
		Me.cmdPLst_003.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdPLst_003.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdPLst_003.Location = New System.Drawing.Point(260, 35)
		Me.cmdPLst_003.Name = "cmdPLst_003"
		Me.cmdPLst_003.Picture = CType(resources.GetObject("cmdPLst_003.Picture"), System.Drawing.Image)
		Me.cmdPLst_003.Size = New System.Drawing.Size(24, 22)
		Me.cmdPLst_003.TabIndex = 58
		Me.cmdPLst_003.Text = "..."
		Me.cmdPLst_003.UseVisualStyleBackColor = False
		'
		'txNomeFilialCentr
		'
		Me.txNomeFilialCentr.Enabled = False
		Me.txNomeFilialCentr.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txNomeFilialCentr.Location = New System.Drawing.Point(24, 36)
		Me.txNomeFilialCentr.Name = "txNomeFilialCentr"
		Me.txNomeFilialCentr.Size = New System.Drawing.Size(233, 20)
		Me.txNomeFilialCentr.TabIndex = 57
		'
		'Label10
		'
		Me.Label10.Appearance = VBLibrary.VB6AppearanceConstants.vbFlat
		Me.Label10.AutoSize = True
		Me.Label10.BackColor = System.Drawing.SystemColors.Window
		Me.Label10.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
		Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label10.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label10.Location = New System.Drawing.Point(196, 36)
		Me.Label10.Name = "Label10"
		Me.Label10.Size = New System.Drawing.Size(67, 13)
		Me.Label10.TabIndex = 23
		Me.Label10.Text = "Fim do Aviso"
		'
		'Label8
		'
		Me.Label8.Appearance = VBLibrary.VB6AppearanceConstants.vbFlat
		Me.Label8.AutoSize = True
		Me.Label8.BackColor = System.Drawing.SystemColors.Window
		Me.Label8.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
		Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label8.ForeColor = System.Drawing.Color.Black
		Me.Label8.Location = New System.Drawing.Point(184, 12)
		Me.Label8.Name = "Label8"
		Me.Label8.Size = New System.Drawing.Size(78, 13)
		Me.Label8.TabIndex = 22
		Me.Label8.Text = "Início do Aviso"
		'
		'Label6
		'
		Me.Label6.Appearance = VBLibrary.VB6AppearanceConstants.vbFlat
		Me.Label6.AutoSize = True
		Me.Label6.BackColor = System.Drawing.SystemColors.Window
		Me.Label6.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
		Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label6.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label6.Location = New System.Drawing.Point(188, 60)
		Me.Label6.Name = "Label6"
		Me.Label6.Size = New System.Drawing.Size(77, 13)
		Me.Label6.TabIndex = 21
		Me.Label6.Text = "Data Rescisão"
		'
		'SSTab2_TabPage1
		'
		Me.SSTab2_TabPage1.BackColor = System.Drawing.SystemColors.Control
		Me.SSTab2_TabPage1.Controls.Add(Me.Label11)
		Me.SSTab2_TabPage1.Controls.Add(Me.Label9)
		Me.SSTab2_TabPage1.Controls.Add(Me.Label5)
		Me.SSTab2_TabPage1.Controls.Add(Me.Label26)
		Me.SSTab2_TabPage1.Controls.Add(Me.Label7)
		Me.SSTab2_TabPage1.Controls.Add(Me.Label13)
		Me.SSTab2_TabPage1.Controls.Add(Me.txeDtVencto)
		Me.SSTab2_TabPage1.Controls.Add(Me.txePerApuracao)
		Me.SSTab2_TabPage1.Controls.Add(Me.txValorMulta)
		Me.SSTab2_TabPage1.Controls.Add(Me.txNroRefer)
		Me.SSTab2_TabPage1.Controls.Add(Me.cmdPLst_002)
		Me.SSTab2_TabPage1.Controls.Add(Me.txCdRetIR)
		Me.SSTab2_TabPage1.Controls.Add(Me.txJurosEncargos)
		Me.SSTab2_TabPage1.Controls.Add(Me.chkFiltraCodRetencao)
		Me.SSTab2_TabPage1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.SSTab2_TabPage1.Location = New System.Drawing.Point(4, 24)
		Me.SSTab2_TabPage1.Name = "SSTab2_TabPage1"
		Me.SSTab2_TabPage1.Size = New System.Drawing.Size(313, 246)
		Me.SSTab2_TabPage1.TabIndex = 1
		Me.SSTab2_TabPage1.Text = "Informações"
		'
		'Label11
		'
		Me.Label11.AutoSize = True
		Me.Label11.BackColor = System.Drawing.SystemColors.Control
		Me.Label11.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
		Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label11.Location = New System.Drawing.Point(54, 151)
		Me.Label11.Name = "Label11"
		Me.Label11.Size = New System.Drawing.Size(75, 13)
		Me.Label11.TabIndex = 28
		Me.Label11.Text = "Valor da Multa"
		'
		'Label9
		'
		Me.Label9.AutoSize = True
		Me.Label9.BackColor = System.Drawing.SystemColors.Control
		Me.Label9.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
		Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label9.Location = New System.Drawing.Point(15, 87)
		Me.Label9.Name = "Label9"
		Me.Label9.Size = New System.Drawing.Size(114, 13)
		Me.Label9.TabIndex = 29
		Me.Label9.Text = "Número de Referência"
		'
		'Label5
		'
		Me.Label5.AutoSize = True
		Me.Label5.BackColor = System.Drawing.SystemColors.Control
		Me.Label5.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
		Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label5.Location = New System.Drawing.Point(25, 119)
		Me.Label5.Name = "Label5"
		Me.Label5.Size = New System.Drawing.Size(104, 13)
		Me.Label5.TabIndex = 30
		Me.Label5.Text = "Data de Vencimento"
		'
		'Label26
		'
		Me.Label26.AutoSize = True
		Me.Label26.BackColor = System.Drawing.SystemColors.Control
		Me.Label26.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
		Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label26.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label26.Location = New System.Drawing.Point(20, 23)
		Me.Label26.Name = "Label26"
		Me.Label26.Size = New System.Drawing.Size(109, 13)
		Me.Label26.TabIndex = 31
		Me.Label26.Text = "Período de Apuração"
		'
		'Label7
		'
		Me.Label7.AutoSize = True
		Me.Label7.BackColor = System.Drawing.SystemColors.Control
		Me.Label7.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
		Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label7.Location = New System.Drawing.Point(49, 55)
		Me.Label7.Name = "Label7"
		Me.Label7.Size = New System.Drawing.Size(80, 13)
		Me.Label7.TabIndex = 34
		Me.Label7.Text = "Cód. Ret. IRRF"
		'
		'Label13
		'
		Me.Label13.AutoSize = True
		Me.Label13.BackColor = System.Drawing.SystemColors.Control
		Me.Label13.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
		Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label13.Location = New System.Drawing.Point(20, 183)
		Me.Label13.Name = "Label13"
		Me.Label13.Size = New System.Drawing.Size(109, 13)
		Me.Label13.TabIndex = 36
		Me.Label13.Text = "Valor Juros/Encargos"
		'
		'txeDtVencto
		'
		Me.txeDtVencto.AllowPromptAsInput = False
		Me.txeDtVencto.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskExcludeLiterals
		Me.txeDtVencto.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
		Me.txeDtVencto.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txeDtVencto.HidePromptOnLeave = True
		Me.txeDtVencto.Location = New System.Drawing.Point(132, 116)
		Me.txeDtVencto.Mask = "##/##/####"
		Me.txeDtVencto.Name = "txeDtVencto"
		Me.txeDtVencto.ResetOnPrompt = False
		Me.txeDtVencto.ResetOnSpace = False
		Me.txeDtVencto.Size = New System.Drawing.Size(89, 20)
		Me.txeDtVencto.TabIndex = 27
		Me.txeDtVencto.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
		'
		'txePerApuracao
		'
		Me.txePerApuracao.AllowPromptAsInput = False
		Me.txePerApuracao.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskExcludeLiterals
		Me.txePerApuracao.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
		Me.txePerApuracao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txePerApuracao.HidePromptOnLeave = True
		Me.txePerApuracao.Location = New System.Drawing.Point(132, 20)
		Me.txePerApuracao.Mask = "##/##/####"
		Me.txePerApuracao.Name = "txePerApuracao"
		Me.txePerApuracao.ResetOnPrompt = False
		Me.txePerApuracao.ResetOnSpace = False
		Me.txePerApuracao.Size = New System.Drawing.Size(89, 20)
		Me.txePerApuracao.TabIndex = 26
		Me.txePerApuracao.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
		'
		'txValorMulta
		'
		Me.txValorMulta.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txValorMulta.Location = New System.Drawing.Point(132, 148)
		Me.txValorMulta.MaxLength = 18
		Me.txValorMulta.Name = "txValorMulta"
		Me.txValorMulta.Size = New System.Drawing.Size(117, 20)
		Me.txValorMulta.TabIndex = 24
		'
		'txNroRefer
		'
		Me.txNroRefer.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txNroRefer.Location = New System.Drawing.Point(132, 84)
		Me.txNroRefer.MaxLength = 10
		Me.txNroRefer.Name = "txNroRefer"
		Me.txNroRefer.Size = New System.Drawing.Size(89, 20)
		Me.txNroRefer.TabIndex = 25
		'
		'cmdPLst_002
		'
		Me.cmdPLst_002.BackColor = System.Drawing.SystemColors.Control
		Me.cmdPLst_002.DisabledPicture = CType(resources.GetObject("cmdPLst_002.DisabledPicture"), System.Drawing.Image)
		Me.cmdPLst_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdPLst_002.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdPLst_002.Location = New System.Drawing.Point(198, 51)
		Me.cmdPLst_002.Name = "cmdPLst_002"
		Me.cmdPLst_002.Picture = CType(resources.GetObject("cmdPLst_002.Picture"), System.Drawing.Image)
		Me.cmdPLst_002.Size = New System.Drawing.Size(24, 22)
		Me.cmdPLst_002.TabIndex = 32
		Me.cmdPLst_002.Text = "..."
		Me.cmdPLst_002.UseVisualStyleBackColor = False
		'
		'txCdRetIR
		'
		Me.txCdRetIR.Enabled = False
		Me.txCdRetIR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txCdRetIR.HelpContextID = 622140
		Me.txCdRetIR.Location = New System.Drawing.Point(132, 52)
		Me.txCdRetIR.MaxLength = 10
		Me.txCdRetIR.Name = "txCdRetIR"
		Me.txCdRetIR.Size = New System.Drawing.Size(64, 20)
		Me.txCdRetIR.TabIndex = 33
		Me.txCdRetIR.TabStop = False
		'
		'txJurosEncargos
		'
		Me.txJurosEncargos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txJurosEncargos.Location = New System.Drawing.Point(132, 180)
		Me.txJurosEncargos.MaxLength = 18
		Me.txJurosEncargos.Name = "txJurosEncargos"
		Me.txJurosEncargos.Size = New System.Drawing.Size(117, 20)
		Me.txJurosEncargos.TabIndex = 35
		'
		'chkFiltraCodRetencao
		'
		Me.chkFiltraCodRetencao.BackColor = System.Drawing.SystemColors.Control
		Me.chkFiltraCodRetencao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkFiltraCodRetencao.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkFiltraCodRetencao.Location = New System.Drawing.Point(20, 216)
		Me.chkFiltraCodRetencao.Name = "chkFiltraCodRetencao"
		Me.chkFiltraCodRetencao.Size = New System.Drawing.Size(286, 17)
		Me.chkFiltraCodRetencao.TabIndex = 72
		Me.chkFiltraCodRetencao.Text = "Filtra DARF pelo Código de Retenção Informado"
		Me.ToolTip1.SetToolTip(Me.chkFiltraCodRetencao, "A DARF é gerada somente para os tipos de pessoa cujo código de retenção coincidi" & _
				"r com o código de retenção informado.")
		Me.chkFiltraCodRetencao.UseVisualStyleBackColor = False
		'
		'SSTab2_TabPage2
		'
		Me.SSTab2_TabPage2.BackColor = System.Drawing.SystemColors.Control
		Me.SSTab2_TabPage2.Controls.Add(Me.txObservacao)
		Me.SSTab2_TabPage2.Controls.Add(Me.Label14)
		Me.SSTab2_TabPage2.Controls.Add(Me.Label15)
		Me.SSTab2_TabPage2.Controls.Add(Me.lbCodRec)
		Me.SSTab2_TabPage2.Controls.Add(Me.txTelef)
		Me.SSTab2_TabPage2.Controls.Add(Me.Frame10)
		Me.SSTab2_TabPage2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.SSTab2_TabPage2.Location = New System.Drawing.Point(4, 24)
		Me.SSTab2_TabPage2.Name = "SSTab2_TabPage2"
		Me.SSTab2_TabPage2.Size = New System.Drawing.Size(313, 246)
		Me.SSTab2_TabPage2.TabIndex = 2
		Me.SSTab2_TabPage2.Text = "Complemento"
		'
		'txObservacao
		'
		Me.txObservacao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txObservacao.Location = New System.Drawing.Point(16, 156)
		Me.txObservacao.MaxLength = 100
		Me.txObservacao.Multiline = True
		Me.txObservacao.Name = "txObservacao"
		Me.txObservacao.Size = New System.Drawing.Size(289, 45)
		Me.txObservacao.TabIndex = 40
		'
		'Label14
		'
		Me.Label14.AutoSize = True
		Me.Label14.BackColor = System.Drawing.SystemColors.Control
		Me.Label14.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
		Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label14.Location = New System.Drawing.Point(12, 121)
		Me.Label14.Name = "Label14"
		Me.Label14.Size = New System.Drawing.Size(49, 13)
		Me.Label14.TabIndex = 38
		Me.Label14.Text = "Telefone"
		'
		'Label15
		'
		Me.Label15.AutoSize = True
		Me.Label15.BackColor = System.Drawing.SystemColors.Control
		Me.Label15.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
		Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label15.Location = New System.Drawing.Point(13, 140)
		Me.Label15.Name = "Label15"
		Me.Label15.Size = New System.Drawing.Size(198, 13)
		Me.Label15.TabIndex = 39
		Me.Label15.Text = "Observação (Digite o texto sem ENTER)"
		'
		'lbCodRec
		'
		Me.lbCodRec.BackColor = System.Drawing.SystemColors.Control
		Me.lbCodRec.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
		Me.lbCodRec.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbCodRec.ForeColor = System.Drawing.Color.Blue
		Me.lbCodRec.Location = New System.Drawing.Point(4, 203)
		Me.lbCodRec.Name = "lbCodRec"
		Me.lbCodRec.Size = New System.Drawing.Size(305, 41)
		Me.lbCodRec.TabIndex = 41
		Me.lbCodRec.Text = "O valor do principal da DARF é obtido através da totalização das rubricas vincula" & _
			"das ao subgrupo do grupo selecionado (DARF). Somente deve haver 1 subgrupo."
		'
		'txTelef
		'
		Me.txTelef.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txTelef.Location = New System.Drawing.Point(64, 118)
		Me.txTelef.MaxLength = 15
		Me.txTelef.Name = "txTelef"
		Me.txTelef.Size = New System.Drawing.Size(133, 20)
		Me.txTelef.TabIndex = 37
		'
		'Frame10
		'
		Me.Frame10.BackColor = System.Drawing.SystemColors.Control
		Me.Frame10.Controls.Add(Me.Frame11)
		Me.Frame10.Controls.Add(Me.opGrupoDarf_000)
		Me.Frame10.Controls.Add(Me.opGrupoDarf_001)
		Me.Frame10.Controls.Add(Me.cmdPLst_006)
		Me.Frame10.Controls.Add(Me.txDenomGrupoDarf)
		Me.Frame10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame10.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame10.Location = New System.Drawing.Point(16, 8)
		Me.Frame10.Name = "Frame10"
		Me.Frame10.Size = New System.Drawing.Size(289, 109)
		Me.Frame10.TabIndex = 73
		Me.Frame10.TabStop = False
		Me.Frame10.Text = "Grupo de Rubricas"
		'
		'Frame11
		'
		Me.Frame11.BackColor = System.Drawing.SystemColors.Control
		Me.Frame11.Controls.Add(Me.opRegCaixaCompet_001)
		Me.Frame11.Controls.Add(Me.opRegCaixaCompet_000)
		Me.Frame11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame11.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame11.Location = New System.Drawing.Point(8, 68)
		Me.Frame11.Name = "Frame11"
		Me.Frame11.Size = New System.Drawing.Size(276, 36)
		Me.Frame11.TabIndex = 78
		Me.Frame11.TabStop = False
		Me.Frame11.Text = "Regime Caixa/Competência"
		'
		'opRegCaixaCompet_001
		'
		Me.opRegCaixaCompet_001.BackColor = System.Drawing.SystemColors.Control
		Me.opRegCaixaCompet_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.opRegCaixaCompet_001.ForeColor = System.Drawing.SystemColors.ControlText
		Me.opRegCaixaCompet_001.Location = New System.Drawing.Point(132, 16)
		Me.opRegCaixaCompet_001.Name = "opRegCaixaCompet_001"
		Me.opRegCaixaCompet_001.Size = New System.Drawing.Size(142, 17)
		Me.opRegCaixaCompet_001.TabIndex = 80
		Me.opRegCaixaCompet_001.TabStop = True
		Me.opRegCaixaCompet_001.Text = "Competência (Vigência)"
		Me.opRegCaixaCompet_001.UseVisualStyleBackColor = False
		'
		'opRegCaixaCompet_000
		'
		Me.opRegCaixaCompet_000.BackColor = System.Drawing.SystemColors.Control
		Me.opRegCaixaCompet_000.Checked = True
		Me.opRegCaixaCompet_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.opRegCaixaCompet_000.ForeColor = System.Drawing.SystemColors.ControlText
		Me.opRegCaixaCompet_000.Location = New System.Drawing.Point(7, 16)
		Me.opRegCaixaCompet_000.Name = "opRegCaixaCompet_000"
		Me.opRegCaixaCompet_000.Size = New System.Drawing.Size(122, 17)
		Me.opRegCaixaCompet_000.TabIndex = 79
		Me.opRegCaixaCompet_000.TabStop = True
		Me.opRegCaixaCompet_000.Text = "Caixa (DataPagto.)"
		Me.opRegCaixaCompet_000.UseVisualStyleBackColor = False
		'
		'opGrupoDarf_000
		'
		Me.opGrupoDarf_000.BackColor = System.Drawing.SystemColors.Control
		Me.opGrupoDarf_000.Checked = True
		Me.opGrupoDarf_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.opGrupoDarf_000.ForeColor = System.Drawing.SystemColors.ControlText
		Me.opGrupoDarf_000.Location = New System.Drawing.Point(12, 13)
		Me.opGrupoDarf_000.Name = "opGrupoDarf_000"
		Me.opGrupoDarf_000.Size = New System.Drawing.Size(193, 17)
		Me.opGrupoDarf_000.TabIndex = 77
		Me.opGrupoDarf_000.TabStop = True
		Me.opGrupoDarf_000.Text = "Grupo Padrão (Grupo 4)"
		Me.opGrupoDarf_000.UseVisualStyleBackColor = False
		'
		'opGrupoDarf_001
		'
		Me.opGrupoDarf_001.BackColor = System.Drawing.SystemColors.Control
		Me.opGrupoDarf_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.opGrupoDarf_001.ForeColor = System.Drawing.SystemColors.ControlText
		Me.opGrupoDarf_001.Location = New System.Drawing.Point(12, 29)
		Me.opGrupoDarf_001.Name = "opGrupoDarf_001"
		Me.opGrupoDarf_001.Size = New System.Drawing.Size(183, 17)
		Me.opGrupoDarf_001.TabIndex = 76
		Me.opGrupoDarf_001.TabStop = True
		Me.opGrupoDarf_001.Text = "Grupo Selecionado"
		Me.opGrupoDarf_001.UseVisualStyleBackColor = False
		'
		'cmdPLst_006
		'
		Me.cmdPLst_006.BackColor = System.Drawing.SystemColors.Control
		Me.cmdPLst_006.DisabledPicture = CType(resources.GetObject("cmdPLst_006.DisabledPicture"), System.Drawing.Image)
		Me.cmdPLst_006.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdPLst_006.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdPLst_006.Location = New System.Drawing.Point(260, 47)
		Me.cmdPLst_006.Name = "cmdPLst_006"
		Me.cmdPLst_006.Picture = CType(resources.GetObject("cmdPLst_006.Picture"), System.Drawing.Image)
		Me.cmdPLst_006.Size = New System.Drawing.Size(24, 22)
		Me.cmdPLst_006.TabIndex = 75
		Me.cmdPLst_006.Text = "..."
		Me.cmdPLst_006.UseVisualStyleBackColor = False
		'
		'txDenomGrupoDarf
		'
		Me.txDenomGrupoDarf.Enabled = False
		Me.txDenomGrupoDarf.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txDenomGrupoDarf.Location = New System.Drawing.Point(32, 48)
		Me.txDenomGrupoDarf.MaxLength = 50
		Me.txDenomGrupoDarf.Name = "txDenomGrupoDarf"
		Me.txDenomGrupoDarf.Size = New System.Drawing.Size(225, 20)
		Me.txDenomGrupoDarf.TabIndex = 74
		Me.txDenomGrupoDarf.TabStop = False
		Me.txDenomGrupoDarf.Text = " "
		'
		'Frame5
		'
		Me.Frame5.BackColor = System.Drawing.SystemColors.Control
		Me.Frame5.Controls.Add(Me.lstTpFol)
		Me.Frame5.Controls.Add(Me.cmdSelTodos)
		Me.Frame5.Controls.Add(Me.cmdDesmTodos)
		Me.Frame5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame5.Location = New System.Drawing.Point(8, 88)
		Me.Frame5.Name = "Frame5"
		Me.Frame5.Size = New System.Drawing.Size(277, 257)
		Me.Frame5.TabIndex = 5
		Me.Frame5.TabStop = False
		Me.Frame5.Text = "Seleção de Tipos de Folha de Pagamento"
		'
		'lstTpFol
		'
		Me.lstTpFol.CheckOnClick = True
		Me.lstTpFol.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lstTpFol.Location = New System.Drawing.Point(8, 16)
		Me.lstTpFol.Name = "lstTpFol"
		Me.lstTpFol.Size = New System.Drawing.Size(261, 199)
		Me.lstTpFol.Sorted = True
		Me.lstTpFol.TabIndex = 8
		'
		'cmdSelTodos
		'
		Me.cmdSelTodos.BackColor = System.Drawing.SystemColors.Control
		Me.cmdSelTodos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdSelTodos.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdSelTodos.Location = New System.Drawing.Point(20, 224)
		Me.cmdSelTodos.Name = "cmdSelTodos"
		Me.cmdSelTodos.Size = New System.Drawing.Size(109, 22)
		Me.cmdSelTodos.TabIndex = 7
		Me.cmdSelTodos.Text = "&Seleciona Todos"
		Me.cmdSelTodos.UseVisualStyleBackColor = False
		'
		'cmdDesmTodos
		'
		Me.cmdDesmTodos.BackColor = System.Drawing.SystemColors.Control
		Me.cmdDesmTodos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdDesmTodos.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdDesmTodos.Location = New System.Drawing.Point(148, 224)
		Me.cmdDesmTodos.Name = "cmdDesmTodos"
		Me.cmdDesmTodos.Size = New System.Drawing.Size(109, 22)
		Me.cmdDesmTodos.TabIndex = 6
		Me.cmdDesmTodos.Text = "&Desmarca Todos"
		Me.cmdDesmTodos.UseVisualStyleBackColor = False
		'
		'Frame1
		'
		Me.Frame1.BackColor = System.Drawing.SystemColors.Control
		Me.Frame1.Controls.Add(Me.txeDataInicio)
		Me.Frame1.Controls.Add(Me.txeDataFinal)
		Me.Frame1.Controls.Add(Me.Label1)
		Me.Frame1.Controls.Add(Me.Label3)
		Me.Frame1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame1.Location = New System.Drawing.Point(8, 352)
		Me.Frame1.Name = "Frame1"
		Me.Frame1.Size = New System.Drawing.Size(277, 53)
		Me.Frame1.TabIndex = 2
		Me.Frame1.TabStop = False
		Me.Frame1.Text = "Intervalo de datas para seleção"
		'
		'txeDataInicio
		'
		Me.txeDataInicio.AllowPromptAsInput = False
		Me.txeDataInicio.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskExcludeLiterals
		Me.txeDataInicio.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
		Me.txeDataInicio.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txeDataInicio.HidePromptOnLeave = True
		Me.txeDataInicio.Location = New System.Drawing.Point(40, 24)
		Me.txeDataInicio.Name = "txeDataInicio"
		Me.txeDataInicio.ResetOnPrompt = False
		Me.txeDataInicio.ResetOnSpace = False
		Me.txeDataInicio.Size = New System.Drawing.Size(81, 20)
		Me.txeDataInicio.TabIndex = 0
		Me.txeDataInicio.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
		'
		'txeDataFinal
		'
		Me.txeDataFinal.AllowPromptAsInput = False
		Me.txeDataFinal.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskExcludeLiterals
		Me.txeDataFinal.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
		Me.txeDataFinal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txeDataFinal.HidePromptOnLeave = True
		Me.txeDataFinal.Location = New System.Drawing.Point(176, 24)
		Me.txeDataFinal.Name = "txeDataFinal"
		Me.txeDataFinal.ResetOnPrompt = False
		Me.txeDataFinal.ResetOnSpace = False
		Me.txeDataFinal.Size = New System.Drawing.Size(81, 20)
		Me.txeDataFinal.TabIndex = 1
		Me.txeDataFinal.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
		'
		'Label1
		'
		Me.Label1.Appearance = VBLibrary.VB6AppearanceConstants.vbFlat
		Me.Label1.AutoSize = True
		Me.Label1.BackColor = System.Drawing.SystemColors.Window
		Me.Label1.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
		Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label1.Location = New System.Drawing.Point(16, 27)
		Me.Label1.Name = "Label1"
		Me.Label1.Size = New System.Drawing.Size(21, 13)
		Me.Label1.TabIndex = 4
		Me.Label1.Text = "De"
		'
		'Label3
		'
		Me.Label3.Appearance = VBLibrary.VB6AppearanceConstants.vbFlat
		Me.Label3.AutoSize = True
		Me.Label3.BackColor = System.Drawing.SystemColors.Window
		Me.Label3.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
		Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label3.Location = New System.Drawing.Point(149, 27)
		Me.Label3.Name = "Label3"
		Me.Label3.Size = New System.Drawing.Size(23, 13)
		Me.Label3.TabIndex = 3
		Me.Label3.Text = "Até"
		'
		'PL1
		'
		Me.PL1.BackColor = System.Drawing.SystemColors.Control
		Me.PL1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.PL1.InvisibleAtRuntime = True
		Me.PL1.KeyPreview = True
		Me.PL1.Location = New System.Drawing.Point(264, 340)
		Me.PL1.Name = "PL1"
		Me.PL1.Size = New System.Drawing.Size(22, 22)
		Me.PL1.TabIndex = 43
		'
		'CRTBAR1
		'
		Me.CRTBAR1.Align = VBLibrary.VBRUN.AlignConstants.vbAlignTop
		Me.CRTBAR1.BackColor = System.Drawing.SystemColors.Control
		Me.CRTBAR1.Dock = System.Windows.Forms.DockStyle.Top
		Me.CRTBAR1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CRTBAR1.Location = New System.Drawing.Point(0, 49)
		Me.CRTBAR1.Name = "CRTBAR1"
		Me.CRTBAR1.Size = New System.Drawing.Size(645, 39)
		Me.CRTBAR1.TabIndex = 53
		'
		'f76RetencaoIRRFImp
		'
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
		Me.AutoSize = True
		Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
		Me.BorderStyle = VBLibrary.VBRUN.FormBorderStyleConstants.FixedSingle
		Me.ClientSize = New System.Drawing.Size(645, 416)
		Me.Controls.Add(Me.CRTBAR1)
		Me.Controls.Add(Me.Picture1)
		Me.Controls.Add(Me.SSTab1)
		Me.Controls.Add(Me.Frame5)
		Me.Controls.Add(Me.Frame1)
		Me.Controls.Add(Me.PL1)
		Me.HelpContextID = 60400000
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.Location = New System.Drawing.Point(39, 100)
		Me.MaxButton = False
		Me.MDIChild = True
		Me.Name = "f76RetencaoIRRFImp"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
		Me.Text = "Relatórios"
		CType(Me.Picture1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.Picture1.ResumeLayout(False)
		Me.Picture1.PerformLayout()
		CType(Me.SSTab1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.SSTab1.ResumeLayout(False)
		Me.SSTab1_TabPage0.ResumeLayout(False)
		Me.SSTab1_TabPage0.PerformLayout()
		Me.Frame7.ResumeLayout(False)
		Me.Frame6.ResumeLayout(False)
		Me.Frame6.PerformLayout()
		Me.Frame3.ResumeLayout(False)
		Me.Frame3.PerformLayout()
		Me.Frame2.ResumeLayout(False)
		Me.SSTab1_TabPage1.ResumeLayout(False)
		CType(Me.SSTab2, System.ComponentModel.ISupportInitialize).EndInit()
		Me.SSTab2.ResumeLayout(False)
		Me.SSTab2_TabPage0.ResumeLayout(False)
		Me.SSTab2_TabPage0.PerformLayout()
		Me.Frame4.ResumeLayout(False)
		Me.Frame9.ResumeLayout(False)
		Me.Frame9.PerformLayout()
		Me.Frame8.ResumeLayout(False)
		Me.Frame8.PerformLayout()
		Me.SSTab2_TabPage1.ResumeLayout(False)
		Me.SSTab2_TabPage1.PerformLayout()
		Me.SSTab2_TabPage2.ResumeLayout(False)
		Me.SSTab2_TabPage2.PerformLayout()
		Me.Frame10.ResumeLayout(False)
		Me.Frame10.PerformLayout()
		Me.Frame11.ResumeLayout(False)
		Me.Frame5.ResumeLayout(False)
		Me.Frame1.ResumeLayout(False)
		Me.Frame1.PerformLayout()
		CType(Me.PL1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)

	End Sub
#End Region 
End Class
