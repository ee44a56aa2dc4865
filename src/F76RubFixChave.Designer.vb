<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f76RubFixChave
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponents()
	End Sub
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overrides Sub InitializeComponents()
		MyBase.ObjectIsInitializing = True
		InitializeComponent()
		ckCmp = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6CheckBox)(New VBLibrary.VB6CheckBox() {ckCmp_000, ckCmp_001, ckCmp_002, ckCmp_003, ckCmp_004})
		optEscopo = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {optEscopo_000, optEscopo_001})
		MyBase.ObjectIsInitializing = False
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		Try
			If Disposing Then
				If Not components Is Nothing Then
					components.Dispose()
				End If
			End If
        Finally
            MyBase.Dispose(Disposing)
        End Try
	End Sub
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	Private components As System.ComponentModel.IContainer
	Public WithEvents cmdCancela As VBLibrary.VB6CommandButton
	Public WithEvents cmdContinua As VBLibrary.VB6CommandButton
	Public WithEvents Picture1 As VBLibrary.VB6PictureBox
	Public WithEvents Label16 As VBLibrary.VB6Label
	Public WithEvents Label17 As VBLibrary.VB6Label
	Public WithEvents Frame2 As VBLibrary.VB6Frame
	Public WithEvents ckCmp_000 As VBLibrary.VB6CheckBox
	Public WithEvents ckCmp_001 As VBLibrary.VB6CheckBox
	Public WithEvents ckCmp_002 As VBLibrary.VB6CheckBox
	Public WithEvents ckCmp_003 As VBLibrary.VB6CheckBox
	Public WithEvents ckCmp_004 As VBLibrary.VB6CheckBox
	Public WithEvents Frame1 As VBLibrary.VB6Frame
	Public WithEvents optEscopo_000 As VBLibrary.VB6OptionButton
	Public WithEvents optEscopo_001 As VBLibrary.VB6OptionButton
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f76RubFixChave))
        Me.cmdCancela = New VBLibrary.VB6CommandButton
        Me.cmdContinua = New VBLibrary.VB6CommandButton
        Me.Picture1 = New VBLibrary.VB6PictureBox
        Me.Label17 = New VBLibrary.VB6Label
        Me.Label16 = New VBLibrary.VB6Label
        Me.Frame2 = New VBLibrary.VB6Frame
        Me.ckCmp_000 = New VBLibrary.VB6CheckBox
        Me.ckCmp_001 = New VBLibrary.VB6CheckBox
        Me.ckCmp_002 = New VBLibrary.VB6CheckBox
        Me.ckCmp_003 = New VBLibrary.VB6CheckBox
        Me.ckCmp_004 = New VBLibrary.VB6CheckBox
        Me.Frame1 = New VBLibrary.VB6Frame
        Me.optEscopo_000 = New VBLibrary.VB6OptionButton
        Me.optEscopo_001 = New VBLibrary.VB6OptionButton
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Picture1.SuspendLayout()
        Me.Frame2.SuspendLayout()
        Me.Frame1.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdCancela
        '
        Me.cmdCancela.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCancela.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCancela.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCancela.Location = New System.Drawing.Point(192, 248)
        Me.cmdCancela.Name = "cmdCancela"
        Me.cmdCancela.Size = New System.Drawing.Size(73, 21)
        Me.cmdCancela.TabIndex = 13
        Me.cmdCancela.Text = "Ca&ncela"
        Me.cmdCancela.UseVisualStyleBackColor = False
        '
        'cmdContinua
        '
        Me.cmdContinua.BackColor = System.Drawing.SystemColors.Control
        Me.cmdContinua.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdContinua.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdContinua.Location = New System.Drawing.Point(116, 248)
        Me.cmdContinua.Name = "cmdContinua"
        Me.cmdContinua.Size = New System.Drawing.Size(73, 21)
        Me.cmdContinua.TabIndex = 12
        Me.cmdContinua.Text = "&Continua"
        Me.cmdContinua.UseVisualStyleBackColor = False
        '
        'Picture1
        '
        Me.Picture1.BackColor = System.Drawing.SystemColors.Window
        Me.Picture1.BorderStyle = VBLibrary.VB6BorderStyleConstants.vbFixedSingle
        Me.Picture1.Controls.Add(Me.Label17)
        Me.Picture1.Controls.Add(Me.Label16)
        Me.Picture1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Picture1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Picture1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Picture1.Location = New System.Drawing.Point(0, 0)
        Me.Picture1.Name = "Picture1"
        Me.Picture1.Size = New System.Drawing.Size(286, 57)
        Me.Picture1.TabIndex = 9
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.SystemColors.Control
        Me.Label17.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label17.Location = New System.Drawing.Point(4, 4)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(191, 13)
        Me.Label17.TabIndex = 10
        Me.Label17.Text = "Critérios-chave de Rubrica Fixas"
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.SystemColors.Control
        Me.Label16.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label16.Location = New System.Drawing.Point(16, 20)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(263, 33)
        Me.Label16.TabIndex = 11
        Me.Label16.Text = "Cada conjunto diferente de critérios define uma ordem diferente de rubrica"
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me.ckCmp_000)
        Me.Frame2.Controls.Add(Me.ckCmp_001)
        Me.Frame2.Controls.Add(Me.ckCmp_002)
        Me.Frame2.Controls.Add(Me.ckCmp_003)
        Me.Frame2.Controls.Add(Me.ckCmp_004)
        Me.Frame2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(20, 112)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Size = New System.Drawing.Size(245, 121)
        Me.Frame2.TabIndex = 3
        Me.Frame2.TabStop = False
        Me.Frame2.Text = "Critérios"
        '
        'ckCmp_000
        '
        Me.ckCmp_000.BackColor = System.Drawing.SystemColors.Control
        Me.ckCmp_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckCmp_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ckCmp_000.Location = New System.Drawing.Point(12, 20)
        Me.ckCmp_000.Name = "ckCmp_000"
        Me.ckCmp_000.Size = New System.Drawing.Size(96, 17)
        Me.ckCmp_000.TabIndex = 8
        Me.ckCmp_000.Text = "Filial"
        Me.ckCmp_000.UseVisualStyleBackColor = False
        '
        'ckCmp_001
        '
        Me.ckCmp_001.BackColor = System.Drawing.SystemColors.Control
        Me.ckCmp_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckCmp_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ckCmp_001.Location = New System.Drawing.Point(12, 40)
        Me.ckCmp_001.Name = "ckCmp_001"
        Me.ckCmp_001.Size = New System.Drawing.Size(120, 17)
        Me.ckCmp_001.TabIndex = 7
        Me.ckCmp_001.Text = "Matrícula"
        Me.ckCmp_001.UseVisualStyleBackColor = False
        '
        'ckCmp_002
        '
        Me.ckCmp_002.BackColor = System.Drawing.SystemColors.Control
        Me.ckCmp_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckCmp_002.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ckCmp_002.Location = New System.Drawing.Point(12, 60)
        Me.ckCmp_002.Name = "ckCmp_002"
        Me.ckCmp_002.Size = New System.Drawing.Size(152, 17)
        Me.ckCmp_002.TabIndex = 6
        Me.ckCmp_002.Text = "Código do Cargo"
        Me.ckCmp_002.UseVisualStyleBackColor = False
        '
        'ckCmp_003
        '
        Me.ckCmp_003.BackColor = System.Drawing.SystemColors.Control
        Me.ckCmp_003.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckCmp_003.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ckCmp_003.Location = New System.Drawing.Point(12, 80)
        Me.ckCmp_003.Name = "ckCmp_003"
        Me.ckCmp_003.Size = New System.Drawing.Size(172, 17)
        Me.ckCmp_003.TabIndex = 5
        Me.ckCmp_003.Text = "Código do Sindicato"
        Me.ckCmp_003.UseVisualStyleBackColor = False
        '
        'ckCmp_004
        '
        Me.ckCmp_004.BackColor = System.Drawing.SystemColors.Control
        Me.ckCmp_004.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckCmp_004.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ckCmp_004.Location = New System.Drawing.Point(12, 100)
        Me.ckCmp_004.Name = "ckCmp_004"
        Me.ckCmp_004.Size = New System.Drawing.Size(164, 17)
        Me.ckCmp_004.TabIndex = 4
        Me.ckCmp_004.Text = "Código da Lotação"
        Me.ckCmp_004.UseVisualStyleBackColor = False
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.optEscopo_000)
        Me.Frame1.Controls.Add(Me.optEscopo_001)
        Me.Frame1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(20, 68)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Size = New System.Drawing.Size(245, 41)
        Me.Frame1.TabIndex = 0
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "Abrangência"
        '
        'optEscopo_000
        '
        Me.optEscopo_000.BackColor = System.Drawing.SystemColors.Control
        Me.optEscopo_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optEscopo_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optEscopo_000.Location = New System.Drawing.Point(32, 17)
        Me.optEscopo_000.Name = "optEscopo_000"
        Me.optEscopo_000.Size = New System.Drawing.Size(80, 16)
        Me.optEscopo_000.TabIndex = 2
        Me.optEscopo_000.TabStop = True
        Me.optEscopo_000.Text = "Global"
        Me.optEscopo_000.UseVisualStyleBackColor = False
        '
        'optEscopo_001
        '
        Me.optEscopo_001.BackColor = System.Drawing.SystemColors.Control
        Me.optEscopo_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optEscopo_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optEscopo_001.Location = New System.Drawing.Point(116, 17)
        Me.optEscopo_001.Name = "optEscopo_001"
        Me.optEscopo_001.Size = New System.Drawing.Size(68, 16)
        Me.optEscopo_001.TabIndex = 1
        Me.optEscopo_001.TabStop = True
        Me.optEscopo_001.Text = "Local"
        Me.optEscopo_001.UseVisualStyleBackColor = False
        '
        'f76RubFixChave
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BorderStyle = VBLibrary.VBRUN.FormBorderStyleConstants.vbFixedSingle
        Me.ClientSize = New System.Drawing.Size(286, 284)
        Me.Controls.Add(Me.Picture1)
        Me.Controls.Add(Me.cmdCancela)
        Me.Controls.Add(Me.cmdContinua)
        Me.Controls.Add(Me.Frame2)
        Me.Controls.Add(Me.Frame1)
        Me.HelpContextID = 60103300
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(0, -3)
        Me.MaxButton = False
        Me.MinButton = False
        Me.MinimizeBox = False
        Me.Name = "f76RubFixChave"
        Me.Text = "Rubricas Fixas"
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Picture1.ResumeLayout(False)
        Me.Picture1.PerformLayout()
        Me.Frame2.ResumeLayout(False)
        Me.Frame1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
#End Region 
End Class
