Partial Class f76MovAutonomos
Inherits VBLibrary.VB6Form

    'OBSERVAÇÃO: O procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f76MovAutonomos))
        Me.Frame = New VBLibrary.VB6Frame()
        Me.cbTpPess = New VBLibrary.VB6ComboBox()
        Me.cbFilial = New VBLibrary.VB6ComboBox()
        Me.chkCmp_000 = New VBLibrary.VB6CheckBox()
        Me.chkCmp_006 = New VBLibrary.VB6CheckBox()
        Me.txNroVzs = New VBLibrary.VB6TextBox()
        Me.chkCmp_005 = New VBLibrary.VB6CheckBox()
        Me.chkCmp_004 = New VBLibrary.VB6CheckBox()
        Me.cmdPlst_001 = New VBLibrary.VB6CommandButton()
        Me.cmdPlst_000 = New VBLibrary.VB6CommandButton()
        Me.chkCmp_001 = New VBLibrary.VB6CheckBox()
        Me.chkCmp_002 = New VBLibrary.VB6CheckBox()
        Me.chkCmp_003 = New VBLibrary.VB6CheckBox()
        Me.txVal = New VBLibrary.VB6TextBox()
        Me.txRef = New VBLibrary.VB6TextBox()
        Me.txCodRub = New VBLibrary.VB6TextBox()
        Me.txCodLotac = New VBLibrary.VB6TextBox()
        Me.Frame1 = New VBLibrary.VB6Frame()
        Me.chkSomaMov = New VBLibrary.VB6CheckBox()
        Me.lblCentesimos = New VBLibrary.VB6Label()
        Me.Label7 = New VBLibrary.VB6Label()
        Me.txMatric = New VBLibrary.VB6TextBox()
        Me.cmdPlst_004 = New VBLibrary.VB6CommandButton()
        Me.CRDater1 = New CRDater80.CRDater()
        Me.PL1 = New CRPLst80.PL()
        Me.txeDtLanc = New VBLibrary.VB6MaskEdBox()
        Me.Label21 = New VBLibrary.VB6Label()
        Me.Label19 = New VBLibrary.VB6Label()
        Me.Label18 = New VBLibrary.VB6Label()
        Me.Label9 = New VBLibrary.VB6Label()
        Me.Label6 = New VBLibrary.VB6Label()
        Me.Label5 = New VBLibrary.VB6Label()
        Me.Label14 = New VBLibrary.VB6Label()
        Me.Label11 = New VBLibrary.VB6Label()
        Me.Label3 = New VBLibrary.VB6Label()
        Me.Label1 = New VBLibrary.VB6Label()
        Me.lblLotacao = New VBLibrary.VB6Label()
        Me.lblRubrica = New VBLibrary.VB6Label()
        Me.Label8 = New VBLibrary.VB6Label()
        Me.lblCompetencia = New VBLibrary.VB6Label()
        Me.Label17 = New VBLibrary.VB6Label()
        Me.cmdSalvar = New VBLibrary.VB6CommandButton()
        Me.cmdCancelar = New VBLibrary.VB6CommandButton()
        Me.cmdPlst_003 = New VBLibrary.VB6CommandButton()
        Me.cmdPlst_002 = New VBLibrary.VB6CommandButton()
        Me.txNomeFol = New VBLibrary.VB6TextBox()
        Me.Frame2 = New VBLibrary.VB6Frame()
        Me.txeDtIniVig = New VBLibrary.VB6MaskEdBox()
        Me.txeDtFimVig = New VBLibrary.VB6MaskEdBox()
        Me.Label10 = New VBLibrary.VB6Label()
        Me.Label13 = New VBLibrary.VB6Label()
        Me.Frame3 = New VBLibrary.VB6Frame()
        Me.txeDtPag = New VBLibrary.VB6MaskEdBox()
        Me.Label15 = New VBLibrary.VB6Label()
        Me.cmdIncluir = New VBLibrary.VB6CommandButton()
        Me.grLanc = New VBLibrary.VB6MSFlexGrid()
        Me.grBases = New VBLibrary.VB6MSFlexGrid()
        Me.stBar = New VBLibrary.VB6StatusBar()
        Me.stBar_Control = New System.Windows.Forms.StatusStrip()
        Me.stBar_Panel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.stBar_Panel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.stBar_Panel3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.stBar_Panel4 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.stBar_Panel5 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Picture1 = New VBLibrary.VB6PictureBox()
        Me.Label22 = New VBLibrary.VB6Label()
        Me.Label20 = New VBLibrary.VB6Label()
        Me.CRTBAR1 = New CRToolBar80.CRTBAR()
        Me.txeTpFol = New VBLibrary.VB6MaskEdBox()
        Me.txeCompet = New VBLibrary.VB6MaskEdBox()
        Me.Shape = New VBLibrary.VB6Shape()
        Me.Label16 = New VBLibrary.VB6Label()
        Me.Label12 = New VBLibrary.VB6Label()
        Me.Label4 = New VBLibrary.VB6Label()
        Me.Line1 = New VBLibrary.VB6Line()
        Me.Label2 = New VBLibrary.VB6Label()
        Me.Frame.SuspendLayout
        Me.Frame1.SuspendLayout
        CType(Me.CRDater1,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.PL1,System.ComponentModel.ISupportInitialize).BeginInit
        Me.Frame2.SuspendLayout
        Me.Frame3.SuspendLayout
        CType(Me.grLanc,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.grBases,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.stBar,System.ComponentModel.ISupportInitialize).BeginInit
        Me.stBar_Control.SuspendLayout
        CType(Me.Picture1,System.ComponentModel.ISupportInitialize).BeginInit
        Me.Picture1.SuspendLayout
        CType(Me.CRTBAR1,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.Shape,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.Line1,System.ComponentModel.ISupportInitialize).BeginInit
        Me.SuspendLayout
        '
        'Frame
        '
        Me.Frame.BackColor = System.Drawing.SystemColors.Control
        Me.Frame.Controls.Add(Me.cbTpPess)
        Me.Frame.Controls.Add(Me.cbFilial)
        Me.Frame.Controls.Add(Me.chkCmp_000)
        Me.Frame.Controls.Add(Me.chkCmp_006)
        Me.Frame.Controls.Add(Me.txNroVzs)
        Me.Frame.Controls.Add(Me.chkCmp_005)
        Me.Frame.Controls.Add(Me.chkCmp_004)
        Me.Frame.Controls.Add(Me.cmdPlst_001)
        Me.Frame.Controls.Add(Me.cmdPlst_000)
        Me.Frame.Controls.Add(Me.chkCmp_001)
        Me.Frame.Controls.Add(Me.chkCmp_002)
        Me.Frame.Controls.Add(Me.chkCmp_003)
        Me.Frame.Controls.Add(Me.txVal)
        Me.Frame.Controls.Add(Me.txRef)
        Me.Frame.Controls.Add(Me.txCodRub)
        Me.Frame.Controls.Add(Me.txCodLotac)
        Me.Frame.Controls.Add(Me.Frame1)
        Me.Frame.Controls.Add(Me.txMatric)
        Me.Frame.Controls.Add(Me.cmdPlst_004)
        Me.Frame.Controls.Add(Me.CRDater1)
        Me.Frame.Controls.Add(Me.PL1)
        Me.Frame.Controls.Add(Me.txeDtLanc)
        Me.Frame.Controls.Add(Me.Label21)
        Me.Frame.Controls.Add(Me.Label19)
        Me.Frame.Controls.Add(Me.Label18)
        Me.Frame.Controls.Add(Me.Label9)
        Me.Frame.Controls.Add(Me.Label6)
        Me.Frame.Controls.Add(Me.Label5)
        Me.Frame.Controls.Add(Me.Label14)
        Me.Frame.Controls.Add(Me.Label11)
        Me.Frame.Controls.Add(Me.Label3)
        Me.Frame.Controls.Add(Me.Label1)
        Me.Frame.Controls.Add(Me.lblLotacao)
        Me.Frame.Controls.Add(Me.lblRubrica)
        Me.Frame.Controls.Add(Me.Label8)
        Me.Frame.Controls.Add(Me.lblCompetencia)
        Me.Frame.Controls.Add(Me.Label17)
        Me.Frame.Enabled = false
        Me.Frame.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Frame.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame.Location = New System.Drawing.Point(8, 184)
        Me.Frame.Name = "Frame"
        Me.Frame.Size = New System.Drawing.Size(601, 249)
        Me.Frame.TabIndex = 27
        Me.Frame.TabStop = false
        '
        'cbTpPess
        '
        Me.cbTpPess.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbTpPess.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.cbTpPess.Location = New System.Drawing.Point(379, 40)
        Me.cbTpPess.Name = "cbTpPess"
        Me.cbTpPess.Size = New System.Drawing.Size(201, 21)
        Me.cbTpPess.Style = VBLibrary.VBRUN.ComboBoxConstants.vbComboDropdownList
        Me.cbTpPess.TabIndex = 65
        Me.cbTpPess.TabStop = false
        '
        'cbFilial
        '
        Me.cbFilial.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbFilial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.cbFilial.Location = New System.Drawing.Point(42, 40)
        Me.cbFilial.Name = "cbFilial"
        Me.cbFilial.Size = New System.Drawing.Size(213, 21)
        Me.cbFilial.Style = VBLibrary.VBRUN.ComboBoxConstants.vbComboDropdownList
        Me.cbFilial.TabIndex = 64
        Me.cbFilial.TabStop = false
        '
        'chkCmp_000
        '
        Me.chkCmp_000.BackColor = System.Drawing.SystemColors.Control
        Me.chkCmp_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.chkCmp_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkCmp_000.Location = New System.Drawing.Point(24, 65)
        Me.chkCmp_000.Name = "chkCmp_000"
        Me.chkCmp_000.Size = New System.Drawing.Size(97, 17)
        Me.chkCmp_000.TabIndex = 49
        Me.chkCmp_000.Text = "Matrícula"
        Me.chkCmp_000.UseVisualStyleBackColor = false
        '
        'chkCmp_006
        '
        Me.chkCmp_006.BackColor = System.Drawing.SystemColors.Control
        Me.chkCmp_006.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.chkCmp_006.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkCmp_006.Location = New System.Drawing.Point(24, 187)
        Me.chkCmp_006.Name = "chkCmp_006"
        Me.chkCmp_006.Size = New System.Drawing.Size(85, 16)
        Me.chkCmp_006.TabIndex = 47
        Me.chkCmp_006.Text = "Nro. Vezes"
        Me.chkCmp_006.UseVisualStyleBackColor = false
        '
        'txNroVzs
        '
        Me.txNroVzs.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txNroVzs.Location = New System.Drawing.Point(164, 184)
        Me.txNroVzs.MaxLength = 2
        Me.txNroVzs.Multiline = true
        Me.txNroVzs.Name = "txNroVzs"
        Me.txNroVzs.Size = New System.Drawing.Size(29, 19)
        Me.txNroVzs.TabIndex = 46
        Me.txNroVzs.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'chkCmp_005
        '
        Me.chkCmp_005.BackColor = System.Drawing.SystemColors.Control
        Me.chkCmp_005.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.chkCmp_005.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkCmp_005.Location = New System.Drawing.Point(320, 163)
        Me.chkCmp_005.Name = "chkCmp_005"
        Me.chkCmp_005.Size = New System.Drawing.Size(53, 16)
        Me.chkCmp_005.TabIndex = 45
        Me.chkCmp_005.Text = "Valor"
        Me.chkCmp_005.UseVisualStyleBackColor = false
        '
        'chkCmp_004
        '
        Me.chkCmp_004.BackColor = System.Drawing.SystemColors.Control
        Me.chkCmp_004.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.chkCmp_004.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkCmp_004.Location = New System.Drawing.Point(24, 163)
        Me.chkCmp_004.Name = "chkCmp_004"
        Me.chkCmp_004.Size = New System.Drawing.Size(81, 16)
        Me.chkCmp_004.TabIndex = 44
        Me.chkCmp_004.Text = "Referência"
        Me.chkCmp_004.UseVisualStyleBackColor = false
        '
        'cmdPlst_001
        '
        Me.cmdPlst_001.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPlst_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.cmdPlst_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPlst_001.Location = New System.Drawing.Point(236, 135)
        Me.cmdPlst_001.Name = "cmdPlst_001"
        Me.cmdPlst_001.Picture = CType(resources.GetObject("cmdPlst_001.Picture"),System.Drawing.Image)
        Me.cmdPlst_001.Size = New System.Drawing.Size(24, 22)
        Me.cmdPlst_001.TabIndex = 43
        Me.cmdPlst_001.Text = "..."
        Me.cmdPlst_001.UseVisualStyleBackColor = false
        '
        'cmdPlst_000
        '
        Me.cmdPlst_000.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPlst_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.cmdPlst_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPlst_000.Location = New System.Drawing.Point(236, 111)
        Me.cmdPlst_000.Name = "cmdPlst_000"
        Me.cmdPlst_000.Picture = CType(resources.GetObject("cmdPlst_000.Picture"),System.Drawing.Image)
        Me.cmdPlst_000.Size = New System.Drawing.Size(24, 22)
        Me.cmdPlst_000.TabIndex = 42
        Me.cmdPlst_000.Text = "..."
        Me.cmdPlst_000.UseVisualStyleBackColor = false
        '
        'chkCmp_001
        '
        Me.chkCmp_001.BackColor = System.Drawing.SystemColors.Control
        Me.chkCmp_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.chkCmp_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkCmp_001.Location = New System.Drawing.Point(24, 91)
        Me.chkCmp_001.Name = "chkCmp_001"
        Me.chkCmp_001.Size = New System.Drawing.Size(128, 16)
        Me.chkCmp_001.TabIndex = 41
        Me.chkCmp_001.Text = "Data de Lançamento"
        Me.chkCmp_001.UseVisualStyleBackColor = false
        '
        'chkCmp_002
        '
        Me.chkCmp_002.BackColor = System.Drawing.SystemColors.Control
        Me.chkCmp_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.chkCmp_002.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkCmp_002.Location = New System.Drawing.Point(24, 113)
        Me.chkCmp_002.Name = "chkCmp_002"
        Me.chkCmp_002.Size = New System.Drawing.Size(65, 20)
        Me.chkCmp_002.TabIndex = 40
        Me.chkCmp_002.Text = "Lotação"
        Me.chkCmp_002.UseVisualStyleBackColor = false
        '
        'chkCmp_003
        '
        Me.chkCmp_003.BackColor = System.Drawing.SystemColors.Control
        Me.chkCmp_003.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.chkCmp_003.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkCmp_003.Location = New System.Drawing.Point(24, 139)
        Me.chkCmp_003.Name = "chkCmp_003"
        Me.chkCmp_003.Size = New System.Drawing.Size(121, 16)
        Me.chkCmp_003.TabIndex = 39
        Me.chkCmp_003.Text = "Rubrica"
        Me.chkCmp_003.UseVisualStyleBackColor = false
        '
        'txVal
        '
        Me.txVal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txVal.Location = New System.Drawing.Point(380, 160)
        Me.txVal.Multiline = true
        Me.txVal.Name = "txVal"
        Me.txVal.Size = New System.Drawing.Size(117, 19)
        Me.txVal.TabIndex = 38
        Me.txVal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txRef
        '
        Me.txRef.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txRef.Location = New System.Drawing.Point(164, 160)
        Me.txRef.Multiline = true
        Me.txRef.Name = "txRef"
        Me.txRef.Size = New System.Drawing.Size(121, 19)
        Me.txRef.TabIndex = 37
        Me.txRef.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txCodRub
        '
        Me.txCodRub.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txCodRub.Location = New System.Drawing.Point(164, 136)
        Me.txCodRub.MaxLength = 4
        Me.txCodRub.Name = "txCodRub"
        Me.txCodRub.Size = New System.Drawing.Size(69, 20)
        Me.txCodRub.TabIndex = 36
        '
        'txCodLotac
        '
        Me.txCodLotac.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txCodLotac.Location = New System.Drawing.Point(91, 112)
        Me.txCodLotac.Name = "txCodLotac"
        Me.txCodLotac.Size = New System.Drawing.Size(142, 20)
        Me.txCodLotac.TabIndex = 35
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.chkSomaMov)
        Me.Frame1.Controls.Add(Me.lblCentesimos)
        Me.Frame1.Controls.Add(Me.Label7)
        Me.Frame1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(8, 208)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Size = New System.Drawing.Size(341, 37)
        Me.Frame1.TabIndex = 31
        Me.Frame1.TabStop = false
        Me.Frame1.Text = "Tratamento da Referência em Horas"
        '
        'chkSomaMov
        '
        Me.chkSomaMov.BackColor = System.Drawing.SystemColors.Control
        Me.chkSomaMov.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.chkSomaMov.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkSomaMov.Location = New System.Drawing.Point(152, 16)
        Me.chkSomaMov.Name = "chkSomaMov"
        Me.chkSomaMov.Size = New System.Drawing.Size(181, 16)
        Me.chkSomaMov.TabIndex = 32
        Me.chkSomaMov.Text = "Substitui lançamento"
        Me.chkSomaMov.UseVisualStyleBackColor = false
        '
        'lblCentesimos
        '
        Me.lblCentesimos.Appearance = VBLibrary.VB6AppearanceConstants.vb6Flat
        Me.lblCentesimos.AutoSize = true
        Me.lblCentesimos.BackColor = System.Drawing.SystemColors.Window
        Me.lblCentesimos.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
        Me.lblCentesimos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.lblCentesimos.ForeColor = System.Drawing.Color.Blue
        Me.lblCentesimos.Location = New System.Drawing.Point(64, 16)
        Me.lblCentesimos.Name = "lblCentesimos"
        Me.lblCentesimos.Size = New System.Drawing.Size(61, 13)
        Me.lblCentesimos.TabIndex = 34
        Me.lblCentesimos.Text = "Centesimos"
        '
        'Label7
        '
        Me.Label7.AutoSize = true
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(12, 16)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(45, 13)
        Me.Label7.TabIndex = 33
        Me.Label7.Text = "Formato"
        '
        'txMatric
        '
        Me.txMatric.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txMatric.Location = New System.Drawing.Point(152, 64)
        Me.txMatric.MaxLength = 10
        Me.txMatric.Name = "txMatric"
        Me.txMatric.Size = New System.Drawing.Size(81, 20)
        Me.txMatric.TabIndex = 29
        '
        'cmdPlst_004
        '
        Me.cmdPlst_004.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPlst_004.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.cmdPlst_004.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPlst_004.Location = New System.Drawing.Point(236, 63)
        Me.cmdPlst_004.Name = "cmdPlst_004"
        Me.cmdPlst_004.Picture = CType(resources.GetObject("cmdPlst_004.Picture"),System.Drawing.Image)
        Me.cmdPlst_004.Size = New System.Drawing.Size(24, 22)
        Me.cmdPlst_004.TabIndex = 28
        Me.cmdPlst_004.Text = "..."
        Me.cmdPlst_004.UseVisualStyleBackColor = false
        '
        'CRDater1
        '
        Me.CRDater1.BackColor = System.Drawing.SystemColors.Control
        Me.CRDater1.BackgroundImage = CType(resources.GetObject("CRDater1.BackgroundImage"),System.Drawing.Image)
        Me.CRDater1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.CRDater1.Location = New System.Drawing.Point(236, 88)
        Me.CRDater1.Name = "CRDater1"
        Me.CRDater1.Size = New System.Drawing.Size(19, 19)
        Me.CRDater1.TabIndex = 30
        '
        'PL1
        '
        Me.PL1.BackColor = System.Drawing.SystemColors.Control
        Me.PL1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.PL1.InvisibleAtRuntime = true
        Me.PL1.KeyPreview = true
        Me.PL1.Location = New System.Drawing.Point(320, 16)
        Me.PL1.Name = "PL1"
        Me.PL1.Size = New System.Drawing.Size(22, 22)
        Me.PL1.TabIndex = 66
        '
        'txeDtLanc
        '
        Me.txeDtLanc.ClipMode = VBLibrary.MSMask.ClipModeConstants.vbExcludeLiterals
        Me.txeDtLanc.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txeDtLanc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txeDtLanc.HidePromptOnLeave = true
        Me.txeDtLanc.Location = New System.Drawing.Point(152, 88)
        Me.txeDtLanc.Mask = "##/##/####"
        Me.txeDtLanc.Name = "txeDtLanc"
        Me.txeDtLanc.ResetOnPrompt = false
        Me.txeDtLanc.ResetOnSpace = false
        Me.txeDtLanc.Size = New System.Drawing.Size(81, 20)
        Me.txeDtLanc.TabIndex = 48
        Me.txeDtLanc.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'Label21
        '
        Me.Label21.AutoSize = true
        Me.Label21.BackColor = System.Drawing.SystemColors.Control
        Me.Label21.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label21.Location = New System.Drawing.Point(292, 43)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(81, 13)
        Me.Label21.TabIndex = 66
        Me.Label21.Text = "Tipo de Pessoa"
        '
        'Label19
        '
        Me.Label19.AutoSize = true
        Me.Label19.BackColor = System.Drawing.SystemColors.Control
        Me.Label19.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label19.Location = New System.Drawing.Point(8, 44)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(27, 13)
        Me.Label19.TabIndex = 63
        Me.Label19.Text = "Filial"
        '
        'Label18
        '
        Me.Label18.Appearance = VBLibrary.VB6AppearanceConstants.vb6Flat
        Me.Label18.BackColor = System.Drawing.SystemColors.Window
        Me.Label18.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 12!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Blue
        Me.Label18.Location = New System.Drawing.Point(5, 12)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(281, 21)
        Me.Label18.TabIndex = 62
        Me.Label18.Text = "Marque o(s) campo (s) que deseja manter fixo(s)"
        '
        'Label9
        '
        Me.Label9.Appearance = VBLibrary.VB6AppearanceConstants.vb6Flat
        Me.Label9.AutoSize = true
        Me.Label9.BackColor = System.Drawing.SystemColors.Window
        Me.Label9.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 12!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Blue
        Me.Label9.Location = New System.Drawing.Point(298, 160)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(19, 20)
        Me.Label9.TabIndex = 61
        Me.Label9.Text = "6"
        '
        'Label6
        '
        Me.Label6.Appearance = VBLibrary.VB6AppearanceConstants.vb6Flat
        Me.Label6.AutoSize = true
        Me.Label6.BackColor = System.Drawing.SystemColors.Window
        Me.Label6.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 12!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Blue
        Me.Label6.Location = New System.Drawing.Point(5, 160)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(19, 20)
        Me.Label6.TabIndex = 60
        Me.Label6.Text = "5"
        '
        'Label5
        '
        Me.Label5.Appearance = VBLibrary.VB6AppearanceConstants.vb6Flat
        Me.Label5.AutoSize = true
        Me.Label5.BackColor = System.Drawing.SystemColors.Window
        Me.Label5.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Blue
        Me.Label5.Location = New System.Drawing.Point(5, 136)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(19, 20)
        Me.Label5.TabIndex = 59
        Me.Label5.Text = "4"
        '
        'Label14
        '
        Me.Label14.Appearance = VBLibrary.VB6AppearanceConstants.vb6Flat
        Me.Label14.AutoSize = true
        Me.Label14.BackColor = System.Drawing.SystemColors.Window
        Me.Label14.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 12!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Blue
        Me.Label14.Location = New System.Drawing.Point(5, 112)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(19, 20)
        Me.Label14.TabIndex = 58
        Me.Label14.Text = "3"
        '
        'Label11
        '
        Me.Label11.Appearance = VBLibrary.VB6AppearanceConstants.vb6Flat
        Me.Label11.AutoSize = true
        Me.Label11.BackColor = System.Drawing.SystemColors.Window
        Me.Label11.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 12!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Blue
        Me.Label11.Location = New System.Drawing.Point(5, 88)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(19, 20)
        Me.Label11.TabIndex = 57
        Me.Label11.Text = "2"
        '
        'Label3
        '
        Me.Label3.Appearance = VBLibrary.VB6AppearanceConstants.vb6Flat
        Me.Label3.AutoSize = true
        Me.Label3.BackColor = System.Drawing.SystemColors.Window
        Me.Label3.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Blue
        Me.Label3.Location = New System.Drawing.Point(5, 63)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(19, 20)
        Me.Label3.TabIndex = 56
        Me.Label3.Text = "1"
        '
        'Label1
        '
        Me.Label1.Appearance = VBLibrary.VB6AppearanceConstants.vb6Flat
        Me.Label1.AutoSize = true
        Me.Label1.BackColor = System.Drawing.SystemColors.Window
        Me.Label1.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Blue
        Me.Label1.Location = New System.Drawing.Point(5, 184)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(19, 20)
        Me.Label1.TabIndex = 55
        Me.Label1.Text = "7"
        '
        'lblLotacao
        '
        Me.lblLotacao.BackColor = System.Drawing.SystemColors.Control
        Me.lblLotacao.BorderStyle = VBLibrary.VB6BorderStyleConstants.vb6FixedSingle
        Me.lblLotacao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.lblLotacao.ForeColor = System.Drawing.Color.Blue
        Me.lblLotacao.Location = New System.Drawing.Point(264, 112)
        Me.lblLotacao.Name = "lblLotacao"
        Me.lblLotacao.Size = New System.Drawing.Size(317, 19)
        Me.lblLotacao.TabIndex = 54
        '
        'lblRubrica
        '
        Me.lblRubrica.BackColor = System.Drawing.SystemColors.Control
        Me.lblRubrica.BorderStyle = VBLibrary.VB6BorderStyleConstants.vb6FixedSingle
        Me.lblRubrica.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.lblRubrica.ForeColor = System.Drawing.Color.Blue
        Me.lblRubrica.Location = New System.Drawing.Point(264, 136)
        Me.lblRubrica.Name = "lblRubrica"
        Me.lblRubrica.Size = New System.Drawing.Size(317, 19)
        Me.lblRubrica.TabIndex = 53
        '
        'Label8
        '
        Me.Label8.Appearance = VBLibrary.VB6AppearanceConstants.vb6Flat
        Me.Label8.BackColor = System.Drawing.SystemColors.Window
        Me.Label8.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Blue
        Me.Label8.Location = New System.Drawing.Point(356, 214)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(241, 29)
        Me.Label8.TabIndex = 52
        Me.Label8.Text = "A competência do lançamento futuro é obtido a partir da data do lançamento."
        '
        'lblCompetencia
        '
        Me.lblCompetencia.Appearance = VBLibrary.VB6AppearanceConstants.vb6Flat
        Me.lblCompetencia.AutoSize = true
        Me.lblCompetencia.BackColor = System.Drawing.SystemColors.Window
        Me.lblCompetencia.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
        Me.lblCompetencia.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.lblCompetencia.ForeColor = System.Drawing.Color.Blue
        Me.lblCompetencia.Location = New System.Drawing.Point(272, 91)
        Me.lblCompetencia.Name = "lblCompetencia"
        Me.lblCompetencia.Size = New System.Drawing.Size(79, 13)
        Me.lblCompetencia.TabIndex = 51
        Me.lblCompetencia.Text = "lblCompetencia"
        Me.lblCompetencia.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.SystemColors.Control
        Me.Label17.BorderStyle = VBLibrary.VB6BorderStyleConstants.vb6FixedSingle
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Blue
        Me.Label17.Location = New System.Drawing.Point(264, 64)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(317, 19)
        Me.Label17.TabIndex = 50
        '
        'cmdSalvar
        '
        Me.cmdSalvar.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSalvar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.cmdSalvar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSalvar.Location = New System.Drawing.Point(832, 120)
        Me.cmdSalvar.Name = "cmdSalvar"
        Me.cmdSalvar.Size = New System.Drawing.Size(57, 22)
        Me.cmdSalvar.TabIndex = 22
        Me.cmdSalvar.Text = "&Salvar"
        Me.cmdSalvar.UseVisualStyleBackColor = false
        Me.cmdSalvar.Visible = false
        '
        'cmdCancelar
        '
        Me.cmdCancelar.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCancelar.Enabled = false
        Me.cmdCancelar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.cmdCancelar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCancelar.Location = New System.Drawing.Point(832, 147)
        Me.cmdCancelar.Name = "cmdCancelar"
        Me.cmdCancelar.Size = New System.Drawing.Size(57, 22)
        Me.cmdCancelar.TabIndex = 21
        Me.cmdCancelar.Text = "&Cancelar"
        Me.cmdCancelar.UseVisualStyleBackColor = false
        '
        'cmdPlst_003
        '
        Me.cmdPlst_003.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPlst_003.Enabled = false
        Me.cmdPlst_003.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.cmdPlst_003.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPlst_003.Location = New System.Drawing.Point(172, 139)
        Me.cmdPlst_003.Name = "cmdPlst_003"
        Me.cmdPlst_003.Picture = CType(resources.GetObject("cmdPlst_003.Picture"),System.Drawing.Image)
        Me.cmdPlst_003.Size = New System.Drawing.Size(24, 22)
        Me.cmdPlst_003.TabIndex = 2
        Me.cmdPlst_003.Text = "..."
        Me.cmdPlst_003.UseVisualStyleBackColor = false
        '
        'cmdPlst_002
        '
        Me.cmdPlst_002.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPlst_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.cmdPlst_002.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPlst_002.Location = New System.Drawing.Point(91, 139)
        Me.cmdPlst_002.Name = "cmdPlst_002"
        Me.cmdPlst_002.Picture = CType(resources.GetObject("cmdPlst_002.Picture"),System.Drawing.Image)
        Me.cmdPlst_002.Size = New System.Drawing.Size(24, 22)
        Me.cmdPlst_002.TabIndex = 0
        Me.cmdPlst_002.Text = "..."
        Me.cmdPlst_002.UseVisualStyleBackColor = false
        '
        'txNomeFol
        '
        Me.txNomeFol.Enabled = false
        Me.txNomeFol.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txNomeFol.Location = New System.Drawing.Point(200, 140)
        Me.txNomeFol.Name = "txNomeFol"
        Me.txNomeFol.Size = New System.Drawing.Size(177, 20)
        Me.txNomeFol.TabIndex = 3
        Me.txNomeFol.TabStop = false
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me.txeDtIniVig)
        Me.Frame2.Controls.Add(Me.txeDtFimVig)
        Me.Frame2.Controls.Add(Me.Label10)
        Me.Frame2.Controls.Add(Me.Label13)
        Me.Frame2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(392, 120)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Size = New System.Drawing.Size(273, 49)
        Me.Frame2.TabIndex = 16
        Me.Frame2.TabStop = false
        Me.Frame2.Text = "Vigência"
        '
        'txeDtIniVig
        '
        Me.txeDtIniVig.ClipMode = VBLibrary.MSMask.ClipModeConstants.vbExcludeLiterals
        Me.txeDtIniVig.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txeDtIniVig.Enabled = false
        Me.txeDtIniVig.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txeDtIniVig.HidePromptOnLeave = true
        Me.txeDtIniVig.Location = New System.Drawing.Point(48, 21)
        Me.txeDtIniVig.Mask = "##/##/####"
        Me.txeDtIniVig.Name = "txeDtIniVig"
        Me.txeDtIniVig.ResetOnPrompt = false
        Me.txeDtIniVig.ResetOnSpace = false
        Me.txeDtIniVig.Size = New System.Drawing.Size(82, 20)
        Me.txeDtIniVig.TabIndex = 23
        Me.txeDtIniVig.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'txeDtFimVig
        '
        Me.txeDtFimVig.ClipMode = VBLibrary.MSMask.ClipModeConstants.vbExcludeLiterals
        Me.txeDtFimVig.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txeDtFimVig.Enabled = false
        Me.txeDtFimVig.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txeDtFimVig.HidePromptOnLeave = true
        Me.txeDtFimVig.Location = New System.Drawing.Point(164, 21)
        Me.txeDtFimVig.Mask = "##/##/####"
        Me.txeDtFimVig.Name = "txeDtFimVig"
        Me.txeDtFimVig.ResetOnPrompt = false
        Me.txeDtFimVig.ResetOnSpace = false
        Me.txeDtFimVig.Size = New System.Drawing.Size(82, 20)
        Me.txeDtFimVig.TabIndex = 24
        Me.txeDtFimVig.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'Label10
        '
        Me.Label10.AutoSize = true
        Me.Label10.BackColor = System.Drawing.SystemColors.Control
        Me.Label10.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(12, 24)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(34, 13)
        Me.Label10.TabIndex = 18
        Me.Label10.Text = "Início"
        '
        'Label13
        '
        Me.Label13.AutoSize = true
        Me.Label13.BackColor = System.Drawing.SystemColors.Control
        Me.Label13.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Location = New System.Drawing.Point(140, 24)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(23, 13)
        Me.Label13.TabIndex = 17
        Me.Label13.Text = "Fim"
        '
        'Frame3
        '
        Me.Frame3.BackColor = System.Drawing.SystemColors.Control
        Me.Frame3.Controls.Add(Me.txeDtPag)
        Me.Frame3.Controls.Add(Me.Label15)
        Me.Frame3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame3.Location = New System.Drawing.Point(672, 120)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.Size = New System.Drawing.Size(153, 49)
        Me.Frame3.TabIndex = 14
        Me.Frame3.TabStop = false
        Me.Frame3.Text = "Pagamento"
        '
        'txeDtPag
        '
        Me.txeDtPag.ClipMode = VBLibrary.MSMask.ClipModeConstants.vbExcludeLiterals
        Me.txeDtPag.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txeDtPag.Enabled = false
        Me.txeDtPag.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txeDtPag.HidePromptOnLeave = true
        Me.txeDtPag.Location = New System.Drawing.Point(48, 21)
        Me.txeDtPag.Mask = "##/##/####"
        Me.txeDtPag.Name = "txeDtPag"
        Me.txeDtPag.ResetOnPrompt = false
        Me.txeDtPag.ResetOnSpace = false
        Me.txeDtPag.Size = New System.Drawing.Size(82, 20)
        Me.txeDtPag.TabIndex = 25
        Me.txeDtPag.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'Label15
        '
        Me.Label15.AutoSize = true
        Me.Label15.BackColor = System.Drawing.SystemColors.Control
        Me.Label15.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label15.Location = New System.Drawing.Point(12, 24)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(30, 13)
        Me.Label15.TabIndex = 15
        Me.Label15.Text = "Data"
        '
        'cmdIncluir
        '
        Me.cmdIncluir.BackColor = System.Drawing.SystemColors.Control
        Me.cmdIncluir.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdIncluir.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.cmdIncluir.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdIncluir.Location = New System.Drawing.Point(832, 120)
        Me.cmdIncluir.Name = "cmdIncluir"
        Me.cmdIncluir.Size = New System.Drawing.Size(57, 22)
        Me.cmdIncluir.TabIndex = 13
        Me.cmdIncluir.Text = "&Incluir"
        Me.cmdIncluir.UseVisualStyleBackColor = false
        '
        'grLanc
        '
        Me.grLanc.AllowBigSelection = false
        Me.grLanc.AllowUserResizing = VBLibrary.MSFlexGridLib.AllowUserResizeSettings.flexResizeColumns
        Me.grLanc.Appearance = VBLibrary.MSFlexGridLib.AppearanceSettings.flexFlat
        Me.grLanc.BackColor = System.Drawing.Color.FromArgb(CType(CType(255,Byte),Integer), CType(CType(255,Byte),Integer), CType(CType(192,Byte),Integer))
        Me.grLanc.BackColorBkg = System.Drawing.Color.Empty
        Me.grLanc.BackColorFixed = System.Drawing.Color.Empty
        Me.grLanc.BackColorSel = System.Drawing.Color.Yellow
        Me.grLanc.BorderStyle = VBLibrary.MSFlexGridLib.BorderStyleSettings.flexBorderNone
        Me.grLanc.FixedCols = 0
        Me.grLanc.FocusRect = VBLibrary.MSFlexGridLib.FocusRectSettings.flexFocusNone
        Me.grLanc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.grLanc.ForeColorFixed = System.Drawing.Color.Empty
        Me.grLanc.ForeColorSel = System.Drawing.Color.Red
        Me.grLanc.FormatString = Nothing
        Me.grLanc.GridColor = System.Drawing.Color.Empty
        Me.grLanc.GridColorFixed = System.Drawing.Color.Empty
        Me.grLanc.GridLines = VBLibrary.MSFlexGridLib.GridLineSettings.flexGridNone
        Me.grLanc.GridLinesFixed = VBLibrary.MSFlexGridLib.GridLineSettings.flexGridNone
        Me.grLanc.GridLineWidth = CType(0,Short)
        Me.grLanc.HighLight = VBLibrary.MSFlexGridLib.HighLightSettings.flexHighlightNever
        Me.grLanc.Location = New System.Drawing.Point(12, 460)
        Me.grLanc.Name = "grLanc"
        Me.grLanc.Redraw = false
        Me.grLanc.SelectionMode = VBLibrary.MSFlexGridLib.SelectionModeSettings.flexSelectionByRow
        Me.grLanc.Size = New System.Drawing.Size(897, 125)
        Me.grLanc.TabIndex = 11
        '
        'grBases
        '
        Me.grBases.AllowBigSelection = false
        Me.grBases.AllowUserResizing = VBLibrary.MSFlexGridLib.AllowUserResizeSettings.flexResizeColumns
        Me.grBases.Appearance = VBLibrary.MSFlexGridLib.AppearanceSettings.flexFlat
        Me.grBases.BackColor = System.Drawing.Color.FromArgb(CType(CType(255,Byte),Integer), CType(CType(255,Byte),Integer), CType(CType(192,Byte),Integer))
        Me.grBases.BackColorBkg = System.Drawing.Color.Empty
        Me.grBases.BackColorFixed = System.Drawing.Color.Empty
        Me.grBases.BackColorSel = System.Drawing.SystemColors.Window
        Me.grBases.BorderStyle = VBLibrary.MSFlexGridLib.BorderStyleSettings.flexBorderNone
        Me.grBases.FixedCols = 0
        Me.grBases.FocusRect = VBLibrary.MSFlexGridLib.FocusRectSettings.flexFocusNone
        Me.grBases.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.grBases.ForeColorFixed = System.Drawing.Color.Empty
        Me.grBases.ForeColorSel = System.Drawing.Color.Empty
        Me.grBases.FormatString = Nothing
        Me.grBases.GridColor = System.Drawing.Color.Empty
        Me.grBases.GridColorFixed = System.Drawing.Color.Empty
        Me.grBases.GridLines = VBLibrary.MSFlexGridLib.GridLineSettings.flexGridNone
        Me.grBases.GridLinesFixed = VBLibrary.MSFlexGridLib.GridLineSettings.flexGridNone
        Me.grBases.GridLineWidth = CType(0,Short)
        Me.grBases.HighLight = VBLibrary.MSFlexGridLib.HighLightSettings.flexHighlightNever
        Me.grBases.Location = New System.Drawing.Point(616, 208)
        Me.grBases.Name = "grBases"
        Me.grBases.Redraw = false
        Me.grBases.ScrollBars = VBLibrary.MSFlexGridLib.ScrollBarsSettings.flexScrollBarVertical
        Me.grBases.SelectionMode = VBLibrary.MSFlexGridLib.SelectionModeSettings.flexSelectionByRow
        Me.grBases.Size = New System.Drawing.Size(293, 225)
        Me.grBases.TabIndex = 10
        Me.grBases.TabStop = false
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
        Me.stBar_Control.Dock = System.Windows.Forms.DockStyle.Top
        Me.stBar_Control.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.stBar_Control.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.stBar_Panel1, Me.stBar_Panel2, Me.stBar_Panel3, Me.stBar_Panel4, Me.stBar_Panel5})
        Me.stBar_Control.Location = New System.Drawing.Point(0, 88)
        Me.stBar_Control.Name = "stBar_Control"
        Me.stBar_Control.ShowItemToolTips = true
        Me.stBar_Control.Size = New System.Drawing.Size(909, 22)
        Me.stBar_Control.TabIndex = 7
        '
        'stBar_Panel1
        '
        Me.stBar_Panel1.AutoSize = false
        Me.stBar_Panel1.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.All
        Me.stBar_Panel1.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me.stBar_Panel1.DoubleClickEnabled = true
        Me.stBar_Panel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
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
        Me.stBar_Panel2.AutoSize = false
        Me.stBar_Panel2.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.All
        Me.stBar_Panel2.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me.stBar_Panel2.DoubleClickEnabled = true
        Me.stBar_Panel2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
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
        Me.stBar_Panel3.AutoSize = false
        Me.stBar_Panel3.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.All
        Me.stBar_Panel3.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me.stBar_Panel3.DoubleClickEnabled = true
        Me.stBar_Panel3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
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
        Me.stBar_Panel4.AutoSize = false
        Me.stBar_Panel4.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.All
        Me.stBar_Panel4.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me.stBar_Panel4.DoubleClickEnabled = true
        Me.stBar_Panel4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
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
        Me.stBar_Panel5.AutoSize = false
        Me.stBar_Panel5.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.All
        Me.stBar_Panel5.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me.stBar_Panel5.DoubleClickEnabled = true
        Me.stBar_Panel5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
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
        Me.Picture1.BorderStyle = VBLibrary.VB6BorderStyleConstants.vb6FixedSingle
        Me.Picture1.Controls.Add(Me.Label22)
        Me.Picture1.Controls.Add(Me.Label20)
        Me.Picture1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Picture1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Picture1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Picture1.Location = New System.Drawing.Point(0, 0)
        Me.Picture1.Name = "Picture1"
        Me.Picture1.Size = New System.Drawing.Size(909, 49)
        Me.Picture1.TabIndex = 4
        '
        'Label22
        '
        Me.Label22.AutoSize = true
        Me.Label22.BackColor = System.Drawing.SystemColors.Control
        Me.Label22.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label22.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label22.Location = New System.Drawing.Point(8, 4)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(208, 13)
        Me.Label22.TabIndex = 5
        Me.Label22.Text = "Entrada de Movimento - Autônomos"
        '
        'Label20
        '
        Me.Label20.AutoSize = true
        Me.Label20.BackColor = System.Drawing.SystemColors.Control
        Me.Label20.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label20.Location = New System.Drawing.Point(36, 24)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(560, 13)
        Me.Label20.TabIndex = 6
        Me.Label20.Text = "Entrada dos lançamentos para a folha correntemente selecionada ou para folhas fut"& _ 
    "uras. Mostra os valores lançados."
        '
        'CRTBAR1
        '
        Me.CRTBAR1.Align = VBLibrary.VBRUN.AlignConstants.vbAlignTop
        Me.CRTBAR1.BackColor = System.Drawing.SystemColors.Control
        Me.CRTBAR1.Dock = System.Windows.Forms.DockStyle.Top
        Me.CRTBAR1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.CRTBAR1.Location = New System.Drawing.Point(0, 49)
        Me.CRTBAR1.Name = "CRTBAR1"
        Me.CRTBAR1.Size = New System.Drawing.Size(909, 39)
        Me.CRTBAR1.TabIndex = 8
        '
        'txeTpFol
        '
        Me.txeTpFol.AllowPromptAsInput = false
        Me.txeTpFol.ClipMode = VBLibrary.MSMask.ClipModeConstants.vbExcludeLiterals
        Me.txeTpFol.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txeTpFol.Enabled = false
        Me.txeTpFol.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txeTpFol.HidePromptOnLeave = true
        Me.txeTpFol.Location = New System.Drawing.Point(120, 140)
        Me.txeTpFol.Name = "txeTpFol"
        Me.txeTpFol.ResetOnPrompt = false
        Me.txeTpFol.ResetOnSpace = false
        Me.txeTpFol.Size = New System.Drawing.Size(48, 20)
        Me.txeTpFol.TabIndex = 1
        Me.txeTpFol.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        '
        'txeCompet
        '
        Me.txeCompet.ClipMode = VBLibrary.MSMask.ClipModeConstants.vbExcludeLiterals
        Me.txeCompet.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txeCompet.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txeCompet.HidePromptOnLeave = true
        Me.txeCompet.Location = New System.Drawing.Point(16, 140)
        Me.txeCompet.Mask = "####\/##"
        Me.txeCompet.Name = "txeCompet"
        Me.txeCompet.ResetOnPrompt = false
        Me.txeCompet.ResetOnSpace = false
        Me.txeCompet.Size = New System.Drawing.Size(71, 20)
        Me.txeCompet.TabIndex = 26
        Me.txeCompet.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'Shape
        '
        Me.Shape.Container = Me
        Me.Shape.Height = 975!
        Me.Shape.Left = 120!
        Me.Shape.Name = "Shape"
        Me.Shape.Name6 = "Shape"
        Me.Shape.ParentForm = Me
        Me.Shape.Top = 1680!
        Me.Shape.Width = 13395!
        '
        'Label16
        '
        Me.Label16.AutoSize = true
        Me.Label16.BackColor = System.Drawing.SystemColors.Control
        Me.Label16.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label16.Location = New System.Drawing.Point(13, 124)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(69, 13)
        Me.Label16.TabIndex = 20
        Me.Label16.Text = "Competência"
        '
        'Label12
        '
        Me.Label12.AutoSize = true
        Me.Label12.BackColor = System.Drawing.SystemColors.Control
        Me.Label12.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(118, 124)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(60, 13)
        Me.Label12.TabIndex = 19
        Me.Label12.Text = "Folha Atual"
        '
        'Label4
        '
        Me.Label4.AutoSize = true
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(356, 440)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(201, 13)
        Me.Label4.TabIndex = 12
        Me.Label4.Text = "[ Relação de Rubricas Lançadas ]"
        '
        'Line1
        '
        Me.Line1.BorderWidth = CType(2,Short)
        Me.Line1.Container = Me
        Me.Line1.Name = "Line1"
        Me.Line1.Name6 = "Line1"
        Me.Line1.ParentForm = Me
        Me.Line1.X1 = 180!
        Me.Line1.X2 = 13560!
        Me.Line1.Y1 = 6720!
        Me.Line1.Y2 = 6720!
        '
        'Label2
        '
        Me.Label2.AutoSize = true
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(613, 192)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(220, 13)
        Me.Label2.TabIndex = 9
        Me.Label2.Text = "Bases de Incidência da Rubrica Selecionada"
        '
        'f76MovAutonomos
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoSize = true
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.ClientSize = New System.Drawing.Size(909, 586)
        Me.Controls.Add(Me.stBar)
        Me.Controls.Add(Me.Frame)
        Me.Controls.Add(Me.cmdSalvar)
        Me.Controls.Add(Me.cmdCancelar)
        Me.Controls.Add(Me.cmdPlst_003)
        Me.Controls.Add(Me.cmdPlst_002)
        Me.Controls.Add(Me.txNomeFol)
        Me.Controls.Add(Me.Frame2)
        Me.Controls.Add(Me.Frame3)
        Me.Controls.Add(Me.cmdIncluir)
        Me.Controls.Add(Me.grLanc)
        Me.Controls.Add(Me.grBases)
        Me.Controls.Add(Me.txeTpFol)
        Me.Controls.Add(Me.txeCompet)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.stBar_Control)
        Me.Controls.Add(Me.CRTBAR1)
        Me.Controls.Add(Me.Picture1)
        Me.HelpContextID = 60202600
        Me.Icon = CType(resources.GetObject("$this.Icon"),System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(205, 88)
        Me.MDIChild = true
        Me.Name = "f76MovAutonomos"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Movimentos de Autônomos"
        Me.Frame.ResumeLayout(false)
        Me.Frame.PerformLayout
        Me.Frame1.ResumeLayout(false)
        Me.Frame1.PerformLayout
        CType(Me.CRDater1,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.PL1,System.ComponentModel.ISupportInitialize).EndInit
        Me.Frame2.ResumeLayout(false)
        Me.Frame2.PerformLayout
        Me.Frame3.ResumeLayout(false)
        Me.Frame3.PerformLayout
        CType(Me.grLanc,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.grBases,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.stBar,System.ComponentModel.ISupportInitialize).EndInit
        Me.stBar_Control.ResumeLayout(false)
        Me.stBar_Control.PerformLayout
        CType(Me.Picture1,System.ComponentModel.ISupportInitialize).EndInit
        Me.Picture1.ResumeLayout(false)
        Me.Picture1.PerformLayout
        CType(Me.CRTBAR1,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.Shape,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.Line1,System.ComponentModel.ISupportInitialize).EndInit
        Me.ResumeLayout(false)
        Me.PerformLayout

End Sub
End Class
