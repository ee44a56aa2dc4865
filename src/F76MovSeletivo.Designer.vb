<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class f76MovSeletivo
#Region "Windows Form Designer generated code "
    'Overrides Dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> Protected Overrides Sub Dispose(ByVal disposing As Boolean)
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
    Public chkCmp As VBLibrary.VB6ControlArray(Of VBLibrary.VB6CheckBox)
    Public cmdPlst As VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)
    Public WithEvents CRDater1 As CRDater80.CRDater
    Public WithEvents frMovFuturo As VBLibrary.VB6Frame
    Public WithEvents chkMovFuturo As VBLibrary.VB6CheckBox
    Public WithEvents Frame1 As VBLibrary.VB6Frame
    Public WithEvents chkSomaMov As VBLibrary.VB6CheckBox
    Public WithEvents Label7 As VBLibrary.VB6Label
    Public WithEvents lblCentesimos As VBLibrary.VB6Label
    Public WithEvents PL1 As CRPLst80.PL
    Public WithEvents CRMATR1 As CRSelMat80.CRMATR
    Public WithEvents grLanc As VBLibrary.VB6MSFlexGrid
    Public WithEvents grBases As VBLibrary.VB6MSFlexGrid
    Public WithEvents txCodLotac As VBLibrary.VB6TextBox
    Public WithEvents txCodRub As VBLibrary.VB6TextBox
    Public WithEvents txRef As VBLibrary.VB6TextBox
    Public WithEvents txVal As VBLibrary.VB6TextBox
    Public WithEvents chkCmp_003 As VBLibrary.VB6CheckBox
    Public WithEvents chkCmp_002 As VBLibrary.VB6CheckBox
    Public WithEvents chkCmp_001 As VBLibrary.VB6CheckBox
    Public WithEvents cmdPlst_000 As VBLibrary.VB6CommandButton
    Public WithEvents cmdPlst_001 As VBLibrary.VB6CommandButton
    Public WithEvents chkCmp_004 As VBLibrary.VB6CheckBox
    Public WithEvents chkCmp_005 As VBLibrary.VB6CheckBox
    Public WithEvents txNroVzs As VBLibrary.VB6TextBox
    Public WithEvents chkCmp_006 As VBLibrary.VB6CheckBox
    Public WithEvents stBar As VBLibrary.VB6StatusBar
    Public WithEvents Picture1 As VBLibrary.VB6PictureBox
    Public WithEvents Label20 As VBLibrary.VB6Label
    Public WithEvents Label22 As VBLibrary.VB6Label
    Public WithEvents txeDtLanc As VBLibrary.VB6MaskEdBox
    Public WithEvents CRTBAR1 As CRToolBar80.CRTBAR
    Public WithEvents chkCmp_000 As VBLibrary.VB6CheckBox
    Public WithEvents lblCompetencia As VBLibrary.VB6Label
    Public WithEvents Label8 As VBLibrary.VB6Label
    Public WithEvents lblRubrica As VBLibrary.VB6Label
    Public WithEvents lblLotacao As VBLibrary.VB6Label
    Public WithEvents Label4 As VBLibrary.VB6Label
    Public WithEvents Line1 As VBLibrary.VB6Line
    Public WithEvents Label2 As VBLibrary.VB6Label
    Public WithEvents Label1 As VBLibrary.VB6Label
    Public WithEvents Label3 As VBLibrary.VB6Label
    Public WithEvents Label11 As VBLibrary.VB6Label
    Public WithEvents Label14 As VBLibrary.VB6Label
    Public WithEvents Label5 As VBLibrary.VB6Label
    Public WithEvents Label6 As VBLibrary.VB6Label
    Public WithEvents Label9 As VBLibrary.VB6Label
    Public WithEvents Label18 As VBLibrary.VB6Label
    Public WithEvents stBar_Control As System.Windows.Forms.StatusStrip
    Public WithEvents stBar_Panel1 As System.Windows.Forms.ToolStripStatusLabel
    Public WithEvents stBar_Panel2 As System.Windows.Forms.ToolStripStatusLabel
    Public WithEvents stBar_Panel3 As System.Windows.Forms.ToolStripStatusLabel
    Public WithEvents stBar_Panel4 As System.Windows.Forms.ToolStripStatusLabel
    Public WithEvents stBar_Panel5 As System.Windows.Forms.ToolStripStatusLabel
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f76MovSeletivo))
        Me.CRDater1 = New CRDater80.CRDater
        Me.frMovFuturo = New VBLibrary.VB6Frame
        Me.chkMovFuturo = New VBLibrary.VB6CheckBox
        Me.Frame1 = New VBLibrary.VB6Frame
        Me.chkSomaMov = New VBLibrary.VB6CheckBox
        Me.Label7 = New VBLibrary.VB6Label
        Me.lblCentesimos = New VBLibrary.VB6Label
        Me.PL1 = New CRPLst80.PL
        Me.CRMATR1 = New CRSelMat80.CRMATR
        Me.grLanc = New VBLibrary.VB6MSFlexGrid
        Me.grBases = New VBLibrary.VB6MSFlexGrid
        Me.txCodLotac = New VBLibrary.VB6TextBox
        Me.txCodRub = New VBLibrary.VB6TextBox
        Me.txRef = New VBLibrary.VB6TextBox
        Me.txVal = New VBLibrary.VB6TextBox
        Me.chkCmp_003 = New VBLibrary.VB6CheckBox
        Me.chkCmp_002 = New VBLibrary.VB6CheckBox
        Me.chkCmp_001 = New VBLibrary.VB6CheckBox
        Me.cmdPlst_000 = New VBLibrary.VB6CommandButton
        Me.cmdPlst_001 = New VBLibrary.VB6CommandButton
        Me.chkCmp_004 = New VBLibrary.VB6CheckBox
        Me.chkCmp_005 = New VBLibrary.VB6CheckBox
        Me.txNroVzs = New VBLibrary.VB6TextBox
        Me.chkCmp_006 = New VBLibrary.VB6CheckBox
        Me.stBar = New VBLibrary.VB6StatusBar
        Me.stBar_Control = New System.Windows.Forms.StatusStrip
        Me.stBar_Panel1 = New System.Windows.Forms.ToolStripStatusLabel
        Me.stBar_Panel2 = New System.Windows.Forms.ToolStripStatusLabel
        Me.stBar_Panel3 = New System.Windows.Forms.ToolStripStatusLabel
        Me.stBar_Panel4 = New System.Windows.Forms.ToolStripStatusLabel
        Me.stBar_Panel5 = New System.Windows.Forms.ToolStripStatusLabel
        Me.Picture1 = New VBLibrary.VB6PictureBox
        Me.Label22 = New VBLibrary.VB6Label
        Me.Label20 = New VBLibrary.VB6Label
        Me.txeDtLanc = New VBLibrary.VB6MaskEdBox
        Me.CRTBAR1 = New CRToolBar80.CRTBAR
        Me.chkCmp_000 = New VBLibrary.VB6CheckBox
        Me.lblCompetencia = New VBLibrary.VB6Label
        Me.Label8 = New VBLibrary.VB6Label
        Me.lblRubrica = New VBLibrary.VB6Label
        Me.lblLotacao = New VBLibrary.VB6Label
        Me.Label4 = New VBLibrary.VB6Label
        Me.Line1 = New VBLibrary.VB6Line
        Me.Label2 = New VBLibrary.VB6Label
        Me.Label1 = New VBLibrary.VB6Label
        Me.Label3 = New VBLibrary.VB6Label
        Me.Label11 = New VBLibrary.VB6Label
        Me.Label14 = New VBLibrary.VB6Label
        Me.Label5 = New VBLibrary.VB6Label
        Me.Label6 = New VBLibrary.VB6Label
        Me.Label9 = New VBLibrary.VB6Label
        Me.Label18 = New VBLibrary.VB6Label
        CType(Me.CRDater1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frMovFuturo.SuspendLayout()
        Me.Frame1.SuspendLayout()
        CType(Me.PL1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CRMATR1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grLanc, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grBases, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.stBar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.stBar_Control.SuspendLayout()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Picture1.SuspendLayout()
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Line1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CRDater1
        '
        Me.CRDater1.BackColor = System.Drawing.SystemColors.Control
        Me.CRDater1.BackgroundImage = CType(resources.GetObject("CRDater1.BackgroundImage"), System.Drawing.Image)
        Me.CRDater1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CRDater1.Location = New System.Drawing.Point(247, 218)
        Me.CRDater1.Name = "CRDater1"
        Me.CRDater1.Size = New System.Drawing.Size(19, 19)
        Me.CRDater1.TabIndex = 42
        '
        'frMovFuturo
        '
        Me.frMovFuturo.BackColor = System.Drawing.SystemColors.Control
        Me.frMovFuturo.Controls.Add(Me.chkMovFuturo)
        Me.frMovFuturo.Enabled = False
        Me.frMovFuturo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frMovFuturo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frMovFuturo.Location = New System.Drawing.Point(665, 104)
        Me.frMovFuturo.Name = "frMovFuturo"
        Me.frMovFuturo.Size = New System.Drawing.Size(213, 36)
        Me.frMovFuturo.TabIndex = 39
        Me.frMovFuturo.TabStop = False
        '
        'chkMovFuturo
        '
        Me.chkMovFuturo.BackColor = System.Drawing.SystemColors.Control
        Me.chkMovFuturo.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkMovFuturo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkMovFuturo.Location = New System.Drawing.Point(16, 10)
        Me.chkMovFuturo.Name = "chkMovFuturo"
        Me.chkMovFuturo.Size = New System.Drawing.Size(181, 22)
        Me.chkMovFuturo.TabIndex = 40
        Me.chkMovFuturo.Text = "Movimento Futuro"
        Me.chkMovFuturo.UseVisualStyleBackColor = False
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.chkSomaMov)
        Me.Frame1.Controls.Add(Me.Label7)
        Me.Frame1.Controls.Add(Me.lblCentesimos)
        Me.Frame1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(12, 336)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Size = New System.Drawing.Size(341, 37)
        Me.Frame1.TabIndex = 35
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "Tratamento da Referência em Horas"
        '
        'chkSomaMov
        '
        Me.chkSomaMov.BackColor = System.Drawing.SystemColors.Control
        Me.chkSomaMov.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSomaMov.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkSomaMov.Location = New System.Drawing.Point(152, 16)
        Me.chkSomaMov.Name = "chkSomaMov"
        Me.chkSomaMov.Size = New System.Drawing.Size(184, 16)
        Me.chkSomaMov.TabIndex = 37
        Me.chkSomaMov.Text = "Substitui lançamento"
        Me.chkSomaMov.UseVisualStyleBackColor = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(12, 17)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(45, 13)
        Me.Label7.TabIndex = 38
        Me.Label7.Text = "Formato"
        '
        'lblCentesimos
        '
        Me.lblCentesimos.Appearance = CType(0, Short)
        Me.lblCentesimos.AutoSize = True
        Me.lblCentesimos.BackColor = System.Drawing.SystemColors.Window
        Me.lblCentesimos.BackStyle = CType(0, Short)
        Me.lblCentesimos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCentesimos.ForeColor = System.Drawing.Color.Blue
        Me.lblCentesimos.Location = New System.Drawing.Point(64, 17)
        Me.lblCentesimos.Name = "lblCentesimos"
        Me.lblCentesimos.Size = New System.Drawing.Size(61, 13)
        Me.lblCentesimos.TabIndex = 36
        Me.lblCentesimos.Text = "Centesimos"
        '
        'PL1
        '
        Me.PL1.BackColor = System.Drawing.SystemColors.Control
        Me.PL1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PL1.InvisibleAtRuntime = True
        Me.PL1.KeyPreview = True
        Me.PL1.Location = New System.Drawing.Point(572, 112)
        Me.PL1.Name = "PL1"
        Me.PL1.Size = New System.Drawing.Size(22, 22)
        Me.PL1.TabIndex = 43
        '
        'CRMATR1
        '
        Me.CRMATR1.BackColor = System.Drawing.SystemColors.Control
        Me.CRMATR1.BackStyle = CType(0, Short)
        Me.CRMATR1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CRMATR1.Location = New System.Drawing.Point(44, 136)
        Me.CRMATR1.MaximumSize = New System.Drawing.Size(694, 98)
        Me.CRMATR1.MinimumSize = New System.Drawing.Size(414, 76)
        Me.CRMATR1.Name = "CRMATR1"
        Me.CRMATR1.ScaleMode = CType(3, Short)
        Me.CRMATR1.Size = New System.Drawing.Size(566, 76)
        Me.CRMATR1.TabIndex = 0
        '
        'grLanc
        '
        Me.grLanc.AllowBigSelection = False
        Me.grLanc.AllowUserResizing = CType(1, Short)
        Me.grLanc.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.grLanc.Appearance = CType(0, Short)
        Me.grLanc.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.grLanc.BackColorBkg = System.Drawing.Color.Empty
        Me.grLanc.BackColorFixed = System.Drawing.Color.Empty
        Me.grLanc.BackColorSel = System.Drawing.Color.Yellow
        Me.grLanc.BorderStyle = CType(0, Short)
        Me.grLanc.FixedCols = 0
        Me.grLanc.FocusRect = CType(0, Short)
        Me.grLanc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grLanc.ForeColorFixed = System.Drawing.Color.Empty
        Me.grLanc.ForeColorSel = System.Drawing.Color.Red
        Me.grLanc.FormatString = Nothing
        Me.grLanc.GridColor = System.Drawing.Color.Empty
        Me.grLanc.GridColorFixed = System.Drawing.Color.Empty
        Me.grLanc.GridLines = CType(0, Short)
        Me.grLanc.GridLinesFixed = CType(0, Short)
        Me.grLanc.GridLineWidth = CType(0, Short)
        Me.grLanc.HighLight = CType(0, Short)
        Me.grLanc.Location = New System.Drawing.Point(12, 396)
        Me.grLanc.Name = "grLanc"
        Me.grLanc.Redraw = False
        Me.grLanc.SelectionMode = CType(1, Short)
        Me.grLanc.Size = New System.Drawing.Size(983, 188)
        Me.grLanc.TabIndex = 31
        '
        'grBases
        '
        Me.grBases.AllowBigSelection = False
        Me.grBases.AllowUserResizing = CType(1, Short)
        Me.grBases.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grBases.Appearance = CType(0, Short)
        Me.grBases.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.grBases.BackColorBkg = System.Drawing.Color.Empty
        Me.grBases.BackColorFixed = System.Drawing.Color.Empty
        Me.grBases.BackColorSel = System.Drawing.SystemColors.Window
        Me.grBases.BorderStyle = CType(0, Short)
        Me.grBases.FixedCols = 0
        Me.grBases.FocusRect = CType(0, Short)
        Me.grBases.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grBases.ForeColorFixed = System.Drawing.Color.Empty
        Me.grBases.ForeColorSel = System.Drawing.Color.Empty
        Me.grBases.FormatString = Nothing
        Me.grBases.GridColor = System.Drawing.Color.Empty
        Me.grBases.GridColorFixed = System.Drawing.Color.Empty
        Me.grBases.GridLines = CType(0, Short)
        Me.grBases.GridLinesFixed = CType(0, Short)
        Me.grBases.GridLineWidth = CType(0, Short)
        Me.grBases.HighLight = CType(0, Short)
        Me.grBases.Location = New System.Drawing.Point(616, 160)
        Me.grBases.Name = "grBases"
        Me.grBases.Redraw = False
        Me.grBases.ScrollBars = CType(2, Short)
        Me.grBases.SelectionMode = CType(1, Short)
        Me.grBases.Size = New System.Drawing.Size(378, 209)
        Me.grBases.TabIndex = 30
        Me.grBases.TabStop = False
        '
        'txCodLotac
        '
        Me.txCodLotac.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txCodLotac.Location = New System.Drawing.Point(93, 240)
        Me.txCodLotac.Name = "txCodLotac"
        Me.txCodLotac.Size = New System.Drawing.Size(149, 20)
        Me.txCodLotac.TabIndex = 18
        '
        'txCodRub
        '
        Me.txCodRub.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txCodRub.Location = New System.Drawing.Point(173, 264)
        Me.txCodRub.MaxLength = 4
        Me.txCodRub.Name = "txCodRub"
        Me.txCodRub.Size = New System.Drawing.Size(69, 20)
        Me.txCodRub.TabIndex = 17
        '
        'txRef
        '
        Me.txRef.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txRef.Location = New System.Drawing.Point(173, 288)
        Me.txRef.Multiline = True
        Me.txRef.Name = "txRef"
        Me.txRef.Size = New System.Drawing.Size(121, 19)
        Me.txRef.TabIndex = 3
        Me.txRef.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txVal
        '
        Me.txVal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txVal.Location = New System.Drawing.Point(384, 288)
        Me.txVal.Multiline = True
        Me.txVal.Name = "txVal"
        Me.txVal.Size = New System.Drawing.Size(117, 19)
        Me.txVal.TabIndex = 4
        Me.txVal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'chkCmp_003
        '
        Me.chkCmp_003.BackColor = System.Drawing.SystemColors.Control
        Me.chkCmp_003.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkCmp_003.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkCmp_003.Location = New System.Drawing.Point(28, 264)
        Me.chkCmp_003.Name = "chkCmp_003"
        Me.chkCmp_003.Size = New System.Drawing.Size(139, 15)
        Me.chkCmp_003.TabIndex = 9
        Me.chkCmp_003.Text = "Rubrica"
        Me.chkCmp_003.UseVisualStyleBackColor = False
        '
        'chkCmp_002
        '
        Me.chkCmp_002.BackColor = System.Drawing.SystemColors.Control
        Me.chkCmp_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkCmp_002.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkCmp_002.Location = New System.Drawing.Point(28, 240)
        Me.chkCmp_002.Name = "chkCmp_002"
        Me.chkCmp_002.Size = New System.Drawing.Size(66, 17)
        Me.chkCmp_002.TabIndex = 8
        Me.chkCmp_002.Text = "Lotação"
        Me.chkCmp_002.UseVisualStyleBackColor = False
        '
        'chkCmp_001
        '
        Me.chkCmp_001.BackColor = System.Drawing.SystemColors.Control
        Me.chkCmp_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkCmp_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkCmp_001.Location = New System.Drawing.Point(28, 216)
        Me.chkCmp_001.Name = "chkCmp_001"
        Me.chkCmp_001.Size = New System.Drawing.Size(127, 17)
        Me.chkCmp_001.TabIndex = 7
        Me.chkCmp_001.Text = "Data de Lançamento"
        Me.chkCmp_001.UseVisualStyleBackColor = False
        '
        'cmdPlst_000
        '
        Me.cmdPlst_000.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPlst_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPlst_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPlst_000.Location = New System.Drawing.Point(245, 239)
        Me.cmdPlst_000.Name = "cmdPlst_000"
        Me.cmdPlst_000.Picture = CType(resources.GetObject("cmdPlst_000.Picture"), System.Drawing.Image)
        Me.cmdPlst_000.Size = New System.Drawing.Size(24, 22)
        Me.cmdPlst_000.TabIndex = 1
        Me.cmdPlst_000.Text = "..."
        Me.cmdPlst_000.UseVisualStyleBackColor = False
        '
        'cmdPlst_001
        '
        Me.cmdPlst_001.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPlst_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPlst_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPlst_001.Location = New System.Drawing.Point(245, 263)
        Me.cmdPlst_001.Name = "cmdPlst_001"
        Me.cmdPlst_001.Picture = CType(resources.GetObject("cmdPlst_001.Picture"), System.Drawing.Image)
        Me.cmdPlst_001.Size = New System.Drawing.Size(24, 22)
        Me.cmdPlst_001.TabIndex = 2
        Me.cmdPlst_001.Text = "..."
        Me.cmdPlst_001.UseVisualStyleBackColor = False
        '
        'chkCmp_004
        '
        Me.chkCmp_004.BackColor = System.Drawing.SystemColors.Control
        Me.chkCmp_004.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkCmp_004.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkCmp_004.Location = New System.Drawing.Point(28, 288)
        Me.chkCmp_004.Name = "chkCmp_004"
        Me.chkCmp_004.Size = New System.Drawing.Size(100, 15)
        Me.chkCmp_004.TabIndex = 10
        Me.chkCmp_004.Text = "Referência"
        Me.chkCmp_004.UseVisualStyleBackColor = False
        '
        'chkCmp_005
        '
        Me.chkCmp_005.BackColor = System.Drawing.SystemColors.Control
        Me.chkCmp_005.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkCmp_005.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkCmp_005.Location = New System.Drawing.Point(324, 292)
        Me.chkCmp_005.Name = "chkCmp_005"
        Me.chkCmp_005.Size = New System.Drawing.Size(58, 16)
        Me.chkCmp_005.TabIndex = 16
        Me.chkCmp_005.Text = "Valor"
        Me.chkCmp_005.UseVisualStyleBackColor = False
        '
        'txNroVzs
        '
        Me.txNroVzs.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txNroVzs.Location = New System.Drawing.Point(173, 312)
        Me.txNroVzs.MaxLength = 2
        Me.txNroVzs.Multiline = True
        Me.txNroVzs.Name = "txNroVzs"
        Me.txNroVzs.Size = New System.Drawing.Size(29, 19)
        Me.txNroVzs.TabIndex = 5
        Me.txNroVzs.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'chkCmp_006
        '
        Me.chkCmp_006.BackColor = System.Drawing.SystemColors.Control
        Me.chkCmp_006.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkCmp_006.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkCmp_006.Location = New System.Drawing.Point(28, 312)
        Me.chkCmp_006.Name = "chkCmp_006"
        Me.chkCmp_006.Size = New System.Drawing.Size(90, 16)
        Me.chkCmp_006.TabIndex = 11
        Me.chkCmp_006.Text = "Nro. Vezes"
        Me.chkCmp_006.UseVisualStyleBackColor = False
        '
        'stBar
        '
        Me.stBar.Location = New System.Drawing.Point(0, 88)
        Me.stBar.Name = "stBar"
        Me.stBar.Size = New System.Drawing.Size(2, 2)
        Me.stBar.StatusStrip = Me.stBar_Control
        '
        'stBar_Control
        '
        Me.stBar_Control.BackColor = System.Drawing.SystemColors.Control
        Me.stBar_Control.Dock = System.Windows.Forms.DockStyle.None
        Me.stBar_Control.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.stBar_Control.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.stBar_Panel1, Me.stBar_Panel2, Me.stBar_Panel3, Me.stBar_Panel4, Me.stBar_Panel5})
        Me.stBar_Control.Location = New System.Drawing.Point(0, 88)
        Me.stBar_Control.Name = "stBar_Control"
        Me.stBar_Control.ShowItemToolTips = True
        Me.stBar_Control.Size = New System.Drawing.Size(507, 22)
        Me.stBar_Control.TabIndex = 15
        '
        'stBar_Panel1
        '
        Me.stBar_Panel1.AutoSize = False
        Me.stBar_Panel1.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.All
        Me.stBar_Panel1.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me.stBar_Panel1.DoubleClickEnabled = True
        Me.stBar_Panel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.stBar_Panel1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.stBar_Panel1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.stBar_Panel1.Name = "stBar_Panel1"
        Me.stBar_Panel1.Size = New System.Drawing.Size(98, 17)
        Me.stBar_Panel1.Tag = "MinWidth" & Global.Microsoft.VisualBasic.ChrW(13) & "900" & Global.Microsoft.VisualBasic.ChrW(10)
        Me.stBar_Panel1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.stBar_Panel1.ToolTipText = "Competência"
        '
        'stBar_Panel2
        '
        Me.stBar_Panel2.AutoSize = False
        Me.stBar_Panel2.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.All
        Me.stBar_Panel2.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me.stBar_Panel2.DoubleClickEnabled = True
        Me.stBar_Panel2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.stBar_Panel2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.stBar_Panel2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.stBar_Panel2.Name = "stBar_Panel2"
        Me.stBar_Panel2.Size = New System.Drawing.Size(98, 17)
        Me.stBar_Panel2.Tag = "MinWidth" & Global.Microsoft.VisualBasic.ChrW(13) & "900" & Global.Microsoft.VisualBasic.ChrW(10)
        Me.stBar_Panel2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.stBar_Panel2.ToolTipText = "Código da Folha selecionada"
        '
        'stBar_Panel3
        '
        Me.stBar_Panel3.AutoSize = False
        Me.stBar_Panel3.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.All
        Me.stBar_Panel3.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me.stBar_Panel3.DoubleClickEnabled = True
        Me.stBar_Panel3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.stBar_Panel3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.stBar_Panel3.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.stBar_Panel3.Name = "stBar_Panel3"
        Me.stBar_Panel3.Size = New System.Drawing.Size(98, 17)
        Me.stBar_Panel3.Tag = "AutoSize" & Global.Microsoft.VisualBasic.ChrW(13) & "1" & Global.Microsoft.VisualBasic.ChrW(10) & "MinWidth" & Global.Microsoft.VisualBasic.ChrW(13) & "900" & Global.Microsoft.VisualBasic.ChrW(10)
        Me.stBar_Panel3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.stBar_Panel3.ToolTipText = "Nome da Folha selecionada"
        '
        'stBar_Panel4
        '
        Me.stBar_Panel4.AutoSize = False
        Me.stBar_Panel4.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.All
        Me.stBar_Panel4.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me.stBar_Panel4.DoubleClickEnabled = True
        Me.stBar_Panel4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.stBar_Panel4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.stBar_Panel4.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.stBar_Panel4.Name = "stBar_Panel4"
        Me.stBar_Panel4.Size = New System.Drawing.Size(98, 17)
        Me.stBar_Panel4.Tag = "MinWidth" & Global.Microsoft.VisualBasic.ChrW(13) & "1115" & Global.Microsoft.VisualBasic.ChrW(10)
        Me.stBar_Panel4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.stBar_Panel4.ToolTipText = "Data de início de vigência"
        '
        'stBar_Panel5
        '
        Me.stBar_Panel5.AutoSize = False
        Me.stBar_Panel5.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.All
        Me.stBar_Panel5.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me.stBar_Panel5.DoubleClickEnabled = True
        Me.stBar_Panel5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.stBar_Panel5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.stBar_Panel5.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.stBar_Panel5.Name = "stBar_Panel5"
        Me.stBar_Panel5.Size = New System.Drawing.Size(98, 17)
        Me.stBar_Panel5.Tag = "MinWidth" & Global.Microsoft.VisualBasic.ChrW(13) & "1115" & Global.Microsoft.VisualBasic.ChrW(10)
        Me.stBar_Panel5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.stBar_Panel5.ToolTipText = "Data de início de vigência"
        '
        'Picture1
        '
        Me.Picture1.BackColor = System.Drawing.SystemColors.Window
        Me.Picture1.BorderStyle = CType(1, Short)
        Me.Picture1.Controls.Add(Me.Label22)
        Me.Picture1.Controls.Add(Me.Label20)
        Me.Picture1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Picture1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Picture1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Picture1.Location = New System.Drawing.Point(0, 0)
        Me.Picture1.Name = "Picture1"
        Me.Picture1.Size = New System.Drawing.Size(1003, 49)
        Me.Picture1.TabIndex = 12
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.BackColor = System.Drawing.SystemColors.Control
        Me.Label22.BackStyle = CType(0, Short)
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label22.Location = New System.Drawing.Point(8, 4)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(192, 13)
        Me.Label22.TabIndex = 13
        Me.Label22.Text = "Entrada de Movimento - Seletiva"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.SystemColors.Control
        Me.Label20.BackStyle = CType(0, Short)
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label20.Location = New System.Drawing.Point(36, 24)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(560, 13)
        Me.Label20.TabIndex = 14
        Me.Label20.Text = "Entrada dos lançamentos para a folha correntemente selecionada ou para folhas fut" & _
            "uras. Mostra os valores lançados."
        '
        'txeDtLanc
        '
        Me.txeDtLanc.ClipMode = CType(1, Short)
        Me.txeDtLanc.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txeDtLanc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txeDtLanc.HidePromptOnLeave = True
        Me.txeDtLanc.Location = New System.Drawing.Point(161, 216)
        Me.txeDtLanc.Mask = "##/##/####"
        Me.txeDtLanc.Name = "txeDtLanc"
        Me.txeDtLanc.ResetOnPrompt = False
        Me.txeDtLanc.ResetOnSpace = False
        Me.txeDtLanc.Size = New System.Drawing.Size(81, 20)
        Me.txeDtLanc.TabIndex = 19
        Me.txeDtLanc.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'CRTBAR1
        '
        Me.CRTBAR1.Align = CType(1, Short)
        Me.CRTBAR1.BackColor = System.Drawing.SystemColors.Control
        Me.CRTBAR1.Dock = System.Windows.Forms.DockStyle.Top
        Me.CRTBAR1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CRTBAR1.Location = New System.Drawing.Point(0, 49)
        Me.CRTBAR1.Name = "CRTBAR1"
        Me.CRTBAR1.Size = New System.Drawing.Size(1003, 39)
        Me.CRTBAR1.TabIndex = 28
        '
        'chkCmp_000
        '
        Me.chkCmp_000.BackColor = System.Drawing.SystemColors.Control
        Me.chkCmp_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkCmp_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkCmp_000.Location = New System.Drawing.Point(28, 144)
        Me.chkCmp_000.Name = "chkCmp_000"
        Me.chkCmp_000.Size = New System.Drawing.Size(17, 17)
        Me.chkCmp_000.TabIndex = 6
        Me.chkCmp_000.UseVisualStyleBackColor = False
        '
        'lblCompetencia
        '
        Me.lblCompetencia.Appearance = CType(0, Short)
        Me.lblCompetencia.AutoSize = True
        Me.lblCompetencia.BackColor = System.Drawing.SystemColors.Window
        Me.lblCompetencia.BackStyle = CType(0, Short)
        Me.lblCompetencia.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCompetencia.ForeColor = System.Drawing.Color.Blue
        Me.lblCompetencia.Location = New System.Drawing.Point(276, 220)
        Me.lblCompetencia.Name = "lblCompetencia"
        Me.lblCompetencia.Size = New System.Drawing.Size(79, 13)
        Me.lblCompetencia.TabIndex = 43
        Me.lblCompetencia.Text = "lblCompetencia"
        Me.lblCompetencia.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label8
        '
        Me.Label8.Appearance = CType(0, Short)
        Me.Label8.BackColor = System.Drawing.SystemColors.Window
        Me.Label8.BackStyle = CType(0, Short)
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Blue
        Me.Label8.Location = New System.Drawing.Point(360, 339)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(241, 31)
        Me.Label8.TabIndex = 41
        Me.Label8.Text = "A competência do lançamento futuro é obtido a partir da data do lançamento."
        '
        'lblRubrica
        '
        Me.lblRubrica.BackColor = System.Drawing.SystemColors.Control
        Me.lblRubrica.BorderStyle = CType(1, Short)
        Me.lblRubrica.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRubrica.ForeColor = System.Drawing.Color.Blue
        Me.lblRubrica.Location = New System.Drawing.Point(274, 264)
        Me.lblRubrica.Name = "lblRubrica"
        Me.lblRubrica.Size = New System.Drawing.Size(336, 19)
        Me.lblRubrica.TabIndex = 34
        '
        'lblLotacao
        '
        Me.lblLotacao.BackColor = System.Drawing.SystemColors.Control
        Me.lblLotacao.BorderStyle = CType(1, Short)
        Me.lblLotacao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLotacao.ForeColor = System.Drawing.Color.Blue
        Me.lblLotacao.Location = New System.Drawing.Point(274, 240)
        Me.lblLotacao.Name = "lblLotacao"
        Me.lblLotacao.Size = New System.Drawing.Size(336, 19)
        Me.lblLotacao.TabIndex = 33
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(356, 376)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(201, 13)
        Me.Label4.TabIndex = 32
        Me.Label4.Text = "[ Relação de Rubricas Lançadas ]"
        '
        'Line1
        '
        Me.Line1.BorderWidth = CType(2, Short)
        Me.Line1.Container = Me
        Me.Line1.Name = "Line1"
        Me.Line1.Name6 = "Line1"
        Me.Line1.ParentForm = Me
        Me.Line1.X1 = 180.0!
        Me.Line1.X2 = 13560.0!
        Me.Line1.Y1 = 5760.0!
        Me.Line1.Y2 = 5760.0!
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(613, 144)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(220, 13)
        Me.Label2.TabIndex = 29
        Me.Label2.Text = "Bases de Incidência da Rubrica Selecionada"
        '
        'Label1
        '
        Me.Label1.Appearance = CType(0, Short)
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Window
        Me.Label1.BackStyle = CType(0, Short)
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Blue
        Me.Label1.Location = New System.Drawing.Point(8, 309)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(19, 20)
        Me.Label1.TabIndex = 27
        Me.Label1.Text = "7"
        '
        'Label3
        '
        Me.Label3.Appearance = CType(0, Short)
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.SystemColors.Window
        Me.Label3.BackStyle = CType(0, Short)
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Blue
        Me.Label3.Location = New System.Drawing.Point(8, 141)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(19, 20)
        Me.Label3.TabIndex = 26
        Me.Label3.Text = "1"
        '
        'Label11
        '
        Me.Label11.Appearance = CType(0, Short)
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.SystemColors.Window
        Me.Label11.BackStyle = CType(0, Short)
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Blue
        Me.Label11.Location = New System.Drawing.Point(8, 213)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(19, 20)
        Me.Label11.TabIndex = 25
        Me.Label11.Text = "2"
        '
        'Label14
        '
        Me.Label14.Appearance = CType(0, Short)
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.SystemColors.Window
        Me.Label14.BackStyle = CType(0, Short)
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Blue
        Me.Label14.Location = New System.Drawing.Point(8, 237)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(19, 20)
        Me.Label14.TabIndex = 24
        Me.Label14.Text = "3"
        '
        'Label5
        '
        Me.Label5.Appearance = CType(0, Short)
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.SystemColors.Window
        Me.Label5.BackStyle = CType(0, Short)
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Blue
        Me.Label5.Location = New System.Drawing.Point(8, 260)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(19, 20)
        Me.Label5.TabIndex = 23
        Me.Label5.Text = "4"
        '
        'Label6
        '
        Me.Label6.Appearance = CType(0, Short)
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.SystemColors.Window
        Me.Label6.BackStyle = CType(0, Short)
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Blue
        Me.Label6.Location = New System.Drawing.Point(8, 284)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(19, 20)
        Me.Label6.TabIndex = 22
        Me.Label6.Text = "5"
        '
        'Label9
        '
        Me.Label9.Appearance = CType(0, Short)
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.SystemColors.Window
        Me.Label9.BackStyle = CType(0, Short)
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Blue
        Me.Label9.Location = New System.Drawing.Point(302, 289)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(19, 20)
        Me.Label9.TabIndex = 21
        Me.Label9.Text = "6"
        '
        'Label18
        '
        Me.Label18.Appearance = CType(0, Short)
        Me.Label18.BackColor = System.Drawing.SystemColors.Window
        Me.Label18.BackStyle = CType(0, Short)
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Blue
        Me.Label18.Location = New System.Drawing.Point(12, 116)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(446, 21)
        Me.Label18.TabIndex = 20
        Me.Label18.Text = "Marque o(s) campo (s) que deseja manter fixo(s)"
        '
        'f76MovSeletivo
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(1003, 591)
        Me.Controls.Add(Me.stBar)
        Me.Controls.Add(Me.CRTBAR1)
        Me.Controls.Add(Me.Picture1)
        Me.Controls.Add(Me.CRDater1)
        Me.Controls.Add(Me.frMovFuturo)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.PL1)
        Me.Controls.Add(Me.CRMATR1)
        Me.Controls.Add(Me.grLanc)
        Me.Controls.Add(Me.grBases)
        Me.Controls.Add(Me.txCodLotac)
        Me.Controls.Add(Me.txCodRub)
        Me.Controls.Add(Me.txRef)
        Me.Controls.Add(Me.txVal)
        Me.Controls.Add(Me.chkCmp_003)
        Me.Controls.Add(Me.chkCmp_002)
        Me.Controls.Add(Me.chkCmp_001)
        Me.Controls.Add(Me.cmdPlst_000)
        Me.Controls.Add(Me.cmdPlst_001)
        Me.Controls.Add(Me.chkCmp_004)
        Me.Controls.Add(Me.chkCmp_005)
        Me.Controls.Add(Me.txNroVzs)
        Me.Controls.Add(Me.chkCmp_006)
        Me.Controls.Add(Me.txeDtLanc)
        Me.Controls.Add(Me.chkCmp_000)
        Me.Controls.Add(Me.lblCompetencia)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.lblRubrica)
        Me.Controls.Add(Me.lblLotacao)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.stBar_Control)
        Me.HelpContextID = 60202600
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(205, 88)
        Me.MDIChild = True
        Me.MinimumSize = New System.Drawing.Size(1019, 630)
        Me.Name = "f76MovSeletivo"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Movimentos"
        CType(Me.CRDater1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frMovFuturo.ResumeLayout(False)
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        CType(Me.PL1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CRMATR1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grLanc, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grBases, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.stBar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.stBar_Control.ResumeLayout(False)
        Me.stBar_Control.PerformLayout()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Picture1.ResumeLayout(False)
        Me.Picture1.PerformLayout()
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Line1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region
End Class
