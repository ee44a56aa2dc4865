<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f76MovLoteImprime
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponents()
	End Sub
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overrides Sub InitializeComponents()
		MyBase.ObjectIsInitializing = True
		InitializeComponent()
		ckFechLote = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6CheckBox)(New VBLibrary.VB6CheckBox() {ckFechLote_003, ckFechLote_002, ckFechLote_001, ckFechLote_000})
		opLote = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {opLote_002, opLote_001, opLote_000})
		MyBase.ObjectIsInitializing = False
	End Sub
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
	Public WithEvents Picture1 As VBLibrary.VB6PictureBox
	Public WithEvents Label12 As VBLibrary.VB6Label
	Public WithEvents Label11 As VBLibrary.VB6Label
    Public WithEvents PL1 As CRPLst80.PL
    Public WithEvents Frame2 As VBLibrary.VB6Frame
    Public WithEvents ckFechLote_003 As VBLibrary.VB6CheckBox
    Public WithEvents ckFechLote_002 As VBLibrary.VB6CheckBox
    Public WithEvents ckFechLote_001 As VBLibrary.VB6CheckBox
    Public WithEvents ckFechLote_000 As VBLibrary.VB6CheckBox
    Public ckFechLote As VBLibrary.VB6ControlArray(Of VBLibrary.VB6CheckBox)
    Public WithEvents Frame1 As VBLibrary.VB6Frame
    Public WithEvents cmdPlst As VBLibrary.VB6CommandButton
    Public WithEvents txCodLote As VBLibrary.VB6TextBox
    Public WithEvents opLote_002 As VBLibrary.VB6OptionButton
    Public WithEvents opLote_001 As VBLibrary.VB6OptionButton
    Public WithEvents opLote_000 As VBLibrary.VB6OptionButton
    Public opLote As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
    Public WithEvents CRTBAR1 As CRToolBar80.CRTBAR
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f76MovLoteImprime))
        Me.Picture1 = New VBLibrary.VB6PictureBox()
        Me.Label11 = New VBLibrary.VB6Label()
        Me.Label12 = New VBLibrary.VB6Label()
        Me.PL1 = New CRPLst80.PL()
        Me.Frame2 = New VBLibrary.VB6Frame()
        Me.ckFechLote_003 = New VBLibrary.VB6CheckBox()
        Me.ckFechLote_002 = New VBLibrary.VB6CheckBox()
        Me.ckFechLote_001 = New VBLibrary.VB6CheckBox()
        Me.ckFechLote_000 = New VBLibrary.VB6CheckBox()
        Me.Frame1 = New VBLibrary.VB6Frame()
        Me.cmdPlst = New VBLibrary.VB6CommandButton()
        Me.txCodLote = New VBLibrary.VB6TextBox()
        Me.opLote_002 = New VBLibrary.VB6OptionButton()
        Me.opLote_001 = New VBLibrary.VB6OptionButton()
        Me.opLote_000 = New VBLibrary.VB6OptionButton()
        Me.CRTBAR1 = New CRToolBar80.CRTBAR()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Picture1.SuspendLayout()
        CType(Me.PL1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame2.SuspendLayout()
        Me.Frame1.SuspendLayout()
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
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
        Me.Picture1.Size = New System.Drawing.Size(321, 49)
        Me.Picture1.TabIndex = 11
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
        Me.Label11.Size = New System.Drawing.Size(202, 13)
        Me.Label11.TabIndex = 12
        Me.Label11.Text = "Impressão dos Movimentos - Lotes"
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
        Me.Label12.Size = New System.Drawing.Size(278, 13)
        Me.Label12.TabIndex = 13
        Me.Label12.Text = "Emissão em relatório dos Lançamentos conforme opções."
        '
        'PL1
        '
        Me.PL1.BackColor = System.Drawing.SystemColors.Control
        Me.PL1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PL1.InvisibleAtRuntime = True
        Me.PL1.KeyPreview = True
        Me.PL1.Location = New System.Drawing.Point(104, 240)
        Me.PL1.Name = "PL1"
        Me.PL1.Size = New System.Drawing.Size(22, 22)
        Me.PL1.TabIndex = 12
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me.ckFechLote_003)
        Me.Frame2.Controls.Add(Me.ckFechLote_002)
        Me.Frame2.Controls.Add(Me.ckFechLote_001)
        Me.Frame2.Controls.Add(Me.ckFechLote_000)
        Me.Frame2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(8, 188)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Size = New System.Drawing.Size(305, 65)
        Me.Frame2.TabIndex = 5
        Me.Frame2.TabStop = False
        Me.Frame2.Text = "Fechamento de Lote"
        '
        'ckFechLote_003
        '
        Me.ckFechLote_003.BackColor = System.Drawing.SystemColors.Control
        Me.ckFechLote_003.Checked = True
        Me.ckFechLote_003.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ckFechLote_003.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckFechLote_003.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ckFechLote_003.Location = New System.Drawing.Point(160, 40)
        Me.ckFechLote_003.Name = "ckFechLote_003"
        Me.ckFechLote_003.Size = New System.Drawing.Size(99, 16)
        Me.ckFechLote_003.TabIndex = 9
        Me.ckFechLote_003.Text = "Valor"
        Me.ckFechLote_003.UseVisualStyleBackColor = False
        '
        'ckFechLote_002
        '
        Me.ckFechLote_002.BackColor = System.Drawing.SystemColors.Control
        Me.ckFechLote_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckFechLote_002.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ckFechLote_002.Location = New System.Drawing.Point(12, 40)
        Me.ckFechLote_002.Name = "ckFechLote_002"
        Me.ckFechLote_002.Size = New System.Drawing.Size(130, 16)
        Me.ckFechLote_002.TabIndex = 8
        Me.ckFechLote_002.Text = "Referência"
        Me.ckFechLote_002.UseVisualStyleBackColor = False
        '
        'ckFechLote_001
        '
        Me.ckFechLote_001.BackColor = System.Drawing.SystemColors.Control
        Me.ckFechLote_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckFechLote_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ckFechLote_001.Location = New System.Drawing.Point(160, 19)
        Me.ckFechLote_001.Name = "ckFechLote_001"
        Me.ckFechLote_001.Size = New System.Drawing.Size(87, 16)
        Me.ckFechLote_001.TabIndex = 7
        Me.ckFechLote_001.Text = "Rubrica"
        Me.ckFechLote_001.UseVisualStyleBackColor = False
        '
        'ckFechLote_000
        '
        Me.ckFechLote_000.BackColor = System.Drawing.SystemColors.Control
        Me.ckFechLote_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckFechLote_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ckFechLote_000.Location = New System.Drawing.Point(12, 19)
        Me.ckFechLote_000.Name = "ckFechLote_000"
        Me.ckFechLote_000.Size = New System.Drawing.Size(114, 16)
        Me.ckFechLote_000.TabIndex = 6
        Me.ckFechLote_000.Text = "Matrícula"
        Me.ckFechLote_000.UseVisualStyleBackColor = False
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.cmdPlst)
        Me.Frame1.Controls.Add(Me.txCodLote)
        Me.Frame1.Controls.Add(Me.opLote_002)
        Me.Frame1.Controls.Add(Me.opLote_001)
        Me.Frame1.Controls.Add(Me.opLote_000)
        Me.Frame1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(8, 88)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Size = New System.Drawing.Size(305, 93)
        Me.Frame1.TabIndex = 0
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "Opções"
        '
        'cmdPlst
        '
        Me.cmdPlst.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPlst.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPlst.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPlst.Location = New System.Drawing.Point(140, 49)
        Me.cmdPlst.Name = "cmdPlst"
        Me.cmdPlst.Picture = CType(resources.GetObject("cmdPlst.Picture"), System.Drawing.Image)
        Me.cmdPlst.Size = New System.Drawing.Size(24, 22)
        Me.cmdPlst.TabIndex = 10
        Me.cmdPlst.Text = "..."
        Me.cmdPlst.UseVisualStyleBackColor = False
        '
        'txCodLote
        '
        Me.txCodLote.Enabled = False
        Me.txCodLote.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txCodLote.Location = New System.Drawing.Point(28, 50)
        Me.txCodLote.MaxLength = 10
        Me.txCodLote.Name = "txCodLote"
        Me.txCodLote.Size = New System.Drawing.Size(109, 20)
        Me.txCodLote.TabIndex = 4
        '
        'opLote_002
        '
        Me.opLote_002.BackColor = System.Drawing.SystemColors.Control
        Me.opLote_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opLote_002.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opLote_002.Location = New System.Drawing.Point(12, 70)
        Me.opLote_002.Name = "opLote_002"
        Me.opLote_002.Size = New System.Drawing.Size(165, 17)
        Me.opLote_002.TabIndex = 3
        Me.opLote_002.TabStop = True
        Me.opLote_002.Text = "Lotes com diferenças"
        Me.opLote_002.UseVisualStyleBackColor = False
        '
        'opLote_001
        '
        Me.opLote_001.BackColor = System.Drawing.SystemColors.Control
        Me.opLote_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opLote_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opLote_001.Location = New System.Drawing.Point(12, 33)
        Me.opLote_001.Name = "opLote_001"
        Me.opLote_001.Size = New System.Drawing.Size(184, 16)
        Me.opLote_001.TabIndex = 2
        Me.opLote_001.TabStop = True
        Me.opLote_001.Text = "Lote específico"
        Me.opLote_001.UseVisualStyleBackColor = False
        '
        'opLote_000
        '
        Me.opLote_000.BackColor = System.Drawing.SystemColors.Control
        Me.opLote_000.Checked = True
        Me.opLote_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opLote_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opLote_000.Location = New System.Drawing.Point(12, 14)
        Me.opLote_000.Name = "opLote_000"
        Me.opLote_000.Size = New System.Drawing.Size(200, 17)
        Me.opLote_000.TabIndex = 1
        Me.opLote_000.TabStop = True
        Me.opLote_000.Text = "Lotes em geral"
        Me.opLote_000.UseVisualStyleBackColor = False
        '
        'CRTBAR1
        '
        Me.CRTBAR1.Align = VBLibrary.VBRUN.AlignConstants.vbAlignTop
        Me.CRTBAR1.BackColor = System.Drawing.SystemColors.Control
        Me.CRTBAR1.Dock = System.Windows.Forms.DockStyle.Top
        Me.CRTBAR1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CRTBAR1.Location = New System.Drawing.Point(0, 49)
        Me.CRTBAR1.Name = "CRTBAR1"
        Me.CRTBAR1.Size = New System.Drawing.Size(321, 39)
        Me.CRTBAR1.TabIndex = 14
        '
        'f76MovLoteImprime
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BorderStyle = VBLibrary.VBRUN.FormBorderStyleConstants.FixedSingle
        Me.ClientSize = New System.Drawing.Size(321, 263)
        Me.Controls.Add(Me.CRTBAR1)
        Me.Controls.Add(Me.Picture1)
        Me.Controls.Add(Me.PL1)
        Me.Controls.Add(Me.Frame2)
        Me.Controls.Add(Me.Frame1)
        Me.HelpContextID = 60202320
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(179, 132)
        Me.MaxButton = False
        Me.MDIChild = True
        Me.MinButton = False
        Me.MinimizeBox = False
        Me.Name = "f76MovLoteImprime"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Movimentos"
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Picture1.ResumeLayout(False)
        Me.Picture1.PerformLayout()
        CType(Me.PL1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame2.ResumeLayout(False)
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
#End Region 
End Class
