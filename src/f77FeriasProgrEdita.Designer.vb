Partial Friend Class f77FeriasProgrEdita
    Inherits VBLibrary.VB6Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f77FeriasProgrEdita))
		Me.cmdEfetiva = New VBLibrary.VB6CommandButton
		Me.Picture1 = New VBLibrary.VB6PictureBox
		Me.Label22 = New VBLibrary.VB6Label
		Me.Label23 = New VBLibrary.VB6Label
		Me.cmdIncProx = New VBLibrary.VB6CommandButton
		Me.CRTBAR1 = New CRToolBar80.CRTBAR
		Me.CRMATR1 = New CRSelMat80.CRMATR
		Me.SSTab1 = New VBLibrary.VB6SSTab
		Me.SSTab1_TabPage0 = New System.Windows.Forms.TabPage
		Me.fraEstabilidade = New VBLibrary.VB6Frame
		Me.CRDater1_004 = New CRDater80.CRDater
		Me.mskDataFimEstabilidade = New VBLibrary.VB6MaskEdBox
		Me.chkCalculoFixo = New VBLibrary.VB6CheckBox
		Me.frDiasConc = New VBLibrary.VB6Frame
		Me.txDiasTotal = New VBLibrary.VB6TextBox
		Me.txDiasAbono = New VBLibrary.VB6TextBox
		Me.cmdVerifica = New VBLibrary.VB6CommandButton
        Me.txDias = New VBLibrary.VB6TextBox
        Me.CRDater1_003 = New CRDater80.CRDater
        Me.CRDater1_002 = New CRDater80.CRDater
        Me.CRDater1_001 = New CRDater80.CRDater
        Me.CRDater1_000 = New CRDater80.CRDater
        Me.txeDtIniUsu = New VBLibrary.VB6MaskEdBox
        Me.txeDtRet = New VBLibrary.VB6MaskEdBox
        Me.txeDtFimUsu = New VBLibrary.VB6MaskEdBox
        Me.txeDtPagto = New VBLibrary.VB6MaskEdBox
        Me.Label11 = New VBLibrary.VB6Label
        Me.Label10 = New VBLibrary.VB6Label
        Me.Label7 = New VBLibrary.VB6Label
        Me.Label9 = New VBLibrary.VB6Label
        Me.Label8 = New VBLibrary.VB6Label
        Me.Label6 = New VBLibrary.VB6Label
        Me.Label5 = New VBLibrary.VB6Label
        Me.lblDiaSemIni = New VBLibrary.VB6Label
        Me.lblDiaSemFim = New VBLibrary.VB6Label
        Me.lblDiaSemPag = New VBLibrary.VB6Label
        Me.lblDiaSemRet = New VBLibrary.VB6Label
        Me.frOpcionais = New VBLibrary.VB6Frame
        Me.chkAbono = New VBLibrary.VB6CheckBox
        Me.chkAd13 = New VBLibrary.VB6CheckBox
        Me.Frame1 = New VBLibrary.VB6Frame
        Me.txDtFimAqs = New VBLibrary.VB6TextBox
        Me.txDtIniAqs = New VBLibrary.VB6TextBox
        Me.optPAQIncompleto_001 = New VBLibrary.VB6OptionButton
        Me.optPAQIncompleto_000 = New VBLibrary.VB6OptionButton
        Me.optPAQIncompleto_002 = New VBLibrary.VB6OptionButton
        Me.cmdProxPeriodo = New VBLibrary.VB6CommandButton
        Me.Label4 = New VBLibrary.VB6Label
        Me.Label3 = New VBLibrary.VB6Label
        Me.Label20 = New VBLibrary.VB6Label
        Me.Label21 = New VBLibrary.VB6Label
        Me.frPeriodo = New VBLibrary.VB6Frame
        Me.optPer_002 = New VBLibrary.VB6OptionButton
        Me.optPer_000 = New VBLibrary.VB6OptionButton
        Me.optPer_001 = New VBLibrary.VB6OptionButton
        Me.Label18 = New VBLibrary.VB6Label
        Me.Label19 = New VBLibrary.VB6Label
        Me.lblQHSemana = New VBLibrary.VB6Label
        Me.lblJornada = New VBLibrary.VB6Label
        Me.Label1 = New VBLibrary.VB6Label
        Me.lblDirReal = New VBLibrary.VB6Label
        Me.lblDirPadrao = New VBLibrary.VB6Label
        Me.Label17 = New VBLibrary.VB6Label
        Me.Label15 = New VBLibrary.VB6Label
        Me.Label12 = New VBLibrary.VB6Label
        Me.txAntec = New VBLibrary.VB6Label
        Me.txSaldo = New VBLibrary.VB6Label
        Me.Label14 = New VBLibrary.VB6Label
        Me.Label13 = New VBLibrary.VB6Label
        Me.txCompet = New VBLibrary.VB6Label
        Me.Label16 = New VBLibrary.VB6Label
        Me.SSTab1_TabPage1 = New System.Windows.Forms.TabPage
        Me.fraEdicaoLP = New VBLibrary.VB6Frame
        Me.picOk = New VBLibrary.VB6PictureBox
        Me.grCot = New VBLibrary.VB6MSFlexGrid
        Me.Label28 = New VBLibrary.VB6Label
        Me.Label27 = New VBLibrary.VB6Label
        Me.Label26 = New VBLibrary.VB6Label
        Me.Label25 = New VBLibrary.VB6Label
        Me.lblAvisoLP = New VBLibrary.VB6Label
        Me.chkAdiantamentoSalario = New VBLibrary.VB6CheckBox
        Me.fraAdiantamento = New VBLibrary.VB6Frame
        Me.cbDescontoParcelas = New VBLibrary.VB6ComboBox
        Me.txeCompetIniDesc = New VBLibrary.VB6MaskEdBox
        Me.Label29 = New VBLibrary.VB6Label
        Me.Label2 = New VBLibrary.VB6Label
        Me.Line1 = New VBLibrary.VB6Line
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Picture1.SuspendLayout()
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CRMATR1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SSTab1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SSTab1.SuspendLayout()
        Me.SSTab1_TabPage0.SuspendLayout()
        Me.fraEstabilidade.SuspendLayout()
        CType(Me.CRDater1_004, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frDiasConc.SuspendLayout()
        CType(Me.CRDater1_003, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CRDater1_002, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CRDater1_001, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CRDater1_000, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frOpcionais.SuspendLayout()
        Me.Frame1.SuspendLayout()
        Me.frPeriodo.SuspendLayout()
        Me.SSTab1_TabPage1.SuspendLayout()
        Me.fraEdicaoLP.SuspendLayout()
        CType(Me.picOk, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grCot, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraAdiantamento.SuspendLayout()
        CType(Me.Line1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdEfetiva
        '
        Me.cmdEfetiva.BackColor = System.Drawing.SystemColors.Control
        Me.cmdEfetiva.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdEfetiva.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdEfetiva.Location = New System.Drawing.Point(448, 556)
        Me.cmdEfetiva.Name = "cmdEfetiva"
        Me.cmdEfetiva.Size = New System.Drawing.Size(81, 22)
        Me.cmdEfetiva.TabIndex = 83
        Me.cmdEfetiva.Text = "&Efetiva"
        Me.cmdEfetiva.UseVisualStyleBackColor = False
        Me.cmdEfetiva.Visible = False
        '
        'Picture1
        '
        Me.Picture1.BackColor = System.Drawing.SystemColors.Window
        Me.Picture1.BorderStyle = VBLibrary.VB6BorderStyleConstants.FixedSingle
        Me.Picture1.Controls.Add(Me.Label22)
        Me.Picture1.Controls.Add(Me.Label23)
        Me.Picture1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Picture1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Picture1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Picture1.Location = New System.Drawing.Point(0, 0)
        Me.Picture1.Name = "Picture1"
        Me.Picture1.Size = New System.Drawing.Size(626, 49)
        Me.Picture1.TabIndex = 1
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.BackColor = System.Drawing.SystemColors.Control
        Me.Label22.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label22.Location = New System.Drawing.Point(12, 8)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(229, 13)
        Me.Label22.TabIndex = 2
        Me.Label22.Text = "Manutenção da Programação de Férias"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.BackColor = System.Drawing.SystemColors.Control
        Me.Label23.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label23.Location = New System.Drawing.Point(36, 28)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(315, 13)
        Me.Label23.TabIndex = 3
        Me.Label23.Text = "Manutenção da programação individual de férias regulamentares."
        '
        'cmdIncProx
        '
        Me.cmdIncProx.BackColor = System.Drawing.SystemColors.Control
        Me.cmdIncProx.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdIncProx.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdIncProx.Location = New System.Drawing.Point(533, 556)
        Me.cmdIncProx.Name = "cmdIncProx"
        Me.cmdIncProx.Size = New System.Drawing.Size(86, 22)
        Me.cmdIncProx.TabIndex = 0
        Me.cmdIncProx.Text = "&Inclui Próxima"
        Me.cmdIncProx.UseVisualStyleBackColor = False
        '
        'CRTBAR1
        '
        Me.CRTBAR1.Align = VBLibrary.VBRUN.AlignConstants.vbAlignTop
        Me.CRTBAR1.BackColor = System.Drawing.SystemColors.Control
        Me.CRTBAR1.Dock = System.Windows.Forms.DockStyle.Top
        Me.CRTBAR1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CRTBAR1.Location = New System.Drawing.Point(0, 49)
        Me.CRTBAR1.Name = "CRTBAR1"
        Me.CRTBAR1.Size = New System.Drawing.Size(626, 39)
        Me.CRTBAR1.TabIndex = 4
        '
        'CRMATR1
        '
        Me.CRMATR1.BackColor = System.Drawing.SystemColors.Control
        Me.CRMATR1.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.CRMATR1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CRMATR1.Location = New System.Drawing.Point(4, 88)
        Me.CRMATR1.MaximumSize = New System.Drawing.Size(694, 98)
        Me.CRMATR1.MinimumSize = New System.Drawing.Size(414, 76)
        Me.CRMATR1.Name = "CRMATR1"
        Me.CRMATR1.ScaleMode = VBLibrary.VBRUN.ScaleModeConstants.vbPixels
        Me.CRMATR1.Size = New System.Drawing.Size(615, 76)
        Me.CRMATR1.TabIndex = 84
        '
        'SSTab1
        '
        Me.SSTab1.Controls.Add(Me.SSTab1_TabPage0)
        Me.SSTab1.Controls.Add(Me.SSTab1_TabPage1)
        Me.SSTab1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab1.ItemSize = New System.Drawing.Size(62, 20)
        Me.SSTab1.Location = New System.Drawing.Point(8, 168)
        Me.SSTab1.Multiline = True
        Me.SSTab1.Name = "SSTab1"
        Me.SSTab1.SelectedIndex = 0
        Me.SSTab1.ShowToolTips = True
        Me.SSTab1.Size = New System.Drawing.Size(614, 380)
        Me.SSTab1.SizeMode = System.Windows.Forms.TabSizeMode.FillToRight
        Me.SSTab1.Tab = CType(0, Short)
        Me.SSTab1.TabCaptionAlignment = System.Drawing.StringAlignment.Center
        Me.SSTab1.TabIndex = 6
        Me.SSTab1.TabMaxWidth = 0
        '
        'SSTab1_TabPage0
        '
        Me.SSTab1_TabPage0.BackColor = System.Drawing.SystemColors.Control
        Me.SSTab1_TabPage0.Controls.Add(Me.fraEstabilidade)
        Me.SSTab1_TabPage0.Controls.Add(Me.chkCalculoFixo)
        Me.SSTab1_TabPage0.Controls.Add(Me.frDiasConc)
        Me.SSTab1_TabPage0.Controls.Add(Me.frOpcionais)
        Me.SSTab1_TabPage0.Controls.Add(Me.Frame1)
        Me.SSTab1_TabPage0.Controls.Add(Me.frPeriodo)
        Me.SSTab1_TabPage0.Controls.Add(Me.Label19)
        Me.SSTab1_TabPage0.Controls.Add(Me.lblQHSemana)
        Me.SSTab1_TabPage0.Controls.Add(Me.lblJornada)
        Me.SSTab1_TabPage0.Controls.Add(Me.Label1)
        Me.SSTab1_TabPage0.Controls.Add(Me.lblDirReal)
        Me.SSTab1_TabPage0.Controls.Add(Me.lblDirPadrao)
        Me.SSTab1_TabPage0.Controls.Add(Me.Label17)
        Me.SSTab1_TabPage0.Controls.Add(Me.Label15)
        Me.SSTab1_TabPage0.Controls.Add(Me.Label12)
        Me.SSTab1_TabPage0.Controls.Add(Me.txAntec)
        Me.SSTab1_TabPage0.Controls.Add(Me.txSaldo)
        Me.SSTab1_TabPage0.Controls.Add(Me.Label14)
        Me.SSTab1_TabPage0.Controls.Add(Me.Label13)
        Me.SSTab1_TabPage0.Controls.Add(Me.txCompet)
        Me.SSTab1_TabPage0.Controls.Add(Me.Label16)
        Me.SSTab1_TabPage0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab1_TabPage0.Location = New System.Drawing.Point(4, 24)
        Me.SSTab1_TabPage0.Name = "SSTab1_TabPage0"
        Me.SSTab1_TabPage0.Size = New System.Drawing.Size(606, 352)
        Me.SSTab1_TabPage0.TabIndex = 0
        Me.SSTab1_TabPage0.Text = "Programação de Férias Individual Regulamentar"
        '
        'fraEstabilidade
        '
        Me.fraEstabilidade.BackColor = System.Drawing.SystemColors.Control
        Me.fraEstabilidade.Controls.Add(Me.CRDater1_004)
        Me.fraEstabilidade.Controls.Add(Me.mskDataFimEstabilidade)
        Me.fraEstabilidade.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraEstabilidade.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraEstabilidade.Location = New System.Drawing.Point(276, 254)
        Me.fraEstabilidade.Name = "fraEstabilidade"
        Me.fraEstabilidade.Size = New System.Drawing.Size(133, 49)
        Me.fraEstabilidade.TabIndex = 50
        Me.fraEstabilidade.TabStop = False
        Me.fraEstabilidade.Text = "Data Fim Estabilidade"
        Me.fraEstabilidade.Visible = False
        '
        'CRDater1_004
        '
        Me.CRDater1_004.BackColor = System.Drawing.SystemColors.Control
        Me.CRDater1_004.BackgroundImage = CType(resources.GetObject("CRDater1_004.BackgroundImage"), System.Drawing.Image)
        Me.CRDater1_004.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CRDater1_004.Location = New System.Drawing.Point(97, 22)
        Me.CRDater1_004.Name = "CRDater1_004"
        Me.CRDater1_004.Size = New System.Drawing.Size(19, 19)
        Me.CRDater1_004.TabIndex = 51
        '
        'mskDataFimEstabilidade
        '
        Me.mskDataFimEstabilidade.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskExcludeLiterals
        Me.mskDataFimEstabilidade.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.mskDataFimEstabilidade.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mskDataFimEstabilidade.HidePromptOnLeave = True
        Me.mskDataFimEstabilidade.Location = New System.Drawing.Point(12, 20)
        Me.mskDataFimEstabilidade.Mask = "##/##/####"
        Me.mskDataFimEstabilidade.Name = "mskDataFimEstabilidade"
        Me.mskDataFimEstabilidade.ResetOnPrompt = False
        Me.mskDataFimEstabilidade.ResetOnSpace = False
        Me.mskDataFimEstabilidade.Size = New System.Drawing.Size(81, 20)
        Me.mskDataFimEstabilidade.TabIndex = 52
        Me.mskDataFimEstabilidade.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.ToolTip1.SetToolTip(Me.mskDataFimEstabilidade, "Tecle 'F2' para abrir o calendário")
        '
        'chkCalculoFixo
        '
        Me.chkCalculoFixo.BackColor = System.Drawing.SystemColors.Control
        Me.chkCalculoFixo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkCalculoFixo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkCalculoFixo.Location = New System.Drawing.Point(20, 256)
        Me.chkCalculoFixo.Name = "chkCalculoFixo"
        Me.chkCalculoFixo.Size = New System.Drawing.Size(248, 17)
        Me.chkCalculoFixo.TabIndex = 49
        Me.chkCalculoFixo.Text = "Calcula Folha de Férias conf.  Programação"
        Me.chkCalculoFixo.UseVisualStyleBackColor = False
        '
        'frDiasConc
        '
        Me.frDiasConc.BackColor = System.Drawing.SystemColors.Control
        Me.frDiasConc.Controls.Add(Me.txDiasTotal)
        Me.frDiasConc.Controls.Add(Me.txDiasAbono)
        Me.frDiasConc.Controls.Add(Me.cmdVerifica)
        Me.frDiasConc.Controls.Add(Me.txDias)
        Me.frDiasConc.Controls.Add(Me.CRDater1_003)
        Me.frDiasConc.Controls.Add(Me.CRDater1_002)
        Me.frDiasConc.Controls.Add(Me.CRDater1_001)
        Me.frDiasConc.Controls.Add(Me.CRDater1_000)
        Me.frDiasConc.Controls.Add(Me.txeDtIniUsu)
        Me.frDiasConc.Controls.Add(Me.txeDtRet)
        Me.frDiasConc.Controls.Add(Me.txeDtFimUsu)
        Me.frDiasConc.Controls.Add(Me.txeDtPagto)
        Me.frDiasConc.Controls.Add(Me.Label11)
        Me.frDiasConc.Controls.Add(Me.Label10)
        Me.frDiasConc.Controls.Add(Me.Label7)
        Me.frDiasConc.Controls.Add(Me.Label9)
        Me.frDiasConc.Controls.Add(Me.Label8)
        Me.frDiasConc.Controls.Add(Me.Label6)
        Me.frDiasConc.Controls.Add(Me.Label5)
        Me.frDiasConc.Controls.Add(Me.lblDiaSemIni)
        Me.frDiasConc.Controls.Add(Me.lblDiaSemFim)
        Me.frDiasConc.Controls.Add(Me.lblDiaSemPag)
        Me.frDiasConc.Controls.Add(Me.lblDiaSemRet)
        Me.frDiasConc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frDiasConc.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frDiasConc.Location = New System.Drawing.Point(276, 12)
        Me.frDiasConc.Name = "frDiasConc"
        Me.frDiasConc.Size = New System.Drawing.Size(321, 173)
        Me.frDiasConc.TabIndex = 25
        Me.frDiasConc.TabStop = False
        Me.frDiasConc.Text = "Dias de Férias concedidos"
        '
        'txDiasTotal
        '
        Me.txDiasTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txDiasTotal.Location = New System.Drawing.Point(92, 20)
        Me.txDiasTotal.Name = "txDiasTotal"
        Me.txDiasTotal.Size = New System.Drawing.Size(41, 20)
        Me.txDiasTotal.TabIndex = 29
        '
        'txDiasAbono
        '
        Me.txDiasAbono.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txDiasAbono.Location = New System.Drawing.Point(244, 44)
        Me.txDiasAbono.Name = "txDiasAbono"
        Me.txDiasAbono.Size = New System.Drawing.Size(41, 20)
        Me.txDiasAbono.TabIndex = 28
        '
        'cmdVerifica
        '
        Me.cmdVerifica.BackColor = System.Drawing.SystemColors.Control
        Me.cmdVerifica.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdVerifica.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdVerifica.Location = New System.Drawing.Point(12, 44)
        Me.cmdVerifica.Name = "cmdVerifica"
        Me.cmdVerifica.Size = New System.Drawing.Size(77, 21)
        Me.cmdVerifica.TabIndex = 27
        Me.cmdVerifica.Text = "&Verifica"
        Me.ToolTip1.SetToolTip(Me.cmdVerifica, "Faz a consistência dos dados de férias")
        Me.cmdVerifica.UseVisualStyleBackColor = False
        '
        'txDias
        '
        Me.txDias.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txDias.Location = New System.Drawing.Point(244, 16)
        Me.txDias.Name = "txDias"
        Me.txDias.Size = New System.Drawing.Size(41, 20)
        Me.txDias.TabIndex = 26
        '
        'CRDater1_003
        '
        Me.CRDater1_003.BackColor = System.Drawing.SystemColors.Control
        Me.CRDater1_003.BackgroundImage = CType(resources.GetObject("CRDater1_003.BackgroundImage"), System.Drawing.Image)
        Me.CRDater1_003.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CRDater1_003.Location = New System.Drawing.Point(141, 146)
        Me.CRDater1_003.Name = "CRDater1_003"
        Me.CRDater1_003.Size = New System.Drawing.Size(19, 19)
        Me.CRDater1_003.TabIndex = 30
        '
        'CRDater1_002
        '
        Me.CRDater1_002.BackColor = System.Drawing.SystemColors.Control
        Me.CRDater1_002.BackgroundImage = CType(resources.GetObject("CRDater1_002.BackgroundImage"), System.Drawing.Image)
        Me.CRDater1_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CRDater1_002.Location = New System.Drawing.Point(141, 122)
        Me.CRDater1_002.Name = "CRDater1_002"
        Me.CRDater1_002.Size = New System.Drawing.Size(19, 19)
        Me.CRDater1_002.TabIndex = 31
        '
        'CRDater1_001
        '
        Me.CRDater1_001.BackColor = System.Drawing.SystemColors.Control
        Me.CRDater1_001.BackgroundImage = CType(resources.GetObject("CRDater1_001.BackgroundImage"), System.Drawing.Image)
        Me.CRDater1_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CRDater1_001.Location = New System.Drawing.Point(141, 98)
        Me.CRDater1_001.Name = "CRDater1_001"
        Me.CRDater1_001.Size = New System.Drawing.Size(19, 19)
        Me.CRDater1_001.TabIndex = 32
        '
        'CRDater1_000
        '
        Me.CRDater1_000.BackColor = System.Drawing.SystemColors.Control
        Me.CRDater1_000.BackgroundImage = CType(resources.GetObject("CRDater1_000.BackgroundImage"), System.Drawing.Image)
        Me.CRDater1_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CRDater1_000.Location = New System.Drawing.Point(141, 74)
        Me.CRDater1_000.Name = "CRDater1_000"
        Me.CRDater1_000.Size = New System.Drawing.Size(19, 19)
        Me.CRDater1_000.TabIndex = 33
        '
        'txeDtIniUsu
        '
        Me.txeDtIniUsu.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskExcludeLiterals
        Me.txeDtIniUsu.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txeDtIniUsu.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txeDtIniUsu.HidePromptOnLeave = True
        Me.txeDtIniUsu.Location = New System.Drawing.Point(56, 72)
        Me.txeDtIniUsu.Mask = "##/##/####"
        Me.txeDtIniUsu.Name = "txeDtIniUsu"
        Me.txeDtIniUsu.ResetOnPrompt = False
        Me.txeDtIniUsu.ResetOnSpace = False
        Me.txeDtIniUsu.Size = New System.Drawing.Size(81, 20)
        Me.txeDtIniUsu.TabIndex = 34
        Me.txeDtIniUsu.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.ToolTip1.SetToolTip(Me.txeDtIniUsu, "Tecle 'F2' para abrir o calendário")
        '
        'txeDtRet
        '
        Me.txeDtRet.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskExcludeLiterals
        Me.txeDtRet.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txeDtRet.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txeDtRet.HidePromptOnLeave = True
        Me.txeDtRet.Location = New System.Drawing.Point(56, 144)
        Me.txeDtRet.Mask = "##/##/####"
        Me.txeDtRet.Name = "txeDtRet"
        Me.txeDtRet.ResetOnPrompt = False
        Me.txeDtRet.ResetOnSpace = False
        Me.txeDtRet.Size = New System.Drawing.Size(81, 20)
        Me.txeDtRet.TabIndex = 35
        Me.txeDtRet.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.ToolTip1.SetToolTip(Me.txeDtRet, "Tecle 'F2' para abrir o calendário")
        '
        'txeDtFimUsu
        '
        Me.txeDtFimUsu.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskExcludeLiterals
        Me.txeDtFimUsu.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txeDtFimUsu.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txeDtFimUsu.HidePromptOnLeave = True
        Me.txeDtFimUsu.Location = New System.Drawing.Point(56, 96)
        Me.txeDtFimUsu.Mask = "##/##/####"
        Me.txeDtFimUsu.Name = "txeDtFimUsu"
        Me.txeDtFimUsu.ResetOnPrompt = False
        Me.txeDtFimUsu.ResetOnSpace = False
        Me.txeDtFimUsu.Size = New System.Drawing.Size(81, 20)
        Me.txeDtFimUsu.TabIndex = 36
        Me.txeDtFimUsu.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.ToolTip1.SetToolTip(Me.txeDtFimUsu, "Tecle 'F2' para abrir o calendário")
        '
        'txeDtPagto
        '
        Me.txeDtPagto.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskExcludeLiterals
        Me.txeDtPagto.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txeDtPagto.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txeDtPagto.HidePromptOnLeave = True
        Me.txeDtPagto.Location = New System.Drawing.Point(56, 120)
        Me.txeDtPagto.Mask = "##/##/####"
        Me.txeDtPagto.Name = "txeDtPagto"
        Me.txeDtPagto.ResetOnPrompt = False
        Me.txeDtPagto.ResetOnSpace = False
        Me.txeDtPagto.Size = New System.Drawing.Size(81, 20)
        Me.txeDtPagto.TabIndex = 37
        Me.txeDtPagto.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.ToolTip1.SetToolTip(Me.txeDtPagto, "Tecle 'F2' para abrir o calendário")
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.SystemColors.Control
        Me.Label11.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(14, 23)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(74, 13)
        Me.Label11.TabIndex = 48
        Me.Label11.Text = "Dias de Férias"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.SystemColors.Control
        Me.Label10.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(180, 44)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(62, 13)
        Me.Label10.TabIndex = 47
        Me.Label10.Text = "Dias Abono"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(17, 123)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(35, 13)
        Me.Label7.TabIndex = 46
        Me.Label7.Text = "Pagto"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.SystemColors.Control
        Me.Label9.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(158, 19)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(82, 13)
        Me.Label9.TabIndex = 45
        Me.Label9.Text = "Dias Usufruição"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(7, 147)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(45, 13)
        Me.Label8.TabIndex = 44
        Me.Label8.Text = "Retorno"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(29, 99)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(23, 13)
        Me.Label6.TabIndex = 43
        Me.Label6.Text = "Fim"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(18, 75)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(34, 13)
        Me.Label5.TabIndex = 42
        Me.Label5.Text = "Início"
        '
        'lblDiaSemIni
        '
        Me.lblDiaSemIni.BackColor = System.Drawing.SystemColors.Control
        Me.lblDiaSemIni.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDiaSemIni.ForeColor = System.Drawing.Color.Blue
        Me.lblDiaSemIni.Location = New System.Drawing.Point(161, 74)
        Me.lblDiaSemIni.Name = "lblDiaSemIni"
        Me.lblDiaSemIni.Size = New System.Drawing.Size(129, 13)
        Me.lblDiaSemIni.TabIndex = 41
        Me.lblDiaSemIni.Text = "Segunda-feira, feriado"
        '
        'lblDiaSemFim
        '
        Me.lblDiaSemFim.BackColor = System.Drawing.SystemColors.Control
        Me.lblDiaSemFim.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDiaSemFim.ForeColor = System.Drawing.Color.Blue
        Me.lblDiaSemFim.Location = New System.Drawing.Point(165, 98)
        Me.lblDiaSemFim.Name = "lblDiaSemFim"
        Me.lblDiaSemFim.Size = New System.Drawing.Size(121, 13)
        Me.lblDiaSemFim.TabIndex = 40
        Me.lblDiaSemFim.Text = "Dia da Semana"
        '
        'lblDiaSemPag
        '
        Me.lblDiaSemPag.BackColor = System.Drawing.SystemColors.Control
        Me.lblDiaSemPag.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDiaSemPag.ForeColor = System.Drawing.Color.Blue
        Me.lblDiaSemPag.Location = New System.Drawing.Point(165, 122)
        Me.lblDiaSemPag.Name = "lblDiaSemPag"
        Me.lblDiaSemPag.Size = New System.Drawing.Size(117, 13)
        Me.lblDiaSemPag.TabIndex = 39
        Me.lblDiaSemPag.Text = "Dia da Semana"
        '
        'lblDiaSemRet
        '
        Me.lblDiaSemRet.BackColor = System.Drawing.SystemColors.Control
        Me.lblDiaSemRet.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDiaSemRet.ForeColor = System.Drawing.Color.Blue
        Me.lblDiaSemRet.Location = New System.Drawing.Point(165, 146)
        Me.lblDiaSemRet.Name = "lblDiaSemRet"
        Me.lblDiaSemRet.Size = New System.Drawing.Size(117, 13)
        Me.lblDiaSemRet.TabIndex = 38
        Me.lblDiaSemRet.Text = "Dia da Semana"
        '
        'frOpcionais
        '
        Me.frOpcionais.BackColor = System.Drawing.SystemColors.Control
        Me.frOpcionais.Controls.Add(Me.chkAbono)
        Me.frOpcionais.Controls.Add(Me.chkAd13)
        Me.frOpcionais.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frOpcionais.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frOpcionais.Location = New System.Drawing.Point(276, 188)
        Me.frOpcionais.Name = "frOpcionais"
        Me.frOpcionais.Size = New System.Drawing.Size(133, 61)
        Me.frOpcionais.TabIndex = 22
        Me.frOpcionais.TabStop = False
        Me.frOpcionais.Text = "Opcionais"
        '
        'chkAbono
        '
        Me.chkAbono.BackColor = System.Drawing.SystemColors.Control
        Me.chkAbono.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAbono.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkAbono.Location = New System.Drawing.Point(8, 20)
        Me.chkAbono.Name = "chkAbono"
        Me.chkAbono.Size = New System.Drawing.Size(122, 16)
        Me.chkAbono.TabIndex = 24
        Me.chkAbono.Text = "Abono Pecuniário"
        Me.chkAbono.UseVisualStyleBackColor = False
        '
        'chkAd13
        '
        Me.chkAd13.BackColor = System.Drawing.SystemColors.Control
        Me.chkAd13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAd13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkAd13.Location = New System.Drawing.Point(8, 40)
        Me.chkAd13.Name = "chkAd13"
        Me.chkAd13.Size = New System.Drawing.Size(123, 16)
        Me.chkAd13.TabIndex = 23
        Me.chkAd13.Text = "Adiant. 13o. Salário"
        Me.chkAd13.UseVisualStyleBackColor = False
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.txDtFimAqs)
        Me.Frame1.Controls.Add(Me.txDtIniAqs)
        Me.Frame1.Controls.Add(Me.optPAQIncompleto_001)
        Me.Frame1.Controls.Add(Me.optPAQIncompleto_000)
        Me.Frame1.Controls.Add(Me.optPAQIncompleto_002)
        Me.Frame1.Controls.Add(Me.cmdProxPeriodo)
        Me.Frame1.Controls.Add(Me.Label4)
        Me.Frame1.Controls.Add(Me.Label3)
        Me.Frame1.Controls.Add(Me.Label20)
        Me.Frame1.Controls.Add(Me.Label21)
        Me.Frame1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(16, 68)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Size = New System.Drawing.Size(253, 181)
        Me.Frame1.TabIndex = 11
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "Período Aquisitivo"
        '
        'txDtFimAqs
        '
        Me.txDtFimAqs.Enabled = False
        Me.txDtFimAqs.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txDtFimAqs.Location = New System.Drawing.Point(164, 20)
        Me.txDtFimAqs.Name = "txDtFimAqs"
        Me.txDtFimAqs.Size = New System.Drawing.Size(77, 20)
        Me.txDtFimAqs.TabIndex = 17
        Me.txDtFimAqs.TabStop = False
        '
        'txDtIniAqs
        '
        Me.txDtIniAqs.Enabled = False
        Me.txDtIniAqs.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txDtIniAqs.Location = New System.Drawing.Point(48, 20)
        Me.txDtIniAqs.Name = "txDtIniAqs"
        Me.txDtIniAqs.Size = New System.Drawing.Size(77, 20)
        Me.txDtIniAqs.TabIndex = 16
        Me.txDtIniAqs.TabStop = False
        '
        'optPAQIncompleto_001
        '
        Me.optPAQIncompleto_001.BackColor = System.Drawing.SystemColors.Control
        Me.optPAQIncompleto_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optPAQIncompleto_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optPAQIncompleto_001.Location = New System.Drawing.Point(36, 108)
        Me.optPAQIncompleto_001.Name = "optPAQIncompleto_001"
        Me.optPAQIncompleto_001.Size = New System.Drawing.Size(162, 17)
        Me.optPAQIncompleto_001.TabIndex = 15
        Me.optPAQIncompleto_001.TabStop = True
        Me.optPAQIncompleto_001.Text = "Quita proporcionalmente"
        Me.optPAQIncompleto_001.UseVisualStyleBackColor = False
        '
        'optPAQIncompleto_000
        '
        Me.optPAQIncompleto_000.BackColor = System.Drawing.SystemColors.Control
        Me.optPAQIncompleto_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optPAQIncompleto_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optPAQIncompleto_000.Location = New System.Drawing.Point(36, 88)
        Me.optPAQIncompleto_000.Name = "optPAQIncompleto_000"
        Me.optPAQIncompleto_000.Size = New System.Drawing.Size(146, 17)
        Me.optPAQIncompleto_000.TabIndex = 14
        Me.optPAQIncompleto_000.TabStop = True
        Me.optPAQIncompleto_000.Text = "Trata como completo"
        Me.optPAQIncompleto_000.UseVisualStyleBackColor = False
        '
        'optPAQIncompleto_002
        '
        Me.optPAQIncompleto_002.BackColor = System.Drawing.SystemColors.Control
        Me.optPAQIncompleto_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optPAQIncompleto_002.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optPAQIncompleto_002.Location = New System.Drawing.Point(36, 128)
        Me.optPAQIncompleto_002.Name = "optPAQIncompleto_002"
        Me.optPAQIncompleto_002.Size = New System.Drawing.Size(214, 17)
        Me.optPAQIncompleto_002.TabIndex = 13
        Me.optPAQIncompleto_002.TabStop = True
        Me.optPAQIncompleto_002.Text = "Antecipa fruição p/ conta do Direito"
        Me.optPAQIncompleto_002.UseVisualStyleBackColor = False
        '
        'cmdProxPeriodo
        '
        Me.cmdProxPeriodo.BackColor = System.Drawing.SystemColors.Control
        Me.cmdProxPeriodo.Enabled = False
        Me.cmdProxPeriodo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdProxPeriodo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdProxPeriodo.Location = New System.Drawing.Point(39, 43)
        Me.cmdProxPeriodo.Name = "cmdProxPeriodo"
        Me.cmdProxPeriodo.Size = New System.Drawing.Size(206, 23)
        Me.cmdProxPeriodo.TabIndex = 12
        Me.cmdProxPeriodo.Text = "Programação Período Aquisitivo Futuro"
        Me.ToolTip1.SetToolTip(Me.cmdProxPeriodo, "Permite programar as férias de períodos aquisitivos futuros, posteriores ao perío" & _
                    "do aquisitivo em aberto.")
        Me.cmdProxPeriodo.UseVisualStyleBackColor = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(132, 23)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(29, 13)
        Me.Label4.TabIndex = 21
        Me.Label4.Text = "Final"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(11, 23)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(34, 13)
        Me.Label3.TabIndex = 20
        Me.Label3.Text = "Início"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.SystemColors.Control
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label20.Location = New System.Drawing.Point(16, 68)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(77, 13)
        Me.Label20.TabIndex = 19
        Me.Label20.Text = "Se incompleto:"
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.SystemColors.Control
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.Blue
        Me.Label21.Location = New System.Drawing.Point(16, 148)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(234, 26)
        Me.Label21.TabIndex = 18
        Me.Label21.Text = "Estes tratamentos devem estar previstos em Acordo Coletivo de Trabalho."
        '
        'frPeriodo
        '
        Me.frPeriodo.BackColor = System.Drawing.SystemColors.Control
        Me.frPeriodo.Controls.Add(Me.optPer_002)
        Me.frPeriodo.Controls.Add(Me.optPer_000)
        Me.frPeriodo.Controls.Add(Me.optPer_001)
        Me.frPeriodo.Controls.Add(Me.Label18)
        Me.frPeriodo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frPeriodo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frPeriodo.Location = New System.Drawing.Point(16, 12)
        Me.frPeriodo.Name = "frPeriodo"
        Me.frPeriodo.Size = New System.Drawing.Size(253, 52)
        Me.frPeriodo.TabIndex = 7
        Me.frPeriodo.TabStop = False
        Me.frPeriodo.Text = "Período"
        '
        'optPer_002
        '
        Me.optPer_002.BackColor = System.Drawing.SystemColors.Control
        Me.optPer_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optPer_002.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optPer_002.Location = New System.Drawing.Point(173, 28)
        Me.optPer_002.Name = "optPer_002"
        Me.optPer_002.Size = New System.Drawing.Size(76, 17)
        Me.optPer_002.TabIndex = 82
        Me.optPer_002.TabStop = True
        Me.optPer_002.Text = "&Terceiro"
        Me.optPer_002.UseVisualStyleBackColor = False
        '
        'optPer_000
        '
        Me.optPer_000.BackColor = System.Drawing.SystemColors.Control
        Me.optPer_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optPer_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optPer_000.Location = New System.Drawing.Point(13, 28)
        Me.optPer_000.Name = "optPer_000"
        Me.optPer_000.Size = New System.Drawing.Size(76, 17)
        Me.optPer_000.TabIndex = 9
        Me.optPer_000.TabStop = True
        Me.optPer_000.Text = "&Primeiro"
        Me.optPer_000.UseVisualStyleBackColor = False
        '
        'optPer_001
        '
        Me.optPer_001.BackColor = System.Drawing.SystemColors.Control
        Me.optPer_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optPer_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optPer_001.Location = New System.Drawing.Point(89, 28)
        Me.optPer_001.Name = "optPer_001"
        Me.optPer_001.Size = New System.Drawing.Size(80, 17)
        Me.optPer_001.TabIndex = 8
        Me.optPer_001.TabStop = True
        Me.optPer_001.Text = "S&egundo"
        Me.optPer_001.UseVisualStyleBackColor = False
        '
        'Label18
        '
        Me.Label18.Appearance = VBLibrary.VB6AppearanceConstants.Flat
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.SystemColors.Control
        Me.Label18.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Blue
        Me.Label18.Location = New System.Drawing.Point(12, 12)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(213, 13)
        Me.Label18.TabIndex = 10
        Me.Label18.Text = "Selecione um período para habilitar o botão"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.SystemColors.Control
        Me.Label19.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label19.Location = New System.Drawing.Point(458, 276)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(72, 13)
        Me.Label19.TabIndex = 67
        Me.Label19.Text = "C.H. Semanal"
        '
        'lblQHSemana
        '
        Me.lblQHSemana.BackColor = System.Drawing.SystemColors.Control
        Me.lblQHSemana.BorderStyle = VBLibrary.VB6BorderStyleConstants.FixedSingle
        Me.lblQHSemana.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblQHSemana.ForeColor = System.Drawing.Color.Red
        Me.lblQHSemana.Location = New System.Drawing.Point(536, 276)
        Me.lblQHSemana.Name = "lblQHSemana"
        Me.lblQHSemana.Size = New System.Drawing.Size(61, 17)
        Me.lblQHSemana.TabIndex = 66
        Me.lblQHSemana.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblJornada
        '
        Me.lblJornada.BackColor = System.Drawing.SystemColors.Control
        Me.lblJornada.BorderStyle = VBLibrary.VB6BorderStyleConstants.FixedSingle
        Me.lblJornada.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblJornada.ForeColor = System.Drawing.Color.Red
        Me.lblJornada.Location = New System.Drawing.Point(536, 256)
        Me.lblJornada.Name = "lblJornada"
        Me.lblJornada.Size = New System.Drawing.Size(61, 17)
        Me.lblJornada.TabIndex = 65
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(426, 256)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(105, 13)
        Me.Label1.TabIndex = 64
        Me.Label1.Text = "Jornada de Trabalho"
        '
        'lblDirReal
        '
        Me.lblDirReal.BackColor = System.Drawing.SystemColors.Control
        Me.lblDirReal.BorderStyle = VBLibrary.VB6BorderStyleConstants.FixedSingle
        Me.lblDirReal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDirReal.ForeColor = System.Drawing.Color.Red
        Me.lblDirReal.Location = New System.Drawing.Point(148, 292)
        Me.lblDirReal.Name = "lblDirReal"
        Me.lblDirReal.Size = New System.Drawing.Size(85, 17)
        Me.lblDirReal.TabIndex = 63
        Me.lblDirReal.Text = "Real:"
        '
        'lblDirPadrao
        '
        Me.lblDirPadrao.BackColor = System.Drawing.SystemColors.Control
        Me.lblDirPadrao.BorderStyle = VBLibrary.VB6BorderStyleConstants.FixedSingle
        Me.lblDirPadrao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDirPadrao.ForeColor = System.Drawing.Color.Black
        Me.lblDirPadrao.Location = New System.Drawing.Point(60, 292)
        Me.lblDirPadrao.Name = "lblDirPadrao"
        Me.lblDirPadrao.Size = New System.Drawing.Size(85, 17)
        Me.lblDirPadrao.TabIndex = 62
        Me.lblDirPadrao.Text = "Padrão: 30"
        '
        'Label17
        '
        Me.Label17.Appearance = VBLibrary.VB6AppearanceConstants.Flat
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.SystemColors.Window
        Me.Label17.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Blue
        Me.Label17.Location = New System.Drawing.Point(60, 316)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(73, 13)
        Me.Label17.TabIndex = 61
        Me.Label17.Text = "Dias de Saldo"
        '
        'Label15
        '
        Me.Label15.Appearance = VBLibrary.VB6AppearanceConstants.Flat
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.SystemColors.Window
        Me.Label15.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Blue
        Me.Label15.Location = New System.Drawing.Point(60, 276)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(67, 13)
        Me.Label15.TabIndex = 60
        Me.Label15.Text = "Período #1: "
        '
        'Label12
        '
        Me.Label12.Appearance = VBLibrary.VB6AppearanceConstants.Flat
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.SystemColors.Window
        Me.Label12.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Blue
        Me.Label12.Location = New System.Drawing.Point(20, 316)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(43, 13)
        Me.Label12.TabIndex = 59
        Me.Label12.Text = "Direito: "
        '
        'txAntec
        '
        Me.txAntec.BackColor = System.Drawing.SystemColors.Control
        Me.txAntec.BorderStyle = VBLibrary.VB6BorderStyleConstants.FixedSingle
        Me.txAntec.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txAntec.ForeColor = System.Drawing.Color.Red
        Me.txAntec.Location = New System.Drawing.Point(536, 216)
        Me.txAntec.Name = "txAntec"
        Me.txAntec.Size = New System.Drawing.Size(61, 17)
        Me.txAntec.TabIndex = 58
        Me.txAntec.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txSaldo
        '
        Me.txSaldo.BackColor = System.Drawing.SystemColors.Control
        Me.txSaldo.BorderStyle = VBLibrary.VB6BorderStyleConstants.FixedSingle
        Me.txSaldo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txSaldo.ForeColor = System.Drawing.Color.Red
        Me.txSaldo.Location = New System.Drawing.Point(536, 196)
        Me.txSaldo.Name = "txSaldo"
        Me.txSaldo.Size = New System.Drawing.Size(61, 17)
        Me.txSaldo.TabIndex = 57
        Me.txSaldo.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label14
        '
        Me.Label14.Appearance = VBLibrary.VB6AppearanceConstants.Flat
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.SystemColors.Window
        Me.Label14.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label14.Location = New System.Drawing.Point(438, 216)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(93, 13)
        Me.Label14.TabIndex = 56
        Me.Label14.Text = "Dias Antecipados:"
        '
        'Label13
        '
        Me.Label13.Appearance = VBLibrary.VB6AppearanceConstants.Flat
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.SystemColors.Window
        Me.Label13.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label13.Location = New System.Drawing.Point(454, 196)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(76, 13)
        Me.Label13.TabIndex = 55
        Me.Label13.Text = "Dias de Saldo:"
        '
        'txCompet
        '
        Me.txCompet.BackColor = System.Drawing.SystemColors.Control
        Me.txCompet.BorderStyle = VBLibrary.VB6BorderStyleConstants.FixedSingle
        Me.txCompet.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txCompet.ForeColor = System.Drawing.Color.Red
        Me.txCompet.Location = New System.Drawing.Point(536, 236)
        Me.txCompet.Name = "txCompet"
        Me.txCompet.Size = New System.Drawing.Size(61, 17)
        Me.txCompet.TabIndex = 54
        '
        'Label16
        '
        Me.Label16.Appearance = VBLibrary.VB6AppearanceConstants.Flat
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.SystemColors.Window
        Me.Label16.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label16.Location = New System.Drawing.Point(458, 236)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(72, 13)
        Me.Label16.TabIndex = 53
        Me.Label16.Text = "Competência:"
        '
        'SSTab1_TabPage1
        '
        Me.SSTab1_TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me.SSTab1_TabPage1.Controls.Add(Me.fraEdicaoLP)
        Me.SSTab1_TabPage1.Controls.Add(Me.chkAdiantamentoSalario)
        Me.SSTab1_TabPage1.Controls.Add(Me.fraAdiantamento)
        Me.SSTab1_TabPage1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab1_TabPage1.Location = New System.Drawing.Point(4, 24)
        Me.SSTab1_TabPage1.Name = "SSTab1_TabPage1"
        Me.SSTab1_TabPage1.Size = New System.Drawing.Size(606, 352)
        Me.SSTab1_TabPage1.TabIndex = 1
        Me.SSTab1_TabPage1.Text = "Dados de Adto. de Salário / Liberação de Licença Prêmio"
        '
        'fraEdicaoLP
        '
        Me.fraEdicaoLP.BackColor = System.Drawing.SystemColors.Control
        Me.fraEdicaoLP.Controls.Add(Me.picOk)
        Me.fraEdicaoLP.Controls.Add(Me.grCot)
        Me.fraEdicaoLP.Controls.Add(Me.Label28)
        Me.fraEdicaoLP.Controls.Add(Me.Label27)
        Me.fraEdicaoLP.Controls.Add(Me.Label26)
        Me.fraEdicaoLP.Controls.Add(Me.Label25)
        Me.fraEdicaoLP.Controls.Add(Me.lblAvisoLP)
        Me.fraEdicaoLP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraEdicaoLP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraEdicaoLP.Location = New System.Drawing.Point(8, 68)
        Me.fraEdicaoLP.Name = "fraEdicaoLP"
        Me.fraEdicaoLP.Size = New System.Drawing.Size(593, 281)
        Me.fraEdicaoLP.TabIndex = 71
        Me.fraEdicaoLP.TabStop = False
        Me.fraEdicaoLP.Text = "Opção de Licença Prêmio nas Férias"
        '
        'picOk
        '
        Me.picOk.Appearance = VBLibrary.VB6AppearanceConstants.Flat
        Me.picOk.BackColor = System.Drawing.SystemColors.Window
        Me.picOk.BackgroundImage = CType(resources.GetObject("picOk.BackgroundImage"), System.Drawing.Image)
        Me.picOk.BorderStyle = VBLibrary.VB6BorderStyleConstants.FixedSingle
        Me.picOk.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.picOk.ForeColor = System.Drawing.SystemColors.WindowText
        Me.picOk.Location = New System.Drawing.Point(552, 0)
        Me.picOk.Name = "picOk"
        Me.picOk.Size = New System.Drawing.Size(25, 17)
        Me.picOk.TabIndex = 80
        Me.picOk.Visible = False
        '
        'grCot
        '
        Me.grCot.AllowBigSelection = False
        Me.grCot.Appearance = VBLibrary.MSFlexGridLib.AppearanceSettings.flexFlat
        Me.grCot.BackColorBkg = System.Drawing.Color.Empty
        Me.grCot.BackColorFixed = System.Drawing.Color.Empty
        Me.grCot.BackColorSel = System.Drawing.Color.Empty
        Me.grCot.BorderStyle = VBLibrary.MSFlexGridLib.BorderStyleSettings.flexBorderNone
        Me.grCot.FixedCols = 0
        Me.grCot.FocusRect = VBLibrary.MSFlexGridLib.FocusRectSettings.flexFocusNone
        Me.grCot.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grCot.ForeColorFixed = System.Drawing.Color.Empty
        Me.grCot.ForeColorSel = System.Drawing.Color.Empty
        Me.grCot.FormatString = Nothing
        Me.grCot.GridColor = System.Drawing.Color.Empty
        Me.grCot.GridColorFixed = System.Drawing.Color.Empty
        Me.grCot.GridLines = VBLibrary.MSFlexGridLib.GridLineSettings.flexGridNone
        Me.grCot.GridLinesFixed = VBLibrary.MSFlexGridLib.GridLineSettings.flexGridNone
        Me.grCot.GridLineWidth = CType(0, Short)
        Me.grCot.HighLight = VBLibrary.MSFlexGridLib.HighLightSettings.flexHighlightNever
        Me.grCot.Location = New System.Drawing.Point(8, 56)
        Me.grCot.Name = "grCot"
        Me.grCot.Redraw = False
        Me.grCot.Size = New System.Drawing.Size(563, 103)
        Me.grCot.TabIndex = 79
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.BackColor = System.Drawing.SystemColors.Control
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label28.Location = New System.Drawing.Point(5, 40)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(235, 13)
        Me.Label28.TabIndex = 76
        Me.Label28.Text = "Período Aquisitivo da Licença Prêmio em Aberto"
        '
        'Label27
        '
        Me.Label27.BackColor = System.Drawing.SystemColors.Control
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label27.Location = New System.Drawing.Point(8, 229)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(582, 51)
        Me.Label27.TabIndex = 75
        Me.Label27.Text = resources.GetString("Label27.Text")
        '
        'Label26
        '
        Me.Label26.BackColor = System.Drawing.SystemColors.Control
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label26.Location = New System.Drawing.Point(8, 180)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(581, 44)
        Me.Label26.TabIndex = 74
        Me.Label26.Text = resources.GetString("Label26.Text")
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.BackColor = System.Drawing.SystemColors.Control
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label25.Location = New System.Drawing.Point(5, 164)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(65, 13)
        Me.Label25.TabIndex = 73
        Me.Label25.Text = "Observação"
        '
        'lblAvisoLP
        '
        Me.lblAvisoLP.BackColor = System.Drawing.SystemColors.Control
        Me.lblAvisoLP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAvisoLP.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblAvisoLP.Location = New System.Drawing.Point(1, 16)
        Me.lblAvisoLP.Name = "lblAvisoLP"
        Me.lblAvisoLP.Size = New System.Drawing.Size(590, 15)
        Me.lblAvisoLP.TabIndex = 72
        Me.lblAvisoLP.Text = "Tendo o direito Integral poderá optar pela conversão por 20% em Pecúnia de uma Lic" & _
            "ença Prêmio Integral de um Período"
        '
        'chkAdiantamentoSalario
        '
        Me.chkAdiantamentoSalario.BackColor = System.Drawing.SystemColors.Control
        Me.chkAdiantamentoSalario.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAdiantamentoSalario.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkAdiantamentoSalario.Location = New System.Drawing.Point(24, 12)
        Me.chkAdiantamentoSalario.Name = "chkAdiantamentoSalario"
        Me.chkAdiantamentoSalario.Size = New System.Drawing.Size(153, 17)
        Me.chkAdiantamentoSalario.TabIndex = 81
        Me.chkAdiantamentoSalario.Text = "Adto. de Salário nas Férias"
        Me.chkAdiantamentoSalario.UseVisualStyleBackColor = False
        '
        'fraAdiantamento
        '
        Me.fraAdiantamento.BackColor = System.Drawing.SystemColors.Control
        Me.fraAdiantamento.Controls.Add(Me.cbDescontoParcelas)
        Me.fraAdiantamento.Controls.Add(Me.txeCompetIniDesc)
        Me.fraAdiantamento.Controls.Add(Me.Label29)
        Me.fraAdiantamento.Controls.Add(Me.Label2)
        Me.fraAdiantamento.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraAdiantamento.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraAdiantamento.Location = New System.Drawing.Point(8, 12)
        Me.fraAdiantamento.Name = "fraAdiantamento"
        Me.fraAdiantamento.Size = New System.Drawing.Size(593, 57)
        Me.fraAdiantamento.TabIndex = 68
        Me.fraAdiantamento.TabStop = False
        '
        'cbDescontoParcelas
        '
        Me.cbDescontoParcelas.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbDescontoParcelas.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbDescontoParcelas.Location = New System.Drawing.Point(507, 23)
        Me.cbDescontoParcelas.Name = "cbDescontoParcelas"
        Me.cbDescontoParcelas.Size = New System.Drawing.Size(57, 21)
        Me.cbDescontoParcelas.Style = VBLibrary.VBRUN.ComboBoxConstants.vbComboDropDownList
        Me.cbDescontoParcelas.TabIndex = 69
        '
        'txeCompetIniDesc
        '
        Me.txeCompetIniDesc.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskExcludeLiterals
        Me.txeCompetIniDesc.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txeCompetIniDesc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txeCompetIniDesc.HidePromptOnLeave = True
        Me.txeCompetIniDesc.Location = New System.Drawing.Point(184, 24)
        Me.txeCompetIniDesc.Mask = "####\/##"
        Me.txeCompetIniDesc.Name = "txeCompetIniDesc"
        Me.txeCompetIniDesc.ResetOnPrompt = False
        Me.txeCompetIniDesc.ResetOnSpace = False
        Me.txeCompetIniDesc.Size = New System.Drawing.Size(65, 20)
        Me.txeCompetIniDesc.TabIndex = 78
        Me.txeCompetIniDesc.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.BackColor = System.Drawing.SystemColors.Control
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label29.Location = New System.Drawing.Point(29, 27)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(149, 13)
        Me.Label29.TabIndex = 77
        Me.Label29.Text = "Compet. para início desconto:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(269, 27)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(229, 13)
        Me.Label2.TabIndex = 70
        Me.Label2.Text = "Parcelas de desconto na Folha de Pagamento:"
        '
        'Line1
        '
        Me.Line1.BorderColor = System.Drawing.Color.Silver
        Me.Line1.Container = Me.fraEdicaoLP
        Me.Line1.Name = "Line1"
        Me.Line1.Name6 = "Line1"
        Me.Line1.ParentForm = Me
        Me.Line1.X1 = 1080
        Me.Line1.X2 = 8880
        Me.Line1.Y1 = 2520
        Me.Line1.Y2 = 2520
        '
        'f77FeriasProgrEdita
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BorderStyle = VBLibrary.VBRUN.FormBorderStyleConstants.vbFixedSingle
        Me.ClientSize = New System.Drawing.Size(626, 585)
        Me.Controls.Add(Me.CRTBAR1)
        Me.Controls.Add(Me.Picture1)
        Me.Controls.Add(Me.cmdEfetiva)
        Me.Controls.Add(Me.cmdIncProx)
        Me.Controls.Add(Me.CRMATR1)
        Me.Controls.Add(Me.SSTab1)
        Me.HelpContextID = 60203210
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(109, 76)
        Me.MaxButton = False
        Me.MinButton = False
        Me.MinimizeBox = False
        Me.Name = "f77FeriasProgrEdita"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Férias"
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Picture1.ResumeLayout(False)
        Me.Picture1.PerformLayout()
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CRMATR1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SSTab1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SSTab1.ResumeLayout(False)
        Me.SSTab1_TabPage0.ResumeLayout(False)
        Me.SSTab1_TabPage0.PerformLayout()
        Me.fraEstabilidade.ResumeLayout(False)
        Me.fraEstabilidade.PerformLayout()
        CType(Me.CRDater1_004, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frDiasConc.ResumeLayout(False)
        Me.frDiasConc.PerformLayout()
        CType(Me.CRDater1_003, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CRDater1_002, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CRDater1_001, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CRDater1_000, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frOpcionais.ResumeLayout(False)
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        Me.frPeriodo.ResumeLayout(False)
        Me.frPeriodo.PerformLayout()
        Me.SSTab1_TabPage1.ResumeLayout(False)
        Me.fraEdicaoLP.ResumeLayout(False)
        Me.fraEdicaoLP.PerformLayout()
        CType(Me.picOk, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grCot, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraAdiantamento.ResumeLayout(False)
        Me.fraAdiantamento.PerformLayout()
        CType(Me.Line1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

	End Sub
	#End Region 
End Class
