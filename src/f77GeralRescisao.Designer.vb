Partial Class f77GeralRescisao
    Inherits VBLibrary.VB6Form

    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f77GeralRescisao))
        Me.CMDialog1_old = New VBLibrary.VB6CommonDialog
        Me.Picture1 = New VBLibrary.VB6PictureBox
        Me.Label11 = New VBLibrary.VB6Label
        Me.Label12 = New VBLibrary.VB6Label
        Me.PL1 = New CRPLst80.PL
        Me.SSTab1 = New VBLibrary.VB6SSTab
        Me.SSTab1_TabPage0 = New System.Windows.Forms.TabPage
        Me.Frame = New VBLibrary.VB6Frame
        Me.cbFilial = New VBLibrary.VB6ComboBox
        Me.Frame2 = New VBLibrary.VB6Frame
        Me.txLotac = New VBLibrary.VB6TextBox
        Me.cmdPLst_000 = New VBLibrary.VB6CommandButton
        Me.optOpc_002 = New VBLibrary.VB6OptionButton
        Me.optOpc_001 = New VBLibrary.VB6OptionButton
        Me.optOpc_000 = New VBLibrary.VB6OptionButton
        Me.lblLotacao = New VBLibrary.VB6Label
        Me.Frame5 = New VBLibrary.VB6Frame
        Me.txIdProc = New VBLibrary.VB6TextBox
        Me.cmdPLst_001 = New VBLibrary.VB6CommandButton
        Me.Label10 = New VBLibrary.VB6Label
        Me.Frame1_000 = New VBLibrary.VB6Frame
        Me.txeDataInicio = New VBLibrary.VB6MaskEdBox
        Me.txeDataFinal = New VBLibrary.VB6MaskEdBox
        Me.Label3 = New VBLibrary.VB6Label
        Me.Label4 = New VBLibrary.VB6Label
        Me.CRMATR1 = New CRSelMat80.CRMATR
        Me.SSTab1_TabPage1 = New System.Windows.Forms.TabPage
        Me.Frame4 = New VBLibrary.VB6Frame
        Me.opImpTrctTermo_002 = New VBLibrary.VB6OptionButton
        Me.opImpTrctTermo_001 = New VBLibrary.VB6OptionButton
        Me.opImpTrctTermo_000 = New VBLibrary.VB6OptionButton
        Me.Frame8 = New VBLibrary.VB6Frame
        Me.opTermoQH_002 = New VBLibrary.VB6OptionButton
        Me.opTermoQH_001 = New VBLibrary.VB6OptionButton
        Me.opTermoQH_000 = New VBLibrary.VB6OptionButton
        Me.Label6 = New VBLibrary.VB6Label
        Me.Frame7 = New VBLibrary.VB6Frame
        Me.opGrupo_000 = New VBLibrary.VB6OptionButton
        Me.opGrupo_001 = New VBLibrary.VB6OptionButton
        Me.cmdPLst_004 = New VBLibrary.VB6CommandButton
        Me.txDenomGrupo = New VBLibrary.VB6TextBox
        Me.Frame11 = New VBLibrary.VB6Frame
        Me.txNomePreposto = New VBLibrary.VB6TextBox
        Me.txCargoPreposto = New VBLibrary.VB6TextBox
        Me.txRGPreposto = New VBLibrary.VB6TextBox
        Me.Label9 = New VBLibrary.VB6Label
        Me.Label13 = New VBLibrary.VB6Label
        Me.Label14 = New VBLibrary.VB6Label
        Me.Frame10 = New VBLibrary.VB6Frame
        Me.cmdPLst_002 = New VBLibrary.VB6CommandButton
        Me.txNmRel = New VBLibrary.VB6TextBox
        Me.opTermResc_001 = New VBLibrary.VB6OptionButton
        Me.opTermResc_000 = New VBLibrary.VB6OptionButton
        Me.Frame6 = New VBLibrary.VB6Frame
        Me.opAprRem_003 = New VBLibrary.VB6OptionButton
        Me.opAprRem_002 = New VBLibrary.VB6OptionButton
        Me.opAprRem_004 = New VBLibrary.VB6OptionButton
        Me.opAprRem_005 = New VBLibrary.VB6OptionButton
        Me.Label7 = New VBLibrary.VB6Label
        Me.SSTab1_TabPage2 = New System.Windows.Forms.TabPage
        Me.frSelCmp = New VBLibrary.VB6Frame
        Me.ChkSelCmp_001 = New VBLibrary.VB6CheckBox
        Me.ChkSelCmp_002 = New VBLibrary.VB6CheckBox
        Me.ChkSelCmp_003 = New VBLibrary.VB6CheckBox
        Me.ChkSelCmp_000 = New VBLibrary.VB6CheckBox
        Me.ChkSelCmp_004 = New VBLibrary.VB6CheckBox
        Me.ChkSelCmp_005 = New VBLibrary.VB6CheckBox
        Me.Label8 = New VBLibrary.VB6Label
        Me.frRelatorio = New VBLibrary.VB6Frame
        Me.OpEstilo_004 = New VBLibrary.VB6OptionButton
        Me.OpEstilo_003 = New VBLibrary.VB6OptionButton
        Me.OpEstilo_000 = New VBLibrary.VB6OptionButton
        Me.OpEstilo_001 = New VBLibrary.VB6OptionButton
        Me.OpEstilo_002 = New VBLibrary.VB6OptionButton
        Me.Frame3 = New VBLibrary.VB6Frame
        Me.Label5 = New VBLibrary.VB6Label
        Me.opAprRem_000 = New VBLibrary.VB6OptionButton
        Me.opAprRem_001 = New VBLibrary.VB6OptionButton
        Me.Frame9 = New VBLibrary.VB6Frame
        Me.cmdPLst_009 = New VBLibrary.VB6CommandButton
        Me.txCodGRPS = New VBLibrary.VB6TextBox
        Me.chkGpsEsp = New VBLibrary.VB6CheckBox
        Me.lblGPS = New VBLibrary.VB6Label
        Me.Label1 = New VBLibrary.VB6Label
        Me.txQtdeMesUlt36 = New VBLibrary.VB6TextBox
        Me.Label2 = New VBLibrary.VB6Label
        Me.SSTab1_TabPage3 = New System.Windows.Forms.TabPage
        Me.Frame1_002 = New VBLibrary.VB6Frame
        Me.Label18 = New VBLibrary.VB6Label
        Me.Label19 = New VBLibrary.VB6Label
        Me.Label17 = New VBLibrary.VB6Label
        Me.Frame12 = New VBLibrary.VB6Frame
        Me.txDenomGrupo2 = New VBLibrary.VB6TextBox
        Me.cmdPLst_003 = New VBLibrary.VB6CommandButton
        Me.opTpRel_000 = New VBLibrary.VB6OptionButton
        Me.opTpRel_001 = New VBLibrary.VB6OptionButton
        Me.Label15 = New VBLibrary.VB6Label
        Me.Label16 = New VBLibrary.VB6Label
        Me.CRTBAR1 = New CRToolBar80.CRTBAR
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Picture1.SuspendLayout()
        CType(Me.PL1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SSTab1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SSTab1.SuspendLayout()
        Me.SSTab1_TabPage0.SuspendLayout()
        Me.Frame.SuspendLayout()
        Me.Frame2.SuspendLayout()
        Me.Frame5.SuspendLayout()
        Me.Frame1_000.SuspendLayout()
        CType(Me.CRMATR1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SSTab1_TabPage1.SuspendLayout()
        Me.Frame4.SuspendLayout()
        Me.Frame8.SuspendLayout()
        Me.Frame7.SuspendLayout()
        Me.Frame11.SuspendLayout()
        Me.Frame10.SuspendLayout()
        Me.Frame6.SuspendLayout()
        Me.SSTab1_TabPage2.SuspendLayout()
        Me.frSelCmp.SuspendLayout()
        Me.frRelatorio.SuspendLayout()
        Me.Frame3.SuspendLayout()
        Me.Frame9.SuspendLayout()
        Me.SSTab1_TabPage3.SuspendLayout()
        Me.Frame1_002.SuspendLayout()
        Me.Frame12.SuspendLayout()
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CMDialog1_old
        '
        Me.CMDialog1_old.ColorDialog = Nothing
        Me.CMDialog1_old.FontDialog = Nothing
        Me.CMDialog1_old.FontSize = 8!
        Me.CMDialog1_old.Name = "CMDialog1"
        Me.CMDialog1_old.Name6 = "CMDialog1"
        Me.CMDialog1_old.OpenFileDialog = Nothing
        Me.CMDialog1_old.ParentForm = Me
        Me.CMDialog1_old.PrintDialog = Nothing
        Me.CMDialog1_old.SaveFileDialog = Nothing
        '
        'Picture1
        '
        Me.Picture1.BackColor = System.Drawing.SystemColors.Window
        Me.Picture1.BorderStyle = VBLibrary.VB6BorderStyleConstants.FixedSingle
        Me.Picture1.Controls.Add(Me.Label11)
        Me.Picture1.Controls.Add(Me.Label12)
        Me.Picture1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Picture1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Picture1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Picture1.Location = New System.Drawing.Point(0, 0)
        Me.Picture1.Name = "Picture1"
        Me.Picture1.Size = New System.Drawing.Size(456, 49)
        Me.Picture1.TabIndex = 47
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.SystemColors.Control
        Me.Label11.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(8, 4)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(64, 13)
        Me.Label11.TabIndex = 48
        Me.Label11.Text = "Impressão"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.SystemColors.Control
        Me.Label12.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(20, 24)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(352, 13)
        Me.Label12.TabIndex = 49
        Me.Label12.Text = "Emissão dos Documentos Rescisórios (Termo, Requerimento e Memória)."
        '
        'PL1
        '
        Me.PL1.BackColor = System.Drawing.SystemColors.Control
        Me.PL1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PL1.InvisibleAtRuntime = True
        Me.PL1.KeyPreview = True
        Me.PL1.Location = New System.Drawing.Point(0, 480)
        Me.PL1.Name = "PL1"
        Me.PL1.Size = New System.Drawing.Size(22, 22)
        Me.PL1.TabIndex = 48
        '
        'SSTab1
        '
        Me.SSTab1.Controls.Add(Me.SSTab1_TabPage0)
        Me.SSTab1.Controls.Add(Me.SSTab1_TabPage1)
        Me.SSTab1.Controls.Add(Me.SSTab1_TabPage2)
        Me.SSTab1.Controls.Add(Me.SSTab1_TabPage3)
        Me.SSTab1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab1.ItemSize = New System.Drawing.Size(62, 20)
        Me.SSTab1.Location = New System.Drawing.Point(8, 88)
        Me.SSTab1.Multiline = True
        Me.SSTab1.Name = "SSTab1"
        Me.SSTab1.SelectedIndex = 0
        Me.SSTab1.ShowToolTips = True
        Me.SSTab1.Size = New System.Drawing.Size(442, 467)
        Me.SSTab1.SizeMode = System.Windows.Forms.TabSizeMode.FillToRight
        Me.SSTab1.Tab = 0
        Me.SSTab1.TabCaptionAlignment = System.Drawing.StringAlignment.Center
        Me.SSTab1.TabIndex = 51
        Me.SSTab1.TabMaxWidth = 0!
        '
        'SSTab1_TabPage0
        '
        Me.SSTab1_TabPage0.BackColor = System.Drawing.SystemColors.Control
        Me.SSTab1_TabPage0.Controls.Add(Me.Frame)
        Me.SSTab1_TabPage0.Controls.Add(Me.Frame2)
        Me.SSTab1_TabPage0.Controls.Add(Me.Frame5)
        Me.SSTab1_TabPage0.Controls.Add(Me.Frame1_000)
        Me.SSTab1_TabPage0.Controls.Add(Me.CRMATR1)
        Me.SSTab1_TabPage0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab1_TabPage0.Location = New System.Drawing.Point(4, 24)
        Me.SSTab1_TabPage0.Name = "SSTab1_TabPage0"
        Me.SSTab1_TabPage0.Size = New System.Drawing.Size(434, 439)
        Me.SSTab1_TabPage0.TabIndex = 0
        Me.SSTab1_TabPage0.Text = "Geral"
        '
        'Frame
        '
        Me.Frame.BackColor = System.Drawing.SystemColors.Control
        Me.Frame.Controls.Add(Me.cbFilial)
        Me.Frame.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame.Location = New System.Drawing.Point(12, 108)
        Me.Frame.Name = "Frame"
        Me.Frame.Size = New System.Drawing.Size(402, 49)
        Me.Frame.TabIndex = 63
        Me.Frame.TabStop = False
        Me.Frame.Text = "Filial"
        '
        'cbFilial
        '
        Me.cbFilial.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbFilial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbFilial.Location = New System.Drawing.Point(8, 16)
        Me.cbFilial.Name = "cbFilial"
        Me.cbFilial.Size = New System.Drawing.Size(385, 21)
        Me.cbFilial.Style = VBLibrary.VBRUN.ComboBoxConstants.vbComboDropdownList
        Me.cbFilial.TabIndex = 1
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me.txLotac)
        Me.Frame2.Controls.Add(Me.cmdPLst_000)
        Me.Frame2.Controls.Add(Me.optOpc_002)
        Me.Frame2.Controls.Add(Me.optOpc_001)
        Me.Frame2.Controls.Add(Me.optOpc_000)
        Me.Frame2.Controls.Add(Me.lblLotacao)
        Me.Frame2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(12, 252)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Size = New System.Drawing.Size(402, 182)
        Me.Frame2.TabIndex = 82
        Me.Frame2.TabStop = False
        Me.Frame2.Text = "Opções:"
        '
        'txLotac
        '
        Me.txLotac.Enabled = False
        Me.txLotac.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txLotac.Location = New System.Drawing.Point(24, 68)
        Me.txLotac.MaxLength = 17
        Me.txLotac.Name = "txLotac"
        Me.txLotac.Size = New System.Drawing.Size(129, 20)
        Me.txLotac.TabIndex = 83
        '
        'cmdPLst_000
        '
        Me.cmdPLst_000.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPLst_000.Enabled = False
        Me.cmdPLst_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPLst_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPLst_000.Location = New System.Drawing.Point(156, 67)
        Me.cmdPLst_000.Name = "cmdPLst_000"
        Me.cmdPLst_000.Picture = CType(resources.GetObject("cmdPLst_000.Picture"), System.Drawing.Image)
        Me.cmdPLst_000.Size = New System.Drawing.Size(24, 22)
        Me.cmdPLst_000.TabIndex = 7
        Me.cmdPLst_000.Text = "..."
        Me.cmdPLst_000.UseVisualStyleBackColor = False
        '
        'optOpc_002
        '
        Me.optOpc_002.BackColor = System.Drawing.SystemColors.Control
        Me.optOpc_002.Enabled = False
        Me.optOpc_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optOpc_002.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optOpc_002.Location = New System.Drawing.Point(8, 140)
        Me.optOpc_002.Name = "optOpc_002"
        Me.optOpc_002.Size = New System.Drawing.Size(172, 17)
        Me.optOpc_002.TabIndex = 8
        Me.optOpc_002.TabStop = True
        Me.optOpc_002.Text = "Colaborador selecionado"
        Me.optOpc_002.UseVisualStyleBackColor = False
        '
        'optOpc_001
        '
        Me.optOpc_001.BackColor = System.Drawing.SystemColors.Control
        Me.optOpc_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optOpc_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optOpc_001.Location = New System.Drawing.Point(8, 49)
        Me.optOpc_001.Name = "optOpc_001"
        Me.optOpc_001.Size = New System.Drawing.Size(116, 17)
        Me.optOpc_001.TabIndex = 6
        Me.optOpc_001.TabStop = True
        Me.optOpc_001.Text = "Lotação"
        Me.optOpc_001.UseVisualStyleBackColor = False
        '
        'optOpc_000
        '
        Me.optOpc_000.BackColor = System.Drawing.SystemColors.Control
        Me.optOpc_000.Checked = True
        Me.optOpc_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optOpc_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optOpc_000.Location = New System.Drawing.Point(8, 24)
        Me.optOpc_000.Name = "optOpc_000"
        Me.optOpc_000.Size = New System.Drawing.Size(75, 17)
        Me.optOpc_000.TabIndex = 5
        Me.optOpc_000.TabStop = True
        Me.optOpc_000.Text = "Filial"
        Me.optOpc_000.UseVisualStyleBackColor = False
        '
        'lblLotacao
        '
        Me.lblLotacao.BackColor = System.Drawing.SystemColors.Control
        Me.lblLotacao.BorderStyle = VBLibrary.VB6BorderStyleConstants.FixedSingle
        Me.lblLotacao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLotacao.ForeColor = System.Drawing.Color.Blue
        Me.lblLotacao.Location = New System.Drawing.Point(24, 100)
        Me.lblLotacao.Name = "lblLotacao"
        Me.lblLotacao.Size = New System.Drawing.Size(369, 17)
        Me.lblLotacao.TabIndex = 84
        Me.lblLotacao.Text = "Label9"
        '
        'Frame5
        '
        Me.Frame5.BackColor = System.Drawing.SystemColors.Control
        Me.Frame5.Controls.Add(Me.txIdProc)
        Me.Frame5.Controls.Add(Me.cmdPLst_001)
        Me.Frame5.Controls.Add(Me.Label10)
        Me.Frame5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame5.Location = New System.Drawing.Point(252, 172)
        Me.Frame5.Name = "Frame5"
        Me.Frame5.Size = New System.Drawing.Size(163, 65)
        Me.Frame5.TabIndex = 73
        Me.Frame5.TabStop = False
        Me.Frame5.Text = "Identificação Seleção"
        '
        'txIdProc
        '
        Me.txIdProc.Enabled = False
        Me.txIdProc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txIdProc.Location = New System.Drawing.Point(8, 16)
        Me.txIdProc.MaxLength = 10
        Me.txIdProc.Name = "txIdProc"
        Me.txIdProc.Size = New System.Drawing.Size(121, 20)
        Me.txIdProc.TabIndex = 74
        '
        'cmdPLst_001
        '
        Me.cmdPLst_001.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPLst_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPLst_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPLst_001.Location = New System.Drawing.Point(132, 15)
        Me.cmdPLst_001.Name = "cmdPLst_001"
        Me.cmdPLst_001.Picture = CType(resources.GetObject("cmdPLst_001.Picture"), System.Drawing.Image)
        Me.cmdPLst_001.Size = New System.Drawing.Size(24, 22)
        Me.cmdPLst_001.TabIndex = 4
        Me.cmdPLst_001.Text = "..."
        Me.cmdPLst_001.UseVisualStyleBackColor = False
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.SystemColors.Control
        Me.Label10.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Blue
        Me.Label10.Location = New System.Drawing.Point(5, 40)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(98, 13)
        Me.Label10.TabIndex = 75
        Me.Label10.Text = "(Rescisão Coletiva)"
        '
        'Frame1_000
        '
        Me.Frame1_000.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1_000.Controls.Add(Me.txeDataInicio)
        Me.Frame1_000.Controls.Add(Me.txeDataFinal)
        Me.Frame1_000.Controls.Add(Me.Label3)
        Me.Frame1_000.Controls.Add(Me.Label4)
        Me.Frame1_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame1_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1_000.Location = New System.Drawing.Point(12, 172)
        Me.Frame1_000.Name = "Frame1_000"
        Me.Frame1_000.Size = New System.Drawing.Size(233, 65)
        Me.Frame1_000.TabIndex = 70
        Me.Frame1_000.TabStop = False
        Me.Frame1_000.Text = "Intervalo de datas de Folhas"
        '
        'txeDataInicio
        '
        Me.txeDataInicio.ClipMode = VBLibrary.MSMask.ClipModeConstants.ExcludeLiterals
        Me.txeDataInicio.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txeDataInicio.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txeDataInicio.HidePromptOnLeave = True
        Me.txeDataInicio.Location = New System.Drawing.Point(33, 28)
        Me.txeDataInicio.Mask = "##/##/####"
        Me.txeDataInicio.Name = "txeDataInicio"
        Me.txeDataInicio.ResetOnPrompt = False
        Me.txeDataInicio.ResetOnSpace = False
        Me.txeDataInicio.Size = New System.Drawing.Size(81, 20)
        Me.txeDataInicio.TabIndex = 2
        Me.txeDataInicio.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'txeDataFinal
        '
        Me.txeDataFinal.ClipMode = VBLibrary.MSMask.ClipModeConstants.ExcludeLiterals
        Me.txeDataFinal.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txeDataFinal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txeDataFinal.HidePromptOnLeave = True
        Me.txeDataFinal.Location = New System.Drawing.Point(145, 28)
        Me.txeDataFinal.Mask = "##/##/####"
        Me.txeDataFinal.Name = "txeDataFinal"
        Me.txeDataFinal.ResetOnPrompt = False
        Me.txeDataFinal.ResetOnSpace = False
        Me.txeDataFinal.Size = New System.Drawing.Size(81, 20)
        Me.txeDataFinal.TabIndex = 3
        Me.txeDataFinal.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'Label3
        '
        Me.Label3.Appearance = VBLibrary.VB6AppearanceConstants.Flat
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label3.Location = New System.Drawing.Point(116, 31)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(26, 13)
        Me.Label3.TabIndex = 72
        Me.Label3.Text = "Até:"
        '
        'Label4
        '
        Me.Label4.Appearance = VBLibrary.VB6AppearanceConstants.Flat
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.SystemColors.Window
        Me.Label4.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label4.Location = New System.Drawing.Point(6, 31)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(24, 13)
        Me.Label4.TabIndex = 71
        Me.Label4.Text = "De:"
        '
        'CRMATR1
        '
        Me.CRMATR1.BackColor = System.Drawing.SystemColors.Control
        Me.CRMATR1.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.CRMATR1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CRMATR1.Location = New System.Drawing.Point(7, 4)
        Me.CRMATR1.MaximumSize = New System.Drawing.Size(694, 98)
        Me.CRMATR1.MinimumSize = New System.Drawing.Size(414, 76)
        Me.CRMATR1.Name = "CRMATR1"
        Me.CRMATR1.ScaleMode = VBLibrary.VBRUN.ScaleModeConstants.vbPixels
        Me.CRMATR1.Size = New System.Drawing.Size(414, 98)
        Me.CRMATR1.TabIndex = 0
        '
        'SSTab1_TabPage1
        '
        Me.SSTab1_TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me.SSTab1_TabPage1.Controls.Add(Me.Frame4)
        Me.SSTab1_TabPage1.Controls.Add(Me.Frame8)
        Me.SSTab1_TabPage1.Controls.Add(Me.Frame7)
        Me.SSTab1_TabPage1.Controls.Add(Me.Frame11)
        Me.SSTab1_TabPage1.Controls.Add(Me.Frame10)
        Me.SSTab1_TabPage1.Controls.Add(Me.Frame6)
        Me.SSTab1_TabPage1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab1_TabPage1.Location = New System.Drawing.Point(4, 24)
        Me.SSTab1_TabPage1.Name = "SSTab1_TabPage1"
        Me.SSTab1_TabPage1.Size = New System.Drawing.Size(434, 439)
        Me.SSTab1_TabPage1.TabIndex = 1
        Me.SSTab1_TabPage1.Text = "Rescisão"
        '
        'Frame4
        '
        Me.Frame4.BackColor = System.Drawing.SystemColors.Control
        Me.Frame4.Controls.Add(Me.opImpTrctTermo_002)
        Me.Frame4.Controls.Add(Me.opImpTrctTermo_001)
        Me.Frame4.Controls.Add(Me.opImpTrctTermo_000)
        Me.Frame4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame4.Location = New System.Drawing.Point(8, 377)
        Me.Frame4.Name = "Frame4"
        Me.Frame4.Size = New System.Drawing.Size(419, 57)
        Me.Frame4.TabIndex = 87
        Me.Frame4.TabStop = False
        Me.Frame4.Text = "Impressão TRCT/Termo de Hom./Quitação"
        '
        'opImpTrctTermo_002
        '
        Me.opImpTrctTermo_002.BackColor = System.Drawing.SystemColors.Control
        Me.opImpTrctTermo_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opImpTrctTermo_002.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opImpTrctTermo_002.Location = New System.Drawing.Point(222, 24)
        Me.opImpTrctTermo_002.Name = "opImpTrctTermo_002"
        Me.opImpTrctTermo_002.Size = New System.Drawing.Size(194, 17)
        Me.opImpTrctTermo_002.TabIndex = 27
        Me.opImpTrctTermo_002.TabStop = True
        Me.opImpTrctTermo_002.Text = "Termo de Homologação/Quitação"
        Me.opImpTrctTermo_002.UseVisualStyleBackColor = False
        '
        'opImpTrctTermo_001
        '
        Me.opImpTrctTermo_001.BackColor = System.Drawing.SystemColors.Control
        Me.opImpTrctTermo_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opImpTrctTermo_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opImpTrctTermo_001.Location = New System.Drawing.Point(161, 24)
        Me.opImpTrctTermo_001.Name = "opImpTrctTermo_001"
        Me.opImpTrctTermo_001.Size = New System.Drawing.Size(58, 17)
        Me.opImpTrctTermo_001.TabIndex = 26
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
        Me.opImpTrctTermo_000.Location = New System.Drawing.Point(7, 26)
        Me.opImpTrctTermo_000.Name = "opImpTrctTermo_000"
        Me.opImpTrctTermo_000.Size = New System.Drawing.Size(149, 17)
        Me.opImpTrctTermo_000.TabIndex = 25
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
        Me.Frame8.Controls.Add(Me.Label6)
        Me.Frame8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame8.Location = New System.Drawing.Point(8, 268)
        Me.Frame8.Name = "Frame8"
        Me.Frame8.Size = New System.Drawing.Size(419, 105)
        Me.Frame8.TabIndex = 85
        Me.Frame8.TabStop = False
        Me.Frame8.Text = "Termo de Homologação/Quitação"
        '
        'opTermoQH_002
        '
        Me.opTermoQH_002.BackColor = System.Drawing.SystemColors.Control
        Me.opTermoQH_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opTermoQH_002.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opTermoQH_002.Location = New System.Drawing.Point(8, 48)
        Me.opTermoQH_002.Name = "opTermoQH_002"
        Me.opTermoQH_002.Size = New System.Drawing.Size(127, 17)
        Me.opTermoQH_002.TabIndex = 24
        Me.opTermoQH_002.TabStop = True
        Me.opTermoQH_002.Text = "Termo de Quitação"
        Me.opTermoQH_002.UseVisualStyleBackColor = False
        '
        'opTermoQH_001
        '
        Me.opTermoQH_001.BackColor = System.Drawing.SystemColors.Control
        Me.opTermoQH_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opTermoQH_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opTermoQH_001.Location = New System.Drawing.Point(200, 24)
        Me.opTermoQH_001.Name = "opTermoQH_001"
        Me.opTermoQH_001.Size = New System.Drawing.Size(147, 17)
        Me.opTermoQH_001.TabIndex = 23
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
        Me.opTermoQH_000.Location = New System.Drawing.Point(8, 24)
        Me.opTermoQH_000.Name = "opTermoQH_000"
        Me.opTermoQH_000.Size = New System.Drawing.Size(183, 17)
        Me.opTermoQH_000.TabIndex = 22
        Me.opTermoQH_000.TabStop = True
        Me.opTermoQH_000.Tag = " (- ou + de 1 ano)"
        Me.opTermoQH_000.Text = "Conforme o Tempo de Empresa"
        Me.ToolTip1.SetToolTip(Me.opTermoQH_000, "Imprime automaticamente o Termo de Quitação para tempo de serviço inferior a um a" & _
                "no e Termo de Homologação para tempo de serviço a partir de um ano.")
        Me.opTermoQH_000.UseVisualStyleBackColor = False
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Blue
        Me.Label6.Location = New System.Drawing.Point(8, 72)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(401, 30)
        Me.Label6.TabIndex = 86
        Me.Label6.Text = "(A primeira opção seleciona o tipo de Termo conforme o tempo de empresa, se menor" & _
            " ou igual/superior a um ano.)"
        '
        'Frame7
        '
        Me.Frame7.BackColor = System.Drawing.SystemColors.Control
        Me.Frame7.Controls.Add(Me.opGrupo_000)
        Me.Frame7.Controls.Add(Me.opGrupo_001)
        Me.Frame7.Controls.Add(Me.cmdPLst_004)
        Me.Frame7.Controls.Add(Me.txDenomGrupo)
        Me.Frame7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame7.Location = New System.Drawing.Point(232, 100)
        Me.Frame7.Name = "Frame7"
        Me.Frame7.Size = New System.Drawing.Size(195, 81)
        Me.Frame7.TabIndex = 61
        Me.Frame7.TabStop = False
        Me.Frame7.Text = "Grupo de Rubricas p/Remuneração"
        '
        'opGrupo_000
        '
        Me.opGrupo_000.BackColor = System.Drawing.SystemColors.Control
        Me.opGrupo_000.Checked = True
        Me.opGrupo_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opGrupo_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opGrupo_000.Location = New System.Drawing.Point(12, 16)
        Me.opGrupo_000.Name = "opGrupo_000"
        Me.opGrupo_000.Size = New System.Drawing.Size(180, 17)
        Me.opGrupo_000.TabIndex = 16
        Me.opGrupo_000.TabStop = True
        Me.opGrupo_000.Text = "Grupo SEFIP Padrão (Grupo 12)"
        Me.opGrupo_000.UseVisualStyleBackColor = False
        '
        'opGrupo_001
        '
        Me.opGrupo_001.BackColor = System.Drawing.SystemColors.Control
        Me.opGrupo_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opGrupo_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opGrupo_001.Location = New System.Drawing.Point(12, 34)
        Me.opGrupo_001.Name = "opGrupo_001"
        Me.opGrupo_001.Size = New System.Drawing.Size(139, 17)
        Me.opGrupo_001.TabIndex = 17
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
        Me.cmdPLst_004.Location = New System.Drawing.Point(160, 52)
        Me.cmdPLst_004.Name = "cmdPLst_004"
        Me.cmdPLst_004.Picture = CType(resources.GetObject("cmdPLst_004.Picture"), System.Drawing.Image)
        Me.cmdPLst_004.Size = New System.Drawing.Size(24, 22)
        Me.cmdPLst_004.TabIndex = 18
        Me.cmdPLst_004.Text = "..."
        Me.cmdPLst_004.UseVisualStyleBackColor = False
        '
        'txDenomGrupo
        '
        Me.txDenomGrupo.Enabled = False
        Me.txDenomGrupo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txDenomGrupo.Location = New System.Drawing.Point(28, 53)
        Me.txDenomGrupo.MaxLength = 50
        Me.txDenomGrupo.Name = "txDenomGrupo"
        Me.txDenomGrupo.Size = New System.Drawing.Size(129, 20)
        Me.txDenomGrupo.TabIndex = 62
        Me.txDenomGrupo.TabStop = False
        Me.txDenomGrupo.Text = " "
        '
        'Frame11
        '
        Me.Frame11.BackColor = System.Drawing.SystemColors.Control
        Me.Frame11.Controls.Add(Me.txNomePreposto)
        Me.Frame11.Controls.Add(Me.txCargoPreposto)
        Me.Frame11.Controls.Add(Me.txRGPreposto)
        Me.Frame11.Controls.Add(Me.Label9)
        Me.Frame11.Controls.Add(Me.Label13)
        Me.Frame11.Controls.Add(Me.Label14)
        Me.Frame11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame11.Location = New System.Drawing.Point(8, 188)
        Me.Frame11.Name = "Frame11"
        Me.Frame11.Size = New System.Drawing.Size(419, 65)
        Me.Frame11.TabIndex = 76
        Me.Frame11.TabStop = False
        Me.Frame11.Text = "Informações do Preposto"
        '
        'txNomePreposto
        '
        Me.txNomePreposto.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txNomePreposto.Location = New System.Drawing.Point(64, 16)
        Me.txNomePreposto.MaxLength = 40
        Me.txNomePreposto.Name = "txNomePreposto"
        Me.txNomePreposto.Size = New System.Drawing.Size(344, 20)
        Me.txNomePreposto.TabIndex = 19
        '
        'txCargoPreposto
        '
        Me.txCargoPreposto.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txCargoPreposto.Location = New System.Drawing.Point(188, 40)
        Me.txCargoPreposto.MaxLength = 40
        Me.txCargoPreposto.Name = "txCargoPreposto"
        Me.txCargoPreposto.Size = New System.Drawing.Size(220, 20)
        Me.txCargoPreposto.TabIndex = 21
        '
        'txRGPreposto
        '
        Me.txRGPreposto.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txRGPreposto.Location = New System.Drawing.Point(64, 40)
        Me.txRGPreposto.MaxLength = 20
        Me.txRGPreposto.Name = "txRGPreposto"
        Me.txRGPreposto.Size = New System.Drawing.Size(81, 20)
        Me.txRGPreposto.TabIndex = 20
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.SystemColors.Control
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(150, 43)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(35, 13)
        Me.Label9.TabIndex = 79
        Me.Label9.Text = "Cargo"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.SystemColors.Control
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Location = New System.Drawing.Point(4, 43)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(57, 13)
        Me.Label13.TabIndex = 78
        Me.Label13.Text = "Identidade"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.SystemColors.Control
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Location = New System.Drawing.Point(26, 19)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(35, 13)
        Me.Label14.TabIndex = 77
        Me.Label14.Text = "Nome"
        '
        'Frame10
        '
        Me.Frame10.BackColor = System.Drawing.SystemColors.Control
        Me.Frame10.Controls.Add(Me.cmdPLst_002)
        Me.Frame10.Controls.Add(Me.txNmRel)
        Me.Frame10.Controls.Add(Me.opTermResc_001)
        Me.Frame10.Controls.Add(Me.opTermResc_000)
        Me.Frame10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame10.Location = New System.Drawing.Point(232, 20)
        Me.Frame10.Name = "Frame10"
        Me.Frame10.Size = New System.Drawing.Size(195, 77)
        Me.Frame10.TabIndex = 59
        Me.Frame10.TabStop = False
        Me.Frame10.Text = "Termo de Rescisão"
        '
        'cmdPLst_002
        '
        Me.cmdPLst_002.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPLst_002.Enabled = False
        Me.cmdPLst_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPLst_002.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPLst_002.Location = New System.Drawing.Point(160, 47)
        Me.cmdPLst_002.Name = "cmdPLst_002"
        Me.cmdPLst_002.Picture = CType(resources.GetObject("cmdPLst_002.Picture"), System.Drawing.Image)
        Me.cmdPLst_002.Size = New System.Drawing.Size(24, 22)
        Me.cmdPLst_002.TabIndex = 15
        Me.cmdPLst_002.Text = "..."
        Me.cmdPLst_002.UseVisualStyleBackColor = False
        '
        'txNmRel
        '
        Me.txNmRel.Enabled = False
        Me.txNmRel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txNmRel.Location = New System.Drawing.Point(28, 48)
        Me.txNmRel.MaxLength = 30
        Me.txNmRel.Name = "txNmRel"
        Me.txNmRel.Size = New System.Drawing.Size(129, 20)
        Me.txNmRel.TabIndex = 60
        Me.txNmRel.TabStop = False
        '
        'opTermResc_001
        '
        Me.opTermResc_001.BackColor = System.Drawing.SystemColors.Control
        Me.opTermResc_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opTermResc_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opTermResc_001.Location = New System.Drawing.Point(12, 30)
        Me.opTermResc_001.Name = "opTermResc_001"
        Me.opTermResc_001.Size = New System.Drawing.Size(172, 17)
        Me.opTermResc_001.TabIndex = 14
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
        Me.opTermResc_000.Location = New System.Drawing.Point(12, 14)
        Me.opTermResc_000.Name = "opTermResc_000"
        Me.opTermResc_000.Size = New System.Drawing.Size(136, 17)
        Me.opTermResc_000.TabIndex = 13
        Me.opTermResc_000.TabStop = True
        Me.opTermResc_000.Text = "Modelo Padrão"
        Me.opTermResc_000.UseVisualStyleBackColor = False
        '
        'Frame6
        '
        Me.Frame6.BackColor = System.Drawing.SystemColors.Control
        Me.Frame6.Controls.Add(Me.opAprRem_003)
        Me.Frame6.Controls.Add(Me.opAprRem_002)
        Me.Frame6.Controls.Add(Me.opAprRem_004)
        Me.Frame6.Controls.Add(Me.opAprRem_005)
        Me.Frame6.Controls.Add(Me.Label7)
        Me.Frame6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame6.Location = New System.Drawing.Point(8, 20)
        Me.Frame6.Name = "Frame6"
        Me.Frame6.Size = New System.Drawing.Size(221, 161)
        Me.Frame6.TabIndex = 57
        Me.Frame6.TabStop = False
        Me.Frame6.Text = "Remuneração p/Fins Rescisórios"
        '
        'opAprRem_003
        '
        Me.opAprRem_003.BackColor = System.Drawing.SystemColors.Control
        Me.opAprRem_003.Checked = True
        Me.opAprRem_003.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opAprRem_003.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opAprRem_003.Location = New System.Drawing.Point(12, 92)
        Me.opAprRem_003.Name = "opAprRem_003"
        Me.opAprRem_003.Size = New System.Drawing.Size(205, 17)
        Me.opAprRem_003.TabIndex = 12
        Me.opAprRem_003.TabStop = True
        Me.opAprRem_003.Text = "Remuneração Mês Anterior (SEFIP)"
        Me.opAprRem_003.UseVisualStyleBackColor = False
        '
        'opAprRem_002
        '
        Me.opAprRem_002.BackColor = System.Drawing.SystemColors.Control
        Me.opAprRem_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opAprRem_002.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opAprRem_002.Location = New System.Drawing.Point(12, 32)
        Me.opAprRem_002.Name = "opAprRem_002"
        Me.opAprRem_002.Size = New System.Drawing.Size(153, 17)
        Me.opAprRem_002.TabIndex = 9
        Me.opAprRem_002.TabStop = True
        Me.opAprRem_002.Text = "Salário Básico Contratual"
        Me.opAprRem_002.UseVisualStyleBackColor = False
        '
        'opAprRem_004
        '
        Me.opAprRem_004.BackColor = System.Drawing.SystemColors.Control
        Me.opAprRem_004.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opAprRem_004.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opAprRem_004.Location = New System.Drawing.Point(12, 72)
        Me.opAprRem_004.Name = "opAprRem_004"
        Me.opAprRem_004.Size = New System.Drawing.Size(205, 17)
        Me.opAprRem_004.TabIndex = 11
        Me.opAprRem_004.TabStop = True
        Me.opAprRem_004.Text = "Rubrica Com Vínculo ""RemCaged"""
        Me.opAprRem_004.UseVisualStyleBackColor = False
        '
        'opAprRem_005
        '
        Me.opAprRem_005.BackColor = System.Drawing.SystemColors.Control
        Me.opAprRem_005.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opAprRem_005.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opAprRem_005.Location = New System.Drawing.Point(12, 52)
        Me.opAprRem_005.Name = "opAprRem_005"
        Me.opAprRem_005.Size = New System.Drawing.Size(201, 17)
        Me.opAprRem_005.TabIndex = 10
        Me.opAprRem_005.TabStop = True
        Me.opAprRem_005.Text = "Rubrica Com Vínculo ""MaiorRem"""
        Me.opAprRem_005.UseVisualStyleBackColor = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Blue
        Me.Label7.Location = New System.Drawing.Point(8, 117)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(209, 13)
        Me.Label7.TabIndex = 58
        Me.Label7.Text = "(Verifique o Parâmetro 21 Cad. de Opções)"
        '
        'SSTab1_TabPage2
        '
        Me.SSTab1_TabPage2.BackColor = System.Drawing.SystemColors.Control
        Me.SSTab1_TabPage2.Controls.Add(Me.frSelCmp)
        Me.SSTab1_TabPage2.Controls.Add(Me.frRelatorio)
        Me.SSTab1_TabPage2.Controls.Add(Me.Frame3)
        Me.SSTab1_TabPage2.Controls.Add(Me.Frame9)
        Me.SSTab1_TabPage2.Controls.Add(Me.txQtdeMesUlt36)
        Me.SSTab1_TabPage2.Controls.Add(Me.Label2)
        Me.SSTab1_TabPage2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab1_TabPage2.Location = New System.Drawing.Point(4, 24)
        Me.SSTab1_TabPage2.Name = "SSTab1_TabPage2"
        Me.SSTab1_TabPage2.Size = New System.Drawing.Size(434, 439)
        Me.SSTab1_TabPage2.TabIndex = 2
        Me.SSTab1_TabPage2.Text = "Req. Seguro-Desemprego"
        '
        'frSelCmp
        '
        Me.frSelCmp.BackColor = System.Drawing.SystemColors.Control
        Me.frSelCmp.Controls.Add(Me.ChkSelCmp_001)
        Me.frSelCmp.Controls.Add(Me.ChkSelCmp_002)
        Me.frSelCmp.Controls.Add(Me.ChkSelCmp_003)
        Me.frSelCmp.Controls.Add(Me.ChkSelCmp_000)
        Me.frSelCmp.Controls.Add(Me.ChkSelCmp_004)
        Me.frSelCmp.Controls.Add(Me.ChkSelCmp_005)
        Me.frSelCmp.Controls.Add(Me.Label8)
        Me.frSelCmp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frSelCmp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frSelCmp.Location = New System.Drawing.Point(12, 212)
        Me.frSelCmp.Name = "frSelCmp"
        Me.frSelCmp.Size = New System.Drawing.Size(406, 177)
        Me.frSelCmp.TabIndex = 80
        Me.frSelCmp.TabStop = False
        '
        'ChkSelCmp_001
        '
        Me.ChkSelCmp_001.BackColor = System.Drawing.SystemColors.Control
        Me.ChkSelCmp_001.Checked = True
        Me.ChkSelCmp_001.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkSelCmp_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkSelCmp_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChkSelCmp_001.Location = New System.Drawing.Point(16, 76)
        Me.ChkSelCmp_001.Name = "ChkSelCmp_001"
        Me.ChkSelCmp_001.Size = New System.Drawing.Size(335, 17)
        Me.ChkSelCmp_001.TabIndex = 39
        Me.ChkSelCmp_001.Text = "Endereço do Colaborador"
        Me.ChkSelCmp_001.UseVisualStyleBackColor = False
        '
        'ChkSelCmp_002
        '
        Me.ChkSelCmp_002.BackColor = System.Drawing.SystemColors.Control
        Me.ChkSelCmp_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkSelCmp_002.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChkSelCmp_002.Location = New System.Drawing.Point(16, 100)
        Me.ChkSelCmp_002.Name = "ChkSelCmp_002"
        Me.ChkSelCmp_002.Size = New System.Drawing.Size(356, 17)
        Me.ChkSelCmp_002.TabIndex = 40
        Me.ChkSelCmp_002.Text = "Nome Empresa no Campo destinado a assinatura do empregador"
        Me.ChkSelCmp_002.UseVisualStyleBackColor = False
        '
        'ChkSelCmp_003
        '
        Me.ChkSelCmp_003.BackColor = System.Drawing.SystemColors.Control
        Me.ChkSelCmp_003.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkSelCmp_003.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChkSelCmp_003.Location = New System.Drawing.Point(16, 124)
        Me.ChkSelCmp_003.Name = "ChkSelCmp_003"
        Me.ChkSelCmp_003.Size = New System.Drawing.Size(335, 17)
        Me.ChkSelCmp_003.TabIndex = 41
        Me.ChkSelCmp_003.Text = "Data Rescisão no protocolo de entrega"
        Me.ChkSelCmp_003.UseVisualStyleBackColor = False
        '
        'ChkSelCmp_000
        '
        Me.ChkSelCmp_000.BackColor = System.Drawing.SystemColors.Control
        Me.ChkSelCmp_000.Checked = True
        Me.ChkSelCmp_000.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkSelCmp_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkSelCmp_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChkSelCmp_000.Location = New System.Drawing.Point(16, 56)
        Me.ChkSelCmp_000.Name = "ChkSelCmp_000"
        Me.ChkSelCmp_000.Size = New System.Drawing.Size(335, 17)
        Me.ChkSelCmp_000.TabIndex = 38
        Me.ChkSelCmp_000.Text = "Carimbo CNPJ"
        Me.ChkSelCmp_000.UseVisualStyleBackColor = False
        '
        'ChkSelCmp_004
        '
        Me.ChkSelCmp_004.BackColor = System.Drawing.SystemColors.Control
        Me.ChkSelCmp_004.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkSelCmp_004.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChkSelCmp_004.Location = New System.Drawing.Point(16, 35)
        Me.ChkSelCmp_004.Name = "ChkSelCmp_004"
        Me.ChkSelCmp_004.Size = New System.Drawing.Size(335, 17)
        Me.ChkSelCmp_004.TabIndex = 37
        Me.ChkSelCmp_004.Text = "Quantidade de meses com vínculo empregatício"
        Me.ChkSelCmp_004.UseVisualStyleBackColor = False
        '
        'ChkSelCmp_005
        '
        Me.ChkSelCmp_005.BackColor = System.Drawing.SystemColors.Control
        Me.ChkSelCmp_005.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkSelCmp_005.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChkSelCmp_005.Location = New System.Drawing.Point(16, 148)
        Me.ChkSelCmp_005.Name = "ChkSelCmp_005"
        Me.ChkSelCmp_005.Size = New System.Drawing.Size(335, 17)
        Me.ChkSelCmp_005.TabIndex = 42
        Me.ChkSelCmp_005.Text = "Protocolo do Empregador"
        Me.ChkSelCmp_005.UseVisualStyleBackColor = False
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Blue
        Me.Label8.Location = New System.Drawing.Point(8, 16)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(365, 17)
        Me.Label8.TabIndex = 81
        Me.Label8.Text = "Selecione campos para impressão no Requerimento de Seguro Desemprego"
        '
        'frRelatorio
        '
        Me.frRelatorio.BackColor = System.Drawing.SystemColors.Control
        Me.frRelatorio.Controls.Add(Me.OpEstilo_004)
        Me.frRelatorio.Controls.Add(Me.OpEstilo_003)
        Me.frRelatorio.Controls.Add(Me.OpEstilo_000)
        Me.frRelatorio.Controls.Add(Me.OpEstilo_001)
        Me.frRelatorio.Controls.Add(Me.OpEstilo_002)
        Me.frRelatorio.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frRelatorio.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frRelatorio.Location = New System.Drawing.Point(12, 12)
        Me.frRelatorio.Name = "frRelatorio"
        Me.frRelatorio.Size = New System.Drawing.Size(406, 110)
        Me.frRelatorio.TabIndex = 52
        Me.frRelatorio.TabStop = False
        Me.frRelatorio.Text = "Selecione o relatório desejado:"
        '
        'OpEstilo_004
        '
        Me.OpEstilo_004.BackColor = System.Drawing.SystemColors.Control
        Me.OpEstilo_004.Checked = True
        Me.OpEstilo_004.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OpEstilo_004.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OpEstilo_004.Location = New System.Drawing.Point(12, 86)
        Me.OpEstilo_004.Name = "OpEstilo_004"
        Me.OpEstilo_004.Size = New System.Drawing.Size(322, 17)
        Me.OpEstilo_004.TabIndex = 32
        Me.OpEstilo_004.TabStop = True
        Me.OpEstilo_004.Text = "Geração de Arquivo para Impressão no Portal do MTE"
        Me.ToolTip1.SetToolTip(Me.OpEstilo_004, "Novo - Gera arquivo texto para impressão do requerimento seguro-desemprego a part" & _
                "ir do portal do MTE.")
        Me.OpEstilo_004.UseVisualStyleBackColor = False
        '
        'OpEstilo_003
        '
        Me.OpEstilo_003.BackColor = System.Drawing.SystemColors.Control
        Me.OpEstilo_003.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OpEstilo_003.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OpEstilo_003.Location = New System.Drawing.Point(12, 51)
        Me.OpEstilo_003.Name = "OpEstilo_003"
        Me.OpEstilo_003.Size = New System.Drawing.Size(298, 17)
        Me.OpEstilo_003.TabIndex = 30
        Me.OpEstilo_003.TabStop = True
        Me.OpEstilo_003.Text = "Matricial Texto - Modelo Atual ref. 1018 32190-4"
        Me.ToolTip1.SetToolTip(Me.OpEstilo_003, "Direto para a impressora")
        Me.OpEstilo_003.UseVisualStyleBackColor = False
        '
        'OpEstilo_000
        '
        Me.OpEstilo_000.BackColor = System.Drawing.SystemColors.Control
        Me.OpEstilo_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OpEstilo_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OpEstilo_000.Location = New System.Drawing.Point(12, 17)
        Me.OpEstilo_000.Name = "OpEstilo_000"
        Me.OpEstilo_000.Size = New System.Drawing.Size(182, 17)
        Me.OpEstilo_000.TabIndex = 28
        Me.OpEstilo_000.TabStop = True
        Me.OpEstilo_000.Text = "Matricial Crystal (Original)"
        Me.ToolTip1.SetToolTip(Me.OpEstilo_000, "Utiliza Crystal Reports")
        Me.OpEstilo_000.UseVisualStyleBackColor = False
        '
        'OpEstilo_001
        '
        Me.OpEstilo_001.BackColor = System.Drawing.SystemColors.Control
        Me.OpEstilo_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OpEstilo_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OpEstilo_001.Location = New System.Drawing.Point(12, 34)
        Me.OpEstilo_001.Name = "OpEstilo_001"
        Me.OpEstilo_001.Size = New System.Drawing.Size(302, 17)
        Me.OpEstilo_001.TabIndex = 29
        Me.OpEstilo_001.TabStop = True
        Me.OpEstilo_001.Text = "Matricial Texto - Modelo Anterior ref. 1018 24766-4"
        Me.ToolTip1.SetToolTip(Me.OpEstilo_001, "Direto para a impressora")
        Me.OpEstilo_001.UseVisualStyleBackColor = False
        '
        'OpEstilo_002
        '
        Me.OpEstilo_002.BackColor = System.Drawing.SystemColors.Control
        Me.OpEstilo_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OpEstilo_002.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OpEstilo_002.Location = New System.Drawing.Point(12, 69)
        Me.OpEstilo_002.Name = "OpEstilo_002"
        Me.OpEstilo_002.Size = New System.Drawing.Size(126, 17)
        Me.OpEstilo_002.TabIndex = 31
        Me.OpEstilo_002.TabStop = True
        Me.OpEstilo_002.Text = "Formulário A4"
        Me.ToolTip1.SetToolTip(Me.OpEstilo_002, "Usa formulário pré-impresso tamanho A4")
        Me.OpEstilo_002.UseVisualStyleBackColor = False
        '
        'Frame3
        '
        Me.Frame3.BackColor = System.Drawing.SystemColors.Control
        Me.Frame3.Controls.Add(Me.Label5)
        Me.Frame3.Controls.Add(Me.opAprRem_000)
        Me.Frame3.Controls.Add(Me.opAprRem_001)
        Me.Frame3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame3.Location = New System.Drawing.Point(12, 136)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.Size = New System.Drawing.Size(201, 69)
        Me.Frame3.TabIndex = 68
        Me.Frame3.TabStop = False
        Me.Frame3.Text = "Apuração do Salário"
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Blue
        Me.Label5.Location = New System.Drawing.Point(32, 32)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(157, 13)
        Me.Label5.TabIndex = 69
        Me.Label5.Text = "(Rubrica c/ vínculo RemCaged)"
        '
        'opAprRem_000
        '
        Me.opAprRem_000.BackColor = System.Drawing.SystemColors.Control
        Me.opAprRem_000.Checked = True
        Me.opAprRem_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opAprRem_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opAprRem_000.Location = New System.Drawing.Point(12, 18)
        Me.opAprRem_000.Name = "opAprRem_000"
        Me.opAprRem_000.Size = New System.Drawing.Size(156, 17)
        Me.opAprRem_000.TabIndex = 33
        Me.opAprRem_000.TabStop = True
        Me.opAprRem_000.Text = "Remuneração CAGED"
        Me.opAprRem_000.UseVisualStyleBackColor = False
        '
        'opAprRem_001
        '
        Me.opAprRem_001.BackColor = System.Drawing.SystemColors.Control
        Me.opAprRem_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opAprRem_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opAprRem_001.Location = New System.Drawing.Point(12, 48)
        Me.opAprRem_001.Name = "opAprRem_001"
        Me.opAprRem_001.Size = New System.Drawing.Size(170, 17)
        Me.opAprRem_001.TabIndex = 34
        Me.opAprRem_001.TabStop = True
        Me.opAprRem_001.Text = "Salário Básico Contratual"
        Me.opAprRem_001.UseVisualStyleBackColor = False
        '
        'Frame9
        '
        Me.Frame9.BackColor = System.Drawing.SystemColors.Control
        Me.Frame9.Controls.Add(Me.cmdPLst_009)
        Me.Frame9.Controls.Add(Me.txCodGRPS)
        Me.Frame9.Controls.Add(Me.chkGpsEsp)
        Me.Frame9.Controls.Add(Me.lblGPS)
        Me.Frame9.Controls.Add(Me.Label1)
        Me.Frame9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame9.Location = New System.Drawing.Point(234, 124)
        Me.Frame9.Name = "Frame9"
        Me.Frame9.Size = New System.Drawing.Size(185, 81)
        Me.Frame9.TabIndex = 64
        Me.Frame9.TabStop = False
        '
        'cmdPLst_009
        '
        Me.cmdPLst_009.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPLst_009.DisabledPicture = CType(resources.GetObject("cmdPLst_009.DisabledPicture"), System.Drawing.Image)
        Me.cmdPLst_009.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPLst_009.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPLst_009.Location = New System.Drawing.Point(60, 27)
        Me.cmdPLst_009.Name = "cmdPLst_009"
        Me.cmdPLst_009.Picture = CType(resources.GetObject("cmdPLst_009.Picture"), System.Drawing.Image)
        Me.cmdPLst_009.Size = New System.Drawing.Size(24, 22)
        Me.cmdPLst_009.TabIndex = 36
        Me.cmdPLst_009.Text = "..."
        Me.cmdPLst_009.UseVisualStyleBackColor = False
        '
        'txCodGRPS
        '
        Me.txCodGRPS.Enabled = False
        Me.txCodGRPS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txCodGRPS.Location = New System.Drawing.Point(8, 28)
        Me.txCodGRPS.MaxLength = 4
        Me.txCodGRPS.Name = "txCodGRPS"
        Me.txCodGRPS.Size = New System.Drawing.Size(49, 20)
        Me.txCodGRPS.TabIndex = 65
        Me.txCodGRPS.TabStop = False
        Me.txCodGRPS.Text = " "
        '
        'chkGpsEsp
        '
        Me.chkGpsEsp.BackColor = System.Drawing.SystemColors.Control
        Me.chkGpsEsp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkGpsEsp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkGpsEsp.Location = New System.Drawing.Point(8, 11)
        Me.chkGpsEsp.Name = "chkGpsEsp"
        Me.chkGpsEsp.Size = New System.Drawing.Size(149, 16)
        Me.chkGpsEsp.TabIndex = 35
        Me.chkGpsEsp.Text = "Seleciona GPS Específica"
        Me.chkGpsEsp.UseVisualStyleBackColor = False
        '
        'lblGPS
        '
        Me.lblGPS.BackColor = System.Drawing.SystemColors.Control
        Me.lblGPS.BorderStyle = VBLibrary.VB6BorderStyleConstants.FixedSingle
        Me.lblGPS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGPS.ForeColor = System.Drawing.Color.Blue
        Me.lblGPS.Location = New System.Drawing.Point(8, 52)
        Me.lblGPS.Name = "lblGPS"
        Me.lblGPS.Size = New System.Drawing.Size(169, 17)
        Me.lblGPS.TabIndex = 67
        Me.lblGPS.Text = "GRPS"
        '
        'Label1
        '
        Me.Label1.Appearance = VBLibrary.VB6AppearanceConstants.Flat
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Blue
        Me.Label1.Location = New System.Drawing.Point(88, 31)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(77, 13)
        Me.Label1.TabIndex = 66
        Me.Label1.Text = "(Formulário A4)"
        '
        'txQtdeMesUlt36
        '
        Me.txQtdeMesUlt36.Enabled = False
        Me.txQtdeMesUlt36.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txQtdeMesUlt36.Location = New System.Drawing.Point(344, 408)
        Me.txQtdeMesUlt36.MaxLength = 2
        Me.txQtdeMesUlt36.Name = "txQtdeMesUlt36"
        Me.txQtdeMesUlt36.Size = New System.Drawing.Size(53, 20)
        Me.txQtdeMesUlt36.TabIndex = 43
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(32, 400)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(303, 29)
        Me.Label2.TabIndex = 88
        Me.Label2.Text = "Informação OPCIONAL da quantidade de meses trabalhados com vínculo empregatício n" & _
            "os últimos 36 meses"
        '
        'SSTab1_TabPage3
        '
        Me.SSTab1_TabPage3.BackColor = System.Drawing.SystemColors.Control
        Me.SSTab1_TabPage3.Controls.Add(Me.Frame1_002)
        Me.SSTab1_TabPage3.Controls.Add(Me.Frame12)
        Me.SSTab1_TabPage3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab1_TabPage3.Location = New System.Drawing.Point(4, 24)
        Me.SSTab1_TabPage3.Name = "SSTab1_TabPage3"
        Me.SSTab1_TabPage3.Size = New System.Drawing.Size(434, 439)
        Me.SSTab1_TabPage3.TabIndex = 3
        Me.SSTab1_TabPage3.Text = "Memória de Cálculo"
        '
        'Frame1_002
        '
        Me.Frame1_002.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1_002.Controls.Add(Me.Label18)
        Me.Frame1_002.Controls.Add(Me.Label19)
        Me.Frame1_002.Controls.Add(Me.Label17)
        Me.Frame1_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame1_002.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1_002.Location = New System.Drawing.Point(12, 204)
        Me.Frame1_002.Name = "Frame1_002"
        Me.Frame1_002.Size = New System.Drawing.Size(406, 225)
        Me.Frame1_002.TabIndex = 89
        Me.Frame1_002.TabStop = False
        Me.Frame1_002.Text = "Sobre"
        '
        'Label18
        '
        Me.Label18.Appearance = VBLibrary.VB6AppearanceConstants.Flat
        Me.Label18.BackColor = System.Drawing.SystemColors.Control
        Me.Label18.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Blue
        Me.Label18.Location = New System.Drawing.Point(32, 96)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(357, 39)
        Me.Label18.TabIndex = 92
        Me.Label18.Text = "É uma trilha da execução dos cálculos de médias incidentes sobre as remunerações " & _
            "de Férias, 13o. Salário e Rescisões."
        '
        'Label19
        '
        Me.Label19.Appearance = VBLibrary.VB6AppearanceConstants.Flat
        Me.Label19.BackColor = System.Drawing.SystemColors.Control
        Me.Label19.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.Blue
        Me.Label19.Location = New System.Drawing.Point(32, 152)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(357, 42)
        Me.Label19.TabIndex = 91
        Me.Label19.Text = "É emitida sempre para a folha correntemente selecionada. A geração da Memória de " & _
            "Cálculo é ativada pela função CalcMedia."
        '
        'Label17
        '
        Me.Label17.Appearance = VBLibrary.VB6AppearanceConstants.Flat
        Me.Label17.BackColor = System.Drawing.SystemColors.Control
        Me.Label17.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Blue
        Me.Label17.Location = New System.Drawing.Point(32, 40)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(357, 41)
        Me.Label17.TabIndex = 90
        Me.Label17.Text = "A Memória de Cálculo é emitida de acordo com a Folha de Pagamento  correntemente " & _
            "selecionada."
        '
        'Frame12
        '
        Me.Frame12.BackColor = System.Drawing.SystemColors.Control
        Me.Frame12.Controls.Add(Me.txDenomGrupo2)
        Me.Frame12.Controls.Add(Me.cmdPLst_003)
        Me.Frame12.Controls.Add(Me.opTpRel_000)
        Me.Frame12.Controls.Add(Me.opTpRel_001)
        Me.Frame12.Controls.Add(Me.Label15)
        Me.Frame12.Controls.Add(Me.Label16)
        Me.Frame12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame12.Location = New System.Drawing.Point(12, 20)
        Me.Frame12.Name = "Frame12"
        Me.Frame12.Size = New System.Drawing.Size(406, 177)
        Me.Frame12.TabIndex = 53
        Me.Frame12.TabStop = False
        Me.Frame12.Text = "Relatório"
        '
        'txDenomGrupo2
        '
        Me.txDenomGrupo2.Enabled = False
        Me.txDenomGrupo2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txDenomGrupo2.Location = New System.Drawing.Point(28, 108)
        Me.txDenomGrupo2.MaxLength = 50
        Me.txDenomGrupo2.Name = "txDenomGrupo2"
        Me.txDenomGrupo2.Size = New System.Drawing.Size(333, 20)
        Me.txDenomGrupo2.TabIndex = 56
        Me.txDenomGrupo2.TabStop = False
        Me.txDenomGrupo2.Text = " "
        '
        'cmdPLst_003
        '
        Me.cmdPLst_003.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPLst_003.DisabledPicture = CType(resources.GetObject("cmdPLst_003.DisabledPicture"), System.Drawing.Image)
        Me.cmdPLst_003.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPLst_003.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPLst_003.Location = New System.Drawing.Point(364, 109)
        Me.cmdPLst_003.Name = "cmdPLst_003"
        Me.cmdPLst_003.Picture = CType(resources.GetObject("cmdPLst_003.Picture"), System.Drawing.Image)
        Me.cmdPLst_003.Size = New System.Drawing.Size(19, 19)
        Me.cmdPLst_003.TabIndex = 46
        Me.cmdPLst_003.Text = "..."
        Me.cmdPLst_003.UseVisualStyleBackColor = False
        '
        'opTpRel_000
        '
        Me.opTpRel_000.BackColor = System.Drawing.SystemColors.Control
        Me.opTpRel_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opTpRel_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opTpRel_000.Location = New System.Drawing.Point(12, 36)
        Me.opTpRel_000.Name = "opTpRel_000"
        Me.opTpRel_000.Size = New System.Drawing.Size(125, 17)
        Me.opTpRel_000.TabIndex = 44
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
        Me.opTpRel_001.Location = New System.Drawing.Point(12, 64)
        Me.opTpRel_001.Name = "opTpRel_001"
        Me.opTpRel_001.Size = New System.Drawing.Size(213, 17)
        Me.opTpRel_001.TabIndex = 45
        Me.opTpRel_001.TabStop = True
        Me.opTpRel_001.Text = "Modelo Baseado em Grupo de Rubricas"
        Me.opTpRel_001.UseVisualStyleBackColor = False
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.SystemColors.Control
        Me.Label15.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Blue
        Me.Label15.Location = New System.Drawing.Point(25, 87)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(360, 13)
        Me.Label15.TabIndex = 55
        Me.Label15.Text = "Informe outro grupo de rubricas caso não seja utilizado o grupo padrão (15)"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.SystemColors.Control
        Me.Label16.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Blue
        Me.Label16.Location = New System.Drawing.Point(228, 64)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(94, 13)
        Me.Label16.TabIndex = 54
        Me.Label16.Text = "(Grupo Padrão 15)"
        '
        'CRTBAR1
        '
        Me.CRTBAR1.Align = VBLibrary.VBRUN.AlignConstants.vbAlignTop
        Me.CRTBAR1.BackColor = System.Drawing.SystemColors.Control
        Me.CRTBAR1.Dock = System.Windows.Forms.DockStyle.Top
        Me.CRTBAR1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CRTBAR1.Location = New System.Drawing.Point(0, 49)
        Me.CRTBAR1.Name = "CRTBAR1"
        Me.CRTBAR1.Size = New System.Drawing.Size(456, 39)
        Me.CRTBAR1.TabIndex = 50
        '
        'f77GeralRescisao
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BorderStyle = VBLibrary.VBRUN.FormBorderStyleConstants.vbFixedSingle
        Me.ClientSize = New System.Drawing.Size(456, 559)
        Me.Controls.Add(Me.CRTBAR1)
        Me.Controls.Add(Me.Picture1)
        Me.Controls.Add(Me.PL1)
        Me.Controls.Add(Me.SSTab1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(560, 122)
        Me.MaxButton = False
        Me.MDIChild = True
        Me.Name = "f77GeralRescisao"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Emissão Integrada de Documentos Rescisórios"
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Picture1.ResumeLayout(False)
        Me.Picture1.PerformLayout()
        CType(Me.PL1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SSTab1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SSTab1.ResumeLayout(False)
        Me.SSTab1_TabPage0.ResumeLayout(False)
        Me.Frame.ResumeLayout(False)
        Me.Frame2.ResumeLayout(False)
        Me.Frame2.PerformLayout()
        Me.Frame5.ResumeLayout(False)
        Me.Frame5.PerformLayout()
        Me.Frame1_000.ResumeLayout(False)
        Me.Frame1_000.PerformLayout()
        CType(Me.CRMATR1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SSTab1_TabPage1.ResumeLayout(False)
        Me.Frame4.ResumeLayout(False)
        Me.Frame8.ResumeLayout(False)
        Me.Frame7.ResumeLayout(False)
        Me.Frame7.PerformLayout()
        Me.Frame11.ResumeLayout(False)
        Me.Frame11.PerformLayout()
        Me.Frame10.ResumeLayout(False)
        Me.Frame10.PerformLayout()
        Me.Frame6.ResumeLayout(False)
        Me.Frame6.PerformLayout()
        Me.SSTab1_TabPage2.ResumeLayout(False)
        Me.SSTab1_TabPage2.PerformLayout()
        Me.frSelCmp.ResumeLayout(False)
        Me.frRelatorio.ResumeLayout(False)
        Me.Frame3.ResumeLayout(False)
        Me.Frame9.ResumeLayout(False)
        Me.Frame9.PerformLayout()
        Me.SSTab1_TabPage3.ResumeLayout(False)
        Me.Frame1_002.ResumeLayout(False)
        Me.Frame12.ResumeLayout(False)
        Me.Frame12.PerformLayout()
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
