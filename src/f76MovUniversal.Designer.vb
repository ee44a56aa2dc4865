<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class f76MovUniversal
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponents()
		AddHandler chkSomaMov.Click, AddressOf chkSomaMov_Click
	End Sub
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overrides Sub InitializeComponents()
		Me.ObjectIsInitializing = True
		InitializeComponent()
		chkCmp = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6CheckBox)(New VBLibrary.VB6CheckBox() {chkCmp_006, chkCmp_005, chkCmp_004, chkCmp_000, chkCmp_001, chkCmp_002, chkCmp_003})
		cmdPlst = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)(New VBLibrary.VB6CommandButton() {cmdPlst_003, cmdPlst_002, cmdPlst_001, cmdPlst_000})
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
	Public WithEvents Picture1 As VBLibrary.VB6PictureBox
	Public WithEvents Label22 As VBLibrary.VB6Label
	Public WithEvents Label20 As VBLibrary.VB6Label
	Public WithEvents chkCmp_006 As VBLibrary.VB6CheckBox
	Public WithEvents txNroVzs As VBLibrary.VB6TextBox
	Public WithEvents chkCmp_005 As VBLibrary.VB6CheckBox
	Public WithEvents chkCmp_004 As VBLibrary.VB6CheckBox
	Public WithEvents PL1 As CRPLst80.PL
	Public WithEvents cmdPlst_003 As VBLibrary.VB6CommandButton
	Public WithEvents cmdPlst_002 As VBLibrary.VB6CommandButton
	Public WithEvents cmdPlst_001 As VBLibrary.VB6CommandButton
	Public WithEvents cmdPlst_000 As VBLibrary.VB6CommandButton
	Public WithEvents txeTpFol As VBLibrary.VB6MaskEdBox
	Public WithEvents chkSomaMov As VBLibrary.VB6CheckBox
	Public WithEvents chkCmp_000 As VBLibrary.VB6CheckBox
	Public WithEvents chkCmp_001 As VBLibrary.VB6CheckBox
	Public WithEvents chkCmp_002 As VBLibrary.VB6CheckBox
	Public WithEvents chkCmp_003 As VBLibrary.VB6CheckBox
	Public WithEvents Frame1 As VBLibrary.VB6Frame
	Public WithEvents txDtIniVig As VBLibrary.VB6TextBox
	Public WithEvents txDtFimVig As VBLibrary.VB6TextBox
	Public WithEvents Label7 As VBLibrary.VB6Label
	Public WithEvents Label8 As VBLibrary.VB6Label
	Public WithEvents cmdLancam As VBLibrary.VB6CommandButton
	Public WithEvents cmdGrava As VBLibrary.VB6CommandButton
	Public WithEvents txVal As VBLibrary.VB6TextBox
	Public WithEvents txRef As VBLibrary.VB6TextBox
	Public WithEvents txCodRub As VBLibrary.VB6TextBox
	Public WithEvents txLotac As VBLibrary.VB6TextBox
	Public WithEvents cbFilial As VBLibrary.VB6ComboBox
	Public WithEvents cbTpPess As VBLibrary.VB6ComboBox
	Public WithEvents txMatric As VBLibrary.VB6TextBox
	Public WithEvents txNomeFol As VBLibrary.VB6TextBox
	Public WithEvents txeCompet As VBLibrary.VB6MaskEdBox
	Public WithEvents txeDtLanc As VBLibrary.VB6MaskEdBox
	Public WithEvents CRTBAR1 As CRToolBar80.CRTBAR
	Public WithEvents Label21 As VBLibrary.VB6Label
	Public WithEvents Label9 As VBLibrary.VB6Label
	Public WithEvents Label6 As VBLibrary.VB6Label
	Public WithEvents Label15 As VBLibrary.VB6Label
	Public WithEvents Label13 As VBLibrary.VB6Label
	Public WithEvents Label19 As VBLibrary.VB6Label
	Public WithEvents Label18 As VBLibrary.VB6Label
	Public WithEvents Label17 As VBLibrary.VB6Label
	Public WithEvents Label16 As VBLibrary.VB6Label
	Public WithEvents Label10 As VBLibrary.VB6Label
	Public WithEvents Label5 As VBLibrary.VB6Label
	Public WithEvents Label14 As VBLibrary.VB6Label
	Public WithEvents Label11 As VBLibrary.VB6Label
	Public WithEvents Label3 As VBLibrary.VB6Label
	Public WithEvents Shape1 As VBLibrary.VB6Shape
	Public WithEvents Label1 As VBLibrary.VB6Label
	Public WithEvents Label2 As VBLibrary.VB6Label
	Public WithEvents Label4 As VBLibrary.VB6Label
	Public WithEvents Label12 As VBLibrary.VB6Label
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    Public chkCmp As VBLibrary.VB6ControlArray(Of VBLibrary.VB6CheckBox)
    Public cmdPlst As VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f76MovUniversal))
        Me.Picture1 = New VBLibrary.VB6PictureBox
        Me.Label22 = New VBLibrary.VB6Label
        Me.Label20 = New VBLibrary.VB6Label
        Me.chkCmp_006 = New VBLibrary.VB6CheckBox
        Me.txNroVzs = New VBLibrary.VB6TextBox
        Me.chkCmp_005 = New VBLibrary.VB6CheckBox
        Me.chkCmp_004 = New VBLibrary.VB6CheckBox
        Me.PL1 = New CRPLst80.PL
        Me.cmdPlst_003 = New VBLibrary.VB6CommandButton
        Me.cmdPlst_002 = New VBLibrary.VB6CommandButton
        Me.cmdPlst_001 = New VBLibrary.VB6CommandButton
        Me.cmdPlst_000 = New VBLibrary.VB6CommandButton
        Me.txeTpFol = New VBLibrary.VB6MaskEdBox
        Me.chkSomaMov = New VBLibrary.VB6CheckBox
        Me.chkCmp_000 = New VBLibrary.VB6CheckBox
        Me.chkCmp_001 = New VBLibrary.VB6CheckBox
        Me.chkCmp_002 = New VBLibrary.VB6CheckBox
        Me.chkCmp_003 = New VBLibrary.VB6CheckBox
        Me.Frame1 = New VBLibrary.VB6Frame
        Me.txDtIniVig = New VBLibrary.VB6TextBox
        Me.txDtFimVig = New VBLibrary.VB6TextBox
        Me.Label7 = New VBLibrary.VB6Label
        Me.Label8 = New VBLibrary.VB6Label
        Me.cmdLancam = New VBLibrary.VB6CommandButton
        Me.cmdGrava = New VBLibrary.VB6CommandButton
        Me.txVal = New VBLibrary.VB6TextBox
        Me.txRef = New VBLibrary.VB6TextBox
        Me.txCodRub = New VBLibrary.VB6TextBox
        Me.txLotac = New VBLibrary.VB6TextBox
        Me.cbFilial = New VBLibrary.VB6ComboBox
        Me.cbTpPess = New VBLibrary.VB6ComboBox
        Me.txMatric = New VBLibrary.VB6TextBox
        Me.txNomeFol = New VBLibrary.VB6TextBox
        Me.txeCompet = New VBLibrary.VB6MaskEdBox
        Me.txeDtLanc = New VBLibrary.VB6MaskEdBox
        Me.CRTBAR1 = New CRToolBar80.CRTBAR
        Me.Label21 = New VBLibrary.VB6Label
        Me.Label9 = New VBLibrary.VB6Label
        Me.Label6 = New VBLibrary.VB6Label
        Me.Label15 = New VBLibrary.VB6Label
        Me.Label13 = New VBLibrary.VB6Label
        Me.Label19 = New VBLibrary.VB6Label
        Me.Label18 = New VBLibrary.VB6Label
        Me.Label17 = New VBLibrary.VB6Label
        Me.Label16 = New VBLibrary.VB6Label
        Me.Label10 = New VBLibrary.VB6Label
        Me.Label5 = New VBLibrary.VB6Label
        Me.Label14 = New VBLibrary.VB6Label
        Me.Label11 = New VBLibrary.VB6Label
        Me.Label3 = New VBLibrary.VB6Label
        Me.Shape1 = New VBLibrary.VB6Shape
        Me.Label1 = New VBLibrary.VB6Label
        Me.Label2 = New VBLibrary.VB6Label
        Me.Label4 = New VBLibrary.VB6Label
        Me.Label12 = New VBLibrary.VB6Label
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Picture1.SuspendLayout()
        CType(Me.PL1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame1.SuspendLayout()
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Shape1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Picture1
        '
        Me.Picture1.BackColor = System.Drawing.SystemColors.Window
        Me.Picture1.BorderStyle = VBLibrary.VB6BorderStyleConstants.vb1FixedSingle
        Me.Picture1.Controls.Add(Me.Label22)
        Me.Picture1.Controls.Add(Me.Label20)
        Me.Picture1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Picture1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Picture1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Picture1.Location = New System.Drawing.Point(0, 0)
        Me.Picture1.Name = "Picture1"
        Me.Picture1.Size = New System.Drawing.Size(588, 49)
        Me.Picture1.TabIndex = 49
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.BackColor = System.Drawing.SystemColors.Control
        Me.Label22.BackStyle = VBLibrary.VB6BackStyleConstants.vb0Transparent
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label22.Location = New System.Drawing.Point(8, 4)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(199, 13)
        Me.Label22.TabIndex = 51
        Me.Label22.Text = "Entrada de Movimento - Universal"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.SystemColors.Control
        Me.Label20.BackStyle = VBLibrary.VB6BackStyleConstants.vb0Transparent
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label20.Location = New System.Drawing.Point(36, 24)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(429, 13)
        Me.Label20.TabIndex = 50
        Me.Label20.Text = "Entrada padrão para digitação dos lançamentos para a Folha correntemente selecion" & _
            "ada."
        '
        'chkCmp_006
        '
        Me.chkCmp_006.BackColor = System.Drawing.SystemColors.Control
        Me.chkCmp_006.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkCmp_006.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkCmp_006.Location = New System.Drawing.Point(280, 323)
        Me.chkCmp_006.Name = "chkCmp_006"
        Me.chkCmp_006.Size = New System.Drawing.Size(93, 16)
        Me.chkCmp_006.TabIndex = 48
        Me.chkCmp_006.Text = "Nro. Vezes"
        Me.chkCmp_006.UseVisualStyleBackColor = False
        '
        'txNroVzs
        '
        Me.txNroVzs.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txNroVzs.Location = New System.Drawing.Point(300, 340)
        Me.txNroVzs.MaxLength = 2
        Me.txNroVzs.Name = "txNroVzs"
        Me.txNroVzs.Size = New System.Drawing.Size(29, 20)
        Me.txNroVzs.TabIndex = 12
        '
        'chkCmp_005
        '
        Me.chkCmp_005.BackColor = System.Drawing.SystemColors.Control
        Me.chkCmp_005.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkCmp_005.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkCmp_005.Location = New System.Drawing.Point(156, 323)
        Me.chkCmp_005.Name = "chkCmp_005"
        Me.chkCmp_005.Size = New System.Drawing.Size(68, 16)
        Me.chkCmp_005.TabIndex = 5
        Me.chkCmp_005.Text = "Valor"
        Me.chkCmp_005.UseVisualStyleBackColor = False
        '
        'chkCmp_004
        '
        Me.chkCmp_004.BackColor = System.Drawing.SystemColors.Control
        Me.chkCmp_004.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkCmp_004.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkCmp_004.Location = New System.Drawing.Point(24, 323)
        Me.chkCmp_004.Name = "chkCmp_004"
        Me.chkCmp_004.Size = New System.Drawing.Size(96, 16)
        Me.chkCmp_004.TabIndex = 4
        Me.chkCmp_004.Text = "Referência"
        Me.chkCmp_004.UseVisualStyleBackColor = False
        '
        'PL1
        '
        Me.PL1.BackColor = System.Drawing.SystemColors.Control
        Me.PL1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PL1.InvisibleAtRuntime = True
        Me.PL1.KeyPreview = True
        Me.PL1.Location = New System.Drawing.Point(236, 316)
        Me.PL1.Name = "PL1"
        Me.PL1.Size = New System.Drawing.Size(22, 22)
        Me.PL1.TabIndex = 50
        '
        'cmdPlst_003
        '
        Me.cmdPlst_003.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPlst_003.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPlst_003.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPlst_003.Location = New System.Drawing.Point(240, 295)
        Me.cmdPlst_003.Name = "cmdPlst_003"
        Me.cmdPlst_003.Picture = CType(resources.GetObject("cmdPlst_003.Picture"), System.Drawing.Image)
        Me.cmdPlst_003.Size = New System.Drawing.Size(24, 22)
        Me.cmdPlst_003.TabIndex = 44
        Me.cmdPlst_003.Text = "..."
        Me.cmdPlst_003.UseVisualStyleBackColor = False
        '
        'cmdPlst_002
        '
        Me.cmdPlst_002.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPlst_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPlst_002.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPlst_002.Location = New System.Drawing.Point(276, 267)
        Me.cmdPlst_002.Name = "cmdPlst_002"
        Me.cmdPlst_002.Picture = CType(resources.GetObject("cmdPlst_002.Picture"), System.Drawing.Image)
        Me.cmdPlst_002.Size = New System.Drawing.Size(24, 22)
        Me.cmdPlst_002.TabIndex = 43
        Me.cmdPlst_002.Text = "..."
        Me.cmdPlst_002.UseVisualStyleBackColor = False
        '
        'cmdPlst_001
        '
        Me.cmdPlst_001.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPlst_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPlst_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPlst_001.Location = New System.Drawing.Point(324, 239)
        Me.cmdPlst_001.Name = "cmdPlst_001"
        Me.cmdPlst_001.Picture = CType(resources.GetObject("cmdPlst_001.Picture"), System.Drawing.Image)
        Me.cmdPlst_001.Size = New System.Drawing.Size(24, 22)
        Me.cmdPlst_001.TabIndex = 7
        Me.cmdPlst_001.Text = "..."
        Me.cmdPlst_001.UseVisualStyleBackColor = False
        '
        'cmdPlst_000
        '
        Me.cmdPlst_000.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPlst_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPlst_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPlst_000.Location = New System.Drawing.Point(92, 111)
        Me.cmdPlst_000.Name = "cmdPlst_000"
        Me.cmdPlst_000.Picture = CType(resources.GetObject("cmdPlst_000.Picture"), System.Drawing.Image)
        Me.cmdPlst_000.Size = New System.Drawing.Size(24, 22)
        Me.cmdPlst_000.TabIndex = 42
        Me.cmdPlst_000.Text = "..."
        Me.cmdPlst_000.UseVisualStyleBackColor = False
        '
        'txeTpFol
        '
        Me.txeTpFol.AllowPromptAsInput = False
        Me.txeTpFol.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskExcludeLiterals
        Me.txeTpFol.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txeTpFol.Enabled = False
        Me.txeTpFol.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txeTpFol.HidePromptOnLeave = True
        Me.txeTpFol.Location = New System.Drawing.Point(124, 112)
        Me.txeTpFol.Name = "txeTpFol"
        Me.txeTpFol.ResetOnPrompt = False
        Me.txeTpFol.ResetOnSpace = False
        Me.txeTpFol.Size = New System.Drawing.Size(49, 20)
        Me.txeTpFol.TabIndex = 41
        Me.txeTpFol.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        '
        'chkSomaMov
        '
        Me.chkSomaMov.BackColor = System.Drawing.SystemColors.Control
        Me.chkSomaMov.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSomaMov.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkSomaMov.Location = New System.Drawing.Point(340, 212)
        Me.chkSomaMov.Name = "chkSomaMov"
        Me.chkSomaMov.Size = New System.Drawing.Size(219, 17)
        Me.chkSomaMov.TabIndex = 40
        Me.chkSomaMov.Text = "Substitui lançamento"
        Me.chkSomaMov.UseVisualStyleBackColor = False
        '
        'chkCmp_000
        '
        Me.chkCmp_000.BackColor = System.Drawing.SystemColors.Control
        Me.chkCmp_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkCmp_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkCmp_000.Location = New System.Drawing.Point(24, 216)
        Me.chkCmp_000.Name = "chkCmp_000"
        Me.chkCmp_000.Size = New System.Drawing.Size(144, 16)
        Me.chkCmp_000.TabIndex = 0
        Me.chkCmp_000.Text = "Data de Lançamento"
        Me.chkCmp_000.UseVisualStyleBackColor = False
        '
        'chkCmp_001
        '
        Me.chkCmp_001.BackColor = System.Drawing.SystemColors.Control
        Me.chkCmp_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkCmp_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkCmp_001.Location = New System.Drawing.Point(24, 240)
        Me.chkCmp_001.Name = "chkCmp_001"
        Me.chkCmp_001.Size = New System.Drawing.Size(80, 20)
        Me.chkCmp_001.TabIndex = 1
        Me.chkCmp_001.Text = "Lotação"
        Me.chkCmp_001.UseVisualStyleBackColor = False
        '
        'chkCmp_002
        '
        Me.chkCmp_002.BackColor = System.Drawing.SystemColors.Control
        Me.chkCmp_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkCmp_002.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkCmp_002.Location = New System.Drawing.Point(24, 268)
        Me.chkCmp_002.Name = "chkCmp_002"
        Me.chkCmp_002.Size = New System.Drawing.Size(132, 20)
        Me.chkCmp_002.TabIndex = 2
        Me.chkCmp_002.Text = "Matrícula"
        Me.chkCmp_002.UseVisualStyleBackColor = False
        '
        'chkCmp_003
        '
        Me.chkCmp_003.BackColor = System.Drawing.SystemColors.Control
        Me.chkCmp_003.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkCmp_003.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkCmp_003.Location = New System.Drawing.Point(24, 296)
        Me.chkCmp_003.Name = "chkCmp_003"
        Me.chkCmp_003.Size = New System.Drawing.Size(136, 16)
        Me.chkCmp_003.TabIndex = 3
        Me.chkCmp_003.Text = "Rubrica"
        Me.chkCmp_003.UseVisualStyleBackColor = False
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.txDtIniVig)
        Me.Frame1.Controls.Add(Me.txDtFimVig)
        Me.Frame1.Controls.Add(Me.Label7)
        Me.Frame1.Controls.Add(Me.Label8)
        Me.Frame1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(433, 100)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Size = New System.Drawing.Size(137, 77)
        Me.Frame1.TabIndex = 34
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "Vigência"
        '
        'txDtIniVig
        '
        Me.txDtIniVig.Enabled = False
        Me.txDtIniVig.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txDtIniVig.Location = New System.Drawing.Point(45, 16)
        Me.txDtIniVig.Name = "txDtIniVig"
        Me.txDtIniVig.Size = New System.Drawing.Size(81, 20)
        Me.txDtIniVig.TabIndex = 36
        Me.txDtIniVig.TabStop = False
        '
        'txDtFimVig
        '
        Me.txDtFimVig.Enabled = False
        Me.txDtFimVig.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txDtFimVig.Location = New System.Drawing.Point(45, 44)
        Me.txDtFimVig.Name = "txDtFimVig"
        Me.txDtFimVig.Size = New System.Drawing.Size(81, 20)
        Me.txDtFimVig.TabIndex = 35
        Me.txDtFimVig.TabStop = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.BackStyle = VBLibrary.VB6BackStyleConstants.vb0Transparent
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(9, 19)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(34, 13)
        Me.Label7.TabIndex = 38
        Me.Label7.Text = "Início"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.BackStyle = VBLibrary.VB6BackStyleConstants.vb0Transparent
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(18, 47)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(23, 13)
        Me.Label8.TabIndex = 37
        Me.Label8.Text = "Fim"
        '
        'cmdLancam
        '
        Me.cmdLancam.BackColor = System.Drawing.SystemColors.Control
        Me.cmdLancam.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdLancam.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdLancam.Location = New System.Drawing.Point(429, 340)
        Me.cmdLancam.Name = "cmdLancam"
        Me.cmdLancam.Size = New System.Drawing.Size(150, 22)
        Me.cmdLancam.TabIndex = 31
        Me.cmdLancam.Text = "&Consulta Lançamentos"
        Me.cmdLancam.UseVisualStyleBackColor = False
        '
        'cmdGrava
        '
        Me.cmdGrava.BackColor = System.Drawing.SystemColors.Control
        Me.cmdGrava.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdGrava.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdGrava.Location = New System.Drawing.Point(352, 340)
        Me.cmdGrava.Name = "cmdGrava"
        Me.cmdGrava.Size = New System.Drawing.Size(74, 22)
        Me.cmdGrava.TabIndex = 13
        Me.cmdGrava.Text = "&Grava"
        Me.cmdGrava.UseVisualStyleBackColor = False
        '
        'txVal
        '
        Me.txVal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txVal.Location = New System.Drawing.Point(156, 340)
        Me.txVal.Multiline = True
        Me.txVal.Name = "txVal"
        Me.txVal.Size = New System.Drawing.Size(117, 19)
        Me.txVal.TabIndex = 11
        Me.txVal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txRef
        '
        Me.txRef.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txRef.Location = New System.Drawing.Point(24, 340)
        Me.txRef.Multiline = True
        Me.txRef.Name = "txRef"
        Me.txRef.Size = New System.Drawing.Size(121, 19)
        Me.txRef.TabIndex = 10
        Me.txRef.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txCodRub
        '
        Me.txCodRub.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txCodRub.Location = New System.Drawing.Point(176, 296)
        Me.txCodRub.MaxLength = 4
        Me.txCodRub.Name = "txCodRub"
        Me.txCodRub.Size = New System.Drawing.Size(61, 20)
        Me.txCodRub.TabIndex = 9
        '
        'txLotac
        '
        Me.txLotac.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txLotac.Location = New System.Drawing.Point(176, 240)
        Me.txLotac.Name = "txLotac"
        Me.txLotac.Size = New System.Drawing.Size(145, 20)
        Me.txLotac.TabIndex = 14
        '
        'cbFilial
        '
        Me.cbFilial.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbFilial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbFilial.Location = New System.Drawing.Point(16, 155)
        Me.cbFilial.Name = "cbFilial"
        Me.cbFilial.Size = New System.Drawing.Size(245, 21)
        Me.cbFilial.Style = VBLibrary.VBRUN.ComboBoxConstants.vbComboDropdownList
        Me.cbFilial.TabIndex = 17
        Me.cbFilial.TabStop = False
        '
        'cbTpPess
        '
        Me.cbTpPess.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbTpPess.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbTpPess.Location = New System.Drawing.Point(268, 155)
        Me.cbTpPess.Name = "cbTpPess"
        Me.cbTpPess.Size = New System.Drawing.Size(153, 21)
        Me.cbTpPess.Style = VBLibrary.VBRUN.ComboBoxConstants.vbComboDropdownList
        Me.cbTpPess.TabIndex = 16
        Me.cbTpPess.TabStop = False
        '
        'txMatric
        '
        Me.txMatric.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txMatric.Location = New System.Drawing.Point(176, 268)
        Me.txMatric.MaxLength = 10
        Me.txMatric.Name = "txMatric"
        Me.txMatric.Size = New System.Drawing.Size(97, 20)
        Me.txMatric.TabIndex = 8
        '
        'txNomeFol
        '
        Me.txNomeFol.Enabled = False
        Me.txNomeFol.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txNomeFol.Location = New System.Drawing.Point(180, 112)
        Me.txNomeFol.Name = "txNomeFol"
        Me.txNomeFol.Size = New System.Drawing.Size(241, 20)
        Me.txNomeFol.TabIndex = 15
        Me.txNomeFol.TabStop = False
        '
        'txeCompet
        '
        Me.txeCompet.AllowPromptAsInput = False
        Me.txeCompet.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskExcludeLiterals
        Me.txeCompet.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txeCompet.Enabled = False
        Me.txeCompet.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txeCompet.Format = "####\/0#"
        Me.txeCompet.HidePromptOnLeave = True
        Me.txeCompet.Location = New System.Drawing.Point(16, 112)
        Me.txeCompet.Name = "txeCompet"
        Me.txeCompet.ResetOnPrompt = False
        Me.txeCompet.ResetOnSpace = False
        Me.txeCompet.Size = New System.Drawing.Size(73, 20)
        Me.txeCompet.TabIndex = 39
        Me.txeCompet.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        '
        'txeDtLanc
        '
        Me.txeDtLanc.AllowPromptAsInput = False
        Me.txeDtLanc.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskExcludeLiterals
        Me.txeDtLanc.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txeDtLanc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txeDtLanc.HidePromptOnLeave = True
        Me.txeDtLanc.Location = New System.Drawing.Point(176, 212)
        Me.txeDtLanc.Name = "txeDtLanc"
        Me.txeDtLanc.ResetOnPrompt = False
        Me.txeDtLanc.ResetOnSpace = False
        Me.txeDtLanc.Size = New System.Drawing.Size(81, 20)
        Me.txeDtLanc.TabIndex = 6
        Me.txeDtLanc.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        '
        'CRTBAR1
        '
        Me.CRTBAR1.Align = VBLibrary.VBRUN.AlignConstants.vbAlignTop
        Me.CRTBAR1.BackColor = System.Drawing.SystemColors.Control
        Me.CRTBAR1.Dock = System.Windows.Forms.DockStyle.Top
        Me.CRTBAR1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CRTBAR1.Location = New System.Drawing.Point(0, 49)
        Me.CRTBAR1.Name = "CRTBAR1"
        Me.CRTBAR1.Size = New System.Drawing.Size(588, 39)
        Me.CRTBAR1.TabIndex = 52
        '
        'Label21
        '
        Me.Label21.Appearance = VBLibrary.VB6AppearanceConstants.vbFlat
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.SystemColors.Control
        Me.Label21.BackStyle = VBLibrary.VB6BackStyleConstants.vb0Transparent
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.Blue
        Me.Label21.Location = New System.Drawing.Point(4, 368)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(562, 13)
        Me.Label21.TabIndex = 47
        Me.Label21.Text = "(Número de vezes maior que 1 faz com que o lançamento seja gerado para a mesma fo" & _
            "lha nas competências futuras.)"
        '
        'Label9
        '
        Me.Label9.Appearance = VBLibrary.VB6AppearanceConstants.vbFlat
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.SystemColors.Window
        Me.Label9.BackStyle = VBLibrary.VB6BackStyleConstants.vb0Transparent
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Blue
        Me.Label9.Location = New System.Drawing.Point(135, 320)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(19, 20)
        Me.Label9.TabIndex = 46
        Me.Label9.Text = "6"
        '
        'Label6
        '
        Me.Label6.Appearance = VBLibrary.VB6AppearanceConstants.vbFlat
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.SystemColors.Window
        Me.Label6.BackStyle = VBLibrary.VB6BackStyleConstants.vb0Transparent
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Blue
        Me.Label6.Location = New System.Drawing.Point(3, 320)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(19, 20)
        Me.Label6.TabIndex = 45
        Me.Label6.Text = "5"
        '
        'Label15
        '
        Me.Label15.Appearance = VBLibrary.VB6AppearanceConstants.vbFlat
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.SystemColors.Window
        Me.Label15.BackStyle = VBLibrary.VB6BackStyleConstants.vb0Transparent
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Blue
        Me.Label15.Location = New System.Drawing.Point(503, 192)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(61, 13)
        Me.Label15.TabIndex = 33
        Me.Label15.Text = "Centesimos"
        '
        'Label13
        '
        Me.Label13.Appearance = VBLibrary.VB6AppearanceConstants.vbFlat
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.SystemColors.Window
        Me.Label13.BackStyle = VBLibrary.VB6BackStyleConstants.vb0Transparent
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label13.Location = New System.Drawing.Point(337, 192)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(162, 13)
        Me.Label13.TabIndex = 32
        Me.Label13.Text = "Tratam. da Referência em horas:"
        '
        'Label19
        '
        Me.Label19.Appearance = VBLibrary.VB6AppearanceConstants.vbFlat
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.SystemColors.Window
        Me.Label19.BackStyle = VBLibrary.VB6BackStyleConstants.vb0Transparent
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.Blue
        Me.Label19.Location = New System.Drawing.Point(476, 324)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(77, 13)
        Me.Label19.TabIndex = 27
        Me.Label19.Text = "(Por Matrícula)"
        '
        'Label18
        '
        Me.Label18.Appearance = VBLibrary.VB6AppearanceConstants.vbFlat
        Me.Label18.BackColor = System.Drawing.SystemColors.Window
        Me.Label18.BackStyle = VBLibrary.VB6BackStyleConstants.vb0Transparent
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Blue
        Me.Label18.Location = New System.Drawing.Point(8, 191)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(201, 13)
        Me.Label18.TabIndex = 30
        Me.Label18.Text = "Marque o campo que deseja manter fixo"
        '
        'Label17
        '
        Me.Label17.Appearance = VBLibrary.VB6AppearanceConstants.vbFlat
        Me.Label17.BackColor = System.Drawing.SystemColors.Window
        Me.Label17.BackStyle = VBLibrary.VB6BackStyleConstants.vb0Transparent
        Me.Label17.BorderStyle = VBLibrary.VB6BorderStyleConstants.vb1FixedSingle
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Blue
        Me.Label17.Location = New System.Drawing.Point(268, 299)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(309, 15)
        Me.Label17.TabIndex = 29
        Me.Label17.Text = "aa"
        '
        'Label16
        '
        Me.Label16.Appearance = VBLibrary.VB6AppearanceConstants.vbFlat
        Me.Label16.BackColor = System.Drawing.SystemColors.Window
        Me.Label16.BackStyle = VBLibrary.VB6BackStyleConstants.vb0Transparent
        Me.Label16.BorderStyle = VBLibrary.VB6BorderStyleConstants.vb1FixedSingle
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Blue
        Me.Label16.Location = New System.Drawing.Point(304, 271)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(273, 15)
        Me.Label16.TabIndex = 28
        Me.Label16.Text = "aa"
        '
        'Label10
        '
        Me.Label10.Appearance = VBLibrary.VB6AppearanceConstants.vbFlat
        Me.Label10.BackColor = System.Drawing.SystemColors.Window
        Me.Label10.BackStyle = VBLibrary.VB6BackStyleConstants.vb0Transparent
        Me.Label10.BorderStyle = VBLibrary.VB6BorderStyleConstants.vb1FixedSingle
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Blue
        Me.Label10.Location = New System.Drawing.Point(355, 242)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(221, 15)
        Me.Label10.TabIndex = 26
        Me.Label10.Text = "aa"
        '
        'Label5
        '
        Me.Label5.Appearance = VBLibrary.VB6AppearanceConstants.vbFlat
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.SystemColors.Window
        Me.Label5.BackStyle = VBLibrary.VB6BackStyleConstants.vb0Transparent
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Blue
        Me.Label5.Location = New System.Drawing.Point(3, 293)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(19, 20)
        Me.Label5.TabIndex = 23
        Me.Label5.Text = "4"
        '
        'Label14
        '
        Me.Label14.Appearance = VBLibrary.VB6AppearanceConstants.vbFlat
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.SystemColors.Window
        Me.Label14.BackStyle = VBLibrary.VB6BackStyleConstants.vb0Transparent
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Blue
        Me.Label14.Location = New System.Drawing.Point(3, 268)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(19, 20)
        Me.Label14.TabIndex = 25
        Me.Label14.Text = "3"
        '
        'Label11
        '
        Me.Label11.Appearance = VBLibrary.VB6AppearanceConstants.vbFlat
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.SystemColors.Window
        Me.Label11.BackStyle = VBLibrary.VB6BackStyleConstants.vb0Transparent
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Blue
        Me.Label11.Location = New System.Drawing.Point(3, 239)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(19, 20)
        Me.Label11.TabIndex = 24
        Me.Label11.Text = "2"
        '
        'Label3
        '
        Me.Label3.Appearance = VBLibrary.VB6AppearanceConstants.vbFlat
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.SystemColors.Window
        Me.Label3.BackStyle = VBLibrary.VB6BackStyleConstants.vb0Transparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Blue
        Me.Label3.Location = New System.Drawing.Point(3, 213)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(19, 20)
        Me.Label3.TabIndex = 22
        Me.Label3.Text = "1"
        '
        'Shape1
        '
        Me.Shape1.Container = Me
        Me.Shape1.Height = 1455
        Me.Shape1.Left = 120
        Me.Shape1.Name = "Shape1"
        Me.Shape1.Name6 = "Shape1"
        Me.Shape1.ParentForm = Me
        Me.Shape1.Top = 1320
        Me.Shape1.Width = 8475
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.BackStyle = VBLibrary.VB6BackStyleConstants.vb0Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(13, 139)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(27, 13)
        Me.Label1.TabIndex = 21
        Me.Label1.Text = "Filial"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.BackStyle = VBLibrary.VB6BackStyleConstants.vb0Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(265, 139)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(81, 13)
        Me.Label2.TabIndex = 20
        Me.Label2.Text = "Tipo de Pessoa"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.BackStyle = VBLibrary.VB6BackStyleConstants.vb0Transparent
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(13, 96)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(69, 13)
        Me.Label4.TabIndex = 19
        Me.Label4.Text = "Competência"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.SystemColors.Control
        Me.Label12.BackStyle = VBLibrary.VB6BackStyleConstants.vb0Transparent
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(121, 96)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(60, 13)
        Me.Label12.TabIndex = 18
        Me.Label12.Text = "Folha Atual"
        '
        'f76MovUniversal
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BorderStyle = VBLibrary.VBRUN.FormBorderStyleConstants.FixedSingle
        Me.ClientSize = New System.Drawing.Size(588, 392)
        Me.Controls.Add(Me.txNroVzs)
        Me.Controls.Add(Me.txVal)
        Me.Controls.Add(Me.txRef)
        Me.Controls.Add(Me.CRTBAR1)
        Me.Controls.Add(Me.Picture1)
        Me.Controls.Add(Me.chkCmp_006)
        Me.Controls.Add(Me.chkCmp_005)
        Me.Controls.Add(Me.chkCmp_004)
        Me.Controls.Add(Me.PL1)
        Me.Controls.Add(Me.cmdPlst_003)
        Me.Controls.Add(Me.cmdPlst_002)
        Me.Controls.Add(Me.cmdPlst_001)
        Me.Controls.Add(Me.cmdPlst_000)
        Me.Controls.Add(Me.txeTpFol)
        Me.Controls.Add(Me.chkSomaMov)
        Me.Controls.Add(Me.chkCmp_000)
        Me.Controls.Add(Me.chkCmp_001)
        Me.Controls.Add(Me.chkCmp_002)
        Me.Controls.Add(Me.chkCmp_003)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.cmdLancam)
        Me.Controls.Add(Me.cmdGrava)
        Me.Controls.Add(Me.txCodRub)
        Me.Controls.Add(Me.txLotac)
        Me.Controls.Add(Me.cbFilial)
        Me.Controls.Add(Me.cbTpPess)
        Me.Controls.Add(Me.txMatric)
        Me.Controls.Add(Me.txNomeFol)
        Me.Controls.Add(Me.txeCompet)
        Me.Controls.Add(Me.txeDtLanc)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label12)
        Me.HelpContextID = 60202200
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(120, 101)
        Me.MaxButton = False
        Me.MDIChild = True
        Me.Name = "f76MovUniversal"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Tag = "6202000"
        Me.Text = "Movimentos"
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Picture1.ResumeLayout(False)
        Me.Picture1.PerformLayout()
        CType(Me.PL1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Shape1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region 
End Class
