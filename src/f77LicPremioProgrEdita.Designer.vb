<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f77LicPremioProgrEdita
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponents()
	End Sub
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overrides Sub InitializeComponents()
		MyBase.ObjectIsInitializing = True
		InitializeComponent()
		CRDater1 = New VBLibrary.VB6ControlArray(Of CRDater80.CRDater)(New CRDater80.CRDater() {CRDater1_000, CRDater1_001})
		MyBase.ObjectIsInitializing = False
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
	Public CRDater1 As VBLibrary.VB6ControlArray(Of CRDater80.CRDater)
	Public WithEvents fraEdicao As VBLibrary.VB6Frame
	Public WithEvents frDiasConc As VBLibrary.VB6Frame
	Public WithEvents cbStatus As VBLibrary.VB6ComboBox
	Public WithEvents txDtFimAqs As VBLibrary.VB6TextBox
	Public WithEvents txDtIniAqs As VBLibrary.VB6TextBox
	Public WithEvents cmdVerifica As VBLibrary.VB6CommandButton
	Public WithEvents cbTipoLicenca As VBLibrary.VB6ComboBox
	Public WithEvents txDias As VBLibrary.VB6TextBox
	Public WithEvents CRDater1_000 As CRDater80.CRDater
	Public WithEvents txeDtIniUsu As VBLibrary.VB6MaskEdBox
	Public WithEvents txeDtFimUsu As VBLibrary.VB6MaskEdBox
	Public WithEvents txeCompetPagto As VBLibrary.VB6MaskEdBox
	Public WithEvents Label9 As VBLibrary.VB6Label
	Public WithEvents Label7 As VBLibrary.VB6Label
	Public WithEvents Label6 As VBLibrary.VB6Label
	Public WithEvents Label5 As VBLibrary.VB6Label
	Public WithEvents lblDiaSemIni As VBLibrary.VB6Label
	Public WithEvents lblDiaSemFim As VBLibrary.VB6Label
	Public WithEvents Label1 As VBLibrary.VB6Label
	Public WithEvents Label3 As VBLibrary.VB6Label
	Public WithEvents Label4 As VBLibrary.VB6Label
	Public WithEvents Label2 As VBLibrary.VB6Label
	Public WithEvents Label8 As VBLibrary.VB6Label
	Public WithEvents cmdIncProx As VBLibrary.VB6CommandButton
	Public WithEvents fraObservacao As VBLibrary.VB6Frame
	Public WithEvents txObservacao As VBLibrary.VB6TextBox
	Public WithEvents picOk As VBLibrary.VB6PictureBox
	Public WithEvents grCot As VBLibrary.VB6MSFlexGrid
	Public WithEvents Label28 As VBLibrary.VB6Label
	Public WithEvents Picture1 As VBLibrary.VB6PictureBox
	Public WithEvents Label23 As VBLibrary.VB6Label
	Public WithEvents Label22 As VBLibrary.VB6Label
	Public WithEvents CRTBAR1 As CRToolBar80.CRTBAR
	Public WithEvents CRMATR1 As CRSelMat80.CRMATR
    Public WithEvents CRDater1_001 As CRDater80.CRDater
    Public WithEvents txeDtPgto As VBLibrary.VB6MaskEdBox
	Public WithEvents Label10 As VBLibrary.VB6Label
    Public WithEvents lblMsgAfastamento As VBLibrary.VB6Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f77LicPremioProgrEdita))
        Me.fraEdicao = New VBLibrary.VB6Frame()
        Me.lblMsgAfastamento = New VBLibrary.VB6Label()
        Me.frDiasConc = New VBLibrary.VB6Frame()
        Me.CRDater1_001 = New CRDater80.CRDater()
        Me.txeDtPgto = New VBLibrary.VB6MaskEdBox()
        Me.Label10 = New VBLibrary.VB6Label()
        Me.cbStatus = New VBLibrary.VB6ComboBox()
        Me.txDtFimAqs = New VBLibrary.VB6TextBox()
        Me.txDtIniAqs = New VBLibrary.VB6TextBox()
        Me.cmdVerifica = New VBLibrary.VB6CommandButton()
        Me.cbTipoLicenca = New VBLibrary.VB6ComboBox()
        Me.txDias = New VBLibrary.VB6TextBox()
        Me.CRDater1_000 = New CRDater80.CRDater()
        Me.txeDtIniUsu = New VBLibrary.VB6MaskEdBox()
        Me.txeDtFimUsu = New VBLibrary.VB6MaskEdBox()
        Me.txeCompetPagto = New VBLibrary.VB6MaskEdBox()
        Me.Label9 = New VBLibrary.VB6Label()
        Me.Label7 = New VBLibrary.VB6Label()
        Me.Label6 = New VBLibrary.VB6Label()
        Me.Label5 = New VBLibrary.VB6Label()
        Me.lblDiaSemIni = New VBLibrary.VB6Label()
        Me.lblDiaSemFim = New VBLibrary.VB6Label()
        Me.Label1 = New VBLibrary.VB6Label()
        Me.Label3 = New VBLibrary.VB6Label()
        Me.Label4 = New VBLibrary.VB6Label()
        Me.Label2 = New VBLibrary.VB6Label()
        Me.Label8 = New VBLibrary.VB6Label()
        Me.cmdIncProx = New VBLibrary.VB6CommandButton()
        Me.fraObservacao = New VBLibrary.VB6Frame()
        Me.txObservacao = New VBLibrary.VB6TextBox()
        Me.picOk = New VBLibrary.VB6PictureBox()
        Me.grCot = New VBLibrary.VB6MSFlexGrid()
        Me.Label28 = New VBLibrary.VB6Label()
        Me.Picture1 = New VBLibrary.VB6PictureBox()
        Me.Label22 = New VBLibrary.VB6Label()
        Me.Label23 = New VBLibrary.VB6Label()
        Me.CRTBAR1 = New CRToolBar80.CRTBAR()
        Me.CRMATR1 = New CRSelMat80.CRMATR()
        Me.fraEdicao.SuspendLayout()
        Me.frDiasConc.SuspendLayout()
        CType(Me.CRDater1_001, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CRDater1_000, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraObservacao.SuspendLayout()
        CType(Me.picOk, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grCot, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Picture1.SuspendLayout()
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CRMATR1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'fraEdicao
        '
        Me.fraEdicao.BackColor = System.Drawing.SystemColors.Control
        Me.fraEdicao.Controls.Add(Me.lblMsgAfastamento)
        Me.fraEdicao.Controls.Add(Me.frDiasConc)
        Me.fraEdicao.Controls.Add(Me.cmdIncProx)
        Me.fraEdicao.Controls.Add(Me.fraObservacao)
        Me.fraEdicao.Controls.Add(Me.picOk)
        Me.fraEdicao.Controls.Add(Me.grCot)
        Me.fraEdicao.Controls.Add(Me.Label28)
        Me.fraEdicao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraEdicao.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraEdicao.Location = New System.Drawing.Point(8, 164)
        Me.fraEdicao.Name = "fraEdicao"
        Me.fraEdicao.Size = New System.Drawing.Size(580, 405)
        Me.fraEdicao.TabIndex = 5
        Me.fraEdicao.TabStop = False
        Me.fraEdicao.Text = "< Edição >"
        '
        'lblMsgAfastamento
        '
        Me.lblMsgAfastamento.AutoSize = True
        Me.lblMsgAfastamento.BackColor = System.Drawing.SystemColors.Control
        Me.lblMsgAfastamento.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMsgAfastamento.ForeColor = System.Drawing.Color.Red
        Me.lblMsgAfastamento.Location = New System.Drawing.Point(246, 16)
        Me.lblMsgAfastamento.Name = "lblMsgAfastamento"
        Me.lblMsgAfastamento.Size = New System.Drawing.Size(264, 13)
        Me.lblMsgAfastamento.TabIndex = 38
        Me.lblMsgAfastamento.Text = "(Colaborador em afastamento sem previsão de retorno)"
        Me.lblMsgAfastamento.Visible = False
        '
        'frDiasConc
        '
        Me.frDiasConc.BackColor = System.Drawing.SystemColors.Control
        Me.frDiasConc.Controls.Add(Me.CRDater1_001)
        Me.frDiasConc.Controls.Add(Me.txeDtPgto)
        Me.frDiasConc.Controls.Add(Me.Label10)
        Me.frDiasConc.Controls.Add(Me.cbStatus)
        Me.frDiasConc.Controls.Add(Me.txDtFimAqs)
        Me.frDiasConc.Controls.Add(Me.txDtIniAqs)
        Me.frDiasConc.Controls.Add(Me.cmdVerifica)
        Me.frDiasConc.Controls.Add(Me.cbTipoLicenca)
        Me.frDiasConc.Controls.Add(Me.txDias)
        Me.frDiasConc.Controls.Add(Me.CRDater1_000)
        Me.frDiasConc.Controls.Add(Me.txeDtIniUsu)
        Me.frDiasConc.Controls.Add(Me.txeDtFimUsu)
        Me.frDiasConc.Controls.Add(Me.txeCompetPagto)
        Me.frDiasConc.Controls.Add(Me.Label9)
        Me.frDiasConc.Controls.Add(Me.Label7)
        Me.frDiasConc.Controls.Add(Me.Label6)
        Me.frDiasConc.Controls.Add(Me.Label5)
        Me.frDiasConc.Controls.Add(Me.lblDiaSemIni)
        Me.frDiasConc.Controls.Add(Me.lblDiaSemFim)
        Me.frDiasConc.Controls.Add(Me.Label1)
        Me.frDiasConc.Controls.Add(Me.Label3)
        Me.frDiasConc.Controls.Add(Me.Label4)
        Me.frDiasConc.Controls.Add(Me.Label2)
        Me.frDiasConc.Controls.Add(Me.Label8)
        Me.frDiasConc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frDiasConc.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frDiasConc.Location = New System.Drawing.Point(8, 136)
        Me.frDiasConc.Name = "frDiasConc"
        Me.frDiasConc.Size = New System.Drawing.Size(563, 164)
        Me.frDiasConc.TabIndex = 10
        Me.frDiasConc.TabStop = False
        Me.frDiasConc.Text = "Dias de Licença Prêmio concedidos"
        '
        'CRDater1_001
        '
        Me.CRDater1_001.BackColor = System.Drawing.SystemColors.Control
        Me.CRDater1_001.BackgroundImage = CType(resources.GetObject("CRDater1_001.BackgroundImage"), System.Drawing.Image)
        Me.CRDater1_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CRDater1_001.Location = New System.Drawing.Point(473, 116)
        Me.CRDater1_001.Name = "CRDater1_001"
        Me.CRDater1_001.Size = New System.Drawing.Size(19, 19)
        Me.CRDater1_001.TabIndex = 38
        '
        'txeDtPgto
        '
        Me.txeDtPgto.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskExcludeLiterals
        Me.txeDtPgto.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txeDtPgto.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txeDtPgto.HidePromptOnLeave = True
        Me.txeDtPgto.Location = New System.Drawing.Point(386, 114)
        Me.txeDtPgto.Mask = "##/##/####"
        Me.txeDtPgto.Name = "txeDtPgto"
        Me.txeDtPgto.ResetOnPrompt = False
        Me.txeDtPgto.ResetOnSpace = False
        Me.txeDtPgto.Size = New System.Drawing.Size(81, 20)
        Me.txeDtPgto.TabIndex = 36
        Me.txeDtPgto.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.ToolTip1.SetToolTip(Me.txeDtPgto, "Tecle 'F2' para abrir o calendário")
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.SystemColors.Control
        Me.Label10.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(324, 117)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(61, 13)
        Me.Label10.TabIndex = 37
        Me.Label10.Text = "Data Pagto"
        '
        'cbStatus
        '
        Me.cbStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbStatus.Location = New System.Drawing.Point(386, 44)
        Me.cbStatus.Name = "cbStatus"
        Me.cbStatus.Size = New System.Drawing.Size(114, 21)
        Me.cbStatus.Style = VBLibrary.VBRUN.ComboBoxConstants.vbComboDropdownList
        Me.cbStatus.TabIndex = 32
        '
        'txDtFimAqs
        '
        Me.txDtFimAqs.Enabled = False
        Me.txDtFimAqs.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txDtFimAqs.Location = New System.Drawing.Point(56, 64)
        Me.txDtFimAqs.Name = "txDtFimAqs"
        Me.txDtFimAqs.Size = New System.Drawing.Size(81, 20)
        Me.txDtFimAqs.TabIndex = 31
        Me.txDtFimAqs.TabStop = False
        '
        'txDtIniAqs
        '
        Me.txDtIniAqs.Enabled = False
        Me.txDtIniAqs.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txDtIniAqs.Location = New System.Drawing.Point(56, 40)
        Me.txDtIniAqs.Name = "txDtIniAqs"
        Me.txDtIniAqs.Size = New System.Drawing.Size(81, 20)
        Me.txDtIniAqs.TabIndex = 30
        Me.txDtIniAqs.TabStop = False
        '
        'cmdVerifica
        '
        Me.cmdVerifica.BackColor = System.Drawing.SystemColors.Control
        Me.cmdVerifica.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdVerifica.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdVerifica.Location = New System.Drawing.Point(477, 137)
        Me.cmdVerifica.Name = "cmdVerifica"
        Me.cmdVerifica.Size = New System.Drawing.Size(79, 23)
        Me.cmdVerifica.TabIndex = 14
        Me.cmdVerifica.Text = "&Verifica"
        Me.ToolTip1.SetToolTip(Me.cmdVerifica, "Faz a consistência dos dados de férias")
        Me.cmdVerifica.UseVisualStyleBackColor = False
        '
        'cbTipoLicenca
        '
        Me.cbTipoLicenca.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbTipoLicenca.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbTipoLicenca.Location = New System.Drawing.Point(386, 20)
        Me.cbTipoLicenca.Name = "cbTipoLicenca"
        Me.cbTipoLicenca.Size = New System.Drawing.Size(169, 21)
        Me.cbTipoLicenca.Style = VBLibrary.VBRUN.ComboBoxConstants.vbComboDropdownList
        Me.cbTipoLicenca.TabIndex = 12
        '
        'txDias
        '
        Me.txDias.Enabled = False
        Me.txDias.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txDias.Location = New System.Drawing.Point(386, 68)
        Me.txDias.Name = "txDias"
        Me.txDias.Size = New System.Drawing.Size(65, 20)
        Me.txDias.TabIndex = 11
        Me.txDias.TabStop = False
        '
        'CRDater1_000
        '
        Me.CRDater1_000.BackColor = System.Drawing.SystemColors.Control
        Me.CRDater1_000.BackgroundImage = CType(resources.GetObject("CRDater1_000.BackgroundImage"), System.Drawing.Image)
        Me.CRDater1_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CRDater1_000.Location = New System.Drawing.Point(141, 91)
        Me.CRDater1_000.Name = "CRDater1_000"
        Me.CRDater1_000.Size = New System.Drawing.Size(19, 19)
        Me.CRDater1_000.TabIndex = 13
        '
        'txeDtIniUsu
        '
        Me.txeDtIniUsu.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskExcludeLiterals
        Me.txeDtIniUsu.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txeDtIniUsu.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txeDtIniUsu.HidePromptOnLeave = True
        Me.txeDtIniUsu.Location = New System.Drawing.Point(56, 88)
        Me.txeDtIniUsu.Mask = "##/##/####"
        Me.txeDtIniUsu.Name = "txeDtIniUsu"
        Me.txeDtIniUsu.ResetOnPrompt = False
        Me.txeDtIniUsu.ResetOnSpace = False
        Me.txeDtIniUsu.Size = New System.Drawing.Size(81, 20)
        Me.txeDtIniUsu.TabIndex = 15
        Me.txeDtIniUsu.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.ToolTip1.SetToolTip(Me.txeDtIniUsu, "Tecle 'F2' para abrir o calendário")
        '
        'txeDtFimUsu
        '
        Me.txeDtFimUsu.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskExcludeLiterals
        Me.txeDtFimUsu.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txeDtFimUsu.Enabled = False
        Me.txeDtFimUsu.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txeDtFimUsu.HidePromptOnLeave = True
        Me.txeDtFimUsu.Location = New System.Drawing.Point(56, 112)
        Me.txeDtFimUsu.Mask = "##/##/####"
        Me.txeDtFimUsu.Name = "txeDtFimUsu"
        Me.txeDtFimUsu.ResetOnPrompt = False
        Me.txeDtFimUsu.ResetOnSpace = False
        Me.txeDtFimUsu.Size = New System.Drawing.Size(81, 20)
        Me.txeDtFimUsu.TabIndex = 16
        Me.txeDtFimUsu.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.ToolTip1.SetToolTip(Me.txeDtFimUsu, "Tecle 'F2' para abrir o calendário")
        '
        'txeCompetPagto
        '
        Me.txeCompetPagto.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskExcludeLiterals
        Me.txeCompetPagto.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txeCompetPagto.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txeCompetPagto.HidePromptOnLeave = True
        Me.txeCompetPagto.Location = New System.Drawing.Point(386, 91)
        Me.txeCompetPagto.Mask = "####\/##"
        Me.txeCompetPagto.Name = "txeCompetPagto"
        Me.txeCompetPagto.ResetOnPrompt = False
        Me.txeCompetPagto.ResetOnSpace = False
        Me.txeCompetPagto.Size = New System.Drawing.Size(65, 20)
        Me.txeCompetPagto.TabIndex = 17
        Me.txeCompetPagto.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.ToolTip1.SetToolTip(Me.txeCompetPagto, "Tecle 'F2' para abrir o calendário")
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.SystemColors.Control
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(346, 47)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(37, 13)
        Me.Label9.TabIndex = 33
        Me.Label9.Text = "Status"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(306, 94)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(77, 13)
        Me.Label7.TabIndex = 27
        Me.Label7.Text = "Compet. Pagto"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(30, 115)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(23, 13)
        Me.Label6.TabIndex = 26
        Me.Label6.Text = "Fim"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(19, 91)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(34, 13)
        Me.Label5.TabIndex = 25
        Me.Label5.Text = "Início"
        '
        'lblDiaSemIni
        '
        Me.lblDiaSemIni.BackColor = System.Drawing.SystemColors.Control
        Me.lblDiaSemIni.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDiaSemIni.ForeColor = System.Drawing.Color.Blue
        Me.lblDiaSemIni.Location = New System.Drawing.Point(161, 92)
        Me.lblDiaSemIni.Name = "lblDiaSemIni"
        Me.lblDiaSemIni.Size = New System.Drawing.Size(121, 13)
        Me.lblDiaSemIni.TabIndex = 24
        Me.lblDiaSemIni.Text = "Segunda-feira, feriado"
        '
        'lblDiaSemFim
        '
        Me.lblDiaSemFim.BackColor = System.Drawing.SystemColors.Control
        Me.lblDiaSemFim.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDiaSemFim.ForeColor = System.Drawing.Color.Blue
        Me.lblDiaSemFim.Location = New System.Drawing.Point(144, 115)
        Me.lblDiaSemFim.Name = "lblDiaSemFim"
        Me.lblDiaSemFim.Size = New System.Drawing.Size(143, 13)
        Me.lblDiaSemFim.TabIndex = 23
        Me.lblDiaSemFim.Text = "Dia da Semana"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(7, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(246, 13)
        Me.Label1.TabIndex = 22
        Me.Label1.Text = "Período Aquisitivo de Licença Prêmio Selecionado"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(19, 43)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(34, 13)
        Me.Label3.TabIndex = 21
        Me.Label3.Text = "Início"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(24, 67)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(29, 13)
        Me.Label4.TabIndex = 20
        Me.Label4.Text = "Final"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(264, 23)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(119, 13)
        Me.Label2.TabIndex = 19
        Me.Label2.Text = "Tipo de Licença Prêmio"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(296, 71)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(87, 13)
        Me.Label8.TabIndex = 18
        Me.Label8.Text = "Dias Concedidos"
        '
        'cmdIncProx
        '
        Me.cmdIncProx.BackColor = System.Drawing.SystemColors.Control
        Me.cmdIncProx.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdIncProx.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdIncProx.Location = New System.Drawing.Point(491, 377)
        Me.cmdIncProx.Name = "cmdIncProx"
        Me.cmdIncProx.Size = New System.Drawing.Size(81, 22)
        Me.cmdIncProx.TabIndex = 9
        Me.cmdIncProx.Text = "&Inclui Próxima"
        Me.cmdIncProx.UseVisualStyleBackColor = False
        Me.cmdIncProx.Visible = False
        '
        'fraObservacao
        '
        Me.fraObservacao.BackColor = System.Drawing.SystemColors.Control
        Me.fraObservacao.Controls.Add(Me.txObservacao)
        Me.fraObservacao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraObservacao.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraObservacao.Location = New System.Drawing.Point(8, 300)
        Me.fraObservacao.Name = "fraObservacao"
        Me.fraObservacao.Size = New System.Drawing.Size(563, 75)
        Me.fraObservacao.TabIndex = 7
        Me.fraObservacao.TabStop = False
        Me.fraObservacao.Text = "Observação"
        '
        'txObservacao
        '
        Me.txObservacao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txObservacao.Location = New System.Drawing.Point(12, 16)
        Me.txObservacao.MaxLength = 255
        Me.txObservacao.Multiline = True
        Me.txObservacao.Name = "txObservacao"
        Me.txObservacao.ScrollBars = VBLibrary.VBRUN.ScrollBarConstants.vbVertical
        Me.txObservacao.Size = New System.Drawing.Size(537, 49)
        Me.txObservacao.TabIndex = 8
        '
        'picOk
        '
        Me.picOk.Appearance = VBLibrary.VB6AppearanceConstants.vbFlat
        Me.picOk.BackColor = System.Drawing.SystemColors.Window
        Me.picOk.BackgroundImage = CType(resources.GetObject("picOk.BackgroundImage"), System.Drawing.Image)
        Me.picOk.BorderStyle = VBLibrary.VB6BorderStyleConstants.vbFixedSingle
        Me.picOk.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.picOk.ForeColor = System.Drawing.SystemColors.WindowText
        Me.picOk.Location = New System.Drawing.Point(506, 8)
        Me.picOk.Name = "picOk"
        Me.picOk.Size = New System.Drawing.Size(25, 17)
        Me.picOk.TabIndex = 6
        Me.picOk.Visible = False
        '
        'grCot
        '
        Me.grCot.AllowBigSelection = False
        Me.grCot.Appearance = VBLibrary.MSFlexGridLib.AppearanceSettings.flexFlat
        Me.grCot.BackColorBkg = System.Drawing.Color.Empty
        Me.grCot.BackColorFixed = System.Drawing.Color.Empty
        Me.grCot.BackColorSel = System.Drawing.Color.Empty
        Me.grCot.BorderStyle = VBLibrary.MSFlexGridLib.BorderStyleSettings.flexBorderNone
        Me.grCot.FixedCols = 0
        Me.grCot.FocusRect = VBLibrary.MSFlexGridLib.FocusRectSettings.flexFocusNone
        Me.grCot.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grCot.ForeColorFixed = System.Drawing.Color.Empty
        Me.grCot.ForeColorSel = System.Drawing.Color.Empty
        Me.grCot.FormatString = Nothing
        Me.grCot.GridColor = System.Drawing.Color.Empty
        Me.grCot.GridColorFixed = System.Drawing.Color.Empty
        Me.grCot.GridLines = VBLibrary.MSFlexGridLib.GridLineSettings.flexGridNone
        Me.grCot.GridLinesFixed = VBLibrary.MSFlexGridLib.GridLineSettings.flexGridNone
        Me.grCot.GridLineWidth = CType(0, Short)
        Me.grCot.HighLight = VBLibrary.MSFlexGridLib.HighLightSettings.flexHighlightNever
        Me.grCot.Location = New System.Drawing.Point(8, 32)
        Me.grCot.Name = "grCot"
        Me.grCot.Redraw = False
        Me.grCot.ScrollBars = VBLibrary.MSFlexGridLib.ScrollBarsSettings.flexScrollBarVertical
        Me.grCot.Size = New System.Drawing.Size(563, 103)
        Me.grCot.TabIndex = 28
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.BackColor = System.Drawing.SystemColors.Control
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label28.Location = New System.Drawing.Point(5, 16)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(235, 13)
        Me.Label28.TabIndex = 29
        Me.Label28.Text = "Período Aquisitivo da Licença Prêmio em Aberto"
        '
        'Picture1
        '
        Me.Picture1.BackColor = System.Drawing.SystemColors.Window
        Me.Picture1.BorderStyle = VBLibrary.VB6BorderStyleConstants.vbFixedSingle
        Me.Picture1.Controls.Add(Me.Label22)
        Me.Picture1.Controls.Add(Me.Label23)
        Me.Picture1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Picture1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Picture1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Picture1.Location = New System.Drawing.Point(0, 0)
        Me.Picture1.Name = "Picture1"
        Me.Picture1.Size = New System.Drawing.Size(595, 49)
        Me.Picture1.TabIndex = 1
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.BackColor = System.Drawing.SystemColors.Control
        Me.Label22.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label22.Location = New System.Drawing.Point(12, 8)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(282, 13)
        Me.Label22.TabIndex = 2
        Me.Label22.Text = "Manutenção da Programação de Licença Prêmio"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.BackColor = System.Drawing.SystemColors.Control
        Me.Label23.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label23.Location = New System.Drawing.Point(36, 28)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(358, 13)
        Me.Label23.TabIndex = 3
        Me.Label23.Text = "Manutenção da programação individual de licença prêmio regulamentares."
        '
        'CRTBAR1
        '
        Me.CRTBAR1.Align = VBLibrary.VBRUN.AlignConstants.vbAlignTop
        Me.CRTBAR1.BackColor = System.Drawing.SystemColors.Control
        Me.CRTBAR1.Dock = System.Windows.Forms.DockStyle.Top
        Me.CRTBAR1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CRTBAR1.Location = New System.Drawing.Point(0, 49)
        Me.CRTBAR1.Name = "CRTBAR1"
        Me.CRTBAR1.Size = New System.Drawing.Size(595, 39)
        Me.CRTBAR1.TabIndex = 4
        '
        'CRMATR1
        '
        Me.CRMATR1.BackColor = System.Drawing.SystemColors.Control
        Me.CRMATR1.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.CRMATR1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CRMATR1.Location = New System.Drawing.Point(3, 89)
        Me.CRMATR1.MaximumSize = New System.Drawing.Size(694, 98)
        Me.CRMATR1.MinimumSize = New System.Drawing.Size(414, 76)
        Me.CRMATR1.Name = "CRMATR1"
        Me.CRMATR1.ScaleMode = VBLibrary.VBRUN.ScaleModeConstants.vbPixels
        Me.CRMATR1.Size = New System.Drawing.Size(586, 76)
        Me.CRMATR1.TabIndex = 0
        '
        'f77LicPremioProgrEdita
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BorderStyle = VBLibrary.VBRUN.FormBorderStyleConstants.FixedSingle
        Me.ClientSize = New System.Drawing.Size(595, 575)
        Me.Controls.Add(Me.CRTBAR1)
        Me.Controls.Add(Me.Picture1)
        Me.Controls.Add(Me.fraEdicao)
        Me.Controls.Add(Me.CRMATR1)
        Me.HelpContextID = 60203210
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(109, 76)
        Me.MaxButton = False
        Me.MinButton = False
        Me.MinimizeBox = False
        Me.Name = "f77LicPremioProgrEdita"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Licença Prêmio"
        Me.fraEdicao.ResumeLayout(False)
        Me.fraEdicao.PerformLayout()
        Me.frDiasConc.ResumeLayout(False)
        Me.frDiasConc.PerformLayout()
        CType(Me.CRDater1_001, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CRDater1_000, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraObservacao.ResumeLayout(False)
        Me.fraObservacao.PerformLayout()
        CType(Me.picOk, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grCot, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Picture1.ResumeLayout(False)
        Me.Picture1.PerformLayout()
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CRMATR1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
#End Region
End Class
