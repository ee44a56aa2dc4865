Partial Class MDILantalia
    Inherits VBLibrary.VB6MdiForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MDILantalia))
        Me.ImageList1 = New VBLibrary.VB6ImageList()
        Me.ImageList1_Control = New System.Windows.Forms.ImageList(Me.components)
        Me.Timer1 = New VBLibrary.VB6Timer(Me.components)
        Me.Toolbar = New VBLibrary.VB6Toolbar()
        Me.Toolbar_Control = New System.Windows.Forms.ToolStrip()
        Me.Toolbar_Button1 = New System.Windows.Forms.ToolStripButton()
        Me.Toolbar_Button2 = New System.Windows.Forms.ToolStripButton()
        Me.Toolbar_Button3 = New System.Windows.Forms.ToolStripSeparator()
        Me.Toolbar_Button4 = New System.Windows.Forms.ToolStripButton()
        Me.Toolbar_Button5 = New System.Windows.Forms.ToolStripButton()
        Me.Toolbar_Button6 = New System.Windows.Forms.ToolStripButton()
        Me.Toolbar_Button7 = New System.Windows.Forms.ToolStripSeparator()
        Me.Toolbar_Button8 = New System.Windows.Forms.ToolStripButton()
        Me.Toolbar_Button9 = New System.Windows.Forms.ToolStripButton()
        Me.Toolbar_Button10 = New System.Windows.Forms.ToolStripButton()
        Me.Toolbar_Button11 = New System.Windows.Forms.ToolStripButton()
        Me.Toolbar_Button12 = New System.Windows.Forms.ToolStripButton()
        Me.Toolbar_Button13 = New System.Windows.Forms.ToolStripSeparator()
        Me.Toolbar_Button14 = New System.Windows.Forms.ToolStripButton()
        Me.Toolbar_Button15 = New System.Windows.Forms.ToolStripButton()
        Me.Toolbar_Button16 = New System.Windows.Forms.ToolStripButton()
        Me.Toolbar_Button17 = New System.Windows.Forms.ToolStripButton()
        Me.Toolbar_Button18 = New System.Windows.Forms.ToolStripButton()
        Me.Toolbar_Button19 = New System.Windows.Forms.ToolStripButton()
        Me.Toolbar_Button20 = New System.Windows.Forms.ToolStripButton()
        Me.Toolbar_Button99 = New System.Windows.Forms.ToolStripButton()
        Me.picSelEmp = New VBLibrary.VB6PictureBox()
        Me.cbEmpresa = New VBLibrary.VB6ComboBox()
        Me.cmdFecha = New VBLibrary.VB6CommandButton()
        Me.Label1 = New VBLibrary.VB6Label()
        Me.stBar = New VBLibrary.VB6StatusBar()
        Me.stBar_Control = New System.Windows.Forms.StatusStrip()
        Me.stBar_Panel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.stBar_Panel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.stBar_Panel3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.stBar_Panel4 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.stBar_Panel5 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.stBar_Panel6 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.stBar_Panel7 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.stBar_Panel8 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.MenuStrip1 = New VBLibrary.VB6MainMenu()
        Me.mnuArquivo = New VBLibrary.VB6Menu()
        Me.mnuArqOpc_000 = New VBLibrary.VB6Menu()
        Me.mnuArqOpc_001 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuArqOpc_002 = New VBLibrary.VB6Menu()
        Me.mnuArqOpc_003 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuArqOpc_004 = New VBLibrary.VB6Menu()
        Me.mnuArqOpc_005 = New VBLibrary.VB6Menu()
        Me.mnuArqOpc_006 = New VBLibrary.VB6Menu()
        Me.mnuArqOpc_007 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuArqOpc_008 = New VBLibrary.VB6Menu()
        Me.mnuCadastros = New VBLibrary.VB6Menu()
        Me.mnuCadOpc_000 = New VBLibrary.VB6Menu()
        Me.mnuCadOpc_001 = New VBLibrary.VB6Menu()
        Me.mnuCadOpc_002 = New VBLibrary.VB6Menu()
        Me.mnuCadOpc_003 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuCadOpc_004 = New VBLibrary.VB6Menu()
        Me.mnuCadOpc_005 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuCadOpc_006 = New VBLibrary.VB6Menu()
        Me.mnuCadOpc_007 = New VBLibrary.VB6Menu()
        Me.mnuCadOpc_008 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuCadOpc_009 = New VBLibrary.VB6Menu()
        Me.mnuativ_000 = New VBLibrary.VB6Menu()
        Me.mnuativ_001 = New VBLibrary.VB6Menu()
        Me.mnuCadOpc_010 = New VBLibrary.VB6Menu()
        Me.mnuPagto = New VBLibrary.VB6Menu()
        Me.mnuPagOpc_000 = New VBLibrary.VB6Menu()
        Me.mnuPagOpc_001 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuPagOpc_002 = New VBLibrary.VB6Menu()
        Me.mnuMovOpc_000 = New VBLibrary.VB6Menu()
        Me.mnuMovOpc_001 = New VBLibrary.VB6Menu()
        Me.mnuMovOpc_002 = New VBLibrary.VB6Menu()
        Me.mnuMovOpc_003 = New VBLibrary.VB6Menu()
        Me.mnuMovOpc_004 = New VBLibrary.VB6Menu()
        Me.mnuMovOpc_005 = New VBLibrary.VB6Menu()
        Me.mnuMovOpc_006 = New VBLibrary.VB6Menu()
        Me.mnuPagOpc_003 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuPagOpc_004 = New VBLibrary.VB6Menu()
        Me.mnuPagOpcFer_000 = New VBLibrary.VB6Menu()
        Me.mnuPagOpcFer_001 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuPagOpcFer_002 = New VBLibrary.VB6Menu()
        Me.mnuPagOpcFer_003 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuPagOpcFer_004 = New VBLibrary.VB6Menu()
        Me.mnuPagOpcFer_005 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuPagOpcFer_006 = New VBLibrary.VB6Menu()
        Me.mnuPagOpcFer_007 = New VBLibrary.VB6Menu()
        Me.mnuPagOpcFer_008 = New VBLibrary.VB6Menu()
        Me.mnuPagOpcFer_009 = New VBLibrary.VB6Menu()
        Me.mnuPagOpcFer_010 = New VBLibrary.VB6Menu()
        Me.mnuPagOpcFer_011 = New VBLibrary.VB6Menu()
        Me.mnuPagOpcFer_012 = New VBLibrary.VB6Menu()
        Me.mnuPagOpc_005 = New VBLibrary.VB6Menu()
        Me.mnuPagOpcRes_000 = New VBLibrary.VB6Menu()
        Me.mnuPagOpcRes_001 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuPagOpcRes_002 = New VBLibrary.VB6Menu()
        Me.mnuPagOpcRes_003 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuPagOpcRes_004 = New VBLibrary.VB6Menu()
        Me.mnuPagOpcRes_005 = New VBLibrary.VB6Menu()
        Me.mnuPagOpcRes_006 = New VBLibrary.VB6Menu()
        Me.mnuPagOpcRes_007 = New VBLibrary.VB6Menu()
        Me.mnuPagOpcRes_008 = New VBLibrary.VB6Menu()
        Me.mnuPagOpcRes_009 = New VBLibrary.VB6Menu()
        Me.mnuPagOpcRes_010 = New VBLibrary.VB6Menu()
        Me.mnuPagOpcRes_011 = New VBLibrary.VB6Menu()
        Me.mnuPagOpcRes_012 = New VBLibrary.VB6Menu()
        Me.mnuPagOpcRes_013 = New VBLibrary.VB6Menu()
        Me.mnuPagOpc_006 = New VBLibrary.VB6Menu()
        Me.mnuPagOpcFol_000 = New VBLibrary.VB6Menu()
        Me.mnuPagOpcFol_001 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuPagOpcFol_002 = New VBLibrary.VB6Menu()
        Me.mnuPagOpcFol_003 = New VBLibrary.VB6Menu()
        Me.mnuPagOpcFol_004 = New VBLibrary.VB6Menu()
        Me.mnuPagOpcFol_005 = New VBLibrary.VB6Menu()
        Me.mnuPagOpcFol_006 = New VBLibrary.VB6Menu()
        Me.mnuPagOpcFol_007 = New VBLibrary.VB6Menu()
        Me.mnuPagOpcFol_008 = New VBLibrary.VB6Menu()
        Me.mnuPagOpc_007 = New VBLibrary.VB6Menu()
        Me.mnuPagOpcLicP_000 = New VBLibrary.VB6Menu()
        Me.mnuPagOpcLicP_001 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuPagOpcLicP_002 = New VBLibrary.VB6Menu()
        Me.mnuPagOpcLicP_003 = New VBLibrary.VB6Menu()
        Me.mnuPagOpc_008 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuPagOpc_009 = New VBLibrary.VB6Menu()
        Me.mnuPagOpc_010 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuConsgLinxOpcLicP_001 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuConsgLinxOpcLicP_002 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuConsgLinxOpcLicP_003 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOpcoes = New VBLibrary.VB6Menu()
        Me.mnuRelat = New VBLibrary.VB6Menu()
        Me.mnuRelatOpc_000 = New VBLibrary.VB6Menu()
        Me.mnuRelatOpc_001 = New VBLibrary.VB6Menu()
        Me.mnuRelatOpc_002 = New VBLibrary.VB6Menu()
        Me.mnuRelatOpc_003 = New VBLibrary.VB6Menu()
        Me.mnuRelatOpc_004 = New VBLibrary.VB6Menu()
        Me.mnuRelatOpc_005 = New VBLibrary.VB6Menu()
        Me.mnuRelatOpc_006 = New VBLibrary.VB6Menu()
        Me.mnuRelatOpc_007 = New VBLibrary.VB6Menu()
        Me.mnuRelatOpc_008 = New VBLibrary.VB6Menu()
        Me.mnuRelatOpc_009 = New VBLibrary.VB6Menu()
        Me.mnuRelatOpc_010 = New VBLibrary.VB6Menu()
        Me.mnuRelatOpc_011 = New VBLibrary.VB6Menu()
        Me.mnuRelatOpc_012 = New VBLibrary.VB6Menu()
        Me.mnuRelatOpc_013 = New VBLibrary.VB6Menu()
        Me.mnuRelatOpc_014 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuRelatOpc_015 = New VBLibrary.VB6Menu()
        Me.mnuRelatOpc_016 = New VBLibrary.VB6Menu()
        Me.mnuRelatOpc_017 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuRelatOpc_018 = New VBLibrary.VB6Menu()
        Me.mnuRelatOpc_019 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuRelatOpc_020 = New VBLibrary.VB6Menu()
        Me.mnuRelatOpc_021 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuRelatOpc_022 = New VBLibrary.VB6Menu()
        Me.mnuRelatOpc_023 = New VBLibrary.VB6Menu()
        Me.mnuRelatOpc_024 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuRelatOpc_025 = New VBLibrary.VB6Menu()
        Me.mnuCustom = New VBLibrary.VB6Menu()
        Me.mnuCustomOpc_000 = New VBLibrary.VB6Menu()
        Me.mnuAjuda = New VBLibrary.VB6Menu()
        Me.mnuAjuOpc_000 = New VBLibrary.VB6Menu()
        Me.mnuAjuOpc_001 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuAjuOpc_002 = New VBLibrary.VB6Menu()
        Me.NotifyIcon1 = New System.Windows.Forms.NotifyIcon(Me.components)
        CType(Me.ImageList1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Toolbar_Control.SuspendLayout()
        CType(Me.picSelEmp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.picSelEmp.SuspendLayout()
        CType(Me.stBar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.stBar_Control.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ImageList1
        '
        Me.ImageList1.ImageList = Me.ImageList1_Control
        Me.ImageList1.MaskColor = System.Drawing.Color.Silver
        Me.ImageList1.Name = "ImageList1"
        Me.ImageList1.Name6 = "ImageList1"
        Me.ImageList1.ParentForm = Me
        '
        'ImageList1_Control
        '
        Me.ImageList1_Control.Images.AddStrip(New System.Drawing.Bitmap(480, 16)) ' the toolbar art is missing: 30 blank images
        Me.ImageList1_Control.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1_Control.Images.SetKeyName(0, "")
        Me.ImageList1_Control.Images.SetKeyName(1, "")
        Me.ImageList1_Control.Images.SetKeyName(2, "")
        Me.ImageList1_Control.Images.SetKeyName(3, "")
        Me.ImageList1_Control.Images.SetKeyName(4, "")
        Me.ImageList1_Control.Images.SetKeyName(5, "")
        Me.ImageList1_Control.Images.SetKeyName(6, "")
        Me.ImageList1_Control.Images.SetKeyName(7, "")
        Me.ImageList1_Control.Images.SetKeyName(8, "")
        Me.ImageList1_Control.Images.SetKeyName(9, "")
        Me.ImageList1_Control.Images.SetKeyName(10, "")
        Me.ImageList1_Control.Images.SetKeyName(11, "")
        Me.ImageList1_Control.Images.SetKeyName(12, "")
        Me.ImageList1_Control.Images.SetKeyName(13, "")
        Me.ImageList1_Control.Images.SetKeyName(14, "")
        Me.ImageList1_Control.Images.SetKeyName(15, "")
        Me.ImageList1_Control.Images.SetKeyName(16, "")
        Me.ImageList1_Control.Images.SetKeyName(17, "")
        Me.ImageList1_Control.Images.SetKeyName(18, "")
        Me.ImageList1_Control.Images.SetKeyName(19, "")
        Me.ImageList1_Control.Images.SetKeyName(20, "")
        Me.ImageList1_Control.Images.SetKeyName(21, "")
        Me.ImageList1_Control.Images.SetKeyName(22, "")
        Me.ImageList1_Control.Images.SetKeyName(23, "")
        Me.ImageList1_Control.Images.SetKeyName(24, "")
        Me.ImageList1_Control.Images.SetKeyName(25, "")
        Me.ImageList1_Control.Images.SetKeyName(26, "")
        Me.ImageList1_Control.Images.SetKeyName(27, "")
        Me.ImageList1_Control.Images.SetKeyName(28, "")
        Me.ImageList1_Control.Images.SetKeyName(29, "")
        '
        'Timer1
        '
        Me.Timer1.Name6 = "Timer1"
        Me.Timer1.ParentForm = Me
        '
        'Toolbar
        '
        Me.Toolbar.ButtonHeight = 329.7451!
        Me.Toolbar.ButtonWidth = 345.0425!
        Me.Toolbar.ImageList = Me.ImageList1
        Me.Toolbar.Location = New System.Drawing.Point(0, 24)
        Me.Toolbar.Name = "Toolbar"
        Me.Toolbar.Size = New System.Drawing.Size(2, 2)
        Me.Toolbar.ToolStrip = Me.Toolbar_Control
        '
        'Toolbar_Control
        '
        Me.Toolbar_Control.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Toolbar_Control.ImageList = Me.ImageList1.ImageList
        Me.Toolbar_Control.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Toolbar_Button1, Me.Toolbar_Button2, Me.Toolbar_Button3, Me.Toolbar_Button4, Me.Toolbar_Button5, Me.Toolbar_Button6, Me.Toolbar_Button7, Me.Toolbar_Button8, Me.Toolbar_Button9, Me.Toolbar_Button10, Me.Toolbar_Button11, Me.Toolbar_Button12, Me.Toolbar_Button13, Me.Toolbar_Button14, Me.Toolbar_Button15, Me.Toolbar_Button16, Me.Toolbar_Button17, Me.Toolbar_Button18, Me.Toolbar_Button19, Me.Toolbar_Button20, Me.Toolbar_Button99})
        Me.Toolbar_Control.Location = New System.Drawing.Point(0, 24)
        Me.Toolbar_Control.Name = "Toolbar_Control"
        Me.Toolbar_Control.Size = New System.Drawing.Size(663, 25)
        Me.Toolbar_Control.TabIndex = 5
        '
        'Toolbar_Button1
        '
        Me.Toolbar_Button1.AutoSize = False
        Me.Toolbar_Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Toolbar_Button1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Toolbar_Button1.ImageIndex = 0
        Me.Toolbar_Button1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Toolbar_Button1.ImageTransparentColor = System.Drawing.Color.Silver
        Me.Toolbar_Button1.Name = "Toolbar_Button1"
        Me.Toolbar_Button1.Size = New System.Drawing.Size(23, 22)
        Me.Toolbar_Button1.Tag = "Key" & Global.Microsoft.VisualBasic.ChrW(13) & "SAI" & Global.Microsoft.VisualBasic.ChrW(10)
        Me.Toolbar_Button1.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Toolbar_Button1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.Toolbar_Button1.ToolTipText = "Encerra o Programa"
        '
        'Toolbar_Button2
        '
        Me.Toolbar_Button2.AutoSize = False
        Me.Toolbar_Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Toolbar_Button2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Toolbar_Button2.ImageIndex = 25
        Me.Toolbar_Button2.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Toolbar_Button2.ImageTransparentColor = System.Drawing.Color.Silver
        Me.Toolbar_Button2.Name = "Toolbar_Button2"
        Me.Toolbar_Button2.Size = New System.Drawing.Size(23, 22)
        Me.Toolbar_Button2.Tag = "Key" & Global.Microsoft.VisualBasic.ChrW(13) & "EMPRESA" & Global.Microsoft.VisualBasic.ChrW(10)
        Me.Toolbar_Button2.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Toolbar_Button2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.Toolbar_Button2.ToolTipText = "Seleciona Empresa"
        '
        'Toolbar_Button3
        '
        Me.Toolbar_Button3.AutoSize = False
        Me.Toolbar_Button3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Toolbar_Button3.Name = "Toolbar_Button3"
        Me.Toolbar_Button3.Size = New System.Drawing.Size(7, 22)
        Me.Toolbar_Button3.Tag = "Style" & Global.Microsoft.VisualBasic.ChrW(13) & "3" & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'Toolbar_Button4
        '
        Me.Toolbar_Button4.AutoSize = False
        Me.Toolbar_Button4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Toolbar_Button4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Toolbar_Button4.ImageIndex = 2
        Me.Toolbar_Button4.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Toolbar_Button4.ImageTransparentColor = System.Drawing.Color.Silver
        Me.Toolbar_Button4.Name = "Toolbar_Button4"
        Me.Toolbar_Button4.Size = New System.Drawing.Size(23, 22)
        Me.Toolbar_Button4.Tag = "Key" & Global.Microsoft.VisualBasic.ChrW(13) & "CALENDARIO" & Global.Microsoft.VisualBasic.ChrW(10)
        Me.Toolbar_Button4.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Toolbar_Button4.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.Toolbar_Button4.ToolTipText = "Abre o Calendário"
        '
        'Toolbar_Button5
        '
        Me.Toolbar_Button5.AutoSize = False
        Me.Toolbar_Button5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Toolbar_Button5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Toolbar_Button5.ImageIndex = 3
        Me.Toolbar_Button5.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Toolbar_Button5.ImageTransparentColor = System.Drawing.Color.Silver
        Me.Toolbar_Button5.Name = "Toolbar_Button5"
        Me.Toolbar_Button5.Size = New System.Drawing.Size(23, 22)
        Me.Toolbar_Button5.Tag = "Key" & Global.Microsoft.VisualBasic.ChrW(13) & "CALC" & Global.Microsoft.VisualBasic.ChrW(10)
        Me.Toolbar_Button5.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Toolbar_Button5.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.Toolbar_Button5.ToolTipText = "Abre a Calculadora do Windows"
        '
        'Toolbar_Button6
        '
        Me.Toolbar_Button6.AutoSize = False
        Me.Toolbar_Button6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Toolbar_Button6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Toolbar_Button6.ImageIndex = 4
        Me.Toolbar_Button6.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Toolbar_Button6.ImageTransparentColor = System.Drawing.Color.Silver
        Me.Toolbar_Button6.Name = "Toolbar_Button6"
        Me.Toolbar_Button6.Size = New System.Drawing.Size(23, 22)
        Me.Toolbar_Button6.Tag = "Key" & Global.Microsoft.VisualBasic.ChrW(13) & "AJUDA" & Global.Microsoft.VisualBasic.ChrW(10)
        Me.Toolbar_Button6.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Toolbar_Button6.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.Toolbar_Button6.ToolTipText = "Abre a Ajuda on-line"
        '
        'Toolbar_Button7
        '
        Me.Toolbar_Button7.AutoSize = False
        Me.Toolbar_Button7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Toolbar_Button7.Name = "Toolbar_Button7"
        Me.Toolbar_Button7.Size = New System.Drawing.Size(7, 22)
        Me.Toolbar_Button7.Tag = "Style" & Global.Microsoft.VisualBasic.ChrW(13) & "3" & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'Toolbar_Button8
        '
        Me.Toolbar_Button8.AutoSize = False
        Me.Toolbar_Button8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Toolbar_Button8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Toolbar_Button8.ImageIndex = 20
        Me.Toolbar_Button8.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Toolbar_Button8.ImageTransparentColor = System.Drawing.Color.Silver
        Me.Toolbar_Button8.Name = "Toolbar_Button8"
        Me.Toolbar_Button8.Size = New System.Drawing.Size(23, 22)
        Me.Toolbar_Button8.Tag = "Key" & Global.Microsoft.VisualBasic.ChrW(13) & "LDR" & Global.Microsoft.VisualBasic.ChrW(10)
        Me.Toolbar_Button8.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Toolbar_Button8.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.Toolbar_Button8.ToolTipText = "Abre o Editor de Regras"
        '
        'Toolbar_Button9
        '
        Me.Toolbar_Button9.AutoSize = False
        Me.Toolbar_Button9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Toolbar_Button9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Toolbar_Button9.ImageIndex = 5
        Me.Toolbar_Button9.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Toolbar_Button9.ImageTransparentColor = System.Drawing.Color.Silver
        Me.Toolbar_Button9.Name = "Toolbar_Button9"
        Me.Toolbar_Button9.Size = New System.Drawing.Size(23, 22)
        Me.Toolbar_Button9.Tag = "Key" & Global.Microsoft.VisualBasic.ChrW(13) & "RUBRICAS" & Global.Microsoft.VisualBasic.ChrW(10)
        Me.Toolbar_Button9.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Toolbar_Button9.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.Toolbar_Button9.ToolTipText = "Cadastro de Rubricas"
        '
        'Toolbar_Button10
        '
        Me.Toolbar_Button10.AutoSize = False
        Me.Toolbar_Button10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Toolbar_Button10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Toolbar_Button10.ImageIndex = 6
        Me.Toolbar_Button10.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Toolbar_Button10.ImageTransparentColor = System.Drawing.Color.Silver
        Me.Toolbar_Button10.Name = "Toolbar_Button10"
        Me.Toolbar_Button10.Size = New System.Drawing.Size(23, 22)
        Me.Toolbar_Button10.Tag = "Key" & Global.Microsoft.VisualBasic.ChrW(13) & "RUBFIXAS" & Global.Microsoft.VisualBasic.ChrW(10)
        Me.Toolbar_Button10.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Toolbar_Button10.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.Toolbar_Button10.ToolTipText = "Cadastro de Rubricas Fixas"
        '
        'Toolbar_Button11
        '
        Me.Toolbar_Button11.AutoSize = False
        Me.Toolbar_Button11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Toolbar_Button11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Toolbar_Button11.ImageIndex = 21
        Me.Toolbar_Button11.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Toolbar_Button11.ImageTransparentColor = System.Drawing.Color.Silver
        Me.Toolbar_Button11.Name = "Toolbar_Button11"
        Me.Toolbar_Button11.Size = New System.Drawing.Size(23, 22)
        Me.Toolbar_Button11.Tag = "Key" & Global.Microsoft.VisualBasic.ChrW(13) & "FOLHAS" & Global.Microsoft.VisualBasic.ChrW(10)
        Me.Toolbar_Button11.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Toolbar_Button11.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.Toolbar_Button11.ToolTipText = "Cadastro de Folhas e Procedimentos"
        '
        'Toolbar_Button12
        '
        Me.Toolbar_Button12.AutoSize = False
        Me.Toolbar_Button12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Toolbar_Button12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Toolbar_Button12.ImageIndex = 7
        Me.Toolbar_Button12.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Toolbar_Button12.ImageTransparentColor = System.Drawing.Color.Silver
        Me.Toolbar_Button12.Name = "Toolbar_Button12"
        Me.Toolbar_Button12.Size = New System.Drawing.Size(23, 22)
        Me.Toolbar_Button12.Tag = "Key" & Global.Microsoft.VisualBasic.ChrW(13) & "TABELAS" & Global.Microsoft.VisualBasic.ChrW(10)
        Me.Toolbar_Button12.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Toolbar_Button12.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.Toolbar_Button12.ToolTipText = "Tabelas de Valores"
        '
        'Toolbar_Button13
        '
        Me.Toolbar_Button13.AutoSize = False
        Me.Toolbar_Button13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Toolbar_Button13.Name = "Toolbar_Button13"
        Me.Toolbar_Button13.Size = New System.Drawing.Size(7, 22)
        Me.Toolbar_Button13.Tag = "Style" & Global.Microsoft.VisualBasic.ChrW(13) & "3" & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'Toolbar_Button14
        '
        Me.Toolbar_Button14.AutoSize = False
        Me.Toolbar_Button14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Toolbar_Button14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Toolbar_Button14.ImageIndex = 8
        Me.Toolbar_Button14.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Toolbar_Button14.ImageTransparentColor = System.Drawing.Color.Silver
        Me.Toolbar_Button14.Name = "Toolbar_Button14"
        Me.Toolbar_Button14.Size = New System.Drawing.Size(23, 22)
        Me.Toolbar_Button14.Tag = "Key" & Global.Microsoft.VisualBasic.ChrW(13) & "SELFOLHA" & Global.Microsoft.VisualBasic.ChrW(10)
        Me.Toolbar_Button14.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Toolbar_Button14.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.Toolbar_Button14.ToolTipText = "Seleção de Folhas de Pagamento"
        '
        'Toolbar_Button15
        '
        Me.Toolbar_Button15.AutoSize = False
        Me.Toolbar_Button15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Toolbar_Button15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Toolbar_Button15.ImageIndex = 27
        Me.Toolbar_Button15.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Toolbar_Button15.ImageTransparentColor = System.Drawing.Color.Silver
        Me.Toolbar_Button15.Name = "Toolbar_Button15"
        Me.Toolbar_Button15.Size = New System.Drawing.Size(23, 22)
        Me.Toolbar_Button15.Tag = "Key" & Global.Microsoft.VisualBasic.ChrW(13) & "MOVIMENTO" & Global.Microsoft.VisualBasic.ChrW(10)
        Me.Toolbar_Button15.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Toolbar_Button15.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.Toolbar_Button15.ToolTipText = "Movimento para a Folha - Seletivo"
        '
        'Toolbar_Button16
        '
        Me.Toolbar_Button16.AutoSize = False
        Me.Toolbar_Button16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Toolbar_Button16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Toolbar_Button16.ImageIndex = 9
        Me.Toolbar_Button16.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Toolbar_Button16.ImageTransparentColor = System.Drawing.Color.Silver
        Me.Toolbar_Button16.Name = "Toolbar_Button16"
        Me.Toolbar_Button16.Size = New System.Drawing.Size(23, 22)
        Me.Toolbar_Button16.Tag = "Key" & Global.Microsoft.VisualBasic.ChrW(13) & "FERIAS" & Global.Microsoft.VisualBasic.ChrW(10)
        Me.Toolbar_Button16.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Toolbar_Button16.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.Toolbar_Button16.ToolTipText = "Programação de Férias"
        '
        'Toolbar_Button17
        '
        Me.Toolbar_Button17.AutoSize = False
        Me.Toolbar_Button17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Toolbar_Button17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Toolbar_Button17.ImageIndex = 10
        Me.Toolbar_Button17.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Toolbar_Button17.ImageTransparentColor = System.Drawing.Color.Silver
        Me.Toolbar_Button17.Name = "Toolbar_Button17"
        Me.Toolbar_Button17.Size = New System.Drawing.Size(23, 22)
        Me.Toolbar_Button17.Tag = "Key" & Global.Microsoft.VisualBasic.ChrW(13) & "RESCISAO" & Global.Microsoft.VisualBasic.ChrW(10)
        Me.Toolbar_Button17.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Toolbar_Button17.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.Toolbar_Button17.ToolTipText = "Seleção de Rescisão"
        '
        'Toolbar_Button18
        '
        Me.Toolbar_Button18.AutoSize = False
        Me.Toolbar_Button18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Toolbar_Button18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Toolbar_Button18.ImageIndex = 11
        Me.Toolbar_Button18.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Toolbar_Button18.ImageTransparentColor = System.Drawing.Color.Silver
        Me.Toolbar_Button18.Name = "Toolbar_Button18"
        Me.Toolbar_Button18.Size = New System.Drawing.Size(23, 22)
        Me.Toolbar_Button18.Tag = "Key" & Global.Microsoft.VisualBasic.ChrW(13) & "CALCULO" & Global.Microsoft.VisualBasic.ChrW(10)
        Me.Toolbar_Button18.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Toolbar_Button18.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.Toolbar_Button18.ToolTipText = "Diálogo de Cálculo p/ Folha Selecionada"
        '
        'Toolbar_Button19
        '
        Me.Toolbar_Button19.AutoSize = False
        Me.Toolbar_Button19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Toolbar_Button19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Toolbar_Button19.ImageIndex = 12
        Me.Toolbar_Button19.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Toolbar_Button19.ImageTransparentColor = System.Drawing.Color.Silver
        Me.Toolbar_Button19.Name = "Toolbar_Button19"
        Me.Toolbar_Button19.Size = New System.Drawing.Size(23, 22)
        Me.Toolbar_Button19.Tag = "Key" & Global.Microsoft.VisualBasic.ChrW(13) & "FICHAFIN" & Global.Microsoft.VisualBasic.ChrW(10)
        Me.Toolbar_Button19.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Toolbar_Button19.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.Toolbar_Button19.ToolTipText = "Ficha Financeira"
        '
        'Toolbar_Button20
        '
        Me.Toolbar_Button20.AutoSize = False
        Me.Toolbar_Button20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Toolbar_Button20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Toolbar_Button20.ImageIndex = 29
        Me.Toolbar_Button20.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Toolbar_Button20.ImageTransparentColor = System.Drawing.Color.Silver
        Me.Toolbar_Button20.Name = "Toolbar_Button20"
        Me.Toolbar_Button20.Size = New System.Drawing.Size(23, 22)
        Me.Toolbar_Button20.Tag = "Key" & Global.Microsoft.VisualBasic.ChrW(13) & "LICPREMIO" & Global.Microsoft.VisualBasic.ChrW(10)
        Me.Toolbar_Button20.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Toolbar_Button20.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.Toolbar_Button20.ToolTipText = "Licença Prêmio"
        '
        'Toolbar_Button99
        '
        Me.Toolbar_Button99.AutoSize = False
        Me.Toolbar_Button99.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Toolbar_Button99.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Toolbar_Button99.Image = CType(resources.GetObject("Toolbar_Button99.Image"), System.Drawing.Image)
        Me.Toolbar_Button99.ImageTransparentColor = System.Drawing.Color.Silver
        Me.Toolbar_Button99.Name = "Toolbar_Button99"
        Me.Toolbar_Button99.Size = New System.Drawing.Size(23, 22)
        Me.Toolbar_Button99.Tag = "Key" & Global.Microsoft.VisualBasic.ChrW(13) & "GRAVATELA" & Global.Microsoft.VisualBasic.ChrW(10)
        Me.Toolbar_Button99.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Toolbar_Button99.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.Toolbar_Button99.ToolTipText = "Grava a tela"
        '
        'picSelEmp
        '
        Me.picSelEmp.BackColor = System.Drawing.SystemColors.Control
        Me.picSelEmp.BorderStyle = VBLibrary.VB6BorderStyleConstants.vb3DSunkenBorder
        Me.picSelEmp.Controls.Add(Me.cbEmpresa)
        Me.picSelEmp.Controls.Add(Me.cmdFecha)
        Me.picSelEmp.Controls.Add(Me.Label1)
        Me.picSelEmp.Dock = System.Windows.Forms.DockStyle.Top
        Me.picSelEmp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.picSelEmp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.picSelEmp.Location = New System.Drawing.Point(0, 49)
        Me.picSelEmp.Name = "picSelEmp"
        Me.picSelEmp.Size = New System.Drawing.Size(663, 29)
        Me.picSelEmp.TabIndex = 1
        '
        'cbEmpresa
        '
        Me.cbEmpresa.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbEmpresa.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbEmpresa.Location = New System.Drawing.Point(110, 2)
        Me.cbEmpresa.Name = "cbEmpresa"
        Me.cbEmpresa.Size = New System.Drawing.Size(441, 21)
        Me.cbEmpresa.Style = VBLibrary.VBRUN.ComboBoxConstants.vbComboDropdownList
        Me.cbEmpresa.TabIndex = 2
        '
        'cmdFecha
        '
        Me.cmdFecha.BackColor = System.Drawing.SystemColors.Control
        Me.cmdFecha.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdFecha.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdFecha.Location = New System.Drawing.Point(556, 1)
        Me.cmdFecha.Name = "cmdFecha"
        Me.cmdFecha.Size = New System.Drawing.Size(50, 23)
        Me.cmdFecha.TabIndex = 4
        Me.cmdFecha.Text = "&Fecha"
        Me.cmdFecha.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(8, 4)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(98, 13)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Selecione Empresa"
        '
        'stBar
        '
        Me.stBar.Location = New System.Drawing.Point(0, 245)
        Me.stBar.Name = "stBar"
        Me.stBar.Size = New System.Drawing.Size(2, 2)
        Me.stBar.StatusStrip = Me.stBar_Control
        '
        'stBar_Control
        '
        Me.stBar_Control.BackColor = System.Drawing.SystemColors.Control
        Me.stBar_Control.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.stBar_Control.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.stBar_Panel1, Me.stBar_Panel2, Me.stBar_Panel3, Me.stBar_Panel4, Me.stBar_Panel5, Me.stBar_Panel6, Me.stBar_Panel7, Me.stBar_Panel8})
        Me.stBar_Control.Location = New System.Drawing.Point(0, 245)
        Me.stBar_Control.Name = "stBar_Control"
        Me.stBar_Control.ShowItemToolTips = True
        Me.stBar_Control.Size = New System.Drawing.Size(663, 22)
        Me.stBar_Control.TabIndex = 0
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
        Me.stBar_Panel1.Tag = "MinWidth" & Global.Microsoft.VisualBasic.ChrW(13) & "2001" & Global.Microsoft.VisualBasic.ChrW(10)
        Me.stBar_Panel1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.stBar_Panel1.ToolTipText = "DSN (BD) em uso"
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
        Me.stBar_Panel2.Tag = "AutoSize" & Global.Microsoft.VisualBasic.ChrW(13) & "1" & Global.Microsoft.VisualBasic.ChrW(10)
        Me.stBar_Panel2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.stBar_Panel2.ToolTipText = "Empresa correntemente selecionada"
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
        Me.stBar_Panel3.Tag = "MinWidth" & Global.Microsoft.VisualBasic.ChrW(13) & "600" & Global.Microsoft.VisualBasic.ChrW(10)
        Me.stBar_Panel3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.stBar_Panel3.ToolTipText = "Código da Folha Selecionada"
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
        Me.stBar_Panel4.Tag = "MinWidth" & Global.Microsoft.VisualBasic.ChrW(13) & "3000" & Global.Microsoft.VisualBasic.ChrW(10)
        Me.stBar_Panel4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.stBar_Panel4.ToolTipText = "Descrição da Folha Selecionada"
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
        Me.stBar_Panel5.Tag = "MinWidth" & Global.Microsoft.VisualBasic.ChrW(13) & "850" & Global.Microsoft.VisualBasic.ChrW(10)
        Me.stBar_Panel5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.stBar_Panel5.ToolTipText = "Competência Selecionada"
        '
        'stBar_Panel6
        '
        Me.stBar_Panel6.AutoSize = False
        Me.stBar_Panel6.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.All
        Me.stBar_Panel6.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me.stBar_Panel6.DoubleClickEnabled = True
        Me.stBar_Panel6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.stBar_Panel6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.stBar_Panel6.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.stBar_Panel6.Name = "stBar_Panel6"
        Me.stBar_Panel6.Size = New System.Drawing.Size(98, 17)
        Me.stBar_Panel6.Tag = "MinWidth" & Global.Microsoft.VisualBasic.ChrW(13) & "1000" & Global.Microsoft.VisualBasic.ChrW(10)
        Me.stBar_Panel6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.stBar_Panel6.ToolTipText = "Situação da Folha"
        '
        'stBar_Panel7
        '
        Me.stBar_Panel7.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.All
        Me.stBar_Panel7.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me.stBar_Panel7.DoubleClickEnabled = True
        Me.stBar_Panel7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.stBar_Panel7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.stBar_Panel7.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.stBar_Panel7.Name = "stBar_Panel7"
        Me.stBar_Panel7.Size = New System.Drawing.Size(98, 17)
        Me.stBar_Panel7.Tag = "AutoSize" & Global.Microsoft.VisualBasic.ChrW(13) & "2" & Global.Microsoft.VisualBasic.ChrW(10) & "Text" & Global.Microsoft.VisualBasic.ChrW(13) & "BLOQUEADO" & Global.Microsoft.VisualBasic.ChrW(10) & "MinWidth" & Global.Microsoft.VisualBasic.ChrW(13) & "1240" & Global.Microsoft.VisualBasic.ChrW(10)
        Me.stBar_Panel7.Text = "BLOQUEADO"
        Me.stBar_Panel7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.stBar_Panel7.ToolTipText = "Status do Módulo"
        '
        'stBar_Panel8
        '
        Me.stBar_Panel8.AutoSize = False
        Me.stBar_Panel8.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.All
        Me.stBar_Panel8.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me.stBar_Panel8.DoubleClickEnabled = True
        Me.stBar_Panel8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.stBar_Panel8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.stBar_Panel8.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.stBar_Panel8.Name = "stBar_Panel8"
        Me.stBar_Panel8.Size = New System.Drawing.Size(98, 14)
        Me.stBar_Panel8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.stBar_Panel8.ToolTipText = "Versão do Módulo"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuArquivo, Me.mnuCadastros, Me.mnuPagto, Me.mnuOpcoes, Me.mnuRelat, Me.mnuCustom, Me.mnuAjuda})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(663, 24)
        Me.MenuStrip1.TabIndex = 3
        '
        'mnuArquivo
        '
        Me.mnuArquivo.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuArqOpc_000, Me.mnuArqOpc_001, Me.mnuArqOpc_002, Me.mnuArqOpc_003, Me.mnuArqOpc_004, Me.mnuArqOpc_005, Me.mnuArqOpc_006, Me.mnuArqOpc_007, Me.mnuArqOpc_008})
        Me.mnuArquivo.Name = "mnuArquivo"
        Me.mnuArquivo.Size = New System.Drawing.Size(55, 20)
        Me.mnuArquivo.Text = "&Arquivo"
        '
        'mnuArqOpc_000
        '
        Me.mnuArqOpc_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuArqOpc_000.Name = "mnuArqOpc_000"
        Me.mnuArqOpc_000.Size = New System.Drawing.Size(193, 22)
        Me.mnuArqOpc_000.Text = "Situação do &Colaborador"
        '
        'mnuArqOpc_001
        '
        Me.mnuArqOpc_001.Name = "mnuArqOpc_001"
        Me.mnuArqOpc_001.Size = New System.Drawing.Size(190, 6)
        '
        'mnuArqOpc_002
        '
        Me.mnuArqOpc_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuArqOpc_002.Name = "mnuArqOpc_002"
        Me.mnuArqOpc_002.Size = New System.Drawing.Size(193, 22)
        Me.mnuArqOpc_002.Text = "Seleção de &Empresa..."
        '
        'mnuArqOpc_003
        '
        Me.mnuArqOpc_003.Name = "mnuArqOpc_003"
        Me.mnuArqOpc_003.Size = New System.Drawing.Size(190, 6)
        '
        'mnuArqOpc_004
        '
        Me.mnuArqOpc_004.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuArqOpc_004.Name = "mnuArqOpc_004"
        Me.mnuArqOpc_004.Size = New System.Drawing.Size(193, 22)
        Me.mnuArqOpc_004.Text = "&Altera a Senha..."
        '
        'mnuArqOpc_005
        '
        Me.mnuArqOpc_005.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuArqOpc_005.Name = "mnuArqOpc_005"
        Me.mnuArqOpc_005.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F2), System.Windows.Forms.Keys)
        Me.mnuArqOpc_005.Size = New System.Drawing.Size(193, 22)
        Me.mnuArqOpc_005.Text = "Bloqueia Modelo"
        '
        'mnuArqOpc_006
        '
        Me.mnuArqOpc_006.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuArqOpc_006.Name = "mnuArqOpc_006"
        Me.mnuArqOpc_006.Size = New System.Drawing.Size(193, 22)
        Me.mnuArqOpc_006.Text = "&Mostra títulos Toolbar"
        '
        'mnuArqOpc_007
        '
        Me.mnuArqOpc_007.Name = "mnuArqOpc_007"
        Me.mnuArqOpc_007.Size = New System.Drawing.Size(190, 6)
        '
        'mnuArqOpc_008
        '
        Me.mnuArqOpc_008.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuArqOpc_008.Name = "mnuArqOpc_008"
        Me.mnuArqOpc_008.Size = New System.Drawing.Size(193, 22)
        Me.mnuArqOpc_008.Text = "&Sair"
        '
        'mnuCadastros
        '
        Me.mnuCadastros.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuCadOpc_000, Me.mnuCadOpc_001, Me.mnuCadOpc_002, Me.mnuCadOpc_003, Me.mnuCadOpc_004, Me.mnuCadOpc_005, Me.mnuCadOpc_006, Me.mnuCadOpc_007, Me.mnuCadOpc_008, Me.mnuCadOpc_009, Me.mnuCadOpc_010})
        Me.mnuCadastros.HelpContextID = 60100000
        Me.mnuCadastros.Name = "mnuCadastros"
        Me.mnuCadastros.Size = New System.Drawing.Size(66, 20)
        Me.mnuCadastros.Text = "&Cadastros"
        '
        'mnuCadOpc_000
        '
        Me.mnuCadOpc_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuCadOpc_000.Name = "mnuCadOpc_000"
        Me.mnuCadOpc_000.Size = New System.Drawing.Size(213, 22)
        Me.mnuCadOpc_000.Text = "&Regras"
        '
        'mnuCadOpc_001
        '
        Me.mnuCadOpc_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuCadOpc_001.Name = "mnuCadOpc_001"
        Me.mnuCadOpc_001.Size = New System.Drawing.Size(213, 22)
        Me.mnuCadOpc_001.Text = "R&ubricas"
        '
        'mnuCadOpc_002
        '
        Me.mnuCadOpc_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuCadOpc_002.Name = "mnuCadOpc_002"
        Me.mnuCadOpc_002.Size = New System.Drawing.Size(213, 22)
        Me.mnuCadOpc_002.Text = "Rubricas Fi&xas"
        '
        'mnuCadOpc_003
        '
        Me.mnuCadOpc_003.Name = "mnuCadOpc_003"
        Me.mnuCadOpc_003.Size = New System.Drawing.Size(210, 6)
        '
        'mnuCadOpc_004
        '
        Me.mnuCadOpc_004.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuCadOpc_004.Name = "mnuCadOpc_004"
        Me.mnuCadOpc_004.Size = New System.Drawing.Size(213, 22)
        Me.mnuCadOpc_004.Text = "&Grupos"
        '
        'mnuCadOpc_005
        '
        Me.mnuCadOpc_005.Name = "mnuCadOpc_005"
        Me.mnuCadOpc_005.Size = New System.Drawing.Size(210, 6)
        '
        'mnuCadOpc_006
        '
        Me.mnuCadOpc_006.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuCadOpc_006.Name = "mnuCadOpc_006"
        Me.mnuCadOpc_006.Size = New System.Drawing.Size(213, 22)
        Me.mnuCadOpc_006.Text = "&Folhas e Procedimentos"
        '
        'mnuCadOpc_007
        '
        Me.mnuCadOpc_007.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuCadOpc_007.Name = "mnuCadOpc_007"
        Me.mnuCadOpc_007.Size = New System.Drawing.Size(213, 22)
        Me.mnuCadOpc_007.Text = "&Tabelas de Faixas de Valores"
        '
        'mnuCadOpc_008
        '
        Me.mnuCadOpc_008.Name = "mnuCadOpc_008"
        Me.mnuCadOpc_008.Size = New System.Drawing.Size(210, 6)
        '
        'mnuCadOpc_009
        '
        Me.mnuCadOpc_009.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuativ_000, Me.mnuativ_001})
        Me.mnuCadOpc_009.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuCadOpc_009.Name = "mnuCadOpc_009"
        Me.mnuCadOpc_009.Size = New System.Drawing.Size(213, 22)
        Me.mnuCadOpc_009.Text = "Atividades"
        '
        'mnuativ_000
        '
        Me.mnuativ_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuativ_000.Name = "mnuativ_000"
        Me.mnuativ_000.Size = New System.Drawing.Size(179, 22)
        Me.mnuativ_000.Text = "Cadastro Geral"
        '
        'mnuativ_001
        '
        Me.mnuativ_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuativ_001.Name = "mnuativ_001"
        Me.mnuativ_001.Size = New System.Drawing.Size(179, 22)
        Me.mnuativ_001.Text = "Controle de Execução"
        '
        'mnuCadOpc_010
        '
        Me.mnuCadOpc_010.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuCadOpc_010.Name = "mnuCadOpc_010"
        Me.mnuCadOpc_010.Size = New System.Drawing.Size(213, 22)
        Me.mnuCadOpc_010.Text = "Calendário de Pagamentos"
        '
        'mnuPagto
        '
        Me.mnuPagto.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuPagOpc_000, Me.mnuPagOpc_001, Me.mnuPagOpc_002, Me.mnuPagOpc_003, Me.mnuPagOpc_004, Me.mnuPagOpc_005, Me.mnuPagOpc_006, Me.mnuPagOpc_007, Me.mnuPagOpc_008, Me.mnuPagOpc_009, Me.mnuPagOpc_010})
        Me.mnuPagto.HelpContextID = 60200000
        Me.mnuPagto.Name = "mnuPagto"
        Me.mnuPagto.Size = New System.Drawing.Size(78, 20)
        Me.mnuPagto.Text = "&Pagamentos"
        '
        'mnuPagOpc_000
        '
        Me.mnuPagOpc_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuPagOpc_000.Name = "mnuPagOpc_000"
        Me.mnuPagOpc_000.Size = New System.Drawing.Size(212, 22)
        Me.mnuPagOpc_000.Text = "&Seleção de Folha..."
        '
        'mnuPagOpc_001
        '
        Me.mnuPagOpc_001.Name = "mnuPagOpc_001"
        Me.mnuPagOpc_001.Size = New System.Drawing.Size(209, 6)
        '
        'mnuPagOpc_002
        '
        Me.mnuPagOpc_002.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuMovOpc_000, Me.mnuMovOpc_001, Me.mnuMovOpc_002, Me.mnuMovOpc_003, Me.mnuMovOpc_004, Me.mnuMovOpc_005, Me.mnuMovOpc_006})
        Me.mnuPagOpc_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuPagOpc_002.HelpContextID = 60202000
        Me.mnuPagOpc_002.Name = "mnuPagOpc_002"
        Me.mnuPagOpc_002.Size = New System.Drawing.Size(212, 22)
        Me.mnuPagOpc_002.Text = "&Movimentos"
        '
        'mnuMovOpc_000
        '
        Me.mnuMovOpc_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuMovOpc_000.Name = "mnuMovOpc_000"
        Me.mnuMovOpc_000.Size = New System.Drawing.Size(229, 22)
        Me.mnuMovOpc_000.Text = "&Importação..."
        '
        'mnuMovOpc_001
        '
        Me.mnuMovOpc_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuMovOpc_001.Name = "mnuMovOpc_001"
        Me.mnuMovOpc_001.Size = New System.Drawing.Size(229, 22)
        Me.mnuMovOpc_001.Text = "Movimento &Universal"
        '
        'mnuMovOpc_002
        '
        Me.mnuMovOpc_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuMovOpc_002.Name = "mnuMovOpc_002"
        Me.mnuMovOpc_002.Size = New System.Drawing.Size(229, 22)
        Me.mnuMovOpc_002.Text = "Movimento &Seletivo"
        '
        'mnuMovOpc_003
        '
        Me.mnuMovOpc_003.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuMovOpc_003.Name = "mnuMovOpc_003"
        Me.mnuMovOpc_003.Size = New System.Drawing.Size(229, 22)
        Me.mnuMovOpc_003.Text = "Movimento por &Lote"
        '
        'mnuMovOpc_004
        '
        Me.mnuMovOpc_004.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuMovOpc_004.Name = "mnuMovOpc_004"
        Me.mnuMovOpc_004.Size = New System.Drawing.Size(229, 22)
        Me.mnuMovOpc_004.Text = "&Planilha de Lançamentos"
        '
        'mnuMovOpc_005
        '
        Me.mnuMovOpc_005.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuMovOpc_005.Name = "mnuMovOpc_005"
        Me.mnuMovOpc_005.Size = New System.Drawing.Size(229, 22)
        Me.mnuMovOpc_005.Text = "Movimento Autônomo"
        Me.mnuMovOpc_005.Visible = False
        '
        'mnuMovOpc_006
        '
        Me.mnuMovOpc_006.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuMovOpc_006.Name = "mnuMovOpc_006"
        Me.mnuMovOpc_006.Size = New System.Drawing.Size(229, 22)
        Me.mnuMovOpc_006.Text = "Importação &Convênio CEF/PIS..."
        '
        'mnuPagOpc_003
        '
        Me.mnuPagOpc_003.Name = "mnuPagOpc_003"
        Me.mnuPagOpc_003.Size = New System.Drawing.Size(209, 6)
        '
        'mnuPagOpc_004
        '
        Me.mnuPagOpc_004.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuPagOpcFer_000, Me.mnuPagOpcFer_001, Me.mnuPagOpcFer_002, Me.mnuPagOpcFer_003, Me.mnuPagOpcFer_004, Me.mnuPagOpcFer_005, Me.mnuPagOpcFer_006, Me.mnuPagOpcFer_007, Me.mnuPagOpcFer_008, Me.mnuPagOpcFer_009, Me.mnuPagOpcFer_010, Me.mnuPagOpcFer_011, Me.mnuPagOpcFer_012})
        Me.mnuPagOpc_004.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuPagOpc_004.HelpContextID = 60203000
        Me.mnuPagOpc_004.Name = "mnuPagOpc_004"
        Me.mnuPagOpc_004.Size = New System.Drawing.Size(212, 22)
        Me.mnuPagOpc_004.Text = "&Férias"
        '
        'mnuPagOpcFer_000
        '
        Me.mnuPagOpcFer_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuPagOpcFer_000.Name = "mnuPagOpcFer_000"
        Me.mnuPagOpcFer_000.Size = New System.Drawing.Size(285, 22)
        Me.mnuPagOpcFer_000.Text = "Parâme&tros"
        '
        'mnuPagOpcFer_001
        '
        Me.mnuPagOpcFer_001.Name = "mnuPagOpcFer_001"
        Me.mnuPagOpcFer_001.Size = New System.Drawing.Size(282, 6)
        '
        'mnuPagOpcFer_002
        '
        Me.mnuPagOpcFer_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuPagOpcFer_002.Name = "mnuPagOpcFer_002"
        Me.mnuPagOpcFer_002.Size = New System.Drawing.Size(285, 22)
        Me.mnuPagOpcFer_002.Text = "&Programação"
        '
        'mnuPagOpcFer_003
        '
        Me.mnuPagOpcFer_003.Name = "mnuPagOpcFer_003"
        Me.mnuPagOpcFer_003.Size = New System.Drawing.Size(282, 6)
        '
        'mnuPagOpcFer_004
        '
        Me.mnuPagOpcFer_004.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuPagOpcFer_004.Name = "mnuPagOpcFer_004"
        Me.mnuPagOpcFer_004.Size = New System.Drawing.Size(285, 22)
        Me.mnuPagOpcFer_004.Text = "&Calculos..."
        '
        'mnuPagOpcFer_005
        '
        Me.mnuPagOpcFer_005.Name = "mnuPagOpcFer_005"
        Me.mnuPagOpcFer_005.Size = New System.Drawing.Size(282, 6)
        '
        'mnuPagOpcFer_006
        '
        Me.mnuPagOpcFer_006.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuPagOpcFer_006.Name = "mnuPagOpcFer_006"
        Me.mnuPagOpcFer_006.Size = New System.Drawing.Size(285, 22)
        Me.mnuPagOpcFer_006.Text = "&Situação de Férias"
        '
        'mnuPagOpcFer_007
        '
        Me.mnuPagOpcFer_007.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuPagOpcFer_007.Name = "mnuPagOpcFer_007"
        Me.mnuPagOpcFer_007.Size = New System.Drawing.Size(285, 22)
        Me.mnuPagOpcFer_007.Text = "Pro&gramação Mensal de Férias"
        '
        'mnuPagOpcFer_008
        '
        Me.mnuPagOpcFer_008.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuPagOpcFer_008.Name = "mnuPagOpcFer_008"
        Me.mnuPagOpcFer_008.Size = New System.Drawing.Size(285, 22)
        Me.mnuPagOpcFer_008.Text = "&Avisos de Férias"
        '
        'mnuPagOpcFer_009
        '
        Me.mnuPagOpcFer_009.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuPagOpcFer_009.Name = "mnuPagOpcFer_009"
        Me.mnuPagOpcFer_009.Size = New System.Drawing.Size(285, 22)
        Me.mnuPagOpcFer_009.Text = "&Recibos"
        '
        'mnuPagOpcFer_010
        '
        Me.mnuPagOpcFer_010.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuPagOpcFer_010.Name = "mnuPagOpcFer_010"
        Me.mnuPagOpcFer_010.Size = New System.Drawing.Size(285, 22)
        Me.mnuPagOpcFer_010.Text = "&Memória de Cálculo"
        '
        'mnuPagOpcFer_011
        '
        Me.mnuPagOpcFer_011.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuPagOpcFer_011.Name = "mnuPagOpcFer_011"
        Me.mnuPagOpcFer_011.Size = New System.Drawing.Size(285, 22)
        Me.mnuPagOpcFer_011.Text = "C&onsolidado da Programação de Férias"
        '
        'mnuPagOpcFer_012
        '
        Me.mnuPagOpcFer_012.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuPagOpcFer_012.Name = "mnuPagOpcFer_012"
        Me.mnuPagOpcFer_012.Size = New System.Drawing.Size(285, 22)
        Me.mnuPagOpcFer_012.Text = "&Emissão Integrada de Documentos de Férias"
        '
        'mnuPagOpc_005
        '
        Me.mnuPagOpc_005.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuPagOpcRes_000, Me.mnuPagOpcRes_001, Me.mnuPagOpcRes_002, Me.mnuPagOpcRes_003, Me.mnuPagOpcRes_004, Me.mnuPagOpcRes_005, Me.mnuPagOpcRes_006, Me.mnuPagOpcRes_007, Me.mnuPagOpcRes_008, Me.mnuPagOpcRes_009, Me.mnuPagOpcRes_010, Me.mnuPagOpcRes_011, Me.mnuPagOpcRes_012, Me.mnuPagOpcRes_013})
        Me.mnuPagOpc_005.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuPagOpc_005.Name = "mnuPagOpc_005"
        Me.mnuPagOpc_005.Size = New System.Drawing.Size(212, 22)
        Me.mnuPagOpc_005.Text = "&Rescisão"
        '
        'mnuPagOpcRes_000
        '
        Me.mnuPagOpcRes_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuPagOpcRes_000.Name = "mnuPagOpcRes_000"
        Me.mnuPagOpcRes_000.Size = New System.Drawing.Size(347, 22)
        Me.mnuPagOpcRes_000.Text = "&Seleção..."
        '
        'mnuPagOpcRes_001
        '
        Me.mnuPagOpcRes_001.Name = "mnuPagOpcRes_001"
        Me.mnuPagOpcRes_001.Size = New System.Drawing.Size(344, 6)
        '
        'mnuPagOpcRes_002
        '
        Me.mnuPagOpcRes_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuPagOpcRes_002.Name = "mnuPagOpcRes_002"
        Me.mnuPagOpcRes_002.Size = New System.Drawing.Size(347, 22)
        Me.mnuPagOpcRes_002.Text = "&Calculos..."
        '
        'mnuPagOpcRes_003
        '
        Me.mnuPagOpcRes_003.Name = "mnuPagOpcRes_003"
        Me.mnuPagOpcRes_003.Size = New System.Drawing.Size(344, 6)
        '
        'mnuPagOpcRes_004
        '
        Me.mnuPagOpcRes_004.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuPagOpcRes_004.Name = "mnuPagOpcRes_004"
        Me.mnuPagOpcRes_004.Size = New System.Drawing.Size(347, 22)
        Me.mnuPagOpcRes_004.Text = "&Termo de Rescisão Novo (Port. Nº 1.057 de 06/07/2012)"
        '
        'mnuPagOpcRes_005
        '
        Me.mnuPagOpcRes_005.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuPagOpcRes_005.Name = "mnuPagOpcRes_005"
        Me.mnuPagOpcRes_005.Size = New System.Drawing.Size(347, 22)
        Me.mnuPagOpcRes_005.Text = "T&ermo de Rescisão (Port. Nº 1.621 de 14/07/2010)"
        '
        'mnuPagOpcRes_006
        '
        Me.mnuPagOpcRes_006.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuPagOpcRes_006.Name = "mnuPagOpcRes_006"
        Me.mnuPagOpcRes_006.Size = New System.Drawing.Size(347, 22)
        Me.mnuPagOpcRes_006.Text = "&Guia de Rec. Rescisório e Contribuição Social (GRFC)"
        '
        'mnuPagOpcRes_007
        '
        Me.mnuPagOpcRes_007.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuPagOpcRes_007.Name = "mnuPagOpcRes_007"
        Me.mnuPagOpcRes_007.Size = New System.Drawing.Size(347, 22)
        Me.mnuPagOpcRes_007.Text = "G&uia de Rec. Rescisório do FGTS - GRRF Eletrônica"
        '
        'mnuPagOpcRes_008
        '
        Me.mnuPagOpcRes_008.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuPagOpcRes_008.Name = "mnuPagOpcRes_008"
        Me.mnuPagOpcRes_008.Size = New System.Drawing.Size(347, 22)
        Me.mnuPagOpcRes_008.Text = "&Requerimento de Seguro-Desemprego"
        '
        'mnuPagOpcRes_009
        '
        Me.mnuPagOpcRes_009.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuPagOpcRes_009.Name = "mnuPagOpcRes_009"
        Me.mnuPagOpcRes_009.Size = New System.Drawing.Size(347, 22)
        Me.mnuPagOpcRes_009.Text = "&Memória de Cálculo"
        '
        'mnuPagOpcRes_010
        '
        Me.mnuPagOpcRes_010.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuPagOpcRes_010.Name = "mnuPagOpcRes_010"
        Me.mnuPagOpcRes_010.Size = New System.Drawing.Size(347, 22)
        Me.mnuPagOpcRes_010.Text = "&HomologNet"
        '
        'mnuPagOpcRes_011
        '
        Me.mnuPagOpcRes_011.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuPagOpcRes_011.Name = "mnuPagOpcRes_011"
        Me.mnuPagOpcRes_011.Size = New System.Drawing.Size(347, 22)
        Me.mnuPagOpcRes_011.Text = "&Solicitação de Rescisões"
        '
        'mnuPagOpcRes_012
        '
        Me.mnuPagOpcRes_012.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuPagOpcRes_012.Name = "mnuPagOpcRes_012"
        Me.mnuPagOpcRes_012.Size = New System.Drawing.Size(347, 22)
        Me.mnuPagOpcRes_012.Text = "&Emissão Integrada de Documentos Rescisórios"
        '
        'mnuPagOpcRes_013
        '
        Me.mnuPagOpcRes_013.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuPagOpcRes_013.Name = "mnuPagOpcRes_013"
        Me.mnuPagOpcRes_013.Size = New System.Drawing.Size(347, 22)
        Me.mnuPagOpcRes_013.Text = "Emissão de &Aviso Prévio"
        '
        'mnuPagOpc_006
        '
        Me.mnuPagOpc_006.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuPagOpcFol_000, Me.mnuPagOpcFol_001, Me.mnuPagOpcFol_002, Me.mnuPagOpcFol_003, Me.mnuPagOpcFol_004, Me.mnuPagOpcFol_005, Me.mnuPagOpcFol_006, Me.mnuPagOpcFol_007, Me.mnuPagOpcFol_008})
        Me.mnuPagOpc_006.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuPagOpc_006.Name = "mnuPagOpc_006"
        Me.mnuPagOpc_006.Size = New System.Drawing.Size(212, 22)
        Me.mnuPagOpc_006.Text = "&Folha de Pagamento"
        '
        'mnuPagOpcFol_000
        '
        Me.mnuPagOpcFol_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuPagOpcFol_000.Name = "mnuPagOpcFol_000"
        Me.mnuPagOpcFol_000.Size = New System.Drawing.Size(228, 22)
        Me.mnuPagOpcFol_000.Text = "&Cálculos..."
        '
        'mnuPagOpcFol_001
        '
        Me.mnuPagOpcFol_001.Name = "mnuPagOpcFol_001"
        Me.mnuPagOpcFol_001.Size = New System.Drawing.Size(225, 6)
        '
        'mnuPagOpcFol_002
        '
        Me.mnuPagOpcFol_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuPagOpcFol_002.Name = "mnuPagOpcFol_002"
        Me.mnuPagOpcFol_002.Size = New System.Drawing.Size(228, 22)
        Me.mnuPagOpcFol_002.Text = "&Recibos de Pagamento"
        '
        'mnuPagOpcFol_003
        '
        Me.mnuPagOpcFol_003.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuPagOpcFol_003.Name = "mnuPagOpcFol_003"
        Me.mnuPagOpcFol_003.Size = New System.Drawing.Size(228, 22)
        Me.mnuPagOpcFol_003.Text = "Re&lação de Crédito"
        '
        'mnuPagOpcFol_004
        '
        Me.mnuPagOpcFol_004.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuPagOpcFol_004.Name = "mnuPagOpcFol_004"
        Me.mnuPagOpcFol_004.Size = New System.Drawing.Size(228, 22)
        Me.mnuPagOpcFol_004.Text = "Cheques de &Pagamentos"
        '
        'mnuPagOpcFol_005
        '
        Me.mnuPagOpcFol_005.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuPagOpcFol_005.Name = "mnuPagOpcFol_005"
        Me.mnuPagOpcFol_005.Size = New System.Drawing.Size(228, 22)
        Me.mnuPagOpcFol_005.Text = "&Imagem da Folha"
        '
        'mnuPagOpcFol_006
        '
        Me.mnuPagOpcFol_006.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuPagOpcFol_006.Name = "mnuPagOpcFol_006"
        Me.mnuPagOpcFol_006.Size = New System.Drawing.Size(228, 22)
        Me.mnuPagOpcFol_006.Text = "&Memória de Cálculo"
        '
        'mnuPagOpcFol_007
        '
        Me.mnuPagOpcFol_007.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuPagOpcFol_007.Name = "mnuPagOpcFol_007"
        Me.mnuPagOpcFol_007.Size = New System.Drawing.Size(228, 22)
        Me.mnuPagOpcFol_007.Text = "Pagamento Autônomo"
        Me.mnuPagOpcFol_007.Visible = False
        '
        'mnuPagOpcFol_008
        '
        Me.mnuPagOpcFol_008.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuPagOpcFol_008.Name = "mnuPagOpcFol_008"
        Me.mnuPagOpcFol_008.Size = New System.Drawing.Size(228, 22)
        Me.mnuPagOpcFol_008.Text = "&Solicitação de Adiantamento 13º"
        '
        'mnuPagOpc_007
        '
        Me.mnuPagOpc_007.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuPagOpcLicP_000, Me.mnuPagOpcLicP_001, Me.mnuPagOpcLicP_002, Me.mnuPagOpcLicP_003})
        Me.mnuPagOpc_007.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuPagOpc_007.Name = "mnuPagOpc_007"
        Me.mnuPagOpc_007.Size = New System.Drawing.Size(212, 22)
        Me.mnuPagOpc_007.Text = "&Licença Prêmio"
        '
        'mnuPagOpcLicP_000
        '
        Me.mnuPagOpcLicP_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuPagOpcLicP_000.Name = "mnuPagOpcLicP_000"
        Me.mnuPagOpcLicP_000.Size = New System.Drawing.Size(207, 22)
        Me.mnuPagOpcLicP_000.Text = "&Programação"
        '
        'mnuPagOpcLicP_001
        '
        Me.mnuPagOpcLicP_001.Name = "mnuPagOpcLicP_001"
        Me.mnuPagOpcLicP_001.Size = New System.Drawing.Size(204, 6)
        '
        'mnuPagOpcLicP_002
        '
        Me.mnuPagOpcLicP_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuPagOpcLicP_002.Name = "mnuPagOpcLicP_002"
        Me.mnuPagOpcLicP_002.Size = New System.Drawing.Size(207, 22)
        Me.mnuPagOpcLicP_002.Text = "&Situação da Licença Prêmio"
        '
        'mnuPagOpcLicP_003
        '
        Me.mnuPagOpcLicP_003.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuPagOpcLicP_003.Name = "mnuPagOpcLicP_003"
        Me.mnuPagOpcLicP_003.Size = New System.Drawing.Size(207, 22)
        Me.mnuPagOpcLicP_003.Text = "&Aviso de Licença Prêmio"
        '
        'mnuPagOpc_008
        '
        Me.mnuPagOpc_008.Name = "mnuPagOpc_008"
        Me.mnuPagOpc_008.Size = New System.Drawing.Size(209, 6)
        '
        'mnuPagOpc_009
        '
        Me.mnuPagOpc_009.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuPagOpc_009.Name = "mnuPagOpc_009"
        Me.mnuPagOpc_009.Size = New System.Drawing.Size(212, 22)
        Me.mnuPagOpc_009.Text = "&Manut. da Ficha Financeira..."
        '
        'mnuPagOpc_010
        '
        Me.mnuPagOpc_010.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuConsgLinxOpcLicP_001, Me.mnuConsgLinxOpcLicP_002, Me.mnuConsgLinxOpcLicP_003})
        Me.mnuPagOpc_010.Name = "mnuPagOpc_010"
        Me.mnuPagOpc_010.Size = New System.Drawing.Size(212, 22)
        Me.mnuPagOpc_010.Text = "Consignado Linx"
        Me.mnuPagOpc_010.Visible = False
        '
        'mnuConsgLinxOpcLicP_001
        '
        Me.mnuConsgLinxOpcLicP_001.Name = "mnuConsgLinxOpcLicP_001"
        Me.mnuConsgLinxOpcLicP_001.Size = New System.Drawing.Size(214, 22)
        Me.mnuConsgLinxOpcLicP_001.Text = "Exportação de Colaboradores"
        '
        'mnuConsgLinxOpcLicP_002
        '
        Me.mnuConsgLinxOpcLicP_002.Name = "mnuConsgLinxOpcLicP_002"
        Me.mnuConsgLinxOpcLicP_002.Size = New System.Drawing.Size(214, 22)
        Me.mnuConsgLinxOpcLicP_002.Text = "Visualizar Parcelas"
        '
        'mnuConsgLinxOpcLicP_003
        '
        Me.mnuConsgLinxOpcLicP_003.Name = "mnuConsgLinxOpcLicP_003"
        Me.mnuConsgLinxOpcLicP_003.Size = New System.Drawing.Size(214, 22)
        Me.mnuConsgLinxOpcLicP_003.Text = "Relatórios"
        '
        'mnuOpcoes
        '
        Me.mnuOpcoes.Name = "mnuOpcoes"
        Me.mnuOpcoes.Size = New System.Drawing.Size(56, 20)
        Me.mnuOpcoes.Text = "&Opções"
        '
        'mnuRelat
        '
        Me.mnuRelat.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuRelatOpc_000, Me.mnuRelatOpc_001, Me.mnuRelatOpc_002, Me.mnuRelatOpc_003, Me.mnuRelatOpc_004, Me.mnuRelatOpc_005, Me.mnuRelatOpc_006, Me.mnuRelatOpc_007, Me.mnuRelatOpc_008, Me.mnuRelatOpc_009, Me.mnuRelatOpc_010, Me.mnuRelatOpc_011, Me.mnuRelatOpc_012, Me.mnuRelatOpc_013, Me.mnuRelatOpc_014, Me.mnuRelatOpc_015, Me.mnuRelatOpc_016, Me.mnuRelatOpc_017, Me.mnuRelatOpc_018, Me.mnuRelatOpc_019, Me.mnuRelatOpc_020, Me.mnuRelatOpc_021, Me.mnuRelatOpc_022, Me.mnuRelatOpc_023, Me.mnuRelatOpc_024, Me.mnuRelatOpc_025})
        Me.mnuRelat.HelpContextID = 60400000
        Me.mnuRelat.Name = "mnuRelat"
        Me.mnuRelat.Size = New System.Drawing.Size(66, 20)
        Me.mnuRelat.Text = "&Relatórios"
        '
        'mnuRelatOpc_000
        '
        Me.mnuRelatOpc_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuRelatOpc_000.Name = "mnuRelatOpc_000"
        Me.mnuRelatOpc_000.Size = New System.Drawing.Size(295, 22)
        Me.mnuRelatOpc_000.Text = "&Resumos"
        '
        'mnuRelatOpc_001
        '
        Me.mnuRelatOpc_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuRelatOpc_001.Name = "mnuRelatOpc_001"
        Me.mnuRelatOpc_001.Size = New System.Drawing.Size(295, 22)
        Me.mnuRelatOpc_001.Text = "<disponível>"
        Me.mnuRelatOpc_001.Visible = False
        '
        'mnuRelatOpc_002
        '
        Me.mnuRelatOpc_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuRelatOpc_002.Name = "mnuRelatOpc_002"
        Me.mnuRelatOpc_002.Size = New System.Drawing.Size(295, 22)
        Me.mnuRelatOpc_002.Text = "Retenção de &Imposto de Renda"
        '
        'mnuRelatOpc_003
        '
        Me.mnuRelatOpc_003.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuRelatOpc_003.Name = "mnuRelatOpc_003"
        Me.mnuRelatOpc_003.Size = New System.Drawing.Size(295, 22)
        Me.mnuRelatOpc_003.Text = "Rubricas por &Colaborador"
        '
        'mnuRelatOpc_004
        '
        Me.mnuRelatOpc_004.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuRelatOpc_004.Name = "mnuRelatOpc_004"
        Me.mnuRelatOpc_004.Size = New System.Drawing.Size(295, 22)
        Me.mnuRelatOpc_004.Text = "Relações &Sindicais"
        '
        'mnuRelatOpc_005
        '
        Me.mnuRelatOpc_005.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuRelatOpc_005.Name = "mnuRelatOpc_005"
        Me.mnuRelatOpc_005.Size = New System.Drawing.Size(295, 22)
        Me.mnuRelatOpc_005.Text = "&Ficha Financeira"
        '
        'mnuRelatOpc_006
        '
        Me.mnuRelatOpc_006.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuRelatOpc_006.Name = "mnuRelatOpc_006"
        Me.mnuRelatOpc_006.Size = New System.Drawing.Size(295, 22)
        Me.mnuRelatOpc_006.Text = "Resu&mo Financeiro"
        '
        'mnuRelatOpc_007
        '
        Me.mnuRelatOpc_007.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuRelatOpc_007.Name = "mnuRelatOpc_007"
        Me.mnuRelatOpc_007.Size = New System.Drawing.Size(295, 22)
        Me.mnuRelatOpc_007.Text = "Gr&upo de Rubricas/Imagem da Folha"
        '
        'mnuRelatOpc_008
        '
        Me.mnuRelatOpc_008.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuRelatOpc_008.Name = "mnuRelatOpc_008"
        Me.mnuRelatOpc_008.Size = New System.Drawing.Size(295, 22)
        Me.mnuRelatOpc_008.Text = "&Adicionais"
        '
        'mnuRelatOpc_009
        '
        Me.mnuRelatOpc_009.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuRelatOpc_009.Name = "mnuRelatOpc_009"
        Me.mnuRelatOpc_009.Size = New System.Drawing.Size(295, 22)
        Me.mnuRelatOpc_009.Text = "Folha de &Pagamento/Resumo"
        '
        'mnuRelatOpc_010
        '
        Me.mnuRelatOpc_010.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuRelatOpc_010.Name = "mnuRelatOpc_010"
        Me.mnuRelatOpc_010.Size = New System.Drawing.Size(295, 22)
        Me.mnuRelatOpc_010.Text = "Fic&ha Financeira Simplificada"
        '
        'mnuRelatOpc_011
        '
        Me.mnuRelatOpc_011.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuRelatOpc_011.Name = "mnuRelatOpc_011"
        Me.mnuRelatOpc_011.Size = New System.Drawing.Size(295, 22)
        Me.mnuRelatOpc_011.Text = "R&esumo Comparativo Mensal"
        '
        'mnuRelatOpc_012
        '
        Me.mnuRelatOpc_012.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuRelatOpc_012.Name = "mnuRelatOpc_012"
        Me.mnuRelatOpc_012.Size = New System.Drawing.Size(295, 22)
        Me.mnuRelatOpc_012.Text = "C&ontrole de Horas Extras, Faltas, Afastamentos"
        '
        'mnuRelatOpc_013
        '
        Me.mnuRelatOpc_013.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuRelatOpc_013.Name = "mnuRelatOpc_013"
        Me.mnuRelatOpc_013.Size = New System.Drawing.Size(295, 22)
        Me.mnuRelatOpc_013.Text = "&Banco de Horas"
        '
        'mnuRelatOpc_014
        '
        Me.mnuRelatOpc_014.Name = "mnuRelatOpc_014"
        Me.mnuRelatOpc_014.Size = New System.Drawing.Size(292, 6)
        '
        'mnuRelatOpc_015
        '
        Me.mnuRelatOpc_015.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuRelatOpc_015.Name = "mnuRelatOpc_015"
        Me.mnuRelatOpc_015.Size = New System.Drawing.Size(295, 22)
        Me.mnuRelatOpc_015.Text = "E&xportação da Ficha Financeira"
        '
        'mnuRelatOpc_016
        '
        Me.mnuRelatOpc_016.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuRelatOpc_016.Name = "mnuRelatOpc_016"
        Me.mnuRelatOpc_016.Size = New System.Drawing.Size(295, 22)
        Me.mnuRelatOpc_016.Text = "&Do Usuário..."
        Me.mnuRelatOpc_016.Visible = False
        '
        'mnuRelatOpc_017
        '
        Me.mnuRelatOpc_017.Name = "mnuRelatOpc_017"
        Me.mnuRelatOpc_017.Size = New System.Drawing.Size(292, 6)
        '
        'mnuRelatOpc_018
        '
        Me.mnuRelatOpc_018.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuRelatOpc_018.Name = "mnuRelatOpc_018"
        Me.mnuRelatOpc_018.Size = New System.Drawing.Size(295, 22)
        Me.mnuRelatOpc_018.Text = "&Gráficos Financeiros"
        '
        'mnuRelatOpc_019
        '
        Me.mnuRelatOpc_019.Name = "mnuRelatOpc_019"
        Me.mnuRelatOpc_019.Size = New System.Drawing.Size(292, 6)
        '
        'mnuRelatOpc_020
        '
        Me.mnuRelatOpc_020.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuRelatOpc_020.Name = "mnuRelatOpc_020"
        Me.mnuRelatOpc_020.Size = New System.Drawing.Size(295, 22)
        Me.mnuRelatOpc_020.Text = "&Demonstrativo Contábil Individual"
        '
        'mnuRelatOpc_021
        '
        Me.mnuRelatOpc_021.Name = "mnuRelatOpc_021"
        Me.mnuRelatOpc_021.Size = New System.Drawing.Size(292, 6)
        '
        'mnuRelatOpc_022
        '
        Me.mnuRelatOpc_022.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuRelatOpc_022.Name = "mnuRelatOpc_022"
        Me.mnuRelatOpc_022.Size = New System.Drawing.Size(295, 22)
        Me.mnuRelatOpc_022.Text = "Resumos Colunáveis"
        '
        'mnuRelatOpc_023
        '
        Me.mnuRelatOpc_023.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuRelatOpc_023.Name = "mnuRelatOpc_023"
        Me.mnuRelatOpc_023.Size = New System.Drawing.Size(295, 22)
        Me.mnuRelatOpc_023.Text = "Folha Pagamento/Resumo Colunável"
        '
        'mnuRelatOpc_024
        '
        Me.mnuRelatOpc_024.Name = "mnuRelatOpc_024"
        Me.mnuRelatOpc_024.Size = New System.Drawing.Size(292, 6)
        '
        'mnuRelatOpc_025
        '
        Me.mnuRelatOpc_025.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuRelatOpc_025.Name = "mnuRelatOpc_025"
        Me.mnuRelatOpc_025.Size = New System.Drawing.Size(295, 22)
        Me.mnuRelatOpc_025.Text = "&Especiais..."
        '
        'mnuCustom
        '
        Me.mnuCustom.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuCustomOpc_000})
        Me.mnuCustom.Name = "mnuCustom"
        Me.mnuCustom.Size = New System.Drawing.Size(85, 20)
        Me.mnuCustom.Text = "Customi&zação"
        '
        'mnuCustomOpc_000
        '
        Me.mnuCustomOpc_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuCustomOpc_000.Name = "mnuCustomOpc_000"
        Me.mnuCustomOpc_000.Size = New System.Drawing.Size(132, 22)
        Me.mnuCustomOpc_000.Text = "<lista vazia>"
        '
        'mnuAjuda
        '
        Me.mnuAjuda.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuAjuOpc_000, Me.mnuAjuOpc_001, Me.mnuAjuOpc_002})
        Me.mnuAjuda.Name = "mnuAjuda"
        Me.mnuAjuda.Size = New System.Drawing.Size(46, 20)
        Me.mnuAjuda.Text = "Aj&uda"
        '
        'mnuAjuOpc_000
        '
        Me.mnuAjuOpc_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuAjuOpc_000.Name = "mnuAjuOpc_000"
        Me.mnuAjuOpc_000.Size = New System.Drawing.Size(181, 22)
        Me.mnuAjuOpc_000.Text = "&Procurar ajuda sobre..."
        '
        'mnuAjuOpc_001
        '
        Me.mnuAjuOpc_001.Name = "mnuAjuOpc_001"
        Me.mnuAjuOpc_001.Size = New System.Drawing.Size(178, 6)
        '
        'mnuAjuOpc_002
        '
        Me.mnuAjuOpc_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuAjuOpc_002.Name = "mnuAjuOpc_002"
        Me.mnuAjuOpc_002.Size = New System.Drawing.Size(181, 22)
        Me.mnuAjuOpc_002.Text = "&Sobre o Mitadex"
        '
        'NotifyIcon1
        '
        Me.NotifyIcon1.BalloonTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.NotifyIcon1.Icon = CType(resources.GetObject("NotifyIcon1.Icon"), System.Drawing.Icon)
        Me.NotifyIcon1.Text = "NotifyIcon1"
        '
        'MDILantalia
        '
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(663, 267)
        Me.Controls.Add(Me.stBar)
        Me.Controls.Add(Me.picSelEmp)
        Me.Controls.Add(Me.Toolbar_Control)
        Me.Controls.Add(Me.Toolbar)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.stBar_Control)
        Me.HelpContextID = 60000000
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(283, 320)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "MDILantalia"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Tag = "MOD_Lantalia"
        Me.Text = "CR Remuneração V.8.0"
        Me.Controls.SetChildIndex(Me.stBar_Control, 0)
        Me.Controls.SetChildIndex(Me.MenuStrip1, 0)
        Me.Controls.SetChildIndex(Me.Toolbar, 0)
        Me.Controls.SetChildIndex(Me.Toolbar_Control, 0)
        Me.Controls.SetChildIndex(Me.picSelEmp, 0)
        Me.Controls.SetChildIndex(Me.stBar, 0)
        CType(Me.ImageList1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Toolbar_Control.ResumeLayout(False)
        Me.Toolbar_Control.PerformLayout()
        CType(Me.picSelEmp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.picSelEmp.ResumeLayout(False)
        Me.picSelEmp.PerformLayout()
        CType(Me.stBar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.stBar_Control.ResumeLayout(False)
        Me.stBar_Control.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
