Partial Class f76ExpFichaFinancNew
    Inherits VBLibrary.VB6Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
        Dim resources As New System.ComponentModel.ComponentResourceManager(GetType(f76ExpFichaFinancNew))
        Me.chkInibeDataPagamento = New VBLibrary.VB6CheckBox
        Me.chkIncluiCC = New VBLibrary.VB6CheckBox
        Me.cmdGerar_001 = New VBLibrary.VB6CommandButton
        Me.Frame6 = New VBLibrary.VB6Frame
        Me.txDenomGrupo = New VBLibrary.VB6TextBox
        Me.cmdPlst_000 = New VBLibrary.VB6CommandButton
        Me.Label7 = New VBLibrary.VB6Label
        Me.Frame5 = New VBLibrary.VB6Frame
        Me.mskCompetFinal = New VBLibrary.VB6MaskEdBox
        Me.mskCompet = New VBLibrary.VB6MaskEdBox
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
        Me.cmdDesmLotacTodos = New VBLibrary.VB6CommandButton
        Me.cmdSelLotacTodos = New VBLibrary.VB6CommandButton
        Me.lstLotac = New VBLibrary.VB6CheckedListBox
        Me.LblLotacao = New VBLibrary.VB6Label
        Me.SSTab1_TabPage5 = New System.Windows.Forms.TabPage
        Me.lstTpPess = New VBLibrary.VB6CheckedListBox
        Me.cmdDesmTpPess = New VBLibrary.VB6CommandButton
        Me.cmdSelTpPess = New VBLibrary.VB6CommandButton
        Me.SSTab1_TabPage6 = New System.Windows.Forms.TabPage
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
        Me.cmdGerar_000 = New VBLibrary.VB6CommandButton
        Me.CRTBAR1 = New CRToolBar80.CRTBAR
        Me.PL1 = New CRPLst80.PL
        Me.Label10 = New VBLibrary.VB6Label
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
        Me.SSTab1_TabPage7.SuspendLayout()
        CType(Me.CRMATR1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SSTab1_TabPage8.SuspendLayout()
        Me.SSTab1_TabPage9.SuspendLayout()
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PL1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'chkInibeDataPagamento
        '
        Me.chkInibeDataPagamento.BackColor = System.Drawing.SystemColors.Control
        Me.chkInibeDataPagamento.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkInibeDataPagamento.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkInibeDataPagamento.Location = New System.Drawing.Point(8, 460)
        Me.chkInibeDataPagamento.Name = "chkInibeDataPagamento"
        Me.chkInibeDataPagamento.Size = New System.Drawing.Size(292, 17)
        Me.chkInibeDataPagamento.TabIndex = 18
        Me.chkInibeDataPagamento.Text = "Inibe quebra por data de pagamento na impressão"
        Me.ToolTip1.SetToolTip(Me.chkInibeDataPagamento, "Na opção de impressão é inibida a quebra por data de pagamento.")
        Me.chkInibeDataPagamento.UseVisualStyleBackColor = False
        '
        'chkIncluiCC
        '
        Me.chkIncluiCC.BackColor = System.Drawing.SystemColors.Control
        Me.chkIncluiCC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkIncluiCC.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkIncluiCC.Location = New System.Drawing.Point(8, 440)
        Me.chkIncluiCC.Name = "chkIncluiCC"
        Me.chkIncluiCC.Size = New System.Drawing.Size(238, 17)
        Me.chkIncluiCC.TabIndex = 16
        Me.chkIncluiCC.Text = "Inclui Centro de Custo na Exportação"
        Me.ToolTip1.SetToolTip(Me.chkIncluiCC, "Na opção de exportação é incluído o centro de custo nos registros gerados.")
        Me.chkIncluiCC.UseVisualStyleBackColor = False
        '
        'cmdGerar_001
        '
        Me.cmdGerar_001.BackColor = System.Drawing.SystemColors.Control
        Me.cmdGerar_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdGerar_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdGerar_001.Location = New System.Drawing.Point(364, 436)
        Me.cmdGerar_001.Name = "cmdGerar_001"
        Me.cmdGerar_001.Size = New System.Drawing.Size(160, 23)
        Me.cmdGerar_001.TabIndex = 15
        Me.cmdGerar_001.Text = "&Imprime Ficha Financeira"
        Me.cmdGerar_001.UseVisualStyleBackColor = False
        Me.cmdGerar_001.Visible = False
        '
        'Frame6
        '
        Me.Frame6.BackColor = System.Drawing.SystemColors.Control
        Me.Frame6.Controls.Add(Me.txDenomGrupo)
        Me.Frame6.Controls.Add(Me.cmdPlst_000)
        Me.Frame6.Controls.Add(Me.Label7)
        Me.Frame6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame6.Location = New System.Drawing.Point(220, 112)
        Me.Frame6.Name = "Frame6"
        Me.Frame6.Size = New System.Drawing.Size(305, 59)
        Me.Frame6.TabIndex = 12
        Me.Frame6.TabStop = False
        '
        'txDenomGrupo
        '
        Me.txDenomGrupo.Enabled = False
        Me.txDenomGrupo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txDenomGrupo.Location = New System.Drawing.Point(12, 32)
        Me.txDenomGrupo.Name = "txDenomGrupo"
        Me.txDenomGrupo.Size = New System.Drawing.Size(258, 20)
        Me.txDenomGrupo.TabIndex = 13
        Me.txDenomGrupo.TabStop = False
        Me.txDenomGrupo.Text = " "
        '
        'cmdPlst_000
        '
        Me.cmdPlst_000.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPlst_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPlst_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPlst_000.Location = New System.Drawing.Point(274, 31)
        Me.cmdPlst_000.Name = "cmdPlst_000"
        Me.cmdPlst_000.Picture = CType(resources.GetObject("cmdPlst_000.Picture"), System.Drawing.Image)
        Me.cmdPlst_000.Size = New System.Drawing.Size(24, 22)
        Me.cmdPlst_000.TabIndex = 2
        Me.cmdPlst_000.Text = "..."
        Me.cmdPlst_000.UseVisualStyleBackColor = False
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
        Me.Frame5.Controls.Add(Me.mskCompetFinal)
        Me.Frame5.Controls.Add(Me.mskCompet)
        Me.Frame5.Controls.Add(Me.Label1)
        Me.Frame5.Controls.Add(Me.Label2)
        Me.Frame5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame5.Location = New System.Drawing.Point(8, 112)
        Me.Frame5.Name = "Frame5"
        Me.Frame5.Size = New System.Drawing.Size(205, 59)
        Me.Frame5.TabIndex = 9
        Me.Frame5.TabStop = False
        Me.Frame5.Text = "Competências"
        '
        'mskCompetFinal
        '
        Me.mskCompetFinal.AllowPromptAsInput = False
        Me.mskCompetFinal.AutoTab = True
        Me.mskCompetFinal.ClipMode = VBLibrary.MSMask.ClipModeConstants.ExcludeLiterals
        Me.mskCompetFinal.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.mskCompetFinal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mskCompetFinal.HidePromptOnLeave = True
        Me.mskCompetFinal.Location = New System.Drawing.Point(116, 32)
        Me.mskCompetFinal.Name = "mskCompetFinal"
        Me.mskCompetFinal.ResetOnPrompt = False
        Me.mskCompetFinal.ResetOnSpace = False
        Me.mskCompetFinal.Size = New System.Drawing.Size(70, 20)
        Me.mskCompetFinal.TabIndex = 1
        Me.mskCompetFinal.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        '
        'mskCompet
        '
        Me.mskCompet.AllowPromptAsInput = False
        Me.mskCompet.AutoTab = True
        Me.mskCompet.ClipMode = VBLibrary.MSMask.ClipModeConstants.ExcludeLiterals
        Me.mskCompet.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.mskCompet.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mskCompet.HidePromptOnLeave = True
        Me.mskCompet.Location = New System.Drawing.Point(16, 32)
        Me.mskCompet.Name = "mskCompet"
        Me.mskCompet.ResetOnPrompt = False
        Me.mskCompet.ResetOnSpace = False
        Me.mskCompet.Size = New System.Drawing.Size(70, 20)
        Me.mskCompet.TabIndex = 0
        Me.mskCompet.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(13, 15)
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
        Me.Label2.Location = New System.Drawing.Point(116, 15)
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
        Me.Picture1.Size = New System.Drawing.Size(544, 69)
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
        Me.Label5.Location = New System.Drawing.Point(40, 20)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(489, 39)
        Me.Label5.TabIndex = 6
        Me.Label5.Text = "Exporta a ficha financeira para arquivo em formato texto utilizando uma série de " & _
            "filtros, além do mecanismo de grupos e subgrupos, permite também emitir um relat" & _
            "ório espelho da exportação."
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
        Me.SSTab1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab1.ItemSize = New System.Drawing.Size(62, 20)
        Me.SSTab1.Location = New System.Drawing.Point(8, 176)
        Me.SSTab1.Multiline = True
        Me.SSTab1.Name = "SSTab1"
        Me.SSTab1.SelectedIndex = 0
        Me.SSTab1.ShowToolTips = True
        Me.SSTab1.Size = New System.Drawing.Size(521, 257)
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
        Me.SSTab1_TabPage0.Size = New System.Drawing.Size(513, 209)
        Me.SSTab1_TabPage0.TabIndex = 0
        Me.SSTab1_TabPage0.Text = "Empresa"
        '
        'SSTab2
        '
        Me.SSTab2.Controls.Add(Me.SSTab2_TabPage0)
        Me.SSTab2.Controls.Add(Me.SSTab2_TabPage1)
        Me.SSTab2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab2.ItemSize = New System.Drawing.Size(62, 20)
        Me.SSTab2.Location = New System.Drawing.Point(16, 9)
        Me.SSTab2.Multiline = True
        Me.SSTab2.Name = "SSTab2"
        Me.SSTab2.SelectedIndex = 0
        Me.SSTab2.ShowToolTips = True
        Me.SSTab2.Size = New System.Drawing.Size(473, 192)
        Me.SSTab2.SizeMode = System.Windows.Forms.TabSizeMode.FillToRight
        Me.SSTab2.Tab = 0
        Me.SSTab2.TabCaptionAlignment = System.Drawing.StringAlignment.Center
        Me.SSTab2.TabIndex = 69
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
        Me.Frame8.Location = New System.Drawing.Point(24, 112)
        Me.Frame8.Name = "Frame8"
        Me.Frame8.Size = New System.Drawing.Size(421, 37)
        Me.Frame8.TabIndex = 80
        Me.Frame8.TabStop = False
        '
        'chkConsolidado
        '
        Me.chkConsolidado.BackColor = System.Drawing.SystemColors.Control
        Me.chkConsolidado.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkConsolidado.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkConsolidado.Location = New System.Drawing.Point(12, 13)
        Me.chkConsolidado.Name = "chkConsolidado"
        Me.chkConsolidado.Size = New System.Drawing.Size(337, 17)
        Me.chkConsolidado.TabIndex = 81
        Me.chkConsolidado.Text = "Consolida/Soma o Intervalo de Competências na Exportação"
        Me.ToolTip1.SetToolTip(Me.chkConsolidado, "Na exportação esta opção soma todas as competências envolvidas gerando uma única " & _
                "coluna para cada subgrupo.")
        Me.chkConsolidado.UseVisualStyleBackColor = False
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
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
        Me.Frame1.TabIndex = 73
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "Modelo"
        '
        'chkQuebraEFG
        '
        Me.chkQuebraEFG.BackColor = System.Drawing.SystemColors.Control
        Me.chkQuebraEFG.Enabled = False
        Me.chkQuebraEFG.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkQuebraEFG.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkQuebraEFG.Location = New System.Drawing.Point(212, 91)
        Me.chkQuebraEFG.Name = "chkQuebraEFG"
        Me.chkQuebraEFG.Size = New System.Drawing.Size(203, 16)
        Me.chkQuebraEFG.TabIndex = 84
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
        Me.chkQuebraE.Location = New System.Drawing.Point(212, 74)
        Me.chkQuebraE.Name = "chkQuebraE"
        Me.chkQuebraE.Size = New System.Drawing.Size(143, 16)
        Me.chkQuebraE.TabIndex = 83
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
        Me.chkQuebraEF.Location = New System.Drawing.Point(212, 57)
        Me.chkQuebraEF.Name = "chkQuebraEF"
        Me.chkQuebraEF.Size = New System.Drawing.Size(167, 16)
        Me.chkQuebraEF.TabIndex = 82
        Me.chkQuebraEF.Text = "Quebra por Empresa/Filial"
        Me.ToolTip1.SetToolTip(Me.chkQuebraEF, "grupa/totaliza as informações por empresa/filial.")
        Me.chkQuebraEF.UseVisualStyleBackColor = False
        '
        'OptMod_001
        '
        Me.OptMod_001.BackColor = System.Drawing.SystemColors.Control
        Me.OptMod_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OptMod_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OptMod_001.Location = New System.Drawing.Point(192, 20)
        Me.OptMod_001.Name = "OptMod_001"
        Me.OptMod_001.Size = New System.Drawing.Size(89, 17)
        Me.OptMod_001.TabIndex = 79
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
        Me.OptMod_000.Location = New System.Drawing.Point(8, 21)
        Me.OptMod_000.Name = "OptMod_000"
        Me.OptMod_000.Size = New System.Drawing.Size(91, 17)
        Me.OptMod_000.TabIndex = 78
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
        Me.chkAlfa.Location = New System.Drawing.Point(24, 40)
        Me.chkAlfa.Name = "chkAlfa"
        Me.chkAlfa.Size = New System.Drawing.Size(105, 16)
        Me.chkAlfa.TabIndex = 77
        Me.chkAlfa.Text = "Ordem Alfabética"
        Me.chkAlfa.UseVisualStyleBackColor = False
        '
        'chkDesprezaFilial
        '
        Me.chkDesprezaFilial.BackColor = System.Drawing.SystemColors.Control
        Me.chkDesprezaFilial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDesprezaFilial.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDesprezaFilial.Location = New System.Drawing.Point(24, 57)
        Me.chkDesprezaFilial.Name = "chkDesprezaFilial"
        Me.chkDesprezaFilial.Size = New System.Drawing.Size(105, 16)
        Me.chkDesprezaFilial.TabIndex = 76
        Me.chkDesprezaFilial.Text = "Despreza Filial"
        Me.ToolTip1.SetToolTip(Me.chkDesprezaFilial, "Não considera a Filial para o agrupamento das informações do colaborador, por exe" & _
                "mplo nas transferências.")
        Me.chkDesprezaFilial.UseVisualStyleBackColor = False
        '
        'chkDesprezaLotacao
        '
        Me.chkDesprezaLotacao.BackColor = System.Drawing.SystemColors.Control
        Me.chkDesprezaLotacao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDesprezaLotacao.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDesprezaLotacao.Location = New System.Drawing.Point(24, 74)
        Me.chkDesprezaLotacao.Name = "chkDesprezaLotacao"
        Me.chkDesprezaLotacao.Size = New System.Drawing.Size(141, 16)
        Me.chkDesprezaLotacao.TabIndex = 75
        Me.chkDesprezaLotacao.Text = "Despreza Filial/Lotação"
        Me.ToolTip1.SetToolTip(Me.chkDesprezaLotacao, "Não considera a Filial/Lotação para o agrupamento das informações do colaborador," & _
                " por exemplo nas transferências.")
        Me.chkDesprezaLotacao.UseVisualStyleBackColor = False
        '
        'chkQuebraEFL
        '
        Me.chkQuebraEFL.BackColor = System.Drawing.SystemColors.Control
        Me.chkQuebraEFL.Enabled = False
        Me.chkQuebraEFL.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkQuebraEFL.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkQuebraEFL.Location = New System.Drawing.Point(212, 40)
        Me.chkQuebraEFL.Name = "chkQuebraEFL"
        Me.chkQuebraEFL.Size = New System.Drawing.Size(211, 16)
        Me.chkQuebraEFL.TabIndex = 74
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
        Me.cmdDesmEmpTodos.Location = New System.Drawing.Point(344, 128)
        Me.cmdDesmEmpTodos.Name = "cmdDesmEmpTodos"
        Me.cmdDesmEmpTodos.Size = New System.Drawing.Size(109, 23)
        Me.cmdDesmEmpTodos.TabIndex = 72
        Me.cmdDesmEmpTodos.Text = "&Desmarca Todos"
        Me.cmdDesmEmpTodos.UseVisualStyleBackColor = False
        '
        'cmdSelEmpTodos
        '
        Me.cmdSelEmpTodos.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSelEmpTodos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSelEmpTodos.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSelEmpTodos.Location = New System.Drawing.Point(344, 99)
        Me.cmdSelEmpTodos.Name = "cmdSelEmpTodos"
        Me.cmdSelEmpTodos.Size = New System.Drawing.Size(109, 23)
        Me.cmdSelEmpTodos.TabIndex = 71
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
        Me.lstEmpresa.TabIndex = 70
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
        Me.SSTab1_TabPage1.Location = New System.Drawing.Point(4, 24)
        Me.SSTab1_TabPage1.Name = "SSTab1_TabPage1"
        Me.SSTab1_TabPage1.Size = New System.Drawing.Size(513, 229)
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
        Me.Frame10.Location = New System.Drawing.Point(304, 129)
        Me.Frame10.Name = "Frame10"
        Me.Frame10.Size = New System.Drawing.Size(139, 70)
        Me.Frame10.TabIndex = 55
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
        Me.mskDtRescInicial.TabIndex = 56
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
        Me.mskDtRescFinal.TabIndex = 57
        Me.mskDtRescFinal.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.SystemColors.Control
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Location = New System.Drawing.Point(6, 46)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(29, 17)
        Me.Label14.TabIndex = 59
        Me.Label14.Text = "Final"
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.SystemColors.Control
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Location = New System.Drawing.Point(6, 24)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(41, 13)
        Me.Label13.TabIndex = 58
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
        Me.Frame4.Location = New System.Drawing.Point(8, 129)
        Me.Frame4.Name = "Frame4"
        Me.Frame4.Size = New System.Drawing.Size(139, 70)
        Me.Frame4.TabIndex = 50
        Me.Frame4.TabStop = False
        Me.Frame4.Text = "Datas de Admissão"
        '
        'mskDtInicial
        '
        Me.mskDtInicial.AllowPromptAsInput = False
        Me.mskDtInicial.ClipMode = VBLibrary.MSMask.ClipModeConstants.ExcludeLiterals
        Me.mskDtInicial.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.mskDtInicial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mskDtInicial.HidePromptOnLeave = True
        Me.mskDtInicial.Location = New System.Drawing.Point(51, 20)
        Me.mskDtInicial.Mask = "##/##/####"
        Me.mskDtInicial.Name = "mskDtInicial"
        Me.mskDtInicial.ResetOnPrompt = False
        Me.mskDtInicial.ResetOnSpace = False
        Me.mskDtInicial.Size = New System.Drawing.Size(80, 20)
        Me.mskDtInicial.TabIndex = 51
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
        Me.mskDtFinal.TabIndex = 52
        Me.mskDtFinal.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(15, 24)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(41, 13)
        Me.Label3.TabIndex = 54
        Me.Label3.Text = "Inicial"
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(15, 46)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(29, 17)
        Me.Label4.TabIndex = 53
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
        Me.Frame2.Location = New System.Drawing.Point(8, 9)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Size = New System.Drawing.Size(286, 116)
        Me.Frame2.TabIndex = 46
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
        Me.LstSit.TabIndex = 49
        '
        'CmdSelSit
        '
        Me.CmdSelSit.BackColor = System.Drawing.SystemColors.Control
        Me.CmdSelSit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdSelSit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdSelSit.Location = New System.Drawing.Point(5, 85)
        Me.CmdSelSit.Name = "CmdSelSit"
        Me.CmdSelSit.Size = New System.Drawing.Size(108, 23)
        Me.CmdSelSit.TabIndex = 48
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
        Me.CmdDesmSit.Size = New System.Drawing.Size(108, 23)
        Me.CmdDesmSit.TabIndex = 47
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
        Me.Frame3.Location = New System.Drawing.Point(304, 9)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.Size = New System.Drawing.Size(187, 116)
        Me.Frame3.TabIndex = 42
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
        Me.LstMO.Size = New System.Drawing.Size(173, 64)
        Me.LstMO.TabIndex = 45
        '
        'cmdSelMO
        '
        Me.cmdSelMO.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSelMO.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSelMO.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSelMO.Location = New System.Drawing.Point(5, 85)
        Me.cmdSelMO.Name = "cmdSelMO"
        Me.cmdSelMO.Size = New System.Drawing.Size(74, 23)
        Me.cmdSelMO.TabIndex = 44
        Me.cmdSelMO.Text = "S&eleciona"
        Me.cmdSelMO.UseVisualStyleBackColor = False
        '
        'cmdDesMO
        '
        Me.cmdDesMO.BackColor = System.Drawing.SystemColors.Control
        Me.cmdDesMO.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDesMO.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDesMO.Location = New System.Drawing.Point(104, 85)
        Me.cmdDesMO.Name = "cmdDesMO"
        Me.cmdDesMO.Size = New System.Drawing.Size(74, 23)
        Me.cmdDesMO.TabIndex = 43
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
        Me.Frame7.Location = New System.Drawing.Point(155, 129)
        Me.Frame7.Name = "Frame7"
        Me.Frame7.Size = New System.Drawing.Size(139, 70)
        Me.Frame7.TabIndex = 37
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
        Me.txeDtPgFinal.TabIndex = 38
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
        Me.txeDtPgInicial.TabIndex = 39
        Me.txeDtPgInicial.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(16, 48)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(33, 13)
        Me.Label6.TabIndex = 41
        Me.Label6.Text = "Final"
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.SystemColors.Control
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(16, 24)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(37, 13)
        Me.Label9.TabIndex = 40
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
        Me.SSTab1_TabPage2.Location = New System.Drawing.Point(4, 24)
        Me.SSTab1_TabPage2.Name = "SSTab1_TabPage2"
        Me.SSTab1_TabPage2.Size = New System.Drawing.Size(513, 229)
        Me.SSTab1_TabPage2.TabIndex = 2
        Me.SSTab1_TabPage2.Text = "Filiais"
        '
        'cmdDesmFilTodos
        '
        Me.cmdDesmFilTodos.BackColor = System.Drawing.SystemColors.Control
        Me.cmdDesmFilTodos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDesmFilTodos.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDesmFilTodos.Location = New System.Drawing.Point(324, 163)
        Me.cmdDesmFilTodos.Name = "cmdDesmFilTodos"
        Me.cmdDesmFilTodos.Size = New System.Drawing.Size(109, 23)
        Me.cmdDesmFilTodos.TabIndex = 36
        Me.cmdDesmFilTodos.Text = "&Desmarca Todos"
        Me.cmdDesmFilTodos.UseVisualStyleBackColor = False
        '
        'cmdSelFilTodos
        '
        Me.cmdSelFilTodos.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSelFilTodos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSelFilTodos.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSelFilTodos.Location = New System.Drawing.Point(324, 134)
        Me.cmdSelFilTodos.Name = "cmdSelFilTodos"
        Me.cmdSelFilTodos.Size = New System.Drawing.Size(109, 23)
        Me.cmdSelFilTodos.TabIndex = 35
        Me.cmdSelFilTodos.Text = "&Seleciona Todos"
        Me.cmdSelFilTodos.UseVisualStyleBackColor = False
        '
        'lstFilial
        '
        Me.lstFilial.CheckOnClick = True
        Me.lstFilial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstFilial.ItemDataValues = "lstFilial\r0"
        Me.lstFilial.Location = New System.Drawing.Point(8, 32)
        Me.lstFilial.Name = "lstFilial"
        Me.lstFilial.Size = New System.Drawing.Size(305, 154)
        Me.lstFilial.TabIndex = 34
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.SystemColors.Control
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Blue
        Me.Label15.Location = New System.Drawing.Point(8, 16)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(185, 17)
        Me.Label15.TabIndex = 66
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
        Me.SSTab1_TabPage3.Location = New System.Drawing.Point(4, 24)
        Me.SSTab1_TabPage3.Name = "SSTab1_TabPage3"
        Me.SSTab1_TabPage3.Size = New System.Drawing.Size(513, 229)
        Me.SSTab1_TabPage3.TabIndex = 3
        Me.SSTab1_TabPage3.Text = "Cargos"
        '
        'cmdDesmCrgTodos
        '
        Me.cmdDesmCrgTodos.BackColor = System.Drawing.SystemColors.Control
        Me.cmdDesmCrgTodos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDesmCrgTodos.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDesmCrgTodos.Location = New System.Drawing.Point(324, 163)
        Me.cmdDesmCrgTodos.Name = "cmdDesmCrgTodos"
        Me.cmdDesmCrgTodos.Size = New System.Drawing.Size(109, 23)
        Me.cmdDesmCrgTodos.TabIndex = 33
        Me.cmdDesmCrgTodos.Text = "&Desmarca Todos"
        Me.cmdDesmCrgTodos.UseVisualStyleBackColor = False
        '
        'cmdSelCrgTodos
        '
        Me.cmdSelCrgTodos.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSelCrgTodos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSelCrgTodos.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSelCrgTodos.Location = New System.Drawing.Point(324, 134)
        Me.cmdSelCrgTodos.Name = "cmdSelCrgTodos"
        Me.cmdSelCrgTodos.Size = New System.Drawing.Size(109, 23)
        Me.cmdSelCrgTodos.TabIndex = 32
        Me.cmdSelCrgTodos.Text = "&Seleciona Todos"
        Me.cmdSelCrgTodos.UseVisualStyleBackColor = False
        '
        'lstCargo
        '
        Me.lstCargo.CheckOnClick = True
        Me.lstCargo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstCargo.ItemDataValues = "lstCargo\r0"
        Me.lstCargo.Location = New System.Drawing.Point(8, 32)
        Me.lstCargo.Name = "lstCargo"
        Me.lstCargo.Size = New System.Drawing.Size(305, 154)
        Me.lstCargo.TabIndex = 31
        '
        'LblCargos
        '
        Me.LblCargos.BackColor = System.Drawing.SystemColors.Control
        Me.LblCargos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblCargos.ForeColor = System.Drawing.Color.Blue
        Me.LblCargos.Location = New System.Drawing.Point(8, 16)
        Me.LblCargos.Name = "LblCargos"
        Me.LblCargos.Size = New System.Drawing.Size(177, 17)
        Me.LblCargos.TabIndex = 67
        Me.LblCargos.Text = "Empresa - Código - Descrição"
        '
        'SSTab1_TabPage4
        '
        Me.SSTab1_TabPage4.BackColor = System.Drawing.SystemColors.Control
        Me.SSTab1_TabPage4.Controls.Add(Me.cmdDesmLotacTodos)
        Me.SSTab1_TabPage4.Controls.Add(Me.cmdSelLotacTodos)
        Me.SSTab1_TabPage4.Controls.Add(Me.lstLotac)
        Me.SSTab1_TabPage4.Controls.Add(Me.LblLotacao)
        Me.SSTab1_TabPage4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab1_TabPage4.Location = New System.Drawing.Point(4, 24)
        Me.SSTab1_TabPage4.Name = "SSTab1_TabPage4"
        Me.SSTab1_TabPage4.Size = New System.Drawing.Size(513, 229)
        Me.SSTab1_TabPage4.TabIndex = 4
        Me.SSTab1_TabPage4.Text = "Lotações"
        '
        'cmdDesmLotacTodos
        '
        Me.cmdDesmLotacTodos.BackColor = System.Drawing.SystemColors.Control
        Me.cmdDesmLotacTodos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDesmLotacTodos.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDesmLotacTodos.Location = New System.Drawing.Point(324, 163)
        Me.cmdDesmLotacTodos.Name = "cmdDesmLotacTodos"
        Me.cmdDesmLotacTodos.Size = New System.Drawing.Size(109, 23)
        Me.cmdDesmLotacTodos.TabIndex = 30
        Me.cmdDesmLotacTodos.Text = "&Desmarca Todos"
        Me.cmdDesmLotacTodos.UseVisualStyleBackColor = False
        '
        'cmdSelLotacTodos
        '
        Me.cmdSelLotacTodos.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSelLotacTodos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSelLotacTodos.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSelLotacTodos.Location = New System.Drawing.Point(324, 134)
        Me.cmdSelLotacTodos.Name = "cmdSelLotacTodos"
        Me.cmdSelLotacTodos.Size = New System.Drawing.Size(109, 23)
        Me.cmdSelLotacTodos.TabIndex = 29
        Me.cmdSelLotacTodos.Text = "&Seleciona Todos"
        Me.cmdSelLotacTodos.UseVisualStyleBackColor = False
        '
        'lstLotac
        '
        Me.lstLotac.CheckOnClick = True
        Me.lstLotac.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstLotac.ItemDataValues = "lstLotac\r0"
        Me.lstLotac.Location = New System.Drawing.Point(8, 32)
        Me.lstLotac.Name = "lstLotac"
        Me.lstLotac.Size = New System.Drawing.Size(305, 154)
        Me.lstLotac.TabIndex = 28
        '
        'LblLotacao
        '
        Me.LblLotacao.BackColor = System.Drawing.SystemColors.Control
        Me.LblLotacao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblLotacao.ForeColor = System.Drawing.Color.Blue
        Me.LblLotacao.Location = New System.Drawing.Point(8, 16)
        Me.LblLotacao.Name = "LblLotacao"
        Me.LblLotacao.Size = New System.Drawing.Size(177, 17)
        Me.LblLotacao.TabIndex = 68
        Me.LblLotacao.Text = "Empresa - Código - Descrição"
        '
        'SSTab1_TabPage5
        '
        Me.SSTab1_TabPage5.BackColor = System.Drawing.SystemColors.Control
        Me.SSTab1_TabPage5.Controls.Add(Me.lstTpPess)
        Me.SSTab1_TabPage5.Controls.Add(Me.cmdDesmTpPess)
        Me.SSTab1_TabPage5.Controls.Add(Me.cmdSelTpPess)
        Me.SSTab1_TabPage5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab1_TabPage5.Location = New System.Drawing.Point(4, 24)
        Me.SSTab1_TabPage5.Name = "SSTab1_TabPage5"
        Me.SSTab1_TabPage5.Size = New System.Drawing.Size(513, 229)
        Me.SSTab1_TabPage5.TabIndex = 5
        Me.SSTab1_TabPage5.Text = "Tipos de Pessoa"
        '
        'lstTpPess
        '
        Me.lstTpPess.CheckOnClick = True
        Me.lstTpPess.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstTpPess.ItemDataValues = "lstTpPess\r0"
        Me.lstTpPess.Location = New System.Drawing.Point(8, 24)
        Me.lstTpPess.Name = "lstTpPess"
        Me.lstTpPess.Size = New System.Drawing.Size(305, 169)
        Me.lstTpPess.TabIndex = 27
        '
        'cmdDesmTpPess
        '
        Me.cmdDesmTpPess.BackColor = System.Drawing.SystemColors.Control
        Me.cmdDesmTpPess.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDesmTpPess.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDesmTpPess.Location = New System.Drawing.Point(324, 171)
        Me.cmdDesmTpPess.Name = "cmdDesmTpPess"
        Me.cmdDesmTpPess.Size = New System.Drawing.Size(109, 23)
        Me.cmdDesmTpPess.TabIndex = 26
        Me.cmdDesmTpPess.Text = "&Desmarca Todos"
        Me.cmdDesmTpPess.UseVisualStyleBackColor = False
        '
        'cmdSelTpPess
        '
        Me.cmdSelTpPess.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSelTpPess.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSelTpPess.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSelTpPess.Location = New System.Drawing.Point(324, 142)
        Me.cmdSelTpPess.Name = "cmdSelTpPess"
        Me.cmdSelTpPess.Size = New System.Drawing.Size(109, 23)
        Me.cmdSelTpPess.TabIndex = 25
        Me.cmdSelTpPess.Text = "&Seleciona Todos"
        Me.cmdSelTpPess.UseVisualStyleBackColor = False
        '
        'SSTab1_TabPage6
        '
        Me.SSTab1_TabPage6.BackColor = System.Drawing.SystemColors.Control
        Me.SSTab1_TabPage6.Controls.Add(Me.CmdDesTodos)
        Me.SSTab1_TabPage6.Controls.Add(Me.CmdSelTodos)
        Me.SSTab1_TabPage6.Controls.Add(Me.lstTpFolha)
        Me.SSTab1_TabPage6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab1_TabPage6.Location = New System.Drawing.Point(4, 24)
        Me.SSTab1_TabPage6.Name = "SSTab1_TabPage6"
        Me.SSTab1_TabPage6.Size = New System.Drawing.Size(513, 229)
        Me.SSTab1_TabPage6.TabIndex = 6
        Me.SSTab1_TabPage6.Text = "Tipos de Folha"
        '
        'CmdDesTodos
        '
        Me.CmdDesTodos.BackColor = System.Drawing.SystemColors.Control
        Me.CmdDesTodos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdDesTodos.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdDesTodos.Location = New System.Drawing.Point(324, 171)
        Me.CmdDesTodos.Name = "CmdDesTodos"
        Me.CmdDesTodos.Size = New System.Drawing.Size(109, 23)
        Me.CmdDesTodos.TabIndex = 24
        Me.CmdDesTodos.Text = "&Desmarca Todos"
        Me.CmdDesTodos.UseVisualStyleBackColor = False
        '
        'CmdSelTodos
        '
        Me.CmdSelTodos.BackColor = System.Drawing.SystemColors.Control
        Me.CmdSelTodos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdSelTodos.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdSelTodos.Location = New System.Drawing.Point(324, 142)
        Me.CmdSelTodos.Name = "CmdSelTodos"
        Me.CmdSelTodos.Size = New System.Drawing.Size(109, 23)
        Me.CmdSelTodos.TabIndex = 23
        Me.CmdSelTodos.Text = "&Seleciona Todos"
        Me.CmdSelTodos.UseVisualStyleBackColor = False
        '
        'lstTpFolha
        '
        Me.lstTpFolha.CheckOnClick = True
        Me.lstTpFolha.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstTpFolha.Location = New System.Drawing.Point(8, 24)
        Me.lstTpFolha.Name = "lstTpFolha"
        Me.lstTpFolha.Size = New System.Drawing.Size(305, 169)
        Me.lstTpFolha.TabIndex = 22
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
        Me.SSTab1_TabPage7.Size = New System.Drawing.Size(513, 209)
        Me.SSTab1_TabPage7.TabIndex = 7
        Me.SSTab1_TabPage7.Text = "Colaborador"
        '
        'CRMATR1
        '
        Me.CRMATR1.BackColor = System.Drawing.SystemColors.Control
        Me.CRMATR1.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.CRMATR1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CRMATR1.Location = New System.Drawing.Point(8, 56)
        Me.CRMATR1.MaximumSize = New System.Drawing.Size(694, 98)
        Me.CRMATR1.MinimumSize = New System.Drawing.Size(414, 76)
        Me.CRMATR1.Name = "CRMATR1"
        Me.CRMATR1.ScaleMode = VBLibrary.VBRUN.ScaleModeConstants.vbPixels
        Me.CRMATR1.Size = New System.Drawing.Size(490, 76)
        Me.CRMATR1.TabIndex = 19
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.SystemColors.Control
        Me.Label11.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(8, 44)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(126, 15)
        Me.Label11.TabIndex = 21
        Me.Label11.Text = "Colaborador Específico"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.SystemColors.Control
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Blue
        Me.Label12.Location = New System.Drawing.Point(8, 145)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(407, 13)
        Me.Label12.TabIndex = 20
        Me.Label12.Text = "Geração da exportação da ficha financeira somente para o colaborador selecionado."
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
        Me.SSTab1_TabPage8.Size = New System.Drawing.Size(513, 209)
        Me.SSTab1_TabPage8.TabIndex = 8
        Me.SSTab1_TabPage8.Text = "Time"
        '
        'lstTime
        '
        Me.lstTime.CheckOnClick = True
        Me.lstTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstTime.ItemDataValues = "lstTime\r0"
        Me.lstTime.Location = New System.Drawing.Point(8, 24)
        Me.lstTime.Name = "lstTime"
        Me.lstTime.Size = New System.Drawing.Size(305, 169)
        Me.lstTime.TabIndex = 62
        '
        'cmdSelTimeTodos
        '
        Me.cmdSelTimeTodos.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSelTimeTodos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSelTimeTodos.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSelTimeTodos.Location = New System.Drawing.Point(324, 142)
        Me.cmdSelTimeTodos.Name = "cmdSelTimeTodos"
        Me.cmdSelTimeTodos.Size = New System.Drawing.Size(109, 23)
        Me.cmdSelTimeTodos.TabIndex = 61
        Me.cmdSelTimeTodos.Text = "&Seleciona Todos"
        Me.cmdSelTimeTodos.UseVisualStyleBackColor = False
        '
        'cmdDesmTimeTodos
        '
        Me.cmdDesmTimeTodos.BackColor = System.Drawing.SystemColors.Control
        Me.cmdDesmTimeTodos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDesmTimeTodos.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDesmTimeTodos.Location = New System.Drawing.Point(324, 171)
        Me.cmdDesmTimeTodos.Name = "cmdDesmTimeTodos"
        Me.cmdDesmTimeTodos.Size = New System.Drawing.Size(109, 23)
        Me.cmdDesmTimeTodos.TabIndex = 60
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
        Me.SSTab1_TabPage9.Size = New System.Drawing.Size(513, 209)
        Me.SSTab1_TabPage9.TabIndex = 9
        Me.SSTab1_TabPage9.Text = "Cód. de Recebimento"
        '
        'lstCodReceb
        '
        Me.lstCodReceb.CheckOnClick = True
        Me.lstCodReceb.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstCodReceb.ItemDataValues = "lstCodReceb\r0"
        Me.lstCodReceb.Location = New System.Drawing.Point(8, 24)
        Me.lstCodReceb.Name = "lstCodReceb"
        Me.lstCodReceb.Size = New System.Drawing.Size(305, 169)
        Me.lstCodReceb.TabIndex = 65
        '
        'cmdSelCodRecebTodos
        '
        Me.cmdSelCodRecebTodos.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSelCodRecebTodos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSelCodRecebTodos.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSelCodRecebTodos.Location = New System.Drawing.Point(324, 142)
        Me.cmdSelCodRecebTodos.Name = "cmdSelCodRecebTodos"
        Me.cmdSelCodRecebTodos.Size = New System.Drawing.Size(109, 23)
        Me.cmdSelCodRecebTodos.TabIndex = 64
        Me.cmdSelCodRecebTodos.Text = "&Seleciona Todos"
        Me.cmdSelCodRecebTodos.UseVisualStyleBackColor = False
        '
        'cmdDesmCodRecebTodos
        '
        Me.cmdDesmCodRecebTodos.BackColor = System.Drawing.SystemColors.Control
        Me.cmdDesmCodRecebTodos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDesmCodRecebTodos.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDesmCodRecebTodos.Location = New System.Drawing.Point(324, 171)
        Me.cmdDesmCodRecebTodos.Name = "cmdDesmCodRecebTodos"
        Me.cmdDesmCodRecebTodos.Size = New System.Drawing.Size(109, 23)
        Me.cmdDesmCodRecebTodos.TabIndex = 63
        Me.cmdDesmCodRecebTodos.Text = "&Desmarca Todos"
        Me.cmdDesmCodRecebTodos.UseVisualStyleBackColor = False
        '
        'cmdGerar_000
        '
        Me.cmdGerar_000.BackColor = System.Drawing.SystemColors.Control
        Me.cmdGerar_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdGerar_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdGerar_000.Location = New System.Drawing.Point(364, 464)
        Me.cmdGerar_000.Name = "cmdGerar_000"
        Me.cmdGerar_000.Size = New System.Drawing.Size(160, 23)
        Me.cmdGerar_000.TabIndex = 3
        Me.cmdGerar_000.Text = "&Exporta Ficha Financeira"
        Me.cmdGerar_000.UseVisualStyleBackColor = False
        '
        'CRTBAR1
        '
        Me.CRTBAR1.Align = VBLibrary.VBRUN.AlignConstants.vbAlignTop
        Me.CRTBAR1.BackColor = System.Drawing.SystemColors.Control
        Me.CRTBAR1.Dock = System.Windows.Forms.DockStyle.Top
        Me.CRTBAR1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CRTBAR1.Location = New System.Drawing.Point(0, 69)
        Me.CRTBAR1.Name = "CRTBAR1"
        Me.CRTBAR1.Size = New System.Drawing.Size(544, 39)
        Me.CRTBAR1.TabIndex = 8
        '
        'PL1
        '
        Me.PL1.BackColor = System.Drawing.SystemColors.Control
        Me.PL1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PL1.InvisibleAtRuntime = True
        Me.PL1.KeyPreview = True
        Me.PL1.Location = New System.Drawing.Point(336, 424)
        Me.PL1.Name = "PL1"
        Me.PL1.Size = New System.Drawing.Size(22, 22)
        Me.PL1.TabIndex = 19
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.SystemColors.Control
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Blue
        Me.Label10.Location = New System.Drawing.Point(8, 488)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(521, 30)
        Me.Label10.TabIndex = 17
        Me.Label10.Text = "O centro de custo só tem sentido ser incluído, se o mapeamento de lotação e centr" & _
            "o de custo for de 1 para 1, ou seja, para cada lotação corresponte apenas 1 cent" & _
            "ro de custo."
        '
        'f76ExpFichaFinancNew
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BorderStyle = VBLibrary.VBRUN.FormBorderStyleConstants.vbFixedDialog
        Me.ClientSize = New System.Drawing.Size(544, 531)
        Me.Controls.Add(Me.CRTBAR1)
        Me.Controls.Add(Me.Picture1)
        Me.Controls.Add(Me.chkInibeDataPagamento)
        Me.Controls.Add(Me.chkIncluiCC)
        Me.Controls.Add(Me.cmdGerar_001)
        Me.Controls.Add(Me.Frame6)
        Me.Controls.Add(Me.Frame5)
        Me.Controls.Add(Me.SSTab1)
        Me.Controls.Add(Me.cmdGerar_000)
        Me.Controls.Add(Me.PL1)
        Me.Controls.Add(Me.Label10)
        Me.HelpContextID = 60400000
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaxButton = False
        Me.MDIChild = True
        Me.MinButton = False
        Me.MinimizeBox = False
        Me.Name = "f76ExpFichaFinancNew"
        Me.ScaleMode = VBLibrary.VBRUN.ScaleModeConstants.vbPixels
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Relatórios"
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
        Me.SSTab1_TabPage7.ResumeLayout(False)
        Me.SSTab1_TabPage7.PerformLayout()
        CType(Me.CRMATR1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SSTab1_TabPage8.ResumeLayout(False)
        Me.SSTab1_TabPage9.ResumeLayout(False)
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PL1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
#End Region
End Class
