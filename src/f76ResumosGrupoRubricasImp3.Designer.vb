Partial Class f76ResumosGrupoRubricasImp3
	Inherits VBLibrary.VB6Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f76ResumosGrupoRubricasImp3))
        Me.cmdPLst_007 = New VBLibrary.VB6CommandButton
        Me.txtCodUnidade = New VBLibrary.VB6TextBox
        Me.CmdDesTodasFolhas = New VBLibrary.VB6CommandButton
        Me.CmdSelTodasFolhas = New VBLibrary.VB6CommandButton
        Me.CMDialog1_old = New VBLibrary.VB6CommonDialog
        Me.Frame10 = New VBLibrary.VB6Frame
        Me.ChkExpTxt = New VBLibrary.VB6CheckBox
        Me.chk19Colunas = New VBLibrary.VB6CheckBox
        Me.Frame2 = New VBLibrary.VB6Frame
        Me.optOpc_005 = New VBLibrary.VB6OptionButton
        Me.optOpc_004 = New VBLibrary.VB6OptionButton
        Me.optOpc_000 = New VBLibrary.VB6OptionButton
        Me.optOpc_001 = New VBLibrary.VB6OptionButton
        Me.optOpc_002 = New VBLibrary.VB6OptionButton
        Me.optOpc_003 = New VBLibrary.VB6OptionButton
        Me.cbGrupo = New VBLibrary.VB6ComboBox
        Me.Frame4 = New VBLibrary.VB6Frame
        Me.OptAb_000 = New VBLibrary.VB6OptionButton
        Me.OptAb_001 = New VBLibrary.VB6OptionButton
        Me.Picture1 = New VBLibrary.VB6PictureBox
        Me.Label20 = New VBLibrary.VB6Label
        Me.Label21 = New VBLibrary.VB6Label
        Me.chkTotal = New VBLibrary.VB6CheckBox
        Me.chkSelLotac = New VBLibrary.VB6CheckBox
        Me.Frame9 = New VBLibrary.VB6Frame
        Me.txDataPgto_000 = New VBLibrary.VB6MaskEdBox
        Me.txDataPgto_001 = New VBLibrary.VB6MaskEdBox
        Me.Label19 = New VBLibrary.VB6Label
        Me.Label11 = New VBLibrary.VB6Label
        Me.picOk = New VBLibrary.VB6PictureBox
        Me.Frame8 = New VBLibrary.VB6Frame
        Me.cmdBuscaFolhas = New VBLibrary.VB6CommandButton
        Me.txeCompet_000 = New VBLibrary.VB6MaskEdBox
        Me.txeCompet_001 = New VBLibrary.VB6MaskEdBox
        Me.Label18 = New VBLibrary.VB6Label
        Me.Label17 = New VBLibrary.VB6Label
        Me.chkMO = New VBLibrary.VB6CheckBox
        Me.txCodGRPS = New VBLibrary.VB6TextBox
        Me.cmdPLst_006 = New VBLibrary.VB6CommandButton
        Me.chkPagNova = New VBLibrary.VB6CheckBox
        Me.Frame7 = New VBLibrary.VB6Frame
        Me.cmdPLst_005 = New VBLibrary.VB6CommandButton
        Me.txSubDvCC = New VBLibrary.VB6TextBox
        Me.opEstrCC_001 = New VBLibrary.VB6OptionButton
        Me.opEstrCC_000 = New VBLibrary.VB6OptionButton
        Me.txNomeCentroCusto = New VBLibrary.VB6TextBox
        Me.cmdPLst_003 = New VBLibrary.VB6CommandButton
        Me.Frame6 = New VBLibrary.VB6Frame
        Me.opCriQbr_001 = New VBLibrary.VB6OptionButton
        Me.opCriQbr_000 = New VBLibrary.VB6OptionButton
        Me.opCriQbr_002 = New VBLibrary.VB6OptionButton
        Me.Frame5 = New VBLibrary.VB6Frame
        Me.ChkAgrupCPF = New VBLibrary.VB6CheckBox
        Me.opOrdem_003 = New VBLibrary.VB6OptionButton
        Me.opOrdem_002 = New VBLibrary.VB6OptionButton
        Me.opOrdem_001 = New VBLibrary.VB6OptionButton
        Me.opOrdem_000 = New VBLibrary.VB6OptionButton
        Me.Frame1 = New VBLibrary.VB6Frame
        Me.opRel_001 = New VBLibrary.VB6OptionButton
        Me.opRel_000 = New VBLibrary.VB6OptionButton
        Me.cmdPLst_000 = New VBLibrary.VB6CommandButton
        Me.cmdPLst_004 = New VBLibrary.VB6CommandButton
        Me.Frame3 = New VBLibrary.VB6Frame
        Me.opRes_003 = New VBLibrary.VB6OptionButton
        Me.ChkDesprezaFilial = New VBLibrary.VB6CheckBox
        Me.opRes_000 = New VBLibrary.VB6OptionButton
        Me.opRes_001 = New VBLibrary.VB6OptionButton
        Me.opRes_002 = New VBLibrary.VB6OptionButton
        Me.subTitulo = New VBLibrary.VB6TextBox
        Me.txDenomGrupo = New VBLibrary.VB6TextBox
        Me.PL1 = New CRPLst80.PL
        Me.frMoedaAlt = New VBLibrary.VB6Frame
        Me.cmdPLst_002 = New VBLibrary.VB6CommandButton
        Me.txCodIndic = New VBLibrary.VB6TextBox
        Me.cmdCotacao = New VBLibrary.VB6CommandButton
        Me.txValorCotac = New VBLibrary.VB6TextBox
        Me.txMultiplCotac = New VBLibrary.VB6TextBox
        Me.txDivisCotac = New VBLibrary.VB6TextBox
        Me.txNomeIndic = New VBLibrary.VB6TextBox
        Me.txeDataCotac = New VBLibrary.VB6MaskEdBox
        Me.Label1 = New VBLibrary.VB6Label
        Me.Label3 = New VBLibrary.VB6Label
        Me.Label4 = New VBLibrary.VB6Label
        Me.Label5 = New VBLibrary.VB6Label
        Me.Label6 = New VBLibrary.VB6Label
        Me.Label8 = New VBLibrary.VB6Label
        Me.frEstrLot = New VBLibrary.VB6Frame
        Me.chkSubDiv = New VBLibrary.VB6CheckBox
        Me.cmdPLst_001 = New VBLibrary.VB6CommandButton
        Me.txSubDvLot = New VBLibrary.VB6TextBox
        Me.opEstrLot_001 = New VBLibrary.VB6OptionButton
        Me.opEstrLot_000 = New VBLibrary.VB6OptionButton
        Me.grCot = New VBLibrary.VB6MSFlexGrid
        Me.txNomeLotacao = New VBLibrary.VB6TextBox
        Me.cbFilial = New VBLibrary.VB6ComboBox
        Me.CRTBAR1 = New CRToolBar80.CRTBAR
        Me.Label22 = New VBLibrary.VB6Label
        Me.Label16 = New VBLibrary.VB6Label
        Me.Label15 = New VBLibrary.VB6Label
        Me.Label12 = New VBLibrary.VB6Label
        Me.Shape1 = New VBLibrary.VB6Shape
        Me.Label14 = New VBLibrary.VB6Label
        Me.Label13 = New VBLibrary.VB6Label
        Me.Label10 = New VBLibrary.VB6Label
        Me.Label9 = New VBLibrary.VB6Label
        Me.Label2 = New VBLibrary.VB6Label
        Me.Label7 = New VBLibrary.VB6Label
        Me.Frame10.SuspendLayout()
        Me.Frame2.SuspendLayout()
        Me.Frame4.SuspendLayout()
        DirectCast(Me.Picture1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Picture1.SuspendLayout()
        Me.Frame9.SuspendLayout()
        DirectCast(Me.picOk, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame8.SuspendLayout()
        Me.Frame7.SuspendLayout()
        Me.Frame6.SuspendLayout()
        Me.Frame5.SuspendLayout()
        Me.Frame1.SuspendLayout()
        Me.Frame3.SuspendLayout()
        DirectCast(Me.PL1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frMoedaAlt.SuspendLayout()
        Me.frEstrLot.SuspendLayout()
        DirectCast(Me.grCot, System.ComponentModel.ISupportInitialize).BeginInit()
        DirectCast(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).BeginInit()
        DirectCast(Me.Shape1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdPLst_007
        '
        Me.cmdPLst_007.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPLst_007.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPLst_007.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPLst_007.Location = New System.Drawing.Point(809, 262)
        Me.cmdPLst_007.Name = "cmdPLst_007"
        Me.cmdPLst_007.Size = New System.Drawing.Size(24, 22)
        Me.cmdPLst_007.TabIndex = 102
        Me.cmdPLst_007.Text = "..."
        Me.cmdPLst_007.UseVisualStyleBackColor = False
        '
        'txtCodUnidade
        '
        Me.txtCodUnidade.Enabled = False
        Me.txtCodUnidade.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodUnidade.Location = New System.Drawing.Point(693, 263)
        Me.txtCodUnidade.MaxLength = 17
        Me.txtCodUnidade.Name = "txtCodUnidade"
        Me.txtCodUnidade.Size = New System.Drawing.Size(113, 20)
        Me.txtCodUnidade.TabIndex = 101
        Me.txtCodUnidade.TabStop = False
        '
        'CmdDesTodasFolhas
        '
        Me.CmdDesTodasFolhas.BackColor = System.Drawing.SystemColors.Control
        Me.CmdDesTodasFolhas.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdDesTodasFolhas.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdDesTodasFolhas.Location = New System.Drawing.Point(732, 222)
        Me.CmdDesTodasFolhas.Name = "CmdDesTodasFolhas"
        Me.CmdDesTodasFolhas.Size = New System.Drawing.Size(101, 22)
        Me.CmdDesTodasFolhas.TabIndex = 97
        Me.CmdDesTodasFolhas.Text = "&Desmarca Todas"
        Me.CmdDesTodasFolhas.UseVisualStyleBackColor = False
        '
        'CmdSelTodasFolhas
        '
        Me.CmdSelTodasFolhas.BackColor = System.Drawing.SystemColors.Control
        Me.CmdSelTodasFolhas.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdSelTodasFolhas.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdSelTodasFolhas.Location = New System.Drawing.Point(732, 194)
        Me.CmdSelTodasFolhas.Name = "CmdSelTodasFolhas"
        Me.CmdSelTodasFolhas.Size = New System.Drawing.Size(101, 22)
        Me.CmdSelTodasFolhas.TabIndex = 96
        Me.CmdSelTodasFolhas.Text = "&Seleciona Todas"
        Me.CmdSelTodasFolhas.UseVisualStyleBackColor = False
        '
        'CMDialog1_old
        '
        Me.CMDialog1_old.ColorDialog = Nothing
        Me.CMDialog1_old.FontDialog = Nothing
        Me.CMDialog1_old.FontSize = 8.0!
        Me.CMDialog1_old.Name = "CMDialog1"
        Me.CMDialog1_old.Name6 = "CMDialog1"
        Me.CMDialog1_old.OpenFileDialog = Nothing
        Me.CMDialog1_old.ParentForm = Me
        Me.CMDialog1_old.PrintDialog = Nothing
        Me.CMDialog1_old.SaveFileDialog = Nothing
        '
        'Frame10
        '
        Me.Frame10.BackColor = System.Drawing.SystemColors.Control
        Me.Frame10.Controls.Add(Me.ChkExpTxt)
        Me.Frame10.Controls.Add(Me.chk19Colunas)
        Me.Frame10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame10.Location = New System.Drawing.Point(307, 516)
        Me.Frame10.Name = "Frame10"
        Me.Frame10.Size = New System.Drawing.Size(222, 49)
        Me.Frame10.TabIndex = 93
        Me.Frame10.TabStop = False
        Me.Frame10.Text = "Opção de Relatório"
        '
        'ChkExpTxt
        '
        Me.ChkExpTxt.BackColor = System.Drawing.SystemColors.Control
        Me.ChkExpTxt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkExpTxt.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChkExpTxt.Location = New System.Drawing.Point(120, 20)
        Me.ChkExpTxt.Name = "ChkExpTxt"
        Me.ChkExpTxt.Size = New System.Drawing.Size(77, 17)
        Me.ChkExpTxt.TabIndex = 95
        Me.ChkExpTxt.Text = "Exporta"
        Me.ChkExpTxt.UseVisualStyleBackColor = False
        '
        'chk19Colunas
        '
        Me.chk19Colunas.BackColor = System.Drawing.SystemColors.Control
        Me.chk19Colunas.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk19Colunas.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk19Colunas.Location = New System.Drawing.Point(17, 20)
        Me.chk19Colunas.Name = "chk19Colunas"
        Me.chk19Colunas.Size = New System.Drawing.Size(88, 17)
        Me.chk19Colunas.TabIndex = 94
        Me.chk19Colunas.Text = "19 Colunas"
        Me.chk19Colunas.UseVisualStyleBackColor = False
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me.optOpc_005)
        Me.Frame2.Controls.Add(Me.optOpc_004)
        Me.Frame2.Controls.Add(Me.optOpc_000)
        Me.Frame2.Controls.Add(Me.optOpc_001)
        Me.Frame2.Controls.Add(Me.optOpc_002)
        Me.Frame2.Controls.Add(Me.optOpc_003)
        Me.Frame2.Controls.Add(Me.cbGrupo)
        Me.Frame2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(8, 396)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Size = New System.Drawing.Size(241, 119)
        Me.Frame2.TabIndex = 86
        Me.Frame2.TabStop = False
        Me.Frame2.Text = "Opções de Emissão"
        '
        'optOpc_005
        '
        Me.optOpc_005.BackColor = System.Drawing.SystemColors.Control
        Me.optOpc_005.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optOpc_005.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optOpc_005.Location = New System.Drawing.Point(135, 48)
        Me.optOpc_005.Name = "optOpc_005"
        Me.optOpc_005.Size = New System.Drawing.Size(100, 17)
        Me.optOpc_005.TabIndex = 99
        Me.optOpc_005.TabStop = True
        Me.optOpc_005.Text = "Consolidado"
        Me.optOpc_005.UseVisualStyleBackColor = False
        '
        'optOpc_004
        '
        Me.optOpc_004.BackColor = System.Drawing.SystemColors.Control
        Me.optOpc_004.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optOpc_004.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optOpc_004.Location = New System.Drawing.Point(135, 24)
        Me.optOpc_004.Name = "optOpc_004"
        Me.optOpc_004.Size = New System.Drawing.Size(99, 18)
        Me.optOpc_004.TabIndex = 98
        Me.optOpc_004.TabStop = True
        Me.optOpc_004.Text = "Unid. Neg. Espec."
        Me.ToolTip1.SetToolTip(Me.optOpc_004, "Unidade de Negócio Específica")
        Me.optOpc_004.UseVisualStyleBackColor = False
        '
        'optOpc_000
        '
        Me.optOpc_000.BackColor = System.Drawing.SystemColors.Control
        Me.optOpc_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optOpc_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optOpc_000.Location = New System.Drawing.Point(12, 48)
        Me.optOpc_000.Name = "optOpc_000"
        Me.optOpc_000.Size = New System.Drawing.Size(73, 16)
        Me.optOpc_000.TabIndex = 91
        Me.optOpc_000.TabStop = True
        Me.optOpc_000.Text = "Empresa"
        Me.optOpc_000.UseVisualStyleBackColor = False
        '
        'optOpc_001
        '
        Me.optOpc_001.BackColor = System.Drawing.SystemColors.Control
        Me.optOpc_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optOpc_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optOpc_001.Location = New System.Drawing.Point(12, 72)
        Me.optOpc_001.Name = "optOpc_001"
        Me.optOpc_001.Size = New System.Drawing.Size(117, 16)
        Me.optOpc_001.TabIndex = 90
        Me.optOpc_001.TabStop = True
        Me.optOpc_001.Text = "Filial Específica"
        Me.optOpc_001.UseVisualStyleBackColor = False
        '
        'optOpc_002
        '
        Me.optOpc_002.BackColor = System.Drawing.SystemColors.Control
        Me.optOpc_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optOpc_002.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optOpc_002.Location = New System.Drawing.Point(12, 96)
        Me.optOpc_002.Name = "optOpc_002"
        Me.optOpc_002.Size = New System.Drawing.Size(133, 17)
        Me.optOpc_002.TabIndex = 89
        Me.optOpc_002.TabStop = True
        Me.optOpc_002.Text = "Lotação Específica"
        Me.optOpc_002.UseVisualStyleBackColor = False
        '
        'optOpc_003
        '
        Me.optOpc_003.BackColor = System.Drawing.SystemColors.Control
        Me.optOpc_003.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optOpc_003.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optOpc_003.Location = New System.Drawing.Point(12, 22)
        Me.optOpc_003.Name = "optOpc_003"
        Me.optOpc_003.Size = New System.Drawing.Size(53, 16)
        Me.optOpc_003.TabIndex = 88
        Me.optOpc_003.TabStop = True
        Me.optOpc_003.Text = "Geral"
        Me.ToolTip1.SetToolTip(Me.optOpc_003, "Esta opção emite o resumo para todas as empresas cujos parâmetros de cálculo coin" & _
                "cidirem com os parâmetros selecionados.")
        Me.optOpc_003.UseVisualStyleBackColor = False
        '
        'cbGrupo
        '
        Me.cbGrupo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbGrupo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbGrupo.Location = New System.Drawing.Point(67, 20)
        Me.cbGrupo.Name = "cbGrupo"
        Me.cbGrupo.Size = New System.Drawing.Size(61, 21)
        Me.cbGrupo.Style = VBLibrary.VBRUN.ComboBoxConstants.vbComboDropdownList
        Me.cbGrupo.TabIndex = 87
        Me.ToolTip1.SetToolTip(Me.cbGrupo, "Seleção de grupo de empresas para impressão do relatório")
        '
        'Frame4
        '
        Me.Frame4.BackColor = System.Drawing.SystemColors.Control
        Me.Frame4.Controls.Add(Me.OptAb_000)
        Me.Frame4.Controls.Add(Me.OptAb_001)
        Me.Frame4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame4.Location = New System.Drawing.Point(256, 431)
        Me.Frame4.Name = "Frame4"
        Me.Frame4.Size = New System.Drawing.Size(273, 30)
        Me.Frame4.TabIndex = 83
        Me.Frame4.TabStop = False
        '
        'OptAb_000
        '
        Me.OptAb_000.BackColor = System.Drawing.SystemColors.Control
        Me.OptAb_000.Checked = True
        Me.OptAb_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OptAb_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OptAb_000.Location = New System.Drawing.Point(16, 10)
        Me.OptAb_000.Name = "OptAb_000"
        Me.OptAb_000.Size = New System.Drawing.Size(80, 16)
        Me.OptAb_000.TabIndex = 85
        Me.OptAb_000.TabStop = True
        Me.OptAb_000.Text = "Sintético"
        Me.OptAb_000.UseVisualStyleBackColor = False
        '
        'OptAb_001
        '
        Me.OptAb_001.BackColor = System.Drawing.SystemColors.Control
        Me.OptAb_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OptAb_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OptAb_001.Location = New System.Drawing.Point(145, 10)
        Me.OptAb_001.Name = "OptAb_001"
        Me.OptAb_001.Size = New System.Drawing.Size(92, 16)
        Me.OptAb_001.TabIndex = 84
        Me.OptAb_001.TabStop = True
        Me.OptAb_001.Text = "Analítico"
        Me.OptAb_001.UseVisualStyleBackColor = False
        '
        'Picture1
        '
        Me.Picture1.BackColor = System.Drawing.SystemColors.Window
        Me.Picture1.BorderStyle = VBLibrary.VB6BorderStyleConstants.vbFixedSingle
        Me.Picture1.Controls.Add(Me.Label20)
        Me.Picture1.Controls.Add(Me.Label21)
        Me.Picture1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Picture1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Picture1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Picture1.Location = New System.Drawing.Point(0, 0)
        Me.Picture1.Name = "Picture1"
        Me.Picture1.Size = New System.Drawing.Size(843, 37)
        Me.Picture1.TabIndex = 77
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.SystemColors.Control
        Me.Label20.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label20.Location = New System.Drawing.Point(12, 4)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(215, 13)
        Me.Label20.TabIndex = 78
        Me.Label20.Text = "Grupo de Rubricas/Imagem da Folha"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.SystemColors.Control
        Me.Label21.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label21.Location = New System.Drawing.Point(36, 20)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(199, 13)
        Me.Label21.TabIndex = 79
        Me.Label21.Text = "Relatório da posição do banco de horas."
        '
        'chkTotal
        '
        Me.chkTotal.BackColor = System.Drawing.SystemColors.Control
        Me.chkTotal.Checked = True
        Me.chkTotal.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkTotal.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkTotal.Location = New System.Drawing.Point(536, 572)
        Me.chkTotal.Name = "chkTotal"
        Me.chkTotal.Size = New System.Drawing.Size(263, 16)
        Me.chkTotal.TabIndex = 76
        Me.chkTotal.Text = "Totais de Expressões são Calculados"
        Me.ToolTip1.SetToolTip(Me.chkTotal, "Os totais de colunas calculadas com base em expressões matemáticas podem ser calc" & _
                "ulados ou simplesmente receber o valor de níveis inferiores, desmarcando o campo" & _
                " ocorrerá a simples passagem de valor.")
        Me.chkTotal.UseVisualStyleBackColor = False
        '
        'chkSelLotac
        '
        Me.chkSelLotac.BackColor = System.Drawing.SystemColors.Control
        Me.chkSelLotac.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSelLotac.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkSelLotac.Location = New System.Drawing.Point(360, 132)
        Me.chkSelLotac.Name = "chkSelLotac"
        Me.chkSelLotac.Size = New System.Drawing.Size(287, 16)
        Me.chkSelLotac.TabIndex = 74
        Me.chkSelLotac.Text = "Acumula Seleções de Lotação, C.Custo e GPS"
        Me.ToolTip1.SetToolTip(Me.chkSelLotac, "Ao clicar esta opção as seleções específicas de lotação, centro de custo e GPS  p" & _
                "assam a ser acumulativas, ou seja, todas as seleções são impressas.")
        Me.chkSelLotac.UseVisualStyleBackColor = False
        '
        'Frame9
        '
        Me.Frame9.BackColor = System.Drawing.SystemColors.Control
        Me.Frame9.Controls.Add(Me.txDataPgto_000)
        Me.Frame9.Controls.Add(Me.txDataPgto_001)
        Me.Frame9.Controls.Add(Me.Label19)
        Me.Frame9.Controls.Add(Me.Label11)
        Me.Frame9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame9.Location = New System.Drawing.Point(8, 516)
        Me.Frame9.Name = "Frame9"
        Me.Frame9.Size = New System.Drawing.Size(293, 49)
        Me.Frame9.TabIndex = 69
        Me.Frame9.TabStop = False
        Me.Frame9.Text = "Datas de Pagamento"
        '
        'txDataPgto_000
        '
        Me.txDataPgto_000.AllowPromptAsInput = False
        Me.txDataPgto_000.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskExcludeLiterals
        Me.txDataPgto_000.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txDataPgto_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txDataPgto_000.HidePromptOnLeave = True
        Me.txDataPgto_000.Location = New System.Drawing.Point(64, 19)
        Me.txDataPgto_000.Name = "txDataPgto_000"
        Me.txDataPgto_000.ResetOnPrompt = False
        Me.txDataPgto_000.ResetOnSpace = False
        Me.txDataPgto_000.Size = New System.Drawing.Size(70, 20)
        Me.txDataPgto_000.TabIndex = 70
        Me.txDataPgto_000.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        '
        'txDataPgto_001
        '
        Me.txDataPgto_001.AllowPromptAsInput = False
        Me.txDataPgto_001.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskExcludeLiterals
        Me.txDataPgto_001.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txDataPgto_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txDataPgto_001.HidePromptOnLeave = True
        Me.txDataPgto_001.Location = New System.Drawing.Point(192, 19)
        Me.txDataPgto_001.Name = "txDataPgto_001"
        Me.txDataPgto_001.ResetOnPrompt = False
        Me.txDataPgto_001.ResetOnSpace = False
        Me.txDataPgto_001.Size = New System.Drawing.Size(70, 20)
        Me.txDataPgto_001.TabIndex = 71
        Me.txDataPgto_001.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.SystemColors.Control
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label19.Location = New System.Drawing.Point(27, 22)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(34, 13)
        Me.Label19.TabIndex = 73
        Me.Label19.Text = "Inicial"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.SystemColors.Control
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(160, 22)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(29, 13)
        Me.Label11.TabIndex = 72
        Me.Label11.Text = "Final"
        '
        'picOk
        '
        Me.picOk.Appearance = VBLibrary.VB6AppearanceConstants.vbFlat
        Me.picOk.BackColor = System.Drawing.SystemColors.Window
        Me.picOk.BackgroundImage = CType(resources.GetObject("picOk.BackgroundImage"), System.Drawing.Image)
        Me.picOk.BorderStyle = VBLibrary.VB6BorderStyleConstants.vbFixedSingle
        Me.picOk.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.picOk.ForeColor = System.Drawing.SystemColors.WindowText
        Me.picOk.Location = New System.Drawing.Point(796, 149)
        Me.picOk.Name = "picOk"
        Me.picOk.Size = New System.Drawing.Size(25, 17)
        Me.picOk.TabIndex = 68
        Me.picOk.Visible = False
        '
        'Frame8
        '
        Me.Frame8.BackColor = System.Drawing.SystemColors.Control
        Me.Frame8.Controls.Add(Me.cmdBuscaFolhas)
        Me.Frame8.Controls.Add(Me.txeCompet_000)
        Me.Frame8.Controls.Add(Me.txeCompet_001)
        Me.Frame8.Controls.Add(Me.Label18)
        Me.Frame8.Controls.Add(Me.Label17)
        Me.Frame8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame8.Location = New System.Drawing.Point(8, 75)
        Me.Frame8.Name = "Frame8"
        Me.Frame8.Size = New System.Drawing.Size(317, 59)
        Me.Frame8.TabIndex = 65
        Me.Frame8.TabStop = False
        Me.Frame8.Text = "Competências"
        '
        'cmdBuscaFolhas
        '
        Me.cmdBuscaFolhas.BackColor = System.Drawing.SystemColors.Control
        Me.cmdBuscaFolhas.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdBuscaFolhas.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdBuscaFolhas.Location = New System.Drawing.Point(200, 31)
        Me.cmdBuscaFolhas.Name = "cmdBuscaFolhas"
        Me.cmdBuscaFolhas.Size = New System.Drawing.Size(85, 22)
        Me.cmdBuscaFolhas.TabIndex = 2
        Me.cmdBuscaFolhas.Text = "&Busca Folhas"
        Me.cmdBuscaFolhas.UseVisualStyleBackColor = False
        '
        'txeCompet_000
        '
        Me.txeCompet_000.AllowPromptAsInput = False
        Me.txeCompet_000.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskExcludeLiterals
        Me.txeCompet_000.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txeCompet_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txeCompet_000.HidePromptOnLeave = True
        Me.txeCompet_000.Location = New System.Drawing.Point(8, 32)
        Me.txeCompet_000.Name = "txeCompet_000"
        Me.txeCompet_000.ResetOnPrompt = False
        Me.txeCompet_000.ResetOnSpace = False
        Me.txeCompet_000.Size = New System.Drawing.Size(69, 20)
        Me.txeCompet_000.TabIndex = 0
        Me.txeCompet_000.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        '
        'txeCompet_001
        '
        Me.txeCompet_001.AllowPromptAsInput = False
        Me.txeCompet_001.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskExcludeLiterals
        Me.txeCompet_001.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txeCompet_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txeCompet_001.HidePromptOnLeave = True
        Me.txeCompet_001.Location = New System.Drawing.Point(100, 32)
        Me.txeCompet_001.Mask = "####\/##"
        Me.txeCompet_001.Name = "txeCompet_001"
        Me.txeCompet_001.ResetOnPrompt = False
        Me.txeCompet_001.ResetOnSpace = False
        Me.txeCompet_001.Size = New System.Drawing.Size(69, 20)
        Me.txeCompet_001.TabIndex = 1
        Me.txeCompet_001.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.SystemColors.Control
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label18.Location = New System.Drawing.Point(97, 17)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(29, 13)
        Me.Label18.TabIndex = 67
        Me.Label18.Text = "Final"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.SystemColors.Control
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label17.Location = New System.Drawing.Point(5, 17)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(34, 13)
        Me.Label17.TabIndex = 66
        Me.Label17.Text = "Inicial"
        '
        'chkMO
        '
        Me.chkMO.BackColor = System.Drawing.SystemColors.Control
        Me.chkMO.Enabled = False
        Me.chkMO.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkMO.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkMO.Location = New System.Drawing.Point(536, 552)
        Me.chkMO.Name = "chkMO"
        Me.chkMO.Size = New System.Drawing.Size(263, 16)
        Me.chkMO.TabIndex = 64
        Me.chkMO.Text = "Quebra por Mão-de-Obra"
        Me.chkMO.UseVisualStyleBackColor = False
        '
        'txCodGRPS
        '
        Me.txCodGRPS.Enabled = False
        Me.txCodGRPS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txCodGRPS.Location = New System.Drawing.Point(588, 263)
        Me.txCodGRPS.MaxLength = 4
        Me.txCodGRPS.Name = "txCodGRPS"
        Me.txCodGRPS.Size = New System.Drawing.Size(65, 20)
        Me.txCodGRPS.TabIndex = 10
        Me.txCodGRPS.TabStop = False
        Me.txCodGRPS.Text = " "
        '
        'cmdPLst_006
        '
        Me.cmdPLst_006.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPLst_006.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPLst_006.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPLst_006.Location = New System.Drawing.Point(656, 262)
        Me.cmdPLst_006.Name = "cmdPLst_006"
        Me.cmdPLst_006.Size = New System.Drawing.Size(24, 22)
        Me.cmdPLst_006.TabIndex = 11
        Me.cmdPLst_006.Text = "..."
        Me.cmdPLst_006.UseVisualStyleBackColor = False
        '
        'chkPagNova
        '
        Me.chkPagNova.BackColor = System.Drawing.SystemColors.Control
        Me.chkPagNova.Checked = True
        Me.chkPagNova.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkPagNova.Enabled = False
        Me.chkPagNova.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPagNova.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkPagNova.Location = New System.Drawing.Point(536, 532)
        Me.chkPagNova.Name = "chkPagNova"
        Me.chkPagNova.Size = New System.Drawing.Size(263, 16)
        Me.chkPagNova.TabIndex = 61
        Me.chkPagNova.Text = "Página Nova na Quebra da Lotação"
        Me.chkPagNova.UseVisualStyleBackColor = False
        '
        'Frame7
        '
        Me.Frame7.BackColor = System.Drawing.SystemColors.Control
        Me.Frame7.Controls.Add(Me.cmdPLst_005)
        Me.Frame7.Controls.Add(Me.txSubDvCC)
        Me.Frame7.Controls.Add(Me.opEstrCC_001)
        Me.Frame7.Controls.Add(Me.opEstrCC_000)
        Me.Frame7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame7.Location = New System.Drawing.Point(8, 352)
        Me.Frame7.Name = "Frame7"
        Me.Frame7.Size = New System.Drawing.Size(521, 41)
        Me.Frame7.TabIndex = 55
        Me.Frame7.TabStop = False
        Me.Frame7.Text = "Código do Centro de Custo"
        '
        'cmdPLst_005
        '
        Me.cmdPLst_005.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPLst_005.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPLst_005.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPLst_005.Location = New System.Drawing.Point(493, 15)
        Me.cmdPLst_005.Name = "cmdPLst_005"
        Me.cmdPLst_005.Size = New System.Drawing.Size(24, 22)
        Me.cmdPLst_005.TabIndex = 59
        Me.cmdPLst_005.Text = "..."
        Me.cmdPLst_005.UseVisualStyleBackColor = False
        '
        'txSubDvCC
        '
        Me.txSubDvCC.Enabled = False
        Me.txSubDvCC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txSubDvCC.Location = New System.Drawing.Point(160, 16)
        Me.txSubDvCC.Name = "txSubDvCC"
        Me.txSubDvCC.Size = New System.Drawing.Size(329, 20)
        Me.txSubDvCC.TabIndex = 58
        '
        'opEstrCC_001
        '
        Me.opEstrCC_001.BackColor = System.Drawing.SystemColors.Control
        Me.opEstrCC_001.Enabled = False
        Me.opEstrCC_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opEstrCC_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opEstrCC_001.Location = New System.Drawing.Point(74, 18)
        Me.opEstrCC_001.Name = "opEstrCC_001"
        Me.opEstrCC_001.Size = New System.Drawing.Size(84, 16)
        Me.opEstrCC_001.TabIndex = 57
        Me.opEstrCC_001.TabStop = True
        Me.opEstrCC_001.Text = "Sub-divisão"
        Me.opEstrCC_001.UseVisualStyleBackColor = False
        '
        'opEstrCC_000
        '
        Me.opEstrCC_000.BackColor = System.Drawing.SystemColors.Control
        Me.opEstrCC_000.Checked = True
        Me.opEstrCC_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opEstrCC_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opEstrCC_000.Location = New System.Drawing.Point(6, 18)
        Me.opEstrCC_000.Name = "opEstrCC_000"
        Me.opEstrCC_000.Size = New System.Drawing.Size(64, 16)
        Me.opEstrCC_000.TabIndex = 56
        Me.opEstrCC_000.TabStop = True
        Me.opEstrCC_000.Text = "Inteiro"
        Me.opEstrCC_000.UseVisualStyleBackColor = False
        '
        'txNomeCentroCusto
        '
        Me.txNomeCentroCusto.Enabled = False
        Me.txNomeCentroCusto.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txNomeCentroCusto.Location = New System.Drawing.Point(436, 263)
        Me.txNomeCentroCusto.Name = "txNomeCentroCusto"
        Me.txNomeCentroCusto.Size = New System.Drawing.Size(113, 20)
        Me.txNomeCentroCusto.TabIndex = 8
        '
        'cmdPLst_003
        '
        Me.cmdPLst_003.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPLst_003.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPLst_003.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPLst_003.Location = New System.Drawing.Point(552, 262)
        Me.cmdPLst_003.Name = "cmdPLst_003"
        Me.cmdPLst_003.Size = New System.Drawing.Size(24, 22)
        Me.cmdPLst_003.TabIndex = 9
        Me.cmdPLst_003.Text = "..."
        Me.cmdPLst_003.UseVisualStyleBackColor = False
        '
        'Frame6
        '
        Me.Frame6.BackColor = System.Drawing.SystemColors.Control
        Me.Frame6.Controls.Add(Me.opCriQbr_001)
        Me.Frame6.Controls.Add(Me.opCriQbr_000)
        Me.Frame6.Controls.Add(Me.opCriQbr_002)
        Me.Frame6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame6.Location = New System.Drawing.Point(536, 288)
        Me.Frame6.Name = "Frame6"
        Me.Frame6.Size = New System.Drawing.Size(215, 37)
        Me.Frame6.TabIndex = 51
        Me.Frame6.TabStop = False
        Me.Frame6.Text = "Critério de Quebra"
        '
        'opCriQbr_001
        '
        Me.opCriQbr_001.BackColor = System.Drawing.SystemColors.Control
        Me.opCriQbr_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opCriQbr_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opCriQbr_001.Location = New System.Drawing.Point(154, 15)
        Me.opCriQbr_001.Name = "opCriQbr_001"
        Me.opCriQbr_001.Size = New System.Drawing.Size(52, 17)
        Me.opCriQbr_001.TabIndex = 62
        Me.opCriQbr_001.TabStop = True
        Me.opCriQbr_001.Text = "GPS"
        Me.opCriQbr_001.UseVisualStyleBackColor = False
        '
        'opCriQbr_000
        '
        Me.opCriQbr_000.BackColor = System.Drawing.SystemColors.Control
        Me.opCriQbr_000.Checked = True
        Me.opCriQbr_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opCriQbr_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opCriQbr_000.Location = New System.Drawing.Point(10, 15)
        Me.opCriQbr_000.Name = "opCriQbr_000"
        Me.opCriQbr_000.Size = New System.Drawing.Size(68, 17)
        Me.opCriQbr_000.TabIndex = 53
        Me.opCriQbr_000.TabStop = True
        Me.opCriQbr_000.Text = "Lotação"
        Me.opCriQbr_000.UseVisualStyleBackColor = False
        '
        'opCriQbr_002
        '
        Me.opCriQbr_002.BackColor = System.Drawing.SystemColors.Control
        Me.opCriQbr_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opCriQbr_002.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opCriQbr_002.Location = New System.Drawing.Point(82, 15)
        Me.opCriQbr_002.Name = "opCriQbr_002"
        Me.opCriQbr_002.Size = New System.Drawing.Size(68, 17)
        Me.opCriQbr_002.TabIndex = 52
        Me.opCriQbr_002.TabStop = True
        Me.opCriQbr_002.Text = "C. Custo"
        Me.opCriQbr_002.UseVisualStyleBackColor = False
        '
        'Frame5
        '
        Me.Frame5.BackColor = System.Drawing.SystemColors.Control
        Me.Frame5.Controls.Add(Me.ChkAgrupCPF)
        Me.Frame5.Controls.Add(Me.opOrdem_003)
        Me.Frame5.Controls.Add(Me.opOrdem_002)
        Me.Frame5.Controls.Add(Me.opOrdem_001)
        Me.Frame5.Controls.Add(Me.opOrdem_000)
        Me.Frame5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame5.Location = New System.Drawing.Point(256, 463)
        Me.Frame5.Name = "Frame5"
        Me.Frame5.Size = New System.Drawing.Size(273, 52)
        Me.Frame5.TabIndex = 48
        Me.Frame5.TabStop = False
        Me.Frame5.Text = "Ordem de Emissão"
        '
        'ChkAgrupCPF
        '
        Me.ChkAgrupCPF.BackColor = System.Drawing.SystemColors.Control
        Me.ChkAgrupCPF.Enabled = False
        Me.ChkAgrupCPF.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkAgrupCPF.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChkAgrupCPF.Location = New System.Drawing.Point(24, 32)
        Me.ChkAgrupCPF.Name = "ChkAgrupCPF"
        Me.ChkAgrupCPF.Size = New System.Drawing.Size(201, 16)
        Me.ChkAgrupCPF.TabIndex = 92
        Me.ChkAgrupCPF.Text = "Agrupa CPF's de Matriculas Diferentes"
        Me.ChkAgrupCPF.UseVisualStyleBackColor = False
        '
        'opOrdem_003
        '
        Me.opOrdem_003.BackColor = System.Drawing.SystemColors.Control
        Me.opOrdem_003.Enabled = False
        Me.opOrdem_003.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opOrdem_003.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opOrdem_003.Location = New System.Drawing.Point(223, 16)
        Me.opOrdem_003.Name = "opOrdem_003"
        Me.opOrdem_003.Size = New System.Drawing.Size(47, 16)
        Me.opOrdem_003.TabIndex = 81
        Me.opOrdem_003.TabStop = True
        Me.opOrdem_003.Text = "PIS"
        Me.opOrdem_003.UseVisualStyleBackColor = False
        '
        'opOrdem_002
        '
        Me.opOrdem_002.BackColor = System.Drawing.SystemColors.Control
        Me.opOrdem_002.Enabled = False
        Me.opOrdem_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opOrdem_002.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opOrdem_002.Location = New System.Drawing.Point(168, 15)
        Me.opOrdem_002.Name = "opOrdem_002"
        Me.opOrdem_002.Size = New System.Drawing.Size(48, 16)
        Me.opOrdem_002.TabIndex = 75
        Me.opOrdem_002.TabStop = True
        Me.opOrdem_002.Text = "CPF"
        Me.opOrdem_002.UseVisualStyleBackColor = False
        '
        'opOrdem_001
        '
        Me.opOrdem_001.BackColor = System.Drawing.SystemColors.Control
        Me.opOrdem_001.Enabled = False
        Me.opOrdem_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opOrdem_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opOrdem_001.Location = New System.Drawing.Point(88, 15)
        Me.opOrdem_001.Name = "opOrdem_001"
        Me.opOrdem_001.Size = New System.Drawing.Size(72, 16)
        Me.opOrdem_001.TabIndex = 50
        Me.opOrdem_001.TabStop = True
        Me.opOrdem_001.Text = "Matrícula"
        Me.opOrdem_001.UseVisualStyleBackColor = False
        '
        'opOrdem_000
        '
        Me.opOrdem_000.BackColor = System.Drawing.SystemColors.Control
        Me.opOrdem_000.Checked = True
        Me.opOrdem_000.Enabled = False
        Me.opOrdem_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opOrdem_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opOrdem_000.Location = New System.Drawing.Point(8, 15)
        Me.opOrdem_000.Name = "opOrdem_000"
        Me.opOrdem_000.Size = New System.Drawing.Size(76, 16)
        Me.opOrdem_000.TabIndex = 49
        Me.opOrdem_000.TabStop = True
        Me.opOrdem_000.Text = "Alfabética"
        Me.opOrdem_000.UseVisualStyleBackColor = False
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.opRel_001)
        Me.Frame1.Controls.Add(Me.opRel_000)
        Me.Frame1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(256, 396)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Size = New System.Drawing.Size(273, 35)
        Me.Frame1.TabIndex = 45
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "Relatório"
        '
        'opRel_001
        '
        Me.opRel_001.BackColor = System.Drawing.SystemColors.Control
        Me.opRel_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opRel_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opRel_001.Location = New System.Drawing.Point(145, 14)
        Me.opRel_001.Name = "opRel_001"
        Me.opRel_001.Size = New System.Drawing.Size(116, 17)
        Me.opRel_001.TabIndex = 47
        Me.opRel_001.TabStop = True
        Me.opRel_001.Text = "Imagem da Folha"
        Me.opRel_001.UseVisualStyleBackColor = False
        '
        'opRel_000
        '
        Me.opRel_000.BackColor = System.Drawing.SystemColors.Control
        Me.opRel_000.Checked = True
        Me.opRel_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opRel_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opRel_000.Location = New System.Drawing.Point(16, 14)
        Me.opRel_000.Name = "opRel_000"
        Me.opRel_000.Size = New System.Drawing.Size(121, 17)
        Me.opRel_000.TabIndex = 46
        Me.opRel_000.TabStop = True
        Me.opRel_000.Text = "Grupo de Rubricas"
        Me.opRel_000.UseVisualStyleBackColor = False
        '
        'cmdPLst_000
        '
        Me.cmdPLst_000.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPLst_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPLst_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPLst_000.Location = New System.Drawing.Point(408, 262)
        Me.cmdPLst_000.Name = "cmdPLst_000"
        Me.cmdPLst_000.Size = New System.Drawing.Size(24, 22)
        Me.cmdPLst_000.TabIndex = 7
        Me.cmdPLst_000.Text = "..."
        Me.cmdPLst_000.UseVisualStyleBackColor = False
        '
        'cmdPLst_004
        '
        Me.cmdPLst_004.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPLst_004.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPLst_004.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPLst_004.Location = New System.Drawing.Point(692, 95)
        Me.cmdPLst_004.Name = "cmdPLst_004"
        Me.cmdPLst_004.Size = New System.Drawing.Size(24, 22)
        Me.cmdPLst_004.TabIndex = 3
        Me.cmdPLst_004.Text = "..."
        Me.cmdPLst_004.UseVisualStyleBackColor = False
        '
        'Frame3
        '
        Me.Frame3.BackColor = System.Drawing.SystemColors.Control
        Me.Frame3.Controls.Add(Me.opRes_003)
        Me.Frame3.Controls.Add(Me.ChkDesprezaFilial)
        Me.Frame3.Controls.Add(Me.opRes_000)
        Me.Frame3.Controls.Add(Me.opRes_001)
        Me.Frame3.Controls.Add(Me.opRes_002)
        Me.Frame3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame3.Location = New System.Drawing.Point(536, 463)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.Size = New System.Drawing.Size(297, 55)
        Me.Frame3.TabIndex = 38
        Me.Frame3.TabStop = False
        Me.Frame3.Text = "Resumos por:"
        '
        'opRes_003
        '
        Me.opRes_003.BackColor = System.Drawing.SystemColors.Control
        Me.opRes_003.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opRes_003.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opRes_003.Location = New System.Drawing.Point(209, 14)
        Me.opRes_003.Name = "opRes_003"
        Me.opRes_003.Size = New System.Drawing.Size(82, 17)
        Me.opRes_003.TabIndex = 100
        Me.opRes_003.TabStop = True
        Me.opRes_003.Text = "Unid. Neg."
        Me.ToolTip1.SetToolTip(Me.opRes_003, "Unidade de Negócio")
        Me.opRes_003.UseVisualStyleBackColor = False
        '
        'ChkDesprezaFilial
        '
        Me.ChkDesprezaFilial.BackColor = System.Drawing.SystemColors.Control
        Me.ChkDesprezaFilial.Checked = True
        Me.ChkDesprezaFilial.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkDesprezaFilial.Enabled = False
        Me.ChkDesprezaFilial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkDesprezaFilial.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChkDesprezaFilial.Location = New System.Drawing.Point(28, 33)
        Me.ChkDesprezaFilial.Name = "ChkDesprezaFilial"
        Me.ChkDesprezaFilial.Size = New System.Drawing.Size(173, 16)
        Me.ChkDesprezaFilial.TabIndex = 82
        Me.ChkDesprezaFilial.Text = "Despreza Filial na Quebra"
        Me.ChkDesprezaFilial.UseVisualStyleBackColor = False
        '
        'opRes_000
        '
        Me.opRes_000.BackColor = System.Drawing.SystemColors.Control
        Me.opRes_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opRes_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opRes_000.Location = New System.Drawing.Point(8, 14)
        Me.opRes_000.Name = "opRes_000"
        Me.opRes_000.Size = New System.Drawing.Size(70, 17)
        Me.opRes_000.TabIndex = 41
        Me.opRes_000.TabStop = True
        Me.opRes_000.Text = "Empresa"
        Me.opRes_000.UseVisualStyleBackColor = False
        '
        'opRes_001
        '
        Me.opRes_001.BackColor = System.Drawing.SystemColors.Control
        Me.opRes_001.Checked = True
        Me.opRes_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opRes_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opRes_001.Location = New System.Drawing.Point(81, 14)
        Me.opRes_001.Name = "opRes_001"
        Me.opRes_001.Size = New System.Drawing.Size(49, 17)
        Me.opRes_001.TabIndex = 40
        Me.opRes_001.TabStop = True
        Me.opRes_001.Text = "Filial"
        Me.opRes_001.UseVisualStyleBackColor = False
        '
        'opRes_002
        '
        Me.opRes_002.BackColor = System.Drawing.SystemColors.Control
        Me.opRes_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opRes_002.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opRes_002.Location = New System.Drawing.Point(136, 14)
        Me.opRes_002.Name = "opRes_002"
        Me.opRes_002.Size = New System.Drawing.Size(68, 17)
        Me.opRes_002.TabIndex = 39
        Me.opRes_002.TabStop = True
        Me.opRes_002.Text = "Lotação"
        Me.opRes_002.UseVisualStyleBackColor = False
        '
        'subTitulo
        '
        Me.subTitulo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.subTitulo.Location = New System.Drawing.Point(60, 584)
        Me.subTitulo.MaxLength = 150
        Me.subTitulo.Name = "subTitulo"
        Me.subTitulo.Size = New System.Drawing.Size(417, 20)
        Me.subTitulo.TabIndex = 36
        '
        'txDenomGrupo
        '
        Me.txDenomGrupo.Enabled = False
        Me.txDenomGrupo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txDenomGrupo.Location = New System.Drawing.Point(372, 96)
        Me.txDenomGrupo.MaxLength = 50
        Me.txDenomGrupo.Name = "txDenomGrupo"
        Me.txDenomGrupo.Size = New System.Drawing.Size(317, 20)
        Me.txDenomGrupo.TabIndex = 34
        Me.txDenomGrupo.TabStop = False
        Me.txDenomGrupo.Text = " "
        '
        'PL1
        '
        Me.PL1.BackColor = System.Drawing.SystemColors.Control
        Me.PL1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PL1.InvisibleAtRuntime = True
        Me.PL1.KeyPreview = True
        Me.PL1.Location = New System.Drawing.Point(768, 145)
        Me.PL1.Name = "PL1"
        Me.PL1.Size = New System.Drawing.Size(22, 22)
        Me.PL1.TabIndex = 103
        '
        'frMoedaAlt
        '
        Me.frMoedaAlt.BackColor = System.Drawing.SystemColors.Control
        Me.frMoedaAlt.Controls.Add(Me.cmdPLst_002)
        Me.frMoedaAlt.Controls.Add(Me.txCodIndic)
        Me.frMoedaAlt.Controls.Add(Me.cmdCotacao)
        Me.frMoedaAlt.Controls.Add(Me.txValorCotac)
        Me.frMoedaAlt.Controls.Add(Me.txMultiplCotac)
        Me.frMoedaAlt.Controls.Add(Me.txDivisCotac)
        Me.frMoedaAlt.Controls.Add(Me.txNomeIndic)
        Me.frMoedaAlt.Controls.Add(Me.txeDataCotac)
        Me.frMoedaAlt.Controls.Add(Me.Label1)
        Me.frMoedaAlt.Controls.Add(Me.Label3)
        Me.frMoedaAlt.Controls.Add(Me.Label4)
        Me.frMoedaAlt.Controls.Add(Me.Label5)
        Me.frMoedaAlt.Controls.Add(Me.Label6)
        Me.frMoedaAlt.Controls.Add(Me.Label8)
        Me.frMoedaAlt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frMoedaAlt.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frMoedaAlt.Location = New System.Drawing.Point(536, 328)
        Me.frMoedaAlt.Name = "frMoedaAlt"
        Me.frMoedaAlt.Size = New System.Drawing.Size(297, 133)
        Me.frMoedaAlt.TabIndex = 20
        Me.frMoedaAlt.TabStop = False
        Me.frMoedaAlt.Text = "Demonstração em Moeda Alternativa"
        '
        'cmdPLst_002
        '
        Me.cmdPLst_002.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPLst_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPLst_002.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPLst_002.Location = New System.Drawing.Point(96, 31)
        Me.cmdPLst_002.Name = "cmdPLst_002"
        Me.cmdPLst_002.Size = New System.Drawing.Size(24, 22)
        Me.cmdPLst_002.TabIndex = 44
        Me.cmdPLst_002.Text = "..."
        Me.cmdPLst_002.UseVisualStyleBackColor = False
        '
        'txCodIndic
        '
        Me.txCodIndic.Enabled = False
        Me.txCodIndic.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txCodIndic.Location = New System.Drawing.Point(8, 32)
        Me.txCodIndic.MaxLength = 8
        Me.txCodIndic.Name = "txCodIndic"
        Me.txCodIndic.Size = New System.Drawing.Size(83, 20)
        Me.txCodIndic.TabIndex = 26
        Me.txCodIndic.TabStop = False
        Me.txCodIndic.Text = " "
        '
        'cmdCotacao
        '
        Me.cmdCotacao.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCotacao.Enabled = False
        Me.cmdCotacao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCotacao.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCotacao.Location = New System.Drawing.Point(124, 31)
        Me.cmdCotacao.Name = "cmdCotacao"
        Me.cmdCotacao.Size = New System.Drawing.Size(69, 22)
        Me.cmdCotacao.TabIndex = 25
        Me.cmdCotacao.Text = "Cotação"
        Me.cmdCotacao.UseVisualStyleBackColor = False
        '
        'txValorCotac
        '
        Me.txValorCotac.Enabled = False
        Me.txValorCotac.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txValorCotac.Location = New System.Drawing.Point(8, 103)
        Me.txValorCotac.Name = "txValorCotac"
        Me.txValorCotac.Size = New System.Drawing.Size(89, 20)
        Me.txValorCotac.TabIndex = 24
        '
        'txMultiplCotac
        '
        Me.txMultiplCotac.Enabled = False
        Me.txMultiplCotac.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txMultiplCotac.Location = New System.Drawing.Point(108, 103)
        Me.txMultiplCotac.Name = "txMultiplCotac"
        Me.txMultiplCotac.Size = New System.Drawing.Size(81, 20)
        Me.txMultiplCotac.TabIndex = 23
        '
        'txDivisCotac
        '
        Me.txDivisCotac.Enabled = False
        Me.txDivisCotac.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txDivisCotac.Location = New System.Drawing.Point(200, 103)
        Me.txDivisCotac.Name = "txDivisCotac"
        Me.txDivisCotac.Size = New System.Drawing.Size(89, 20)
        Me.txDivisCotac.TabIndex = 22
        '
        'txNomeIndic
        '
        Me.txNomeIndic.Enabled = False
        Me.txNomeIndic.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txNomeIndic.Location = New System.Drawing.Point(8, 68)
        Me.txNomeIndic.Name = "txNomeIndic"
        Me.txNomeIndic.Size = New System.Drawing.Size(185, 20)
        Me.txNomeIndic.TabIndex = 21
        '
        'txeDataCotac
        '
        Me.txeDataCotac.AllowPromptAsInput = False
        Me.txeDataCotac.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskExcludeLiterals
        Me.txeDataCotac.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txeDataCotac.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txeDataCotac.HidePromptOnLeave = True
        Me.txeDataCotac.Location = New System.Drawing.Point(200, 68)
        Me.txeDataCotac.Name = "txeDataCotac"
        Me.txeDataCotac.ResetOnPrompt = False
        Me.txeDataCotac.ResetOnSpace = False
        Me.txeDataCotac.Size = New System.Drawing.Size(89, 20)
        Me.txeDataCotac.TabIndex = 33
        Me.txeDataCotac.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(5, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(87, 13)
        Me.Label1.TabIndex = 32
        Me.Label1.Text = "Codigo Indicador"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(197, 52)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(30, 13)
        Me.Label3.TabIndex = 31
        Me.Label3.Text = "Data"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(5, 88)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(31, 13)
        Me.Label4.TabIndex = 30
        Me.Label4.Text = "Valor"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(105, 88)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(66, 13)
        Me.Label5.TabIndex = 29
        Me.Label5.Text = "Multiplicador"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(197, 88)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(39, 13)
        Me.Label6.TabIndex = 28
        Me.Label6.Text = "Divisor"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(5, 52)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(73, 13)
        Me.Label8.TabIndex = 27
        Me.Label8.Text = "Denominação"
        '
        'frEstrLot
        '
        Me.frEstrLot.BackColor = System.Drawing.SystemColors.Control
        Me.frEstrLot.Controls.Add(Me.chkSubDiv)
        Me.frEstrLot.Controls.Add(Me.cmdPLst_001)
        Me.frEstrLot.Controls.Add(Me.txSubDvLot)
        Me.frEstrLot.Controls.Add(Me.opEstrLot_001)
        Me.frEstrLot.Controls.Add(Me.opEstrLot_000)
        Me.frEstrLot.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frEstrLot.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frEstrLot.Location = New System.Drawing.Point(8, 288)
        Me.frEstrLot.Name = "frEstrLot"
        Me.frEstrLot.Size = New System.Drawing.Size(521, 61)
        Me.frEstrLot.TabIndex = 16
        Me.frEstrLot.TabStop = False
        Me.frEstrLot.Text = "Código da Lotação"
        '
        'chkSubDiv
        '
        Me.chkSubDiv.BackColor = System.Drawing.SystemColors.Control
        Me.chkSubDiv.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkSubDiv.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSubDiv.ForeColor = System.Drawing.Color.Blue
        Me.chkSubDiv.Location = New System.Drawing.Point(156, 16)
        Me.chkSubDiv.Name = "chkSubDiv"
        Me.chkSubDiv.Size = New System.Drawing.Size(249, 16)
        Me.chkSubDiv.TabIndex = 60
        Me.chkSubDiv.Text = "Filtro apenas pelo código da sub-divisão"
        Me.ToolTip1.SetToolTip(Me.chkSubDiv, "Imprime apenas as lotações que possuem no código a mesma sub-divisão")
        Me.chkSubDiv.UseVisualStyleBackColor = False
        '
        'cmdPLst_001
        '
        Me.cmdPLst_001.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPLst_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPLst_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPLst_001.Location = New System.Drawing.Point(493, 35)
        Me.cmdPLst_001.Name = "cmdPLst_001"
        Me.cmdPLst_001.Size = New System.Drawing.Size(24, 22)
        Me.cmdPLst_001.TabIndex = 43
        Me.cmdPLst_001.Text = "..."
        Me.cmdPLst_001.UseVisualStyleBackColor = False
        '
        'txSubDvLot
        '
        Me.txSubDvLot.Enabled = False
        Me.txSubDvLot.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txSubDvLot.Location = New System.Drawing.Point(120, 36)
        Me.txSubDvLot.Name = "txSubDvLot"
        Me.txSubDvLot.Size = New System.Drawing.Size(369, 20)
        Me.txSubDvLot.TabIndex = 19
        '
        'opEstrLot_001
        '
        Me.opEstrLot_001.BackColor = System.Drawing.SystemColors.Control
        Me.opEstrLot_001.Enabled = False
        Me.opEstrLot_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opEstrLot_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opEstrLot_001.Location = New System.Drawing.Point(16, 37)
        Me.opEstrLot_001.Name = "opEstrLot_001"
        Me.opEstrLot_001.Size = New System.Drawing.Size(96, 16)
        Me.opEstrLot_001.TabIndex = 18
        Me.opEstrLot_001.TabStop = True
        Me.opEstrLot_001.Text = "Sub-divisão"
        Me.opEstrLot_001.UseVisualStyleBackColor = False
        '
        'opEstrLot_000
        '
        Me.opEstrLot_000.BackColor = System.Drawing.SystemColors.Control
        Me.opEstrLot_000.Checked = True
        Me.opEstrLot_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opEstrLot_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opEstrLot_000.Location = New System.Drawing.Point(16, 17)
        Me.opEstrLot_000.Name = "opEstrLot_000"
        Me.opEstrLot_000.Size = New System.Drawing.Size(76, 16)
        Me.opEstrLot_000.TabIndex = 17
        Me.opEstrLot_000.TabStop = True
        Me.opEstrLot_000.Text = "Inteiro"
        Me.opEstrLot_000.UseVisualStyleBackColor = False
        '
        'grCot
        '
        Me.grCot.AllowBigSelection = False
        Me.grCot.AllowUserResizing = VBLibrary.MSFlexGridLib.AllowUserResizeSettings.flexResizeColumns
        Me.grCot.Appearance = VBLibrary.MSFlexGridLib.AppearanceSettings.flexFlat
        Me.grCot.BackColor = System.Drawing.Color.White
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
        Me.grCot.Location = New System.Drawing.Point(8, 151)
        Me.grCot.Name = "grCot"
        Me.grCot.Redraw = False
        Me.grCot.ScrollBars = VBLibrary.MSFlexGridLib.ScrollBarsSettings.flexScrollBarVertical
        Me.grCot.SelectionMode = VBLibrary.MSFlexGridLib.SelectionModeSettings.flexSelectionByRow
        Me.grCot.Size = New System.Drawing.Size(715, 93)
        Me.grCot.TabIndex = 4
        '
        'txNomeLotacao
        '
        Me.txNomeLotacao.Enabled = False
        Me.txNomeLotacao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txNomeLotacao.Location = New System.Drawing.Point(292, 263)
        Me.txNomeLotacao.Name = "txNomeLotacao"
        Me.txNomeLotacao.Size = New System.Drawing.Size(113, 20)
        Me.txNomeLotacao.TabIndex = 6
        '
        'cbFilial
        '
        Me.cbFilial.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbFilial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbFilial.Location = New System.Drawing.Point(8, 263)
        Me.cbFilial.Name = "cbFilial"
        Me.cbFilial.Size = New System.Drawing.Size(273, 21)
        Me.cbFilial.Style = VBLibrary.VBRUN.ComboBoxConstants.vbComboDropdownList
        Me.cbFilial.TabIndex = 5
        '
        'CRTBAR1
        '
        Me.CRTBAR1.Align = VBLibrary.VBRUN.AlignConstants.vbAlignTop
        Me.CRTBAR1.BackColor = System.Drawing.SystemColors.Control
        Me.CRTBAR1.Dock = System.Windows.Forms.DockStyle.Top
        Me.CRTBAR1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CRTBAR1.Location = New System.Drawing.Point(0, 37)
        Me.CRTBAR1.Name = "CRTBAR1"
        Me.CRTBAR1.Size = New System.Drawing.Size(843, 39)
        Me.CRTBAR1.TabIndex = 80
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.BackColor = System.Drawing.SystemColors.Control
        Me.Label22.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label22.Location = New System.Drawing.Point(690, 247)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(58, 13)
        Me.Label22.TabIndex = 103
        Me.Label22.Text = "Unid. Neg."
        Me.ToolTip1.SetToolTip(Me.Label22, "Unidade de Negócio")
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.SystemColors.Control
        Me.Label16.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label16.Location = New System.Drawing.Point(586, 247)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(65, 13)
        Me.Label16.TabIndex = 63
        Me.Label16.Text = "Código GPS"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.SystemColors.Control
        Me.Label15.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label15.Location = New System.Drawing.Point(433, 247)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(83, 13)
        Me.Label15.TabIndex = 54
        Me.Label15.Text = "Centro de Custo"
        '
        'Label12
        '
        Me.Label12.Appearance = VBLibrary.VB6AppearanceConstants.vbFlat
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.SystemColors.Window
        Me.Label12.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Blue
        Me.Label12.Location = New System.Drawing.Point(5, 568)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(368, 13)
        Me.Label12.TabIndex = 42
        Me.Label12.Text = "Códigos de agrup. válidos: R-Referência V-Valor TC-Total de Colaboradores."
        '
        'Shape1
        '
        Me.Shape1.Container = Me
        Me.Shape1.Height = CType(735, Single)
        Me.Shape1.Left = CType(5460, Single)
        Me.Shape1.Name = "Shape1"
        Me.Shape1.Name6 = "Shape1"
        Me.Shape1.ParentForm = Me
        Me.Shape1.Top = CType(1140, Single)
        Me.Shape1.Width = CType(5355, Single)
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.SystemColors.Control
        Me.Label14.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Location = New System.Drawing.Point(8, 587)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(50, 13)
        Me.Label14.TabIndex = 37
        Me.Label14.Text = "Subtítulo"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.SystemColors.Control
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Location = New System.Drawing.Point(369, 80)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(180, 13)
        Me.Label13.TabIndex = 35
        Me.Label13.Text = "Grupo de Rubricas Alvo do Relatório"
        '
        'Label10
        '
        Me.Label10.Appearance = VBLibrary.VB6AppearanceConstants.vbFlat
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.SystemColors.Window
        Me.Label10.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Blue
        Me.Label10.Location = New System.Drawing.Point(104, 135)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(209, 13)
        Me.Label10.TabIndex = 14
        Me.Label10.Text = "(Assinale as folhas integrantes do Resumo)"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.SystemColors.Control
        Me.Label9.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(5, 135)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(78, 13)
        Me.Label9.TabIndex = 15
        Me.Label9.Text = "Lista de Folhas"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(289, 247)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(46, 13)
        Me.Label2.TabIndex = 13
        Me.Label2.Text = "Lotação"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(5, 247)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(27, 13)
        Me.Label7.TabIndex = 12
        Me.Label7.Text = "Filial"
        '
        'f76ResumosGrupoRubricasImp3
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BorderStyle = VBLibrary.VBRUN.FormBorderStyleConstants.vbFixedSingle
        Me.ClientSize = New System.Drawing.Size(843, 609)
        Me.Controls.Add(Me.CRTBAR1)
        Me.Controls.Add(Me.Picture1)
        Me.Controls.Add(Me.cmdPLst_007)
        Me.Controls.Add(Me.txtCodUnidade)
        Me.Controls.Add(Me.CmdDesTodasFolhas)
        Me.Controls.Add(Me.CmdSelTodasFolhas)
        Me.Controls.Add(Me.Frame10)
        Me.Controls.Add(Me.Frame2)
        Me.Controls.Add(Me.Frame4)
        Me.Controls.Add(Me.chkTotal)
        Me.Controls.Add(Me.chkSelLotac)
        Me.Controls.Add(Me.Frame9)
        Me.Controls.Add(Me.picOk)
        Me.Controls.Add(Me.Frame8)
        Me.Controls.Add(Me.chkMO)
        Me.Controls.Add(Me.txCodGRPS)
        Me.Controls.Add(Me.cmdPLst_006)
        Me.Controls.Add(Me.chkPagNova)
        Me.Controls.Add(Me.Frame7)
        Me.Controls.Add(Me.txNomeCentroCusto)
        Me.Controls.Add(Me.cmdPLst_003)
        Me.Controls.Add(Me.Frame6)
        Me.Controls.Add(Me.Frame5)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.cmdPLst_000)
        Me.Controls.Add(Me.cmdPLst_004)
        Me.Controls.Add(Me.Frame3)
        Me.Controls.Add(Me.subTitulo)
        Me.Controls.Add(Me.txDenomGrupo)
        Me.Controls.Add(Me.PL1)
        Me.Controls.Add(Me.frMoedaAlt)
        Me.Controls.Add(Me.frEstrLot)
        Me.Controls.Add(Me.grCot)
        Me.Controls.Add(Me.txNomeLotacao)
        Me.Controls.Add(Me.cbFilial)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label7)
        Me.HelpContextID = 60400000
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(10, 64)
        Me.MaxButton = False
        Me.MDIChild = True
        Me.Name = "f76ResumosGrupoRubricasImp3"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Relatórios"
        Me.Frame10.ResumeLayout(False)
        Me.Frame2.ResumeLayout(False)
        Me.Frame4.ResumeLayout(False)
        DirectCast(Me.Picture1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Picture1.ResumeLayout(False)
        Me.Picture1.PerformLayout()
        Me.Frame9.ResumeLayout(False)
        Me.Frame9.PerformLayout()
        DirectCast(Me.picOk, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame8.ResumeLayout(False)
        Me.Frame8.PerformLayout()
        Me.Frame7.ResumeLayout(False)
        Me.Frame7.PerformLayout()
        Me.Frame6.ResumeLayout(False)
        Me.Frame5.ResumeLayout(False)
        Me.Frame1.ResumeLayout(False)
        Me.Frame3.ResumeLayout(False)
        DirectCast(Me.PL1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frMoedaAlt.ResumeLayout(False)
        Me.frMoedaAlt.PerformLayout()
        Me.frEstrLot.ResumeLayout(False)
        Me.frEstrLot.PerformLayout()
        DirectCast(Me.grCot, System.ComponentModel.ISupportInitialize).EndInit()
        DirectCast(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).EndInit()
        DirectCast(Me.Shape1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

	End Sub
#End Region 
End Class
