Partial Friend Class f77ExpFichaFinancNewFlex
    Inherits VBLibrary.VB6Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f77ExpFichaFinancNewFlex))
        Me.cmdGerar_000 = New VBLibrary.VB6CommandButton
        Me.cmdSalvaCons = New VBLibrary.VB6CommandButton
        Me.Frame11 = New VBLibrary.VB6Frame
        Me.cmdInicializaFiltros = New VBLibrary.VB6CommandButton
        Me.Frame9 = New VBLibrary.VB6Frame
        Me.TxCodConsulta = New VBLibrary.VB6TextBox
        Me.cmdPLst_002 = New VBLibrary.VB6CommandButton
        Me.TxNomeConsulta = New VBLibrary.VB6TextBox
        Me.chkInibeDataPagamento = New VBLibrary.VB6CheckBox
        Me.cmdGerar_001 = New VBLibrary.VB6CommandButton
        Me.Frame6 = New VBLibrary.VB6Frame
        Me.txDenomGrupo = New VBLibrary.VB6TextBox
        Me.cmdPLst_000 = New VBLibrary.VB6CommandButton
        Me.Label7 = New VBLibrary.VB6Label
        Me.Frame5 = New VBLibrary.VB6Frame
        Me.mskCompet = New VBLibrary.VB6MaskEdBox
        Me.mskCompetFinal = New VBLibrary.VB6MaskEdBox
        Me.Label1 = New VBLibrary.VB6Label
        Me.Label2 = New VBLibrary.VB6Label
        Me.Picture1 = New VBLibrary.VB6PictureBox
        Me.Label8 = New VBLibrary.VB6Label
        Me.Label5 = New VBLibrary.VB6Label
        Me.SSTab1 = New VBLibrary.VB6SSTab
        Me.SSTab1_TabPage0 = New System.Windows.Forms.TabPage
        Me.SSTab2 = New VBLibrary.VB6SSTab
        Me.SSTab2_TabPage0 = New System.Windows.Forms.TabPage
        Me.Frame8 = New VBLibrary.VB6Frame
        Me.chkConsolidado = New VBLibrary.VB6CheckBox
        Me.Frame1 = New VBLibrary.VB6Frame
        Me.chkQuebraEFT = New VBLibrary.VB6CheckBox
        Me.chkIncluiCC = New VBLibrary.VB6CheckBox
        Me.chkQuebraEFG = New VBLibrary.VB6CheckBox
        Me.chkQuebraE = New VBLibrary.VB6CheckBox
        Me.chkQuebraEF = New VBLibrary.VB6CheckBox
        Me.OptMod_001 = New VBLibrary.VB6OptionButton
        Me.OptMod_000 = New VBLibrary.VB6OptionButton
        Me.chkAlfa = New VBLibrary.VB6CheckBox
        Me.chkDesprezaFilial = New VBLibrary.VB6CheckBox
        Me.chkDesprezaLotacao = New VBLibrary.VB6CheckBox
        Me.chkQuebraEFL = New VBLibrary.VB6CheckBox
        Me.SSTab2_TabPage1 = New System.Windows.Forms.TabPage
        Me.cmdDesmEmpTodos = New VBLibrary.VB6CommandButton
        Me.cmdSelEmpTodos = New VBLibrary.VB6CommandButton
        Me.lstEmpresa = New VBLibrary.VB6CheckedListBox
        Me.SSTab1_TabPage1 = New System.Windows.Forms.TabPage
        Me.Frame10 = New VBLibrary.VB6Frame
        Me.mskDtRescInicial = New VBLibrary.VB6MaskEdBox
        Me.mskDtRescFinal = New VBLibrary.VB6MaskEdBox
        Me.Label14 = New VBLibrary.VB6Label
        Me.Label13 = New VBLibrary.VB6Label
        Me.Frame4 = New VBLibrary.VB6Frame
        Me.mskDtInicial = New VBLibrary.VB6MaskEdBox
        Me.mskDtFinal = New VBLibrary.VB6MaskEdBox
        Me.Label3 = New VBLibrary.VB6Label
        Me.Label4 = New VBLibrary.VB6Label
        Me.Frame2 = New VBLibrary.VB6Frame
        Me.LstSit = New VBLibrary.VB6CheckedListBox
        Me.CmdSelSit = New VBLibrary.VB6CommandButton
        Me.CmdDesmSit = New VBLibrary.VB6CommandButton
        Me.Frame3 = New VBLibrary.VB6Frame
        Me.LstMO = New VBLibrary.VB6CheckedListBox
        Me.cmdSelMO = New VBLibrary.VB6CommandButton
        Me.cmdDesMO = New VBLibrary.VB6CommandButton
        Me.Frame7 = New VBLibrary.VB6Frame
        Me.txeDtPgFinal = New VBLibrary.VB6MaskEdBox
        Me.txeDtPgInicial = New VBLibrary.VB6MaskEdBox
        Me.Label6 = New VBLibrary.VB6Label
        Me.Label9 = New VBLibrary.VB6Label
        Me.SSTab1_TabPage2 = New System.Windows.Forms.TabPage
        Me.cmdDesmFilTodos = New VBLibrary.VB6CommandButton
        Me.cmdSelFilTodos = New VBLibrary.VB6CommandButton
        Me.lstFilial = New VBLibrary.VB6CheckedListBox
        Me.Label15 = New VBLibrary.VB6Label
        Me.SSTab1_TabPage3 = New System.Windows.Forms.TabPage
        Me.cmdDesmCrgTodos = New VBLibrary.VB6CommandButton
        Me.cmdSelCrgTodos = New VBLibrary.VB6CommandButton
        Me.lstCargo = New VBLibrary.VB6CheckedListBox
        Me.LblCargos = New VBLibrary.VB6Label
        Me.SSTab1_TabPage4 = New System.Windows.Forms.TabPage
        Me.lstLotac = New VBLibrary.VB6CheckedListBox
        Me.LblLotacao = New VBLibrary.VB6Label
        Me.cmdSelLotacTodos = New VBLibrary.VB6CommandButton
        Me.cmdDesmLotacTodos = New VBLibrary.VB6CommandButton
        Me.SSTab1_TabPage5 = New System.Windows.Forms.TabPage
        Me.lstTpPess = New VBLibrary.VB6CheckedListBox
        Me.cmdDesmTpPess = New VBLibrary.VB6CommandButton
        Me.cmdSelTpPess = New VBLibrary.VB6CommandButton
        Me.SSTab1_TabPage6 = New System.Windows.Forms.TabPage
        Me.Frame12 = New VBLibrary.VB6Frame
        Me.opSelFolha_000 = New VBLibrary.VB6OptionButton
        Me.opSelFolha_001 = New VBLibrary.VB6OptionButton
        Me.opSelFolha_002 = New VBLibrary.VB6OptionButton
        Me.CmdDesTodos = New VBLibrary.VB6CommandButton
        Me.CmdSelTodos = New VBLibrary.VB6CommandButton
        Me.lstTpFolha = New VBLibrary.VB6CheckedListBox
        Me.SSTab1_TabPage7 = New System.Windows.Forms.TabPage
        Me.CRMATR1 = New CRSelMat80.CRMATR
        Me.Label11 = New VBLibrary.VB6Label
        Me.Label12 = New VBLibrary.VB6Label
        Me.SSTab1_TabPage8 = New System.Windows.Forms.TabPage
        Me.lstTime = New VBLibrary.VB6CheckedListBox
        Me.cmdSelTimeTodos = New VBLibrary.VB6CommandButton
        Me.cmdDesmTimeTodos = New VBLibrary.VB6CommandButton
        Me.SSTab1_TabPage9 = New System.Windows.Forms.TabPage
        Me.lstCodReceb = New VBLibrary.VB6CheckedListBox
        Me.cmdSelCodRecebTodos = New VBLibrary.VB6CommandButton
        Me.cmdDesmCodRecebTodos = New VBLibrary.VB6CommandButton
        Me.SSTab1_TabPage10 = New System.Windows.Forms.TabPage
        Me.fraCampos = New VBLibrary.VB6Frame
        Me.lstCampos_000 = New VBLibrary.VB6ListBox
        Me.cmdTodSel2_000 = New VBLibrary.VB6CommandButton
        Me.cmdTodDes2_000 = New VBLibrary.VB6CommandButton
        Me.fraColunas = New VBLibrary.VB6Frame
        Me.lstCampos_001 = New VBLibrary.VB6ListBox
        Me.cmdTodSel2_001 = New VBLibrary.VB6CommandButton
        Me.cmdTodDes2_001 = New VBLibrary.VB6CommandButton
        Me.cmdAdicionaOuRemove_001 = New VBLibrary.VB6CommandButton
        Me.cmdAdicionaOuRemove_000 = New VBLibrary.VB6CommandButton
        Me.cmdCimaOuBaixo_000 = New VBLibrary.VB6CommandButton
        Me.cmdCimaOuBaixo_001 = New VBLibrary.VB6CommandButton
        Me.CRTBAR1 = New CRToolBar80.CRTBAR
        Me.PL1 = New CRPLst80.PL
        Me.FrameSalvaCons = New VBLibrary.VB6Frame
        Me.TxNome = New VBLibrary.VB6TextBox
        Me.TxCodigo = New VBLibrary.VB6TextBox
        Me.Grid = New VBLibrary.VB6MSFlexGrid
        Me.CRTBAR2 = New CRToolBar80.CRTBAR
        Me.Label17 = New VBLibrary.VB6Label
        Me.Label16 = New VBLibrary.VB6Label
        Me.Label10 = New VBLibrary.VB6Label
        Me.chkRubrGeral = New VBLibrary.VB6CheckBox
        Me.Frame11.SuspendLayout()
        Me.Frame9.SuspendLayout()
        Me.Frame6.SuspendLayout()
        Me.Frame5.SuspendLayout()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Picture1.SuspendLayout()
        CType(Me.SSTab1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SSTab1.SuspendLayout()
        Me.SSTab1_TabPage0.SuspendLayout()
        CType(Me.SSTab2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SSTab2.SuspendLayout()
        Me.SSTab2_TabPage0.SuspendLayout()
        Me.Frame8.SuspendLayout()
        Me.Frame1.SuspendLayout()
        Me.SSTab2_TabPage1.SuspendLayout()
        Me.SSTab1_TabPage1.SuspendLayout()
        Me.Frame10.SuspendLayout()
        Me.Frame4.SuspendLayout()
        Me.Frame2.SuspendLayout()
        Me.Frame3.SuspendLayout()
        Me.Frame7.SuspendLayout()
        Me.SSTab1_TabPage2.SuspendLayout()
        Me.SSTab1_TabPage3.SuspendLayout()
        Me.SSTab1_TabPage4.SuspendLayout()
        Me.SSTab1_TabPage5.SuspendLayout()
        Me.SSTab1_TabPage6.SuspendLayout()
        Me.Frame12.SuspendLayout()
        Me.SSTab1_TabPage7.SuspendLayout()
        CType(Me.CRMATR1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SSTab1_TabPage8.SuspendLayout()
        Me.SSTab1_TabPage9.SuspendLayout()
        Me.SSTab1_TabPage10.SuspendLayout()
        Me.fraCampos.SuspendLayout()
        Me.fraColunas.SuspendLayout()
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PL1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FrameSalvaCons.SuspendLayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CRTBAR2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdGerar_000
        '
        Me.cmdGerar_000.BackColor = System.Drawing.SystemColors.Control
        Me.cmdGerar_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdGerar_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdGerar_000.Location = New System.Drawing.Point(376, 488)
        Me.cmdGerar_000.Name = "cmdGerar_000"
        Me.cmdGerar_000.Size = New System.Drawing.Size(153, 23)
        Me.cmdGerar_000.TabIndex = 3
        Me.cmdGerar_000.Text = "&Exporta Ficha Financeira"
        Me.cmdGerar_000.UseVisualStyleBackColor = False
        '
        'cmdSalvaCons
        '
        Me.cmdSalvaCons.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSalvaCons.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSalvaCons.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSalvaCons.Location = New System.Drawing.Point(376, 512)
        Me.cmdSalvaCons.Name = "cmdSalvaCons"
        Me.cmdSalvaCons.Size = New System.Drawing.Size(153, 22)
        Me.cmdSalvaCons.TabIndex = 100
        Me.cmdSalvaCons.Text = "Manutenção Consulta"
        Me.cmdSalvaCons.UseVisualStyleBackColor = False
        '
        'Frame11
        '
        Me.Frame11.BackColor = System.Drawing.SystemColors.Control
        Me.Frame11.Controls.Add(Me.cmdInicializaFiltros)
        Me.Frame11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame11.Location = New System.Drawing.Point(432, 112)
        Me.Frame11.Name = "Frame11"
        Me.Frame11.Size = New System.Drawing.Size(97, 49)
        Me.Frame11.TabIndex = 88
        Me.Frame11.TabStop = False
        '
        'cmdInicializaFiltros
        '
        Me.cmdInicializaFiltros.BackColor = System.Drawing.SystemColors.Control
        Me.cmdInicializaFiltros.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdInicializaFiltros.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdInicializaFiltros.Location = New System.Drawing.Point(3, 16)
        Me.cmdInicializaFiltros.Name = "cmdInicializaFiltros"
        Me.cmdInicializaFiltros.Size = New System.Drawing.Size(90, 22)
        Me.cmdInicializaFiltros.TabIndex = 89
        Me.cmdInicializaFiltros.Text = "Inicializa Filtros"
        Me.cmdInicializaFiltros.UseVisualStyleBackColor = False
        '
        'Frame9
        '
        Me.Frame9.BackColor = System.Drawing.SystemColors.Control
        Me.Frame9.Controls.Add(Me.TxCodConsulta)
        Me.Frame9.Controls.Add(Me.cmdPLst_002)
        Me.Frame9.Controls.Add(Me.TxNomeConsulta)
        Me.Frame9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame9.Location = New System.Drawing.Point(0, 112)
        Me.Frame9.Name = "Frame9"
        Me.Frame9.Size = New System.Drawing.Size(428, 49)
        Me.Frame9.TabIndex = 84
        Me.Frame9.TabStop = False
        Me.Frame9.Text = "Consulta predefinida"
        '
        'TxCodConsulta
        '
        Me.TxCodConsulta.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxCodConsulta.Location = New System.Drawing.Point(8, 20)
        Me.TxCodConsulta.Name = "TxCodConsulta"
        Me.TxCodConsulta.ReadOnly = True
        Me.TxCodConsulta.Size = New System.Drawing.Size(81, 20)
        Me.TxCodConsulta.TabIndex = 87
        '
        'cmdPLst_002
        '
        Me.cmdPLst_002.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPLst_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPLst_002.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPLst_002.Location = New System.Drawing.Point(91, 19)
        Me.cmdPLst_002.Name = "cmdPLst_002"
        Me.cmdPLst_002.Size = New System.Drawing.Size(24, 22)
        Me.cmdPLst_002.TabIndex = 86
        Me.cmdPLst_002.Text = "..."
        Me.cmdPLst_002.UseVisualStyleBackColor = False
        '
        'TxNomeConsulta
        '
        Me.TxNomeConsulta.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxNomeConsulta.Location = New System.Drawing.Point(118, 20)
        Me.TxNomeConsulta.Name = "TxNomeConsulta"
        Me.TxNomeConsulta.ReadOnly = True
        Me.TxNomeConsulta.Size = New System.Drawing.Size(303, 20)
        Me.TxNomeConsulta.TabIndex = 85
        '
        'chkInibeDataPagamento
        '
        Me.chkInibeDataPagamento.BackColor = System.Drawing.SystemColors.Control
        Me.chkInibeDataPagamento.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkInibeDataPagamento.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkInibeDataPagamento.Location = New System.Drawing.Point(8, 492)
        Me.chkInibeDataPagamento.Name = "chkInibeDataPagamento"
        Me.chkInibeDataPagamento.Size = New System.Drawing.Size(289, 17)
        Me.chkInibeDataPagamento.TabIndex = 17
        Me.chkInibeDataPagamento.Text = "Inibe quebra por data de pagamento na impressão"
        Me.ToolTip1.SetToolTip(Me.chkInibeDataPagamento, "Na opção de impressão é inibida a quebra por data de pagamento.")
        Me.chkInibeDataPagamento.UseVisualStyleBackColor = False
        '
        'cmdGerar_001
        '
        Me.cmdGerar_001.BackColor = System.Drawing.SystemColors.Control
        Me.cmdGerar_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdGerar_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdGerar_001.Location = New System.Drawing.Point(376, 488)
        Me.cmdGerar_001.Name = "cmdGerar_001"
        Me.cmdGerar_001.Size = New System.Drawing.Size(153, 23)
        Me.cmdGerar_001.TabIndex = 15
        Me.cmdGerar_001.Text = "&Imprime Ficha Financeira"
        Me.cmdGerar_001.UseVisualStyleBackColor = False
        Me.cmdGerar_001.Visible = False
        '
        'Frame6
        '
        Me.Frame6.BackColor = System.Drawing.SystemColors.Control
        Me.Frame6.Controls.Add(Me.txDenomGrupo)
        Me.Frame6.Controls.Add(Me.cmdPLst_000)
        Me.Frame6.Controls.Add(Me.Label7)
        Me.Frame6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame6.Location = New System.Drawing.Point(220, 168)
        Me.Frame6.Name = "Frame6"
        Me.Frame6.Size = New System.Drawing.Size(309, 57)
        Me.Frame6.TabIndex = 12
        Me.Frame6.TabStop = False
        '
        'txDenomGrupo
        '
        Me.txDenomGrupo.Enabled = False
        Me.txDenomGrupo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txDenomGrupo.Location = New System.Drawing.Point(12, 31)
        Me.txDenomGrupo.Name = "txDenomGrupo"
        Me.txDenomGrupo.Size = New System.Drawing.Size(266, 20)
        Me.txDenomGrupo.TabIndex = 13
        Me.txDenomGrupo.TabStop = False
        Me.txDenomGrupo.Text = " "
        '
        'cmdPLst_000
        '
        Me.cmdPLst_000.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPLst_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPLst_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPLst_000.Location = New System.Drawing.Point(282, 31)
        Me.cmdPLst_000.Name = "cmdPLst_000"
        Me.cmdPLst_000.Picture = CType(resources.GetObject("cmdPLst_000.Picture"), System.Drawing.Image)
        Me.cmdPLst_000.Size = New System.Drawing.Size(24, 21)
        Me.cmdPLst_000.TabIndex = 2
        Me.cmdPLst_000.Text = "..."
        Me.cmdPLst_000.UseVisualStyleBackColor = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(9, 15)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(155, 13)
        Me.Label7.TabIndex = 14
        Me.Label7.Text = "Grupo de Rubricas a Processar"
        '
        'Frame5
        '
        Me.Frame5.BackColor = System.Drawing.SystemColors.Control
        Me.Frame5.Controls.Add(Me.mskCompet)
        Me.Frame5.Controls.Add(Me.mskCompetFinal)
        Me.Frame5.Controls.Add(Me.Label1)
        Me.Frame5.Controls.Add(Me.Label2)
        Me.Frame5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame5.Location = New System.Drawing.Point(8, 168)
        Me.Frame5.Name = "Frame5"
        Me.Frame5.Size = New System.Drawing.Size(205, 57)
        Me.Frame5.TabIndex = 9
        Me.Frame5.TabStop = False
        Me.Frame5.Text = "Competências"
        '
        'mskCompet
        '
        Me.mskCompet.AllowPromptAsInput = False
        Me.mskCompet.AutoTab = True
        Me.mskCompet.ClipMode = VBLibrary.MSMask.ClipModeConstants.ExcludeLiterals
        Me.mskCompet.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.mskCompet.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mskCompet.HidePromptOnLeave = True
        Me.mskCompet.Location = New System.Drawing.Point(16, 30)
        Me.mskCompet.Name = "mskCompet"
        Me.mskCompet.ResetOnPrompt = False
        Me.mskCompet.ResetOnSpace = False
        Me.mskCompet.Size = New System.Drawing.Size(70, 20)
        Me.mskCompet.TabIndex = 0
        Me.mskCompet.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        '
        'mskCompetFinal
        '
        Me.mskCompetFinal.AllowPromptAsInput = False
        Me.mskCompetFinal.AutoTab = True
        Me.mskCompetFinal.ClipMode = VBLibrary.MSMask.ClipModeConstants.ExcludeLiterals
        Me.mskCompetFinal.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.mskCompetFinal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mskCompetFinal.HidePromptOnLeave = True
        Me.mskCompetFinal.Location = New System.Drawing.Point(116, 30)
        Me.mskCompetFinal.Name = "mskCompetFinal"
        Me.mskCompetFinal.ResetOnPrompt = False
        Me.mskCompetFinal.ResetOnSpace = False
        Me.mskCompetFinal.Size = New System.Drawing.Size(70, 20)
        Me.mskCompetFinal.TabIndex = 1
        Me.mskCompetFinal.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(14, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(34, 13)
        Me.Label1.TabIndex = 11
        Me.Label1.Text = "Inicial"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(113, 15)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(29, 13)
        Me.Label2.TabIndex = 10
        Me.Label2.Text = "Final"
        '
        'Picture1
        '
        Me.Picture1.BackColor = System.Drawing.SystemColors.Window
        Me.Picture1.BorderStyle = VBLibrary.VB6BorderStyleConstants.FixedSingle
        Me.Picture1.Controls.Add(Me.Label8)
        Me.Picture1.Controls.Add(Me.Label5)
        Me.Picture1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Picture1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Picture1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Picture1.Location = New System.Drawing.Point(0, 0)
        Me.Picture1.Name = "Picture1"
        Me.Picture1.Size = New System.Drawing.Size(552, 69)
        Me.Picture1.TabIndex = 5
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(12, 4)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(187, 13)
        Me.Label8.TabIndex = 7
        Me.Label8.Text = "Exportação da Ficha Financeira"
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(35, 20)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(495, 43)
        Me.Label5.TabIndex = 6
        Me.Label5.Text = "Exporta a ficha financeira para arquivo em formato texto utilizando uma série de " & _
            "filtros, além do mecanismo de grupos e subgrupos, permite também emitir um rela" & _
            "tório espelho da exportação."
        '
        'SSTab1
        '
        Me.SSTab1.Controls.Add(Me.SSTab1_TabPage0)
        Me.SSTab1.Controls.Add(Me.SSTab1_TabPage1)
        Me.SSTab1.Controls.Add(Me.SSTab1_TabPage2)
        Me.SSTab1.Controls.Add(Me.SSTab1_TabPage3)
        Me.SSTab1.Controls.Add(Me.SSTab1_TabPage4)
        Me.SSTab1.Controls.Add(Me.SSTab1_TabPage5)
        Me.SSTab1.Controls.Add(Me.SSTab1_TabPage6)
        Me.SSTab1.Controls.Add(Me.SSTab1_TabPage7)
        Me.SSTab1.Controls.Add(Me.SSTab1_TabPage8)
        Me.SSTab1.Controls.Add(Me.SSTab1_TabPage9)
        Me.SSTab1.Controls.Add(Me.SSTab1_TabPage10)
        Me.SSTab1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab1.ItemSize = New System.Drawing.Size(62, 20)
        Me.SSTab1.Location = New System.Drawing.Point(6, 228)
        Me.SSTab1.Multiline = True
        Me.SSTab1.Name = "SSTab1"
        Me.SSTab1.SelectedIndex = 0
        Me.SSTab1.ShowToolTips = True
        Me.SSTab1.Size = New System.Drawing.Size(527, 254)
        Me.SSTab1.SizeMode = System.Windows.Forms.TabSizeMode.FillToRight
        Me.SSTab1.Tab = 0
        Me.SSTab1.TabCaptionAlignment = System.Drawing.StringAlignment.Center
        Me.SSTab1.TabIndex = 4
        Me.SSTab1.TabMaxWidth = 0
        '
        'SSTab1_TabPage0
        '
        Me.SSTab1_TabPage0.BackColor = System.Drawing.SystemColors.Control
        Me.SSTab1_TabPage0.Controls.Add(Me.SSTab2)
        Me.SSTab1_TabPage0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab1_TabPage0.Location = New System.Drawing.Point(4, 44)
        Me.SSTab1_TabPage0.Name = "SSTab1_TabPage0"
        Me.SSTab1_TabPage0.Size = New System.Drawing.Size(519, 206)
        Me.SSTab1_TabPage0.TabIndex = 0
        Me.SSTab1_TabPage0.Text = "Empresa"
        '
        'SSTab2
        '
        Me.SSTab2.Controls.Add(Me.SSTab2_TabPage0)
        Me.SSTab2.Controls.Add(Me.SSTab2_TabPage1)
        Me.SSTab2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab2.ItemSize = New System.Drawing.Size(62, 20)
        Me.SSTab2.Location = New System.Drawing.Point(16, 4)
        Me.SSTab2.Multiline = True
        Me.SSTab2.Name = "SSTab2"
        Me.SSTab2.SelectedIndex = 0
        Me.SSTab2.ShowToolTips = True
        Me.SSTab2.Size = New System.Drawing.Size(473, 192)
        Me.SSTab2.SizeMode = System.Windows.Forms.TabSizeMode.FillToRight
        Me.SSTab2.Tab = 0
        Me.SSTab2.TabCaptionAlignment = System.Drawing.StringAlignment.Center
        Me.SSTab2.TabIndex = 68
        Me.SSTab2.TabMaxWidth = 0
        '
        'SSTab2_TabPage0
        '
        Me.SSTab2_TabPage0.BackColor = System.Drawing.SystemColors.Control
        Me.SSTab2_TabPage0.Controls.Add(Me.Frame8)
        Me.SSTab2_TabPage0.Controls.Add(Me.Frame1)
        Me.SSTab2_TabPage0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab2_TabPage0.Location = New System.Drawing.Point(4, 24)
        Me.SSTab2_TabPage0.Name = "SSTab2_TabPage0"
        Me.SSTab2_TabPage0.Size = New System.Drawing.Size(465, 164)
        Me.SSTab2_TabPage0.TabIndex = 0
        Me.SSTab2_TabPage0.Text = "Opções"
        '
        'Frame8
        '
        Me.Frame8.BackColor = System.Drawing.SystemColors.Control
        Me.Frame8.Controls.Add(Me.chkConsolidado)
        Me.Frame8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame8.Location = New System.Drawing.Point(23, 92)
        Me.Frame8.Name = "Frame8"
        Me.Frame8.Size = New System.Drawing.Size(191, 53)
        Me.Frame8.TabIndex = 79
        Me.Frame8.TabStop = False
        '
        'chkConsolidado
        '
        Me.chkConsolidado.BackColor = System.Drawing.SystemColors.Control
        Me.chkConsolidado.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkConsolidado.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkConsolidado.Location = New System.Drawing.Point(10, 16)
        Me.chkConsolidado.Name = "chkConsolidado"
        Me.chkConsolidado.Size = New System.Drawing.Size(175, 30)
        Me.chkConsolidado.TabIndex = 82
        Me.chkConsolidado.Text = "Consolida/Soma o Intervalo de Competências na Exportação"
        Me.ToolTip1.SetToolTip(Me.chkConsolidado, "Na exportação esta opção soma todas as competências envolvidas gerando uma única " & _
                "coluna para cada subgrupo.")
        Me.chkConsolidado.UseVisualStyleBackColor = False
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.chkQuebraEFT)
        Me.Frame1.Controls.Add(Me.chkIncluiCC)
        Me.Frame1.Controls.Add(Me.chkQuebraEFG)
        Me.Frame1.Controls.Add(Me.chkQuebraE)
        Me.Frame1.Controls.Add(Me.chkQuebraEF)
        Me.Frame1.Controls.Add(Me.OptMod_001)
        Me.Frame1.Controls.Add(Me.OptMod_000)
        Me.Frame1.Controls.Add(Me.chkAlfa)
        Me.Frame1.Controls.Add(Me.chkDesprezaFilial)
        Me.Frame1.Controls.Add(Me.chkDesprezaLotacao)
        Me.Frame1.Controls.Add(Me.chkQuebraEFL)
        Me.Frame1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(12, 4)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Size = New System.Drawing.Size(446, 155)
        Me.Frame1.TabIndex = 72
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "Modelo"
        '
        'chkQuebraEFT
        '
        Me.chkQuebraEFT.BackColor = System.Drawing.SystemColors.Control
        Me.chkQuebraEFT.Enabled = False
        Me.chkQuebraEFT.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkQuebraEFT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkQuebraEFT.Location = New System.Drawing.Point(212, 113)
        Me.chkQuebraEFT.Name = "chkQuebraEFT"
        Me.chkQuebraEFT.Size = New System.Drawing.Size(196, 17)
        Me.chkQuebraEFT.TabIndex = 111
        Me.chkQuebraEFT.Text = "Quebra por Empresa/Filial/Time"
        Me.ToolTip1.SetToolTip(Me.chkQuebraEFT, "Agrupa/totaliza as informações por empresa/filial/GPS.")
        Me.chkQuebraEFT.UseVisualStyleBackColor = False
        '
        'chkIncluiCC
        '
        Me.chkIncluiCC.BackColor = System.Drawing.SystemColors.Control
        Me.chkIncluiCC.Enabled = False
        Me.chkIncluiCC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkIncluiCC.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkIncluiCC.Location = New System.Drawing.Point(212, 96)
        Me.chkIncluiCC.Name = "chkIncluiCC"
        Me.chkIncluiCC.Size = New System.Drawing.Size(217, 17)
        Me.chkIncluiCC.TabIndex = 110
        Me.chkIncluiCC.Text = "Inclui Centro de Custo na Exportação"
        Me.ToolTip1.SetToolTip(Me.chkIncluiCC, "Na opção de exportação é incluído o centro de custo nos registros gerados.")
        Me.chkIncluiCC.UseVisualStyleBackColor = False
        '
        'chkQuebraEFG
        '
        Me.chkQuebraEFG.BackColor = System.Drawing.SystemColors.Control
        Me.chkQuebraEFG.Enabled = False
        Me.chkQuebraEFG.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkQuebraEFG.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkQuebraEFG.Location = New System.Drawing.Point(212, 80)
        Me.chkQuebraEFG.Name = "chkQuebraEFG"
        Me.chkQuebraEFG.Size = New System.Drawing.Size(196, 17)
        Me.chkQuebraEFG.TabIndex = 83
        Me.chkQuebraEFG.Text = "Quebra por Empresa/Filial/GPS"
        Me.ToolTip1.SetToolTip(Me.chkQuebraEFG, "Agrupa/totaliza as informações por empresa/filial/GPS.")
        Me.chkQuebraEFG.UseVisualStyleBackColor = False
        '
        'chkQuebraE
        '
        Me.chkQuebraE.BackColor = System.Drawing.SystemColors.Control
        Me.chkQuebraE.Enabled = False
        Me.chkQuebraE.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkQuebraE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkQuebraE.Location = New System.Drawing.Point(212, 64)
        Me.chkQuebraE.Name = "chkQuebraE"
        Me.chkQuebraE.Size = New System.Drawing.Size(139, 17)
        Me.chkQuebraE.TabIndex = 82
        Me.chkQuebraE.Text = "Quebra por Empresa"
        Me.ToolTip1.SetToolTip(Me.chkQuebraE, "grupa/totaliza as informações por empresa.")
        Me.chkQuebraE.UseVisualStyleBackColor = False
        '
        'chkQuebraEF
        '
        Me.chkQuebraEF.BackColor = System.Drawing.SystemColors.Control
        Me.chkQuebraEF.Enabled = False
        Me.chkQuebraEF.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkQuebraEF.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkQuebraEF.Location = New System.Drawing.Point(212, 48)
        Me.chkQuebraEF.Name = "chkQuebraEF"
        Me.chkQuebraEF.Size = New System.Drawing.Size(161, 17)
        Me.chkQuebraEF.TabIndex = 81
        Me.chkQuebraEF.Text = "Quebra por Empresa/Filial"
        Me.ToolTip1.SetToolTip(Me.chkQuebraEF, "grupa/totaliza as informações por empresa/filial.")
        Me.chkQuebraEF.UseVisualStyleBackColor = False
        '
        'OptMod_001
        '
        Me.OptMod_001.BackColor = System.Drawing.SystemColors.Control
        Me.OptMod_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OptMod_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OptMod_001.Location = New System.Drawing.Point(192, 15)
        Me.OptMod_001.Name = "OptMod_001"
        Me.OptMod_001.Size = New System.Drawing.Size(72, 17)
        Me.OptMod_001.TabIndex = 78
        Me.OptMod_001.TabStop = True
        Me.OptMod_001.Text = "Sintético"
        Me.OptMod_001.UseVisualStyleBackColor = False
        '
        'OptMod_000
        '
        Me.OptMod_000.BackColor = System.Drawing.SystemColors.Control
        Me.OptMod_000.Checked = True
        Me.OptMod_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OptMod_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OptMod_000.Location = New System.Drawing.Point(24, 16)
        Me.OptMod_000.Name = "OptMod_000"
        Me.OptMod_000.Size = New System.Drawing.Size(74, 17)
        Me.OptMod_000.TabIndex = 77
        Me.OptMod_000.TabStop = True
        Me.OptMod_000.Text = "Analítico"
        Me.OptMod_000.UseVisualStyleBackColor = False
        '
        'chkAlfa
        '
        Me.chkAlfa.BackColor = System.Drawing.SystemColors.Control
        Me.chkAlfa.Checked = True
        Me.chkAlfa.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAlfa.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAlfa.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkAlfa.Location = New System.Drawing.Point(40, 33)
        Me.chkAlfa.Name = "chkAlfa"
        Me.chkAlfa.Size = New System.Drawing.Size(118, 17)
        Me.chkAlfa.TabIndex = 76
        Me.chkAlfa.Text = "Ordem Alfabética"
        Me.chkAlfa.UseVisualStyleBackColor = False
        '
        'chkDesprezaFilial
        '
        Me.chkDesprezaFilial.BackColor = System.Drawing.SystemColors.Control
        Me.chkDesprezaFilial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDesprezaFilial.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDesprezaFilial.Location = New System.Drawing.Point(40, 49)
        Me.chkDesprezaFilial.Name = "chkDesprezaFilial"
        Me.chkDesprezaFilial.Size = New System.Drawing.Size(116, 17)
        Me.chkDesprezaFilial.TabIndex = 75
        Me.chkDesprezaFilial.Text = "Despreza Filial"
        Me.ToolTip1.SetToolTip(Me.chkDesprezaFilial, "Não considera a Filial para o agrupamento das informações do colaborador, por exem" & _
                "plo nas transferências.")
        Me.chkDesprezaFilial.UseVisualStyleBackColor = False
        '
        'chkDesprezaLotacao
        '
        Me.chkDesprezaLotacao.BackColor = System.Drawing.SystemColors.Control
        Me.chkDesprezaLotacao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDesprezaLotacao.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDesprezaLotacao.Location = New System.Drawing.Point(40, 65)
        Me.chkDesprezaLotacao.Name = "chkDesprezaLotacao"
        Me.chkDesprezaLotacao.Size = New System.Drawing.Size(150, 17)
        Me.chkDesprezaLotacao.TabIndex = 74
        Me.chkDesprezaLotacao.Text = "Despreza Filial/Lotação"
        Me.ToolTip1.SetToolTip(Me.chkDesprezaLotacao, "Não considera a Filial/Lotação para o agrupamento das informações do colaborador, " & _
                "por exemplo nas transferências.")
        Me.chkDesprezaLotacao.UseVisualStyleBackColor = False
        '
        'chkQuebraEFL
        '
        Me.chkQuebraEFL.BackColor = System.Drawing.SystemColors.Control
        Me.chkQuebraEFL.Enabled = False
        Me.chkQuebraEFL.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkQuebraEFL.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkQuebraEFL.Location = New System.Drawing.Point(212, 32)
        Me.chkQuebraEFL.Name = "chkQuebraEFL"
        Me.chkQuebraEFL.Size = New System.Drawing.Size(204, 17)
        Me.chkQuebraEFL.TabIndex = 73
        Me.chkQuebraEFL.Text = "Quebra por Empresa/Filial/Lotação"
        Me.ToolTip1.SetToolTip(Me.chkQuebraEFL, "Agrupa/totaliza as informações por empresa/filial/lotação.")
        Me.chkQuebraEFL.UseVisualStyleBackColor = False
        '
        'SSTab2_TabPage1
        '
        Me.SSTab2_TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me.SSTab2_TabPage1.Controls.Add(Me.cmdDesmEmpTodos)
        Me.SSTab2_TabPage1.Controls.Add(Me.cmdSelEmpTodos)
        Me.SSTab2_TabPage1.Controls.Add(Me.lstEmpresa)
        Me.SSTab2_TabPage1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab2_TabPage1.Location = New System.Drawing.Point(4, 24)
        Me.SSTab2_TabPage1.Name = "SSTab2_TabPage1"
        Me.SSTab2_TabPage1.Size = New System.Drawing.Size(465, 164)
        Me.SSTab2_TabPage1.TabIndex = 1
        Me.SSTab2_TabPage1.Text = "Empresa"
        '
        'cmdDesmEmpTodos
        '
        Me.cmdDesmEmpTodos.BackColor = System.Drawing.SystemColors.Control
        Me.cmdDesmEmpTodos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDesmEmpTodos.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDesmEmpTodos.Location = New System.Drawing.Point(344, 130)
        Me.cmdDesmEmpTodos.Name = "cmdDesmEmpTodos"
        Me.cmdDesmEmpTodos.Size = New System.Drawing.Size(109, 22)
        Me.cmdDesmEmpTodos.TabIndex = 71
        Me.cmdDesmEmpTodos.Text = "&Desmarca Todos"
        Me.cmdDesmEmpTodos.UseVisualStyleBackColor = False
        '
        'cmdSelEmpTodos
        '
        Me.cmdSelEmpTodos.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSelEmpTodos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSelEmpTodos.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSelEmpTodos.Location = New System.Drawing.Point(344, 104)
        Me.cmdSelEmpTodos.Name = "cmdSelEmpTodos"
        Me.cmdSelEmpTodos.Size = New System.Drawing.Size(109, 22)
        Me.cmdSelEmpTodos.TabIndex = 70
        Me.cmdSelEmpTodos.Text = "&Seleciona Todos"
        Me.cmdSelEmpTodos.UseVisualStyleBackColor = False
        '
        'lstEmpresa
        '
        Me.lstEmpresa.CheckOnClick = True
        Me.lstEmpresa.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstEmpresa.ItemDataValues = "lstEmpresa\r0"
        Me.lstEmpresa.Location = New System.Drawing.Point(8, 12)
        Me.lstEmpresa.Name = "lstEmpresa"
        Me.lstEmpresa.Size = New System.Drawing.Size(329, 139)
        Me.lstEmpresa.TabIndex = 69
        '
        'SSTab1_TabPage1
        '
        Me.SSTab1_TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me.SSTab1_TabPage1.Controls.Add(Me.Frame10)
        Me.SSTab1_TabPage1.Controls.Add(Me.Frame4)
        Me.SSTab1_TabPage1.Controls.Add(Me.Frame2)
        Me.SSTab1_TabPage1.Controls.Add(Me.Frame3)
        Me.SSTab1_TabPage1.Controls.Add(Me.Frame7)
        Me.SSTab1_TabPage1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab1_TabPage1.Location = New System.Drawing.Point(4, 44)
        Me.SSTab1_TabPage1.Name = "SSTab1_TabPage1"
        Me.SSTab1_TabPage1.Size = New System.Drawing.Size(519, 206)
        Me.SSTab1_TabPage1.TabIndex = 1
        Me.SSTab1_TabPage1.Text = "Situação/Mão de Obra"
        '
        'Frame10
        '
        Me.Frame10.BackColor = System.Drawing.SystemColors.Control
        Me.Frame10.Controls.Add(Me.mskDtRescInicial)
        Me.Frame10.Controls.Add(Me.mskDtRescFinal)
        Me.Frame10.Controls.Add(Me.Label14)
        Me.Frame10.Controls.Add(Me.Label13)
        Me.Frame10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame10.Location = New System.Drawing.Point(307, 126)
        Me.Frame10.Name = "Frame10"
        Me.Frame10.Size = New System.Drawing.Size(139, 70)
        Me.Frame10.TabIndex = 54
        Me.Frame10.TabStop = False
        Me.Frame10.Text = "Datas de Rescisão"
        '
        'mskDtRescInicial
        '
        Me.mskDtRescInicial.AllowPromptAsInput = False
        Me.mskDtRescInicial.ClipMode = VBLibrary.MSMask.ClipModeConstants.ExcludeLiterals
        Me.mskDtRescInicial.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.mskDtRescInicial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mskDtRescInicial.HidePromptOnLeave = True
        Me.mskDtRescInicial.Location = New System.Drawing.Point(51, 20)
        Me.mskDtRescInicial.Mask = "##/##/####"
        Me.mskDtRescInicial.Name = "mskDtRescInicial"
        Me.mskDtRescInicial.ResetOnPrompt = False
        Me.mskDtRescInicial.ResetOnSpace = False
        Me.mskDtRescInicial.Size = New System.Drawing.Size(80, 20)
        Me.mskDtRescInicial.TabIndex = 55
        Me.mskDtRescInicial.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'mskDtRescFinal
        '
        Me.mskDtRescFinal.AllowPromptAsInput = False
        Me.mskDtRescFinal.ClipMode = VBLibrary.MSMask.ClipModeConstants.ExcludeLiterals
        Me.mskDtRescFinal.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.mskDtRescFinal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mskDtRescFinal.HidePromptOnLeave = True
        Me.mskDtRescFinal.Location = New System.Drawing.Point(51, 44)
        Me.mskDtRescFinal.Mask = "##/##/####"
        Me.mskDtRescFinal.Name = "mskDtRescFinal"
        Me.mskDtRescFinal.ResetOnPrompt = False
        Me.mskDtRescFinal.ResetOnSpace = False
        Me.mskDtRescFinal.Size = New System.Drawing.Size(80, 20)
        Me.mskDtRescFinal.TabIndex = 56
        Me.mskDtRescFinal.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.SystemColors.Control
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Location = New System.Drawing.Point(19, 47)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(29, 13)
        Me.Label14.TabIndex = 58
        Me.Label14.Text = "Final"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.SystemColors.Control
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Location = New System.Drawing.Point(14, 23)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(34, 13)
        Me.Label13.TabIndex = 57
        Me.Label13.Text = "Inicial"
        '
        'Frame4
        '
        Me.Frame4.BackColor = System.Drawing.SystemColors.Control
        Me.Frame4.Controls.Add(Me.mskDtInicial)
        Me.Frame4.Controls.Add(Me.mskDtFinal)
        Me.Frame4.Controls.Add(Me.Label3)
        Me.Frame4.Controls.Add(Me.Label4)
        Me.Frame4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame4.Location = New System.Drawing.Point(11, 126)
        Me.Frame4.Name = "Frame4"
        Me.Frame4.Size = New System.Drawing.Size(139, 70)
        Me.Frame4.TabIndex = 49
        Me.Frame4.TabStop = False
        Me.Frame4.Text = "Datas de Admissão"
        '
        'mskDtInicial
        '
        Me.mskDtInicial.ClipMode = VBLibrary.MSMask.ClipModeConstants.ExcludeLiterals
        Me.mskDtInicial.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.mskDtInicial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mskDtInicial.HidePromptOnLeave = True
        Me.mskDtInicial.Location = New System.Drawing.Point(51, 20)
        Me.mskDtInicial.Mask = "##/##/####"
        Me.mskDtInicial.Name = "mskDtInicial"
        Me.mskDtInicial.ResetOnPrompt = False
        Me.mskDtInicial.ResetOnSpace = False
        Me.mskDtInicial.Size = New System.Drawing.Size(80, 20)
        Me.mskDtInicial.TabIndex = 55
        Me.mskDtInicial.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'mskDtFinal
        '
        Me.mskDtFinal.AllowPromptAsInput = False
        Me.mskDtFinal.ClipMode = VBLibrary.MSMask.ClipModeConstants.ExcludeLiterals
        Me.mskDtFinal.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.mskDtFinal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mskDtFinal.HidePromptOnLeave = True
        Me.mskDtFinal.Location = New System.Drawing.Point(51, 44)
        Me.mskDtFinal.Mask = "##/##/####"
        Me.mskDtFinal.Name = "mskDtFinal"
        Me.mskDtFinal.ResetOnPrompt = False
        Me.mskDtFinal.ResetOnSpace = False
        Me.mskDtFinal.Size = New System.Drawing.Size(80, 20)
        Me.mskDtFinal.TabIndex = 51
        Me.mskDtFinal.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(14, 23)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(34, 13)
        Me.Label3.TabIndex = 53
        Me.Label3.Text = "Inicial"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(19, 47)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(29, 13)
        Me.Label4.TabIndex = 52
        Me.Label4.Text = "Final"
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me.LstSit)
        Me.Frame2.Controls.Add(Me.CmdSelSit)
        Me.Frame2.Controls.Add(Me.CmdDesmSit)
        Me.Frame2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(11, 6)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Size = New System.Drawing.Size(286, 116)
        Me.Frame2.TabIndex = 45
        Me.Frame2.TabStop = False
        Me.Frame2.Text = "Situação Atual do Colaborador"
        '
        'LstSit
        '
        Me.LstSit.CheckOnClick = True
        Me.LstSit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LstSit.ItemDataValues = "LstSit\r0"
        Me.LstSit.Location = New System.Drawing.Point(5, 15)
        Me.LstSit.Name = "LstSit"
        Me.LstSit.Size = New System.Drawing.Size(268, 64)
        Me.LstSit.TabIndex = 48
        '
        'CmdSelSit
        '
        Me.CmdSelSit.BackColor = System.Drawing.SystemColors.Control
        Me.CmdSelSit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdSelSit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdSelSit.Location = New System.Drawing.Point(5, 85)
        Me.CmdSelSit.Name = "CmdSelSit"
        Me.CmdSelSit.Size = New System.Drawing.Size(108, 22)
        Me.CmdSelSit.TabIndex = 47
        Me.CmdSelSit.Text = "&Seleciona Todos"
        Me.CmdSelSit.UseVisualStyleBackColor = False
        '
        'CmdDesmSit
        '
        Me.CmdDesmSit.BackColor = System.Drawing.SystemColors.Control
        Me.CmdDesmSit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdDesmSit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdDesmSit.Location = New System.Drawing.Point(165, 85)
        Me.CmdDesmSit.Name = "CmdDesmSit"
        Me.CmdDesmSit.Size = New System.Drawing.Size(108, 22)
        Me.CmdDesmSit.TabIndex = 46
        Me.CmdDesmSit.Text = "&Desmarca Todos"
        Me.CmdDesmSit.UseVisualStyleBackColor = False
        '
        'Frame3
        '
        Me.Frame3.BackColor = System.Drawing.SystemColors.Control
        Me.Frame3.Controls.Add(Me.LstMO)
        Me.Frame3.Controls.Add(Me.cmdSelMO)
        Me.Frame3.Controls.Add(Me.cmdDesMO)
        Me.Frame3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame3.Location = New System.Drawing.Point(307, 6)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.Size = New System.Drawing.Size(204, 116)
        Me.Frame3.TabIndex = 41
        Me.Frame3.TabStop = False
        Me.Frame3.Text = "Mão de Obra"
        '
        'LstMO
        '
        Me.LstMO.CheckOnClick = True
        Me.LstMO.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LstMO.ItemDataValues = "LstMO\r0"
        Me.LstMO.Location = New System.Drawing.Point(5, 15)
        Me.LstMO.Name = "LstMO"
        Me.LstMO.Size = New System.Drawing.Size(193, 64)
        Me.LstMO.TabIndex = 44
        '
        'cmdSelMO
        '
        Me.cmdSelMO.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSelMO.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSelMO.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSelMO.Location = New System.Drawing.Point(4, 85)
        Me.cmdSelMO.Name = "cmdSelMO"
        Me.cmdSelMO.Size = New System.Drawing.Size(84, 22)
        Me.cmdSelMO.TabIndex = 43
        Me.cmdSelMO.Text = "S&eleciona"
        Me.cmdSelMO.UseVisualStyleBackColor = False
        '
        'cmdDesMO
        '
        Me.cmdDesMO.BackColor = System.Drawing.SystemColors.Control
        Me.cmdDesMO.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDesMO.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDesMO.Location = New System.Drawing.Point(110, 85)
        Me.cmdDesMO.Name = "cmdDesMO"
        Me.cmdDesMO.Size = New System.Drawing.Size(89, 22)
        Me.cmdDesMO.TabIndex = 42
        Me.cmdDesMO.Text = "De&smarca"
        Me.cmdDesMO.UseVisualStyleBackColor = False
        '
        'Frame7
        '
        Me.Frame7.BackColor = System.Drawing.SystemColors.Control
        Me.Frame7.Controls.Add(Me.txeDtPgFinal)
        Me.Frame7.Controls.Add(Me.txeDtPgInicial)
        Me.Frame7.Controls.Add(Me.Label6)
        Me.Frame7.Controls.Add(Me.Label9)
        Me.Frame7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame7.Location = New System.Drawing.Point(158, 126)
        Me.Frame7.Name = "Frame7"
        Me.Frame7.Size = New System.Drawing.Size(139, 70)
        Me.Frame7.TabIndex = 36
        Me.Frame7.TabStop = False
        Me.Frame7.Text = "Datas de Pagamento"
        '
        'txeDtPgFinal
        '
        Me.txeDtPgFinal.AllowPromptAsInput = False
        Me.txeDtPgFinal.ClipMode = VBLibrary.MSMask.ClipModeConstants.ExcludeLiterals
        Me.txeDtPgFinal.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txeDtPgFinal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txeDtPgFinal.HidePromptOnLeave = True
        Me.txeDtPgFinal.Location = New System.Drawing.Point(51, 44)
        Me.txeDtPgFinal.Mask = "##/##/####"
        Me.txeDtPgFinal.Name = "txeDtPgFinal"
        Me.txeDtPgFinal.ResetOnPrompt = False
        Me.txeDtPgFinal.ResetOnSpace = False
        Me.txeDtPgFinal.Size = New System.Drawing.Size(80, 20)
        Me.txeDtPgFinal.TabIndex = 37
        Me.txeDtPgFinal.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'txeDtPgInicial
        '
        Me.txeDtPgInicial.AllowPromptAsInput = False
        Me.txeDtPgInicial.ClipMode = VBLibrary.MSMask.ClipModeConstants.ExcludeLiterals
        Me.txeDtPgInicial.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txeDtPgInicial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txeDtPgInicial.HidePromptOnLeave = True
        Me.txeDtPgInicial.Location = New System.Drawing.Point(51, 20)
        Me.txeDtPgInicial.Mask = "##/##/####"
        Me.txeDtPgInicial.Name = "txeDtPgInicial"
        Me.txeDtPgInicial.ResetOnPrompt = False
        Me.txeDtPgInicial.ResetOnSpace = False
        Me.txeDtPgInicial.Size = New System.Drawing.Size(80, 20)
        Me.txeDtPgInicial.TabIndex = 38
        Me.txeDtPgInicial.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(19, 48)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(29, 13)
        Me.Label6.TabIndex = 40
        Me.Label6.Text = "Final"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.SystemColors.Control
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(14, 23)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(34, 13)
        Me.Label9.TabIndex = 39
        Me.Label9.Text = "Inicial"
        '
        'SSTab1_TabPage2
        '
        Me.SSTab1_TabPage2.BackColor = System.Drawing.SystemColors.Control
        Me.SSTab1_TabPage2.Controls.Add(Me.cmdDesmFilTodos)
        Me.SSTab1_TabPage2.Controls.Add(Me.cmdSelFilTodos)
        Me.SSTab1_TabPage2.Controls.Add(Me.lstFilial)
        Me.SSTab1_TabPage2.Controls.Add(Me.Label15)
        Me.SSTab1_TabPage2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab1_TabPage2.Location = New System.Drawing.Point(4, 44)
        Me.SSTab1_TabPage2.Name = "SSTab1_TabPage2"
        Me.SSTab1_TabPage2.Size = New System.Drawing.Size(519, 206)
        Me.SSTab1_TabPage2.TabIndex = 2
        Me.SSTab1_TabPage2.Text = "Filiais"
        '
        'cmdDesmFilTodos
        '
        Me.cmdDesmFilTodos.BackColor = System.Drawing.SystemColors.Control
        Me.cmdDesmFilTodos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDesmFilTodos.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDesmFilTodos.Location = New System.Drawing.Point(324, 158)
        Me.cmdDesmFilTodos.Name = "cmdDesmFilTodos"
        Me.cmdDesmFilTodos.Size = New System.Drawing.Size(109, 23)
        Me.cmdDesmFilTodos.TabIndex = 35
        Me.cmdDesmFilTodos.Text = "&Desmarca Todos"
        Me.cmdDesmFilTodos.UseVisualStyleBackColor = False
        '
        'cmdSelFilTodos
        '
        Me.cmdSelFilTodos.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSelFilTodos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSelFilTodos.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSelFilTodos.Location = New System.Drawing.Point(324, 130)
        Me.cmdSelFilTodos.Name = "cmdSelFilTodos"
        Me.cmdSelFilTodos.Size = New System.Drawing.Size(109, 23)
        Me.cmdSelFilTodos.TabIndex = 34
        Me.cmdSelFilTodos.Text = "&Seleciona Todos"
        Me.cmdSelFilTodos.UseVisualStyleBackColor = False
        '
        'lstFilial
        '
        Me.lstFilial.CheckOnClick = True
        Me.lstFilial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstFilial.ItemDataValues = "lstFilial\r0"
        Me.lstFilial.Location = New System.Drawing.Point(8, 26)
        Me.lstFilial.Name = "lstFilial"
        Me.lstFilial.Size = New System.Drawing.Size(305, 154)
        Me.lstFilial.TabIndex = 33
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.SystemColors.Control
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Blue
        Me.Label15.Location = New System.Drawing.Point(5, 10)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(185, 17)
        Me.Label15.TabIndex = 65
        Me.Label15.Text = "Empresa - Código - Descrição"
        '
        'SSTab1_TabPage3
        '
        Me.SSTab1_TabPage3.BackColor = System.Drawing.SystemColors.Control
        Me.SSTab1_TabPage3.Controls.Add(Me.cmdDesmCrgTodos)
        Me.SSTab1_TabPage3.Controls.Add(Me.cmdSelCrgTodos)
        Me.SSTab1_TabPage3.Controls.Add(Me.lstCargo)
        Me.SSTab1_TabPage3.Controls.Add(Me.LblCargos)
        Me.SSTab1_TabPage3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab1_TabPage3.Location = New System.Drawing.Point(4, 44)
        Me.SSTab1_TabPage3.Name = "SSTab1_TabPage3"
        Me.SSTab1_TabPage3.Size = New System.Drawing.Size(519, 206)
        Me.SSTab1_TabPage3.TabIndex = 3
        Me.SSTab1_TabPage3.Text = "Cargos"
        '
        'cmdDesmCrgTodos
        '
        Me.cmdDesmCrgTodos.BackColor = System.Drawing.SystemColors.Control
        Me.cmdDesmCrgTodos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDesmCrgTodos.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDesmCrgTodos.Location = New System.Drawing.Point(324, 158)
        Me.cmdDesmCrgTodos.Name = "cmdDesmCrgTodos"
        Me.cmdDesmCrgTodos.Size = New System.Drawing.Size(109, 23)
        Me.cmdDesmCrgTodos.TabIndex = 32
        Me.cmdDesmCrgTodos.Text = "&Desmarca Todos"
        Me.cmdDesmCrgTodos.UseVisualStyleBackColor = False
        '
        'cmdSelCrgTodos
        '
        Me.cmdSelCrgTodos.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSelCrgTodos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSelCrgTodos.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSelCrgTodos.Location = New System.Drawing.Point(324, 130)
        Me.cmdSelCrgTodos.Name = "cmdSelCrgTodos"
        Me.cmdSelCrgTodos.Size = New System.Drawing.Size(109, 23)
        Me.cmdSelCrgTodos.TabIndex = 31
        Me.cmdSelCrgTodos.Text = "&Seleciona Todos"
        Me.cmdSelCrgTodos.UseVisualStyleBackColor = False
        '
        'lstCargo
        '
        Me.lstCargo.CheckOnClick = True
        Me.lstCargo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstCargo.ItemDataValues = "lstCargo\r0"
        Me.lstCargo.Location = New System.Drawing.Point(8, 26)
        Me.lstCargo.Name = "lstCargo"
        Me.lstCargo.Size = New System.Drawing.Size(305, 154)
        Me.lstCargo.TabIndex = 30
        '
        'LblCargos
        '
        Me.LblCargos.BackColor = System.Drawing.SystemColors.Control
        Me.LblCargos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblCargos.ForeColor = System.Drawing.Color.Blue
        Me.LblCargos.Location = New System.Drawing.Point(5, 10)
        Me.LblCargos.Name = "LblCargos"
        Me.LblCargos.Size = New System.Drawing.Size(177, 17)
        Me.LblCargos.TabIndex = 66
        Me.LblCargos.Text = "Empresa - Código - Descrição"
        '
        'SSTab1_TabPage4
        '
        Me.SSTab1_TabPage4.BackColor = System.Drawing.SystemColors.Control
        Me.SSTab1_TabPage4.Controls.Add(Me.lstLotac)
        Me.SSTab1_TabPage4.Controls.Add(Me.LblLotacao)
        Me.SSTab1_TabPage4.Controls.Add(Me.cmdSelLotacTodos)
        Me.SSTab1_TabPage4.Controls.Add(Me.cmdDesmLotacTodos)
        Me.SSTab1_TabPage4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab1_TabPage4.Location = New System.Drawing.Point(4, 44)
        Me.SSTab1_TabPage4.Name = "SSTab1_TabPage4"
        Me.SSTab1_TabPage4.Size = New System.Drawing.Size(519, 206)
        Me.SSTab1_TabPage4.TabIndex = 4
        Me.SSTab1_TabPage4.Text = "Lotações"
        '
        'lstLotac
        '
        Me.lstLotac.CheckOnClick = True
        Me.lstLotac.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstLotac.ItemDataValues = "lstLotac\r0"
        Me.lstLotac.Location = New System.Drawing.Point(8, 26)
        Me.lstLotac.Name = "lstLotac"
        Me.lstLotac.Size = New System.Drawing.Size(305, 154)
        Me.lstLotac.TabIndex = 27
        '
        'LblLotacao
        '
        Me.LblLotacao.BackColor = System.Drawing.SystemColors.Control
        Me.LblLotacao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblLotacao.ForeColor = System.Drawing.Color.Blue
        Me.LblLotacao.Location = New System.Drawing.Point(5, 10)
        Me.LblLotacao.Name = "LblLotacao"
        Me.LblLotacao.Size = New System.Drawing.Size(177, 17)
        Me.LblLotacao.TabIndex = 67
        Me.LblLotacao.Text = "Empresa - Código - Descrição"
        '
        'cmdSelLotacTodos
        '
        Me.cmdSelLotacTodos.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSelLotacTodos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSelLotacTodos.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSelLotacTodos.Location = New System.Drawing.Point(324, 130)
        Me.cmdSelLotacTodos.Name = "cmdSelLotacTodos"
        Me.cmdSelLotacTodos.Size = New System.Drawing.Size(109, 23)
        Me.cmdSelLotacTodos.TabIndex = 28
        Me.cmdSelLotacTodos.Text = "&Seleciona Todos"
        Me.cmdSelLotacTodos.UseVisualStyleBackColor = False
        '
        'cmdDesmLotacTodos
        '
        Me.cmdDesmLotacTodos.BackColor = System.Drawing.SystemColors.Control
        Me.cmdDesmLotacTodos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDesmLotacTodos.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDesmLotacTodos.Location = New System.Drawing.Point(324, 158)
        Me.cmdDesmLotacTodos.Name = "cmdDesmLotacTodos"
        Me.cmdDesmLotacTodos.Size = New System.Drawing.Size(109, 23)
        Me.cmdDesmLotacTodos.TabIndex = 29
        Me.cmdDesmLotacTodos.Text = "&Desmarca Todos"
        Me.cmdDesmLotacTodos.UseVisualStyleBackColor = False
        '
        'SSTab1_TabPage5
        '
        Me.SSTab1_TabPage5.BackColor = System.Drawing.SystemColors.Control
        Me.SSTab1_TabPage5.Controls.Add(Me.lstTpPess)
        Me.SSTab1_TabPage5.Controls.Add(Me.cmdDesmTpPess)
        Me.SSTab1_TabPage5.Controls.Add(Me.cmdSelTpPess)
        Me.SSTab1_TabPage5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab1_TabPage5.Location = New System.Drawing.Point(4, 44)
        Me.SSTab1_TabPage5.Name = "SSTab1_TabPage5"
        Me.SSTab1_TabPage5.Size = New System.Drawing.Size(519, 206)
        Me.SSTab1_TabPage5.TabIndex = 5
        Me.SSTab1_TabPage5.Text = "Tipos de Pessoa"
        '
        'lstTpPess
        '
        Me.lstTpPess.CheckOnClick = True
        Me.lstTpPess.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstTpPess.ItemDataValues = "lstTpPess\r0"
        Me.lstTpPess.Location = New System.Drawing.Point(8, 12)
        Me.lstTpPess.Name = "lstTpPess"
        Me.lstTpPess.Size = New System.Drawing.Size(305, 169)
        Me.lstTpPess.TabIndex = 26
        '
        'cmdDesmTpPess
        '
        Me.cmdDesmTpPess.BackColor = System.Drawing.SystemColors.Control
        Me.cmdDesmTpPess.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDesmTpPess.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDesmTpPess.Location = New System.Drawing.Point(324, 160)
        Me.cmdDesmTpPess.Name = "cmdDesmTpPess"
        Me.cmdDesmTpPess.Size = New System.Drawing.Size(109, 23)
        Me.cmdDesmTpPess.TabIndex = 25
        Me.cmdDesmTpPess.Text = "&Desmarca Todos"
        Me.cmdDesmTpPess.UseVisualStyleBackColor = False
        '
        'cmdSelTpPess
        '
        Me.cmdSelTpPess.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSelTpPess.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSelTpPess.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSelTpPess.Location = New System.Drawing.Point(324, 132)
        Me.cmdSelTpPess.Name = "cmdSelTpPess"
        Me.cmdSelTpPess.Size = New System.Drawing.Size(109, 23)
        Me.cmdSelTpPess.TabIndex = 24
        Me.cmdSelTpPess.Text = "&Seleciona Todos"
        Me.cmdSelTpPess.UseVisualStyleBackColor = False
        '
        'SSTab1_TabPage6
        '
        Me.SSTab1_TabPage6.BackColor = System.Drawing.SystemColors.Control
        Me.SSTab1_TabPage6.Controls.Add(Me.Frame12)
        Me.SSTab1_TabPage6.Controls.Add(Me.CmdDesTodos)
        Me.SSTab1_TabPage6.Controls.Add(Me.CmdSelTodos)
        Me.SSTab1_TabPage6.Controls.Add(Me.lstTpFolha)
        Me.SSTab1_TabPage6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab1_TabPage6.Location = New System.Drawing.Point(4, 44)
        Me.SSTab1_TabPage6.Name = "SSTab1_TabPage6"
        Me.SSTab1_TabPage6.Size = New System.Drawing.Size(519, 206)
        Me.SSTab1_TabPage6.TabIndex = 6
        Me.SSTab1_TabPage6.Text = "Tipos de Folha"
        '
        'Frame12
        '
        Me.Frame12.BackColor = System.Drawing.SystemColors.Control
        Me.Frame12.Controls.Add(Me.opSelFolha_000)
        Me.Frame12.Controls.Add(Me.opSelFolha_001)
        Me.Frame12.Controls.Add(Me.opSelFolha_002)
        Me.Frame12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame12.Location = New System.Drawing.Point(326, 31)
        Me.Frame12.Name = "Frame12"
        Me.Frame12.Size = New System.Drawing.Size(184, 93)
        Me.Frame12.TabIndex = 112
        Me.Frame12.TabStop = False
        Me.Frame12.Text = "Seleção de Folhas"
        '
        'opSelFolha_000
        '
        Me.opSelFolha_000.BackColor = System.Drawing.SystemColors.Control
        Me.opSelFolha_000.Checked = True
        Me.opSelFolha_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opSelFolha_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opSelFolha_000.Location = New System.Drawing.Point(8, 20)
        Me.opSelFolha_000.Name = "opSelFolha_000"
        Me.opSelFolha_000.Size = New System.Drawing.Size(169, 20)
        Me.opSelFolha_000.TabIndex = 114
        Me.opSelFolha_000.TabStop = True
        Me.opSelFolha_000.Text = "Originais e Complementares"
        Me.opSelFolha_000.UseVisualStyleBackColor = False
        '
        'opSelFolha_001
        '
        Me.opSelFolha_001.BackColor = System.Drawing.SystemColors.Control
        Me.opSelFolha_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opSelFolha_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opSelFolha_001.Location = New System.Drawing.Point(8, 44)
        Me.opSelFolha_001.Name = "opSelFolha_001"
        Me.opSelFolha_001.Size = New System.Drawing.Size(136, 18)
        Me.opSelFolha_001.TabIndex = 113
        Me.opSelFolha_001.TabStop = True
        Me.opSelFolha_001.Text = "Somente Originais"
        Me.opSelFolha_001.UseVisualStyleBackColor = False
        '
        'opSelFolha_002
        '
        Me.opSelFolha_002.BackColor = System.Drawing.SystemColors.Control
        Me.opSelFolha_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opSelFolha_002.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opSelFolha_002.Location = New System.Drawing.Point(8, 64)
        Me.opSelFolha_002.Name = "opSelFolha_002"
        Me.opSelFolha_002.Size = New System.Drawing.Size(157, 19)
        Me.opSelFolha_002.TabIndex = 112
        Me.opSelFolha_002.TabStop = True
        Me.opSelFolha_002.Text = "Somente Complementares"
        Me.opSelFolha_002.UseVisualStyleBackColor = False
        '
        'CmdDesTodos
        '
        Me.CmdDesTodos.BackColor = System.Drawing.SystemColors.Control
        Me.CmdDesTodos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdDesTodos.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdDesTodos.Location = New System.Drawing.Point(324, 159)
        Me.CmdDesTodos.Name = "CmdDesTodos"
        Me.CmdDesTodos.Size = New System.Drawing.Size(109, 23)
        Me.CmdDesTodos.TabIndex = 23
        Me.CmdDesTodos.Text = "&Desmarca Todos"
        Me.CmdDesTodos.UseVisualStyleBackColor = False
        '
        'CmdSelTodos
        '
        Me.CmdSelTodos.BackColor = System.Drawing.SystemColors.Control
        Me.CmdSelTodos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdSelTodos.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdSelTodos.Location = New System.Drawing.Point(324, 131)
        Me.CmdSelTodos.Name = "CmdSelTodos"
        Me.CmdSelTodos.Size = New System.Drawing.Size(109, 23)
        Me.CmdSelTodos.TabIndex = 22
        Me.CmdSelTodos.Text = "&Seleciona Todos"
        Me.CmdSelTodos.UseVisualStyleBackColor = False
        '
        'lstTpFolha
        '
        Me.lstTpFolha.CheckOnClick = True
        Me.lstTpFolha.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstTpFolha.Location = New System.Drawing.Point(8, 12)
        Me.lstTpFolha.Name = "lstTpFolha"
        Me.lstTpFolha.Size = New System.Drawing.Size(305, 169)
        Me.lstTpFolha.TabIndex = 21
        '
        'SSTab1_TabPage7
        '
        Me.SSTab1_TabPage7.BackColor = System.Drawing.SystemColors.Control
        Me.SSTab1_TabPage7.Controls.Add(Me.CRMATR1)
        Me.SSTab1_TabPage7.Controls.Add(Me.Label11)
        Me.SSTab1_TabPage7.Controls.Add(Me.Label12)
        Me.SSTab1_TabPage7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab1_TabPage7.Location = New System.Drawing.Point(4, 44)
        Me.SSTab1_TabPage7.Name = "SSTab1_TabPage7"
        Me.SSTab1_TabPage7.Size = New System.Drawing.Size(519, 206)
        Me.SSTab1_TabPage7.TabIndex = 7
        Me.SSTab1_TabPage7.Text = "Colaborador"
        '
        'CRMATR1
        '
        Me.CRMATR1.BackColor = System.Drawing.SystemColors.Control
        Me.CRMATR1.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.CRMATR1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CRMATR1.Location = New System.Drawing.Point(5, 76)
        Me.CRMATR1.MaximumSize = New System.Drawing.Size(694, 98)
        Me.CRMATR1.MinimumSize = New System.Drawing.Size(414, 76)
        Me.CRMATR1.Name = "CRMATR1"
        Me.CRMATR1.ScaleMode = VBLibrary.VBRUN.ScaleModeConstants.vbPixels
        Me.CRMATR1.Size = New System.Drawing.Size(503, 76)
        Me.CRMATR1.TabIndex = 18
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.SystemColors.Control
        Me.Label11.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(8, 61)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(126, 15)
        Me.Label11.TabIndex = 20
        Me.Label11.Text = "Colaborador Específico"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.SystemColors.Control
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Blue
        Me.Label12.Location = New System.Drawing.Point(8, 168)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(407, 13)
        Me.Label12.TabIndex = 19
        Me.Label12.Text = "Geração da exportação da ficha financeira somente para o colaborador selecionado." & _
            ""
        '
        'SSTab1_TabPage8
        '
        Me.SSTab1_TabPage8.BackColor = System.Drawing.SystemColors.Control
        Me.SSTab1_TabPage8.Controls.Add(Me.lstTime)
        Me.SSTab1_TabPage8.Controls.Add(Me.cmdSelTimeTodos)
        Me.SSTab1_TabPage8.Controls.Add(Me.cmdDesmTimeTodos)
        Me.SSTab1_TabPage8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab1_TabPage8.Location = New System.Drawing.Point(4, 44)
        Me.SSTab1_TabPage8.Name = "SSTab1_TabPage8"
        Me.SSTab1_TabPage8.Size = New System.Drawing.Size(519, 206)
        Me.SSTab1_TabPage8.TabIndex = 8
        Me.SSTab1_TabPage8.Text = "Time"
        '
        'lstTime
        '
        Me.lstTime.CheckOnClick = True
        Me.lstTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstTime.ItemDataValues = "lstTime\r0"
        Me.lstTime.Location = New System.Drawing.Point(8, 12)
        Me.lstTime.Name = "lstTime"
        Me.lstTime.Size = New System.Drawing.Size(305, 169)
        Me.lstTime.TabIndex = 61
        '
        'cmdSelTimeTodos
        '
        Me.cmdSelTimeTodos.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSelTimeTodos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSelTimeTodos.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSelTimeTodos.Location = New System.Drawing.Point(324, 130)
        Me.cmdSelTimeTodos.Name = "cmdSelTimeTodos"
        Me.cmdSelTimeTodos.Size = New System.Drawing.Size(109, 23)
        Me.cmdSelTimeTodos.TabIndex = 60
        Me.cmdSelTimeTodos.Text = "&Seleciona Todos"
        Me.cmdSelTimeTodos.UseVisualStyleBackColor = False
        '
        'cmdDesmTimeTodos
        '
        Me.cmdDesmTimeTodos.BackColor = System.Drawing.SystemColors.Control
        Me.cmdDesmTimeTodos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDesmTimeTodos.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDesmTimeTodos.Location = New System.Drawing.Point(324, 158)
        Me.cmdDesmTimeTodos.Name = "cmdDesmTimeTodos"
        Me.cmdDesmTimeTodos.Size = New System.Drawing.Size(109, 23)
        Me.cmdDesmTimeTodos.TabIndex = 59
        Me.cmdDesmTimeTodos.Text = "&Desmarca Todos"
        Me.cmdDesmTimeTodos.UseVisualStyleBackColor = False
        '
        'SSTab1_TabPage9
        '
        Me.SSTab1_TabPage9.BackColor = System.Drawing.SystemColors.Control
        Me.SSTab1_TabPage9.Controls.Add(Me.lstCodReceb)
        Me.SSTab1_TabPage9.Controls.Add(Me.cmdSelCodRecebTodos)
        Me.SSTab1_TabPage9.Controls.Add(Me.cmdDesmCodRecebTodos)
        Me.SSTab1_TabPage9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab1_TabPage9.Location = New System.Drawing.Point(4, 44)
        Me.SSTab1_TabPage9.Name = "SSTab1_TabPage9"
        Me.SSTab1_TabPage9.Size = New System.Drawing.Size(519, 206)
        Me.SSTab1_TabPage9.TabIndex = 9
        Me.SSTab1_TabPage9.Text = "Cód. de Recebimento"
        '
        'lstCodReceb
        '
        Me.lstCodReceb.CheckOnClick = True
        Me.lstCodReceb.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstCodReceb.ItemDataValues = "lstCodReceb\r0"
        Me.lstCodReceb.Location = New System.Drawing.Point(8, 12)
        Me.lstCodReceb.Name = "lstCodReceb"
        Me.lstCodReceb.Size = New System.Drawing.Size(305, 169)
        Me.lstCodReceb.TabIndex = 64
        '
        'cmdSelCodRecebTodos
        '
        Me.cmdSelCodRecebTodos.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSelCodRecebTodos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSelCodRecebTodos.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSelCodRecebTodos.Location = New System.Drawing.Point(324, 130)
        Me.cmdSelCodRecebTodos.Name = "cmdSelCodRecebTodos"
        Me.cmdSelCodRecebTodos.Size = New System.Drawing.Size(109, 23)
        Me.cmdSelCodRecebTodos.TabIndex = 63
        Me.cmdSelCodRecebTodos.Text = "&Seleciona Todos"
        Me.cmdSelCodRecebTodos.UseVisualStyleBackColor = False
        '
        'cmdDesmCodRecebTodos
        '
        Me.cmdDesmCodRecebTodos.BackColor = System.Drawing.SystemColors.Control
        Me.cmdDesmCodRecebTodos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDesmCodRecebTodos.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDesmCodRecebTodos.Location = New System.Drawing.Point(324, 158)
        Me.cmdDesmCodRecebTodos.Name = "cmdDesmCodRecebTodos"
        Me.cmdDesmCodRecebTodos.Size = New System.Drawing.Size(109, 23)
        Me.cmdDesmCodRecebTodos.TabIndex = 62
        Me.cmdDesmCodRecebTodos.Text = "&Desmarca Todos"
        Me.cmdDesmCodRecebTodos.UseVisualStyleBackColor = False
        '
        'SSTab1_TabPage10
        '
        Me.SSTab1_TabPage10.BackColor = System.Drawing.SystemColors.Control
        Me.SSTab1_TabPage10.Controls.Add(Me.fraCampos)
        Me.SSTab1_TabPage10.Controls.Add(Me.fraColunas)
        Me.SSTab1_TabPage10.Controls.Add(Me.cmdAdicionaOuRemove_001)
        Me.SSTab1_TabPage10.Controls.Add(Me.cmdAdicionaOuRemove_000)
        Me.SSTab1_TabPage10.Controls.Add(Me.cmdCimaOuBaixo_000)
        Me.SSTab1_TabPage10.Controls.Add(Me.cmdCimaOuBaixo_001)
        Me.SSTab1_TabPage10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab1_TabPage10.Location = New System.Drawing.Point(4, 44)
        Me.SSTab1_TabPage10.Name = "SSTab1_TabPage10"
        Me.SSTab1_TabPage10.Size = New System.Drawing.Size(519, 206)
        Me.SSTab1_TabPage10.TabIndex = 10
        Me.SSTab1_TabPage10.Text = "Dados Cadastrais Exportados"
        '
        'fraCampos
        '
        Me.fraCampos.BackColor = System.Drawing.SystemColors.Control
        Me.fraCampos.Controls.Add(Me.lstCampos_000)
        Me.fraCampos.Controls.Add(Me.cmdTodSel2_000)
        Me.fraCampos.Controls.Add(Me.cmdTodDes2_000)
        Me.fraCampos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraCampos.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraCampos.Location = New System.Drawing.Point(9, 8)
        Me.fraCampos.Name = "fraCampos"
        Me.fraCampos.Size = New System.Drawing.Size(226, 188)
        Me.fraCampos.TabIndex = 90
        Me.fraCampos.TabStop = False
        Me.fraCampos.Text = "Campos disponíveis para exportação"
        '
        'lstCampos_000
        '
        Me.lstCampos_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstCampos_000.Location = New System.Drawing.Point(11, 16)
        Me.lstCampos_000.Name = "lstCampos_000"
        Me.lstCampos_000.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
        Me.lstCampos_000.Size = New System.Drawing.Size(203, 134)
        Me.lstCampos_000.Sorted = True
        Me.lstCampos_000.TabIndex = 93
        '
        'cmdTodSel2_000
        '
        Me.cmdTodSel2_000.BackColor = System.Drawing.SystemColors.Control
        Me.cmdTodSel2_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdTodSel2_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdTodSel2_000.Location = New System.Drawing.Point(115, 156)
        Me.cmdTodSel2_000.Name = "cmdTodSel2_000"
        Me.cmdTodSel2_000.Size = New System.Drawing.Size(100, 21)
        Me.cmdTodSel2_000.TabIndex = 92
        Me.cmdTodSel2_000.Text = "Seleciona Todos"
        Me.cmdTodSel2_000.UseVisualStyleBackColor = False
        '
        'cmdTodDes2_000
        '
        Me.cmdTodDes2_000.BackColor = System.Drawing.SystemColors.Control
        Me.cmdTodDes2_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdTodDes2_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdTodDes2_000.Location = New System.Drawing.Point(10, 156)
        Me.cmdTodDes2_000.Name = "cmdTodDes2_000"
        Me.cmdTodDes2_000.Size = New System.Drawing.Size(100, 21)
        Me.cmdTodDes2_000.TabIndex = 91
        Me.cmdTodDes2_000.Text = "Desmarca Todos"
        Me.cmdTodDes2_000.UseVisualStyleBackColor = False
        '
        'fraColunas
        '
        Me.fraColunas.BackColor = System.Drawing.SystemColors.Control
        Me.fraColunas.Controls.Add(Me.lstCampos_001)
        Me.fraColunas.Controls.Add(Me.cmdTodSel2_001)
        Me.fraColunas.Controls.Add(Me.cmdTodDes2_001)
        Me.fraColunas.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraColunas.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraColunas.Location = New System.Drawing.Point(280, 8)
        Me.fraColunas.Name = "fraColunas"
        Me.fraColunas.Size = New System.Drawing.Size(226, 188)
        Me.fraColunas.TabIndex = 94
        Me.fraColunas.TabStop = False
        Me.fraColunas.Text = "Campos Exportados"
        '
        'lstCampos_001
        '
        Me.lstCampos_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstCampos_001.Location = New System.Drawing.Point(11, 16)
        Me.lstCampos_001.Name = "lstCampos_001"
        Me.lstCampos_001.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
        Me.lstCampos_001.Size = New System.Drawing.Size(203, 134)
        Me.lstCampos_001.TabIndex = 97
        '
        'cmdTodSel2_001
        '
        Me.cmdTodSel2_001.BackColor = System.Drawing.SystemColors.Control
        Me.cmdTodSel2_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdTodSel2_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdTodSel2_001.Location = New System.Drawing.Point(115, 156)
        Me.cmdTodSel2_001.Name = "cmdTodSel2_001"
        Me.cmdTodSel2_001.Size = New System.Drawing.Size(100, 21)
        Me.cmdTodSel2_001.TabIndex = 96
        Me.cmdTodSel2_001.Text = "Seleciona Todos"
        Me.cmdTodSel2_001.UseVisualStyleBackColor = False
        '
        'cmdTodDes2_001
        '
        Me.cmdTodDes2_001.BackColor = System.Drawing.SystemColors.Control
        Me.cmdTodDes2_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdTodDes2_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdTodDes2_001.Location = New System.Drawing.Point(10, 156)
        Me.cmdTodDes2_001.Name = "cmdTodDes2_001"
        Me.cmdTodDes2_001.Size = New System.Drawing.Size(100, 21)
        Me.cmdTodDes2_001.TabIndex = 95
        Me.cmdTodDes2_001.Text = "Desmarca Todos"
        Me.cmdTodDes2_001.UseVisualStyleBackColor = False
        '
        'cmdAdicionaOuRemove_001
        '
        Me.cmdAdicionaOuRemove_001.BackColor = System.Drawing.SystemColors.Control
        Me.cmdAdicionaOuRemove_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAdicionaOuRemove_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdAdicionaOuRemove_001.Location = New System.Drawing.Point(246, 87)
        Me.cmdAdicionaOuRemove_001.Name = "cmdAdicionaOuRemove_001"
        Me.cmdAdicionaOuRemove_001.Size = New System.Drawing.Size(23, 21)
        Me.cmdAdicionaOuRemove_001.TabIndex = 98
        Me.cmdAdicionaOuRemove_001.Text = "<<"
        Me.cmdAdicionaOuRemove_001.UseVisualStyleBackColor = False
        '
        'cmdAdicionaOuRemove_000
        '
        Me.cmdAdicionaOuRemove_000.BackColor = System.Drawing.SystemColors.Control
        Me.cmdAdicionaOuRemove_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAdicionaOuRemove_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdAdicionaOuRemove_000.Location = New System.Drawing.Point(246, 64)
        Me.cmdAdicionaOuRemove_000.Name = "cmdAdicionaOuRemove_000"
        Me.cmdAdicionaOuRemove_000.Size = New System.Drawing.Size(23, 21)
        Me.cmdAdicionaOuRemove_000.TabIndex = 99
        Me.cmdAdicionaOuRemove_000.Text = ">>"
        Me.cmdAdicionaOuRemove_000.UseVisualStyleBackColor = False
        '
        'cmdCimaOuBaixo_000
        '
        Me.cmdCimaOuBaixo_000.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCimaOuBaixo_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCimaOuBaixo_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCimaOuBaixo_000.Image = CType(resources.GetObject("cmdCimaOuBaixo_000.Image"), System.Drawing.Image)
        Me.cmdCimaOuBaixo_000.Location = New System.Drawing.Point(246, 144)
        Me.cmdCimaOuBaixo_000.Name = "cmdCimaOuBaixo_000"
        Me.cmdCimaOuBaixo_000.Picture = CType(resources.GetObject("cmdCimaOuBaixo_000.Picture"), System.Drawing.Image)
        Me.cmdCimaOuBaixo_000.Size = New System.Drawing.Size(23, 21)
        Me.cmdCimaOuBaixo_000.Style = VBLibrary.VBRUN.ButtonConstants.vbButtonGraphical
        Me.cmdCimaOuBaixo_000.TabIndex = 101
        Me.cmdCimaOuBaixo_000.UseVisualStyleBackColor = False
        '
        'cmdCimaOuBaixo_001
        '
        Me.cmdCimaOuBaixo_001.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCimaOuBaixo_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCimaOuBaixo_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCimaOuBaixo_001.Image = CType(resources.GetObject("cmdCimaOuBaixo_001.Image"), System.Drawing.Image)
        Me.cmdCimaOuBaixo_001.Location = New System.Drawing.Point(246, 168)
        Me.cmdCimaOuBaixo_001.Name = "cmdCimaOuBaixo_001"
        Me.cmdCimaOuBaixo_001.Picture = CType(resources.GetObject("cmdCimaOuBaixo_001.Picture"), System.Drawing.Image)
        Me.cmdCimaOuBaixo_001.Size = New System.Drawing.Size(23, 21)
        Me.cmdCimaOuBaixo_001.Style = VBLibrary.VBRUN.ButtonConstants.vbButtonGraphical
        Me.cmdCimaOuBaixo_001.TabIndex = 102
        Me.cmdCimaOuBaixo_001.UseVisualStyleBackColor = False
        '
        'CRTBAR1
        '
        Me.CRTBAR1.Align = VBLibrary.VBRUN.AlignConstants.vbAlignTop
        Me.CRTBAR1.BackColor = System.Drawing.SystemColors.Control
        Me.CRTBAR1.Dock = System.Windows.Forms.DockStyle.Top
        Me.CRTBAR1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CRTBAR1.Location = New System.Drawing.Point(0, 69)
        Me.CRTBAR1.Name = "CRTBAR1"
        Me.CRTBAR1.Size = New System.Drawing.Size(552, 39)
        Me.CRTBAR1.TabIndex = 8
        '
        'PL1
        '
        Me.PL1.BackColor = System.Drawing.SystemColors.Control
        Me.PL1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PL1.InvisibleAtRuntime = True
        Me.PL1.KeyPreview = True
        Me.PL1.Location = New System.Drawing.Point(336, 512)
        Me.PL1.Name = "PL1"
        Me.PL1.Size = New System.Drawing.Size(22, 22)
        Me.PL1.TabIndex = 101
        '
        'FrameSalvaCons
        '
        Me.FrameSalvaCons.BackColor = System.Drawing.SystemColors.Control
        Me.FrameSalvaCons.Controls.Add(Me.TxNome)
        Me.FrameSalvaCons.Controls.Add(Me.TxCodigo)
        Me.FrameSalvaCons.Controls.Add(Me.Grid)
        Me.FrameSalvaCons.Controls.Add(Me.CRTBAR2)
        Me.FrameSalvaCons.Controls.Add(Me.Label17)
        Me.FrameSalvaCons.Controls.Add(Me.Label16)
        Me.FrameSalvaCons.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FrameSalvaCons.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FrameSalvaCons.Location = New System.Drawing.Point(48, 204)
        Me.FrameSalvaCons.Name = "FrameSalvaCons"
        Me.FrameSalvaCons.Size = New System.Drawing.Size(441, 345)
        Me.FrameSalvaCons.TabIndex = 103
        Me.FrameSalvaCons.TabStop = False
        Me.FrameSalvaCons.Text = "Salva Consulta como"
        Me.FrameSalvaCons.Visible = False
        '
        'TxNome
        '
        Me.TxNome.Enabled = False
        Me.TxNome.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxNome.Location = New System.Drawing.Point(88, 317)
        Me.TxNome.MaxLength = 40
        Me.TxNome.Name = "TxNome"
        Me.TxNome.Size = New System.Drawing.Size(329, 20)
        Me.TxNome.TabIndex = 105
        '
        'TxCodigo
        '
        Me.TxCodigo.Enabled = False
        Me.TxCodigo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxCodigo.Location = New System.Drawing.Point(88, 293)
        Me.TxCodigo.Name = "TxCodigo"
        Me.TxCodigo.Size = New System.Drawing.Size(97, 20)
        Me.TxCodigo.TabIndex = 104
        '
        'Grid
        '
        Me.Grid.AllowBigSelection = False
        Me.Grid.Appearance = VBLibrary.MSFlexGridLib.AppearanceSettings.Flat
        Me.Grid.BackColorBkg = System.Drawing.Color.Empty
        Me.Grid.BackColorFixed = System.Drawing.Color.Empty
        Me.Grid.BackColorSel = System.Drawing.Color.Empty
        Me.Grid.BorderStyle = VBLibrary.MSFlexGridLib.BorderStyleSettings.None
        Me.Grid.FixedCols = 0
        Me.Grid.FocusRect = VBLibrary.MSFlexGridLib.FocusRectSettings.None
        Me.Grid.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Grid.ForeColorFixed = System.Drawing.Color.Empty
        Me.Grid.ForeColorSel = System.Drawing.Color.Empty
        Me.Grid.FormatString = Nothing
        Me.Grid.GridColor = System.Drawing.Color.Empty
        Me.Grid.GridColorFixed = System.Drawing.Color.Empty
        Me.Grid.GridLines = VBLibrary.MSFlexGridLib.GridLineSettings.flexGridNone
        Me.Grid.GridLinesFixed = VBLibrary.MSFlexGridLib.GridLineSettings.flexGridNone
        Me.Grid.GridLineWidth = 0
        Me.Grid.HighLight = VBLibrary.MSFlexGridLib.HighLightSettings.flexHighlightNever
        Me.Grid.Location = New System.Drawing.Point(9, 62)
        Me.Grid.Name = "Grid"
        Me.Grid.Redraw = False
        Me.Grid.Size = New System.Drawing.Size(425, 225)
        Me.Grid.TabIndex = 106
        '
        'CRTBAR2
        '
        Me.CRTBAR2.BackColor = System.Drawing.SystemColors.Control
        Me.CRTBAR2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CRTBAR2.Location = New System.Drawing.Point(8, 24)
        Me.CRTBAR2.Name = "CRTBAR2"
        Me.CRTBAR2.Size = New System.Drawing.Size(507, 39)
        Me.CRTBAR2.TabIndex = 107
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.SystemColors.Control
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label17.Location = New System.Drawing.Point(16, 317)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(57, 17)
        Me.Label17.TabIndex = 109
        Me.Label17.Text = "Descrição"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.SystemColors.Control
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label16.Location = New System.Drawing.Point(32, 293)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(41, 17)
        Me.Label16.TabIndex = 108
        Me.Label16.Text = "Código"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.SystemColors.Control
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Blue
        Me.Label10.Location = New System.Drawing.Point(8, 540)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(524, 34)
        Me.Label10.TabIndex = 16
        Me.Label10.Text = resources.GetString("Label10.Text")
        '
        'chkRubrGeral
        '
        Me.chkRubrGeral.BackColor = System.Drawing.SystemColors.Control
        Me.chkRubrGeral.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkRubrGeral.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkRubrGeral.Location = New System.Drawing.Point(8, 512)
        Me.chkRubrGeral.Name = "chkRubrGeral"
        Me.chkRubrGeral.Size = New System.Drawing.Size(362, 17)
        Me.chkRubrGeral.TabIndex = 104
        Me.chkRubrGeral.Text = "Geração de todas as rubricas, sem utilização do grupo de rubricas"
        Me.ToolTip1.SetToolTip(Me.chkRubrGeral, "Nesta opção gera todas as rubricas existentes na ficha financeira não utilizando " & _
                "o grupo de rubricas.")
        Me.chkRubrGeral.UseVisualStyleBackColor = False
        '
        'f77ExpFichaFinancNewFlex
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BorderStyle = VBLibrary.VBRUN.FormBorderStyleConstants.vbFixedDialog
        Me.ClientSize = New System.Drawing.Size(552, 582)
        Me.Controls.Add(Me.chkRubrGeral)
        Me.Controls.Add(Me.Frame6)
        Me.Controls.Add(Me.Frame5)
        Me.Controls.Add(Me.SSTab1)
        Me.Controls.Add(Me.CRTBAR1)
        Me.Controls.Add(Me.Picture1)
        Me.Controls.Add(Me.cmdGerar_000)
        Me.Controls.Add(Me.cmdSalvaCons)
        Me.Controls.Add(Me.Frame11)
        Me.Controls.Add(Me.Frame9)
        Me.Controls.Add(Me.chkInibeDataPagamento)
        Me.Controls.Add(Me.cmdGerar_001)
        Me.Controls.Add(Me.PL1)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.FrameSalvaCons)
        Me.HelpContextID = 60400000
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaxButton = False
        Me.MDIChild = True
        Me.MinButton = False
        Me.MinimizeBox = False
        Me.Name = "f77ExpFichaFinancNewFlex"
        Me.ScaleMode = VBLibrary.VBRUN.ScaleModeConstants.vbPixels
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Relatórios"
        Me.Frame11.ResumeLayout(False)
        Me.Frame9.ResumeLayout(False)
        Me.Frame9.PerformLayout()
        Me.Frame6.ResumeLayout(False)
        Me.Frame6.PerformLayout()
        Me.Frame5.ResumeLayout(False)
        Me.Frame5.PerformLayout()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Picture1.ResumeLayout(False)
        Me.Picture1.PerformLayout()
        CType(Me.SSTab1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SSTab1.ResumeLayout(False)
        Me.SSTab1_TabPage0.ResumeLayout(False)
        CType(Me.SSTab2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SSTab2.ResumeLayout(False)
        Me.SSTab2_TabPage0.ResumeLayout(False)
        Me.Frame8.ResumeLayout(False)
        Me.Frame1.ResumeLayout(False)
        Me.SSTab2_TabPage1.ResumeLayout(False)
        Me.SSTab1_TabPage1.ResumeLayout(False)
        Me.Frame10.ResumeLayout(False)
        Me.Frame10.PerformLayout()
        Me.Frame4.ResumeLayout(False)
        Me.Frame4.PerformLayout()
        Me.Frame2.ResumeLayout(False)
        Me.Frame3.ResumeLayout(False)
        Me.Frame7.ResumeLayout(False)
        Me.Frame7.PerformLayout()
        Me.SSTab1_TabPage2.ResumeLayout(False)
        Me.SSTab1_TabPage3.ResumeLayout(False)
        Me.SSTab1_TabPage4.ResumeLayout(False)
        Me.SSTab1_TabPage5.ResumeLayout(False)
        Me.SSTab1_TabPage6.ResumeLayout(False)
        Me.Frame12.ResumeLayout(False)
        Me.SSTab1_TabPage7.ResumeLayout(False)
        Me.SSTab1_TabPage7.PerformLayout()
        CType(Me.CRMATR1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SSTab1_TabPage8.ResumeLayout(False)
        Me.SSTab1_TabPage9.ResumeLayout(False)
        Me.SSTab1_TabPage10.ResumeLayout(False)
        Me.fraCampos.ResumeLayout(False)
        Me.fraColunas.ResumeLayout(False)
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PL1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FrameSalvaCons.ResumeLayout(False)
        Me.FrameSalvaCons.PerformLayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CRTBAR2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

	End Sub
#End Region 
End Class
