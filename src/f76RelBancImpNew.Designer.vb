Partial Class f76RelBancImpNew
	Inherits VBLibrary.VB6Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f76RelBancImpNew))
		Me.frQbrFilial = New VBLibrary.VB6Frame()
		Me.chkQbrFilial = New VBLibrary.VB6CheckBox()
		Me.frEmissaoGeral = New VBLibrary.VB6Frame()
		Me.chkEmissaoGeral = New VBLibrary.VB6CheckBox()
		Me.SSTab3 = New VBLibrary.VB6SSTab()
		Me.SSTab3_TabPage0 = New System.Windows.Forms.TabPage()
		Me.frBancos = New VBLibrary.VB6Frame()
		Me.SSTab1 = New VBLibrary.VB6SSTab()
		Me.SSTab1_TabPage0 = New System.Windows.Forms.TabPage()
		Me.lstBancos = New VBLibrary.VB6ListBox()
		Me.cmdDesmTodos = New VBLibrary.VB6CommandButton()
		Me.cmdSelTodos = New VBLibrary.VB6CommandButton()
		Me.Label18 = New VBLibrary.VB6Label()
		Me.SSTab1_TabPage1 = New System.Windows.Forms.TabPage()
		Me.lstDifBancos = New VBLibrary.VB6ListBox()
		Me.Label19 = New VBLibrary.VB6Label()
		Me.cmdSelDifTodos = New VBLibrary.VB6CommandButton()
		Me.cmdDesmDifTodos = New VBLibrary.VB6CommandButton()
		Me.frOpQbrSA = New VBLibrary.VB6Frame()
		Me.OptAb_001 = New VBLibrary.VB6OptionButton()
		Me.OpSA_000 = New VBLibrary.VB6OptionButton()
		Me.frQbrPagAgencia = New VBLibrary.VB6Frame()
		Me.chkQbrPagAgencia = New VBLibrary.VB6CheckBox()
		Me.Frame3 = New VBLibrary.VB6Frame()
		Me.cbFilial = New VBLibrary.VB6ComboBox()
		Me.Label7 = New VBLibrary.VB6Label()
		Me.Frame1 = New VBLibrary.VB6Frame()
		Me.opTpBanco_000 = New VBLibrary.VB6OptionButton()
		Me.opTpBanco_001 = New VBLibrary.VB6OptionButton()
		Me.opTpBanco_002 = New VBLibrary.VB6OptionButton()
		Me.Frame2 = New VBLibrary.VB6Frame()
		Me.chkGpsEsp = New VBLibrary.VB6CheckBox()
		Me.txCodGRPS = New VBLibrary.VB6TextBox()
		Me.cmdPLst_000 = New VBLibrary.VB6CommandButton()
		Me.lblGPS = New VBLibrary.VB6Label()
		Me.frOpQbrPrg = New VBLibrary.VB6Frame()
		Me.opRes_002 = New VBLibrary.VB6OptionButton()
		Me.opRes_001 = New VBLibrary.VB6OptionButton()
		Me.opRes_000 = New VBLibrary.VB6OptionButton()
		Me.frPgCx = New VBLibrary.VB6Frame()
		Me.opPgCx_000 = New VBLibrary.VB6OptionButton()
		Me.opPgCx_001 = New VBLibrary.VB6OptionButton()
		Me.Label3 = New VBLibrary.VB6Label()
		Me.SSTab3_TabPage1 = New System.Windows.Forms.TabPage()
		Me.chkQbrPagLot = New VBLibrary.VB6CheckBox()
		Me.Frame7 = New VBLibrary.VB6Frame()
		Me.OpSAGr_001 = New VBLibrary.VB6OptionButton()
		Me.OpSAGr_000 = New VBLibrary.VB6OptionButton()
		Me.Frame5 = New VBLibrary.VB6Frame()
		Me.opResGr_000 = New VBLibrary.VB6OptionButton()
		Me.opResGr_001 = New VBLibrary.VB6OptionButton()
		Me.opResGr_002 = New VBLibrary.VB6OptionButton()
		Me.Frame4 = New VBLibrary.VB6Frame()
		Me.cmdPLst_004 = New VBLibrary.VB6CommandButton()
		Me.txGrupoBancos = New VBLibrary.VB6TextBox()
		Me.SSTab4 = New VBLibrary.VB6SSTab()
		Me.SSTab4_TabPage0 = New System.Windows.Forms.TabPage()
		Me.cmdDesmFilTodos = New VBLibrary.VB6CommandButton()
		Me.cmdSelFilTodos = New VBLibrary.VB6CommandButton()
		Me.lstFilial = New VBLibrary.VB6CheckedListBox()
		Me.SSTab4_TabPage1 = New System.Windows.Forms.TabPage()
		Me.lstLotac = New VBLibrary.VB6CheckedListBox()
		Me.cmdSelLotacTodos = New VBLibrary.VB6CommandButton()
		Me.cmdDesmLotacTodos = New VBLibrary.VB6CommandButton()
		Me.SSTab4_TabPage2 = New System.Windows.Forms.TabPage()
		Me.lstTpPess = New VBLibrary.VB6CheckedListBox()
		Me.cmdSelTpPess = New VBLibrary.VB6CommandButton()
		Me.cmdDesmTpPess = New VBLibrary.VB6CommandButton()
		Me.Picture1 = New VBLibrary.VB6PictureBox()
		Me.Label20 = New VBLibrary.VB6Label()
		Me.Label21 = New VBLibrary.VB6Label()
		Me.frSelec = New VBLibrary.VB6Frame()
		Me.opSelDatas_001 = New VBLibrary.VB6OptionButton()
		Me.opSelDatas_000 = New VBLibrary.VB6OptionButton()
		Me.frDatas = New VBLibrary.VB6Frame()
		Me.txeDataInicio = New VBLibrary.VB6MaskEdBox()
		Me.txeDataFinal = New VBLibrary.VB6MaskEdBox()
		Me.Label1 = New VBLibrary.VB6Label()
		Me.Label4 = New VBLibrary.VB6Label()
		Me.PL1 = New CRPLst80.PL()
		Me.CRTBAR1 = New CRToolBar80.CRTBAR()
		Me.frQbrFilial.SuspendLayout()
		Me.frEmissaoGeral.SuspendLayout()
		CType(Me.SSTab3, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SSTab3.SuspendLayout()
		Me.SSTab3_TabPage0.SuspendLayout()
		Me.frBancos.SuspendLayout()
		CType(Me.SSTab1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SSTab1.SuspendLayout()
		Me.SSTab1_TabPage0.SuspendLayout()
		Me.SSTab1_TabPage1.SuspendLayout()
		Me.frOpQbrSA.SuspendLayout()
		Me.frQbrPagAgencia.SuspendLayout()
		Me.Frame3.SuspendLayout()
		Me.Frame1.SuspendLayout()
		Me.Frame2.SuspendLayout()
		Me.frOpQbrPrg.SuspendLayout()
		Me.frPgCx.SuspendLayout()
		Me.SSTab3_TabPage1.SuspendLayout()
		Me.Frame7.SuspendLayout()
		Me.Frame5.SuspendLayout()
		Me.Frame4.SuspendLayout()
		CType(Me.SSTab4, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SSTab4.SuspendLayout()
		Me.SSTab4_TabPage0.SuspendLayout()
		Me.SSTab4_TabPage1.SuspendLayout()
		Me.SSTab4_TabPage2.SuspendLayout()
		CType(Me.Picture1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.Picture1.SuspendLayout()
		Me.frSelec.SuspendLayout()
		Me.frDatas.SuspendLayout()
		CType(Me.PL1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'frQbrFilial
		'
		Me.frQbrFilial.BackColor = System.Drawing.SystemColors.Control
		Me.frQbrFilial.Controls.Add(Me.chkQbrFilial)
		Me.frQbrFilial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.frQbrFilial.ForeColor = System.Drawing.SystemColors.ControlText
		Me.frQbrFilial.Location = New System.Drawing.Point(244, 554)
		Me.frQbrFilial.Name = "frQbrFilial"
		Me.frQbrFilial.Size = New System.Drawing.Size(149, 29)
		Me.frQbrFilial.TabIndex = 102
		Me.frQbrFilial.TabStop = False
		'
		'chkQbrFilial
		'
		Me.chkQbrFilial.BackColor = System.Drawing.SystemColors.Control
		Me.chkQbrFilial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkQbrFilial.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkQbrFilial.Location = New System.Drawing.Point(11, 9)
		Me.chkQbrFilial.Name = "chkQbrFilial"
		Me.chkQbrFilial.Size = New System.Drawing.Size(125, 15)
		Me.chkQbrFilial.TabIndex = 96
		Me.chkQbrFilial.Text = "Quebra por Filial"
		Me.ToolTip1.SetToolTip(Me.chkQbrFilial, "Emissão de todas as empresas com os mesmos parâmetros de cálculo.")
		Me.chkQbrFilial.UseVisualStyleBackColor = False
		'
		'frEmissaoGeral
		'
		Me.frEmissaoGeral.BackColor = System.Drawing.SystemColors.Control
		Me.frEmissaoGeral.Controls.Add(Me.chkEmissaoGeral)
		Me.frEmissaoGeral.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.frEmissaoGeral.ForeColor = System.Drawing.SystemColors.ControlText
		Me.frEmissaoGeral.Location = New System.Drawing.Point(8, 554)
		Me.frEmissaoGeral.Name = "frEmissaoGeral"
		Me.frEmissaoGeral.Size = New System.Drawing.Size(229, 29)
		Me.frEmissaoGeral.TabIndex = 100
		Me.frEmissaoGeral.TabStop = False
		'
		'chkEmissaoGeral
		'
		Me.chkEmissaoGeral.BackColor = System.Drawing.SystemColors.Control
		Me.chkEmissaoGeral.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkEmissaoGeral.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkEmissaoGeral.Location = New System.Drawing.Point(12, 9)
		Me.chkEmissaoGeral.Name = "chkEmissaoGeral"
		Me.chkEmissaoGeral.Size = New System.Drawing.Size(205, 16)
		Me.chkEmissaoGeral.TabIndex = 101
		Me.chkEmissaoGeral.Text = "Emissão Geral (Todas as empresas)"
		Me.ToolTip1.SetToolTip(Me.chkEmissaoGeral, "Emissão de todas as empresas com os mesmos parâmetros de cálculo.")
		Me.chkEmissaoGeral.UseVisualStyleBackColor = False
		'
		'SSTab3
		'
		Me.SSTab3.Controls.Add(Me.SSTab3_TabPage0)
		Me.SSTab3.Controls.Add(Me.SSTab3_TabPage1)
		Me.SSTab3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.SSTab3.ItemSize = New System.Drawing.Size(62, 20)
		Me.SSTab3.Location = New System.Drawing.Point(8, 84)
		Me.SSTab3.Multiline = True
		Me.SSTab3.Name = "SSTab3"
		Me.SSTab3.SelectedIndex = 0
		Me.SSTab3.ShowToolTips = True
		Me.SSTab3.Size = New System.Drawing.Size(388, 432)
		Me.SSTab3.SizeMode = System.Windows.Forms.TabSizeMode.FillToRight
		Me.SSTab3.Tab = 0
		Me.SSTab3.TabCaptionAlignment = System.Drawing.StringAlignment.Center
		Me.SSTab3.TabIndex = 11
		Me.SSTab3.TabMaxWidth = 0.0!
		'
		'SSTab3_TabPage0
		'
		Me.SSTab3_TabPage0.BackColor = System.Drawing.SystemColors.Control
		Me.SSTab3_TabPage0.Controls.Add(Me.frBancos)
		Me.SSTab3_TabPage0.Controls.Add(Me.frOpQbrSA)
		Me.SSTab3_TabPage0.Controls.Add(Me.frQbrPagAgencia)
		Me.SSTab3_TabPage0.Controls.Add(Me.Frame3)
		Me.SSTab3_TabPage0.Controls.Add(Me.Frame1)
		Me.SSTab3_TabPage0.Controls.Add(Me.Frame2)
		Me.SSTab3_TabPage0.Controls.Add(Me.frOpQbrPrg)
		Me.SSTab3_TabPage0.Controls.Add(Me.frPgCx)
		Me.SSTab3_TabPage0.Controls.Add(Me.Label3)
		Me.SSTab3_TabPage0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.SSTab3_TabPage0.Location = New System.Drawing.Point(4, 24)
		Me.SSTab3_TabPage0.Name = "SSTab3_TabPage0"
		Me.SSTab3_TabPage0.Size = New System.Drawing.Size(380, 404)
		Me.SSTab3_TabPage0.TabIndex = 0
		Me.SSTab3_TabPage0.Text = "Relação de Créditos e Líquidos"
		'
		'frBancos
		'
		Me.frBancos.BackColor = System.Drawing.SystemColors.Control
		Me.frBancos.Controls.Add(Me.SSTab1)
		Me.frBancos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.frBancos.ForeColor = System.Drawing.SystemColors.ControlText
		Me.frBancos.Location = New System.Drawing.Point(12, 128)
		Me.frBancos.Name = "frBancos"
		Me.frBancos.Size = New System.Drawing.Size(357, 216)
		Me.frBancos.TabIndex = 24
		Me.frBancos.TabStop = False
		Me.frBancos.Text = "Escolha uma das duas formas de seleção"
		'
		'SSTab1
		'
		Me.SSTab1.Controls.Add(Me.SSTab1_TabPage0)
		Me.SSTab1.Controls.Add(Me.SSTab1_TabPage1)
		Me.SSTab1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.SSTab1.ItemSize = New System.Drawing.Size(62, 20)
		Me.SSTab1.Location = New System.Drawing.Point(12, 16)
		Me.SSTab1.Multiline = True
		Me.SSTab1.Name = "SSTab1"
		Me.SSTab1.SelectedIndex = 0
		Me.SSTab1.ShowToolTips = True
		Me.SSTab1.Size = New System.Drawing.Size(334, 194)
		Me.SSTab1.SizeMode = System.Windows.Forms.TabSizeMode.FillToRight
		Me.SSTab1.Tab = 0
		Me.SSTab1.TabCaptionAlignment = System.Drawing.StringAlignment.Center
		Me.SSTab1.TabIndex = 25
		Me.SSTab1.TabMaxWidth = 0.0!
		'
		'SSTab1_TabPage0
		'
		Me.SSTab1_TabPage0.BackColor = System.Drawing.SystemColors.Control
		Me.SSTab1_TabPage0.Controls.Add(Me.lstBancos)
		Me.SSTab1_TabPage0.Controls.Add(Me.cmdDesmTodos)
		Me.SSTab1_TabPage0.Controls.Add(Me.cmdSelTodos)
		Me.SSTab1_TabPage0.Controls.Add(Me.Label18)
		Me.SSTab1_TabPage0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.SSTab1_TabPage0.Location = New System.Drawing.Point(4, 24)
		Me.SSTab1_TabPage0.Name = "SSTab1_TabPage0"
		Me.SSTab1_TabPage0.Size = New System.Drawing.Size(326, 166)
		Me.SSTab1_TabPage0.TabIndex = 0
		Me.SSTab1_TabPage0.Text = "Bancos/Agências"
		'
		'lstBancos
		'
		Me.lstBancos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lstBancos.Location = New System.Drawing.Point(8, 16)
		Me.lstBancos.Name = "lstBancos"
		Me.lstBancos.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
		Me.lstBancos.Size = New System.Drawing.Size(311, 121)
		Me.lstBancos.Sorted = True
		Me.lstBancos.TabIndex = 29
		'
		'cmdDesmTodos
		'
		Me.cmdDesmTodos.BackColor = System.Drawing.SystemColors.Control
		Me.cmdDesmTodos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdDesmTodos.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdDesmTodos.Location = New System.Drawing.Point(172, 140)
		Me.cmdDesmTodos.Name = "cmdDesmTodos"
		Me.cmdDesmTodos.Size = New System.Drawing.Size(109, 22)
		Me.cmdDesmTodos.TabIndex = 31
		Me.cmdDesmTodos.Text = "&Desmarca Todos"
		Me.cmdDesmTodos.UseVisualStyleBackColor = False
		'
		'cmdSelTodos
		'
		Me.cmdSelTodos.BackColor = System.Drawing.SystemColors.Control
		Me.cmdSelTodos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdSelTodos.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdSelTodos.Location = New System.Drawing.Point(48, 140)
		Me.cmdSelTodos.Name = "cmdSelTodos"
		Me.cmdSelTodos.Size = New System.Drawing.Size(109, 22)
		Me.cmdSelTodos.TabIndex = 30
		Me.cmdSelTodos.Text = "&Seleciona Todos"
		Me.cmdSelTodos.UseVisualStyleBackColor = False
		'
		'Label18
		'
		Me.Label18.AutoSize = True
		Me.Label18.BackColor = System.Drawing.SystemColors.Control
		Me.Label18.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
		Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label18.ForeColor = System.Drawing.Color.Blue
		Me.Label18.Location = New System.Drawing.Point(5, 0)
		Me.Label18.Name = "Label18"
		Me.Label18.Size = New System.Drawing.Size(279, 13)
		Me.Label18.TabIndex = 64
		Me.Label18.Text = "Lista de todos os códigos de banco/agência cadastrados"
		'
		'SSTab1_TabPage1
		'
		Me.SSTab1_TabPage1.BackColor = System.Drawing.SystemColors.Control
		Me.SSTab1_TabPage1.Controls.Add(Me.lstDifBancos)
		Me.SSTab1_TabPage1.Controls.Add(Me.Label19)
		Me.SSTab1_TabPage1.Controls.Add(Me.cmdSelDifTodos)
		Me.SSTab1_TabPage1.Controls.Add(Me.cmdDesmDifTodos)
		Me.SSTab1_TabPage1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.SSTab1_TabPage1.Location = New System.Drawing.Point(4, 24)
		Me.SSTab1_TabPage1.Name = "SSTab1_TabPage1"
		Me.SSTab1_TabPage1.Size = New System.Drawing.Size(326, 166)
		Me.SSTab1_TabPage1.TabIndex = 1
		Me.SSTab1_TabPage1.Text = "Bancos"
		'
		'lstDifBancos
		'
		Me.lstDifBancos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lstDifBancos.Location = New System.Drawing.Point(8, 16)
		Me.lstDifBancos.Name = "lstDifBancos"
		Me.lstDifBancos.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
		Me.lstDifBancos.Size = New System.Drawing.Size(311, 121)
		Me.lstDifBancos.Sorted = True
		Me.lstDifBancos.TabIndex = 26
		'
		'Label19
		'
		Me.Label19.AutoSize = True
		Me.Label19.BackColor = System.Drawing.SystemColors.Control
		Me.Label19.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
		Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label19.ForeColor = System.Drawing.Color.Blue
		Me.Label19.Location = New System.Drawing.Point(5, 0)
		Me.Label19.Name = "Label19"
		Me.Label19.Size = New System.Drawing.Size(293, 13)
		Me.Label19.TabIndex = 63
		Me.Label19.Text = "Lista dos diferentes números oficiais de bancos cadastrados."
		'
		'cmdSelDifTodos
		'
		Me.cmdSelDifTodos.BackColor = System.Drawing.SystemColors.Control
		Me.cmdSelDifTodos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdSelDifTodos.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdSelDifTodos.Location = New System.Drawing.Point(48, 140)
		Me.cmdSelDifTodos.Name = "cmdSelDifTodos"
		Me.cmdSelDifTodos.Size = New System.Drawing.Size(109, 23)
		Me.cmdSelDifTodos.TabIndex = 27
		Me.cmdSelDifTodos.Text = "&Seleciona Todos"
		Me.cmdSelDifTodos.UseVisualStyleBackColor = False
		'
		'cmdDesmDifTodos
		'
		Me.cmdDesmDifTodos.BackColor = System.Drawing.SystemColors.Control
		Me.cmdDesmDifTodos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdDesmDifTodos.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdDesmDifTodos.Location = New System.Drawing.Point(172, 140)
		Me.cmdDesmDifTodos.Name = "cmdDesmDifTodos"
		Me.cmdDesmDifTodos.Size = New System.Drawing.Size(109, 23)
		Me.cmdDesmDifTodos.TabIndex = 28
		Me.cmdDesmDifTodos.Text = "&Desmarca Todos"
		Me.cmdDesmDifTodos.UseVisualStyleBackColor = False
		'
		'frOpQbrSA
		'
		Me.frOpQbrSA.BackColor = System.Drawing.SystemColors.Control
		Me.frOpQbrSA.Controls.Add(Me.OptAb_001)
		Me.frOpQbrSA.Controls.Add(Me.OpSA_000)
		Me.frOpQbrSA.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.frOpQbrSA.ForeColor = System.Drawing.SystemColors.ControlText
		Me.frOpQbrSA.Location = New System.Drawing.Point(12, 340)
		Me.frOpQbrSA.Name = "frOpQbrSA"
		Me.frOpQbrSA.Size = New System.Drawing.Size(357, 29)
		Me.frOpQbrSA.TabIndex = 67
		Me.frOpQbrSA.TabStop = False
		'
		'OptAb_001
		'
		Me.OptAb_001.BackColor = System.Drawing.SystemColors.Control
		Me.OptAb_001.Checked = True
		Me.OptAb_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.OptAb_001.ForeColor = System.Drawing.SystemColors.ControlText
		Me.OptAb_001.Location = New System.Drawing.Point(196, 9)
		Me.OptAb_001.Name = "OptAb_001"
		Me.OptAb_001.Size = New System.Drawing.Size(103, 16)
		Me.OptAb_001.TabIndex = 69
		Me.OptAb_001.TabStop = True
		Me.OptAb_001.Text = "Analítico"
		Me.OptAb_001.UseVisualStyleBackColor = False
		'
		'OpSA_000
		'
		Me.OpSA_000.BackColor = System.Drawing.SystemColors.Control
		Me.OpSA_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.OpSA_000.ForeColor = System.Drawing.SystemColors.ControlText
		Me.OpSA_000.Location = New System.Drawing.Point(12, 9)
		Me.OpSA_000.Name = "OpSA_000"
		Me.OpSA_000.Size = New System.Drawing.Size(91, 16)
		Me.OpSA_000.TabIndex = 68
		Me.OpSA_000.TabStop = True
		Me.OpSA_000.Text = "Sintético"
		Me.OpSA_000.UseVisualStyleBackColor = False
		'
		'frQbrPagAgencia
		'
		Me.frQbrPagAgencia.BackColor = System.Drawing.SystemColors.Control
		Me.frQbrPagAgencia.Controls.Add(Me.chkQbrPagAgencia)
		Me.frQbrPagAgencia.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.frQbrPagAgencia.ForeColor = System.Drawing.SystemColors.ControlText
		Me.frQbrPagAgencia.Location = New System.Drawing.Point(12, 340)
		Me.frQbrPagAgencia.Name = "frQbrPagAgencia"
		Me.frQbrPagAgencia.Size = New System.Drawing.Size(353, 29)
		Me.frQbrPagAgencia.TabIndex = 104
		Me.frQbrPagAgencia.TabStop = False
		'
		'chkQbrPagAgencia
		'
		Me.chkQbrPagAgencia.BackColor = System.Drawing.SystemColors.Control
		Me.chkQbrPagAgencia.Checked = True
		Me.chkQbrPagAgencia.CheckState = System.Windows.Forms.CheckState.Checked
		Me.chkQbrPagAgencia.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkQbrPagAgencia.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkQbrPagAgencia.Location = New System.Drawing.Point(16, 12)
		Me.chkQbrPagAgencia.Name = "chkQbrPagAgencia"
		Me.chkQbrPagAgencia.Size = New System.Drawing.Size(281, 13)
		Me.chkQbrPagAgencia.TabIndex = 105
		Me.chkQbrPagAgencia.Text = "Quebra de Página a cada Agência"
		Me.ToolTip1.SetToolTip(Me.chkQbrPagAgencia, "Emissão de todas as empresas com os mesmos parâmetros de cálculo.")
		Me.chkQbrPagAgencia.UseVisualStyleBackColor = False
		'
		'Frame3
		'
		Me.Frame3.BackColor = System.Drawing.SystemColors.Control
		Me.Frame3.Controls.Add(Me.cbFilial)
		Me.Frame3.Controls.Add(Me.Label7)
		Me.Frame3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame3.Location = New System.Drawing.Point(12, 2)
		Me.Frame3.Name = "Frame3"
		Me.Frame3.Size = New System.Drawing.Size(357, 45)
		Me.Frame3.TabIndex = 21
		Me.Frame3.TabStop = False
		Me.Frame3.Text = "Seleção de Filial"
		'
		'cbFilial
		'
		Me.cbFilial.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cbFilial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cbFilial.Location = New System.Drawing.Point(44, 16)
		Me.cbFilial.Name = "cbFilial"
		Me.cbFilial.Size = New System.Drawing.Size(301, 21)
		Me.cbFilial.Style = VBLibrary.VBRUN.ComboBoxConstants.vbComboDropdownList
		Me.cbFilial.TabIndex = 22
		'
		'Label7
		'
		Me.Label7.AutoSize = True
		Me.Label7.BackColor = System.Drawing.SystemColors.Control
		Me.Label7.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
		Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label7.Location = New System.Drawing.Point(14, 19)
		Me.Label7.Name = "Label7"
		Me.Label7.Size = New System.Drawing.Size(27, 13)
		Me.Label7.TabIndex = 23
		Me.Label7.Text = "Filial"
		'
		'Frame1
		'
		Me.Frame1.BackColor = System.Drawing.SystemColors.Control
		Me.Frame1.Controls.Add(Me.opTpBanco_000)
		Me.Frame1.Controls.Add(Me.opTpBanco_001)
		Me.Frame1.Controls.Add(Me.opTpBanco_002)
		Me.Frame1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame1.Location = New System.Drawing.Point(12, 48)
		Me.Frame1.Name = "Frame1"
		Me.Frame1.Size = New System.Drawing.Size(185, 77)
		Me.Frame1.TabIndex = 17
		Me.Frame1.TabStop = False
		Me.Frame1.Text = "Opções de Relatórios"
		'
		'opTpBanco_000
		'
		Me.opTpBanco_000.BackColor = System.Drawing.SystemColors.Control
		Me.opTpBanco_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.opTpBanco_000.ForeColor = System.Drawing.SystemColors.ControlText
		Me.opTpBanco_000.Location = New System.Drawing.Point(8, 17)
		Me.opTpBanco_000.Name = "opTpBanco_000"
		Me.opTpBanco_000.Size = New System.Drawing.Size(169, 17)
		Me.opTpBanco_000.TabIndex = 20
		Me.opTpBanco_000.Text = "Estabelecimentos Bancário"
		Me.opTpBanco_000.UseVisualStyleBackColor = False
		'
		'opTpBanco_001
		'
		Me.opTpBanco_001.BackColor = System.Drawing.SystemColors.Control
		Me.opTpBanco_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.opTpBanco_001.ForeColor = System.Drawing.SystemColors.ControlText
		Me.opTpBanco_001.Location = New System.Drawing.Point(8, 37)
		Me.opTpBanco_001.Name = "opTpBanco_001"
		Me.opTpBanco_001.Size = New System.Drawing.Size(140, 17)
		Me.opTpBanco_001.TabIndex = 19
		Me.opTpBanco_001.TabStop = True
		Me.opTpBanco_001.Text = "Caixa da Empresa"
		Me.opTpBanco_001.UseVisualStyleBackColor = False
		'
		'opTpBanco_002
		'
		Me.opTpBanco_002.BackColor = System.Drawing.SystemColors.Control
		Me.opTpBanco_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.opTpBanco_002.ForeColor = System.Drawing.SystemColors.ControlText
		Me.opTpBanco_002.Location = New System.Drawing.Point(8, 57)
		Me.opTpBanco_002.Name = "opTpBanco_002"
		Me.opTpBanco_002.Size = New System.Drawing.Size(176, 17)
		Me.opTpBanco_002.TabIndex = 18
		Me.opTpBanco_002.TabStop = True
		Me.opTpBanco_002.Text = "Programação de Pagamentos"
		Me.opTpBanco_002.UseVisualStyleBackColor = False
		'
		'Frame2
		'
		Me.Frame2.BackColor = System.Drawing.SystemColors.Control
		Me.Frame2.Controls.Add(Me.chkGpsEsp)
		Me.Frame2.Controls.Add(Me.txCodGRPS)
		Me.Frame2.Controls.Add(Me.cmdPLst_000)
		Me.Frame2.Controls.Add(Me.lblGPS)
		Me.Frame2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame2.Location = New System.Drawing.Point(202, 48)
		Me.Frame2.Name = "Frame2"
		Me.Frame2.Size = New System.Drawing.Size(167, 77)
		Me.Frame2.TabIndex = 12
		Me.Frame2.TabStop = False
		'
		'chkGpsEsp
		'
		Me.chkGpsEsp.BackColor = System.Drawing.SystemColors.Control
		Me.chkGpsEsp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkGpsEsp.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkGpsEsp.Location = New System.Drawing.Point(8, 9)
		Me.chkGpsEsp.Name = "chkGpsEsp"
		Me.chkGpsEsp.Size = New System.Drawing.Size(157, 17)
		Me.chkGpsEsp.TabIndex = 15
		Me.chkGpsEsp.Text = "Seleciona GPS Específica"
		Me.chkGpsEsp.UseVisualStyleBackColor = False
		'
		'txCodGRPS
		'
		Me.txCodGRPS.Enabled = False
		Me.txCodGRPS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txCodGRPS.Location = New System.Drawing.Point(8, 28)
		Me.txCodGRPS.MaxLength = 4
		Me.txCodGRPS.Name = "txCodGRPS"
		Me.txCodGRPS.Size = New System.Drawing.Size(49, 20)
		Me.txCodGRPS.TabIndex = 14
		Me.txCodGRPS.TabStop = False
		Me.txCodGRPS.Text = " "
		'
		'cmdPLst_000
		'
		Me.cmdPLst_000.BackColor = System.Drawing.SystemColors.Control
		Me.cmdPLst_000.DisabledPicture = CType(resources.GetObject("cmdPLst_000.DisabledPicture"), System.Drawing.Image)
		Me.cmdPLst_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdPLst_000.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdPLst_000.Location = New System.Drawing.Point(60, 27)
		Me.cmdPLst_000.Name = "cmdPLst_000"
		Me.cmdPLst_000.Picture = CType(resources.GetObject("cmdPLst_000.Picture"), System.Drawing.Image)
		Me.cmdPLst_000.Size = New System.Drawing.Size(24, 22)
		Me.cmdPLst_000.TabIndex = 13
		Me.cmdPLst_000.Text = "..."
		Me.cmdPLst_000.UseVisualStyleBackColor = False
		'
		'lblGPS
		'
		Me.lblGPS.BackColor = System.Drawing.SystemColors.Control
		Me.lblGPS.BorderStyle = VBLibrary.VB6BorderStyleConstants.vb6FixedSingle
		Me.lblGPS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblGPS.ForeColor = System.Drawing.Color.Blue
		Me.lblGPS.Location = New System.Drawing.Point(8, 52)
		Me.lblGPS.Name = "lblGPS"
		Me.lblGPS.Size = New System.Drawing.Size(149, 17)
		Me.lblGPS.TabIndex = 16
		Me.lblGPS.Text = "GRPS"
		'
		'frOpQbrPrg
		'
		Me.frOpQbrPrg.BackColor = System.Drawing.SystemColors.Control
		Me.frOpQbrPrg.Controls.Add(Me.opRes_002)
		Me.frOpQbrPrg.Controls.Add(Me.opRes_001)
		Me.frOpQbrPrg.Controls.Add(Me.opRes_000)
		Me.frOpQbrPrg.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.frOpQbrPrg.ForeColor = System.Drawing.SystemColors.ControlText
		Me.frOpQbrPrg.Location = New System.Drawing.Point(12, 368)
		Me.frOpQbrPrg.Name = "frOpQbrPrg"
		Me.frOpQbrPrg.Size = New System.Drawing.Size(357, 33)
		Me.frOpQbrPrg.TabIndex = 70
		Me.frOpQbrPrg.TabStop = False
		Me.frOpQbrPrg.Text = "Opções de Quebra"
		'
		'opRes_002
		'
		Me.opRes_002.BackColor = System.Drawing.SystemColors.Control
		Me.opRes_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.opRes_002.ForeColor = System.Drawing.SystemColors.ControlText
		Me.opRes_002.Location = New System.Drawing.Point(242, 14)
		Me.opRes_002.Name = "opRes_002"
		Me.opRes_002.Size = New System.Drawing.Size(111, 17)
		Me.opRes_002.TabIndex = 73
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
		Me.opRes_001.Location = New System.Drawing.Point(147, 14)
		Me.opRes_001.Name = "opRes_001"
		Me.opRes_001.Size = New System.Drawing.Size(74, 17)
		Me.opRes_001.TabIndex = 72
		Me.opRes_001.TabStop = True
		Me.opRes_001.Text = "Filial"
		Me.opRes_001.UseVisualStyleBackColor = False
		'
		'opRes_000
		'
		Me.opRes_000.BackColor = System.Drawing.SystemColors.Control
		Me.opRes_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.opRes_000.ForeColor = System.Drawing.SystemColors.ControlText
		Me.opRes_000.Location = New System.Drawing.Point(15, 14)
		Me.opRes_000.Name = "opRes_000"
		Me.opRes_000.Size = New System.Drawing.Size(91, 17)
		Me.opRes_000.TabIndex = 71
		Me.opRes_000.TabStop = True
		Me.opRes_000.Text = "Empresa"
		Me.opRes_000.UseVisualStyleBackColor = False
		'
		'frPgCx
		'
		Me.frPgCx.BackColor = System.Drawing.SystemColors.Control
		Me.frPgCx.Controls.Add(Me.opPgCx_000)
		Me.frPgCx.Controls.Add(Me.opPgCx_001)
		Me.frPgCx.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.frPgCx.ForeColor = System.Drawing.SystemColors.ControlText
		Me.frPgCx.Location = New System.Drawing.Point(12, 342)
		Me.frPgCx.Name = "frPgCx"
		Me.frPgCx.Size = New System.Drawing.Size(357, 61)
		Me.frPgCx.TabIndex = 74
		Me.frPgCx.TabStop = False
		Me.frPgCx.Text = "Opções para Pagamento do Caixa da Empresa"
		'
		'opPgCx_000
		'
		Me.opPgCx_000.BackColor = System.Drawing.SystemColors.Control
		Me.opPgCx_000.Checked = True
		Me.opPgCx_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.opPgCx_000.ForeColor = System.Drawing.SystemColors.ControlText
		Me.opPgCx_000.Location = New System.Drawing.Point(8, 20)
		Me.opPgCx_000.Name = "opPgCx_000"
		Me.opPgCx_000.Size = New System.Drawing.Size(235, 15)
		Me.opPgCx_000.TabIndex = 76
		Me.opPgCx_000.TabStop = True
		Me.opPgCx_000.Text = "Relação Individualizada dos Créditos"
		Me.opPgCx_000.UseVisualStyleBackColor = False
		'
		'opPgCx_001
		'
		Me.opPgCx_001.BackColor = System.Drawing.SystemColors.Control
		Me.opPgCx_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.opPgCx_001.ForeColor = System.Drawing.SystemColors.ControlText
		Me.opPgCx_001.Location = New System.Drawing.Point(8, 40)
		Me.opPgCx_001.Name = "opPgCx_001"
		Me.opPgCx_001.Size = New System.Drawing.Size(240, 16)
		Me.opPgCx_001.TabIndex = 75
		Me.opPgCx_001.TabStop = True
		Me.opPgCx_001.Text = "Resumo com Total de Créditos"
		Me.opPgCx_001.UseVisualStyleBackColor = False
		'
		'Label3
		'
		Me.Label3.Appearance = VBLibrary.VB6AppearanceConstants.vbFlat
		Me.Label3.BackColor = System.Drawing.SystemColors.Window
		Me.Label3.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
		Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label3.ForeColor = System.Drawing.Color.Blue
		Me.Label3.Location = New System.Drawing.Point(25, 372)
		Me.Label3.Name = "Label3"
		Me.Label3.Size = New System.Drawing.Size(341, 25)
		Me.Label3.TabIndex = 77
		Me.Label3.Text = "A Relação Bancária é emitida de acordo com a Folha de Pagamento  correntemente se" &
    "lecionada."
		'
		'SSTab3_TabPage1
		'
		Me.SSTab3_TabPage1.BackColor = System.Drawing.SystemColors.Control
		Me.SSTab3_TabPage1.Controls.Add(Me.chkQbrPagLot)
		Me.SSTab3_TabPage1.Controls.Add(Me.Frame7)
		Me.SSTab3_TabPage1.Controls.Add(Me.Frame5)
		Me.SSTab3_TabPage1.Controls.Add(Me.Frame4)
		Me.SSTab3_TabPage1.Controls.Add(Me.SSTab4)
		Me.SSTab3_TabPage1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.SSTab3_TabPage1.Location = New System.Drawing.Point(4, 24)
		Me.SSTab3_TabPage1.Name = "SSTab3_TabPage1"
		Me.SSTab3_TabPage1.Size = New System.Drawing.Size(380, 404)
		Me.SSTab3_TabPage1.TabIndex = 1
		Me.SSTab3_TabPage1.Text = "Relação de Créditos - Grupos de Bancos"
		'
		'chkQbrPagLot
		'
		Me.chkQbrPagLot.BackColor = System.Drawing.SystemColors.Control
		Me.chkQbrPagLot.Enabled = False
		Me.chkQbrPagLot.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkQbrPagLot.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkQbrPagLot.Location = New System.Drawing.Point(206, 378)
		Me.chkQbrPagLot.Name = "chkQbrPagLot"
		Me.chkQbrPagLot.Size = New System.Drawing.Size(168, 17)
		Me.chkQbrPagLot.TabIndex = 98
		Me.chkQbrPagLot.Text = "Quebra Página por Lotação"
		Me.chkQbrPagLot.UseVisualStyleBackColor = False
		'
		'Frame7
		'
		Me.Frame7.BackColor = System.Drawing.SystemColors.Control
		Me.Frame7.Controls.Add(Me.OpSAGr_001)
		Me.Frame7.Controls.Add(Me.OpSAGr_000)
		Me.Frame7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame7.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame7.Location = New System.Drawing.Point(12, 368)
		Me.Frame7.Name = "Frame7"
		Me.Frame7.Size = New System.Drawing.Size(177, 29)
		Me.Frame7.TabIndex = 95
		Me.Frame7.TabStop = False
		'
		'OpSAGr_001
		'
		Me.OpSAGr_001.BackColor = System.Drawing.SystemColors.Control
		Me.OpSAGr_001.Checked = True
		Me.OpSAGr_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.OpSAGr_001.ForeColor = System.Drawing.SystemColors.ControlText
		Me.OpSAGr_001.Location = New System.Drawing.Point(96, 9)
		Me.OpSAGr_001.Name = "OpSAGr_001"
		Me.OpSAGr_001.Size = New System.Drawing.Size(75, 16)
		Me.OpSAGr_001.TabIndex = 103
		Me.OpSAGr_001.TabStop = True
		Me.OpSAGr_001.Text = "Analítico"
		Me.OpSAGr_001.UseVisualStyleBackColor = False
		'
		'OpSAGr_000
		'
		Me.OpSAGr_000.BackColor = System.Drawing.SystemColors.Control
		Me.OpSAGr_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.OpSAGr_000.ForeColor = System.Drawing.SystemColors.ControlText
		Me.OpSAGr_000.Location = New System.Drawing.Point(12, 9)
		Me.OpSAGr_000.Name = "OpSAGr_000"
		Me.OpSAGr_000.Size = New System.Drawing.Size(71, 16)
		Me.OpSAGr_000.TabIndex = 97
		Me.OpSAGr_000.TabStop = True
		Me.OpSAGr_000.Text = "Sintético"
		Me.OpSAGr_000.UseVisualStyleBackColor = False
		'
		'Frame5
		'
		Me.Frame5.BackColor = System.Drawing.SystemColors.Control
		Me.Frame5.Controls.Add(Me.opResGr_000)
		Me.Frame5.Controls.Add(Me.opResGr_001)
		Me.Frame5.Controls.Add(Me.opResGr_002)
		Me.Frame5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame5.Location = New System.Drawing.Point(12, 324)
		Me.Frame5.Name = "Frame5"
		Me.Frame5.Size = New System.Drawing.Size(357, 41)
		Me.Frame5.TabIndex = 88
		Me.Frame5.TabStop = False
		Me.Frame5.Text = "Opção de Quebra"
		'
		'opResGr_000
		'
		Me.opResGr_000.BackColor = System.Drawing.SystemColors.Control
		Me.opResGr_000.Checked = True
		Me.opResGr_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.opResGr_000.ForeColor = System.Drawing.SystemColors.ControlText
		Me.opResGr_000.Location = New System.Drawing.Point(20, 19)
		Me.opResGr_000.Name = "opResGr_000"
		Me.opResGr_000.Size = New System.Drawing.Size(100, 18)
		Me.opResGr_000.TabIndex = 91
		Me.opResGr_000.TabStop = True
		Me.opResGr_000.Text = "Empresa"
		Me.opResGr_000.UseVisualStyleBackColor = False
		'
		'opResGr_001
		'
		Me.opResGr_001.BackColor = System.Drawing.SystemColors.Control
		Me.opResGr_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.opResGr_001.ForeColor = System.Drawing.SystemColors.ControlText
		Me.opResGr_001.Location = New System.Drawing.Point(148, 19)
		Me.opResGr_001.Name = "opResGr_001"
		Me.opResGr_001.Size = New System.Drawing.Size(80, 18)
		Me.opResGr_001.TabIndex = 90
		Me.opResGr_001.TabStop = True
		Me.opResGr_001.Text = "Filial"
		Me.opResGr_001.UseVisualStyleBackColor = False
		'
		'opResGr_002
		'
		Me.opResGr_002.BackColor = System.Drawing.SystemColors.Control
		Me.opResGr_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.opResGr_002.ForeColor = System.Drawing.SystemColors.ControlText
		Me.opResGr_002.Location = New System.Drawing.Point(252, 19)
		Me.opResGr_002.Name = "opResGr_002"
		Me.opResGr_002.Size = New System.Drawing.Size(96, 18)
		Me.opResGr_002.TabIndex = 89
		Me.opResGr_002.TabStop = True
		Me.opResGr_002.Text = "Lotação"
		Me.opResGr_002.UseVisualStyleBackColor = False
		'
		'Frame4
		'
		Me.Frame4.BackColor = System.Drawing.SystemColors.Control
		Me.Frame4.Controls.Add(Me.cmdPLst_004)
		Me.Frame4.Controls.Add(Me.txGrupoBancos)
		Me.Frame4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame4.Location = New System.Drawing.Point(12, 268)
		Me.Frame4.Name = "Frame4"
		Me.Frame4.Size = New System.Drawing.Size(357, 49)
		Me.Frame4.TabIndex = 85
		Me.Frame4.TabStop = False
		Me.Frame4.Text = "Grupo de Bancos"
		'
		'cmdPLst_004
		'
		Me.cmdPLst_004.BackColor = System.Drawing.SystemColors.Control
		Me.cmdPLst_004.DisabledPicture = CType(resources.GetObject("cmdPLst_004.DisabledPicture"), System.Drawing.Image)
		Me.cmdPLst_004.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdPLst_004.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdPLst_004.Location = New System.Drawing.Point(328, 19)
		Me.cmdPLst_004.Name = "cmdPLst_004"
		Me.cmdPLst_004.Picture = CType(resources.GetObject("cmdPLst_004.Picture"), System.Drawing.Image)
		Me.cmdPLst_004.Size = New System.Drawing.Size(24, 22)
		Me.cmdPLst_004.TabIndex = 87
		Me.cmdPLst_004.Text = "..."
		Me.cmdPLst_004.UseVisualStyleBackColor = False
		'
		'txGrupoBancos
		'
		Me.txGrupoBancos.Enabled = False
		Me.txGrupoBancos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txGrupoBancos.Location = New System.Drawing.Point(8, 20)
		Me.txGrupoBancos.Name = "txGrupoBancos"
		Me.txGrupoBancos.Size = New System.Drawing.Size(317, 20)
		Me.txGrupoBancos.TabIndex = 86
		Me.txGrupoBancos.TabStop = False
		'
		'SSTab4
		'
		Me.SSTab4.Controls.Add(Me.SSTab4_TabPage0)
		Me.SSTab4.Controls.Add(Me.SSTab4_TabPage1)
		Me.SSTab4.Controls.Add(Me.SSTab4_TabPage2)
		Me.SSTab4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.SSTab4.ItemSize = New System.Drawing.Size(62, 20)
		Me.SSTab4.Location = New System.Drawing.Point(12, 9)
		Me.SSTab4.Multiline = True
		Me.SSTab4.Name = "SSTab4"
		Me.SSTab4.SelectedIndex = 0
		Me.SSTab4.ShowToolTips = True
		Me.SSTab4.Size = New System.Drawing.Size(360, 256)
		Me.SSTab4.SizeMode = System.Windows.Forms.TabSizeMode.FillToRight
		Me.SSTab4.Tab = 0
		Me.SSTab4.TabCaptionAlignment = System.Drawing.StringAlignment.Center
		Me.SSTab4.TabIndex = 78
		Me.SSTab4.TabMaxWidth = 0.0!
		'
		'SSTab4_TabPage0
		'
		Me.SSTab4_TabPage0.BackColor = System.Drawing.SystemColors.Control
		Me.SSTab4_TabPage0.Controls.Add(Me.cmdDesmFilTodos)
		Me.SSTab4_TabPage0.Controls.Add(Me.cmdSelFilTodos)
		Me.SSTab4_TabPage0.Controls.Add(Me.lstFilial)
		Me.SSTab4_TabPage0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.SSTab4_TabPage0.Location = New System.Drawing.Point(4, 24)
		Me.SSTab4_TabPage0.Name = "SSTab4_TabPage0"
		Me.SSTab4_TabPage0.Size = New System.Drawing.Size(352, 228)
		Me.SSTab4_TabPage0.TabIndex = 0
		Me.SSTab4_TabPage0.Text = "Filiais"
		'
		'cmdDesmFilTodos
		'
		Me.cmdDesmFilTodos.BackColor = System.Drawing.SystemColors.Control
		Me.cmdDesmFilTodos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdDesmFilTodos.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdDesmFilTodos.Location = New System.Drawing.Point(196, 199)
		Me.cmdDesmFilTodos.Name = "cmdDesmFilTodos"
		Me.cmdDesmFilTodos.Size = New System.Drawing.Size(109, 23)
		Me.cmdDesmFilTodos.TabIndex = 81
		Me.cmdDesmFilTodos.Text = "&Desmarca Todos"
		Me.cmdDesmFilTodos.UseVisualStyleBackColor = False
		'
		'cmdSelFilTodos
		'
		Me.cmdSelFilTodos.BackColor = System.Drawing.SystemColors.Control
		Me.cmdSelFilTodos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdSelFilTodos.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdSelFilTodos.Location = New System.Drawing.Point(56, 199)
		Me.cmdSelFilTodos.Name = "cmdSelFilTodos"
		Me.cmdSelFilTodos.Size = New System.Drawing.Size(109, 23)
		Me.cmdSelFilTodos.TabIndex = 80
		Me.cmdSelFilTodos.Text = "&Seleciona Todos"
		Me.cmdSelFilTodos.UseVisualStyleBackColor = False
		'
		'lstFilial
		'
		Me.lstFilial.CheckOnClick = True
		Me.lstFilial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lstFilial.ItemDataValues = "lstFilial\r0"
		Me.lstFilial.Location = New System.Drawing.Point(16, 12)
		Me.lstFilial.Name = "lstFilial"
		Me.lstFilial.Size = New System.Drawing.Size(325, 184)
		Me.lstFilial.TabIndex = 79
		'
		'SSTab4_TabPage1
		'
		Me.SSTab4_TabPage1.BackColor = System.Drawing.SystemColors.Control
		Me.SSTab4_TabPage1.Controls.Add(Me.lstLotac)
		Me.SSTab4_TabPage1.Controls.Add(Me.cmdSelLotacTodos)
		Me.SSTab4_TabPage1.Controls.Add(Me.cmdDesmLotacTodos)
		Me.SSTab4_TabPage1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.SSTab4_TabPage1.Location = New System.Drawing.Point(4, 24)
		Me.SSTab4_TabPage1.Name = "SSTab4_TabPage1"
		Me.SSTab4_TabPage1.Size = New System.Drawing.Size(352, 228)
		Me.SSTab4_TabPage1.TabIndex = 1
		Me.SSTab4_TabPage1.Text = "Lotações"
		'
		'lstLotac
		'
		Me.lstLotac.CheckOnClick = True
		Me.lstLotac.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lstLotac.ItemDataValues = "lstLotac\r0"
		Me.lstLotac.Location = New System.Drawing.Point(16, 12)
		Me.lstLotac.Name = "lstLotac"
		Me.lstLotac.Size = New System.Drawing.Size(325, 184)
		Me.lstLotac.TabIndex = 82
		'
		'cmdSelLotacTodos
		'
		Me.cmdSelLotacTodos.BackColor = System.Drawing.SystemColors.Control
		Me.cmdSelLotacTodos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdSelLotacTodos.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdSelLotacTodos.Location = New System.Drawing.Point(56, 201)
		Me.cmdSelLotacTodos.Name = "cmdSelLotacTodos"
		Me.cmdSelLotacTodos.Size = New System.Drawing.Size(109, 23)
		Me.cmdSelLotacTodos.TabIndex = 83
		Me.cmdSelLotacTodos.Text = "&Seleciona Todos"
		Me.cmdSelLotacTodos.UseVisualStyleBackColor = False
		'
		'cmdDesmLotacTodos
		'
		Me.cmdDesmLotacTodos.BackColor = System.Drawing.SystemColors.Control
		Me.cmdDesmLotacTodos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdDesmLotacTodos.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdDesmLotacTodos.Location = New System.Drawing.Point(196, 201)
		Me.cmdDesmLotacTodos.Name = "cmdDesmLotacTodos"
		Me.cmdDesmLotacTodos.Size = New System.Drawing.Size(109, 23)
		Me.cmdDesmLotacTodos.TabIndex = 84
		Me.cmdDesmLotacTodos.Text = "&Desmarca Todos"
		Me.cmdDesmLotacTodos.UseVisualStyleBackColor = False
		'
		'SSTab4_TabPage2
		'
		Me.SSTab4_TabPage2.BackColor = System.Drawing.SystemColors.Control
		Me.SSTab4_TabPage2.Controls.Add(Me.lstTpPess)
		Me.SSTab4_TabPage2.Controls.Add(Me.cmdSelTpPess)
		Me.SSTab4_TabPage2.Controls.Add(Me.cmdDesmTpPess)
		Me.SSTab4_TabPage2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.SSTab4_TabPage2.Location = New System.Drawing.Point(4, 24)
		Me.SSTab4_TabPage2.Name = "SSTab4_TabPage2"
		Me.SSTab4_TabPage2.Size = New System.Drawing.Size(352, 228)
		Me.SSTab4_TabPage2.TabIndex = 2
		Me.SSTab4_TabPage2.Text = "Tipos de Pessoa"
		'
		'lstTpPess
		'
		Me.lstTpPess.CheckOnClick = True
		Me.lstTpPess.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lstTpPess.ItemDataValues = "lstTpPess\r0"
		Me.lstTpPess.Location = New System.Drawing.Point(16, 12)
		Me.lstTpPess.Name = "lstTpPess"
		Me.lstTpPess.Size = New System.Drawing.Size(325, 184)
		Me.lstTpPess.TabIndex = 92
		'
		'cmdSelTpPess
		'
		Me.cmdSelTpPess.BackColor = System.Drawing.SystemColors.Control
		Me.cmdSelTpPess.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdSelTpPess.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdSelTpPess.Location = New System.Drawing.Point(56, 201)
		Me.cmdSelTpPess.Name = "cmdSelTpPess"
		Me.cmdSelTpPess.Size = New System.Drawing.Size(109, 23)
		Me.cmdSelTpPess.TabIndex = 93
		Me.cmdSelTpPess.Text = "&Seleciona Todos"
		Me.cmdSelTpPess.UseVisualStyleBackColor = False
		'
		'cmdDesmTpPess
		'
		Me.cmdDesmTpPess.BackColor = System.Drawing.SystemColors.Control
		Me.cmdDesmTpPess.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdDesmTpPess.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdDesmTpPess.Location = New System.Drawing.Point(196, 201)
		Me.cmdDesmTpPess.Name = "cmdDesmTpPess"
		Me.cmdDesmTpPess.Size = New System.Drawing.Size(109, 23)
		Me.cmdDesmTpPess.TabIndex = 94
		Me.cmdDesmTpPess.Text = "&Desmarca Todos"
		Me.cmdDesmTpPess.UseVisualStyleBackColor = False
		'
		'Picture1
		'
		Me.Picture1.BackColor = System.Drawing.SystemColors.Window
		Me.Picture1.BorderStyle = VBLibrary.VB6BorderStyleConstants.vb6FixedSingle
		Me.Picture1.Controls.Add(Me.Label20)
		Me.Picture1.Controls.Add(Me.Label21)
		Me.Picture1.Dock = System.Windows.Forms.DockStyle.Top
		Me.Picture1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Picture1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Picture1.Location = New System.Drawing.Point(0, 0)
		Me.Picture1.Name = "Picture1"
		Me.Picture1.Size = New System.Drawing.Size(401, 45)
		Me.Picture1.TabIndex = 8
		'
		'Label20
		'
		Me.Label20.AutoSize = True
		Me.Label20.BackColor = System.Drawing.SystemColors.Control
		Me.Label20.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
		Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label20.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label20.Location = New System.Drawing.Point(8, 4)
		Me.Label20.Name = "Label20"
		Me.Label20.Size = New System.Drawing.Size(64, 13)
		Me.Label20.TabIndex = 9
		Me.Label20.Text = "Impressão"
		'
		'Label21
		'
		Me.Label21.AutoSize = True
		Me.Label21.BackColor = System.Drawing.SystemColors.Control
		Me.Label21.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
		Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label21.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label21.Location = New System.Drawing.Point(20, 24)
		Me.Label21.Name = "Label21"
		Me.Label21.Size = New System.Drawing.Size(216, 13)
		Me.Label21.TabIndex = 10
		Me.Label21.Text = "Emissão da Relação de Créditos e Líquidos."
		'
		'frSelec
		'
		Me.frSelec.BackColor = System.Drawing.SystemColors.Control
		Me.frSelec.Controls.Add(Me.opSelDatas_001)
		Me.frSelec.Controls.Add(Me.opSelDatas_000)
		Me.frSelec.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.frSelec.ForeColor = System.Drawing.SystemColors.ControlText
		Me.frSelec.Location = New System.Drawing.Point(8, 514)
		Me.frSelec.Name = "frSelec"
		Me.frSelec.Size = New System.Drawing.Size(113, 41)
		Me.frSelec.TabIndex = 5
		Me.frSelec.TabStop = False
		Me.frSelec.Text = "Seleção de Datas"
		'
		'opSelDatas_001
		'
		Me.opSelDatas_001.BackColor = System.Drawing.SystemColors.Control
		Me.opSelDatas_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.opSelDatas_001.ForeColor = System.Drawing.SystemColors.ControlText
		Me.opSelDatas_001.Location = New System.Drawing.Point(56, 20)
		Me.opSelDatas_001.Name = "opSelDatas_001"
		Me.opSelDatas_001.Size = New System.Drawing.Size(49, 16)
		Me.opSelDatas_001.TabIndex = 7
		Me.opSelDatas_001.TabStop = True
		Me.opSelDatas_001.Text = "Não"
		Me.opSelDatas_001.UseVisualStyleBackColor = False
		'
		'opSelDatas_000
		'
		Me.opSelDatas_000.BackColor = System.Drawing.SystemColors.Control
		Me.opSelDatas_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.opSelDatas_000.ForeColor = System.Drawing.SystemColors.ControlText
		Me.opSelDatas_000.Location = New System.Drawing.Point(8, 20)
		Me.opSelDatas_000.Name = "opSelDatas_000"
		Me.opSelDatas_000.Size = New System.Drawing.Size(45, 16)
		Me.opSelDatas_000.TabIndex = 6
		Me.opSelDatas_000.TabStop = True
		Me.opSelDatas_000.Text = "Sim"
		Me.opSelDatas_000.UseVisualStyleBackColor = False
		'
		'frDatas
		'
		Me.frDatas.BackColor = System.Drawing.SystemColors.Control
		Me.frDatas.Controls.Add(Me.txeDataInicio)
		Me.frDatas.Controls.Add(Me.txeDataFinal)
		Me.frDatas.Controls.Add(Me.Label1)
		Me.frDatas.Controls.Add(Me.Label4)
		Me.frDatas.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.frDatas.ForeColor = System.Drawing.SystemColors.ControlText
		Me.frDatas.Location = New System.Drawing.Point(128, 514)
		Me.frDatas.Name = "frDatas"
		Me.frDatas.Size = New System.Drawing.Size(265, 41)
		Me.frDatas.TabIndex = 0
		Me.frDatas.TabStop = False
		Me.frDatas.Text = "Selecione o intervalo de datas de pagamento:"
		'
		'txeDataInicio
		'
		Me.txeDataInicio.AllowPromptAsInput = False
		Me.txeDataInicio.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskExcludeLiterals
		Me.txeDataInicio.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
		Me.txeDataInicio.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txeDataInicio.HidePromptOnLeave = True
		Me.txeDataInicio.Location = New System.Drawing.Point(36, 16)
		Me.txeDataInicio.Name = "txeDataInicio"
		Me.txeDataInicio.ResetOnPrompt = False
		Me.txeDataInicio.ResetOnSpace = False
		Me.txeDataInicio.Size = New System.Drawing.Size(81, 20)
		Me.txeDataInicio.TabIndex = 1
		Me.txeDataInicio.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
		'
		'txeDataFinal
		'
		Me.txeDataFinal.AllowPromptAsInput = False
		Me.txeDataFinal.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskExcludeLiterals
		Me.txeDataFinal.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
		Me.txeDataFinal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txeDataFinal.HidePromptOnLeave = True
		Me.txeDataFinal.Location = New System.Drawing.Point(164, 16)
		Me.txeDataFinal.Name = "txeDataFinal"
		Me.txeDataFinal.ResetOnPrompt = False
		Me.txeDataFinal.ResetOnSpace = False
		Me.txeDataFinal.Size = New System.Drawing.Size(81, 20)
		Me.txeDataFinal.TabIndex = 2
		Me.txeDataFinal.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
		'
		'Label1
		'
		Me.Label1.Appearance = VBLibrary.VB6AppearanceConstants.vbFlat
		Me.Label1.AutoSize = True
		Me.Label1.BackColor = System.Drawing.SystemColors.Window
		Me.Label1.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
		Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label1.Location = New System.Drawing.Point(138, 19)
		Me.Label1.Name = "Label1"
		Me.Label1.Size = New System.Drawing.Size(23, 13)
		Me.Label1.TabIndex = 4
		Me.Label1.Text = "Até"
		'
		'Label4
		'
		Me.Label4.Appearance = VBLibrary.VB6AppearanceConstants.vbFlat
		Me.Label4.AutoSize = True
		Me.Label4.BackColor = System.Drawing.SystemColors.Window
		Me.Label4.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
		Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label4.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label4.Location = New System.Drawing.Point(12, 19)
		Me.Label4.Name = "Label4"
		Me.Label4.Size = New System.Drawing.Size(21, 13)
		Me.Label4.TabIndex = 3
		Me.Label4.Text = "De"
		'
		'PL1
		'
		Me.PL1.BackColor = System.Drawing.SystemColors.Control
		Me.PL1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.PL1.InvisibleAtRuntime = True
		Me.PL1.KeyPreview = True
		Me.PL1.Location = New System.Drawing.Point(380, 544)
		Me.PL1.Name = "PL1"
		Me.PL1.Size = New System.Drawing.Size(22, 22)
		Me.PL1.TabIndex = 103
		'
		'CRTBAR1
		'
		Me.CRTBAR1.Align = VBLibrary.VBRUN.AlignConstants.vbAlignTop
		Me.CRTBAR1.BackColor = System.Drawing.SystemColors.Control
		Me.CRTBAR1.Dock = System.Windows.Forms.DockStyle.Top
		Me.CRTBAR1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CRTBAR1.Location = New System.Drawing.Point(0, 45)
		Me.CRTBAR1.Name = "CRTBAR1"
		Me.CRTBAR1.Size = New System.Drawing.Size(401, 39)
		Me.CRTBAR1.TabIndex = 99
		'
		'f76RelBancImpNew
		'
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
		Me.AutoSize = True
		Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
		Me.BorderStyle = VBLibrary.VBRUN.FormBorderStyleConstants.vbFixedSingle
		Me.ClientSize = New System.Drawing.Size(401, 589)
		Me.Controls.Add(Me.CRTBAR1)
		Me.Controls.Add(Me.Picture1)
		Me.Controls.Add(Me.frQbrFilial)
		Me.Controls.Add(Me.frEmissaoGeral)
		Me.Controls.Add(Me.SSTab3)
		Me.Controls.Add(Me.frSelec)
		Me.Controls.Add(Me.frDatas)
		Me.Controls.Add(Me.PL1)
		Me.HelpContextID = 60206400
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.Location = New System.Drawing.Point(96, 82)
		Me.MaxButton = False
		Me.MDIChild = True
		Me.MinButton = False
		Me.MinimizeBox = False
		Me.Name = "f76RelBancImpNew"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
		Me.Text = "Emissão da Relação de Crédito"
		Me.frQbrFilial.ResumeLayout(False)
		Me.frEmissaoGeral.ResumeLayout(False)
		CType(Me.SSTab3, System.ComponentModel.ISupportInitialize).EndInit()
		Me.SSTab3.ResumeLayout(False)
		Me.SSTab3_TabPage0.ResumeLayout(False)
		Me.frBancos.ResumeLayout(False)
		CType(Me.SSTab1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.SSTab1.ResumeLayout(False)
		Me.SSTab1_TabPage0.ResumeLayout(False)
		Me.SSTab1_TabPage0.PerformLayout()
		Me.SSTab1_TabPage1.ResumeLayout(False)
		Me.SSTab1_TabPage1.PerformLayout()
		Me.frOpQbrSA.ResumeLayout(False)
		Me.frQbrPagAgencia.ResumeLayout(False)
		Me.Frame3.ResumeLayout(False)
		Me.Frame3.PerformLayout()
		Me.Frame1.ResumeLayout(False)
		Me.Frame2.ResumeLayout(False)
		Me.Frame2.PerformLayout()
		Me.frOpQbrPrg.ResumeLayout(False)
		Me.frPgCx.ResumeLayout(False)
		Me.SSTab3_TabPage1.ResumeLayout(False)
		Me.Frame7.ResumeLayout(False)
		Me.Frame5.ResumeLayout(False)
		Me.Frame4.ResumeLayout(False)
		Me.Frame4.PerformLayout()
		CType(Me.SSTab4, System.ComponentModel.ISupportInitialize).EndInit()
		Me.SSTab4.ResumeLayout(False)
		Me.SSTab4_TabPage0.ResumeLayout(False)
		Me.SSTab4_TabPage1.ResumeLayout(False)
		Me.SSTab4_TabPage2.ResumeLayout(False)
		CType(Me.Picture1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.Picture1.ResumeLayout(False)
		Me.Picture1.PerformLayout()
		Me.frSelec.ResumeLayout(False)
		Me.frDatas.ResumeLayout(False)
		Me.frDatas.PerformLayout()
		CType(Me.PL1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)

	End Sub
#End Region
End Class
