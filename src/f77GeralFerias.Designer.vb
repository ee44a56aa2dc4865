Imports VBLibrary

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f77GeralFerias
#Region "Windows Form Designer generated code "
    <System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponents()
    End Sub
    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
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
    Public cmdPLst As VB6ControlArray(Of VB6CommandButton)
    Public optOpc As VB6ControlArray(Of VB6OptionButton)
    Public Frame1 As VB6ControlArray(Of VB6Frame)
    Public opTpRel As VB6ControlArray(Of VB6OptionButton)
    Public opAprRem As VB6ControlArray(Of VB6OptionButton)
    Public WithEvents frDatas As VB6Frame
    Public WithEvents txeDataInicio As VB6MaskEdBox
    Public WithEvents txeDataFinal As VB6MaskEdBox
    Public WithEvents Label8 As VB6Label
    Public WithEvents Label2 As VB6Label
    Public WithEvents Label4 As VB6Label
    Public WithEvents Frame2 As VB6Frame
    Public WithEvents txLotac As VB6TextBox
    Public WithEvents cmdPLst_000 As VB6CommandButton
    Public WithEvents optOpc_000 As VB6OptionButton
    Public WithEvents optOpc_001 As VB6OptionButton
    Public WithEvents optOpc_002 As VB6OptionButton
    Public WithEvents optOpc_003 As VB6OptionButton
    Public WithEvents lblLotacao As VB6Label
    Public WithEvents cbFilial As VB6ComboBox
    Public WithEvents Picture1 As VB6PictureBox
    Public WithEvents Label11 As VB6Label
    Public WithEvents Label12 As VB6Label
    Public WithEvents CRMATR1 As CRSelMat80.CRMATR
    Public WithEvents PL1 As CRPLst80.PL
    Public WithEvents CRTBAR1 As CRToolBar80.CRTBAR
    Public WithEvents SSTab As VB6SSTab
    Public WithEvents SSTab_TabPage0 As System.Windows.Forms.TabPage
    Public WithEvents Frame9 As VB6Frame
    Public WithEvents chkOrdAlt As VB6CheckBox
    Public WithEvents chkGpsEsp As VB6CheckBox
    Public WithEvents txCodGRPS As VB6TextBox
    Public WithEvents cmdPLst_009 As VB6CommandButton
    Public WithEvents lblGPS As VB6Label
    Public WithEvents Label29 As VB6Label
    Public WithEvents SSTab_TabPage1 As System.Windows.Forms.TabPage
    Public WithEvents Frame1_000 As VB6Frame
    Public WithEvents txDenomGrupo As VB6TextBox
    Public WithEvents cmdPLst_004 As VB6CommandButton
    Public WithEvents opTpRel_000 As VB6OptionButton
    Public WithEvents opTpRel_001 As VB6OptionButton
    Public WithEvents Label3 As VB6Label
    Public WithEvents Label6 As VB6Label
    Public WithEvents Label1 As VB6Label
    Public WithEvents Label7 As VB6Label

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f77GeralFerias))
        Me.frDatas = New VBLibrary.VB6Frame()
        Me.txeDataInicio = New VBLibrary.VB6MaskEdBox()
        Me.txeDataFinal = New VBLibrary.VB6MaskEdBox()
        Me.Label8 = New VBLibrary.VB6Label()
        Me.Label2 = New VBLibrary.VB6Label()
        Me.Label4 = New VBLibrary.VB6Label()
        Me.Frame2 = New VBLibrary.VB6Frame()
        Me.txLotac = New VBLibrary.VB6TextBox()
        Me.cmdPLst_000 = New VBLibrary.VB6CommandButton()
        Me.optOpc_000 = New VBLibrary.VB6OptionButton()
        Me.optOpc_001 = New VBLibrary.VB6OptionButton()
        Me.optOpc_002 = New VBLibrary.VB6OptionButton()
        Me.optOpc_003 = New VBLibrary.VB6OptionButton()
        Me.lblLotacao = New VBLibrary.VB6Label()
        Me.cbFilial = New VBLibrary.VB6ComboBox()
        Me.Picture1 = New VBLibrary.VB6PictureBox()
        Me.Label11 = New VBLibrary.VB6Label()
        Me.Label12 = New VBLibrary.VB6Label()
        Me.CRMATR1 = New CRSelMat80.CRMATR()
        Me.PL1 = New CRPLst80.PL()
        Me.CRTBAR1 = New CRToolBar80.CRTBAR()
        Me.SSTab = New VBLibrary.VB6SSTab()
        Me.SSTab_TabPage0 = New System.Windows.Forms.TabPage()
        Me.Frame9 = New VBLibrary.VB6Frame()
        Me.chkOrdAlt = New VBLibrary.VB6CheckBox()
        Me.chkGpsEsp = New VBLibrary.VB6CheckBox()
        Me.txCodGRPS = New VBLibrary.VB6TextBox()
        Me.cmdPLst_009 = New VBLibrary.VB6CommandButton()
        Me.lblGPS = New VBLibrary.VB6Label()
        Me.Label29 = New VBLibrary.VB6Label()
        Me.SSTab_TabPage1 = New System.Windows.Forms.TabPage()
        Me.Frame1_000 = New VBLibrary.VB6Frame()
        Me.txDenomGrupo = New VBLibrary.VB6TextBox()
        Me.cmdPLst_004 = New VBLibrary.VB6CommandButton()
        Me.opTpRel_000 = New VBLibrary.VB6OptionButton()
        Me.opTpRel_001 = New VBLibrary.VB6OptionButton()
        Me.Label3 = New VBLibrary.VB6Label()
        Me.Label6 = New VBLibrary.VB6Label()
        Me.Label1 = New VBLibrary.VB6Label()
        Me.Label7 = New VBLibrary.VB6Label()
        Me.frDatas.SuspendLayout()
        Me.Frame2.SuspendLayout()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Picture1.SuspendLayout()
        CType(Me.CRMATR1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PL1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SSTab, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SSTab.SuspendLayout()
        Me.SSTab_TabPage0.SuspendLayout()
        Me.Frame9.SuspendLayout()
        Me.SSTab_TabPage1.SuspendLayout()
        Me.Frame1_000.SuspendLayout()
        Me.SuspendLayout()
        '
        'frDatas
        '
        Me.frDatas.BackColor = System.Drawing.SystemColors.Control
        Me.frDatas.Controls.Add(Me.txeDataInicio)
        Me.frDatas.Controls.Add(Me.txeDataFinal)
        Me.frDatas.Controls.Add(Me.Label8)
        Me.frDatas.Controls.Add(Me.Label2)
        Me.frDatas.Controls.Add(Me.Label4)
        Me.frDatas.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frDatas.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frDatas.Location = New System.Drawing.Point(288, 196)
        Me.frDatas.Name = "frDatas"
        Me.frDatas.Size = New System.Drawing.Size(178, 125)
        Me.frDatas.TabIndex = 40
        Me.frDatas.TabStop = False
        Me.frDatas.Text = "Intervalo de datas para seleção"
        '
        'txeDataInicio
        '
        Me.txeDataInicio.AllowPromptAsInput = False
        Me.txeDataInicio.ClipMode = MSMask.ClipModeConstants.mskExcludeLiterals
        Me.txeDataInicio.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txeDataInicio.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txeDataInicio.HidePromptOnLeave = True
        Me.txeDataInicio.Location = New System.Drawing.Point(20, 40)
        Me.txeDataInicio.Mask = "##/##/####"
        Me.txeDataInicio.Name = "txeDataInicio"
        Me.txeDataInicio.ResetOnPrompt = False
        Me.txeDataInicio.ResetOnSpace = False
        Me.txeDataInicio.Size = New System.Drawing.Size(81, 20)
        Me.txeDataInicio.TabIndex = 41
        Me.txeDataInicio.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'txeDataFinal
        '
        Me.txeDataFinal.AllowPromptAsInput = False
        Me.txeDataFinal.ClipMode = MSMask.ClipModeConstants.mskExcludeLiterals
        Me.txeDataFinal.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txeDataFinal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txeDataFinal.HidePromptOnLeave = True
        Me.txeDataFinal.Location = New System.Drawing.Point(20, 88)
        Me.txeDataFinal.Mask = "##/##/####"
        Me.txeDataFinal.Name = "txeDataFinal"
        Me.txeDataFinal.ResetOnPrompt = False
        Me.txeDataFinal.ResetOnSpace = False
        Me.txeDataFinal.Size = New System.Drawing.Size(81, 20)
        Me.txeDataFinal.TabIndex = 42
        Me.txeDataFinal.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.BackStyle = VB6BackStyleConstants.vbTransparent
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Blue
        Me.Label8.Location = New System.Drawing.Point(24, 112)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(0, 13)
        Me.Label8.TabIndex = 45
        '
        'Label2
        '
        Me.Label2.Appearance = VB6AppearanceConstants.vbAppearFlat
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.Window
        Me.Label2.BackStyle = VB6BackStyleConstants.vbTransparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label2.Location = New System.Drawing.Point(17, 71)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(29, 13)
        Me.Label2.TabIndex = 44
        Me.Label2.Text = "Final"
        '
        'Label4
        '
        Me.Label4.Appearance = VB6AppearanceConstants.vbAppearFlat
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.SystemColors.Window
        Me.Label4.BackStyle = VB6BackStyleConstants.vbTransparent
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label4.Location = New System.Drawing.Point(17, 24)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(34, 13)
        Me.Label4.TabIndex = 43
        Me.Label4.Text = "Inicial"
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me.txLotac)
        Me.Frame2.Controls.Add(Me.cmdPLst_000)
        Me.Frame2.Controls.Add(Me.optOpc_000)
        Me.Frame2.Controls.Add(Me.optOpc_001)
        Me.Frame2.Controls.Add(Me.optOpc_002)
        Me.Frame2.Controls.Add(Me.optOpc_003)
        Me.Frame2.Controls.Add(Me.lblLotacao)
        Me.Frame2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(8, 196)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Size = New System.Drawing.Size(274, 125)
        Me.Frame2.TabIndex = 32
        Me.Frame2.TabStop = False
        Me.Frame2.Text = "Opções"
        '
        'txLotac
        '
        Me.txLotac.Enabled = False
        Me.txLotac.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txLotac.Location = New System.Drawing.Point(128, 57)
        Me.txLotac.MaxLength = 17
        Me.txLotac.Name = "txLotac"
        Me.txLotac.Size = New System.Drawing.Size(117, 20)
        Me.txLotac.TabIndex = 38
        '
        'cmdPLst_000
        '
        Me.cmdPLst_000.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPLst_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPLst_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPLst_000.Location = New System.Drawing.Point(247, 56)
        Me.cmdPLst_000.Name = "cmdPLst_000"
        Me.cmdPLst_000.Picture = CType(resources.GetObject("cmdPLst_000.Picture"), System.Drawing.Image)
        Me.cmdPLst_000.Size = New System.Drawing.Size(24, 22)
        Me.cmdPLst_000.TabIndex = 37
        Me.cmdPLst_000.Text = "..."
        Me.cmdPLst_000.UseVisualStyleBackColor = False
        '
        'optOpc_000
        '
        Me.optOpc_000.BackColor = System.Drawing.SystemColors.Control
        Me.optOpc_000.Checked = True
        Me.optOpc_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optOpc_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optOpc_000.Location = New System.Drawing.Point(9, 18)
        Me.optOpc_000.Name = "optOpc_000"
        Me.optOpc_000.Size = New System.Drawing.Size(89, 17)
        Me.optOpc_000.TabIndex = 36
        Me.optOpc_000.TabStop = True
        Me.optOpc_000.Text = "Empresa"
        Me.optOpc_000.UseVisualStyleBackColor = False
        '
        'optOpc_001
        '
        Me.optOpc_001.BackColor = System.Drawing.SystemColors.Control
        Me.optOpc_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optOpc_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optOpc_001.Location = New System.Drawing.Point(9, 37)
        Me.optOpc_001.Name = "optOpc_001"
        Me.optOpc_001.Size = New System.Drawing.Size(126, 17)
        Me.optOpc_001.TabIndex = 35
        Me.optOpc_001.TabStop = True
        Me.optOpc_001.Text = "Filial Selecionada"
        Me.optOpc_001.UseVisualStyleBackColor = False
        '
        'optOpc_002
        '
        Me.optOpc_002.BackColor = System.Drawing.SystemColors.Control
        Me.optOpc_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optOpc_002.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optOpc_002.Location = New System.Drawing.Point(9, 58)
        Me.optOpc_002.Name = "optOpc_002"
        Me.optOpc_002.Size = New System.Drawing.Size(119, 17)
        Me.optOpc_002.TabIndex = 34
        Me.optOpc_002.TabStop = True
        Me.optOpc_002.Text = "Lotação Específica"
        Me.optOpc_002.UseVisualStyleBackColor = False
        '
        'optOpc_003
        '
        Me.optOpc_003.BackColor = System.Drawing.SystemColors.Control
        Me.optOpc_003.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optOpc_003.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optOpc_003.Location = New System.Drawing.Point(12, 103)
        Me.optOpc_003.Name = "optOpc_003"
        Me.optOpc_003.Size = New System.Drawing.Size(157, 17)
        Me.optOpc_003.TabIndex = 33
        Me.optOpc_003.TabStop = True
        Me.optOpc_003.Text = "Colaborador Selecionado"
        Me.optOpc_003.UseVisualStyleBackColor = False
        '
        'lblLotacao
        '
        Me.lblLotacao.BackColor = System.Drawing.SystemColors.Control
        Me.lblLotacao.BorderStyle = VB6BorderStyleConstants.vbFixedSingle
        Me.lblLotacao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLotacao.ForeColor = System.Drawing.Color.Blue
        Me.lblLotacao.Location = New System.Drawing.Point(12, 80)
        Me.lblLotacao.Name = "lblLotacao"
        Me.lblLotacao.Size = New System.Drawing.Size(258, 17)
        Me.lblLotacao.TabIndex = 39
        Me.lblLotacao.Text = "lotacao"
        '
        'cbFilial
        '
        Me.cbFilial.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbFilial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbFilial.Location = New System.Drawing.Point(36, 168)
        Me.cbFilial.Name = "cbFilial"
        Me.cbFilial.Size = New System.Drawing.Size(430, 21)
        Me.cbFilial.Style = VBRUN.ComboBoxConstants.vbComboDropdownList
        Me.cbFilial.TabIndex = 5
        '
        'Picture1
        '
        Me.Picture1.BackColor = System.Drawing.SystemColors.Window
        Me.Picture1.BorderStyle = VB6BorderStyleConstants.vbFixedSingle
        Me.Picture1.Controls.Add(Me.Label11)
        Me.Picture1.Controls.Add(Me.Label12)
        Me.Picture1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Picture1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Picture1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Picture1.Location = New System.Drawing.Point(0, 0)
        Me.Picture1.Name = "Picture1"
        Me.Picture1.Size = New System.Drawing.Size(473, 45)
        Me.Picture1.TabIndex = 1
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.SystemColors.Control
        Me.Label11.BackStyle = VB6BackStyleConstants.vbTransparent
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(8, 4)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(64, 13)
        Me.Label11.TabIndex = 3
        Me.Label11.Text = "Impressão"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.SystemColors.Control
        Me.Label12.BackStyle = VB6BackStyleConstants.vbTransparent
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(20, 24)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(273, 13)
        Me.Label12.TabIndex = 2
        Me.Label12.Text = "Emissão dos Documentos de Férias (Recibo e Memória)."
        '
        'CRMATR1
        '
        Me.CRMATR1.BackColor = System.Drawing.SystemColors.Control
        Me.CRMATR1.BackStyle = VB6BackStyleConstants.vbTransparent
        Me.CRMATR1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CRMATR1.Location = New System.Drawing.Point(3, 84)
        Me.CRMATR1.MaximumSize = New System.Drawing.Size(694, 98)
        Me.CRMATR1.MinimumSize = New System.Drawing.Size(414, 76)
        Me.CRMATR1.Name = "CRMATR1"
        Me.CRMATR1.ScaleMode = VBRUN.ScaleModeConstants.vbPixels
        Me.CRMATR1.Size = New System.Drawing.Size(464, 76)
        Me.CRMATR1.TabIndex = 0
        '
        'PL1
        '
        Me.PL1.BackColor = System.Drawing.SystemColors.Control
        Me.PL1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PL1.InvisibleAtRuntime = True
        Me.PL1.KeyPreview = True
        Me.PL1.Location = New System.Drawing.Point(456, 208)
        Me.PL1.Name = "PL1"
        Me.PL1.Size = New System.Drawing.Size(22, 22)
        Me.PL1.TabIndex = 41
        '
        'CRTBAR1
        '
        Me.CRTBAR1.Align = VBRUN.AlignConstants.vbAlignTop
        Me.CRTBAR1.BackColor = System.Drawing.SystemColors.Control
        Me.CRTBAR1.Dock = System.Windows.Forms.DockStyle.Top
        Me.CRTBAR1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CRTBAR1.Location = New System.Drawing.Point(0, 45)
        Me.CRTBAR1.Name = "CRTBAR1"
        Me.CRTBAR1.Size = New System.Drawing.Size(473, 39)
        Me.CRTBAR1.TabIndex = 4
        '
        'SSTab
        '
        Me.SSTab.Controls.Add(Me.SSTab_TabPage0)
        Me.SSTab.Controls.Add(Me.SSTab_TabPage1)
        Me.SSTab.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab.ItemSize = New System.Drawing.Size(62, 20)
        Me.SSTab.Location = New System.Drawing.Point(8, 328)
        Me.SSTab.Multiline = True
        Me.SSTab.Name = "SSTab"
        Me.SSTab.SelectedIndex = 0
        Me.SSTab.ShowToolTips = True
        Me.SSTab.Size = New System.Drawing.Size(461, 205)
        Me.SSTab.SizeMode = System.Windows.Forms.TabSizeMode.FillToRight
        Me.SSTab.Tab = 0
        Me.SSTab.TabCaptionAlignment = System.Drawing.StringAlignment.Center
        Me.SSTab.TabIndex = 7
        Me.SSTab.TabMaxWidth = 0.0!
        '
        'SSTab_TabPage0
        '
        Me.SSTab_TabPage0.BackColor = System.Drawing.SystemColors.Control
        Me.SSTab_TabPage0.Controls.Add(Me.Frame9)
        Me.SSTab_TabPage0.Controls.Add(Me.Label29)
        Me.SSTab_TabPage0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab_TabPage0.Location = New System.Drawing.Point(4, 24)
        Me.SSTab_TabPage0.Name = "SSTab_TabPage0"
        Me.SSTab_TabPage0.Size = New System.Drawing.Size(453, 177)
        Me.SSTab_TabPage0.TabIndex = 0
        Me.SSTab_TabPage0.Text = "Recibo"
        '
        'Frame9
        '
        Me.Frame9.BackColor = System.Drawing.SystemColors.Control
        Me.Frame9.Controls.Add(Me.chkOrdAlt)
        Me.Frame9.Controls.Add(Me.chkGpsEsp)
        Me.Frame9.Controls.Add(Me.txCodGRPS)
        Me.Frame9.Controls.Add(Me.cmdPLst_009)
        Me.Frame9.Controls.Add(Me.lblGPS)
        Me.Frame9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame9.Location = New System.Drawing.Point(8, 12)
        Me.Frame9.Name = "Frame9"
        Me.Frame9.Size = New System.Drawing.Size(433, 141)
        Me.Frame9.TabIndex = 27
        Me.Frame9.TabStop = False
        Me.Frame9.Text = "Relatório"
        '
        'chkOrdAlt
        '
        Me.chkOrdAlt.BackColor = System.Drawing.SystemColors.Control
        Me.chkOrdAlt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkOrdAlt.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkOrdAlt.Location = New System.Drawing.Point(12, 112)
        Me.chkOrdAlt.Name = "chkOrdAlt"
        Me.chkOrdAlt.Size = New System.Drawing.Size(322, 19)
        Me.chkOrdAlt.TabIndex = 46
        Me.chkOrdAlt.Text = "Ordenação Alternativa (Empresa, Filial, Matrícula)"
        Me.chkOrdAlt.UseVisualStyleBackColor = False
        '
        'chkGpsEsp
        '
        Me.chkGpsEsp.BackColor = System.Drawing.SystemColors.Control
        Me.chkGpsEsp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkGpsEsp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkGpsEsp.Location = New System.Drawing.Point(12, 28)
        Me.chkGpsEsp.Name = "chkGpsEsp"
        Me.chkGpsEsp.Size = New System.Drawing.Size(194, 17)
        Me.chkGpsEsp.TabIndex = 30
        Me.chkGpsEsp.Text = "Seleciona GPS Específica"
        Me.chkGpsEsp.UseVisualStyleBackColor = False
        '
        'txCodGRPS
        '
        Me.txCodGRPS.Enabled = False
        Me.txCodGRPS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txCodGRPS.Location = New System.Drawing.Point(12, 55)
        Me.txCodGRPS.MaxLength = 4
        Me.txCodGRPS.Name = "txCodGRPS"
        Me.txCodGRPS.Size = New System.Drawing.Size(81, 20)
        Me.txCodGRPS.TabIndex = 29
        Me.txCodGRPS.TabStop = False
        Me.txCodGRPS.Text = " "
        '
        'cmdPLst_009
        '
        Me.cmdPLst_009.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPLst_009.DisabledPicture = CType(resources.GetObject("cmdPLst_009.DisabledPicture"), System.Drawing.Image)
        Me.cmdPLst_009.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPLst_009.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPLst_009.Location = New System.Drawing.Point(95, 54)
        Me.cmdPLst_009.Name = "cmdPLst_009"
        Me.cmdPLst_009.Picture = CType(resources.GetObject("cmdPLst_009.Picture"), System.Drawing.Image)
        Me.cmdPLst_009.Size = New System.Drawing.Size(24, 22)
        Me.cmdPLst_009.TabIndex = 28
        Me.cmdPLst_009.Text = "..."
        Me.cmdPLst_009.UseVisualStyleBackColor = False
        '
        'lblGPS
        '
        Me.lblGPS.BackColor = System.Drawing.SystemColors.Control
        Me.lblGPS.BorderStyle = VB6BorderStyleConstants.vbFixedSingle
        Me.lblGPS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGPS.ForeColor = System.Drawing.Color.Blue
        Me.lblGPS.Location = New System.Drawing.Point(12, 80)
        Me.lblGPS.Name = "lblGPS"
        Me.lblGPS.Size = New System.Drawing.Size(413, 17)
        Me.lblGPS.TabIndex = 31
        Me.lblGPS.Text = "GRPS"
        '
        'Label29
        '
        Me.Label29.BackColor = System.Drawing.SystemColors.Control
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label29.Location = New System.Drawing.Point(32, 400)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(293, 29)
        Me.Label29.TabIndex = 18
        Me.Label29.Text = "Informação OPCIONAL da quantidade de meses trabalhados com vínculo empregatício nos últimos 36 meses"
        '
        'SSTab_TabPage1
        '
        Me.SSTab_TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me.SSTab_TabPage1.Controls.Add(Me.Frame1_000)
        Me.SSTab_TabPage1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab_TabPage1.Location = New System.Drawing.Point(4, 24)
        Me.SSTab_TabPage1.Name = "SSTab_TabPage1"
        Me.SSTab_TabPage1.Size = New System.Drawing.Size(453, 177)
        Me.SSTab_TabPage1.TabIndex = 1
        Me.SSTab_TabPage1.Text = "Memória de Cálculo"
        '
        'Frame1_000
        '
        Me.Frame1_000.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1_000.Controls.Add(Me.txDenomGrupo)
        Me.Frame1_000.Controls.Add(Me.cmdPLst_004)
        Me.Frame1_000.Controls.Add(Me.opTpRel_000)
        Me.Frame1_000.Controls.Add(Me.opTpRel_001)
        Me.Frame1_000.Controls.Add(Me.Label3)
        Me.Frame1_000.Controls.Add(Me.Label6)
        Me.Frame1_000.Controls.Add(Me.Label1)
        Me.Frame1_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame1_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1_000.Location = New System.Drawing.Point(8, 12)
        Me.Frame1_000.Name = "Frame1_000"
        Me.Frame1_000.Size = New System.Drawing.Size(433, 137)
        Me.Frame1_000.TabIndex = 19
        Me.Frame1_000.TabStop = False
        Me.Frame1_000.Text = "Relatório"
        '
        'txDenomGrupo
        '
        Me.txDenomGrupo.Enabled = False
        Me.txDenomGrupo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txDenomGrupo.Location = New System.Drawing.Point(28, 76)
        Me.txDenomGrupo.MaxLength = 50
        Me.txDenomGrupo.Name = "txDenomGrupo"
        Me.txDenomGrupo.Size = New System.Drawing.Size(365, 20)
        Me.txDenomGrupo.TabIndex = 23
        Me.txDenomGrupo.TabStop = False
        Me.txDenomGrupo.Text = " "
        '
        'cmdPLst_004
        '
        Me.cmdPLst_004.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPLst_004.DisabledPicture = CType(resources.GetObject("cmdPLst_004.DisabledPicture"), System.Drawing.Image)
        Me.cmdPLst_004.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPLst_004.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPLst_004.Location = New System.Drawing.Point(396, 77)
        Me.cmdPLst_004.Name = "cmdPLst_004"
        Me.cmdPLst_004.Picture = CType(resources.GetObject("cmdPLst_004.Picture"), System.Drawing.Image)
        Me.cmdPLst_004.Size = New System.Drawing.Size(19, 19)
        Me.cmdPLst_004.TabIndex = 22
        Me.cmdPLst_004.Text = "..."
        Me.cmdPLst_004.UseVisualStyleBackColor = False
        '
        'opTpRel_000
        '
        Me.opTpRel_000.BackColor = System.Drawing.SystemColors.Control
        Me.opTpRel_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opTpRel_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opTpRel_000.Location = New System.Drawing.Point(12, 20)
        Me.opTpRel_000.Name = "opTpRel_000"
        Me.opTpRel_000.Size = New System.Drawing.Size(142, 17)
        Me.opTpRel_000.TabIndex = 21
        Me.opTpRel_000.TabStop = True
        Me.opTpRel_000.Text = "Modelo Simplificado"
        Me.opTpRel_000.UseVisualStyleBackColor = False
        '
        'opTpRel_001
        '
        Me.opTpRel_001.BackColor = System.Drawing.SystemColors.Control
        Me.opTpRel_001.Checked = True
        Me.opTpRel_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opTpRel_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opTpRel_001.Location = New System.Drawing.Point(12, 40)
        Me.opTpRel_001.Name = "opTpRel_001"
        Me.opTpRel_001.Size = New System.Drawing.Size(217, 17)
        Me.opTpRel_001.TabIndex = 20
        Me.opTpRel_001.TabStop = True
        Me.opTpRel_001.Text = "Modelo Baseado em Grupo de Rubricas"
        Me.opTpRel_001.UseVisualStyleBackColor = False
        '
        'Label3
        '
        Me.Label3.Appearance = VB6AppearanceConstants.vbAppearFlat
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.BackStyle = VB6BackStyleConstants.vbTransparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Blue
        Me.Label3.Location = New System.Drawing.Point(8, 104)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(420, 28)
        Me.Label3.TabIndex = 26
        Me.Label3.Text = "A Memória de Cálculo é emitida de acordo com a Folha de Pagamento  correntemente selecionada."
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.BackStyle = VB6BackStyleConstants.vbTransparent
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Blue
        Me.Label6.Location = New System.Drawing.Point(25, 60)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(360, 13)
        Me.Label6.TabIndex = 25
        Me.Label6.Text = "Informe outro grupo de rubricas caso não seja utilizado o grupo padrão (15)"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.BackStyle = VB6BackStyleConstants.vbTransparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Blue
        Me.Label1.Location = New System.Drawing.Point(240, 42)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(94, 13)
        Me.Label1.TabIndex = 24
        Me.Label1.Text = "(Grupo Padrão 15)"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.BackStyle = VB6BackStyleConstants.vbTransparent
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(5, 171)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(27, 13)
        Me.Label7.TabIndex = 6
        Me.Label7.Text = "Filial"
        '
        'f77GeralFerias
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BorderStyle = VBRUN.FormBorderStyleConstants.vbFixedSingle
        Me.ClientSize = New System.Drawing.Size(473, 538)
        Me.Controls.Add(Me.CRTBAR1)
        Me.Controls.Add(Me.Picture1)
        Me.Controls.Add(Me.frDatas)
        Me.Controls.Add(Me.Frame2)
        Me.Controls.Add(Me.cbFilial)
        Me.Controls.Add(Me.CRMATR1)
        Me.Controls.Add(Me.PL1)
        Me.Controls.Add(Me.SSTab)
        Me.Controls.Add(Me.Label7)
        Me.DrawStyle = VBRUN.DrawStyleConstants.vbDash
        Me.HelpContextID = 60205000
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(125, 80)
        Me.MaxButton = False
        Me.MDIChild = True
        Me.Name = "f77GeralFerias"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Emissão Integrada de Documentos de Férias"
        Me.frDatas.ResumeLayout(False)
        Me.frDatas.PerformLayout()
        Me.Frame2.ResumeLayout(False)
        Me.Frame2.PerformLayout()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Picture1.ResumeLayout(False)
        Me.Picture1.PerformLayout()
        CType(Me.CRMATR1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PL1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SSTab, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SSTab.ResumeLayout(False)
        Me.SSTab_TabPage0.ResumeLayout(False)
        Me.Frame9.ResumeLayout(False)
        Me.Frame9.PerformLayout()
        Me.SSTab_TabPage1.ResumeLayout(False)
        Me.Frame1_000.ResumeLayout(False)
        Me.Frame1_000.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
#End Region
End Class
