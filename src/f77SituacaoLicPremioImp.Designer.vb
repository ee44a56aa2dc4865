<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f77SituacaoLicPremioImp
    Inherits VBLibrary.VB6Form

    'Component overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Private components As System.ComponentModel.IContainer

    Public opRelat As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
    Public optAbrangencia As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
    Public opOrdem As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
    Public optOpc As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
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
    Public WithEvents cbTpPess As VBLibrary.VB6ComboBox
    Public WithEvents CRTBAR1 As CRToolBar80.CRTBAR
    Public WithEvents Label1 As VBLibrary.VB6Label
    Public WithEvents Label22 As VBLibrary.VB6Label

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f77SituacaoLicPremioImp))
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
        Me.cbTpPess = New VBLibrary.VB6ComboBox()
        Me.CRTBAR1 = New CRToolBar80.CRTBAR()
        Me.Label1 = New VBLibrary.VB6Label()
        Me.Label22 = New VBLibrary.VB6Label()
        Me.Frame4.SuspendLayout()
        Me.Frame3.SuspendLayout()
        Me.Frame7.SuspendLayout()
        Me.Frame2.SuspendLayout()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Picture1.SuspendLayout()
        Me.Frame1.SuspendLayout()
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Frame4
        '
        Me.Frame4.BackColor = System.Drawing.SystemColors.Control
        Me.Frame4.Controls.Add(Me.txeCompet)
        Me.Frame4.Controls.Add(Me.Label2)
        Me.Frame4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame4.Location = New System.Drawing.Point(8, 264)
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
        Me.txeCompet.Location = New System.Drawing.Point(160, 16)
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
        Me.Label2.Location = New System.Drawing.Point(8, 19)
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
        Me.Frame3.Location = New System.Drawing.Point(8, 316)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.Size = New System.Drawing.Size(293, 105)
        Me.Frame3.TabIndex = 21
        Me.Frame3.TabStop = False
        Me.Frame3.Text = "Opções de Relatório"
        Me.Frame3.Visible = False
        '
        'txDiasLimite
        '
        Me.txDiasLimite.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txDiasLimite.Location = New System.Drawing.Point(254, 49)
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
        Me.opRelat_001.Location = New System.Drawing.Point(8, 33)
        Me.opRelat_001.Name = "opRelat_001"
        Me.opRelat_001.Size = New System.Drawing.Size(265, 17)
        Me.opRelat_001.TabIndex = 23
        Me.opRelat_001.TabStop = True
        Me.opRelat_001.Text = "Direito de Férias Aberto por Período Aquisitivo"
        Me.ToolTip1.SetToolTip(Me.opRelat_001, "Nesta opção é impressa uma linha para período aquisitivo onde o colaborador tem algum direito.")
        Me.opRelat_001.UseVisualStyleBackColor = False
        '
        'opRelat_000
        '
        Me.opRelat_000.BackColor = System.Drawing.SystemColors.Control
        Me.opRelat_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opRelat_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opRelat_000.Location = New System.Drawing.Point(8, 14)
        Me.opRelat_000.Name = "opRelat_000"
        Me.opRelat_000.Size = New System.Drawing.Size(269, 17)
        Me.opRelat_000.TabIndex = 22
        Me.opRelat_000.TabStop = True
        Me.opRelat_000.Text = "Direito de Férias Totalizado (Original)"
        Me.ToolTip1.SetToolTip(Me.opRelat_000, "Esta opção imprime uma linha por colaborador, totalizando todo direito de férias.")
        Me.opRelat_000.UseVisualStyleBackColor = False
        '
        'Label4
        '
        Me.Label4.Appearance = VBLibrary.VB6AppearanceConstants.vbAppearFlat
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Blue
        Me.Label4.Location = New System.Drawing.Point(7, 72)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(281, 30)
        Me.Label4.TabIndex = 28
        Me.Label4.Text = "Informe o número de dias mínimos antes do vencimento do segundo período para a fruição das férias."
        '
        'Label3
        '
        Me.Label3.Appearance = VBLibrary.VB6AppearanceConstants.vbAppearFlat
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.SystemColors.Window
        Me.Label3.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(24, 52)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(226, 13)
        Me.Label3.TabIndex = 27
        Me.Label3.Text = "Número de dias limite para a fruição das férias:"
        '
        'cbFilial
        '
        Me.cbFilial.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbFilial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbFilial.Location = New System.Drawing.Point(8, 188)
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
        Me.Frame7.Location = New System.Drawing.Point(8, 130)
        Me.Frame7.Name = "Frame7"
        Me.Frame7.Size = New System.Drawing.Size(293, 39)
        Me.Frame7.TabIndex = 15
        Me.Frame7.TabStop = False
        Me.Frame7.Text = "Opções de Abrangência"
        '
        'optAbrangencia_000
        '
        Me.optAbrangencia_000.BackColor = System.Drawing.SystemColors.Control
        Me.optAbrangencia_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optAbrangencia_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optAbrangencia_000.Location = New System.Drawing.Point(12, 16)
        Me.optAbrangencia_000.Name = "optAbrangencia_000"
        Me.optAbrangencia_000.Size = New System.Drawing.Size(90, 16)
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
        Me.optAbrangencia_001.Location = New System.Drawing.Point(160, 16)
        Me.optAbrangencia_001.Name = "optAbrangencia_001"
        Me.optAbrangencia_001.Size = New System.Drawing.Size(90, 16)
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
        Me.Frame2.Location = New System.Drawing.Point(4, 472)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Size = New System.Drawing.Size(297, 37)
        Me.Frame2.TabIndex = 12
        Me.Frame2.TabStop = False
        Me.Frame2.Text = "Ordenação"
        Me.Frame2.Visible = False
        '
        'opOrdem_001
        '
        Me.opOrdem_001.BackColor = System.Drawing.SystemColors.Control
        Me.opOrdem_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opOrdem_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opOrdem_001.Location = New System.Drawing.Point(164, 15)
        Me.opOrdem_001.Name = "opOrdem_001"
        Me.opOrdem_001.Size = New System.Drawing.Size(120, 17)
        Me.opOrdem_001.TabIndex = 14
        Me.opOrdem_001.TabStop = True
        Me.opOrdem_001.Text = "Direito de Férias"
        Me.ToolTip1.SetToolTip(Me.opOrdem_001, "Ordena em ordem decrescente do direito de férias.")
        Me.opOrdem_001.UseVisualStyleBackColor = False
        '
        'opOrdem_000
        '
        Me.opOrdem_000.BackColor = System.Drawing.SystemColors.Control
        Me.opOrdem_000.Checked = True
        Me.opOrdem_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opOrdem_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opOrdem_000.Location = New System.Drawing.Point(12, 15)
        Me.opOrdem_000.Name = "opOrdem_000"
        Me.opOrdem_000.Size = New System.Drawing.Size(141, 17)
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
        Me.chkQbrLot.Location = New System.Drawing.Point(8, 451)
        Me.chkQbrLot.Name = "chkQbrLot"
        Me.chkQbrLot.Size = New System.Drawing.Size(133, 17)
        Me.chkQbrLot.TabIndex = 11
        Me.chkQbrLot.Text = "Quebra por Lotação"
        Me.chkQbrLot.UseVisualStyleBackColor = False
        '
        'chkPagNova
        '
        Me.chkPagNova.BackColor = System.Drawing.SystemColors.Control
        Me.chkPagNova.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPagNova.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkPagNova.Location = New System.Drawing.Point(148, 451)
        Me.chkPagNova.Name = "chkPagNova"
        Me.chkPagNova.Size = New System.Drawing.Size(101, 17)
        Me.chkPagNova.TabIndex = 10
        Me.chkPagNova.Text = "Página Nova"
        Me.chkPagNova.UseVisualStyleBackColor = False
        '
        'Picture1
        '
        Me.Picture1.BackColor = System.Drawing.SystemColors.Window
        Me.Picture1.BorderStyle = VBLibrary.VB6BorderStyleConstants.vbFixedSingle
        Me.Picture1.Controls.Add(Me.Label11)
        Me.Picture1.Controls.Add(Me.Label12)
        Me.Picture1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Picture1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Picture1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Picture1.Location = New System.Drawing.Point(0, 0)
        Me.Picture1.Name = "Picture1"
        Me.Picture1.Size = New System.Drawing.Size(308, 49)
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
        Me.Label12.Size = New System.Drawing.Size(200, 13)
        Me.Label12.TabIndex = 8
        Me.Label12.Text = "Emissão da Situação de Licença Prêmio."
        '
        'Check1
        '
        Me.Check1.BackColor = System.Drawing.SystemColors.Control
        Me.Check1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Check1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Check1.Location = New System.Drawing.Point(8, 427)
        Me.Check1.Name = "Check1"
        Me.Check1.Size = New System.Drawing.Size(284, 17)
        Me.Check1.TabIndex = 1
        Me.Check1.Text = "Somente colaboradores com  período vencido"
        Me.Check1.UseVisualStyleBackColor = False
        Me.Check1.Visible = False
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.optOpc_001)
        Me.Frame1.Controls.Add(Me.optOpc_000)
        Me.Frame1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(8, 216)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Size = New System.Drawing.Size(293, 44)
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
        Me.optOpc_001.Location = New System.Drawing.Point(160, 20)
        Me.optOpc_001.Name = "optOpc_001"
        Me.optOpc_001.Size = New System.Drawing.Size(111, 17)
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
        Me.optOpc_000.Location = New System.Drawing.Point(12, 20)
        Me.optOpc_000.Name = "optOpc_000"
        Me.optOpc_000.Size = New System.Drawing.Size(87, 17)
        Me.optOpc_000.TabIndex = 5
        Me.optOpc_000.TabStop = True
        Me.optOpc_000.Text = "Empresa"
        Me.optOpc_000.UseVisualStyleBackColor = False
        '
        'cbTpPess
        '
        Me.cbTpPess.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbTpPess.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbTpPess.Location = New System.Drawing.Point(8, 104)
        Me.cbTpPess.Name = "cbTpPess"
        Me.cbTpPess.Size = New System.Drawing.Size(293, 21)
        Me.cbTpPess.Style = VBLibrary.VBRUN.ComboBoxConstants.vbComboDropdownList
        Me.cbTpPess.TabIndex = 2
        '
        'CRTBAR1
        '
        Me.CRTBAR1.Align = VBLibrary.VBRUN.AlignConstants.vbAlignTop
        Me.CRTBAR1.BackColor = System.Drawing.SystemColors.Control
        Me.CRTBAR1.Dock = System.Windows.Forms.DockStyle.Top
        Me.CRTBAR1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CRTBAR1.Location = New System.Drawing.Point(0, 49)
        Me.CRTBAR1.Name = "CRTBAR1"
        Me.CRTBAR1.Size = New System.Drawing.Size(308, 39)
        Me.CRTBAR1.TabIndex = 20
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(5, 172)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(27, 13)
        Me.Label1.TabIndex = 19
        Me.Label1.Text = "Filial"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.BackColor = System.Drawing.SystemColors.Control
        Me.Label22.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label22.Location = New System.Drawing.Point(4, 88)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(66, 13)
        Me.Label22.TabIndex = 3
        Me.Label22.Text = "Tipo Pessoa"
        '
        'f77SituacaoLicPremioImp
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BorderStyle = VBLibrary.VBRUN.FormBorderStyleConstants.vbFixedSingle
        Me.ClientSize = New System.Drawing.Size(308, 513)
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
        Me.Controls.Add(Me.cbTpPess)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label22)
        Me.HelpContextID = 60203300
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(149, 78)
        Me.MaxButton = False
        Me.MDIChild = True
        Me.Name = "f77SituacaoLicPremioImp"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Situação de Licença Prêmio"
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
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
End Class
