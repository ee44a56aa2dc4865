Partial Friend Class f76FeriasParametros
    Inherits VBLibrary.VB6Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f76FeriasParametros))
        Me.Picture1 = New VBLibrary.VB6PictureBox
        Me.Label15 = New VBLibrary.VB6Label
        Me.Label16 = New VBLibrary.VB6Label
        Me.SSTab1 = New VBLibrary.VB6SSTab
        Me.SSTab1_TabPage0 = New System.Windows.Forms.TabPage
        Me.frm_000 = New VBLibrary.VB6Frame
        Me.Frame7 = New VBLibrary.VB6Frame
        Me.opLegisFer_001 = New VBLibrary.VB6OptionButton
        Me.opLegisFer_000 = New VBLibrary.VB6OptionButton
        Me.Frame1 = New VBLibrary.VB6Frame
        Me.txDiasAntes = New VBLibrary.VB6TextBox
        Me.Label2 = New VBLibrary.VB6Label
        Me.Label4 = New VBLibrary.VB6Label
        Me.frOpcFaltas = New VBLibrary.VB6Frame
        Me.cmdPlist_001 = New VBLibrary.VB6CommandButton
        Me.txRubDedFaltas = New VBLibrary.VB6TextBox
        Me.chkDedFaltas = New VBLibrary.VB6CheckBox
        Me.chkDiaDaFalta = New VBLibrary.VB6CheckBox
        Me.cmdPlist_000 = New VBLibrary.VB6CommandButton
        Me.txRubFaltas = New VBLibrary.VB6TextBox
        Me.Label18 = New VBLibrary.VB6Label
        Me.Label17 = New VBLibrary.VB6Label
        Me.Label5 = New VBLibrary.VB6Label
        Me.Frame2 = New VBLibrary.VB6Frame
        Me.txDirMax = New VBLibrary.VB6TextBox
        Me.Label3 = New VBLibrary.VB6Label
        Me.SSTab1_TabPage1 = New System.Windows.Forms.TabPage
        Me.frm_001 = New VBLibrary.VB6Frame
        Me.frDedFaltas = New VBLibrary.VB6Frame
        Me.cmdCancela = New VBLibrary.VB6CommandButton
        Me.cmdExclui = New VBLibrary.VB6CommandButton
        Me.cmdInclui = New VBLibrary.VB6CommandButton
        Me.txDescr = New VBLibrary.VB6TextBox
        Me.txRed = New VBLibrary.VB6TextBox
        Me.cmdSalva = New VBLibrary.VB6CommandButton
        Me.txLimit = New VBLibrary.VB6TextBox
        Me.Grid1 = New VBLibrary.VB6MSFlexGrid
        Me.lblNro = New VBLibrary.VB6Label
        Me.Label1 = New VBLibrary.VB6Label
        Me.SSTab1_TabPage2 = New System.Windows.Forms.TabPage
        Me.frm_002 = New VBLibrary.VB6Frame
        Me.chkFCLicRem = New VBLibrary.VB6CheckBox
        Me.optFCUsufruicao_001 = New VBLibrary.VB6OptionButton
        Me.optFCUsufruicao_000 = New VBLibrary.VB6OptionButton
        Me.Label8 = New VBLibrary.VB6Label
        Me.Label9 = New VBLibrary.VB6Label
        Me.Label13 = New VBLibrary.VB6Label
        Me.SSTab1_TabPage3 = New System.Windows.Forms.TabPage
        Me.frm_003 = New VBLibrary.VB6Frame
        Me.cmdJRCancela = New VBLibrary.VB6CommandButton
        Me.cmdJRExclui = New VBLibrary.VB6CommandButton
        Me.cmdJRInclui = New VBLibrary.VB6CommandButton
        Me.txJRDescr = New VBLibrary.VB6TextBox
        Me.cmdJRSalva = New VBLibrary.VB6CommandButton
        Me.txJRDireito = New VBLibrary.VB6TextBox
        Me.txJRMaxFaltas = New VBLibrary.VB6TextBox
        Me.txJRRedDireito = New VBLibrary.VB6TextBox
        Me.txJRQH = New VBLibrary.VB6TextBox
        Me.Grid2 = New VBLibrary.VB6MSFlexGrid
        Me.Label10 = New VBLibrary.VB6Label
        Me.Label11 = New VBLibrary.VB6Label
        Me.Label12 = New VBLibrary.VB6Label
        Me.lblJRNro = New VBLibrary.VB6Label
        Me.Label14 = New VBLibrary.VB6Label
        Me.SSTab1_TabPage4 = New System.Windows.Forms.TabPage
        Me.frm_004 = New VBLibrary.VB6Frame
        Me.Frame5 = New VBLibrary.VB6Frame
        Me.cbFilial = New VBLibrary.VB6ComboBox
        Me.cmdOITSalva = New VBLibrary.VB6CommandButton
        Me.cmdOITInclui = New VBLibrary.VB6CommandButton
        Me.cmdOITExclui = New VBLibrary.VB6CommandButton
        Me.cmdOITCancela = New VBLibrary.VB6CommandButton
        Me.Grid3 = New VBLibrary.VB6MSFlexGrid
        Me.Frame4 = New VBLibrary.VB6Frame
        Me.lstDados_002 = New VBLibrary.VB6CheckedListBox
        Me.Frame3 = New VBLibrary.VB6Frame
        Me.optRetorno_001 = New VBLibrary.VB6OptionButton
        Me.optRetorno_000 = New VBLibrary.VB6OptionButton
        Me.txeDataInicio = New VBLibrary.VB6MaskEdBox
        Me.Label19 = New VBLibrary.VB6Label
        Me.Line2 = New VBLibrary.VB6Line
        Me.Line = New VBLibrary.VB6Line
        Me.Line1 = New VBLibrary.VB6Line
        Me.PL1 = New CRPLst80.PL
        Me.cmdAtualiza = New VBLibrary.VB6CommandButton
        Me.CRTBAR1 = New CRToolBar80.CRTBAR
        Me.Label6 = New VBLibrary.VB6Label
        Me.Label7 = New VBLibrary.VB6Label
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Picture1.SuspendLayout()
        CType(Me.SSTab1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SSTab1.SuspendLayout()
        Me.SSTab1_TabPage0.SuspendLayout()
        Me.frm_000.SuspendLayout()
        Me.Frame7.SuspendLayout()
        Me.Frame1.SuspendLayout()
        Me.frOpcFaltas.SuspendLayout()
        Me.Frame2.SuspendLayout()
        Me.SSTab1_TabPage1.SuspendLayout()
        Me.frm_001.SuspendLayout()
        Me.frDedFaltas.SuspendLayout()
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SSTab1_TabPage2.SuspendLayout()
        Me.frm_002.SuspendLayout()
        Me.SSTab1_TabPage3.SuspendLayout()
        Me.frm_003.SuspendLayout()
        CType(Me.Grid2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SSTab1_TabPage4.SuspendLayout()
        Me.frm_004.SuspendLayout()
        Me.Frame5.SuspendLayout()
        CType(Me.Grid3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame4.SuspendLayout()
        Me.Frame3.SuspendLayout()
        CType(Me.Line2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Line, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Line1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PL1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Picture1
        '
        Me.Picture1.BackColor = System.Drawing.SystemColors.Window
        Me.Picture1.BorderStyle = VBLibrary.VB6BorderStyleConstants.vb6FixedSingle
        Me.Picture1.Controls.Add(Me.Label15)
        Me.Picture1.Controls.Add(Me.Label16)
        Me.Picture1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Picture1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Picture1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Picture1.Location = New System.Drawing.Point(0, 0)
        Me.Picture1.Name = "Picture1"
        Me.Picture1.Size = New System.Drawing.Size(518, 49)
        Me.Picture1.TabIndex = 4
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.SystemColors.Control
        Me.Label15.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label15.Location = New System.Drawing.Point(12, 8)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(126, 13)
        Me.Label15.TabIndex = 5
        Me.Label15.Text = "Parâmetros de Férias"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.SystemColors.Control
        Me.Label16.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label16.Location = New System.Drawing.Point(36, 28)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(233, 13)
        Me.Label16.TabIndex = 6
        Me.Label16.Text = "Parâmetros de controle dos processos de férias."
        '
        'SSTab1
        '
        Me.SSTab1.Controls.Add(Me.SSTab1_TabPage0)
        Me.SSTab1.Controls.Add(Me.SSTab1_TabPage1)
        Me.SSTab1.Controls.Add(Me.SSTab1_TabPage2)
        Me.SSTab1.Controls.Add(Me.SSTab1_TabPage3)
        Me.SSTab1.Controls.Add(Me.SSTab1_TabPage4)
        Me.SSTab1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab1.ItemSize = New System.Drawing.Size(62, 20)
        Me.SSTab1.Location = New System.Drawing.Point(8, 88)
        Me.SSTab1.Multiline = True
        Me.SSTab1.Name = "SSTab1"
        Me.SSTab1.SelectedIndex = 0
        Me.SSTab1.ShowToolTips = True
        Me.SSTab1.Size = New System.Drawing.Size(505, 275)
        Me.SSTab1.SizeMode = System.Windows.Forms.TabSizeMode.FillToRight
        Me.SSTab1.Tab = 0
        Me.SSTab1.TabCaptionAlignment = System.Drawing.StringAlignment.Center
        Me.SSTab1.TabIndex = 1
        Me.SSTab1.TabMaxWidth = 0
        '
        'SSTab1_TabPage0
        '
        Me.SSTab1_TabPage0.BackColor = System.Drawing.SystemColors.Control
        Me.SSTab1_TabPage0.Controls.Add(Me.frm_000)
        Me.SSTab1_TabPage0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab1_TabPage0.Location = New System.Drawing.Point(4, 24)
        Me.SSTab1_TabPage0.Name = "SSTab1_TabPage0"
        Me.SSTab1_TabPage0.Size = New System.Drawing.Size(497, 247)
        Me.SSTab1_TabPage0.TabIndex = 0
        Me.SSTab1_TabPage0.Text = "Geral"
        '
        'frm_000
        '
        Me.frm_000.BackColor = System.Drawing.SystemColors.Control
        Me.frm_000.Controls.Add(Me.Frame7)
        Me.frm_000.Controls.Add(Me.Frame1)
        Me.frm_000.Controls.Add(Me.frOpcFaltas)
        Me.frm_000.Controls.Add(Me.Frame2)
        Me.frm_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frm_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frm_000.Location = New System.Drawing.Point(10, 6)
        Me.frm_000.Name = "frm_000"
        Me.frm_000.Size = New System.Drawing.Size(477, 236)
        Me.frm_000.TabIndex = 9
        Me.frm_000.TabStop = False
        '
        'Frame7
        '
        Me.Frame7.BackColor = System.Drawing.SystemColors.Control
        Me.Frame7.Controls.Add(Me.opLegisFer_001)
        Me.Frame7.Controls.Add(Me.opLegisFer_000)
        Me.Frame7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame7.Location = New System.Drawing.Point(12, 184)
        Me.Frame7.Name = "Frame7"
        Me.Frame7.Size = New System.Drawing.Size(453, 45)
        Me.Frame7.TabIndex = 71
        Me.Frame7.TabStop = False
        Me.Frame7.Text = "Legislação aplicada ao cálculo de férias"
        '
        'opLegisFer_001
        '
        Me.opLegisFer_001.BackColor = System.Drawing.SystemColors.Control
        Me.opLegisFer_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opLegisFer_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opLegisFer_001.Location = New System.Drawing.Point(224, 20)
        Me.opLegisFer_001.Name = "opLegisFer_001"
        Me.opLegisFer_001.Size = New System.Drawing.Size(228, 17)
        Me.opLegisFer_001.TabIndex = 73
        Me.opLegisFer_001.TabStop = True
        Me.opLegisFer_001.Text = "Reforma Trabalhista (Lei 13.467 de 2017)"
        Me.ToolTip1.SetToolTip(Me.opLegisFer_001, "Forma de cálculo com entrada em vigor a partir de 11/11/2017, com possibilidade d" &
        "o fracionamento das férias em até 3 períodos e férias para jornada reduzida igua" &
        "l à jornada normal.")
        Me.opLegisFer_001.UseVisualStyleBackColor = False
        '
        'opLegisFer_000
        '
        Me.opLegisFer_000.BackColor = System.Drawing.SystemColors.Control
        Me.opLegisFer_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opLegisFer_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opLegisFer_000.Location = New System.Drawing.Point(8, 20)
        Me.opLegisFer_000.Name = "opLegisFer_000"
        Me.opLegisFer_000.Size = New System.Drawing.Size(209, 17)
        Me.opLegisFer_000.TabIndex = 72
        Me.opLegisFer_000.TabStop = True
        Me.opLegisFer_000.Text = "Legislação Anterior (Até 10/11/2017)"
        Me.ToolTip1.SetToolTip(Me.opLegisFer_000, "Legislação anterior à reforma trabalhista (vigência até 10/11/2017).")
        Me.opLegisFer_000.UseVisualStyleBackColor = False
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.txDiasAntes)
        Me.Frame1.Controls.Add(Me.Label2)
        Me.Frame1.Controls.Add(Me.Label4)
        Me.Frame1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(184, 136)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Size = New System.Drawing.Size(281, 45)
        Me.Frame1.TabIndex = 53
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "Pagamento"
        '
        'txDiasAntes
        '
        Me.txDiasAntes.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txDiasAntes.Location = New System.Drawing.Point(103, 16)
        Me.txDiasAntes.Name = "txDiasAntes"
        Me.txDiasAntes.Size = New System.Drawing.Size(25, 20)
        Me.txDiasAntes.TabIndex = 54
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(6, 19)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(94, 13)
        Me.Label2.TabIndex = 56
        Me.Label2.Text = "Pagamento ocorre"
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(129, 20)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(147, 13)
        Me.Label4.TabIndex = 55
        Me.Label4.Text = "dias antes do início de férias"
        '
        'frOpcFaltas
        '
        Me.frOpcFaltas.BackColor = System.Drawing.SystemColors.Control
        Me.frOpcFaltas.Controls.Add(Me.cmdPlist_001)
        Me.frOpcFaltas.Controls.Add(Me.txRubDedFaltas)
        Me.frOpcFaltas.Controls.Add(Me.chkDedFaltas)
        Me.frOpcFaltas.Controls.Add(Me.chkDiaDaFalta)
        Me.frOpcFaltas.Controls.Add(Me.cmdPlist_000)
        Me.frOpcFaltas.Controls.Add(Me.txRubFaltas)
        Me.frOpcFaltas.Controls.Add(Me.Label18)
        Me.frOpcFaltas.Controls.Add(Me.Label17)
        Me.frOpcFaltas.Controls.Add(Me.Label5)
        Me.frOpcFaltas.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frOpcFaltas.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frOpcFaltas.Location = New System.Drawing.Point(12, 12)
        Me.frOpcFaltas.Name = "frOpcFaltas"
        Me.frOpcFaltas.Size = New System.Drawing.Size(453, 121)
        Me.frOpcFaltas.TabIndex = 12
        Me.frOpcFaltas.TabStop = False
        '
        'cmdPlist_001
        '
        Me.cmdPlist_001.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPlist_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPlist_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPlist_001.Location = New System.Drawing.Point(287, 77)
        Me.cmdPlist_001.Name = "cmdPlist_001"
        Me.cmdPlist_001.Picture = CType(resources.GetObject("cmdPlist_001.Picture"), System.Drawing.Image)
        Me.cmdPlist_001.Size = New System.Drawing.Size(24, 22)
        Me.cmdPlist_001.TabIndex = 18
        Me.cmdPlist_001.Text = "..."
        Me.cmdPlist_001.UseVisualStyleBackColor = False
        '
        'txRubDedFaltas
        '
        Me.txRubDedFaltas.Enabled = False
        Me.txRubDedFaltas.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txRubDedFaltas.Location = New System.Drawing.Point(237, 78)
        Me.txRubDedFaltas.Name = "txRubDedFaltas"
        Me.txRubDedFaltas.Size = New System.Drawing.Size(47, 20)
        Me.txRubDedFaltas.TabIndex = 17
        '
        'chkDedFaltas
        '
        Me.chkDedFaltas.BackColor = System.Drawing.SystemColors.Control
        Me.chkDedFaltas.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDedFaltas.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDedFaltas.Location = New System.Drawing.Point(16, 16)
        Me.chkDedFaltas.Name = "chkDedFaltas"
        Me.chkDedFaltas.Size = New System.Drawing.Size(207, 16)
        Me.chkDedFaltas.TabIndex = 16
        Me.chkDedFaltas.Text = "Deduz faltas do direito de férias"
        Me.chkDedFaltas.UseVisualStyleBackColor = False
        '
        'chkDiaDaFalta
        '
        Me.chkDiaDaFalta.BackColor = System.Drawing.SystemColors.Control
        Me.chkDiaDaFalta.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDiaDaFalta.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDiaDaFalta.Location = New System.Drawing.Point(36, 36)
        Me.chkDiaDaFalta.Name = "chkDiaDaFalta"
        Me.chkDiaDaFalta.Size = New System.Drawing.Size(183, 16)
        Me.chkDiaDaFalta.TabIndex = 15
        Me.chkDiaDaFalta.Text = "Considera data (dia) da falta "
        Me.chkDiaDaFalta.UseVisualStyleBackColor = False
        '
        'cmdPlist_000
        '
        Me.cmdPlist_000.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPlist_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPlist_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPlist_000.Location = New System.Drawing.Point(287, 54)
        Me.cmdPlist_000.Name = "cmdPlist_000"
        Me.cmdPlist_000.Picture = CType(resources.GetObject("cmdPlist_000.Picture"), System.Drawing.Image)
        Me.cmdPlist_000.Size = New System.Drawing.Size(24, 22)
        Me.cmdPlist_000.TabIndex = 14
        Me.cmdPlist_000.Text = "..."
        Me.cmdPlist_000.UseVisualStyleBackColor = False
        '
        'txRubFaltas
        '
        Me.txRubFaltas.Enabled = False
        Me.txRubFaltas.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txRubFaltas.Location = New System.Drawing.Point(237, 55)
        Me.txRubFaltas.Name = "txRubFaltas"
        Me.txRubFaltas.Size = New System.Drawing.Size(47, 20)
        Me.txRubFaltas.TabIndex = 13
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.SystemColors.Control
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Blue
        Me.Label18.Location = New System.Drawing.Point(3, 100)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(447, 13)
        Me.Label18.TabIndex = 21
        Me.Label18.Text = "Rubrica que identifica a situação em que faltas descontadas são devolvidas ao col" &
    "aborador."
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.SystemColors.Control
        Me.Label17.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label17.Location = New System.Drawing.Point(19, 81)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(200, 13)
        Me.Label17.TabIndex = 20
        Me.Label17.Text = "Rubrica associada à devolução de faltas"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(19, 58)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(208, 13)
        Me.Label5.TabIndex = 19
        Me.Label5.Text = "Rubrica associada à faltas não justificadas"
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me.txDirMax)
        Me.Frame2.Controls.Add(Me.Label3)
        Me.Frame2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(12, 136)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Size = New System.Drawing.Size(165, 45)
        Me.Frame2.TabIndex = 9
        Me.Frame2.TabStop = False
        Me.Frame2.Text = "Direito de Férias (Máximo)"
        '
        'txDirMax
        '
        Me.txDirMax.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txDirMax.Location = New System.Drawing.Point(96, 20)
        Me.txDirMax.MaxLength = 2
        Me.txDirMax.Multiline = True
        Me.txDirMax.Name = "txDirMax"
        Me.txDirMax.Size = New System.Drawing.Size(57, 19)
        Me.txDirMax.TabIndex = 10
        Me.txDirMax.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(6, 23)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(83, 13)
        Me.Label3.TabIndex = 11
        Me.Label3.Text = "Número de Dias"
        '
        'SSTab1_TabPage1
        '
        Me.SSTab1_TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me.SSTab1_TabPage1.Controls.Add(Me.frm_001)
        Me.SSTab1_TabPage1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab1_TabPage1.Location = New System.Drawing.Point(4, 24)
        Me.SSTab1_TabPage1.Name = "SSTab1_TabPage1"
        Me.SSTab1_TabPage1.Size = New System.Drawing.Size(497, 247)
        Me.SSTab1_TabPage1.TabIndex = 1
        Me.SSTab1_TabPage1.Text = "Férias Normais"
        '
        'frm_001
        '
        Me.frm_001.BackColor = System.Drawing.SystemColors.Control
        Me.frm_001.Controls.Add(Me.frDedFaltas)
        Me.frm_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frm_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frm_001.Location = New System.Drawing.Point(12, 8)
        Me.frm_001.Name = "frm_001"
        Me.frm_001.Size = New System.Drawing.Size(477, 233)
        Me.frm_001.TabIndex = 22
        Me.frm_001.TabStop = False
        '
        'frDedFaltas
        '
        Me.frDedFaltas.BackColor = System.Drawing.SystemColors.Control
        Me.frDedFaltas.Controls.Add(Me.cmdCancela)
        Me.frDedFaltas.Controls.Add(Me.cmdExclui)
        Me.frDedFaltas.Controls.Add(Me.cmdInclui)
        Me.frDedFaltas.Controls.Add(Me.txDescr)
        Me.frDedFaltas.Controls.Add(Me.txRed)
        Me.frDedFaltas.Controls.Add(Me.cmdSalva)
        Me.frDedFaltas.Controls.Add(Me.txLimit)
        Me.frDedFaltas.Controls.Add(Me.Grid1)
        Me.frDedFaltas.Controls.Add(Me.lblNro)
        Me.frDedFaltas.Controls.Add(Me.Label1)
        Me.frDedFaltas.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frDedFaltas.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frDedFaltas.Location = New System.Drawing.Point(12, 12)
        Me.frDedFaltas.Name = "frDedFaltas"
        Me.frDedFaltas.Size = New System.Drawing.Size(453, 209)
        Me.frDedFaltas.TabIndex = 23
        Me.frDedFaltas.TabStop = False
        '
        'cmdCancela
        '
        Me.cmdCancela.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCancela.Enabled = False
        Me.cmdCancela.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCancela.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCancela.Location = New System.Drawing.Point(330, 180)
        Me.cmdCancela.Name = "cmdCancela"
        Me.cmdCancela.Size = New System.Drawing.Size(56, 22)
        Me.cmdCancela.TabIndex = 30
        Me.cmdCancela.Text = "&Cancela"
        Me.cmdCancela.UseVisualStyleBackColor = False
        '
        'cmdExclui
        '
        Me.cmdExclui.BackColor = System.Drawing.SystemColors.Control
        Me.cmdExclui.Enabled = False
        Me.cmdExclui.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdExclui.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdExclui.Location = New System.Drawing.Point(275, 180)
        Me.cmdExclui.Name = "cmdExclui"
        Me.cmdExclui.Size = New System.Drawing.Size(53, 22)
        Me.cmdExclui.TabIndex = 29
        Me.cmdExclui.TabStop = False
        Me.cmdExclui.Text = "&Exclui"
        Me.cmdExclui.UseVisualStyleBackColor = False
        '
        'cmdInclui
        '
        Me.cmdInclui.BackColor = System.Drawing.SystemColors.Control
        Me.cmdInclui.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdInclui.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdInclui.Location = New System.Drawing.Point(220, 180)
        Me.cmdInclui.Name = "cmdInclui"
        Me.cmdInclui.Size = New System.Drawing.Size(53, 22)
        Me.cmdInclui.TabIndex = 28
        Me.cmdInclui.Text = "&Inclui"
        Me.cmdInclui.UseVisualStyleBackColor = False
        '
        'txDescr
        '
        Me.txDescr.Enabled = False
        Me.txDescr.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txDescr.Location = New System.Drawing.Point(32, 180)
        Me.txDescr.Name = "txDescr"
        Me.txDescr.Size = New System.Drawing.Size(67, 20)
        Me.txDescr.TabIndex = 27
        '
        'txRed
        '
        Me.txRed.Enabled = False
        Me.txRed.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txRed.Location = New System.Drawing.Point(156, 180)
        Me.txRed.Name = "txRed"
        Me.txRed.Size = New System.Drawing.Size(61, 20)
        Me.txRed.TabIndex = 26
        '
        'cmdSalva
        '
        Me.cmdSalva.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSalva.Enabled = False
        Me.cmdSalva.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSalva.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSalva.Location = New System.Drawing.Point(388, 180)
        Me.cmdSalva.Name = "cmdSalva"
        Me.cmdSalva.Size = New System.Drawing.Size(53, 22)
        Me.cmdSalva.TabIndex = 25
        Me.cmdSalva.Text = "&Salva"
        Me.cmdSalva.UseVisualStyleBackColor = False
        '
        'txLimit
        '
        Me.txLimit.Enabled = False
        Me.txLimit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txLimit.Location = New System.Drawing.Point(100, 180)
        Me.txLimit.Name = "txLimit"
        Me.txLimit.Size = New System.Drawing.Size(55, 20)
        Me.txLimit.TabIndex = 24
        '
        'Grid1
        '
        Me.Grid1.AllowBigSelection = False
        Me.Grid1.AllowUserResizing = VBLibrary.MSFlexGridLib.AllowUserResizeSettings.flexResizeColumns
        Me.Grid1.Appearance = VBLibrary.MSFlexGridLib.AppearanceSettings.flexFlat
        Me.Grid1.BackColorBkg = System.Drawing.Color.Empty
        Me.Grid1.BackColorFixed = System.Drawing.Color.Empty
        Me.Grid1.BackColorSel = System.Drawing.Color.Empty
        Me.Grid1.BorderStyle = VBLibrary.MSFlexGridLib.BorderStyleSettings.flexBorderNone
        Me.Grid1.FixedCols = 0
        Me.Grid1.FocusRect = VBLibrary.MSFlexGridLib.FocusRectSettings.flexFocusNone
        Me.Grid1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Grid1.ForeColorFixed = System.Drawing.Color.Empty
        Me.Grid1.ForeColorSel = System.Drawing.Color.Empty
        Me.Grid1.FormatString = Nothing
        Me.Grid1.GridColor = System.Drawing.Color.Empty
        Me.Grid1.GridColorFixed = System.Drawing.Color.Empty
        Me.Grid1.GridLines = VBLibrary.MSFlexGridLib.GridLineSettings.flexGridNone
        Me.Grid1.GridLinesFixed = VBLibrary.MSFlexGridLib.GridLineSettings.flexGridNone
        Me.Grid1.GridLineWidth = 0
        Me.Grid1.HighLight = VBLibrary.MSFlexGridLib.HighLightSettings.flexHighlightNever
        Me.Grid1.Location = New System.Drawing.Point(8, 36)
        Me.Grid1.Name = "Grid1"
        Me.Grid1.Redraw = False
        Me.Grid1.ScrollBars = VBLibrary.MSFlexGridLib.ScrollBarsSettings.flexScrollBarVertical
        Me.Grid1.Size = New System.Drawing.Size(433, 137)
        Me.Grid1.TabIndex = 31
        '
        'lblNro
        '
        Me.lblNro.BackColor = System.Drawing.SystemColors.Control
        Me.lblNro.BorderStyle = VBLibrary.VB6BorderStyleConstants.vb6FixedSingle
        Me.lblNro.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNro.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblNro.Location = New System.Drawing.Point(8, 180)
        Me.lblNro.Name = "lblNro"
        Me.lblNro.Size = New System.Drawing.Size(21, 19)
        Me.lblNro.TabIndex = 33
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Blue
        Me.Label1.Location = New System.Drawing.Point(6, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(337, 13)
        Me.Label1.TabIndex = 32
        Me.Label1.Text = "Tabela de redução do Direito de Férias por faltas no Período Aquisitivo"
        '
        'SSTab1_TabPage2
        '
        Me.SSTab1_TabPage2.BackColor = System.Drawing.SystemColors.Control
        Me.SSTab1_TabPage2.Controls.Add(Me.frm_002)
        Me.SSTab1_TabPage2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab1_TabPage2.Location = New System.Drawing.Point(4, 24)
        Me.SSTab1_TabPage2.Name = "SSTab1_TabPage2"
        Me.SSTab1_TabPage2.Size = New System.Drawing.Size(497, 247)
        Me.SSTab1_TabPage2.TabIndex = 2
        Me.SSTab1_TabPage2.Text = "Férias Coletivas"
        '
        'frm_002
        '
        Me.frm_002.BackColor = System.Drawing.SystemColors.Control
        Me.frm_002.Controls.Add(Me.chkFCLicRem)
        Me.frm_002.Controls.Add(Me.optFCUsufruicao_001)
        Me.frm_002.Controls.Add(Me.optFCUsufruicao_000)
        Me.frm_002.Controls.Add(Me.Label8)
        Me.frm_002.Controls.Add(Me.Label9)
        Me.frm_002.Controls.Add(Me.Label13)
        Me.frm_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frm_002.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frm_002.Location = New System.Drawing.Point(12, 6)
        Me.frm_002.Name = "frm_002"
        Me.frm_002.Size = New System.Drawing.Size(477, 236)
        Me.frm_002.TabIndex = 34
        Me.frm_002.TabStop = False
        '
        'chkFCLicRem
        '
        Me.chkFCLicRem.BackColor = System.Drawing.SystemColors.Control
        Me.chkFCLicRem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkFCLicRem.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkFCLicRem.Location = New System.Drawing.Point(40, 140)
        Me.chkFCLicRem.Name = "chkFCLicRem"
        Me.chkFCLicRem.Size = New System.Drawing.Size(174, 17)
        Me.chkFCLicRem.TabIndex = 37
        Me.chkFCLicRem.Text = "Gera Licença Remunerada"
        Me.chkFCLicRem.UseVisualStyleBackColor = False
        '
        'optFCUsufruicao_001
        '
        Me.optFCUsufruicao_001.BackColor = System.Drawing.SystemColors.Control
        Me.optFCUsufruicao_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optFCUsufruicao_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optFCUsufruicao_001.Location = New System.Drawing.Point(40, 72)
        Me.optFCUsufruicao_001.Name = "optFCUsufruicao_001"
        Me.optFCUsufruicao_001.Size = New System.Drawing.Size(250, 16)
        Me.optFCUsufruicao_001.TabIndex = 36
        Me.optFCUsufruicao_001.TabStop = True
        Me.optFCUsufruicao_001.Text = "Usufrui apenas os dias de Férias Coletivas"
        Me.optFCUsufruicao_001.UseVisualStyleBackColor = False
        '
        'optFCUsufruicao_000
        '
        Me.optFCUsufruicao_000.BackColor = System.Drawing.SystemColors.Control
        Me.optFCUsufruicao_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optFCUsufruicao_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optFCUsufruicao_000.Location = New System.Drawing.Point(40, 48)
        Me.optFCUsufruicao_000.Name = "optFCUsufruicao_000"
        Me.optFCUsufruicao_000.Size = New System.Drawing.Size(202, 16)
        Me.optFCUsufruicao_000.TabIndex = 35
        Me.optFCUsufruicao_000.TabStop = True
        Me.optFCUsufruicao_000.Text = "Usufrui todo o período de direito"
        Me.optFCUsufruicao_000.UseVisualStyleBackColor = False
        '
        'Label8
        '
        Me.Label8.Appearance = VBLibrary.VB6AppearanceConstants.vb6flat
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.SystemColors.Window
        Me.Label8.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Blue
        Me.Label8.Location = New System.Drawing.Point(12, 112)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(170, 13)
        Me.Label8.TabIndex = 40
        Me.Label8.Text = "2. Em caso de Direito Proporcional"
        '
        'Label9
        '
        Me.Label9.Appearance = VBLibrary.VB6AppearanceConstants.vb6flat
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.SystemColors.Window
        Me.Label9.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Blue
        Me.Label9.Location = New System.Drawing.Point(12, 20)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(210, 13)
        Me.Label9.TabIndex = 39
        Me.Label9.Text = "1. Se o Período Aquisitivo estiver completo"
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.SystemColors.Control
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Blue
        Me.Label13.Location = New System.Drawing.Point(12, 180)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(227, 17)
        Me.Label13.TabIndex = 38
        Me.Label13.Text = "3. O Período Aquisitivo é sempre quitado"
        '
        'SSTab1_TabPage3
        '
        Me.SSTab1_TabPage3.BackColor = System.Drawing.SystemColors.Control
        Me.SSTab1_TabPage3.Controls.Add(Me.frm_003)
        Me.SSTab1_TabPage3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab1_TabPage3.Location = New System.Drawing.Point(4, 24)
        Me.SSTab1_TabPage3.Name = "SSTab1_TabPage3"
        Me.SSTab1_TabPage3.Size = New System.Drawing.Size(497, 247)
        Me.SSTab1_TabPage3.TabIndex = 3
        Me.SSTab1_TabPage3.Text = "Jornada Reduzida"
        '
        'frm_003
        '
        Me.frm_003.BackColor = System.Drawing.SystemColors.Control
        Me.frm_003.Controls.Add(Me.cmdJRCancela)
        Me.frm_003.Controls.Add(Me.cmdJRExclui)
        Me.frm_003.Controls.Add(Me.cmdJRInclui)
        Me.frm_003.Controls.Add(Me.txJRDescr)
        Me.frm_003.Controls.Add(Me.cmdJRSalva)
        Me.frm_003.Controls.Add(Me.txJRDireito)
        Me.frm_003.Controls.Add(Me.txJRMaxFaltas)
        Me.frm_003.Controls.Add(Me.txJRRedDireito)
        Me.frm_003.Controls.Add(Me.txJRQH)
        Me.frm_003.Controls.Add(Me.Grid2)
        Me.frm_003.Controls.Add(Me.Label10)
        Me.frm_003.Controls.Add(Me.Label11)
        Me.frm_003.Controls.Add(Me.Label12)
        Me.frm_003.Controls.Add(Me.lblJRNro)
        Me.frm_003.Controls.Add(Me.Label14)
        Me.frm_003.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frm_003.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frm_003.Location = New System.Drawing.Point(12, 8)
        Me.frm_003.Name = "frm_003"
        Me.frm_003.Size = New System.Drawing.Size(477, 233)
        Me.frm_003.TabIndex = 41
        Me.frm_003.TabStop = False
        '
        'cmdJRCancela
        '
        Me.cmdJRCancela.BackColor = System.Drawing.SystemColors.Control
        Me.cmdJRCancela.Enabled = False
        Me.cmdJRCancela.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdJRCancela.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdJRCancela.Location = New System.Drawing.Point(348, 172)
        Me.cmdJRCancela.Name = "cmdJRCancela"
        Me.cmdJRCancela.Size = New System.Drawing.Size(58, 22)
        Me.cmdJRCancela.TabIndex = 50
        Me.cmdJRCancela.Text = "&Cancela"
        Me.cmdJRCancela.UseVisualStyleBackColor = False
        '
        'cmdJRExclui
        '
        Me.cmdJRExclui.BackColor = System.Drawing.SystemColors.Control
        Me.cmdJRExclui.Enabled = False
        Me.cmdJRExclui.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdJRExclui.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdJRExclui.Location = New System.Drawing.Point(288, 172)
        Me.cmdJRExclui.Name = "cmdJRExclui"
        Me.cmdJRExclui.Size = New System.Drawing.Size(58, 22)
        Me.cmdJRExclui.TabIndex = 49
        Me.cmdJRExclui.TabStop = False
        Me.cmdJRExclui.Text = "&Exclui"
        Me.cmdJRExclui.UseVisualStyleBackColor = False
        '
        'cmdJRInclui
        '
        Me.cmdJRInclui.BackColor = System.Drawing.SystemColors.Control
        Me.cmdJRInclui.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdJRInclui.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdJRInclui.Location = New System.Drawing.Point(228, 172)
        Me.cmdJRInclui.Name = "cmdJRInclui"
        Me.cmdJRInclui.Size = New System.Drawing.Size(58, 22)
        Me.cmdJRInclui.TabIndex = 48
        Me.cmdJRInclui.Text = "&Inclui"
        Me.cmdJRInclui.UseVisualStyleBackColor = False
        '
        'txJRDescr
        '
        Me.txJRDescr.Enabled = False
        Me.txJRDescr.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txJRDescr.Location = New System.Drawing.Point(40, 172)
        Me.txJRDescr.Name = "txJRDescr"
        Me.txJRDescr.Size = New System.Drawing.Size(71, 20)
        Me.txJRDescr.TabIndex = 47
        '
        'cmdJRSalva
        '
        Me.cmdJRSalva.BackColor = System.Drawing.SystemColors.Control
        Me.cmdJRSalva.Enabled = False
        Me.cmdJRSalva.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdJRSalva.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdJRSalva.Location = New System.Drawing.Point(408, 172)
        Me.cmdJRSalva.Name = "cmdJRSalva"
        Me.cmdJRSalva.Size = New System.Drawing.Size(58, 22)
        Me.cmdJRSalva.TabIndex = 46
        Me.cmdJRSalva.Text = "Sal&va"
        Me.cmdJRSalva.UseVisualStyleBackColor = False
        '
        'txJRDireito
        '
        Me.txJRDireito.Enabled = False
        Me.txJRDireito.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txJRDireito.Location = New System.Drawing.Point(166, 172)
        Me.txJRDireito.Name = "txJRDireito"
        Me.txJRDireito.Size = New System.Drawing.Size(55, 20)
        Me.txJRDireito.TabIndex = 45
        '
        'txJRMaxFaltas
        '
        Me.txJRMaxFaltas.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txJRMaxFaltas.Location = New System.Drawing.Point(241, 208)
        Me.txJRMaxFaltas.MaxLength = 2
        Me.txJRMaxFaltas.Multiline = True
        Me.txJRMaxFaltas.Name = "txJRMaxFaltas"
        Me.txJRMaxFaltas.Size = New System.Drawing.Size(26, 19)
        Me.txJRMaxFaltas.TabIndex = 44
        Me.txJRMaxFaltas.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txJRRedDireito
        '
        Me.txJRRedDireito.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txJRRedDireito.Location = New System.Drawing.Point(419, 208)
        Me.txJRRedDireito.MaxLength = 6
        Me.txJRRedDireito.Multiline = True
        Me.txJRRedDireito.Name = "txJRRedDireito"
        Me.txJRRedDireito.Size = New System.Drawing.Size(29, 19)
        Me.txJRRedDireito.TabIndex = 43
        Me.txJRRedDireito.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txJRQH
        '
        Me.txJRQH.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txJRQH.Location = New System.Drawing.Point(112, 172)
        Me.txJRQH.Name = "txJRQH"
        Me.txJRQH.Size = New System.Drawing.Size(53, 20)
        Me.txJRQH.TabIndex = 42
        '
        'Grid2
        '
        Me.Grid2.AllowBigSelection = False
        Me.Grid2.AllowUserResizing = VBLibrary.MSFlexGridLib.AllowUserResizeSettings.flexResizeColumns
        Me.Grid2.Appearance = VBLibrary.MSFlexGridLib.AppearanceSettings.flexFlat
        Me.Grid2.BackColorBkg = System.Drawing.Color.Empty
        Me.Grid2.BackColorFixed = System.Drawing.Color.Empty
        Me.Grid2.BackColorSel = System.Drawing.Color.Empty
        Me.Grid2.BorderStyle = VBLibrary.MSFlexGridLib.BorderStyleSettings.flexBorderNone
        Me.Grid2.FixedCols = 0
        Me.Grid2.FocusRect = VBLibrary.MSFlexGridLib.FocusRectSettings.flexFocusNone
        Me.Grid2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Grid2.ForeColorFixed = System.Drawing.Color.Empty
        Me.Grid2.ForeColorSel = System.Drawing.Color.Empty
        Me.Grid2.FormatString = Nothing
        Me.Grid2.GridColor = System.Drawing.Color.Empty
        Me.Grid2.GridColorFixed = System.Drawing.Color.Empty
        Me.Grid2.GridLines = VBLibrary.MSFlexGridLib.GridLineSettings.flexGridNone
        Me.Grid2.GridLinesFixed = VBLibrary.MSFlexGridLib.GridLineSettings.flexGridNone
        Me.Grid2.GridLineWidth = 0
        Me.Grid2.HighLight = VBLibrary.MSFlexGridLib.HighLightSettings.flexHighlightNever
        Me.Grid2.Location = New System.Drawing.Point(12, 32)
        Me.Grid2.Name = "Grid2"
        Me.Grid2.Redraw = False
        Me.Grid2.ScrollBars = VBLibrary.MSFlexGridLib.ScrollBarsSettings.flexScrollBarVertical
        Me.Grid2.Size = New System.Drawing.Size(453, 133)
        Me.Grid2.TabIndex = 51
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.SystemColors.Control
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Blue
        Me.Label10.Location = New System.Drawing.Point(9, 13)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(261, 13)
        Me.Label10.TabIndex = 56
        Me.Label10.Text = "Tabela de Direito de Férias conforme jornada semanal"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.SystemColors.Control
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(3, 211)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(229, 13)
        Me.Label11.TabIndex = 55
        Me.Label11.Text = "Número máximo de faltas no Período Aquisitivo"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.SystemColors.Control
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(270, 211)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(145, 13)
        Me.Label12.TabIndex = 54
        Me.Label12.Text = "Redução do Direito por faltas"
        '
        'lblJRNro
        '
        Me.lblJRNro.BackColor = System.Drawing.SystemColors.Control
        Me.lblJRNro.BorderStyle = VBLibrary.VB6BorderStyleConstants.vb6FixedSingle
        Me.lblJRNro.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblJRNro.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblJRNro.Location = New System.Drawing.Point(12, 172)
        Me.lblJRNro.Name = "lblJRNro"
        Me.lblJRNro.Size = New System.Drawing.Size(25, 19)
        Me.lblJRNro.TabIndex = 53
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.SystemColors.Control
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Location = New System.Drawing.Point(452, 212)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(16, 13)
        Me.Label14.TabIndex = 52
        Me.Label14.Text = "%"
        '
        'SSTab1_TabPage4
        '
        Me.SSTab1_TabPage4.BackColor = System.Drawing.SystemColors.Control
        Me.SSTab1_TabPage4.Controls.Add(Me.frm_004)
        Me.SSTab1_TabPage4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab1_TabPage4.Location = New System.Drawing.Point(4, 24)
        Me.SSTab1_TabPage4.Name = "SSTab1_TabPage4"
        Me.SSTab1_TabPage4.Size = New System.Drawing.Size(497, 247)
        Me.SSTab1_TabPage4.TabIndex = 4
        Me.SSTab1_TabPage4.Text = "Regra 132 OIT"
        '
        'frm_004
        '
        Me.frm_004.BackColor = System.Drawing.SystemColors.Control
        Me.frm_004.Controls.Add(Me.Frame5)
        Me.frm_004.Controls.Add(Me.Frame4)
        Me.frm_004.Controls.Add(Me.Frame3)
        Me.frm_004.Controls.Add(Me.txeDataInicio)
        Me.frm_004.Controls.Add(Me.Label19)
        Me.frm_004.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frm_004.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frm_004.Location = New System.Drawing.Point(12, 8)
        Me.frm_004.Name = "frm_004"
        Me.frm_004.Size = New System.Drawing.Size(477, 233)
        Me.frm_004.TabIndex = 57
        Me.frm_004.TabStop = False
        '
        'Frame5
        '
        Me.Frame5.BackColor = System.Drawing.SystemColors.Control
        Me.Frame5.Controls.Add(Me.cbFilial)
        Me.Frame5.Controls.Add(Me.cmdOITSalva)
        Me.Frame5.Controls.Add(Me.cmdOITInclui)
        Me.Frame5.Controls.Add(Me.cmdOITExclui)
        Me.Frame5.Controls.Add(Me.cmdOITCancela)
        Me.Frame5.Controls.Add(Me.Grid3)
        Me.Frame5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame5.Location = New System.Drawing.Point(248, 12)
        Me.Frame5.Name = "Frame5"
        Me.Frame5.Size = New System.Drawing.Size(221, 213)
        Me.Frame5.TabIndex = 69
        Me.Frame5.TabStop = False
        Me.Frame5.Text = "Empresa/Filiais Participantes"
        '
        'cbFilial
        '
        Me.cbFilial.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbFilial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbFilial.Location = New System.Drawing.Point(8, 160)
        Me.cbFilial.Name = "cbFilial"
        Me.cbFilial.Size = New System.Drawing.Size(205, 21)
        Me.cbFilial.Style = VBLibrary.VBRUN.ComboBoxConstants.vbComboDropDownList
        Me.cbFilial.TabIndex = 75
        '
        'cmdOITSalva
        '
        Me.cmdOITSalva.BackColor = System.Drawing.SystemColors.Control
        Me.cmdOITSalva.Enabled = False
        Me.cmdOITSalva.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOITSalva.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdOITSalva.Location = New System.Drawing.Point(165, 187)
        Me.cmdOITSalva.Name = "cmdOITSalva"
        Me.cmdOITSalva.Size = New System.Drawing.Size(49, 22)
        Me.cmdOITSalva.TabIndex = 73
        Me.cmdOITSalva.Text = "Sal&va"
        Me.cmdOITSalva.UseVisualStyleBackColor = False
        '
        'cmdOITInclui
        '
        Me.cmdOITInclui.BackColor = System.Drawing.SystemColors.Control
        Me.cmdOITInclui.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOITInclui.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdOITInclui.Location = New System.Drawing.Point(8, 187)
        Me.cmdOITInclui.Name = "cmdOITInclui"
        Me.cmdOITInclui.Size = New System.Drawing.Size(47, 22)
        Me.cmdOITInclui.TabIndex = 72
        Me.cmdOITInclui.Text = "&Inclui"
        Me.cmdOITInclui.UseVisualStyleBackColor = False
        '
        'cmdOITExclui
        '
        Me.cmdOITExclui.BackColor = System.Drawing.SystemColors.Control
        Me.cmdOITExclui.Enabled = False
        Me.cmdOITExclui.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOITExclui.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdOITExclui.Location = New System.Drawing.Point(56, 187)
        Me.cmdOITExclui.Name = "cmdOITExclui"
        Me.cmdOITExclui.Size = New System.Drawing.Size(51, 22)
        Me.cmdOITExclui.TabIndex = 71
        Me.cmdOITExclui.TabStop = False
        Me.cmdOITExclui.Text = "&Exclui"
        Me.cmdOITExclui.UseVisualStyleBackColor = False
        '
        'cmdOITCancela
        '
        Me.cmdOITCancela.BackColor = System.Drawing.SystemColors.Control
        Me.cmdOITCancela.Enabled = False
        Me.cmdOITCancela.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOITCancela.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdOITCancela.Location = New System.Drawing.Point(108, 187)
        Me.cmdOITCancela.Name = "cmdOITCancela"
        Me.cmdOITCancela.Size = New System.Drawing.Size(56, 22)
        Me.cmdOITCancela.TabIndex = 70
        Me.cmdOITCancela.Text = "&Cancela"
        Me.cmdOITCancela.UseVisualStyleBackColor = False
        '
        'Grid3
        '
        Me.Grid3.AllowBigSelection = False
        Me.Grid3.AllowUserResizing = VBLibrary.MSFlexGridLib.AllowUserResizeSettings.flexResizeColumns
        Me.Grid3.Appearance = VBLibrary.MSFlexGridLib.AppearanceSettings.flexFlat
        Me.Grid3.BackColorBkg = System.Drawing.Color.Empty
        Me.Grid3.BackColorFixed = System.Drawing.Color.Empty
        Me.Grid3.BackColorSel = System.Drawing.Color.Empty
        Me.Grid3.BorderStyle = VBLibrary.MSFlexGridLib.BorderStyleSettings.flexBorderNone
        Me.Grid3.FixedCols = 0
        Me.Grid3.FocusRect = VBLibrary.MSFlexGridLib.FocusRectSettings.flexFocusNone
        Me.Grid3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Grid3.ForeColorFixed = System.Drawing.Color.Empty
        Me.Grid3.ForeColorSel = System.Drawing.Color.Empty
        Me.Grid3.FormatString = Nothing
        Me.Grid3.GridColor = System.Drawing.Color.Empty
        Me.Grid3.GridColorFixed = System.Drawing.Color.Empty
        Me.Grid3.GridLines = VBLibrary.MSFlexGridLib.GridLineSettings.flexGridNone
        Me.Grid3.GridLinesFixed = VBLibrary.MSFlexGridLib.GridLineSettings.flexGridNone
        Me.Grid3.GridLineWidth = 0
        Me.Grid3.HighLight = VBLibrary.MSFlexGridLib.HighLightSettings.flexHighlightNever
        Me.Grid3.Location = New System.Drawing.Point(8, 16)
        Me.Grid3.Name = "Grid3"
        Me.Grid3.Redraw = False
        Me.Grid3.ScrollBars = VBLibrary.MSFlexGridLib.ScrollBarsSettings.flexScrollBarVertical
        Me.Grid3.Size = New System.Drawing.Size(205, 141)
        Me.Grid3.TabIndex = 74
        '
        'Frame4
        '
        Me.Frame4.BackColor = System.Drawing.SystemColors.Control
        Me.Frame4.Controls.Add(Me.lstDados_002)
        Me.Frame4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame4.Location = New System.Drawing.Point(8, 88)
        Me.Frame4.Name = "Frame4"
        Me.Frame4.Size = New System.Drawing.Size(233, 137)
        Me.Frame4.TabIndex = 67
        Me.Frame4.TabStop = False
        Me.Frame4.Text = "Tipos de Pessoa"
        '
        'lstDados_002
        '
        Me.lstDados_002.CheckOnClick = True
        Me.lstDados_002.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstDados_002.Location = New System.Drawing.Point(12, 20)
        Me.lstDados_002.Name = "lstDados_002"
        Me.lstDados_002.Size = New System.Drawing.Size(209, 100)
        Me.lstDados_002.TabIndex = 68
        '
        'Frame3
        '
        Me.Frame3.BackColor = System.Drawing.SystemColors.Control
        Me.Frame3.Controls.Add(Me.optRetorno_001)
        Me.Frame3.Controls.Add(Me.optRetorno_000)
        Me.Frame3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame3.Location = New System.Drawing.Point(8, 40)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.Size = New System.Drawing.Size(233, 41)
        Me.Frame3.TabIndex = 64
        Me.Frame3.TabStop = False
        Me.Frame3.Text = "Retorno de Férias OIT"
        '
        'optRetorno_001
        '
        Me.optRetorno_001.BackColor = System.Drawing.SystemColors.Control
        Me.optRetorno_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optRetorno_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optRetorno_001.Location = New System.Drawing.Point(85, 20)
        Me.optRetorno_001.Name = "optRetorno_001"
        Me.optRetorno_001.Size = New System.Drawing.Size(143, 17)
        Me.optRetorno_001.TabIndex = 66
        Me.optRetorno_001.TabStop = True
        Me.optRetorno_001.Text = "Dia Posterior ao Retorno"
        Me.optRetorno_001.UseVisualStyleBackColor = False
        '
        'optRetorno_000
        '
        Me.optRetorno_000.BackColor = System.Drawing.SystemColors.Control
        Me.optRetorno_000.Checked = True
        Me.optRetorno_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optRetorno_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optRetorno_000.Location = New System.Drawing.Point(3, 20)
        Me.optRetorno_000.Name = "optRetorno_000"
        Me.optRetorno_000.Size = New System.Drawing.Size(79, 16)
        Me.optRetorno_000.TabIndex = 65
        Me.optRetorno_000.TabStop = True
        Me.optRetorno_000.Text = "Calendário"
        Me.optRetorno_000.UseVisualStyleBackColor = False
        '
        'txeDataInicio
        '
        Me.txeDataInicio.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskExcludeLiterals
        Me.txeDataInicio.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txeDataInicio.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txeDataInicio.HidePromptOnLeave = True
        Me.txeDataInicio.Location = New System.Drawing.Point(168, 16)
        Me.txeDataInicio.Mask = "##/##/####"
        Me.txeDataInicio.Name = "txeDataInicio"
        Me.txeDataInicio.ResetOnPrompt = False
        Me.txeDataInicio.ResetOnSpace = False
        Me.txeDataInicio.Size = New System.Drawing.Size(73, 20)
        Me.txeDataInicio.TabIndex = 62
        Me.txeDataInicio.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'Label19
        '
        Me.Label19.Appearance = VBLibrary.VB6AppearanceConstants.vb6flat
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.SystemColors.Control
        Me.Label19.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label19.Location = New System.Drawing.Point(5, 19)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(157, 13)
        Me.Label19.TabIndex = 63
        Me.Label19.Text = "Aplicar Regra aos Admitidos até"
        '
        'Line2
        '
        Me.Line2.Container = Me.frm_002
        Me.Line2.Name = "Line2"
        Me.Line2.Name6 = "Line2"
        Me.Line2.ParentForm = Me
        Me.Line2.X1 = 180.0!
        Me.Line2.X2 = 6960.0!
        Me.Line2.Y1 = 2460.0!
        Me.Line2.Y2 = 2460.0!
        '
        'Line
        '
        Me.Line.Container = Me.frm_002
        Me.Line.Name = "Line"
        Me.Line.Name6 = "Line"
        Me.Line.ParentForm = Me
        Me.Line.X1 = 180.0!
        Me.Line.X2 = 6960.0!
        Me.Line.Y1 = 1500.0!
        Me.Line.Y2 = 1500.0!
        '
        'Line1
        '
        Me.Line1.Container = Me.frm_003
        Me.Line1.Name = "Line1"
        Me.Line1.Name6 = "Line1"
        Me.Line1.ParentForm = Me
        Me.Line1.X1 = 120.0!
        Me.Line1.X2 = 7020.0!
        Me.Line1.Y1 = 3000.0!
        Me.Line1.Y2 = 3000.0!
        '
        'PL1
        '
        Me.PL1.BackColor = System.Drawing.SystemColors.Control
        Me.PL1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PL1.InvisibleAtRuntime = True
        Me.PL1.KeyPreview = True
        Me.PL1.Location = New System.Drawing.Point(16, 368)
        Me.PL1.Name = "PL1"
        Me.PL1.Size = New System.Drawing.Size(22, 22)
        Me.PL1.TabIndex = 5
        '
        'cmdAtualiza
        '
        Me.cmdAtualiza.BackColor = System.Drawing.SystemColors.Control
        Me.cmdAtualiza.Enabled = False
        Me.cmdAtualiza.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAtualiza.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdAtualiza.Location = New System.Drawing.Point(440, 367)
        Me.cmdAtualiza.Name = "cmdAtualiza"
        Me.cmdAtualiza.Size = New System.Drawing.Size(71, 22)
        Me.cmdAtualiza.TabIndex = 0
        Me.cmdAtualiza.TabStop = False
        Me.cmdAtualiza.Text = "&Atualiza"
        Me.cmdAtualiza.UseVisualStyleBackColor = False
        '
        'CRTBAR1
        '
        Me.CRTBAR1.Align = VBLibrary.VBRUN.AlignConstants.vbAlignTop
        Me.CRTBAR1.BackColor = System.Drawing.SystemColors.Control
        Me.CRTBAR1.Dock = System.Windows.Forms.DockStyle.Top
        Me.CRTBAR1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CRTBAR1.Location = New System.Drawing.Point(0, 49)
        Me.CRTBAR1.Name = "CRTBAR1"
        Me.CRTBAR1.Size = New System.Drawing.Size(518, 39)
        Me.CRTBAR1.TabIndex = 7
        '
        'Label6
        '
        Me.Label6.Appearance = VBLibrary.VB6AppearanceConstants.vb6flat
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.SystemColors.Window
        Me.Label6.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Blue
        Me.Label6.Location = New System.Drawing.Point(24, 120)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(183, 13)
        Me.Label6.TabIndex = 3
        Me.Label6.Text = "1. Período Aquisitivo completo (quita)"
        '
        'Label7
        '
        Me.Label7.Appearance = VBLibrary.VB6AppearanceConstants.vb6flat
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.SystemColors.Window
        Me.Label7.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Blue
        Me.Label7.Location = New System.Drawing.Point(24, 184)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(143, 13)
        Me.Label7.TabIndex = 2
        Me.Label7.Text = "2. Direito Proporcional (quita)"
        '
        'f76FeriasParametros
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BorderStyle = VBLibrary.VBRUN.FormBorderStyleConstants.vbFixedSingle
        Me.ClientSize = New System.Drawing.Size(518, 398)
        Me.Controls.Add(Me.CRTBAR1)
        Me.Controls.Add(Me.Picture1)
        Me.Controls.Add(Me.SSTab1)
        Me.Controls.Add(Me.PL1)
        Me.Controls.Add(Me.cmdAtualiza)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label7)
        Me.HelpContextID = 60203100
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(232, 196)
        Me.MaxButton = False
        Me.MDIChild = True
        Me.Name = "f76FeriasParametros"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Tag = "6231000"
        Me.Text = "Férias"
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Picture1.ResumeLayout(False)
        Me.Picture1.PerformLayout()
        CType(Me.SSTab1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SSTab1.ResumeLayout(False)
        Me.SSTab1_TabPage0.ResumeLayout(False)
        Me.frm_000.ResumeLayout(False)
        Me.Frame7.ResumeLayout(False)
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        Me.frOpcFaltas.ResumeLayout(False)
        Me.frOpcFaltas.PerformLayout()
        Me.Frame2.ResumeLayout(False)
        Me.Frame2.PerformLayout()
        Me.SSTab1_TabPage1.ResumeLayout(False)
        Me.frm_001.ResumeLayout(False)
        Me.frDedFaltas.ResumeLayout(False)
        Me.frDedFaltas.PerformLayout()
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SSTab1_TabPage2.ResumeLayout(False)
        Me.frm_002.ResumeLayout(False)
        Me.frm_002.PerformLayout()
        Me.SSTab1_TabPage3.ResumeLayout(False)
        Me.frm_003.ResumeLayout(False)
        Me.frm_003.PerformLayout()
        CType(Me.Grid2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SSTab1_TabPage4.ResumeLayout(False)
        Me.frm_004.ResumeLayout(False)
        Me.frm_004.PerformLayout()
        Me.Frame5.ResumeLayout(False)
        CType(Me.Grid3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame4.ResumeLayout(False)
        Me.Frame3.ResumeLayout(False)
        CType(Me.Line2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Line, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Line1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PL1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region
End Class
