<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class f77RubricaFixaImp
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		InitializeComponents()
	End Sub
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overrides Sub InitializeComponents()
		MyBase.ObjectIsInitializing = True
		'This call is required by the Windows Form Designer.
		InitializeComponent()
		cmdDesmarca = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)(New VBLibrary.VB6CommandButton() {cmdDesmarca_001})
		cmdMarca = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)(New VBLibrary.VB6CommandButton() {cmdMarca_001})
		MyBase.ObjectIsInitializing = False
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
	Private components As ComponentModel.IContainer
	Public cmdDesmarca As VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)
	Public cmdMarca As VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f77RubricaFixaImp))
        Me.Frame1 = New VBLibrary.VB6Frame()
        Me.chkHabilitada = New VBLibrary.VB6CheckBox()
        Me.chkNaoHabilitada = New VBLibrary.VB6CheckBox()
        Me.Frame3 = New VBLibrary.VB6Frame()
        Me.txeDtIniVig = New VBLibrary.VB6MaskEdBox()
        Me.txeDtFimVig = New VBLibrary.VB6MaskEdBox()
        Me.label4 = New VBLibrary.VB6Label()
        Me.Label1 = New VBLibrary.VB6Label()
        Me.SSTab1 = New VBLibrary.VB6SSTab()
        Me.SSTab1_TabPage0 = New System.Windows.Forms.TabPage()
        Me.CmdMarcaSit = New VBLibrary.VB6CommandButton()
        Me.CmdDesmSit = New VBLibrary.VB6CommandButton()
        Me.lstRubricas = New VBLibrary.VB6CheckedListBox()
        Me.SSTab1_TabPage1 = New System.Windows.Forms.TabPage()
        Me.lstEmpresa = New VBLibrary.VB6CheckedListBox()
        Me.cmdSelEmpTodos = New VBLibrary.VB6CommandButton()
        Me.cmdDesmEmpTodos = New VBLibrary.VB6CommandButton()
        Me.Frame2 = New VBLibrary.VB6Frame()
        Me.chkIncluiGlobal = New VBLibrary.VB6CheckBox()
        Me.SSTab1_TabPage2 = New System.Windows.Forms.TabPage()
        Me.cmdDesmarca_001 = New VBLibrary.VB6CommandButton()
        Me.cmdMarca_001 = New VBLibrary.VB6CommandButton()
        Me.lstColab = New VBLibrary.VB6CheckedListBox()
        Me.CRMATR1 = New CRSelMat80.CRMATR()
        Me.Picture1 = New VBLibrary.VB6PictureBox()
        Me.Label11 = New VBLibrary.VB6Label()
        Me.Label12 = New VBLibrary.VB6Label()
        Me.CRTBAR1 = New CRToolBar80.CRTBAR()
        Me.Frame1.SuspendLayout()
        Me.Frame3.SuspendLayout()
        CType(Me.SSTab1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SSTab1.SuspendLayout()
        Me.SSTab1_TabPage0.SuspendLayout()
        Me.SSTab1_TabPage1.SuspendLayout()
        Me.Frame2.SuspendLayout()
        Me.SSTab1_TabPage2.SuspendLayout()
        CType(Me.CRMATR1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Picture1.SuspendLayout()
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.chkHabilitada)
        Me.Frame1.Controls.Add(Me.chkNaoHabilitada)
        Me.Frame1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(344, 380)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Size = New System.Drawing.Size(269, 45)
        Me.Frame1.TabIndex = 20
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "Rubricas Fixas Habilitadas"
        '
        'chkHabilitada
        '
        Me.chkHabilitada.BackColor = System.Drawing.SystemColors.Control
        Me.chkHabilitada.Checked = True
        Me.chkHabilitada.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkHabilitada.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkHabilitada.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkHabilitada.Location = New System.Drawing.Point(24, 22)
        Me.chkHabilitada.Name = "chkHabilitada"
        Me.chkHabilitada.Size = New System.Drawing.Size(97, 16)
        Me.chkHabilitada.TabIndex = 22
        Me.chkHabilitada.Text = "Habilitadas"
        Me.chkHabilitada.UseVisualStyleBackColor = False
        '
        'chkNaoHabilitada
        '
        Me.chkNaoHabilitada.BackColor = System.Drawing.SystemColors.Control
        Me.chkNaoHabilitada.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkNaoHabilitada.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkNaoHabilitada.Location = New System.Drawing.Point(140, 22)
        Me.chkNaoHabilitada.Name = "chkNaoHabilitada"
        Me.chkNaoHabilitada.Size = New System.Drawing.Size(121, 16)
        Me.chkNaoHabilitada.TabIndex = 21
        Me.chkNaoHabilitada.Text = "Não Habilitadas"
        Me.chkNaoHabilitada.UseVisualStyleBackColor = False
        '
        'Frame3
        '
        Me.Frame3.BackColor = System.Drawing.SystemColors.Control
        Me.Frame3.Controls.Add(Me.txeDtIniVig)
        Me.Frame3.Controls.Add(Me.txeDtFimVig)
        Me.Frame3.Controls.Add(Me.label4)
        Me.Frame3.Controls.Add(Me.Label1)
        Me.Frame3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame3.Location = New System.Drawing.Point(8, 380)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.Size = New System.Drawing.Size(329, 45)
        Me.Frame3.TabIndex = 15
        Me.Frame3.TabStop = False
        Me.Frame3.Text = "Intervalo de Seleção do Início de Vigência"
        '
        'txeDtIniVig
        '
        Me.txeDtIniVig.ClipMode = VBLibrary.MSMask.ClipModeConstants.ExcludeLiterals
        Me.txeDtIniVig.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txeDtIniVig.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txeDtIniVig.HidePromptOnLeave = True
        Me.txeDtIniVig.Location = New System.Drawing.Point(60, 19)
        Me.txeDtIniVig.Mask = "##/##/####"
        Me.txeDtIniVig.Name = "txeDtIniVig"
        Me.txeDtIniVig.ResetOnPrompt = False
        Me.txeDtIniVig.ResetOnSpace = False
        Me.txeDtIniVig.Size = New System.Drawing.Size(77, 20)
        Me.txeDtIniVig.TabIndex = 16
        Me.txeDtIniVig.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'txeDtFimVig
        '
        Me.txeDtFimVig.ClipMode = VBLibrary.MSMask.ClipModeConstants.ExcludeLiterals
        Me.txeDtFimVig.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txeDtFimVig.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txeDtFimVig.HidePromptOnLeave = True
        Me.txeDtFimVig.Location = New System.Drawing.Point(220, 19)
        Me.txeDtFimVig.Mask = "##/##/####"
        Me.txeDtFimVig.Name = "txeDtFimVig"
        Me.txeDtFimVig.ResetOnPrompt = False
        Me.txeDtFimVig.ResetOnSpace = False
        Me.txeDtFimVig.Size = New System.Drawing.Size(77, 20)
        Me.txeDtFimVig.TabIndex = 17
        Me.txeDtFimVig.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'label4
        '
        Me.label4.AutoSize = True
        Me.label4.BackColor = System.Drawing.SystemColors.Control
        Me.label4.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.label4.Location = New System.Drawing.Point(23, 22)
        Me.label4.Name = "label4"
        Me.label4.Size = New System.Drawing.Size(34, 13)
        Me.label4.TabIndex = 19
        Me.label4.Text = "Início"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(194, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(23, 13)
        Me.Label1.TabIndex = 18
        Me.Label1.Text = "Fim"
        '
        'SSTab1
        '
        Me.SSTab1.Controls.Add(Me.SSTab1_TabPage0)
        Me.SSTab1.Controls.Add(Me.SSTab1_TabPage1)
        Me.SSTab1.Controls.Add(Me.SSTab1_TabPage2)
        Me.SSTab1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab1.ItemSize = New System.Drawing.Size(62, 20)
        Me.SSTab1.Location = New System.Drawing.Point(8, 92)
        Me.SSTab1.Multiline = True
        Me.SSTab1.Name = "SSTab1"
        Me.SSTab1.SelectedIndex = 0
        Me.SSTab1.ShowToolTips = True
        Me.SSTab1.Size = New System.Drawing.Size(605, 281)
        Me.SSTab1.SizeMode = System.Windows.Forms.TabSizeMode.FillToRight
        Me.SSTab1.Tab = 0
        Me.SSTab1.TabCaptionAlignment = System.Drawing.StringAlignment.Center
        Me.SSTab1.TabIndex = 4
        Me.SSTab1.TabMaxWidth = 0!
        '
        'SSTab1_TabPage0
        '
        Me.SSTab1_TabPage0.BackColor = System.Drawing.SystemColors.Control
        Me.SSTab1_TabPage0.Controls.Add(Me.CmdMarcaSit)
        Me.SSTab1_TabPage0.Controls.Add(Me.CmdDesmSit)
        Me.SSTab1_TabPage0.Controls.Add(Me.lstRubricas)
        Me.SSTab1_TabPage0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab1_TabPage0.Location = New System.Drawing.Point(4, 24)
        Me.SSTab1_TabPage0.Name = "SSTab1_TabPage0"
        Me.SSTab1_TabPage0.Size = New System.Drawing.Size(597, 253)
        Me.SSTab1_TabPage0.TabIndex = 0
        Me.SSTab1_TabPage0.Text = "Rubricas Fixas"
        '
        'CmdMarcaSit
        '
        Me.CmdMarcaSit.BackColor = System.Drawing.SystemColors.Control
        Me.CmdMarcaSit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdMarcaSit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdMarcaSit.Location = New System.Drawing.Point(484, 200)
        Me.CmdMarcaSit.Name = "CmdMarcaSit"
        Me.CmdMarcaSit.Size = New System.Drawing.Size(101, 21)
        Me.CmdMarcaSit.TabIndex = 14
        Me.CmdMarcaSit.Text = "Seleciona Todas"
        Me.CmdMarcaSit.UseVisualStyleBackColor = False
        '
        'CmdDesmSit
        '
        Me.CmdDesmSit.BackColor = System.Drawing.SystemColors.Control
        Me.CmdDesmSit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdDesmSit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdDesmSit.Location = New System.Drawing.Point(484, 224)
        Me.CmdDesmSit.Name = "CmdDesmSit"
        Me.CmdDesmSit.Size = New System.Drawing.Size(101, 21)
        Me.CmdDesmSit.TabIndex = 9
        Me.CmdDesmSit.Text = "Desmarca Todas"
        Me.CmdDesmSit.UseVisualStyleBackColor = False
        '
        'lstRubricas
        '
        Me.lstRubricas.CheckOnClick = True
        Me.lstRubricas.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstRubricas.ItemDataValues = "lstRubricas\r0"
        Me.lstRubricas.Location = New System.Drawing.Point(16, 16)
        Me.lstRubricas.Name = "lstRubricas"
        Me.lstRubricas.Size = New System.Drawing.Size(451, 229)
        Me.lstRubricas.Sorted = True
        Me.lstRubricas.TabIndex = 8
        '
        'SSTab1_TabPage1
        '
        Me.SSTab1_TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me.SSTab1_TabPage1.Controls.Add(Me.lstEmpresa)
        Me.SSTab1_TabPage1.Controls.Add(Me.cmdSelEmpTodos)
        Me.SSTab1_TabPage1.Controls.Add(Me.cmdDesmEmpTodos)
        Me.SSTab1_TabPage1.Controls.Add(Me.Frame2)
        Me.SSTab1_TabPage1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab1_TabPage1.Location = New System.Drawing.Point(4, 24)
        Me.SSTab1_TabPage1.Name = "SSTab1_TabPage1"
        Me.SSTab1_TabPage1.Size = New System.Drawing.Size(597, 253)
        Me.SSTab1_TabPage1.TabIndex = 1
        Me.SSTab1_TabPage1.Text = "Empresas"
        '
        'lstEmpresa
        '
        Me.lstEmpresa.CheckOnClick = True
        Me.lstEmpresa.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstEmpresa.ItemDataValues = "lstEmpresa\r0"
        Me.lstEmpresa.Location = New System.Drawing.Point(16, 60)
        Me.lstEmpresa.Name = "lstEmpresa"
        Me.lstEmpresa.Size = New System.Drawing.Size(451, 184)
        Me.lstEmpresa.TabIndex = 5
        '
        'cmdSelEmpTodos
        '
        Me.cmdSelEmpTodos.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSelEmpTodos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSelEmpTodos.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSelEmpTodos.Location = New System.Drawing.Point(484, 200)
        Me.cmdSelEmpTodos.Name = "cmdSelEmpTodos"
        Me.cmdSelEmpTodos.Size = New System.Drawing.Size(101, 21)
        Me.cmdSelEmpTodos.TabIndex = 6
        Me.cmdSelEmpTodos.Text = "Seleciona Todos"
        Me.cmdSelEmpTodos.UseVisualStyleBackColor = False
        '
        'cmdDesmEmpTodos
        '
        Me.cmdDesmEmpTodos.BackColor = System.Drawing.SystemColors.Control
        Me.cmdDesmEmpTodos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDesmEmpTodos.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDesmEmpTodos.Location = New System.Drawing.Point(484, 224)
        Me.cmdDesmEmpTodos.Name = "cmdDesmEmpTodos"
        Me.cmdDesmEmpTodos.Size = New System.Drawing.Size(101, 21)
        Me.cmdDesmEmpTodos.TabIndex = 7
        Me.cmdDesmEmpTodos.Text = "Desmarca Todos"
        Me.cmdDesmEmpTodos.UseVisualStyleBackColor = False
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me.chkIncluiGlobal)
        Me.Frame2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(16, 12)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Size = New System.Drawing.Size(449, 37)
        Me.Frame2.TabIndex = 23
        Me.Frame2.TabStop = False
        '
        'chkIncluiGlobal
        '
        Me.chkIncluiGlobal.BackColor = System.Drawing.SystemColors.Control
        Me.chkIncluiGlobal.Checked = True
        Me.chkIncluiGlobal.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkIncluiGlobal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkIncluiGlobal.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkIncluiGlobal.Location = New System.Drawing.Point(8, 14)
        Me.chkIncluiGlobal.Name = "chkIncluiGlobal"
        Me.chkIncluiGlobal.Size = New System.Drawing.Size(430, 16)
        Me.chkIncluiGlobal.TabIndex = 24
        Me.chkIncluiGlobal.Text = "Inclui Rubricas Fixas de Abrangência Global (Rubricas não Vinculadas à Empresas)"
        Me.chkIncluiGlobal.UseVisualStyleBackColor = False
        '
        'SSTab1_TabPage2
        '
        Me.SSTab1_TabPage2.BackColor = System.Drawing.SystemColors.Control
        Me.SSTab1_TabPage2.Controls.Add(Me.cmdDesmarca_001)
        Me.SSTab1_TabPage2.Controls.Add(Me.cmdMarca_001)
        Me.SSTab1_TabPage2.Controls.Add(Me.lstColab)
        Me.SSTab1_TabPage2.Controls.Add(Me.CRMATR1)
        Me.SSTab1_TabPage2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab1_TabPage2.Location = New System.Drawing.Point(4, 24)
        Me.SSTab1_TabPage2.Name = "SSTab1_TabPage2"
        Me.SSTab1_TabPage2.Size = New System.Drawing.Size(597, 253)
        Me.SSTab1_TabPage2.TabIndex = 2
        Me.SSTab1_TabPage2.Text = "Colaboradores Específicos"
        '
        'cmdDesmarca_001
        '
        Me.cmdDesmarca_001.BackColor = System.Drawing.SystemColors.Control
        Me.cmdDesmarca_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDesmarca_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDesmarca_001.Location = New System.Drawing.Point(479, 226)
        Me.cmdDesmarca_001.Name = "cmdDesmarca_001"
        Me.cmdDesmarca_001.Size = New System.Drawing.Size(101, 21)
        Me.cmdDesmarca_001.TabIndex = 13
        Me.cmdDesmarca_001.Text = "Desmarca Todos"
        Me.cmdDesmarca_001.UseVisualStyleBackColor = False
        '
        'cmdMarca_001
        '
        Me.cmdMarca_001.BackColor = System.Drawing.SystemColors.Control
        Me.cmdMarca_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdMarca_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdMarca_001.Location = New System.Drawing.Point(479, 202)
        Me.cmdMarca_001.Name = "cmdMarca_001"
        Me.cmdMarca_001.Size = New System.Drawing.Size(101, 21)
        Me.cmdMarca_001.TabIndex = 12
        Me.cmdMarca_001.Text = "Seleciona Todos"
        Me.cmdMarca_001.UseVisualStyleBackColor = False
        '
        'lstColab
        '
        Me.lstColab.CheckOnClick = True
        Me.lstColab.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstColab.ItemDataValues = "LstCargo\r0"
        Me.lstColab.Location = New System.Drawing.Point(11, 92)
        Me.lstColab.Name = "lstColab"
        Me.lstColab.Size = New System.Drawing.Size(452, 154)
        Me.lstColab.TabIndex = 11
        '
        'CRMATR1
        '
        Me.CRMATR1.BackColor = System.Drawing.SystemColors.Control
        Me.CRMATR1.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.CRMATR1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CRMATR1.Location = New System.Drawing.Point(6, 8)
        Me.CRMATR1.MaximumSize = New System.Drawing.Size(694, 98)
        Me.CRMATR1.MinimumSize = New System.Drawing.Size(414, 76)
        Me.CRMATR1.Name = "CRMATR1"
        Me.CRMATR1.ScaleMode = VBLibrary.VBRUN.ScaleModeConstants.vbPixels
        Me.CRMATR1.Size = New System.Drawing.Size(586, 76)
        Me.CRMATR1.TabIndex = 10
        '
        'Picture1
        '
        Me.Picture1.BackColor = System.Drawing.SystemColors.Window
        Me.Picture1.BorderStyle = VBLibrary.VB6BorderStyleConstants.FixedSingle
        Me.Picture1.Controls.Add(Me.Label11)
        Me.Picture1.Controls.Add(Me.Label12)
        Me.Picture1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Picture1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Picture1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Picture1.Location = New System.Drawing.Point(0, 0)
        Me.Picture1.Name = "Picture1"
        Me.Picture1.Size = New System.Drawing.Size(621, 49)
        Me.Picture1.TabIndex = 0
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
        Me.Label11.TabIndex = 1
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
        Me.Label12.Size = New System.Drawing.Size(194, 13)
        Me.Label12.TabIndex = 2
        Me.Label12.Text = "Emissão da Relação de Rubricas Fixas."
        '
        'CRTBAR1
        '
        Me.CRTBAR1.Align = VBLibrary.VBRUN.AlignConstants.vbAlignTop
        Me.CRTBAR1.BackColor = System.Drawing.SystemColors.Control
        Me.CRTBAR1.Dock = System.Windows.Forms.DockStyle.Top
        Me.CRTBAR1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CRTBAR1.Location = New System.Drawing.Point(0, 49)
        Me.CRTBAR1.Name = "CRTBAR1"
        Me.CRTBAR1.Size = New System.Drawing.Size(621, 39)
        Me.CRTBAR1.TabIndex = 3
        '
        'f77RubricaFixaImp
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BorderStyle = VBLibrary.VBRUN.FormBorderStyleConstants.FixedSingle
        Me.ClientSize = New System.Drawing.Size(621, 432)
        Me.Controls.Add(Me.CRTBAR1)
        Me.Controls.Add(Me.Picture1)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.Frame3)
        Me.Controls.Add(Me.SSTab1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(152, 142)
        Me.MaxButton = False
        Me.MDIChild = True
        Me.MinButton = False
        Me.MinimizeBox = False
        Me.Name = "f77RubricaFixaImp"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Rubricas Fixas"
        Me.Frame1.ResumeLayout(False)
        Me.Frame3.ResumeLayout(False)
        Me.Frame3.PerformLayout()
        CType(Me.SSTab1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SSTab1.ResumeLayout(False)
        Me.SSTab1_TabPage0.ResumeLayout(False)
        Me.SSTab1_TabPage1.ResumeLayout(False)
        Me.Frame2.ResumeLayout(False)
        Me.SSTab1_TabPage2.ResumeLayout(False)
        CType(Me.CRMATR1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Picture1.ResumeLayout(False)
        Me.Picture1.PerformLayout()
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents Frame1 As VBLibrary.VB6Frame
    Public WithEvents chkHabilitada As VBLibrary.VB6CheckBox
    Public WithEvents chkNaoHabilitada As VBLibrary.VB6CheckBox
    Public WithEvents Frame3 As VBLibrary.VB6Frame
    Public WithEvents txeDtIniVig As VBLibrary.VB6MaskEdBox
    Public WithEvents txeDtFimVig As VBLibrary.VB6MaskEdBox
    Public WithEvents label4 As VBLibrary.VB6Label
    Public WithEvents Label1 As VBLibrary.VB6Label
    Public WithEvents SSTab1 As VBLibrary.VB6SSTab
    Public WithEvents SSTab1_TabPage0 As System.Windows.Forms.TabPage
    Public WithEvents CmdMarcaSit As VBLibrary.VB6CommandButton
    Public WithEvents CmdDesmSit As VBLibrary.VB6CommandButton
    Public WithEvents lstRubricas As VBLibrary.VB6CheckedListBox
    Public WithEvents SSTab1_TabPage1 As System.Windows.Forms.TabPage
    Public WithEvents lstEmpresa As VBLibrary.VB6CheckedListBox
    Public WithEvents cmdSelEmpTodos As VBLibrary.VB6CommandButton
    Public WithEvents cmdDesmEmpTodos As VBLibrary.VB6CommandButton
    Public WithEvents Frame2 As VBLibrary.VB6Frame
    Public WithEvents chkIncluiGlobal As VBLibrary.VB6CheckBox
    Public WithEvents SSTab1_TabPage2 As System.Windows.Forms.TabPage
    Public WithEvents cmdDesmarca_001 As VBLibrary.VB6CommandButton
    Public WithEvents cmdMarca_001 As VBLibrary.VB6CommandButton
    Public WithEvents lstColab As VBLibrary.VB6CheckedListBox
    Public WithEvents CRMATR1 As CRSelMat80.CRMATR
    Public WithEvents Picture1 As VBLibrary.VB6PictureBox
    Public WithEvents Label12 As VBLibrary.VB6Label
    Public WithEvents Label11 As VBLibrary.VB6Label
    Public WithEvents CRTBAR1 As CRToolBar80.CRTBAR
#End Region
End Class
