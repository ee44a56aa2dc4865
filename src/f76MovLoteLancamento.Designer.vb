<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f76MovLoteLancamento
    Inherits VBLibrary.VB6Form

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
	Public ckFechLote As VBLibrary.VB6ControlArray(Of VBLibrary.VB6CheckBox)
	Public cmdPlst As VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)
    Public WithEvents Picture1 As VBLibrary.VB6PictureBox
    Public WithEvents lblTitulo As VBLibrary.VB6Label
    Public WithEvents Label20 As VBLibrary.VB6Label
    Public WithEvents PL1 As CRPLst80.PL
    Public WithEvents chkSomaMov As VBLibrary.VB6CheckBox
    Public WithEvents chkFixDt As VBLibrary.VB6CheckBox
    Public WithEvents Grid1 As VBLibrary.VB6MSFlexGrid
    Public WithEvents Frame2 As VBLibrary.VB6Frame
    Public WithEvents cmdRefaz As VBLibrary.VB6CommandButton
    Public WithEvents ckFechLote_003 As VBLibrary.VB6CheckBox
    Public WithEvents ckFechLote_002 As VBLibrary.VB6CheckBox
    Public WithEvents ckFechLote_001 As VBLibrary.VB6CheckBox
    Public WithEvents ckFechLote_000 As VBLibrary.VB6CheckBox
    Public WithEvents frEdicao As VBLibrary.VB6Frame
    Public WithEvents cmdPlst_001 As VBLibrary.VB6CommandButton
    Public WithEvents cmdPlst_000 As VBLibrary.VB6CommandButton
    Public WithEvents txRub As VBLibrary.VB6TextBox
    Public WithEvents txVal As VBLibrary.VB6TextBox
    Public WithEvents cmdGrava As VBLibrary.VB6CommandButton
    Public WithEvents txRef As VBLibrary.VB6TextBox
    Public WithEvents txMatric As VBLibrary.VB6TextBox
    Public WithEvents txCodLotac As VBLibrary.VB6TextBox
    Public WithEvents txeDtLanc As VBLibrary.VB6MaskEdBox
    Public WithEvents Label1 As VBLibrary.VB6Label
    Public WithEvents Label2 As VBLibrary.VB6Label
    Public WithEvents Label3 As VBLibrary.VB6Label
    Public WithEvents Label19 As VBLibrary.VB6Label
    Public WithEvents lblLotGps As VBLibrary.VB6Label
    Public WithEvents Label7 As VBLibrary.VB6Label
    Public WithEvents cbTpPess As VBLibrary.VB6ComboBox
    Public WithEvents cbFilial As VBLibrary.VB6ComboBox
    Public WithEvents txDenomLote As VBLibrary.VB6TextBox
    Public WithEvents txCodLote As VBLibrary.VB6TextBox
    Public WithEvents CRTBAR1 As CRToolBar80.CRTBAR
    Public WithEvents Label30 As VBLibrary.VB6Label
    Public WithEvents Label29 As VBLibrary.VB6Label
    Public WithEvents Label18 As VBLibrary.VB6Label
    Public WithEvents Label17 As VBLibrary.VB6Label
    Public WithEvents Label16 As VBLibrary.VB6Label
    Public WithEvents txValorDif As VBLibrary.VB6Label
    Public WithEvents txValorCalc As VBLibrary.VB6Label
    Public WithEvents txValorInf As VBLibrary.VB6Label
    Public WithEvents txQtdeDif As VBLibrary.VB6Label
    Public WithEvents txQtdeCalc As VBLibrary.VB6Label
    Public WithEvents txQtdeInf As VBLibrary.VB6Label
    Public WithEvents Label14 As VBLibrary.VB6Label
    Public WithEvents Label13 As VBLibrary.VB6Label
    Public WithEvents Label12 As VBLibrary.VB6Label
    Public WithEvents Label11 As VBLibrary.VB6Label
    Public WithEvents Label10 As VBLibrary.VB6Label
    Public WithEvents Label9 As VBLibrary.VB6Label
    Public WithEvents Label5 As VBLibrary.VB6Label
    Public WithEvents Label4 As VBLibrary.VB6Label

    'NOTA: o procedimento é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f76MovLoteLancamento))
        Me.Picture1 = New VBLibrary.VB6PictureBox()
        Me.lblTitulo = New VBLibrary.VB6Label()
        Me.Label20 = New VBLibrary.VB6Label()
        Me.PL1 = New CRPLst80.PL()
        Me.chkSomaMov = New VBLibrary.VB6CheckBox()
        Me.chkFixDt = New VBLibrary.VB6CheckBox()
        Me.Grid1 = New VBLibrary.VB6MSFlexGrid()
        Me.Frame2 = New VBLibrary.VB6Frame()
        Me.cmdRefaz = New VBLibrary.VB6CommandButton()
        Me.ckFechLote_003 = New VBLibrary.VB6CheckBox()
        Me.ckFechLote_002 = New VBLibrary.VB6CheckBox()
        Me.ckFechLote_001 = New VBLibrary.VB6CheckBox()
        Me.ckFechLote_000 = New VBLibrary.VB6CheckBox()
        Me.frEdicao = New VBLibrary.VB6Frame()
        Me.cmdPlst_001 = New VBLibrary.VB6CommandButton()
        Me.cmdPlst_000 = New VBLibrary.VB6CommandButton()
        Me.txRub = New VBLibrary.VB6TextBox()
        Me.txVal = New VBLibrary.VB6TextBox()
        Me.cmdGrava = New VBLibrary.VB6CommandButton()
        Me.txRef = New VBLibrary.VB6TextBox()
        Me.txMatric = New VBLibrary.VB6TextBox()
        Me.txCodLotac = New VBLibrary.VB6TextBox()
        Me.txeDtLanc = New VBLibrary.VB6MaskEdBox()
        Me.Label1 = New VBLibrary.VB6Label()
        Me.Label2 = New VBLibrary.VB6Label()
        Me.Label3 = New VBLibrary.VB6Label()
        Me.Label19 = New VBLibrary.VB6Label()
        Me.lblLotGps = New VBLibrary.VB6Label()
        Me.Label7 = New VBLibrary.VB6Label()
        Me.cbTpPess = New VBLibrary.VB6ComboBox()
        Me.cbFilial = New VBLibrary.VB6ComboBox()
        Me.txDenomLote = New VBLibrary.VB6TextBox()
        Me.txCodLote = New VBLibrary.VB6TextBox()
        Me.CRTBAR1 = New CRToolBar80.CRTBAR()
        Me.Label30 = New VBLibrary.VB6Label()
        Me.Label29 = New VBLibrary.VB6Label()
        Me.Label18 = New VBLibrary.VB6Label()
        Me.Label17 = New VBLibrary.VB6Label()
        Me.Label16 = New VBLibrary.VB6Label()
        Me.txValorDif = New VBLibrary.VB6Label()
        Me.txValorCalc = New VBLibrary.VB6Label()
        Me.txValorInf = New VBLibrary.VB6Label()
        Me.txQtdeDif = New VBLibrary.VB6Label()
        Me.txQtdeCalc = New VBLibrary.VB6Label()
        Me.txQtdeInf = New VBLibrary.VB6Label()
        Me.Label14 = New VBLibrary.VB6Label()
        Me.Label13 = New VBLibrary.VB6Label()
        Me.Label12 = New VBLibrary.VB6Label()
        Me.Label11 = New VBLibrary.VB6Label()
        Me.Label10 = New VBLibrary.VB6Label()
        Me.Label9 = New VBLibrary.VB6Label()
        Me.Label5 = New VBLibrary.VB6Label()
        Me.Label4 = New VBLibrary.VB6Label()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Picture1.SuspendLayout()
        CType(Me.PL1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame2.SuspendLayout()
        Me.frEdicao.SuspendLayout()
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Picture1
        '
        Me.Picture1.BackColor = System.Drawing.SystemColors.Window
        Me.Picture1.BorderStyle = VBLibrary.VB6BorderStyleConstants.vbBSSingle
        Me.Picture1.Controls.Add(Me.lblTitulo)
        Me.Picture1.Controls.Add(Me.Label20)
        Me.Picture1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Picture1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Picture1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Picture1.Location = New System.Drawing.Point(0, 0)
        Me.Picture1.Name = "Picture1"
        Me.Picture1.Size = New System.Drawing.Size(746, 49)
        Me.Picture1.TabIndex = 48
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
        Me.lblTitulo.Size = New System.Drawing.Size(82, 13)
        Me.lblTitulo.TabIndex = 50
        Me.lblTitulo.Text = "Lançamentos"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.SystemColors.Control
        Me.Label20.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label20.Location = New System.Drawing.Point(36, 24)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(415, 13)
        Me.Label20.TabIndex = 49
        Me.Label20.Text = "Lançamentos com controle de fechamento existentes para o Colaborador selecionado."
        '
        'PL1
        '
        Me.PL1.BackColor = System.Drawing.SystemColors.Control
        Me.PL1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PL1.InvisibleAtRuntime = True
        Me.PL1.KeyPreview = True
        Me.PL1.Location = New System.Drawing.Point(688, 164)
        Me.PL1.Name = "PL1"
        Me.PL1.Size = New System.Drawing.Size(22, 22)
        Me.PL1.TabIndex = 49
        '
        'chkSomaMov
        '
        Me.chkSomaMov.BackColor = System.Drawing.SystemColors.Control
        Me.chkSomaMov.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSomaMov.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkSomaMov.Location = New System.Drawing.Point(196, 430)
        Me.chkSomaMov.Name = "chkSomaMov"
        Me.chkSomaMov.Size = New System.Drawing.Size(238, 16)
        Me.chkSomaMov.TabIndex = 45
        Me.chkSomaMov.Text = "Substitui lançamento"
        Me.chkSomaMov.UseVisualStyleBackColor = False
        '
        'chkFixDt
        '
        Me.chkFixDt.BackColor = System.Drawing.SystemColors.Control
        Me.chkFixDt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkFixDt.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkFixDt.Location = New System.Drawing.Point(12, 430)
        Me.chkFixDt.Name = "chkFixDt"
        Me.chkFixDt.Size = New System.Drawing.Size(170, 16)
        Me.chkFixDt.TabIndex = 44
        Me.chkFixDt.Text = "Fixa a data de lançamento"
        Me.chkFixDt.UseVisualStyleBackColor = False
        '
        'Grid1
        '
        Me.Grid1.AllowBigSelection = False
        Me.Grid1.AllowUserResizing = VBLibrary.MSFlexGridLib.AllowUserResizeSettings.flexResizeColumns
        Me.Grid1.Appearance = VBLibrary.MSFlexGridLib.AppearanceSettings.flexFlat
        Me.Grid1.BackColor = System.Drawing.Color.White
        Me.Grid1.BackColorBkg = System.Drawing.Color.Empty
        Me.Grid1.BackColorFixed = System.Drawing.Color.Empty
        Me.Grid1.BackColorSel = System.Drawing.Color.Empty
        Me.Grid1.BorderStyle = VBLibrary.MSFlexGridLib.BorderStyleSettings.flexBorderNone
        Me.Grid1.FixedCols = 0
        Me.Grid1.FocusRect = VBLibrary.MSFlexGridLib.FocusRectSettings.flexFocusNone
        Me.Grid1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Grid1.ForeColorFixed = System.Drawing.Color.Empty
        Me.Grid1.ForeColorSel = System.Drawing.Color.Empty
        Me.Grid1.FormatString = Nothing
        Me.Grid1.GridColor = System.Drawing.Color.Empty
        Me.Grid1.GridColorFixed = System.Drawing.Color.Empty
        Me.Grid1.GridLines = VBLibrary.MSFlexGridLib.GridLineSettings.flexGridNone
        Me.Grid1.GridLinesFixed = VBLibrary.MSFlexGridLib.GridLineSettings.flexGridNone
        Me.Grid1.GridLineWidth = CType(0, Short)
        Me.Grid1.HighLight = VBLibrary.MSFlexGridLib.HighLightSettings.flexHighlightNever
        Me.Grid1.Location = New System.Drawing.Point(8, 268)
        Me.Grid1.Name = "Grid1"
        Me.Grid1.Redraw = False
        Me.Grid1.ScrollBars = VBLibrary.MSFlexGridLib.ScrollBarsSettings.flexScrollVertical
        Me.Grid1.SelectionMode = VBLibrary.MSFlexGridLib.SelectionModeSettings.flexSelectionByRow
        Me.Grid1.Size = New System.Drawing.Size(734, 157)
        Me.Grid1.TabIndex = 43
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me.cmdRefaz)
        Me.Frame2.Controls.Add(Me.ckFechLote_003)
        Me.Frame2.Controls.Add(Me.ckFechLote_002)
        Me.Frame2.Controls.Add(Me.ckFechLote_001)
        Me.Frame2.Controls.Add(Me.ckFechLote_000)
        Me.Frame2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(8, 116)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Size = New System.Drawing.Size(173, 81)
        Me.Frame2.TabIndex = 37
        Me.Frame2.TabStop = False
        Me.Frame2.Text = "Fechamento de Lote"
        '
        'cmdRefaz
        '
        Me.cmdRefaz.BackColor = System.Drawing.SystemColors.Control
        Me.cmdRefaz.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRefaz.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdRefaz.Location = New System.Drawing.Point(24, 54)
        Me.cmdRefaz.Name = "cmdRefaz"
        Me.cmdRefaz.Size = New System.Drawing.Size(121, 22)
        Me.cmdRefaz.TabIndex = 42
        Me.cmdRefaz.Text = "Refaz Fechamento"
        Me.cmdRefaz.UseVisualStyleBackColor = False
        '
        'ckFechLote_003
        '
        Me.ckFechLote_003.BackColor = System.Drawing.SystemColors.Control
        Me.ckFechLote_003.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckFechLote_003.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ckFechLote_003.Location = New System.Drawing.Point(100, 36)
        Me.ckFechLote_003.Name = "ckFechLote_003"
        Me.ckFechLote_003.Size = New System.Drawing.Size(58, 16)
        Me.ckFechLote_003.TabIndex = 41
        Me.ckFechLote_003.Text = "Valor"
        Me.ckFechLote_003.UseVisualStyleBackColor = False
        '
        'ckFechLote_002
        '
        Me.ckFechLote_002.BackColor = System.Drawing.SystemColors.Control
        Me.ckFechLote_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckFechLote_002.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ckFechLote_002.Location = New System.Drawing.Point(8, 36)
        Me.ckFechLote_002.Name = "ckFechLote_002"
        Me.ckFechLote_002.Size = New System.Drawing.Size(86, 16)
        Me.ckFechLote_002.TabIndex = 40
        Me.ckFechLote_002.Text = "Referência"
        Me.ckFechLote_002.UseVisualStyleBackColor = False
        '
        'ckFechLote_001
        '
        Me.ckFechLote_001.BackColor = System.Drawing.SystemColors.Control
        Me.ckFechLote_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckFechLote_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ckFechLote_001.Location = New System.Drawing.Point(100, 16)
        Me.ckFechLote_001.Name = "ckFechLote_001"
        Me.ckFechLote_001.Size = New System.Drawing.Size(70, 16)
        Me.ckFechLote_001.TabIndex = 39
        Me.ckFechLote_001.Text = "Rubrica"
        Me.ckFechLote_001.UseVisualStyleBackColor = False
        '
        'ckFechLote_000
        '
        Me.ckFechLote_000.BackColor = System.Drawing.SystemColors.Control
        Me.ckFechLote_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckFechLote_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ckFechLote_000.Location = New System.Drawing.Point(8, 16)
        Me.ckFechLote_000.Name = "ckFechLote_000"
        Me.ckFechLote_000.Size = New System.Drawing.Size(78, 16)
        Me.ckFechLote_000.TabIndex = 38
        Me.ckFechLote_000.Text = "Matrícula"
        Me.ckFechLote_000.UseVisualStyleBackColor = False
        '
        'frEdicao
        '
        Me.frEdicao.BackColor = System.Drawing.SystemColors.Control
        Me.frEdicao.Controls.Add(Me.cmdPlst_001)
        Me.frEdicao.Controls.Add(Me.cmdPlst_000)
        Me.frEdicao.Controls.Add(Me.txRub)
        Me.frEdicao.Controls.Add(Me.txVal)
        Me.frEdicao.Controls.Add(Me.cmdGrava)
        Me.frEdicao.Controls.Add(Me.txRef)
        Me.frEdicao.Controls.Add(Me.txMatric)
        Me.frEdicao.Controls.Add(Me.txCodLotac)
        Me.frEdicao.Controls.Add(Me.txeDtLanc)
        Me.frEdicao.Controls.Add(Me.Label1)
        Me.frEdicao.Controls.Add(Me.Label2)
        Me.frEdicao.Controls.Add(Me.Label3)
        Me.frEdicao.Controls.Add(Me.Label19)
        Me.frEdicao.Controls.Add(Me.lblLotGps)
        Me.frEdicao.Controls.Add(Me.Label7)
        Me.frEdicao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frEdicao.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frEdicao.Location = New System.Drawing.Point(8, 196)
        Me.frEdicao.Name = "frEdicao"
        Me.frEdicao.Size = New System.Drawing.Size(733, 69)
        Me.frEdicao.TabIndex = 23
        Me.frEdicao.TabStop = False
        Me.frEdicao.Text = "Entrada de Dados"
        '
        'cmdPlst_001
        '
        Me.cmdPlst_001.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPlst_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPlst_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPlst_001.Location = New System.Drawing.Point(204, 43)
        Me.cmdPlst_001.Name = "cmdPlst_001"
        Me.cmdPlst_001.Picture = CType(resources.GetObject("cmdPlst_001.Picture"), System.Drawing.Image)
        Me.cmdPlst_001.Size = New System.Drawing.Size(24, 22)
        Me.cmdPlst_001.TabIndex = 47
        Me.cmdPlst_001.Text = "..."
        Me.cmdPlst_001.UseVisualStyleBackColor = False
        '
        'cmdPlst_000
        '
        Me.cmdPlst_000.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPlst_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPlst_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPlst_000.Location = New System.Drawing.Point(108, 43)
        Me.cmdPlst_000.Name = "cmdPlst_000"
        Me.cmdPlst_000.Picture = CType(resources.GetObject("cmdPlst_000.Picture"), System.Drawing.Image)
        Me.cmdPlst_000.Size = New System.Drawing.Size(24, 22)
        Me.cmdPlst_000.TabIndex = 46
        Me.cmdPlst_000.Text = "..."
        Me.cmdPlst_000.UseVisualStyleBackColor = False
        '
        'txRub
        '
        Me.txRub.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txRub.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txRub.Location = New System.Drawing.Point(152, 44)
        Me.txRub.MaxLength = 4
        Me.txRub.Name = "txRub"
        Me.txRub.Size = New System.Drawing.Size(49, 20)
        Me.txRub.TabIndex = 29
        '
        'txVal
        '
        Me.txVal.BackColor = System.Drawing.Color.White
        Me.txVal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txVal.Location = New System.Drawing.Point(492, 44)
        Me.txVal.MaxLength = 15
        Me.txVal.Multiline = True
        Me.txVal.Name = "txVal"
        Me.txVal.Size = New System.Drawing.Size(121, 19)
        Me.txVal.TabIndex = 28
        Me.txVal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cmdGrava
        '
        Me.cmdGrava.BackColor = System.Drawing.SystemColors.Control
        Me.cmdGrava.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdGrava.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdGrava.Location = New System.Drawing.Point(640, 42)
        Me.cmdGrava.Name = "cmdGrava"
        Me.cmdGrava.Size = New System.Drawing.Size(85, 21)
        Me.cmdGrava.TabIndex = 27
        Me.cmdGrava.Text = "&Grava"
        Me.cmdGrava.UseVisualStyleBackColor = False
        '
        'txRef
        '
        Me.txRef.BackColor = System.Drawing.Color.White
        Me.txRef.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txRef.Location = New System.Drawing.Point(316, 44)
        Me.txRef.MaxLength = 12
        Me.txRef.Multiline = True
        Me.txRef.Name = "txRef"
        Me.txRef.Size = New System.Drawing.Size(100, 19)
        Me.txRef.TabIndex = 26
        Me.txRef.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txMatric
        '
        Me.txMatric.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txMatric.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txMatric.Location = New System.Drawing.Point(16, 44)
        Me.txMatric.MaxLength = 12
        Me.txMatric.Name = "txMatric"
        Me.txMatric.Size = New System.Drawing.Size(89, 20)
        Me.txMatric.TabIndex = 25
        '
        'txCodLotac
        '
        Me.txCodLotac.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txCodLotac.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txCodLotac.Location = New System.Drawing.Point(492, 12)
        Me.txCodLotac.Name = "txCodLotac"
        Me.txCodLotac.Size = New System.Drawing.Size(121, 20)
        Me.txCodLotac.TabIndex = 24
        '
        'txeDtLanc
        '
        Me.txeDtLanc.AllowPromptAsInput = False
        Me.txeDtLanc.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txeDtLanc.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskExcludeLiterals
        Me.txeDtLanc.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txeDtLanc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txeDtLanc.HidePromptOnLeave = True
        Me.txeDtLanc.Location = New System.Drawing.Point(316, 12)
        Me.txeDtLanc.Name = "txeDtLanc"
        Me.txeDtLanc.ResetOnPrompt = False
        Me.txeDtLanc.ResetOnSpace = False
        Me.txeDtLanc.Size = New System.Drawing.Size(99, 20)
        Me.txeDtLanc.TabIndex = 36
        Me.txeDtLanc.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        '
        'Label1
        '
        Me.Label1.Appearance = VBLibrary.VB6AppearanceConstants.vbFlat
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Label1.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(149, 28)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(44, 13)
        Me.Label1.TabIndex = 35
        Me.Label1.Text = "Rubrica"
        '
        'Label2
        '
        Me.Label2.Appearance = VBLibrary.VB6AppearanceConstants.vbFlat
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.Window
        Me.Label2.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(254, 47)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(59, 13)
        Me.Label2.TabIndex = 34
        Me.Label2.Text = "Referência"
        '
        'Label3
        '
        Me.Label3.Appearance = VBLibrary.VB6AppearanceConstants.vbFlat
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.SystemColors.Window
        Me.Label3.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(458, 47)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(31, 13)
        Me.Label3.TabIndex = 33
        Me.Label3.Text = "Valor"
        '
        'Label19
        '
        Me.Label19.Appearance = VBLibrary.VB6AppearanceConstants.vbFlat
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Label19.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.Black
        Me.Label19.Location = New System.Drawing.Point(13, 28)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(52, 13)
        Me.Label19.TabIndex = 32
        Me.Label19.Text = "Matrícula"
        '
        'lblLotGps
        '
        Me.lblLotGps.Appearance = VBLibrary.VB6AppearanceConstants.vbFlat
        Me.lblLotGps.AutoSize = True
        Me.lblLotGps.BackColor = System.Drawing.SystemColors.Window
        Me.lblLotGps.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.lblLotGps.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLotGps.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblLotGps.Location = New System.Drawing.Point(443, 15)
        Me.lblLotGps.Name = "lblLotGps"
        Me.lblLotGps.Size = New System.Drawing.Size(46, 13)
        Me.lblLotGps.TabIndex = 31
        Me.lblLotGps.Text = "Lotação"
        '
        'Label7
        '
        Me.Label7.Appearance = VBLibrary.VB6AppearanceConstants.vbFlat
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.SystemColors.Window
        Me.Label7.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label7.Location = New System.Drawing.Point(221, 15)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(92, 13)
        Me.Label7.TabIndex = 30
        Me.Label7.Text = "Data Lançamento"
        '
        'cbTpPess
        '
        Me.cbTpPess.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbTpPess.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbTpPess.Location = New System.Drawing.Point(371, 176)
        Me.cbTpPess.Name = "cbTpPess"
        Me.cbTpPess.Size = New System.Drawing.Size(249, 21)
        Me.cbTpPess.Style = VBLibrary.VBRUN.ComboBoxConstants.vbComboDropDownList
        Me.cbTpPess.TabIndex = 17
        Me.cbTpPess.TabStop = False
        '
        'cbFilial
        '
        Me.cbFilial.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbFilial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbFilial.Location = New System.Drawing.Point(228, 176)
        Me.cbFilial.Name = "cbFilial"
        Me.cbFilial.Size = New System.Drawing.Size(65, 21)
        Me.cbFilial.Style = VBLibrary.VBRUN.ComboBoxConstants.vbComboDropDownList
        Me.cbFilial.TabIndex = 16
        Me.cbFilial.TabStop = False
        '
        'txDenomLote
        '
        Me.txDenomLote.Enabled = False
        Me.txDenomLote.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txDenomLote.Location = New System.Drawing.Point(256, 92)
        Me.txDenomLote.Name = "txDenomLote"
        Me.txDenomLote.Size = New System.Drawing.Size(481, 20)
        Me.txDenomLote.TabIndex = 3
        '
        'txCodLote
        '
        Me.txCodLote.Enabled = False
        Me.txCodLote.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txCodLote.Location = New System.Drawing.Point(65, 92)
        Me.txCodLote.Name = "txCodLote"
        Me.txCodLote.Size = New System.Drawing.Size(109, 20)
        Me.txCodLote.TabIndex = 1
        '
        'CRTBAR1
        '
        Me.CRTBAR1.Align = VBLibrary.VBRUN.AlignConstants.vbAlignTop
        Me.CRTBAR1.BackColor = System.Drawing.SystemColors.Control
        Me.CRTBAR1.Dock = System.Windows.Forms.DockStyle.Top
        Me.CRTBAR1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CRTBAR1.Location = New System.Drawing.Point(0, 49)
        Me.CRTBAR1.Name = "CRTBAR1"
        Me.CRTBAR1.Size = New System.Drawing.Size(746, 39)
        Me.CRTBAR1.TabIndex = 51
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.BackColor = System.Drawing.SystemColors.Control
        Me.Label30.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label30.Location = New System.Drawing.Point(516, 428)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(162, 13)
        Me.Label30.TabIndex = 22
        Me.Label30.Text = "Tratam. da Referência em horas:"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.BackColor = System.Drawing.SystemColors.Control
        Me.Label29.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.ForeColor = System.Drawing.Color.Blue
        Me.Label29.Location = New System.Drawing.Point(682, 428)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(61, 13)
        Me.Label29.TabIndex = 21
        Me.Label29.Text = "Centesimos"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.SystemColors.Control
        Me.Label18.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label18.Location = New System.Drawing.Point(323, 184)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(42, 13)
        Me.Label18.TabIndex = 20
        Me.Label18.Text = "Pessoa"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.SystemColors.Control
        Me.Label17.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label17.Location = New System.Drawing.Point(323, 172)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(43, 13)
        Me.Label17.TabIndex = 19
        Me.Label17.Text = "Tipo de"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.SystemColors.Control
        Me.Label16.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label16.Location = New System.Drawing.Point(197, 179)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(27, 13)
        Me.Label16.TabIndex = 18
        Me.Label16.Text = "Filial"
        '
        'txValorDif
        '
        Me.txValorDif.Appearance = VBLibrary.VB6AppearanceConstants.vbFlat
        Me.txValorDif.BackColor = System.Drawing.SystemColors.Window
        Me.txValorDif.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.txValorDif.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txValorDif.ForeColor = System.Drawing.Color.Blue
        Me.txValorDif.Location = New System.Drawing.Point(472, 152)
        Me.txValorDif.Name = "txValorDif"
        Me.txValorDif.Size = New System.Drawing.Size(121, 13)
        Me.txValorDif.TabIndex = 10
        Me.txValorDif.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txValorCalc
        '
        Me.txValorCalc.Appearance = VBLibrary.VB6AppearanceConstants.vbFlat
        Me.txValorCalc.BackColor = System.Drawing.SystemColors.Window
        Me.txValorCalc.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.txValorCalc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txValorCalc.ForeColor = System.Drawing.Color.Blue
        Me.txValorCalc.Location = New System.Drawing.Point(472, 140)
        Me.txValorCalc.Name = "txValorCalc"
        Me.txValorCalc.Size = New System.Drawing.Size(121, 13)
        Me.txValorCalc.TabIndex = 15
        Me.txValorCalc.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txValorInf
        '
        Me.txValorInf.Appearance = VBLibrary.VB6AppearanceConstants.vbFlat
        Me.txValorInf.BackColor = System.Drawing.SystemColors.Window
        Me.txValorInf.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.txValorInf.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txValorInf.ForeColor = System.Drawing.Color.Blue
        Me.txValorInf.Location = New System.Drawing.Point(472, 128)
        Me.txValorInf.Name = "txValorInf"
        Me.txValorInf.Size = New System.Drawing.Size(121, 13)
        Me.txValorInf.TabIndex = 14
        Me.txValorInf.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txQtdeDif
        '
        Me.txQtdeDif.Appearance = VBLibrary.VB6AppearanceConstants.vbFlat
        Me.txQtdeDif.BackColor = System.Drawing.SystemColors.Window
        Me.txQtdeDif.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.txQtdeDif.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txQtdeDif.ForeColor = System.Drawing.Color.Blue
        Me.txQtdeDif.Location = New System.Drawing.Point(332, 157)
        Me.txQtdeDif.Name = "txQtdeDif"
        Me.txQtdeDif.Size = New System.Drawing.Size(81, 13)
        Me.txQtdeDif.TabIndex = 13
        Me.txQtdeDif.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txQtdeCalc
        '
        Me.txQtdeCalc.Appearance = VBLibrary.VB6AppearanceConstants.vbFlat
        Me.txQtdeCalc.BackColor = System.Drawing.SystemColors.Window
        Me.txQtdeCalc.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.txQtdeCalc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txQtdeCalc.ForeColor = System.Drawing.Color.Blue
        Me.txQtdeCalc.Location = New System.Drawing.Point(332, 142)
        Me.txQtdeCalc.Name = "txQtdeCalc"
        Me.txQtdeCalc.Size = New System.Drawing.Size(81, 13)
        Me.txQtdeCalc.TabIndex = 12
        Me.txQtdeCalc.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txQtdeInf
        '
        Me.txQtdeInf.Appearance = VBLibrary.VB6AppearanceConstants.vbFlat
        Me.txQtdeInf.BackColor = System.Drawing.SystemColors.Window
        Me.txQtdeInf.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.txQtdeInf.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txQtdeInf.ForeColor = System.Drawing.Color.Blue
        Me.txQtdeInf.Location = New System.Drawing.Point(332, 128)
        Me.txQtdeInf.Name = "txQtdeInf"
        Me.txQtdeInf.Size = New System.Drawing.Size(81, 13)
        Me.txQtdeInf.TabIndex = 11
        Me.txQtdeInf.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.SystemColors.Control
        Me.Label14.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Location = New System.Drawing.Point(256, 142)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(57, 13)
        Me.Label14.TabIndex = 9
        Me.Label14.Text = "Calculado:"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.SystemColors.Control
        Me.Label13.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Location = New System.Drawing.Point(256, 157)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(56, 13)
        Me.Label13.TabIndex = 8
        Me.Label13.Text = "Diferença:"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.SystemColors.Control
        Me.Label12.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(564, 114)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(31, 13)
        Me.Label12.TabIndex = 7
        Me.Label12.Text = "Valor"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.SystemColors.Control
        Me.Label11.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(348, 114)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(62, 13)
        Me.Label11.TabIndex = 6
        Me.Label11.Text = "Quantidade"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.SystemColors.Control
        Me.Label10.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(256, 128)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(57, 13)
        Me.Label10.TabIndex = 5
        Me.Label10.Text = "Informado:"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.SystemColors.Control
        Me.Label9.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(196, 114)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(78, 13)
        Me.Label9.TabIndex = 4
        Me.Label9.Text = "Totais do Lote:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(180, 95)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(73, 13)
        Me.Label5.TabIndex = 2
        Me.Label5.Text = "Denominação"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(8, 95)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(53, 13)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Cód. Lote"
        '
        'f76MovLoteLancamento
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BorderStyle = VBLibrary.VBRUN.FormBorderStyleConstants.vbFixedSingle
        Me.ClientSize = New System.Drawing.Size(746, 448)
        Me.Controls.Add(Me.cbTpPess)
        Me.Controls.Add(Me.cbFilial)
        Me.Controls.Add(Me.CRTBAR1)
        Me.Controls.Add(Me.Picture1)
        Me.Controls.Add(Me.PL1)
        Me.Controls.Add(Me.chkSomaMov)
        Me.Controls.Add(Me.chkFixDt)
        Me.Controls.Add(Me.Grid1)
        Me.Controls.Add(Me.Frame2)
        Me.Controls.Add(Me.frEdicao)
        Me.Controls.Add(Me.txDenomLote)
        Me.Controls.Add(Me.txCodLote)
        Me.Controls.Add(Me.Label30)
        Me.Controls.Add(Me.Label29)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.txValorDif)
        Me.Controls.Add(Me.txValorCalc)
        Me.Controls.Add(Me.txValorInf)
        Me.Controls.Add(Me.txQtdeDif)
        Me.Controls.Add(Me.txQtdeCalc)
        Me.Controls.Add(Me.txQtdeInf)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.HelpContextID = 60202310
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(13, 17)
        Me.MaxButton = False
        Me.MDIChild = True
        Me.Name = "f76MovLoteLancamento"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Movimentos"
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Picture1.ResumeLayout(False)
        Me.Picture1.PerformLayout()
        CType(Me.PL1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame2.ResumeLayout(False)
        Me.frEdicao.ResumeLayout(False)
        Me.frEdicao.PerformLayout()
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region
End Class
