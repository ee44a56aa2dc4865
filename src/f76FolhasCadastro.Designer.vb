<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f76FolhasCadastro
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponents()
		AddHandler CRTBAR1.Clicado, AddressOf CRTBAR1_Clicado
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		Try
			If Disposing AndAlso components IsNot Nothing Then
				components.Dispose()
			End If
		Finally
			MyBase.Dispose(Disposing)
		End Try
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public WithEvents frEdicao3 As VBLibrary.VB6Frame
	Public WithEvents txTipoBenPrev As VBLibrary.VB6TextBox
	Public WithEvents cmdPLst_000 As VBLibrary.VB6CommandButton
	Public WithEvents cbRegPrev As VBLibrary.VB6ComboBox
	Public WithEvents Label2 As VBLibrary.VB6Label
	Public WithEvents lblTipoBenPrev As VBLibrary.VB6Label
	Public WithEvents Label1 As VBLibrary.VB6Label
	Public WithEvents frEdicao2 As VBLibrary.VB6Frame
	Public WithEvents cbTpFol As VBLibrary.VB6ComboBox
	Public WithEvents txNmRotina As VBLibrary.VB6TextBox
	Public WithEvents txDenom As VBLibrary.VB6TextBox
	Public WithEvents chkFolhaConsolidadora As VBLibrary.VB6CheckBox
	Public WithEvents chkDesabilitada As VBLibrary.VB6CheckBox
	Public WithEvents cbESTpFolESocial As VBLibrary.VB6ComboBox
	Public WithEvents txeTpFolha As VBLibrary.VB6MaskEdBox
	Public WithEvents Label12 As VBLibrary.VB6Label
	Public WithEvents Label11 As VBLibrary.VB6Label
	Public WithEvents Label5 As VBLibrary.VB6Label
	Public WithEvents Label3 As VBLibrary.VB6Label
	Public WithEvents Label10 As VBLibrary.VB6Label
	Public WithEvents frEdicao As VBLibrary.VB6Frame
	Public WithEvents chkProcGer_004 As VBLibrary.VB6CheckBox
	Public WithEvents chkProcGer_003 As VBLibrary.VB6CheckBox
	Public WithEvents chkProcGer_002 As VBLibrary.VB6CheckBox
	Public WithEvents chkProcGer_001 As VBLibrary.VB6CheckBox
	Public WithEvents chkProcGer_000 As VBLibrary.VB6CheckBox
	Public WithEvents Picture1 As VBLibrary.VB6PictureBox
	Public WithEvents Label8 As VBLibrary.VB6Label
	Public WithEvents Label9 As VBLibrary.VB6Label
	Public WithEvents TWFolhas As VBLibrary.VB6TreeView
	Public WithEvents cmdRubricas As VBLibrary.VB6CommandButton
	Public WithEvents cmdAprop As VBLibrary.VB6CommandButton
	Public WithEvents cmdVinculo As VBLibrary.VB6CommandButton
	Public WithEvents CRTBAR1 As CRToolBar80.CRTBAR
	Public WithEvents PL1 As CRPLst80.PL
    Public WithEvents Label4 As VBLibrary.VB6Label
	Public cmdPLst As VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)
	Public chkProcGer As VBLibrary.VB6ControlArray(Of VBLibrary.VB6CheckBox)
    Public WithEvents frEdicao4 As VBLibrary.VB6Frame
    Public WithEvents chkFolhaBeneficios As VBLibrary.VB6CheckBox
    Public WithEvents txCodManad As VBLibrary.VB6TextBox
    Public WithEvents chkNaoEmiteRecibo As VBLibrary.VB6CheckBox
    Public WithEvents chkImpLiqZero As VBLibrary.VB6CheckBox
    Public WithEvents chkImpPrDeLiqZero As VBLibrary.VB6CheckBox
    Public WithEvents chkPartResc As VBLibrary.VB6CheckBox
    Public WithEvents chkFolhaAutonomos As VBLibrary.VB6CheckBox
    Public WithEvents Label6 As VBLibrary.VB6Label
    Public WithEvents Label7 As VBLibrary.VB6Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f76FolhasCadastro))
        Me.frEdicao3 = New VBLibrary.VB6Frame()
        Me.txTipoBenPrev = New VBLibrary.VB6TextBox()
        Me.cmdPLst_000 = New VBLibrary.VB6CommandButton()
        Me.cbRegPrev = New VBLibrary.VB6ComboBox()
        Me.Label2 = New VBLibrary.VB6Label()
        Me.lblTipoBenPrev = New VBLibrary.VB6Label()
        Me.Label1 = New VBLibrary.VB6Label()
        Me.frEdicao2 = New VBLibrary.VB6Frame()
        Me.cbTpFol = New VBLibrary.VB6ComboBox()
        Me.txNmRotina = New VBLibrary.VB6TextBox()
        Me.txDenom = New VBLibrary.VB6TextBox()
        Me.chkFolhaConsolidadora = New VBLibrary.VB6CheckBox()
        Me.chkDesabilitada = New VBLibrary.VB6CheckBox()
        Me.cbESTpFolESocial = New VBLibrary.VB6ComboBox()
        Me.txeTpFolha = New VBLibrary.VB6MaskEdBox()
        Me.Label12 = New VBLibrary.VB6Label()
        Me.Label11 = New VBLibrary.VB6Label()
        Me.Label5 = New VBLibrary.VB6Label()
        Me.Label3 = New VBLibrary.VB6Label()
        Me.Label10 = New VBLibrary.VB6Label()
        Me.frEdicao = New VBLibrary.VB6Frame()
        Me.chkProcGer_004 = New VBLibrary.VB6CheckBox()
        Me.chkProcGer_003 = New VBLibrary.VB6CheckBox()
        Me.chkProcGer_002 = New VBLibrary.VB6CheckBox()
        Me.chkProcGer_001 = New VBLibrary.VB6CheckBox()
        Me.chkProcGer_000 = New VBLibrary.VB6CheckBox()
        Me.Picture1 = New VBLibrary.VB6PictureBox()
        Me.Label8 = New VBLibrary.VB6Label()
        Me.Label9 = New VBLibrary.VB6Label()
        Me.TWFolhas = New VBLibrary.VB6TreeView()
        Me.cmdRubricas = New VBLibrary.VB6CommandButton()
        Me.cmdAprop = New VBLibrary.VB6CommandButton()
        Me.cmdVinculo = New VBLibrary.VB6CommandButton()
        Me.CRTBAR1 = New CRToolBar80.CRTBAR()
        Me.PL1 = New CRPLst80.PL()
        Me.Label4 = New VBLibrary.VB6Label()
        Me.frEdicao4 = New VBLibrary.VB6Frame()
        Me.chkFolhaBeneficios = New VBLibrary.VB6CheckBox()
        Me.txCodManad = New VBLibrary.VB6TextBox()
        Me.chkNaoEmiteRecibo = New VBLibrary.VB6CheckBox()
        Me.chkImpLiqZero = New VBLibrary.VB6CheckBox()
        Me.chkImpPrDeLiqZero = New VBLibrary.VB6CheckBox()
        Me.chkPartResc = New VBLibrary.VB6CheckBox()
        Me.chkFolhaAutonomos = New VBLibrary.VB6CheckBox()
        Me.Label6 = New VBLibrary.VB6Label()
        Me.Label7 = New VBLibrary.VB6Label()
        Me.frEdicao3.SuspendLayout
        Me.frEdicao2.SuspendLayout
        Me.frEdicao.SuspendLayout
        CType(Me.Picture1,System.ComponentModel.ISupportInitialize).BeginInit
        Me.Picture1.SuspendLayout
        CType(Me.CRTBAR1,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.PL1,System.ComponentModel.ISupportInitialize).BeginInit
        Me.frEdicao4.SuspendLayout
        Me.SuspendLayout
        '
        'frEdicao3
        '
        Me.frEdicao3.BackColor = System.Drawing.SystemColors.Control
        Me.frEdicao3.Controls.Add(Me.txTipoBenPrev)
        Me.frEdicao3.Controls.Add(Me.cmdPLst_000)
        Me.frEdicao3.Controls.Add(Me.cbRegPrev)
        Me.frEdicao3.Controls.Add(Me.Label2)
        Me.frEdicao3.Controls.Add(Me.lblTipoBenPrev)
        Me.frEdicao3.Controls.Add(Me.Label1)
        Me.frEdicao3.Enabled = false
        Me.frEdicao3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.frEdicao3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frEdicao3.Location = New System.Drawing.Point(504, 360)
        Me.frEdicao3.Name = "frEdicao3"
        Me.frEdicao3.Size = New System.Drawing.Size(405, 152)
        Me.frEdicao3.TabIndex = 37
        Me.frEdicao3.TabStop = false
        Me.frEdicao3.Text = "<>"
        '
        'txTipoBenPrev
        '
        Me.txTipoBenPrev.Enabled = false
        Me.txTipoBenPrev.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txTipoBenPrev.Location = New System.Drawing.Point(78, 44)
        Me.txTipoBenPrev.MaxLength = 4
        Me.txTipoBenPrev.Name = "txTipoBenPrev"
        Me.txTipoBenPrev.Size = New System.Drawing.Size(37, 20)
        Me.txTipoBenPrev.TabIndex = 41
        Me.txTipoBenPrev.TabStop = false
        '
        'cmdPLst_000
        '
        Me.cmdPLst_000.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPLst_000.DisabledPicture = CType(resources.GetObject("cmdPLst_000.DisabledPicture"),System.Drawing.Image)
        Me.cmdPLst_000.Enabled = false
        Me.cmdPLst_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.cmdPLst_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPLst_000.Location = New System.Drawing.Point(118, 43)
        Me.cmdPLst_000.Name = "cmdPLst_000"
        Me.cmdPLst_000.Picture = CType(resources.GetObject("cmdPLst_000.Picture"),System.Drawing.Image)
        Me.cmdPLst_000.Size = New System.Drawing.Size(24, 22)
        Me.cmdPLst_000.TabIndex = 40
        Me.cmdPLst_000.Text = "..."
        Me.cmdPLst_000.UseVisualStyleBackColor = false
        '
        'cbRegPrev
        '
        Me.cbRegPrev.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbRegPrev.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbRegPrev.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.cbRegPrev.HelpContextID = 625110
        Me.cbRegPrev.Location = New System.Drawing.Point(120, 16)
        Me.cbRegPrev.Name = "cbRegPrev"
        Me.cbRegPrev.Size = New System.Drawing.Size(277, 21)
        Me.cbRegPrev.Style = VBLibrary.VBRUN.ComboBoxConstants.vbComboDropDownList
        Me.cbRegPrev.TabIndex = 38
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(-1, 42)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(78, 29)
        Me.Label2.TabIndex = 43
        Me.Label2.Text = "Tipo Benefício Previdenciário"
        '
        'lblTipoBenPrev
        '
        Me.lblTipoBenPrev.BackColor = System.Drawing.SystemColors.Control
        Me.lblTipoBenPrev.BorderStyle = VBLibrary.VB6BorderStyleConstants.FixedSingle
        Me.lblTipoBenPrev.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.lblTipoBenPrev.ForeColor = System.Drawing.Color.Blue
        Me.lblTipoBenPrev.Location = New System.Drawing.Point(144, 44)
        Me.lblTipoBenPrev.Name = "lblTipoBenPrev"
        Me.lblTipoBenPrev.Size = New System.Drawing.Size(249, 98)
        Me.lblTipoBenPrev.TabIndex = 42
        Me.lblTipoBenPrev.Text = "Tipo Beneficio Previdenciário"
        '
        'Label1
        '
        Me.Label1.Appearance = VBLibrary.VB6AppearanceConstants.Flat
        Me.Label1.AutoSize = true
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label1.Location = New System.Drawing.Point(6, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(113, 13)
        Me.Label1.TabIndex = 39
        Me.Label1.Text = "Regime Previdenciário"
        '
        'frEdicao2
        '
        Me.frEdicao2.BackColor = System.Drawing.SystemColors.Control
        Me.frEdicao2.Controls.Add(Me.cbTpFol)
        Me.frEdicao2.Controls.Add(Me.txNmRotina)
        Me.frEdicao2.Controls.Add(Me.txDenom)
        Me.frEdicao2.Controls.Add(Me.chkFolhaConsolidadora)
        Me.frEdicao2.Controls.Add(Me.chkDesabilitada)
        Me.frEdicao2.Controls.Add(Me.cbESTpFolESocial)
        Me.frEdicao2.Controls.Add(Me.txeTpFolha)
        Me.frEdicao2.Controls.Add(Me.Label12)
        Me.frEdicao2.Controls.Add(Me.Label11)
        Me.frEdicao2.Controls.Add(Me.Label5)
        Me.frEdicao2.Controls.Add(Me.Label3)
        Me.frEdicao2.Controls.Add(Me.Label10)
        Me.frEdicao2.Enabled = false
        Me.frEdicao2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.frEdicao2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frEdicao2.Location = New System.Drawing.Point(504, 84)
        Me.frEdicao2.Name = "frEdicao2"
        Me.frEdicao2.Size = New System.Drawing.Size(405, 199)
        Me.frEdicao2.TabIndex = 15
        Me.frEdicao2.TabStop = false
        Me.frEdicao2.Text = "<>"
        '
        'cbTpFol
        '
        Me.cbTpFol.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbTpFol.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbTpFol.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.cbTpFol.HelpContextID = 625110
        Me.cbTpFol.Location = New System.Drawing.Point(12, 148)
        Me.cbTpFol.Name = "cbTpFol"
        Me.cbTpFol.Size = New System.Drawing.Size(121, 21)
        Me.cbTpFol.Style = VBLibrary.VBRUN.ComboBoxConstants.vbComboDropDownList
        Me.cbTpFol.TabIndex = 21
        '
        'txNmRotina
        '
        Me.txNmRotina.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txNmRotina.HelpContextID = 625105
        Me.txNmRotina.Location = New System.Drawing.Point(12, 108)
        Me.txNmRotina.MaxLength = 70
        Me.txNmRotina.Name = "txNmRotina"
        Me.txNmRotina.Size = New System.Drawing.Size(381, 20)
        Me.txNmRotina.TabIndex = 20
        '
        'txDenom
        '
        Me.txDenom.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txDenom.HelpContextID = 625105
        Me.txDenom.Location = New System.Drawing.Point(12, 72)
        Me.txDenom.MaxLength = 70
        Me.txDenom.Name = "txDenom"
        Me.txDenom.Size = New System.Drawing.Size(381, 20)
        Me.txDenom.TabIndex = 19
        '
        'chkFolhaConsolidadora
        '
        Me.chkFolhaConsolidadora.BackColor = System.Drawing.SystemColors.Control
        Me.chkFolhaConsolidadora.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.chkFolhaConsolidadora.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkFolhaConsolidadora.Location = New System.Drawing.Point(12, 176)
        Me.chkFolhaConsolidadora.Name = "chkFolhaConsolidadora"
        Me.chkFolhaConsolidadora.Size = New System.Drawing.Size(130, 17)
        Me.chkFolhaConsolidadora.TabIndex = 18
        Me.chkFolhaConsolidadora.Text = "Folha Consolidadora"
        Me.chkFolhaConsolidadora.UseVisualStyleBackColor = false
        '
        'chkDesabilitada
        '
        Me.chkDesabilitada.BackColor = System.Drawing.SystemColors.Control
        Me.chkDesabilitada.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.chkDesabilitada.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDesabilitada.Location = New System.Drawing.Point(148, 176)
        Me.chkDesabilitada.Name = "chkDesabilitada"
        Me.chkDesabilitada.Size = New System.Drawing.Size(169, 17)
        Me.chkDesabilitada.TabIndex = 17
        Me.chkDesabilitada.Text = "Folha Desabilitada"
        Me.chkDesabilitada.UseVisualStyleBackColor = false
        '
        'cbESTpFolESocial
        '
        Me.cbESTpFolESocial.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbESTpFolESocial.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbESTpFolESocial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.cbESTpFolESocial.HelpContextID = 625110
        Me.cbESTpFolESocial.Location = New System.Drawing.Point(148, 148)
        Me.cbESTpFolESocial.Name = "cbESTpFolESocial"
        Me.cbESTpFolESocial.Size = New System.Drawing.Size(245, 21)
        Me.cbESTpFolESocial.Style = VBLibrary.VBRUN.ComboBoxConstants.vbComboDropDownList
        Me.cbESTpFolESocial.TabIndex = 16
        '
        'txeTpFolha
        '
        Me.txeTpFolha.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskExcludeLiterals
        Me.txeTpFolha.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txeTpFolha.Enabled = false
        Me.txeTpFolha.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txeTpFolha.HidePromptOnLeave = true
        Me.txeTpFolha.Location = New System.Drawing.Point(12, 32)
        Me.txeTpFolha.Mask = "##\.##"
        Me.txeTpFolha.Name = "txeTpFolha"
        Me.txeTpFolha.ResetOnPrompt = false
        Me.txeTpFolha.ResetOnSpace = false
        Me.txeTpFolha.Size = New System.Drawing.Size(57, 20)
        Me.txeTpFolha.TabIndex = 22
        Me.txeTpFolha.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'Label12
        '
        Me.Label12.Appearance = VBLibrary.VB6AppearanceConstants.Flat
        Me.Label12.AutoSize = true
        Me.Label12.BackColor = System.Drawing.SystemColors.Control
        Me.Label12.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label12.Location = New System.Drawing.Point(8, 131)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(72, 13)
        Me.Label12.TabIndex = 27
        Me.Label12.Text = "Tipo de Folha"
        '
        'Label11
        '
        Me.Label11.AutoSize = true
        Me.Label11.BackColor = System.Drawing.SystemColors.Control
        Me.Label11.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(9, 92)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(88, 13)
        Me.Label11.TabIndex = 26
        Me.Label11.Text = "Nome específico"
        '
        'Label5
        '
        Me.Label5.AutoSize = true
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(9, 56)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(73, 13)
        Me.Label5.TabIndex = 25
        Me.Label5.Text = "Denominação"
        '
        'Label3
        '
        Me.Label3.AutoSize = true
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(9, 15)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(73, 13)
        Me.Label3.TabIndex = 24
        Me.Label3.Text = "Cód. da Folha"
        '
        'Label10
        '
        Me.Label10.Appearance = VBLibrary.VB6AppearanceConstants.Flat
        Me.Label10.AutoSize = true
        Me.Label10.BackColor = System.Drawing.SystemColors.Control
        Me.Label10.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label10.Location = New System.Drawing.Point(145, 131)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(110, 13)
        Me.Label10.TabIndex = 23
        Me.Label10.Text = "Tipo de Folha eSocial"
        '
        'frEdicao
        '
        Me.frEdicao.BackColor = System.Drawing.SystemColors.Control
        Me.frEdicao.Controls.Add(Me.chkProcGer_004)
        Me.frEdicao.Controls.Add(Me.chkProcGer_003)
        Me.frEdicao.Controls.Add(Me.chkProcGer_002)
        Me.frEdicao.Controls.Add(Me.chkProcGer_001)
        Me.frEdicao.Controls.Add(Me.chkProcGer_000)
        Me.frEdicao.Enabled = false
        Me.frEdicao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.frEdicao.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frEdicao.Location = New System.Drawing.Point(504, 288)
        Me.frEdicao.Name = "frEdicao"
        Me.frEdicao.Size = New System.Drawing.Size(405, 67)
        Me.frEdicao.TabIndex = 8
        Me.frEdicao.TabStop = false
        Me.frEdicao.Text = "<>"
        '
        'chkProcGer_004
        '
        Me.chkProcGer_004.BackColor = System.Drawing.SystemColors.Control
        Me.chkProcGer_004.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.chkProcGer_004.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkProcGer_004.Location = New System.Drawing.Point(160, 40)
        Me.chkProcGer_004.Name = "chkProcGer_004"
        Me.chkProcGer_004.Size = New System.Drawing.Size(129, 21)
        Me.chkProcGer_004.TabIndex = 14
        Me.chkProcGer_004.Text = "Integra Rateio"
        Me.ToolTip1.SetToolTip(Me.chkProcGer_004, "Informa se a folha integra a Guia da Previdência Social - GPS")
        Me.chkProcGer_004.UseVisualStyleBackColor = false
        '
        'chkProcGer_003
        '
        Me.chkProcGer_003.BackColor = System.Drawing.SystemColors.Control
        Me.chkProcGer_003.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.chkProcGer_003.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkProcGer_003.Location = New System.Drawing.Point(12, 40)
        Me.chkProcGer_003.Name = "chkProcGer_003"
        Me.chkProcGer_003.Size = New System.Drawing.Size(142, 17)
        Me.chkProcGer_003.TabIndex = 13
        Me.chkProcGer_003.Text = "Integra Contabilização"
        Me.ToolTip1.SetToolTip(Me.chkProcGer_003, "Informa se a folha integra a contabilização.")
        Me.chkProcGer_003.UseVisualStyleBackColor = false
        '
        'chkProcGer_002
        '
        Me.chkProcGer_002.BackColor = System.Drawing.SystemColors.Control
        Me.chkProcGer_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.chkProcGer_002.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkProcGer_002.Location = New System.Drawing.Point(304, 20)
        Me.chkProcGer_002.Name = "chkProcGer_002"
        Me.chkProcGer_002.Size = New System.Drawing.Size(97, 17)
        Me.chkProcGer_002.TabIndex = 12
        Me.chkProcGer_002.Text = "Integra DARF"
        Me.ToolTip1.SetToolTip(Me.chkProcGer_002, "Informa se a folha integra a DARF.")
        Me.chkProcGer_002.UseVisualStyleBackColor = false
        '
        'chkProcGer_001
        '
        Me.chkProcGer_001.BackColor = System.Drawing.SystemColors.Control
        Me.chkProcGer_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.chkProcGer_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkProcGer_001.Location = New System.Drawing.Point(160, 20)
        Me.chkProcGer_001.Name = "chkProcGer_001"
        Me.chkProcGer_001.Size = New System.Drawing.Size(131, 17)
        Me.chkProcGer_001.TabIndex = 11
        Me.chkProcGer_001.Text = "Integra GPS"
        Me.ToolTip1.SetToolTip(Me.chkProcGer_001, "Informa se a folha integra a Guia da Previdência Social - GPS")
        Me.chkProcGer_001.UseVisualStyleBackColor = false
        '
        'chkProcGer_000
        '
        Me.chkProcGer_000.BackColor = System.Drawing.SystemColors.Control
        Me.chkProcGer_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.chkProcGer_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkProcGer_000.Location = New System.Drawing.Point(12, 20)
        Me.chkProcGer_000.Name = "chkProcGer_000"
        Me.chkProcGer_000.Size = New System.Drawing.Size(132, 17)
        Me.chkProcGer_000.TabIndex = 10
        Me.chkProcGer_000.Text = "Integra Sefip"
        Me.ToolTip1.SetToolTip(Me.chkProcGer_000, "Informa se a folha integra a SEFIP.")
        Me.chkProcGer_000.UseVisualStyleBackColor = false
        '
        'Picture1
        '
        Me.Picture1.BackColor = System.Drawing.SystemColors.Window
        Me.Picture1.BorderStyle = VBLibrary.VB6BorderStyleConstants.FixedSingle
        Me.Picture1.Controls.Add(Me.Label8)
        Me.Picture1.Controls.Add(Me.Label9)
        Me.Picture1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Picture1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Picture1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Picture1.Location = New System.Drawing.Point(0, 0)
        Me.Picture1.Name = "Picture1"
        Me.Picture1.Size = New System.Drawing.Size(914, 49)
        Me.Picture1.TabIndex = 5
        '
        'Label8
        '
        Me.Label8.AutoSize = true
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(12, 8)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(214, 13)
        Me.Label8.TabIndex = 7
        Me.Label8.Text = "Cadastro de Folhas e Procedimentos"
        '
        'Label9
        '
        Me.Label9.AutoSize = true
        Me.Label9.BackColor = System.Drawing.SystemColors.Control
        Me.Label9.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(36, 28)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(342, 13)
        Me.Label9.TabIndex = 6
        Me.Label9.Text = "Cadastro dos diversos tipos de Folhas de Pagamento e Procedimentos."
        '
        'TWFolhas
        '
        Me.TWFolhas.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.TWFolhas.Indent = 38
        Me.TWFolhas.LabelEdit = VBLibrary.MSComctlLib.LabelEditConstants.tvwAutomatic
        Me.TWFolhas.Location = New System.Drawing.Point(8, 91)
        Me.TWFolhas.Name = "TWFolhas"
        Me.TWFolhas.ShowRootLines = false
        Me.TWFolhas.Size = New System.Drawing.Size(489, 285)
        Me.TWFolhas.TabIndex = 0
        '
        'cmdRubricas
        '
        Me.cmdRubricas.BackColor = System.Drawing.SystemColors.Control
        Me.cmdRubricas.Enabled = false
        Me.cmdRubricas.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.cmdRubricas.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdRubricas.HelpContextID = 625125
        Me.cmdRubricas.Location = New System.Drawing.Point(664, 518)
        Me.cmdRubricas.Name = "cmdRubricas"
        Me.cmdRubricas.Size = New System.Drawing.Size(73, 22)
        Me.cmdRubricas.TabIndex = 2
        Me.cmdRubricas.Text = "&Rubricas"
        Me.cmdRubricas.UseVisualStyleBackColor = false
        '
        'cmdAprop
        '
        Me.cmdAprop.BackColor = System.Drawing.SystemColors.Control
        Me.cmdAprop.Enabled = false
        Me.cmdAprop.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.cmdAprop.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdAprop.HelpContextID = 625115
        Me.cmdAprop.Location = New System.Drawing.Point(748, 518)
        Me.cmdAprop.Name = "cmdAprop"
        Me.cmdAprop.Size = New System.Drawing.Size(73, 22)
        Me.cmdAprop.TabIndex = 3
        Me.cmdAprop.Text = "&Apropria"
        Me.cmdAprop.UseVisualStyleBackColor = false
        '
        'cmdVinculo
        '
        Me.cmdVinculo.BackColor = System.Drawing.SystemColors.Control
        Me.cmdVinculo.Enabled = false
        Me.cmdVinculo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.cmdVinculo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdVinculo.HelpContextID = 625120
        Me.cmdVinculo.Location = New System.Drawing.Point(832, 518)
        Me.cmdVinculo.Name = "cmdVinculo"
        Me.cmdVinculo.Size = New System.Drawing.Size(73, 22)
        Me.cmdVinculo.TabIndex = 4
        Me.cmdVinculo.Text = "Ví&nculos"
        Me.cmdVinculo.UseVisualStyleBackColor = false
        '
        'CRTBAR1
        '
        Me.CRTBAR1.Align = VBLibrary.VBRUN.AlignConstants.vbAlignTop
        Me.CRTBAR1.BackColor = System.Drawing.SystemColors.Control
        Me.CRTBAR1.Dock = System.Windows.Forms.DockStyle.Top
        Me.CRTBAR1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.CRTBAR1.Location = New System.Drawing.Point(0, 49)
        Me.CRTBAR1.Name = "CRTBAR1"
        Me.CRTBAR1.Size = New System.Drawing.Size(914, 39)
        Me.CRTBAR1.TabIndex = 1
        '
        'PL1
        '
        Me.PL1.BackColor = System.Drawing.SystemColors.Control
        Me.PL1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.PL1.InvisibleAtRuntime = true
        Me.PL1.KeyPreview = true
        Me.PL1.Location = New System.Drawing.Point(560, 480)
        Me.PL1.Name = "PL1"
        Me.PL1.Size = New System.Drawing.Size(22, 22)
        Me.PL1.TabIndex = 38
        '
        'Label4
        '
        Me.Label4.Appearance = VBLibrary.VB6AppearanceConstants.Flat
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Blue
        Me.Label4.Location = New System.Drawing.Point(8, 543)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(901, 36)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = resources.GetString("Label4.Text")
        '
        'frEdicao4
        '
        Me.frEdicao4.BackColor = System.Drawing.SystemColors.Control
        Me.frEdicao4.Controls.Add(Me.chkFolhaBeneficios)
        Me.frEdicao4.Controls.Add(Me.txCodManad)
        Me.frEdicao4.Controls.Add(Me.chkNaoEmiteRecibo)
        Me.frEdicao4.Controls.Add(Me.chkImpLiqZero)
        Me.frEdicao4.Controls.Add(Me.chkImpPrDeLiqZero)
        Me.frEdicao4.Controls.Add(Me.chkPartResc)
        Me.frEdicao4.Controls.Add(Me.chkFolhaAutonomos)
        Me.frEdicao4.Controls.Add(Me.Label6)
        Me.frEdicao4.Controls.Add(Me.Label7)
        Me.frEdicao4.Enabled = false
        Me.frEdicao4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.frEdicao4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frEdicao4.Location = New System.Drawing.Point(8, 385)
        Me.frEdicao4.Name = "frEdicao4"
        Me.frEdicao4.Size = New System.Drawing.Size(489, 123)
        Me.frEdicao4.TabIndex = 39
        Me.frEdicao4.TabStop = false
        Me.frEdicao4.Text = "<>"
        '
        'chkFolhaBeneficios
        '
        Me.chkFolhaBeneficios.BackColor = System.Drawing.SystemColors.Control
        Me.chkFolhaBeneficios.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.chkFolhaBeneficios.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkFolhaBeneficios.Location = New System.Drawing.Point(12, 84)
        Me.chkFolhaBeneficios.Name = "chkFolhaBeneficios"
        Me.chkFolhaBeneficios.Size = New System.Drawing.Size(156, 17)
        Me.chkFolhaBeneficios.TabIndex = 44
        Me.chkFolhaBeneficios.Text = "Folha de Benefícios"
        Me.ToolTip1.SetToolTip(Me.chkFolhaBeneficios, "Identifica uma folha de benefícios.")
        Me.chkFolhaBeneficios.UseVisualStyleBackColor = false
        '
        'txCodManad
        '
        Me.txCodManad.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txCodManad.HelpContextID = 625105
        Me.txCodManad.Location = New System.Drawing.Point(260, 96)
        Me.txCodManad.MaxLength = 1
        Me.txCodManad.Name = "txCodManad"
        Me.txCodManad.Size = New System.Drawing.Size(26, 20)
        Me.txCodManad.TabIndex = 34
        '
        'chkNaoEmiteRecibo
        '
        Me.chkNaoEmiteRecibo.BackColor = System.Drawing.SystemColors.Control
        Me.chkNaoEmiteRecibo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.chkNaoEmiteRecibo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkNaoEmiteRecibo.Location = New System.Drawing.Point(12, 68)
        Me.chkNaoEmiteRecibo.Name = "chkNaoEmiteRecibo"
        Me.chkNaoEmiteRecibo.Size = New System.Drawing.Size(172, 17)
        Me.chkNaoEmiteRecibo.TabIndex = 33
        Me.chkNaoEmiteRecibo.Text = "Não emite recibo Portal"
        Me.ToolTip1.SetToolTip(Me.chkNaoEmiteRecibo, "As folhas assinaladas não são disponibilizadas no Portal Web Mitadex para a emiss" &
        "ão de recibos de pagamento.")
        Me.chkNaoEmiteRecibo.UseVisualStyleBackColor = false
        '
        'chkImpLiqZero
        '
        Me.chkImpLiqZero.BackColor = System.Drawing.SystemColors.Control
        Me.chkImpLiqZero.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.chkImpLiqZero.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkImpLiqZero.Location = New System.Drawing.Point(12, 36)
        Me.chkImpLiqZero.Name = "chkImpLiqZero"
        Me.chkImpLiqZero.Size = New System.Drawing.Size(336, 17)
        Me.chkImpLiqZero.TabIndex = 32
        Me.chkImpLiqZero.Text = "Não imprime recibo de pagamento com líquido zerado."
        Me.chkImpLiqZero.UseVisualStyleBackColor = false
        '
        'chkImpPrDeLiqZero
        '
        Me.chkImpPrDeLiqZero.BackColor = System.Drawing.SystemColors.Control
        Me.chkImpPrDeLiqZero.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.chkImpPrDeLiqZero.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkImpPrDeLiqZero.Location = New System.Drawing.Point(12, 52)
        Me.chkImpPrDeLiqZero.Name = "chkImpPrDeLiqZero"
        Me.chkImpPrDeLiqZero.Size = New System.Drawing.Size(380, 17)
        Me.chkImpPrDeLiqZero.TabIndex = 31
        Me.chkImpPrDeLiqZero.Text = "Não imprime recibo sem proventos/descontos e com líquido zerado."
        Me.chkImpPrDeLiqZero.UseVisualStyleBackColor = false
        '
        'chkPartResc
        '
        Me.chkPartResc.BackColor = System.Drawing.SystemColors.Control
        Me.chkPartResc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.chkPartResc.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkPartResc.Location = New System.Drawing.Point(12, 20)
        Me.chkPartResc.Name = "chkPartResc"
        Me.chkPartResc.Size = New System.Drawing.Size(467, 17)
        Me.chkPartResc.TabIndex = 30
        Me.chkPartResc.Text = "Admite a participação de colaboradores rescindidos habilitados na Seleção de Resc"& _ 
    "isão."
        Me.ToolTip1.SetToolTip(Me.chkPartResc, resources.GetString("chkPartResc.ToolTip"))
        Me.chkPartResc.UseVisualStyleBackColor = false
        '
        'chkFolhaAutonomos
        '
        Me.chkFolhaAutonomos.BackColor = System.Drawing.SystemColors.Control
        Me.chkFolhaAutonomos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.chkFolhaAutonomos.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkFolhaAutonomos.Location = New System.Drawing.Point(12, 100)
        Me.chkFolhaAutonomos.Name = "chkFolhaAutonomos"
        Me.chkFolhaAutonomos.Size = New System.Drawing.Size(156, 17)
        Me.chkFolhaAutonomos.TabIndex = 29
        Me.chkFolhaAutonomos.Text = "Folha de Autônomos"
        Me.ToolTip1.SetToolTip(Me.chkFolhaAutonomos, "Identifica uma folha de benefícios.")
        Me.chkFolhaAutonomos.UseVisualStyleBackColor = false
        Me.chkFolhaAutonomos.Visible = false
        '
        'Label6
        '
        Me.Label6.AutoSize = true
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(236, 80)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(244, 13)
        Me.Label6.TabIndex = 36
        Me.Label6.Text = "Informe o código do MANAD da folha selecionada"
        '
        'Label7
        '
        Me.Label7.AutoSize = true
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Blue
        Me.Label7.Location = New System.Drawing.Point(290, 100)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(181, 13)
        Me.Label7.TabIndex = 35
        Me.Label7.Text = "(Opcional para geração do MANAD.)"
        '
        'f76FolhasCadastro
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoSize = true
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BorderStyle = VBLibrary.VBRUN.FormBorderStyleConstants.vbFixedSingle
        Me.ClientSize = New System.Drawing.Size(914, 580)
        Me.Controls.Add(Me.frEdicao4)
        Me.Controls.Add(Me.CRTBAR1)
        Me.Controls.Add(Me.Picture1)
        Me.Controls.Add(Me.frEdicao3)
        Me.Controls.Add(Me.frEdicao2)
        Me.Controls.Add(Me.frEdicao)
        Me.Controls.Add(Me.TWFolhas)
        Me.Controls.Add(Me.cmdRubricas)
        Me.Controls.Add(Me.cmdAprop)
        Me.Controls.Add(Me.cmdVinculo)
        Me.Controls.Add(Me.PL1)
        Me.Controls.Add(Me.Label4)
        Me.HelpContextID = 60105000
        Me.Icon = CType(resources.GetObject("$this.Icon"),System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(101, 73)
        Me.MaxButton = false
        Me.MDIChild = true
        Me.Name = "f76FolhasCadastro"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Tag = "6105000"
        Me.Text = "Cadastros"
        Me.frEdicao3.ResumeLayout(false)
        Me.frEdicao3.PerformLayout
        Me.frEdicao2.ResumeLayout(false)
        Me.frEdicao2.PerformLayout
        Me.frEdicao.ResumeLayout(false)
        CType(Me.Picture1,System.ComponentModel.ISupportInitialize).EndInit
        Me.Picture1.ResumeLayout(false)
        Me.Picture1.PerformLayout
        CType(Me.CRTBAR1,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.PL1,System.ComponentModel.ISupportInitialize).EndInit
        Me.frEdicao4.ResumeLayout(false)
        Me.frEdicao4.PerformLayout
        Me.ResumeLayout(false)

End Sub
#End Region
End Class
