Imports VB6 = VBLibrary

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f76RubFixEdita
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponents()
	End Sub
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overrides Sub InitializeComponents()
		MyBase.ObjectIsInitializing = True
		InitializeComponent()
		text1 = New VB6.VB6ControlArray(Of VB6.VB6TextBox)(New VB6.VB6TextBox() {text1_000, text1_004, text1_003, text1_002, text1_001})
		cmdPlist = New VB6.VB6ControlArray(Of VB6.VB6CommandButton)(New VB6.VB6CommandButton() {cmdPlist_000, cmdPlist_001, cmdPlist_002, cmdPlist_003, cmdPlist_004})
		MyBase.ObjectIsInitializing = False
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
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
	Public text1 As VB6.VB6ControlArray(Of VB6.VB6TextBox)
	Public cmdPlist As VB6.VB6ControlArray(Of VB6.VB6CommandButton)
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f76RubFixEdita))
        Me.frDados = New VB6.VB6Frame
        Me.mskDataPagamento = New VB6.VB6MaskEdBox
        Me.mskDataDesconto = New VB6.VB6MaskEdBox
        Me.txNroVzs = New VB6.VB6TextBox
        Me.txRef = New VB6.VB6TextBox
        Me.txValor = New VB6.VB6TextBox
        Me.txNroProc = New VB6.VB6TextBox
        Me.chkHabil = New VB6.VB6CheckBox
        Me.txeDtFimVig = New VB6.VB6MaskEdBox
        Me.lblDataPagamento = New VB6.VB6Label
        Me.lblDataDesconto = New VB6.VB6Label
        Me.label5 = New VB6.VB6Label
        Me.Label8 = New VB6.VB6Label
        Me.Label9 = New VB6.VB6Label
        Me.Label10 = New VB6.VB6Label
        Me.Label12 = New VB6.VB6Label
        Me.frCrit = New VB6.VB6Frame
        Me.cbFilial = New VB6.VB6ComboBox
        Me.text1_000 = New VB6.VB6TextBox
        Me.cbTpPess = New VB6.VB6ComboBox
        Me.text1_004 = New VB6.VB6TextBox
        Me.text1_003 = New VB6.VB6TextBox
        Me.text1_002 = New VB6.VB6TextBox
        Me.text1_001 = New VB6.VB6TextBox
        Me.cmdPlist_000 = New VB6.VB6CommandButton
        Me.cmdPlist_001 = New VB6.VB6CommandButton
        Me.cmdPlist_002 = New VB6.VB6CommandButton
        Me.cmdPlist_003 = New VB6.VB6CommandButton
        Me.cmdPlist_004 = New VB6.VB6CommandButton
        Me.lblNomeFilial = New VB6.VB6Label
        Me.Label6 = New VB6.VB6Label
        Me.Label13 = New VB6.VB6Label
        Me.txNomePes = New VB6.VB6Label
        Me.Label2 = New VB6.VB6Label
        Me.Label3 = New VB6.VB6Label
        Me.Label4 = New VB6.VB6Label
        Me.Label14 = New VB6.VB6Label
        Me.Label15 = New VB6.VB6Label
        Me.Picture1 = New VB6.VB6PictureBox
        Me.Label17 = New VB6.VB6Label
        Me.Label16 = New VB6.VB6Label
        Me.stBar = New VB6.VB6StatusBar
        Me.stBar_Control = New System.Windows.Forms.StatusStrip
        Me.stBar_Panel1 = New System.Windows.Forms.ToolStripStatusLabel
        Me.stBar_Panel2 = New System.Windows.Forms.ToolStripStatusLabel
        Me.stBar_Panel3 = New System.Windows.Forms.ToolStripStatusLabel
        Me.stBar_Panel4 = New System.Windows.Forms.ToolStripStatusLabel
        Me.stBar_Panel5 = New System.Windows.Forms.ToolStripStatusLabel
        Me.PL1 = New CRPLst80.PL
        Me.cmdCancAlt = New VB6.VB6CommandButton
        Me.cmdOKAlt = New VB6.VB6CommandButton
        Me.cmdAltPrior = New VB6.VB6CommandButton
        Me.txPrior = New VB6.VB6TextBox
        Me.CRTBAR1 = New CRToolBar80.CRTBAR
        Me.lblEscopo = New VB6.VB6Label
        Me.Line1 = New VB6.VB6Line
        Me.Shape3 = New VB6.VB6Shape
        Me.Label11 = New VB6.VB6Label
        Me.Label7 = New VB6.VB6Label
        Me.Label1 = New VB6.VB6Label
        Me.Line2 = New VB6.VB6Line
        Me.frDados.SuspendLayout()
        Me.frCrit.SuspendLayout()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Picture1.SuspendLayout()
        CType(Me.stBar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.stBar_Control.SuspendLayout()
        CType(Me.PL1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Line1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Shape3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Line2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'frDados
        '
        Me.frDados.BackColor = System.Drawing.SystemColors.Control
        Me.frDados.Controls.Add(Me.mskDataPagamento)
        Me.frDados.Controls.Add(Me.mskDataDesconto)
        Me.frDados.Controls.Add(Me.txNroVzs)
        Me.frDados.Controls.Add(Me.txRef)
        Me.frDados.Controls.Add(Me.txValor)
        Me.frDados.Controls.Add(Me.txNroProc)
        Me.frDados.Controls.Add(Me.chkHabil)
        Me.frDados.Controls.Add(Me.txeDtFimVig)
        Me.frDados.Controls.Add(Me.lblDataPagamento)
        Me.frDados.Controls.Add(Me.lblDataDesconto)
        Me.frDados.Controls.Add(Me.label5)
        Me.frDados.Controls.Add(Me.Label8)
        Me.frDados.Controls.Add(Me.Label9)
        Me.frDados.Controls.Add(Me.Label10)
        Me.frDados.Controls.Add(Me.Label12)
        Me.frDados.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frDados.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frDados.Location = New System.Drawing.Point(352, 120)
        Me.frDados.Name = "frDados"
        Me.frDados.Size = New System.Drawing.Size(217, 217)
        Me.frDados.TabIndex = 35
        Me.frDados.TabStop = False
        '
        'mskDataPagamento
        '
        Me.mskDataPagamento.AllowPromptAsInput = False
        Me.mskDataPagamento.ClipMode = VB6.MSMask.ClipModeConstants.mskExcludeLiterals
        Me.mskDataPagamento.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.mskDataPagamento.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mskDataPagamento.HidePromptOnLeave = True
        Me.mskDataPagamento.Location = New System.Drawing.Point(124, 192)
        Me.mskDataPagamento.Mask = "99/99/9999"
        Me.mskDataPagamento.Name = "mskDataPagamento"
        Me.mskDataPagamento.ResetOnPrompt = False
        Me.mskDataPagamento.ResetOnSpace = False
        Me.mskDataPagamento.Size = New System.Drawing.Size(77, 20)
        Me.mskDataPagamento.TabIndex = 49
        Me.mskDataPagamento.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.mskDataPagamento.Visible = False
        '
        'mskDataDesconto
        '
        Me.mskDataDesconto.AllowPromptAsInput = False
        Me.mskDataDesconto.ClipMode = VB6.MSMask.ClipModeConstants.mskExcludeLiterals
        Me.mskDataDesconto.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.mskDataDesconto.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mskDataDesconto.HidePromptOnLeave = True
        Me.mskDataDesconto.Location = New System.Drawing.Point(124, 165)
        Me.mskDataDesconto.Mask = "99/99/9999"
        Me.mskDataDesconto.Name = "mskDataDesconto"
        Me.mskDataDesconto.ResetOnPrompt = False
        Me.mskDataDesconto.ResetOnSpace = False
        Me.mskDataDesconto.Size = New System.Drawing.Size(77, 20)
        Me.mskDataDesconto.TabIndex = 48
        Me.mskDataDesconto.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.mskDataDesconto.Visible = False
        '
        'txNroVzs
        '
        Me.txNroVzs.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txNroVzs.Location = New System.Drawing.Point(164, 20)
        Me.txNroVzs.MaxLength = 3
        Me.txNroVzs.Multiline = True
        Me.txNroVzs.Name = "txNroVzs"
        Me.txNroVzs.Size = New System.Drawing.Size(37, 19)
        Me.txNroVzs.TabIndex = 41
        Me.txNroVzs.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txRef
        '
        Me.txRef.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txRef.Location = New System.Drawing.Point(86, 96)
        Me.txRef.MaxLength = 12
        Me.txRef.Multiline = True
        Me.txRef.Name = "txRef"
        Me.txRef.Size = New System.Drawing.Size(115, 19)
        Me.txRef.TabIndex = 40
        Me.txRef.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txValor
        '
        Me.txValor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txValor.Location = New System.Drawing.Point(86, 121)
        Me.txValor.MaxLength = 12
        Me.txValor.Multiline = True
        Me.txValor.Name = "txValor"
        Me.txValor.Size = New System.Drawing.Size(115, 19)
        Me.txValor.TabIndex = 39
        Me.txValor.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txNroProc
        '
        Me.txNroProc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txNroProc.ForeColor = System.Drawing.Color.Red
        Me.txNroProc.Location = New System.Drawing.Point(164, 45)
        Me.txNroProc.MaxLength = 3
        Me.txNroProc.Multiline = True
        Me.txNroProc.Name = "txNroProc"
        Me.txNroProc.Size = New System.Drawing.Size(37, 19)
        Me.txNroProc.TabIndex = 38
        Me.txNroProc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'chkHabil
        '
        Me.chkHabil.BackColor = System.Drawing.SystemColors.Control
        Me.chkHabil.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkHabil.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkHabil.Location = New System.Drawing.Point(8, 144)
        Me.chkHabil.Name = "chkHabil"
        Me.chkHabil.Size = New System.Drawing.Size(86, 16)
        Me.chkHabil.TabIndex = 36
        Me.chkHabil.Text = "Habilitada"
        Me.chkHabil.UseVisualStyleBackColor = False
        '
        'txeDtFimVig
        '
        Me.txeDtFimVig.ClipMode = VB6.MSMask.ClipModeConstants.mskExcludeLiterals
        Me.txeDtFimVig.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txeDtFimVig.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txeDtFimVig.HidePromptOnLeave = True
        Me.txeDtFimVig.Location = New System.Drawing.Point(124, 70)
        Me.txeDtFimVig.Mask = "##/##/####"
        Me.txeDtFimVig.Name = "txeDtFimVig"
        Me.txeDtFimVig.ResetOnPrompt = False
        Me.txeDtFimVig.ResetOnSpace = False
        Me.txeDtFimVig.Size = New System.Drawing.Size(77, 20)
        Me.txeDtFimVig.TabIndex = 37
        Me.txeDtFimVig.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'lblDataPagamento
        '
        Me.lblDataPagamento.AutoSize = True
        Me.lblDataPagamento.BackColor = System.Drawing.SystemColors.Control
        Me.lblDataPagamento.BackStyle = VB6.VB6BackStyleConstants.Transparent
        Me.lblDataPagamento.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDataPagamento.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDataPagamento.Location = New System.Drawing.Point(16, 192)
        Me.lblDataPagamento.Name = "lblDataPagamento"
        Me.lblDataPagamento.Size = New System.Drawing.Size(87, 13)
        Me.lblDataPagamento.TabIndex = 50
        Me.lblDataPagamento.Text = "Data Pagamento"
        Me.lblDataPagamento.Visible = False
        '
        'lblDataDesconto
        '
        Me.lblDataDesconto.AutoSize = True
        Me.lblDataDesconto.BackColor = System.Drawing.SystemColors.Control
        Me.lblDataDesconto.BackStyle = VB6.VB6BackStyleConstants.Transparent
        Me.lblDataDesconto.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDataDesconto.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDataDesconto.Location = New System.Drawing.Point(16, 168)
        Me.lblDataDesconto.Name = "lblDataDesconto"
        Me.lblDataDesconto.Size = New System.Drawing.Size(79, 13)
        Me.lblDataDesconto.TabIndex = 47
        Me.lblDataDesconto.Text = "Data Desconto"
        Me.lblDataDesconto.Visible = False
        '
        'label5
        '
        Me.label5.AutoSize = True
        Me.label5.BackColor = System.Drawing.SystemColors.Control
        Me.label5.BackStyle = VB6.VB6BackStyleConstants.Transparent
        Me.label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.label5.Location = New System.Drawing.Point(16, 73)
        Me.label5.Name = "label5"
        Me.label5.Size = New System.Drawing.Size(67, 13)
        Me.label5.TabIndex = 46
        Me.label5.Text = "Fim Vigência"
        Me.label5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.BackStyle = VB6.VB6BackStyleConstants.Transparent
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(33, 23)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(128, 13)
        Me.Label8.TabIndex = 45
        Me.Label8.Text = "Nro de vezes a processar"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.SystemColors.Control
        Me.Label9.BackStyle = VB6.VB6BackStyleConstants.Transparent
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(50, 99)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(33, 13)
        Me.Label9.TabIndex = 44
        Me.Label9.Text = "Refer"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.SystemColors.Control
        Me.Label10.BackStyle = VB6.VB6BackStyleConstants.Transparent
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(52, 124)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(31, 13)
        Me.Label10.TabIndex = 43
        Me.Label10.Text = "Valor"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.SystemColors.Control
        Me.Label12.BackStyle = VB6.VB6BackStyleConstants.Transparent
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(14, 48)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(147, 13)
        Me.Label12.TabIndex = 42
        Me.Label12.Text = "Nro. de vezes já processadas"
        '
        'frCrit
        '
        Me.frCrit.BackColor = System.Drawing.SystemColors.Control
        Me.frCrit.Controls.Add(Me.cbFilial)
        Me.frCrit.Controls.Add(Me.text1_000)
        Me.frCrit.Controls.Add(Me.cbTpPess)
        Me.frCrit.Controls.Add(Me.text1_004)
        Me.frCrit.Controls.Add(Me.text1_003)
        Me.frCrit.Controls.Add(Me.text1_002)
        Me.frCrit.Controls.Add(Me.text1_001)
        Me.frCrit.Controls.Add(Me.cmdPlist_000)
        Me.frCrit.Controls.Add(Me.cmdPlist_001)
        Me.frCrit.Controls.Add(Me.cmdPlist_002)
        Me.frCrit.Controls.Add(Me.cmdPlist_003)
        Me.frCrit.Controls.Add(Me.cmdPlist_004)
        Me.frCrit.Controls.Add(Me.lblNomeFilial)
        Me.frCrit.Controls.Add(Me.Label6)
        Me.frCrit.Controls.Add(Me.Label13)
        Me.frCrit.Controls.Add(Me.txNomePes)
        Me.frCrit.Controls.Add(Me.Label2)
        Me.frCrit.Controls.Add(Me.Label3)
        Me.frCrit.Controls.Add(Me.Label4)
        Me.frCrit.Controls.Add(Me.Label14)
        Me.frCrit.Controls.Add(Me.Label15)
        Me.frCrit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frCrit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frCrit.Location = New System.Drawing.Point(4, 160)
        Me.frCrit.Name = "frCrit"
        Me.frCrit.Size = New System.Drawing.Size(333, 213)
        Me.frCrit.TabIndex = 9
        Me.frCrit.TabStop = False
        '
        'cbFilial
        '
        Me.cbFilial.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbFilial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbFilial.Location = New System.Drawing.Point(38, 68)
        Me.cbFilial.Name = "cbFilial"
        Me.cbFilial.Size = New System.Drawing.Size(215, 21)
        Me.cbFilial.Style = VB6.VBRUN.ComboBoxConstants.vbComboDropdownList
        Me.cbFilial.TabIndex = 21
        Me.cbFilial.Visible = False
        '
        'text1_000
        '
        Me.text1_000.Enabled = False
        Me.text1_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.text1_000.HelpContextID = 621300
        Me.text1_000.Location = New System.Drawing.Point(70, 44)
        Me.text1_000.Name = "text1_000"
        Me.text1_000.Size = New System.Drawing.Size(55, 20)
        Me.text1_000.TabIndex = 20
        '
        'cbTpPess
        '
        Me.cbTpPess.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbTpPess.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbTpPess.HelpContextID = 621300
        Me.cbTpPess.Location = New System.Drawing.Point(70, 16)
        Me.cbTpPess.Name = "cbTpPess"
        Me.cbTpPess.Size = New System.Drawing.Size(257, 21)
        Me.cbTpPess.Style = VB6.VBRUN.ComboBoxConstants.vbComboDropdownList
        Me.cbTpPess.TabIndex = 19
        Me.cbTpPess.TabStop = False
        '
        'text1_004
        '
        Me.text1_004.Enabled = False
        Me.text1_004.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.text1_004.HelpContextID = 621300
        Me.text1_004.Location = New System.Drawing.Point(70, 180)
        Me.text1_004.MaxLength = 17
        Me.text1_004.Name = "text1_004"
        Me.text1_004.Size = New System.Drawing.Size(153, 20)
        Me.text1_004.TabIndex = 18
        '
        'text1_003
        '
        Me.text1_003.Enabled = False
        Me.text1_003.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.text1_003.ForeColor = System.Drawing.Color.Black
        Me.text1_003.HelpContextID = 621300
        Me.text1_003.Location = New System.Drawing.Point(70, 156)
        Me.text1_003.MaxLength = 3
        Me.text1_003.Name = "text1_003"
        Me.text1_003.Size = New System.Drawing.Size(41, 20)
        Me.text1_003.TabIndex = 17
        '
        'text1_002
        '
        Me.text1_002.Enabled = False
        Me.text1_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.text1_002.HelpContextID = 621300
        Me.text1_002.Location = New System.Drawing.Point(70, 132)
        Me.text1_002.MaxLength = 8
        Me.text1_002.Name = "text1_002"
        Me.text1_002.Size = New System.Drawing.Size(81, 20)
        Me.text1_002.TabIndex = 16
        '
        'text1_001
        '
        Me.text1_001.Enabled = False
        Me.text1_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.text1_001.HelpContextID = 621300
        Me.text1_001.Location = New System.Drawing.Point(70, 92)
        Me.text1_001.MaxLength = 10
        Me.text1_001.Name = "text1_001"
        Me.text1_001.Size = New System.Drawing.Size(89, 20)
        Me.text1_001.TabIndex = 15
        '
        'cmdPlist_000
        '
        Me.cmdPlist_000.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPlist_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPlist_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPlist_000.Location = New System.Drawing.Point(128, 43)
        Me.cmdPlist_000.Name = "cmdPlist_000"
        Me.cmdPlist_000.Picture = CType(resources.GetObject("cmdPlist_000.Picture"), System.Drawing.Image)
        Me.cmdPlist_000.Size = New System.Drawing.Size(24, 22)
        Me.cmdPlist_000.TabIndex = 14
        Me.cmdPlist_000.Text = "..."
        Me.cmdPlist_000.UseVisualStyleBackColor = False
        '
        'cmdPlist_001
        '
        Me.cmdPlist_001.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPlist_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPlist_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPlist_001.Location = New System.Drawing.Point(162, 91)
        Me.cmdPlist_001.Name = "cmdPlist_001"
        Me.cmdPlist_001.Picture = CType(resources.GetObject("cmdPlist_001.Picture"), System.Drawing.Image)
        Me.cmdPlist_001.Size = New System.Drawing.Size(24, 22)
        Me.cmdPlist_001.TabIndex = 13
        Me.cmdPlist_001.Text = "..."
        Me.cmdPlist_001.UseVisualStyleBackColor = False
        '
        'cmdPlist_002
        '
        Me.cmdPlist_002.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPlist_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPlist_002.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPlist_002.Location = New System.Drawing.Point(154, 131)
        Me.cmdPlist_002.Name = "cmdPlist_002"
        Me.cmdPlist_002.Picture = CType(resources.GetObject("cmdPlist_002.Picture"), System.Drawing.Image)
        Me.cmdPlist_002.Size = New System.Drawing.Size(24, 22)
        Me.cmdPlist_002.TabIndex = 12
        Me.cmdPlist_002.Text = "..."
        Me.cmdPlist_002.UseVisualStyleBackColor = False
        '
        'cmdPlist_003
        '
        Me.cmdPlist_003.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPlist_003.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPlist_003.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPlist_003.Location = New System.Drawing.Point(114, 155)
        Me.cmdPlist_003.Name = "cmdPlist_003"
        Me.cmdPlist_003.Picture = CType(resources.GetObject("cmdPlist_003.Picture"), System.Drawing.Image)
        Me.cmdPlist_003.Size = New System.Drawing.Size(24, 22)
        Me.cmdPlist_003.TabIndex = 11
        Me.cmdPlist_003.Text = "..."
        Me.cmdPlist_003.UseVisualStyleBackColor = False
        '
        'cmdPlist_004
        '
        Me.cmdPlist_004.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPlist_004.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPlist_004.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPlist_004.Location = New System.Drawing.Point(226, 179)
        Me.cmdPlist_004.Name = "cmdPlist_004"
        Me.cmdPlist_004.Picture = CType(resources.GetObject("cmdPlist_004.Picture"), System.Drawing.Image)
        Me.cmdPlist_004.Size = New System.Drawing.Size(24, 22)
        Me.cmdPlist_004.TabIndex = 10
        Me.cmdPlist_004.Text = "..."
        Me.cmdPlist_004.UseVisualStyleBackColor = False
        '
        'lblNomeFilial
        '
        Me.lblNomeFilial.BackColor = System.Drawing.SystemColors.Control
        Me.lblNomeFilial.BackStyle = VB6.VB6BackStyleConstants.Transparent
        Me.lblNomeFilial.BorderStyle = VB6.VB6BorderStyleConstants.FixedSingle
        Me.lblNomeFilial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNomeFilial.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblNomeFilial.Location = New System.Drawing.Point(38, 69)
        Me.lblNomeFilial.Name = "lblNomeFilial"
        Me.lblNomeFilial.Size = New System.Drawing.Size(286, 17)
        Me.lblNomeFilial.TabIndex = 34
        Me.lblNomeFilial.Text = "lblNomeFilial"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.BackStyle = VB6.VB6BackStyleConstants.Transparent
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(1, 19)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(66, 13)
        Me.Label6.TabIndex = 29
        Me.Label6.Text = "Tipo Pessoa"
        '
        'Label13
        '
        Me.Label13.Appearance = VB6.VB6AppearanceConstants.vbFlat
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.SystemColors.Window
        Me.Label13.BackStyle = VB6.VB6BackStyleConstants.Transparent
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label13.Location = New System.Drawing.Point(30, 115)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(35, 13)
        Me.Label13.TabIndex = 28
        Me.Label13.Text = "Nome"
        '
        'txNomePes
        '
        Me.txNomePes.BackColor = System.Drawing.SystemColors.Control
        Me.txNomePes.BackStyle = VB6.VB6BackStyleConstants.Transparent
        Me.txNomePes.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txNomePes.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txNomePes.Location = New System.Drawing.Point(70, 115)
        Me.txNomePes.Name = "txNomePes"
        Me.txNomePes.Size = New System.Drawing.Size(255, 13)
        Me.txNomePes.TabIndex = 27
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(40, 47)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(27, 13)
        Me.Label2.TabIndex = 26
        Me.Label2.Text = "Filial"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(15, 95)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(52, 13)
        Me.Label3.TabIndex = 25
        Me.Label3.Text = "Matrícula"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(32, 135)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(35, 13)
        Me.Label4.TabIndex = 24
        Me.Label4.Text = "Cargo"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.SystemColors.Control
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Location = New System.Drawing.Point(16, 159)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(51, 13)
        Me.Label14.TabIndex = 23
        Me.Label14.Text = "Sindicato"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.SystemColors.Control
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label15.Location = New System.Drawing.Point(21, 183)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(46, 13)
        Me.Label15.TabIndex = 22
        Me.Label15.Text = "Lotação"
        '
        'Picture1
        '
        Me.Picture1.BackColor = System.Drawing.SystemColors.Window
        Me.Picture1.BorderStyle = VB6.VB6BorderStyleConstants.FixedSingle
        Me.Picture1.Controls.Add(Me.Label17)
        Me.Picture1.Controls.Add(Me.Label16)
        Me.Picture1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Picture1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Picture1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Picture1.Location = New System.Drawing.Point(0, 0)
        Me.Picture1.Name = "Picture1"
        Me.Picture1.Size = New System.Drawing.Size(575, 49)
        Me.Picture1.TabIndex = 31
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.SystemColors.Control
        Me.Label17.BackStyle = VB6.VB6BackStyleConstants.Transparent
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label17.Location = New System.Drawing.Point(12, 4)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(182, 13)
        Me.Label17.TabIndex = 33
        Me.Label17.Text = "Manutenção de Rubricas Fixas"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.SystemColors.Control
        Me.Label16.BackStyle = VB6.VB6BackStyleConstants.Transparent
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label16.Location = New System.Drawing.Point(36, 24)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(288, 13)
        Me.Label16.TabIndex = 32
        Me.Label16.Text = "Permite alterar a configuração da Rubrica Fixa selecionada."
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
        Me.stBar_Control.Dock = System.Windows.Forms.DockStyle.None
        Me.stBar_Control.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.stBar_Control.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.stBar_Panel1, Me.stBar_Panel2, Me.stBar_Panel3, Me.stBar_Panel4, Me.stBar_Panel5})
        Me.stBar_Control.Location = New System.Drawing.Point(0, 88)
        Me.stBar_Control.Name = "stBar_Control"
        Me.stBar_Control.ShowItemToolTips = True
        Me.stBar_Control.Size = New System.Drawing.Size(507, 22)
        Me.stBar_Control.TabIndex = 7
        '
        'stBar_Panel1
        '
        Me.stBar_Panel1.AutoSize = False
        Me.stBar_Panel1.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.All
        Me.stBar_Panel1.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me.stBar_Panel1.DoubleClickEnabled = True
        Me.stBar_Panel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.stBar_Panel1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.stBar_Panel1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.stBar_Panel1.Name = "stBar_Panel1"
        Me.stBar_Panel1.Size = New System.Drawing.Size(98, 17)
        Me.stBar_Panel1.Tag = "MinWidth" & Global.Microsoft.VisualBasic.ChrW(13) & "800" & Global.Microsoft.VisualBasic.ChrW(10)
        Me.stBar_Panel1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.stBar_Panel1.ToolTipText = "Código da Rubrica"
        '
        'stBar_Panel2
        '
        Me.stBar_Panel2.AutoSize = False
        Me.stBar_Panel2.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.All
        Me.stBar_Panel2.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me.stBar_Panel2.DoubleClickEnabled = True
        Me.stBar_Panel2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.stBar_Panel2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.stBar_Panel2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.stBar_Panel2.Name = "stBar_Panel2"
        Me.stBar_Panel2.Size = New System.Drawing.Size(98, 17)
        Me.stBar_Panel2.Tag = "MinWidth" & Global.Microsoft.VisualBasic.ChrW(13) & "800" & Global.Microsoft.VisualBasic.ChrW(10)
        Me.stBar_Panel2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.stBar_Panel2.ToolTipText = "Ordem Sequencial"
        '
        'stBar_Panel3
        '
        Me.stBar_Panel3.AutoSize = False
        Me.stBar_Panel3.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.All
        Me.stBar_Panel3.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me.stBar_Panel3.DoubleClickEnabled = True
        Me.stBar_Panel3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.stBar_Panel3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.stBar_Panel3.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.stBar_Panel3.Name = "stBar_Panel3"
        Me.stBar_Panel3.Size = New System.Drawing.Size(98, 17)
        Me.stBar_Panel3.Tag = "MinWidth" & Global.Microsoft.VisualBasic.ChrW(13) & "4000" & Global.Microsoft.VisualBasic.ChrW(10)
        Me.stBar_Panel3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.stBar_Panel3.ToolTipText = "Denominação da Rubrica"
        '
        'stBar_Panel4
        '
        Me.stBar_Panel4.AutoSize = False
        Me.stBar_Panel4.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.All
        Me.stBar_Panel4.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me.stBar_Panel4.DoubleClickEnabled = True
        Me.stBar_Panel4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.stBar_Panel4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.stBar_Panel4.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.stBar_Panel4.Name = "stBar_Panel4"
        Me.stBar_Panel4.Size = New System.Drawing.Size(98, 17)
        Me.stBar_Panel4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.stBar_Panel4.ToolTipText = "Data de Vigência"
        '
        'stBar_Panel5
        '
        Me.stBar_Panel5.AutoSize = False
        Me.stBar_Panel5.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.All
        Me.stBar_Panel5.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me.stBar_Panel5.DoubleClickEnabled = True
        Me.stBar_Panel5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.stBar_Panel5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.stBar_Panel5.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.stBar_Panel5.Name = "stBar_Panel5"
        Me.stBar_Panel5.Size = New System.Drawing.Size(98, 17)
        Me.stBar_Panel5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.stBar_Panel5.ToolTipText = "Modo de Operação da tela"
        '
        'PL1
        '
        Me.PL1.BackColor = System.Drawing.SystemColors.Control
        Me.PL1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PL1.InvisibleAtRuntime = True
        Me.PL1.KeyPreview = True
        Me.PL1.Location = New System.Drawing.Point(292, 388)
        Me.PL1.Name = "PL1"
        Me.PL1.Size = New System.Drawing.Size(22, 22)
        Me.PL1.TabIndex = 37
        '
        'cmdCancAlt
        '
        Me.cmdCancAlt.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCancAlt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCancAlt.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCancAlt.Location = New System.Drawing.Point(476, 396)
        Me.cmdCancAlt.Name = "cmdCancAlt"
        Me.cmdCancAlt.Size = New System.Drawing.Size(73, 22)
        Me.cmdCancAlt.TabIndex = 3
        Me.cmdCancAlt.Text = "Cancela"
        Me.cmdCancAlt.UseVisualStyleBackColor = False
        Me.cmdCancAlt.Visible = False
        '
        'cmdOKAlt
        '
        Me.cmdOKAlt.BackColor = System.Drawing.SystemColors.Control
        Me.cmdOKAlt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOKAlt.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdOKAlt.Location = New System.Drawing.Point(384, 396)
        Me.cmdOKAlt.Name = "cmdOKAlt"
        Me.cmdOKAlt.Size = New System.Drawing.Size(73, 22)
        Me.cmdOKAlt.TabIndex = 2
        Me.cmdOKAlt.Text = "&Sai"
        Me.cmdOKAlt.UseVisualStyleBackColor = False
        Me.cmdOKAlt.Visible = False
        '
        'cmdAltPrior
        '
        Me.cmdAltPrior.BackColor = System.Drawing.SystemColors.Control
        Me.cmdAltPrior.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAltPrior.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdAltPrior.Location = New System.Drawing.Point(432, 396)
        Me.cmdAltPrior.Name = "cmdAltPrior"
        Me.cmdAltPrior.Size = New System.Drawing.Size(73, 22)
        Me.cmdAltPrior.TabIndex = 1
        Me.cmdAltPrior.Text = "Altera"
        Me.cmdAltPrior.UseVisualStyleBackColor = False
        '
        'txPrior
        '
        Me.txPrior.Enabled = False
        Me.txPrior.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txPrior.Location = New System.Drawing.Point(468, 367)
        Me.txPrior.Name = "txPrior"
        Me.txPrior.Size = New System.Drawing.Size(37, 20)
        Me.txPrior.TabIndex = 0
        '
        'CRTBAR1
        '
        Me.CRTBAR1.Align = VB6.VBRUN.AlignConstants.vbAlignTop
        Me.CRTBAR1.BackColor = System.Drawing.SystemColors.Control
        Me.CRTBAR1.Dock = System.Windows.Forms.DockStyle.Top
        Me.CRTBAR1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CRTBAR1.Location = New System.Drawing.Point(0, 49)
        Me.CRTBAR1.Name = "CRTBAR1"
        Me.CRTBAR1.Size = New System.Drawing.Size(575, 39)
        Me.CRTBAR1.TabIndex = 30
        '
        'lblEscopo
        '
        Me.lblEscopo.BackColor = System.Drawing.SystemColors.Control
        Me.lblEscopo.BorderStyle = VB6.VB6BorderStyleConstants.FixedSingle
        Me.lblEscopo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEscopo.ForeColor = System.Drawing.Color.Red
        Me.lblEscopo.Location = New System.Drawing.Point(268, 124)
        Me.lblEscopo.Name = "lblEscopo"
        Me.lblEscopo.Size = New System.Drawing.Size(53, 17)
        Me.lblEscopo.TabIndex = 8
        Me.lblEscopo.Text = "Label16"
        '
        'Line1
        '
        Me.Line1.BorderWidth = CType(2, Short)
        Me.Line1.Container = Me
        Me.Line1.Name = "Line1"
        Me.Line1.Name6 = "Line1"
        Me.Line1.ParentForm = Me
        Me.Line1.X1 = 5160.0!
        Me.Line1.X2 = 5160.0!
        Me.Line1.Y1 = 1740.0!
        Me.Line1.Y2 = 6480.0!
        '
        'Shape3
        '
        Me.Shape3.Container = Me
        Me.Shape3.Height = 1035.0!
        Me.Shape3.Left = 5520.0!
        Me.Shape3.Name = "Shape3"
        Me.Shape3.Name6 = "Shape3"
        Me.Shape3.ParentForm = Me
        Me.Shape3.Top = 5400.0!
        Me.Shape3.Width = 2895.0!
        '
        'Label11
        '
        Me.Label11.Appearance = VB6.VB6AppearanceConstants.vbFlat
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.SystemColors.Window
        Me.Label11.BackStyle = VB6.VB6BackStyleConstants.Transparent
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Red
        Me.Label11.Location = New System.Drawing.Point(380, 368)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(81, 16)
        Me.Label11.TabIndex = 6
        Me.Label11.Text = "Prioridade"
        '
        'Label7
        '
        Me.Label7.Appearance = VB6.VB6AppearanceConstants.vbFlat
        Me.Label7.BackColor = System.Drawing.Color.Gray
        Me.Label7.BorderStyle = VB6.VB6BorderStyleConstants.FixedSingle
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label7.Location = New System.Drawing.Point(12, 124)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(143, 16)
        Me.Label7.TabIndex = 5
        Me.Label7.Text = "C r i t é r i o s"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label1
        '
        Me.Label1.Appearance = VB6.VB6AppearanceConstants.vbFlat
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Window
        Me.Label1.BackStyle = VB6.VB6BackStyleConstants.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Blue
        Me.Label1.Location = New System.Drawing.Point(72, 144)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(205, 13)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Informe os valores para os campos abaixo"
        '
        'Line2
        '
        Me.Line2.BorderWidth = CType(2, Short)
        Me.Line2.Container = Me
        Me.Line2.Name = "Line2"
        Me.Line2.Name6 = "Line2"
        Me.Line2.ParentForm = Me
        Me.Line2.X1 = 120.0!
        Me.Line2.X2 = 4920.0!
        Me.Line2.Y1 = 1980.0!
        Me.Line2.Y2 = 1980.0!
        '
        'f76RubFixEdita
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BorderStyle = VB6.VBRUN.FormBorderStyleConstants.vbFixedSingle
        Me.ClientSize = New System.Drawing.Size(575, 459)
        Me.Controls.Add(Me.stBar)
        Me.Controls.Add(Me.CRTBAR1)
        Me.Controls.Add(Me.Picture1)
        Me.Controls.Add(Me.frDados)
        Me.Controls.Add(Me.frCrit)
        Me.Controls.Add(Me.PL1)
        Me.Controls.Add(Me.cmdCancAlt)
        Me.Controls.Add(Me.cmdOKAlt)
        Me.Controls.Add(Me.cmdAltPrior)
        Me.Controls.Add(Me.txPrior)
        Me.Controls.Add(Me.lblEscopo)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.stBar_Control)
        Me.HelpContextID = 60103100
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(24, 58)
        Me.MaxButton = False
        Me.MinButton = False
        Me.MinimizeBox = False
        Me.Name = "f76RubFixEdita"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Rubricas Fixas"
        Me.frDados.ResumeLayout(False)
        Me.frDados.PerformLayout()
        Me.frCrit.ResumeLayout(False)
        Me.frCrit.PerformLayout()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Picture1.ResumeLayout(False)
        Me.Picture1.PerformLayout()
        CType(Me.stBar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.stBar_Control.ResumeLayout(False)
        Me.stBar_Control.PerformLayout()
        CType(Me.PL1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Line1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Shape3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Line2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents frDados As VB6.VB6Frame
    Public WithEvents mskDataPagamento As VB6.VB6MaskEdBox
    Public WithEvents mskDataDesconto As VB6.VB6MaskEdBox
    Public WithEvents txNroVzs As VB6.VB6TextBox
    Public WithEvents txRef As VB6.VB6TextBox
    Public WithEvents txValor As VB6.VB6TextBox
    Public WithEvents txNroProc As VB6.VB6TextBox
    Public WithEvents chkHabil As VB6.VB6CheckBox
    Public WithEvents txeDtFimVig As VB6.VB6MaskEdBox
    Public WithEvents lblDataPagamento As VB6.VB6Label
    Public WithEvents lblDataDesconto As VB6.VB6Label
    Public WithEvents label5 As VB6.VB6Label
    Public WithEvents Label8 As VB6.VB6Label
    Public WithEvents Label9 As VB6.VB6Label
    Public WithEvents Label10 As VB6.VB6Label
    Public WithEvents Label12 As VB6.VB6Label
    Public WithEvents frCrit As VB6.VB6Frame
    Public WithEvents cbFilial As VB6.VB6ComboBox
    Public WithEvents text1_000 As VB6.VB6TextBox
    Public WithEvents cbTpPess As VB6.VB6ComboBox
    Public WithEvents text1_004 As VB6.VB6TextBox
    Public WithEvents text1_003 As VB6.VB6TextBox
    Public WithEvents text1_002 As VB6.VB6TextBox
    Public WithEvents text1_001 As VB6.VB6TextBox
    Public WithEvents cmdPlist_000 As VB6.VB6CommandButton
    Public WithEvents cmdPlist_001 As VB6.VB6CommandButton
    Public WithEvents cmdPlist_002 As VB6.VB6CommandButton
    Public WithEvents cmdPlist_003 As VB6.VB6CommandButton
    Public WithEvents cmdPlist_004 As VB6.VB6CommandButton
    Public WithEvents lblNomeFilial As VB6.VB6Label
    Public WithEvents Label6 As VB6.VB6Label
    Public WithEvents Label13 As VB6.VB6Label
    Public WithEvents txNomePes As VB6.VB6Label
    Public WithEvents Label2 As VB6.VB6Label
    Public WithEvents Label3 As VB6.VB6Label
    Public WithEvents Label4 As VB6.VB6Label
    Public WithEvents Label14 As VB6.VB6Label
    Public WithEvents Label15 As VB6.VB6Label
    Public WithEvents Picture1 As VB6.VB6PictureBox
    Public WithEvents Label17 As VB6.VB6Label
    Public WithEvents Label16 As VB6.VB6Label
    Public WithEvents stBar As VB6.VB6StatusBar
    Public WithEvents PL1 As CRPLst80.PL
    Public WithEvents cmdCancAlt As VB6.VB6CommandButton
    Public WithEvents cmdOKAlt As VB6.VB6CommandButton
    Public WithEvents cmdAltPrior As VB6.VB6CommandButton
    Public WithEvents txPrior As VB6.VB6TextBox
    Public WithEvents CRTBAR1 As CRToolBar80.CRTBAR
    Public WithEvents lblEscopo As VB6.VB6Label
    Public WithEvents Line1 As VB6.VB6Line
    Public WithEvents Shape3 As VB6.VB6Shape
    Public WithEvents Label11 As VB6.VB6Label
    Public WithEvents Label7 As VB6.VB6Label
    Public WithEvents Label1 As VB6.VB6Label
    Public WithEvents Line2 As VB6.VB6Line
    Public WithEvents stBar_Control As System.Windows.Forms.StatusStrip
    Public WithEvents stBar_Panel1 As System.Windows.Forms.ToolStripStatusLabel
    Public WithEvents stBar_Panel2 As System.Windows.Forms.ToolStripStatusLabel
    Public WithEvents stBar_Panel3 As System.Windows.Forms.ToolStripStatusLabel
    Public WithEvents stBar_Panel4 As System.Windows.Forms.ToolStripStatusLabel
    Public WithEvents stBar_Panel5 As System.Windows.Forms.ToolStripStatusLabel
#End Region
End Class
