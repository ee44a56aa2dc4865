Partial Friend Class f76FichaFinancCabec
	Inherits VBLibrary.VB6Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f76FichaFinancCabec))
		Me.Frame4 = New VBLibrary.VB6Frame()
		Me.txNome = New VBLibrary.VB6TextBox()
		Me.Label4 = New VBLibrary.VB6Label()
		Me.Label5 = New VBLibrary.VB6Label()
		Me.txMatric = New VBLibrary.VB6Label()
		Me.CRTBAR1 = New CRToolBar80.CRTBAR()
		Me.Picture1 = New VBLibrary.VB6PictureBox()
		Me.Label15 = New VBLibrary.VB6Label()
		Me.Label28 = New VBLibrary.VB6Label()
		Me.stBarTopo = New VBLibrary.VB6StatusBar()
		Me.stBarTopo_Control = New System.Windows.Forms.StatusStrip()
		Me.stBarTopo_Panel1 = New System.Windows.Forms.ToolStripStatusLabel()
		Me.stBarTopo_Panel2 = New System.Windows.Forms.ToolStripStatusLabel()
		Me.stBarTopo_Panel3 = New System.Windows.Forms.ToolStripStatusLabel()
		Me.stBarTopo_Panel4 = New System.Windows.Forms.ToolStripStatusLabel()
		Me.SSTab1 = New VBLibrary.VB6SSTab()
		Me.SSTab1_TabPage0 = New System.Windows.Forms.TabPage()
		Me.cmdPlist_008 = New VBLibrary.VB6CommandButton()
		Me.txCdSindProf = New VBLibrary.VB6TextBox()
		Me.cmdPlist_014 = New VBLibrary.VB6CommandButton()
		Me.txUltSituacao = New VBLibrary.VB6TextBox()
		Me.cmdPlist_013 = New VBLibrary.VB6CommandButton()
		Me.txCodTime = New VBLibrary.VB6TextBox()
		Me.chkMCtr = New VBLibrary.VB6CheckBox()
		Me.txNroMltCtr = New VBLibrary.VB6TextBox()
		Me.cmdPlist_009 = New VBLibrary.VB6CommandButton()
		Me.txCdMObra = New VBLibrary.VB6TextBox()
		Me.txCdGRPS = New VBLibrary.VB6TextBox()
		Me.cmdPlist_010 = New VBLibrary.VB6CommandButton()
		Me.cmdPlist_011 = New VBLibrary.VB6CommandButton()
		Me.txCdHor = New VBLibrary.VB6TextBox()
		Me.cmdPlist_002 = New VBLibrary.VB6CommandButton()
		Me.txCdReceb = New VBLibrary.VB6TextBox()
		Me.txCdLotac = New VBLibrary.VB6TextBox()
		Me.txCdSind = New VBLibrary.VB6TextBox()
		Me.cmdPlist_005 = New VBLibrary.VB6CommandButton()
		Me.cmdPlist_006 = New VBLibrary.VB6CommandButton()
		Me.cmdPlist_007 = New VBLibrary.VB6CommandButton()
		Me.txTpBenef = New VBLibrary.VB6TextBox()
		Me.cmdPlist_004 = New VBLibrary.VB6CommandButton()
		Me.txeDataPagto = New VBLibrary.VB6MaskEdBox()
		Me.txeDtATS = New VBLibrary.VB6MaskEdBox()
		Me.PL1 = New CRPLst80.PL()
		Me.lblSindProf = New VBLibrary.VB6Label()
		Me.Label34 = New VBLibrary.VB6Label()
		Me.Label29 = New VBLibrary.VB6Label()
		Me.lblSituacao = New VBLibrary.VB6Label()
		Me.lblDenomTime = New VBLibrary.VB6Label()
		Me.lblTitTime = New VBLibrary.VB6Label()
		Me.lblCdGrps = New VBLibrary.VB6Label()
		Me.lblMaoObra = New VBLibrary.VB6Label()
		Me.Label19 = New VBLibrary.VB6Label()
		Me.Label14 = New VBLibrary.VB6Label()
		Me.Label22 = New VBLibrary.VB6Label()
		Me.Label23 = New VBLibrary.VB6Label()
		Me.Label13 = New VBLibrary.VB6Label()
		Me.lblHorar = New VBLibrary.VB6Label()
		Me.Label7 = New VBLibrary.VB6Label()
		Me.Label18 = New VBLibrary.VB6Label()
		Me.Label21 = New VBLibrary.VB6Label()
		Me.lblcdRec = New VBLibrary.VB6Label()
		Me.lblLotac = New VBLibrary.VB6Label()
		Me.Label24 = New VBLibrary.VB6Label()
		Me.lblSind = New VBLibrary.VB6Label()
		Me.Label20 = New VBLibrary.VB6Label()
		Me.lblTpBenef = New VBLibrary.VB6Label()
		Me.SSTab1_TabPage1 = New System.Windows.Forms.TabPage()
		Me.Frame1 = New VBLibrary.VB6Frame()
		Me.cmdPlist_003 = New VBLibrary.VB6CommandButton()
		Me.txTpSal = New VBLibrary.VB6TextBox()
		Me.lblTpSal = New VBLibrary.VB6Label()
		Me.Label17 = New VBLibrary.VB6Label()
		Me.frTabSal = New VBLibrary.VB6Frame()
		Me.cbNiveis = New VBLibrary.VB6ComboBox()
		Me.Label3 = New VBLibrary.VB6Label()
		Me.lblTabSalNome = New VBLibrary.VB6Label()
		Me.lblTabSal = New VBLibrary.VB6Label()
		Me.lblTabSalVig = New VBLibrary.VB6Label()
		Me.txCdCargo = New VBLibrary.VB6TextBox()
		Me.txSalario = New VBLibrary.VB6TextBox()
		Me.cmdPlist_001 = New VBLibrary.VB6CommandButton()
		Me.lblGrupo = New VBLibrary.VB6Label()
		Me.Label30 = New VBLibrary.VB6Label()
		Me.Label27 = New VBLibrary.VB6Label()
		Me.lblClasse = New VBLibrary.VB6Label()
		Me.Label26 = New VBLibrary.VB6Label()
		Me.lblNivel = New VBLibrary.VB6Label()
		Me.lblCargo = New VBLibrary.VB6Label()
		Me.Label2 = New VBLibrary.VB6Label()
		Me.Label16 = New VBLibrary.VB6Label()
		Me.SSTab1_TabPage2 = New System.Windows.Forms.TabPage()
		Me.Frame2 = New VBLibrary.VB6Frame()
		Me.txNroMatric = New VBLibrary.VB6TextBox()
		Me.txNroReg = New VBLibrary.VB6TextBox()
		Me.cmdPlist_012 = New VBLibrary.VB6CommandButton()
		Me.cmdPlist_000 = New VBLibrary.VB6CommandButton()
		Me.txNroFilial = New VBLibrary.VB6TextBox()
		Me.txCodEmpresa = New VBLibrary.VB6TextBox()
		Me.txHsFis = New VBLibrary.VB6TextBox()
		Me.txHsDia = New VBLibrary.VB6TextBox()
		Me.txDepSF = New VBLibrary.VB6TextBox()
		Me.txDepIR = New VBLibrary.VB6TextBox()
		Me.Label25 = New VBLibrary.VB6Label()
		Me.Label1 = New VBLibrary.VB6Label()
		Me.Label9 = New VBLibrary.VB6Label()
		Me.Label8 = New VBLibrary.VB6Label()
		Me.Label6 = New VBLibrary.VB6Label()
		Me.Label10 = New VBLibrary.VB6Label()
		Me.Label11 = New VBLibrary.VB6Label()
		Me.Label12 = New VBLibrary.VB6Label()
		Me.frESocial = New VBLibrary.VB6Frame()
		Me.cbESIndMV = New VBLibrary.VB6ComboBox()
		Me.cbESIndSimples = New VBLibrary.VB6ComboBox()
		Me.txESCodCateg = New VBLibrary.VB6TextBox()
		Me.cmdPlist_039 = New VBLibrary.VB6CommandButton()
		Me.txESGrauExp = New VBLibrary.VB6TextBox()
		Me.cmdPlist_040 = New VBLibrary.VB6CommandButton()
		Me.Label66 = New VBLibrary.VB6Label()
		Me.Label67 = New VBLibrary.VB6Label()
		Me.Label68 = New VBLibrary.VB6Label()
		Me.lblESCodCateg = New VBLibrary.VB6Label()
		Me.Label70 = New VBLibrary.VB6Label()
		Me.lblESGrauExp = New VBLibrary.VB6Label()
		Me.SSTab1_TabPage3 = New System.Windows.Forms.TabPage()
		Me.Frame3 = New VBLibrary.VB6Frame()
		Me.txeDtInicVigenciaOrig = New VBLibrary.VB6MaskEdBox()
		Me.Label36 = New VBLibrary.VB6Label()
		Me.frLantaliaSuc = New VBLibrary.VB6Frame()
		Me.chkESremunSuc = New VBLibrary.VB6CheckBox()
		Me.cmdPlist_020 = New VBLibrary.VB6CommandButton()
		Me.txCdCargoOrig = New VBLibrary.VB6TextBox()
		Me.cmdPlist_019 = New VBLibrary.VB6CommandButton()
		Me.txCdLotacOrig = New VBLibrary.VB6TextBox()
		Me.cmdPlist_018 = New VBLibrary.VB6CommandButton()
		Me.txCdGRPSOrig = New VBLibrary.VB6TextBox()
		Me.txNroMatricOrig = New VBLibrary.VB6TextBox()
		Me.cmdPlist_017 = New VBLibrary.VB6CommandButton()
		Me.cmdPlist_016 = New VBLibrary.VB6CommandButton()
		Me.txNroFilialOrig = New VBLibrary.VB6TextBox()
		Me.txCodEmpresaOrig = New VBLibrary.VB6TextBox()
		Me.cmdPlist_042 = New VBLibrary.VB6CommandButton()
		Me.txESGrauExpOrig = New VBLibrary.VB6TextBox()
		Me.cmdPlist_041 = New VBLibrary.VB6CommandButton()
		Me.txESCodCategOrig = New VBLibrary.VB6TextBox()
		Me.cbESIndSimplesOrig = New VBLibrary.VB6ComboBox()
		Me.cbESIndMVOrig = New VBLibrary.VB6ComboBox()
		Me.Label45 = New VBLibrary.VB6Label()
		Me.lblCargoOrig = New VBLibrary.VB6Label()
		Me.lblLotacOrig = New VBLibrary.VB6Label()
		Me.Label42 = New VBLibrary.VB6Label()
		Me.Label41 = New VBLibrary.VB6Label()
		Me.lblCdGrpsOrig = New VBLibrary.VB6Label()
		Me.Label39 = New VBLibrary.VB6Label()
		Me.Label38 = New VBLibrary.VB6Label()
		Me.Label37 = New VBLibrary.VB6Label()
		Me.lblESGrauExpOrig = New VBLibrary.VB6Label()
		Me.Label35 = New VBLibrary.VB6Label()
		Me.lblESCodCategOrig = New VBLibrary.VB6Label()
		Me.Label33 = New VBLibrary.VB6Label()
		Me.Label32 = New VBLibrary.VB6Label()
		Me.Label31 = New VBLibrary.VB6Label()
		Me.Shape1 = New VBLibrary.VB6Shape()
		Me.stBar = New VBLibrary.VB6StatusBar()
		Me.stBar_Control = New System.Windows.Forms.StatusStrip()
		Me.stBar_Panel1 = New System.Windows.Forms.ToolStripStatusLabel()
		Me.stBar_Panel2 = New System.Windows.Forms.ToolStripStatusLabel()
		Me.stBar_Panel3 = New System.Windows.Forms.ToolStripStatusLabel()
		Me.Frame4.SuspendLayout()
		CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Picture1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.Picture1.SuspendLayout()
		CType(Me.stBarTopo, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.stBarTopo_Control.SuspendLayout()
		CType(Me.SSTab1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SSTab1.SuspendLayout()
		Me.SSTab1_TabPage0.SuspendLayout()
		CType(Me.PL1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SSTab1_TabPage1.SuspendLayout()
		Me.Frame1.SuspendLayout()
		Me.frTabSal.SuspendLayout()
		Me.SSTab1_TabPage2.SuspendLayout()
		Me.Frame2.SuspendLayout()
		Me.frESocial.SuspendLayout()
		Me.SSTab1_TabPage3.SuspendLayout()
		Me.Frame3.SuspendLayout()
		Me.frLantaliaSuc.SuspendLayout()
		CType(Me.Shape1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.stBar, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.stBar_Control.SuspendLayout()
		Me.SuspendLayout()
		'
		'Frame4
		'
		Me.Frame4.BackColor = System.Drawing.SystemColors.Control
		Me.Frame4.Controls.Add(Me.txNome)
		Me.Frame4.Controls.Add(Me.Label4)
		Me.Frame4.Controls.Add(Me.Label5)
		Me.Frame4.Controls.Add(Me.txMatric)
		Me.Frame4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame4.Location = New System.Drawing.Point(8, 132)
		Me.Frame4.Name = "Frame4"
		Me.Frame4.Size = New System.Drawing.Size(528, 45)
		Me.Frame4.TabIndex = 140
		Me.Frame4.TabStop = False
		'
		'txNome
		'
		Me.txNome.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txNome.Location = New System.Drawing.Point(196, 16)
		Me.txNome.MaxLength = 70
		Me.txNome.Name = "txNome"
		Me.txNome.Size = New System.Drawing.Size(325, 20)
		Me.txNome.TabIndex = 141
		'
		'Label4
		'
		Me.Label4.Appearance = VBLibrary.VB6AppearanceConstants.vb6FlatAppearance
		Me.Label4.AutoSize = True
		Me.Label4.BackColor = System.Drawing.SystemColors.Window
		Me.Label4.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
		Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label4.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label4.Location = New System.Drawing.Point(9, 18)
		Me.Label4.Name = "Label4"
		Me.Label4.Size = New System.Drawing.Size(52, 13)
		Me.Label4.TabIndex = 144
		Me.Label4.Text = "Matrícula"
		'
		'Label5
		'
		Me.Label5.Appearance = VBLibrary.VB6AppearanceConstants.vb6FlatAppearance
		Me.Label5.AutoSize = True
		Me.Label5.BackColor = System.Drawing.SystemColors.Window
		Me.Label5.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
		Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label5.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label5.Location = New System.Drawing.Point(155, 19)
		Me.Label5.Name = "Label5"
		Me.Label5.Size = New System.Drawing.Size(38, 13)
		Me.Label5.TabIndex = 143
		Me.Label5.Text = "Nome "
		'
		'txMatric
		'
		Me.txMatric.BackColor = System.Drawing.SystemColors.Window
		Me.txMatric.BorderStyle = VBLibrary.VB6BorderStyleConstants.vb6FixedSingle
		Me.txMatric.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txMatric.ForeColor = System.Drawing.SystemColors.ControlText
		Me.txMatric.Location = New System.Drawing.Point(64, 16)
		Me.txMatric.Name = "txMatric"
		Me.txMatric.Size = New System.Drawing.Size(85, 19)
		Me.txMatric.TabIndex = 142
		'
		'CRTBAR1
		'
		Me.CRTBAR1.Align = VBLibrary.VBRUN.AlignConstants.vbAlignTop
		Me.CRTBAR1.BackColor = System.Drawing.SystemColors.Control
		Me.CRTBAR1.Dock = System.Windows.Forms.DockStyle.Top
		Me.CRTBAR1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CRTBAR1.Location = New System.Drawing.Point(0, 49)
		Me.CRTBAR1.Name = "CRTBAR1"
		Me.CRTBAR1.Size = New System.Drawing.Size(544, 39)
		Me.CRTBAR1.TabIndex = 61
		'
		'Picture1
		'
		Me.Picture1.AutoSize = True
		Me.Picture1.BackColor = System.Drawing.SystemColors.Window
		Me.Picture1.BorderStyle = VBLibrary.VB6BorderStyleConstants.vb6FixedSingle
		Me.Picture1.Controls.Add(Me.Label15)
		Me.Picture1.Controls.Add(Me.Label28)
		Me.Picture1.Dock = System.Windows.Forms.DockStyle.Top
		Me.Picture1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Picture1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Picture1.Location = New System.Drawing.Point(0, 0)
		Me.Picture1.Name = "Picture1"
		Me.Picture1.Size = New System.Drawing.Size(544, 49)
		Me.Picture1.TabIndex = 58
		'
		'Label15
		'
		Me.Label15.AutoSize = True
		Me.Label15.BackColor = System.Drawing.SystemColors.Control
		Me.Label15.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
		Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label15.Location = New System.Drawing.Point(8, 4)
		Me.Label15.Name = "Label15"
		Me.Label15.Size = New System.Drawing.Size(183, 13)
		Me.Label15.TabIndex = 59
		Me.Label15.Text = "Cabeçalho da Ficha Financeira"
		'
		'Label28
		'
		Me.Label28.AutoSize = True
		Me.Label28.BackColor = System.Drawing.SystemColors.Control
		Me.Label28.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
		Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label28.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label28.Location = New System.Drawing.Point(28, 24)
		Me.Label28.Name = "Label28"
		Me.Label28.Size = New System.Drawing.Size(406, 13)
		Me.Label28.TabIndex = 60
		Me.Label28.Text = "Armazena os dados de contexto da competência da Folha de Pagamento calculada."
		'
		'stBarTopo
		'
		Me.stBarTopo.Location = New System.Drawing.Point(0, 110)
		Me.stBarTopo.Name = "stBarTopo"
		Me.stBarTopo.Size = New System.Drawing.Size(2, 2)
		Me.stBarTopo.StatusStrip = Me.stBarTopo_Control
		'
		'stBarTopo_Control
		'
		Me.stBarTopo_Control.BackColor = System.Drawing.SystemColors.Control
		Me.stBarTopo_Control.Dock = System.Windows.Forms.DockStyle.Top
		Me.stBarTopo_Control.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.stBarTopo_Control.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.stBarTopo_Panel1, Me.stBarTopo_Panel2, Me.stBarTopo_Panel3, Me.stBarTopo_Panel4})
		Me.stBarTopo_Control.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.Flow
		Me.stBarTopo_Control.Location = New System.Drawing.Point(0, 110)
		Me.stBarTopo_Control.Name = "stBarTopo_Control"
		Me.stBarTopo_Control.ShowItemToolTips = True
		Me.stBarTopo_Control.Size = New System.Drawing.Size(544, 22)
		Me.stBarTopo_Control.SizingGrip = False
		Me.stBarTopo_Control.TabIndex = 44
		'
		'stBarTopo_Panel1
		'
		Me.stBarTopo_Panel1.AutoSize = False
		Me.stBarTopo_Panel1.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
			Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
			Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
		Me.stBarTopo_Panel1.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
		Me.stBarTopo_Panel1.DoubleClickEnabled = True
		Me.stBarTopo_Panel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.stBarTopo_Panel1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.stBarTopo_Panel1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.stBarTopo_Panel1.Name = "stBarTopo_Panel1"
		Me.stBarTopo_Panel1.Size = New System.Drawing.Size(98, 17)
		Me.stBarTopo_Panel1.Tag = "MinWidth" & Global.Microsoft.VisualBasic.ChrW(13) & "950" & Global.Microsoft.VisualBasic.ChrW(10)
		Me.stBarTopo_Panel1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.stBarTopo_Panel1.ToolTipText = "Competência"
		'
		'stBarTopo_Panel2
		'
		Me.stBarTopo_Panel2.AutoSize = False
		Me.stBarTopo_Panel2.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
			Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
			Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
		Me.stBarTopo_Panel2.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
		Me.stBarTopo_Panel2.DoubleClickEnabled = True
		Me.stBarTopo_Panel2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.stBarTopo_Panel2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.stBarTopo_Panel2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.stBarTopo_Panel2.Name = "stBarTopo_Panel2"
		Me.stBarTopo_Panel2.Size = New System.Drawing.Size(98, 17)
		Me.stBarTopo_Panel2.Tag = "MinWidth" & Global.Microsoft.VisualBasic.ChrW(13) & "1230" & Global.Microsoft.VisualBasic.ChrW(10)
		Me.stBarTopo_Panel2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.stBarTopo_Panel2.ToolTipText = "Data de Início de Vigência"
		'
		'stBarTopo_Panel3
		'
		Me.stBarTopo_Panel3.AutoSize = False
		Me.stBarTopo_Panel3.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
			Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
			Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
		Me.stBarTopo_Panel3.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
		Me.stBarTopo_Panel3.DoubleClickEnabled = True
		Me.stBarTopo_Panel3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.stBarTopo_Panel3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.stBarTopo_Panel3.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.stBarTopo_Panel3.Name = "stBarTopo_Panel3"
		Me.stBarTopo_Panel3.Size = New System.Drawing.Size(98, 17)
		Me.stBarTopo_Panel3.Tag = "MinWidth" & Global.Microsoft.VisualBasic.ChrW(13) & "1230" & Global.Microsoft.VisualBasic.ChrW(10)
		Me.stBarTopo_Panel3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.stBarTopo_Panel3.ToolTipText = "Data de Fim de Vigência"
		'
		'stBarTopo_Panel4
		'
		Me.stBarTopo_Panel4.AutoSize = False
		Me.stBarTopo_Panel4.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
			Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
			Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
		Me.stBarTopo_Panel4.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
		Me.stBarTopo_Panel4.DoubleClickEnabled = True
		Me.stBarTopo_Panel4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.stBarTopo_Panel4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.stBarTopo_Panel4.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.stBarTopo_Panel4.Name = "stBarTopo_Panel4"
		Me.stBarTopo_Panel4.Size = New System.Drawing.Size(98, 17)
		Me.stBarTopo_Panel4.Tag = "MinWidth" & Global.Microsoft.VisualBasic.ChrW(13) & "3000" & Global.Microsoft.VisualBasic.ChrW(10)
		Me.stBarTopo_Panel4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.stBarTopo_Panel4.ToolTipText = "Tipo de Pessoa"
		'
		'SSTab1
		'
		Me.SSTab1.Controls.Add(Me.SSTab1_TabPage0)
		Me.SSTab1.Controls.Add(Me.SSTab1_TabPage1)
		Me.SSTab1.Controls.Add(Me.SSTab1_TabPage2)
		Me.SSTab1.Controls.Add(Me.SSTab1_TabPage3)
		Me.SSTab1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.SSTab1.ItemSize = New System.Drawing.Size(62, 20)
		Me.SSTab1.Location = New System.Drawing.Point(8, 184)
		Me.SSTab1.Multiline = True
		Me.SSTab1.Name = "SSTab1"
		Me.SSTab1.SelectedIndex = 0
		Me.SSTab1.ShowToolTips = True
		Me.SSTab1.Size = New System.Drawing.Size(528, 334)
		Me.SSTab1.SizeMode = System.Windows.Forms.TabSizeMode.FillToRight
		Me.SSTab1.Tab = CType(0, Short)
		Me.SSTab1.TabCaptionAlignment = System.Drawing.StringAlignment.Center
		Me.SSTab1.TabIndex = 17
		Me.SSTab1.TabMaxWidth = 0.0!
		'
		'SSTab1_TabPage0
		'
		Me.SSTab1_TabPage0.BackColor = System.Drawing.SystemColors.Control
		Me.SSTab1_TabPage0.Controls.Add(Me.cmdPlist_008)
		Me.SSTab1_TabPage0.Controls.Add(Me.txCdSindProf)
		Me.SSTab1_TabPage0.Controls.Add(Me.cmdPlist_014)
		Me.SSTab1_TabPage0.Controls.Add(Me.txUltSituacao)
		Me.SSTab1_TabPage0.Controls.Add(Me.cmdPlist_013)
		Me.SSTab1_TabPage0.Controls.Add(Me.txCodTime)
		Me.SSTab1_TabPage0.Controls.Add(Me.chkMCtr)
		Me.SSTab1_TabPage0.Controls.Add(Me.txNroMltCtr)
		Me.SSTab1_TabPage0.Controls.Add(Me.cmdPlist_009)
		Me.SSTab1_TabPage0.Controls.Add(Me.txCdMObra)
		Me.SSTab1_TabPage0.Controls.Add(Me.txCdGRPS)
		Me.SSTab1_TabPage0.Controls.Add(Me.cmdPlist_010)
		Me.SSTab1_TabPage0.Controls.Add(Me.cmdPlist_011)
		Me.SSTab1_TabPage0.Controls.Add(Me.txCdHor)
		Me.SSTab1_TabPage0.Controls.Add(Me.cmdPlist_002)
		Me.SSTab1_TabPage0.Controls.Add(Me.txCdReceb)
		Me.SSTab1_TabPage0.Controls.Add(Me.txCdLotac)
		Me.SSTab1_TabPage0.Controls.Add(Me.txCdSind)
		Me.SSTab1_TabPage0.Controls.Add(Me.cmdPlist_005)
		Me.SSTab1_TabPage0.Controls.Add(Me.cmdPlist_006)
		Me.SSTab1_TabPage0.Controls.Add(Me.cmdPlist_007)
		Me.SSTab1_TabPage0.Controls.Add(Me.txTpBenef)
		Me.SSTab1_TabPage0.Controls.Add(Me.cmdPlist_004)
		Me.SSTab1_TabPage0.Controls.Add(Me.txeDataPagto)
		Me.SSTab1_TabPage0.Controls.Add(Me.txeDtATS)
		Me.SSTab1_TabPage0.Controls.Add(Me.PL1)
		Me.SSTab1_TabPage0.Controls.Add(Me.lblSindProf)
		Me.SSTab1_TabPage0.Controls.Add(Me.Label34)
		Me.SSTab1_TabPage0.Controls.Add(Me.Label29)
		Me.SSTab1_TabPage0.Controls.Add(Me.lblSituacao)
		Me.SSTab1_TabPage0.Controls.Add(Me.lblDenomTime)
		Me.SSTab1_TabPage0.Controls.Add(Me.lblTitTime)
		Me.SSTab1_TabPage0.Controls.Add(Me.lblCdGrps)
		Me.SSTab1_TabPage0.Controls.Add(Me.lblMaoObra)
		Me.SSTab1_TabPage0.Controls.Add(Me.Label19)
		Me.SSTab1_TabPage0.Controls.Add(Me.Label14)
		Me.SSTab1_TabPage0.Controls.Add(Me.Label22)
		Me.SSTab1_TabPage0.Controls.Add(Me.Label23)
		Me.SSTab1_TabPage0.Controls.Add(Me.Label13)
		Me.SSTab1_TabPage0.Controls.Add(Me.lblHorar)
		Me.SSTab1_TabPage0.Controls.Add(Me.Label7)
		Me.SSTab1_TabPage0.Controls.Add(Me.Label18)
		Me.SSTab1_TabPage0.Controls.Add(Me.Label21)
		Me.SSTab1_TabPage0.Controls.Add(Me.lblcdRec)
		Me.SSTab1_TabPage0.Controls.Add(Me.lblLotac)
		Me.SSTab1_TabPage0.Controls.Add(Me.Label24)
		Me.SSTab1_TabPage0.Controls.Add(Me.lblSind)
		Me.SSTab1_TabPage0.Controls.Add(Me.Label20)
		Me.SSTab1_TabPage0.Controls.Add(Me.lblTpBenef)
		Me.SSTab1_TabPage0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.SSTab1_TabPage0.Location = New System.Drawing.Point(4, 24)
		Me.SSTab1_TabPage0.Name = "SSTab1_TabPage0"
		Me.SSTab1_TabPage0.Size = New System.Drawing.Size(520, 306)
		Me.SSTab1_TabPage0.TabIndex = 0
		Me.SSTab1_TabPage0.Text = "Geral"
		'
		'cmdPlist_008
		'
		Me.cmdPlist_008.BackColor = System.Drawing.SystemColors.Control
		Me.cmdPlist_008.DisabledPicture = CType(resources.GetObject("cmdPlist_008.DisabledPicture"), System.Drawing.Image)
		Me.cmdPlist_008.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdPlist_008.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdPlist_008.Location = New System.Drawing.Point(160, 75)
		Me.cmdPlist_008.Name = "cmdPlist_008"
		Me.cmdPlist_008.Picture = CType(resources.GetObject("cmdPlist_008.Picture"), System.Drawing.Image)
		Me.cmdPlist_008.Size = New System.Drawing.Size(24, 22)
		Me.cmdPlist_008.TabIndex = 2
		Me.cmdPlist_008.Text = "..."
		Me.cmdPlist_008.UseVisualStyleBackColor = False
		'
		'txCdSindProf
		'
		Me.txCdSindProf.Enabled = False
		Me.txCdSindProf.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txCdSindProf.Location = New System.Drawing.Point(104, 76)
		Me.txCdSindProf.Name = "txCdSindProf"
		Me.txCdSindProf.Size = New System.Drawing.Size(53, 20)
		Me.txCdSindProf.TabIndex = 145
		'
		'cmdPlist_014
		'
		Me.cmdPlist_014.BackColor = System.Drawing.SystemColors.Control
		Me.cmdPlist_014.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdPlist_014.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdPlist_014.Location = New System.Drawing.Point(160, 271)
		Me.cmdPlist_014.Name = "cmdPlist_014"
		Me.cmdPlist_014.Size = New System.Drawing.Size(24, 22)
		Me.cmdPlist_014.TabIndex = 9
		Me.cmdPlist_014.Text = "..."
		Me.cmdPlist_014.UseVisualStyleBackColor = False
		'
		'txUltSituacao
		'
		Me.txUltSituacao.Enabled = False
		Me.txUltSituacao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txUltSituacao.Location = New System.Drawing.Point(104, 272)
		Me.txUltSituacao.Name = "txUltSituacao"
		Me.txUltSituacao.Size = New System.Drawing.Size(53, 20)
		Me.txUltSituacao.TabIndex = 67
		'
		'cmdPlist_013
		'
		Me.cmdPlist_013.BackColor = System.Drawing.SystemColors.Control
		Me.cmdPlist_013.DisabledPicture = CType(resources.GetObject("cmdPlist_013.DisabledPicture"), System.Drawing.Image)
		Me.cmdPlist_013.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdPlist_013.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdPlist_013.Location = New System.Drawing.Point(160, 131)
		Me.cmdPlist_013.Name = "cmdPlist_013"
		Me.cmdPlist_013.Picture = CType(resources.GetObject("cmdPlist_013.Picture"), System.Drawing.Image)
		Me.cmdPlist_013.Size = New System.Drawing.Size(24, 22)
		Me.cmdPlist_013.TabIndex = 4
		Me.cmdPlist_013.Text = "..."
		Me.cmdPlist_013.UseVisualStyleBackColor = False
		'
		'txCodTime
		'
		Me.txCodTime.Enabled = False
		Me.txCodTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txCodTime.Location = New System.Drawing.Point(104, 132)
		Me.txCodTime.Name = "txCodTime"
		Me.txCodTime.Size = New System.Drawing.Size(53, 20)
		Me.txCodTime.TabIndex = 64
		'
		'chkMCtr
		'
		Me.chkMCtr.BackColor = System.Drawing.SystemColors.Control
		Me.chkMCtr.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkMCtr.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkMCtr.Location = New System.Drawing.Point(420, 186)
		Me.chkMCtr.Name = "chkMCtr"
		Me.chkMCtr.Size = New System.Drawing.Size(93, 16)
		Me.chkMCtr.TabIndex = 11
		Me.chkMCtr.Text = "Multicontrato"
		Me.chkMCtr.UseVisualStyleBackColor = False
		'
		'txNroMltCtr
		'
		Me.txNroMltCtr.Enabled = False
		Me.txNroMltCtr.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txNroMltCtr.Location = New System.Drawing.Point(420, 219)
		Me.txNroMltCtr.Name = "txNroMltCtr"
		Me.txNroMltCtr.Size = New System.Drawing.Size(65, 20)
		Me.txNroMltCtr.TabIndex = 42
		'
		'cmdPlist_009
		'
		Me.cmdPlist_009.BackColor = System.Drawing.SystemColors.Control
		Me.cmdPlist_009.DisabledPicture = CType(resources.GetObject("cmdPlist_009.DisabledPicture"), System.Drawing.Image)
		Me.cmdPlist_009.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdPlist_009.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdPlist_009.Location = New System.Drawing.Point(488, 218)
		Me.cmdPlist_009.Name = "cmdPlist_009"
		Me.cmdPlist_009.Picture = CType(resources.GetObject("cmdPlist_009.Picture"), System.Drawing.Image)
		Me.cmdPlist_009.Size = New System.Drawing.Size(24, 22)
		Me.cmdPlist_009.TabIndex = 12
		Me.cmdPlist_009.Text = "..."
		Me.cmdPlist_009.UseVisualStyleBackColor = False
		'
		'txCdMObra
		'
		Me.txCdMObra.Enabled = False
		Me.txCdMObra.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txCdMObra.Location = New System.Drawing.Point(104, 216)
		Me.txCdMObra.Name = "txCdMObra"
		Me.txCdMObra.Size = New System.Drawing.Size(53, 20)
		Me.txCdMObra.TabIndex = 39
		'
		'txCdGRPS
		'
		Me.txCdGRPS.Enabled = False
		Me.txCdGRPS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txCdGRPS.Location = New System.Drawing.Point(104, 160)
		Me.txCdGRPS.Name = "txCdGRPS"
		Me.txCdGRPS.Size = New System.Drawing.Size(53, 20)
		Me.txCdGRPS.TabIndex = 38
		'
		'cmdPlist_010
		'
		Me.cmdPlist_010.BackColor = System.Drawing.SystemColors.Control
		Me.cmdPlist_010.DisabledPicture = CType(resources.GetObject("cmdPlist_010.DisabledPicture"), System.Drawing.Image)
		Me.cmdPlist_010.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdPlist_010.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdPlist_010.Location = New System.Drawing.Point(160, 215)
		Me.cmdPlist_010.Name = "cmdPlist_010"
		Me.cmdPlist_010.Picture = CType(resources.GetObject("cmdPlist_010.Picture"), System.Drawing.Image)
		Me.cmdPlist_010.Size = New System.Drawing.Size(24, 22)
		Me.cmdPlist_010.TabIndex = 7
		Me.cmdPlist_010.Text = "..."
		Me.cmdPlist_010.UseVisualStyleBackColor = False
		'
		'cmdPlist_011
		'
		Me.cmdPlist_011.BackColor = System.Drawing.SystemColors.Control
		Me.cmdPlist_011.DisabledPicture = CType(resources.GetObject("cmdPlist_011.DisabledPicture"), System.Drawing.Image)
		Me.cmdPlist_011.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdPlist_011.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdPlist_011.Location = New System.Drawing.Point(160, 159)
		Me.cmdPlist_011.Name = "cmdPlist_011"
		Me.cmdPlist_011.Picture = CType(resources.GetObject("cmdPlist_011.Picture"), System.Drawing.Image)
		Me.cmdPlist_011.Size = New System.Drawing.Size(24, 22)
		Me.cmdPlist_011.TabIndex = 5
		Me.cmdPlist_011.Text = "..."
		Me.cmdPlist_011.UseVisualStyleBackColor = False
		'
		'txCdHor
		'
		Me.txCdHor.Enabled = False
		Me.txCdHor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txCdHor.Location = New System.Drawing.Point(104, 104)
		Me.txCdHor.Name = "txCdHor"
		Me.txCdHor.Size = New System.Drawing.Size(53, 20)
		Me.txCdHor.TabIndex = 35
		'
		'cmdPlist_002
		'
		Me.cmdPlist_002.BackColor = System.Drawing.SystemColors.Control
		Me.cmdPlist_002.DisabledPicture = CType(resources.GetObject("cmdPlist_002.DisabledPicture"), System.Drawing.Image)
		Me.cmdPlist_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdPlist_002.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdPlist_002.Location = New System.Drawing.Point(160, 103)
		Me.cmdPlist_002.Name = "cmdPlist_002"
		Me.cmdPlist_002.Picture = CType(resources.GetObject("cmdPlist_002.Picture"), System.Drawing.Image)
		Me.cmdPlist_002.Size = New System.Drawing.Size(24, 22)
		Me.cmdPlist_002.TabIndex = 3
		Me.cmdPlist_002.Text = "..."
		Me.cmdPlist_002.UseVisualStyleBackColor = False
		'
		'txCdReceb
		'
		Me.txCdReceb.Enabled = False
		Me.txCdReceb.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txCdReceb.Location = New System.Drawing.Point(104, 188)
		Me.txCdReceb.Name = "txCdReceb"
		Me.txCdReceb.Size = New System.Drawing.Size(53, 20)
		Me.txCdReceb.TabIndex = 27
		'
		'txCdLotac
		'
		Me.txCdLotac.Enabled = False
		Me.txCdLotac.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txCdLotac.Location = New System.Drawing.Point(104, 16)
		Me.txCdLotac.Name = "txCdLotac"
		Me.txCdLotac.Size = New System.Drawing.Size(53, 20)
		Me.txCdLotac.TabIndex = 26
		'
		'txCdSind
		'
		Me.txCdSind.Enabled = False
		Me.txCdSind.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txCdSind.Location = New System.Drawing.Point(104, 44)
		Me.txCdSind.Name = "txCdSind"
		Me.txCdSind.Size = New System.Drawing.Size(53, 20)
		Me.txCdSind.TabIndex = 25
		'
		'cmdPlist_005
		'
		Me.cmdPlist_005.BackColor = System.Drawing.SystemColors.Control
		Me.cmdPlist_005.DisabledPicture = CType(resources.GetObject("cmdPlist_005.DisabledPicture"), System.Drawing.Image)
		Me.cmdPlist_005.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdPlist_005.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdPlist_005.Location = New System.Drawing.Point(160, 187)
		Me.cmdPlist_005.Name = "cmdPlist_005"
		Me.cmdPlist_005.Picture = CType(resources.GetObject("cmdPlist_005.Picture"), System.Drawing.Image)
		Me.cmdPlist_005.Size = New System.Drawing.Size(24, 22)
		Me.cmdPlist_005.TabIndex = 6
		Me.cmdPlist_005.Text = "..."
		Me.cmdPlist_005.UseVisualStyleBackColor = False
		'
		'cmdPlist_006
		'
		Me.cmdPlist_006.BackColor = System.Drawing.SystemColors.Control
		Me.cmdPlist_006.DisabledPicture = CType(resources.GetObject("cmdPlist_006.DisabledPicture"), System.Drawing.Image)
		Me.cmdPlist_006.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdPlist_006.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdPlist_006.Location = New System.Drawing.Point(160, 15)
		Me.cmdPlist_006.Name = "cmdPlist_006"
		Me.cmdPlist_006.Picture = CType(resources.GetObject("cmdPlist_006.Picture"), System.Drawing.Image)
		Me.cmdPlist_006.Size = New System.Drawing.Size(24, 22)
		Me.cmdPlist_006.TabIndex = 0
		Me.cmdPlist_006.Text = "..."
		Me.cmdPlist_006.UseVisualStyleBackColor = False
		'
		'cmdPlist_007
		'
		Me.cmdPlist_007.BackColor = System.Drawing.SystemColors.Control
		Me.cmdPlist_007.DisabledPicture = CType(resources.GetObject("cmdPlist_007.DisabledPicture"), System.Drawing.Image)
		Me.cmdPlist_007.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdPlist_007.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdPlist_007.Location = New System.Drawing.Point(160, 43)
		Me.cmdPlist_007.Name = "cmdPlist_007"
		Me.cmdPlist_007.Picture = CType(resources.GetObject("cmdPlist_007.Picture"), System.Drawing.Image)
		Me.cmdPlist_007.Size = New System.Drawing.Size(24, 22)
		Me.cmdPlist_007.TabIndex = 1
		Me.cmdPlist_007.Text = "..."
		Me.cmdPlist_007.UseVisualStyleBackColor = False
		'
		'txTpBenef
		'
		Me.txTpBenef.Enabled = False
		Me.txTpBenef.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txTpBenef.Location = New System.Drawing.Point(104, 244)
		Me.txTpBenef.Name = "txTpBenef"
		Me.txTpBenef.Size = New System.Drawing.Size(53, 20)
		Me.txTpBenef.TabIndex = 22
		'
		'cmdPlist_004
		'
		Me.cmdPlist_004.BackColor = System.Drawing.SystemColors.Control
		Me.cmdPlist_004.DisabledPicture = CType(resources.GetObject("cmdPlist_004.DisabledPicture"), System.Drawing.Image)
		Me.cmdPlist_004.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdPlist_004.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdPlist_004.Location = New System.Drawing.Point(160, 243)
		Me.cmdPlist_004.Name = "cmdPlist_004"
		Me.cmdPlist_004.Picture = CType(resources.GetObject("cmdPlist_004.Picture"), System.Drawing.Image)
		Me.cmdPlist_004.Size = New System.Drawing.Size(24, 22)
		Me.cmdPlist_004.TabIndex = 8
		Me.cmdPlist_004.Text = "..."
		Me.cmdPlist_004.UseVisualStyleBackColor = False
		'
		'txeDataPagto
		'
		Me.txeDataPagto.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskExcludeLiterals
		Me.txeDataPagto.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
		Me.txeDataPagto.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txeDataPagto.HidePromptOnLeave = True
		Me.txeDataPagto.Location = New System.Drawing.Point(426, 272)
		Me.txeDataPagto.Mask = "##/##/####"
		Me.txeDataPagto.Name = "txeDataPagto"
		Me.txeDataPagto.ResetOnPrompt = False
		Me.txeDataPagto.ResetOnSpace = False
		Me.txeDataPagto.Size = New System.Drawing.Size(85, 20)
		Me.txeDataPagto.TabIndex = 13
		Me.txeDataPagto.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
		'
		'txeDtATS
		'
		Me.txeDtATS.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskExcludeLiterals
		Me.txeDtATS.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
		Me.txeDtATS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txeDtATS.HidePromptOnLeave = True
		Me.txeDtATS.Location = New System.Drawing.Point(426, 163)
		Me.txeDtATS.Mask = "##/##/####"
		Me.txeDtATS.Name = "txeDtATS"
		Me.txeDtATS.ResetOnPrompt = False
		Me.txeDtATS.ResetOnSpace = False
		Me.txeDtATS.Size = New System.Drawing.Size(85, 20)
		Me.txeDtATS.TabIndex = 10
		Me.txeDtATS.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
		'
		'PL1
		'
		Me.PL1.BackColor = System.Drawing.SystemColors.Control
		Me.PL1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.PL1.InvisibleAtRuntime = True
		Me.PL1.KeyPreview = True
		Me.PL1.Location = New System.Drawing.Point(492, 12)
		Me.PL1.Name = "PL1"
		Me.PL1.Size = New System.Drawing.Size(22, 22)
		Me.PL1.TabIndex = 146
		'
		'lblSindProf
		'
		Me.lblSindProf.Appearance = VBLibrary.VB6AppearanceConstants.vb6FlatAppearance
		Me.lblSindProf.BackColor = System.Drawing.SystemColors.Window
		Me.lblSindProf.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
		Me.lblSindProf.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblSindProf.ForeColor = System.Drawing.Color.Blue
		Me.lblSindProf.Location = New System.Drawing.Point(184, 79)
		Me.lblSindProf.Name = "lblSindProf"
		Me.lblSindProf.Size = New System.Drawing.Size(314, 13)
		Me.lblSindProf.TabIndex = 147
		Me.lblSindProf.Text = "Sindicato"
		'
		'Label34
		'
		Me.Label34.Appearance = VBLibrary.VB6AppearanceConstants.vb6FlatAppearance
		Me.Label34.AutoSize = True
		Me.Label34.BackColor = System.Drawing.SystemColors.Window
		Me.Label34.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
		Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label34.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label34.Location = New System.Drawing.Point(8, 79)
		Me.Label34.Name = "Label34"
		Me.Label34.Size = New System.Drawing.Size(83, 13)
		Me.Label34.TabIndex = 146
		Me.Label34.Text = "Sindicato Profis."
		'
		'Label29
		'
		Me.Label29.AutoSize = True
		Me.Label29.BackColor = System.Drawing.SystemColors.Control
		Me.Label29.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
		Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label29.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label29.Location = New System.Drawing.Point(8, 275)
		Me.Label29.Name = "Label29"
		Me.Label29.Size = New System.Drawing.Size(49, 13)
		Me.Label29.TabIndex = 69
		Me.Label29.Text = "Situação"
		'
		'lblSituacao
		'
		Me.lblSituacao.BackColor = System.Drawing.SystemColors.Control
		Me.lblSituacao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblSituacao.ForeColor = System.Drawing.Color.Blue
		Me.lblSituacao.Location = New System.Drawing.Point(184, 274)
		Me.lblSituacao.Name = "lblSituacao"
		Me.lblSituacao.Size = New System.Drawing.Size(232, 13)
		Me.lblSituacao.TabIndex = 68
		Me.lblSituacao.Text = "Situacao"
		'
		'lblDenomTime
		'
		Me.lblDenomTime.BackColor = System.Drawing.SystemColors.Control
		Me.lblDenomTime.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
		Me.lblDenomTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblDenomTime.ForeColor = System.Drawing.Color.Blue
		Me.lblDenomTime.Location = New System.Drawing.Point(184, 135)
		Me.lblDenomTime.Name = "lblDenomTime"
		Me.lblDenomTime.Size = New System.Drawing.Size(321, 13)
		Me.lblDenomTime.TabIndex = 66
		Me.lblDenomTime.Text = "Time"
		'
		'lblTitTime
		'
		Me.lblTitTime.Appearance = VBLibrary.VB6AppearanceConstants.vb6FlatAppearance
		Me.lblTitTime.AutoSize = True
		Me.lblTitTime.BackColor = System.Drawing.SystemColors.Window
		Me.lblTitTime.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
		Me.lblTitTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblTitTime.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblTitTime.Location = New System.Drawing.Point(8, 135)
		Me.lblTitTime.Name = "lblTitTime"
		Me.lblTitTime.Size = New System.Drawing.Size(30, 13)
		Me.lblTitTime.TabIndex = 65
		Me.lblTitTime.Text = "Time"
		Me.lblTitTime.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'lblCdGrps
		'
		Me.lblCdGrps.BackColor = System.Drawing.SystemColors.Control
		Me.lblCdGrps.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
		Me.lblCdGrps.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblCdGrps.ForeColor = System.Drawing.Color.Blue
		Me.lblCdGrps.Location = New System.Drawing.Point(184, 162)
		Me.lblCdGrps.Name = "lblCdGrps"
		Me.lblCdGrps.Size = New System.Drawing.Size(232, 13)
		Me.lblCdGrps.TabIndex = 63
		Me.lblCdGrps.Text = "CdGrps"
		'
		'lblMaoObra
		'
		Me.lblMaoObra.Appearance = VBLibrary.VB6AppearanceConstants.vb6FlatAppearance
		Me.lblMaoObra.BackColor = System.Drawing.SystemColors.Window
		Me.lblMaoObra.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
		Me.lblMaoObra.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblMaoObra.ForeColor = System.Drawing.Color.Blue
		Me.lblMaoObra.Location = New System.Drawing.Point(184, 218)
		Me.lblMaoObra.Name = "lblMaoObra"
		Me.lblMaoObra.Size = New System.Drawing.Size(232, 13)
		Me.lblMaoObra.TabIndex = 62
		Me.lblMaoObra.Text = "Tp MaoObra"
		'
		'Label19
		'
		Me.Label19.Appearance = VBLibrary.VB6AppearanceConstants.vb6FlatAppearance
		Me.Label19.AutoSize = True
		Me.Label19.BackColor = System.Drawing.SystemColors.Window
		Me.Label19.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
		Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label19.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label19.Location = New System.Drawing.Point(423, 147)
		Me.Label19.Name = "Label19"
		Me.Label19.Size = New System.Drawing.Size(84, 13)
		Me.Label19.TabIndex = 45
		Me.Label19.Text = "Data Início ATS"
		'
		'Label14
		'
		Me.Label14.Appearance = VBLibrary.VB6AppearanceConstants.vb6FlatAppearance
		Me.Label14.AutoSize = True
		Me.Label14.BackColor = System.Drawing.SystemColors.Window
		Me.Label14.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
		Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label14.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label14.Location = New System.Drawing.Point(417, 203)
		Me.Label14.Name = "Label14"
		Me.Label14.Size = New System.Drawing.Size(91, 13)
		Me.Label14.TabIndex = 43
		Me.Label14.Text = "Nro. Multicontrato"
		'
		'Label22
		'
		Me.Label22.Appearance = VBLibrary.VB6AppearanceConstants.vb6FlatAppearance
		Me.Label22.AutoSize = True
		Me.Label22.BackColor = System.Drawing.SystemColors.Window
		Me.Label22.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
		Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label22.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label22.Location = New System.Drawing.Point(8, 219)
		Me.Label22.Name = "Label22"
		Me.Label22.Size = New System.Drawing.Size(79, 13)
		Me.Label22.TabIndex = 41
		Me.Label22.Text = "Cód. Mão Obra"
		'
		'Label23
		'
		Me.Label23.Appearance = VBLibrary.VB6AppearanceConstants.vb6FlatAppearance
		Me.Label23.AutoSize = True
		Me.Label23.BackColor = System.Drawing.SystemColors.Window
		Me.Label23.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
		Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label23.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label23.Location = New System.Drawing.Point(8, 163)
		Me.Label23.Name = "Label23"
		Me.Label23.Size = New System.Drawing.Size(54, 13)
		Me.Label23.TabIndex = 40
		Me.Label23.Text = "Cód. GPS"
		'
		'Label13
		'
		Me.Label13.Appearance = VBLibrary.VB6AppearanceConstants.vb6FlatAppearance
		Me.Label13.AutoSize = True
		Me.Label13.BackColor = System.Drawing.SystemColors.Window
		Me.Label13.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
		Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label13.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label13.Location = New System.Drawing.Point(8, 107)
		Me.Label13.Name = "Label13"
		Me.Label13.Size = New System.Drawing.Size(66, 13)
		Me.Label13.TabIndex = 37
		Me.Label13.Text = "Cód. Horário"
		'
		'lblHorar
		'
		Me.lblHorar.Appearance = VBLibrary.VB6AppearanceConstants.vb6FlatAppearance
		Me.lblHorar.AutoSize = True
		Me.lblHorar.BackColor = System.Drawing.SystemColors.Window
		Me.lblHorar.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
		Me.lblHorar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblHorar.ForeColor = System.Drawing.Color.Blue
		Me.lblHorar.Location = New System.Drawing.Point(184, 107)
		Me.lblHorar.Name = "lblHorar"
		Me.lblHorar.Size = New System.Drawing.Size(41, 13)
		Me.lblHorar.TabIndex = 36
		Me.lblHorar.Text = "Horario"
		'
		'Label7
		'
		Me.Label7.Appearance = VBLibrary.VB6AppearanceConstants.vb6FlatAppearance
		Me.Label7.AutoSize = True
		Me.Label7.BackColor = System.Drawing.SystemColors.Window
		Me.Label7.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
		Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label7.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label7.Location = New System.Drawing.Point(423, 256)
		Me.Label7.Name = "Label7"
		Me.Label7.Size = New System.Drawing.Size(61, 13)
		Me.Label7.TabIndex = 34
		Me.Label7.Text = "Data Pagto"
		'
		'Label18
		'
		Me.Label18.Appearance = VBLibrary.VB6AppearanceConstants.vb6FlatAppearance
		Me.Label18.AutoSize = True
		Me.Label18.BackColor = System.Drawing.SystemColors.Window
		Me.Label18.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
		Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label18.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label18.Location = New System.Drawing.Point(8, 191)
		Me.Label18.Name = "Label18"
		Me.Label18.Size = New System.Drawing.Size(95, 13)
		Me.Label18.TabIndex = 33
		Me.Label18.Text = "Cód. Recebimento"
		'
		'Label21
		'
		Me.Label21.Appearance = VBLibrary.VB6AppearanceConstants.vb6FlatAppearance
		Me.Label21.AutoSize = True
		Me.Label21.BackColor = System.Drawing.SystemColors.Window
		Me.Label21.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
		Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label21.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label21.Location = New System.Drawing.Point(8, 19)
		Me.Label21.Name = "Label21"
		Me.Label21.Size = New System.Drawing.Size(46, 13)
		Me.Label21.TabIndex = 32
		Me.Label21.Text = "Lotação"
		'
		'lblcdRec
		'
		Me.lblcdRec.Appearance = VBLibrary.VB6AppearanceConstants.vb6FlatAppearance
		Me.lblcdRec.BackColor = System.Drawing.SystemColors.Window
		Me.lblcdRec.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
		Me.lblcdRec.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblcdRec.ForeColor = System.Drawing.Color.Blue
		Me.lblcdRec.Location = New System.Drawing.Point(184, 190)
		Me.lblcdRec.Name = "lblcdRec"
		Me.lblcdRec.Size = New System.Drawing.Size(232, 13)
		Me.lblcdRec.TabIndex = 31
		Me.lblcdRec.Text = "Cd. receb"
		'
		'lblLotac
		'
		Me.lblLotac.Appearance = VBLibrary.VB6AppearanceConstants.vb6FlatAppearance
		Me.lblLotac.BackColor = System.Drawing.SystemColors.Window
		Me.lblLotac.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
		Me.lblLotac.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblLotac.ForeColor = System.Drawing.Color.Blue
		Me.lblLotac.Location = New System.Drawing.Point(184, 19)
		Me.lblLotac.Name = "lblLotac"
		Me.lblLotac.Size = New System.Drawing.Size(314, 13)
		Me.lblLotac.TabIndex = 30
		Me.lblLotac.Text = "Lotaçao"
		'
		'Label24
		'
		Me.Label24.Appearance = VBLibrary.VB6AppearanceConstants.vb6FlatAppearance
		Me.Label24.AutoSize = True
		Me.Label24.BackColor = System.Drawing.SystemColors.Window
		Me.Label24.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
		Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label24.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label24.Location = New System.Drawing.Point(8, 47)
		Me.Label24.Name = "Label24"
		Me.Label24.Size = New System.Drawing.Size(51, 13)
		Me.Label24.TabIndex = 29
		Me.Label24.Text = "Sindicato"
		'
		'lblSind
		'
		Me.lblSind.Appearance = VBLibrary.VB6AppearanceConstants.vb6FlatAppearance
		Me.lblSind.BackColor = System.Drawing.SystemColors.Window
		Me.lblSind.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
		Me.lblSind.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblSind.ForeColor = System.Drawing.Color.Blue
		Me.lblSind.Location = New System.Drawing.Point(184, 47)
		Me.lblSind.Name = "lblSind"
		Me.lblSind.Size = New System.Drawing.Size(314, 13)
		Me.lblSind.TabIndex = 28
		Me.lblSind.Text = "Sindicato"
		'
		'Label20
		'
		Me.Label20.Appearance = VBLibrary.VB6AppearanceConstants.vb6FlatAppearance
		Me.Label20.AutoSize = True
		Me.Label20.BackColor = System.Drawing.SystemColors.Window
		Me.Label20.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
		Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label20.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label20.Location = New System.Drawing.Point(8, 247)
		Me.Label20.Name = "Label20"
		Me.Label20.Size = New System.Drawing.Size(86, 13)
		Me.Label20.TabIndex = 24
		Me.Label20.Text = "Tipo Beneficiário"
		'
		'lblTpBenef
		'
		Me.lblTpBenef.Appearance = VBLibrary.VB6AppearanceConstants.vb6FlatAppearance
		Me.lblTpBenef.BackColor = System.Drawing.SystemColors.Window
		Me.lblTpBenef.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
		Me.lblTpBenef.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblTpBenef.ForeColor = System.Drawing.Color.Blue
		Me.lblTpBenef.Location = New System.Drawing.Point(184, 246)
		Me.lblTpBenef.Name = "lblTpBenef"
		Me.lblTpBenef.Size = New System.Drawing.Size(232, 13)
		Me.lblTpBenef.TabIndex = 23
		Me.lblTpBenef.Text = "Tp Beneficiario"
		'
		'SSTab1_TabPage1
		'
		Me.SSTab1_TabPage1.BackColor = System.Drawing.SystemColors.Control
		Me.SSTab1_TabPage1.Controls.Add(Me.Frame1)
		Me.SSTab1_TabPage1.Controls.Add(Me.frTabSal)
		Me.SSTab1_TabPage1.Controls.Add(Me.txCdCargo)
		Me.SSTab1_TabPage1.Controls.Add(Me.txSalario)
		Me.SSTab1_TabPage1.Controls.Add(Me.cmdPlist_001)
		Me.SSTab1_TabPage1.Controls.Add(Me.lblGrupo)
		Me.SSTab1_TabPage1.Controls.Add(Me.Label30)
		Me.SSTab1_TabPage1.Controls.Add(Me.Label27)
		Me.SSTab1_TabPage1.Controls.Add(Me.lblClasse)
		Me.SSTab1_TabPage1.Controls.Add(Me.Label26)
		Me.SSTab1_TabPage1.Controls.Add(Me.lblNivel)
		Me.SSTab1_TabPage1.Controls.Add(Me.lblCargo)
		Me.SSTab1_TabPage1.Controls.Add(Me.Label2)
		Me.SSTab1_TabPage1.Controls.Add(Me.Label16)
		Me.SSTab1_TabPage1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.SSTab1_TabPage1.Location = New System.Drawing.Point(4, 24)
		Me.SSTab1_TabPage1.Name = "SSTab1_TabPage1"
		Me.SSTab1_TabPage1.Size = New System.Drawing.Size(520, 306)
		Me.SSTab1_TabPage1.TabIndex = 1
		Me.SSTab1_TabPage1.Text = "Cargo/Salário"
		'
		'Frame1
		'
		Me.Frame1.BackColor = System.Drawing.SystemColors.Control
		Me.Frame1.Controls.Add(Me.cmdPlist_003)
		Me.Frame1.Controls.Add(Me.txTpSal)
		Me.Frame1.Controls.Add(Me.lblTpSal)
		Me.Frame1.Controls.Add(Me.Label17)
		Me.Frame1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame1.Location = New System.Drawing.Point(12, 244)
		Me.Frame1.Name = "Frame1"
		Me.Frame1.Size = New System.Drawing.Size(505, 45)
		Me.Frame1.TabIndex = 70
		Me.Frame1.TabStop = False
		'
		'cmdPlist_003
		'
		Me.cmdPlist_003.BackColor = System.Drawing.SystemColors.Control
		Me.cmdPlist_003.DisabledPicture = CType(resources.GetObject("cmdPlist_003.DisabledPicture"), System.Drawing.Image)
		Me.cmdPlist_003.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdPlist_003.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdPlist_003.Location = New System.Drawing.Point(120, 15)
		Me.cmdPlist_003.Name = "cmdPlist_003"
		Me.cmdPlist_003.Picture = CType(resources.GetObject("cmdPlist_003.Picture"), System.Drawing.Image)
		Me.cmdPlist_003.Size = New System.Drawing.Size(24, 22)
		Me.cmdPlist_003.TabIndex = 72
		Me.cmdPlist_003.Text = "..."
		Me.cmdPlist_003.UseVisualStyleBackColor = False
		'
		'txTpSal
		'
		Me.txTpSal.Enabled = False
		Me.txTpSal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txTpSal.Location = New System.Drawing.Point(76, 16)
		Me.txTpSal.Name = "txTpSal"
		Me.txTpSal.Size = New System.Drawing.Size(41, 20)
		Me.txTpSal.TabIndex = 71
		'
		'lblTpSal
		'
		Me.lblTpSal.Appearance = VBLibrary.VB6AppearanceConstants.vb6FlatAppearance
		Me.lblTpSal.BackColor = System.Drawing.SystemColors.Window
		Me.lblTpSal.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
		Me.lblTpSal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblTpSal.ForeColor = System.Drawing.Color.Blue
		Me.lblTpSal.Location = New System.Drawing.Point(146, 19)
		Me.lblTpSal.Name = "lblTpSal"
		Me.lblTpSal.Size = New System.Drawing.Size(161, 13)
		Me.lblTpSal.TabIndex = 74
		Me.lblTpSal.Text = "Tipo Salario"
		'
		'Label17
		'
		Me.Label17.Appearance = VBLibrary.VB6AppearanceConstants.vb6FlatAppearance
		Me.Label17.AutoSize = True
		Me.Label17.BackColor = System.Drawing.SystemColors.Window
		Me.Label17.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
		Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label17.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label17.Location = New System.Drawing.Point(10, 19)
		Me.Label17.Name = "Label17"
		Me.Label17.Size = New System.Drawing.Size(63, 13)
		Me.Label17.TabIndex = 73
		Me.Label17.Text = "Tipo Salário"
		'
		'frTabSal
		'
		Me.frTabSal.BackColor = System.Drawing.SystemColors.Control
		Me.frTabSal.Controls.Add(Me.cbNiveis)
		Me.frTabSal.Controls.Add(Me.Label3)
		Me.frTabSal.Controls.Add(Me.lblTabSalNome)
		Me.frTabSal.Controls.Add(Me.lblTabSal)
		Me.frTabSal.Controls.Add(Me.lblTabSalVig)
		Me.frTabSal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.frTabSal.ForeColor = System.Drawing.SystemColors.ControlText
		Me.frTabSal.Location = New System.Drawing.Point(12, 116)
		Me.frTabSal.Name = "frTabSal"
		Me.frTabSal.Size = New System.Drawing.Size(505, 121)
		Me.frTabSal.TabIndex = 52
		Me.frTabSal.TabStop = False
		Me.frTabSal.Text = "Tabela Salarial Pontual Vigente"
		'
		'cbNiveis
		'
		Me.cbNiveis.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cbNiveis.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cbNiveis.Location = New System.Drawing.Point(12, 64)
		Me.cbNiveis.Name = "cbNiveis"
		Me.cbNiveis.Size = New System.Drawing.Size(101, 21)
		Me.cbNiveis.Style = VBLibrary.VBRUN.ComboBoxConstants.vbComboDropdownList
		Me.cbNiveis.TabIndex = 53
		'
		'Label3
		'
		Me.Label3.AutoSize = True
		Me.Label3.BackColor = System.Drawing.SystemColors.Control
		Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label3.Location = New System.Drawing.Point(9, 48)
		Me.Label3.Name = "Label3"
		Me.Label3.Size = New System.Drawing.Size(38, 13)
		Me.Label3.TabIndex = 57
		Me.Label3.Text = "Níveis"
		'
		'lblTabSalNome
		'
		Me.lblTabSalNome.BackColor = System.Drawing.SystemColors.Control
		Me.lblTabSalNome.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblTabSalNome.ForeColor = System.Drawing.Color.Blue
		Me.lblTabSalNome.Location = New System.Drawing.Point(104, 26)
		Me.lblTabSalNome.Name = "lblTabSalNome"
		Me.lblTabSalNome.Size = New System.Drawing.Size(393, 16)
		Me.lblTabSalNome.TabIndex = 56
		Me.lblTabSalNome.Text = "TabSal"
		'
		'lblTabSal
		'
		Me.lblTabSal.BackColor = System.Drawing.SystemColors.Control
		Me.lblTabSal.BorderStyle = VBLibrary.VB6BorderStyleConstants.vb6FixedSingle
		Me.lblTabSal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblTabSal.ForeColor = System.Drawing.Color.Blue
		Me.lblTabSal.Location = New System.Drawing.Point(12, 24)
		Me.lblTabSal.Name = "lblTabSal"
		Me.lblTabSal.Size = New System.Drawing.Size(85, 19)
		Me.lblTabSal.TabIndex = 55
		'
		'lblTabSalVig
		'
		Me.lblTabSalVig.BackColor = System.Drawing.SystemColors.Control
		Me.lblTabSalVig.BorderStyle = VBLibrary.VB6BorderStyleConstants.vb6FixedSingle
		Me.lblTabSalVig.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblTabSalVig.ForeColor = System.Drawing.Color.Blue
		Me.lblTabSalVig.Location = New System.Drawing.Point(12, 92)
		Me.lblTabSalVig.Name = "lblTabSalVig"
		Me.lblTabSalVig.Size = New System.Drawing.Size(477, 17)
		Me.lblTabSalVig.TabIndex = 54
		Me.lblTabSalVig.Text = "Vigencia Tab Sal"
		'
		'txCdCargo
		'
		Me.txCdCargo.Enabled = False
		Me.txCdCargo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txCdCargo.Location = New System.Drawing.Point(76, 24)
		Me.txCdCargo.Name = "txCdCargo"
		Me.txCdCargo.Size = New System.Drawing.Size(85, 20)
		Me.txCdCargo.TabIndex = 18
		'
		'txSalario
		'
		Me.txSalario.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txSalario.Location = New System.Drawing.Point(304, 80)
		Me.txSalario.Multiline = True
		Me.txSalario.Name = "txSalario"
		Me.txSalario.Size = New System.Drawing.Size(101, 19)
		Me.txSalario.TabIndex = 15
		Me.txSalario.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'cmdPlist_001
		'
		Me.cmdPlist_001.BackColor = System.Drawing.SystemColors.Control
		Me.cmdPlist_001.DisabledPicture = CType(resources.GetObject("cmdPlist_001.DisabledPicture"), System.Drawing.Image)
		Me.cmdPlist_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdPlist_001.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdPlist_001.Location = New System.Drawing.Point(164, 23)
		Me.cmdPlist_001.Name = "cmdPlist_001"
		Me.cmdPlist_001.Picture = CType(resources.GetObject("cmdPlist_001.Picture"), System.Drawing.Image)
		Me.cmdPlist_001.Size = New System.Drawing.Size(24, 22)
		Me.cmdPlist_001.TabIndex = 14
		Me.cmdPlist_001.Text = "..."
		Me.cmdPlist_001.UseVisualStyleBackColor = False
		'
		'lblGrupo
		'
		Me.lblGrupo.BackColor = System.Drawing.SystemColors.Control
		Me.lblGrupo.BorderStyle = VBLibrary.VB6BorderStyleConstants.vb6FixedSingle
		Me.lblGrupo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblGrupo.ForeColor = System.Drawing.Color.Blue
		Me.lblGrupo.Location = New System.Drawing.Point(76, 52)
		Me.lblGrupo.Name = "lblGrupo"
		Me.lblGrupo.Size = New System.Drawing.Size(441, 17)
		Me.lblGrupo.TabIndex = 51
		Me.lblGrupo.Text = "Grupo"
		'
		'Label30
		'
		Me.Label30.AutoSize = True
		Me.Label30.BackColor = System.Drawing.SystemColors.Control
		Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label30.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label30.Location = New System.Drawing.Point(12, 55)
		Me.Label30.Name = "Label30"
		Me.Label30.Size = New System.Drawing.Size(36, 13)
		Me.Label30.TabIndex = 50
		Me.Label30.Text = "Grupo"
		'
		'Label27
		'
		Me.Label27.AutoSize = True
		Me.Label27.BackColor = System.Drawing.SystemColors.Control
		Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label27.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label27.Location = New System.Drawing.Point(12, 83)
		Me.Label27.Name = "Label27"
		Me.Label27.Size = New System.Drawing.Size(38, 13)
		Me.Label27.TabIndex = 49
		Me.Label27.Text = "Classe"
		'
		'lblClasse
		'
		Me.lblClasse.BackColor = System.Drawing.SystemColors.Control
		Me.lblClasse.BorderStyle = VBLibrary.VB6BorderStyleConstants.vb6FixedSingle
		Me.lblClasse.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblClasse.ForeColor = System.Drawing.Color.Blue
		Me.lblClasse.Location = New System.Drawing.Point(76, 80)
		Me.lblClasse.Name = "lblClasse"
		Me.lblClasse.Size = New System.Drawing.Size(79, 17)
		Me.lblClasse.TabIndex = 48
		Me.lblClasse.Text = "Classe"
		'
		'Label26
		'
		Me.Label26.AutoSize = True
		Me.Label26.BackColor = System.Drawing.SystemColors.Control
		Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label26.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label26.Location = New System.Drawing.Point(168, 80)
		Me.Label26.Name = "Label26"
		Me.Label26.Size = New System.Drawing.Size(33, 13)
		Me.Label26.TabIndex = 47
		Me.Label26.Text = "Nível"
		'
		'lblNivel
		'
		Me.lblNivel.BackColor = System.Drawing.SystemColors.Control
		Me.lblNivel.BorderStyle = VBLibrary.VB6BorderStyleConstants.vb6FixedSingle
		Me.lblNivel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblNivel.ForeColor = System.Drawing.Color.Blue
		Me.lblNivel.Location = New System.Drawing.Point(204, 80)
		Me.lblNivel.Name = "lblNivel"
		Me.lblNivel.Size = New System.Drawing.Size(37, 17)
		Me.lblNivel.TabIndex = 46
		Me.lblNivel.Text = "Nivel"
		Me.lblNivel.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'lblCargo
		'
		Me.lblCargo.Appearance = VBLibrary.VB6AppearanceConstants.vb6FlatAppearance
		Me.lblCargo.BackColor = System.Drawing.SystemColors.Window
		Me.lblCargo.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
		Me.lblCargo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblCargo.ForeColor = System.Drawing.Color.Blue
		Me.lblCargo.Location = New System.Drawing.Point(192, 27)
		Me.lblCargo.Name = "lblCargo"
		Me.lblCargo.Size = New System.Drawing.Size(305, 13)
		Me.lblCargo.TabIndex = 21
		Me.lblCargo.Text = "cargo"
		'
		'Label2
		'
		Me.Label2.Appearance = VBLibrary.VB6AppearanceConstants.vb6FlatAppearance
		Me.Label2.AutoSize = True
		Me.Label2.BackColor = System.Drawing.SystemColors.Window
		Me.Label2.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
		Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label2.Location = New System.Drawing.Point(11, 27)
		Me.Label2.Name = "Label2"
		Me.Label2.Size = New System.Drawing.Size(60, 13)
		Me.Label2.TabIndex = 20
		Me.Label2.Text = "Cod. Cargo"
		'
		'Label16
		'
		Me.Label16.Appearance = VBLibrary.VB6AppearanceConstants.vb6FlatAppearance
		Me.Label16.AutoSize = True
		Me.Label16.BackColor = System.Drawing.SystemColors.Window
		Me.Label16.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
		Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label16.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label16.Location = New System.Drawing.Point(261, 83)
		Me.Label16.Name = "Label16"
		Me.Label16.Size = New System.Drawing.Size(39, 13)
		Me.Label16.TabIndex = 19
		Me.Label16.Text = "Salário"
		'
		'SSTab1_TabPage2
		'
		Me.SSTab1_TabPage2.BackColor = System.Drawing.SystemColors.Control
		Me.SSTab1_TabPage2.Controls.Add(Me.Frame2)
		Me.SSTab1_TabPage2.Controls.Add(Me.frESocial)
		Me.SSTab1_TabPage2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.SSTab1_TabPage2.Location = New System.Drawing.Point(4, 24)
		Me.SSTab1_TabPage2.Name = "SSTab1_TabPage2"
		Me.SSTab1_TabPage2.Size = New System.Drawing.Size(520, 306)
		Me.SSTab1_TabPage2.TabIndex = 2
		Me.SSTab1_TabPage2.Text = "QH/Dependentes/eSocial"
		'
		'Frame2
		'
		Me.Frame2.BackColor = System.Drawing.SystemColors.Control
		Me.Frame2.Controls.Add(Me.txNroMatric)
		Me.Frame2.Controls.Add(Me.txNroReg)
		Me.Frame2.Controls.Add(Me.cmdPlist_012)
		Me.Frame2.Controls.Add(Me.cmdPlist_000)
		Me.Frame2.Controls.Add(Me.txNroFilial)
		Me.Frame2.Controls.Add(Me.txCodEmpresa)
		Me.Frame2.Controls.Add(Me.txHsFis)
		Me.Frame2.Controls.Add(Me.txHsDia)
		Me.Frame2.Controls.Add(Me.txDepSF)
		Me.Frame2.Controls.Add(Me.txDepIR)
		Me.Frame2.Controls.Add(Me.Label25)
		Me.Frame2.Controls.Add(Me.Label1)
		Me.Frame2.Controls.Add(Me.Label9)
		Me.Frame2.Controls.Add(Me.Label8)
		Me.Frame2.Controls.Add(Me.Label6)
		Me.Frame2.Controls.Add(Me.Label10)
		Me.Frame2.Controls.Add(Me.Label11)
		Me.Frame2.Controls.Add(Me.Label12)
		Me.Frame2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame2.Location = New System.Drawing.Point(12, 4)
		Me.Frame2.Name = "Frame2"
		Me.Frame2.Size = New System.Drawing.Size(505, 97)
		Me.Frame2.TabIndex = 88
		Me.Frame2.TabStop = False
		'
		'txNroMatric
		'
		Me.txNroMatric.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txNroMatric.Location = New System.Drawing.Point(252, 68)
		Me.txNroMatric.Name = "txNroMatric"
		Me.txNroMatric.Size = New System.Drawing.Size(93, 20)
		Me.txNroMatric.TabIndex = 104
		'
		'txNroReg
		'
		Me.txNroReg.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txNroReg.Location = New System.Drawing.Point(400, 68)
		Me.txNroReg.Name = "txNroReg"
		Me.txNroReg.Size = New System.Drawing.Size(93, 20)
		Me.txNroReg.TabIndex = 103
		'
		'cmdPlist_012
		'
		Me.cmdPlist_012.BackColor = System.Drawing.SystemColors.Control
		Me.cmdPlist_012.DisabledPicture = CType(resources.GetObject("cmdPlist_012.DisabledPicture"), System.Drawing.Image)
		Me.cmdPlist_012.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdPlist_012.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdPlist_012.Location = New System.Drawing.Point(172, 68)
		Me.cmdPlist_012.Name = "cmdPlist_012"
		Me.cmdPlist_012.Picture = CType(resources.GetObject("cmdPlist_012.Picture"), System.Drawing.Image)
		Me.cmdPlist_012.Size = New System.Drawing.Size(24, 22)
		Me.cmdPlist_012.TabIndex = 100
		Me.cmdPlist_012.Text = "..."
		Me.cmdPlist_012.UseVisualStyleBackColor = False
		'
		'cmdPlist_000
		'
		Me.cmdPlist_000.BackColor = System.Drawing.SystemColors.Control
		Me.cmdPlist_000.DisabledPicture = CType(resources.GetObject("cmdPlist_000.DisabledPicture"), System.Drawing.Image)
		Me.cmdPlist_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdPlist_000.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdPlist_000.Location = New System.Drawing.Point(56, 68)
		Me.cmdPlist_000.Name = "cmdPlist_000"
		Me.cmdPlist_000.Picture = CType(resources.GetObject("cmdPlist_000.Picture"), System.Drawing.Image)
		Me.cmdPlist_000.Size = New System.Drawing.Size(24, 22)
		Me.cmdPlist_000.TabIndex = 99
		Me.cmdPlist_000.Text = "..."
		Me.cmdPlist_000.UseVisualStyleBackColor = False
		'
		'txNroFilial
		'
		Me.txNroFilial.Enabled = False
		Me.txNroFilial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txNroFilial.Location = New System.Drawing.Point(124, 68)
		Me.txNroFilial.Name = "txNroFilial"
		Me.txNroFilial.Size = New System.Drawing.Size(45, 20)
		Me.txNroFilial.TabIndex = 98
		'
		'txCodEmpresa
		'
		Me.txCodEmpresa.Enabled = False
		Me.txCodEmpresa.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txCodEmpresa.Location = New System.Drawing.Point(12, 68)
		Me.txCodEmpresa.Name = "txCodEmpresa"
		Me.txCodEmpresa.Size = New System.Drawing.Size(41, 20)
		Me.txCodEmpresa.TabIndex = 97
		'
		'txHsFis
		'
		Me.txHsFis.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txHsFis.Location = New System.Drawing.Point(12, 28)
		Me.txHsFis.Multiline = True
		Me.txHsFis.Name = "txHsFis"
		Me.txHsFis.Size = New System.Drawing.Size(49, 19)
		Me.txHsFis.TabIndex = 92
		Me.txHsFis.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'txHsDia
		'
		Me.txHsDia.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txHsDia.Location = New System.Drawing.Point(124, 28)
		Me.txHsDia.Multiline = True
		Me.txHsDia.Name = "txHsDia"
		Me.txHsDia.Size = New System.Drawing.Size(49, 19)
		Me.txHsDia.TabIndex = 91
		Me.txHsDia.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'txDepSF
		'
		Me.txDepSF.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txDepSF.Location = New System.Drawing.Point(252, 28)
		Me.txDepSF.Name = "txDepSF"
		Me.txDepSF.Size = New System.Drawing.Size(41, 20)
		Me.txDepSF.TabIndex = 90
		'
		'txDepIR
		'
		Me.txDepIR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txDepIR.Location = New System.Drawing.Point(400, 28)
		Me.txDepIR.Name = "txDepIR"
		Me.txDepIR.Size = New System.Drawing.Size(41, 20)
		Me.txDepIR.TabIndex = 89
		'
		'Label25
		'
		Me.Label25.AutoSize = True
		Me.Label25.BackColor = System.Drawing.SystemColors.Control
		Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label25.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label25.Location = New System.Drawing.Point(249, 52)
		Me.Label25.Name = "Label25"
		Me.Label25.Size = New System.Drawing.Size(52, 13)
		Me.Label25.TabIndex = 106
		Me.Label25.Text = "Matrícula"
		'
		'Label1
		'
		Me.Label1.Appearance = VBLibrary.VB6AppearanceConstants.vb6FlatAppearance
		Me.Label1.AutoSize = True
		Me.Label1.BackColor = System.Drawing.SystemColors.Window
		Me.Label1.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
		Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label1.Location = New System.Drawing.Point(397, 52)
		Me.Label1.Name = "Label1"
		Me.Label1.Size = New System.Drawing.Size(66, 13)
		Me.Label1.TabIndex = 105
		Me.Label1.Text = "Nro.Registro"
		'
		'Label9
		'
		Me.Label9.AutoSize = True
		Me.Label9.BackColor = System.Drawing.SystemColors.Control
		Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label9.Location = New System.Drawing.Point(121, 52)
		Me.Label9.Name = "Label9"
		Me.Label9.Size = New System.Drawing.Size(50, 13)
		Me.Label9.TabIndex = 102
		Me.Label9.Text = "Nro. Filial"
		'
		'Label8
		'
		Me.Label8.AutoSize = True
		Me.Label8.BackColor = System.Drawing.SystemColors.Control
		Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label8.Location = New System.Drawing.Point(9, 52)
		Me.Label8.Name = "Label8"
		Me.Label8.Size = New System.Drawing.Size(48, 13)
		Me.Label8.TabIndex = 101
		Me.Label8.Text = "Empresa"
		'
		'Label6
		'
		Me.Label6.Appearance = VBLibrary.VB6AppearanceConstants.vb6FlatAppearance
		Me.Label6.AutoSize = True
		Me.Label6.BackColor = System.Drawing.SystemColors.Window
		Me.Label6.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
		Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label6.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label6.Location = New System.Drawing.Point(9, 12)
		Me.Label6.Name = "Label6"
		Me.Label6.Size = New System.Drawing.Size(97, 13)
		Me.Label6.TabIndex = 96
		Me.Label6.Text = "Horas Físicas/Mês"
		'
		'Label10
		'
		Me.Label10.Appearance = VBLibrary.VB6AppearanceConstants.vb6FlatAppearance
		Me.Label10.AutoSize = True
		Me.Label10.BackColor = System.Drawing.SystemColors.Window
		Me.Label10.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
		Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label10.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label10.Location = New System.Drawing.Point(121, 12)
		Me.Label10.Name = "Label10"
		Me.Label10.Size = New System.Drawing.Size(54, 13)
		Me.Label10.TabIndex = 95
		Me.Label10.Text = "Horas Dia"
		'
		'Label11
		'
		Me.Label11.Appearance = VBLibrary.VB6AppearanceConstants.vb6FlatAppearance
		Me.Label11.AutoSize = True
		Me.Label11.BackColor = System.Drawing.SystemColors.Window
		Me.Label11.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
		Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label11.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label11.Location = New System.Drawing.Point(249, 12)
		Me.Label11.Name = "Label11"
		Me.Label11.Size = New System.Drawing.Size(85, 13)
		Me.Label11.TabIndex = 94
		Me.Label11.Text = "Dep. Sal Família"
		'
		'Label12
		'
		Me.Label12.Appearance = VBLibrary.VB6AppearanceConstants.vb6FlatAppearance
		Me.Label12.AutoSize = True
		Me.Label12.BackColor = System.Drawing.SystemColors.Window
		Me.Label12.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
		Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label12.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label12.Location = New System.Drawing.Point(397, 12)
		Me.Label12.Name = "Label12"
		Me.Label12.Size = New System.Drawing.Size(58, 13)
		Me.Label12.TabIndex = 93
		Me.Label12.Text = "Dep. IRRF"
		'
		'frESocial
		'
		Me.frESocial.BackColor = System.Drawing.SystemColors.Control
		Me.frESocial.Controls.Add(Me.cbESIndMV)
		Me.frESocial.Controls.Add(Me.cbESIndSimples)
		Me.frESocial.Controls.Add(Me.txESCodCateg)
		Me.frESocial.Controls.Add(Me.cmdPlist_039)
		Me.frESocial.Controls.Add(Me.txESGrauExp)
		Me.frESocial.Controls.Add(Me.cmdPlist_040)
		Me.frESocial.Controls.Add(Me.Label66)
		Me.frESocial.Controls.Add(Me.Label67)
		Me.frESocial.Controls.Add(Me.Label68)
		Me.frESocial.Controls.Add(Me.lblESCodCateg)
		Me.frESocial.Controls.Add(Me.Label70)
		Me.frESocial.Controls.Add(Me.lblESGrauExp)
		Me.frESocial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.frESocial.ForeColor = System.Drawing.SystemColors.ControlText
		Me.frESocial.Location = New System.Drawing.Point(12, 108)
		Me.frESocial.Name = "frESocial"
		Me.frESocial.Size = New System.Drawing.Size(504, 181)
		Me.frESocial.TabIndex = 75
		Me.frESocial.TabStop = False
		Me.frESocial.Text = "eSocial"
		'
		'cbESIndMV
		'
		Me.cbESIndMV.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cbESIndMV.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cbESIndMV.Location = New System.Drawing.Point(8, 32)
		Me.cbESIndMV.Name = "cbESIndMV"
		Me.cbESIndMV.Size = New System.Drawing.Size(481, 21)
		Me.cbESIndMV.Style = VBLibrary.VBRUN.ComboBoxConstants.vbComboDropdownList
		Me.cbESIndMV.TabIndex = 81
		'
		'cbESIndSimples
		'
		Me.cbESIndSimples.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cbESIndSimples.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cbESIndSimples.Location = New System.Drawing.Point(8, 76)
		Me.cbESIndSimples.Name = "cbESIndSimples"
		Me.cbESIndSimples.Size = New System.Drawing.Size(481, 21)
		Me.cbESIndSimples.Style = VBLibrary.VBRUN.ComboBoxConstants.vbComboDropdownList
		Me.cbESIndSimples.TabIndex = 80
		'
		'txESCodCateg
		'
		Me.txESCodCateg.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txESCodCateg.Location = New System.Drawing.Point(72, 112)
		Me.txESCodCateg.MaxLength = 3
		Me.txESCodCateg.Name = "txESCodCateg"
		Me.txESCodCateg.Size = New System.Drawing.Size(37, 20)
		Me.txESCodCateg.TabIndex = 79
		Me.txESCodCateg.Tag = "CATTRAES"
		'
		'cmdPlist_039
		'
		Me.cmdPlist_039.BackColor = System.Drawing.SystemColors.Control
		Me.cmdPlist_039.DisabledPicture = CType(resources.GetObject("cmdPlist_039.DisabledPicture"), System.Drawing.Image)
		Me.cmdPlist_039.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdPlist_039.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdPlist_039.Location = New System.Drawing.Point(112, 112)
		Me.cmdPlist_039.Name = "cmdPlist_039"
		Me.cmdPlist_039.Picture = CType(resources.GetObject("cmdPlist_039.Picture"), System.Drawing.Image)
		Me.cmdPlist_039.Size = New System.Drawing.Size(24, 22)
		Me.cmdPlist_039.TabIndex = 78
		Me.cmdPlist_039.Text = "..."
		Me.cmdPlist_039.UseVisualStyleBackColor = False
		'
		'txESGrauExp
		'
		Me.txESGrauExp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txESGrauExp.Location = New System.Drawing.Point(72, 140)
		Me.txESGrauExp.MaxLength = 2
		Me.txESGrauExp.Name = "txESGrauExp"
		Me.txESGrauExp.Size = New System.Drawing.Size(37, 20)
		Me.txESGrauExp.TabIndex = 77
		Me.txESGrauExp.Tag = "TABOCESO"
		'
		'cmdPlist_040
		'
		Me.cmdPlist_040.BackColor = System.Drawing.SystemColors.Control
		Me.cmdPlist_040.DisabledPicture = CType(resources.GetObject("cmdPlist_040.DisabledPicture"), System.Drawing.Image)
		Me.cmdPlist_040.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdPlist_040.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdPlist_040.Location = New System.Drawing.Point(112, 140)
		Me.cmdPlist_040.Name = "cmdPlist_040"
		Me.cmdPlist_040.Picture = CType(resources.GetObject("cmdPlist_040.Picture"), System.Drawing.Image)
		Me.cmdPlist_040.Size = New System.Drawing.Size(24, 22)
		Me.cmdPlist_040.TabIndex = 76
		Me.cmdPlist_040.Text = "..."
		Me.cmdPlist_040.UseVisualStyleBackColor = False
		'
		'Label66
		'
		Me.Label66.Appearance = VBLibrary.VB6AppearanceConstants.vb6FlatAppearance
		Me.Label66.AutoSize = True
		Me.Label66.BackColor = System.Drawing.SystemColors.Window
		Me.Label66.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
		Me.Label66.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label66.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label66.Location = New System.Drawing.Point(5, 16)
		Me.Label66.Name = "Label66"
		Me.Label66.Size = New System.Drawing.Size(287, 13)
		Me.Label66.TabIndex = 87
		Me.Label66.Text = "Indicador de Múltiplos Vínculos (Desconto da Contribuição)"
		'
		'Label67
		'
		Me.Label67.Appearance = VBLibrary.VB6AppearanceConstants.vb6FlatAppearance
		Me.Label67.AutoSize = True
		Me.Label67.BackColor = System.Drawing.SystemColors.Window
		Me.Label67.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
		Me.Label67.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label67.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label67.Location = New System.Drawing.Point(5, 60)
		Me.Label67.Name = "Label67"
		Me.Label67.Size = New System.Drawing.Size(230, 13)
		Me.Label67.TabIndex = 86
		Me.Label67.Text = "Simples - Indicador de Contribuição Substituída"
		'
		'Label68
		'
		Me.Label68.Appearance = VBLibrary.VB6AppearanceConstants.vb6FlatAppearance
		Me.Label68.AutoSize = True
		Me.Label68.BackColor = System.Drawing.SystemColors.Window
		Me.Label68.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
		Me.Label68.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label68.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label68.Location = New System.Drawing.Point(3, 115)
		Me.Label68.Name = "Label68"
		Me.Label68.Size = New System.Drawing.Size(66, 13)
		Me.Label68.TabIndex = 85
		Me.Label68.Text = "Categ. Trab."
		'
		'lblESCodCateg
		'
		Me.lblESCodCateg.BackColor = System.Drawing.SystemColors.Control
		Me.lblESCodCateg.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
		Me.lblESCodCateg.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblESCodCateg.ForeColor = System.Drawing.Color.Blue
		Me.lblESCodCateg.Location = New System.Drawing.Point(136, 112)
		Me.lblESCodCateg.Name = "lblESCodCateg"
		Me.lblESCodCateg.Size = New System.Drawing.Size(232, 25)
		Me.lblESCodCateg.TabIndex = 84
		Me.lblESCodCateg.Text = "CategoriaTrabalhor"
		'
		'Label70
		'
		Me.Label70.Appearance = VBLibrary.VB6AppearanceConstants.vb6FlatAppearance
		Me.Label70.AutoSize = True
		Me.Label70.BackColor = System.Drawing.SystemColors.Window
		Me.Label70.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
		Me.Label70.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label70.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label70.Location = New System.Drawing.Point(15, 143)
		Me.Label70.Name = "Label70"
		Me.Label70.Size = New System.Drawing.Size(54, 13)
		Me.Label70.TabIndex = 83
		Me.Label70.Text = "Grau Exp."
		'
		'lblESGrauExp
		'
		Me.lblESGrauExp.BackColor = System.Drawing.SystemColors.Control
		Me.lblESGrauExp.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
		Me.lblESGrauExp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblESGrauExp.ForeColor = System.Drawing.Color.Blue
		Me.lblESGrauExp.Location = New System.Drawing.Point(136, 140)
		Me.lblESGrauExp.Name = "lblESGrauExp"
		Me.lblESGrauExp.Size = New System.Drawing.Size(356, 25)
		Me.lblESGrauExp.TabIndex = 82
		Me.lblESGrauExp.Text = "Grau de Exposição"
		'
		'SSTab1_TabPage3
		'
		Me.SSTab1_TabPage3.BackColor = System.Drawing.SystemColors.Control
		Me.SSTab1_TabPage3.Controls.Add(Me.Frame3)
		Me.SSTab1_TabPage3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.SSTab1_TabPage3.Location = New System.Drawing.Point(4, 24)
		Me.SSTab1_TabPage3.Name = "SSTab1_TabPage3"
		Me.SSTab1_TabPage3.Size = New System.Drawing.Size(520, 306)
		Me.SSTab1_TabPage3.TabIndex = 3
		Me.SSTab1_TabPage3.Text = "Informações Folha Original - eSocial"
		'
		'Frame3
		'
		Me.Frame3.BackColor = System.Drawing.SystemColors.Control
		Me.Frame3.Controls.Add(Me.txeDtInicVigenciaOrig)
		Me.Frame3.Controls.Add(Me.Label36)
		Me.Frame3.Controls.Add(Me.frLantaliaSuc)
		Me.Frame3.Controls.Add(Me.cmdPlist_020)
		Me.Frame3.Controls.Add(Me.txCdCargoOrig)
		Me.Frame3.Controls.Add(Me.cmdPlist_019)
		Me.Frame3.Controls.Add(Me.txCdLotacOrig)
		Me.Frame3.Controls.Add(Me.cmdPlist_018)
		Me.Frame3.Controls.Add(Me.txCdGRPSOrig)
		Me.Frame3.Controls.Add(Me.txNroMatricOrig)
		Me.Frame3.Controls.Add(Me.cmdPlist_017)
		Me.Frame3.Controls.Add(Me.cmdPlist_016)
		Me.Frame3.Controls.Add(Me.txNroFilialOrig)
		Me.Frame3.Controls.Add(Me.txCodEmpresaOrig)
		Me.Frame3.Controls.Add(Me.cmdPlist_042)
		Me.Frame3.Controls.Add(Me.txESGrauExpOrig)
		Me.Frame3.Controls.Add(Me.cmdPlist_041)
		Me.Frame3.Controls.Add(Me.txESCodCategOrig)
		Me.Frame3.Controls.Add(Me.cbESIndSimplesOrig)
		Me.Frame3.Controls.Add(Me.cbESIndMVOrig)
		Me.Frame3.Controls.Add(Me.Label45)
		Me.Frame3.Controls.Add(Me.lblCargoOrig)
		Me.Frame3.Controls.Add(Me.lblLotacOrig)
		Me.Frame3.Controls.Add(Me.Label42)
		Me.Frame3.Controls.Add(Me.Label41)
		Me.Frame3.Controls.Add(Me.lblCdGrpsOrig)
		Me.Frame3.Controls.Add(Me.Label39)
		Me.Frame3.Controls.Add(Me.Label38)
		Me.Frame3.Controls.Add(Me.Label37)
		Me.Frame3.Controls.Add(Me.lblESGrauExpOrig)
		Me.Frame3.Controls.Add(Me.Label35)
		Me.Frame3.Controls.Add(Me.lblESCodCategOrig)
		Me.Frame3.Controls.Add(Me.Label33)
		Me.Frame3.Controls.Add(Me.Label32)
		Me.Frame3.Controls.Add(Me.Label31)
		Me.Frame3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame3.Location = New System.Drawing.Point(12, 4)
		Me.Frame3.Name = "Frame3"
		Me.Frame3.Size = New System.Drawing.Size(505, 289)
		Me.Frame3.TabIndex = 107
		Me.Frame3.TabStop = False
		'
		'txeDtInicVigenciaOrig
		'
		Me.txeDtInicVigenciaOrig.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txeDtInicVigenciaOrig.HidePromptOnLeave = True
		Me.txeDtInicVigenciaOrig.Location = New System.Drawing.Point(407, 103)
		Me.txeDtInicVigenciaOrig.Mask = "##/##/####"
		Me.txeDtInicVigenciaOrig.Name = "txeDtInicVigenciaOrig"
		Me.txeDtInicVigenciaOrig.ResetOnPrompt = False
		Me.txeDtInicVigenciaOrig.ResetOnSpace = False
		Me.txeDtInicVigenciaOrig.Size = New System.Drawing.Size(85, 20)
		Me.txeDtInicVigenciaOrig.TabIndex = 152
		Me.txeDtInicVigenciaOrig.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
		Me.ToolTip1.SetToolTip(Me.txeDtInicVigenciaOrig, "Em caso de complementar contém o início de vigência da folha original.")
		'
		'Label36
		'
		Me.Label36.Appearance = VBLibrary.VB6AppearanceConstants.vb6FlatAppearance
		Me.Label36.AutoSize = True
		Me.Label36.BackColor = System.Drawing.SystemColors.Window
		Me.Label36.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
		Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label36.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label36.Location = New System.Drawing.Point(312, 106)
		Me.Label36.Name = "Label36"
		Me.Label36.Size = New System.Drawing.Size(90, 13)
		Me.Label36.TabIndex = 153
		Me.Label36.Text = "Início Vig.Original"
		'
		'frLantaliaSuc
		'
		Me.frLantaliaSuc.BackColor = System.Drawing.SystemColors.Control
		Me.frLantaliaSuc.Controls.Add(Me.chkESremunSuc)
		Me.frLantaliaSuc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.frLantaliaSuc.ForeColor = System.Drawing.SystemColors.ControlText
		Me.frLantaliaSuc.Location = New System.Drawing.Point(14, 253)
		Me.frLantaliaSuc.Name = "frLantaliaSuc"
		Me.frLantaliaSuc.Size = New System.Drawing.Size(477, 31)
		Me.frLantaliaSuc.TabIndex = 149
		Me.frLantaliaSuc.TabStop = False
		'
		'chkESremunSuc
		'
		Me.chkESremunSuc.BackColor = System.Drawing.SystemColors.Control
		Me.chkESremunSuc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkESremunSuc.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkESremunSuc.Location = New System.Drawing.Point(10, 10)
		Me.chkESremunSuc.Name = "chkESremunSuc"
		Me.chkESremunSuc.Size = New System.Drawing.Size(327, 17)
		Me.chkESremunSuc.TabIndex = 149
		Me.chkESremunSuc.Text = "Remuneração devida pela sucessora em relação à sucedida."
		Me.ToolTip1.SetToolTip(Me.chkESremunSuc, "Indicar se a remuneração é relativa a verbas de natureza salarial ou não salarial" &
		", devidas pela empresa sucessora a empregados desligados ainda na sucedida.")
		Me.chkESremunSuc.UseVisualStyleBackColor = False
		'
		'cmdPlist_020
		'
		Me.cmdPlist_020.BackColor = System.Drawing.SystemColors.Control
		Me.cmdPlist_020.DisabledPicture = CType(resources.GetObject("cmdPlist_020.DisabledPicture"), System.Drawing.Image)
		Me.cmdPlist_020.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdPlist_020.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdPlist_020.Location = New System.Drawing.Point(144, 87)
		Me.cmdPlist_020.Name = "cmdPlist_020"
		Me.cmdPlist_020.Picture = CType(resources.GetObject("cmdPlist_020.Picture"), System.Drawing.Image)
		Me.cmdPlist_020.Size = New System.Drawing.Size(24, 22)
		Me.cmdPlist_020.TabIndex = 137
		Me.cmdPlist_020.Text = "..."
		Me.cmdPlist_020.UseVisualStyleBackColor = False
		'
		'txCdCargoOrig
		'
		Me.txCdCargoOrig.Enabled = False
		Me.txCdCargoOrig.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txCdCargoOrig.Location = New System.Drawing.Point(56, 88)
		Me.txCdCargoOrig.Name = "txCdCargoOrig"
		Me.txCdCargoOrig.Size = New System.Drawing.Size(85, 20)
		Me.txCdCargoOrig.TabIndex = 136
		'
		'cmdPlist_019
		'
		Me.cmdPlist_019.BackColor = System.Drawing.SystemColors.Control
		Me.cmdPlist_019.DisabledPicture = CType(resources.GetObject("cmdPlist_019.DisabledPicture"), System.Drawing.Image)
		Me.cmdPlist_019.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdPlist_019.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdPlist_019.Location = New System.Drawing.Point(180, 39)
		Me.cmdPlist_019.Name = "cmdPlist_019"
		Me.cmdPlist_019.Picture = CType(resources.GetObject("cmdPlist_019.Picture"), System.Drawing.Image)
		Me.cmdPlist_019.Size = New System.Drawing.Size(24, 22)
		Me.cmdPlist_019.TabIndex = 131
		Me.cmdPlist_019.Text = "..."
		Me.cmdPlist_019.UseVisualStyleBackColor = False
		'
		'txCdLotacOrig
		'
		Me.txCdLotacOrig.Enabled = False
		Me.txCdLotacOrig.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txCdLotacOrig.Location = New System.Drawing.Point(56, 40)
		Me.txCdLotacOrig.Name = "txCdLotacOrig"
		Me.txCdLotacOrig.Size = New System.Drawing.Size(121, 20)
		Me.txCdLotacOrig.TabIndex = 130
		'
		'cmdPlist_018
		'
		Me.cmdPlist_018.BackColor = System.Drawing.SystemColors.Control
		Me.cmdPlist_018.DisabledPicture = CType(resources.GetObject("cmdPlist_018.DisabledPicture"), System.Drawing.Image)
		Me.cmdPlist_018.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdPlist_018.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdPlist_018.Location = New System.Drawing.Point(104, 63)
		Me.cmdPlist_018.Name = "cmdPlist_018"
		Me.cmdPlist_018.Picture = CType(resources.GetObject("cmdPlist_018.Picture"), System.Drawing.Image)
		Me.cmdPlist_018.Size = New System.Drawing.Size(24, 22)
		Me.cmdPlist_018.TabIndex = 129
		Me.cmdPlist_018.Text = "..."
		Me.cmdPlist_018.UseVisualStyleBackColor = False
		'
		'txCdGRPSOrig
		'
		Me.txCdGRPSOrig.Enabled = False
		Me.txCdGRPSOrig.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txCdGRPSOrig.Location = New System.Drawing.Point(56, 64)
		Me.txCdGRPSOrig.Name = "txCdGRPSOrig"
		Me.txCdGRPSOrig.Size = New System.Drawing.Size(45, 20)
		Me.txCdGRPSOrig.TabIndex = 128
		'
		'txNroMatricOrig
		'
		Me.txNroMatricOrig.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txNroMatricOrig.Location = New System.Drawing.Point(372, 16)
		Me.txNroMatricOrig.Name = "txNroMatricOrig"
		Me.txNroMatricOrig.Size = New System.Drawing.Size(93, 20)
		Me.txNroMatricOrig.TabIndex = 126
		'
		'cmdPlist_017
		'
		Me.cmdPlist_017.BackColor = System.Drawing.SystemColors.Control
		Me.cmdPlist_017.DisabledPicture = CType(resources.GetObject("cmdPlist_017.DisabledPicture"), System.Drawing.Image)
		Me.cmdPlist_017.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdPlist_017.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdPlist_017.Location = New System.Drawing.Point(268, 15)
		Me.cmdPlist_017.Name = "cmdPlist_017"
		Me.cmdPlist_017.Picture = CType(resources.GetObject("cmdPlist_017.Picture"), System.Drawing.Image)
		Me.cmdPlist_017.Size = New System.Drawing.Size(24, 22)
		Me.cmdPlist_017.TabIndex = 123
		Me.cmdPlist_017.Text = "..."
		Me.cmdPlist_017.UseVisualStyleBackColor = False
		'
		'cmdPlist_016
		'
		Me.cmdPlist_016.BackColor = System.Drawing.SystemColors.Control
		Me.cmdPlist_016.DisabledPicture = CType(resources.GetObject("cmdPlist_016.DisabledPicture"), System.Drawing.Image)
		Me.cmdPlist_016.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdPlist_016.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdPlist_016.Location = New System.Drawing.Point(100, 15)
		Me.cmdPlist_016.Name = "cmdPlist_016"
		Me.cmdPlist_016.Picture = CType(resources.GetObject("cmdPlist_016.Picture"), System.Drawing.Image)
		Me.cmdPlist_016.Size = New System.Drawing.Size(24, 22)
		Me.cmdPlist_016.TabIndex = 122
		Me.cmdPlist_016.Text = "..."
		Me.cmdPlist_016.UseVisualStyleBackColor = False
		'
		'txNroFilialOrig
		'
		Me.txNroFilialOrig.Enabled = False
		Me.txNroFilialOrig.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txNroFilialOrig.Location = New System.Drawing.Point(220, 16)
		Me.txNroFilialOrig.Name = "txNroFilialOrig"
		Me.txNroFilialOrig.Size = New System.Drawing.Size(45, 20)
		Me.txNroFilialOrig.TabIndex = 121
		'
		'txCodEmpresaOrig
		'
		Me.txCodEmpresaOrig.Enabled = False
		Me.txCodEmpresaOrig.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txCodEmpresaOrig.Location = New System.Drawing.Point(56, 16)
		Me.txCodEmpresaOrig.Name = "txCodEmpresaOrig"
		Me.txCodEmpresaOrig.Size = New System.Drawing.Size(41, 20)
		Me.txCodEmpresaOrig.TabIndex = 120
		'
		'cmdPlist_042
		'
		Me.cmdPlist_042.BackColor = System.Drawing.SystemColors.Control
		Me.cmdPlist_042.DisabledPicture = CType(resources.GetObject("cmdPlist_042.DisabledPicture"), System.Drawing.Image)
		Me.cmdPlist_042.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdPlist_042.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdPlist_042.Location = New System.Drawing.Point(116, 226)
		Me.cmdPlist_042.Name = "cmdPlist_042"
		Me.cmdPlist_042.Picture = CType(resources.GetObject("cmdPlist_042.Picture"), System.Drawing.Image)
		Me.cmdPlist_042.Size = New System.Drawing.Size(24, 22)
		Me.cmdPlist_042.TabIndex = 113
		Me.cmdPlist_042.Text = "..."
		Me.cmdPlist_042.UseVisualStyleBackColor = False
		'
		'txESGrauExpOrig
		'
		Me.txESGrauExpOrig.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txESGrauExpOrig.Location = New System.Drawing.Point(76, 227)
		Me.txESGrauExpOrig.MaxLength = 2
		Me.txESGrauExpOrig.Name = "txESGrauExpOrig"
		Me.txESGrauExpOrig.Size = New System.Drawing.Size(37, 20)
		Me.txESGrauExpOrig.TabIndex = 112
		Me.txESGrauExpOrig.Tag = "TABOCESO"
		'
		'cmdPlist_041
		'
		Me.cmdPlist_041.BackColor = System.Drawing.SystemColors.Control
		Me.cmdPlist_041.DisabledPicture = CType(resources.GetObject("cmdPlist_041.DisabledPicture"), System.Drawing.Image)
		Me.cmdPlist_041.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdPlist_041.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdPlist_041.Location = New System.Drawing.Point(116, 198)
		Me.cmdPlist_041.Name = "cmdPlist_041"
		Me.cmdPlist_041.Picture = CType(resources.GetObject("cmdPlist_041.Picture"), System.Drawing.Image)
		Me.cmdPlist_041.Size = New System.Drawing.Size(24, 22)
		Me.cmdPlist_041.TabIndex = 111
		Me.cmdPlist_041.Text = "..."
		Me.cmdPlist_041.UseVisualStyleBackColor = False
		'
		'txESCodCategOrig
		'
		Me.txESCodCategOrig.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txESCodCategOrig.Location = New System.Drawing.Point(76, 199)
		Me.txESCodCategOrig.MaxLength = 3
		Me.txESCodCategOrig.Name = "txESCodCategOrig"
		Me.txESCodCategOrig.Size = New System.Drawing.Size(37, 20)
		Me.txESCodCategOrig.TabIndex = 110
		Me.txESCodCategOrig.Tag = "CATTRAES"
		'
		'cbESIndSimplesOrig
		'
		Me.cbESIndSimplesOrig.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cbESIndSimplesOrig.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cbESIndSimplesOrig.Location = New System.Drawing.Point(8, 173)
		Me.cbESIndSimplesOrig.Name = "cbESIndSimplesOrig"
		Me.cbESIndSimplesOrig.Size = New System.Drawing.Size(484, 21)
		Me.cbESIndSimplesOrig.Style = VBLibrary.VBRUN.ComboBoxConstants.vbComboDropdownList
		Me.cbESIndSimplesOrig.TabIndex = 109
		'
		'cbESIndMVOrig
		'
		Me.cbESIndMVOrig.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cbESIndMVOrig.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cbESIndMVOrig.Location = New System.Drawing.Point(8, 129)
		Me.cbESIndMVOrig.Name = "cbESIndMVOrig"
		Me.cbESIndMVOrig.Size = New System.Drawing.Size(484, 21)
		Me.cbESIndMVOrig.Style = VBLibrary.VBRUN.ComboBoxConstants.vbComboDropdownList
		Me.cbESIndMVOrig.TabIndex = 108
		'
		'Label45
		'
		Me.Label45.Appearance = VBLibrary.VB6AppearanceConstants.vb6FlatAppearance
		Me.Label45.AutoSize = True
		Me.Label45.BackColor = System.Drawing.SystemColors.Window
		Me.Label45.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
		Me.Label45.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label45.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label45.Location = New System.Drawing.Point(18, 91)
		Me.Label45.Name = "Label45"
		Me.Label45.Size = New System.Drawing.Size(35, 13)
		Me.Label45.TabIndex = 139
		Me.Label45.Text = "Cargo"
		'
		'lblCargoOrig
		'
		Me.lblCargoOrig.Appearance = VBLibrary.VB6AppearanceConstants.vb6FlatAppearance
		Me.lblCargoOrig.BackColor = System.Drawing.SystemColors.Window
		Me.lblCargoOrig.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
		Me.lblCargoOrig.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblCargoOrig.ForeColor = System.Drawing.Color.Blue
		Me.lblCargoOrig.Location = New System.Drawing.Point(168, 91)
		Me.lblCargoOrig.Name = "lblCargoOrig"
		Me.lblCargoOrig.Size = New System.Drawing.Size(305, 13)
		Me.lblCargoOrig.TabIndex = 138
		Me.lblCargoOrig.Text = "cargo"
		'
		'lblLotacOrig
		'
		Me.lblLotacOrig.Appearance = VBLibrary.VB6AppearanceConstants.vb6FlatAppearance
		Me.lblLotacOrig.BackColor = System.Drawing.SystemColors.Window
		Me.lblLotacOrig.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
		Me.lblLotacOrig.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblLotacOrig.ForeColor = System.Drawing.Color.Blue
		Me.lblLotacOrig.Location = New System.Drawing.Point(204, 43)
		Me.lblLotacOrig.Name = "lblLotacOrig"
		Me.lblLotacOrig.Size = New System.Drawing.Size(281, 13)
		Me.lblLotacOrig.TabIndex = 135
		Me.lblLotacOrig.Text = "Lotaçao"
		'
		'Label42
		'
		Me.Label42.Appearance = VBLibrary.VB6AppearanceConstants.vb6FlatAppearance
		Me.Label42.AutoSize = True
		Me.Label42.BackColor = System.Drawing.SystemColors.Window
		Me.Label42.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
		Me.Label42.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label42.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label42.Location = New System.Drawing.Point(7, 43)
		Me.Label42.Name = "Label42"
		Me.Label42.Size = New System.Drawing.Size(46, 13)
		Me.Label42.TabIndex = 134
		Me.Label42.Text = "Lotação"
		'
		'Label41
		'
		Me.Label41.Appearance = VBLibrary.VB6AppearanceConstants.vb6FlatAppearance
		Me.Label41.AutoSize = True
		Me.Label41.BackColor = System.Drawing.SystemColors.Window
		Me.Label41.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
		Me.Label41.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label41.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label41.Location = New System.Drawing.Point(-1, 67)
		Me.Label41.Name = "Label41"
		Me.Label41.Size = New System.Drawing.Size(54, 13)
		Me.Label41.TabIndex = 133
		Me.Label41.Text = "Cód. GPS"
		'
		'lblCdGrpsOrig
		'
		Me.lblCdGrpsOrig.BackColor = System.Drawing.SystemColors.Control
		Me.lblCdGrpsOrig.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
		Me.lblCdGrpsOrig.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblCdGrpsOrig.ForeColor = System.Drawing.Color.Blue
		Me.lblCdGrpsOrig.Location = New System.Drawing.Point(128, 67)
		Me.lblCdGrpsOrig.Name = "lblCdGrpsOrig"
		Me.lblCdGrpsOrig.Size = New System.Drawing.Size(352, 13)
		Me.lblCdGrpsOrig.TabIndex = 132
		Me.lblCdGrpsOrig.Text = "CdGrps"
		'
		'Label39
		'
		Me.Label39.AutoSize = True
		Me.Label39.BackColor = System.Drawing.SystemColors.Control
		Me.Label39.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label39.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label39.Location = New System.Drawing.Point(317, 19)
		Me.Label39.Name = "Label39"
		Me.Label39.Size = New System.Drawing.Size(52, 13)
		Me.Label39.TabIndex = 127
		Me.Label39.Text = "Matrícula"
		'
		'Label38
		'
		Me.Label38.AutoSize = True
		Me.Label38.BackColor = System.Drawing.SystemColors.Control
		Me.Label38.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label38.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label38.Location = New System.Drawing.Point(167, 19)
		Me.Label38.Name = "Label38"
		Me.Label38.Size = New System.Drawing.Size(50, 13)
		Me.Label38.TabIndex = 125
		Me.Label38.Text = "Nro. Filial"
		'
		'Label37
		'
		Me.Label37.AutoSize = True
		Me.Label37.BackColor = System.Drawing.SystemColors.Control
		Me.Label37.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label37.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label37.Location = New System.Drawing.Point(5, 19)
		Me.Label37.Name = "Label37"
		Me.Label37.Size = New System.Drawing.Size(48, 13)
		Me.Label37.TabIndex = 124
		Me.Label37.Text = "Empresa"
		'
		'lblESGrauExpOrig
		'
		Me.lblESGrauExpOrig.BackColor = System.Drawing.SystemColors.Control
		Me.lblESGrauExpOrig.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
		Me.lblESGrauExpOrig.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblESGrauExpOrig.ForeColor = System.Drawing.Color.Blue
		Me.lblESGrauExpOrig.Location = New System.Drawing.Point(142, 230)
		Me.lblESGrauExpOrig.Name = "lblESGrauExpOrig"
		Me.lblESGrauExpOrig.Size = New System.Drawing.Size(349, 25)
		Me.lblESGrauExpOrig.TabIndex = 119
		Me.lblESGrauExpOrig.Text = "Grau de Exposição"
		'
		'Label35
		'
		Me.Label35.Appearance = VBLibrary.VB6AppearanceConstants.vb6FlatAppearance
		Me.Label35.AutoSize = True
		Me.Label35.BackColor = System.Drawing.SystemColors.Window
		Me.Label35.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
		Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label35.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label35.Location = New System.Drawing.Point(18, 230)
		Me.Label35.Name = "Label35"
		Me.Label35.Size = New System.Drawing.Size(54, 13)
		Me.Label35.TabIndex = 118
		Me.Label35.Text = "Grau Exp."
		'
		'lblESCodCategOrig
		'
		Me.lblESCodCategOrig.BackColor = System.Drawing.SystemColors.Control
		Me.lblESCodCategOrig.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
		Me.lblESCodCategOrig.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblESCodCategOrig.ForeColor = System.Drawing.Color.Blue
		Me.lblESCodCategOrig.Location = New System.Drawing.Point(143, 202)
		Me.lblESCodCategOrig.Name = "lblESCodCategOrig"
		Me.lblESCodCategOrig.Size = New System.Drawing.Size(348, 25)
		Me.lblESCodCategOrig.TabIndex = 117
		Me.lblESCodCategOrig.Text = "CategoriaTrabalhor"
		'
		'Label33
		'
		Me.Label33.Appearance = VBLibrary.VB6AppearanceConstants.vb6FlatAppearance
		Me.Label33.AutoSize = True
		Me.Label33.BackColor = System.Drawing.SystemColors.Window
		Me.Label33.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
		Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label33.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label33.Location = New System.Drawing.Point(6, 202)
		Me.Label33.Name = "Label33"
		Me.Label33.Size = New System.Drawing.Size(66, 13)
		Me.Label33.TabIndex = 116
		Me.Label33.Text = "Categ. Trab."
		'
		'Label32
		'
		Me.Label32.Appearance = VBLibrary.VB6AppearanceConstants.vb6FlatAppearance
		Me.Label32.AutoSize = True
		Me.Label32.BackColor = System.Drawing.SystemColors.Window
		Me.Label32.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
		Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label32.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label32.Location = New System.Drawing.Point(5, 157)
		Me.Label32.Name = "Label32"
		Me.Label32.Size = New System.Drawing.Size(230, 13)
		Me.Label32.TabIndex = 115
		Me.Label32.Text = "Simples - Indicador de Contribuição Substituída"
		'
		'Label31
		'
		Me.Label31.Appearance = VBLibrary.VB6AppearanceConstants.vb6FlatAppearance
		Me.Label31.AutoSize = True
		Me.Label31.BackColor = System.Drawing.SystemColors.Window
		Me.Label31.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
		Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label31.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label31.Location = New System.Drawing.Point(5, 113)
		Me.Label31.Name = "Label31"
		Me.Label31.Size = New System.Drawing.Size(287, 13)
		Me.Label31.TabIndex = 114
		Me.Label31.Text = "Indicador de Múltiplos Vínculos (Desconto da Contribuição)"
		'
		'Shape1
		'
		Me.Shape1.Container = Me.SSTab1_TabPage0
		Me.Shape1.Height = 4395.0!
		Me.Shape1.Left = 0.0!
		Me.Shape1.Name = "Shape1"
		Me.Shape1.Name6 = "Shape1"
		Me.Shape1.ParentForm = Me
		Me.Shape1.Top = 124.5454!
		Me.Shape1.Width = 7745.0!
		'
		'stBar
		'
		Me.stBar.Location = New System.Drawing.Point(0, 88)
		Me.stBar.Name = "stBar"
		Me.stBar.Size = New System.Drawing.Size(2, 2)
		Me.stBar.StatusStrip = Me.stBar_Control
		'
		'stBar_Control
		'
		Me.stBar_Control.BackColor = System.Drawing.SystemColors.Control
		Me.stBar_Control.Dock = System.Windows.Forms.DockStyle.Top
		Me.stBar_Control.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.stBar_Control.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.stBar_Panel1, Me.stBar_Panel2, Me.stBar_Panel3})
		Me.stBar_Control.Location = New System.Drawing.Point(0, 88)
		Me.stBar_Control.Name = "stBar_Control"
		Me.stBar_Control.ShowItemToolTips = True
		Me.stBar_Control.Size = New System.Drawing.Size(544, 22)
		Me.stBar_Control.SizingGrip = False
		Me.stBar_Control.TabIndex = 16
		'
		'stBar_Panel1
		'
		Me.stBar_Panel1.AutoSize = False
		Me.stBar_Panel1.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
			Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
			Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
		Me.stBar_Panel1.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
		Me.stBar_Panel1.DoubleClickEnabled = True
		Me.stBar_Panel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.stBar_Panel1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.stBar_Panel1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.stBar_Panel1.Name = "stBar_Panel1"
		Me.stBar_Panel1.Size = New System.Drawing.Size(98, 17)
		Me.stBar_Panel1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.stBar_Panel1.ToolTipText = "Modo de operação da tela"
		'
		'stBar_Panel2
		'
		Me.stBar_Panel2.AutoSize = False
		Me.stBar_Panel2.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
			Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
			Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
		Me.stBar_Panel2.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
		Me.stBar_Panel2.DoubleClickEnabled = True
		Me.stBar_Panel2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.stBar_Panel2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.stBar_Panel2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.stBar_Panel2.Name = "stBar_Panel2"
		Me.stBar_Panel2.Size = New System.Drawing.Size(98, 17)
		Me.stBar_Panel2.Tag = "MinWidth" & Global.Microsoft.VisualBasic.ChrW(13) & "3000" & Global.Microsoft.VisualBasic.ChrW(10)
		Me.stBar_Panel2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.stBar_Panel2.ToolTipText = "Origem dos dados"
		'
		'stBar_Panel3
		'
		Me.stBar_Panel3.AutoSize = False
		Me.stBar_Panel3.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
			Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
			Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
		Me.stBar_Panel3.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
		Me.stBar_Panel3.DoubleClickEnabled = True
		Me.stBar_Panel3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.stBar_Panel3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.stBar_Panel3.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.stBar_Panel3.Name = "stBar_Panel3"
		Me.stBar_Panel3.Size = New System.Drawing.Size(98, 17)
		Me.stBar_Panel3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.stBar_Panel3.ToolTipText = "Tipo de Cadastro"
		'
		'f76FichaFinancCabec
		'
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
		Me.AutoSize = True
		Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
		Me.BorderStyle = VBLibrary.VBRUN.FormBorderStyleConstants.vbFixedSingle
		Me.ClientSize = New System.Drawing.Size(544, 519)
		Me.Controls.Add(Me.stBar)
		Me.Controls.Add(Me.stBarTopo)
		Me.Controls.Add(Me.Frame4)
		Me.Controls.Add(Me.SSTab1)
		Me.Controls.Add(Me.stBarTopo_Control)
		Me.Controls.Add(Me.stBar_Control)
		Me.Controls.Add(Me.CRTBAR1)
		Me.Controls.Add(Me.Picture1)
		Me.HelpContextID = 60206100
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.Location = New System.Drawing.Point(46, 78)
		Me.MaxButton = False
		Me.MinButton = False
		Me.MinimizeBox = False
		Me.Name = "f76FichaFinancCabec"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
		Me.Text = "Ficha Financeira"
		Me.Frame4.ResumeLayout(False)
		Me.Frame4.PerformLayout()
		CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Picture1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.Picture1.ResumeLayout(False)
		Me.Picture1.PerformLayout()
		CType(Me.stBarTopo, System.ComponentModel.ISupportInitialize).EndInit()
		Me.stBarTopo_Control.ResumeLayout(False)
		Me.stBarTopo_Control.PerformLayout()
		CType(Me.SSTab1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.SSTab1.ResumeLayout(False)
		Me.SSTab1_TabPage0.ResumeLayout(False)
		Me.SSTab1_TabPage0.PerformLayout()
		CType(Me.PL1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.SSTab1_TabPage1.ResumeLayout(False)
		Me.SSTab1_TabPage1.PerformLayout()
		Me.Frame1.ResumeLayout(False)
		Me.Frame1.PerformLayout()
		Me.frTabSal.ResumeLayout(False)
		Me.frTabSal.PerformLayout()
		Me.SSTab1_TabPage2.ResumeLayout(False)
		Me.Frame2.ResumeLayout(False)
		Me.Frame2.PerformLayout()
		Me.frESocial.ResumeLayout(False)
		Me.frESocial.PerformLayout()
		Me.SSTab1_TabPage3.ResumeLayout(False)
		Me.Frame3.ResumeLayout(False)
		Me.Frame3.PerformLayout()
		Me.frLantaliaSuc.ResumeLayout(False)
		CType(Me.Shape1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.stBar, System.ComponentModel.ISupportInitialize).EndInit()
		Me.stBar_Control.ResumeLayout(False)
		Me.stBar_Control.PerformLayout()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
#End Region 
End Class
