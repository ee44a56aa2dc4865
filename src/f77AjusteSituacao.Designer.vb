<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f77AjusteSituacao
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponents()
	End Sub
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overrides Sub InitializeComponents()
		Me.ObjectIsInitializing = True
		InitializeComponent()
		Me.cmdPlist = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)(New VBLibrary.VB6CommandButton() {cmdPlist_000, cmdPlist_001})
		Me.ObjectIsInitializing = False
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
		Try
			If disposing AndAlso components IsNot Nothing Then
				components.Dispose()
			End If
		Finally
			MyBase.Dispose(disposing)
		End Try
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f77AjusteSituacao))
		Me.CRMATR1 = New CRSelMat80.CRMATR
		Me.SSTab1 = New VBLibrary.VB6SSTab
		Me.SSTab1_TabPage0 = New System.Windows.Forms.TabPage
		Me.frEdita = New VBLibrary.VB6Frame
		Me.txCodSit = New VBLibrary.VB6TextBox
		Me.cmdPlist_000 = New VBLibrary.VB6CommandButton
		Me.txeDataFim = New VBLibrary.VB6MaskEdBox
		Me.txeDataIni = New VBLibrary.VB6MaskEdBox
		Me.lblUltSituacao = New VBLibrary.VB6Label
		Me.Label6 = New VBLibrary.VB6Label
		Me.Label5 = New VBLibrary.VB6Label
		Me.Label2 = New VBLibrary.VB6Label
		Me.grCot = New VBLibrary.VB6MSFlexGrid
		Me.PL1 = New CRPLst80.PL
		Me.SSTab1_TabPage1 = New System.Windows.Forms.TabPage
		Me.frUltSituacao = New VBLibrary.VB6Frame
		Me.cmdAltSit = New VBLibrary.VB6CommandButton
		Me.txUltSituacao = New VBLibrary.VB6TextBox
		Me.cmdPlist_001 = New VBLibrary.VB6CommandButton
		Me.Label1 = New VBLibrary.VB6Label
		Me.lblSituacao = New VBLibrary.VB6Label
		Me.Picture1 = New VBLibrary.VB6PictureBox
		Me.Label3 = New VBLibrary.VB6Label
		Me.Label4 = New VBLibrary.VB6Label
		Me.CRTBAR1 = New CRToolBar80.CRTBAR
		CType(Me.CRMATR1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.SSTab1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SSTab1.SuspendLayout()
		Me.SSTab1_TabPage0.SuspendLayout()
		Me.frEdita.SuspendLayout()
		CType(Me.grCot, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.PL1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SSTab1_TabPage1.SuspendLayout()
		Me.frUltSituacao.SuspendLayout()
		CType(Me.Picture1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.Picture1.SuspendLayout()
		CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'CRMATR1
		'
		Me.CRMATR1.BackColor = System.Drawing.SystemColors.Control
		Me.CRMATR1.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
		Me.CRMATR1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CRMATR1.Location = New System.Drawing.Point(2, 84)
		Me.CRMATR1.MaximumSize = New System.Drawing.Size(694, 98)
		Me.CRMATR1.MinimumSize = New System.Drawing.Size(414, 76)
		Me.CRMATR1.Name = "CRMATR1"
		Me.CRMATR1.ScaleMode = VBLibrary.VBRUN.ScaleModeConstants.vbPixels
		Me.CRMATR1.Size = New System.Drawing.Size(545, 76)
		Me.CRMATR1.TabIndex = 0
		'
		'SSTab1
		'
		Me.SSTab1.Controls.Add(Me.SSTab1_TabPage0)
		Me.SSTab1.Controls.Add(Me.SSTab1_TabPage1)
		Me.SSTab1.Enabled = False
		Me.SSTab1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.SSTab1.ItemSize = New System.Drawing.Size(62, 20)
		Me.SSTab1.Location = New System.Drawing.Point(8, 172)
		Me.SSTab1.Multiline = True
		Me.SSTab1.Name = "SSTab1"
		Me.SSTab1.SelectedIndex = 0
		Me.SSTab1.ShowToolTips = True
		Me.SSTab1.Size = New System.Drawing.Size(541, 229)
		Me.SSTab1.SizeMode = System.Windows.Forms.TabSizeMode.FillToRight
		Me.SSTab1.Tab = 0
		Me.SSTab1.TabCaptionAlignment = System.Drawing.StringAlignment.Center
		Me.SSTab1.TabIndex = 6
		Me.SSTab1.TabMaxWidth = 0.0!
		'
		'SSTab1_TabPage0
		'
		Me.SSTab1_TabPage0.BackColor = System.Drawing.SystemColors.Control
		Me.SSTab1_TabPage0.Controls.Add(Me.frEdita)
		Me.SSTab1_TabPage0.Controls.Add(Me.grCot)
		Me.SSTab1_TabPage0.Controls.Add(Me.PL1)
		Me.SSTab1_TabPage0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.SSTab1_TabPage0.Location = New System.Drawing.Point(4, 24)
		Me.SSTab1_TabPage0.Name = "SSTab1_TabPage0"
		Me.SSTab1_TabPage0.Size = New System.Drawing.Size(533, 201)
		Me.SSTab1_TabPage0.TabIndex = 0
		Me.SSTab1_TabPage0.Text = "Geral"
		'
		'frEdita
		'
		Me.frEdita.BackColor = System.Drawing.SystemColors.Control
		Me.frEdita.Controls.Add(Me.txCodSit)
		Me.frEdita.Controls.Add(Me.cmdPlist_000)
		Me.frEdita.Controls.Add(Me.txeDataFim)
		Me.frEdita.Controls.Add(Me.txeDataIni)
		Me.frEdita.Controls.Add(Me.lblUltSituacao)
		Me.frEdita.Controls.Add(Me.Label6)
		Me.frEdita.Controls.Add(Me.Label5)
		Me.frEdita.Controls.Add(Me.Label2)
		Me.frEdita.Enabled = False
		Me.frEdita.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.frEdita.ForeColor = System.Drawing.SystemColors.ControlText
		Me.frEdita.Location = New System.Drawing.Point(4, 124)
		Me.frEdita.Name = "frEdita"
		Me.frEdita.Size = New System.Drawing.Size(523, 73)
		Me.frEdita.TabIndex = 16
		Me.frEdita.TabStop = False
		Me.frEdita.Text = "<...>"
		'
		'txCodSit
		'
		Me.txCodSit.Enabled = False
		Me.txCodSit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txCodSit.Location = New System.Drawing.Point(112, 48)
		Me.txCodSit.Name = "txCodSit"
		Me.txCodSit.Size = New System.Drawing.Size(41, 20)
		Me.txCodSit.TabIndex = 19
		'
		'cmdPlist_000
		'
		Me.cmdPlist_000.BackColor = System.Drawing.SystemColors.Control
		Me.cmdPlist_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdPlist_000.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdPlist_000.Location = New System.Drawing.Point(156, 47)
		Me.cmdPlist_000.Name = "cmdPlist_000"
		Me.cmdPlist_000.Picture = CType(resources.GetObject("cmdPlist_000.Picture"), System.Drawing.Image)
		Me.cmdPlist_000.Size = New System.Drawing.Size(24, 22)
		Me.cmdPlist_000.TabIndex = 5
		Me.cmdPlist_000.Text = "..."
		Me.cmdPlist_000.UseVisualStyleBackColor = False
		'
		'txeDataFim
		'
		Me.txeDataFim.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskExcludeLiterals
		Me.txeDataFim.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
		Me.txeDataFim.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txeDataFim.HidePromptOnLeave = True
		Me.txeDataFim.Location = New System.Drawing.Point(272, 20)
		Me.txeDataFim.Mask = "##/##/####"
		Me.txeDataFim.Name = "txeDataFim"
		Me.txeDataFim.ResetOnPrompt = False
		Me.txeDataFim.ResetOnSpace = False
		Me.txeDataFim.Size = New System.Drawing.Size(81, 20)
		Me.txeDataFim.TabIndex = 4
		Me.txeDataFim.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
		'
		'txeDataIni
		'
		Me.txeDataIni.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskExcludeLiterals
		Me.txeDataIni.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
		Me.txeDataIni.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txeDataIni.HidePromptOnLeave = True
		Me.txeDataIni.Location = New System.Drawing.Point(112, 20)
		Me.txeDataIni.Mask = "##/##/####"
		Me.txeDataIni.Name = "txeDataIni"
		Me.txeDataIni.ResetOnPrompt = False
		Me.txeDataIni.ResetOnSpace = False
		Me.txeDataIni.Size = New System.Drawing.Size(81, 20)
		Me.txeDataIni.TabIndex = 3
		Me.txeDataIni.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
		'
		'lblUltSituacao
		'
		Me.lblUltSituacao.BackColor = System.Drawing.SystemColors.Control
		Me.lblUltSituacao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblUltSituacao.ForeColor = System.Drawing.SystemColors.Highlight
		Me.lblUltSituacao.Location = New System.Drawing.Point(185, 52)
		Me.lblUltSituacao.Name = "lblUltSituacao"
		Me.lblUltSituacao.Size = New System.Drawing.Size(229, 13)
		Me.lblUltSituacao.TabIndex = 21
		Me.lblUltSituacao.Text = "ultsituacao"
		'
		'Label6
		'
		Me.Label6.AutoSize = True
		Me.Label6.BackColor = System.Drawing.SystemColors.Control
		Me.Label6.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
		Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label6.Location = New System.Drawing.Point(9, 51)
		Me.Label6.Name = "Label6"
		Me.Label6.Size = New System.Drawing.Size(100, 13)
		Me.Label6.TabIndex = 20
		Me.Label6.Text = "Código da Situação"
		'
		'Label5
		'
		Me.Label5.AutoSize = True
		Me.Label5.BackColor = System.Drawing.SystemColors.Control
		Me.Label5.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
		Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label5.Location = New System.Drawing.Point(34, 23)
		Me.Label5.Name = "Label5"
		Me.Label5.Size = New System.Drawing.Size(75, 13)
		Me.Label5.TabIndex = 18
		Me.Label5.Text = "Data de Início"
		'
		'Label2
		'
		Me.Label2.AutoSize = True
		Me.Label2.BackColor = System.Drawing.SystemColors.Control
		Me.Label2.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
		Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label2.Location = New System.Drawing.Point(205, 23)
		Me.Label2.Name = "Label2"
		Me.Label2.Size = New System.Drawing.Size(64, 13)
		Me.Label2.TabIndex = 17
		Me.Label2.Text = "Data de Fim"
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
		Me.grCot.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.grCot.ForeColorFixed = System.Drawing.Color.Empty
		Me.grCot.ForeColorSel = System.Drawing.Color.Red
		Me.grCot.FormatString = Nothing
		Me.grCot.GridColor = System.Drawing.Color.Empty
		Me.grCot.GridColorFixed = System.Drawing.Color.Empty
		Me.grCot.GridLines = VBLibrary.MSFlexGridLib.GridLineSettings.flexGridNone
		Me.grCot.GridLinesFixed = VBLibrary.MSFlexGridLib.GridLineSettings.flexGridNone
		Me.grCot.GridLineWidth = CType(0, Short)
		Me.grCot.HighLight = VBLibrary.MSFlexGridLib.HighLightSettings.flexHighlightNever
		Me.grCot.Location = New System.Drawing.Point(4, 8)
		Me.grCot.Name = "grCot"
		Me.grCot.Redraw = False
		Me.grCot.ScrollBars = VBLibrary.MSFlexGridLib.ScrollBarsSettings.flexScrollBarVertical
		Me.grCot.SelectionMode = VBLibrary.MSFlexGridLib.SelectionModeSettings.flexSelectionByRow
		Me.grCot.Size = New System.Drawing.Size(523, 113)
		Me.grCot.TabIndex = 7
		'
		'PL1
		'
		Me.PL1.BackColor = System.Drawing.SystemColors.Control
		Me.PL1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.PL1.InvisibleAtRuntime = True
		Me.PL1.KeyPreview = True
		Me.PL1.Location = New System.Drawing.Point(336, -20)
		Me.PL1.Name = "PL1"
		Me.PL1.Size = New System.Drawing.Size(22, 22)
		Me.PL1.TabIndex = 17
		'
		'SSTab1_TabPage1
		'
		Me.SSTab1_TabPage1.BackColor = System.Drawing.SystemColors.Control
		Me.SSTab1_TabPage1.Controls.Add(Me.frUltSituacao)
		Me.SSTab1_TabPage1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.SSTab1_TabPage1.Location = New System.Drawing.Point(4, 24)
		Me.SSTab1_TabPage1.Name = "SSTab1_TabPage1"
		Me.SSTab1_TabPage1.Size = New System.Drawing.Size(533, 201)
		Me.SSTab1_TabPage1.TabIndex = 1
		Me.SSTab1_TabPage1.Text = "Última Situação"
		'
		'frUltSituacao
		'
		Me.frUltSituacao.BackColor = System.Drawing.SystemColors.Control
		Me.frUltSituacao.Controls.Add(Me.cmdAltSit)
		Me.frUltSituacao.Controls.Add(Me.txUltSituacao)
		Me.frUltSituacao.Controls.Add(Me.cmdPlist_001)
		Me.frUltSituacao.Controls.Add(Me.Label1)
		Me.frUltSituacao.Controls.Add(Me.lblSituacao)
		Me.frUltSituacao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.frUltSituacao.ForeColor = System.Drawing.SystemColors.ControlText
		Me.frUltSituacao.Location = New System.Drawing.Point(8, 8)
		Me.frUltSituacao.Name = "frUltSituacao"
		Me.frUltSituacao.Size = New System.Drawing.Size(429, 81)
		Me.frUltSituacao.TabIndex = 10
		Me.frUltSituacao.TabStop = False
		Me.frUltSituacao.Text = "Última Situação"
		'
		'cmdAltSit
		'
		Me.cmdAltSit.BackColor = System.Drawing.SystemColors.Control
		Me.cmdAltSit.Enabled = False
		Me.cmdAltSit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdAltSit.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdAltSit.Location = New System.Drawing.Point(352, 48)
		Me.cmdAltSit.Name = "cmdAltSit"
		Me.cmdAltSit.Size = New System.Drawing.Size(64, 22)
		Me.cmdAltSit.TabIndex = 13
		Me.cmdAltSit.Text = "&Altera"
		Me.cmdAltSit.UseVisualStyleBackColor = False
		'
		'txUltSituacao
		'
		Me.txUltSituacao.Enabled = False
		Me.txUltSituacao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txUltSituacao.Location = New System.Drawing.Point(12, 44)
		Me.txUltSituacao.Name = "txUltSituacao"
		Me.txUltSituacao.Size = New System.Drawing.Size(37, 20)
		Me.txUltSituacao.TabIndex = 12
		'
		'cmdPlist_001
		'
		Me.cmdPlist_001.BackColor = System.Drawing.SystemColors.Control
		Me.cmdPlist_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdPlist_001.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdPlist_001.Location = New System.Drawing.Point(52, 43)
		Me.cmdPlist_001.Name = "cmdPlist_001"
		Me.cmdPlist_001.Size = New System.Drawing.Size(24, 22)
		Me.cmdPlist_001.TabIndex = 11
		Me.cmdPlist_001.Text = "..."
		Me.cmdPlist_001.UseVisualStyleBackColor = False
		'
		'Label1
		'
		Me.Label1.AutoSize = True
		Me.Label1.BackColor = System.Drawing.SystemColors.Control
		Me.Label1.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
		Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.Location = New System.Drawing.Point(9, 24)
		Me.Label1.Name = "Label1"
		Me.Label1.Size = New System.Drawing.Size(138, 13)
		Me.Label1.TabIndex = 15
		Me.Label1.Text = "Escolha e Salve a Situação"
		'
		'lblSituacao
		'
		Me.lblSituacao.BackColor = System.Drawing.SystemColors.Control
		Me.lblSituacao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblSituacao.ForeColor = System.Drawing.Color.Blue
		Me.lblSituacao.Location = New System.Drawing.Point(79, 47)
		Me.lblSituacao.Name = "lblSituacao"
		Me.lblSituacao.Size = New System.Drawing.Size(238, 15)
		Me.lblSituacao.TabIndex = 14
		Me.lblSituacao.Text = "Situacao"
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
		Me.Picture1.Size = New System.Drawing.Size(553, 49)
		Me.Picture1.TabIndex = 1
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
		Me.Label3.Size = New System.Drawing.Size(239, 13)
		Me.Label3.TabIndex = 9
		Me.Label3.Text = "Manutenção de Situação do Colaborador"
		'
		'Label4
		'
		Me.Label4.AutoSize = True
		Me.Label4.BackColor = System.Drawing.SystemColors.Control
		Me.Label4.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
		Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label4.Location = New System.Drawing.Point(28, 24)
		Me.Label4.Name = "Label4"
		Me.Label4.Size = New System.Drawing.Size(261, 13)
		Me.Label4.TabIndex = 8
		Me.Label4.Text = "Permite alterar diretamente a Situação do Colaborador"
		'
		'CRTBAR1
		'
		Me.CRTBAR1.Align = VBLibrary.VBRUN.AlignConstants.vbAlignTop
		Me.CRTBAR1.BackColor = System.Drawing.SystemColors.Control
		Me.CRTBAR1.Dock = System.Windows.Forms.DockStyle.Top
		Me.CRTBAR1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CRTBAR1.Location = New System.Drawing.Point(0, 49)
		Me.CRTBAR1.Name = "CRTBAR1"
		Me.CRTBAR1.Size = New System.Drawing.Size(553, 39)
		Me.CRTBAR1.TabIndex = 2
		'
		'f77AjusteSituacao
		'
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
		Me.AutoSize = True
		Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
		Me.BorderStyle = VBLibrary.VBRUN.FormBorderStyleConstants.vbFixedSingle
		Me.ClientSize = New System.Drawing.Size(553, 406)
		Me.Controls.Add(Me.CRTBAR1)
		Me.Controls.Add(Me.Picture1)
		Me.Controls.Add(Me.CRMATR1)
		Me.Controls.Add(Me.SSTab1)
		Me.HelpContextID = 610100
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.Location = New System.Drawing.Point(42, 66)
		Me.MaxButton = False
		Me.MDIChild = True
		Me.Name = "f77AjusteSituacao"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
		Me.Tag = "6010000"
		Me.Text = "Arquivo"
		CType(Me.CRMATR1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.SSTab1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.SSTab1.ResumeLayout(False)
		Me.SSTab1_TabPage0.ResumeLayout(False)
		Me.frEdita.ResumeLayout(False)
		Me.frEdita.PerformLayout()
		CType(Me.grCot, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.PL1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.SSTab1_TabPage1.ResumeLayout(False)
		Me.frUltSituacao.ResumeLayout(False)
		Me.frUltSituacao.PerformLayout()
		CType(Me.Picture1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.Picture1.ResumeLayout(False)
		Me.Picture1.PerformLayout()
		CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
    Public WithEvents CRMATR1 As CRSelMat80.CRMATR
    Public WithEvents SSTab1 As VBLibrary.VB6SSTab
    Public WithEvents SSTab1_TabPage0 As System.Windows.Forms.TabPage
    Public WithEvents frEdita As VBLibrary.VB6Frame
    Public WithEvents txCodSit As VBLibrary.VB6TextBox
    Public WithEvents cmdPlist_000 As VBLibrary.VB6CommandButton
    Public WithEvents txeDataFim As VBLibrary.VB6MaskEdBox
    Public WithEvents txeDataIni As VBLibrary.VB6MaskEdBox
    Public WithEvents lblUltSituacao As VBLibrary.VB6Label
    Public WithEvents Label6 As VBLibrary.VB6Label
    Public WithEvents Label5 As VBLibrary.VB6Label
    Public WithEvents Label2 As VBLibrary.VB6Label
    Public WithEvents grCot As VBLibrary.VB6MSFlexGrid
    Public WithEvents PL1 As CRPLst80.PL
    Public WithEvents SSTab1_TabPage1 As System.Windows.Forms.TabPage
    Public WithEvents frUltSituacao As VBLibrary.VB6Frame
    Public WithEvents cmdAltSit As VBLibrary.VB6CommandButton
    Public WithEvents txUltSituacao As VBLibrary.VB6TextBox
    Public WithEvents cmdPlist_001 As VBLibrary.VB6CommandButton
    Public WithEvents Label1 As VBLibrary.VB6Label
    Public WithEvents lblSituacao As VBLibrary.VB6Label
    Public WithEvents Picture1 As VBLibrary.VB6PictureBox
    Public WithEvents Label3 As VBLibrary.VB6Label
    Public WithEvents Label4 As VBLibrary.VB6Label
    Public WithEvents CRTBAR1 As CRToolBar80.CRTBAR
#End Region 
End Class
