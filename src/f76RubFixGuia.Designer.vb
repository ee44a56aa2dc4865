<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class f76RubFixGuia
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponents()
	End Sub
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overrides Sub InitializeComponents()
		Me.ObjectIsInitializing = True
		InitializeComponent()
		label2 = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6Label)(New VBLibrary.VB6Label() {label2_000})
		optBusca = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {optBusca_002, optBusca_001, optBusca_000})
		Me.ObjectIsInitializing = False
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
		Try
			If disposing Then
				If Not components Is Nothing Then
					components.Dispose()
				End If
			End If
		Finally
			MyBase.Dispose(disposing)
		End Try
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public label2 As VBLibrary.VB6ControlArray(Of VBLibrary.VB6Label)
	Public optBusca As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f76RubFixGuia))
        Me.frRubFixColaborador = New VBLibrary.VB6Frame()
        Me.cmdImprime = New VBLibrary.VB6CommandButton()
        Me.Frame1 = New VBLibrary.VB6Frame()
        Me.cmdPlistOrd = New VBLibrary.VB6CommandButton()
        Me.txNomeRub = New VBLibrary.VB6TextBox()
        Me.cmdBusca = New VBLibrary.VB6CommandButton()
        Me.txOrdem = New VBLibrary.VB6TextBox()
        Me.txCodRub = New VBLibrary.VB6TextBox()
        Me.txeDtIniVig = New VBLibrary.VB6MaskEdBox()
        Me.label2_000 = New VBLibrary.VB6Label()
        Me.Label3 = New VBLibrary.VB6Label()
        Me.label4 = New VBLibrary.VB6Label()
        Me.CRTBAR1 = New CRToolBar80.CRTBAR()
        Me.Picture1 = New VBLibrary.VB6PictureBox()
        Me.Label8 = New VBLibrary.VB6Label()
        Me.Label9 = New VBLibrary.VB6Label()
        Me.frBusca = New VBLibrary.VB6Frame()
        Me.optBusca_002 = New VBLibrary.VB6OptionButton()
        Me.txMatric = New VBLibrary.VB6TextBox()
        Me.cbFilial = New VBLibrary.VB6ComboBox()
        Me.cbTpPess = New VBLibrary.VB6ComboBox()
        Me.txNroRegs = New VBLibrary.VB6TextBox()
        Me.optBusca_001 = New VBLibrary.VB6OptionButton()
        Me.optBusca_000 = New VBLibrary.VB6OptionButton()
        Me.cmdBuscaBloco = New VBLibrary.VB6CommandButton()
        Me.Label7 = New VBLibrary.VB6Label()
        Me.Label5 = New VBLibrary.VB6Label()
        Me.Label1 = New VBLibrary.VB6Label()
        Me.Label6 = New VBLibrary.VB6Label()
        Me.TWRFix = New VBLibrary.VB6TreeView()
        Me.Label10 = New VBLibrary.VB6Label()
        Me.frRubFixColaborador.SuspendLayout()
        Me.Frame1.SuspendLayout()
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Picture1.SuspendLayout()
        Me.frBusca.SuspendLayout()
        Me.SuspendLayout()
        '
        'frRubFixColaborador
        '
        Me.frRubFixColaborador.BackColor = System.Drawing.SystemColors.Control
        Me.frRubFixColaborador.Controls.Add(Me.cmdImprime)
        Me.frRubFixColaborador.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frRubFixColaborador.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frRubFixColaborador.Location = New System.Drawing.Point(416, 464)
        Me.frRubFixColaborador.Name = "frRubFixColaborador"
        Me.frRubFixColaborador.Size = New System.Drawing.Size(233, 41)
        Me.frRubFixColaborador.TabIndex = 29
        Me.frRubFixColaborador.TabStop = False
        '
        'cmdImprime
        '
        Me.cmdImprime.BackColor = System.Drawing.SystemColors.Control
        Me.cmdImprime.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdImprime.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdImprime.Location = New System.Drawing.Point(0, 13)
        Me.cmdImprime.Name = "cmdImprime"
        Me.cmdImprime.Size = New System.Drawing.Size(225, 21)
        Me.cmdImprime.TabIndex = 30
        Me.cmdImprime.Text = "Relatório de Rubricas Fixas por Colaborador"
        Me.cmdImprime.UseVisualStyleBackColor = False
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.cmdPlistOrd)
        Me.Frame1.Controls.Add(Me.txNomeRub)
        Me.Frame1.Controls.Add(Me.cmdBusca)
        Me.Frame1.Controls.Add(Me.txOrdem)
        Me.Frame1.Controls.Add(Me.txCodRub)
        Me.Frame1.Controls.Add(Me.txeDtIniVig)
        Me.Frame1.Controls.Add(Me.label2_000)
        Me.Frame1.Controls.Add(Me.Label3)
        Me.Frame1.Controls.Add(Me.label4)
        Me.Frame1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(8, 92)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Size = New System.Drawing.Size(637, 73)
        Me.Frame1.TabIndex = 16
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "Seleção"
        '
        'cmdPlistOrd
        '
        Me.cmdPlistOrd.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPlistOrd.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPlistOrd.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPlistOrd.Location = New System.Drawing.Point(119, 19)
        Me.cmdPlistOrd.Name = "cmdPlistOrd"
        Me.cmdPlistOrd.Picture = CType(resources.GetObject("cmdPlistOrd.Picture"), System.Drawing.Image)
        Me.cmdPlistOrd.Size = New System.Drawing.Size(24, 22)
        Me.cmdPlistOrd.TabIndex = 21
        Me.cmdPlistOrd.Text = "..."
        Me.cmdPlistOrd.UseVisualStyleBackColor = False
        '
        'txNomeRub
        '
        Me.txNomeRub.Enabled = False
        Me.txNomeRub.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txNomeRub.Location = New System.Drawing.Point(146, 20)
        Me.txNomeRub.Name = "txNomeRub"
        Me.txNomeRub.Size = New System.Drawing.Size(393, 20)
        Me.txNomeRub.TabIndex = 20
        '
        'cmdBusca
        '
        Me.cmdBusca.BackColor = System.Drawing.SystemColors.Control
        Me.cmdBusca.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdBusca.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdBusca.Location = New System.Drawing.Point(555, 32)
        Me.cmdBusca.Name = "cmdBusca"
        Me.cmdBusca.Size = New System.Drawing.Size(74, 22)
        Me.cmdBusca.TabIndex = 19
        Me.cmdBusca.Text = "&Mostra"
        Me.cmdBusca.UseVisualStyleBackColor = False
        '
        'txOrdem
        '
        Me.txOrdem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txOrdem.Location = New System.Drawing.Point(76, 44)
        Me.txOrdem.Name = "txOrdem"
        Me.txOrdem.Size = New System.Drawing.Size(41, 20)
        Me.txOrdem.TabIndex = 18
        '
        'txCodRub
        '
        Me.txCodRub.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txCodRub.Location = New System.Drawing.Point(76, 20)
        Me.txCodRub.Name = "txCodRub"
        Me.txCodRub.Size = New System.Drawing.Size(41, 20)
        Me.txCodRub.TabIndex = 17
        '
        'txeDtIniVig
        '
        Me.txeDtIniVig.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskExcludeLiterals
        Me.txeDtIniVig.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txeDtIniVig.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txeDtIniVig.HidePromptOnLeave = True
        Me.txeDtIniVig.Location = New System.Drawing.Point(320, 44)
        Me.txeDtIniVig.Mask = "##/##/####"
        Me.txeDtIniVig.Name = "txeDtIniVig"
        Me.txeDtIniVig.ResetOnPrompt = False
        Me.txeDtIniVig.ResetOnSpace = False
        Me.txeDtIniVig.Size = New System.Drawing.Size(77, 20)
        Me.txeDtIniVig.TabIndex = 22
        Me.txeDtIniVig.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'label2_000
        '
        Me.label2_000.AutoSize = True
        Me.label2_000.BackColor = System.Drawing.SystemColors.Control
        Me.label2_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label2_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.label2_000.Location = New System.Drawing.Point(4, 23)
        Me.label2_000.Name = "label2_000"
        Me.label2_000.Size = New System.Drawing.Size(69, 13)
        Me.label2_000.TabIndex = 25
        Me.label2_000.Text = "Cód. Rubrica"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.BackStyle = VBLibrary.VB6BackStyleConstants.VB6TransparentCompatibility
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(35, 47)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(38, 13)
        Me.Label3.TabIndex = 24
        Me.Label3.Text = "Ordem"
        '
        'label4
        '
        Me.label4.AutoSize = True
        Me.label4.BackColor = System.Drawing.SystemColors.Control
        Me.label4.BackStyle = VBLibrary.VB6BackStyleConstants.VB6TransparentCompatibility
        Me.label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.label4.Location = New System.Drawing.Point(239, 47)
        Me.label4.Name = "label4"
        Me.label4.Size = New System.Drawing.Size(78, 13)
        Me.label4.TabIndex = 23
        Me.label4.Text = "Início Vigência"
        '
        'CRTBAR1
        '
        Me.CRTBAR1.Align = VBLibrary.VBRUN.AlignConstants.vbAlignTop
        Me.CRTBAR1.BackColor = System.Drawing.SystemColors.Control
        Me.CRTBAR1.Dock = System.Windows.Forms.DockStyle.Top
        Me.CRTBAR1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CRTBAR1.Location = New System.Drawing.Point(0, 49)
        Me.CRTBAR1.Name = "CRTBAR1"
        Me.CRTBAR1.Size = New System.Drawing.Size(656, 39)
        Me.CRTBAR1.TabIndex = 15
        '
        'Picture1
        '
        Me.Picture1.BackColor = System.Drawing.SystemColors.Window
        Me.Picture1.BorderStyle = VBLibrary.VB6BorderStyleConstants.VB6FixedSingle
        Me.Picture1.Controls.Add(Me.Label8)
        Me.Picture1.Controls.Add(Me.Label9)
        Me.Picture1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Picture1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Picture1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Picture1.Location = New System.Drawing.Point(0, 0)
        Me.Picture1.Name = "Picture1"
        Me.Picture1.Size = New System.Drawing.Size(656, 49)
        Me.Picture1.TabIndex = 14
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.BackStyle = VBLibrary.VB6BackStyleConstants.VB6TransparentCompatibility
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(12, 8)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(90, 13)
        Me.Label8.TabIndex = 26
        Me.Label8.Text = "Rubricas Fixas"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.SystemColors.Control
        Me.Label9.BackStyle = VBLibrary.VB6BackStyleConstants.VB6TransparentCompatibility
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(36, 24)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(187, 13)
        Me.Label9.TabIndex = 27
        Me.Label9.Text = "Exibe a configuração da Rubrica Fixa "
        '
        'frBusca
        '
        Me.frBusca.BackColor = System.Drawing.SystemColors.Control
        Me.frBusca.Controls.Add(Me.optBusca_002)
        Me.frBusca.Controls.Add(Me.txMatric)
        Me.frBusca.Controls.Add(Me.cbFilial)
        Me.frBusca.Controls.Add(Me.cbTpPess)
        Me.frBusca.Controls.Add(Me.txNroRegs)
        Me.frBusca.Controls.Add(Me.optBusca_001)
        Me.frBusca.Controls.Add(Me.optBusca_000)
        Me.frBusca.Controls.Add(Me.cmdBuscaBloco)
        Me.frBusca.Controls.Add(Me.Label7)
        Me.frBusca.Controls.Add(Me.Label5)
        Me.frBusca.Controls.Add(Me.Label1)
        Me.frBusca.Controls.Add(Me.Label6)
        Me.frBusca.Enabled = False
        Me.frBusca.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frBusca.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frBusca.Location = New System.Drawing.Point(420, 172)
        Me.frBusca.Name = "frBusca"
        Me.frBusca.Size = New System.Drawing.Size(225, 209)
        Me.frBusca.TabIndex = 1
        Me.frBusca.TabStop = False
        Me.frBusca.Text = "Busca por Matrícula"
        '
        'optBusca_002
        '
        Me.optBusca_002.BackColor = System.Drawing.SystemColors.Control
        Me.optBusca_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optBusca_002.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optBusca_002.Location = New System.Drawing.Point(120, 180)
        Me.optBusca_002.Name = "optBusca_002"
        Me.optBusca_002.Size = New System.Drawing.Size(100, 17)
        Me.optBusca_002.TabIndex = 13
        Me.optBusca_002.TabStop = True
        Me.optBusca_002.Text = "Matrícula"
        Me.optBusca_002.UseVisualStyleBackColor = False
        '
        'txMatric
        '
        Me.txMatric.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txMatric.Location = New System.Drawing.Point(8, 140)
        Me.txMatric.Name = "txMatric"
        Me.txMatric.Size = New System.Drawing.Size(97, 20)
        Me.txMatric.TabIndex = 12
        '
        'cbFilial
        '
        Me.cbFilial.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbFilial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbFilial.Location = New System.Drawing.Point(8, 52)
        Me.cbFilial.Name = "cbFilial"
        Me.cbFilial.Size = New System.Drawing.Size(208, 21)
        Me.cbFilial.Style = VBLibrary.VBRUN.ComboBoxConstants.vbComboDropdownList
        Me.cbFilial.TabIndex = 9
        '
        'cbTpPess
        '
        Me.cbTpPess.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbTpPess.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbTpPess.HelpContextID = 621300
        Me.cbTpPess.Location = New System.Drawing.Point(8, 96)
        Me.cbTpPess.Name = "cbTpPess"
        Me.cbTpPess.Size = New System.Drawing.Size(209, 21)
        Me.cbTpPess.Style = VBLibrary.VBRUN.ComboBoxConstants.vbComboDropdownList
        Me.cbTpPess.TabIndex = 7
        Me.cbTpPess.TabStop = False
        '
        'txNroRegs
        '
        Me.txNroRegs.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txNroRegs.Location = New System.Drawing.Point(166, 20)
        Me.txNroRegs.Name = "txNroRegs"
        Me.txNroRegs.Size = New System.Drawing.Size(50, 20)
        Me.txNroRegs.TabIndex = 5
        '
        'optBusca_001
        '
        Me.optBusca_001.BackColor = System.Drawing.SystemColors.Control
        Me.optBusca_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optBusca_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optBusca_001.Location = New System.Drawing.Point(120, 160)
        Me.optBusca_001.Name = "optBusca_001"
        Me.optBusca_001.Size = New System.Drawing.Size(96, 17)
        Me.optBusca_001.TabIndex = 4
        Me.optBusca_001.TabStop = True
        Me.optBusca_001.Text = "Próximo bloco"
        Me.optBusca_001.UseVisualStyleBackColor = False
        '
        'optBusca_000
        '
        Me.optBusca_000.BackColor = System.Drawing.SystemColors.Control
        Me.optBusca_000.Checked = True
        Me.optBusca_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optBusca_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optBusca_000.Location = New System.Drawing.Point(120, 140)
        Me.optBusca_000.Name = "optBusca_000"
        Me.optBusca_000.Size = New System.Drawing.Size(100, 17)
        Me.optBusca_000.TabIndex = 3
        Me.optBusca_000.TabStop = True
        Me.optBusca_000.Text = "Primeiro Bloco"
        Me.optBusca_000.UseVisualStyleBackColor = False
        '
        'cmdBuscaBloco
        '
        Me.cmdBuscaBloco.BackColor = System.Drawing.SystemColors.Control
        Me.cmdBuscaBloco.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdBuscaBloco.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdBuscaBloco.Location = New System.Drawing.Point(20, 172)
        Me.cmdBuscaBloco.Name = "cmdBuscaBloco"
        Me.cmdBuscaBloco.Size = New System.Drawing.Size(73, 22)
        Me.cmdBuscaBloco.TabIndex = 2
        Me.cmdBuscaBloco.Text = "Busca"
        Me.cmdBuscaBloco.UseVisualStyleBackColor = False
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(5, 124)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(103, 13)
        Me.Label7.TabIndex = 11
        Me.Label7.Text = "Nro. de Matrícula"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(5, 36)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(27, 13)
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "Filial"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.BackStyle = VBLibrary.VB6BackStyleConstants.VB6TransparentCompatibility
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(5, 80)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(81, 13)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = "Tipo de Pessoa"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(66, 23)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(97, 13)
        Me.Label6.TabIndex = 6
        Me.Label6.Text = "Tamanho do Bloco"
        '
        'TWRFix
        '
        Me.TWRFix.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TWRFix.Indent = 38
        Me.TWRFix.LabelEdit = VBLibrary.MSComctlLib.LabelEditConstants.tvwAutomatic
        Me.TWRFix.Location = New System.Drawing.Point(8, 172)
        Me.TWRFix.Name = "TWRFix"
        Me.TWRFix.ShowRootLines = False
        Me.TWRFix.Size = New System.Drawing.Size(397, 381)
        Me.TWRFix.TabIndex = 0
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.SystemColors.Control
        Me.Label10.BackStyle = VBLibrary.VB6BackStyleConstants.VB6TransparentCompatibility
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Blue
        Me.Label10.Location = New System.Drawing.Point(416, 512)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(233, 42)
        Me.Label10.TabIndex = 28
        Me.Label10.Text = "Informando a rubrica, a lista de rubricas fixas exibirá somente as ocorrências cu" &
    "jo código concidir com o código informado."
        '
        'f76RubFixGuia
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BorderStyle = VBLibrary.VBRUN.FormBorderStyleConstants.vbFixedSingle
        Me.ClientSize = New System.Drawing.Size(656, 563)
        Me.Controls.Add(Me.CRTBAR1)
        Me.Controls.Add(Me.Picture1)
        Me.Controls.Add(Me.frRubFixColaborador)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.frBusca)
        Me.Controls.Add(Me.TWRFix)
        Me.Controls.Add(Me.Label10)
        Me.HelpContextID = 60103000
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(297, 94)
        Me.MaxButton = False
        Me.MDIChild = True
        Me.MinButton = False
        Me.MinimizeBox = False
        Me.Name = "f76RubFixGuia"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Cadastros"
        Me.frRubFixColaborador.ResumeLayout(False)
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Picture1.ResumeLayout(False)
        Me.Picture1.PerformLayout()
        Me.frBusca.ResumeLayout(False)
        Me.frBusca.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents frRubFixColaborador As VBLibrary.VB6Frame
    Public WithEvents cmdImprime As VBLibrary.VB6CommandButton
    Public WithEvents Frame1 As VBLibrary.VB6Frame
    Public WithEvents cmdPlistOrd As VBLibrary.VB6CommandButton
    Public WithEvents txNomeRub As VBLibrary.VB6TextBox
    Public WithEvents cmdBusca As VBLibrary.VB6CommandButton
    Public WithEvents txOrdem As VBLibrary.VB6TextBox
    Public WithEvents txCodRub As VBLibrary.VB6TextBox
    Public WithEvents txeDtIniVig As VBLibrary.VB6MaskEdBox
    Public WithEvents label2_000 As VBLibrary.VB6Label
    Public WithEvents Label3 As VBLibrary.VB6Label
    Public WithEvents label4 As VBLibrary.VB6Label
    Public WithEvents CRTBAR1 As CRToolBar80.CRTBAR
    Public WithEvents Picture1 As VBLibrary.VB6PictureBox
    Public WithEvents Label9 As VBLibrary.VB6Label
    Public WithEvents Label8 As VBLibrary.VB6Label
    Public WithEvents frBusca As VBLibrary.VB6Frame
    Public WithEvents optBusca_002 As VBLibrary.VB6OptionButton
    Public WithEvents txMatric As VBLibrary.VB6TextBox
    Public WithEvents cbFilial As VBLibrary.VB6ComboBox
    Public WithEvents cbTpPess As VBLibrary.VB6ComboBox
    Public WithEvents txNroRegs As VBLibrary.VB6TextBox
    Public WithEvents optBusca_001 As VBLibrary.VB6OptionButton
    Public WithEvents optBusca_000 As VBLibrary.VB6OptionButton
    Public WithEvents cmdBuscaBloco As VBLibrary.VB6CommandButton
    Public WithEvents Label7 As VBLibrary.VB6Label
    Public WithEvents Label5 As VBLibrary.VB6Label
    Public WithEvents Label1 As VBLibrary.VB6Label
    Public WithEvents Label6 As VBLibrary.VB6Label
    Public WithEvents TWRFix As VBLibrary.VB6TreeView
    Public WithEvents Label10 As VBLibrary.VB6Label
#End Region
End Class
