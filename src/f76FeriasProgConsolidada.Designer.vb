<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class f76FeriasProgConsolidada
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponents()
	End Sub
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overrides Sub InitializeComponents()
		MyBase.ObjectIsInitializing = True
		InitializeComponent()
		opEstrLot = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {opEstrLot_000, opEstrLot_002, opEstrLot_001})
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
	Private components As System.ComponentModel.IContainer
	Public opEstrLot As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
	Public WithEvents Frame5 As VBLibrary.VB6Frame
	Public WithEvents chkQbrCargo As VBLibrary.VB6CheckBox
	Public WithEvents Frame1 As VBLibrary.VB6Frame
	Public WithEvents opEstrLot_000 As VBLibrary.VB6OptionButton
	Public WithEvents opEstrLot_002 As VBLibrary.VB6OptionButton
	Public WithEvents cmdPLst As VBLibrary.VB6CommandButton
	Public WithEvents txSubDvLot As VBLibrary.VB6TextBox
	Public WithEvents opEstrLot_001 As VBLibrary.VB6OptionButton
	Public WithEvents chkSubDivisao As VBLibrary.VB6CheckBox
	Public WithEvents chkAgrupLotac As VBLibrary.VB6CheckBox
	Public WithEvents Picture1 As VBLibrary.VB6PictureBox
	Public WithEvents Label12 As VBLibrary.VB6Label
	Public WithEvents lblTitulo As VBLibrary.VB6Label
	Public WithEvents cmdDesTodos As VBLibrary.VB6CommandButton
	Public WithEvents cmdSelTodos As VBLibrary.VB6CommandButton
	Public WithEvents LstTpPess As VBLibrary.VB6CheckedListBox
	Public WithEvents mskCompet As VBLibrary.VB6MaskEdBox
	Public WithEvents PL1 As CRPLst80.PL
	Public WithEvents CRTBAR1 As CRToolBar80.CRTBAR
	Public WithEvents Label2 As VBLibrary.VB6Label
	Public WithEvents Label1 As VBLibrary.VB6Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f76FeriasProgConsolidada))
		Me.Frame5 = New VBLibrary.VB6Frame()
		Me.chkQbrCargo = New VBLibrary.VB6CheckBox()
		Me.Frame1 = New VBLibrary.VB6Frame()
		Me.opEstrLot_000 = New VBLibrary.VB6OptionButton()
		Me.opEstrLot_002 = New VBLibrary.VB6OptionButton()
		Me.cmdPLst = New VBLibrary.VB6CommandButton()
		Me.txSubDvLot = New VBLibrary.VB6TextBox()
		Me.opEstrLot_001 = New VBLibrary.VB6OptionButton()
		Me.chkSubDivisao = New VBLibrary.VB6CheckBox()
		Me.chkAgrupLotac = New VBLibrary.VB6CheckBox()
		Me.Picture1 = New VBLibrary.VB6PictureBox()
		Me.lblTitulo = New VBLibrary.VB6Label()
		Me.Label12 = New VBLibrary.VB6Label()
		Me.cmdDesTodos = New VBLibrary.VB6CommandButton()
		Me.cmdSelTodos = New VBLibrary.VB6CommandButton()
		Me.LstTpPess = New VBLibrary.VB6CheckedListBox()
		Me.mskCompet = New VBLibrary.VB6MaskEdBox()
		Me.PL1 = New CRPLst80.PL()
		Me.CRTBAR1 = New CRToolBar80.CRTBAR()
		Me.Label2 = New VBLibrary.VB6Label()
		Me.Label1 = New VBLibrary.VB6Label()
		Me.Frame5.SuspendLayout()
		Me.Frame1.SuspendLayout()
		CType(Me.Picture1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.Picture1.SuspendLayout()
		CType(Me.PL1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'Frame5
		'
		Me.Frame5.BackColor = System.Drawing.SystemColors.Control
		Me.Frame5.Controls.Add(Me.chkQbrCargo)
		Me.Frame5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame5.Location = New System.Drawing.Point(12, 364)
		Me.Frame5.Name = "Frame5"
		Me.Frame5.Size = New System.Drawing.Size(137, 33)
		Me.Frame5.TabIndex = 17
		Me.Frame5.TabStop = False
		'
		'chkQbrCargo
		'
		Me.chkQbrCargo.BackColor = System.Drawing.SystemColors.Control
		Me.chkQbrCargo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkQbrCargo.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkQbrCargo.Location = New System.Drawing.Point(12, 11)
		Me.chkQbrCargo.Name = "chkQbrCargo"
		Me.chkQbrCargo.Size = New System.Drawing.Size(120, 17)
		Me.chkQbrCargo.TabIndex = 18
		Me.chkQbrCargo.Text = "Quebra por Cargo"
		Me.chkQbrCargo.UseVisualStyleBackColor = False
		'
		'Frame1
		'
		Me.Frame1.BackColor = System.Drawing.SystemColors.Control
		Me.Frame1.Controls.Add(Me.opEstrLot_000)
		Me.Frame1.Controls.Add(Me.opEstrLot_002)
		Me.Frame1.Controls.Add(Me.cmdPLst)
		Me.Frame1.Controls.Add(Me.txSubDvLot)
		Me.Frame1.Controls.Add(Me.opEstrLot_001)
		Me.Frame1.Controls.Add(Me.chkSubDivisao)
		Me.Frame1.Controls.Add(Me.chkAgrupLotac)
		Me.Frame1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame1.Location = New System.Drawing.Point(12, 244)
		Me.Frame1.Name = "Frame1"
		Me.Frame1.Size = New System.Drawing.Size(365, 117)
		Me.Frame1.TabIndex = 9
		Me.Frame1.TabStop = False
		Me.Frame1.Text = "Opções de Emissão"
		'
		'opEstrLot_000
		'
		Me.opEstrLot_000.BackColor = System.Drawing.SystemColors.Control
		Me.opEstrLot_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.opEstrLot_000.ForeColor = System.Drawing.SystemColors.ControlText
		Me.opEstrLot_000.Location = New System.Drawing.Point(13, 18)
		Me.opEstrLot_000.Name = "opEstrLot_000"
		Me.opEstrLot_000.Size = New System.Drawing.Size(101, 21)
		Me.opEstrLot_000.TabIndex = 16
		Me.opEstrLot_000.TabStop = True
		Me.opEstrLot_000.Text = "Empresa"
		Me.opEstrLot_000.UseVisualStyleBackColor = False
		'
		'opEstrLot_002
		'
		Me.opEstrLot_002.BackColor = System.Drawing.SystemColors.Control
		Me.opEstrLot_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.opEstrLot_002.ForeColor = System.Drawing.SystemColors.ControlText
		Me.opEstrLot_002.Location = New System.Drawing.Point(13, 58)
		Me.opEstrLot_002.Name = "opEstrLot_002"
		Me.opEstrLot_002.Size = New System.Drawing.Size(91, 17)
		Me.opEstrLot_002.TabIndex = 15
		Me.opEstrLot_002.TabStop = True
		Me.opEstrLot_002.Text = "Lotação"
		Me.opEstrLot_002.UseVisualStyleBackColor = False
		'
		'cmdPLst
		'
		Me.cmdPLst.BackColor = System.Drawing.SystemColors.Control
		Me.cmdPLst.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdPLst.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdPLst.Location = New System.Drawing.Point(334, 73)
		Me.cmdPLst.Name = "cmdPLst"
		Me.cmdPLst.Picture = CType(resources.GetObject("cmdPLst.Picture"), System.Drawing.Image)
		Me.cmdPLst.Size = New System.Drawing.Size(24, 22)
		Me.cmdPLst.TabIndex = 14
		Me.cmdPLst.Text = "..."
		Me.cmdPLst.UseVisualStyleBackColor = False
		'
		'txSubDvLot
		'
		Me.txSubDvLot.Enabled = False
		Me.txSubDvLot.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txSubDvLot.Location = New System.Drawing.Point(118, 74)
		Me.txSubDvLot.Name = "txSubDvLot"
		Me.txSubDvLot.Size = New System.Drawing.Size(213, 20)
		Me.txSubDvLot.TabIndex = 13
		'
		'opEstrLot_001
		'
		Me.opEstrLot_001.BackColor = System.Drawing.SystemColors.Control
		Me.opEstrLot_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.opEstrLot_001.ForeColor = System.Drawing.SystemColors.ControlText
		Me.opEstrLot_001.Location = New System.Drawing.Point(13, 39)
		Me.opEstrLot_001.Name = "opEstrLot_001"
		Me.opEstrLot_001.Size = New System.Drawing.Size(58, 15)
		Me.opEstrLot_001.TabIndex = 12
		Me.opEstrLot_001.TabStop = True
		Me.opEstrLot_001.Text = "Filial"
		Me.opEstrLot_001.UseVisualStyleBackColor = False
		'
		'chkSubDivisao
		'
		Me.chkSubDivisao.BackColor = System.Drawing.SystemColors.Control
		Me.chkSubDivisao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkSubDivisao.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkSubDivisao.Location = New System.Drawing.Point(29, 76)
		Me.chkSubDivisao.Name = "chkSubDivisao"
		Me.chkSubDivisao.Size = New System.Drawing.Size(87, 16)
		Me.chkSubDivisao.TabIndex = 11
		Me.chkSubDivisao.Text = "Sub-divisão"
		Me.chkSubDivisao.UseVisualStyleBackColor = False
		'
		'chkAgrupLotac
		'
		Me.chkAgrupLotac.BackColor = System.Drawing.SystemColors.Control
		Me.chkAgrupLotac.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkAgrupLotac.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkAgrupLotac.Location = New System.Drawing.Point(29, 96)
		Me.chkAgrupLotac.Name = "chkAgrupLotac"
		Me.chkAgrupLotac.Size = New System.Drawing.Size(315, 16)
		Me.chkAgrupLotac.TabIndex = 10
		Me.chkAgrupLotac.Text = "Agrupa lotações de mesmo código de filiais diferentes."
		Me.chkAgrupLotac.UseVisualStyleBackColor = False
		'
		'Picture1
		'
		Me.Picture1.BackColor = System.Drawing.Color.White
		Me.Picture1.BorderStyle = VBLibrary.VB6BorderStyleConstants.FixedSingle
		Me.Picture1.Controls.Add(Me.lblTitulo)
		Me.Picture1.Controls.Add(Me.Label12)
		Me.Picture1.Dock = System.Windows.Forms.DockStyle.Top
		Me.Picture1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Picture1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Picture1.Location = New System.Drawing.Point(0, 0)
		Me.Picture1.Name = "Picture1"
		Me.Picture1.Size = New System.Drawing.Size(390, 45)
		Me.Picture1.TabIndex = 6
		'
		'lblTitulo
		'
		Me.lblTitulo.AutoSize = True
		Me.lblTitulo.BackColor = System.Drawing.SystemColors.Control
		Me.lblTitulo.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
		Me.lblTitulo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblTitulo.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblTitulo.Location = New System.Drawing.Point(12, 4)
		Me.lblTitulo.Name = "lblTitulo"
		Me.lblTitulo.Size = New System.Drawing.Size(64, 13)
		Me.lblTitulo.TabIndex = 7
		Me.lblTitulo.Text = "Impressão"
		'
		'Label12
		'
		Me.Label12.AutoSize = True
		Me.Label12.BackColor = System.Drawing.SystemColors.Control
		Me.Label12.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
		Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label12.Location = New System.Drawing.Point(16, 24)
		Me.Label12.Name = "Label12"
		Me.Label12.Size = New System.Drawing.Size(284, 13)
		Me.Label12.TabIndex = 8
		Me.Label12.Text = "Emissão do resumo consolidado da programação de férias."
		'
		'cmdDesTodos
		'
		Me.cmdDesTodos.BackColor = System.Drawing.SystemColors.Control
		Me.cmdDesTodos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdDesTodos.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdDesTodos.Location = New System.Drawing.Point(276, 216)
		Me.cmdDesTodos.Name = "cmdDesTodos"
		Me.cmdDesTodos.Size = New System.Drawing.Size(102, 22)
		Me.cmdDesTodos.TabIndex = 5
		Me.cmdDesTodos.Text = "&Desmarca Todos"
		Me.cmdDesTodos.UseVisualStyleBackColor = False
		'
		'cmdSelTodos
		'
		Me.cmdSelTodos.BackColor = System.Drawing.SystemColors.Control
		Me.cmdSelTodos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdSelTodos.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdSelTodos.Location = New System.Drawing.Point(276, 190)
		Me.cmdSelTodos.Name = "cmdSelTodos"
		Me.cmdSelTodos.Size = New System.Drawing.Size(102, 22)
		Me.cmdSelTodos.TabIndex = 4
		Me.cmdSelTodos.Text = "&Seleciona Todos"
		Me.cmdSelTodos.UseVisualStyleBackColor = False
		'
		'LstTpPess
		'
		Me.LstTpPess.CheckOnClick = True
		Me.LstTpPess.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LstTpPess.Location = New System.Drawing.Point(11, 143)
		Me.LstTpPess.Name = "LstTpPess"
		Me.LstTpPess.Size = New System.Drawing.Size(261, 94)
		Me.LstTpPess.TabIndex = 3
		'
		'mskCompet
		'
		Me.mskCompet.AllowPromptAsInput = False
		Me.mskCompet.AutoTab = True
		Me.mskCompet.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskExcludeLiterals
		Me.mskCompet.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
		Me.mskCompet.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.mskCompet.HidePromptOnLeave = True
		Me.mskCompet.Location = New System.Drawing.Point(11, 103)
		Me.mskCompet.Name = "mskCompet"
		Me.mskCompet.ResetOnPrompt = False
		Me.mskCompet.ResetOnSpace = False
		Me.mskCompet.Size = New System.Drawing.Size(75, 20)
		Me.mskCompet.TabIndex = 0
		Me.mskCompet.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
		'
		'PL1
		'
		Me.PL1.BackColor = System.Drawing.SystemColors.Control
		Me.PL1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.PL1.InvisibleAtRuntime = True
		Me.PL1.KeyPreview = True
		Me.PL1.Location = New System.Drawing.Point(336, 96)
		Me.PL1.Name = "PL1"
		Me.PL1.Size = New System.Drawing.Size(22, 22)
		Me.PL1.TabIndex = 18
		'
		'CRTBAR1
		'
		Me.CRTBAR1.Align = VBLibrary.VBRUN.AlignConstants.vbAlignTop
		Me.CRTBAR1.BackColor = System.Drawing.SystemColors.Control
		Me.CRTBAR1.Dock = System.Windows.Forms.DockStyle.Top
		Me.CRTBAR1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CRTBAR1.Location = New System.Drawing.Point(0, 45)
		Me.CRTBAR1.Name = "CRTBAR1"
		Me.CRTBAR1.Size = New System.Drawing.Size(390, 39)
		Me.CRTBAR1.TabIndex = 19
		'
		'Label2
		'
		Me.Label2.AutoSize = True
		Me.Label2.BackColor = System.Drawing.SystemColors.Control
		Me.Label2.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
		Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label2.Location = New System.Drawing.Point(8, 126)
		Me.Label2.Name = "Label2"
		Me.Label2.Size = New System.Drawing.Size(86, 13)
		Me.Label2.TabIndex = 2
		Me.Label2.Text = "Tipos de Pessoa"
		'
		'Label1
		'
		Me.Label1.AutoSize = True
		Me.Label1.BackColor = System.Drawing.SystemColors.Control
		Me.Label1.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
		Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.Location = New System.Drawing.Point(9, 86)
		Me.Label1.Name = "Label1"
		Me.Label1.Size = New System.Drawing.Size(69, 13)
		Me.Label1.TabIndex = 1
		Me.Label1.Text = "Competência"
		'
		'f76FeriasProgConsolidada
		'
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
		Me.AutoSize = True
		Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
		Me.BorderStyle = VBLibrary.VBRUN.FormBorderStyleConstants.vbFixedSingle
		Me.ClientSize = New System.Drawing.Size(390, 405)
		Me.Controls.Add(Me.CRTBAR1)
		Me.Controls.Add(Me.Picture1)
		Me.Controls.Add(Me.Frame5)
		Me.Controls.Add(Me.Frame1)
		Me.Controls.Add(Me.cmdDesTodos)
		Me.Controls.Add(Me.cmdSelTodos)
		Me.Controls.Add(Me.LstTpPess)
		Me.Controls.Add(Me.mskCompet)
		Me.Controls.Add(Me.PL1)
		Me.Controls.Add(Me.Label2)
		Me.Controls.Add(Me.Label1)
		Me.HelpContextID = 60203260
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.Location = New System.Drawing.Point(0, -3)
		Me.MaxButton = False
		Me.MDIChild = True
		Me.MinButton = False
		Me.MinimizeBox = False
		Me.Name = "f76FeriasProgConsolidada"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
		Me.Text = "Consolidado da Programação de Férias"
		Me.Frame5.ResumeLayout(False)
		Me.Frame1.ResumeLayout(False)
		Me.Frame1.PerformLayout()
		CType(Me.Picture1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.Picture1.ResumeLayout(False)
		Me.Picture1.PerformLayout()
		CType(Me.PL1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
#End Region
End Class
