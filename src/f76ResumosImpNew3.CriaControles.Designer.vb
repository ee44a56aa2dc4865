Partial Class f76ResumosImpNew3
    Inherits VBLibrary.VB6Form
#Region "Código gerado pelo Windows Form Designer"
    
    '''<summary>
    '''Required method for Designer support - do not modify
    '''the contents of this method with the code editor.
    '''</summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f76ResumosImpNew3))
        Me.CmdDesTodasFolhas = New VBLibrary.VB6CommandButton()
        Me.CmdSelTodasFolhas = New VBLibrary.VB6CommandButton()
        Me.Frame9 = New VBLibrary.VB6Frame()
        Me.txDataPgto_000 = New VBLibrary.VB6MaskEdBox()
        Me.txDataPgto_001 = New VBLibrary.VB6MaskEdBox()
        Me.Label20 = New VBLibrary.VB6Label()
        Me.Label19 = New VBLibrary.VB6Label()
        Me.Picture1 = New VBLibrary.VB6PictureBox()
        Me.Label11 = New VBLibrary.VB6Label()
        Me.Label16 = New VBLibrary.VB6Label()
        Me.SSTab1 = New VBLibrary.VB6SSTab()
        Me.SSTab1_TabPage0 = New System.Windows.Forms.TabPage()
        Me.frMoedaAlt = New VBLibrary.VB6Frame()
        Me.txCodIndic = New VBLibrary.VB6TextBox()
        Me.txValorCotac = New VBLibrary.VB6TextBox()
        Me.txMultiplCotac = New VBLibrary.VB6TextBox()
        Me.txDivisCotac = New VBLibrary.VB6TextBox()
        Me.txNomeIndic = New VBLibrary.VB6TextBox()
        Me.txeDataCotac = New VBLibrary.VB6MaskEdBox()
        Me.cmdPLst_002 = New VBLibrary.VB6CommandButton()
        Me.cmdCotacao = New VBLibrary.VB6CommandButton()
        Me.Label1 = New VBLibrary.VB6Label()
        Me.Label3 = New VBLibrary.VB6Label()
        Me.Label4 = New VBLibrary.VB6Label()
        Me.Label5 = New VBLibrary.VB6Label()
        Me.Label6 = New VBLibrary.VB6Label()
        Me.Label8 = New VBLibrary.VB6Label()
        Me.SSTab1_TabPage1 = New System.Windows.Forms.TabPage()
        Me.cmdDesTodos = New VBLibrary.VB6CommandButton()
        Me.cmdSelTodos = New VBLibrary.VB6CommandButton()
        Me.lstTipoPessoa = New VBLibrary.VB6ListBox()
        Me.Frame8 = New VBLibrary.VB6Frame()
        Me.cmdBuscaFolhas = New VBLibrary.VB6CommandButton()
        Me.txeCompet_000 = New VBLibrary.VB6MaskEdBox()
        Me.txeCompet_001 = New VBLibrary.VB6MaskEdBox()
        Me.Label17 = New VBLibrary.VB6Label()
        Me.Label18 = New VBLibrary.VB6Label()
        Me.frRubAlvo = New VBLibrary.VB6Frame()
        Me.chkQbrSbGrp = New VBLibrary.VB6CheckBox()
        Me.txDenomGrupo = New VBLibrary.VB6TextBox()
        Me.cmdPLst_006 = New VBLibrary.VB6CommandButton()
        Me.opGrupo_001 = New VBLibrary.VB6OptionButton()
        Me.opGrupo_000 = New VBLibrary.VB6OptionButton()
        Me.chkSelLotac = New VBLibrary.VB6CheckBox()
        Me.frDataProcessamento = New VBLibrary.VB6Frame()
        Me.txeDataInicio = New VBLibrary.VB6MaskEdBox()
        Me.txeDataFinal = New VBLibrary.VB6MaskEdBox()
        Me.Label14 = New VBLibrary.VB6Label()
        Me.Label15 = New VBLibrary.VB6Label()
        Me.Frame4 = New VBLibrary.VB6Frame()
        Me.opEstrCC_000 = New VBLibrary.VB6OptionButton()
        Me.opEstrCC_001 = New VBLibrary.VB6OptionButton()
        Me.txSubDvCC = New VBLibrary.VB6TextBox()
        Me.cmdPLst_005 = New VBLibrary.VB6CommandButton()
        Me.cmdPLst_004 = New VBLibrary.VB6CommandButton()
        Me.txNomeCentroCusto = New VBLibrary.VB6TextBox()
        Me.Frame5 = New VBLibrary.VB6Frame()
        Me.opTpRes_001 = New VBLibrary.VB6OptionButton()
        Me.opTpRes_000 = New VBLibrary.VB6OptionButton()
        Me.cmdPLst_003 = New VBLibrary.VB6CommandButton()
        Me.txCodGRPS = New VBLibrary.VB6TextBox()
        Me.frCriQbr = New VBLibrary.VB6Frame()
        Me.opCriQbr_004 = New VBLibrary.VB6OptionButton()
        Me.opCriQbr_003 = New VBLibrary.VB6OptionButton()
        Me.opCriQbr_002 = New VBLibrary.VB6OptionButton()
        Me.opCriQbr_000 = New VBLibrary.VB6OptionButton()
        Me.opCriQbr_001 = New VBLibrary.VB6OptionButton()
        Me.cmdPLst_000 = New VBLibrary.VB6CommandButton()
        Me.Frame3 = New VBLibrary.VB6Frame()
        Me.ChkDesprezaFilial = New VBLibrary.VB6CheckBox()
        Me.chkPaginaNova = New VBLibrary.VB6CheckBox()
        Me.opRes_002 = New VBLibrary.VB6OptionButton()
        Me.opRes_001 = New VBLibrary.VB6OptionButton()
        Me.opRes_000 = New VBLibrary.VB6OptionButton()
        Me.Frame2 = New VBLibrary.VB6Frame()
        Me.optOpc_003 = New VBLibrary.VB6OptionButton()
        Me.optOpc_002 = New VBLibrary.VB6OptionButton()
        Me.optOpc_001 = New VBLibrary.VB6OptionButton()
        Me.optOpc_000 = New VBLibrary.VB6OptionButton()
        Me.frEstrLot = New VBLibrary.VB6Frame()
        Me.cmdPLst_001 = New VBLibrary.VB6CommandButton()
        Me.txSubDvLot = New VBLibrary.VB6TextBox()
        Me.opEstrLot_001 = New VBLibrary.VB6OptionButton()
        Me.opEstrLot_000 = New VBLibrary.VB6OptionButton()
        Me.picOk = New VBLibrary.VB6PictureBox()
        Me.txNomeLotacao = New VBLibrary.VB6TextBox()
        Me.cbFilial = New VBLibrary.VB6ComboBox()
        Me.PL1 = New CRPLst80.PL()
        Me.grCot = New VBLibrary.VB6MSFlexGrid()
        Me.CRTBAR1 = New CRToolBar80.CRTBAR()
        Me.lblCCCR = New VBLibrary.VB6Label()
        Me.Label12 = New VBLibrary.VB6Label()
        Me.Label10 = New VBLibrary.VB6Label()
        Me.Label9 = New VBLibrary.VB6Label()
        Me.Label2 = New VBLibrary.VB6Label()
        Me.Label7 = New VBLibrary.VB6Label()
        Me.Frame9.SuspendLayout()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Picture1.SuspendLayout()
        CType(Me.SSTab1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SSTab1.SuspendLayout()
        Me.SSTab1_TabPage0.SuspendLayout()
        Me.frMoedaAlt.SuspendLayout()
        Me.SSTab1_TabPage1.SuspendLayout()
        Me.Frame8.SuspendLayout()
        Me.frRubAlvo.SuspendLayout()
        Me.frDataProcessamento.SuspendLayout()
        Me.Frame4.SuspendLayout()
        Me.Frame5.SuspendLayout()
        Me.frCriQbr.SuspendLayout()
        Me.Frame3.SuspendLayout()
        Me.Frame2.SuspendLayout()
        Me.frEstrLot.SuspendLayout()
        CType(Me.picOk, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PL1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grCot, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CmdDesTodasFolhas
        '
        Me.CmdDesTodasFolhas.BackColor = System.Drawing.SystemColors.Control
        Me.CmdDesTodasFolhas.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdDesTodasFolhas.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdDesTodasFolhas.Location = New System.Drawing.Point(604, 235)
        Me.CmdDesTodasFolhas.Name = "CmdDesTodasFolhas"
        Me.CmdDesTodasFolhas.Size = New System.Drawing.Size(101, 22)
        Me.CmdDesTodasFolhas.TabIndex = 91
        Me.CmdDesTodasFolhas.Text = "&Desmarca Todas"
        Me.CmdDesTodasFolhas.UseVisualStyleBackColor = False
        '
        'CmdSelTodasFolhas
        '
        Me.CmdSelTodasFolhas.BackColor = System.Drawing.SystemColors.Control
        Me.CmdSelTodasFolhas.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdSelTodasFolhas.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdSelTodasFolhas.Location = New System.Drawing.Point(604, 210)
        Me.CmdSelTodasFolhas.Name = "CmdSelTodasFolhas"
        Me.CmdSelTodasFolhas.Size = New System.Drawing.Size(101, 22)
        Me.CmdSelTodasFolhas.TabIndex = 90
        Me.CmdSelTodasFolhas.Text = "&Seleciona Todas"
        Me.CmdSelTodasFolhas.UseVisualStyleBackColor = False
        '
        'Frame9
        '
        Me.Frame9.BackColor = System.Drawing.SystemColors.Control
        Me.Frame9.Controls.Add(Me.txDataPgto_000)
        Me.Frame9.Controls.Add(Me.txDataPgto_001)
        Me.Frame9.Controls.Add(Me.Label20)
        Me.Frame9.Controls.Add(Me.Label19)
        Me.Frame9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame9.Location = New System.Drawing.Point(472, 530)
        Me.Frame9.Name = "Frame9"
        Me.Frame9.Size = New System.Drawing.Size(237, 72)
        Me.Frame9.TabIndex = 82
        Me.Frame9.TabStop = False
        Me.Frame9.Text = "Filtro Opcional por Datas de Pagamento"
        '
        'txDataPgto_000
        '
        Me.txDataPgto_000.AllowPromptAsInput = False
        Me.txDataPgto_000.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskExcludeLiterals
        Me.txDataPgto_000.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txDataPgto_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txDataPgto_000.HidePromptOnLeave = True
        Me.txDataPgto_000.Location = New System.Drawing.Point(100, 16)
        Me.txDataPgto_000.Mask = "##/##/####"
        Me.txDataPgto_000.Name = "txDataPgto_000"
        Me.txDataPgto_000.ResetOnPrompt = False
        Me.txDataPgto_000.ResetOnSpace = False
        Me.txDataPgto_000.Size = New System.Drawing.Size(85, 20)
        Me.txDataPgto_000.TabIndex = 83
        Me.txDataPgto_000.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'txDataPgto_001
        '
        Me.txDataPgto_001.AllowPromptAsInput = False
        Me.txDataPgto_001.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskExcludeLiterals
        Me.txDataPgto_001.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txDataPgto_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txDataPgto_001.HidePromptOnLeave = True
        Me.txDataPgto_001.Location = New System.Drawing.Point(100, 40)
        Me.txDataPgto_001.Mask = "##/##/####"
        Me.txDataPgto_001.Name = "txDataPgto_001"
        Me.txDataPgto_001.ResetOnPrompt = False
        Me.txDataPgto_001.ResetOnSpace = False
        Me.txDataPgto_001.Size = New System.Drawing.Size(85, 20)
        Me.txDataPgto_001.TabIndex = 84
        Me.txDataPgto_001.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.SystemColors.Control
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label20.Location = New System.Drawing.Point(42, 43)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(55, 13)
        Me.Label20.TabIndex = 86
        Me.Label20.Text = "Data Final"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.SystemColors.Control
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label19.Location = New System.Drawing.Point(37, 19)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(60, 13)
        Me.Label19.TabIndex = 85
        Me.Label19.Text = "Data Inicial"
        '
        'Picture1
        '
        Me.Picture1.BackColor = System.Drawing.SystemColors.Window
        Me.Picture1.BorderStyle = VBLibrary.VB6BorderStyleConstants.vbFixedSingle
        Me.Picture1.Controls.Add(Me.Label11)
        Me.Picture1.Controls.Add(Me.Label16)
        Me.Picture1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Picture1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Picture1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Picture1.Location = New System.Drawing.Point(0, 0)
        Me.Picture1.Name = "Picture1"
        Me.Picture1.Size = New System.Drawing.Size(717, 37)
        Me.Picture1.TabIndex = 77
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.SystemColors.Control
        Me.Label11.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(12, 4)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(58, 13)
        Me.Label11.TabIndex = 78
        Me.Label11.Text = "Resumos"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.SystemColors.Control
        Me.Label16.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label16.Location = New System.Drawing.Point(36, 20)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(221, 13)
        Me.Label16.TabIndex = 79
        Me.Label16.Text = "Relatórios de resumo da folha de pagamento."
        '
        'SSTab1
        '
        Me.SSTab1.Controls.Add(Me.SSTab1_TabPage0)
        Me.SSTab1.Controls.Add(Me.SSTab1_TabPage1)
        Me.SSTab1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab1.ItemSize = New System.Drawing.Size(62, 20)
        Me.SSTab1.Location = New System.Drawing.Point(472, 309)
        Me.SSTab1.Multiline = True
        Me.SSTab1.Name = "SSTab1"
        Me.SSTab1.SelectedIndex = 0
        Me.SSTab1.ShowToolTips = True
        Me.SSTab1.Size = New System.Drawing.Size(242, 179)
        Me.SSTab1.SizeMode = System.Windows.Forms.TabSizeMode.FillToRight
        Me.SSTab1.Tab = 0
        Me.SSTab1.TabCaptionAlignment = System.Drawing.StringAlignment.Center
        Me.SSTab1.TabIndex = 58
        Me.SSTab1.TabMaxWidth = 0!
        '
        'SSTab1_TabPage0
        '
        Me.SSTab1_TabPage0.BackColor = System.Drawing.SystemColors.Control
        Me.SSTab1_TabPage0.Controls.Add(Me.frMoedaAlt)
        Me.SSTab1_TabPage0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab1_TabPage0.Location = New System.Drawing.Point(4, 24)
        Me.SSTab1_TabPage0.Name = "SSTab1_TabPage0"
        Me.SSTab1_TabPage0.Size = New System.Drawing.Size(234, 151)
        Me.SSTab1_TabPage0.TabIndex = 0
        Me.SSTab1_TabPage0.Text = "Moeda Alternativa"
        '
        'frMoedaAlt
        '
        Me.frMoedaAlt.BackColor = System.Drawing.SystemColors.Control
        Me.frMoedaAlt.Controls.Add(Me.txCodIndic)
        Me.frMoedaAlt.Controls.Add(Me.txValorCotac)
        Me.frMoedaAlt.Controls.Add(Me.txMultiplCotac)
        Me.frMoedaAlt.Controls.Add(Me.txDivisCotac)
        Me.frMoedaAlt.Controls.Add(Me.txNomeIndic)
        Me.frMoedaAlt.Controls.Add(Me.txeDataCotac)
        Me.frMoedaAlt.Controls.Add(Me.cmdPLst_002)
        Me.frMoedaAlt.Controls.Add(Me.cmdCotacao)
        Me.frMoedaAlt.Controls.Add(Me.Label1)
        Me.frMoedaAlt.Controls.Add(Me.Label3)
        Me.frMoedaAlt.Controls.Add(Me.Label4)
        Me.frMoedaAlt.Controls.Add(Me.Label5)
        Me.frMoedaAlt.Controls.Add(Me.Label6)
        Me.frMoedaAlt.Controls.Add(Me.Label8)
        Me.frMoedaAlt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frMoedaAlt.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frMoedaAlt.Location = New System.Drawing.Point(6, 1)
        Me.frMoedaAlt.Name = "frMoedaAlt"
        Me.frMoedaAlt.Size = New System.Drawing.Size(223, 147)
        Me.frMoedaAlt.TabIndex = 62
        Me.frMoedaAlt.TabStop = False
        '
        'txCodIndic
        '
        Me.txCodIndic.Enabled = False
        Me.txCodIndic.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txCodIndic.Location = New System.Drawing.Point(8, 24)
        Me.txCodIndic.MaxLength = 8
        Me.txCodIndic.Name = "txCodIndic"
        Me.txCodIndic.Size = New System.Drawing.Size(83, 20)
        Me.txCodIndic.TabIndex = 68
        Me.txCodIndic.TabStop = False
        Me.txCodIndic.Text = " "
        '
        'txValorCotac
        '
        Me.txValorCotac.Enabled = False
        Me.txValorCotac.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txValorCotac.Location = New System.Drawing.Point(104, 90)
        Me.txValorCotac.Name = "txValorCotac"
        Me.txValorCotac.Size = New System.Drawing.Size(109, 20)
        Me.txValorCotac.TabIndex = 66
        '
        'txMultiplCotac
        '
        Me.txMultiplCotac.Enabled = False
        Me.txMultiplCotac.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txMultiplCotac.Location = New System.Drawing.Point(8, 124)
        Me.txMultiplCotac.Name = "txMultiplCotac"
        Me.txMultiplCotac.Size = New System.Drawing.Size(81, 20)
        Me.txMultiplCotac.TabIndex = 65
        '
        'txDivisCotac
        '
        Me.txDivisCotac.Enabled = False
        Me.txDivisCotac.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txDivisCotac.Location = New System.Drawing.Point(104, 124)
        Me.txDivisCotac.Name = "txDivisCotac"
        Me.txDivisCotac.Size = New System.Drawing.Size(77, 20)
        Me.txDivisCotac.TabIndex = 64
        '
        'txNomeIndic
        '
        Me.txNomeIndic.Enabled = False
        Me.txNomeIndic.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txNomeIndic.Location = New System.Drawing.Point(8, 57)
        Me.txNomeIndic.Name = "txNomeIndic"
        Me.txNomeIndic.Size = New System.Drawing.Size(205, 20)
        Me.txNomeIndic.TabIndex = 63
        '
        'txeDataCotac
        '
        Me.txeDataCotac.AllowPromptAsInput = False
        Me.txeDataCotac.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskExcludeLiterals
        Me.txeDataCotac.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txeDataCotac.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txeDataCotac.HidePromptOnLeave = True
        Me.txeDataCotac.Location = New System.Drawing.Point(8, 90)
        Me.txeDataCotac.Name = "txeDataCotac"
        Me.txeDataCotac.ResetOnPrompt = False
        Me.txeDataCotac.ResetOnSpace = False
        Me.txeDataCotac.Size = New System.Drawing.Size(81, 20)
        Me.txeDataCotac.TabIndex = 70
        Me.txeDataCotac.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        '
        'cmdPLst_002
        '
        Me.cmdPLst_002.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPLst_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPLst_002.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPLst_002.Location = New System.Drawing.Point(96, 23)
        Me.cmdPLst_002.Name = "cmdPLst_002"
        Me.cmdPLst_002.Picture = CType(resources.GetObject("cmdPLst_002.Picture"), System.Drawing.Image)
        Me.cmdPLst_002.Size = New System.Drawing.Size(24, 22)
        Me.cmdPLst_002.TabIndex = 69
        Me.cmdPLst_002.Text = "..."
        Me.cmdPLst_002.UseVisualStyleBackColor = False
        '
        'cmdCotacao
        '
        Me.cmdCotacao.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCotacao.Enabled = False
        Me.cmdCotacao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCotacao.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCotacao.Location = New System.Drawing.Point(132, 22)
        Me.cmdCotacao.Name = "cmdCotacao"
        Me.cmdCotacao.Size = New System.Drawing.Size(77, 22)
        Me.cmdCotacao.TabIndex = 67
        Me.cmdCotacao.Text = "Cotação"
        Me.cmdCotacao.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(5, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(87, 13)
        Me.Label1.TabIndex = 76
        Me.Label1.Text = "Codigo Indicador"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(5, 78)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(30, 13)
        Me.Label3.TabIndex = 75
        Me.Label3.Text = "Data"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(101, 78)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(31, 13)
        Me.Label4.TabIndex = 74
        Me.Label4.Text = "Valor"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(5, 112)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(66, 13)
        Me.Label5.TabIndex = 73
        Me.Label5.Text = "Multiplicador"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(101, 112)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(39, 13)
        Me.Label6.TabIndex = 72
        Me.Label6.Text = "Divisor"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(5, 45)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(73, 13)
        Me.Label8.TabIndex = 71
        Me.Label8.Text = "Denominação"
        '
        'SSTab1_TabPage1
        '
        Me.SSTab1_TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me.SSTab1_TabPage1.Controls.Add(Me.cmdDesTodos)
        Me.SSTab1_TabPage1.Controls.Add(Me.cmdSelTodos)
        Me.SSTab1_TabPage1.Controls.Add(Me.lstTipoPessoa)
        Me.SSTab1_TabPage1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab1_TabPage1.Location = New System.Drawing.Point(4, 24)
        Me.SSTab1_TabPage1.Name = "SSTab1_TabPage1"
        Me.SSTab1_TabPage1.Size = New System.Drawing.Size(234, 151)
        Me.SSTab1_TabPage1.TabIndex = 1
        Me.SSTab1_TabPage1.Text = "Tipos de Pessoa"
        '
        'cmdDesTodos
        '
        Me.cmdDesTodos.BackColor = System.Drawing.SystemColors.Control
        Me.cmdDesTodos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDesTodos.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDesTodos.Location = New System.Drawing.Point(126, 126)
        Me.cmdDesTodos.Name = "cmdDesTodos"
        Me.cmdDesTodos.Size = New System.Drawing.Size(101, 23)
        Me.cmdDesTodos.TabIndex = 59
        Me.cmdDesTodos.Text = "&Desmarca Todos"
        Me.cmdDesTodos.UseVisualStyleBackColor = False
        '
        'cmdSelTodos
        '
        Me.cmdSelTodos.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSelTodos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSelTodos.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSelTodos.Location = New System.Drawing.Point(5, 126)
        Me.cmdSelTodos.Name = "cmdSelTodos"
        Me.cmdSelTodos.Size = New System.Drawing.Size(100, 23)
        Me.cmdSelTodos.TabIndex = 60
        Me.cmdSelTodos.Text = "&Seleciona Todos"
        Me.cmdSelTodos.UseVisualStyleBackColor = False
        '
        'lstTipoPessoa
        '
        Me.lstTipoPessoa.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstTipoPessoa.Location = New System.Drawing.Point(6, 4)
        Me.lstTipoPessoa.Name = "lstTipoPessoa"
        Me.lstTipoPessoa.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
        Me.lstTipoPessoa.Size = New System.Drawing.Size(220, 121)
        Me.lstTipoPessoa.Sorted = True
        Me.lstTipoPessoa.TabIndex = 61
        '
        'Frame8
        '
        Me.Frame8.BackColor = System.Drawing.SystemColors.Control
        Me.Frame8.Controls.Add(Me.cmdBuscaFolhas)
        Me.Frame8.Controls.Add(Me.txeCompet_000)
        Me.Frame8.Controls.Add(Me.txeCompet_001)
        Me.Frame8.Controls.Add(Me.Label17)
        Me.Frame8.Controls.Add(Me.Label18)
        Me.Frame8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame8.Location = New System.Drawing.Point(8, 75)
        Me.Frame8.Name = "Frame8"
        Me.Frame8.Size = New System.Drawing.Size(265, 55)
        Me.Frame8.TabIndex = 54
        Me.Frame8.TabStop = False
        Me.Frame8.Text = "Competências"
        '
        'cmdBuscaFolhas
        '
        Me.cmdBuscaFolhas.BackColor = System.Drawing.SystemColors.Control
        Me.cmdBuscaFolhas.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdBuscaFolhas.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdBuscaFolhas.Location = New System.Drawing.Point(168, 27)
        Me.cmdBuscaFolhas.Name = "cmdBuscaFolhas"
        Me.cmdBuscaFolhas.Size = New System.Drawing.Size(85, 22)
        Me.cmdBuscaFolhas.TabIndex = 55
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
        Me.txeCompet_000.Location = New System.Drawing.Point(8, 28)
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
        Me.txeCompet_001.Location = New System.Drawing.Point(88, 28)
        Me.txeCompet_001.Mask = "####\/##"
        Me.txeCompet_001.Name = "txeCompet_001"
        Me.txeCompet_001.ResetOnPrompt = False
        Me.txeCompet_001.ResetOnSpace = False
        Me.txeCompet_001.Size = New System.Drawing.Size(69, 20)
        Me.txeCompet_001.TabIndex = 1
        Me.txeCompet_001.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.SystemColors.Control
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label17.Location = New System.Drawing.Point(5, 13)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(34, 13)
        Me.Label17.TabIndex = 57
        Me.Label17.Text = "Inicial"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.SystemColors.Control
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label18.Location = New System.Drawing.Point(85, 13)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(29, 13)
        Me.Label18.TabIndex = 56
        Me.Label18.Text = "Final"
        '
        'frRubAlvo
        '
        Me.frRubAlvo.BackColor = System.Drawing.SystemColors.Control
        Me.frRubAlvo.Controls.Add(Me.chkQbrSbGrp)
        Me.frRubAlvo.Controls.Add(Me.txDenomGrupo)
        Me.frRubAlvo.Controls.Add(Me.cmdPLst_006)
        Me.frRubAlvo.Controls.Add(Me.opGrupo_001)
        Me.frRubAlvo.Controls.Add(Me.opGrupo_000)
        Me.frRubAlvo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frRubAlvo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frRubAlvo.Location = New System.Drawing.Point(8, 530)
        Me.frRubAlvo.Name = "frRubAlvo"
        Me.frRubAlvo.Size = New System.Drawing.Size(457, 72)
        Me.frRubAlvo.TabIndex = 49
        Me.frRubAlvo.TabStop = False
        Me.frRubAlvo.Text = "Rubricas Alvo do Resumo"
        '
        'chkQbrSbGrp
        '
        Me.chkQbrSbGrp.BackColor = System.Drawing.SystemColors.Control
        Me.chkQbrSbGrp.Enabled = False
        Me.chkQbrSbGrp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkQbrSbGrp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkQbrSbGrp.Location = New System.Drawing.Point(32, 52)
        Me.chkQbrSbGrp.Name = "chkQbrSbGrp"
        Me.chkQbrSbGrp.Size = New System.Drawing.Size(347, 17)
        Me.chkQbrSbGrp.TabIndex = 81
        Me.chkQbrSbGrp.Text = "Agrupa e totaliza as rubricas conforme os subgrupos montados."
        Me.chkQbrSbGrp.UseVisualStyleBackColor = False
        '
        'txDenomGrupo
        '
        Me.txDenomGrupo.Enabled = False
        Me.txDenomGrupo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txDenomGrupo.Location = New System.Drawing.Point(189, 32)
        Me.txDenomGrupo.MaxLength = 50
        Me.txDenomGrupo.Name = "txDenomGrupo"
        Me.txDenomGrupo.Size = New System.Drawing.Size(217, 20)
        Me.txDenomGrupo.TabIndex = 53
        Me.txDenomGrupo.TabStop = False
        Me.txDenomGrupo.Text = " "
        '
        'cmdPLst_006
        '
        Me.cmdPLst_006.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPLst_006.DisabledPicture = CType(resources.GetObject("cmdPLst_006.DisabledPicture"), System.Drawing.Image)
        Me.cmdPLst_006.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPLst_006.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPLst_006.Location = New System.Drawing.Point(409, 31)
        Me.cmdPLst_006.Name = "cmdPLst_006"
        Me.cmdPLst_006.Picture = CType(resources.GetObject("cmdPLst_006.Picture"), System.Drawing.Image)
        Me.cmdPLst_006.Size = New System.Drawing.Size(26, 22)
        Me.cmdPLst_006.TabIndex = 52
        Me.cmdPLst_006.Text = "..."
        Me.cmdPLst_006.UseVisualStyleBackColor = False
        '
        'opGrupo_001
        '
        Me.opGrupo_001.BackColor = System.Drawing.SystemColors.Control
        Me.opGrupo_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opGrupo_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opGrupo_001.Location = New System.Drawing.Point(12, 33)
        Me.opGrupo_001.Name = "opGrupo_001"
        Me.opGrupo_001.Size = New System.Drawing.Size(177, 17)
        Me.opGrupo_001.TabIndex = 51
        Me.opGrupo_001.TabStop = True
        Me.opGrupo_001.Text = "Rubricas do Grupo selecionado"
        Me.opGrupo_001.UseVisualStyleBackColor = False
        '
        'opGrupo_000
        '
        Me.opGrupo_000.BackColor = System.Drawing.SystemColors.Control
        Me.opGrupo_000.Checked = True
        Me.opGrupo_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opGrupo_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opGrupo_000.Location = New System.Drawing.Point(12, 15)
        Me.opGrupo_000.Name = "opGrupo_000"
        Me.opGrupo_000.Size = New System.Drawing.Size(283, 16)
        Me.opGrupo_000.TabIndex = 50
        Me.opGrupo_000.TabStop = True
        Me.opGrupo_000.Text = "Assinalamento do Cadastro de Rubricas (Padrão)"
        Me.opGrupo_000.UseVisualStyleBackColor = False
        '
        'chkSelLotac
        '
        Me.chkSelLotac.BackColor = System.Drawing.SystemColors.Control
        Me.chkSelLotac.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSelLotac.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkSelLotac.Location = New System.Drawing.Point(472, 264)
        Me.chkSelLotac.Name = "chkSelLotac"
        Me.chkSelLotac.Size = New System.Drawing.Size(249, 16)
        Me.chkSelLotac.TabIndex = 47
        Me.chkSelLotac.Text = "Acumula Seleções de Lot., C.Custo e GPS"
        Me.ToolTip1.SetToolTip(Me.chkSelLotac, "Ao clicar esta opção as seleções específicas de lotação, centro de custo e GPS  p" & _
        "assam a ser acumulativas, ou seja, todas as seleções são impressas.")
        Me.chkSelLotac.UseVisualStyleBackColor = False
        '
        'frDataProcessamento
        '
        Me.frDataProcessamento.BackColor = System.Drawing.SystemColors.Control
        Me.frDataProcessamento.Controls.Add(Me.txeDataInicio)
        Me.frDataProcessamento.Controls.Add(Me.txeDataFinal)
        Me.frDataProcessamento.Controls.Add(Me.Label14)
        Me.frDataProcessamento.Controls.Add(Me.Label15)
        Me.frDataProcessamento.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frDataProcessamento.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frDataProcessamento.Location = New System.Drawing.Point(472, 487)
        Me.frDataProcessamento.Name = "frDataProcessamento"
        Me.frDataProcessamento.Size = New System.Drawing.Size(237, 42)
        Me.frDataProcessamento.TabIndex = 42
        Me.frDataProcessamento.TabStop = False
        Me.frDataProcessamento.Text = "Intervalo de Data de Processamento"
        '
        'txeDataInicio
        '
        Me.txeDataInicio.AllowPromptAsInput = False
        Me.txeDataInicio.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskExcludeLiterals
        Me.txeDataInicio.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txeDataInicio.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txeDataInicio.HidePromptOnLeave = True
        Me.txeDataInicio.Location = New System.Drawing.Point(32, 16)
        Me.txeDataInicio.Mask = "##/##/####"
        Me.txeDataInicio.Name = "txeDataInicio"
        Me.txeDataInicio.ResetOnPrompt = False
        Me.txeDataInicio.ResetOnSpace = False
        Me.txeDataInicio.Size = New System.Drawing.Size(81, 20)
        Me.txeDataInicio.TabIndex = 45
        Me.txeDataInicio.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'txeDataFinal
        '
        Me.txeDataFinal.AllowPromptAsInput = False
        Me.txeDataFinal.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskExcludeLiterals
        Me.txeDataFinal.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txeDataFinal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txeDataFinal.HidePromptOnLeave = True
        Me.txeDataFinal.Location = New System.Drawing.Point(144, 16)
        Me.txeDataFinal.Mask = "##/##/####"
        Me.txeDataFinal.Name = "txeDataFinal"
        Me.txeDataFinal.ResetOnPrompt = False
        Me.txeDataFinal.ResetOnSpace = False
        Me.txeDataFinal.Size = New System.Drawing.Size(81, 20)
        Me.txeDataFinal.TabIndex = 46
        Me.txeDataFinal.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'Label14
        '
        Me.Label14.Appearance = VBLibrary.VB6AppearanceConstants.vbFlat
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.SystemColors.Window
        Me.Label14.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label14.Location = New System.Drawing.Point(8, 19)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(21, 13)
        Me.Label14.TabIndex = 44
        Me.Label14.Text = "De"
        '
        'Label15
        '
        Me.Label15.Appearance = VBLibrary.VB6AppearanceConstants.vbFlat
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.SystemColors.Window
        Me.Label15.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label15.Location = New System.Drawing.Point(118, 19)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(23, 13)
        Me.Label15.TabIndex = 43
        Me.Label15.Text = "Até"
        '
        'Frame4
        '
        Me.Frame4.BackColor = System.Drawing.SystemColors.Control
        Me.Frame4.Controls.Add(Me.opEstrCC_000)
        Me.Frame4.Controls.Add(Me.opEstrCC_001)
        Me.Frame4.Controls.Add(Me.txSubDvCC)
        Me.Frame4.Controls.Add(Me.cmdPLst_005)
        Me.Frame4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame4.Location = New System.Drawing.Point(8, 369)
        Me.Frame4.Name = "Frame4"
        Me.Frame4.Size = New System.Drawing.Size(457, 54)
        Me.Frame4.TabIndex = 36
        Me.Frame4.TabStop = False
        Me.Frame4.Text = "Código do Centro de Custo"
        '
        'opEstrCC_000
        '
        Me.opEstrCC_000.BackColor = System.Drawing.SystemColors.Control
        Me.opEstrCC_000.Checked = True
        Me.opEstrCC_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opEstrCC_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opEstrCC_000.Location = New System.Drawing.Point(10, 14)
        Me.opEstrCC_000.Name = "opEstrCC_000"
        Me.opEstrCC_000.Size = New System.Drawing.Size(64, 17)
        Me.opEstrCC_000.TabIndex = 40
        Me.opEstrCC_000.TabStop = True
        Me.opEstrCC_000.Text = "Inteiro"
        Me.opEstrCC_000.UseVisualStyleBackColor = False
        '
        'opEstrCC_001
        '
        Me.opEstrCC_001.BackColor = System.Drawing.SystemColors.Control
        Me.opEstrCC_001.Enabled = False
        Me.opEstrCC_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opEstrCC_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opEstrCC_001.Location = New System.Drawing.Point(10, 30)
        Me.opEstrCC_001.Name = "opEstrCC_001"
        Me.opEstrCC_001.Size = New System.Drawing.Size(84, 17)
        Me.opEstrCC_001.TabIndex = 39
        Me.opEstrCC_001.TabStop = True
        Me.opEstrCC_001.Text = "Sub-divisão"
        Me.opEstrCC_001.UseVisualStyleBackColor = False
        '
        'txSubDvCC
        '
        Me.txSubDvCC.Enabled = False
        Me.txSubDvCC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txSubDvCC.Location = New System.Drawing.Point(96, 28)
        Me.txSubDvCC.Name = "txSubDvCC"
        Me.txSubDvCC.Size = New System.Drawing.Size(325, 20)
        Me.txSubDvCC.TabIndex = 38
        '
        'cmdPLst_005
        '
        Me.cmdPLst_005.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPLst_005.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPLst_005.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPLst_005.Location = New System.Drawing.Point(424, 27)
        Me.cmdPLst_005.Name = "cmdPLst_005"
        Me.cmdPLst_005.Picture = CType(resources.GetObject("cmdPLst_005.Picture"), System.Drawing.Image)
        Me.cmdPLst_005.Size = New System.Drawing.Size(24, 22)
        Me.cmdPLst_005.TabIndex = 37
        Me.cmdPLst_005.Text = "..."
        Me.cmdPLst_005.UseVisualStyleBackColor = False
        '
        'cmdPLst_004
        '
        Me.cmdPLst_004.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPLst_004.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPLst_004.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPLst_004.Location = New System.Drawing.Point(686, 284)
        Me.cmdPLst_004.Name = "cmdPLst_004"
        Me.cmdPLst_004.Picture = CType(resources.GetObject("cmdPLst_004.Picture"), System.Drawing.Image)
        Me.cmdPLst_004.Size = New System.Drawing.Size(24, 22)
        Me.cmdPLst_004.TabIndex = 35
        Me.cmdPLst_004.Text = "..."
        Me.cmdPLst_004.UseVisualStyleBackColor = False
        '
        'txNomeCentroCusto
        '
        Me.txNomeCentroCusto.Enabled = False
        Me.txNomeCentroCusto.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txNomeCentroCusto.Location = New System.Drawing.Point(536, 285)
        Me.txNomeCentroCusto.Name = "txNomeCentroCusto"
        Me.txNomeCentroCusto.Size = New System.Drawing.Size(147, 20)
        Me.txNomeCentroCusto.TabIndex = 34
        '
        'Frame5
        '
        Me.Frame5.BackColor = System.Drawing.SystemColors.Control
        Me.Frame5.Controls.Add(Me.opTpRes_001)
        Me.Frame5.Controls.Add(Me.opTpRes_000)
        Me.Frame5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame5.Location = New System.Drawing.Point(300, 75)
        Me.Frame5.Name = "Frame5"
        Me.Frame5.Size = New System.Drawing.Size(143, 57)
        Me.Frame5.TabIndex = 29
        Me.Frame5.TabStop = False
        Me.Frame5.Text = "Resumos"
        '
        'opTpRes_001
        '
        Me.opTpRes_001.BackColor = System.Drawing.SystemColors.Control
        Me.opTpRes_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opTpRes_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opTpRes_001.Location = New System.Drawing.Point(8, 35)
        Me.opTpRes_001.Name = "opTpRes_001"
        Me.opTpRes_001.Size = New System.Drawing.Size(67, 16)
        Me.opTpRes_001.TabIndex = 31
        Me.opTpRes_001.TabStop = True
        Me.opTpRes_001.Text = "INSS"
        Me.opTpRes_001.UseVisualStyleBackColor = False
        '
        'opTpRes_000
        '
        Me.opTpRes_000.BackColor = System.Drawing.SystemColors.Control
        Me.opTpRes_000.Checked = True
        Me.opTpRes_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opTpRes_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opTpRes_000.Location = New System.Drawing.Point(8, 17)
        Me.opTpRes_000.Name = "opTpRes_000"
        Me.opTpRes_000.Size = New System.Drawing.Size(129, 17)
        Me.opTpRes_000.TabIndex = 30
        Me.opTpRes_000.TabStop = True
        Me.opTpRes_000.Text = "Folha de Pagamento"
        Me.opTpRes_000.UseVisualStyleBackColor = False
        '
        'cmdPLst_003
        '
        Me.cmdPLst_003.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPLst_003.DisabledPicture = CType(resources.GetObject("cmdPLst_003.DisabledPicture"), System.Drawing.Image)
        Me.cmdPLst_003.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPLst_003.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPLst_003.Location = New System.Drawing.Point(366, 284)
        Me.cmdPLst_003.Name = "cmdPLst_003"
        Me.cmdPLst_003.Picture = CType(resources.GetObject("cmdPLst_003.Picture"), System.Drawing.Image)
        Me.cmdPLst_003.Size = New System.Drawing.Size(24, 22)
        Me.cmdPLst_003.TabIndex = 27
        Me.cmdPLst_003.Text = "..."
        Me.cmdPLst_003.UseVisualStyleBackColor = False
        '
        'txCodGRPS
        '
        Me.txCodGRPS.Enabled = False
        Me.txCodGRPS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txCodGRPS.Location = New System.Drawing.Point(298, 285)
        Me.txCodGRPS.MaxLength = 4
        Me.txCodGRPS.Name = "txCodGRPS"
        Me.txCodGRPS.Size = New System.Drawing.Size(65, 20)
        Me.txCodGRPS.TabIndex = 26
        Me.txCodGRPS.TabStop = False
        Me.txCodGRPS.Text = " "
        '
        'frCriQbr
        '
        Me.frCriQbr.BackColor = System.Drawing.SystemColors.Control
        Me.frCriQbr.Controls.Add(Me.opCriQbr_004)
        Me.frCriQbr.Controls.Add(Me.opCriQbr_003)
        Me.frCriQbr.Controls.Add(Me.opCriQbr_002)
        Me.frCriQbr.Controls.Add(Me.opCriQbr_000)
        Me.frCriQbr.Controls.Add(Me.opCriQbr_001)
        Me.frCriQbr.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frCriQbr.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frCriQbr.Location = New System.Drawing.Point(452, 75)
        Me.frCriQbr.Name = "frCriQbr"
        Me.frCriQbr.Size = New System.Drawing.Size(255, 57)
        Me.frCriQbr.TabIndex = 23
        Me.frCriQbr.TabStop = False
        Me.frCriQbr.Text = "Critério de Quebra"
        '
        'opCriQbr_004
        '
        Me.opCriQbr_004.BackColor = System.Drawing.SystemColors.Control
        Me.opCriQbr_004.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opCriQbr_004.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opCriQbr_004.Location = New System.Drawing.Point(199, 15)
        Me.opCriQbr_004.Name = "opCriQbr_004"
        Me.opCriQbr_004.Size = New System.Drawing.Size(49, 15)
        Me.opCriQbr_004.TabIndex = 89
        Me.opCriQbr_004.TabStop = True
        Me.opCriQbr_004.Text = "Time"
        Me.opCriQbr_004.UseVisualStyleBackColor = False
        '
        'opCriQbr_003
        '
        Me.opCriQbr_003.BackColor = System.Drawing.SystemColors.Control
        Me.opCriQbr_003.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opCriQbr_003.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opCriQbr_003.Location = New System.Drawing.Point(85, 35)
        Me.opCriQbr_003.Name = "opCriQbr_003"
        Me.opCriQbr_003.Size = New System.Drawing.Size(139, 17)
        Me.opCriQbr_003.TabIndex = 88
        Me.opCriQbr_003.TabStop = True
        Me.opCriQbr_003.Text = "Centro de Resultado"
        Me.opCriQbr_003.UseVisualStyleBackColor = False
        '
        'opCriQbr_002
        '
        Me.opCriQbr_002.BackColor = System.Drawing.SystemColors.Control
        Me.opCriQbr_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opCriQbr_002.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opCriQbr_002.Location = New System.Drawing.Point(84, 15)
        Me.opCriQbr_002.Name = "opCriQbr_002"
        Me.opCriQbr_002.Size = New System.Drawing.Size(102, 17)
        Me.opCriQbr_002.TabIndex = 33
        Me.opCriQbr_002.TabStop = True
        Me.opCriQbr_002.Text = "Centro de Custo"
        Me.opCriQbr_002.UseVisualStyleBackColor = False
        '
        'opCriQbr_000
        '
        Me.opCriQbr_000.BackColor = System.Drawing.SystemColors.Control
        Me.opCriQbr_000.Checked = True
        Me.opCriQbr_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opCriQbr_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opCriQbr_000.Location = New System.Drawing.Point(8, 15)
        Me.opCriQbr_000.Name = "opCriQbr_000"
        Me.opCriQbr_000.Size = New System.Drawing.Size(70, 17)
        Me.opCriQbr_000.TabIndex = 25
        Me.opCriQbr_000.TabStop = True
        Me.opCriQbr_000.Text = "Lotação"
        Me.opCriQbr_000.UseVisualStyleBackColor = False
        '
        'opCriQbr_001
        '
        Me.opCriQbr_001.BackColor = System.Drawing.SystemColors.Control
        Me.opCriQbr_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opCriQbr_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opCriQbr_001.Location = New System.Drawing.Point(8, 35)
        Me.opCriQbr_001.Name = "opCriQbr_001"
        Me.opCriQbr_001.Size = New System.Drawing.Size(74, 17)
        Me.opCriQbr_001.TabIndex = 24
        Me.opCriQbr_001.TabStop = True
        Me.opCriQbr_001.Text = "Cód. GPS"
        Me.opCriQbr_001.UseVisualStyleBackColor = False
        '
        'cmdPLst_000
        '
        Me.cmdPLst_000.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPLst_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPLst_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPLst_000.Location = New System.Drawing.Point(205, 284)
        Me.cmdPLst_000.Name = "cmdPLst_000"
        Me.cmdPLst_000.Picture = CType(resources.GetObject("cmdPLst_000.Picture"), System.Drawing.Image)
        Me.cmdPLst_000.Size = New System.Drawing.Size(24, 22)
        Me.cmdPLst_000.TabIndex = 21
        Me.cmdPLst_000.Text = "..."
        Me.cmdPLst_000.UseVisualStyleBackColor = False
        '
        'Frame3
        '
        Me.Frame3.BackColor = System.Drawing.SystemColors.Control
        Me.Frame3.Controls.Add(Me.ChkDesprezaFilial)
        Me.Frame3.Controls.Add(Me.chkPaginaNova)
        Me.Frame3.Controls.Add(Me.opRes_002)
        Me.Frame3.Controls.Add(Me.opRes_001)
        Me.Frame3.Controls.Add(Me.opRes_000)
        Me.Frame3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame3.Location = New System.Drawing.Point(220, 425)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.Size = New System.Drawing.Size(245, 104)
        Me.Frame3.TabIndex = 17
        Me.Frame3.TabStop = False
        Me.Frame3.Text = "Resumos por:"
        '
        'ChkDesprezaFilial
        '
        Me.ChkDesprezaFilial.BackColor = System.Drawing.SystemColors.Control
        Me.ChkDesprezaFilial.Enabled = False
        Me.ChkDesprezaFilial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkDesprezaFilial.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChkDesprezaFilial.Location = New System.Drawing.Point(20, 81)
        Me.ChkDesprezaFilial.Name = "ChkDesprezaFilial"
        Me.ChkDesprezaFilial.Size = New System.Drawing.Size(163, 17)
        Me.ChkDesprezaFilial.TabIndex = 87
        Me.ChkDesprezaFilial.Text = "Despreza Filial na quebra"
        Me.ChkDesprezaFilial.UseVisualStyleBackColor = False
        '
        'chkPaginaNova
        '
        Me.chkPaginaNova.BackColor = System.Drawing.SystemColors.Control
        Me.chkPaginaNova.Enabled = False
        Me.chkPaginaNova.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPaginaNova.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkPaginaNova.Location = New System.Drawing.Point(20, 65)
        Me.chkPaginaNova.Name = "chkPaginaNova"
        Me.chkPaginaNova.Size = New System.Drawing.Size(155, 17)
        Me.chkPaginaNova.TabIndex = 48
        Me.chkPaginaNova.Text = "Página nova na quebra"
        Me.chkPaginaNova.UseVisualStyleBackColor = False
        '
        'opRes_002
        '
        Me.opRes_002.BackColor = System.Drawing.SystemColors.Control
        Me.opRes_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opRes_002.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opRes_002.Location = New System.Drawing.Point(8, 48)
        Me.opRes_002.Name = "opRes_002"
        Me.opRes_002.Size = New System.Drawing.Size(160, 17)
        Me.opRes_002.TabIndex = 20
        Me.opRes_002.TabStop = True
        Me.opRes_002.Text = "Lotação"
        Me.opRes_002.UseVisualStyleBackColor = False
        '
        'opRes_001
        '
        Me.opRes_001.BackColor = System.Drawing.SystemColors.Control
        Me.opRes_001.Checked = True
        Me.opRes_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opRes_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opRes_001.Location = New System.Drawing.Point(8, 31)
        Me.opRes_001.Name = "opRes_001"
        Me.opRes_001.Size = New System.Drawing.Size(64, 17)
        Me.opRes_001.TabIndex = 19
        Me.opRes_001.TabStop = True
        Me.opRes_001.Text = "Filial"
        Me.opRes_001.UseVisualStyleBackColor = False
        '
        'opRes_000
        '
        Me.opRes_000.BackColor = System.Drawing.SystemColors.Control
        Me.opRes_000.Enabled = False
        Me.opRes_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opRes_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opRes_000.Location = New System.Drawing.Point(8, 14)
        Me.opRes_000.Name = "opRes_000"
        Me.opRes_000.Size = New System.Drawing.Size(84, 17)
        Me.opRes_000.TabIndex = 18
        Me.opRes_000.TabStop = True
        Me.opRes_000.Text = "Empresa"
        Me.opRes_000.UseVisualStyleBackColor = False
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me.optOpc_003)
        Me.Frame2.Controls.Add(Me.optOpc_002)
        Me.Frame2.Controls.Add(Me.optOpc_001)
        Me.Frame2.Controls.Add(Me.optOpc_000)
        Me.Frame2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(8, 425)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Size = New System.Drawing.Size(205, 104)
        Me.Frame2.TabIndex = 13
        Me.Frame2.TabStop = False
        Me.Frame2.Text = "Opções de Emissão"
        '
        'optOpc_003
        '
        Me.optOpc_003.BackColor = System.Drawing.SystemColors.Control
        Me.optOpc_003.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optOpc_003.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optOpc_003.Location = New System.Drawing.Point(12, 18)
        Me.optOpc_003.Name = "optOpc_003"
        Me.optOpc_003.Size = New System.Drawing.Size(61, 17)
        Me.optOpc_003.TabIndex = 32
        Me.optOpc_003.TabStop = True
        Me.optOpc_003.Text = "Geral"
        Me.ToolTip1.SetToolTip(Me.optOpc_003, "Esta opção emite o resumo para todas as empresas cujos parâmetros de cálculo coin" & _
        "cidirem com os parâmetros selecionados.")
        Me.optOpc_003.UseVisualStyleBackColor = False
        '
        'optOpc_002
        '
        Me.optOpc_002.BackColor = System.Drawing.SystemColors.Control
        Me.optOpc_002.Enabled = False
        Me.optOpc_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optOpc_002.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optOpc_002.Location = New System.Drawing.Point(12, 78)
        Me.optOpc_002.Name = "optOpc_002"
        Me.optOpc_002.Size = New System.Drawing.Size(156, 17)
        Me.optOpc_002.TabIndex = 16
        Me.optOpc_002.TabStop = True
        Me.optOpc_002.Text = "Lotação Específica"
        Me.optOpc_002.UseVisualStyleBackColor = False
        '
        'optOpc_001
        '
        Me.optOpc_001.BackColor = System.Drawing.SystemColors.Control
        Me.optOpc_001.Checked = True
        Me.optOpc_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optOpc_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optOpc_001.Location = New System.Drawing.Point(12, 58)
        Me.optOpc_001.Name = "optOpc_001"
        Me.optOpc_001.Size = New System.Drawing.Size(156, 17)
        Me.optOpc_001.TabIndex = 15
        Me.optOpc_001.TabStop = True
        Me.optOpc_001.Text = "Filial Específica"
        Me.optOpc_001.UseVisualStyleBackColor = False
        '
        'optOpc_000
        '
        Me.optOpc_000.BackColor = System.Drawing.SystemColors.Control
        Me.optOpc_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optOpc_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optOpc_000.Location = New System.Drawing.Point(12, 38)
        Me.optOpc_000.Name = "optOpc_000"
        Me.optOpc_000.Size = New System.Drawing.Size(156, 17)
        Me.optOpc_000.TabIndex = 14
        Me.optOpc_000.TabStop = True
        Me.optOpc_000.Text = "Empresa"
        Me.optOpc_000.UseVisualStyleBackColor = False
        '
        'frEstrLot
        '
        Me.frEstrLot.BackColor = System.Drawing.SystemColors.Control
        Me.frEstrLot.Controls.Add(Me.cmdPLst_001)
        Me.frEstrLot.Controls.Add(Me.txSubDvLot)
        Me.frEstrLot.Controls.Add(Me.opEstrLot_001)
        Me.frEstrLot.Controls.Add(Me.opEstrLot_000)
        Me.frEstrLot.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frEstrLot.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frEstrLot.Location = New System.Drawing.Point(8, 313)
        Me.frEstrLot.Name = "frEstrLot"
        Me.frEstrLot.Size = New System.Drawing.Size(457, 54)
        Me.frEstrLot.TabIndex = 9
        Me.frEstrLot.TabStop = False
        Me.frEstrLot.Text = "Código da Lotação"
        '
        'cmdPLst_001
        '
        Me.cmdPLst_001.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPLst_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPLst_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPLst_001.Location = New System.Drawing.Point(424, 27)
        Me.cmdPLst_001.Name = "cmdPLst_001"
        Me.cmdPLst_001.Picture = CType(resources.GetObject("cmdPLst_001.Picture"), System.Drawing.Image)
        Me.cmdPLst_001.Size = New System.Drawing.Size(24, 22)
        Me.cmdPLst_001.TabIndex = 22
        Me.cmdPLst_001.Text = "..."
        Me.cmdPLst_001.UseVisualStyleBackColor = False
        '
        'txSubDvLot
        '
        Me.txSubDvLot.Enabled = False
        Me.txSubDvLot.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txSubDvLot.Location = New System.Drawing.Point(96, 28)
        Me.txSubDvLot.Name = "txSubDvLot"
        Me.txSubDvLot.Size = New System.Drawing.Size(325, 20)
        Me.txSubDvLot.TabIndex = 12
        '
        'opEstrLot_001
        '
        Me.opEstrLot_001.BackColor = System.Drawing.SystemColors.Control
        Me.opEstrLot_001.Enabled = False
        Me.opEstrLot_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opEstrLot_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opEstrLot_001.Location = New System.Drawing.Point(10, 30)
        Me.opEstrLot_001.Name = "opEstrLot_001"
        Me.opEstrLot_001.Size = New System.Drawing.Size(84, 17)
        Me.opEstrLot_001.TabIndex = 11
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
        Me.opEstrLot_000.Location = New System.Drawing.Point(10, 14)
        Me.opEstrLot_000.Name = "opEstrLot_000"
        Me.opEstrLot_000.Size = New System.Drawing.Size(64, 17)
        Me.opEstrLot_000.TabIndex = 10
        Me.opEstrLot_000.TabStop = True
        Me.opEstrLot_000.Text = "Inteiro"
        Me.opEstrLot_000.UseVisualStyleBackColor = False
        '
        'picOk
        '
        Me.picOk.Appearance = VBLibrary.VB6AppearanceConstants.vbFlat
        Me.picOk.BackColor = System.Drawing.SystemColors.Window
        Me.picOk.BackgroundImage = CType(resources.GetObject("picOk.BackgroundImage"), System.Drawing.Image)
        Me.picOk.BorderStyle = VBLibrary.VB6BorderStyleConstants.vbFixedSingle
        Me.picOk.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.picOk.ForeColor = System.Drawing.SystemColors.WindowText
        Me.picOk.Location = New System.Drawing.Point(276, 112)
        Me.picOk.Name = "picOk"
        Me.picOk.Size = New System.Drawing.Size(25, 17)
        Me.picOk.TabIndex = 8
        Me.picOk.Visible = False
        '
        'txNomeLotacao
        '
        Me.txNomeLotacao.Enabled = False
        Me.txNomeLotacao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txNomeLotacao.Location = New System.Drawing.Point(53, 285)
        Me.txNomeLotacao.Name = "txNomeLotacao"
        Me.txNomeLotacao.Size = New System.Drawing.Size(149, 20)
        Me.txNomeLotacao.TabIndex = 4
        '
        'cbFilial
        '
        Me.cbFilial.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbFilial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbFilial.Location = New System.Drawing.Point(53, 260)
        Me.cbFilial.Name = "cbFilial"
        Me.cbFilial.Size = New System.Drawing.Size(386, 21)
        Me.cbFilial.Style = VBLibrary.VBRUN.ComboBoxConstants.vbComboDropdownList
        Me.cbFilial.TabIndex = 2
        '
        'PL1
        '
        Me.PL1.BackColor = System.Drawing.SystemColors.Control
        Me.PL1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PL1.InvisibleAtRuntime = True
        Me.PL1.KeyPreview = True
        Me.PL1.Location = New System.Drawing.Point(276, 84)
        Me.PL1.Name = "PL1"
        Me.PL1.Size = New System.Drawing.Size(22, 22)
        Me.PL1.TabIndex = 92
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
        Me.grCot.Location = New System.Drawing.Point(8, 150)
        Me.grCot.Name = "grCot"
        Me.grCot.Redraw = False
        Me.grCot.ScrollBars = VBLibrary.MSFlexGridLib.ScrollBarsSettings.flexScrollBarVertical
        Me.grCot.SelectionMode = VBLibrary.MSFlexGridLib.SelectionModeSettings.flexSelectionByRow
        Me.grCot.Size = New System.Drawing.Size(585, 106)
        Me.grCot.TabIndex = 41
        '
        'CRTBAR1
        '
        Me.CRTBAR1.Align = VBLibrary.VBRUN.AlignConstants.vbAlignTop
        Me.CRTBAR1.BackColor = System.Drawing.SystemColors.Control
        Me.CRTBAR1.Dock = System.Windows.Forms.DockStyle.Top
        Me.CRTBAR1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CRTBAR1.Location = New System.Drawing.Point(0, 37)
        Me.CRTBAR1.Name = "CRTBAR1"
        Me.CRTBAR1.Size = New System.Drawing.Size(717, 39)
        Me.CRTBAR1.TabIndex = 80
        '
        'lblCCCR
        '
        Me.lblCCCR.AutoSize = True
        Me.lblCCCR.BackColor = System.Drawing.SystemColors.Control
        Me.lblCCCR.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.lblCCCR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCCCR.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCCCR.Location = New System.Drawing.Point(450, 288)
        Me.lblCCCR.Name = "lblCCCR"
        Me.lblCCCR.Size = New System.Drawing.Size(83, 13)
        Me.lblCCCR.TabIndex = 89
        Me.lblCCCR.Text = "Centro de Custo"
        Me.lblCCCR.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.SystemColors.Control
        Me.Label12.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(266, 288)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(29, 13)
        Me.Label12.TabIndex = 28
        Me.Label12.Text = "GPS"
        '
        'Label10
        '
        Me.Label10.Appearance = VBLibrary.VB6AppearanceConstants.vbFlat
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.SystemColors.Window
        Me.Label10.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Blue
        Me.Label10.Location = New System.Drawing.Point(104, 134)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(209, 13)
        Me.Label10.TabIndex = 6
        Me.Label10.Text = "(Assinale as folhas integrantes do Resumo)"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.SystemColors.Control
        Me.Label9.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(5, 134)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(78, 13)
        Me.Label9.TabIndex = 7
        Me.Label9.Text = "Lista de Folhas"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(4, 288)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(46, 13)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Lotação"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(22, 263)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(27, 13)
        Me.Label7.TabIndex = 3
        Me.Label7.Text = "Filial"
        '
        'f76ResumosImpNew3
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BorderStyle = VBLibrary.VBRUN.FormBorderStyleConstants.vbFixedSingle
        Me.ClientSize = New System.Drawing.Size(717, 607)
        Me.Controls.Add(Me.grCot)
        Me.Controls.Add(Me.CRTBAR1)
        Me.Controls.Add(Me.Picture1)
        Me.Controls.Add(Me.CmdDesTodasFolhas)
        Me.Controls.Add(Me.CmdSelTodasFolhas)
        Me.Controls.Add(Me.Frame9)
        Me.Controls.Add(Me.SSTab1)
        Me.Controls.Add(Me.Frame8)
        Me.Controls.Add(Me.frRubAlvo)
        Me.Controls.Add(Me.chkSelLotac)
        Me.Controls.Add(Me.frDataProcessamento)
        Me.Controls.Add(Me.Frame4)
        Me.Controls.Add(Me.cmdPLst_004)
        Me.Controls.Add(Me.txNomeCentroCusto)
        Me.Controls.Add(Me.Frame5)
        Me.Controls.Add(Me.cmdPLst_003)
        Me.Controls.Add(Me.txCodGRPS)
        Me.Controls.Add(Me.frCriQbr)
        Me.Controls.Add(Me.cmdPLst_000)
        Me.Controls.Add(Me.Frame3)
        Me.Controls.Add(Me.Frame2)
        Me.Controls.Add(Me.frEstrLot)
        Me.Controls.Add(Me.picOk)
        Me.Controls.Add(Me.txNomeLotacao)
        Me.Controls.Add(Me.cbFilial)
        Me.Controls.Add(Me.PL1)
        Me.Controls.Add(Me.lblCCCR)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label7)
        Me.HelpContextID = 60400000
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(10, 64)
        Me.MaxButton = False
        Me.MDIChild = True
        Me.Name = "f76ResumosImpNew3"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Relatórios"
        Me.Frame9.ResumeLayout(False)
        Me.Frame9.PerformLayout()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Picture1.ResumeLayout(False)
        Me.Picture1.PerformLayout()
        CType(Me.SSTab1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SSTab1.ResumeLayout(False)
        Me.SSTab1_TabPage0.ResumeLayout(False)
        Me.frMoedaAlt.ResumeLayout(False)
        Me.frMoedaAlt.PerformLayout()
        Me.SSTab1_TabPage1.ResumeLayout(False)
        Me.Frame8.ResumeLayout(False)
        Me.Frame8.PerformLayout()
        Me.frRubAlvo.ResumeLayout(False)
        Me.frRubAlvo.PerformLayout()
        Me.frDataProcessamento.ResumeLayout(False)
        Me.frDataProcessamento.PerformLayout()
        Me.Frame4.ResumeLayout(False)
        Me.Frame4.PerformLayout()
        Me.Frame5.ResumeLayout(False)
        Me.frCriQbr.ResumeLayout(False)
        Me.Frame3.ResumeLayout(False)
        Me.Frame2.ResumeLayout(False)
        Me.frEstrLot.ResumeLayout(False)
        Me.frEstrLot.PerformLayout()
        CType(Me.picOk, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PL1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grCot, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region

End Class
