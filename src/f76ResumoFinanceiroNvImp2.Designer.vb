Partial Class f76ResumoFinanceiroNvImp2
    Inherits VBLibrary.VB6Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f76ResumoFinanceiroNvImp2))
        Me.txtCodUnidade = New VBLibrary.VB6TextBox()
        Me.cmdPLst_005 = New VBLibrary.VB6CommandButton()
        Me.Frame11 = New VBLibrary.VB6Frame()
        Me.txDataPgto_000 = New VBLibrary.VB6MaskEdBox()
        Me.txDataPgto_001 = New VBLibrary.VB6MaskEdBox()
        Me.Label19 = New VBLibrary.VB6Label()
        Me.Label20 = New VBLibrary.VB6Label()
        Me.chkSelGPS = New VBLibrary.VB6CheckBox()
        Me.Frame9 = New VBLibrary.VB6Frame()
        Me.chkExibVlr = New VBLibrary.VB6CheckBox()
        Me.chkExibRef = New VBLibrary.VB6CheckBox()
        Me.cmdPLst_001 = New VBLibrary.VB6CommandButton()
        Me.txCodGRPS = New VBLibrary.VB6TextBox()
        Me.Frame10 = New VBLibrary.VB6Frame()
        Me.opCriQbr_000 = New VBLibrary.VB6OptionButton()
        Me.opCriQbr_001 = New VBLibrary.VB6OptionButton()
        Me.Picture1 = New VBLibrary.VB6PictureBox()
        Me.Label8 = New VBLibrary.VB6Label()
        Me.Label4 = New VBLibrary.VB6Label()
        Me.chkPaginaNovaCol = New VBLibrary.VB6CheckBox()
        Me.Frame8 = New VBLibrary.VB6Frame()
        Me.OptAb_000 = New VBLibrary.VB6OptionButton()
        Me.OptAb_001 = New VBLibrary.VB6OptionButton()
        Me.frCritImpr = New VBLibrary.VB6Frame()
        Me.opCritImpr_002 = New VBLibrary.VB6OptionButton()
        Me.opCritImpr_001 = New VBLibrary.VB6OptionButton()
        Me.opCritImpr_000 = New VBLibrary.VB6OptionButton()
        Me.frResBase = New VBLibrary.VB6Frame()
        Me.opResBase_001 = New VBLibrary.VB6OptionButton()
        Me.opResBase_000 = New VBLibrary.VB6OptionButton()
        Me.chkPaginaNova = New VBLibrary.VB6CheckBox()
        Me.chkSelLotac = New VBLibrary.VB6CheckBox()
        Me.Frame7 = New VBLibrary.VB6Frame()
        Me.opOrdem_000 = New VBLibrary.VB6OptionButton()
        Me.opOrdem_001 = New VBLibrary.VB6OptionButton()
        Me.Frame6 = New VBLibrary.VB6Frame()
        Me.opGrupo_000 = New VBLibrary.VB6OptionButton()
        Me.opGrupo_001 = New VBLibrary.VB6OptionButton()
        Me.cmdPLst_004 = New VBLibrary.VB6CommandButton()
        Me.txDenomGrupo = New VBLibrary.VB6TextBox()
        Me.Frame4 = New VBLibrary.VB6Frame()
        Me.opRes_003 = New VBLibrary.VB6OptionButton()
        Me.opRes_000 = New VBLibrary.VB6OptionButton()
        Me.opRes_001 = New VBLibrary.VB6OptionButton()
        Me.opRes_002 = New VBLibrary.VB6OptionButton()
        Me.Frame2 = New VBLibrary.VB6Frame()
        Me.optOpc_005 = New VBLibrary.VB6OptionButton()
        Me.optOpc_004 = New VBLibrary.VB6OptionButton()
        Me.optOpc_003 = New VBLibrary.VB6OptionButton()
        Me.optOpc_000 = New VBLibrary.VB6OptionButton()
        Me.optOpc_001 = New VBLibrary.VB6OptionButton()
        Me.optOpc_002 = New VBLibrary.VB6OptionButton()
        Me.txNomeLotacao = New VBLibrary.VB6TextBox()
        Me.cmdPLst_000 = New VBLibrary.VB6CommandButton()
        Me.Frame3 = New VBLibrary.VB6Frame()
        Me.opSelPeriodo_001 = New VBLibrary.VB6OptionButton()
        Me.opSelPeriodo_000 = New VBLibrary.VB6OptionButton()
        Me.txAnoFinal = New VBLibrary.VB6TextBox()
        Me.txAnoInicial = New VBLibrary.VB6TextBox()
        Me.txeCompet_000 = New VBLibrary.VB6MaskEdBox()
        Me.txeCompet_001 = New VBLibrary.VB6MaskEdBox()
        Me.Label17 = New VBLibrary.VB6Label()
        Me.Label18 = New VBLibrary.VB6Label()
        Me.Label3 = New VBLibrary.VB6Label()
        Me.Label2 = New VBLibrary.VB6Label()
        Me.Frame5 = New VBLibrary.VB6Frame()
        Me.cmdDesmTodos = New VBLibrary.VB6CommandButton()
        Me.cmdSelTodos = New VBLibrary.VB6CommandButton()
        Me.lstTpFol = New VBLibrary.VB6ListBox()
        Me.Frame1 = New VBLibrary.VB6Frame()
        Me.opFolPg_000 = New VBLibrary.VB6OptionButton()
        Me.opFolPg_001 = New VBLibrary.VB6OptionButton()
        Me.cbFilial = New VBLibrary.VB6ComboBox()
        Me.PL1 = New CRPLst80.PL()
        Me.CRMATR1 = New CRSelMat80.CRMATR()
        Me.CRTBAR1 = New CRToolBar80.CRTBAR()
        Me.Label22 = New VBLibrary.VB6Label()
        Me.Label6 = New VBLibrary.VB6Label()
        Me.Label5 = New VBLibrary.VB6Label()
        Me.Label1 = New VBLibrary.VB6Label()
        Me.Label7 = New VBLibrary.VB6Label()
        Me.Frame11.SuspendLayout()
        Me.Frame9.SuspendLayout()
        Me.Frame10.SuspendLayout()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Picture1.SuspendLayout()
        Me.Frame8.SuspendLayout()
        Me.frCritImpr.SuspendLayout()
        Me.frResBase.SuspendLayout()
        Me.Frame7.SuspendLayout()
        Me.Frame6.SuspendLayout()
        Me.Frame4.SuspendLayout()
        Me.Frame2.SuspendLayout()
        Me.Frame3.SuspendLayout()
        Me.Frame5.SuspendLayout()
        Me.Frame1.SuspendLayout()
        CType(Me.PL1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CRMATR1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtCodUnidade
        '
        Me.txtCodUnidade.Enabled = False
        Me.txtCodUnidade.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodUnidade.Location = New System.Drawing.Point(502, 320)
        Me.txtCodUnidade.MaxLength = 17
        Me.txtCodUnidade.Name = "txtCodUnidade"
        Me.txtCodUnidade.Size = New System.Drawing.Size(113, 20)
        Me.txtCodUnidade.TabIndex = 77
        Me.txtCodUnidade.TabStop = False
        '
        'cmdPLst_005
        '
        Me.cmdPLst_005.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPLst_005.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPLst_005.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPLst_005.Location = New System.Drawing.Point(620, 319)
        Me.cmdPLst_005.Name = "cmdPLst_005"
        Me.cmdPLst_005.Size = New System.Drawing.Size(24, 22)
        Me.cmdPLst_005.TabIndex = 76
        Me.cmdPLst_005.Text = "..."
        Me.cmdPLst_005.UseVisualStyleBackColor = False
        '
        'Frame11
        '
        Me.Frame11.BackColor = System.Drawing.SystemColors.Control
        Me.Frame11.Controls.Add(Me.txDataPgto_000)
        Me.Frame11.Controls.Add(Me.txDataPgto_001)
        Me.Frame11.Controls.Add(Me.Label19)
        Me.Frame11.Controls.Add(Me.Label20)
        Me.Frame11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame11.Location = New System.Drawing.Point(418, 529)
        Me.Frame11.Name = "Frame11"
        Me.Frame11.Size = New System.Drawing.Size(226, 86)
        Me.Frame11.TabIndex = 69
        Me.Frame11.TabStop = False
        Me.Frame11.Text = "Filtro Opcional por Datas de Pagamento"
        '
        'txDataPgto_000
        '
        Me.txDataPgto_000.AllowPromptAsInput = False
        Me.txDataPgto_000.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskExcludeLiterals
        Me.txDataPgto_000.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txDataPgto_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txDataPgto_000.HidePromptOnLeave = True
        Me.txDataPgto_000.Location = New System.Drawing.Point(84, 25)
        Me.txDataPgto_000.Mask = "##/##/####"
        Me.txDataPgto_000.Name = "txDataPgto_000"
        Me.txDataPgto_000.ResetOnPrompt = False
        Me.txDataPgto_000.ResetOnSpace = False
        Me.txDataPgto_000.Size = New System.Drawing.Size(85, 20)
        Me.txDataPgto_000.TabIndex = 70
        Me.txDataPgto_000.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'txDataPgto_001
        '
        Me.txDataPgto_001.AllowPromptAsInput = False
        Me.txDataPgto_001.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskExcludeLiterals
        Me.txDataPgto_001.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txDataPgto_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txDataPgto_001.HidePromptOnLeave = True
        Me.txDataPgto_001.Location = New System.Drawing.Point(84, 56)
        Me.txDataPgto_001.Mask = "##/##/####"
        Me.txDataPgto_001.Name = "txDataPgto_001"
        Me.txDataPgto_001.ResetOnPrompt = False
        Me.txDataPgto_001.ResetOnSpace = False
        Me.txDataPgto_001.Size = New System.Drawing.Size(85, 20)
        Me.txDataPgto_001.TabIndex = 71
        Me.txDataPgto_001.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.SystemColors.Control
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label19.Location = New System.Drawing.Point(21, 28)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(60, 13)
        Me.Label19.TabIndex = 73
        Me.Label19.Text = "Data Inicial"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.SystemColors.Control
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label20.Location = New System.Drawing.Point(26, 59)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(55, 13)
        Me.Label20.TabIndex = 72
        Me.Label20.Text = "Data Final"
        '
        'chkSelGPS
        '
        Me.chkSelGPS.BackColor = System.Drawing.SystemColors.Control
        Me.chkSelGPS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSelGPS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkSelGPS.Location = New System.Drawing.Point(359, 303)
        Me.chkSelGPS.Name = "chkSelGPS"
        Me.chkSelGPS.Size = New System.Drawing.Size(118, 15)
        Me.chkSelGPS.TabIndex = 68
        Me.chkSelGPS.Text = "Acumula Seleção"
        Me.ToolTip1.SetToolTip(Me.chkSelGPS, "Ao clicar esta opção as seleções específicas de lotação passam a ser acumulativas" & _
                ", ou seja, todas as seleções são impressas.")
        Me.chkSelGPS.UseVisualStyleBackColor = False
        '
        'Frame9
        '
        Me.Frame9.BackColor = System.Drawing.SystemColors.Control
        Me.Frame9.Controls.Add(Me.chkExibVlr)
        Me.Frame9.Controls.Add(Me.chkExibRef)
        Me.Frame9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame9.Location = New System.Drawing.Point(318, 344)
        Me.Frame9.Name = "Frame9"
        Me.Frame9.Size = New System.Drawing.Size(326, 37)
        Me.Frame9.TabIndex = 65
        Me.Frame9.TabStop = False
        '
        'chkExibVlr
        '
        Me.chkExibVlr.BackColor = System.Drawing.SystemColors.Control
        Me.chkExibVlr.Checked = True
        Me.chkExibVlr.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkExibVlr.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkExibVlr.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkExibVlr.Location = New System.Drawing.Point(184, 14)
        Me.chkExibVlr.Name = "chkExibVlr"
        Me.chkExibVlr.Size = New System.Drawing.Size(115, 16)
        Me.chkExibVlr.TabIndex = 67
        Me.chkExibVlr.Text = "Imprime Valor"
        Me.chkExibVlr.UseVisualStyleBackColor = False
        '
        'chkExibRef
        '
        Me.chkExibRef.BackColor = System.Drawing.SystemColors.Control
        Me.chkExibRef.Checked = True
        Me.chkExibRef.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkExibRef.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkExibRef.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkExibRef.Location = New System.Drawing.Point(24, 14)
        Me.chkExibRef.Name = "chkExibRef"
        Me.chkExibRef.Size = New System.Drawing.Size(135, 16)
        Me.chkExibRef.TabIndex = 66
        Me.chkExibRef.Text = "Imprime Referência"
        Me.chkExibRef.UseVisualStyleBackColor = False
        '
        'cmdPLst_001
        '
        Me.cmdPLst_001.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPLst_001.DisabledPicture = CType(resources.GetObject("cmdPLst_001.DisabledPicture"), System.Drawing.Image)
        Me.cmdPLst_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPLst_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPLst_001.Location = New System.Drawing.Point(467, 319)
        Me.cmdPLst_001.Name = "cmdPLst_001"
        Me.cmdPLst_001.Picture = CType(resources.GetObject("cmdPLst_001.Picture"), System.Drawing.Image)
        Me.cmdPLst_001.Size = New System.Drawing.Size(24, 22)
        Me.cmdPLst_001.TabIndex = 64
        Me.cmdPLst_001.Text = "..."
        Me.cmdPLst_001.UseVisualStyleBackColor = False
        '
        'txCodGRPS
        '
        Me.txCodGRPS.Enabled = False
        Me.txCodGRPS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txCodGRPS.Location = New System.Drawing.Point(318, 320)
        Me.txCodGRPS.Name = "txCodGRPS"
        Me.txCodGRPS.Size = New System.Drawing.Size(146, 20)
        Me.txCodGRPS.TabIndex = 63
        Me.txCodGRPS.TabStop = False
        Me.txCodGRPS.Text = " "
        '
        'Frame10
        '
        Me.Frame10.BackColor = System.Drawing.SystemColors.Control
        Me.Frame10.Controls.Add(Me.opCriQbr_000)
        Me.Frame10.Controls.Add(Me.opCriQbr_001)
        Me.Frame10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame10.Location = New System.Drawing.Point(318, 256)
        Me.Frame10.Name = "Frame10"
        Me.Frame10.Size = New System.Drawing.Size(326, 37)
        Me.Frame10.TabIndex = 59
        Me.Frame10.TabStop = False
        Me.Frame10.Text = "Critério de Quebra"
        '
        'opCriQbr_000
        '
        Me.opCriQbr_000.BackColor = System.Drawing.SystemColors.Control
        Me.opCriQbr_000.Checked = True
        Me.opCriQbr_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opCriQbr_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opCriQbr_000.Location = New System.Drawing.Point(52, 16)
        Me.opCriQbr_000.Name = "opCriQbr_000"
        Me.opCriQbr_000.Size = New System.Drawing.Size(74, 17)
        Me.opCriQbr_000.TabIndex = 61
        Me.opCriQbr_000.TabStop = True
        Me.opCriQbr_000.Text = "Lotação"
        Me.opCriQbr_000.UseVisualStyleBackColor = False
        '
        'opCriQbr_001
        '
        Me.opCriQbr_001.BackColor = System.Drawing.SystemColors.Control
        Me.opCriQbr_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opCriQbr_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opCriQbr_001.Location = New System.Drawing.Point(196, 16)
        Me.opCriQbr_001.Name = "opCriQbr_001"
        Me.opCriQbr_001.Size = New System.Drawing.Size(58, 17)
        Me.opCriQbr_001.TabIndex = 60
        Me.opCriQbr_001.TabStop = True
        Me.opCriQbr_001.Text = "GPS"
        Me.opCriQbr_001.UseVisualStyleBackColor = False
        '
        'Picture1
        '
        Me.Picture1.BackColor = System.Drawing.SystemColors.Window
        Me.Picture1.BorderStyle = VBLibrary.VB6BorderStyleConstants.BS_FIXEDSINGLE
        Me.Picture1.Controls.Add(Me.Label8)
        Me.Picture1.Controls.Add(Me.Label4)
        Me.Picture1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Picture1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Picture1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Picture1.Location = New System.Drawing.Point(0, 0)
        Me.Picture1.Name = "Picture1"
        Me.Picture1.Size = New System.Drawing.Size(655, 41)
        Me.Picture1.TabIndex = 54
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.BackStyle = VBLibrary.VB6BackStyleConstants.BS_TRANSPARENT
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(12, 4)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(115, 13)
        Me.Label8.TabIndex = 55
        Me.Label8.Text = "Resumo Financeiro"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.BackStyle = VBLibrary.VB6BackStyleConstants.BS_TRANSPARENT
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(36, 20)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(150, 13)
        Me.Label4.TabIndex = 56
        Me.Label4.Text = "Emissão do resumo financeiro."
        '
        'chkPaginaNovaCol
        '
        Me.chkPaginaNovaCol.BackColor = System.Drawing.SystemColors.Control
        Me.chkPaginaNovaCol.Enabled = False
        Me.chkPaginaNovaCol.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPaginaNovaCol.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkPaginaNovaCol.Location = New System.Drawing.Point(208, 511)
        Me.chkPaginaNovaCol.Name = "chkPaginaNovaCol"
        Me.chkPaginaNovaCol.Size = New System.Drawing.Size(192, 17)
        Me.chkPaginaNovaCol.TabIndex = 51
        Me.chkPaginaNovaCol.Text = "Quebra Página por Colaborador"
        Me.chkPaginaNovaCol.UseVisualStyleBackColor = False
        '
        'Frame8
        '
        Me.Frame8.BackColor = System.Drawing.SystemColors.Control
        Me.Frame8.Controls.Add(Me.OptAb_000)
        Me.Frame8.Controls.Add(Me.OptAb_001)
        Me.Frame8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame8.Location = New System.Drawing.Point(318, 460)
        Me.Frame8.Name = "Frame8"
        Me.Frame8.Size = New System.Drawing.Size(154, 43)
        Me.Frame8.TabIndex = 39
        Me.Frame8.TabStop = False
        Me.Frame8.Text = "Tipo"
        '
        'OptAb_000
        '
        Me.OptAb_000.BackColor = System.Drawing.SystemColors.Control
        Me.OptAb_000.Checked = True
        Me.OptAb_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OptAb_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OptAb_000.Location = New System.Drawing.Point(5, 17)
        Me.OptAb_000.Name = "OptAb_000"
        Me.OptAb_000.Size = New System.Drawing.Size(69, 16)
        Me.OptAb_000.TabIndex = 41
        Me.OptAb_000.TabStop = True
        Me.OptAb_000.Text = "Sintético"
        Me.OptAb_000.UseVisualStyleBackColor = False
        '
        'OptAb_001
        '
        Me.OptAb_001.BackColor = System.Drawing.SystemColors.Control
        Me.OptAb_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OptAb_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OptAb_001.Location = New System.Drawing.Point(77, 17)
        Me.OptAb_001.Name = "OptAb_001"
        Me.OptAb_001.Size = New System.Drawing.Size(69, 16)
        Me.OptAb_001.TabIndex = 40
        Me.OptAb_001.TabStop = True
        Me.OptAb_001.Text = "Analítico"
        Me.OptAb_001.UseVisualStyleBackColor = False
        '
        'frCritImpr
        '
        Me.frCritImpr.BackColor = System.Drawing.SystemColors.Control
        Me.frCritImpr.Controls.Add(Me.opCritImpr_002)
        Me.frCritImpr.Controls.Add(Me.opCritImpr_001)
        Me.frCritImpr.Controls.Add(Me.opCritImpr_000)
        Me.frCritImpr.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frCritImpr.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frCritImpr.Location = New System.Drawing.Point(318, 384)
        Me.frCritImpr.Name = "frCritImpr"
        Me.frCritImpr.Size = New System.Drawing.Size(234, 71)
        Me.frCritImpr.TabIndex = 47
        Me.frCritImpr.TabStop = False
        Me.frCritImpr.Text = "Critério de Impressão das Rubricas"
        '
        'opCritImpr_002
        '
        Me.opCritImpr_002.BackColor = System.Drawing.SystemColors.Control
        Me.opCritImpr_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opCritImpr_002.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opCritImpr_002.Location = New System.Drawing.Point(8, 50)
        Me.opCritImpr_002.Name = "opCritImpr_002"
        Me.opCritImpr_002.Size = New System.Drawing.Size(224, 15)
        Me.opCritImpr_002.TabIndex = 50
        Me.opCritImpr_002.TabStop = True
        Me.opCritImpr_002.Text = "Conforme Grupo de Rubricas selecionado"
        Me.opCritImpr_002.UseVisualStyleBackColor = False
        '
        'opCritImpr_001
        '
        Me.opCritImpr_001.BackColor = System.Drawing.SystemColors.Control
        Me.opCritImpr_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opCritImpr_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opCritImpr_001.Location = New System.Drawing.Point(8, 33)
        Me.opCritImpr_001.Name = "opCritImpr_001"
        Me.opCritImpr_001.Size = New System.Drawing.Size(143, 17)
        Me.opCritImpr_001.TabIndex = 49
        Me.opCritImpr_001.TabStop = True
        Me.opCritImpr_001.Text = "Folha de Pagamento"
        Me.opCritImpr_001.UseVisualStyleBackColor = False
        '
        'opCritImpr_000
        '
        Me.opCritImpr_000.BackColor = System.Drawing.SystemColors.Control
        Me.opCritImpr_000.Checked = True
        Me.opCritImpr_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opCritImpr_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opCritImpr_000.Location = New System.Drawing.Point(8, 16)
        Me.opCritImpr_000.Name = "opCritImpr_000"
        Me.opCritImpr_000.Size = New System.Drawing.Size(109, 17)
        Me.opCritImpr_000.TabIndex = 48
        Me.opCritImpr_000.TabStop = True
        Me.opCritImpr_000.Text = "Resumo da Folha"
        Me.opCritImpr_000.UseVisualStyleBackColor = False
        '
        'frResBase
        '
        Me.frResBase.BackColor = System.Drawing.SystemColors.Control
        Me.frResBase.Controls.Add(Me.opResBase_001)
        Me.frResBase.Controls.Add(Me.opResBase_000)
        Me.frResBase.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frResBase.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frResBase.Location = New System.Drawing.Point(8, 344)
        Me.frResBase.Name = "frResBase"
        Me.frResBase.Size = New System.Drawing.Size(300, 37)
        Me.frResBase.TabIndex = 44
        Me.frResBase.TabStop = False
        Me.frResBase.Text = "Resumo Baseado em:"
        '
        'opResBase_001
        '
        Me.opResBase_001.BackColor = System.Drawing.SystemColors.Control
        Me.opResBase_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opResBase_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opResBase_001.Location = New System.Drawing.Point(148, 15)
        Me.opResBase_001.Name = "opResBase_001"
        Me.opResBase_001.Size = New System.Drawing.Size(150, 16)
        Me.opResBase_001.TabIndex = 46
        Me.opResBase_001.TabStop = True
        Me.opResBase_001.Text = "Diretamente nas Rubricas"
        Me.opResBase_001.UseVisualStyleBackColor = False
        '
        'opResBase_000
        '
        Me.opResBase_000.BackColor = System.Drawing.SystemColors.Control
        Me.opResBase_000.Checked = True
        Me.opResBase_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opResBase_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opResBase_000.Location = New System.Drawing.Point(8, 15)
        Me.opResBase_000.Name = "opResBase_000"
        Me.opResBase_000.Size = New System.Drawing.Size(138, 16)
        Me.opResBase_000.TabIndex = 45
        Me.opResBase_000.TabStop = True
        Me.opResBase_000.Text = "Subgrupos de Rubricas"
        Me.opResBase_000.UseVisualStyleBackColor = False
        '
        'chkPaginaNova
        '
        Me.chkPaginaNova.BackColor = System.Drawing.SystemColors.Control
        Me.chkPaginaNova.Enabled = False
        Me.chkPaginaNova.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPaginaNova.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkPaginaNova.Location = New System.Drawing.Point(8, 511)
        Me.chkPaginaNova.Name = "chkPaginaNova"
        Me.chkPaginaNova.Size = New System.Drawing.Size(180, 17)
        Me.chkPaginaNova.TabIndex = 43
        Me.chkPaginaNova.Text = "Quebra Página por Lotação"
        Me.chkPaginaNova.UseVisualStyleBackColor = False
        '
        'chkSelLotac
        '
        Me.chkSelLotac.BackColor = System.Drawing.SystemColors.Control
        Me.chkSelLotac.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSelLotac.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkSelLotac.Location = New System.Drawing.Point(172, 303)
        Me.chkSelLotac.Name = "chkSelLotac"
        Me.chkSelLotac.Size = New System.Drawing.Size(130, 17)
        Me.chkSelLotac.TabIndex = 42
        Me.chkSelLotac.Text = "Acumula Seleção"
        Me.ToolTip1.SetToolTip(Me.chkSelLotac, "Ao clicar esta opção as seleções específicas de lotação passam a ser acumulativas" & _
                ", ou seja, todas as seleções são impressas.")
        Me.chkSelLotac.UseVisualStyleBackColor = False
        '
        'Frame7
        '
        Me.Frame7.BackColor = System.Drawing.SystemColors.Control
        Me.Frame7.Controls.Add(Me.opOrdem_000)
        Me.Frame7.Controls.Add(Me.opOrdem_001)
        Me.Frame7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame7.Location = New System.Drawing.Point(478, 460)
        Me.Frame7.Name = "Frame7"
        Me.Frame7.Size = New System.Drawing.Size(166, 43)
        Me.Frame7.TabIndex = 36
        Me.Frame7.TabStop = False
        Me.Frame7.Text = "Ordem de Emissão"
        '
        'opOrdem_000
        '
        Me.opOrdem_000.BackColor = System.Drawing.SystemColors.Control
        Me.opOrdem_000.Enabled = False
        Me.opOrdem_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opOrdem_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opOrdem_000.Location = New System.Drawing.Point(5, 18)
        Me.opOrdem_000.Name = "opOrdem_000"
        Me.opOrdem_000.Size = New System.Drawing.Size(75, 17)
        Me.opOrdem_000.TabIndex = 38
        Me.opOrdem_000.TabStop = True
        Me.opOrdem_000.Text = "Alfabética"
        Me.opOrdem_000.UseVisualStyleBackColor = False
        '
        'opOrdem_001
        '
        Me.opOrdem_001.BackColor = System.Drawing.SystemColors.Control
        Me.opOrdem_001.Enabled = False
        Me.opOrdem_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opOrdem_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opOrdem_001.Location = New System.Drawing.Point(88, 18)
        Me.opOrdem_001.Name = "opOrdem_001"
        Me.opOrdem_001.Size = New System.Drawing.Size(75, 17)
        Me.opOrdem_001.TabIndex = 37
        Me.opOrdem_001.TabStop = True
        Me.opOrdem_001.Text = "Numérica"
        Me.opOrdem_001.UseVisualStyleBackColor = False
        '
        'Frame6
        '
        Me.Frame6.BackColor = System.Drawing.SystemColors.Control
        Me.Frame6.Controls.Add(Me.opGrupo_000)
        Me.Frame6.Controls.Add(Me.opGrupo_001)
        Me.Frame6.Controls.Add(Me.cmdPLst_004)
        Me.Frame6.Controls.Add(Me.txDenomGrupo)
        Me.Frame6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame6.Location = New System.Drawing.Point(8, 184)
        Me.Frame6.Name = "Frame6"
        Me.Frame6.Size = New System.Drawing.Size(301, 82)
        Me.Frame6.TabIndex = 31
        Me.Frame6.TabStop = False
        Me.Frame6.Text = "Grupo de Rubricas"
        '
        'opGrupo_000
        '
        Me.opGrupo_000.BackColor = System.Drawing.SystemColors.Control
        Me.opGrupo_000.Checked = True
        Me.opGrupo_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opGrupo_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opGrupo_000.Location = New System.Drawing.Point(12, 18)
        Me.opGrupo_000.Name = "opGrupo_000"
        Me.opGrupo_000.Size = New System.Drawing.Size(163, 17)
        Me.opGrupo_000.TabIndex = 35
        Me.opGrupo_000.TabStop = True
        Me.opGrupo_000.Text = "Grupo Padrão (Grupo 10)"
        Me.opGrupo_000.UseVisualStyleBackColor = False
        '
        'opGrupo_001
        '
        Me.opGrupo_001.BackColor = System.Drawing.SystemColors.Control
        Me.opGrupo_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opGrupo_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opGrupo_001.Location = New System.Drawing.Point(12, 36)
        Me.opGrupo_001.Name = "opGrupo_001"
        Me.opGrupo_001.Size = New System.Drawing.Size(245, 17)
        Me.opGrupo_001.TabIndex = 34
        Me.opGrupo_001.TabStop = True
        Me.opGrupo_001.Text = "Grupo Selecionado"
        Me.opGrupo_001.UseVisualStyleBackColor = False
        '
        'cmdPLst_004
        '
        Me.cmdPLst_004.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPLst_004.DisabledPicture = CType(resources.GetObject("cmdPLst_004.DisabledPicture"), System.Drawing.Image)
        Me.cmdPLst_004.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPLst_004.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPLst_004.Location = New System.Drawing.Point(260, 55)
        Me.cmdPLst_004.Name = "cmdPLst_004"
        Me.cmdPLst_004.Picture = CType(resources.GetObject("cmdPLst_004.Picture"), System.Drawing.Image)
        Me.cmdPLst_004.Size = New System.Drawing.Size(24, 21)
        Me.cmdPLst_004.TabIndex = 33
        Me.cmdPLst_004.Text = "..."
        Me.cmdPLst_004.UseVisualStyleBackColor = False
        '
        'txDenomGrupo
        '
        Me.txDenomGrupo.Enabled = False
        Me.txDenomGrupo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txDenomGrupo.Location = New System.Drawing.Point(32, 55)
        Me.txDenomGrupo.MaxLength = 50
        Me.txDenomGrupo.Name = "txDenomGrupo"
        Me.txDenomGrupo.Size = New System.Drawing.Size(225, 20)
        Me.txDenomGrupo.TabIndex = 32
        Me.txDenomGrupo.TabStop = False
        Me.txDenomGrupo.Text = " "
        '
        'Frame4
        '
        Me.Frame4.BackColor = System.Drawing.SystemColors.Control
        Me.Frame4.Controls.Add(Me.opRes_003)
        Me.Frame4.Controls.Add(Me.opRes_000)
        Me.Frame4.Controls.Add(Me.opRes_001)
        Me.Frame4.Controls.Add(Me.opRes_002)
        Me.Frame4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame4.Location = New System.Drawing.Point(187, 384)
        Me.Frame4.Name = "Frame4"
        Me.Frame4.Size = New System.Drawing.Size(121, 119)
        Me.Frame4.TabIndex = 21
        Me.Frame4.TabStop = False
        Me.Frame4.Text = "Resumos por:"
        '
        'opRes_003
        '
        Me.opRes_003.BackColor = System.Drawing.SystemColors.Control
        Me.opRes_003.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opRes_003.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opRes_003.Location = New System.Drawing.Point(5, 52)
        Me.opRes_003.Name = "opRes_003"
        Me.opRes_003.Size = New System.Drawing.Size(113, 17)
        Me.opRes_003.TabIndex = 74
        Me.opRes_003.TabStop = True
        Me.opRes_003.Text = "Unidade Negócio"
        Me.ToolTip1.SetToolTip(Me.opRes_003, "Unidade de Negócio")
        Me.opRes_003.UseVisualStyleBackColor = False
        '
        'opRes_000
        '
        Me.opRes_000.BackColor = System.Drawing.SystemColors.Control
        Me.opRes_000.Checked = True
        Me.opRes_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opRes_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opRes_000.Location = New System.Drawing.Point(5, 16)
        Me.opRes_000.Name = "opRes_000"
        Me.opRes_000.Size = New System.Drawing.Size(113, 17)
        Me.opRes_000.TabIndex = 24
        Me.opRes_000.TabStop = True
        Me.opRes_000.Text = "Empresa"
        Me.opRes_000.UseVisualStyleBackColor = False
        '
        'opRes_001
        '
        Me.opRes_001.BackColor = System.Drawing.SystemColors.Control
        Me.opRes_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opRes_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opRes_001.Location = New System.Drawing.Point(5, 34)
        Me.opRes_001.Name = "opRes_001"
        Me.opRes_001.Size = New System.Drawing.Size(113, 17)
        Me.opRes_001.TabIndex = 23
        Me.opRes_001.TabStop = True
        Me.opRes_001.Text = "Filial"
        Me.opRes_001.UseVisualStyleBackColor = False
        '
        'opRes_002
        '
        Me.opRes_002.BackColor = System.Drawing.SystemColors.Control
        Me.opRes_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opRes_002.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opRes_002.Location = New System.Drawing.Point(5, 70)
        Me.opRes_002.Name = "opRes_002"
        Me.opRes_002.Size = New System.Drawing.Size(113, 17)
        Me.opRes_002.TabIndex = 22
        Me.opRes_002.TabStop = True
        Me.opRes_002.Text = "Lotação"
        Me.opRes_002.UseVisualStyleBackColor = False
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me.optOpc_005)
        Me.Frame2.Controls.Add(Me.optOpc_004)
        Me.Frame2.Controls.Add(Me.optOpc_003)
        Me.Frame2.Controls.Add(Me.optOpc_000)
        Me.Frame2.Controls.Add(Me.optOpc_001)
        Me.Frame2.Controls.Add(Me.optOpc_002)
        Me.Frame2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(8, 384)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Size = New System.Drawing.Size(175, 119)
        Me.Frame2.TabIndex = 17
        Me.Frame2.TabStop = False
        Me.Frame2.Text = "Opções de Emissão"
        '
        'optOpc_005
        '
        Me.optOpc_005.BackColor = System.Drawing.SystemColors.Control
        Me.optOpc_005.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optOpc_005.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optOpc_005.Location = New System.Drawing.Point(5, 99)
        Me.optOpc_005.Name = "optOpc_005"
        Me.optOpc_005.Size = New System.Drawing.Size(167, 17)
        Me.optOpc_005.TabIndex = 79
        Me.optOpc_005.TabStop = True
        Me.optOpc_005.Text = "Consolidado"
        Me.ToolTip1.SetToolTip(Me.optOpc_005, "Unidade de Negócio Específica")
        Me.optOpc_005.UseVisualStyleBackColor = False
        '
        'optOpc_004
        '
        Me.optOpc_004.BackColor = System.Drawing.SystemColors.Control
        Me.optOpc_004.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optOpc_004.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optOpc_004.Location = New System.Drawing.Point(5, 65)
        Me.optOpc_004.Name = "optOpc_004"
        Me.optOpc_004.Size = New System.Drawing.Size(167, 17)
        Me.optOpc_004.TabIndex = 75
        Me.optOpc_004.TabStop = True
        Me.optOpc_004.Text = "Unidade Negócio Específica"
        Me.ToolTip1.SetToolTip(Me.optOpc_004, "Unidade de Negócio Específica")
        Me.optOpc_004.UseVisualStyleBackColor = False
        '
        'optOpc_003
        '
        Me.optOpc_003.BackColor = System.Drawing.SystemColors.Control
        Me.optOpc_003.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optOpc_003.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optOpc_003.Location = New System.Drawing.Point(5, 16)
        Me.optOpc_003.Name = "optOpc_003"
        Me.optOpc_003.Size = New System.Drawing.Size(167, 17)
        Me.optOpc_003.TabIndex = 53
        Me.optOpc_003.TabStop = True
        Me.optOpc_003.Text = "Geral"
        Me.optOpc_003.UseVisualStyleBackColor = False
        '
        'optOpc_000
        '
        Me.optOpc_000.BackColor = System.Drawing.SystemColors.Control
        Me.optOpc_000.Checked = True
        Me.optOpc_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optOpc_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optOpc_000.Location = New System.Drawing.Point(5, 32)
        Me.optOpc_000.Name = "optOpc_000"
        Me.optOpc_000.Size = New System.Drawing.Size(167, 17)
        Me.optOpc_000.TabIndex = 20
        Me.optOpc_000.TabStop = True
        Me.optOpc_000.Text = "Empresa"
        Me.optOpc_000.UseVisualStyleBackColor = False
        '
        'optOpc_001
        '
        Me.optOpc_001.BackColor = System.Drawing.SystemColors.Control
        Me.optOpc_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optOpc_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optOpc_001.Location = New System.Drawing.Point(5, 48)
        Me.optOpc_001.Name = "optOpc_001"
        Me.optOpc_001.Size = New System.Drawing.Size(167, 17)
        Me.optOpc_001.TabIndex = 19
        Me.optOpc_001.TabStop = True
        Me.optOpc_001.Text = "Filial Específica"
        Me.optOpc_001.UseVisualStyleBackColor = False
        '
        'optOpc_002
        '
        Me.optOpc_002.BackColor = System.Drawing.SystemColors.Control
        Me.optOpc_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optOpc_002.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optOpc_002.Location = New System.Drawing.Point(5, 82)
        Me.optOpc_002.Name = "optOpc_002"
        Me.optOpc_002.Size = New System.Drawing.Size(167, 17)
        Me.optOpc_002.TabIndex = 18
        Me.optOpc_002.TabStop = True
        Me.optOpc_002.Text = "Lotação Específica"
        Me.optOpc_002.UseVisualStyleBackColor = False
        '
        'txNomeLotacao
        '
        Me.txNomeLotacao.Enabled = False
        Me.txNomeLotacao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txNomeLotacao.Location = New System.Drawing.Point(8, 320)
        Me.txNomeLotacao.Name = "txNomeLotacao"
        Me.txNomeLotacao.Size = New System.Drawing.Size(274, 20)
        Me.txNomeLotacao.TabIndex = 15
        '
        'cmdPLst_000
        '
        Me.cmdPLst_000.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPLst_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPLst_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPLst_000.Location = New System.Drawing.Point(285, 319)
        Me.cmdPLst_000.Name = "cmdPLst_000"
        Me.cmdPLst_000.Picture = CType(resources.GetObject("cmdPLst_000.Picture"), System.Drawing.Image)
        Me.cmdPLst_000.Size = New System.Drawing.Size(24, 22)
        Me.cmdPLst_000.TabIndex = 14
        Me.cmdPLst_000.Text = "..."
        Me.cmdPLst_000.UseVisualStyleBackColor = False
        '
        'Frame3
        '
        Me.Frame3.BackColor = System.Drawing.SystemColors.Control
        Me.Frame3.Controls.Add(Me.opSelPeriodo_001)
        Me.Frame3.Controls.Add(Me.opSelPeriodo_000)
        Me.Frame3.Controls.Add(Me.txAnoFinal)
        Me.Frame3.Controls.Add(Me.txAnoInicial)
        Me.Frame3.Controls.Add(Me.txeCompet_000)
        Me.Frame3.Controls.Add(Me.txeCompet_001)
        Me.Frame3.Controls.Add(Me.Label17)
        Me.Frame3.Controls.Add(Me.Label18)
        Me.Frame3.Controls.Add(Me.Label3)
        Me.Frame3.Controls.Add(Me.Label2)
        Me.Frame3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame3.Location = New System.Drawing.Point(8, 80)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.Size = New System.Drawing.Size(301, 103)
        Me.Frame3.TabIndex = 9
        Me.Frame3.TabStop = False
        Me.Frame3.Text = "Seleção de Períodos"
        '
        'opSelPeriodo_001
        '
        Me.opSelPeriodo_001.BackColor = System.Drawing.SystemColors.Control
        Me.opSelPeriodo_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opSelPeriodo_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opSelPeriodo_001.Location = New System.Drawing.Point(16, 57)
        Me.opSelPeriodo_001.Name = "opSelPeriodo_001"
        Me.opSelPeriodo_001.Size = New System.Drawing.Size(165, 16)
        Me.opSelPeriodo_001.TabIndex = 26
        Me.opSelPeriodo_001.TabStop = True
        Me.opSelPeriodo_001.Text = "Competência Inicial e Final"
        Me.opSelPeriodo_001.UseVisualStyleBackColor = False
        '
        'opSelPeriodo_000
        '
        Me.opSelPeriodo_000.BackColor = System.Drawing.SystemColors.Control
        Me.opSelPeriodo_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opSelPeriodo_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opSelPeriodo_000.Location = New System.Drawing.Point(16, 17)
        Me.opSelPeriodo_000.Name = "opSelPeriodo_000"
        Me.opSelPeriodo_000.Size = New System.Drawing.Size(130, 16)
        Me.opSelPeriodo_000.TabIndex = 25
        Me.opSelPeriodo_000.TabStop = True
        Me.opSelPeriodo_000.Text = "Ano Inicial e Final"
        Me.opSelPeriodo_000.UseVisualStyleBackColor = False
        '
        'txAnoFinal
        '
        Me.txAnoFinal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txAnoFinal.Location = New System.Drawing.Point(228, 36)
        Me.txAnoFinal.MaxLength = 4
        Me.txAnoFinal.Name = "txAnoFinal"
        Me.txAnoFinal.Size = New System.Drawing.Size(49, 20)
        Me.txAnoFinal.TabIndex = 13
        '
        'txAnoInicial
        '
        Me.txAnoInicial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txAnoInicial.Location = New System.Drawing.Point(108, 36)
        Me.txAnoInicial.MaxLength = 4
        Me.txAnoInicial.Name = "txAnoInicial"
        Me.txAnoInicial.Size = New System.Drawing.Size(53, 20)
        Me.txAnoInicial.TabIndex = 10
        '
        'txeCompet_000
        '
        Me.txeCompet_000.AllowPromptAsInput = False
        Me.txeCompet_000.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskExcludeLiterals
        Me.txeCompet_000.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txeCompet_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txeCompet_000.HidePromptOnLeave = True
        Me.txeCompet_000.Location = New System.Drawing.Point(88, 76)
        Me.txeCompet_000.Name = "txeCompet_000"
        Me.txeCompet_000.ResetOnPrompt = False
        Me.txeCompet_000.ResetOnSpace = False
        Me.txeCompet_000.Size = New System.Drawing.Size(73, 20)
        Me.txeCompet_000.TabIndex = 27
        Me.txeCompet_000.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        '
        'txeCompet_001
        '
        Me.txeCompet_001.AllowPromptAsInput = False
        Me.txeCompet_001.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskExcludeLiterals
        Me.txeCompet_001.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txeCompet_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txeCompet_001.HidePromptOnLeave = True
        Me.txeCompet_001.Location = New System.Drawing.Point(204, 76)
        Me.txeCompet_001.Name = "txeCompet_001"
        Me.txeCompet_001.ResetOnPrompt = False
        Me.txeCompet_001.ResetOnSpace = False
        Me.txeCompet_001.Size = New System.Drawing.Size(73, 20)
        Me.txeCompet_001.TabIndex = 28
        Me.txeCompet_001.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.SystemColors.Control
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label17.Location = New System.Drawing.Point(51, 79)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(34, 13)
        Me.Label17.TabIndex = 30
        Me.Label17.Text = "Inicial"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.SystemColors.Control
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label18.Location = New System.Drawing.Point(172, 79)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(29, 13)
        Me.Label18.TabIndex = 29
        Me.Label18.Text = "Final"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(171, 39)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(54, 13)
        Me.Label3.TabIndex = 12
        Me.Label3.Text = "Ano Final:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(46, 39)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(59, 13)
        Me.Label2.TabIndex = 11
        Me.Label2.Text = "Ano Inicial:"
        '
        'Frame5
        '
        Me.Frame5.BackColor = System.Drawing.SystemColors.Control
        Me.Frame5.Controls.Add(Me.cmdDesmTodos)
        Me.Frame5.Controls.Add(Me.cmdSelTodos)
        Me.Frame5.Controls.Add(Me.lstTpFol)
        Me.Frame5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame5.Location = New System.Drawing.Point(318, 80)
        Me.Frame5.Name = "Frame5"
        Me.Frame5.Size = New System.Drawing.Size(326, 173)
        Me.Frame5.TabIndex = 5
        Me.Frame5.TabStop = False
        Me.Frame5.Text = "Seleção de Tipos de Folha de Pagamento"
        '
        'cmdDesmTodos
        '
        Me.cmdDesmTodos.BackColor = System.Drawing.SystemColors.Control
        Me.cmdDesmTodos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDesmTodos.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDesmTodos.Location = New System.Drawing.Point(148, 137)
        Me.cmdDesmTodos.Name = "cmdDesmTodos"
        Me.cmdDesmTodos.Size = New System.Drawing.Size(109, 22)
        Me.cmdDesmTodos.TabIndex = 8
        Me.cmdDesmTodos.Text = "&Desmarca Todos"
        Me.cmdDesmTodos.UseVisualStyleBackColor = False
        '
        'cmdSelTodos
        '
        Me.cmdSelTodos.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSelTodos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSelTodos.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSelTodos.Location = New System.Drawing.Point(20, 137)
        Me.cmdSelTodos.Name = "cmdSelTodos"
        Me.cmdSelTodos.Size = New System.Drawing.Size(109, 22)
        Me.cmdSelTodos.TabIndex = 7
        Me.cmdSelTodos.Text = "&Seleciona Todos"
        Me.cmdSelTodos.UseVisualStyleBackColor = False
        '
        'lstTpFol
        '
        Me.lstTpFol.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstTpFol.Location = New System.Drawing.Point(8, 16)
        Me.lstTpFol.Name = "lstTpFol"
        Me.lstTpFol.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
        Me.lstTpFol.Size = New System.Drawing.Size(309, 108)
        Me.lstTpFol.Sorted = True
        Me.lstTpFol.TabIndex = 6
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.opFolPg_000)
        Me.Frame1.Controls.Add(Me.opFolPg_001)
        Me.Frame1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(558, 384)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Size = New System.Drawing.Size(86, 71)
        Me.Frame1.TabIndex = 2
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "Impressão"
        '
        'opFolPg_000
        '
        Me.opFolPg_000.BackColor = System.Drawing.SystemColors.Control
        Me.opFolPg_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opFolPg_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opFolPg_000.Location = New System.Drawing.Point(7, 38)
        Me.opFolPg_000.Name = "opFolPg_000"
        Me.opFolPg_000.Size = New System.Drawing.Size(69, 16)
        Me.opFolPg_000.TabIndex = 4
        Me.opFolPg_000.TabStop = True
        Me.opFolPg_000.Text = "Retrato"
        Me.opFolPg_000.UseVisualStyleBackColor = False
        '
        'opFolPg_001
        '
        Me.opFolPg_001.BackColor = System.Drawing.SystemColors.Control
        Me.opFolPg_001.Checked = True
        Me.opFolPg_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opFolPg_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opFolPg_001.Location = New System.Drawing.Point(7, 19)
        Me.opFolPg_001.Name = "opFolPg_001"
        Me.opFolPg_001.Size = New System.Drawing.Size(76, 15)
        Me.opFolPg_001.TabIndex = 3
        Me.opFolPg_001.TabStop = True
        Me.opFolPg_001.Text = "Paisagem"
        Me.opFolPg_001.UseVisualStyleBackColor = False
        '
        'cbFilial
        '
        Me.cbFilial.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbFilial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbFilial.Location = New System.Drawing.Point(40, 274)
        Me.cbFilial.Name = "cbFilial"
        Me.cbFilial.Size = New System.Drawing.Size(269, 21)
        Me.cbFilial.Style = VBLibrary.VBRUN.ComboBoxConstants.vbComboDropdownList
        Me.cbFilial.TabIndex = 0
        '
        'PL1
        '
        Me.PL1.BackColor = System.Drawing.SystemColors.Control
        Me.PL1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PL1.InvisibleAtRuntime = True
        Me.PL1.KeyPreview = True
        Me.PL1.Location = New System.Drawing.Point(120, 300)
        Me.PL1.Name = "PL1"
        Me.PL1.Size = New System.Drawing.Size(22, 22)
        Me.PL1.TabIndex = 78
        '
        'CRMATR1
        '
        Me.CRMATR1.BackColor = System.Drawing.SystemColors.Control
        Me.CRMATR1.BackStyle = VBLibrary.VB6BackStyleConstants.BS_TRANSPARENT
        Me.CRMATR1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CRMATR1.Location = New System.Drawing.Point(3, 528)
        Me.CRMATR1.MaximumSize = New System.Drawing.Size(694, 98)
        Me.CRMATR1.MinimumSize = New System.Drawing.Size(414, 76)
        Me.CRMATR1.Name = "CRMATR1"
        Me.CRMATR1.ScaleMode = VBLibrary.VBRUN.ScaleModeConstants.vbPixels
        Me.CRMATR1.Size = New System.Drawing.Size(414, 98)
        Me.CRMATR1.TabIndex = 52
        '
        'CRTBAR1
        '
        Me.CRTBAR1.Align = VBLibrary.VBRUN.AlignConstants.vbAlignTop
        Me.CRTBAR1.BackColor = System.Drawing.SystemColors.Control
        Me.CRTBAR1.Dock = System.Windows.Forms.DockStyle.Top
        Me.CRTBAR1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CRTBAR1.Location = New System.Drawing.Point(0, 41)
        Me.CRTBAR1.Name = "CRTBAR1"
        Me.CRTBAR1.Size = New System.Drawing.Size(655, 39)
        Me.CRTBAR1.TabIndex = 57
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.BackColor = System.Drawing.SystemColors.Control
        Me.Label22.BackStyle = VBLibrary.VB6BackStyleConstants.BS_TRANSPARENT
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label22.Location = New System.Drawing.Point(499, 304)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(58, 13)
        Me.Label22.TabIndex = 78
        Me.Label22.Text = "Unid. Neg."
        Me.ToolTip1.SetToolTip(Me.Label22, "Unidade de Negócio")
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.BackStyle = VBLibrary.VB6BackStyleConstants.BS_TRANSPARENT
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(316, 304)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(29, 13)
        Me.Label6.TabIndex = 62
        Me.Label6.Text = "GPS"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.BackStyle = VBLibrary.VB6BackStyleConstants.BS_TRANSPARENT
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(4, 278)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(27, 13)
        Me.Label5.TabIndex = 58
        Me.Label5.Text = "Filial"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.BackStyle = VBLibrary.VB6BackStyleConstants.BS_TRANSPARENT
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(5, 304)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(46, 13)
        Me.Label1.TabIndex = 16
        Me.Label1.Text = "Lotação"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.BackStyle = VBLibrary.VB6BackStyleConstants.BS_TRANSPARENT
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(8, 156)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(27, 13)
        Me.Label7.TabIndex = 1
        Me.Label7.Text = "Filial"
        '
        'f76ResumoFinanceiroNvImp2
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BorderStyle = VBLibrary.VBRUN.FormBorderStyleConstants.FIXED_SINGLE
        Me.ClientSize = New System.Drawing.Size(655, 627)
        Me.Controls.Add(Me.CRTBAR1)
        Me.Controls.Add(Me.Picture1)
        Me.Controls.Add(Me.txtCodUnidade)
        Me.Controls.Add(Me.cmdPLst_005)
        Me.Controls.Add(Me.Frame11)
        Me.Controls.Add(Me.chkSelGPS)
        Me.Controls.Add(Me.Frame9)
        Me.Controls.Add(Me.cmdPLst_001)
        Me.Controls.Add(Me.txCodGRPS)
        Me.Controls.Add(Me.Frame10)
        Me.Controls.Add(Me.chkPaginaNovaCol)
        Me.Controls.Add(Me.Frame8)
        Me.Controls.Add(Me.frCritImpr)
        Me.Controls.Add(Me.frResBase)
        Me.Controls.Add(Me.chkPaginaNova)
        Me.Controls.Add(Me.chkSelLotac)
        Me.Controls.Add(Me.Frame7)
        Me.Controls.Add(Me.Frame6)
        Me.Controls.Add(Me.Frame4)
        Me.Controls.Add(Me.Frame2)
        Me.Controls.Add(Me.txNomeLotacao)
        Me.Controls.Add(Me.cmdPLst_000)
        Me.Controls.Add(Me.Frame3)
        Me.Controls.Add(Me.Frame5)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.cbFilial)
        Me.Controls.Add(Me.PL1)
        Me.Controls.Add(Me.CRMATR1)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label7)
        Me.HelpContextID = 60400000
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(84, 70)
        Me.MaxButton = False
        Me.MDIChild = True
        Me.Name = "f76ResumoFinanceiroNvImp2"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Relatórios"
        Me.Frame11.ResumeLayout(False)
        Me.Frame11.PerformLayout()
        Me.Frame9.ResumeLayout(False)
        Me.Frame10.ResumeLayout(False)
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Picture1.ResumeLayout(False)
        Me.Picture1.PerformLayout()
        Me.Frame8.ResumeLayout(False)
        Me.frCritImpr.ResumeLayout(False)
        Me.frResBase.ResumeLayout(False)
        Me.Frame7.ResumeLayout(False)
        Me.Frame6.ResumeLayout(False)
        Me.Frame6.PerformLayout()
        Me.Frame4.ResumeLayout(False)
        Me.Frame2.ResumeLayout(False)
        Me.Frame3.ResumeLayout(False)
        Me.Frame3.PerformLayout()
        Me.Frame5.ResumeLayout(False)
        Me.Frame1.ResumeLayout(False)
        CType(Me.PL1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CRMATR1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region
End Class
