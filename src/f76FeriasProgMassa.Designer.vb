Imports VBLibrary

Partial Friend Class f76FeriasProgMassa
	Inherits VB6Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f76FeriasProgMassa))
        Me.Picture1 = New VB6PictureBox
        Me.lblTitulo = New VB6Label
        Me.Label96 = New VB6Label
        Me.List1 = New VB6CheckedListBox
        Me.cmdInicialParam = New VB6CommandButton
        Me.cmdDesmarcaTodos = New VB6CommandButton
        Me.cmdSelTodos = New VB6CommandButton
        Me.cmdInicialFiltros = New VB6CommandButton
        Me.cmdPrograma = New VB6CommandButton
        Me.cmdExecSelec = New VB6CommandButton
        Me.Frame1 = New VB6Frame
        Me.txArea = New VB6TextBox
        Me.cmdPList_011 = New VB6CommandButton
        Me.cbCondPA = New VB6ComboBox
        Me.cbFilial = New VB6ComboBox
        Me.cbTpPes = New VB6ComboBox
        Me.cmdPList_006 = New VB6CommandButton
        Me.txTpContr = New VB6TextBox
        Me.cbCond = New VB6ComboBox
        Me.cmdPList_007 = New VB6CommandButton
        Me.txLotacI = New VB6TextBox
        Me.cmdPList_008 = New VB6CommandButton
        Me.txLotacF = New VB6TextBox
        Me.cmdPList_009 = New VB6CommandButton
        Me.txCargoI = New VB6TextBox
        Me.cmdPList_010 = New VB6CommandButton
        Me.txCargoF = New VB6TextBox
        Me.txeDataAdmissao = New VB6MaskEdBox
        Me.txeDataInicioPA = New VB6MaskEdBox
        Me.lblArea = New VB6Label
        Me.Label23 = New VB6Label
        Me.Label27 = New VB6Label
        Me.Label1 = New VB6Label
        Me.Label6 = New VB6Label
        Me.Label11 = New VB6Label
        Me.Label13 = New VB6Label
        Me.Label10 = New VB6Label
        Me.Label8 = New VB6Label
        Me.Label17 = New VB6Label
        Me.Label12 = New VB6Label
        Me.SSTab1 = New VB6SSTab
        Me.SSTab1_TabPage0 = New System.Windows.Forms.TabPage
        Me.frPeriodo = New VB6Frame
        Me.optPer_002 = New VB6OptionButton
        Me.optPer_000 = New VB6OptionButton
        Me.optPer_001 = New VB6OptionButton
        Me.Frame3 = New VB6Frame
        Me.optPAQIncompleto_001 = New VB6OptionButton
        Me.optPAQIncompleto_000 = New VB6OptionButton
        Me.optPAQIncompleto_002 = New VB6OptionButton
        Me.Label21 = New VB6Label
        Me.Label14 = New VB6Label
        Me.SSTab1_TabPage1 = New System.Windows.Forms.TabPage
        Me.Label9 = New VB6Label
        Me.Label5 = New VB6Label
        Me.Label7 = New VB6Label
        Me.txDias = New VB6TextBox
        Me.txDiasAbono = New VB6TextBox
        Me.txDiasTotal = New VB6TextBox
        Me.frOpcionais = New VB6Frame
        Me.chkAbono = New VB6CheckBox
        Me.chkAd13 = New VB6CheckBox
        Me.SSTab1_TabPage2 = New System.Windows.Forms.TabPage
        Me.lblDiaSemRet = New VB6Label
        Me.lblDiaSemPag = New VB6Label
        Me.lblDiaSemFim = New VB6Label
        Me.lblDiaSemIni = New VB6Label
        Me.Label18 = New VB6Label
        Me.Label19 = New VB6Label
        Me.Label20 = New VB6Label
        Me.Label22 = New VB6Label
        Me.txeDtPagto = New VB6MaskEdBox
        Me.txeDtFimUsu = New VB6MaskEdBox
        Me.txeDtRet = New VB6MaskEdBox
        Me.txeDtIniUsu = New VB6MaskEdBox
        Me.SSTab1_TabPage3 = New System.Windows.Forms.TabPage
        Me.chkCalculoFixo = New VB6CheckBox
        Me.Frame2 = New VB6Frame
        Me.txIdProc = New VB6TextBox
        Me.Label16 = New VB6Label
        Me.Label2 = New VB6Label
        Me.PL1 = New CRPLst80.PL
        Me.CRTBAR1 = New CRToolBar80.CRTBAR
        Me.Label4 = New VB6Label
        Me.Label15 = New VB6Label
        Me.Label3 = New VB6Label
        Me.lblDirPadrao = New VB6Label
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Picture1.SuspendLayout()
        Me.Frame1.SuspendLayout()
        CType(Me.SSTab1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SSTab1.SuspendLayout()
        Me.SSTab1_TabPage0.SuspendLayout()
        Me.frPeriodo.SuspendLayout()
        Me.Frame3.SuspendLayout()
        Me.SSTab1_TabPage1.SuspendLayout()
        Me.frOpcionais.SuspendLayout()
        Me.SSTab1_TabPage2.SuspendLayout()
        Me.SSTab1_TabPage3.SuspendLayout()
        Me.Frame2.SuspendLayout()
        CType(Me.PL1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Picture1
        '
        Me.Picture1.AutoSize = True
        Me.Picture1.BackColor = System.Drawing.SystemColors.Window
        Me.Picture1.BorderStyle = VB6BorderStyleConstants.vbFixedSingle
        Me.Picture1.Controls.Add(Me.lblTitulo)
        Me.Picture1.Controls.Add(Me.Label96)
        Me.Picture1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Picture1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Picture1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Picture1.Location = New System.Drawing.Point(0, 0)
        Me.Picture1.Name = "Picture1"
        Me.Picture1.Size = New System.Drawing.Size(821, 49)
        Me.Picture1.TabIndex = 73
        '
        'lblTitulo
        '
        Me.lblTitulo.AutoSize = True
        Me.lblTitulo.BackColor = System.Drawing.SystemColors.Control
        Me.lblTitulo.BackStyle = VB6BackStyleConstants.vbTransparent
        Me.lblTitulo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitulo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTitulo.Location = New System.Drawing.Point(8, 4)
        Me.lblTitulo.Name = "lblTitulo"
        Me.lblTitulo.Size = New System.Drawing.Size(103, 13)
        Me.lblTitulo.TabIndex = 75
        Me.lblTitulo.Text = "Seleção Coletiva"
        '
        'Label96
        '
        Me.Label96.AutoSize = True
        Me.Label96.BackColor = System.Drawing.SystemColors.Control
        Me.Label96.BackStyle = VB6BackStyleConstants.vbTransparent
        Me.Label96.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label96.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label96.Location = New System.Drawing.Point(28, 24)
        Me.Label96.Name = "Label96"
        Me.Label96.Size = New System.Drawing.Size(273, 13)
        Me.Label96.TabIndex = 74
        Me.Label96.Text = "Rotina de seleção coletiva de colaboradores para férias."
        '
        'List1
        '
        Me.List1.CheckOnClick = True
        Me.List1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.List1.Location = New System.Drawing.Point(8, 92)
        Me.List1.Name = "List1"
        Me.List1.Size = New System.Drawing.Size(429, 424)
        Me.List1.TabIndex = 2
        '
        'cmdInicialParam
        '
        Me.cmdInicialParam.BackColor = System.Drawing.SystemColors.Control
        Me.cmdInicialParam.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdInicialParam.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdInicialParam.Location = New System.Drawing.Point(576, 548)
        Me.cmdInicialParam.Name = "cmdInicialParam"
        Me.cmdInicialParam.Size = New System.Drawing.Size(121, 25)
        Me.cmdInicialParam.TabIndex = 35
        Me.cmdInicialParam.Text = "Inicializa Parâmetros"
        Me.cmdInicialParam.UseVisualStyleBackColor = False
        '
        'cmdDesmarcaTodos
        '
        Me.cmdDesmarcaTodos.BackColor = System.Drawing.SystemColors.Control
        Me.cmdDesmarcaTodos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDesmarcaTodos.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDesmarcaTodos.Location = New System.Drawing.Point(244, 551)
        Me.cmdDesmarcaTodos.Name = "cmdDesmarcaTodos"
        Me.cmdDesmarcaTodos.Size = New System.Drawing.Size(133, 23)
        Me.cmdDesmarcaTodos.TabIndex = 34
        Me.cmdDesmarcaTodos.Text = "Desmarca Todos"
        Me.cmdDesmarcaTodos.UseVisualStyleBackColor = False
        '
        'cmdSelTodos
        '
        Me.cmdSelTodos.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSelTodos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSelTodos.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSelTodos.Location = New System.Drawing.Point(72, 551)
        Me.cmdSelTodos.Name = "cmdSelTodos"
        Me.cmdSelTodos.Size = New System.Drawing.Size(133, 23)
        Me.cmdSelTodos.TabIndex = 33
        Me.cmdSelTodos.Text = "Seleciona Todos"
        Me.cmdSelTodos.UseVisualStyleBackColor = False
        '
        'cmdInicialFiltros
        '
        Me.cmdInicialFiltros.BackColor = System.Drawing.SystemColors.Control
        Me.cmdInicialFiltros.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdInicialFiltros.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdInicialFiltros.Location = New System.Drawing.Point(599, 347)
        Me.cmdInicialFiltros.Name = "cmdInicialFiltros"
        Me.cmdInicialFiltros.Size = New System.Drawing.Size(107, 22)
        Me.cmdInicialFiltros.TabIndex = 32
        Me.cmdInicialFiltros.Text = "Inicializa Filtros"
        Me.cmdInicialFiltros.UseVisualStyleBackColor = False
        '
        'cmdPrograma
        '
        Me.cmdPrograma.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPrograma.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPrograma.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPrograma.Location = New System.Drawing.Point(700, 548)
        Me.cmdPrograma.Name = "cmdPrograma"
        Me.cmdPrograma.Size = New System.Drawing.Size(109, 25)
        Me.cmdPrograma.TabIndex = 27
        Me.cmdPrograma.Text = "Programa Férias"
        Me.cmdPrograma.UseVisualStyleBackColor = False
        '
        'cmdExecSelec
        '
        Me.cmdExecSelec.BackColor = System.Drawing.SystemColors.Control
        Me.cmdExecSelec.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdExecSelec.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdExecSelec.Location = New System.Drawing.Point(709, 347)
        Me.cmdExecSelec.Name = "cmdExecSelec"
        Me.cmdExecSelec.Size = New System.Drawing.Size(107, 22)
        Me.cmdExecSelec.TabIndex = 26
        Me.cmdExecSelec.Text = "Executa Seleção"
        Me.cmdExecSelec.UseVisualStyleBackColor = False
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.txArea)
        Me.Frame1.Controls.Add(Me.cmdPList_011)
        Me.Frame1.Controls.Add(Me.cbCondPA)
        Me.Frame1.Controls.Add(Me.cbFilial)
        Me.Frame1.Controls.Add(Me.cbTpPes)
        Me.Frame1.Controls.Add(Me.cmdPList_006)
        Me.Frame1.Controls.Add(Me.txTpContr)
        Me.Frame1.Controls.Add(Me.cbCond)
        Me.Frame1.Controls.Add(Me.cmdPList_007)
        Me.Frame1.Controls.Add(Me.txLotacI)
        Me.Frame1.Controls.Add(Me.cmdPList_008)
        Me.Frame1.Controls.Add(Me.txLotacF)
        Me.Frame1.Controls.Add(Me.cmdPList_009)
        Me.Frame1.Controls.Add(Me.txCargoI)
        Me.Frame1.Controls.Add(Me.cmdPList_010)
        Me.Frame1.Controls.Add(Me.txCargoF)
        Me.Frame1.Controls.Add(Me.txeDataAdmissao)
        Me.Frame1.Controls.Add(Me.txeDataInicioPA)
        Me.Frame1.Controls.Add(Me.lblArea)
        Me.Frame1.Controls.Add(Me.Label23)
        Me.Frame1.Controls.Add(Me.Label27)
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
        Me.Frame1.Location = New System.Drawing.Point(448, 86)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Size = New System.Drawing.Size(367, 257)
        Me.Frame1.TabIndex = 3
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "Filtros de Seleção "
        '
        'txArea
        '
        Me.txArea.Enabled = False
        Me.txArea.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txArea.Location = New System.Drawing.Point(9, 152)
        Me.txArea.MaxLength = 17
        Me.txArea.Name = "txArea"
        Me.txArea.Size = New System.Drawing.Size(117, 20)
        Me.txArea.TabIndex = 78
        '
        'cmdPList_011
        '
        Me.cmdPList_011.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPList_011.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPList_011.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPList_011.Location = New System.Drawing.Point(129, 151)
        Me.cmdPList_011.Name = "cmdPList_011"
        Me.cmdPList_011.Picture = CType(resources.GetObject("cmdPList_011.Picture"), System.Drawing.Image)
        Me.cmdPList_011.Size = New System.Drawing.Size(24, 22)
        Me.cmdPList_011.TabIndex = 77
        Me.cmdPList_011.Text = "..."
        Me.cmdPList_011.UseVisualStyleBackColor = False
        '
        'cbCondPA
        '
        Me.cbCondPA.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbCondPA.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbCondPA.Location = New System.Drawing.Point(9, 112)
        Me.cbCondPA.Name = "cbCondPA"
        Me.cbCondPA.Size = New System.Drawing.Size(117, 21)
        Me.cbCondPA.Style = VBRUN.ComboBoxConstants.vbComboDropdownList
        Me.cbCondPA.TabIndex = 36
        '
        'cbFilial
        '
        Me.cbFilial.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbFilial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbFilial.Location = New System.Drawing.Point(9, 32)
        Me.cbFilial.Name = "cbFilial"
        Me.cbFilial.Size = New System.Drawing.Size(207, 21)
        Me.cbFilial.Style = VBRUN.ComboBoxConstants.vbComboDropdownList
        Me.cbFilial.TabIndex = 16
        '
        'cbTpPes
        '
        Me.cbTpPes.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbTpPes.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbTpPes.Location = New System.Drawing.Point(228, 32)
        Me.cbTpPes.Name = "cbTpPes"
        Me.cbTpPes.Size = New System.Drawing.Size(129, 21)
        Me.cbTpPes.Style = VBRUN.ComboBoxConstants.vbComboDropdownList
        Me.cbTpPes.TabIndex = 15
        '
        'cmdPList_006
        '
        Me.cmdPList_006.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPList_006.DisabledPicture = CType(resources.GetObject("cmdPList_006.DisabledPicture"), System.Drawing.Image)
        Me.cmdPList_006.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPList_006.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPList_006.Location = New System.Drawing.Point(336, 72)
        Me.cmdPList_006.Name = "cmdPList_006"
        Me.cmdPList_006.Picture = CType(resources.GetObject("cmdPList_006.Picture"), System.Drawing.Image)
        Me.cmdPList_006.Size = New System.Drawing.Size(24, 22)
        Me.cmdPList_006.TabIndex = 14
        Me.cmdPList_006.Text = "..."
        Me.cmdPList_006.UseVisualStyleBackColor = False
        '
        'txTpContr
        '
        Me.txTpContr.BackColor = System.Drawing.Color.White
        Me.txTpContr.Enabled = False
        Me.txTpContr.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txTpContr.ForeColor = System.Drawing.Color.Black
        Me.txTpContr.Location = New System.Drawing.Point(228, 73)
        Me.txTpContr.Name = "txTpContr"
        Me.txTpContr.Size = New System.Drawing.Size(103, 20)
        Me.txTpContr.TabIndex = 13
        Me.txTpContr.Tag = "TIPCONTR"
        '
        'cbCond
        '
        Me.cbCond.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbCond.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbCond.Location = New System.Drawing.Point(9, 72)
        Me.cbCond.Name = "cbCond"
        Me.cbCond.Size = New System.Drawing.Size(117, 21)
        Me.cbCond.Style = VBRUN.ComboBoxConstants.vbComboDropdownList
        Me.cbCond.TabIndex = 12
        '
        'cmdPList_007
        '
        Me.cmdPList_007.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPList_007.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPList_007.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPList_007.Location = New System.Drawing.Point(158, 191)
        Me.cmdPList_007.Name = "cmdPList_007"
        Me.cmdPList_007.Picture = CType(resources.GetObject("cmdPList_007.Picture"), System.Drawing.Image)
        Me.cmdPList_007.Size = New System.Drawing.Size(24, 22)
        Me.cmdPList_007.TabIndex = 11
        Me.cmdPList_007.Text = "..."
        Me.cmdPList_007.UseVisualStyleBackColor = False
        '
        'txLotacI
        '
        Me.txLotacI.Enabled = False
        Me.txLotacI.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txLotacI.Location = New System.Drawing.Point(9, 192)
        Me.txLotacI.MaxLength = 17
        Me.txLotacI.Name = "txLotacI"
        Me.txLotacI.Size = New System.Drawing.Size(145, 20)
        Me.txLotacI.TabIndex = 10
        '
        'cmdPList_008
        '
        Me.cmdPList_008.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPList_008.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPList_008.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPList_008.Location = New System.Drawing.Point(337, 191)
        Me.cmdPList_008.Name = "cmdPList_008"
        Me.cmdPList_008.Picture = CType(resources.GetObject("cmdPList_008.Picture"), System.Drawing.Image)
        Me.cmdPList_008.Size = New System.Drawing.Size(24, 22)
        Me.cmdPList_008.TabIndex = 9
        Me.cmdPList_008.Text = "..."
        Me.cmdPList_008.UseVisualStyleBackColor = False
        '
        'txLotacF
        '
        Me.txLotacF.Enabled = False
        Me.txLotacF.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txLotacF.Location = New System.Drawing.Point(187, 192)
        Me.txLotacF.MaxLength = 17
        Me.txLotacF.Name = "txLotacF"
        Me.txLotacF.Size = New System.Drawing.Size(145, 20)
        Me.txLotacF.TabIndex = 8
        '
        'cmdPList_009
        '
        Me.cmdPList_009.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPList_009.DisabledPicture = CType(resources.GetObject("cmdPList_009.DisabledPicture"), System.Drawing.Image)
        Me.cmdPList_009.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPList_009.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPList_009.Location = New System.Drawing.Point(158, 229)
        Me.cmdPList_009.Name = "cmdPList_009"
        Me.cmdPList_009.Picture = CType(resources.GetObject("cmdPList_009.Picture"), System.Drawing.Image)
        Me.cmdPList_009.Size = New System.Drawing.Size(24, 22)
        Me.cmdPList_009.TabIndex = 7
        Me.cmdPList_009.TabStop = False
        Me.cmdPList_009.Text = "..."
        Me.cmdPList_009.UseVisualStyleBackColor = False
        '
        'txCargoI
        '
        Me.txCargoI.Enabled = False
        Me.txCargoI.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txCargoI.Location = New System.Drawing.Point(9, 230)
        Me.txCargoI.Name = "txCargoI"
        Me.txCargoI.Size = New System.Drawing.Size(145, 20)
        Me.txCargoI.TabIndex = 6
        Me.txCargoI.TabStop = False
        '
        'cmdPList_010
        '
        Me.cmdPList_010.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPList_010.DisabledPicture = CType(resources.GetObject("cmdPList_010.DisabledPicture"), System.Drawing.Image)
        Me.cmdPList_010.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPList_010.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPList_010.Location = New System.Drawing.Point(337, 229)
        Me.cmdPList_010.Name = "cmdPList_010"
        Me.cmdPList_010.Picture = CType(resources.GetObject("cmdPList_010.Picture"), System.Drawing.Image)
        Me.cmdPList_010.Size = New System.Drawing.Size(24, 22)
        Me.cmdPList_010.TabIndex = 5
        Me.cmdPList_010.TabStop = False
        Me.cmdPList_010.Text = "..."
        Me.cmdPList_010.UseVisualStyleBackColor = False
        '
        'txCargoF
        '
        Me.txCargoF.Enabled = False
        Me.txCargoF.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txCargoF.Location = New System.Drawing.Point(187, 230)
        Me.txCargoF.Name = "txCargoF"
        Me.txCargoF.Size = New System.Drawing.Size(145, 20)
        Me.txCargoF.TabIndex = 4
        Me.txCargoF.TabStop = False
        '
        'txeDataAdmissao
        '
        Me.txeDataAdmissao.AllowPromptAsInput = False
        Me.txeDataAdmissao.ClipMode = MSMask.ClipModeConstants.mskExcludeLiterals
        Me.txeDataAdmissao.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txeDataAdmissao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txeDataAdmissao.HidePromptOnLeave = True
        Me.txeDataAdmissao.Location = New System.Drawing.Point(136, 72)
        Me.txeDataAdmissao.Mask = "##/##/####"
        Me.txeDataAdmissao.Name = "txeDataAdmissao"
        Me.txeDataAdmissao.ResetOnPrompt = False
        Me.txeDataAdmissao.ResetOnSpace = False
        Me.txeDataAdmissao.Size = New System.Drawing.Size(81, 20)
        Me.txeDataAdmissao.TabIndex = 17
        Me.txeDataAdmissao.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'txeDataInicioPA
        '
        Me.txeDataInicioPA.AllowPromptAsInput = False
        Me.txeDataInicioPA.ClipMode = MSMask.ClipModeConstants.mskExcludeLiterals
        Me.txeDataInicioPA.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txeDataInicioPA.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txeDataInicioPA.HidePromptOnLeave = True
        Me.txeDataInicioPA.Location = New System.Drawing.Point(136, 112)
        Me.txeDataInicioPA.Mask = "##/##/####"
        Me.txeDataInicioPA.Name = "txeDataInicioPA"
        Me.txeDataInicioPA.ResetOnPrompt = False
        Me.txeDataInicioPA.ResetOnSpace = False
        Me.txeDataInicioPA.Size = New System.Drawing.Size(81, 20)
        Me.txeDataInicioPA.TabIndex = 37
        Me.txeDataInicioPA.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'lblArea
        '
        Me.lblArea.BackColor = System.Drawing.SystemColors.Control
        Me.lblArea.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblArea.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblArea.Location = New System.Drawing.Point(156, 154)
        Me.lblArea.Name = "lblArea"
        Me.lblArea.Size = New System.Drawing.Size(197, 17)
        Me.lblArea.TabIndex = 80
        Me.lblArea.Text = "lblArea"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.BackColor = System.Drawing.SystemColors.Control
        Me.Label23.BackStyle = VB6BackStyleConstants.vbTransparent
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label23.Location = New System.Drawing.Point(7, 136)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(88, 13)
        Me.Label23.TabIndex = 79
        Me.Label23.Text = "Área da Empresa"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.BackColor = System.Drawing.SystemColors.Control
        Me.Label27.BackStyle = VB6BackStyleConstants.vbTransparent
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label27.Location = New System.Drawing.Point(6, 96)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(93, 13)
        Me.Label27.TabIndex = 38
        Me.Label27.Text = "Período Aquisitivo"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.BackStyle = VB6BackStyleConstants.vbTransparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(7, 56)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(52, 13)
        Me.Label1.TabIndex = 25
        Me.Label1.Text = "Admissão"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.BackStyle = VB6BackStyleConstants.vbTransparent
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(6, 16)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(27, 13)
        Me.Label6.TabIndex = 24
        Me.Label6.Text = "Filial"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.SystemColors.Control
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(225, 16)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(81, 13)
        Me.Label11.TabIndex = 23
        Me.Label11.Text = "Tipo de Pessoa"
        '
        'Label13
        '
        Me.Label13.Appearance = VB6AppearanceConstants.vbFlat
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.SystemColors.Window
        Me.Label13.BackStyle = VB6BackStyleConstants.vbTransparent
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label13.Location = New System.Drawing.Point(225, 57)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(86, 13)
        Me.Label13.TabIndex = 22
        Me.Label13.Text = "Tipo de Contrato"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.SystemColors.Control
        Me.Label10.BackStyle = VB6BackStyleConstants.vbTransparent
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(9, 176)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(76, 13)
        Me.Label10.TabIndex = 21
        Me.Label10.Text = "Lotação Inicial"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.BackStyle = VB6BackStyleConstants.vbTransparent
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(184, 176)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(71, 13)
        Me.Label8.TabIndex = 20
        Me.Label8.Text = "Lotação Final"
        '
        'Label17
        '
        Me.Label17.Appearance = VB6AppearanceConstants.vbFlat
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.SystemColors.Window
        Me.Label17.BackStyle = VB6BackStyleConstants.vbTransparent
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label17.Location = New System.Drawing.Point(8, 214)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(65, 13)
        Me.Label17.TabIndex = 19
        Me.Label17.Text = "Cargo Inicial"
        '
        'Label12
        '
        Me.Label12.Appearance = VB6AppearanceConstants.vbFlat
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.SystemColors.Window
        Me.Label12.BackStyle = VB6BackStyleConstants.vbTransparent
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label12.Location = New System.Drawing.Point(185, 214)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(60, 13)
        Me.Label12.TabIndex = 18
        Me.Label12.Text = "Cargo Final"
        '
        'SSTab1
        '
        Me.SSTab1.Controls.Add(Me.SSTab1_TabPage0)
        Me.SSTab1.Controls.Add(Me.SSTab1_TabPage1)
        Me.SSTab1.Controls.Add(Me.SSTab1_TabPage2)
        Me.SSTab1.Controls.Add(Me.SSTab1_TabPage3)
        Me.SSTab1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab1.ItemSize = New System.Drawing.Size(62, 20)
        Me.SSTab1.Location = New System.Drawing.Point(448, 372)
        Me.SSTab1.Multiline = True
        Me.SSTab1.Name = "SSTab1"
        Me.SSTab1.SelectedIndex = 0
        Me.SSTab1.ShowToolTips = True
        Me.SSTab1.Size = New System.Drawing.Size(371, 145)
        Me.SSTab1.SizeMode = System.Windows.Forms.TabSizeMode.FillToRight
        Me.SSTab1.Tab = 0
        Me.SSTab1.TabCaptionAlignment = System.Drawing.StringAlignment.Center
        Me.SSTab1.TabIndex = 0
        Me.SSTab1.TabMaxWidth = 0.0!
        '
        'SSTab1_TabPage0
        '
        Me.SSTab1_TabPage0.BackColor = System.Drawing.SystemColors.Control
        Me.SSTab1_TabPage0.Controls.Add(Me.frPeriodo)
        Me.SSTab1_TabPage0.Controls.Add(Me.Frame3)
        Me.SSTab1_TabPage0.Controls.Add(Me.Label14)
        Me.SSTab1_TabPage0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab1_TabPage0.Location = New System.Drawing.Point(4, 24)
        Me.SSTab1_TabPage0.Name = "SSTab1_TabPage0"
        Me.SSTab1_TabPage0.Size = New System.Drawing.Size(363, 117)
        Me.SSTab1_TabPage0.TabIndex = 0
        Me.SSTab1_TabPage0.Text = "Período"
        '
        'frPeriodo
        '
        Me.frPeriodo.BackColor = System.Drawing.SystemColors.Control
        Me.frPeriodo.Controls.Add(Me.optPer_002)
        Me.frPeriodo.Controls.Add(Me.optPer_000)
        Me.frPeriodo.Controls.Add(Me.optPer_001)
        Me.frPeriodo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frPeriodo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frPeriodo.Location = New System.Drawing.Point(237, 9)
        Me.frPeriodo.Name = "frPeriodo"
        Me.frPeriodo.Size = New System.Drawing.Size(119, 101)
        Me.frPeriodo.TabIndex = 43
        Me.frPeriodo.TabStop = False
        Me.frPeriodo.Text = "Período Programado"
        '
        'optPer_002
        '
        Me.optPer_002.BackColor = System.Drawing.SystemColors.Control
        Me.optPer_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optPer_002.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optPer_002.Location = New System.Drawing.Point(20, 72)
        Me.optPer_002.Name = "optPer_002"
        Me.optPer_002.Size = New System.Drawing.Size(79, 17)
        Me.optPer_002.TabIndex = 81
        Me.optPer_002.TabStop = True
        Me.optPer_002.Text = "&Terceiro"
        Me.optPer_002.UseVisualStyleBackColor = False
        '
        'optPer_000
        '
        Me.optPer_000.BackColor = System.Drawing.SystemColors.Control
        Me.optPer_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optPer_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optPer_000.Location = New System.Drawing.Point(20, 24)
        Me.optPer_000.Name = "optPer_000"
        Me.optPer_000.Size = New System.Drawing.Size(95, 17)
        Me.optPer_000.TabIndex = 41
        Me.optPer_000.TabStop = True
        Me.optPer_000.Text = "&Primeiro"
        Me.optPer_000.UseVisualStyleBackColor = False
        '
        'optPer_001
        '
        Me.optPer_001.BackColor = System.Drawing.SystemColors.Control
        Me.optPer_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optPer_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optPer_001.Location = New System.Drawing.Point(20, 48)
        Me.optPer_001.Name = "optPer_001"
        Me.optPer_001.Size = New System.Drawing.Size(79, 17)
        Me.optPer_001.TabIndex = 40
        Me.optPer_001.TabStop = True
        Me.optPer_001.Text = "S&egundo"
        Me.optPer_001.UseVisualStyleBackColor = False
        '
        'Frame3
        '
        Me.Frame3.BackColor = System.Drawing.SystemColors.Control
        Me.Frame3.Controls.Add(Me.optPAQIncompleto_001)
        Me.Frame3.Controls.Add(Me.optPAQIncompleto_000)
        Me.Frame3.Controls.Add(Me.optPAQIncompleto_002)
        Me.Frame3.Controls.Add(Me.Label21)
        Me.Frame3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame3.Location = New System.Drawing.Point(6, 9)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.Size = New System.Drawing.Size(225, 101)
        Me.Frame3.TabIndex = 42
        Me.Frame3.TabStop = False
        Me.Frame3.Text = "Período Aquisitivo Incompleto"
        '
        'optPAQIncompleto_001
        '
        Me.optPAQIncompleto_001.BackColor = System.Drawing.SystemColors.Control
        Me.optPAQIncompleto_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optPAQIncompleto_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optPAQIncompleto_001.Location = New System.Drawing.Point(5, 32)
        Me.optPAQIncompleto_001.Name = "optPAQIncompleto_001"
        Me.optPAQIncompleto_001.Size = New System.Drawing.Size(158, 16)
        Me.optPAQIncompleto_001.TabIndex = 45
        Me.optPAQIncompleto_001.TabStop = True
        Me.optPAQIncompleto_001.Text = "Quita proporcionalmente"
        Me.optPAQIncompleto_001.UseVisualStyleBackColor = False
        '
        'optPAQIncompleto_000
        '
        Me.optPAQIncompleto_000.BackColor = System.Drawing.SystemColors.Control
        Me.optPAQIncompleto_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optPAQIncompleto_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optPAQIncompleto_000.Location = New System.Drawing.Point(5, 15)
        Me.optPAQIncompleto_000.Name = "optPAQIncompleto_000"
        Me.optPAQIncompleto_000.Size = New System.Drawing.Size(142, 16)
        Me.optPAQIncompleto_000.TabIndex = 44
        Me.optPAQIncompleto_000.TabStop = True
        Me.optPAQIncompleto_000.Text = "Trata como completo"
        Me.optPAQIncompleto_000.UseVisualStyleBackColor = False
        '
        'optPAQIncompleto_002
        '
        Me.optPAQIncompleto_002.BackColor = System.Drawing.SystemColors.Control
        Me.optPAQIncompleto_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optPAQIncompleto_002.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optPAQIncompleto_002.Location = New System.Drawing.Point(5, 49)
        Me.optPAQIncompleto_002.Name = "optPAQIncompleto_002"
        Me.optPAQIncompleto_002.Size = New System.Drawing.Size(215, 17)
        Me.optPAQIncompleto_002.TabIndex = 43
        Me.optPAQIncompleto_002.TabStop = True
        Me.optPAQIncompleto_002.Text = "Antecipa fruição p/ conta do Direito"
        Me.optPAQIncompleto_002.UseVisualStyleBackColor = False
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.SystemColors.Control
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.Blue
        Me.Label21.Location = New System.Drawing.Point(1, 69)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(221, 30)
        Me.Label21.TabIndex = 46
        Me.Label21.Text = "Estes tratamentos devem estar previstos em Acordo Coletivo de Trabalho."
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.SystemColors.Control
        Me.Label14.BackStyle = VB6BackStyleConstants.vbTransparent
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Location = New System.Drawing.Point(-192, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(99, 13)
        Me.Label14.TabIndex = 1
        Me.Label14.Text = "Causa da Rescisão"
        '
        'SSTab1_TabPage1
        '
        Me.SSTab1_TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me.SSTab1_TabPage1.Controls.Add(Me.Label9)
        Me.SSTab1_TabPage1.Controls.Add(Me.Label5)
        Me.SSTab1_TabPage1.Controls.Add(Me.Label7)
        Me.SSTab1_TabPage1.Controls.Add(Me.txDias)
        Me.SSTab1_TabPage1.Controls.Add(Me.txDiasAbono)
        Me.SSTab1_TabPage1.Controls.Add(Me.txDiasTotal)
        Me.SSTab1_TabPage1.Controls.Add(Me.frOpcionais)
        Me.SSTab1_TabPage1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab1_TabPage1.Location = New System.Drawing.Point(4, 24)
        Me.SSTab1_TabPage1.Name = "SSTab1_TabPage1"
        Me.SSTab1_TabPage1.Size = New System.Drawing.Size(363, 117)
        Me.SSTab1_TabPage1.TabIndex = 1
        Me.SSTab1_TabPage1.Text = "Dias de Férias"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.SystemColors.Control
        Me.Label9.BackStyle = VB6BackStyleConstants.vbTransparent
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(43, 51)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(82, 13)
        Me.Label9.TabIndex = 56
        Me.Label9.Text = "Dias Usufruição"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.BackStyle = VB6BackStyleConstants.vbTransparent
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(63, 75)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(62, 13)
        Me.Label5.TabIndex = 57
        Me.Label5.Text = "Dias Abono"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.BackStyle = VB6BackStyleConstants.vbTransparent
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(11, 19)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(74, 13)
        Me.Label7.TabIndex = 58
        Me.Label7.Text = "Dias de Férias"
        '
        'txDias
        '
        Me.txDias.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txDias.Location = New System.Drawing.Point(128, 48)
        Me.txDias.Name = "txDias"
        Me.txDias.Size = New System.Drawing.Size(41, 20)
        Me.txDias.TabIndex = 52
        '
        'txDiasAbono
        '
        Me.txDiasAbono.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txDiasAbono.Location = New System.Drawing.Point(128, 72)
        Me.txDiasAbono.Name = "txDiasAbono"
        Me.txDiasAbono.Size = New System.Drawing.Size(41, 20)
        Me.txDiasAbono.TabIndex = 53
        '
        'txDiasTotal
        '
        Me.txDiasTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txDiasTotal.Location = New System.Drawing.Point(88, 16)
        Me.txDiasTotal.Name = "txDiasTotal"
        Me.txDiasTotal.Size = New System.Drawing.Size(41, 20)
        Me.txDiasTotal.TabIndex = 51
        '
        'frOpcionais
        '
        Me.frOpcionais.BackColor = System.Drawing.SystemColors.Control
        Me.frOpcionais.Controls.Add(Me.chkAbono)
        Me.frOpcionais.Controls.Add(Me.chkAd13)
        Me.frOpcionais.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frOpcionais.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frOpcionais.Location = New System.Drawing.Point(192, 8)
        Me.frOpcionais.Name = "frOpcionais"
        Me.frOpcionais.Size = New System.Drawing.Size(157, 85)
        Me.frOpcionais.TabIndex = 59
        Me.frOpcionais.TabStop = False
        Me.frOpcionais.Text = "Opcionais"
        '
        'chkAbono
        '
        Me.chkAbono.BackColor = System.Drawing.SystemColors.Control
        Me.chkAbono.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAbono.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkAbono.Location = New System.Drawing.Point(8, 28)
        Me.chkAbono.Name = "chkAbono"
        Me.chkAbono.Size = New System.Drawing.Size(131, 15)
        Me.chkAbono.TabIndex = 54
        Me.chkAbono.Text = "Abono Pecuniário"
        Me.chkAbono.UseVisualStyleBackColor = False
        '
        'chkAd13
        '
        Me.chkAd13.BackColor = System.Drawing.SystemColors.Control
        Me.chkAd13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAd13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkAd13.Location = New System.Drawing.Point(8, 60)
        Me.chkAd13.Name = "chkAd13"
        Me.chkAd13.Size = New System.Drawing.Size(142, 17)
        Me.chkAd13.TabIndex = 55
        Me.chkAd13.Text = "Adiant. 13o. Salário"
        Me.chkAd13.UseVisualStyleBackColor = False
        '
        'SSTab1_TabPage2
        '
        Me.SSTab1_TabPage2.BackColor = System.Drawing.SystemColors.Control
        Me.SSTab1_TabPage2.Controls.Add(Me.lblDiaSemRet)
        Me.SSTab1_TabPage2.Controls.Add(Me.lblDiaSemPag)
        Me.SSTab1_TabPage2.Controls.Add(Me.lblDiaSemFim)
        Me.SSTab1_TabPage2.Controls.Add(Me.lblDiaSemIni)
        Me.SSTab1_TabPage2.Controls.Add(Me.Label18)
        Me.SSTab1_TabPage2.Controls.Add(Me.Label19)
        Me.SSTab1_TabPage2.Controls.Add(Me.Label20)
        Me.SSTab1_TabPage2.Controls.Add(Me.Label22)
        Me.SSTab1_TabPage2.Controls.Add(Me.txeDtPagto)
        Me.SSTab1_TabPage2.Controls.Add(Me.txeDtFimUsu)
        Me.SSTab1_TabPage2.Controls.Add(Me.txeDtRet)
        Me.SSTab1_TabPage2.Controls.Add(Me.txeDtIniUsu)
        Me.SSTab1_TabPage2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab1_TabPage2.Location = New System.Drawing.Point(4, 24)
        Me.SSTab1_TabPage2.Name = "SSTab1_TabPage2"
        Me.SSTab1_TabPage2.Size = New System.Drawing.Size(363, 117)
        Me.SSTab1_TabPage2.TabIndex = 2
        Me.SSTab1_TabPage2.Text = "Datas"
        '
        'lblDiaSemRet
        '
        Me.lblDiaSemRet.BackColor = System.Drawing.SystemColors.Control
        Me.lblDiaSemRet.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDiaSemRet.ForeColor = System.Drawing.Color.Blue
        Me.lblDiaSemRet.Location = New System.Drawing.Point(145, 91)
        Me.lblDiaSemRet.Name = "lblDiaSemRet"
        Me.lblDiaSemRet.Size = New System.Drawing.Size(154, 13)
        Me.lblDiaSemRet.TabIndex = 64
        Me.lblDiaSemRet.Text = "Dia da Semana"
        '
        'lblDiaSemPag
        '
        Me.lblDiaSemPag.BackColor = System.Drawing.SystemColors.Control
        Me.lblDiaSemPag.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDiaSemPag.ForeColor = System.Drawing.Color.Blue
        Me.lblDiaSemPag.Location = New System.Drawing.Point(145, 67)
        Me.lblDiaSemPag.Name = "lblDiaSemPag"
        Me.lblDiaSemPag.Size = New System.Drawing.Size(150, 13)
        Me.lblDiaSemPag.TabIndex = 65
        Me.lblDiaSemPag.Text = "Dia da Semana"
        '
        'lblDiaSemFim
        '
        Me.lblDiaSemFim.BackColor = System.Drawing.SystemColors.Control
        Me.lblDiaSemFim.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDiaSemFim.ForeColor = System.Drawing.Color.Blue
        Me.lblDiaSemFim.Location = New System.Drawing.Point(145, 43)
        Me.lblDiaSemFim.Name = "lblDiaSemFim"
        Me.lblDiaSemFim.Size = New System.Drawing.Size(154, 13)
        Me.lblDiaSemFim.TabIndex = 66
        Me.lblDiaSemFim.Text = "Dia da Semana"
        '
        'lblDiaSemIni
        '
        Me.lblDiaSemIni.BackColor = System.Drawing.SystemColors.Control
        Me.lblDiaSemIni.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDiaSemIni.ForeColor = System.Drawing.Color.Blue
        Me.lblDiaSemIni.Location = New System.Drawing.Point(145, 19)
        Me.lblDiaSemIni.Name = "lblDiaSemIni"
        Me.lblDiaSemIni.Size = New System.Drawing.Size(154, 13)
        Me.lblDiaSemIni.TabIndex = 67
        Me.lblDiaSemIni.Text = "Segunda-feira, feriado"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.SystemColors.Control
        Me.Label18.BackStyle = VB6BackStyleConstants.vbTransparent
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label18.Location = New System.Drawing.Point(23, 19)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(34, 13)
        Me.Label18.TabIndex = 68
        Me.Label18.Text = "Início"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.SystemColors.Control
        Me.Label19.BackStyle = VB6BackStyleConstants.vbTransparent
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label19.Location = New System.Drawing.Point(34, 43)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(23, 13)
        Me.Label19.TabIndex = 69
        Me.Label19.Text = "Fim"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.SystemColors.Control
        Me.Label20.BackStyle = VB6BackStyleConstants.vbTransparent
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label20.Location = New System.Drawing.Point(12, 91)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(45, 13)
        Me.Label20.TabIndex = 70
        Me.Label20.Text = "Retorno"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.BackColor = System.Drawing.SystemColors.Control
        Me.Label22.BackStyle = VB6BackStyleConstants.vbTransparent
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label22.Location = New System.Drawing.Point(22, 67)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(35, 13)
        Me.Label22.TabIndex = 71
        Me.Label22.Text = "Pagto"
        '
        'txeDtPagto
        '
        Me.txeDtPagto.AllowPromptAsInput = False
        Me.txeDtPagto.ClipMode = MSMask.ClipModeConstants.mskExcludeLiterals
        Me.txeDtPagto.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txeDtPagto.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txeDtPagto.HidePromptOnLeave = True
        Me.txeDtPagto.Location = New System.Drawing.Point(60, 64)
        Me.txeDtPagto.Name = "txeDtPagto"
        Me.txeDtPagto.ResetOnPrompt = False
        Me.txeDtPagto.ResetOnSpace = False
        Me.txeDtPagto.Size = New System.Drawing.Size(81, 20)
        Me.txeDtPagto.TabIndex = 62
        Me.txeDtPagto.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.ToolTip1.SetToolTip(Me.txeDtPagto, "Tecle 'F2' para abrir o calendário")
        '
        'txeDtFimUsu
        '
        Me.txeDtFimUsu.AllowPromptAsInput = False
        Me.txeDtFimUsu.ClipMode = MSMask.ClipModeConstants.mskExcludeLiterals
        Me.txeDtFimUsu.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txeDtFimUsu.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txeDtFimUsu.HidePromptOnLeave = True
        Me.txeDtFimUsu.Location = New System.Drawing.Point(60, 40)
        Me.txeDtFimUsu.Name = "txeDtFimUsu"
        Me.txeDtFimUsu.ResetOnPrompt = False
        Me.txeDtFimUsu.ResetOnSpace = False
        Me.txeDtFimUsu.Size = New System.Drawing.Size(81, 20)
        Me.txeDtFimUsu.TabIndex = 61
        Me.txeDtFimUsu.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.ToolTip1.SetToolTip(Me.txeDtFimUsu, "Tecle 'F2' para abrir o calendário")
        '
        'txeDtRet
        '
        Me.txeDtRet.AllowPromptAsInput = False
        Me.txeDtRet.ClipMode = MSMask.ClipModeConstants.mskExcludeLiterals
        Me.txeDtRet.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txeDtRet.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txeDtRet.HidePromptOnLeave = True
        Me.txeDtRet.Location = New System.Drawing.Point(60, 88)
        Me.txeDtRet.Name = "txeDtRet"
        Me.txeDtRet.ResetOnPrompt = False
        Me.txeDtRet.ResetOnSpace = False
        Me.txeDtRet.Size = New System.Drawing.Size(81, 20)
        Me.txeDtRet.TabIndex = 63
        Me.txeDtRet.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.ToolTip1.SetToolTip(Me.txeDtRet, "Tecle 'F2' para abrir o calendário")
        '
        'txeDtIniUsu
        '
        Me.txeDtIniUsu.AllowPromptAsInput = False
        Me.txeDtIniUsu.ClipMode = MSMask.ClipModeConstants.mskExcludeLiterals
        Me.txeDtIniUsu.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txeDtIniUsu.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txeDtIniUsu.HidePromptOnLeave = True
        Me.txeDtIniUsu.Location = New System.Drawing.Point(60, 16)
        Me.txeDtIniUsu.Name = "txeDtIniUsu"
        Me.txeDtIniUsu.ResetOnPrompt = False
        Me.txeDtIniUsu.ResetOnSpace = False
        Me.txeDtIniUsu.Size = New System.Drawing.Size(81, 20)
        Me.txeDtIniUsu.TabIndex = 60
        Me.txeDtIniUsu.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.ToolTip1.SetToolTip(Me.txeDtIniUsu, "Tecle 'F2' para abrir o calendário")
        '
        'SSTab1_TabPage3
        '
        Me.SSTab1_TabPage3.BackColor = System.Drawing.SystemColors.Control
        Me.SSTab1_TabPage3.Controls.Add(Me.chkCalculoFixo)
        Me.SSTab1_TabPage3.Controls.Add(Me.Frame2)
        Me.SSTab1_TabPage3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab1_TabPage3.Location = New System.Drawing.Point(4, 24)
        Me.SSTab1_TabPage3.Name = "SSTab1_TabPage3"
        Me.SSTab1_TabPage3.Size = New System.Drawing.Size(363, 117)
        Me.SSTab1_TabPage3.TabIndex = 3
        Me.SSTab1_TabPage3.Text = "Identificação"
        '
        'chkCalculoFixo
        '
        Me.chkCalculoFixo.BackColor = System.Drawing.SystemColors.Control
        Me.chkCalculoFixo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkCalculoFixo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkCalculoFixo.Location = New System.Drawing.Point(20, 95)
        Me.chkCalculoFixo.Name = "chkCalculoFixo"
        Me.chkCalculoFixo.Size = New System.Drawing.Size(284, 17)
        Me.chkCalculoFixo.TabIndex = 72
        Me.chkCalculoFixo.Text = "Calcula Folha de Férias conforme  programação"
        Me.chkCalculoFixo.UseVisualStyleBackColor = False
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me.txIdProc)
        Me.Frame2.Controls.Add(Me.Label16)
        Me.Frame2.Controls.Add(Me.Label2)
        Me.Frame2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(20, 4)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Size = New System.Drawing.Size(273, 89)
        Me.Frame2.TabIndex = 28
        Me.Frame2.TabStop = False
        '
        'txIdProc
        '
        Me.txIdProc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txIdProc.Location = New System.Drawing.Point(12, 28)
        Me.txIdProc.MaxLength = 10
        Me.txIdProc.Name = "txIdProc"
        Me.txIdProc.Size = New System.Drawing.Size(109, 20)
        Me.txIdProc.TabIndex = 29
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.SystemColors.Control
        Me.Label16.BackStyle = VB6BackStyleConstants.vbTransparent
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Blue
        Me.Label16.Location = New System.Drawing.Point(12, 52)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(255, 31)
        Me.Label16.TabIndex = 31
        Me.Label16.Text = "(Forneça uma identificação comum às férias a serem programadas.)"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.BackStyle = VB6BackStyleConstants.vbTransparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(9, 12)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(68, 13)
        Me.Label2.TabIndex = 30
        Me.Label2.Text = "Identificação"
        '
        'PL1
        '
        Me.PL1.BackColor = System.Drawing.SystemColors.Control
        Me.PL1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PL1.InvisibleAtRuntime = True
        Me.PL1.KeyPreview = True
        Me.PL1.Location = New System.Drawing.Point(480, 552)
        Me.PL1.Name = "PL1"
        Me.PL1.Size = New System.Drawing.Size(22, 22)
        Me.PL1.TabIndex = 74
        '
        'CRTBAR1
        '
        Me.CRTBAR1.Align = VBRUN.AlignConstants.vbAlignTop
        Me.CRTBAR1.BackColor = System.Drawing.SystemColors.Control
        Me.CRTBAR1.Dock = System.Windows.Forms.DockStyle.Top
        Me.CRTBAR1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CRTBAR1.Location = New System.Drawing.Point(0, 49)
        Me.CRTBAR1.Name = "CRTBAR1"
        Me.CRTBAR1.Size = New System.Drawing.Size(821, 39)
        Me.CRTBAR1.TabIndex = 76
        '
        'Label4
        '
        Me.Label4.Appearance = VB6AppearanceConstants.vbFlat
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.SystemColors.Window
        Me.Label4.BackStyle = VB6BackStyleConstants.vbTransparent
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Blue
        Me.Label4.Location = New System.Drawing.Point(8, 528)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(43, 13)
        Me.Label4.TabIndex = 50
        Me.Label4.Text = "Direito: "
        '
        'Label15
        '
        Me.Label15.Appearance = VB6AppearanceConstants.vbFlat
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.SystemColors.Window
        Me.Label15.BackStyle = VB6BackStyleConstants.vbTransparent
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Blue
        Me.Label15.Location = New System.Drawing.Point(48, 528)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(67, 13)
        Me.Label15.TabIndex = 49
        Me.Label15.Text = "Período #1: "
        '
        'Label3
        '
        Me.Label3.Appearance = VB6AppearanceConstants.vbFlat
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.SystemColors.Window
        Me.Label3.BackStyle = VB6BackStyleConstants.vbTransparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Blue
        Me.Label3.Location = New System.Drawing.Point(196, 528)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(133, 13)
        Me.Label3.TabIndex = 48
        Me.Label3.Text = "Período #2: Dias de Saldo"
        '
        'lblDirPadrao
        '
        Me.lblDirPadrao.BackColor = System.Drawing.SystemColors.Control
        Me.lblDirPadrao.BorderStyle = VB6BorderStyleConstants.vbFixedSingle
        Me.lblDirPadrao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDirPadrao.ForeColor = System.Drawing.Color.Black
        Me.lblDirPadrao.Location = New System.Drawing.Point(117, 526)
        Me.lblDirPadrao.Name = "lblDirPadrao"
        Me.lblDirPadrao.Size = New System.Drawing.Size(65, 17)
        Me.lblDirPadrao.TabIndex = 47
        Me.lblDirPadrao.Text = "Padrão: 30"
        '
        'f76FeriasProgMassa
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BorderStyle = VBRUN.FormBorderStyleConstants.vbFixedSingle
        Me.ClientSize = New System.Drawing.Size(821, 581)
        Me.Controls.Add(Me.CRTBAR1)
        Me.Controls.Add(Me.Picture1)
        Me.Controls.Add(Me.List1)
        Me.Controls.Add(Me.cmdInicialParam)
        Me.Controls.Add(Me.cmdDesmarcaTodos)
        Me.Controls.Add(Me.cmdSelTodos)
        Me.Controls.Add(Me.cmdInicialFiltros)
        Me.Controls.Add(Me.cmdPrograma)
        Me.Controls.Add(Me.cmdExecSelec)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.SSTab1)
        Me.Controls.Add(Me.PL1)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.lblDirPadrao)
        Me.HelpContextID = 60203250
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(56, 43)
        Me.MaxButton = False
        Me.MinButton = False
        Me.MinimizeBox = False
        Me.Name = "f76FeriasProgMassa"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Seleção Coletiva"
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Picture1.ResumeLayout(False)
        Me.Picture1.PerformLayout()
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        CType(Me.SSTab1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SSTab1.ResumeLayout(False)
        Me.SSTab1_TabPage0.ResumeLayout(False)
        Me.SSTab1_TabPage0.PerformLayout()
        Me.frPeriodo.ResumeLayout(False)
        Me.Frame3.ResumeLayout(False)
        Me.SSTab1_TabPage1.ResumeLayout(False)
        Me.SSTab1_TabPage1.PerformLayout()
        Me.frOpcionais.ResumeLayout(False)
        Me.SSTab1_TabPage2.ResumeLayout(False)
        Me.SSTab1_TabPage2.PerformLayout()
        Me.SSTab1_TabPage3.ResumeLayout(False)
        Me.Frame2.ResumeLayout(False)
        Me.Frame2.PerformLayout()
        CType(Me.PL1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region
End Class
