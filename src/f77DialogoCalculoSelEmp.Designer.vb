Partial Class f77DialogoCalculoSelEmp
    Inherits VBLibrary.VB6Form
#Region "Windows Form Designer generated code "
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f77DialogoCalculoSelEmp))
        Me.Frame1 = New VBLibrary.VB6Frame()
        Me.GlobalBar = New VBLibrary.VB6ProgressBar()
        Me.ProgresBar = New VBLibrary.VB6ProgressBar()
        Me.lblProcesso = New VBLibrary.VB6Label()
        Me.lblOperacao = New VBLibrary.VB6Label()
        Me.Slider1 = New VBLibrary.VB6Slider()
        Me.Timer1 = New VBLibrary.VB6Timer(Me.components)
        Me.CRTBAR1 = New CRToolBar80.CRTBAR()
        Me.Picture1 = New VBLibrary.VB6PictureBox()
        Me.Label3 = New VBLibrary.VB6Label()
        Me.Label4 = New VBLibrary.VB6Label()
        Me.stBar = New VBLibrary.VB6StatusBar()
        Me.stBar_Control = New System.Windows.Forms.StatusStrip()
        Me.stBar_Panel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.stBar_Panel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.stBar_Panel3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.SSTab1 = New VBLibrary.VB6SSTab()
        Me.SSTab1_TabPage0 = New System.Windows.Forms.TabPage()
        Me.SSTab2 = New VBLibrary.VB6SSTab()
        Me.SSTab7_TabPage0 = New System.Windows.Forms.TabPage()
        Me.txMatrF = New VBLibrary.VB6TextBox()
        Me.txMatrI = New VBLibrary.VB6TextBox()
        Me.cmdPlist_003 = New VBLibrary.VB6CommandButton()
        Me.cmdPlist_004 = New VBLibrary.VB6CommandButton()
        Me.Label2 = New VBLibrary.VB6Label()
        Me.Label5 = New VBLibrary.VB6Label()
        Me.SSTab7_TabPage1 = New System.Windows.Forms.TabPage()
        Me.txMatrEspec = New VBLibrary.VB6TextBox()
        Me.cmdPlist_010 = New VBLibrary.VB6CommandButton()
        Me.VB6Label1 = New VBLibrary.VB6Label()
        Me.cmdLimparMatrs = New VBLibrary.VB6CommandButton()
        Me.cmdRemoverMatr = New VBLibrary.VB6CommandButton()
        Me.lstMatriculas = New VBLibrary.VB6CheckedListBox()
        Me.cmdCancela = New VBLibrary.VB6CommandButton()
        Me.cbTpPess = New VBLibrary.VB6ComboBox()
        Me.frProcessamento = New VBLibrary.VB6Frame()
        Me.txeDataProcessamento = New VBLibrary.VB6MaskEdBox()
        Me.Label19 = New VBLibrary.VB6Label()
        Me.Label6 = New VBLibrary.VB6Label()
        Me.chkDepura = New VBLibrary.VB6CheckBox()
        Me.optCalculo_001 = New VBLibrary.VB6OptionButton()
        Me.optCalculo_000 = New VBLibrary.VB6OptionButton()
        Me.cbFilial = New VBLibrary.VB6ComboBox()
        Me.PL1 = New CRPLst80.PL()
        Me.Label14 = New VBLibrary.VB6Label()
        Me.Label7 = New VBLibrary.VB6Label()
        Me.SSTab1_TabPage1 = New System.Windows.Forms.TabPage()
        Me.cmdPlist_009 = New VBLibrary.VB6CommandButton()
        Me.txRegional = New VBLibrary.VB6TextBox()
        Me.cmdPlist_008 = New VBLibrary.VB6CommandButton()
        Me.txLotacFinal = New VBLibrary.VB6TextBox()
        Me.frFerRestr = New VBLibrary.VB6Frame()
        Me.txeDataIniRestr = New VBLibrary.VB6MaskEdBox()
        Me.txeDataFimRestr = New VBLibrary.VB6MaskEdBox()
        Me.Label22 = New VBLibrary.VB6Label()
        Me.Label21 = New VBLibrary.VB6Label()
        Me.txCodGPS = New VBLibrary.VB6TextBox()
        Me.cmdPlist_007 = New VBLibrary.VB6CommandButton()
        Me.frFerias = New VBLibrary.VB6Frame()
        Me.txFeriasMassa = New VBLibrary.VB6TextBox()
        Me.cmdPlist_006 = New VBLibrary.VB6CommandButton()
        Me.txeDataFimFer = New VBLibrary.VB6MaskEdBox()
        Me.txeDataIniFer = New VBLibrary.VB6MaskEdBox()
        Me.chkFerData = New VBLibrary.VB6CheckBox()
        Me.Label18 = New VBLibrary.VB6Label()
        Me.Label12 = New VBLibrary.VB6Label()
        Me.Label11 = New VBLibrary.VB6Label()
        Me.frRescisao = New VBLibrary.VB6Frame()
        Me.cmdPlist_005 = New VBLibrary.VB6CommandButton()
        Me.txExclColet = New VBLibrary.VB6TextBox()
        Me.txeDataFimRsc = New VBLibrary.VB6MaskEdBox()
        Me.txeDataIniRsc = New VBLibrary.VB6MaskEdBox()
        Me.chkResData = New VBLibrary.VB6CheckBox()
        Me.Label16 = New VBLibrary.VB6Label()
        Me.Label15 = New VBLibrary.VB6Label()
        Me.Label13 = New VBLibrary.VB6Label()
        Me.frFerCol = New VBLibrary.VB6Frame()
        Me.chkAbono = New VBLibrary.VB6CheckBox()
        Me.chk13Sal = New VBLibrary.VB6CheckBox()
        Me.Label10 = New VBLibrary.VB6Label()
        Me.txSind = New VBLibrary.VB6TextBox()
        Me.txCargo = New VBLibrary.VB6TextBox()
        Me.txLotac = New VBLibrary.VB6TextBox()
        Me.cmdPlist_000 = New VBLibrary.VB6CommandButton()
        Me.cmdPlist_001 = New VBLibrary.VB6CommandButton()
        Me.cmdPlist_002 = New VBLibrary.VB6CommandButton()
        Me.lblRegional = New VBLibrary.VB6Label()
        Me.Label25 = New VBLibrary.VB6Label()
        Me.Label23 = New VBLibrary.VB6Label()
        Me.lblCdGrps = New VBLibrary.VB6Label()
        Me.Label20 = New VBLibrary.VB6Label()
        Me.lblSind = New VBLibrary.VB6Label()
        Me.lblCargo = New VBLibrary.VB6Label()
        Me.Label1 = New VBLibrary.VB6Label()
        Me.Label8 = New VBLibrary.VB6Label()
        Me.Label9 = New VBLibrary.VB6Label()
        Me.SSTab1_TabPage2 = New System.Windows.Forms.TabPage()
        Me.cmdDesmEmpTodos = New VBLibrary.VB6CommandButton()
        Me.cmdSelEmpTodos = New VBLibrary.VB6CommandButton()
        Me.lstEmpresa = New VBLibrary.VB6CheckedListBox()
        Me.Label24 = New VBLibrary.VB6Label()
        Me.SSTab1_TabPage3 = New System.Windows.Forms.TabPage()
        Me.cmdSai = New VBLibrary.VB6CommandButton()
        Me.List1 = New VBLibrary.VB6ListBox()
        Me.Label17 = New VBLibrary.VB6Label()
        Me.cmdCancelaCalc = New VBLibrary.VB6CommandButton()
        Me.cmdCalcula = New VBLibrary.VB6CommandButton()
        Me.cmdCancelaOperacao = New VBLibrary.VB6CommandButton()
        Me.cmdVerifTotal = New VBLibrary.VB6CommandButton()
        Me.lblTick = New VBLibrary.VB6Label()
        Me.VB6Label2 = New VBLibrary.VB6Label()
        Me.Frame1.SuspendLayout()
        CType(Me.Slider1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Picture1.SuspendLayout()
        CType(Me.stBar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.stBar_Control.SuspendLayout()
        CType(Me.SSTab1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SSTab1.SuspendLayout()
        Me.SSTab1_TabPage0.SuspendLayout()
        CType(Me.SSTab2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SSTab2.SuspendLayout()
        Me.SSTab7_TabPage0.SuspendLayout()
        Me.SSTab7_TabPage1.SuspendLayout()
        Me.frProcessamento.SuspendLayout()
        CType(Me.PL1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SSTab1_TabPage1.SuspendLayout()
        Me.frFerRestr.SuspendLayout()
        Me.frFerias.SuspendLayout()
        Me.frRescisao.SuspendLayout()
        Me.frFerCol.SuspendLayout()
        Me.SSTab1_TabPage2.SuspendLayout()
        Me.SSTab1_TabPage3.SuspendLayout()
        Me.SuspendLayout()
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.GlobalBar)
        Me.Frame1.Controls.Add(Me.ProgresBar)
        Me.Frame1.Controls.Add(Me.lblProcesso)
        Me.Frame1.Controls.Add(Me.lblOperacao)
        Me.Frame1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(8, 491)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Size = New System.Drawing.Size(369, 53)
        Me.Frame1.TabIndex = 76
        Me.Frame1.TabStop = False
        '
        'GlobalBar
        '
        Me.GlobalBar.Align = VBLibrary.VBRUN.AlignConstants.vbAlignNone
        Me.GlobalBar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GlobalBar.Location = New System.Drawing.Point(8, 28)
        Me.GlobalBar.Name = "GlobalBar"
        Me.GlobalBar.Size = New System.Drawing.Size(137, 17)
        Me.GlobalBar.TabIndex = 77
        '
        'ProgresBar
        '
        Me.ProgresBar.Align = VBLibrary.VBRUN.AlignConstants.vbAlignNone
        Me.ProgresBar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ProgresBar.Location = New System.Drawing.Point(156, 28)
        Me.ProgresBar.Name = "ProgresBar"
        Me.ProgresBar.Size = New System.Drawing.Size(205, 17)
        Me.ProgresBar.TabIndex = 78
        '
        'lblProcesso
        '
        Me.lblProcesso.Appearance = VBLibrary.VB6AppearanceConstants.vb6AppFlat
        Me.lblProcesso.BackColor = System.Drawing.SystemColors.Window
        Me.lblProcesso.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
        Me.lblProcesso.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProcesso.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblProcesso.Location = New System.Drawing.Point(5, 12)
        Me.lblProcesso.Name = "lblProcesso"
        Me.lblProcesso.Size = New System.Drawing.Size(94, 13)
        Me.lblProcesso.TabIndex = 80
        Me.lblProcesso.Text = "Empresas"
        '
        'lblOperacao
        '
        Me.lblOperacao.Appearance = VBLibrary.VB6AppearanceConstants.vb6AppFlat
        Me.lblOperacao.AutoSize = True
        Me.lblOperacao.BackColor = System.Drawing.SystemColors.Window
        Me.lblOperacao.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
        Me.lblOperacao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOperacao.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblOperacao.Location = New System.Drawing.Point(153, 12)
        Me.lblOperacao.Name = "lblOperacao"
        Me.lblOperacao.Size = New System.Drawing.Size(51, 13)
        Me.lblOperacao.TabIndex = 79
        Me.lblOperacao.Text = "Processo"
        '
        'Slider1
        '
        Me.Slider1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Slider1.Location = New System.Drawing.Point(8, 457)
        Me.Slider1.Minimum = 1
        Me.Slider1.Name = "Slider1"
        Me.Slider1.Size = New System.Drawing.Size(85, 45)
        Me.Slider1.TabIndex = 74
        Me.Slider1.Value = 3
        '
        'Timer1
        '
        Me.Timer1.Enabled = False
        Me.Timer1.Interval = 1000
        Me.Timer1.Name6 = "Timer1"
        Me.Timer1.ParentForm = Me
        '
        'CRTBAR1
        '
        Me.CRTBAR1.Align = VBLibrary.VBRUN.AlignConstants.vbAlignTop
        Me.CRTBAR1.AutoRedraw = True
        Me.CRTBAR1.BackColor = System.Drawing.SystemColors.Control
        Me.CRTBAR1.Dock = System.Windows.Forms.DockStyle.Top
        Me.CRTBAR1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CRTBAR1.Location = New System.Drawing.Point(0, 49)
        Me.CRTBAR1.Name = "CRTBAR1"
        Me.CRTBAR1.Size = New System.Drawing.Size(505, 39)
        Me.CRTBAR1.TabIndex = 51
        '
        'Picture1
        '
        Me.Picture1.AutoSize = True
        Me.Picture1.BackColor = System.Drawing.SystemColors.Window
        Me.Picture1.BorderStyle = VBLibrary.VB6BorderStyleConstants.vb6FixedSingle
        Me.Picture1.Controls.Add(Me.Label3)
        Me.Picture1.Controls.Add(Me.Label4)
        Me.Picture1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Picture1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Picture1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Picture1.Location = New System.Drawing.Point(0, 0)
        Me.Picture1.Name = "Picture1"
        Me.Picture1.Size = New System.Drawing.Size(505, 49)
        Me.Picture1.TabIndex = 50
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(8, 4)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(114, 13)
        Me.Label3.TabIndex = 52
        Me.Label3.Text = "Diálogo do Cálculo"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(20, 24)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(456, 13)
        Me.Label4.TabIndex = 53
        Me.Label4.Text = "Invoca o Processador Dirigido por Regra - PDR(R) de acordo com os parâmetros selec" & _
    "ionados."
        '
        'stBar
        '
        Me.stBar.Location = New System.Drawing.Point(0, 90)
        Me.stBar.Name = "stBar"
        Me.stBar.Size = New System.Drawing.Size(2, 2)
        Me.stBar.StatusStrip = Me.stBar_Control
        '
        'stBar_Control
        '
        Me.stBar_Control.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.stBar_Control.AutoSize = False
        Me.stBar_Control.BackColor = System.Drawing.SystemColors.Control
        Me.stBar_Control.Dock = System.Windows.Forms.DockStyle.None
        Me.stBar_Control.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.stBar_Control.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.stBar_Panel1, Me.stBar_Panel2, Me.stBar_Panel3})
        Me.stBar_Control.Location = New System.Drawing.Point(0, 90)
        Me.stBar_Control.Name = "stBar_Control"
        Me.stBar_Control.ShowItemToolTips = True
        Me.stBar_Control.Size = New System.Drawing.Size(505, 22)
        Me.stBar_Control.TabIndex = 49
        '
        'stBar_Panel1
        '
        Me.stBar_Panel1.AutoSize = False
        Me.stBar_Panel1.BorderSides = CType(((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.None), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.stBar_Panel1.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me.stBar_Panel1.DoubleClickEnabled = True
        Me.stBar_Panel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.stBar_Panel1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.stBar_Panel1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.stBar_Panel1.Name = "stBar_Panel1"
        Me.stBar_Panel1.Size = New System.Drawing.Size(98, 17)
        Me.stBar_Panel1.Tag = "MinWidth" & Global.Microsoft.VisualBasic.ChrW(13) & "1000" & Global.Microsoft.VisualBasic.ChrW(10)
        Me.stBar_Panel1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.stBar_Panel1.ToolTipText = "Competência"
        '
        'stBar_Panel2
        '
        Me.stBar_Panel2.AutoSize = False
        Me.stBar_Panel2.BorderSides = CType(((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.None), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.stBar_Panel2.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me.stBar_Panel2.DoubleClickEnabled = True
        Me.stBar_Panel2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.stBar_Panel2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.stBar_Panel2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.stBar_Panel2.Name = "stBar_Panel2"
        Me.stBar_Panel2.Size = New System.Drawing.Size(98, 17)
        Me.stBar_Panel2.Tag = "MinWidth" & Global.Microsoft.VisualBasic.ChrW(13) & "900" & Global.Microsoft.VisualBasic.ChrW(10)
        Me.stBar_Panel2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.stBar_Panel2.ToolTipText = "Código da Folha de Pagamento"
        '
        'stBar_Panel3
        '
        Me.stBar_Panel3.AutoSize = False
        Me.stBar_Panel3.BorderSides = CType(((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.None), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.stBar_Panel3.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me.stBar_Panel3.DoubleClickEnabled = True
        Me.stBar_Panel3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.stBar_Panel3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.stBar_Panel3.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.stBar_Panel3.Name = "stBar_Panel3"
        Me.stBar_Panel3.Size = New System.Drawing.Size(98, 17)
        Me.stBar_Panel3.Tag = "AutoSize" & Global.Microsoft.VisualBasic.ChrW(13) & "1" & Global.Microsoft.VisualBasic.ChrW(10) & "MinWidth" & Global.Microsoft.VisualBasic.ChrW(13) & "1000" & Global.Microsoft.VisualBasic.ChrW(10)
        Me.stBar_Panel3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.stBar_Panel3.ToolTipText = "Denominação da Folha de Pagamento"
        '
        'SSTab1
        '
        Me.SSTab1.Controls.Add(Me.SSTab1_TabPage0)
        Me.SSTab1.Controls.Add(Me.SSTab1_TabPage1)
        Me.SSTab1.Controls.Add(Me.SSTab1_TabPage2)
        Me.SSTab1.Controls.Add(Me.SSTab1_TabPage3)
        Me.SSTab1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab1.ItemSize = New System.Drawing.Size(62, 20)
        Me.SSTab1.Location = New System.Drawing.Point(8, 115)
        Me.SSTab1.Multiline = True
        Me.SSTab1.Name = "SSTab1"
        Me.SSTab1.SelectedIndex = 0
        Me.SSTab1.ShowToolTips = True
        Me.SSTab1.Size = New System.Drawing.Size(488, 341)
        Me.SSTab1.SizeMode = System.Windows.Forms.TabSizeMode.FillToRight
        Me.SSTab1.Tab = 0
        Me.SSTab1.TabCaptionAlignment = System.Drawing.StringAlignment.Center
        Me.SSTab1.TabIndex = 21
        Me.SSTab1.TabMaxWidth = 0.0!
        '
        'SSTab1_TabPage0
        '
        Me.SSTab1_TabPage0.BackColor = System.Drawing.SystemColors.Control
        Me.SSTab1_TabPage0.Controls.Add(Me.SSTab2)
        Me.SSTab1_TabPage0.Controls.Add(Me.cmdCancela)
        Me.SSTab1_TabPage0.Controls.Add(Me.cbTpPess)
        Me.SSTab1_TabPage0.Controls.Add(Me.frProcessamento)
        Me.SSTab1_TabPage0.Controls.Add(Me.Label6)
        Me.SSTab1_TabPage0.Controls.Add(Me.chkDepura)
        Me.SSTab1_TabPage0.Controls.Add(Me.optCalculo_001)
        Me.SSTab1_TabPage0.Controls.Add(Me.optCalculo_000)
        Me.SSTab1_TabPage0.Controls.Add(Me.cbFilial)
        Me.SSTab1_TabPage0.Controls.Add(Me.PL1)
        Me.SSTab1_TabPage0.Controls.Add(Me.Label14)
        Me.SSTab1_TabPage0.Controls.Add(Me.Label7)
        Me.SSTab1_TabPage0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab1_TabPage0.Location = New System.Drawing.Point(4, 24)
        Me.SSTab1_TabPage0.Name = "SSTab1_TabPage0"
        Me.SSTab1_TabPage0.Size = New System.Drawing.Size(480, 313)
        Me.SSTab1_TabPage0.TabIndex = 0
        Me.SSTab1_TabPage0.Text = "Geral"
        '
        'SSTab2
        '
        Me.SSTab2.Controls.Add(Me.SSTab7_TabPage0)
        Me.SSTab2.Controls.Add(Me.SSTab7_TabPage1)
        Me.SSTab2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab2.ItemSize = New System.Drawing.Size(62, 20)
        Me.SSTab2.Location = New System.Drawing.Point(8, 120)
        Me.SSTab2.Multiline = True
        Me.SSTab2.Name = "SSTab2"
        Me.SSTab2.SelectedIndex = 0
        Me.SSTab2.ShowToolTips = True
        Me.SSTab2.Size = New System.Drawing.Size(467, 124)
        Me.SSTab2.SizeMode = System.Windows.Forms.TabSizeMode.FillToRight
        Me.SSTab2.Tab = 0
        Me.SSTab2.TabCaptionAlignment = System.Drawing.StringAlignment.Center
        Me.SSTab2.TabIndex = 89
        Me.SSTab2.TabMaxWidth = 0.0!
        '
        'SSTab7_TabPage0
        '
        Me.SSTab7_TabPage0.BackColor = System.Drawing.SystemColors.Control
        Me.SSTab7_TabPage0.Controls.Add(Me.VB6Label2)
        Me.SSTab7_TabPage0.Controls.Add(Me.txMatrF)
        Me.SSTab7_TabPage0.Controls.Add(Me.txMatrI)
        Me.SSTab7_TabPage0.Controls.Add(Me.cmdPlist_003)
        Me.SSTab7_TabPage0.Controls.Add(Me.cmdPlist_004)
        Me.SSTab7_TabPage0.Controls.Add(Me.Label2)
        Me.SSTab7_TabPage0.Controls.Add(Me.Label5)
        Me.SSTab7_TabPage0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab7_TabPage0.Location = New System.Drawing.Point(4, 24)
        Me.SSTab7_TabPage0.Name = "SSTab7_TabPage0"
        Me.SSTab7_TabPage0.Size = New System.Drawing.Size(459, 96)
        Me.SSTab7_TabPage0.TabIndex = 0
        Me.SSTab7_TabPage0.Text = "Intervalo de Matrículas"
        '
        'txMatrF
        '
        Me.txMatrF.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txMatrF.Location = New System.Drawing.Point(240, 10)
        Me.txMatrF.MaxLength = 10
        Me.txMatrF.Name = "txMatrF"
        Me.txMatrF.Size = New System.Drawing.Size(89, 20)
        Me.txMatrF.TabIndex = 5
        '
        'txMatrI
        '
        Me.txMatrI.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txMatrI.Location = New System.Drawing.Point(55, 10)
        Me.txMatrI.MaxLength = 10
        Me.txMatrI.Name = "txMatrI"
        Me.txMatrI.Size = New System.Drawing.Size(89, 20)
        Me.txMatrI.TabIndex = 4
        '
        'cmdPlist_003
        '
        Me.cmdPlist_003.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPlist_003.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPlist_003.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPlist_003.Location = New System.Drawing.Point(147, 9)
        Me.cmdPlist_003.Name = "cmdPlist_003"
        Me.cmdPlist_003.Picture = CType(resources.GetObject("cmdPlist_003.Picture"), System.Drawing.Image)
        Me.cmdPlist_003.Size = New System.Drawing.Size(24, 22)
        Me.cmdPlist_003.TabIndex = 24
        Me.cmdPlist_003.Text = "..."
        Me.cmdPlist_003.UseVisualStyleBackColor = False
        '
        'cmdPlist_004
        '
        Me.cmdPlist_004.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPlist_004.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPlist_004.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPlist_004.Location = New System.Drawing.Point(332, 9)
        Me.cmdPlist_004.Name = "cmdPlist_004"
        Me.cmdPlist_004.Picture = CType(resources.GetObject("cmdPlist_004.Picture"), System.Drawing.Image)
        Me.cmdPlist_004.Size = New System.Drawing.Size(24, 22)
        Me.cmdPlist_004.TabIndex = 23
        Me.cmdPlist_004.Text = "..."
        Me.cmdPlist_004.UseVisualStyleBackColor = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(31, 13)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(21, 13)
        Me.Label2.TabIndex = 25
        Me.Label2.Text = "De"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(214, 13)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(23, 13)
        Me.Label5.TabIndex = 26
        Me.Label5.Text = "Até"
        '
        'SSTab7_TabPage1
        '
        Me.SSTab7_TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me.SSTab7_TabPage1.Controls.Add(Me.txMatrEspec)
        Me.SSTab7_TabPage1.Controls.Add(Me.cmdPlist_010)
        Me.SSTab7_TabPage1.Controls.Add(Me.VB6Label1)
        Me.SSTab7_TabPage1.Controls.Add(Me.cmdLimparMatrs)
        Me.SSTab7_TabPage1.Controls.Add(Me.cmdRemoverMatr)
        Me.SSTab7_TabPage1.Controls.Add(Me.lstMatriculas)
        Me.SSTab7_TabPage1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab7_TabPage1.Location = New System.Drawing.Point(4, 24)
        Me.SSTab7_TabPage1.Name = "SSTab7_TabPage1"
        Me.SSTab7_TabPage1.Size = New System.Drawing.Size(459, 96)
        Me.SSTab7_TabPage1.TabIndex = 1
        Me.SSTab7_TabPage1.Text = "Matrículas Específicas"
        '
        'txMatrEspec
        '
        Me.txMatrEspec.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txMatrEspec.Location = New System.Drawing.Point(7, 20)
        Me.txMatrEspec.MaxLength = 10
        Me.txMatrEspec.Name = "txMatrEspec"
        Me.txMatrEspec.Size = New System.Drawing.Size(77, 20)
        Me.txMatrEspec.TabIndex = 88
        '
        'cmdPlist_010
        '
        Me.cmdPlist_010.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPlist_010.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPlist_010.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPlist_010.Location = New System.Drawing.Point(87, 19)
        Me.cmdPlist_010.Name = "cmdPlist_010"
        Me.cmdPlist_010.Picture = CType(resources.GetObject("cmdPlist_010.Picture"), System.Drawing.Image)
        Me.cmdPlist_010.Size = New System.Drawing.Size(24, 22)
        Me.cmdPlist_010.TabIndex = 89
        Me.cmdPlist_010.Text = "..."
        Me.cmdPlist_010.UseVisualStyleBackColor = False
        '
        'VB6Label1
        '
        Me.VB6Label1.AutoSize = True
        Me.VB6Label1.BackColor = System.Drawing.SystemColors.Control
        Me.VB6Label1.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
        Me.VB6Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VB6Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.VB6Label1.Location = New System.Drawing.Point(3, 4)
        Me.VB6Label1.Name = "VB6Label1"
        Me.VB6Label1.Size = New System.Drawing.Size(34, 13)
        Me.VB6Label1.TabIndex = 90
        Me.VB6Label1.Text = "Matr.:"
        '
        'cmdLimparMatrs
        '
        Me.cmdLimparMatrs.BackColor = System.Drawing.SystemColors.Control
        Me.cmdLimparMatrs.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdLimparMatrs.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdLimparMatrs.Location = New System.Drawing.Point(6, 65)
        Me.cmdLimparMatrs.Name = "cmdLimparMatrs"
        Me.cmdLimparMatrs.Size = New System.Drawing.Size(105, 22)
        Me.cmdLimparMatrs.TabIndex = 87
        Me.cmdLimparMatrs.Text = "Limpar todas"
        Me.cmdLimparMatrs.UseVisualStyleBackColor = False
        '
        'cmdRemoverMatr
        '
        Me.cmdRemoverMatr.BackColor = System.Drawing.SystemColors.Control
        Me.cmdRemoverMatr.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRemoverMatr.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdRemoverMatr.Location = New System.Drawing.Point(6, 42)
        Me.cmdRemoverMatr.Name = "cmdRemoverMatr"
        Me.cmdRemoverMatr.Size = New System.Drawing.Size(105, 22)
        Me.cmdRemoverMatr.TabIndex = 86
        Me.cmdRemoverMatr.Text = "Remove Sel."
        Me.cmdRemoverMatr.UseVisualStyleBackColor = False
        '
        'lstMatriculas
        '
        Me.lstMatriculas.CheckOnClick = True
        Me.lstMatriculas.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstMatriculas.ItemDataValues = "lstMatriculas\r0"
        Me.lstMatriculas.Location = New System.Drawing.Point(116, 7)
        Me.lstMatriculas.Name = "lstMatriculas"
        Me.lstMatriculas.ScrollAlwaysVisible = True
        Me.lstMatriculas.Size = New System.Drawing.Size(336, 79)
        Me.lstMatriculas.TabIndex = 85
        '
        'cmdCancela
        '
        Me.cmdCancela.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCancela.Enabled = False
        Me.cmdCancela.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCancela.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCancela.Location = New System.Drawing.Point(352, 281)
        Me.cmdCancela.Name = "cmdCancela"
        Me.cmdCancela.Size = New System.Drawing.Size(121, 22)
        Me.cmdCancela.TabIndex = 72
        Me.cmdCancela.TabStop = False
        Me.cmdCancela.Text = "&Inicializa Parâmetros"
        Me.cmdCancela.UseVisualStyleBackColor = False
        '
        'cbTpPess
        '
        Me.cbTpPess.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbTpPess.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbTpPess.Location = New System.Drawing.Point(132, 89)
        Me.cbTpPess.Name = "cbTpPess"
        Me.cbTpPess.Size = New System.Drawing.Size(333, 21)
        Me.cbTpPess.Style = VBLibrary.VBRUN.ComboBoxConstants.vbComboDropdownList
        Me.cbTpPess.TabIndex = 3
        '
        'frProcessamento
        '
        Me.frProcessamento.BackColor = System.Drawing.SystemColors.Control
        Me.frProcessamento.Controls.Add(Me.txeDataProcessamento)
        Me.frProcessamento.Controls.Add(Me.Label19)
        Me.frProcessamento.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frProcessamento.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frProcessamento.Location = New System.Drawing.Point(8, 269)
        Me.frProcessamento.Name = "frProcessamento"
        Me.frProcessamento.Size = New System.Drawing.Size(221, 37)
        Me.frProcessamento.TabIndex = 57
        Me.frProcessamento.TabStop = False
        '
        'txeDataProcessamento
        '
        Me.txeDataProcessamento.AllowPromptAsInput = False
        Me.txeDataProcessamento.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskExcludePromptAndLiterals
        Me.txeDataProcessamento.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txeDataProcessamento.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txeDataProcessamento.HidePromptOnLeave = True
        Me.txeDataProcessamento.Location = New System.Drawing.Point(128, 12)
        Me.txeDataProcessamento.Mask = "##/##/####"
        Me.txeDataProcessamento.Name = "txeDataProcessamento"
        Me.txeDataProcessamento.ResetOnPrompt = False
        Me.txeDataProcessamento.ResetOnSpace = False
        Me.txeDataProcessamento.Size = New System.Drawing.Size(81, 20)
        Me.txeDataProcessamento.TabIndex = 59
        Me.txeDataProcessamento.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.SystemColors.Control
        Me.Label19.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label19.Location = New System.Drawing.Point(4, 15)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(121, 13)
        Me.Label19.TabIndex = 58
        Me.Label19.Text = "Data do Processamento"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(48, 92)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(81, 13)
        Me.Label6.TabIndex = 27
        Me.Label6.Text = "Tipo de Pessoa"
        '
        'chkDepura
        '
        Me.chkDepura.BackColor = System.Drawing.SystemColors.Control
        Me.chkDepura.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDepura.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDepura.Location = New System.Drawing.Point(12, 249)
        Me.chkDepura.Name = "chkDepura"
        Me.chkDepura.Size = New System.Drawing.Size(178, 17)
        Me.chkDepura.TabIndex = 6
        Me.chkDepura.Text = "Ativa execução monitorada"
        Me.chkDepura.UseVisualStyleBackColor = False
        '
        'optCalculo_001
        '
        Me.optCalculo_001.BackColor = System.Drawing.SystemColors.Control
        Me.optCalculo_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optCalculo_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optCalculo_001.Location = New System.Drawing.Point(16, 25)
        Me.optCalculo_001.Name = "optCalculo_001"
        Me.optCalculo_001.Size = New System.Drawing.Size(311, 17)
        Me.optCalculo_001.TabIndex = 1
        Me.optCalculo_001.TabStop = True
        Me.optCalculo_001.Text = "Apenas para a Empresa correntemente selecionada"
        Me.optCalculo_001.UseVisualStyleBackColor = False
        '
        'optCalculo_000
        '
        Me.optCalculo_000.BackColor = System.Drawing.SystemColors.Control
        Me.optCalculo_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optCalculo_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optCalculo_000.Location = New System.Drawing.Point(16, 6)
        Me.optCalculo_000.Name = "optCalculo_000"
        Me.optCalculo_000.Size = New System.Drawing.Size(203, 17)
        Me.optCalculo_000.TabIndex = 0
        Me.optCalculo_000.TabStop = True
        Me.optCalculo_000.Text = "Geral para todas as Empresas"
        Me.optCalculo_000.UseVisualStyleBackColor = False
        '
        'cbFilial
        '
        Me.cbFilial.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbFilial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbFilial.Location = New System.Drawing.Point(44, 62)
        Me.cbFilial.Name = "cbFilial"
        Me.cbFilial.Size = New System.Drawing.Size(421, 21)
        Me.cbFilial.Style = VBLibrary.VBRUN.ComboBoxConstants.vbComboDropdownList
        Me.cbFilial.TabIndex = 2
        '
        'PL1
        '
        Me.PL1.AutoRedraw = True
        Me.PL1.BackColor = System.Drawing.SystemColors.Control
        Me.PL1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PL1.InvisibleAtRuntime = True
        Me.PL1.KeyPreview = True
        Me.PL1.Location = New System.Drawing.Point(440, 8)
        Me.PL1.Name = "PL1"
        Me.PL1.Size = New System.Drawing.Size(22, 22)
        Me.PL1.TabIndex = 73
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.SystemColors.Control
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Blue
        Me.Label14.Location = New System.Drawing.Point(41, 45)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(378, 15)
        Me.Label14.TabIndex = 42
        Me.Label14.Text = "Lista de filiais habilitadas. - Selecione uma Filial para habilitar matrículas"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(13, 65)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(27, 13)
        Me.Label7.TabIndex = 28
        Me.Label7.Text = "Filial"
        '
        'SSTab1_TabPage1
        '
        Me.SSTab1_TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me.SSTab1_TabPage1.Controls.Add(Me.cmdPlist_009)
        Me.SSTab1_TabPage1.Controls.Add(Me.txRegional)
        Me.SSTab1_TabPage1.Controls.Add(Me.cmdPlist_008)
        Me.SSTab1_TabPage1.Controls.Add(Me.txLotacFinal)
        Me.SSTab1_TabPage1.Controls.Add(Me.frFerRestr)
        Me.SSTab1_TabPage1.Controls.Add(Me.txCodGPS)
        Me.SSTab1_TabPage1.Controls.Add(Me.cmdPlist_007)
        Me.SSTab1_TabPage1.Controls.Add(Me.frFerias)
        Me.SSTab1_TabPage1.Controls.Add(Me.frRescisao)
        Me.SSTab1_TabPage1.Controls.Add(Me.frFerCol)
        Me.SSTab1_TabPage1.Controls.Add(Me.txSind)
        Me.SSTab1_TabPage1.Controls.Add(Me.txCargo)
        Me.SSTab1_TabPage1.Controls.Add(Me.txLotac)
        Me.SSTab1_TabPage1.Controls.Add(Me.cmdPlist_000)
        Me.SSTab1_TabPage1.Controls.Add(Me.cmdPlist_001)
        Me.SSTab1_TabPage1.Controls.Add(Me.cmdPlist_002)
        Me.SSTab1_TabPage1.Controls.Add(Me.lblRegional)
        Me.SSTab1_TabPage1.Controls.Add(Me.Label25)
        Me.SSTab1_TabPage1.Controls.Add(Me.Label23)
        Me.SSTab1_TabPage1.Controls.Add(Me.lblCdGrps)
        Me.SSTab1_TabPage1.Controls.Add(Me.Label20)
        Me.SSTab1_TabPage1.Controls.Add(Me.lblSind)
        Me.SSTab1_TabPage1.Controls.Add(Me.lblCargo)
        Me.SSTab1_TabPage1.Controls.Add(Me.Label1)
        Me.SSTab1_TabPage1.Controls.Add(Me.Label8)
        Me.SSTab1_TabPage1.Controls.Add(Me.Label9)
        Me.SSTab1_TabPage1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab1_TabPage1.Location = New System.Drawing.Point(4, 24)
        Me.SSTab1_TabPage1.Name = "SSTab1_TabPage1"
        Me.SSTab1_TabPage1.Size = New System.Drawing.Size(480, 313)
        Me.SSTab1_TabPage1.TabIndex = 1
        Me.SSTab1_TabPage1.Text = "Parâmetros"
        '
        'cmdPlist_009
        '
        Me.cmdPlist_009.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPlist_009.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPlist_009.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPlist_009.Location = New System.Drawing.Point(200, 83)
        Me.cmdPlist_009.Name = "cmdPlist_009"
        Me.cmdPlist_009.Picture = CType(resources.GetObject("cmdPlist_009.Picture"), System.Drawing.Image)
        Me.cmdPlist_009.Size = New System.Drawing.Size(24, 22)
        Me.cmdPlist_009.TabIndex = 90
        Me.cmdPlist_009.Text = "..."
        Me.cmdPlist_009.UseVisualStyleBackColor = False
        '
        'txRegional
        '
        Me.txRegional.Enabled = False
        Me.txRegional.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txRegional.Location = New System.Drawing.Point(84, 84)
        Me.txRegional.MaxLength = 10
        Me.txRegional.Name = "txRegional"
        Me.txRegional.Size = New System.Drawing.Size(113, 20)
        Me.txRegional.TabIndex = 89
        Me.txRegional.Text = " "
        '
        'cmdPlist_008
        '
        Me.cmdPlist_008.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPlist_008.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPlist_008.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPlist_008.Location = New System.Drawing.Point(432, 59)
        Me.cmdPlist_008.Name = "cmdPlist_008"
        Me.cmdPlist_008.Picture = CType(resources.GetObject("cmdPlist_008.Picture"), System.Drawing.Image)
        Me.cmdPlist_008.Size = New System.Drawing.Size(24, 22)
        Me.cmdPlist_008.TabIndex = 71
        Me.cmdPlist_008.Text = "..."
        Me.cmdPlist_008.UseVisualStyleBackColor = False
        '
        'txLotacFinal
        '
        Me.txLotacFinal.Enabled = False
        Me.txLotacFinal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txLotacFinal.Location = New System.Drawing.Point(316, 60)
        Me.txLotacFinal.MaxLength = 17
        Me.txLotacFinal.Name = "txLotacFinal"
        Me.txLotacFinal.Size = New System.Drawing.Size(113, 20)
        Me.txLotacFinal.TabIndex = 70
        '
        'frFerRestr
        '
        Me.frFerRestr.BackColor = System.Drawing.SystemColors.Control
        Me.frFerRestr.Controls.Add(Me.txeDataIniRestr)
        Me.frFerRestr.Controls.Add(Me.txeDataFimRestr)
        Me.frFerRestr.Controls.Add(Me.Label22)
        Me.frFerRestr.Controls.Add(Me.Label21)
        Me.frFerRestr.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frFerRestr.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frFerRestr.Location = New System.Drawing.Point(12, 200)
        Me.frFerRestr.Name = "frFerRestr"
        Me.frFerRestr.Size = New System.Drawing.Size(133, 65)
        Me.frFerRestr.TabIndex = 64
        Me.frFerRestr.TabStop = False
        Me.frFerRestr.Text = "Período de Restrição"
        Me.ToolTip1.SetToolTip(Me.frFerRestr, "Intervalo dentro do qual não serão calculadas férias coletivas caso haja cálculo " & _
        "de férias normais.")
        '
        'txeDataIniRestr
        '
        Me.txeDataIniRestr.AllowPromptAsInput = False
        Me.txeDataIniRestr.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskExcludePromptAndLiterals
        Me.txeDataIniRestr.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txeDataIniRestr.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txeDataIniRestr.HidePromptOnLeave = True
        Me.txeDataIniRestr.Location = New System.Drawing.Point(40, 16)
        Me.txeDataIniRestr.Name = "txeDataIniRestr"
        Me.txeDataIniRestr.ResetOnPrompt = False
        Me.txeDataIniRestr.ResetOnSpace = False
        Me.txeDataIniRestr.Size = New System.Drawing.Size(81, 20)
        Me.txeDataIniRestr.TabIndex = 65
        Me.txeDataIniRestr.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        '
        'txeDataFimRestr
        '
        Me.txeDataFimRestr.AllowPromptAsInput = False
        Me.txeDataFimRestr.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskExcludePromptAndLiterals
        Me.txeDataFimRestr.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txeDataFimRestr.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txeDataFimRestr.HidePromptOnLeave = True
        Me.txeDataFimRestr.Location = New System.Drawing.Point(40, 40)
        Me.txeDataFimRestr.Name = "txeDataFimRestr"
        Me.txeDataFimRestr.ResetOnPrompt = False
        Me.txeDataFimRestr.ResetOnSpace = False
        Me.txeDataFimRestr.Size = New System.Drawing.Size(81, 20)
        Me.txeDataFimRestr.TabIndex = 67
        Me.txeDataFimRestr.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.BackColor = System.Drawing.SystemColors.Control
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label22.Location = New System.Drawing.Point(8, 43)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(29, 13)
        Me.Label22.TabIndex = 68
        Me.Label22.Text = "Final"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.SystemColors.Control
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label21.Location = New System.Drawing.Point(3, 19)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(34, 13)
        Me.Label21.TabIndex = 66
        Me.Label21.Text = "Início"
        '
        'txCodGPS
        '
        Me.txCodGPS.Enabled = False
        Me.txCodGPS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txCodGPS.Location = New System.Drawing.Point(84, 108)
        Me.txCodGPS.Name = "txCodGPS"
        Me.txCodGPS.Size = New System.Drawing.Size(49, 20)
        Me.txCodGPS.TabIndex = 62
        '
        'cmdPlist_007
        '
        Me.cmdPlist_007.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPlist_007.DisabledPicture = CType(resources.GetObject("cmdPlist_007.DisabledPicture"), System.Drawing.Image)
        Me.cmdPlist_007.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPlist_007.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPlist_007.Location = New System.Drawing.Point(136, 107)
        Me.cmdPlist_007.Name = "cmdPlist_007"
        Me.cmdPlist_007.Picture = CType(resources.GetObject("cmdPlist_007.Picture"), System.Drawing.Image)
        Me.cmdPlist_007.Size = New System.Drawing.Size(24, 22)
        Me.cmdPlist_007.TabIndex = 61
        Me.cmdPlist_007.Text = "..."
        Me.cmdPlist_007.UseVisualStyleBackColor = False
        '
        'frFerias
        '
        Me.frFerias.BackColor = System.Drawing.SystemColors.Control
        Me.frFerias.Controls.Add(Me.txFeriasMassa)
        Me.frFerias.Controls.Add(Me.cmdPlist_006)
        Me.frFerias.Controls.Add(Me.txeDataFimFer)
        Me.frFerias.Controls.Add(Me.txeDataIniFer)
        Me.frFerias.Controls.Add(Me.chkFerData)
        Me.frFerias.Controls.Add(Me.Label18)
        Me.frFerias.Controls.Add(Me.Label12)
        Me.frFerias.Controls.Add(Me.Label11)
        Me.frFerias.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frFerias.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frFerias.Location = New System.Drawing.Point(152, 132)
        Me.frFerias.Name = "frFerias"
        Me.frFerias.Size = New System.Drawing.Size(165, 133)
        Me.frFerias.TabIndex = 37
        Me.frFerias.TabStop = False
        Me.frFerias.Text = "Férias Normais"
        '
        'txFeriasMassa
        '
        Me.txFeriasMassa.Enabled = False
        Me.txFeriasMassa.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txFeriasMassa.Location = New System.Drawing.Point(12, 100)
        Me.txFeriasMassa.MaxLength = 10
        Me.txFeriasMassa.Name = "txFeriasMassa"
        Me.txFeriasMassa.Size = New System.Drawing.Size(105, 20)
        Me.txFeriasMassa.TabIndex = 55
        '
        'cmdPlist_006
        '
        Me.cmdPlist_006.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPlist_006.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPlist_006.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPlist_006.Location = New System.Drawing.Point(120, 99)
        Me.cmdPlist_006.Name = "cmdPlist_006"
        Me.cmdPlist_006.Picture = CType(resources.GetObject("cmdPlist_006.Picture"), System.Drawing.Image)
        Me.cmdPlist_006.Size = New System.Drawing.Size(24, 22)
        Me.cmdPlist_006.TabIndex = 54
        Me.cmdPlist_006.Text = "..."
        Me.cmdPlist_006.UseVisualStyleBackColor = False
        '
        'txeDataFimFer
        '
        Me.txeDataFimFer.AllowPromptAsInput = False
        Me.txeDataFimFer.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskExcludePromptAndLiterals
        Me.txeDataFimFer.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txeDataFimFer.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txeDataFimFer.HidePromptOnLeave = True
        Me.txeDataFimFer.Location = New System.Drawing.Point(56, 60)
        Me.txeDataFimFer.Name = "txeDataFimFer"
        Me.txeDataFimFer.ResetOnPrompt = False
        Me.txeDataFimFer.ResetOnSpace = False
        Me.txeDataFimFer.Size = New System.Drawing.Size(81, 20)
        Me.txeDataFimFer.TabIndex = 14
        Me.txeDataFimFer.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        '
        'txeDataIniFer
        '
        Me.txeDataIniFer.AllowPromptAsInput = False
        Me.txeDataIniFer.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskExcludePromptAndLiterals
        Me.txeDataIniFer.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txeDataIniFer.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txeDataIniFer.HidePromptOnLeave = True
        Me.txeDataIniFer.Location = New System.Drawing.Point(56, 36)
        Me.txeDataIniFer.Name = "txeDataIniFer"
        Me.txeDataIniFer.ResetOnPrompt = False
        Me.txeDataIniFer.ResetOnSpace = False
        Me.txeDataIniFer.Size = New System.Drawing.Size(81, 20)
        Me.txeDataIniFer.TabIndex = 13
        Me.txeDataIniFer.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        '
        'chkFerData
        '
        Me.chkFerData.BackColor = System.Drawing.SystemColors.Control
        Me.chkFerData.Checked = True
        Me.chkFerData.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkFerData.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkFerData.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkFerData.Location = New System.Drawing.Point(8, 16)
        Me.chkFerData.Name = "chkFerData"
        Me.chkFerData.Size = New System.Drawing.Size(147, 16)
        Me.chkFerData.TabIndex = 12
        Me.chkFerData.Text = "Seleciona no intervalo"
        Me.ToolTip1.SetToolTip(Me.chkFerData, "Usando a Data de Início de Usufruição")
        Me.chkFerData.UseVisualStyleBackColor = False
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.SystemColors.Control
        Me.Label18.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label18.Location = New System.Drawing.Point(10, 84)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(110, 13)
        Me.Label18.TabIndex = 56
        Me.Label18.Text = "Identificação Seleção"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.SystemColors.Control
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(28, 60)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(29, 13)
        Me.Label12.TabIndex = 40
        Me.Label12.Text = "Final"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.SystemColors.Control
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(24, 36)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(34, 13)
        Me.Label11.TabIndex = 39
        Me.Label11.Text = "Início"
        '
        'frRescisao
        '
        Me.frRescisao.BackColor = System.Drawing.SystemColors.Control
        Me.frRescisao.Controls.Add(Me.cmdPlist_005)
        Me.frRescisao.Controls.Add(Me.txExclColet)
        Me.frRescisao.Controls.Add(Me.txeDataFimRsc)
        Me.frRescisao.Controls.Add(Me.txeDataIniRsc)
        Me.frRescisao.Controls.Add(Me.chkResData)
        Me.frRescisao.Controls.Add(Me.Label16)
        Me.frRescisao.Controls.Add(Me.Label15)
        Me.frRescisao.Controls.Add(Me.Label13)
        Me.frRescisao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frRescisao.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frRescisao.Location = New System.Drawing.Point(324, 132)
        Me.frRescisao.Name = "frRescisao"
        Me.frRescisao.Size = New System.Drawing.Size(153, 133)
        Me.frRescisao.TabIndex = 38
        Me.frRescisao.TabStop = False
        Me.frRescisao.Text = "Rescisão"
        '
        'cmdPlist_005
        '
        Me.cmdPlist_005.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPlist_005.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPlist_005.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPlist_005.Location = New System.Drawing.Point(120, 99)
        Me.cmdPlist_005.Name = "cmdPlist_005"
        Me.cmdPlist_005.Picture = CType(resources.GetObject("cmdPlist_005.Picture"), System.Drawing.Image)
        Me.cmdPlist_005.Size = New System.Drawing.Size(24, 22)
        Me.cmdPlist_005.TabIndex = 18
        Me.cmdPlist_005.Text = "..."
        Me.cmdPlist_005.UseVisualStyleBackColor = False
        '
        'txExclColet
        '
        Me.txExclColet.Enabled = False
        Me.txExclColet.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txExclColet.Location = New System.Drawing.Point(12, 100)
        Me.txExclColet.MaxLength = 10
        Me.txExclColet.Name = "txExclColet"
        Me.txExclColet.Size = New System.Drawing.Size(105, 20)
        Me.txExclColet.TabIndex = 46
        '
        'txeDataFimRsc
        '
        Me.txeDataFimRsc.AllowPromptAsInput = False
        Me.txeDataFimRsc.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskExcludePromptAndLiterals
        Me.txeDataFimRsc.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txeDataFimRsc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txeDataFimRsc.HidePromptOnLeave = True
        Me.txeDataFimRsc.Location = New System.Drawing.Point(52, 60)
        Me.txeDataFimRsc.Name = "txeDataFimRsc"
        Me.txeDataFimRsc.ResetOnPrompt = False
        Me.txeDataFimRsc.ResetOnSpace = False
        Me.txeDataFimRsc.Size = New System.Drawing.Size(81, 20)
        Me.txeDataFimRsc.TabIndex = 17
        Me.txeDataFimRsc.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        '
        'txeDataIniRsc
        '
        Me.txeDataIniRsc.AllowPromptAsInput = False
        Me.txeDataIniRsc.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskExcludePromptAndLiterals
        Me.txeDataIniRsc.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txeDataIniRsc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txeDataIniRsc.HidePromptOnLeave = True
        Me.txeDataIniRsc.Location = New System.Drawing.Point(52, 36)
        Me.txeDataIniRsc.Name = "txeDataIniRsc"
        Me.txeDataIniRsc.ResetOnPrompt = False
        Me.txeDataIniRsc.ResetOnSpace = False
        Me.txeDataIniRsc.Size = New System.Drawing.Size(81, 20)
        Me.txeDataIniRsc.TabIndex = 16
        Me.txeDataIniRsc.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        '
        'chkResData
        '
        Me.chkResData.BackColor = System.Drawing.SystemColors.Control
        Me.chkResData.Checked = True
        Me.chkResData.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkResData.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkResData.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkResData.Location = New System.Drawing.Point(7, 16)
        Me.chkResData.Name = "chkResData"
        Me.chkResData.Size = New System.Drawing.Size(140, 16)
        Me.chkResData.TabIndex = 15
        Me.chkResData.Text = "Seleciona no intervalo"
        Me.ToolTip1.SetToolTip(Me.chkResData, "Usando  a Data de Rescisão")
        Me.chkResData.UseVisualStyleBackColor = False
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.SystemColors.Control
        Me.Label16.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label16.Location = New System.Drawing.Point(9, 84)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(110, 13)
        Me.Label16.TabIndex = 47
        Me.Label16.Text = "Identificação Seleção"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.SystemColors.Control
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label15.Location = New System.Drawing.Point(20, 63)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(29, 13)
        Me.Label15.TabIndex = 43
        Me.Label15.Text = "Final"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.SystemColors.Control
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Location = New System.Drawing.Point(15, 39)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(34, 13)
        Me.Label13.TabIndex = 41
        Me.Label13.Text = "Início"
        '
        'frFerCol
        '
        Me.frFerCol.BackColor = System.Drawing.SystemColors.Control
        Me.frFerCol.Controls.Add(Me.chkAbono)
        Me.frFerCol.Controls.Add(Me.chk13Sal)
        Me.frFerCol.Controls.Add(Me.Label10)
        Me.frFerCol.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frFerCol.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frFerCol.Location = New System.Drawing.Point(12, 132)
        Me.frFerCol.Name = "frFerCol"
        Me.frFerCol.Size = New System.Drawing.Size(133, 69)
        Me.frFerCol.TabIndex = 35
        Me.frFerCol.TabStop = False
        Me.frFerCol.Text = "Férias Coletivas"
        '
        'chkAbono
        '
        Me.chkAbono.BackColor = System.Drawing.SystemColors.Control
        Me.chkAbono.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAbono.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkAbono.Location = New System.Drawing.Point(8, 16)
        Me.chkAbono.Name = "chkAbono"
        Me.chkAbono.Size = New System.Drawing.Size(118, 16)
        Me.chkAbono.TabIndex = 10
        Me.chkAbono.Text = "Abono Pecuniário"
        Me.chkAbono.UseVisualStyleBackColor = False
        '
        'chk13Sal
        '
        Me.chk13Sal.BackColor = System.Drawing.SystemColors.Control
        Me.chk13Sal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk13Sal.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk13Sal.Location = New System.Drawing.Point(8, 48)
        Me.chk13Sal.Name = "chk13Sal"
        Me.chk13Sal.Size = New System.Drawing.Size(117, 16)
        Me.chk13Sal.TabIndex = 11
        Me.chk13Sal.Text = "Adto. 13o. Salário"
        Me.chk13Sal.UseVisualStyleBackColor = False
        '
        'Label10
        '
        Me.Label10.Appearance = VBLibrary.VB6AppearanceConstants.vb6AppFlat
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.SystemColors.Window
        Me.Label10.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Location = New System.Drawing.Point(24, 32)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(104, 13)
        Me.Label10.TabIndex = 36
        Me.Label10.Text = "(1/3 do Nro de Dias)"
        '
        'txSind
        '
        Me.txSind.Enabled = False
        Me.txSind.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txSind.Location = New System.Drawing.Point(84, 36)
        Me.txSind.MaxLength = 3
        Me.txSind.Name = "txSind"
        Me.txSind.Size = New System.Drawing.Size(51, 20)
        Me.txSind.TabIndex = 31
        '
        'txCargo
        '
        Me.txCargo.Enabled = False
        Me.txCargo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txCargo.Location = New System.Drawing.Point(84, 12)
        Me.txCargo.MaxLength = 8
        Me.txCargo.Name = "txCargo"
        Me.txCargo.Size = New System.Drawing.Size(99, 20)
        Me.txCargo.TabIndex = 30
        '
        'txLotac
        '
        Me.txLotac.Enabled = False
        Me.txLotac.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txLotac.Location = New System.Drawing.Point(84, 60)
        Me.txLotac.MaxLength = 17
        Me.txLotac.Name = "txLotac"
        Me.txLotac.Size = New System.Drawing.Size(113, 20)
        Me.txLotac.TabIndex = 29
        '
        'cmdPlist_000
        '
        Me.cmdPlist_000.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPlist_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPlist_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPlist_000.Location = New System.Drawing.Point(186, 11)
        Me.cmdPlist_000.Name = "cmdPlist_000"
        Me.cmdPlist_000.Picture = CType(resources.GetObject("cmdPlist_000.Picture"), System.Drawing.Image)
        Me.cmdPlist_000.Size = New System.Drawing.Size(24, 22)
        Me.cmdPlist_000.TabIndex = 7
        Me.cmdPlist_000.Text = "..."
        Me.cmdPlist_000.UseVisualStyleBackColor = False
        '
        'cmdPlist_001
        '
        Me.cmdPlist_001.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPlist_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPlist_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPlist_001.Location = New System.Drawing.Point(138, 35)
        Me.cmdPlist_001.Name = "cmdPlist_001"
        Me.cmdPlist_001.Picture = CType(resources.GetObject("cmdPlist_001.Picture"), System.Drawing.Image)
        Me.cmdPlist_001.Size = New System.Drawing.Size(24, 22)
        Me.cmdPlist_001.TabIndex = 8
        Me.cmdPlist_001.Text = "..."
        Me.cmdPlist_001.UseVisualStyleBackColor = False
        '
        'cmdPlist_002
        '
        Me.cmdPlist_002.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPlist_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPlist_002.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPlist_002.Location = New System.Drawing.Point(200, 59)
        Me.cmdPlist_002.Name = "cmdPlist_002"
        Me.cmdPlist_002.Picture = CType(resources.GetObject("cmdPlist_002.Picture"), System.Drawing.Image)
        Me.cmdPlist_002.Size = New System.Drawing.Size(24, 22)
        Me.cmdPlist_002.TabIndex = 9
        Me.cmdPlist_002.Text = "..."
        Me.cmdPlist_002.UseVisualStyleBackColor = False
        '
        'lblRegional
        '
        Me.lblRegional.BackColor = System.Drawing.SystemColors.Control
        Me.lblRegional.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
        Me.lblRegional.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRegional.ForeColor = System.Drawing.Color.Blue
        Me.lblRegional.Location = New System.Drawing.Point(228, 88)
        Me.lblRegional.Name = "lblRegional"
        Me.lblRegional.Size = New System.Drawing.Size(232, 13)
        Me.lblRegional.TabIndex = 91
        Me.lblRegional.Text = "Regional"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.BackColor = System.Drawing.SystemColors.Control
        Me.Label25.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label25.Location = New System.Drawing.Point(32, 87)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(49, 13)
        Me.Label25.TabIndex = 88
        Me.Label25.Text = "Regional"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.BackColor = System.Drawing.SystemColors.Control
        Me.Label23.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label23.Location = New System.Drawing.Point(242, 63)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(71, 13)
        Me.Label23.TabIndex = 69
        Me.Label23.Text = "Lotação Final"
        '
        'lblCdGrps
        '
        Me.lblCdGrps.BackColor = System.Drawing.SystemColors.Control
        Me.lblCdGrps.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
        Me.lblCdGrps.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCdGrps.ForeColor = System.Drawing.Color.Blue
        Me.lblCdGrps.Location = New System.Drawing.Point(165, 112)
        Me.lblCdGrps.Name = "lblCdGrps"
        Me.lblCdGrps.Size = New System.Drawing.Size(280, 13)
        Me.lblCdGrps.TabIndex = 63
        Me.lblCdGrps.Text = "GPS"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.SystemColors.Control
        Me.Label20.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label20.Location = New System.Drawing.Point(27, 111)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(54, 13)
        Me.Label20.TabIndex = 60
        Me.Label20.Text = "Cód. GPS"
        '
        'lblSind
        '
        Me.lblSind.BackColor = System.Drawing.SystemColors.Control
        Me.lblSind.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSind.ForeColor = System.Drawing.Color.Blue
        Me.lblSind.Location = New System.Drawing.Point(167, 40)
        Me.lblSind.Name = "lblSind"
        Me.lblSind.Size = New System.Drawing.Size(288, 13)
        Me.lblSind.TabIndex = 45
        Me.lblSind.Text = "Sindicato"
        '
        'lblCargo
        '
        Me.lblCargo.BackColor = System.Drawing.SystemColors.Control
        Me.lblCargo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCargo.ForeColor = System.Drawing.Color.Blue
        Me.lblCargo.Location = New System.Drawing.Point(214, 16)
        Me.lblCargo.Name = "lblCargo"
        Me.lblCargo.Size = New System.Drawing.Size(260, 13)
        Me.lblCargo.TabIndex = 44
        Me.lblCargo.Text = "Cargo"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(30, 39)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(51, 13)
        Me.Label1.TabIndex = 34
        Me.Label1.Text = "Sindicato"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(46, 15)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(35, 13)
        Me.Label8.TabIndex = 33
        Me.Label8.Text = "Cargo"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.SystemColors.Control
        Me.Label9.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(5, 63)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(76, 13)
        Me.Label9.TabIndex = 32
        Me.Label9.Text = "Lotação Inicial"
        '
        'SSTab1_TabPage2
        '
        Me.SSTab1_TabPage2.BackColor = System.Drawing.SystemColors.Control
        Me.SSTab1_TabPage2.Controls.Add(Me.cmdDesmEmpTodos)
        Me.SSTab1_TabPage2.Controls.Add(Me.cmdSelEmpTodos)
        Me.SSTab1_TabPage2.Controls.Add(Me.lstEmpresa)
        Me.SSTab1_TabPage2.Controls.Add(Me.Label24)
        Me.SSTab1_TabPage2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab1_TabPage2.Location = New System.Drawing.Point(4, 24)
        Me.SSTab1_TabPage2.Name = "SSTab1_TabPage2"
        Me.SSTab1_TabPage2.Size = New System.Drawing.Size(480, 313)
        Me.SSTab1_TabPage2.TabIndex = 2
        Me.SSTab1_TabPage2.Text = "Empresas"
        '
        'cmdDesmEmpTodos
        '
        Me.cmdDesmEmpTodos.BackColor = System.Drawing.SystemColors.Control
        Me.cmdDesmEmpTodos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDesmEmpTodos.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDesmEmpTodos.Location = New System.Drawing.Point(372, 248)
        Me.cmdDesmEmpTodos.Name = "cmdDesmEmpTodos"
        Me.cmdDesmEmpTodos.Size = New System.Drawing.Size(101, 21)
        Me.cmdDesmEmpTodos.TabIndex = 86
        Me.cmdDesmEmpTodos.Text = "&Desmarca Todas"
        Me.cmdDesmEmpTodos.UseVisualStyleBackColor = False
        '
        'cmdSelEmpTodos
        '
        Me.cmdSelEmpTodos.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSelEmpTodos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSelEmpTodos.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSelEmpTodos.Location = New System.Drawing.Point(260, 248)
        Me.cmdSelEmpTodos.Name = "cmdSelEmpTodos"
        Me.cmdSelEmpTodos.Size = New System.Drawing.Size(101, 21)
        Me.cmdSelEmpTodos.TabIndex = 85
        Me.cmdSelEmpTodos.Text = "&Seleciona Todas"
        Me.cmdSelEmpTodos.UseVisualStyleBackColor = False
        '
        'lstEmpresa
        '
        Me.lstEmpresa.CheckOnClick = True
        Me.lstEmpresa.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstEmpresa.ItemDataValues = "lstEmpresa\r0"
        Me.lstEmpresa.Location = New System.Drawing.Point(12, 24)
        Me.lstEmpresa.Name = "lstEmpresa"
        Me.lstEmpresa.Size = New System.Drawing.Size(461, 214)
        Me.lstEmpresa.TabIndex = 84
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.BackColor = System.Drawing.SystemColors.Control
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label24.Location = New System.Drawing.Point(9, 8)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(334, 13)
        Me.Label24.TabIndex = 87
        Me.Label24.Text = "Lista de empresa aptas para o cálculo (Com folhas criadas e abertas)."
        '
        'SSTab1_TabPage3
        '
        Me.SSTab1_TabPage3.BackColor = System.Drawing.SystemColors.Control
        Me.SSTab1_TabPage3.Controls.Add(Me.cmdSai)
        Me.SSTab1_TabPage3.Controls.Add(Me.List1)
        Me.SSTab1_TabPage3.Controls.Add(Me.Label17)
        Me.SSTab1_TabPage3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab1_TabPage3.Location = New System.Drawing.Point(4, 24)
        Me.SSTab1_TabPage3.Name = "SSTab1_TabPage3"
        Me.SSTab1_TabPage3.Size = New System.Drawing.Size(480, 313)
        Me.SSTab1_TabPage3.TabIndex = 3
        Me.SSTab1_TabPage3.Text = "Crítica"
        '
        'cmdSai
        '
        Me.cmdSai.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSai.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSai.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSai.Location = New System.Drawing.Point(396, 249)
        Me.cmdSai.Name = "cmdSai"
        Me.cmdSai.Size = New System.Drawing.Size(77, 21)
        Me.cmdSai.TabIndex = 83
        Me.cmdSai.Text = "&Sai"
        Me.cmdSai.UseVisualStyleBackColor = False
        '
        'List1
        '
        Me.List1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.List1.Location = New System.Drawing.Point(12, 28)
        Me.List1.Name = "List1"
        Me.List1.Size = New System.Drawing.Size(461, 212)
        Me.List1.TabIndex = 82
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.SystemColors.Control
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label17.Location = New System.Drawing.Point(9, 12)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(391, 13)
        Me.Label17.TabIndex = 81
        Me.Label17.Text = "As seguintes empresas não possuem parâmetros de cálculo ou estão encerradas."
        '
        'cmdCancelaCalc
        '
        Me.cmdCancelaCalc.BackColor = System.Drawing.Color.Silver
        Me.cmdCancelaCalc.Enabled = False
        Me.cmdCancelaCalc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCancelaCalc.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCancelaCalc.Location = New System.Drawing.Point(388, 511)
        Me.cmdCancelaCalc.Name = "cmdCancelaCalc"
        Me.cmdCancelaCalc.Size = New System.Drawing.Size(105, 22)
        Me.cmdCancelaCalc.TabIndex = 20
        Me.cmdCancelaCalc.Text = "Cancela Cálculo"
        Me.cmdCancelaCalc.UseVisualStyleBackColor = False
        '
        'cmdCalcula
        '
        Me.cmdCalcula.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCalcula.Enabled = False
        Me.cmdCalcula.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCalcula.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCalcula.Location = New System.Drawing.Point(248, 463)
        Me.cmdCalcula.Name = "cmdCalcula"
        Me.cmdCalcula.Size = New System.Drawing.Size(105, 22)
        Me.cmdCalcula.TabIndex = 19
        Me.cmdCalcula.TabStop = False
        Me.cmdCalcula.Text = "&Calcula"
        Me.cmdCalcula.UseVisualStyleBackColor = False
        '
        'cmdCancelaOperacao
        '
        Me.cmdCancelaOperacao.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCancelaOperacao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCancelaOperacao.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCancelaOperacao.Location = New System.Drawing.Point(388, 463)
        Me.cmdCancelaOperacao.Name = "cmdCancelaOperacao"
        Me.cmdCancelaOperacao.Size = New System.Drawing.Size(105, 22)
        Me.cmdCancelaOperacao.TabIndex = 73
        Me.cmdCancelaOperacao.Text = "Cancela Operação"
        Me.cmdCancelaOperacao.UseVisualStyleBackColor = False
        Me.cmdCancelaOperacao.Visible = False
        '
        'cmdVerifTotal
        '
        Me.cmdVerifTotal.BackColor = System.Drawing.SystemColors.Control
        Me.cmdVerifTotal.Enabled = False
        Me.cmdVerifTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdVerifTotal.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdVerifTotal.Location = New System.Drawing.Point(388, 463)
        Me.cmdVerifTotal.Name = "cmdVerifTotal"
        Me.cmdVerifTotal.Size = New System.Drawing.Size(105, 21)
        Me.cmdVerifTotal.TabIndex = 48
        Me.cmdVerifTotal.Text = "&Verifica Totalidade"
        Me.ToolTip1.SetToolTip(Me.cmdVerifTotal, "Verifica de acordo com os parâmetros, se todos os colaboradores foram calculados." & _
        "")
        Me.cmdVerifTotal.UseVisualStyleBackColor = False
        '
        'lblTick
        '
        Me.lblTick.BackColor = System.Drawing.SystemColors.Control
        Me.lblTick.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTick.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTick.Location = New System.Drawing.Point(100, 462)
        Me.lblTick.Name = "lblTick"
        Me.lblTick.Size = New System.Drawing.Size(21, 17)
        Me.lblTick.TabIndex = 75
        Me.lblTick.Text = "1"
        '
        'VB6Label2
        '
        Me.VB6Label2.BackColor = System.Drawing.SystemColors.Control
        Me.VB6Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VB6Label2.ForeColor = System.Drawing.Color.Blue
        Me.VB6Label2.Location = New System.Drawing.Point(7, 34)
        Me.VB6Label2.Name = "VB6Label2"
        Me.VB6Label2.Size = New System.Drawing.Size(447, 58)
        Me.VB6Label2.TabIndex = 43
        Me.VB6Label2.Text = resources.GetString("VB6Label2.Text")
        '
        'f77DialogoCalculoSelEmp
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BorderStyle = VBLibrary.VBRUN.FormBorderStyleConstants.vbFixedSingle
        Me.ClientSize = New System.Drawing.Size(505, 551)
        Me.Controls.Add(Me.stBar)
        Me.Controls.Add(Me.CRTBAR1)
        Me.Controls.Add(Me.Picture1)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.Slider1)
        Me.Controls.Add(Me.SSTab1)
        Me.Controls.Add(Me.cmdCancelaCalc)
        Me.Controls.Add(Me.cmdCalcula)
        Me.Controls.Add(Me.cmdCancelaOperacao)
        Me.Controls.Add(Me.cmdVerifTotal)
        Me.Controls.Add(Me.lblTick)
        Me.Controls.Add(Me.stBar_Control)
        Me.HelpContextID = 60200015
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(111, 97)
        Me.MaxButton = False
        Me.MDIChild = True
        Me.Name = "f77DialogoCalculoSelEmp"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Seleção de Cálculo"
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        CType(Me.Slider1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Picture1.ResumeLayout(False)
        Me.Picture1.PerformLayout()
        CType(Me.stBar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.stBar_Control.ResumeLayout(False)
        Me.stBar_Control.PerformLayout()
        CType(Me.SSTab1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SSTab1.ResumeLayout(False)
        Me.SSTab1_TabPage0.ResumeLayout(False)
        Me.SSTab1_TabPage0.PerformLayout()
        CType(Me.SSTab2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SSTab2.ResumeLayout(False)
        Me.SSTab7_TabPage0.ResumeLayout(False)
        Me.SSTab7_TabPage0.PerformLayout()
        Me.SSTab7_TabPage1.ResumeLayout(False)
        Me.SSTab7_TabPage1.PerformLayout()
        Me.frProcessamento.ResumeLayout(False)
        Me.frProcessamento.PerformLayout()
        CType(Me.PL1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SSTab1_TabPage1.ResumeLayout(False)
        Me.SSTab1_TabPage1.PerformLayout()
        Me.frFerRestr.ResumeLayout(False)
        Me.frFerRestr.PerformLayout()
        Me.frFerias.ResumeLayout(False)
        Me.frFerias.PerformLayout()
        Me.frRescisao.ResumeLayout(False)
        Me.frRescisao.PerformLayout()
        Me.frFerCol.ResumeLayout(False)
        Me.frFerCol.PerformLayout()
        Me.SSTab1_TabPage2.ResumeLayout(False)
        Me.SSTab1_TabPage2.PerformLayout()
        Me.SSTab1_TabPage3.ResumeLayout(False)
        Me.SSTab1_TabPage3.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region 

End Class
