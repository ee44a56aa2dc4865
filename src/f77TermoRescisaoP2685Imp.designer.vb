Partial Class f77TermoRescisaoP2685Imp
    Inherits VBLibrary.VB6Form

    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f77TermoRescisaoP2685Imp))
        Me.Frame9 = New VBLibrary.VB6Frame()
        Me.opImpTrctTermo_002 = New VBLibrary.VB6OptionButton()
        Me.opImpTrctTermo_001 = New VBLibrary.VB6OptionButton()
        Me.opImpTrctTermo_000 = New VBLibrary.VB6OptionButton()
        Me.Frame8 = New VBLibrary.VB6Frame()
        Me.opTermoQH_002 = New VBLibrary.VB6OptionButton()
        Me.opTermoQH_001 = New VBLibrary.VB6OptionButton()
        Me.opTermoQH_000 = New VBLibrary.VB6OptionButton()
        Me.Label2 = New VBLibrary.VB6Label()
        Me.PL1 = New CRPLst80.PL()
        Me.Frame7 = New VBLibrary.VB6Frame()
        Me.txDenomGrupo = New VBLibrary.VB6TextBox()
        Me.opGrupo_000 = New VBLibrary.VB6OptionButton()
        Me.opGrupo_001 = New VBLibrary.VB6OptionButton()
        Me.cmdPLst_004 = New VBLibrary.VB6CommandButton()
        Me.Picture1 = New VBLibrary.VB6PictureBox()
        Me.lblTitulo = New VBLibrary.VB6Label()
        Me.Label96 = New VBLibrary.VB6Label()
        Me.Frame5 = New VBLibrary.VB6Frame()
        Me.opAprRem_003 = New VBLibrary.VB6OptionButton()
        Me.opAprRem_000 = New VBLibrary.VB6OptionButton()
        Me.opAprRem_002 = New VBLibrary.VB6OptionButton()
        Me.opAprRem_001 = New VBLibrary.VB6OptionButton()
        Me.Label1 = New VBLibrary.VB6Label()
        Me.cbFilial = New VBLibrary.VB6ComboBox()
        Me.CRMATR1 = New CRSelMat80.CRMATR()
        Me.Frame4 = New VBLibrary.VB6Frame()
        Me.cmdPLst_002 = New VBLibrary.VB6CommandButton()
        Me.txIdProc = New VBLibrary.VB6TextBox()
        Me.Label5 = New VBLibrary.VB6Label()
        Me.Frame1 = New VBLibrary.VB6Frame()
        Me.txeDataInicio = New VBLibrary.VB6MaskEdBox()
        Me.txeDataFinal = New VBLibrary.VB6MaskEdBox()
        Me.Label3 = New VBLibrary.VB6Label()
        Me.Label4 = New VBLibrary.VB6Label()
        Me.Frame2 = New VBLibrary.VB6Frame()
        Me.txArea = New VBLibrary.VB6TextBox()
        Me.txCodGRPS = New VBLibrary.VB6TextBox()
        Me.txLotac = New VBLibrary.VB6TextBox()
        Me.optOpc_003 = New VBLibrary.VB6OptionButton()
        Me.cmdPLst_005 = New VBLibrary.VB6CommandButton()
        Me.cmdPLst_003 = New VBLibrary.VB6CommandButton()
        Me.optOpc_005 = New VBLibrary.VB6OptionButton()
        Me.cmdPLst_000 = New VBLibrary.VB6CommandButton()
        Me.optOpc_000 = New VBLibrary.VB6OptionButton()
        Me.optOpc_001 = New VBLibrary.VB6OptionButton()
        Me.optOpc_002 = New VBLibrary.VB6OptionButton()
        Me.Frame3 = New VBLibrary.VB6Frame()
        Me.cmdPLst_001 = New VBLibrary.VB6CommandButton()
        Me.txNmRel = New VBLibrary.VB6TextBox()
        Me.opTermResc_001 = New VBLibrary.VB6OptionButton()
        Me.opTermResc_000 = New VBLibrary.VB6OptionButton()
        Me.CRTBAR1 = New CRToolBar80.CRTBAR()
        Me.Frame6 = New VBLibrary.VB6Frame()
        Me.txNomePreposto = New VBLibrary.VB6TextBox()
        Me.txCargoPreposto = New VBLibrary.VB6TextBox()
        Me.txRGPreposto = New VBLibrary.VB6TextBox()
        Me.Label8 = New VBLibrary.VB6Label()
        Me.Label9 = New VBLibrary.VB6Label()
        Me.Label10 = New VBLibrary.VB6Label()
        Me.Label7 = New VBLibrary.VB6Label()
        Me.Frame9.SuspendLayout()
        Me.Frame8.SuspendLayout()
        CType(Me.PL1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame7.SuspendLayout()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Picture1.SuspendLayout()
        Me.Frame5.SuspendLayout()
        CType(Me.CRMATR1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame4.SuspendLayout()
        Me.Frame1.SuspendLayout()
        Me.Frame2.SuspendLayout()
        Me.Frame3.SuspendLayout()
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame6.SuspendLayout()
        Me.SuspendLayout()
        '
        'Frame9
        '
        Me.Frame9.BackColor = System.Drawing.SystemColors.Control
        Me.Frame9.Controls.Add(Me.opImpTrctTermo_002)
        Me.Frame9.Controls.Add(Me.opImpTrctTermo_001)
        Me.Frame9.Controls.Add(Me.opImpTrctTermo_000)
        Me.Frame9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame9.Location = New System.Drawing.Point(8, 580)
        Me.Frame9.Name = "Frame9"
        Me.Frame9.Size = New System.Drawing.Size(557, 37)
        Me.Frame9.TabIndex = 56
        Me.Frame9.TabStop = False
        Me.Frame9.Text = "Impressão TRCT/Termo de Homologação/Quitação"
        '
        'opImpTrctTermo_002
        '
        Me.opImpTrctTermo_002.BackColor = System.Drawing.SystemColors.Control
        Me.opImpTrctTermo_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opImpTrctTermo_002.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opImpTrctTermo_002.Location = New System.Drawing.Point(352, 16)
        Me.opImpTrctTermo_002.Name = "opImpTrctTermo_002"
        Me.opImpTrctTermo_002.Size = New System.Drawing.Size(200, 17)
        Me.opImpTrctTermo_002.TabIndex = 59
        Me.opImpTrctTermo_002.TabStop = True
        Me.opImpTrctTermo_002.Text = "Termo de Homologação/Quitação"
        Me.opImpTrctTermo_002.UseVisualStyleBackColor = False
        '
        'opImpTrctTermo_001
        '
        Me.opImpTrctTermo_001.BackColor = System.Drawing.SystemColors.Control
        Me.opImpTrctTermo_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opImpTrctTermo_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opImpTrctTermo_001.Location = New System.Drawing.Point(236, 16)
        Me.opImpTrctTermo_001.Name = "opImpTrctTermo_001"
        Me.opImpTrctTermo_001.Size = New System.Drawing.Size(70, 17)
        Me.opImpTrctTermo_001.TabIndex = 58
        Me.opImpTrctTermo_001.TabStop = True
        Me.opImpTrctTermo_001.Text = "TRCT"
        Me.opImpTrctTermo_001.UseVisualStyleBackColor = False
        '
        'opImpTrctTermo_000
        '
        Me.opImpTrctTermo_000.BackColor = System.Drawing.SystemColors.Control
        Me.opImpTrctTermo_000.Checked = True
        Me.opImpTrctTermo_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opImpTrctTermo_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opImpTrctTermo_000.Location = New System.Drawing.Point(36, 16)
        Me.opImpTrctTermo_000.Name = "opImpTrctTermo_000"
        Me.opImpTrctTermo_000.Size = New System.Drawing.Size(175, 17)
        Me.opImpTrctTermo_000.TabIndex = 57
        Me.opImpTrctTermo_000.TabStop = True
        Me.opImpTrctTermo_000.Text = "Conjunta TRCT e Termo"
        Me.opImpTrctTermo_000.UseVisualStyleBackColor = False
        '
        'Frame8
        '
        Me.Frame8.BackColor = System.Drawing.SystemColors.Control
        Me.Frame8.Controls.Add(Me.opTermoQH_002)
        Me.Frame8.Controls.Add(Me.opTermoQH_001)
        Me.Frame8.Controls.Add(Me.opTermoQH_000)
        Me.Frame8.Controls.Add(Me.Label2)
        Me.Frame8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame8.Location = New System.Drawing.Point(8, 528)
        Me.Frame8.Name = "Frame8"
        Me.Frame8.Size = New System.Drawing.Size(557, 49)
        Me.Frame8.TabIndex = 51
        Me.Frame8.TabStop = False
        Me.Frame8.Text = "Termo de Homologação/Quitação"
        '
        'opTermoQH_002
        '
        Me.opTermoQH_002.BackColor = System.Drawing.SystemColors.Control
        Me.opTermoQH_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opTermoQH_002.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opTermoQH_002.Location = New System.Drawing.Point(425, 15)
        Me.opTermoQH_002.Name = "opTermoQH_002"
        Me.opTermoQH_002.Size = New System.Drawing.Size(127, 16)
        Me.opTermoQH_002.TabIndex = 54
        Me.opTermoQH_002.TabStop = True
        Me.opTermoQH_002.Text = "Termo de Quitação"
        Me.opTermoQH_002.UseVisualStyleBackColor = False
        '
        'opTermoQH_001
        '
        Me.opTermoQH_001.BackColor = System.Drawing.SystemColors.Control
        Me.opTermoQH_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opTermoQH_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opTermoQH_001.Location = New System.Drawing.Point(276, 15)
        Me.opTermoQH_001.Name = "opTermoQH_001"
        Me.opTermoQH_001.Size = New System.Drawing.Size(145, 16)
        Me.opTermoQH_001.TabIndex = 53
        Me.opTermoQH_001.TabStop = True
        Me.opTermoQH_001.Text = "Termo de Homologação"
        Me.opTermoQH_001.UseVisualStyleBackColor = False
        '
        'opTermoQH_000
        '
        Me.opTermoQH_000.BackColor = System.Drawing.SystemColors.Control
        Me.opTermoQH_000.Checked = True
        Me.opTermoQH_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opTermoQH_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opTermoQH_000.Location = New System.Drawing.Point(7, 15)
        Me.opTermoQH_000.Name = "opTermoQH_000"
        Me.opTermoQH_000.Size = New System.Drawing.Size(262, 16)
        Me.opTermoQH_000.TabIndex = 52
        Me.opTermoQH_000.TabStop = True
        Me.opTermoQH_000.Text = "Conforme o Tempo de Empresa (- ou + de 1 ano)"
        Me.ToolTip1.SetToolTip(Me.opTermoQH_000, "Imprime automaticamente o Termo de Quitação para tempo de serviço inferior a um a" &
        "no e Termo de Homologação para tempo de serviço a partir de um ano.")
        Me.opTermoQH_000.UseVisualStyleBackColor = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.BackStyle = VBLibrary.VB6BackStyleConstants.VB6BACKSTYLE_TRANSPARENT
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Blue
        Me.Label2.Location = New System.Drawing.Point(2, 32)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(544, 13)
        Me.Label2.TabIndex = 55
        Me.Label2.Text = "(A primeira opção seleciona o tipo de Termo conforme o tempo de empresa, se menor" &
    " ou igual/superior a um ano.)"
        '
        'PL1
        '
        Me.PL1.BackColor = System.Drawing.SystemColors.Control
        Me.PL1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PL1.InvisibleAtRuntime = True
        Me.PL1.KeyPreview = True
        Me.PL1.Location = New System.Drawing.Point(-8, -4)
        Me.PL1.Name = "PL1"
        Me.PL1.Size = New System.Drawing.Size(22, 22)
        Me.PL1.TabIndex = 57
        '
        'Frame7
        '
        Me.Frame7.BackColor = System.Drawing.SystemColors.Control
        Me.Frame7.Controls.Add(Me.txDenomGrupo)
        Me.Frame7.Controls.Add(Me.opGrupo_000)
        Me.Frame7.Controls.Add(Me.opGrupo_001)
        Me.Frame7.Controls.Add(Me.cmdPLst_004)
        Me.Frame7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame7.Location = New System.Drawing.Point(304, 448)
        Me.Frame7.Name = "Frame7"
        Me.Frame7.Size = New System.Drawing.Size(261, 77)
        Me.Frame7.TabIndex = 42
        Me.Frame7.TabStop = False
        Me.Frame7.Text = "Grupo de Rubricas p/Remuneração"
        '
        'txDenomGrupo
        '
        Me.txDenomGrupo.Enabled = False
        Me.txDenomGrupo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txDenomGrupo.Location = New System.Drawing.Point(32, 51)
        Me.txDenomGrupo.MaxLength = 50
        Me.txDenomGrupo.Name = "txDenomGrupo"
        Me.txDenomGrupo.Size = New System.Drawing.Size(193, 20)
        Me.txDenomGrupo.TabIndex = 43
        Me.txDenomGrupo.TabStop = False
        Me.txDenomGrupo.Text = " "
        '
        'opGrupo_000
        '
        Me.opGrupo_000.BackColor = System.Drawing.SystemColors.Control
        Me.opGrupo_000.Checked = True
        Me.opGrupo_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opGrupo_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opGrupo_000.Location = New System.Drawing.Point(12, 15)
        Me.opGrupo_000.Name = "opGrupo_000"
        Me.opGrupo_000.Size = New System.Drawing.Size(186, 17)
        Me.opGrupo_000.TabIndex = 46
        Me.opGrupo_000.TabStop = True
        Me.opGrupo_000.Text = "Grupo SEFIP Padrão (Grupo 12)"
        Me.opGrupo_000.UseVisualStyleBackColor = False
        '
        'opGrupo_001
        '
        Me.opGrupo_001.BackColor = System.Drawing.SystemColors.Control
        Me.opGrupo_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opGrupo_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opGrupo_001.Location = New System.Drawing.Point(12, 32)
        Me.opGrupo_001.Name = "opGrupo_001"
        Me.opGrupo_001.Size = New System.Drawing.Size(125, 17)
        Me.opGrupo_001.TabIndex = 45
        Me.opGrupo_001.TabStop = True
        Me.opGrupo_001.Text = "Grupo Selecionado"
        Me.opGrupo_001.UseVisualStyleBackColor = False
        '
        'cmdPLst_004
        '
        Me.cmdPLst_004.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPLst_004.DisabledPicture = CType(resources.GetObject("cmdPLst_004.DisabledPicture"), System.Drawing.Image)
        Me.cmdPLst_004.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPLst_004.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPLst_004.Location = New System.Drawing.Point(228, 50)
        Me.cmdPLst_004.Name = "cmdPLst_004"
        Me.cmdPLst_004.Picture = CType(resources.GetObject("cmdPLst_004.Picture"), System.Drawing.Image)
        Me.cmdPLst_004.Size = New System.Drawing.Size(24, 22)
        Me.cmdPLst_004.TabIndex = 44
        Me.cmdPLst_004.Text = "..."
        Me.cmdPLst_004.UseVisualStyleBackColor = False
        '
        'Picture1
        '
        Me.Picture1.AutoSize = True
        Me.Picture1.BackColor = System.Drawing.SystemColors.Window
        Me.Picture1.BorderStyle = VBLibrary.VB6BorderStyleConstants.VB6BORDERSTYLE_FIXED_SINGLE
        Me.Picture1.Controls.Add(Me.lblTitulo)
        Me.Picture1.Controls.Add(Me.Label96)
        Me.Picture1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Picture1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Picture1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Picture1.Location = New System.Drawing.Point(0, 0)
        Me.Picture1.Name = "Picture1"
        Me.Picture1.Size = New System.Drawing.Size(572, 49)
        Me.Picture1.TabIndex = 37
        '
        'lblTitulo
        '
        Me.lblTitulo.AutoSize = True
        Me.lblTitulo.BackColor = System.Drawing.SystemColors.Control
        Me.lblTitulo.BackStyle = VBLibrary.VB6BackStyleConstants.VB6BACKSTYLE_TRANSPARENT
        Me.lblTitulo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitulo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTitulo.Location = New System.Drawing.Point(8, 4)
        Me.lblTitulo.Name = "lblTitulo"
        Me.lblTitulo.Size = New System.Drawing.Size(64, 13)
        Me.lblTitulo.TabIndex = 39
        Me.lblTitulo.Text = "Impressão"
        '
        'Label96
        '
        Me.Label96.AutoSize = True
        Me.Label96.BackColor = System.Drawing.SystemColors.Control
        Me.Label96.BackStyle = VBLibrary.VB6BackStyleConstants.VB6BACKSTYLE_TRANSPARENT
        Me.Label96.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label96.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label96.Location = New System.Drawing.Point(28, 24)
        Me.Label96.Name = "Label96"
        Me.Label96.Size = New System.Drawing.Size(366, 13)
        Me.Label96.TabIndex = 38
        Me.Label96.Text = "Emissão do termo de rescisão aprovado pela Portaria 1.057 de 06/07/2012."
        '
        'Frame5
        '
        Me.Frame5.BackColor = System.Drawing.SystemColors.Control
        Me.Frame5.Controls.Add(Me.opAprRem_003)
        Me.Frame5.Controls.Add(Me.opAprRem_000)
        Me.Frame5.Controls.Add(Me.opAprRem_002)
        Me.Frame5.Controls.Add(Me.opAprRem_001)
        Me.Frame5.Controls.Add(Me.Label1)
        Me.Frame5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame5.Location = New System.Drawing.Point(304, 244)
        Me.Frame5.Name = "Frame5"
        Me.Frame5.Size = New System.Drawing.Size(261, 132)
        Me.Frame5.TabIndex = 23
        Me.Frame5.TabStop = False
        Me.Frame5.Text = "Remuneração p/Fins Rescisórios"
        '
        'opAprRem_003
        '
        Me.opAprRem_003.BackColor = System.Drawing.SystemColors.Control
        Me.opAprRem_003.Checked = True
        Me.opAprRem_003.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opAprRem_003.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opAprRem_003.Location = New System.Drawing.Point(12, 81)
        Me.opAprRem_003.Name = "opAprRem_003"
        Me.opAprRem_003.Size = New System.Drawing.Size(236, 17)
        Me.opAprRem_003.TabIndex = 41
        Me.opAprRem_003.TabStop = True
        Me.opAprRem_003.Text = "Remuneração Mês Anterior (SEFIP)"
        Me.opAprRem_003.UseVisualStyleBackColor = False
        '
        'opAprRem_000
        '
        Me.opAprRem_000.BackColor = System.Drawing.SystemColors.Control
        Me.opAprRem_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opAprRem_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opAprRem_000.Location = New System.Drawing.Point(12, 21)
        Me.opAprRem_000.Name = "opAprRem_000"
        Me.opAprRem_000.Size = New System.Drawing.Size(184, 17)
        Me.opAprRem_000.TabIndex = 26
        Me.opAprRem_000.TabStop = True
        Me.opAprRem_000.Text = "Salário Básico Contratual"
        Me.opAprRem_000.UseVisualStyleBackColor = False
        '
        'opAprRem_002
        '
        Me.opAprRem_002.BackColor = System.Drawing.SystemColors.Control
        Me.opAprRem_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opAprRem_002.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opAprRem_002.Location = New System.Drawing.Point(12, 61)
        Me.opAprRem_002.Name = "opAprRem_002"
        Me.opAprRem_002.Size = New System.Drawing.Size(236, 17)
        Me.opAprRem_002.TabIndex = 25
        Me.opAprRem_002.TabStop = True
        Me.opAprRem_002.Text = "Rubrica Com Vínculo ""RemCaged"""
        Me.opAprRem_002.UseVisualStyleBackColor = False
        '
        'opAprRem_001
        '
        Me.opAprRem_001.BackColor = System.Drawing.SystemColors.Control
        Me.opAprRem_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opAprRem_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opAprRem_001.Location = New System.Drawing.Point(12, 41)
        Me.opAprRem_001.Name = "opAprRem_001"
        Me.opAprRem_001.Size = New System.Drawing.Size(232, 17)
        Me.opAprRem_001.TabIndex = 24
        Me.opAprRem_001.TabStop = True
        Me.opAprRem_001.Text = "Rubrica Com Vínculo ""MaiorRem"""
        Me.opAprRem_001.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.BackStyle = VBLibrary.VB6BackStyleConstants.VB6BACKSTYLE_TRANSPARENT
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Blue
        Me.Label1.Location = New System.Drawing.Point(9, 101)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(226, 13)
        Me.Label1.TabIndex = 47
        Me.Label1.Text = "(Verifique o Parâmetro 21 em Cad. de Opções)"
        '
        'cbFilial
        '
        Me.cbFilial.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbFilial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbFilial.Location = New System.Drawing.Point(36, 168)
        Me.cbFilial.Name = "cbFilial"
        Me.cbFilial.Size = New System.Drawing.Size(529, 21)
        Me.cbFilial.Style = VBLibrary.VBRUN.ComboBoxConstants.VB6CMB_DROPDOWN_LIST
        Me.cbFilial.TabIndex = 21
        '
        'CRMATR1
        '
        Me.CRMATR1.BackColor = System.Drawing.SystemColors.Control
        Me.CRMATR1.BackStyle = VBLibrary.VB6BackStyleConstants.VB6BACKSTYLE_TRANSPARENT
        Me.CRMATR1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CRMATR1.Location = New System.Drawing.Point(3, 88)
        Me.CRMATR1.MaximumSize = New System.Drawing.Size(694, 98)
        Me.CRMATR1.MinimumSize = New System.Drawing.Size(414, 76)
        Me.CRMATR1.Name = "CRMATR1"
        Me.CRMATR1.ScaleMode = VBLibrary.VBRUN.ScaleModeConstants.vbPixels
        Me.CRMATR1.Size = New System.Drawing.Size(562, 76)
        Me.CRMATR1.TabIndex = 20
        '
        'Frame4
        '
        Me.Frame4.BackColor = System.Drawing.SystemColors.Control
        Me.Frame4.Controls.Add(Me.cmdPLst_002)
        Me.Frame4.Controls.Add(Me.txIdProc)
        Me.Frame4.Controls.Add(Me.Label5)
        Me.Frame4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame4.Location = New System.Drawing.Point(304, 192)
        Me.Frame4.Name = "Frame4"
        Me.Frame4.Size = New System.Drawing.Size(261, 49)
        Me.Frame4.TabIndex = 14
        Me.Frame4.TabStop = False
        Me.Frame4.Text = "Identificação Seleção"
        '
        'cmdPLst_002
        '
        Me.cmdPLst_002.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPLst_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPLst_002.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPLst_002.Location = New System.Drawing.Point(128, 19)
        Me.cmdPLst_002.Name = "cmdPLst_002"
        Me.cmdPLst_002.Picture = CType(resources.GetObject("cmdPLst_002.Picture"), System.Drawing.Image)
        Me.cmdPLst_002.Size = New System.Drawing.Size(24, 22)
        Me.cmdPLst_002.TabIndex = 16
        Me.cmdPLst_002.Text = "..."
        Me.cmdPLst_002.UseVisualStyleBackColor = False
        '
        'txIdProc
        '
        Me.txIdProc.Enabled = False
        Me.txIdProc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txIdProc.Location = New System.Drawing.Point(8, 20)
        Me.txIdProc.MaxLength = 10
        Me.txIdProc.Name = "txIdProc"
        Me.txIdProc.Size = New System.Drawing.Size(117, 20)
        Me.txIdProc.TabIndex = 15
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.BackStyle = VBLibrary.VB6BackStyleConstants.VB6BACKSTYLE_TRANSPARENT
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Blue
        Me.Label5.Location = New System.Drawing.Point(156, 24)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(98, 13)
        Me.Label5.TabIndex = 17
        Me.Label5.Text = "(Rescisão Coletiva)"
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.txeDataInicio)
        Me.Frame1.Controls.Add(Me.txeDataFinal)
        Me.Frame1.Controls.Add(Me.Label3)
        Me.Frame1.Controls.Add(Me.Label4)
        Me.Frame1.Controls.Add(Me.PL1)
        Me.Frame1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(8, 192)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Size = New System.Drawing.Size(289, 49)
        Me.Frame1.TabIndex = 9
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "Intervalo de Datas de Rescisão"
        '
        'txeDataInicio
        '
        Me.txeDataInicio.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskExcludeLiterals
        Me.txeDataInicio.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txeDataInicio.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txeDataInicio.HidePromptOnLeave = True
        Me.txeDataInicio.Location = New System.Drawing.Point(64, 20)
        Me.txeDataInicio.Mask = "##/##/####"
        Me.txeDataInicio.Name = "txeDataInicio"
        Me.txeDataInicio.ResetOnPrompt = False
        Me.txeDataInicio.ResetOnSpace = False
        Me.txeDataInicio.Size = New System.Drawing.Size(73, 20)
        Me.txeDataInicio.TabIndex = 10
        Me.txeDataInicio.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'txeDataFinal
        '
        Me.txeDataFinal.AllowPromptAsInput = False
        Me.txeDataFinal.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskExcludeLiterals
        Me.txeDataFinal.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txeDataFinal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txeDataFinal.HidePromptOnLeave = True
        Me.txeDataFinal.Location = New System.Drawing.Point(196, 20)
        Me.txeDataFinal.Mask = "##/##/####"
        Me.txeDataFinal.Name = "txeDataFinal"
        Me.txeDataFinal.ResetOnPrompt = False
        Me.txeDataFinal.ResetOnSpace = False
        Me.txeDataFinal.Size = New System.Drawing.Size(77, 20)
        Me.txeDataFinal.TabIndex = 11
        Me.txeDataFinal.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        '
        'Label3
        '
        Me.Label3.Appearance = VBLibrary.VB6AppearanceConstants.VB6APPEARANCE_FLAT
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.SystemColors.Window
        Me.Label3.BackStyle = VBLibrary.VB6BackStyleConstants.VB6BACKSTYLE_TRANSPARENT
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label3.Location = New System.Drawing.Point(164, 23)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(29, 13)
        Me.Label3.TabIndex = 13
        Me.Label3.Text = "Final"
        '
        'Label4
        '
        Me.Label4.Appearance = VBLibrary.VB6AppearanceConstants.VB6APPEARANCE_FLAT
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.SystemColors.Window
        Me.Label4.BackStyle = VBLibrary.VB6BackStyleConstants.VB6BACKSTYLE_TRANSPARENT
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label4.Location = New System.Drawing.Point(27, 23)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(34, 13)
        Me.Label4.TabIndex = 12
        Me.Label4.Text = "Início"
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me.txArea)
        Me.Frame2.Controls.Add(Me.txCodGRPS)
        Me.Frame2.Controls.Add(Me.txLotac)
        Me.Frame2.Controls.Add(Me.optOpc_003)
        Me.Frame2.Controls.Add(Me.cmdPLst_005)
        Me.Frame2.Controls.Add(Me.cmdPLst_003)
        Me.Frame2.Controls.Add(Me.optOpc_005)
        Me.Frame2.Controls.Add(Me.cmdPLst_000)
        Me.Frame2.Controls.Add(Me.optOpc_000)
        Me.Frame2.Controls.Add(Me.optOpc_001)
        Me.Frame2.Controls.Add(Me.optOpc_002)
        Me.Frame2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(8, 244)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Size = New System.Drawing.Size(289, 132)
        Me.Frame2.TabIndex = 5
        Me.Frame2.TabStop = False
        Me.Frame2.Text = "Opções"
        '
        'txArea
        '
        Me.txArea.Enabled = False
        Me.txArea.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txArea.Location = New System.Drawing.Point(28, 69)
        Me.txArea.MaxLength = 17
        Me.txArea.Name = "txArea"
        Me.txArea.Size = New System.Drawing.Size(225, 20)
        Me.txArea.TabIndex = 48
        '
        'txCodGRPS
        '
        Me.txCodGRPS.Enabled = False
        Me.txCodGRPS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txCodGRPS.Location = New System.Drawing.Point(116, 92)
        Me.txCodGRPS.MaxLength = 4
        Me.txCodGRPS.Name = "txCodGRPS"
        Me.txCodGRPS.Size = New System.Drawing.Size(137, 20)
        Me.txCodGRPS.TabIndex = 35
        Me.txCodGRPS.TabStop = False
        Me.txCodGRPS.Text = " "
        '
        'txLotac
        '
        Me.txLotac.Enabled = False
        Me.txLotac.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txLotac.Location = New System.Drawing.Point(76, 36)
        Me.txLotac.MaxLength = 17
        Me.txLotac.Name = "txLotac"
        Me.txLotac.Size = New System.Drawing.Size(177, 20)
        Me.txLotac.TabIndex = 19
        '
        'optOpc_003
        '
        Me.optOpc_003.BackColor = System.Drawing.SystemColors.Control
        Me.optOpc_003.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optOpc_003.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optOpc_003.Location = New System.Drawing.Point(7, 53)
        Me.optOpc_003.Name = "optOpc_003"
        Me.optOpc_003.Size = New System.Drawing.Size(246, 16)
        Me.optOpc_003.TabIndex = 50
        Me.optOpc_003.TabStop = True
        Me.optOpc_003.Text = "Área da Empresa"
        Me.optOpc_003.UseVisualStyleBackColor = False
        '
        'cmdPLst_005
        '
        Me.cmdPLst_005.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPLst_005.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPLst_005.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPLst_005.Location = New System.Drawing.Point(256, 68)
        Me.cmdPLst_005.Name = "cmdPLst_005"
        Me.cmdPLst_005.Picture = CType(resources.GetObject("cmdPLst_005.Picture"), System.Drawing.Image)
        Me.cmdPLst_005.Size = New System.Drawing.Size(24, 22)
        Me.cmdPLst_005.TabIndex = 49
        Me.cmdPLst_005.Text = "..."
        Me.cmdPLst_005.UseVisualStyleBackColor = False
        '
        'cmdPLst_003
        '
        Me.cmdPLst_003.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPLst_003.DisabledPicture = CType(resources.GetObject("cmdPLst_003.DisabledPicture"), System.Drawing.Image)
        Me.cmdPLst_003.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPLst_003.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPLst_003.Location = New System.Drawing.Point(256, 91)
        Me.cmdPLst_003.Name = "cmdPLst_003"
        Me.cmdPLst_003.Picture = CType(resources.GetObject("cmdPLst_003.Picture"), System.Drawing.Image)
        Me.cmdPLst_003.Size = New System.Drawing.Size(24, 22)
        Me.cmdPLst_003.TabIndex = 36
        Me.cmdPLst_003.Text = "..."
        Me.cmdPLst_003.UseVisualStyleBackColor = False
        '
        'optOpc_005
        '
        Me.optOpc_005.BackColor = System.Drawing.SystemColors.Control
        Me.optOpc_005.Enabled = False
        Me.optOpc_005.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optOpc_005.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optOpc_005.Location = New System.Drawing.Point(7, 93)
        Me.optOpc_005.Name = "optOpc_005"
        Me.optOpc_005.Size = New System.Drawing.Size(106, 16)
        Me.optOpc_005.TabIndex = 34
        Me.optOpc_005.TabStop = True
        Me.optOpc_005.Text = "GPS Específica"
        Me.optOpc_005.UseVisualStyleBackColor = False
        '
        'cmdPLst_000
        '
        Me.cmdPLst_000.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPLst_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPLst_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPLst_000.Location = New System.Drawing.Point(256, 35)
        Me.cmdPLst_000.Name = "cmdPLst_000"
        Me.cmdPLst_000.Picture = CType(resources.GetObject("cmdPLst_000.Picture"), System.Drawing.Image)
        Me.cmdPLst_000.Size = New System.Drawing.Size(24, 22)
        Me.cmdPLst_000.TabIndex = 18
        Me.cmdPLst_000.Text = "..."
        Me.cmdPLst_000.UseVisualStyleBackColor = False
        '
        'optOpc_000
        '
        Me.optOpc_000.BackColor = System.Drawing.SystemColors.Control
        Me.optOpc_000.Checked = True
        Me.optOpc_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optOpc_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optOpc_000.Location = New System.Drawing.Point(7, 18)
        Me.optOpc_000.Name = "optOpc_000"
        Me.optOpc_000.Size = New System.Drawing.Size(70, 17)
        Me.optOpc_000.TabIndex = 8
        Me.optOpc_000.TabStop = True
        Me.optOpc_000.Text = "Filial"
        Me.optOpc_000.UseVisualStyleBackColor = False
        '
        'optOpc_001
        '
        Me.optOpc_001.BackColor = System.Drawing.SystemColors.Control
        Me.optOpc_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optOpc_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optOpc_001.Location = New System.Drawing.Point(7, 36)
        Me.optOpc_001.Name = "optOpc_001"
        Me.optOpc_001.Size = New System.Drawing.Size(66, 17)
        Me.optOpc_001.TabIndex = 7
        Me.optOpc_001.TabStop = True
        Me.optOpc_001.Text = "Lotação"
        Me.optOpc_001.UseVisualStyleBackColor = False
        '
        'optOpc_002
        '
        Me.optOpc_002.BackColor = System.Drawing.SystemColors.Control
        Me.optOpc_002.Enabled = False
        Me.optOpc_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optOpc_002.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optOpc_002.Location = New System.Drawing.Point(7, 112)
        Me.optOpc_002.Name = "optOpc_002"
        Me.optOpc_002.Size = New System.Drawing.Size(154, 16)
        Me.optOpc_002.TabIndex = 6
        Me.optOpc_002.TabStop = True
        Me.optOpc_002.Text = "Colaborador selecionado"
        Me.optOpc_002.UseVisualStyleBackColor = False
        '
        'Frame3
        '
        Me.Frame3.BackColor = System.Drawing.SystemColors.Control
        Me.Frame3.Controls.Add(Me.cmdPLst_001)
        Me.Frame3.Controls.Add(Me.txNmRel)
        Me.Frame3.Controls.Add(Me.opTermResc_001)
        Me.Frame3.Controls.Add(Me.opTermResc_000)
        Me.Frame3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame3.Location = New System.Drawing.Point(8, 448)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.Size = New System.Drawing.Size(289, 77)
        Me.Frame3.TabIndex = 0
        Me.Frame3.TabStop = False
        Me.Frame3.Text = "Termo de Rescisão"
        '
        'cmdPLst_001
        '
        Me.cmdPLst_001.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPLst_001.Enabled = False
        Me.cmdPLst_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPLst_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPLst_001.Location = New System.Drawing.Point(256, 50)
        Me.cmdPLst_001.Name = "cmdPLst_001"
        Me.cmdPLst_001.Picture = CType(resources.GetObject("cmdPLst_001.Picture"), System.Drawing.Image)
        Me.cmdPLst_001.Size = New System.Drawing.Size(24, 22)
        Me.cmdPLst_001.TabIndex = 4
        Me.cmdPLst_001.Text = "..."
        Me.cmdPLst_001.UseVisualStyleBackColor = False
        '
        'txNmRel
        '
        Me.txNmRel.Enabled = False
        Me.txNmRel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txNmRel.Location = New System.Drawing.Point(28, 51)
        Me.txNmRel.MaxLength = 30
        Me.txNmRel.Name = "txNmRel"
        Me.txNmRel.Size = New System.Drawing.Size(225, 20)
        Me.txNmRel.TabIndex = 3
        Me.txNmRel.TabStop = False
        '
        'opTermResc_001
        '
        Me.opTermResc_001.BackColor = System.Drawing.SystemColors.Control
        Me.opTermResc_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opTermResc_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opTermResc_001.Location = New System.Drawing.Point(12, 33)
        Me.opTermResc_001.Name = "opTermResc_001"
        Me.opTermResc_001.Size = New System.Drawing.Size(217, 16)
        Me.opTermResc_001.TabIndex = 2
        Me.opTermResc_001.TabStop = True
        Me.opTermResc_001.Text = "Modelo abaixo selecionado"
        Me.opTermResc_001.UseVisualStyleBackColor = False
        '
        'opTermResc_000
        '
        Me.opTermResc_000.BackColor = System.Drawing.SystemColors.Control
        Me.opTermResc_000.Checked = True
        Me.opTermResc_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opTermResc_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opTermResc_000.Location = New System.Drawing.Point(12, 15)
        Me.opTermResc_000.Name = "opTermResc_000"
        Me.opTermResc_000.Size = New System.Drawing.Size(189, 16)
        Me.opTermResc_000.TabIndex = 1
        Me.opTermResc_000.TabStop = True
        Me.opTermResc_000.Text = "Modelo Padrão"
        Me.opTermResc_000.UseVisualStyleBackColor = False
        '
        'CRTBAR1
        '
        Me.CRTBAR1.Align = VBLibrary.VBRUN.AlignConstants.vbAlignTop
        Me.CRTBAR1.BackColor = System.Drawing.SystemColors.Control
        Me.CRTBAR1.Dock = System.Windows.Forms.DockStyle.Top
        Me.CRTBAR1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CRTBAR1.Location = New System.Drawing.Point(0, 49)
        Me.CRTBAR1.Name = "CRTBAR1"
        Me.CRTBAR1.Size = New System.Drawing.Size(572, 39)
        Me.CRTBAR1.TabIndex = 40
        '
        'Frame6
        '
        Me.Frame6.BackColor = System.Drawing.SystemColors.Control
        Me.Frame6.Controls.Add(Me.txNomePreposto)
        Me.Frame6.Controls.Add(Me.txCargoPreposto)
        Me.Frame6.Controls.Add(Me.txRGPreposto)
        Me.Frame6.Controls.Add(Me.Label8)
        Me.Frame6.Controls.Add(Me.Label9)
        Me.Frame6.Controls.Add(Me.Label10)
        Me.Frame6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame6.Location = New System.Drawing.Point(8, 378)
        Me.Frame6.Name = "Frame6"
        Me.Frame6.Size = New System.Drawing.Size(557, 67)
        Me.Frame6.TabIndex = 27
        Me.Frame6.TabStop = False
        Me.Frame6.Text = "Informações do Preposto"
        '
        'txNomePreposto
        '
        Me.txNomePreposto.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txNomePreposto.Location = New System.Drawing.Point(64, 16)
        Me.txNomePreposto.MaxLength = 40
        Me.txNomePreposto.Name = "txNomePreposto"
        Me.txNomePreposto.Size = New System.Drawing.Size(484, 20)
        Me.txNomePreposto.TabIndex = 30
        '
        'txCargoPreposto
        '
        Me.txCargoPreposto.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txCargoPreposto.Location = New System.Drawing.Point(187, 40)
        Me.txCargoPreposto.MaxLength = 40
        Me.txCargoPreposto.Name = "txCargoPreposto"
        Me.txCargoPreposto.Size = New System.Drawing.Size(361, 20)
        Me.txCargoPreposto.TabIndex = 29
        '
        'txRGPreposto
        '
        Me.txRGPreposto.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txRGPreposto.Location = New System.Drawing.Point(64, 40)
        Me.txRGPreposto.MaxLength = 20
        Me.txRGPreposto.Name = "txRGPreposto"
        Me.txRGPreposto.Size = New System.Drawing.Size(81, 20)
        Me.txRGPreposto.TabIndex = 28
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(149, 43)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(35, 13)
        Me.Label8.TabIndex = 33
        Me.Label8.Text = "Cargo"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.SystemColors.Control
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(4, 43)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(57, 13)
        Me.Label9.TabIndex = 32
        Me.Label9.Text = "Identidade"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.SystemColors.Control
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(26, 19)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(35, 13)
        Me.Label10.TabIndex = 31
        Me.Label10.Text = "Nome"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.BackStyle = VBLibrary.VB6BackStyleConstants.VB6BACKSTYLE_TRANSPARENT
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(5, 172)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(27, 13)
        Me.Label7.TabIndex = 22
        Me.Label7.Text = "Filial"
        '
        'f77TermoRescisaoP2685Imp
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BorderStyle = VBLibrary.VBRUN.FormBorderStyleConstants.vbFixedSingle
        Me.ClientSize = New System.Drawing.Size(572, 624)
        Me.Controls.Add(Me.CRTBAR1)
        Me.Controls.Add(Me.Picture1)
        Me.Controls.Add(Me.Frame9)
        Me.Controls.Add(Me.Frame8)
        Me.Controls.Add(Me.Frame7)
        Me.Controls.Add(Me.Frame5)
        Me.Controls.Add(Me.cbFilial)
        Me.Controls.Add(Me.CRMATR1)
        Me.Controls.Add(Me.Frame4)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.Frame2)
        Me.Controls.Add(Me.Frame3)
        Me.Controls.Add(Me.Frame6)
        Me.Controls.Add(Me.Label7)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(64, 65)
        Me.MaxButton = False
        Me.MDIChild = True
        Me.Name = "f77TermoRescisaoP2685Imp"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Termo de Rescisão (Portaria Nº 1.057 de 06/07/2012)"
        Me.Frame9.ResumeLayout(False)
        Me.Frame8.ResumeLayout(False)
        Me.Frame8.PerformLayout()
        CType(Me.PL1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame7.ResumeLayout(False)
        Me.Frame7.PerformLayout()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Picture1.ResumeLayout(False)
        Me.Picture1.PerformLayout()
        Me.Frame5.ResumeLayout(False)
        Me.Frame5.PerformLayout()
        CType(Me.CRMATR1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame4.ResumeLayout(False)
        Me.Frame4.PerformLayout()
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        Me.Frame2.ResumeLayout(False)
        Me.Frame2.PerformLayout()
        Me.Frame3.ResumeLayout(False)
        Me.Frame3.PerformLayout()
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame6.ResumeLayout(False)
        Me.Frame6.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
