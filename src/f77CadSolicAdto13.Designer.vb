<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f77CadSolicAdto13
    Inherits VBLibrary.VB6Form
#Region "Código gerado pelo Windows Form Designer"

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        InitializeComponents()
    End Sub

    'Designer que sobrescreve o dispose para limpar a lista de componentes.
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

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Public fraIntervaloDatas As VBLibrary.VB6ControlArray(Of VBLibrary.VB6Frame)
    Public mskDataFim As VBLibrary.VB6ControlArray(Of VBLibrary.VB6MaskEdBox)
    Public mskDataIni As VBLibrary.VB6ControlArray(Of VBLibrary.VB6MaskEdBox)
    Public lblDataFim As VBLibrary.VB6ControlArray(Of VBLibrary.VB6Label)
    Public lblDataIni As VBLibrary.VB6ControlArray(Of VBLibrary.VB6Label)
    Public opTipoAvisoPrevio As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
    Public cmdPlist As VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)
    Public opOrigem As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub InitializeComponents()
        Me.ObjectIsInitializing = True
        Me.InitializeComponent()
        Me.fraIntervaloDatas = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6Frame)(New VBLibrary.VB6Frame() {Me.fraIntervaloDatas_000})
        Me.mskDataFim = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6MaskEdBox)(New VBLibrary.VB6MaskEdBox() {Me.mskDataFim_000})
        Me.mskDataIni = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6MaskEdBox)(New VBLibrary.VB6MaskEdBox() {Me.mskDataIni_000})
        Me.lblDataFim = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6Label)(New VBLibrary.VB6Label() {Me.lblDataFim_000})
        Me.lblDataIni = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6Label)(New VBLibrary.VB6Label() {Me.lblDataIni_000})
        Me.opTipoAvisoPrevio = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {Me.opTipoAvisoPrevio_000, Me.opTipoAvisoPrevio_001})
        Me.cmdPlist = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)(New VBLibrary.VB6CommandButton() {Me.cmdPlist_002, Me.cmdPlist_001})
        Me.opOrigem = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {Me.opOrigem_000, Me.opOrigem_001})
        Me.ObjectIsInitializing = False
    End Sub
    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f77CadSolicAdto13))
        Me.PL1 = New CRPLst80.PL()
        Me.picTitulo = New VBLibrary.VB6PictureBox()
        Me.lblTitulo = New VBLibrary.VB6Label()
        Me.lblSubtitulo = New VBLibrary.VB6Label()
        Me.CRTBAR1 = New CRToolBar80.CRTBAR()
        Me.SSTab1 = New VBLibrary.VB6SSTab()
        Me.SSTab1_TabPage0 = New System.Windows.Forms.TabPage()
        Me.cmdEfetiva = New VBLibrary.VB6CommandButton()
        Me.cmdBusca = New VBLibrary.VB6CommandButton()
        Me.frFiltroSituacao = New VBLibrary.VB6Frame()
        Me.cbSelSituacao = New VBLibrary.VB6ComboBox()
        Me.Label4 = New VBLibrary.VB6Label()
        Me.fraIntervaloDatas_000 = New VBLibrary.VB6Frame()
        Me.mskDataFim_000 = New VBLibrary.VB6MaskEdBox()
        Me.mskDataIni_000 = New VBLibrary.VB6MaskEdBox()
        Me.lblDataFim_000 = New VBLibrary.VB6Label()
        Me.lblDataIni_000 = New VBLibrary.VB6Label()
        Me.grGrid = New VBLibrary.VB6MSFlexGrid()
        Me.SSTab1_TabPage1 = New System.Windows.Forms.TabPage()
        Me.Label1 = New VBLibrary.VB6Label()
        Me.Label3 = New VBLibrary.VB6Label()
        Me.Label34 = New VBLibrary.VB6Label()
        Me.txeDataInclusao = New VBLibrary.VB6MaskEdBox()
        Me.txCodSolicitacao = New VBLibrary.VB6TextBox()
        Me.cbSituacao = New VBLibrary.VB6ComboBox()
        Me.Frame2 = New VBLibrary.VB6Frame()
        Me.opOrigem_000 = New VBLibrary.VB6OptionButton()
        Me.opOrigem_001 = New VBLibrary.VB6OptionButton()
        Me.SSTab2 = New VBLibrary.VB6SSTab()
        Me.SSTab2_TabPage0 = New System.Windows.Forms.TabPage()
        Me.frmGeral = New VBLibrary.VB6FrameNoBorder()
        Me.cmdPlist_002 = New VBLibrary.VB6CommandButton()
        Me.cmdPlist_001 = New VBLibrary.VB6CommandButton()
        Me.txMotSaida = New VBLibrary.VB6TextBox()
        Me.txCausaResc = New VBLibrary.VB6TextBox()
        Me.txJustificativa1 = New VBLibrary.VB6TextBox()
        Me.txObservacaoSolic1 = New VBLibrary.VB6TextBox()
        Me.CRMATR1 = New CRSelMat80.CRMATR()
        Me.CRMATR2 = New CRSelMat80.CRMATR()
        Me.txeDataInicioAviso = New VBLibrary.VB6MaskEdBox()
        Me.txeDataPagamento = New VBLibrary.VB6MaskEdBox()
        Me.txeDataAdto13 = New VBLibrary.VB6MaskEdBox()
        Me.Label2 = New VBLibrary.VB6Label()
        Me.Label5 = New VBLibrary.VB6Label()
        Me.Label7 = New VBLibrary.VB6Label()
        Me.Label18 = New VBLibrary.VB6Label()
        Me.lblMotivoSaida = New VBLibrary.VB6Label()
        Me.Label11 = New VBLibrary.VB6Label()
        Me.lblCausaResc = New VBLibrary.VB6Label()
        Me.Label6 = New VBLibrary.VB6Label()
        Me.Label14 = New VBLibrary.VB6Label()
        Me.Label8 = New VBLibrary.VB6Label()
        Me.Label22 = New VBLibrary.VB6Label()
        Me.SSTab2_TabPage1 = New System.Windows.Forms.TabPage()
        Me.Label28 = New VBLibrary.VB6Label()
        Me.CRMATR3 = New CRSelMat80.CRMATR()
        Me.Frame3 = New VBLibrary.VB6Frame()
        Me.txeDataAcaoAprovador = New VBLibrary.VB6MaskEdBox()
        Me.Label27 = New VBLibrary.VB6Label()
        Me.txObservacaoAprov1 = New VBLibrary.VB6TextBox()
        Me.frmTipoPercent = New VBLibrary.VB6Frame()
        Me.cmbPercent = New VBLibrary.VB6ComboBox()
        Me.opTipoAvisoPrevio_000 = New VBLibrary.VB6OptionButton()
        Me.opTipoAvisoPrevio_001 = New VBLibrary.VB6OptionButton()
        CType(Me.PL1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picTitulo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.picTitulo.SuspendLayout()
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SSTab1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SSTab1.SuspendLayout()
        Me.SSTab1_TabPage0.SuspendLayout()
        Me.frFiltroSituacao.SuspendLayout()
        Me.fraIntervaloDatas_000.SuspendLayout()
        CType(Me.grGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SSTab1_TabPage1.SuspendLayout()
        Me.Frame2.SuspendLayout()
        CType(Me.SSTab2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SSTab2.SuspendLayout()
        Me.SSTab2_TabPage0.SuspendLayout()
        Me.frmGeral.SuspendLayout()
        CType(Me.CRMATR1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CRMATR2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SSTab2_TabPage1.SuspendLayout()
        CType(Me.CRMATR3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame3.SuspendLayout()
        Me.frmTipoPercent.SuspendLayout()
        Me.SuspendLayout()
        '
        'PL1
        '
        Me.PL1.BackColor = System.Drawing.SystemColors.Control
        Me.PL1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PL1.InvisibleAtRuntime = True
        Me.PL1.KeyPreview = True
        Me.PL1.Location = New System.Drawing.Point(24, 176)
        Me.PL1.Name = "PL1"
        Me.PL1.Size = New System.Drawing.Size(22, 22)
        Me.PL1.TabIndex = 0
        '
        'picTitulo
        '
        Me.picTitulo.BackColor = System.Drawing.SystemColors.HighlightText
        Me.picTitulo.BorderStyle = VBLibrary.VB6BorderStyleConstants.FixedSingle
        Me.picTitulo.Controls.Add(Me.lblTitulo)
        Me.picTitulo.Controls.Add(Me.lblSubtitulo)
        Me.picTitulo.Dock = System.Windows.Forms.DockStyle.Top
        Me.picTitulo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.picTitulo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.picTitulo.Location = New System.Drawing.Point(0, 0)
        Me.picTitulo.Name = "picTitulo"
        Me.picTitulo.Size = New System.Drawing.Size(979, 49)
        Me.picTitulo.TabIndex = 6
        '
        'lblTitulo
        '
        Me.lblTitulo.AutoSize = True
        Me.lblTitulo.BackColor = System.Drawing.SystemColors.Control
        Me.lblTitulo.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.lblTitulo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitulo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTitulo.Location = New System.Drawing.Point(12, 8)
        Me.lblTitulo.Name = "lblTitulo"
        Me.lblTitulo.Size = New System.Drawing.Size(192, 13)
        Me.lblTitulo.TabIndex = 8
        Me.lblTitulo.Text = "Solicitação de Adiantamento 13º"
        '
        'lblSubtitulo
        '
        Me.lblSubtitulo.AutoSize = True
        Me.lblSubtitulo.BackColor = System.Drawing.SystemColors.Control
        Me.lblSubtitulo.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.lblSubtitulo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSubtitulo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSubtitulo.Location = New System.Drawing.Point(28, 28)
        Me.lblSubtitulo.Name = "lblSubtitulo"
        Me.lblSubtitulo.Size = New System.Drawing.Size(323, 13)
        Me.lblSubtitulo.TabIndex = 7
        Me.lblSubtitulo.Text = "Cadastro de Solicitações de Adiantamento Décimo Terceiro Salário"
        '
        'CRTBAR1
        '
        Me.CRTBAR1.Align = VBLibrary.VBRUN.AlignConstants.vbAlignTop
        Me.CRTBAR1.BackColor = System.Drawing.SystemColors.Control
        Me.CRTBAR1.Dock = System.Windows.Forms.DockStyle.Top
        Me.CRTBAR1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CRTBAR1.Location = New System.Drawing.Point(0, 49)
        Me.CRTBAR1.Name = "CRTBAR1"
        Me.CRTBAR1.Size = New System.Drawing.Size(979, 39)
        Me.CRTBAR1.TabIndex = 9
        '
        'SSTab1
        '
        Me.SSTab1.Controls.Add(Me.SSTab1_TabPage0)
        Me.SSTab1.Controls.Add(Me.SSTab1_TabPage1)
        Me.SSTab1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab1.ItemSize = New System.Drawing.Size(62, 20)
        Me.SSTab1.Location = New System.Drawing.Point(8, 96)
        Me.SSTab1.Multiline = True
        Me.SSTab1.Name = "SSTab1"
        Me.SSTab1.SelectedIndex = 0
        Me.SSTab1.ShowToolTips = True
        Me.SSTab1.Size = New System.Drawing.Size(972, 476)
        Me.SSTab1.SizeMode = System.Windows.Forms.TabSizeMode.FillToRight
        Me.SSTab1.Tab = 0
        Me.SSTab1.TabCaptionAlignment = System.Drawing.StringAlignment.Center
        Me.SSTab1.TabIndex = 10
        Me.SSTab1.TabMaxWidth = 0.0!
        '
        'SSTab1_TabPage0
        '
        Me.SSTab1_TabPage0.BackColor = System.Drawing.SystemColors.Control
        Me.SSTab1_TabPage0.Controls.Add(Me.cmdEfetiva)
        Me.SSTab1_TabPage0.Controls.Add(Me.cmdBusca)
        Me.SSTab1_TabPage0.Controls.Add(Me.frFiltroSituacao)
        Me.SSTab1_TabPage0.Controls.Add(Me.fraIntervaloDatas_000)
        Me.SSTab1_TabPage0.Controls.Add(Me.grGrid)
        Me.SSTab1_TabPage0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab1_TabPage0.Location = New System.Drawing.Point(4, 24)
        Me.SSTab1_TabPage0.Name = "SSTab1_TabPage0"
        Me.SSTab1_TabPage0.Size = New System.Drawing.Size(964, 448)
        Me.SSTab1_TabPage0.TabIndex = 0
        Me.SSTab1_TabPage0.Text = "Cadastro"
        '
        'cmdEfetiva
        '
        Me.cmdEfetiva.BackColor = System.Drawing.SystemColors.Control
        Me.cmdEfetiva.Enabled = False
        Me.cmdEfetiva.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdEfetiva.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdEfetiva.Location = New System.Drawing.Point(873, 422)
        Me.cmdEfetiva.Name = "cmdEfetiva"
        Me.cmdEfetiva.Size = New System.Drawing.Size(85, 21)
        Me.cmdEfetiva.TabIndex = 57
        Me.cmdEfetiva.Text = "&Calcular"
        Me.cmdEfetiva.UseVisualStyleBackColor = False
        '
        'cmdBusca
        '
        Me.cmdBusca.BackColor = System.Drawing.SystemColors.Control
        Me.cmdBusca.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdBusca.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdBusca.Location = New System.Drawing.Point(588, 24)
        Me.cmdBusca.Name = "cmdBusca"
        Me.cmdBusca.Size = New System.Drawing.Size(85, 21)
        Me.cmdBusca.TabIndex = 3
        Me.cmdBusca.Text = "&Busca"
        Me.cmdBusca.UseVisualStyleBackColor = False
        '
        'frFiltroSituacao
        '
        Me.frFiltroSituacao.BackColor = System.Drawing.SystemColors.Control
        Me.frFiltroSituacao.Controls.Add(Me.cbSelSituacao)
        Me.frFiltroSituacao.Controls.Add(Me.Label4)
        Me.frFiltroSituacao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frFiltroSituacao.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frFiltroSituacao.Location = New System.Drawing.Point(336, 8)
        Me.frFiltroSituacao.Name = "frFiltroSituacao"
        Me.frFiltroSituacao.Size = New System.Drawing.Size(237, 49)
        Me.frFiltroSituacao.TabIndex = 22
        Me.frFiltroSituacao.TabStop = False
        Me.frFiltroSituacao.Text = "Filtro pela Situação da Solicitação"
        '
        'cbSelSituacao
        '
        Me.cbSelSituacao.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSelSituacao.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbSelSituacao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbSelSituacao.Location = New System.Drawing.Point(73, 18)
        Me.cbSelSituacao.Name = "cbSelSituacao"
        Me.cbSelSituacao.Size = New System.Drawing.Size(145, 21)
        Me.cbSelSituacao.Style = VBLibrary.VBRUN.ComboBoxConstants.vbComboDropdownList
        Me.cbSelSituacao.TabIndex = 2
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(18, 22)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(49, 13)
        Me.Label4.TabIndex = 23
        Me.Label4.Text = "Situação"
        '
        'fraIntervaloDatas_000
        '
        Me.fraIntervaloDatas_000.BackColor = System.Drawing.SystemColors.Control
        Me.fraIntervaloDatas_000.Controls.Add(Me.mskDataFim_000)
        Me.fraIntervaloDatas_000.Controls.Add(Me.mskDataIni_000)
        Me.fraIntervaloDatas_000.Controls.Add(Me.lblDataFim_000)
        Me.fraIntervaloDatas_000.Controls.Add(Me.lblDataIni_000)
        Me.fraIntervaloDatas_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraIntervaloDatas_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraIntervaloDatas_000.Location = New System.Drawing.Point(12, 8)
        Me.fraIntervaloDatas_000.Name = "fraIntervaloDatas_000"
        Me.fraIntervaloDatas_000.Size = New System.Drawing.Size(311, 48)
        Me.fraIntervaloDatas_000.TabIndex = 24
        Me.fraIntervaloDatas_000.TabStop = False
        Me.fraIntervaloDatas_000.Text = "Filtro pelo Intervalo de Inclusão da Solicitação"
        '
        'mskDataFim_000
        '
        Me.mskDataFim_000.AllowPromptAsInput = False
        Me.mskDataFim_000.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskExcludeLiterals
        Me.mskDataFim_000.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.mskDataFim_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mskDataFim_000.HidePromptOnLeave = True
        Me.mskDataFim_000.Location = New System.Drawing.Point(212, 20)
        Me.mskDataFim_000.Mask = "##/##/####"
        Me.mskDataFim_000.Name = "mskDataFim_000"
        Me.mskDataFim_000.ResetOnPrompt = False
        Me.mskDataFim_000.ResetOnSpace = False
        Me.mskDataFim_000.Size = New System.Drawing.Size(83, 20)
        Me.mskDataFim_000.TabIndex = 1
        Me.mskDataFim_000.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'mskDataIni_000
        '
        Me.mskDataIni_000.AllowPromptAsInput = False
        Me.mskDataIni_000.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskExcludeLiterals
        Me.mskDataIni_000.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.mskDataIni_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mskDataIni_000.HidePromptOnLeave = True
        Me.mskDataIni_000.Location = New System.Drawing.Point(64, 20)
        Me.mskDataIni_000.Mask = "##/##/####"
        Me.mskDataIni_000.Name = "mskDataIni_000"
        Me.mskDataIni_000.ResetOnPrompt = False
        Me.mskDataIni_000.ResetOnSpace = False
        Me.mskDataIni_000.Size = New System.Drawing.Size(83, 20)
        Me.mskDataIni_000.TabIndex = 0
        Me.mskDataIni_000.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'lblDataFim_000
        '
        Me.lblDataFim_000.AutoSize = True
        Me.lblDataFim_000.BackColor = System.Drawing.SystemColors.Control
        Me.lblDataFim_000.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.lblDataFim_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDataFim_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDataFim_000.Location = New System.Drawing.Point(179, 23)
        Me.lblDataFim_000.Name = "lblDataFim_000"
        Me.lblDataFim_000.Size = New System.Drawing.Size(29, 13)
        Me.lblDataFim_000.TabIndex = 26
        Me.lblDataFim_000.Text = "Final"
        '
        'lblDataIni_000
        '
        Me.lblDataIni_000.AutoSize = True
        Me.lblDataIni_000.BackColor = System.Drawing.SystemColors.Control
        Me.lblDataIni_000.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.lblDataIni_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDataIni_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDataIni_000.Location = New System.Drawing.Point(26, 23)
        Me.lblDataIni_000.Name = "lblDataIni_000"
        Me.lblDataIni_000.Size = New System.Drawing.Size(34, 13)
        Me.lblDataIni_000.TabIndex = 25
        Me.lblDataIni_000.Text = "Inicial"
        '
        'grGrid
        '
        Me.grGrid.AllowBigSelection = False
        Me.grGrid.AllowUserResizing = VBLibrary.MSFlexGridLib.AllowUserResizeSettings.flexResizeColumns
        Me.grGrid.Appearance = VBLibrary.MSFlexGridLib.AppearanceSettings.flexFlat
        Me.grGrid.BackColorBkg = System.Drawing.Color.Empty
        Me.grGrid.BackColorFixed = System.Drawing.Color.Empty
        Me.grGrid.BackColorSel = System.Drawing.Color.Empty
        Me.grGrid.BorderStyle = VBLibrary.MSFlexGridLib.BorderStyleSettings.flexBorderNone
        Me.grGrid.FixedCols = 0
        Me.grGrid.FocusRect = VBLibrary.MSFlexGridLib.FocusRectSettings.flexFocusNone
        Me.grGrid.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grGrid.ForeColorFixed = System.Drawing.Color.Empty
        Me.grGrid.ForeColorSel = System.Drawing.Color.Empty
        Me.grGrid.FormatString = Nothing
        Me.grGrid.GridColor = System.Drawing.Color.Empty
        Me.grGrid.GridColorFixed = System.Drawing.Color.Empty
        Me.grGrid.GridLines = VBLibrary.MSFlexGridLib.GridLineSettings.flexGridNone
        Me.grGrid.GridLinesFixed = VBLibrary.MSFlexGridLib.GridLineSettings.flexGridNone
        Me.grGrid.GridLineWidth = 0
        Me.grGrid.HighLight = VBLibrary.MSFlexGridLib.HighLightSettings.flexHighlightNever
        Me.grGrid.Location = New System.Drawing.Point(8, 84)
        Me.grGrid.Name = "grGrid"
        Me.grGrid.Redraw = False
        Me.grGrid.SelectionMode = VBLibrary.MSFlexGridLib.SelectionModeSettings.flexSelectionByRow
        Me.grGrid.Size = New System.Drawing.Size(949, 333)
        Me.grGrid.TabIndex = 11
        '
        'SSTab1_TabPage1
        '
        Me.SSTab1_TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me.SSTab1_TabPage1.Controls.Add(Me.Label1)
        Me.SSTab1_TabPage1.Controls.Add(Me.Label3)
        Me.SSTab1_TabPage1.Controls.Add(Me.Label34)
        Me.SSTab1_TabPage1.Controls.Add(Me.txeDataInclusao)
        Me.SSTab1_TabPage1.Controls.Add(Me.txCodSolicitacao)
        Me.SSTab1_TabPage1.Controls.Add(Me.cbSituacao)
        Me.SSTab1_TabPage1.Controls.Add(Me.Frame2)
        Me.SSTab1_TabPage1.Controls.Add(Me.SSTab2)
        Me.SSTab1_TabPage1.Controls.Add(Me.frmTipoPercent)
        Me.SSTab1_TabPage1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab1_TabPage1.Location = New System.Drawing.Point(4, 24)
        Me.SSTab1_TabPage1.Name = "SSTab1_TabPage1"
        Me.SSTab1_TabPage1.Size = New System.Drawing.Size(964, 448)
        Me.SSTab1_TabPage1.TabIndex = 1
        Me.SSTab1_TabPage1.Text = "..."
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(9, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(84, 13)
        Me.Label1.TabIndex = 12
        Me.Label1.Text = "Cód. Solicitação"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(531, 31)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(73, 13)
        Me.Label3.TabIndex = 13
        Me.Label3.Text = "Data Inclusão"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.BackColor = System.Drawing.SystemColors.Control
        Me.Label34.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label34.Location = New System.Drawing.Point(500, 60)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(104, 13)
        Me.Label34.TabIndex = 14
        Me.Label34.Text = "Situação Solicitação"
        '
        'txeDataInclusao
        '
        Me.txeDataInclusao.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskExcludeLiterals
        Me.txeDataInclusao.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txeDataInclusao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txeDataInclusao.HidePromptOnLeave = True
        Me.txeDataInclusao.Location = New System.Drawing.Point(608, 28)
        Me.txeDataInclusao.Mask = "##/##/####"
        Me.txeDataInclusao.Name = "txeDataInclusao"
        Me.txeDataInclusao.ResetOnPrompt = False
        Me.txeDataInclusao.ResetOnSpace = False
        Me.txeDataInclusao.Size = New System.Drawing.Size(81, 20)
        Me.txeDataInclusao.TabIndex = 5
        Me.txeDataInclusao.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'txCodSolicitacao
        '
        Me.txCodSolicitacao.Enabled = False
        Me.txCodSolicitacao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txCodSolicitacao.Location = New System.Drawing.Point(12, 36)
        Me.txCodSolicitacao.MaxLength = 10
        Me.txCodSolicitacao.Name = "txCodSolicitacao"
        Me.txCodSolicitacao.Size = New System.Drawing.Size(80, 20)
        Me.txCodSolicitacao.TabIndex = 4
        Me.txCodSolicitacao.TabStop = False
        '
        'cbSituacao
        '
        Me.cbSituacao.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSituacao.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbSituacao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbSituacao.Location = New System.Drawing.Point(608, 56)
        Me.cbSituacao.Name = "cbSituacao"
        Me.cbSituacao.Size = New System.Drawing.Size(129, 21)
        Me.cbSituacao.Style = VBLibrary.VBRUN.ComboBoxConstants.vbComboDropdownList
        Me.cbSituacao.TabIndex = 15
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me.opOrigem_000)
        Me.Frame2.Controls.Add(Me.opOrigem_001)
        Me.Frame2.Enabled = False
        Me.Frame2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(336, 20)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Size = New System.Drawing.Size(109, 61)
        Me.Frame2.TabIndex = 16
        Me.Frame2.TabStop = False
        Me.Frame2.Text = "Origem Solicitação"
        '
        'opOrigem_000
        '
        Me.opOrigem_000.BackColor = System.Drawing.SystemColors.Control
        Me.opOrigem_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opOrigem_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opOrigem_000.Location = New System.Drawing.Point(16, 18)
        Me.opOrigem_000.Name = "opOrigem_000"
        Me.opOrigem_000.Size = New System.Drawing.Size(74, 17)
        Me.opOrigem_000.TabIndex = 18
        Me.opOrigem_000.TabStop = True
        Me.opOrigem_000.Text = "RH"
        Me.opOrigem_000.UseVisualStyleBackColor = False
        '
        'opOrigem_001
        '
        Me.opOrigem_001.BackColor = System.Drawing.SystemColors.Control
        Me.opOrigem_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opOrigem_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opOrigem_001.Location = New System.Drawing.Point(16, 38)
        Me.opOrigem_001.Name = "opOrigem_001"
        Me.opOrigem_001.Size = New System.Drawing.Size(62, 17)
        Me.opOrigem_001.TabIndex = 17
        Me.opOrigem_001.TabStop = True
        Me.opOrigem_001.Text = "Gestor"
        Me.opOrigem_001.UseVisualStyleBackColor = False
        '
        'SSTab2
        '
        Me.SSTab2.Controls.Add(Me.SSTab2_TabPage0)
        Me.SSTab2.Controls.Add(Me.SSTab2_TabPage1)
        Me.SSTab2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab2.ItemSize = New System.Drawing.Size(62, 20)
        Me.SSTab2.Location = New System.Drawing.Point(8, 92)
        Me.SSTab2.Multiline = True
        Me.SSTab2.Name = "SSTab2"
        Me.SSTab2.SelectedIndex = 0
        Me.SSTab2.ShowToolTips = True
        Me.SSTab2.Size = New System.Drawing.Size(950, 353)
        Me.SSTab2.SizeMode = System.Windows.Forms.TabSizeMode.FillToRight
        Me.SSTab2.Tab = 0
        Me.SSTab2.TabCaptionAlignment = System.Drawing.StringAlignment.Center
        Me.SSTab2.TabIndex = 19
        Me.SSTab2.TabMaxWidth = 0.0!
        '
        'SSTab2_TabPage0
        '
        Me.SSTab2_TabPage0.BackColor = System.Drawing.SystemColors.Control
        Me.SSTab2_TabPage0.Controls.Add(Me.frmGeral)
        Me.SSTab2_TabPage0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab2_TabPage0.Location = New System.Drawing.Point(4, 24)
        Me.SSTab2_TabPage0.Name = "SSTab2_TabPage0"
        Me.SSTab2_TabPage0.Size = New System.Drawing.Size(942, 325)
        Me.SSTab2_TabPage0.TabIndex = 0
        Me.SSTab2_TabPage0.Text = "Geral"
        '
        'frmGeral
        '
        Me.frmGeral.BackColor = System.Drawing.SystemColors.Control
        Me.frmGeral.Controls.Add(Me.cmdPlist_002)
        Me.frmGeral.Controls.Add(Me.cmdPlist_001)
        Me.frmGeral.Controls.Add(Me.txMotSaida)
        Me.frmGeral.Controls.Add(Me.txCausaResc)
        Me.frmGeral.Controls.Add(Me.txJustificativa1)
        Me.frmGeral.Controls.Add(Me.txObservacaoSolic1)
        Me.frmGeral.Controls.Add(Me.CRMATR1)
        Me.frmGeral.Controls.Add(Me.CRMATR2)
        Me.frmGeral.Controls.Add(Me.txeDataInicioAviso)
        Me.frmGeral.Controls.Add(Me.txeDataPagamento)
        Me.frmGeral.Controls.Add(Me.txeDataAdto13)
        Me.frmGeral.Controls.Add(Me.Label2)
        Me.frmGeral.Controls.Add(Me.Label5)
        Me.frmGeral.Controls.Add(Me.Label7)
        Me.frmGeral.Controls.Add(Me.Label18)
        Me.frmGeral.Controls.Add(Me.lblMotivoSaida)
        Me.frmGeral.Controls.Add(Me.Label11)
        Me.frmGeral.Controls.Add(Me.lblCausaResc)
        Me.frmGeral.Controls.Add(Me.Label6)
        Me.frmGeral.Controls.Add(Me.Label14)
        Me.frmGeral.Controls.Add(Me.Label8)
        Me.frmGeral.Controls.Add(Me.Label22)
        Me.frmGeral.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frmGeral.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frmGeral.Location = New System.Drawing.Point(8, 4)
        Me.frmGeral.Name = "frmGeral"
        Me.frmGeral.Size = New System.Drawing.Size(929, 313)
        Me.frmGeral.TabIndex = 34
        '
        'cmdPlist_002
        '
        Me.cmdPlist_002.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPlist_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPlist_002.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPlist_002.Location = New System.Drawing.Point(152, 283)
        Me.cmdPlist_002.Name = "cmdPlist_002"
        Me.cmdPlist_002.Picture = CType(resources.GetObject("cmdPlist_002.Picture"), System.Drawing.Image)
        Me.cmdPlist_002.Size = New System.Drawing.Size(24, 22)
        Me.cmdPlist_002.TabIndex = 46
        Me.cmdPlist_002.Text = "..."
        Me.cmdPlist_002.UseVisualStyleBackColor = False
        '
        'cmdPlist_001
        '
        Me.cmdPlist_001.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPlist_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPlist_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPlist_001.Location = New System.Drawing.Point(152, 260)
        Me.cmdPlist_001.Name = "cmdPlist_001"
        Me.cmdPlist_001.Picture = CType(resources.GetObject("cmdPlist_001.Picture"), System.Drawing.Image)
        Me.cmdPlist_001.Size = New System.Drawing.Size(24, 22)
        Me.cmdPlist_001.TabIndex = 45
        Me.cmdPlist_001.Text = "..."
        Me.cmdPlist_001.UseVisualStyleBackColor = False
        '
        'txMotSaida
        '
        Me.txMotSaida.Enabled = False
        Me.txMotSaida.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txMotSaida.Location = New System.Drawing.Point(112, 284)
        Me.txMotSaida.Name = "txMotSaida"
        Me.txMotSaida.Size = New System.Drawing.Size(33, 20)
        Me.txMotSaida.TabIndex = 44
        '
        'txCausaResc
        '
        Me.txCausaResc.Enabled = False
        Me.txCausaResc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txCausaResc.Location = New System.Drawing.Point(112, 261)
        Me.txCausaResc.Name = "txCausaResc"
        Me.txCausaResc.Size = New System.Drawing.Size(33, 20)
        Me.txCausaResc.TabIndex = 43
        '
        'txJustificativa1
        '
        Me.txJustificativa1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txJustificativa1.Location = New System.Drawing.Point(8, 120)
        Me.txJustificativa1.MaxLength = 250
        Me.txJustificativa1.Multiline = True
        Me.txJustificativa1.Name = "txJustificativa1"
        Me.txJustificativa1.ScrollBars = VBLibrary.VBRUN.ScrollBarConstants.vbVertical
        Me.txJustificativa1.Size = New System.Drawing.Size(452, 135)
        Me.txJustificativa1.TabIndex = 36
        Me.txJustificativa1.TabStop = False
        '
        'txObservacaoSolic1
        '
        Me.txObservacaoSolic1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txObservacaoSolic1.Location = New System.Drawing.Point(464, 120)
        Me.txObservacaoSolic1.MaxLength = 250
        Me.txObservacaoSolic1.Multiline = True
        Me.txObservacaoSolic1.Name = "txObservacaoSolic1"
        Me.txObservacaoSolic1.ScrollBars = VBLibrary.VBRUN.ScrollBarConstants.vbVertical
        Me.txObservacaoSolic1.Size = New System.Drawing.Size(456, 135)
        Me.txObservacaoSolic1.TabIndex = 35
        Me.txObservacaoSolic1.TabStop = False
        '
        'CRMATR1
        '
        Me.CRMATR1.BackColor = System.Drawing.SystemColors.Control
        Me.CRMATR1.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.CRMATR1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CRMATR1.Location = New System.Drawing.Point(5, 24)
        Me.CRMATR1.MaximumSize = New System.Drawing.Size(694, 98)
        Me.CRMATR1.MinimumSize = New System.Drawing.Size(414, 76)
        Me.CRMATR1.Name = "CRMATR1"
        Me.CRMATR1.ScaleMode = VBLibrary.VBRUN.ScaleModeConstants.vbPixels
        Me.CRMATR1.Size = New System.Drawing.Size(456, 76)
        Me.CRMATR1.TabIndex = 47
        '
        'CRMATR2
        '
        Me.CRMATR2.BackColor = System.Drawing.SystemColors.Control
        Me.CRMATR2.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.CRMATR2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CRMATR2.Location = New System.Drawing.Point(461, 24)
        Me.CRMATR2.MaximumSize = New System.Drawing.Size(694, 98)
        Me.CRMATR2.MinimumSize = New System.Drawing.Size(414, 76)
        Me.CRMATR2.Name = "CRMATR2"
        Me.CRMATR2.ScaleMode = VBLibrary.VBRUN.ScaleModeConstants.vbPixels
        Me.CRMATR2.Size = New System.Drawing.Size(460, 76)
        Me.CRMATR2.TabIndex = 48
        '
        'txeDataInicioAviso
        '
        Me.txeDataInicioAviso.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskExcludeLiterals
        Me.txeDataInicioAviso.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txeDataInicioAviso.Enabled = False
        Me.txeDataInicioAviso.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txeDataInicioAviso.HidePromptOnLeave = True
        Me.txeDataInicioAviso.Location = New System.Drawing.Point(576, 261)
        Me.txeDataInicioAviso.Mask = "##/##/####"
        Me.txeDataInicioAviso.Name = "txeDataInicioAviso"
        Me.txeDataInicioAviso.ResetOnPrompt = False
        Me.txeDataInicioAviso.ResetOnSpace = False
        Me.txeDataInicioAviso.Size = New System.Drawing.Size(81, 20)
        Me.txeDataInicioAviso.TabIndex = 47
        Me.txeDataInicioAviso.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'txeDataPagamento
        '
        Me.txeDataPagamento.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskExcludeLiterals
        Me.txeDataPagamento.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txeDataPagamento.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txeDataPagamento.HidePromptOnLeave = True
        Me.txeDataPagamento.Location = New System.Drawing.Point(576, 284)
        Me.txeDataPagamento.Mask = "##/##/####"
        Me.txeDataPagamento.Name = "txeDataPagamento"
        Me.txeDataPagamento.ResetOnPrompt = False
        Me.txeDataPagamento.ResetOnSpace = False
        Me.txeDataPagamento.Size = New System.Drawing.Size(81, 20)
        Me.txeDataPagamento.TabIndex = 48
        Me.txeDataPagamento.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'txeDataAdto13
        '
        Me.txeDataAdto13.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskExcludeLiterals
        Me.txeDataAdto13.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txeDataAdto13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txeDataAdto13.HidePromptOnLeave = True
        Me.txeDataAdto13.Location = New System.Drawing.Point(800, 261)
        Me.txeDataAdto13.Mask = "##/##/####"
        Me.txeDataAdto13.Name = "txeDataAdto13"
        Me.txeDataAdto13.ResetOnPrompt = False
        Me.txeDataAdto13.ResetOnSpace = False
        Me.txeDataAdto13.Size = New System.Drawing.Size(81, 20)
        Me.txeDataAdto13.TabIndex = 49
        Me.txeDataAdto13.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(483, 265)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(87, 13)
        Me.Label2.TabIndex = 56
        Me.Label2.Text = "Data Inicio Aviso"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(483, 288)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(87, 13)
        Me.Label5.TabIndex = 55
        Me.Label5.Text = "Data Pagamento"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(713, 265)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(33, 13)
        Me.Label7.TabIndex = 54
        Me.Label7.Text = "Data "
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.SystemColors.Control
        Me.Label18.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label18.Location = New System.Drawing.Point(8, 265)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(86, 13)
        Me.Label18.TabIndex = 53
        Me.Label18.Text = "Motivo da Saída"
        '
        'lblMotivoSaida
        '
        Me.lblMotivoSaida.BackColor = System.Drawing.SystemColors.Control
        Me.lblMotivoSaida.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.lblMotivoSaida.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMotivoSaida.ForeColor = System.Drawing.Color.Blue
        Me.lblMotivoSaida.Location = New System.Drawing.Point(184, 288)
        Me.lblMotivoSaida.Name = "lblMotivoSaida"
        Me.lblMotivoSaida.Size = New System.Drawing.Size(283, 13)
        Me.lblMotivoSaida.TabIndex = 52
        Me.lblMotivoSaida.Text = "aaaaa"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.SystemColors.Control
        Me.Label11.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(8, 288)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(55, 13)
        Me.Label11.TabIndex = 51
        Me.Label11.Text = "Causa da "
        '
        'lblCausaResc
        '
        Me.lblCausaResc.BackColor = System.Drawing.SystemColors.Control
        Me.lblCausaResc.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.lblCausaResc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCausaResc.ForeColor = System.Drawing.Color.Blue
        Me.lblCausaResc.Location = New System.Drawing.Point(184, 265)
        Me.lblCausaResc.Name = "lblCausaResc"
        Me.lblCausaResc.Size = New System.Drawing.Size(283, 13)
        Me.lblCausaResc.TabIndex = 50
        Me.lblCausaResc.Text = "aaaaa"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(464, 8)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(67, 13)
        Me.Label6.TabIndex = 42
        Me.Label6.Text = "Colaborador "
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.SystemColors.Control
        Me.Label14.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Location = New System.Drawing.Point(8, 8)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(66, 13)
        Me.Label14.TabIndex = 41
        Me.Label14.Text = "Requisitante"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(5, 104)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(62, 13)
        Me.Label8.TabIndex = 40
        Me.Label8.Text = "Justificativa"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.BackColor = System.Drawing.SystemColors.Control
        Me.Label22.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label22.Location = New System.Drawing.Point(461, 104)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(65, 13)
        Me.Label22.TabIndex = 39
        Me.Label22.Text = "Observação"
        '
        'SSTab2_TabPage1
        '
        Me.SSTab2_TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me.SSTab2_TabPage1.Controls.Add(Me.Label28)
        Me.SSTab2_TabPage1.Controls.Add(Me.CRMATR3)
        Me.SSTab2_TabPage1.Controls.Add(Me.Frame3)
        Me.SSTab2_TabPage1.Controls.Add(Me.txObservacaoAprov1)
        Me.SSTab2_TabPage1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab2_TabPage1.Location = New System.Drawing.Point(4, 24)
        Me.SSTab2_TabPage1.Name = "SSTab2_TabPage1"
        Me.SSTab2_TabPage1.Size = New System.Drawing.Size(942, 325)
        Me.SSTab2_TabPage1.TabIndex = 1
        Me.SSTab2_TabPage1.Text = "Aprovador"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.BackColor = System.Drawing.SystemColors.Control
        Me.Label28.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label28.Location = New System.Drawing.Point(13, 92)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(65, 13)
        Me.Label28.TabIndex = 32
        Me.Label28.Text = "Observação"
        '
        'CRMATR3
        '
        Me.CRMATR3.BackColor = System.Drawing.SystemColors.Control
        Me.CRMATR3.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.CRMATR3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CRMATR3.Location = New System.Drawing.Point(13, 12)
        Me.CRMATR3.MaximumSize = New System.Drawing.Size(694, 98)
        Me.CRMATR3.MinimumSize = New System.Drawing.Size(414, 76)
        Me.CRMATR3.Name = "CRMATR3"
        Me.CRMATR3.ScaleMode = VBLibrary.VBRUN.ScaleModeConstants.vbPixels
        Me.CRMATR3.Size = New System.Drawing.Size(694, 76)
        Me.CRMATR3.TabIndex = 33
        '
        'Frame3
        '
        Me.Frame3.BackColor = System.Drawing.SystemColors.Control
        Me.Frame3.Controls.Add(Me.txeDataAcaoAprovador)
        Me.Frame3.Controls.Add(Me.Label27)
        Me.Frame3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame3.Location = New System.Drawing.Point(719, 16)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.Size = New System.Drawing.Size(137, 69)
        Me.Frame3.TabIndex = 27
        Me.Frame3.TabStop = False
        Me.Frame3.Text = "Data Ação Aprovador"
        '
        'txeDataAcaoAprovador
        '
        Me.txeDataAcaoAprovador.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskExcludeLiterals
        Me.txeDataAcaoAprovador.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txeDataAcaoAprovador.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txeDataAcaoAprovador.HidePromptOnLeave = True
        Me.txeDataAcaoAprovador.Location = New System.Drawing.Point(24, 36)
        Me.txeDataAcaoAprovador.Mask = "##/##/####"
        Me.txeDataAcaoAprovador.Name = "txeDataAcaoAprovador"
        Me.txeDataAcaoAprovador.ResetOnPrompt = False
        Me.txeDataAcaoAprovador.ResetOnSpace = False
        Me.txeDataAcaoAprovador.Size = New System.Drawing.Size(81, 20)
        Me.txeDataAcaoAprovador.TabIndex = 28
        Me.txeDataAcaoAprovador.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.BackColor = System.Drawing.SystemColors.Control
        Me.Label27.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label27.Location = New System.Drawing.Point(21, 20)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(30, 13)
        Me.Label27.TabIndex = 29
        Me.Label27.Text = "Data"
        '
        'txObservacaoAprov1
        '
        Me.txObservacaoAprov1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txObservacaoAprov1.Location = New System.Drawing.Point(16, 108)
        Me.txObservacaoAprov1.MaxLength = 250
        Me.txObservacaoAprov1.Name = "txObservacaoAprov1"
        Me.txObservacaoAprov1.Size = New System.Drawing.Size(840, 20)
        Me.txObservacaoAprov1.TabIndex = 30
        Me.txObservacaoAprov1.TabStop = False
        '
        'frmTipoPercent
        '
        Me.frmTipoPercent.BackColor = System.Drawing.SystemColors.Control
        Me.frmTipoPercent.Controls.Add(Me.cmbPercent)
        Me.frmTipoPercent.Controls.Add(Me.opTipoAvisoPrevio_000)
        Me.frmTipoPercent.Controls.Add(Me.opTipoAvisoPrevio_001)
        Me.frmTipoPercent.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frmTipoPercent.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frmTipoPercent.Location = New System.Drawing.Point(100, 20)
        Me.frmTipoPercent.Name = "frmTipoPercent"
        Me.frmTipoPercent.Size = New System.Drawing.Size(229, 61)
        Me.frmTipoPercent.TabIndex = 20
        Me.frmTipoPercent.TabStop = False
        Me.frmTipoPercent.Text = "Tipo de Adiantamento"
        '
        'cmbPercent
        '
        Me.cmbPercent.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPercent.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmbPercent.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPercent.Location = New System.Drawing.Point(96, 16)
        Me.cmbPercent.Name = "cmbPercent"
        Me.cmbPercent.Size = New System.Drawing.Size(57, 21)
        Me.cmbPercent.Style = VBLibrary.VBRUN.ComboBoxConstants.vbComboDropdownList
        Me.cmbPercent.TabIndex = 58
        '
        'opTipoAvisoPrevio_000
        '
        Me.opTipoAvisoPrevio_000.BackColor = System.Drawing.SystemColors.Control
        Me.opTipoAvisoPrevio_000.Checked = True
        Me.opTipoAvisoPrevio_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opTipoAvisoPrevio_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opTipoAvisoPrevio_000.Location = New System.Drawing.Point(16, 18)
        Me.opTipoAvisoPrevio_000.Name = "opTipoAvisoPrevio_000"
        Me.opTipoAvisoPrevio_000.Size = New System.Drawing.Size(77, 16)
        Me.opTipoAvisoPrevio_000.TabIndex = 33
        Me.opTipoAvisoPrevio_000.TabStop = True
        Me.opTipoAvisoPrevio_000.Text = "Parcial de :"
        Me.opTipoAvisoPrevio_000.UseVisualStyleBackColor = False
        '
        'opTipoAvisoPrevio_001
        '
        Me.opTipoAvisoPrevio_001.BackColor = System.Drawing.SystemColors.Control
        Me.opTipoAvisoPrevio_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opTipoAvisoPrevio_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opTipoAvisoPrevio_001.Location = New System.Drawing.Point(16, 40)
        Me.opTipoAvisoPrevio_001.Name = "opTipoAvisoPrevio_001"
        Me.opTipoAvisoPrevio_001.Size = New System.Drawing.Size(81, 16)
        Me.opTipoAvisoPrevio_001.TabIndex = 21
        Me.opTipoAvisoPrevio_001.TabStop = True
        Me.opTipoAvisoPrevio_001.Text = "Total (100%)"
        Me.opTipoAvisoPrevio_001.UseVisualStyleBackColor = False
        '
        'f77CadSolicAdto13
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BorderStyle = VBLibrary.VBRUN.FormBorderStyleConstants.vbFixedSingle
        Me.ClientSize = New System.Drawing.Size(979, 575)
        Me.Controls.Add(Me.CRTBAR1)
        Me.Controls.Add(Me.picTitulo)
        Me.Controls.Add(Me.PL1)
        Me.Controls.Add(Me.SSTab1)
        Me.HelpContextID = 50104000
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(0, 4)
        Me.MaxButton = False
        Me.MDIChild = True
        Me.MinButton = False
        Me.MinimizeBox = False
        Me.Name = "f77CadSolicAdto13"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Cadastros"
        CType(Me.PL1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picTitulo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.picTitulo.ResumeLayout(False)
        Me.picTitulo.PerformLayout()
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SSTab1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SSTab1.ResumeLayout(False)
        Me.SSTab1_TabPage0.ResumeLayout(False)
        Me.frFiltroSituacao.ResumeLayout(False)
        Me.frFiltroSituacao.PerformLayout()
        Me.fraIntervaloDatas_000.ResumeLayout(False)
        Me.fraIntervaloDatas_000.PerformLayout()
        CType(Me.grGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SSTab1_TabPage1.ResumeLayout(False)
        Me.SSTab1_TabPage1.PerformLayout()
        Me.Frame2.ResumeLayout(False)
        CType(Me.SSTab2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SSTab2.ResumeLayout(False)
        Me.SSTab2_TabPage0.ResumeLayout(False)
        Me.frmGeral.ResumeLayout(False)
        Me.frmGeral.PerformLayout()
        CType(Me.CRMATR1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CRMATR2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SSTab2_TabPage1.ResumeLayout(False)
        Me.SSTab2_TabPage1.PerformLayout()
        CType(Me.CRMATR3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame3.ResumeLayout(False)
        Me.Frame3.PerformLayout()
        Me.frmTipoPercent.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents PL1 As CRPLst80.PL
    Public WithEvents picTitulo As VBLibrary.VB6PictureBox
    Public WithEvents lblTitulo As VBLibrary.VB6Label
    Public WithEvents lblSubtitulo As VBLibrary.VB6Label
    Public WithEvents CRTBAR1 As CRToolBar80.CRTBAR
    Public WithEvents SSTab1 As VBLibrary.VB6SSTab
    Public WithEvents SSTab1_TabPage0 As System.Windows.Forms.TabPage
    Public WithEvents cmdEfetiva As VBLibrary.VB6CommandButton
    Public WithEvents cmdBusca As VBLibrary.VB6CommandButton
    Public WithEvents frFiltroSituacao As VBLibrary.VB6Frame
    Public WithEvents cbSelSituacao As VBLibrary.VB6ComboBox
    Public WithEvents Label4 As VBLibrary.VB6Label
    Public WithEvents fraIntervaloDatas_000 As VBLibrary.VB6Frame
    Public WithEvents mskDataFim_000 As VBLibrary.VB6MaskEdBox
    Public WithEvents mskDataIni_000 As VBLibrary.VB6MaskEdBox
    Public WithEvents lblDataFim_000 As VBLibrary.VB6Label
    Public WithEvents lblDataIni_000 As VBLibrary.VB6Label
    Public WithEvents grGrid As VBLibrary.VB6MSFlexGrid
    Public WithEvents SSTab1_TabPage1 As System.Windows.Forms.TabPage
    Public WithEvents Label1 As VBLibrary.VB6Label
    Public WithEvents Label3 As VBLibrary.VB6Label
    Public WithEvents Label34 As VBLibrary.VB6Label
    Public WithEvents txeDataInclusao As VBLibrary.VB6MaskEdBox
    Public WithEvents txCodSolicitacao As VBLibrary.VB6TextBox
    Public WithEvents cbSituacao As VBLibrary.VB6ComboBox
    Public WithEvents Frame2 As VBLibrary.VB6Frame
    Public WithEvents opOrigem_000 As VBLibrary.VB6OptionButton
    Public WithEvents opOrigem_001 As VBLibrary.VB6OptionButton
    Public WithEvents SSTab2 As VBLibrary.VB6SSTab
    Public WithEvents SSTab2_TabPage0 As System.Windows.Forms.TabPage
    Public WithEvents frmGeral As VBLibrary.VB6FrameNoBorder
    Public WithEvents cmdPlist_002 As VBLibrary.VB6CommandButton
    Public WithEvents cmdPlist_001 As VBLibrary.VB6CommandButton
    Public WithEvents txMotSaida As VBLibrary.VB6TextBox
    Public WithEvents txCausaResc As VBLibrary.VB6TextBox
    Public WithEvents txJustificativa1 As VBLibrary.VB6TextBox
    Public WithEvents txObservacaoSolic1 As VBLibrary.VB6TextBox
    Public WithEvents CRMATR1 As CRSelMat80.CRMATR
    Public WithEvents CRMATR2 As CRSelMat80.CRMATR
    Public WithEvents txeDataInicioAviso As VBLibrary.VB6MaskEdBox
    Public WithEvents txeDataPagamento As VBLibrary.VB6MaskEdBox
    Public WithEvents txeDataAdto13 As VBLibrary.VB6MaskEdBox
    Public WithEvents Label2 As VBLibrary.VB6Label
    Public WithEvents Label5 As VBLibrary.VB6Label
    Public WithEvents Label7 As VBLibrary.VB6Label
    Public WithEvents Label18 As VBLibrary.VB6Label
    Public WithEvents lblMotivoSaida As VBLibrary.VB6Label
    Public WithEvents Label11 As VBLibrary.VB6Label
    Public WithEvents lblCausaResc As VBLibrary.VB6Label
    Public WithEvents Label6 As VBLibrary.VB6Label
    Public WithEvents Label14 As VBLibrary.VB6Label
    Public WithEvents Label8 As VBLibrary.VB6Label
    Public WithEvents Label22 As VBLibrary.VB6Label
    Public WithEvents SSTab2_TabPage1 As System.Windows.Forms.TabPage
    Public WithEvents Label28 As VBLibrary.VB6Label
    Public WithEvents CRMATR3 As CRSelMat80.CRMATR
    Public WithEvents Frame3 As VBLibrary.VB6Frame
    Public WithEvents txeDataAcaoAprovador As VBLibrary.VB6MaskEdBox
    Public WithEvents Label27 As VBLibrary.VB6Label
    Public WithEvents txObservacaoAprov1 As VBLibrary.VB6TextBox
    Public WithEvents frmTipoPercent As VBLibrary.VB6Frame
    Public WithEvents cmbPercent As VBLibrary.VB6ComboBox
    Public WithEvents opTipoAvisoPrevio_000 As VBLibrary.VB6OptionButton
    Public WithEvents opTipoAvisoPrevio_001 As VBLibrary.VB6OptionButton
#End Region
End Class
