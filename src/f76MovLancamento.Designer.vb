<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f76MovLancamento
#Region "Windows Form Designer generated code "
    <System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponents()
        AddHandler chkSomaMov.Click, AddressOf chkSomaMov_Click
    End Sub
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub InitializeComponents()
        Me.ObjectIsInitializing = True
        InitializeComponent()
        cmdPlst = New Global.VBLibrary.VB6ControlArray(Of Global.VBLibrary.VB6CommandButton)(New Global.VBLibrary.VB6CommandButton() {cmdPlst_001, cmdPlst_000})
        Me.ObjectIsInitializing = False
    End Sub
    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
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
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Public cmdPlst As Global.VBLibrary.VB6ControlArray(Of Global.VBLibrary.VB6CommandButton)
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f76MovLancamento))
        Me.cmdPlst_001 = New Global.VBLibrary.VB6CommandButton
        Me.Picture1 = New Global.VBLibrary.VB6PictureBox
        Me.lblTitulo = New Global.VBLibrary.VB6Label
        Me.Label20 = New Global.VBLibrary.VB6Label
        Me.PL1 = New CRPLst80.PL
        Me.Grid1 = New Global.VBLibrary.VB6MSFlexGrid
        Me.chkSomaMov = New Global.VBLibrary.VB6CheckBox
        Me.frEdicao = New Global.VBLibrary.VB6Frame
        Me.cmdPlst_000 = New Global.VBLibrary.VB6CommandButton
        Me.txRub = New Global.VBLibrary.VB6TextBox
        Me.txVal = New Global.VBLibrary.VB6TextBox
        Me.cmdGrava = New Global.VBLibrary.VB6CommandButton
        Me.txRef = New Global.VBLibrary.VB6TextBox
        Me.txCodLotac = New Global.VBLibrary.VB6TextBox
        Me.txeDtLanc = New Global.VBLibrary.VB6MaskEdBox
        Me.Label1 = New Global.VBLibrary.VB6Label
        Me.Label2 = New Global.VBLibrary.VB6Label
        Me.Label3 = New Global.VBLibrary.VB6Label
        Me.Label7 = New Global.VBLibrary.VB6Label
        Me.lblLotGps = New Global.VBLibrary.VB6Label
        Me.chkFixDt = New Global.VBLibrary.VB6CheckBox
        Me.txNome = New Global.VBLibrary.VB6TextBox
        Me.txMatric = New Global.VBLibrary.VB6TextBox
        Me.CRTBAR1 = New CRToolBar80.CRTBAR
        Me.Label13 = New Global.VBLibrary.VB6Label
        Me.Label15 = New Global.VBLibrary.VB6Label
        Me.Label5 = New Global.VBLibrary.VB6Label
        Me.Label4 = New Global.VBLibrary.VB6Label
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Picture1.SuspendLayout()
        CType(Me.PL1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frEdicao.SuspendLayout()
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdPlst_001
        '
        Me.cmdPlst_001.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPlst_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPlst_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPlst_001.Location = New System.Drawing.Point(164, 91)
        Me.cmdPlst_001.Name = "cmdPlst_001"
        Me.cmdPlst_001.Picture = CType(resources.GetObject("cmdPlst_001.Picture"), System.Drawing.Image)
        Me.cmdPlst_001.Size = New System.Drawing.Size(24, 22)
        Me.cmdPlst_001.TabIndex = 26
        Me.cmdPlst_001.Text = "..."
        Me.cmdPlst_001.UseVisualStyleBackColor = False
        '
        'Picture1
        '
        Me.Picture1.BackColor = System.Drawing.SystemColors.Window
        Me.Picture1.BorderStyle = Global.VBLibrary.VB6BorderStyleConstants.vb3DInset
        Me.Picture1.Controls.Add(Me.lblTitulo)
        Me.Picture1.Controls.Add(Me.Label20)
        Me.Picture1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Picture1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Picture1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Picture1.Location = New System.Drawing.Point(0, 0)
        Me.Picture1.Name = "Picture1"
        Me.Picture1.Size = New System.Drawing.Size(783, 49)
        Me.Picture1.TabIndex = 22
        '
        'lblTitulo
        '
        Me.lblTitulo.AutoSize = True
        Me.lblTitulo.BackColor = System.Drawing.SystemColors.Control
        Me.lblTitulo.BackStyle = Global.VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.lblTitulo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitulo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTitulo.Location = New System.Drawing.Point(8, 4)
        Me.lblTitulo.Name = "lblTitulo"
        Me.lblTitulo.Size = New System.Drawing.Size(82, 13)
        Me.lblTitulo.TabIndex = 23
        Me.lblTitulo.Text = "Lançamentos"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.SystemColors.Control
        Me.Label20.BackStyle = Global.VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label20.Location = New System.Drawing.Point(36, 24)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(277, 13)
        Me.Label20.TabIndex = 24
        Me.Label20.Text = "Lançamentos existentes para o Colaborador selecionado."
        '
        'PL1
        '
        Me.PL1.BackColor = System.Drawing.SystemColors.Control
        Me.PL1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PL1.InvisibleAtRuntime = True
        Me.PL1.KeyPreview = True
        Me.PL1.Location = New System.Drawing.Point(512, 412)
        Me.PL1.Name = "PL1"
        Me.PL1.Size = New System.Drawing.Size(22, 22)
        Me.PL1.TabIndex = 27
        '
        'Grid1
        '
        Me.Grid1.AllowBigSelection = False
        Me.Grid1.AllowUserResizing = Global.VBLibrary.MSFlexGridLib.AllowUserResizeSettings.flexResizeColumns
        Me.Grid1.Appearance = Global.VBLibrary.MSFlexGridLib.AppearanceSettings.flexFlat
        Me.Grid1.BackColor = System.Drawing.Color.White
        Me.Grid1.BackColorBkg = System.Drawing.Color.Empty
        Me.Grid1.BackColorFixed = System.Drawing.Color.Empty
        Me.Grid1.BackColorSel = System.Drawing.Color.Empty
        Me.Grid1.BorderStyle = Global.VBLibrary.MSFlexGridLib.BorderStyleSettings.flexBorderNone
        Me.Grid1.FixedCols = 0
        Me.Grid1.FocusRect = Global.VBLibrary.MSFlexGridLib.FocusRectSettings.flexFocusNone
        Me.Grid1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Grid1.ForeColorFixed = System.Drawing.Color.Empty
        Me.Grid1.ForeColorSel = System.Drawing.Color.Empty
        Me.Grid1.FormatString = Nothing
        Me.Grid1.GridColor = System.Drawing.Color.Empty
        Me.Grid1.GridColorFixed = System.Drawing.Color.Empty
        Me.Grid1.GridLines = Global.VBLibrary.MSFlexGridLib.GridLineSettings.flexGridNone
        Me.Grid1.GridLinesFixed = Global.VBLibrary.MSFlexGridLib.GridLineSettings.flexGridNone
        Me.Grid1.GridLineWidth = CType(0, Short)
        Me.Grid1.HighLight = Global.VBLibrary.MSFlexGridLib.HighLightSettings.flexHighlightNever
        Me.Grid1.Location = New System.Drawing.Point(8, 188)
        Me.Grid1.Name = "Grid1"
        Me.Grid1.Redraw = False
        Me.Grid1.ScrollBars = Global.VBLibrary.MSFlexGridLib.ScrollBarsSettings.flexScrollBarVertical
        Me.Grid1.SelectionMode = Global.VBLibrary.MSFlexGridLib.SelectionModeSettings.flexSelectionByRow
        Me.Grid1.Size = New System.Drawing.Size(768, 217)
        Me.Grid1.TabIndex = 21
        '
        'chkSomaMov
        '
        Me.chkSomaMov.BackColor = System.Drawing.SystemColors.Control
        Me.chkSomaMov.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSomaMov.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkSomaMov.Location = New System.Drawing.Point(208, 412)
        Me.chkSomaMov.Name = "chkSomaMov"
        Me.chkSomaMov.Size = New System.Drawing.Size(206, 17)
        Me.chkSomaMov.TabIndex = 20
        Me.chkSomaMov.Text = "Substitui lançamento"
        Me.chkSomaMov.UseVisualStyleBackColor = False
        '
        'frEdicao
        '
        Me.frEdicao.BackColor = System.Drawing.SystemColors.Control
        Me.frEdicao.Controls.Add(Me.cmdPlst_000)
        Me.frEdicao.Controls.Add(Me.txRub)
        Me.frEdicao.Controls.Add(Me.txVal)
        Me.frEdicao.Controls.Add(Me.cmdGrava)
        Me.frEdicao.Controls.Add(Me.txRef)
        Me.frEdicao.Controls.Add(Me.txCodLotac)
        Me.frEdicao.Controls.Add(Me.txeDtLanc)
        Me.frEdicao.Controls.Add(Me.Label1)
        Me.frEdicao.Controls.Add(Me.Label2)
        Me.frEdicao.Controls.Add(Me.Label3)
        Me.frEdicao.Controls.Add(Me.Label7)
        Me.frEdicao.Controls.Add(Me.lblLotGps)
        Me.frEdicao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frEdicao.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frEdicao.Location = New System.Drawing.Point(8, 120)
        Me.frEdicao.Name = "frEdicao"
        Me.frEdicao.Size = New System.Drawing.Size(768, 61)
        Me.frEdicao.TabIndex = 14
        Me.frEdicao.TabStop = False
        Me.frEdicao.Text = "Entrada de dados"
        '
        'cmdPlst_000
        '
        Me.cmdPlst_000.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPlst_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPlst_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPlst_000.Location = New System.Drawing.Point(64, 31)
        Me.cmdPlst_000.Name = "cmdPlst_000"
        Me.cmdPlst_000.Picture = CType(resources.GetObject("cmdPlst_000.Picture"), System.Drawing.Image)
        Me.cmdPlst_000.Size = New System.Drawing.Size(24, 22)
        Me.cmdPlst_000.TabIndex = 0
        Me.cmdPlst_000.Text = "..."
        Me.cmdPlst_000.UseVisualStyleBackColor = False
        '
        'txRub
        '
        Me.txRub.BackColor = System.Drawing.Color.White
        Me.txRub.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txRub.Location = New System.Drawing.Point(8, 32)
        Me.txRub.MaxLength = 4
        Me.txRub.Name = "txRub"
        Me.txRub.Size = New System.Drawing.Size(53, 20)
        Me.txRub.TabIndex = 1
        '
        'txVal
        '
        Me.txVal.BackColor = System.Drawing.Color.White
        Me.txVal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txVal.Location = New System.Drawing.Point(256, 33)
        Me.txVal.MaxLength = 15
        Me.txVal.Multiline = True
        Me.txVal.Name = "txVal"
        Me.txVal.Size = New System.Drawing.Size(117, 19)
        Me.txVal.TabIndex = 3
        Me.txVal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cmdGrava
        '
        Me.cmdGrava.BackColor = System.Drawing.SystemColors.Control
        Me.cmdGrava.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdGrava.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdGrava.Location = New System.Drawing.Point(660, 31)
        Me.cmdGrava.Name = "cmdGrava"
        Me.cmdGrava.Size = New System.Drawing.Size(77, 22)
        Me.cmdGrava.TabIndex = 6
        Me.cmdGrava.Text = "&Grava"
        Me.cmdGrava.UseVisualStyleBackColor = False
        '
        'txRef
        '
        Me.txRef.BackColor = System.Drawing.Color.White
        Me.txRef.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txRef.Location = New System.Drawing.Point(112, 32)
        Me.txRef.MaxLength = 12
        Me.txRef.Multiline = True
        Me.txRef.Name = "txRef"
        Me.txRef.Size = New System.Drawing.Size(109, 19)
        Me.txRef.TabIndex = 2
        Me.txRef.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txCodLotac
        '
        Me.txCodLotac.BackColor = System.Drawing.Color.White
        Me.txCodLotac.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txCodLotac.Location = New System.Drawing.Point(508, 33)
        Me.txCodLotac.Name = "txCodLotac"
        Me.txCodLotac.Size = New System.Drawing.Size(121, 20)
        Me.txCodLotac.TabIndex = 5
        '
        'txeDtLanc
        '
        Me.txeDtLanc.AllowPromptAsInput = False
        Me.txeDtLanc.BackColor = System.Drawing.Color.White
        Me.txeDtLanc.ClipMode = Global.VBLibrary.MSMask.ClipModeConstants.mskExcludeLiterals
        Me.txeDtLanc.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txeDtLanc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txeDtLanc.HidePromptOnLeave = True
        Me.txeDtLanc.Location = New System.Drawing.Point(400, 33)
        Me.txeDtLanc.Name = "txeDtLanc"
        Me.txeDtLanc.ResetOnPrompt = False
        Me.txeDtLanc.ResetOnSpace = False
        Me.txeDtLanc.Size = New System.Drawing.Size(85, 20)
        Me.txeDtLanc.TabIndex = 4
        Me.txeDtLanc.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        '
        'Label1
        '
        Me.Label1.Appearance = Global.VBLibrary.VB6AppearanceConstants.vbFlat
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Label1.BackStyle = Global.VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(5, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(44, 13)
        Me.Label1.TabIndex = 19
        Me.Label1.Text = "Rubrica"
        '
        'Label2
        '
        Me.Label2.Appearance = Global.VBLibrary.VB6AppearanceConstants.vbFlat
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.Window
        Me.Label2.BackStyle = Global.VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(109, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(59, 13)
        Me.Label2.TabIndex = 18
        Me.Label2.Text = "Referência"
        '
        'Label3
        '
        Me.Label3.Appearance = Global.VBLibrary.VB6AppearanceConstants.vbFlat
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.SystemColors.Window
        Me.Label3.BackStyle = Global.VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(254, 16)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(31, 13)
        Me.Label3.TabIndex = 17
        Me.Label3.Text = "Valor"
        '
        'Label7
        '
        Me.Label7.Appearance = Global.VBLibrary.VB6AppearanceConstants.vbFlat
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.SystemColors.Window
        Me.Label7.BackStyle = Global.VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label7.Location = New System.Drawing.Point(397, 16)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(92, 13)
        Me.Label7.TabIndex = 16
        Me.Label7.Text = "Data Lançamento"
        '
        'lblLotGps
        '
        Me.lblLotGps.Appearance = Global.VBLibrary.VB6AppearanceConstants.vbFlat
        Me.lblLotGps.AutoSize = True
        Me.lblLotGps.BackColor = System.Drawing.SystemColors.Window
        Me.lblLotGps.BackStyle = Global.VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.lblLotGps.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLotGps.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblLotGps.Location = New System.Drawing.Point(505, 16)
        Me.lblLotGps.Name = "lblLotGps"
        Me.lblLotGps.Size = New System.Drawing.Size(46, 13)
        Me.lblLotGps.TabIndex = 15
        Me.lblLotGps.Text = "Lotação"
        '
        'chkFixDt
        '
        Me.chkFixDt.BackColor = System.Drawing.SystemColors.Control
        Me.chkFixDt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkFixDt.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkFixDt.Location = New System.Drawing.Point(8, 412)
        Me.chkFixDt.Name = "chkFixDt"
        Me.chkFixDt.Size = New System.Drawing.Size(186, 17)
        Me.chkFixDt.TabIndex = 13
        Me.chkFixDt.Text = "Fixa a data de lançamento"
        Me.chkFixDt.UseVisualStyleBackColor = False
        '
        'txNome
        '
        Me.txNome.Enabled = False
        Me.txNome.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txNome.Location = New System.Drawing.Point(256, 92)
        Me.txNome.Name = "txNome"
        Me.txNome.Size = New System.Drawing.Size(520, 20)
        Me.txNome.TabIndex = 8
        Me.txNome.TabStop = False
        '
        'txMatric
        '
        Me.txMatric.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txMatric.Location = New System.Drawing.Point(64, 92)
        Me.txMatric.MaxLength = 10
        Me.txMatric.Name = "txMatric"
        Me.txMatric.Size = New System.Drawing.Size(97, 20)
        Me.txMatric.TabIndex = 7
        Me.txMatric.TabStop = False
        '
        'CRTBAR1
        '
        Me.CRTBAR1.Align = Global.VBLibrary.VBRUN.AlignConstants.vbAlignTop
        Me.CRTBAR1.BackColor = System.Drawing.SystemColors.Control
        Me.CRTBAR1.Dock = System.Windows.Forms.DockStyle.Top
        Me.CRTBAR1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CRTBAR1.Location = New System.Drawing.Point(0, 49)
        Me.CRTBAR1.Name = "CRTBAR1"
        Me.CRTBAR1.Size = New System.Drawing.Size(783, 39)
        Me.CRTBAR1.TabIndex = 25
        '
        'Label13
        '
        Me.Label13.Appearance = Global.VBLibrary.VB6AppearanceConstants.vbFlat
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.SystemColors.Window
        Me.Label13.BackStyle = Global.VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label13.Location = New System.Drawing.Point(553, 412)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(162, 13)
        Me.Label13.TabIndex = 12
        Me.Label13.Text = "Tratam. da Referência em horas:"
        '
        'Label15
        '
        Me.Label15.Appearance = Global.VBLibrary.VB6AppearanceConstants.vbFlat
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.SystemColors.Window
        Me.Label15.BackStyle = Global.VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Blue
        Me.Label15.Location = New System.Drawing.Point(719, 412)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(61, 13)
        Me.Label15.TabIndex = 11
        Me.Label15.Text = "Centesimos"
        '
        'Label5
        '
        Me.Label5.Appearance = Global.VBLibrary.VB6AppearanceConstants.vbFlat
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.SystemColors.Window
        Me.Label5.BackStyle = Global.VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label5.Location = New System.Drawing.Point(215, 95)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(38, 13)
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "Nome "
        '
        'Label4
        '
        Me.Label4.Appearance = Global.VBLibrary.VB6AppearanceConstants.vbFlat
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.SystemColors.Window
        Me.Label4.BackStyle = Global.VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label4.Location = New System.Drawing.Point(9, 95)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(52, 13)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "Matrícula"
        '
        'f76MovLancamento
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BorderStyle = Global.VBLibrary.VBRUN.FormBorderStyleConstants.FixedSingle
        Me.ClientSize = New System.Drawing.Size(783, 431)
        Me.Controls.Add(Me.CRTBAR1)
        Me.Controls.Add(Me.Picture1)
        Me.Controls.Add(Me.cmdPlst_001)
        Me.Controls.Add(Me.PL1)
        Me.Controls.Add(Me.Grid1)
        Me.Controls.Add(Me.chkSomaMov)
        Me.Controls.Add(Me.frEdicao)
        Me.Controls.Add(Me.chkFixDt)
        Me.Controls.Add(Me.txNome)
        Me.Controls.Add(Me.txMatric)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.HelpContextID = 60202210
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(21, 81)
        Me.MaxButton = False
        Me.MDIChild = True
        Me.Name = "f76MovLancamento"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Movimentos"
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Picture1.ResumeLayout(False)
        Me.Picture1.PerformLayout()
        CType(Me.PL1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frEdicao.ResumeLayout(False)
        Me.frEdicao.PerformLayout()
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents cmdPlst_001 As Global.VBLibrary.VB6CommandButton
    Public WithEvents Picture1 As Global.VBLibrary.VB6PictureBox
    Public WithEvents Label20 As Global.VBLibrary.VB6Label
    Public WithEvents lblTitulo As Global.VBLibrary.VB6Label
    Public WithEvents PL1 As CRPLst80.PL
    Public WithEvents Grid1 As Global.VBLibrary.VB6MSFlexGrid
    Public WithEvents chkSomaMov As Global.VBLibrary.VB6CheckBox
    Public WithEvents frEdicao As Global.VBLibrary.VB6Frame
    Public WithEvents cmdPlst_000 As Global.VBLibrary.VB6CommandButton
    Public WithEvents txRub As Global.VBLibrary.VB6TextBox
    Public WithEvents txVal As Global.VBLibrary.VB6TextBox
    Public WithEvents cmdGrava As Global.VBLibrary.VB6CommandButton
    Public WithEvents txRef As Global.VBLibrary.VB6TextBox
    Public WithEvents txCodLotac As Global.VBLibrary.VB6TextBox
    Public WithEvents txeDtLanc As Global.VBLibrary.VB6MaskEdBox
    Public WithEvents Label1 As Global.VBLibrary.VB6Label
    Public WithEvents Label2 As Global.VBLibrary.VB6Label
    Public WithEvents Label3 As Global.VBLibrary.VB6Label
    Public WithEvents Label7 As Global.VBLibrary.VB6Label
    Public WithEvents lblLotGps As Global.VBLibrary.VB6Label
    Public WithEvents chkFixDt As Global.VBLibrary.VB6CheckBox
    Public WithEvents txNome As Global.VBLibrary.VB6TextBox
    Public WithEvents txMatric As Global.VBLibrary.VB6TextBox
    Public WithEvents CRTBAR1 As CRToolBar80.CRTBAR
    Public WithEvents Label13 As Global.VBLibrary.VB6Label
    Public WithEvents Label15 As Global.VBLibrary.VB6Label
    Public WithEvents Label5 As Global.VBLibrary.VB6Label
    Public WithEvents Label4 As Global.VBLibrary.VB6Label
#End Region
End Class
