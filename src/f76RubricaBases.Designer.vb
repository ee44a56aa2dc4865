<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f76RubricaBases
    Inherits Global.VBLibrary.VB6Form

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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Public WithEvents CRTBAR1 As CRToolBar80.CRTBAR
    Public WithEvents Picture1 As Global.VBLibrary.VB6PictureBox
    Public WithEvents Label9 As Global.VBLibrary.VB6Label
    Public WithEvents Label8 As Global.VBLibrary.VB6Label
    Public WithEvents stBar As Global.VBLibrary.VB6StatusBar
    Public WithEvents frEdVinc As Global.VBLibrary.VB6Frame
    Public WithEvents picOk As Global.VBLibrary.VB6PictureBox
    Public WithEvents cmdProcessa As Global.VBLibrary.VB6CommandButton
    Public WithEvents Frame4 As Global.VBLibrary.VB6Frame
    Public WithEvents optSN_001 As Global.VBLibrary.VB6OptionButton
    Public WithEvents optSN_000 As Global.VBLibrary.VB6OptionButton
    Public WithEvents Frame3 As Global.VBLibrary.VB6Frame
    Public WithEvents txDiv As Global.VBLibrary.VB6TextBox
    Public WithEvents txMult As Global.VBLibrary.VB6TextBox
    Public WithEvents Label3 As Global.VBLibrary.VB6Label
    Public WithEvents Label2 As Global.VBLibrary.VB6Label
    Public WithEvents Frame2 As Global.VBLibrary.VB6Frame
    Public WithEvents optOp_001 As Global.VBLibrary.VB6OptionButton
    Public WithEvents optOp_000 As Global.VBLibrary.VB6OptionButton
    Public WithEvents Frame1 As Global.VBLibrary.VB6Frame
    Public WithEvents optRV_001 As Global.VBLibrary.VB6OptionButton
    Public WithEvents optRV_000 As Global.VBLibrary.VB6OptionButton
    Public WithEvents grBase As Global.VBLibrary.VB6MSFlexGrid
    Public WithEvents stBar_Control As System.Windows.Forms.StatusStrip
    Public WithEvents stBar_Panel1 As System.Windows.Forms.ToolStripStatusLabel
    Public WithEvents stBar_Panel2 As System.Windows.Forms.ToolStripStatusLabel

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f76RubricaBases))
        Me.CRTBAR1 = New CRToolBar80.CRTBAR()
        Me.Picture1 = New Global.VBLibrary.VB6PictureBox()
        Me.Label8 = New Global.VBLibrary.VB6Label()
        Me.Label9 = New Global.VBLibrary.VB6Label()
        Me.stBar = New Global.VBLibrary.VB6StatusBar()
        Me.stBar_Control = New System.Windows.Forms.StatusStrip()
        Me.stBar_Panel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.stBar_Panel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.frEdVinc = New Global.VBLibrary.VB6Frame()
        Me.picOk = New Global.VBLibrary.VB6PictureBox()
        Me.cmdProcessa = New Global.VBLibrary.VB6CommandButton()
        Me.Frame4 = New Global.VBLibrary.VB6Frame()
        Me.optSN_001 = New Global.VBLibrary.VB6OptionButton()
        Me.optSN_000 = New Global.VBLibrary.VB6OptionButton()
        Me.Frame3 = New Global.VBLibrary.VB6Frame()
        Me.txDiv = New Global.VBLibrary.VB6TextBox()
        Me.txMult = New Global.VBLibrary.VB6TextBox()
        Me.Label3 = New Global.VBLibrary.VB6Label()
        Me.Label2 = New Global.VBLibrary.VB6Label()
        Me.Frame2 = New Global.VBLibrary.VB6Frame()
        Me.optOp_001 = New Global.VBLibrary.VB6OptionButton()
        Me.optOp_000 = New Global.VBLibrary.VB6OptionButton()
        Me.Frame1 = New Global.VBLibrary.VB6Frame()
        Me.optRV_001 = New Global.VBLibrary.VB6OptionButton()
        Me.optRV_000 = New Global.VBLibrary.VB6OptionButton()
        Me.grBase = New Global.VBLibrary.VB6MSFlexGrid()
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Picture1.SuspendLayout()
        CType(Me.stBar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.stBar_Control.SuspendLayout()
        Me.frEdVinc.SuspendLayout()
        CType(Me.picOk, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame4.SuspendLayout()
        Me.Frame3.SuspendLayout()
        Me.Frame2.SuspendLayout()
        Me.Frame1.SuspendLayout()
        CType(Me.grBase, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CRTBAR1
        '
        Me.CRTBAR1.Align = Global.VBLibrary.VBRUN.AlignConstants.vbAlignTop
        Me.CRTBAR1.BackColor = System.Drawing.SystemColors.Control
        Me.CRTBAR1.Dock = System.Windows.Forms.DockStyle.Top
        Me.CRTBAR1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CRTBAR1.Location = New System.Drawing.Point(0, 49)
        Me.CRTBAR1.Name = "CRTBAR1"
        Me.CRTBAR1.Size = New System.Drawing.Size(609, 39)
        Me.CRTBAR1.TabIndex = 21
        '
        'Picture1
        '
        Me.Picture1.BackColor = System.Drawing.SystemColors.Window
        Me.Picture1.BorderStyle = Global.VBLibrary.VB6BorderStyleConstants.vbFixedSingle
        Me.Picture1.Controls.Add(Me.Label8)
        Me.Picture1.Controls.Add(Me.Label9)
        Me.Picture1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Picture1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Picture1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Picture1.Location = New System.Drawing.Point(0, 0)
        Me.Picture1.Name = "Picture1"
        Me.Picture1.Size = New System.Drawing.Size(609, 49)
        Me.Picture1.TabIndex = 18
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.BackStyle = Global.VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(8, 4)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(197, 13)
        Me.Label8.TabIndex = 19
        Me.Label8.Text = "Vinculação de Rubricas às Bases"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.SystemColors.Control
        Me.Label9.BackStyle = Global.VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(36, 24)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(318, 13)
        Me.Label9.TabIndex = 20
        Me.Label9.Text = "Vincula a Rubrica selecionada às diversas Bases de acumulação."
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
        Me.stBar_Control.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.stBar_Panel1, Me.stBar_Panel2})
        Me.stBar_Control.Location = New System.Drawing.Point(0, 88)
        Me.stBar_Control.Name = "stBar_Control"
        Me.stBar_Control.ShowItemToolTips = True
        Me.stBar_Control.Size = New System.Drawing.Size(213, 22)
        Me.stBar_Control.TabIndex = 17
        '
        'stBar_Panel1
        '
        Me.stBar_Panel1.AutoSize = False
        Me.stBar_Panel1.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.stBar_Panel1.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me.stBar_Panel1.DoubleClickEnabled = True
        Me.stBar_Panel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.stBar_Panel1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.stBar_Panel1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.stBar_Panel1.Name = "stBar_Panel1"
        Me.stBar_Panel1.Size = New System.Drawing.Size(98, 17)
        Me.stBar_Panel1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.stBar_Panel1.ToolTipText = "Código da Rubrica"
        '
        'stBar_Panel2
        '
        Me.stBar_Panel2.AutoSize = False
        Me.stBar_Panel2.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.stBar_Panel2.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me.stBar_Panel2.DoubleClickEnabled = True
        Me.stBar_Panel2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.stBar_Panel2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.stBar_Panel2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.stBar_Panel2.Name = "stBar_Panel2"
        Me.stBar_Panel2.Size = New System.Drawing.Size(98, 17)
        Me.stBar_Panel2.Tag = "AutoSize" & Global.Microsoft.VisualBasic.ChrW(13) & "1" & Global.Microsoft.VisualBasic.ChrW(10) & "MinWidth" & Global.Microsoft.VisualBasic.ChrW(13) & "4000" & Global.Microsoft.VisualBasic.ChrW(10)
        Me.stBar_Panel2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.stBar_Panel2.ToolTipText = "Denominação da Rubrica"
        '
        'frEdVinc
        '
        Me.frEdVinc.BackColor = System.Drawing.SystemColors.Control
        Me.frEdVinc.Controls.Add(Me.picOk)
        Me.frEdVinc.Controls.Add(Me.cmdProcessa)
        Me.frEdVinc.Controls.Add(Me.Frame4)
        Me.frEdVinc.Controls.Add(Me.Frame3)
        Me.frEdVinc.Controls.Add(Me.Frame2)
        Me.frEdVinc.Controls.Add(Me.Frame1)
        Me.frEdVinc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frEdVinc.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frEdVinc.Location = New System.Drawing.Point(8, 508)
        Me.frEdVinc.Name = "frEdVinc"
        Me.frEdVinc.Size = New System.Drawing.Size(593, 85)
        Me.frEdVinc.TabIndex = 1
        Me.frEdVinc.TabStop = False
        Me.frEdVinc.Text = "Edita vinculação"
        '
        'picOk
        '
        Me.picOk.Appearance = Global.VBLibrary.VB6AppearanceConstants.vbFlat
        Me.picOk.BackColor = System.Drawing.SystemColors.Window
        Me.picOk.BackgroundImage = CType(resources.GetObject("picOk.BackgroundImage"), System.Drawing.Image)
        Me.picOk.BorderStyle = Global.VBLibrary.VB6BorderStyleConstants.vbFixedSingle
        Me.picOk.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.picOk.ForeColor = System.Drawing.SystemColors.WindowText
        Me.picOk.Location = New System.Drawing.Point(468, 28)
        Me.picOk.Name = "picOk"
        Me.picOk.Size = New System.Drawing.Size(25, 17)
        Me.picOk.TabIndex = 22
        Me.picOk.Visible = False
        '
        'cmdProcessa
        '
        Me.cmdProcessa.BackColor = System.Drawing.SystemColors.WindowFrame
        Me.cmdProcessa.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdProcessa.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdProcessa.Location = New System.Drawing.Point(504, 24)
        Me.cmdProcessa.Name = "cmdProcessa"
        Me.cmdProcessa.Size = New System.Drawing.Size(53, 49)
        Me.cmdProcessa.TabIndex = 16
        Me.cmdProcessa.Text = "&OK"
        Me.cmdProcessa.UseVisualStyleBackColor = False
        '
        'Frame4
        '
        Me.Frame4.BackColor = System.Drawing.SystemColors.Control
        Me.Frame4.Controls.Add(Me.optSN_001)
        Me.Frame4.Controls.Add(Me.optSN_000)
        Me.Frame4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame4.Location = New System.Drawing.Point(12, 12)
        Me.Frame4.Name = "Frame4"
        Me.Frame4.Size = New System.Drawing.Size(61, 65)
        Me.Frame4.TabIndex = 9
        Me.Frame4.TabStop = False
        Me.Frame4.Text = "Vincula"
        '
        'optSN_001
        '
        Me.optSN_001.BackColor = System.Drawing.SystemColors.Control
        Me.optSN_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optSN_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optSN_001.Location = New System.Drawing.Point(8, 40)
        Me.optSN_001.Name = "optSN_001"
        Me.optSN_001.Size = New System.Drawing.Size(48, 17)
        Me.optSN_001.TabIndex = 11
        Me.optSN_001.TabStop = True
        Me.optSN_001.Text = "&Não"
        Me.optSN_001.UseVisualStyleBackColor = False
        '
        'optSN_000
        '
        Me.optSN_000.BackColor = System.Drawing.SystemColors.Control
        Me.optSN_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optSN_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optSN_000.Location = New System.Drawing.Point(8, 20)
        Me.optSN_000.Name = "optSN_000"
        Me.optSN_000.Size = New System.Drawing.Size(48, 17)
        Me.optSN_000.TabIndex = 10
        Me.optSN_000.TabStop = True
        Me.optSN_000.Text = "&Sim"
        Me.optSN_000.UseVisualStyleBackColor = False
        '
        'Frame3
        '
        Me.Frame3.BackColor = System.Drawing.SystemColors.Control
        Me.Frame3.Controls.Add(Me.txDiv)
        Me.Frame3.Controls.Add(Me.txMult)
        Me.Frame3.Controls.Add(Me.Label3)
        Me.Frame3.Controls.Add(Me.Label2)
        Me.Frame3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame3.Location = New System.Drawing.Point(256, 12)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.Size = New System.Drawing.Size(201, 65)
        Me.Frame3.TabIndex = 8
        Me.Frame3.TabStop = False
        Me.Frame3.Text = "Conversão"
        '
        'txDiv
        '
        Me.txDiv.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txDiv.HelpContextID = 622200
        Me.txDiv.Location = New System.Drawing.Point(84, 40)
        Me.txDiv.MaxLength = 10
        Me.txDiv.Name = "txDiv"
        Me.txDiv.Size = New System.Drawing.Size(105, 20)
        Me.txDiv.TabIndex = 13
        '
        'txMult
        '
        Me.txMult.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txMult.HelpContextID = 622200
        Me.txMult.Location = New System.Drawing.Point(84, 16)
        Me.txMult.MaxLength = 10
        Me.txMult.Name = "txMult"
        Me.txMult.Size = New System.Drawing.Size(105, 20)
        Me.txMult.TabIndex = 12
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.BackStyle = Global.VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(42, 43)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(39, 13)
        Me.Label3.TabIndex = 15
        Me.Label3.Text = "Divisor"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.BackStyle = Global.VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(15, 19)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(66, 13)
        Me.Label2.TabIndex = 14
        Me.Label2.Text = "Multiplicador"
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me.optOp_001)
        Me.Frame2.Controls.Add(Me.optOp_000)
        Me.Frame2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(180, 12)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Size = New System.Drawing.Size(69, 65)
        Me.Frame2.TabIndex = 5
        Me.Frame2.TabStop = False
        Me.Frame2.Text = "Operação"
        '
        'optOp_001
        '
        Me.optOp_001.BackColor = System.Drawing.SystemColors.Control
        Me.optOp_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optOp_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optOp_001.Location = New System.Drawing.Point(8, 40)
        Me.optOp_001.Name = "optOp_001"
        Me.optOp_001.Size = New System.Drawing.Size(58, 17)
        Me.optOp_001.TabIndex = 7
        Me.optOp_001.TabStop = True
        Me.optOp_001.Text = "&Deduz"
        Me.optOp_001.UseVisualStyleBackColor = False
        '
        'optOp_000
        '
        Me.optOp_000.BackColor = System.Drawing.SystemColors.Control
        Me.optOp_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optOp_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optOp_000.Location = New System.Drawing.Point(8, 20)
        Me.optOp_000.Name = "optOp_000"
        Me.optOp_000.Size = New System.Drawing.Size(58, 17)
        Me.optOp_000.TabIndex = 6
        Me.optOp_000.TabStop = True
        Me.optOp_000.Text = "So&ma"
        Me.optOp_000.UseVisualStyleBackColor = False
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.optRV_001)
        Me.Frame1.Controls.Add(Me.optRV_000)
        Me.Frame1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(80, 12)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Size = New System.Drawing.Size(93, 65)
        Me.Frame1.TabIndex = 2
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "Campo"
        '
        'optRV_001
        '
        Me.optRV_001.BackColor = System.Drawing.SystemColors.Control
        Me.optRV_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optRV_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optRV_001.Location = New System.Drawing.Point(12, 40)
        Me.optRV_001.Name = "optRV_001"
        Me.optRV_001.Size = New System.Drawing.Size(74, 17)
        Me.optRV_001.TabIndex = 4
        Me.optRV_001.TabStop = True
        Me.optRV_001.Text = "&Valor"
        Me.optRV_001.UseVisualStyleBackColor = False
        '
        'optRV_000
        '
        Me.optRV_000.BackColor = System.Drawing.SystemColors.Control
        Me.optRV_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optRV_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optRV_000.Location = New System.Drawing.Point(12, 20)
        Me.optRV_000.Name = "optRV_000"
        Me.optRV_000.Size = New System.Drawing.Size(78, 17)
        Me.optRV_000.TabIndex = 3
        Me.optRV_000.TabStop = True
        Me.optRV_000.Text = "&Referência"
        Me.optRV_000.UseVisualStyleBackColor = False
        '
        'grBase
        '
        Me.grBase.AllowBigSelection = False
        Me.grBase.AllowUserResizing = Global.VBLibrary.MSFlexGridLib.AllowUserResizeSettings.flexResizeColumns
        Me.grBase.Appearance = Global.VBLibrary.MSFlexGridLib.AppearanceSettings.flexFlat
        Me.grBase.BackColor = System.Drawing.Color.White
        Me.grBase.BackColorBkg = System.Drawing.Color.Empty
        Me.grBase.BackColorFixed = System.Drawing.Color.Empty
        Me.grBase.BackColorSel = System.Drawing.Color.Empty
        Me.grBase.BorderStyle = Global.VBLibrary.MSFlexGridLib.BorderStyleSettings.flexBorderNone
        Me.grBase.FixedCols = 0
        Me.grBase.FocusRect = Global.VBLibrary.MSFlexGridLib.FocusRectSettings.flexFocusNone
        Me.grBase.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grBase.ForeColorFixed = System.Drawing.Color.Empty
        Me.grBase.ForeColorSel = System.Drawing.Color.Red
        Me.grBase.FormatString = Nothing
        Me.grBase.GridColor = System.Drawing.Color.Empty
        Me.grBase.GridColorFixed = System.Drawing.Color.Empty
        Me.grBase.GridLines = Global.VBLibrary.MSFlexGridLib.GridLineSettings.flexGridNone
        Me.grBase.GridLinesFixed = Global.VBLibrary.MSFlexGridLib.GridLineSettings.flexGridNone
        Me.grBase.GridLineWidth = CType(0, Short)
        Me.grBase.HighLight = Global.VBLibrary.MSFlexGridLib.HighLightSettings.flexHighlightNever
        Me.grBase.Location = New System.Drawing.Point(8, 116)
        Me.grBase.Name = "grBase"
        Me.grBase.Redraw = False
        Me.grBase.ScrollBars = Global.VBLibrary.MSFlexGridLib.ScrollBarsSettings.flexScrollBarVertical
        Me.grBase.SelectionMode = Global.VBLibrary.MSFlexGridLib.SelectionModeSettings.flexSelectionByRow
        Me.grBase.Size = New System.Drawing.Size(593, 389)
        Me.grBase.TabIndex = 0
        '
        'f76RubricaBases
        '
        Me.AcceptButton = Me.cmdProcessa
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BorderStyle = Global.VBLibrary.VBRUN.FormBorderStyleConstants.vbFixedSingle
        Me.ClientSize = New System.Drawing.Size(609, 602)
        Me.Controls.Add(Me.stBar)
        Me.Controls.Add(Me.CRTBAR1)
        Me.Controls.Add(Me.Picture1)
        Me.Controls.Add(Me.frEdVinc)
        Me.Controls.Add(Me.grBase)
        Me.Controls.Add(Me.stBar_Control)
        Me.HelpContextID = 60102400
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(8, 39)
        Me.MaxButton = False
        Me.MinButton = False
        Me.MinimizeBox = False
        Me.Name = "f76RubricaBases"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Rubricas"
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Picture1.ResumeLayout(False)
        Me.Picture1.PerformLayout()
        CType(Me.stBar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.stBar_Control.ResumeLayout(False)
        Me.stBar_Control.PerformLayout()
        Me.frEdVinc.ResumeLayout(False)
        CType(Me.picOk, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame4.ResumeLayout(False)
        Me.Frame3.ResumeLayout(False)
        Me.Frame3.PerformLayout()
        Me.Frame2.ResumeLayout(False)
        Me.Frame1.ResumeLayout(False)
        CType(Me.grBase, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
