Partial Class f76ReqSeguroDesImp
	Inherits VBLibrary.VB6Form
#Region "Código gerado pelo Windows Form Designer"
	
	'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
	'Pode ser modificado usando o Windows Form Designer.  
	'Não o modifique usando o editor de códigos.
	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f76ReqSeguroDesImp))
		Me.CMDialog1_old = New VBLibrary.VB6CommonDialog
		Me.frRelatorio = New VBLibrary.VB6Frame
		Me.OpEstilo_004 = New VBLibrary.VB6OptionButton
		Me.OpEstilo_003 = New VBLibrary.VB6OptionButton
		Me.OpEstilo_000 = New VBLibrary.VB6OptionButton
		Me.OpEstilo_001 = New VBLibrary.VB6OptionButton
		Me.OpEstilo_002 = New VBLibrary.VB6OptionButton
		Me.Picture1 = New VBLibrary.VB6PictureBox
		Me.Label11 = New VBLibrary.VB6Label
		Me.Label12 = New VBLibrary.VB6Label
		Me.CRMATR1 = New CRSelMat80.CRMATR
		Me.PL1 = New CRPLst80.PL
		Me.cbFilial = New VBLibrary.VB6ComboBox
		Me.SSTab1 = New VBLibrary.VB6SSTab
		Me.SSTab1_TabPage0 = New System.Windows.Forms.TabPage
		Me.Frame9 = New VBLibrary.VB6Frame
		Me.chkGpsEsp = New VBLibrary.VB6CheckBox
		Me.txCodGRPS = New VBLibrary.VB6TextBox
		Me.cmdPLst_009 = New VBLibrary.VB6CommandButton
		Me.Label1 = New VBLibrary.VB6Label
		Me.lblGPS = New VBLibrary.VB6Label
		Me.Frame5 = New VBLibrary.VB6Frame
		Me.txIdProc = New VBLibrary.VB6TextBox
		Me.cmdPLst_001 = New VBLibrary.VB6CommandButton
		Me.Label10 = New VBLibrary.VB6Label
		Me.Frame3 = New VBLibrary.VB6Frame
		Me.opAprRem_001 = New VBLibrary.VB6OptionButton
		Me.opAprRem_000 = New VBLibrary.VB6OptionButton
		Me.Label5 = New VBLibrary.VB6Label
		Me.Frame1 = New VBLibrary.VB6Frame
		Me.txeDataInicio = New VBLibrary.VB6MaskEdBox
		Me.txeDataFinal = New VBLibrary.VB6MaskEdBox
		Me.Label3 = New VBLibrary.VB6Label
		Me.Label4 = New VBLibrary.VB6Label
		Me.SSTab1_TabPage1 = New System.Windows.Forms.TabPage
		Me.Label8 = New VBLibrary.VB6Label
		Me.ChkSelCmp_001 = New VBLibrary.VB6CheckBox
		Me.ChkSelCmp_002 = New VBLibrary.VB6CheckBox
		Me.ChkSelCmp_003 = New VBLibrary.VB6CheckBox
		Me.ChkSelCmp_000 = New VBLibrary.VB6CheckBox
		Me.ChkSelCmp_004 = New VBLibrary.VB6CheckBox
		Me.ChkSelCmp_005 = New VBLibrary.VB6CheckBox
		Me.SSTab1_TabPage2 = New System.Windows.Forms.TabPage
		Me.lblLotacao = New VBLibrary.VB6Label
		Me.Label2 = New VBLibrary.VB6Label
		Me.lblArea = New VBLibrary.VB6Label
		Me.optOpc_000 = New VBLibrary.VB6OptionButton
		Me.optOpc_001 = New VBLibrary.VB6OptionButton
		Me.optOpc_002 = New VBLibrary.VB6OptionButton
		Me.cmdPLst_000 = New VBLibrary.VB6CommandButton
		Me.txLotac = New VBLibrary.VB6TextBox
		Me.txQtdeMesUlt36 = New VBLibrary.VB6TextBox
		Me.txArea = New VBLibrary.VB6TextBox
		Me.cmdPLst_002 = New VBLibrary.VB6CommandButton
		Me.optOpc_003 = New VBLibrary.VB6OptionButton
		Me.CRTBAR1 = New CRToolBar80.CRTBAR
		Me.Label7 = New VBLibrary.VB6Label
		Me.frRelatorio.SuspendLayout()
		CType(Me.Picture1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.Picture1.SuspendLayout()
		CType(Me.CRMATR1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.PL1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.SSTab1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SSTab1.SuspendLayout()
		Me.SSTab1_TabPage0.SuspendLayout()
		Me.Frame9.SuspendLayout()
		Me.Frame5.SuspendLayout()
		Me.Frame3.SuspendLayout()
		Me.Frame1.SuspendLayout()
		Me.SSTab1_TabPage1.SuspendLayout()
		Me.SSTab1_TabPage2.SuspendLayout()
		CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'CMDialog1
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
		'frRelatorio
		'
		Me.frRelatorio.BackColor = System.Drawing.SystemColors.Control
		Me.frRelatorio.Controls.Add(Me.OpEstilo_004)
		Me.frRelatorio.Controls.Add(Me.OpEstilo_003)
		Me.frRelatorio.Controls.Add(Me.OpEstilo_000)
		Me.frRelatorio.Controls.Add(Me.OpEstilo_001)
		Me.frRelatorio.Controls.Add(Me.OpEstilo_002)
		Me.frRelatorio.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.frRelatorio.ForeColor = System.Drawing.SystemColors.ControlText
		Me.frRelatorio.Location = New System.Drawing.Point(6, 216)
		Me.frRelatorio.Name = "frRelatorio"
		Me.frRelatorio.Size = New System.Drawing.Size(406, 110)
		Me.frRelatorio.TabIndex = 32
		Me.frRelatorio.TabStop = False
		Me.frRelatorio.Text = "Selecione o relatório desejado:"
		'
		'OpEstilo_004
		'
		Me.OpEstilo_004.BackColor = System.Drawing.SystemColors.Control
		Me.OpEstilo_004.Checked = True
		Me.OpEstilo_004.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.OpEstilo_004.ForeColor = System.Drawing.SystemColors.ControlText
		Me.OpEstilo_004.Location = New System.Drawing.Point(12, 88)
		Me.OpEstilo_004.Name = "OpEstilo_004"
		Me.OpEstilo_004.Size = New System.Drawing.Size(339, 17)
		Me.OpEstilo_004.TabIndex = 51
		Me.OpEstilo_004.TabStop = True
		Me.OpEstilo_004.Text = "Geração de Arquivo para Impressão no Portal do MTE"
		Me.ToolTip1.SetToolTip(Me.OpEstilo_004, "Novo - Gera arquivo texto para impressão do requerimento seguro-desemprego a part" & _
				"ir do portal do MTE.")
		Me.OpEstilo_004.UseVisualStyleBackColor = False
		'
		'OpEstilo_003
		'
		Me.OpEstilo_003.BackColor = System.Drawing.SystemColors.Control
		Me.OpEstilo_003.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.OpEstilo_003.ForeColor = System.Drawing.SystemColors.ControlText
		Me.OpEstilo_003.Location = New System.Drawing.Point(12, 52)
		Me.OpEstilo_003.Name = "OpEstilo_003"
		Me.OpEstilo_003.Size = New System.Drawing.Size(355, 17)
		Me.OpEstilo_003.TabIndex = 50
		Me.OpEstilo_003.TabStop = True
		Me.OpEstilo_003.Text = "Matricial Texto - Modelo Atual ref. 1018 32190-4"
		Me.ToolTip1.SetToolTip(Me.OpEstilo_003, "Direto para a impressora")
		Me.OpEstilo_003.UseVisualStyleBackColor = False
		'
		'OpEstilo_000
		'
		Me.OpEstilo_000.BackColor = System.Drawing.SystemColors.Control
		Me.OpEstilo_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.OpEstilo_000.ForeColor = System.Drawing.SystemColors.ControlText
		Me.OpEstilo_000.Location = New System.Drawing.Point(12, 16)
		Me.OpEstilo_000.Name = "OpEstilo_000"
		Me.OpEstilo_000.Size = New System.Drawing.Size(175, 17)
		Me.OpEstilo_000.TabIndex = 49
		Me.OpEstilo_000.TabStop = True
		Me.OpEstilo_000.Text = "Matricial Crystal (Original)"
		Me.ToolTip1.SetToolTip(Me.OpEstilo_000, "Utiliza Crystal Reports")
		Me.OpEstilo_000.UseVisualStyleBackColor = False
		'
		'OpEstilo_001
		'
		Me.OpEstilo_001.BackColor = System.Drawing.SystemColors.Control
		Me.OpEstilo_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.OpEstilo_001.ForeColor = System.Drawing.SystemColors.ControlText
		Me.OpEstilo_001.Location = New System.Drawing.Point(12, 34)
		Me.OpEstilo_001.Name = "OpEstilo_001"
		Me.OpEstilo_001.Size = New System.Drawing.Size(335, 17)
		Me.OpEstilo_001.TabIndex = 48
		Me.OpEstilo_001.TabStop = True
		Me.OpEstilo_001.Text = "Matricial Texto - Modelo Anterior ref. 1018 24766-4"
		Me.ToolTip1.SetToolTip(Me.OpEstilo_001, "Direto para a impressora")
		Me.OpEstilo_001.UseVisualStyleBackColor = False
		'
		'OpEstilo_002
		'
		Me.OpEstilo_002.BackColor = System.Drawing.SystemColors.Control
		Me.OpEstilo_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.OpEstilo_002.ForeColor = System.Drawing.SystemColors.ControlText
		Me.OpEstilo_002.Location = New System.Drawing.Point(12, 70)
		Me.OpEstilo_002.Name = "OpEstilo_002"
		Me.OpEstilo_002.Size = New System.Drawing.Size(119, 17)
		Me.OpEstilo_002.TabIndex = 47
		Me.OpEstilo_002.TabStop = True
		Me.OpEstilo_002.Text = "Formulário A4"
		Me.ToolTip1.SetToolTip(Me.OpEstilo_002, "Usa formulário pré-impresso tamanho A4")
		Me.OpEstilo_002.UseVisualStyleBackColor = False
		'
		'Picture1
		'
		Me.Picture1.BackColor = System.Drawing.SystemColors.Window
		Me.Picture1.BorderStyle = VBLibrary.VB6BorderStyleConstants.VB6FixedSingle
		Me.Picture1.Controls.Add(Me.Label11)
		Me.Picture1.Controls.Add(Me.Label12)
		Me.Picture1.Dock = System.Windows.Forms.DockStyle.Top
		Me.Picture1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Picture1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Picture1.Location = New System.Drawing.Point(0, 0)
		Me.Picture1.Name = "Picture1"
		Me.Picture1.Size = New System.Drawing.Size(419, 49)
		Me.Picture1.TabIndex = 29
		'
		'Label11
		'
		Me.Label11.AutoSize = True
		Me.Label11.BackColor = System.Drawing.SystemColors.Control
		Me.Label11.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
		Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label11.Location = New System.Drawing.Point(8, 4)
		Me.Label11.Name = "Label11"
		Me.Label11.Size = New System.Drawing.Size(64, 13)
		Me.Label11.TabIndex = 31
		Me.Label11.Text = "Impressão"
		'
		'Label12
		'
		Me.Label12.AutoSize = True
		Me.Label12.BackColor = System.Drawing.SystemColors.Control
		Me.Label12.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
		Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label12.Location = New System.Drawing.Point(20, 24)
		Me.Label12.Name = "Label12"
		Me.Label12.Size = New System.Drawing.Size(266, 13)
		Me.Label12.TabIndex = 30
		Me.Label12.Text = "Emissão do Requerimento para o Seguro-Desemprego."
		'
		'CRMATR1
		'
		Me.CRMATR1.BackColor = System.Drawing.SystemColors.Control
		Me.CRMATR1.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
		Me.CRMATR1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CRMATR1.Location = New System.Drawing.Point(3, 88)
		Me.CRMATR1.MaximumSize = New System.Drawing.Size(694, 98)
		Me.CRMATR1.MinimumSize = New System.Drawing.Size(414, 76)
		Me.CRMATR1.Name = "CRMATR1"
		Me.CRMATR1.ScaleMode = VBLibrary.VBRUN.ScaleModeConstants.vbPixels
		Me.CRMATR1.Size = New System.Drawing.Size(414, 98)
		Me.CRMATR1.TabIndex = 28
		'
		'PL1
		'
		Me.PL1.BackColor = System.Drawing.SystemColors.Control
		Me.PL1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.PL1.InvisibleAtRuntime = True
		Me.PL1.KeyPreview = True
		Me.PL1.Location = New System.Drawing.Point(0, 480)
		Me.PL1.Name = "PL1"
		Me.PL1.Size = New System.Drawing.Size(22, 22)
		Me.PL1.TabIndex = 33
		'
		'cbFilial
		'
		Me.cbFilial.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cbFilial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cbFilial.Location = New System.Drawing.Point(40, 188)
		Me.cbFilial.Name = "cbFilial"
		Me.cbFilial.Size = New System.Drawing.Size(372, 21)
		Me.cbFilial.Style = VBLibrary.VBRUN.ComboBoxConstants.vbComboDropDownList
		Me.cbFilial.TabIndex = 5
		'
		'SSTab1
		'
		Me.SSTab1.Controls.Add(Me.SSTab1_TabPage0)
		Me.SSTab1.Controls.Add(Me.SSTab1_TabPage1)
		Me.SSTab1.Controls.Add(Me.SSTab1_TabPage2)
		Me.SSTab1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.SSTab1.ItemSize = New System.Drawing.Size(62, 20)
		Me.SSTab1.Location = New System.Drawing.Point(7, 331)
		Me.SSTab1.Multiline = True
		Me.SSTab1.Name = "SSTab1"
		Me.SSTab1.SelectedIndex = 0
		Me.SSTab1.ShowToolTips = True
		Me.SSTab1.Size = New System.Drawing.Size(409, 193)
		Me.SSTab1.SizeMode = System.Windows.Forms.TabSizeMode.FillToRight
		Me.SSTab1.Tab = 0
		Me.SSTab1.TabCaptionAlignment = System.Drawing.StringAlignment.Center
		Me.SSTab1.TabIndex = 0
		Me.SSTab1.TabMaxWidth = 0
		'
		'SSTab1_TabPage0
		'
		Me.SSTab1_TabPage0.BackColor = System.Drawing.SystemColors.Control
		Me.SSTab1_TabPage0.Controls.Add(Me.Frame9)
		Me.SSTab1_TabPage0.Controls.Add(Me.Frame5)
		Me.SSTab1_TabPage0.Controls.Add(Me.Frame3)
		Me.SSTab1_TabPage0.Controls.Add(Me.Frame1)
		Me.SSTab1_TabPage0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.SSTab1_TabPage0.Location = New System.Drawing.Point(4, 24)
		Me.SSTab1_TabPage0.Name = "SSTab1_TabPage0"
		Me.SSTab1_TabPage0.Size = New System.Drawing.Size(401, 165)
		Me.SSTab1_TabPage0.TabIndex = 0
		Me.SSTab1_TabPage0.Text = "Geral"
		'
		'Frame9
		'
		Me.Frame9.BackColor = System.Drawing.SystemColors.Control
		Me.Frame9.Controls.Add(Me.chkGpsEsp)
		Me.Frame9.Controls.Add(Me.txCodGRPS)
		Me.Frame9.Controls.Add(Me.cmdPLst_009)
		Me.Frame9.Controls.Add(Me.Label1)
		Me.Frame9.Controls.Add(Me.lblGPS)
		Me.Frame9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame9.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame9.Location = New System.Drawing.Point(208, 80)
		Me.Frame9.Name = "Frame9"
		Me.Frame9.Size = New System.Drawing.Size(185, 81)
		Me.Frame9.TabIndex = 35
		Me.Frame9.TabStop = False
		'
		'chkGpsEsp
		'
		Me.chkGpsEsp.BackColor = System.Drawing.SystemColors.Control
		Me.chkGpsEsp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkGpsEsp.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkGpsEsp.Location = New System.Drawing.Point(8, 10)
		Me.chkGpsEsp.Name = "chkGpsEsp"
		Me.chkGpsEsp.Size = New System.Drawing.Size(173, 16)
		Me.chkGpsEsp.TabIndex = 38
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
		Me.txCodGRPS.TabIndex = 37
		Me.txCodGRPS.TabStop = False
		Me.txCodGRPS.Text = " "
		'
		'cmdPLst_009
		'
		Me.cmdPLst_009.BackColor = System.Drawing.SystemColors.Control
		Me.cmdPLst_009.DisabledPicture = CType(resources.GetObject("cmdPLst_009.DisabledPicture"), System.Drawing.Image)
		Me.cmdPLst_009.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdPLst_009.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdPLst_009.Location = New System.Drawing.Point(60, 27)
		Me.cmdPLst_009.Name = "cmdPLst_009"
		Me.cmdPLst_009.Picture = CType(resources.GetObject("cmdPLst_009.Picture"), System.Drawing.Image)
		Me.cmdPLst_009.Size = New System.Drawing.Size(24, 22)
		Me.cmdPLst_009.TabIndex = 36
		Me.cmdPLst_009.Text = "..."
		Me.cmdPLst_009.UseVisualStyleBackColor = False
		'
		'Label1
		'
		Me.Label1.Appearance = VBLibrary.VB6AppearanceConstants.Flat
		Me.Label1.AutoSize = True
		Me.Label1.BackColor = System.Drawing.SystemColors.Control
		Me.Label1.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
		Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label1.ForeColor = System.Drawing.Color.Blue
		Me.Label1.Location = New System.Drawing.Point(87, 31)
		Me.Label1.Name = "Label1"
		Me.Label1.Size = New System.Drawing.Size(77, 13)
		Me.Label1.TabIndex = 40
		Me.Label1.Text = "(Formulário A4)"
		'
		'lblGPS
		'
		Me.lblGPS.BackColor = System.Drawing.SystemColors.Control
		Me.lblGPS.BorderStyle = VBLibrary.VB6BorderStyleConstants.VB6FixedSingle
		Me.lblGPS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblGPS.ForeColor = System.Drawing.Color.Blue
		Me.lblGPS.Location = New System.Drawing.Point(8, 52)
		Me.lblGPS.Name = "lblGPS"
		Me.lblGPS.Size = New System.Drawing.Size(171, 17)
		Me.lblGPS.TabIndex = 39
		Me.lblGPS.Text = "GRPS"
		'
		'Frame5
		'
		Me.Frame5.BackColor = System.Drawing.SystemColors.Control
		Me.Frame5.Controls.Add(Me.txIdProc)
		Me.Frame5.Controls.Add(Me.cmdPLst_001)
		Me.Frame5.Controls.Add(Me.Label10)
		Me.Frame5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame5.Location = New System.Drawing.Point(208, 4)
		Me.Frame5.Name = "Frame5"
		Me.Frame5.Size = New System.Drawing.Size(185, 65)
		Me.Frame5.TabIndex = 24
		Me.Frame5.TabStop = False
		Me.Frame5.Text = "Identificação Seleção"
		'
		'txIdProc
		'
		Me.txIdProc.Enabled = False
		Me.txIdProc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txIdProc.Location = New System.Drawing.Point(8, 19)
		Me.txIdProc.MaxLength = 10
		Me.txIdProc.Name = "txIdProc"
		Me.txIdProc.Size = New System.Drawing.Size(141, 20)
		Me.txIdProc.TabIndex = 26
		'
		'cmdPLst_001
		'
		Me.cmdPLst_001.BackColor = System.Drawing.SystemColors.Control
		Me.cmdPLst_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdPLst_001.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdPLst_001.Location = New System.Drawing.Point(152, 18)
		Me.cmdPLst_001.Name = "cmdPLst_001"
		Me.cmdPLst_001.Picture = CType(resources.GetObject("cmdPLst_001.Picture"), System.Drawing.Image)
		Me.cmdPLst_001.Size = New System.Drawing.Size(24, 22)
		Me.cmdPLst_001.TabIndex = 25
		Me.cmdPLst_001.Text = "..."
		Me.cmdPLst_001.UseVisualStyleBackColor = False
		'
		'Label10
		'
		Me.Label10.AutoSize = True
		Me.Label10.BackColor = System.Drawing.SystemColors.Control
		Me.Label10.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
		Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label10.ForeColor = System.Drawing.Color.Blue
		Me.Label10.Location = New System.Drawing.Point(5, 43)
		Me.Label10.Name = "Label10"
		Me.Label10.Size = New System.Drawing.Size(98, 13)
		Me.Label10.TabIndex = 27
		Me.Label10.Text = "(Rescisão Coletiva)"
		'
		'Frame3
		'
		Me.Frame3.BackColor = System.Drawing.SystemColors.Control
		Me.Frame3.Controls.Add(Me.opAprRem_001)
		Me.Frame3.Controls.Add(Me.opAprRem_000)
		Me.Frame3.Controls.Add(Me.Label5)
		Me.Frame3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame3.Location = New System.Drawing.Point(8, 92)
		Me.Frame3.Name = "Frame3"
		Me.Frame3.Size = New System.Drawing.Size(193, 69)
		Me.Frame3.TabIndex = 12
		Me.Frame3.TabStop = False
		Me.Frame3.Text = "Apuração do Salário"
		'
		'opAprRem_001
		'
		Me.opAprRem_001.BackColor = System.Drawing.SystemColors.Control
		Me.opAprRem_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.opAprRem_001.ForeColor = System.Drawing.SystemColors.ControlText
		Me.opAprRem_001.Location = New System.Drawing.Point(12, 48)
		Me.opAprRem_001.Name = "opAprRem_001"
		Me.opAprRem_001.Size = New System.Drawing.Size(176, 16)
		Me.opAprRem_001.TabIndex = 14
		Me.opAprRem_001.TabStop = True
		Me.opAprRem_001.Text = "Salário Básico Contratual"
		Me.opAprRem_001.UseVisualStyleBackColor = False
		'
		'opAprRem_000
		'
		Me.opAprRem_000.BackColor = System.Drawing.SystemColors.Control
		Me.opAprRem_000.Checked = True
		Me.opAprRem_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.opAprRem_000.ForeColor = System.Drawing.SystemColors.ControlText
		Me.opAprRem_000.Location = New System.Drawing.Point(12, 16)
		Me.opAprRem_000.Name = "opAprRem_000"
		Me.opAprRem_000.Size = New System.Drawing.Size(169, 17)
		Me.opAprRem_000.TabIndex = 13
		Me.opAprRem_000.TabStop = True
		Me.opAprRem_000.Text = "Remuneração CAGED"
		Me.opAprRem_000.UseVisualStyleBackColor = False
		'
		'Label5
		'
		Me.Label5.BackColor = System.Drawing.SystemColors.Control
		Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label5.ForeColor = System.Drawing.Color.Blue
		Me.Label5.Location = New System.Drawing.Point(21, 32)
		Me.Label5.Name = "Label5"
		Me.Label5.Size = New System.Drawing.Size(167, 15)
		Me.Label5.TabIndex = 15
		Me.Label5.Text = "(Rubrica c/ vínculo RemCaged)"
		'
		'Frame1
		'
		Me.Frame1.BackColor = System.Drawing.SystemColors.Control
		Me.Frame1.Controls.Add(Me.txeDataInicio)
		Me.Frame1.Controls.Add(Me.txeDataFinal)
		Me.Frame1.Controls.Add(Me.Label3)
		Me.Frame1.Controls.Add(Me.Label4)
		Me.Frame1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame1.Location = New System.Drawing.Point(8, 4)
		Me.Frame1.Name = "Frame1"
		Me.Frame1.Size = New System.Drawing.Size(193, 77)
		Me.Frame1.TabIndex = 7
		Me.Frame1.TabStop = False
		Me.Frame1.Text = "Intervalo de datas de Folhas"
		'
		'txeDataInicio
		'
		Me.txeDataInicio.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskExcludeLiterals
		Me.txeDataInicio.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
		Me.txeDataInicio.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txeDataInicio.HidePromptOnLeave = True
		Me.txeDataInicio.Location = New System.Drawing.Point(52, 20)
		Me.txeDataInicio.Mask = "##/##/####"
		Me.txeDataInicio.Name = "txeDataInicio"
		Me.txeDataInicio.ResetOnPrompt = False
		Me.txeDataInicio.ResetOnSpace = False
		Me.txeDataInicio.Size = New System.Drawing.Size(81, 20)
		Me.txeDataInicio.TabIndex = 8
		Me.txeDataInicio.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
		'
		'txeDataFinal
		'
		Me.txeDataFinal.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskExcludeLiterals
		Me.txeDataFinal.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
		Me.txeDataFinal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txeDataFinal.HidePromptOnLeave = True
		Me.txeDataFinal.Location = New System.Drawing.Point(52, 44)
		Me.txeDataFinal.Mask = "##/##/####"
		Me.txeDataFinal.Name = "txeDataFinal"
		Me.txeDataFinal.ResetOnPrompt = False
		Me.txeDataFinal.ResetOnSpace = False
		Me.txeDataFinal.Size = New System.Drawing.Size(81, 20)
		Me.txeDataFinal.TabIndex = 9
		Me.txeDataFinal.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
		'
		'Label3
		'
		Me.Label3.Appearance = VBLibrary.VB6AppearanceConstants.Flat
		Me.Label3.AutoSize = True
		Me.Label3.BackColor = System.Drawing.SystemColors.Control
		Me.Label3.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
		Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label3.Location = New System.Drawing.Point(26, 47)
		Me.Label3.Name = "Label3"
		Me.Label3.Size = New System.Drawing.Size(23, 13)
		Me.Label3.TabIndex = 11
		Me.Label3.Text = "Até"
		'
		'Label4
		'
		Me.Label4.Appearance = VBLibrary.VB6AppearanceConstants.Flat
		Me.Label4.AutoSize = True
		Me.Label4.BackColor = System.Drawing.SystemColors.Window
		Me.Label4.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
		Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label4.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label4.Location = New System.Drawing.Point(28, 23)
		Me.Label4.Name = "Label4"
		Me.Label4.Size = New System.Drawing.Size(21, 13)
		Me.Label4.TabIndex = 10
		Me.Label4.Text = "De"
		'
		'SSTab1_TabPage1
		'
		Me.SSTab1_TabPage1.BackColor = System.Drawing.SystemColors.Control
		Me.SSTab1_TabPage1.Controls.Add(Me.Label8)
		Me.SSTab1_TabPage1.Controls.Add(Me.ChkSelCmp_001)
		Me.SSTab1_TabPage1.Controls.Add(Me.ChkSelCmp_002)
		Me.SSTab1_TabPage1.Controls.Add(Me.ChkSelCmp_003)
		Me.SSTab1_TabPage1.Controls.Add(Me.ChkSelCmp_000)
		Me.SSTab1_TabPage1.Controls.Add(Me.ChkSelCmp_004)
		Me.SSTab1_TabPage1.Controls.Add(Me.ChkSelCmp_005)
		Me.SSTab1_TabPage1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.SSTab1_TabPage1.Location = New System.Drawing.Point(4, 24)
		Me.SSTab1_TabPage1.Name = "SSTab1_TabPage1"
		Me.SSTab1_TabPage1.Size = New System.Drawing.Size(401, 165)
		Me.SSTab1_TabPage1.TabIndex = 1
		Me.SSTab1_TabPage1.Text = "Seleção de Campos"
		'
		'Label8
		'
		Me.Label8.BackColor = System.Drawing.SystemColors.Control
		Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label8.ForeColor = System.Drawing.Color.Blue
		Me.Label8.Location = New System.Drawing.Point(16, 6)
		Me.Label8.Name = "Label8"
		Me.Label8.Size = New System.Drawing.Size(365, 17)
		Me.Label8.TabIndex = 4
		Me.Label8.Text = "Selecione campos para impressão no Requerimento de Seguro Desemprego"
		'
		'ChkSelCmp_001
		'
		Me.ChkSelCmp_001.BackColor = System.Drawing.SystemColors.Control
		Me.ChkSelCmp_001.Checked = True
		Me.ChkSelCmp_001.CheckState = System.Windows.Forms.CheckState.Checked
		Me.ChkSelCmp_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.ChkSelCmp_001.ForeColor = System.Drawing.SystemColors.ControlText
		Me.ChkSelCmp_001.Location = New System.Drawing.Point(24, 66)
		Me.ChkSelCmp_001.Name = "ChkSelCmp_001"
		Me.ChkSelCmp_001.Size = New System.Drawing.Size(226, 25)
		Me.ChkSelCmp_001.TabIndex = 1
		Me.ChkSelCmp_001.Text = "Endereço do Colaborador"
		Me.ChkSelCmp_001.UseVisualStyleBackColor = False
		'
		'ChkSelCmp_002
		'
		Me.ChkSelCmp_002.BackColor = System.Drawing.SystemColors.Control
		Me.ChkSelCmp_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.ChkSelCmp_002.ForeColor = System.Drawing.SystemColors.ControlText
		Me.ChkSelCmp_002.Location = New System.Drawing.Point(24, 90)
		Me.ChkSelCmp_002.Name = "ChkSelCmp_002"
		Me.ChkSelCmp_002.Size = New System.Drawing.Size(374, 25)
		Me.ChkSelCmp_002.TabIndex = 2
		Me.ChkSelCmp_002.Text = "Nome Empresa no Campo destinado a assinatura do empregador"
		Me.ChkSelCmp_002.UseVisualStyleBackColor = False
		'
		'ChkSelCmp_003
		'
		Me.ChkSelCmp_003.BackColor = System.Drawing.SystemColors.Control
		Me.ChkSelCmp_003.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.ChkSelCmp_003.ForeColor = System.Drawing.SystemColors.ControlText
		Me.ChkSelCmp_003.Location = New System.Drawing.Point(24, 114)
		Me.ChkSelCmp_003.Name = "ChkSelCmp_003"
		Me.ChkSelCmp_003.Size = New System.Drawing.Size(278, 25)
		Me.ChkSelCmp_003.TabIndex = 3
		Me.ChkSelCmp_003.Text = "Data Rescisão no protocolo de entrega"
		Me.ChkSelCmp_003.UseVisualStyleBackColor = False
		'
		'ChkSelCmp_000
		'
		Me.ChkSelCmp_000.BackColor = System.Drawing.SystemColors.Control
		Me.ChkSelCmp_000.Checked = True
		Me.ChkSelCmp_000.CheckState = System.Windows.Forms.CheckState.Checked
		Me.ChkSelCmp_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.ChkSelCmp_000.ForeColor = System.Drawing.SystemColors.ControlText
		Me.ChkSelCmp_000.Location = New System.Drawing.Point(24, 46)
		Me.ChkSelCmp_000.Name = "ChkSelCmp_000"
		Me.ChkSelCmp_000.Size = New System.Drawing.Size(226, 21)
		Me.ChkSelCmp_000.TabIndex = 16
		Me.ChkSelCmp_000.Text = "Carimbo CNPJ"
		Me.ChkSelCmp_000.UseVisualStyleBackColor = False
		'
		'ChkSelCmp_004
		'
		Me.ChkSelCmp_004.BackColor = System.Drawing.SystemColors.Control
		Me.ChkSelCmp_004.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.ChkSelCmp_004.ForeColor = System.Drawing.SystemColors.ControlText
		Me.ChkSelCmp_004.Location = New System.Drawing.Point(24, 22)
		Me.ChkSelCmp_004.Name = "ChkSelCmp_004"
		Me.ChkSelCmp_004.Size = New System.Drawing.Size(323, 25)
		Me.ChkSelCmp_004.TabIndex = 17
		Me.ChkSelCmp_004.Text = "Quantidade de meses com vínculo empregatício"
		Me.ChkSelCmp_004.UseVisualStyleBackColor = False
		'
		'ChkSelCmp_005
		'
		Me.ChkSelCmp_005.BackColor = System.Drawing.SystemColors.Control
		Me.ChkSelCmp_005.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.ChkSelCmp_005.ForeColor = System.Drawing.SystemColors.ControlText
		Me.ChkSelCmp_005.Location = New System.Drawing.Point(24, 138)
		Me.ChkSelCmp_005.Name = "ChkSelCmp_005"
		Me.ChkSelCmp_005.Size = New System.Drawing.Size(238, 25)
		Me.ChkSelCmp_005.TabIndex = 42
		Me.ChkSelCmp_005.Text = "Protocolo do Empregador"
		Me.ChkSelCmp_005.UseVisualStyleBackColor = False
		'
		'SSTab1_TabPage2
		'
		Me.SSTab1_TabPage2.BackColor = System.Drawing.SystemColors.Control
		Me.SSTab1_TabPage2.Controls.Add(Me.lblLotacao)
		Me.SSTab1_TabPage2.Controls.Add(Me.Label2)
		Me.SSTab1_TabPage2.Controls.Add(Me.lblArea)
		Me.SSTab1_TabPage2.Controls.Add(Me.optOpc_000)
		Me.SSTab1_TabPage2.Controls.Add(Me.optOpc_001)
		Me.SSTab1_TabPage2.Controls.Add(Me.optOpc_002)
		Me.SSTab1_TabPage2.Controls.Add(Me.cmdPLst_000)
		Me.SSTab1_TabPage2.Controls.Add(Me.txLotac)
		Me.SSTab1_TabPage2.Controls.Add(Me.txQtdeMesUlt36)
		Me.SSTab1_TabPage2.Controls.Add(Me.txArea)
		Me.SSTab1_TabPage2.Controls.Add(Me.cmdPLst_002)
		Me.SSTab1_TabPage2.Controls.Add(Me.optOpc_003)
		Me.SSTab1_TabPage2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.SSTab1_TabPage2.Location = New System.Drawing.Point(4, 24)
		Me.SSTab1_TabPage2.Name = "SSTab1_TabPage2"
		Me.SSTab1_TabPage2.Size = New System.Drawing.Size(401, 165)
		Me.SSTab1_TabPage2.TabIndex = 2
		Me.SSTab1_TabPage2.Text = "Opções"
		'
		'lblLotacao
		'
		Me.lblLotacao.BackColor = System.Drawing.SystemColors.Control
		Me.lblLotacao.BorderStyle = VBLibrary.VB6BorderStyleConstants.VB6FixedSingle
		Me.lblLotacao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblLotacao.ForeColor = System.Drawing.Color.Blue
		Me.lblLotacao.Location = New System.Drawing.Point(192, 45)
		Me.lblLotacao.Name = "lblLotacao"
		Me.lblLotacao.Size = New System.Drawing.Size(197, 17)
		Me.lblLotacao.TabIndex = 23
		Me.lblLotacao.Text = "Label9"
		'
		'Label2
		'
		Me.Label2.BackColor = System.Drawing.SystemColors.Control
		Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label2.Location = New System.Drawing.Point(14, 131)
		Me.Label2.Name = "Label2"
		Me.Label2.Size = New System.Drawing.Size(308, 29)
		Me.Label2.TabIndex = 34
		Me.Label2.Text = "Informação OPCIONAL da quantidade de meses trabalhados com vínculo empregatício n" & _
			"os últimos 36 meses"
		'
		'lblArea
		'
		Me.lblArea.BackColor = System.Drawing.SystemColors.Control
		Me.lblArea.BorderStyle = VBLibrary.VB6BorderStyleConstants.VB6FixedSingle
		Me.lblArea.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblArea.ForeColor = System.Drawing.Color.Blue
		Me.lblArea.Location = New System.Drawing.Point(192, 85)
		Me.lblArea.Name = "lblArea"
		Me.lblArea.Size = New System.Drawing.Size(197, 17)
		Me.lblArea.TabIndex = 46
		Me.lblArea.Text = "lblArea"
		'
		'optOpc_000
		'
		Me.optOpc_000.BackColor = System.Drawing.SystemColors.Control
		Me.optOpc_000.Checked = True
		Me.optOpc_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optOpc_000.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optOpc_000.Location = New System.Drawing.Point(16, 4)
		Me.optOpc_000.Name = "optOpc_000"
		Me.optOpc_000.Size = New System.Drawing.Size(110, 17)
		Me.optOpc_000.TabIndex = 18
		Me.optOpc_000.TabStop = True
		Me.optOpc_000.Text = "Filial"
		Me.optOpc_000.UseVisualStyleBackColor = False
		'
		'optOpc_001
		'
		Me.optOpc_001.BackColor = System.Drawing.SystemColors.Control
		Me.optOpc_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optOpc_001.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optOpc_001.Location = New System.Drawing.Point(16, 24)
		Me.optOpc_001.Name = "optOpc_001"
		Me.optOpc_001.Size = New System.Drawing.Size(134, 17)
		Me.optOpc_001.TabIndex = 19
		Me.optOpc_001.TabStop = True
		Me.optOpc_001.Text = "Lotação"
		Me.optOpc_001.UseVisualStyleBackColor = False
		'
		'optOpc_002
		'
		Me.optOpc_002.BackColor = System.Drawing.SystemColors.Control
		Me.optOpc_002.Enabled = False
		Me.optOpc_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optOpc_002.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optOpc_002.Location = New System.Drawing.Point(16, 108)
		Me.optOpc_002.Name = "optOpc_002"
		Me.optOpc_002.Size = New System.Drawing.Size(175, 17)
		Me.optOpc_002.TabIndex = 20
		Me.optOpc_002.TabStop = True
		Me.optOpc_002.Text = "Colaborador selecionado"
		Me.optOpc_002.UseVisualStyleBackColor = False
		'
		'cmdPLst_000
		'
		Me.cmdPLst_000.BackColor = System.Drawing.SystemColors.Control
		Me.cmdPLst_000.Enabled = False
		Me.cmdPLst_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdPLst_000.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdPLst_000.Location = New System.Drawing.Point(164, 43)
		Me.cmdPLst_000.Name = "cmdPLst_000"
		Me.cmdPLst_000.Picture = CType(resources.GetObject("cmdPLst_000.Picture"), System.Drawing.Image)
		Me.cmdPLst_000.Size = New System.Drawing.Size(24, 22)
		Me.cmdPLst_000.TabIndex = 21
		Me.cmdPLst_000.Text = "..."
		Me.cmdPLst_000.UseVisualStyleBackColor = False
		'
		'txLotac
		'
		Me.txLotac.Enabled = False
		Me.txLotac.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txLotac.Location = New System.Drawing.Point(32, 44)
		Me.txLotac.MaxLength = 17
		Me.txLotac.Name = "txLotac"
		Me.txLotac.Size = New System.Drawing.Size(129, 20)
		Me.txLotac.TabIndex = 22
		'
		'txQtdeMesUlt36
		'
		Me.txQtdeMesUlt36.Enabled = False
		Me.txQtdeMesUlt36.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txQtdeMesUlt36.Location = New System.Drawing.Point(326, 141)
		Me.txQtdeMesUlt36.MaxLength = 2
		Me.txQtdeMesUlt36.Name = "txQtdeMesUlt36"
		Me.txQtdeMesUlt36.Size = New System.Drawing.Size(53, 20)
		Me.txQtdeMesUlt36.TabIndex = 33
		'
		'txArea
		'
		Me.txArea.Enabled = False
		Me.txArea.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txArea.Location = New System.Drawing.Point(32, 84)
		Me.txArea.MaxLength = 17
		Me.txArea.Name = "txArea"
		Me.txArea.Size = New System.Drawing.Size(129, 20)
		Me.txArea.TabIndex = 43
		'
		'cmdPLst_002
		'
		Me.cmdPLst_002.BackColor = System.Drawing.SystemColors.Control
		Me.cmdPLst_002.Enabled = False
		Me.cmdPLst_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdPLst_002.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdPLst_002.Location = New System.Drawing.Point(164, 83)
		Me.cmdPLst_002.Name = "cmdPLst_002"
		Me.cmdPLst_002.Picture = CType(resources.GetObject("cmdPLst_002.Picture"), System.Drawing.Image)
		Me.cmdPLst_002.Size = New System.Drawing.Size(24, 22)
		Me.cmdPLst_002.TabIndex = 44
		Me.cmdPLst_002.Text = "..."
		Me.cmdPLst_002.UseVisualStyleBackColor = False
		'
		'optOpc_003
		'
		Me.optOpc_003.BackColor = System.Drawing.SystemColors.Control
		Me.optOpc_003.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optOpc_003.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optOpc_003.Location = New System.Drawing.Point(16, 65)
		Me.optOpc_003.Name = "optOpc_003"
		Me.optOpc_003.Size = New System.Drawing.Size(154, 17)
		Me.optOpc_003.TabIndex = 45
		Me.optOpc_003.TabStop = True
		Me.optOpc_003.Text = "Área da Empresa"
		Me.optOpc_003.UseVisualStyleBackColor = False
		'
		'CRTBAR1
		'
		Me.CRTBAR1.Align = VBLibrary.VBRUN.AlignConstants.vbAlignTop
		Me.CRTBAR1.BackColor = System.Drawing.SystemColors.Control
		Me.CRTBAR1.Dock = System.Windows.Forms.DockStyle.Top
		Me.CRTBAR1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CRTBAR1.Location = New System.Drawing.Point(0, 49)
		Me.CRTBAR1.Name = "CRTBAR1"
		Me.CRTBAR1.Size = New System.Drawing.Size(419, 39)
		Me.CRTBAR1.TabIndex = 41
		'
		'Label7
		'
		Me.Label7.AutoSize = True
		Me.Label7.BackColor = System.Drawing.SystemColors.Control
		Me.Label7.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
		Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label7.Location = New System.Drawing.Point(9, 191)
		Me.Label7.Name = "Label7"
		Me.Label7.Size = New System.Drawing.Size(27, 13)
		Me.Label7.TabIndex = 6
		Me.Label7.Text = "Filial"
		'
		'f76ReqSeguroDesImp
		'
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
		Me.AutoSize = True
		Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
		Me.BorderStyle = VBLibrary.VBRUN.FormBorderStyleConstants.vbFixedSingle
		Me.ClientSize = New System.Drawing.Size(419, 531)
		Me.Controls.Add(Me.CRTBAR1)
		Me.Controls.Add(Me.Picture1)
		Me.Controls.Add(Me.frRelatorio)
		Me.Controls.Add(Me.CRMATR1)
		Me.Controls.Add(Me.PL1)
		Me.Controls.Add(Me.cbFilial)
		Me.Controls.Add(Me.SSTab1)
		Me.Controls.Add(Me.Label7)
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.Location = New System.Drawing.Point(560, 122)
		Me.MaxButton = False
		Me.MDIChild = True
		Me.Name = "f76ReqSeguroDesImp"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
		Me.Text = "Requerimento de Seguro-Desemprego"
		Me.frRelatorio.ResumeLayout(False)
		CType(Me.Picture1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.Picture1.ResumeLayout(False)
		Me.Picture1.PerformLayout()
		CType(Me.CRMATR1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.PL1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.SSTab1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.SSTab1.ResumeLayout(False)
		Me.SSTab1_TabPage0.ResumeLayout(False)
		Me.Frame9.ResumeLayout(False)
		Me.Frame9.PerformLayout()
		Me.Frame5.ResumeLayout(False)
		Me.Frame5.PerformLayout()
		Me.Frame3.ResumeLayout(False)
		Me.Frame1.ResumeLayout(False)
		Me.Frame1.PerformLayout()
		Me.SSTab1_TabPage1.ResumeLayout(False)
		Me.SSTab1_TabPage2.ResumeLayout(False)
		Me.SSTab1_TabPage2.PerformLayout()
		CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
#End Region

End Class
