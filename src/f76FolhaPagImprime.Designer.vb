<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f76FolhaPagImprime
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
        'This call is required by the Windows Form Designer.
		InitializeComponents()
	End Sub
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overrides Sub InitializeComponents()
		MyBase.ObjectIsInitializing = True
		InitializeComponent()
		optOpc = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {optOpc_006, optOpc_005, optOpc_004, optOpc_000, optOpc_001, optOpc_002, optOpc_003})
		cmdPLst = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)(New VBLibrary.VB6CommandButton() {cmdPLst_003, cmdPLst_000, cmdPLst_002})
		opSelDatas = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {opSelDatas_000, opSelDatas_001})
		optQuebra = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {optQuebra_001, optQuebra_000})
		opFolPg = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {opFolPg_001, opFolPg_000})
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
    Public optOpc As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
    Public cmdPLst As VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)
    Public opSelDatas As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
    Public optQuebra As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
    Public opFolPg As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
    'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f76FolhaPagImprime))
        Me.Frame2 = New VBLibrary.VB6Frame
        Me.cmdLimpaColab = New VBLibrary.VB6CommandButton
        Me.txColabs = New VBLibrary.VB6TextBox
        Me.optOpc_006 = New VBLibrary.VB6OptionButton
        Me.cmdPLst_003 = New VBLibrary.VB6CommandButton
        Me.txCodGRPS = New VBLibrary.VB6TextBox
        Me.optOpc_005 = New VBLibrary.VB6OptionButton
        Me.txLotac = New VBLibrary.VB6TextBox
        Me.cmdPLst_000 = New VBLibrary.VB6CommandButton
        Me.optOpc_004 = New VBLibrary.VB6OptionButton
        Me.optOpc_000 = New VBLibrary.VB6OptionButton
        Me.optOpc_001 = New VBLibrary.VB6OptionButton
        Me.optOpc_002 = New VBLibrary.VB6OptionButton
        Me.optOpc_003 = New VBLibrary.VB6OptionButton
        Me.lblGPS = New VBLibrary.VB6Label
        Me.lblLotacao = New VBLibrary.VB6Label
        Me.Picture1 = New VBLibrary.VB6PictureBox
        Me.lblTitulo = New VBLibrary.VB6Label
        Me.Label96 = New VBLibrary.VB6Label
        Me.frDatas = New VBLibrary.VB6Frame
        Me.txeDataInicio = New VBLibrary.VB6MaskEdBox
        Me.txeDataFinal = New VBLibrary.VB6MaskEdBox
        Me.Label4 = New VBLibrary.VB6Label
        Me.Label1 = New VBLibrary.VB6Label
        Me.frSelec = New VBLibrary.VB6Frame
        Me.opSelDatas_000 = New VBLibrary.VB6OptionButton
        Me.opSelDatas_001 = New VBLibrary.VB6OptionButton
        Me.Frame3 = New VBLibrary.VB6Frame
        Me.optQuebra_001 = New VBLibrary.VB6OptionButton
        Me.optQuebra_000 = New VBLibrary.VB6OptionButton
        Me.CRMATR1 = New CRSelMat80.CRMATR
        Me.PL1 = New CRPLst80.PL
        Me.Frame1 = New VBLibrary.VB6Frame
        Me.cmdPLst_002 = New VBLibrary.VB6CommandButton
        Me.txNmRel = New VBLibrary.VB6TextBox
        Me.opFolPg_001 = New VBLibrary.VB6OptionButton
        Me.opFolPg_000 = New VBLibrary.VB6OptionButton
        Me.cbFilial = New VBLibrary.VB6ComboBox
        Me.CRTBAR1 = New CRToolBar80.CRTBAR
        Me.Label7 = New VBLibrary.VB6Label
        Me.Frame2.SuspendLayout()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Picture1.SuspendLayout()
        Me.frDatas.SuspendLayout()
        Me.frSelec.SuspendLayout()
        Me.Frame3.SuspendLayout()
        CType(Me.CRMATR1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PL1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame1.SuspendLayout()
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me.cmdLimpaColab)
        Me.Frame2.Controls.Add(Me.txColabs)
        Me.Frame2.Controls.Add(Me.optOpc_006)
        Me.Frame2.Controls.Add(Me.cmdPLst_003)
        Me.Frame2.Controls.Add(Me.txCodGRPS)
        Me.Frame2.Controls.Add(Me.optOpc_005)
        Me.Frame2.Controls.Add(Me.txLotac)
        Me.Frame2.Controls.Add(Me.cmdPLst_000)
        Me.Frame2.Controls.Add(Me.optOpc_004)
        Me.Frame2.Controls.Add(Me.optOpc_000)
        Me.Frame2.Controls.Add(Me.optOpc_001)
        Me.Frame2.Controls.Add(Me.optOpc_002)
        Me.Frame2.Controls.Add(Me.optOpc_003)
        Me.Frame2.Controls.Add(Me.lblGPS)
        Me.Frame2.Controls.Add(Me.lblLotacao)
        Me.Frame2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(8, 224)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Size = New System.Drawing.Size(404, 181)
        Me.Frame2.TabIndex = 23
        Me.Frame2.TabStop = False
        Me.Frame2.Text = "Opções"
        '
        'cmdLimpaColab
        '
        Me.cmdLimpaColab.BackColor = System.Drawing.SystemColors.Control
        Me.cmdLimpaColab.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdLimpaColab.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdLimpaColab.Location = New System.Drawing.Point(348, 155)
        Me.cmdLimpaColab.Name = "cmdLimpaColab"
        Me.cmdLimpaColab.Size = New System.Drawing.Size(51, 22)
        Me.cmdLimpaColab.TabIndex = 36
        Me.cmdLimpaColab.Text = "Limpa"
        Me.ToolTip1.SetToolTip(Me.cmdLimpaColab, "Limpa Colaboradores")
        Me.cmdLimpaColab.UseVisualStyleBackColor = False
        '
        'txColabs
        '
        Me.txColabs.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txColabs.Location = New System.Drawing.Point(32, 156)
        Me.txColabs.Name = "txColabs"
        Me.txColabs.ReadOnly = True
        Me.txColabs.Size = New System.Drawing.Size(313, 20)
        Me.txColabs.TabIndex = 35
        '
        'optOpc_006
        '
        Me.optOpc_006.BackColor = System.Drawing.SystemColors.Control
        Me.optOpc_006.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optOpc_006.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optOpc_006.Location = New System.Drawing.Point(13, 138)
        Me.optOpc_006.Name = "optOpc_006"
        Me.optOpc_006.Size = New System.Drawing.Size(178, 17)
        Me.optOpc_006.TabIndex = 34
        Me.optOpc_006.TabStop = True
        Me.optOpc_006.Text = "Colaboradores Selecionados"
        Me.optOpc_006.UseVisualStyleBackColor = False
        '
        'cmdPLst_003
        '
        Me.cmdPLst_003.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPLst_003.DisabledPicture = CType(resources.GetObject("cmdPLst_003.DisabledPicture"), System.Drawing.Image)
        Me.cmdPLst_003.Enabled = False
        Me.cmdPLst_003.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPLst_003.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPLst_003.Location = New System.Drawing.Point(84, 95)
        Me.cmdPLst_003.Name = "cmdPLst_003"
        Me.cmdPLst_003.Picture = CType(resources.GetObject("cmdPLst_003.Picture"), System.Drawing.Image)
        Me.cmdPLst_003.Size = New System.Drawing.Size(24, 22)
        Me.cmdPLst_003.TabIndex = 33
        Me.cmdPLst_003.Text = "..."
        Me.cmdPLst_003.UseVisualStyleBackColor = False
        '
        'txCodGRPS
        '
        Me.txCodGRPS.Enabled = False
        Me.txCodGRPS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txCodGRPS.Location = New System.Drawing.Point(32, 96)
        Me.txCodGRPS.MaxLength = 4
        Me.txCodGRPS.Name = "txCodGRPS"
        Me.txCodGRPS.Size = New System.Drawing.Size(49, 20)
        Me.txCodGRPS.TabIndex = 32
        Me.txCodGRPS.TabStop = False
        Me.txCodGRPS.Text = " "
        '
        'optOpc_005
        '
        Me.optOpc_005.BackColor = System.Drawing.SystemColors.Control
        Me.optOpc_005.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optOpc_005.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optOpc_005.Location = New System.Drawing.Point(12, 79)
        Me.optOpc_005.Name = "optOpc_005"
        Me.optOpc_005.Size = New System.Drawing.Size(81, 17)
        Me.optOpc_005.TabIndex = 31
        Me.optOpc_005.TabStop = True
        Me.optOpc_005.Text = "Cód. GPS"
        Me.optOpc_005.UseVisualStyleBackColor = False
        '
        'txLotac
        '
        Me.txLotac.Enabled = False
        Me.txLotac.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txLotac.Location = New System.Drawing.Point(32, 56)
        Me.txLotac.MaxLength = 17
        Me.txLotac.Name = "txLotac"
        Me.txLotac.Size = New System.Drawing.Size(109, 20)
        Me.txLotac.TabIndex = 30
        '
        'cmdPLst_000
        '
        Me.cmdPLst_000.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPLst_000.Enabled = False
        Me.cmdPLst_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPLst_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPLst_000.Location = New System.Drawing.Point(144, 55)
        Me.cmdPLst_000.Name = "cmdPLst_000"
        Me.cmdPLst_000.Picture = CType(resources.GetObject("cmdPLst_000.Picture"), System.Drawing.Image)
        Me.cmdPLst_000.Size = New System.Drawing.Size(24, 22)
        Me.cmdPLst_000.TabIndex = 29
        Me.cmdPLst_000.Text = "..."
        Me.cmdPLst_000.UseVisualStyleBackColor = False
        '
        'optOpc_004
        '
        Me.optOpc_004.BackColor = System.Drawing.SystemColors.Control
        Me.optOpc_004.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optOpc_004.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optOpc_004.Location = New System.Drawing.Point(12, 20)
        Me.optOpc_004.Name = "optOpc_004"
        Me.optOpc_004.Size = New System.Drawing.Size(100, 17)
        Me.optOpc_004.TabIndex = 28
        Me.optOpc_004.TabStop = True
        Me.optOpc_004.Text = "Geral"
        Me.ToolTip1.SetToolTip(Me.optOpc_004, "Esta opção emite a folha para todas as empresas cujos parâmetros de cálculo coinci" & _
        "direm com a empresa corrente.")
        Me.optOpc_004.UseVisualStyleBackColor = False
        '
        'optOpc_000
        '
        Me.optOpc_000.BackColor = System.Drawing.SystemColors.Control
        Me.optOpc_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optOpc_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optOpc_000.Location = New System.Drawing.Point(164, 20)
        Me.optOpc_000.Name = "optOpc_000"
        Me.optOpc_000.Size = New System.Drawing.Size(107, 17)
        Me.optOpc_000.TabIndex = 27
        Me.optOpc_000.TabStop = True
        Me.optOpc_000.Text = "Empresa"
        Me.optOpc_000.UseVisualStyleBackColor = False
        '
        'optOpc_001
        '
        Me.optOpc_001.BackColor = System.Drawing.SystemColors.Control
        Me.optOpc_001.Checked = True
        Me.optOpc_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optOpc_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optOpc_001.Location = New System.Drawing.Point(316, 20)
        Me.optOpc_001.Name = "optOpc_001"
        Me.optOpc_001.Size = New System.Drawing.Size(86, 17)
        Me.optOpc_001.TabIndex = 26
        Me.optOpc_001.TabStop = True
        Me.optOpc_001.Text = "Filial"
        Me.optOpc_001.UseVisualStyleBackColor = False
        '
        'optOpc_002
        '
        Me.optOpc_002.BackColor = System.Drawing.SystemColors.Control
        Me.optOpc_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optOpc_002.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optOpc_002.Location = New System.Drawing.Point(12, 39)
        Me.optOpc_002.Name = "optOpc_002"
        Me.optOpc_002.Size = New System.Drawing.Size(89, 16)
        Me.optOpc_002.TabIndex = 25
        Me.optOpc_002.TabStop = True
        Me.optOpc_002.Text = "Lotação"
        Me.optOpc_002.UseVisualStyleBackColor = False
        '
        'optOpc_003
        '
        Me.optOpc_003.BackColor = System.Drawing.SystemColors.Control
        Me.optOpc_003.Enabled = False
        Me.optOpc_003.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optOpc_003.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optOpc_003.Location = New System.Drawing.Point(12, 118)
        Me.optOpc_003.Name = "optOpc_003"
        Me.optOpc_003.Size = New System.Drawing.Size(157, 17)
        Me.optOpc_003.TabIndex = 24
        Me.optOpc_003.TabStop = True
        Me.optOpc_003.Text = "Colaborador Selecionado"
        Me.optOpc_003.UseVisualStyleBackColor = False
        '
        'lblGPS
        '
        Me.lblGPS.BackColor = System.Drawing.SystemColors.Control
        Me.lblGPS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGPS.ForeColor = System.Drawing.Color.Blue
        Me.lblGPS.Location = New System.Drawing.Point(110, 100)
        Me.lblGPS.Name = "lblGPS"
        Me.lblGPS.Size = New System.Drawing.Size(238, 13)
        Me.lblGPS.TabIndex = 38
        Me.lblGPS.Text = "GRPS"
        '
        'lblLotacao
        '
        Me.lblLotacao.BackColor = System.Drawing.SystemColors.Control
        Me.lblLotacao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLotacao.ForeColor = System.Drawing.Color.Blue
        Me.lblLotacao.Location = New System.Drawing.Point(169, 59)
        Me.lblLotacao.Name = "lblLotacao"
        Me.lblLotacao.Size = New System.Drawing.Size(232, 13)
        Me.lblLotacao.TabIndex = 37
        Me.lblLotacao.Text = "lotacao"
        '
        'Picture1
        '
        Me.Picture1.AutoSize = True
        Me.Picture1.BackColor = System.Drawing.SystemColors.Window
        Me.Picture1.BorderStyle = VBLibrary.VB6BorderStyleConstants.vbFixedSingle
        Me.Picture1.Controls.Add(Me.lblTitulo)
        Me.Picture1.Controls.Add(Me.Label96)
        Me.Picture1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Picture1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Picture1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Picture1.Location = New System.Drawing.Point(0, 0)
        Me.Picture1.Name = "Picture1"
        Me.Picture1.Size = New System.Drawing.Size(422, 41)
        Me.Picture1.TabIndex = 19
        '
        'lblTitulo
        '
        Me.lblTitulo.AutoSize = True
        Me.lblTitulo.BackColor = System.Drawing.SystemColors.Control
        Me.lblTitulo.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.lblTitulo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitulo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTitulo.Location = New System.Drawing.Point(8, 4)
        Me.lblTitulo.Name = "lblTitulo"
        Me.lblTitulo.Size = New System.Drawing.Size(64, 13)
        Me.lblTitulo.TabIndex = 21
        Me.lblTitulo.Text = "Impressão"
        '
        'Label96
        '
        Me.Label96.AutoSize = True
        Me.Label96.BackColor = System.Drawing.SystemColors.Control
        Me.Label96.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label96.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label96.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label96.Location = New System.Drawing.Point(28, 20)
        Me.Label96.Name = "Label96"
        Me.Label96.Size = New System.Drawing.Size(147, 13)
        Me.Label96.TabIndex = 20
        Me.Label96.Text = "Emissão Folha de Pagamento"
        '
        'frDatas
        '
        Me.frDatas.BackColor = System.Drawing.SystemColors.Control
        Me.frDatas.Controls.Add(Me.txeDataInicio)
        Me.frDatas.Controls.Add(Me.txeDataFinal)
        Me.frDatas.Controls.Add(Me.Label4)
        Me.frDatas.Controls.Add(Me.Label1)
        Me.frDatas.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frDatas.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frDatas.Location = New System.Drawing.Point(142, 496)
        Me.frDatas.Name = "frDatas"
        Me.frDatas.Size = New System.Drawing.Size(177, 65)
        Me.frDatas.TabIndex = 14
        Me.frDatas.TabStop = False
        Me.frDatas.Text = "Intervalo de Datas de Rescisão"
        '
        'txeDataInicio
        '
        Me.txeDataInicio.AllowPromptAsInput = False
        Me.txeDataInicio.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskExcludeLiterals
        Me.txeDataInicio.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txeDataInicio.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txeDataInicio.HidePromptOnLeave = True
        Me.txeDataInicio.Location = New System.Drawing.Point(36, 16)
        Me.txeDataInicio.Name = "txeDataInicio"
        Me.txeDataInicio.ResetOnPrompt = False
        Me.txeDataInicio.ResetOnSpace = False
        Me.txeDataInicio.Size = New System.Drawing.Size(81, 20)
        Me.txeDataInicio.TabIndex = 15
        Me.txeDataInicio.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        '
        'txeDataFinal
        '
        Me.txeDataFinal.AllowPromptAsInput = False
        Me.txeDataFinal.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskExcludeLiterals
        Me.txeDataFinal.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txeDataFinal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txeDataFinal.HidePromptOnLeave = True
        Me.txeDataFinal.Location = New System.Drawing.Point(36, 40)
        Me.txeDataFinal.Name = "txeDataFinal"
        Me.txeDataFinal.ResetOnPrompt = False
        Me.txeDataFinal.ResetOnSpace = False
        Me.txeDataFinal.Size = New System.Drawing.Size(81, 20)
        Me.txeDataFinal.TabIndex = 16
        Me.txeDataFinal.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        '
        'Label4
        '
        Me.Label4.Appearance = VBLibrary.VB6AppearanceConstants.vbFlat
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.SystemColors.Window
        Me.Label4.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label4.Location = New System.Drawing.Point(12, 19)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(21, 13)
        Me.Label4.TabIndex = 18
        Me.Label4.Text = "De"
        '
        'Label1
        '
        Me.Label1.Appearance = VBLibrary.VB6AppearanceConstants.vbFlat
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Window
        Me.Label1.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label1.Location = New System.Drawing.Point(10, 43)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(23, 13)
        Me.Label1.TabIndex = 17
        Me.Label1.Text = "Até"
        '
        'frSelec
        '
        Me.frSelec.BackColor = System.Drawing.SystemColors.Control
        Me.frSelec.Controls.Add(Me.opSelDatas_000)
        Me.frSelec.Controls.Add(Me.opSelDatas_001)
        Me.frSelec.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frSelec.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frSelec.Location = New System.Drawing.Point(8, 496)
        Me.frSelec.Name = "frSelec"
        Me.frSelec.Size = New System.Drawing.Size(125, 65)
        Me.frSelec.TabIndex = 11
        Me.frSelec.TabStop = False
        Me.frSelec.Text = "Seleção de Datas"
        '
        'opSelDatas_000
        '
        Me.opSelDatas_000.BackColor = System.Drawing.SystemColors.Control
        Me.opSelDatas_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opSelDatas_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opSelDatas_000.Location = New System.Drawing.Point(8, 20)
        Me.opSelDatas_000.Name = "opSelDatas_000"
        Me.opSelDatas_000.Size = New System.Drawing.Size(62, 17)
        Me.opSelDatas_000.TabIndex = 13
        Me.opSelDatas_000.TabStop = True
        Me.opSelDatas_000.Text = "Sim"
        Me.opSelDatas_000.UseVisualStyleBackColor = False
        '
        'opSelDatas_001
        '
        Me.opSelDatas_001.BackColor = System.Drawing.SystemColors.Control
        Me.opSelDatas_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opSelDatas_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opSelDatas_001.Location = New System.Drawing.Point(8, 40)
        Me.opSelDatas_001.Name = "opSelDatas_001"
        Me.opSelDatas_001.Size = New System.Drawing.Size(66, 17)
        Me.opSelDatas_001.TabIndex = 12
        Me.opSelDatas_001.TabStop = True
        Me.opSelDatas_001.Text = "Não"
        Me.opSelDatas_001.UseVisualStyleBackColor = False
        '
        'Frame3
        '
        Me.Frame3.BackColor = System.Drawing.SystemColors.Control
        Me.Frame3.Controls.Add(Me.optQuebra_001)
        Me.Frame3.Controls.Add(Me.optQuebra_000)
        Me.Frame3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame3.Location = New System.Drawing.Point(252, 176)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.Size = New System.Drawing.Size(160, 41)
        Me.Frame3.TabIndex = 8
        Me.Frame3.TabStop = False
        Me.Frame3.Text = "Critério de Quebra"
        '
        'optQuebra_001
        '
        Me.optQuebra_001.BackColor = System.Drawing.SystemColors.Control
        Me.optQuebra_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optQuebra_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optQuebra_001.Location = New System.Drawing.Point(77, 20)
        Me.optQuebra_001.Name = "optQuebra_001"
        Me.optQuebra_001.Size = New System.Drawing.Size(80, 17)
        Me.optQuebra_001.TabIndex = 10
        Me.optQuebra_001.TabStop = True
        Me.optQuebra_001.Text = "Cód. GPS"
        Me.optQuebra_001.UseVisualStyleBackColor = False
        '
        'optQuebra_000
        '
        Me.optQuebra_000.BackColor = System.Drawing.SystemColors.Control
        Me.optQuebra_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optQuebra_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optQuebra_000.Location = New System.Drawing.Point(6, 20)
        Me.optQuebra_000.Name = "optQuebra_000"
        Me.optQuebra_000.Size = New System.Drawing.Size(67, 17)
        Me.optQuebra_000.TabIndex = 9
        Me.optQuebra_000.TabStop = True
        Me.optQuebra_000.Text = "Lotação"
        Me.optQuebra_000.UseVisualStyleBackColor = False
        '
        'CRMATR1
        '
        Me.CRMATR1.BackColor = System.Drawing.SystemColors.Control
        Me.CRMATR1.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.CRMATR1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CRMATR1.Location = New System.Drawing.Point(3, 80)
        Me.CRMATR1.MaximumSize = New System.Drawing.Size(694, 98)
        Me.CRMATR1.MinimumSize = New System.Drawing.Size(414, 76)
        Me.CRMATR1.Name = "CRMATR1"
        Me.CRMATR1.ScaleMode = VBLibrary.VBRUN.ScaleModeConstants.vbPixels
        Me.CRMATR1.Size = New System.Drawing.Size(414, 98)
        Me.CRMATR1.TabIndex = 7
        '
        'PL1
        '
        Me.PL1.BackColor = System.Drawing.SystemColors.Control
        Me.PL1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PL1.InvisibleAtRuntime = True
        Me.PL1.KeyPreview = True
        Me.PL1.Location = New System.Drawing.Point(335, 528)
        Me.PL1.Name = "PL1"
        Me.PL1.Size = New System.Drawing.Size(22, 22)
        Me.PL1.TabIndex = 24
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.cmdPLst_002)
        Me.Frame1.Controls.Add(Me.txNmRel)
        Me.Frame1.Controls.Add(Me.opFolPg_001)
        Me.Frame1.Controls.Add(Me.opFolPg_000)
        Me.Frame1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(8, 408)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Size = New System.Drawing.Size(405, 85)
        Me.Frame1.TabIndex = 2
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "Relatório"
        '
        'cmdPLst_002
        '
        Me.cmdPLst_002.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPLst_002.Enabled = False
        Me.cmdPLst_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPLst_002.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPLst_002.Location = New System.Drawing.Point(300, 55)
        Me.cmdPLst_002.Name = "cmdPLst_002"
        Me.cmdPLst_002.Picture = CType(resources.GetObject("cmdPLst_002.Picture"), System.Drawing.Image)
        Me.cmdPLst_002.Size = New System.Drawing.Size(24, 22)
        Me.cmdPLst_002.TabIndex = 6
        Me.cmdPLst_002.Text = "..."
        Me.cmdPLst_002.UseVisualStyleBackColor = False
        '
        'txNmRel
        '
        Me.txNmRel.Enabled = False
        Me.txNmRel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txNmRel.Location = New System.Drawing.Point(28, 56)
        Me.txNmRel.MaxLength = 30
        Me.txNmRel.Name = "txNmRel"
        Me.txNmRel.Size = New System.Drawing.Size(268, 20)
        Me.txNmRel.TabIndex = 5
        Me.txNmRel.TabStop = False
        '
        'opFolPg_001
        '
        Me.opFolPg_001.BackColor = System.Drawing.SystemColors.Control
        Me.opFolPg_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opFolPg_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opFolPg_001.Location = New System.Drawing.Point(12, 37)
        Me.opFolPg_001.Name = "opFolPg_001"
        Me.opFolPg_001.Size = New System.Drawing.Size(193, 16)
        Me.opFolPg_001.TabIndex = 4
        Me.opFolPg_001.TabStop = True
        Me.opFolPg_001.Text = "Modelo Personalizado (Selecione)"
        Me.opFolPg_001.UseVisualStyleBackColor = False
        '
        'opFolPg_000
        '
        Me.opFolPg_000.BackColor = System.Drawing.SystemColors.Control
        Me.opFolPg_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opFolPg_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opFolPg_000.Location = New System.Drawing.Point(12, 17)
        Me.opFolPg_000.Name = "opFolPg_000"
        Me.opFolPg_000.Size = New System.Drawing.Size(101, 16)
        Me.opFolPg_000.TabIndex = 3
        Me.opFolPg_000.TabStop = True
        Me.opFolPg_000.Text = "Modelo Padrão"
        Me.opFolPg_000.UseVisualStyleBackColor = False
        '
        'cbFilial
        '
        Me.cbFilial.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbFilial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbFilial.Location = New System.Drawing.Point(8, 196)
        Me.cbFilial.Name = "cbFilial"
        Me.cbFilial.Size = New System.Drawing.Size(233, 21)
        Me.cbFilial.Style = VBLibrary.VBRUN.ComboBoxConstants.vbComboDropdownList
        Me.cbFilial.TabIndex = 0
        '
        'CRTBAR1
        '
        Me.CRTBAR1.Align = VBLibrary.VBRUN.AlignConstants.vbAlignTop
        Me.CRTBAR1.BackColor = System.Drawing.SystemColors.Control
        Me.CRTBAR1.Dock = System.Windows.Forms.DockStyle.Top
        Me.CRTBAR1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CRTBAR1.Location = New System.Drawing.Point(0, 41)
        Me.CRTBAR1.Name = "CRTBAR1"
        Me.CRTBAR1.Size = New System.Drawing.Size(422, 39)
        Me.CRTBAR1.TabIndex = 22
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(5, 180)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(27, 13)
        Me.Label7.TabIndex = 1
        Me.Label7.Text = "Filial"
        '
        'f76FolhaPagImprime
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BorderStyle = VBLibrary.VBRUN.FormBorderStyleConstants.vbFixedSingle
        Me.ClientSize = New System.Drawing.Size(422, 571)
        Me.Controls.Add(Me.CRTBAR1)
        Me.Controls.Add(Me.Picture1)
        Me.Controls.Add(Me.Frame2)
        Me.Controls.Add(Me.frDatas)
        Me.Controls.Add(Me.frSelec)
        Me.Controls.Add(Me.Frame3)
        Me.Controls.Add(Me.CRMATR1)
        Me.Controls.Add(Me.PL1)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.cbFilial)
        Me.Controls.Add(Me.Label7)
        Me.HelpContextID = 60206600
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(84, 70)
        Me.MaxButton = False
        Me.MDIChild = True
        Me.Name = "f76FolhaPagImprime"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Folha de Pagamento"
        Me.Frame2.ResumeLayout(False)
        Me.Frame2.PerformLayout()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Picture1.ResumeLayout(False)
        Me.Picture1.PerformLayout()
        Me.frDatas.ResumeLayout(False)
        Me.frDatas.PerformLayout()
        Me.frSelec.ResumeLayout(False)
        Me.Frame3.ResumeLayout(False)
        CType(Me.CRMATR1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PL1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents Frame2 As VBLibrary.VB6Frame
    Public WithEvents cmdLimpaColab As VBLibrary.VB6CommandButton
    Public WithEvents txColabs As VBLibrary.VB6TextBox
    Public WithEvents optOpc_006 As VBLibrary.VB6OptionButton
    Public WithEvents cmdPLst_003 As VBLibrary.VB6CommandButton
    Public WithEvents txCodGRPS As VBLibrary.VB6TextBox
    Public WithEvents optOpc_005 As VBLibrary.VB6OptionButton
    Public WithEvents txLotac As VBLibrary.VB6TextBox
    Public WithEvents cmdPLst_000 As VBLibrary.VB6CommandButton
    Public WithEvents optOpc_004 As VBLibrary.VB6OptionButton
    Public WithEvents optOpc_000 As VBLibrary.VB6OptionButton
    Public WithEvents optOpc_001 As VBLibrary.VB6OptionButton
    Public WithEvents optOpc_002 As VBLibrary.VB6OptionButton
    Public WithEvents optOpc_003 As VBLibrary.VB6OptionButton
    Public WithEvents lblGPS As VBLibrary.VB6Label
    Public WithEvents lblLotacao As VBLibrary.VB6Label
    Public WithEvents Picture1 As VBLibrary.VB6PictureBox
    Public WithEvents lblTitulo As VBLibrary.VB6Label
    Public WithEvents Label96 As VBLibrary.VB6Label
    Public WithEvents frDatas As VBLibrary.VB6Frame
    Public WithEvents txeDataInicio As VBLibrary.VB6MaskEdBox
    Public WithEvents txeDataFinal As VBLibrary.VB6MaskEdBox
    Public WithEvents Label4 As VBLibrary.VB6Label
    Public WithEvents Label1 As VBLibrary.VB6Label
    Public WithEvents frSelec As VBLibrary.VB6Frame
    Public WithEvents opSelDatas_000 As VBLibrary.VB6OptionButton
    Public WithEvents opSelDatas_001 As VBLibrary.VB6OptionButton
    Public WithEvents Frame3 As VBLibrary.VB6Frame
    Public WithEvents optQuebra_001 As VBLibrary.VB6OptionButton
    Public WithEvents optQuebra_000 As VBLibrary.VB6OptionButton
    Public WithEvents CRMATR1 As CRSelMat80.CRMATR
    Public WithEvents PL1 As CRPLst80.PL
    Public WithEvents Frame1 As VBLibrary.VB6Frame
    Public WithEvents cmdPLst_002 As VBLibrary.VB6CommandButton
    Public WithEvents txNmRel As VBLibrary.VB6TextBox
    Public WithEvents opFolPg_001 As VBLibrary.VB6OptionButton
    Public WithEvents opFolPg_000 As VBLibrary.VB6OptionButton
    Public WithEvents cbFilial As VBLibrary.VB6ComboBox
    Public WithEvents CRTBAR1 As CRToolBar80.CRTBAR
    Public WithEvents Label7 As VBLibrary.VB6Label
#End Region
End Class
