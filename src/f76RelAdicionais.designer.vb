<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f76RelAdicionais
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponents()
	End Sub

	<System.Diagnostics.DebuggerNonUserCode()> Protected Overrides Sub InitializeComponents()
		MyBase.ObjectIsInitializing = True
		InitializeComponent()
		opSint = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {opSint_001, opSint_000})
		opTpAdic = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {opTpAdic_003, opTpAdic_002, opTpAdic_001, opTpAdic_000})
		MyBase.ObjectIsInitializing = False
	End Sub

	'Form overrides Dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overrides Sub Dispose(ByVal disposing As Boolean)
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
	Public WithEvents Picture1 As VBLibrary.VB6PictureBox
	Public WithEvents Label16 As VBLibrary.VB6Label
	Public WithEvents Label15 As VBLibrary.VB6Label
	Public WithEvents CRMATR1 As CRSelMat80.CRMATR
	Public WithEvents Frame2 As VBLibrary.VB6Frame
	Public WithEvents opSint_001 As VBLibrary.VB6OptionButton
	Public WithEvents opSint_000 As VBLibrary.VB6OptionButton
	Public opSint As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
	Public WithEvents Frame1 As VBLibrary.VB6Frame
	Public WithEvents chkPerAnt As VBLibrary.VB6CheckBox
	Public WithEvents opTpAdic_003 As VBLibrary.VB6OptionButton
	Public WithEvents opTpAdic_002 As VBLibrary.VB6OptionButton
	Public WithEvents opTpAdic_001 As VBLibrary.VB6OptionButton
	Public WithEvents opTpAdic_000 As VBLibrary.VB6OptionButton
	Public opTpAdic As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
	Public WithEvents frCpl13s As VBLibrary.VB6Frame
	Public WithEvents txeAnoRef As VBLibrary.VB6MaskEdBox
	Public WithEvents Label4 As VBLibrary.VB6Label
	Public WithEvents frCplAvPrv As VBLibrary.VB6Frame
	Public WithEvents txeCompet As VBLibrary.VB6MaskEdBox
	Public WithEvents Label2 As VBLibrary.VB6Label
	Public WithEvents CRTBAR1 As CRToolBar80.CRTBAR

	'NOTE: The following procedure is required by the Windows Form Designer
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f76RelAdicionais))
		Me.Picture1 = New VBLibrary.VB6PictureBox()
		Me.Label15 = New VBLibrary.VB6Label()
		Me.Label16 = New VBLibrary.VB6Label()
		Me.CRMATR1 = New CRSelMat80.CRMATR()
		Me.Frame2 = New VBLibrary.VB6Frame()
		Me.opSint_001 = New VBLibrary.VB6OptionButton()
		Me.opSint_000 = New VBLibrary.VB6OptionButton()
		Me.Frame1 = New VBLibrary.VB6Frame()
		Me.chkPerAnt = New VBLibrary.VB6CheckBox()
		Me.opTpAdic_003 = New VBLibrary.VB6OptionButton()
		Me.opTpAdic_002 = New VBLibrary.VB6OptionButton()
		Me.opTpAdic_001 = New VBLibrary.VB6OptionButton()
		Me.opTpAdic_000 = New VBLibrary.VB6OptionButton()
		Me.frCpl13s = New VBLibrary.VB6Frame()
		Me.txeAnoRef = New VBLibrary.VB6MaskEdBox()
		Me.Label4 = New VBLibrary.VB6Label()
		Me.frCplAvPrv = New VBLibrary.VB6Frame()
		Me.txeCompet = New VBLibrary.VB6MaskEdBox()
		Me.Label2 = New VBLibrary.VB6Label()
		Me.CRTBAR1 = New CRToolBar80.CRTBAR()
		CType(Me.Picture1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.Picture1.SuspendLayout()
		CType(Me.CRMATR1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.Frame2.SuspendLayout()
		Me.Frame1.SuspendLayout()
		Me.frCpl13s.SuspendLayout()
		Me.frCplAvPrv.SuspendLayout()
		CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'Picture1
		'
		Me.Picture1.BackColor = System.Drawing.SystemColors.Window
		Me.Picture1.BorderStyle = VBLibrary.VB6BorderStyleConstants.vbFixedSingle
		Me.Picture1.Controls.Add(Me.Label15)
		Me.Picture1.Controls.Add(Me.Label16)
		Me.Picture1.Dock = System.Windows.Forms.DockStyle.Top
		Me.Picture1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Picture1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Picture1.Location = New System.Drawing.Point(0, 0)
		Me.Picture1.Name = "Picture1"
		Me.Picture1.Size = New System.Drawing.Size(516, 49)
		Me.Picture1.TabIndex = 15
		'
		'Label15
		'
		Me.Label15.AutoSize = True
		Me.Label15.BackColor = System.Drawing.SystemColors.Control
		Me.Label15.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
		Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label15.Location = New System.Drawing.Point(12, 4)
		Me.Label15.Name = "Label15"
		Me.Label15.Size = New System.Drawing.Size(134, 13)
		Me.Label15.TabIndex = 16
		Me.Label15.Text = "Relação de Adicionais"
		'
		'Label16
		'
		Me.Label16.AutoSize = True
		Me.Label16.BackColor = System.Drawing.SystemColors.Control
		Me.Label16.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
		Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label16.Location = New System.Drawing.Point(24, 24)
		Me.Label16.Name = "Label16"
		Me.Label16.Size = New System.Drawing.Size(425, 13)
		Me.Label16.TabIndex = 17
		Me.Label16.Text = "Emissão de Adicionais para incorporação conforme montagem no Grupo de Rubricas 11."
		'
		'CRMATR1
		'
		Me.CRMATR1.BackColor = System.Drawing.SystemColors.Control
		Me.CRMATR1.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
		Me.CRMATR1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CRMATR1.Location = New System.Drawing.Point(3, 88)
		Me.CRMATR1.MaximumSize = New System.Drawing.Size(694, 98)
		Me.CRMATR1.MinimumSize = New System.Drawing.Size(414, 76)
		Me.CRMATR1.Name = "CRMATR1"
		Me.CRMATR1.ScaleMode = VBLibrary.VBRUN.ScaleModeConstants.vbPixels
		Me.CRMATR1.Size = New System.Drawing.Size(503, 76)
		Me.CRMATR1.TabIndex = 14
		'
		'Frame2
		'
		Me.Frame2.BackColor = System.Drawing.SystemColors.Control
		Me.Frame2.Controls.Add(Me.opSint_001)
		Me.Frame2.Controls.Add(Me.opSint_000)
		Me.Frame2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame2.Location = New System.Drawing.Point(384, 168)
		Me.Frame2.Name = "Frame2"
		Me.Frame2.Size = New System.Drawing.Size(121, 85)
		Me.Frame2.TabIndex = 5
		Me.Frame2.TabStop = False
		Me.Frame2.Text = "Relatório"
		'
		'opSint_001
		'
		Me.opSint_001.BackColor = System.Drawing.SystemColors.Control
		Me.opSint_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.opSint_001.ForeColor = System.Drawing.SystemColors.ControlText
		Me.opSint_001.Location = New System.Drawing.Point(20, 48)
		Me.opSint_001.Name = "opSint_001"
		Me.opSint_001.Size = New System.Drawing.Size(95, 20)
		Me.opSint_001.TabIndex = 7
		Me.opSint_001.TabStop = True
		Me.opSint_001.Text = "Analítico"
		Me.opSint_001.UseVisualStyleBackColor = False
		'
		'opSint_000
		'
		Me.opSint_000.BackColor = System.Drawing.SystemColors.Control
		Me.opSint_000.Checked = True
		Me.opSint_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.opSint_000.ForeColor = System.Drawing.SystemColors.ControlText
		Me.opSint_000.Location = New System.Drawing.Point(20, 28)
		Me.opSint_000.Name = "opSint_000"
		Me.opSint_000.Size = New System.Drawing.Size(95, 16)
		Me.opSint_000.TabIndex = 6
		Me.opSint_000.TabStop = True
		Me.opSint_000.Text = "Sintético"
		Me.opSint_000.UseVisualStyleBackColor = False
		'
		'Frame1
		'
		Me.Frame1.BackColor = System.Drawing.SystemColors.Control
		Me.Frame1.Controls.Add(Me.chkPerAnt)
		Me.Frame1.Controls.Add(Me.opTpAdic_003)
		Me.Frame1.Controls.Add(Me.opTpAdic_002)
		Me.Frame1.Controls.Add(Me.opTpAdic_001)
		Me.Frame1.Controls.Add(Me.opTpAdic_000)
		Me.Frame1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame1.Location = New System.Drawing.Point(8, 168)
		Me.Frame1.Name = "Frame1"
		Me.Frame1.Size = New System.Drawing.Size(365, 85)
		Me.Frame1.TabIndex = 0
		Me.Frame1.TabStop = False
		Me.Frame1.Text = "Opções"
		'
		'chkPerAnt
		'
		Me.chkPerAnt.BackColor = System.Drawing.SystemColors.Control
		Me.chkPerAnt.Enabled = False
		Me.chkPerAnt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkPerAnt.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkPerAnt.Location = New System.Drawing.Point(193, 64)
		Me.chkPerAnt.Name = "chkPerAnt"
		Me.chkPerAnt.Size = New System.Drawing.Size(168, 16)
		Me.chkPerAnt.TabIndex = 19
		Me.chkPerAnt.Text = "Inclui Per. Aquisitivo Anterior"
		Me.chkPerAnt.UseVisualStyleBackColor = False
		'
		'opTpAdic_003
		'
		Me.opTpAdic_003.BackColor = System.Drawing.SystemColors.Control
		Me.opTpAdic_003.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.opTpAdic_003.ForeColor = System.Drawing.SystemColors.ControlText
		Me.opTpAdic_003.Location = New System.Drawing.Point(176, 44)
		Me.opTpAdic_003.Name = "opTpAdic_003"
		Me.opTpAdic_003.Size = New System.Drawing.Size(162, 17)
		Me.opTpAdic_003.TabIndex = 4
		Me.opTpAdic_003.TabStop = True
		Me.opTpAdic_003.Text = "Faltas para Férias"
		Me.opTpAdic_003.UseVisualStyleBackColor = False
		'
		'opTpAdic_002
		'
		Me.opTpAdic_002.BackColor = System.Drawing.SystemColors.Control
		Me.opTpAdic_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.opTpAdic_002.ForeColor = System.Drawing.SystemColors.ControlText
		Me.opTpAdic_002.Location = New System.Drawing.Point(16, 40)
		Me.opTpAdic_002.Name = "opTpAdic_002"
		Me.opTpAdic_002.Size = New System.Drawing.Size(150, 17)
		Me.opTpAdic_002.TabIndex = 3
		Me.opTpAdic_002.TabStop = True
		Me.opTpAdic_002.Text = "Adicionais para Férias"
		Me.opTpAdic_002.UseVisualStyleBackColor = False
		'
		'opTpAdic_001
		'
		Me.opTpAdic_001.BackColor = System.Drawing.SystemColors.Control
		Me.opTpAdic_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.opTpAdic_001.ForeColor = System.Drawing.SystemColors.ControlText
		Me.opTpAdic_001.Location = New System.Drawing.Point(176, 20)
		Me.opTpAdic_001.Name = "opTpAdic_001"
		Me.opTpAdic_001.Size = New System.Drawing.Size(188, 17)
		Me.opTpAdic_001.TabIndex = 2
		Me.opTpAdic_001.TabStop = True
		Me.opTpAdic_001.Text = "Adicionais para Aviso Prévio"
		Me.opTpAdic_001.UseVisualStyleBackColor = False
		'
		'opTpAdic_000
		'
		Me.opTpAdic_000.BackColor = System.Drawing.SystemColors.Control
		Me.opTpAdic_000.Checked = True
		Me.opTpAdic_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.opTpAdic_000.ForeColor = System.Drawing.SystemColors.ControlText
		Me.opTpAdic_000.Location = New System.Drawing.Point(16, 20)
		Me.opTpAdic_000.Name = "opTpAdic_000"
		Me.opTpAdic_000.Size = New System.Drawing.Size(157, 17)
		Me.opTpAdic_000.TabIndex = 1
		Me.opTpAdic_000.TabStop = True
		Me.opTpAdic_000.Text = "Adicionais para 13. Salário"
		Me.opTpAdic_000.UseVisualStyleBackColor = False
		'
		'frCpl13s
		'
		Me.frCpl13s.BackColor = System.Drawing.SystemColors.Control
		Me.frCpl13s.Controls.Add(Me.txeAnoRef)
		Me.frCpl13s.Controls.Add(Me.Label4)
		Me.frCpl13s.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.frCpl13s.ForeColor = System.Drawing.SystemColors.ControlText
		Me.frCpl13s.Location = New System.Drawing.Point(8, 260)
		Me.frCpl13s.Name = "frCpl13s"
		Me.frCpl13s.Size = New System.Drawing.Size(245, 45)
		Me.frCpl13s.TabIndex = 11
		Me.frCpl13s.TabStop = False
		'
		'txeAnoRef
		'
		Me.txeAnoRef.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskExcludeLiterals
		Me.txeAnoRef.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
		Me.txeAnoRef.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txeAnoRef.HidePromptOnLeave = True
		Me.txeAnoRef.Location = New System.Drawing.Point(184, 16)
		Me.txeAnoRef.Mask = "####"
		Me.txeAnoRef.Name = "txeAnoRef"
		Me.txeAnoRef.ResetOnPrompt = False
		Me.txeAnoRef.ResetOnSpace = False
		Me.txeAnoRef.Size = New System.Drawing.Size(41, 20)
		Me.txeAnoRef.TabIndex = 13
		Me.txeAnoRef.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
		'
		'Label4
		'
		Me.Label4.BackColor = System.Drawing.SystemColors.Control
		Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label4.Location = New System.Drawing.Point(7, 18)
		Me.Label4.Name = "Label4"
		Me.Label4.Size = New System.Drawing.Size(174, 15)
		Me.Label4.TabIndex = 12
		Me.Label4.Text = "Informe o ano base de referência:"
		'
		'frCplAvPrv
		'
		Me.frCplAvPrv.BackColor = System.Drawing.SystemColors.Control
		Me.frCplAvPrv.Controls.Add(Me.txeCompet)
		Me.frCplAvPrv.Controls.Add(Me.Label2)
		Me.frCplAvPrv.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.frCplAvPrv.ForeColor = System.Drawing.SystemColors.ControlText
		Me.frCplAvPrv.Location = New System.Drawing.Point(10, 260)
		Me.frCplAvPrv.Name = "frCplAvPrv"
		Me.frCplAvPrv.Size = New System.Drawing.Size(305, 45)
		Me.frCplAvPrv.TabIndex = 8
		Me.frCplAvPrv.TabStop = False
		Me.frCplAvPrv.Visible = False
		'
		'txeCompet
		'
		Me.txeCompet.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskExcludeLiterals
		Me.txeCompet.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
		Me.txeCompet.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txeCompet.HidePromptOnLeave = True
		Me.txeCompet.Location = New System.Drawing.Point(216, 16)
		Me.txeCompet.Mask = "####\/##"
		Me.txeCompet.Name = "txeCompet"
		Me.txeCompet.ResetOnPrompt = False
		Me.txeCompet.ResetOnSpace = False
		Me.txeCompet.Size = New System.Drawing.Size(62, 20)
		Me.txeCompet.TabIndex = 9
		Me.txeCompet.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
		'
		'Label2
		'
		Me.Label2.Appearance = VBLibrary.VB6AppearanceConstants.vbAppearFlat
		Me.Label2.AutoSize = True
		Me.Label2.BackColor = System.Drawing.SystemColors.Window
		Me.Label2.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
		Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label2.Location = New System.Drawing.Point(11, 19)
		Me.Label2.Name = "Label2"
		Me.Label2.Size = New System.Drawing.Size(201, 13)
		Me.Label2.TabIndex = 10
		Me.Label2.Text = "Informe a última competência da relação:"
		'
		'CRTBAR1
		'
		Me.CRTBAR1.Align = VBLibrary.VBRUN.AlignConstants.vbAlignTop
		Me.CRTBAR1.BackColor = System.Drawing.SystemColors.Control
		Me.CRTBAR1.Dock = System.Windows.Forms.DockStyle.Top
		Me.CRTBAR1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CRTBAR1.Location = New System.Drawing.Point(0, 49)
		Me.CRTBAR1.Name = "CRTBAR1"
		Me.CRTBAR1.Size = New System.Drawing.Size(516, 39)
		Me.CRTBAR1.TabIndex = 18
		'
		'f76RelAdicionais
		'
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
		Me.AutoSize = True
		Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
		Me.BorderStyle = VBLibrary.VBRUN.FormBorderStyleConstants.vbFixedSingle
		Me.ClientSize = New System.Drawing.Size(516, 312)
		Me.Controls.Add(Me.CRTBAR1)
		Me.Controls.Add(Me.Picture1)
		Me.Controls.Add(Me.CRMATR1)
		Me.Controls.Add(Me.Frame2)
		Me.Controls.Add(Me.Frame1)
		Me.Controls.Add(Me.frCpl13s)
		Me.Controls.Add(Me.frCplAvPrv)
		Me.HelpContextID = 60400000
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.Location = New System.Drawing.Point(330, 111)
		Me.MaxButton = False
		Me.MDIChild = True
		Me.MinButton = False
		Me.MinimizeBox = False
		Me.Name = "f76RelAdicionais"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
		Me.Text = "Relatórios"
		CType(Me.Picture1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.Picture1.ResumeLayout(False)
		Me.Picture1.PerformLayout()
		CType(Me.CRMATR1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.Frame2.ResumeLayout(False)
		Me.Frame1.ResumeLayout(False)
		Me.frCpl13s.ResumeLayout(False)
		Me.frCpl13s.PerformLayout()
		Me.frCplAvPrv.ResumeLayout(False)
		Me.frCplAvPrv.PerformLayout()
		CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)
	End Sub
#End Region
End Class
