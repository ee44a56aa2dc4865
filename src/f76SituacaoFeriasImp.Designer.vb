<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class f76SituacaoFeriasImp
#Region "Windows Form Designer generated code "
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
    Public WithEvents Frame4 As VBLibrary.VB6Frame
    Public WithEvents txeCompet As VBLibrary.VB6MaskEdBox
    Public WithEvents Label2 As VBLibrary.VB6Label
    Public WithEvents Frame3 As VBLibrary.VB6Frame
    Public WithEvents txDiasLimite As VBLibrary.VB6TextBox
    Public WithEvents opRelat_001 As VBLibrary.VB6OptionButton
    Public WithEvents opRelat_000 As VBLibrary.VB6OptionButton
    Public WithEvents Label4 As VBLibrary.VB6Label
    Public WithEvents Label3 As VBLibrary.VB6Label
    Public WithEvents cbFilial As VBLibrary.VB6ComboBox
    Public WithEvents Frame7 As VBLibrary.VB6Frame
    Public WithEvents optAbrangencia_000 As VBLibrary.VB6OptionButton
    Public WithEvents optAbrangencia_001 As VBLibrary.VB6OptionButton
    Public WithEvents Frame2 As VBLibrary.VB6Frame
    Public WithEvents opOrdem_001 As VBLibrary.VB6OptionButton
    Public WithEvents opOrdem_000 As VBLibrary.VB6OptionButton
    Public WithEvents chkQbrLot As VBLibrary.VB6CheckBox
    Public WithEvents chkPagNova As VBLibrary.VB6CheckBox
    Public WithEvents Picture1 As VBLibrary.VB6PictureBox
    Public WithEvents Label11 As VBLibrary.VB6Label
    Public WithEvents Label12 As VBLibrary.VB6Label
    Public WithEvents Check1 As VBLibrary.VB6CheckBox
    Public WithEvents Frame1 As VBLibrary.VB6Frame
    Public WithEvents optOpc_001 As VBLibrary.VB6OptionButton
    Public WithEvents optOpc_000 As VBLibrary.VB6OptionButton
    Public WithEvents CRTBAR1 As CRToolBar80.CRTBAR
	Public WithEvents Label1 As VBLibrary.VB6Label
	Public WithEvents chkQbrTime As VBLibrary.VB6CheckBox
    Public WithEvents VB6Frame1 As VBLibrary.VB6Frame
    Public WithEvents lstTpPes As VBLibrary.VB6CheckedListBox
    Public WithEvents cmdDesmTodos As VBLibrary.VB6CommandButton
    Public WithEvents cmdSelTodos As VBLibrary.VB6CommandButton
    Public WithEvents frTipoRelatorio As VBLibrary.VB6Frame
    Public WithEvents chkExportaArquivo As VBLibrary.VB6CheckBox
    Public WithEvents opTipoRelatorio_001 As VBLibrary.VB6OptionButton
    Public WithEvents opTipoRelatorio_000 As VBLibrary.VB6OptionButton
    Public opRelat As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
    Public optAbrangencia As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
    Public opOrdem As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
    Public optOpc As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
    Public opTipoRelatorio As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
    'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f76SituacaoFeriasImp))
        Me.Frame4 = New VBLibrary.VB6Frame()
        Me.txeCompet = New VBLibrary.VB6MaskEdBox()
        Me.Label2 = New VBLibrary.VB6Label()
        Me.Frame3 = New VBLibrary.VB6Frame()
        Me.txDiasLimite = New VBLibrary.VB6TextBox()
        Me.opRelat_001 = New VBLibrary.VB6OptionButton()
        Me.opRelat_000 = New VBLibrary.VB6OptionButton()
        Me.Label4 = New VBLibrary.VB6Label()
        Me.Label3 = New VBLibrary.VB6Label()
        Me.cbFilial = New VBLibrary.VB6ComboBox()
        Me.Frame7 = New VBLibrary.VB6Frame()
        Me.optAbrangencia_000 = New VBLibrary.VB6OptionButton()
        Me.optAbrangencia_001 = New VBLibrary.VB6OptionButton()
        Me.Frame2 = New VBLibrary.VB6Frame()
        Me.opOrdem_001 = New VBLibrary.VB6OptionButton()
        Me.opOrdem_000 = New VBLibrary.VB6OptionButton()
        Me.chkQbrLot = New VBLibrary.VB6CheckBox()
        Me.chkPagNova = New VBLibrary.VB6CheckBox()
        Me.Picture1 = New VBLibrary.VB6PictureBox()
        Me.Label11 = New VBLibrary.VB6Label()
        Me.Label12 = New VBLibrary.VB6Label()
        Me.Check1 = New VBLibrary.VB6CheckBox()
        Me.Frame1 = New VBLibrary.VB6Frame()
        Me.optOpc_001 = New VBLibrary.VB6OptionButton()
        Me.optOpc_000 = New VBLibrary.VB6OptionButton()
        Me.CRTBAR1 = New CRToolBar80.CRTBAR()
        Me.Label1 = New VBLibrary.VB6Label()
        Me.chkQbrTime = New VBLibrary.VB6CheckBox()
        Me.VB6Frame1 = New VBLibrary.VB6Frame()
        Me.cmdDesmTodos = New VBLibrary.VB6CommandButton()
        Me.cmdSelTodos = New VBLibrary.VB6CommandButton()
        Me.lstTpPes = New VBLibrary.VB6CheckedListBox()
        Me.frTipoRelatorio = New VBLibrary.VB6Frame()
        Me.chkExportaArquivo = New VBLibrary.VB6CheckBox()
        Me.opTipoRelatorio_001 = New VBLibrary.VB6OptionButton()
        Me.opTipoRelatorio_000 = New VBLibrary.VB6OptionButton()
        Me.Frame4.SuspendLayout()
        Me.Frame3.SuspendLayout()
        Me.Frame7.SuspendLayout()
        Me.Frame2.SuspendLayout()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Picture1.SuspendLayout()
        Me.Frame1.SuspendLayout()
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.VB6Frame1.SuspendLayout()
        Me.frTipoRelatorio.SuspendLayout()
        Me.SuspendLayout()
        '
        'Frame4
        '
        Me.Frame4.BackColor = System.Drawing.SystemColors.Control
        Me.Frame4.Controls.Add(Me.txeCompet)
        Me.Frame4.Controls.Add(Me.Label2)
        Me.Frame4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame4.Location = New System.Drawing.Point(8, 92)
        Me.Frame4.Name = "Frame4"
        Me.Frame4.Size = New System.Drawing.Size(293, 45)
        Me.Frame4.TabIndex = 24
        Me.Frame4.TabStop = False
        '
        'txeCompet
        '
        Me.txeCompet.AllowPromptAsInput = False
        Me.txeCompet.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskExcludeLiterals
        Me.txeCompet.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txeCompet.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txeCompet.HidePromptOnLeave = True
        Me.txeCompet.Location = New System.Drawing.Point(160, 18)
        Me.txeCompet.Name = "txeCompet"
        Me.txeCompet.ResetOnPrompt = False
        Me.txeCompet.ResetOnSpace = False
        Me.txeCompet.Size = New System.Drawing.Size(82, 20)
        Me.txeCompet.TabIndex = 0
        Me.txeCompet.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(6, 21)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(148, 13)
        Me.Label2.TabIndex = 25
        Me.Label2.Text = "Competência para verificação"
        '
        'Frame3
        '
        Me.Frame3.BackColor = System.Drawing.SystemColors.Control
        Me.Frame3.Controls.Add(Me.txDiasLimite)
        Me.Frame3.Controls.Add(Me.opRelat_001)
        Me.Frame3.Controls.Add(Me.opRelat_000)
        Me.Frame3.Controls.Add(Me.Label4)
        Me.Frame3.Controls.Add(Me.Label3)
        Me.Frame3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame3.Location = New System.Drawing.Point(8, 282)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.Size = New System.Drawing.Size(293, 112)
        Me.Frame3.TabIndex = 21
        Me.Frame3.TabStop = False
        Me.Frame3.Text = "Opções de Relatório"
        '
        'txDiasLimite
        '
        Me.txDiasLimite.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txDiasLimite.Location = New System.Drawing.Point(254, 54)
        Me.txDiasLimite.MaxLength = 2
        Me.txDiasLimite.Name = "txDiasLimite"
        Me.txDiasLimite.Size = New System.Drawing.Size(29, 20)
        Me.txDiasLimite.TabIndex = 26
        '
        'opRelat_001
        '
        Me.opRelat_001.BackColor = System.Drawing.SystemColors.Control
        Me.opRelat_001.Checked = True
        Me.opRelat_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opRelat_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opRelat_001.Location = New System.Drawing.Point(8, 36)
        Me.opRelat_001.Name = "opRelat_001"
        Me.opRelat_001.Size = New System.Drawing.Size(265, 17)
        Me.opRelat_001.TabIndex = 23
        Me.opRelat_001.TabStop = True
        Me.opRelat_001.Text = "Direito de Férias Aberto por Período Aquisitivo"
        Me.ToolTip1.SetToolTip(Me.opRelat_001, "Nesta opção é impressa uma linha para período aquisitivo onde o colaborador tem a" & _
                "lgum direito.")
        Me.opRelat_001.UseVisualStyleBackColor = False
        '
        'opRelat_000
        '
        Me.opRelat_000.BackColor = System.Drawing.SystemColors.Control
        Me.opRelat_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opRelat_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opRelat_000.Location = New System.Drawing.Point(8, 16)
        Me.opRelat_000.Name = "opRelat_000"
        Me.opRelat_000.Size = New System.Drawing.Size(269, 17)
        Me.opRelat_000.TabIndex = 22
        Me.opRelat_000.TabStop = True
        Me.opRelat_000.Text = "Direito de Férias Totalizado (Original)"
        Me.ToolTip1.SetToolTip(Me.opRelat_000, "Esta opção imprime uma linha por colaborador, totalizando todo direito de férias." & _
                "")
        Me.opRelat_000.UseVisualStyleBackColor = False
        '
        'Label4
        '
        Me.Label4.Appearance = VBLibrary.VB6AppearanceConstants.Flat
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Blue
        Me.Label4.Location = New System.Drawing.Point(3, 77)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(286, 30)
        Me.Label4.TabIndex = 28
        Me.Label4.Text = "Informe o número de dias mínimos antes do vencimento do segundo período para a fru" & _
            "ição das férias."
        '
        'Label3
        '
        Me.Label3.Appearance = VBLibrary.VB6AppearanceConstants.Flat
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.SystemColors.Window
        Me.Label3.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(17, 57)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(226, 13)
        Me.Label3.TabIndex = 27
        Me.Label3.Text = "Número de dias limite para a fruição das férias:"
        '
        'cbFilial
        '
        Me.cbFilial.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbFilial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbFilial.Location = New System.Drawing.Point(8, 209)
        Me.cbFilial.Name = "cbFilial"
        Me.cbFilial.Size = New System.Drawing.Size(293, 21)
        Me.cbFilial.Style = VBLibrary.VBRUN.ComboBoxConstants.vbComboDropdownList
        Me.cbFilial.TabIndex = 18
        '
        'Frame7
        '
        Me.Frame7.BackColor = System.Drawing.SystemColors.Control
        Me.Frame7.Controls.Add(Me.optAbrangencia_000)
        Me.Frame7.Controls.Add(Me.optAbrangencia_001)
        Me.Frame7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame7.Location = New System.Drawing.Point(8, 153)
        Me.Frame7.Name = "Frame7"
        Me.Frame7.Size = New System.Drawing.Size(293, 35)
        Me.Frame7.TabIndex = 15
        Me.Frame7.TabStop = False
        Me.Frame7.Text = "Opções de Abrangência"
        '
        'optAbrangencia_000
        '
        Me.optAbrangencia_000.BackColor = System.Drawing.SystemColors.Control
        Me.optAbrangencia_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optAbrangencia_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optAbrangencia_000.Location = New System.Drawing.Point(32, 14)
        Me.optAbrangencia_000.Name = "optAbrangencia_000"
        Me.optAbrangencia_000.Size = New System.Drawing.Size(102, 16)
        Me.optAbrangencia_000.TabIndex = 17
        Me.optAbrangencia_000.TabStop = True
        Me.optAbrangencia_000.Text = "Global"
        Me.optAbrangencia_000.UseVisualStyleBackColor = False
        '
        'optAbrangencia_001
        '
        Me.optAbrangencia_001.BackColor = System.Drawing.SystemColors.Control
        Me.optAbrangencia_001.Checked = True
        Me.optAbrangencia_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optAbrangencia_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optAbrangencia_001.Location = New System.Drawing.Point(160, 14)
        Me.optAbrangencia_001.Name = "optAbrangencia_001"
        Me.optAbrangencia_001.Size = New System.Drawing.Size(102, 16)
        Me.optAbrangencia_001.TabIndex = 16
        Me.optAbrangencia_001.TabStop = True
        Me.optAbrangencia_001.Text = "Empresa"
        Me.optAbrangencia_001.UseVisualStyleBackColor = False
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me.opOrdem_001)
        Me.Frame2.Controls.Add(Me.opOrdem_000)
        Me.Frame2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(317, 356)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Size = New System.Drawing.Size(351, 38)
        Me.Frame2.TabIndex = 12
        Me.Frame2.TabStop = False
        Me.Frame2.Text = "Ordenação"
        '
        'opOrdem_001
        '
        Me.opOrdem_001.BackColor = System.Drawing.SystemColors.Control
        Me.opOrdem_001.Checked = True
        Me.opOrdem_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opOrdem_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opOrdem_001.Location = New System.Drawing.Point(199, 16)
        Me.opOrdem_001.Name = "opOrdem_001"
        Me.opOrdem_001.Size = New System.Drawing.Size(124, 17)
        Me.opOrdem_001.TabIndex = 14
        Me.opOrdem_001.TabStop = True
        Me.opOrdem_001.Text = "Direito de Férias"
        Me.ToolTip1.SetToolTip(Me.opOrdem_001, "Ordena em ordem decrescente do direito de férias.")
        Me.opOrdem_001.UseVisualStyleBackColor = False
        '
        'opOrdem_000
        '
        Me.opOrdem_000.BackColor = System.Drawing.SystemColors.Control
        Me.opOrdem_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opOrdem_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opOrdem_000.Location = New System.Drawing.Point(31, 16)
        Me.opOrdem_000.Name = "opOrdem_000"
        Me.opOrdem_000.Size = New System.Drawing.Size(144, 17)
        Me.opOrdem_000.TabIndex = 13
        Me.opOrdem_000.TabStop = True
        Me.opOrdem_000.Text = "Nome do Colaborador"
        Me.ToolTip1.SetToolTip(Me.opOrdem_000, "Ordena em ordem alfabética do nome do colaborador.")
        Me.opOrdem_000.UseVisualStyleBackColor = False
        '
        'chkQbrLot
        '
        Me.chkQbrLot.BackColor = System.Drawing.SystemColors.Control
        Me.chkQbrLot.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkQbrLot.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkQbrLot.Location = New System.Drawing.Point(318, 309)
        Me.chkQbrLot.Name = "chkQbrLot"
        Me.chkQbrLot.Size = New System.Drawing.Size(122, 17)
        Me.chkQbrLot.TabIndex = 11
        Me.chkQbrLot.Text = "Quebra por Lotação"
        Me.chkQbrLot.UseVisualStyleBackColor = False
        '
        'chkPagNova
        '
        Me.chkPagNova.BackColor = System.Drawing.SystemColors.Control
        Me.chkPagNova.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPagNova.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkPagNova.Location = New System.Drawing.Point(318, 331)
        Me.chkPagNova.Name = "chkPagNova"
        Me.chkPagNova.Size = New System.Drawing.Size(183, 17)
        Me.chkPagNova.TabIndex = 10
        Me.chkPagNova.Text = "Página Nova na Quebra"
        Me.chkPagNova.UseVisualStyleBackColor = False
        '
        'Picture1
        '
        Me.Picture1.BackColor = System.Drawing.SystemColors.Window
        Me.Picture1.BorderStyle = VBLibrary.VB6BorderStyleConstants.vbBSSingle
        Me.Picture1.Controls.Add(Me.Label11)
        Me.Picture1.Controls.Add(Me.Label12)
        Me.Picture1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Picture1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Picture1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Picture1.Location = New System.Drawing.Point(0, 0)
        Me.Picture1.Name = "Picture1"
        Me.Picture1.Size = New System.Drawing.Size(679, 49)
        Me.Picture1.TabIndex = 7
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.SystemColors.Control
        Me.Label11.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(8, 4)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(64, 13)
        Me.Label11.TabIndex = 9
        Me.Label11.Text = "Impressão"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.SystemColors.Control
        Me.Label12.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(20, 24)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(246, 13)
        Me.Label12.TabIndex = 8
        Me.Label12.Text = "Emissão da Situação de Férias dos Colaboradores."
        '
        'Check1
        '
        Me.Check1.BackColor = System.Drawing.SystemColors.Control
        Me.Check1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Check1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Check1.Location = New System.Drawing.Point(318, 288)
        Me.Check1.Name = "Check1"
        Me.Check1.Size = New System.Drawing.Size(275, 17)
        Me.Check1.TabIndex = 1
        Me.Check1.Text = "Somente colaboradores com  período vencido"
        Me.Check1.UseVisualStyleBackColor = False
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.optOpc_001)
        Me.Frame1.Controls.Add(Me.optOpc_000)
        Me.Frame1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(8, 239)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Size = New System.Drawing.Size(293, 37)
        Me.Frame1.TabIndex = 4
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "Opções"
        '
        'optOpc_001
        '
        Me.optOpc_001.BackColor = System.Drawing.SystemColors.Control
        Me.optOpc_001.Checked = True
        Me.optOpc_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optOpc_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optOpc_001.Location = New System.Drawing.Point(165, 15)
        Me.optOpc_001.Name = "optOpc_001"
        Me.optOpc_001.Size = New System.Drawing.Size(116, 17)
        Me.optOpc_001.TabIndex = 6
        Me.optOpc_001.TabStop = True
        Me.optOpc_001.Text = "Filial Corrente"
        Me.optOpc_001.UseVisualStyleBackColor = False
        '
        'optOpc_000
        '
        Me.optOpc_000.BackColor = System.Drawing.SystemColors.Control
        Me.optOpc_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optOpc_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optOpc_000.Location = New System.Drawing.Point(37, 15)
        Me.optOpc_000.Name = "optOpc_000"
        Me.optOpc_000.Size = New System.Drawing.Size(92, 17)
        Me.optOpc_000.TabIndex = 5
        Me.optOpc_000.TabStop = True
        Me.optOpc_000.Text = "Empresa"
        Me.optOpc_000.UseVisualStyleBackColor = False
        '
        'CRTBAR1
        '
        Me.CRTBAR1.Align = VBLibrary.VBRUN.AlignConstants.vbAlignTop
        Me.CRTBAR1.BackColor = System.Drawing.SystemColors.Control
        Me.CRTBAR1.Dock = System.Windows.Forms.DockStyle.Top
        Me.CRTBAR1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CRTBAR1.Location = New System.Drawing.Point(0, 49)
        Me.CRTBAR1.Name = "CRTBAR1"
        Me.CRTBAR1.Size = New System.Drawing.Size(679, 39)
        Me.CRTBAR1.TabIndex = 20
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(6, 193)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(27, 13)
        Me.Label1.TabIndex = 19
        Me.Label1.Text = "Filial"
        '
        'chkQbrTime
        '
        Me.chkQbrTime.BackColor = System.Drawing.SystemColors.Control
        Me.chkQbrTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkQbrTime.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkQbrTime.Location = New System.Drawing.Point(485, 310)
        Me.chkQbrTime.Name = "chkQbrTime"
        Me.chkQbrTime.Size = New System.Drawing.Size(106, 17)
        Me.chkQbrTime.TabIndex = 25
        Me.chkQbrTime.Text = "Quebra por Time"
        Me.chkQbrTime.UseVisualStyleBackColor = False
        '
        'VB6Frame1
        '
        Me.VB6Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.VB6Frame1.Controls.Add(Me.cmdDesmTodos)
        Me.VB6Frame1.Controls.Add(Me.cmdSelTodos)
        Me.VB6Frame1.Controls.Add(Me.lstTpPes)
        Me.VB6Frame1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VB6Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.VB6Frame1.Location = New System.Drawing.Point(317, 94)
        Me.VB6Frame1.Name = "VB6Frame1"
        Me.VB6Frame1.Size = New System.Drawing.Size(356, 186)
        Me.VB6Frame1.TabIndex = 26
        Me.VB6Frame1.TabStop = False
        Me.VB6Frame1.Text = "Tipos de Pessoa"
        '
        'cmdDesmTodos
        '
        Me.cmdDesmTodos.BackColor = System.Drawing.SystemColors.Control
        Me.cmdDesmTodos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDesmTodos.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDesmTodos.Location = New System.Drawing.Point(254, 159)
        Me.cmdDesmTodos.Name = "cmdDesmTodos"
        Me.cmdDesmTodos.Size = New System.Drawing.Size(97, 21)
        Me.cmdDesmTodos.TabIndex = 33
        Me.cmdDesmTodos.Text = "&Desmarca Todos"
        Me.cmdDesmTodos.UseVisualStyleBackColor = False
        '
        'cmdSelTodos
        '
        Me.cmdSelTodos.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSelTodos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSelTodos.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSelTodos.Location = New System.Drawing.Point(150, 159)
        Me.cmdSelTodos.Name = "cmdSelTodos"
        Me.cmdSelTodos.Size = New System.Drawing.Size(97, 21)
        Me.cmdSelTodos.TabIndex = 32
        Me.cmdSelTodos.Text = "&Seleciona Todos"
        Me.cmdSelTodos.UseVisualStyleBackColor = False
        '
        'lstTpPes
        '
        Me.lstTpPes.CheckOnClick = True
        Me.lstTpPes.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstTpPes.Location = New System.Drawing.Point(6, 16)
        Me.lstTpPes.Name = "lstTpPes"
        Me.lstTpPes.Size = New System.Drawing.Size(345, 139)
        Me.lstTpPes.Sorted = True
        Me.lstTpPes.TabIndex = 30
        '
        'frTipoRelatorio
        '
        Me.frTipoRelatorio.BackColor = System.Drawing.SystemColors.Control
        Me.frTipoRelatorio.Controls.Add(Me.chkExportaArquivo)
        Me.frTipoRelatorio.Controls.Add(Me.opTipoRelatorio_001)
        Me.frTipoRelatorio.Controls.Add(Me.opTipoRelatorio_000)
        Me.frTipoRelatorio.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frTipoRelatorio.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frTipoRelatorio.Location = New System.Drawing.Point(9, 401)
        Me.frTipoRelatorio.Name = "frTipoRelatorio"
        Me.frTipoRelatorio.Size = New System.Drawing.Size(658, 38)
        Me.frTipoRelatorio.TabIndex = 27
        Me.frTipoRelatorio.TabStop = False
        Me.frTipoRelatorio.Text = "Tipo de Relatório"
        '
        'chkExportaArquivo
        '
        Me.chkExportaArquivo.BackColor = System.Drawing.SystemColors.Control
        Me.chkExportaArquivo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkExportaArquivo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkExportaArquivo.Location = New System.Drawing.Point(512, 15)
        Me.chkExportaArquivo.Name = "chkExportaArquivo"
        Me.chkExportaArquivo.Size = New System.Drawing.Size(131, 17)
        Me.chkExportaArquivo.TabIndex = 15
        Me.chkExportaArquivo.Text = "Exporta para Arquivo"
        Me.chkExportaArquivo.UseVisualStyleBackColor = False
        '
        'opTipoRelatorio_001
        '
        Me.opTipoRelatorio_001.BackColor = System.Drawing.SystemColors.Control
        Me.opTipoRelatorio_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opTipoRelatorio_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opTipoRelatorio_001.Location = New System.Drawing.Point(364, 15)
        Me.opTipoRelatorio_001.Name = "opTipoRelatorio_001"
        Me.opTipoRelatorio_001.Size = New System.Drawing.Size(137, 17)
        Me.opTipoRelatorio_001.TabIndex = 14
        Me.opTipoRelatorio_001.Text = "Programação de Férias"
        Me.opTipoRelatorio_001.UseVisualStyleBackColor = False
        '
        'opTipoRelatorio_000
        '
        Me.opTipoRelatorio_000.BackColor = System.Drawing.SystemColors.Control
        Me.opTipoRelatorio_000.Checked = True
        Me.opTipoRelatorio_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opTipoRelatorio_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opTipoRelatorio_000.Location = New System.Drawing.Point(73, 15)
        Me.opTipoRelatorio_000.Name = "opTipoRelatorio_000"
        Me.opTipoRelatorio_000.Size = New System.Drawing.Size(144, 17)
        Me.opTipoRelatorio_000.TabIndex = 13
        Me.opTipoRelatorio_000.TabStop = True
        Me.opTipoRelatorio_000.Text = "Situação de Férias"
        Me.opTipoRelatorio_000.UseVisualStyleBackColor = False
        '
        'f76SituacaoFeriasImp
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BorderStyle = VBLibrary.VBRUN.FormBorderStyleConstants.FixedSingle
        Me.ClientSize = New System.Drawing.Size(679, 446)
        Me.Controls.Add(Me.frTipoRelatorio)
        Me.Controls.Add(Me.VB6Frame1)
        Me.Controls.Add(Me.chkQbrTime)
        Me.Controls.Add(Me.CRTBAR1)
        Me.Controls.Add(Me.Picture1)
        Me.Controls.Add(Me.Frame4)
        Me.Controls.Add(Me.Frame3)
        Me.Controls.Add(Me.cbFilial)
        Me.Controls.Add(Me.Frame7)
        Me.Controls.Add(Me.Frame2)
        Me.Controls.Add(Me.chkQbrLot)
        Me.Controls.Add(Me.chkPagNova)
        Me.Controls.Add(Me.Check1)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.Label1)
        Me.HelpContextID = 60203300
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(149, 78)
        Me.MaxButton = False
        Me.MDIChild = True
        Me.Name = "f76SituacaoFeriasImp"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Situação de Férias"
        Me.Frame4.ResumeLayout(False)
        Me.Frame4.PerformLayout()
        Me.Frame3.ResumeLayout(False)
        Me.Frame3.PerformLayout()
        Me.Frame7.ResumeLayout(False)
        Me.Frame2.ResumeLayout(False)
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Picture1.ResumeLayout(False)
        Me.Picture1.PerformLayout()
        Me.Frame1.ResumeLayout(False)
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.VB6Frame1.ResumeLayout(False)
        Me.frTipoRelatorio.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region
End Class
