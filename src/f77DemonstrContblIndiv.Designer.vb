<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f77DemonstrContblIndiv
    Inherits VBLibrary.VB6Form

    'Descartar substituições de formulário para limpar a lista de componentes.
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

    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f77DemonstrContblIndiv))
        Me.Frame5 = New VBLibrary.VB6Frame()
        Me.OptOrdem_000 = New VBLibrary.VB6OptionButton()
        Me.OptOrdem_001 = New VBLibrary.VB6OptionButton()
        Me.Picture1 = New VBLibrary.VB6PictureBox()
        Me.Label16 = New VBLibrary.VB6Label()
        Me.Label17 = New VBLibrary.VB6Label()
        Me.CRTBAR1 = New CRToolBar80.CRTBAR()
        Me.fraPlanoContas = New VBLibrary.VB6Frame()
        Me.txtCodGrupo_002 = New VBLibrary.VB6TextBox()
        Me.cmdPLst_002 = New VBLibrary.VB6CommandButton()
        Me.lblDenominacaoGrupo_002 = New VBLibrary.VB6Label()
        Me.fraOptQbr = New VBLibrary.VB6Frame()
        Me.optQbr_004 = New VBLibrary.VB6OptionButton()
        Me.optQbr_003 = New VBLibrary.VB6OptionButton()
        Me.optQbr_002 = New VBLibrary.VB6OptionButton()
        Me.optQbr_001 = New VBLibrary.VB6OptionButton()
        Me.optQbr_000 = New VBLibrary.VB6OptionButton()
        Me.CommonDialog1_old = New VBLibrary.VB6CommonDialog()
        Me.fraDados_000 = New VBLibrary.VB6Frame()
        Me.mskCompetencia = New VBLibrary.VB6MaskEdBox()
        Me.PL1 = New CRPLst80.PL()
        Me.chkHabilitado_000 = New VBLibrary.VB6CheckBox()
        Me.fraGrupoRubrica = New VBLibrary.VB6Frame()
        Me.cmdPLst_001 = New VBLibrary.VB6CommandButton()
        Me.txtCodGrupo_001 = New VBLibrary.VB6TextBox()
        Me.lblGrupo_001 = New VBLibrary.VB6Label()
        Me.lblDenominacaoGrupo_001 = New VBLibrary.VB6Label()
        Me.lstDados_000 = New VBLibrary.VB6CheckedListBox()
        Me.cmdTodDes_000 = New VBLibrary.VB6CommandButton()
        Me.cmdTodSel_000 = New VBLibrary.VB6CommandButton()
        Me.picOk = New VBLibrary.VB6PictureBox()
        Me.msfFolha = New VBLibrary.VB6MSFlexGrid()
        Me.lblTexto = New VBLibrary.VB6Label()
        Me.lblDados_000 = New VBLibrary.VB6Label()
        Me.TabStrip1 = New VBLibrary.VB6TabStrip()
        Me.TabStrip1_TabPage1 = New System.Windows.Forms.TabPage()
        Me.fraOptRel = New VBLibrary.VB6Frame()
        Me.Frame1 = New VBLibrary.VB6Frame()
        Me.chkRelPadr = New VBLibrary.VB6CheckBox()
        Me.optRel2_000 = New VBLibrary.VB6OptionButton()
        Me.optRel2_001 = New VBLibrary.VB6OptionButton()
        Me.chkExporta = New VBLibrary.VB6CheckBox()
        Me.optRel_001 = New VBLibrary.VB6OptionButton()
        Me.optRel_000 = New VBLibrary.VB6OptionButton()
        Me.Frame5.SuspendLayout()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Picture1.SuspendLayout()
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraPlanoContas.SuspendLayout()
        Me.fraOptQbr.SuspendLayout()
        Me.fraDados_000.SuspendLayout()
        CType(Me.PL1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraGrupoRubrica.SuspendLayout()
        CType(Me.picOk, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.msfFolha, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TabStrip1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabStrip1.SuspendLayout()
        Me.fraOptRel.SuspendLayout()
        Me.Frame1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Frame5
        '
        Me.Frame5.BackColor = System.Drawing.SystemColors.Control
        Me.Frame5.Controls.Add(Me.OptOrdem_000)
        Me.Frame5.Controls.Add(Me.OptOrdem_001)
        Me.Frame5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame5.Location = New System.Drawing.Point(348, 500)
        Me.Frame5.Name = "Frame5"
        Me.Frame5.Size = New System.Drawing.Size(321, 39)
        Me.Frame5.TabIndex = 33
        Me.Frame5.TabStop = False
        Me.Frame5.Text = "Ordem de Emissão"
        '
        'OptOrdem_000
        '
        Me.OptOrdem_000.BackColor = System.Drawing.SystemColors.Control
        Me.OptOrdem_000.Checked = True
        Me.OptOrdem_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OptOrdem_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OptOrdem_000.Location = New System.Drawing.Point(16, 17)
        Me.OptOrdem_000.Name = "OptOrdem_000"
        Me.OptOrdem_000.Size = New System.Drawing.Size(139, 17)
        Me.OptOrdem_000.TabIndex = 35
        Me.OptOrdem_000.TabStop = True
        Me.OptOrdem_000.Text = "Nome do Colaborador"
        Me.OptOrdem_000.UseVisualStyleBackColor = False
        '
        'OptOrdem_001
        '
        Me.OptOrdem_001.BackColor = System.Drawing.SystemColors.Control
        Me.OptOrdem_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OptOrdem_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OptOrdem_001.Location = New System.Drawing.Point(160, 17)
        Me.OptOrdem_001.Name = "OptOrdem_001"
        Me.OptOrdem_001.Size = New System.Drawing.Size(155, 17)
        Me.OptOrdem_001.TabIndex = 34
        Me.OptOrdem_001.TabStop = True
        Me.OptOrdem_001.Text = "Matrícula do Colaborador"
        Me.OptOrdem_001.UseVisualStyleBackColor = False
        '
        'Picture1
        '
        Me.Picture1.BackColor = System.Drawing.SystemColors.Window
        Me.Picture1.BorderStyle = VBLibrary.VB6BorderStyleConstants.vb6Fixed
        Me.Picture1.Controls.Add(Me.Label16)
        Me.Picture1.Controls.Add(Me.Label17)
        Me.Picture1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Picture1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Picture1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Picture1.Location = New System.Drawing.Point(0, 0)
        Me.Picture1.Name = "Picture1"
        Me.Picture1.Size = New System.Drawing.Size(706, 49)
        Me.Picture1.TabIndex = 29
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.SystemColors.Control
        Me.Label16.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label16.Location = New System.Drawing.Point(8, 4)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(197, 13)
        Me.Label16.TabIndex = 31
        Me.Label16.Text = "Demonstrativo Contábil Individual"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.SystemColors.Control
        Me.Label17.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label17.Location = New System.Drawing.Point(20, 24)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(220, 13)
        Me.Label17.TabIndex = 30
        Me.Label17.Text = "Emissão de demonstrativo contábil individual."
        '
        'CRTBAR1
        '
        Me.CRTBAR1.Align = VBLibrary.VBRUN.AlignConstants.vbAlignTop
        Me.CRTBAR1.BackColor = System.Drawing.SystemColors.Control
        Me.CRTBAR1.Dock = System.Windows.Forms.DockStyle.Top
        Me.CRTBAR1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CRTBAR1.Location = New System.Drawing.Point(0, 49)
        Me.CRTBAR1.Name = "CRTBAR1"
        Me.CRTBAR1.Size = New System.Drawing.Size(706, 39)
        Me.CRTBAR1.TabIndex = 28
        '
        'fraPlanoContas
        '
        Me.fraPlanoContas.BackColor = System.Drawing.SystemColors.Control
        Me.fraPlanoContas.Controls.Add(Me.txtCodGrupo_002)
        Me.fraPlanoContas.Controls.Add(Me.cmdPLst_002)
        Me.fraPlanoContas.Controls.Add(Me.lblDenominacaoGrupo_002)
        Me.fraPlanoContas.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraPlanoContas.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraPlanoContas.Location = New System.Drawing.Point(4, 92)
        Me.fraPlanoContas.Name = "fraPlanoContas"
        Me.fraPlanoContas.Size = New System.Drawing.Size(391, 73)
        Me.fraPlanoContas.TabIndex = 19
        Me.fraPlanoContas.TabStop = False
        Me.fraPlanoContas.Text = "Plano de Contas"
        '
        'txtCodGrupo_002
        '
        Me.txtCodGrupo_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodGrupo_002.Location = New System.Drawing.Point(8, 16)
        Me.txtCodGrupo_002.MaxLength = 2
        Me.txtCodGrupo_002.Name = "txtCodGrupo_002"
        Me.txtCodGrupo_002.ReadOnly = True
        Me.txtCodGrupo_002.Size = New System.Drawing.Size(49, 20)
        Me.txtCodGrupo_002.TabIndex = 21
        '
        'cmdPLst_002
        '
        Me.cmdPLst_002.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPLst_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPLst_002.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPLst_002.Location = New System.Drawing.Point(61, 15)
        Me.cmdPLst_002.Name = "cmdPLst_002"
        Me.cmdPLst_002.Size = New System.Drawing.Size(26, 22)
        Me.cmdPLst_002.TabIndex = 20
        Me.cmdPLst_002.Text = "..."
        Me.cmdPLst_002.UseVisualStyleBackColor = False
        '
        'lblDenominacaoGrupo_002
        '
        Me.lblDenominacaoGrupo_002.BackColor = System.Drawing.SystemColors.Control
        Me.lblDenominacaoGrupo_002.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
        Me.lblDenominacaoGrupo_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDenominacaoGrupo_002.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblDenominacaoGrupo_002.Location = New System.Drawing.Point(88, 20)
        Me.lblDenominacaoGrupo_002.Name = "lblDenominacaoGrupo_002"
        Me.lblDenominacaoGrupo_002.Size = New System.Drawing.Size(297, 13)
        Me.lblDenominacaoGrupo_002.TabIndex = 22
        Me.lblDenominacaoGrupo_002.Text = "Label1"
        Me.lblDenominacaoGrupo_002.Visible = False
        '
        'fraOptQbr
        '
        Me.fraOptQbr.BackColor = System.Drawing.SystemColors.Control
        Me.fraOptQbr.Controls.Add(Me.optQbr_004)
        Me.fraOptQbr.Controls.Add(Me.optQbr_003)
        Me.fraOptQbr.Controls.Add(Me.optQbr_002)
        Me.fraOptQbr.Controls.Add(Me.optQbr_001)
        Me.fraOptQbr.Controls.Add(Me.optQbr_000)
        Me.fraOptQbr.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraOptQbr.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraOptQbr.Location = New System.Drawing.Point(4, 500)
        Me.fraOptQbr.Name = "fraOptQbr"
        Me.fraOptQbr.Size = New System.Drawing.Size(340, 39)
        Me.fraOptQbr.TabIndex = 14
        Me.fraOptQbr.TabStop = False
        Me.fraOptQbr.Text = "Opções de Quebra"
        '
        'optQbr_004
        '
        Me.optQbr_004.BackColor = System.Drawing.SystemColors.Control
        Me.optQbr_004.Enabled = False
        Me.optQbr_004.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optQbr_004.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optQbr_004.Location = New System.Drawing.Point(274, 16)
        Me.optQbr_004.Name = "optQbr_004"
        Me.optQbr_004.Size = New System.Drawing.Size(63, 17)
        Me.optQbr_004.TabIndex = 39
        Me.optQbr_004.TabStop = True
        Me.optQbr_004.Text = "CCusto"
        Me.optQbr_004.UseVisualStyleBackColor = False
        '
        'optQbr_003
        '
        Me.optQbr_003.BackColor = System.Drawing.SystemColors.Control
        Me.optQbr_003.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optQbr_003.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optQbr_003.Location = New System.Drawing.Point(203, 16)
        Me.optQbr_003.Name = "optQbr_003"
        Me.optQbr_003.Size = New System.Drawing.Size(67, 17)
        Me.optQbr_003.TabIndex = 18
        Me.optQbr_003.TabStop = True
        Me.optQbr_003.Text = "Lotação"
        Me.optQbr_003.UseVisualStyleBackColor = False
        '
        'optQbr_002
        '
        Me.optQbr_002.BackColor = System.Drawing.SystemColors.Control
        Me.optQbr_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optQbr_002.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optQbr_002.Location = New System.Drawing.Point(149, 16)
        Me.optQbr_002.Name = "optQbr_002"
        Me.optQbr_002.Size = New System.Drawing.Size(50, 17)
        Me.optQbr_002.TabIndex = 17
        Me.optQbr_002.TabStop = True
        Me.optQbr_002.Text = "Filial"
        Me.optQbr_002.UseVisualStyleBackColor = False
        '
        'optQbr_001
        '
        Me.optQbr_001.BackColor = System.Drawing.SystemColors.Control
        Me.optQbr_001.Checked = True
        Me.optQbr_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optQbr_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optQbr_001.Location = New System.Drawing.Point(70, 16)
        Me.optQbr_001.Name = "optQbr_001"
        Me.optQbr_001.Size = New System.Drawing.Size(73, 17)
        Me.optQbr_001.TabIndex = 16
        Me.optQbr_001.TabStop = True
        Me.optQbr_001.Text = "Empresa"
        Me.optQbr_001.UseVisualStyleBackColor = False
        '
        'optQbr_000
        '
        Me.optQbr_000.BackColor = System.Drawing.SystemColors.Control
        Me.optQbr_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optQbr_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optQbr_000.Location = New System.Drawing.Point(6, 16)
        Me.optQbr_000.Name = "optQbr_000"
        Me.optQbr_000.Size = New System.Drawing.Size(61, 17)
        Me.optQbr_000.TabIndex = 15
        Me.optQbr_000.TabStop = True
        Me.optQbr_000.Text = "Global"
        Me.optQbr_000.UseVisualStyleBackColor = False
        '
        'CommonDialog1_old
        '
        Me.CommonDialog1_old.ColorDialog = Nothing
        Me.CommonDialog1_old.FontDialog = Nothing
        Me.CommonDialog1_old.FontSize = 8.0!
        Me.CommonDialog1_old.Name = "CommonDialog1"
        Me.CommonDialog1_old.Name6 = "CommonDialog1"
        Me.CommonDialog1_old.OpenFileDialog = Nothing
        Me.CommonDialog1_old.ParentForm = Me
        Me.CommonDialog1_old.PrintDialog = Nothing
        Me.CommonDialog1_old.SaveFileDialog = Nothing
        '
        'fraDados_000
        '
        Me.fraDados_000.BackColor = System.Drawing.SystemColors.Control
        Me.fraDados_000.Controls.Add(Me.mskCompetencia)
        Me.fraDados_000.Controls.Add(Me.PL1)
        Me.fraDados_000.Controls.Add(Me.chkHabilitado_000)
        Me.fraDados_000.Controls.Add(Me.fraGrupoRubrica)
        Me.fraDados_000.Controls.Add(Me.lstDados_000)
        Me.fraDados_000.Controls.Add(Me.cmdTodDes_000)
        Me.fraDados_000.Controls.Add(Me.cmdTodSel_000)
        Me.fraDados_000.Controls.Add(Me.picOk)
        Me.fraDados_000.Controls.Add(Me.msfFolha)
        Me.fraDados_000.Controls.Add(Me.lblTexto)
        Me.fraDados_000.Controls.Add(Me.lblDados_000)
        Me.fraDados_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraDados_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraDados_000.Location = New System.Drawing.Point(16, 212)
        Me.fraDados_000.Name = "fraDados_000"
        Me.fraDados_000.Size = New System.Drawing.Size(645, 275)
        Me.fraDados_000.TabIndex = 1
        Me.fraDados_000.TabStop = False
        Me.fraDados_000.Text = "Frame0"
        Me.fraDados_000.Visible = False
        '
        'mskCompetencia
        '
        Me.mskCompetencia.AllowPromptAsInput = False
        Me.mskCompetencia.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskExcludeLiterals
        Me.mskCompetencia.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.mskCompetencia.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mskCompetencia.HidePromptOnLeave = True
        Me.mskCompetencia.Location = New System.Drawing.Point(128, 15)
        Me.mskCompetencia.Name = "mskCompetencia"
        Me.mskCompetencia.ResetOnPrompt = False
        Me.mskCompetencia.ResetOnSpace = False
        Me.mskCompetencia.Size = New System.Drawing.Size(73, 20)
        Me.mskCompetencia.TabIndex = 33
        Me.mskCompetencia.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        Me.ToolTip1.SetToolTip(Me.mskCompetencia, "Competência")
        '
        'PL1
        '
        Me.PL1.BackColor = System.Drawing.SystemColors.Control
        Me.PL1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PL1.InvisibleAtRuntime = True
        Me.PL1.KeyPreview = True
        Me.PL1.Location = New System.Drawing.Point(440, 8)
        Me.PL1.Name = "PL1"
        Me.PL1.Size = New System.Drawing.Size(22, 22)
        Me.PL1.TabIndex = 0
        '
        'chkHabilitado_000
        '
        Me.chkHabilitado_000.BackColor = System.Drawing.SystemColors.Control
        Me.chkHabilitado_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkHabilitado_000.ForeColor = System.Drawing.Color.Blue
        Me.chkHabilitado_000.Location = New System.Drawing.Point(8, 228)
        Me.chkHabilitado_000.Name = "chkHabilitado_000"
        Me.chkHabilitado_000.Size = New System.Drawing.Size(233, 25)
        Me.chkHabilitado_000.TabIndex = 27
        Me.chkHabilitado_000.Text = "Check"
        Me.chkHabilitado_000.UseVisualStyleBackColor = False
        '
        'fraGrupoRubrica
        '
        Me.fraGrupoRubrica.BackColor = System.Drawing.SystemColors.Control
        Me.fraGrupoRubrica.Controls.Add(Me.cmdPLst_001)
        Me.fraGrupoRubrica.Controls.Add(Me.txtCodGrupo_001)
        Me.fraGrupoRubrica.Controls.Add(Me.lblGrupo_001)
        Me.fraGrupoRubrica.Controls.Add(Me.lblDenominacaoGrupo_001)
        Me.fraGrupoRubrica.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraGrupoRubrica.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraGrupoRubrica.Location = New System.Drawing.Point(224, 40)
        Me.fraGrupoRubrica.Name = "fraGrupoRubrica"
        Me.fraGrupoRubrica.Size = New System.Drawing.Size(382, 33)
        Me.fraGrupoRubrica.TabIndex = 9
        Me.fraGrupoRubrica.TabStop = False
        Me.fraGrupoRubrica.Visible = False
        '
        'cmdPLst_001
        '
        Me.cmdPLst_001.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPLst_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPLst_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPLst_001.Location = New System.Drawing.Point(139, 8)
        Me.cmdPLst_001.Name = "cmdPLst_001"
        Me.cmdPLst_001.Size = New System.Drawing.Size(26, 22)
        Me.cmdPLst_001.TabIndex = 11
        Me.cmdPLst_001.Text = "..."
        Me.cmdPLst_001.UseVisualStyleBackColor = False
        '
        'txtCodGrupo_001
        '
        Me.txtCodGrupo_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodGrupo_001.Location = New System.Drawing.Point(91, 9)
        Me.txtCodGrupo_001.MaxLength = 4
        Me.txtCodGrupo_001.Name = "txtCodGrupo_001"
        Me.txtCodGrupo_001.ReadOnly = True
        Me.txtCodGrupo_001.Size = New System.Drawing.Size(45, 20)
        Me.txtCodGrupo_001.TabIndex = 10
        '
        'lblGrupo_001
        '
        Me.lblGrupo_001.AutoSize = True
        Me.lblGrupo_001.BackColor = System.Drawing.SystemColors.Control
        Me.lblGrupo_001.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
        Me.lblGrupo_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGrupo_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblGrupo_001.Location = New System.Drawing.Point(5, 12)
        Me.lblGrupo_001.Name = "lblGrupo_001"
        Me.lblGrupo_001.Size = New System.Drawing.Size(81, 13)
        Me.lblGrupo_001.TabIndex = 13
        Me.lblGrupo_001.Text = "Grupo Rubricas"
        '
        'lblDenominacaoGrupo_001
        '
        Me.lblDenominacaoGrupo_001.BackColor = System.Drawing.SystemColors.Control
        Me.lblDenominacaoGrupo_001.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
        Me.lblDenominacaoGrupo_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDenominacaoGrupo_001.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblDenominacaoGrupo_001.Location = New System.Drawing.Point(169, 13)
        Me.lblDenominacaoGrupo_001.Name = "lblDenominacaoGrupo_001"
        Me.lblDenominacaoGrupo_001.Size = New System.Drawing.Size(207, 13)
        Me.lblDenominacaoGrupo_001.TabIndex = 12
        Me.lblDenominacaoGrupo_001.Text = "Label1"
        Me.lblDenominacaoGrupo_001.Visible = False
        '
        'lstDados_000
        '
        Me.lstDados_000.CheckOnClick = True
        Me.lstDados_000.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstDados_000.Location = New System.Drawing.Point(8, 53)
        Me.lstDados_000.Name = "lstDados_000"
        Me.lstDados_000.Size = New System.Drawing.Size(133, 49)
        Me.lstDados_000.TabIndex = 5
        '
        'cmdTodDes_000
        '
        Me.cmdTodDes_000.BackColor = System.Drawing.SystemColors.Control
        Me.cmdTodDes_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdTodDes_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdTodDes_000.Location = New System.Drawing.Point(128, 196)
        Me.cmdTodDes_000.Name = "cmdTodDes_000"
        Me.cmdTodDes_000.Size = New System.Drawing.Size(100, 21)
        Me.cmdTodDes_000.TabIndex = 4
        Me.cmdTodDes_000.Text = "&Desmarca Todos"
        Me.cmdTodDes_000.UseVisualStyleBackColor = False
        '
        'cmdTodSel_000
        '
        Me.cmdTodSel_000.BackColor = System.Drawing.SystemColors.Control
        Me.cmdTodSel_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdTodSel_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdTodSel_000.Location = New System.Drawing.Point(21, 196)
        Me.cmdTodSel_000.Name = "cmdTodSel_000"
        Me.cmdTodSel_000.Size = New System.Drawing.Size(100, 21)
        Me.cmdTodSel_000.TabIndex = 3
        Me.cmdTodSel_000.Text = "&Seleciona Todos"
        Me.cmdTodSel_000.UseVisualStyleBackColor = False
        '
        'picOk
        '
        Me.picOk.BackColor = System.Drawing.SystemColors.Control
        Me.picOk.BackgroundImage = CType(resources.GetObject("picOk.BackgroundImage"), System.Drawing.Image)
        Me.picOk.BorderStyle = VBLibrary.VB6BorderStyleConstants.vb6Fixed
        Me.picOk.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.picOk.ForeColor = System.Drawing.SystemColors.ControlText
        Me.picOk.Location = New System.Drawing.Point(208, 108)
        Me.picOk.Name = "picOk"
        Me.picOk.Size = New System.Drawing.Size(27, 21)
        Me.picOk.TabIndex = 2
        Me.picOk.Visible = False
        '
        'msfFolha
        '
        Me.msfFolha.AllowBigSelection = False
        Me.msfFolha.Appearance = VBLibrary.MSFlexGridLib.AppearanceSettings.flexFlat
        Me.msfFolha.BackColorBkg = System.Drawing.Color.Empty
        Me.msfFolha.BackColorFixed = System.Drawing.Color.Empty
        Me.msfFolha.BackColorSel = System.Drawing.Color.Empty
        Me.msfFolha.BorderStyle = VBLibrary.MSFlexGridLib.BorderStyleSettings.flexBorderNone
        Me.msfFolha.FixedCols = 0
        Me.msfFolha.FocusRect = VBLibrary.MSFlexGridLib.FocusRectSettings.flexFocusNone
        Me.msfFolha.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.msfFolha.ForeColorFixed = System.Drawing.Color.Empty
        Me.msfFolha.ForeColorSel = System.Drawing.Color.Empty
        Me.msfFolha.FormatString = Nothing
        Me.msfFolha.GridColor = System.Drawing.Color.Empty
        Me.msfFolha.GridColorFixed = System.Drawing.Color.Empty
        Me.msfFolha.GridLines = VBLibrary.MSFlexGridLib.GridLineSettings.flexGridNone
        Me.msfFolha.GridLinesFixed = VBLibrary.MSFlexGridLib.GridLineSettings.flexGridNone
        Me.msfFolha.GridLineWidth = CType(0, Short)
        Me.msfFolha.HighLight = VBLibrary.MSFlexGridLib.HighLightSettings.flexHighlightNever
        Me.msfFolha.Location = New System.Drawing.Point(8, 108)
        Me.msfFolha.Name = "msfFolha"
        Me.msfFolha.Redraw = False
        Me.msfFolha.ScrollBars = VBLibrary.MSFlexGridLib.ScrollBarsSettings.flexScrollBarVertical
        Me.msfFolha.SelectionMode = VBLibrary.MSFlexGridLib.SelectionModeSettings.flexSelectionByRow
        Me.msfFolha.Size = New System.Drawing.Size(202, 66)
        Me.msfFolha.TabIndex = 6
        Me.msfFolha.Visible = False
        '
        'lblTexto
        '
        Me.lblTexto.AutoSize = True
        Me.lblTexto.BackColor = System.Drawing.SystemColors.Control
        Me.lblTexto.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
        Me.lblTexto.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTexto.ForeColor = System.Drawing.Color.Blue
        Me.lblTexto.Location = New System.Drawing.Point(8, 252)
        Me.lblTexto.Name = "lblTexto"
        Me.lblTexto.Size = New System.Drawing.Size(405, 13)
        Me.lblTexto.TabIndex = 32
        Me.lblTexto.Text = "Lista de Rubricas associadas ao Grupo de Rubricas Contábil (Somente visualização)"
        '
        'lblDados_000
        '
        Me.lblDados_000.AutoSize = True
        Me.lblDados_000.BackColor = System.Drawing.SystemColors.Control
        Me.lblDados_000.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
        Me.lblDados_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDados_000.ForeColor = System.Drawing.Color.Blue
        Me.lblDados_000.Location = New System.Drawing.Point(2, 19)
        Me.lblDados_000.Name = "lblDados_000"
        Me.lblDados_000.Size = New System.Drawing.Size(123, 13)
        Me.lblDados_000.TabIndex = 8
        Me.lblDados_000.Text = "Empresa - Denominação"
        '
        'TabStrip1
        '
        Me.TabStrip1.Controls.Add(Me.TabStrip1_TabPage1)
        Me.TabStrip1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabStrip1.Location = New System.Drawing.Point(4, 168)
        Me.TabStrip1.Name = "TabStrip1"
        Me.TabStrip1.SelectedIndex = 0
        Me.TabStrip1.ShowToolTips = True
        Me.TabStrip1.Size = New System.Drawing.Size(668, 328)
        Me.TabStrip1.SizeMode = System.Windows.Forms.TabSizeMode.FillToRight
        Me.TabStrip1.TabIndex = 0
        '
        'TabStrip1_TabPage1
        '
        Me.TabStrip1_TabPage1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabStrip1_TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabStrip1_TabPage1.Name = "TabStrip1_TabPage1"
        Me.TabStrip1_TabPage1.Size = New System.Drawing.Size(660, 302)
        Me.TabStrip1_TabPage1.TabIndex = 0
        '
        'fraOptRel
        '
        Me.fraOptRel.BackColor = System.Drawing.SystemColors.Control
        Me.fraOptRel.Controls.Add(Me.Frame1)
        Me.fraOptRel.Controls.Add(Me.chkExporta)
        Me.fraOptRel.Controls.Add(Me.optRel_001)
        Me.fraOptRel.Controls.Add(Me.optRel_000)
        Me.fraOptRel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraOptRel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraOptRel.Location = New System.Drawing.Point(401, 92)
        Me.fraOptRel.Name = "fraOptRel"
        Me.fraOptRel.Size = New System.Drawing.Size(297, 73)
        Me.fraOptRel.TabIndex = 34
        Me.fraOptRel.TabStop = False
        Me.fraOptRel.Text = "Opções de Relatório"
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.chkRelPadr)
        Me.Frame1.Controls.Add(Me.optRel2_000)
        Me.Frame1.Controls.Add(Me.optRel2_001)
        Me.Frame1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(6, 35)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Size = New System.Drawing.Size(286, 33)
        Me.Frame1.TabIndex = 36
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "Quebra"
        '
        'chkRelPadr
        '
        Me.chkRelPadr.BackColor = System.Drawing.SystemColors.Control
        Me.chkRelPadr.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkRelPadr.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkRelPadr.Location = New System.Drawing.Point(195, 12)
        Me.chkRelPadr.Name = "chkRelPadr"
        Me.chkRelPadr.Size = New System.Drawing.Size(89, 17)
        Me.chkRelPadr.TabIndex = 40
        Me.chkRelPadr.Text = "Rel. Padrão"
        Me.chkRelPadr.UseVisualStyleBackColor = False
        Me.chkRelPadr.Visible = False
        '
        'optRel2_000
        '
        Me.optRel2_000.BackColor = System.Drawing.SystemColors.Control
        Me.optRel2_000.Enabled = False
        Me.optRel2_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optRel2_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optRel2_000.Location = New System.Drawing.Point(8, 12)
        Me.optRel2_000.Name = "optRel2_000"
        Me.optRel2_000.Size = New System.Drawing.Size(86, 17)
        Me.optRel2_000.TabIndex = 38
        Me.optRel2_000.TabStop = True
        Me.optRel2_000.Text = "Colaborador"
        Me.optRel2_000.UseVisualStyleBackColor = False
        '
        'optRel2_001
        '
        Me.optRel2_001.BackColor = System.Drawing.SystemColors.Control
        Me.optRel2_001.Enabled = False
        Me.optRel2_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optRel2_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optRel2_001.Location = New System.Drawing.Point(97, 12)
        Me.optRel2_001.Name = "optRel2_001"
        Me.optRel2_001.Size = New System.Drawing.Size(96, 17)
        Me.optRel2_001.TabIndex = 37
        Me.optRel2_001.TabStop = True
        Me.optRel2_001.Text = "Conta Contábil"
        Me.optRel2_001.UseVisualStyleBackColor = False
        '
        'chkExporta
        '
        Me.chkExporta.BackColor = System.Drawing.SystemColors.Control
        Me.chkExporta.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkExporta.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkExporta.Location = New System.Drawing.Point(172, 16)
        Me.chkExporta.Name = "chkExporta"
        Me.chkExporta.Size = New System.Drawing.Size(96, 17)
        Me.chkExporta.TabIndex = 26
        Me.chkExporta.Text = "Exporta CSV"
        Me.chkExporta.UseVisualStyleBackColor = False
        '
        'optRel_001
        '
        Me.optRel_001.BackColor = System.Drawing.SystemColors.Control
        Me.optRel_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optRel_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optRel_001.Location = New System.Drawing.Point(88, 16)
        Me.optRel_001.Name = "optRel_001"
        Me.optRel_001.Size = New System.Drawing.Size(71, 17)
        Me.optRel_001.TabIndex = 25
        Me.optRel_001.TabStop = True
        Me.optRel_001.Text = "Sintético"
        Me.optRel_001.UseVisualStyleBackColor = False
        '
        'optRel_000
        '
        Me.optRel_000.BackColor = System.Drawing.SystemColors.Control
        Me.optRel_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optRel_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optRel_000.Location = New System.Drawing.Point(8, 16)
        Me.optRel_000.Name = "optRel_000"
        Me.optRel_000.Size = New System.Drawing.Size(67, 17)
        Me.optRel_000.TabIndex = 24
        Me.optRel_000.TabStop = True
        Me.optRel_000.Text = "Analítico"
        Me.optRel_000.UseVisualStyleBackColor = False
        '
        'f77DemonstrContblIndiv
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BorderStyle = VBLibrary.VBRUN.FormBorderStyleConstants.vbFixedSingle
        Me.ClientSize = New System.Drawing.Size(706, 544)
        Me.Controls.Add(Me.fraOptRel)
        Me.Controls.Add(Me.CRTBAR1)
        Me.Controls.Add(Me.Picture1)
        Me.Controls.Add(Me.Frame5)
        Me.Controls.Add(Me.fraPlanoContas)
        Me.Controls.Add(Me.fraOptQbr)
        Me.Controls.Add(Me.fraDados_000)
        Me.Controls.Add(Me.TabStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(322, 116)
        Me.MaxButton = False
        Me.MDIChild = True
        Me.MinButton = False
        Me.MinimizeBox = False
        Me.Name = "f77DemonstrContblIndiv"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Relatórios"
        Me.Frame5.ResumeLayout(False)
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Picture1.ResumeLayout(False)
        Me.Picture1.PerformLayout()
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraPlanoContas.ResumeLayout(False)
        Me.fraPlanoContas.PerformLayout()
        Me.fraOptQbr.ResumeLayout(False)
        Me.fraDados_000.ResumeLayout(False)
        Me.fraDados_000.PerformLayout()
        CType(Me.PL1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraGrupoRubrica.ResumeLayout(False)
        Me.fraGrupoRubrica.PerformLayout()
        CType(Me.picOk, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.msfFolha, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TabStrip1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabStrip1.ResumeLayout(False)
        Me.fraOptRel.ResumeLayout(False)
        Me.Frame1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
#Region "'Controles do VB6 convertidos por VB6 UpConverter '"
    Public OptOrdem As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
    Public optRel2 As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
    Public optRel As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
    Public txtCodGrupo As VBLibrary.VB6ControlArray(Of VBLibrary.VB6TextBox)
    Public cmdPLst As VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)
    Public lblDenominacaoGrupo As VBLibrary.VB6ControlArray(Of VBLibrary.VB6Label)
    Public optQbr As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
    Public fraDados As VBLibrary.VB6ControlArray(Of VBLibrary.VB6Frame)
    Public chkHabilitado As VBLibrary.VB6ControlArray(Of VBLibrary.VB6CheckBox)
    Public lblGrupo As VBLibrary.VB6ControlArray(Of VBLibrary.VB6Label)
    Public lstDados As VBLibrary.VB6ControlArray(Of VBLibrary.VB6CheckedListBox)
    Public cmdTodDes As VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)
    Public cmdTodSel As VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)
    Public lblDados As VBLibrary.VB6ControlArray(Of VBLibrary.VB6Label)
    ''' <summary>
    ''' Required when converting a VB6 Form
    ''' </summary>
    ''' <remarks>Automatically generated by VB6 UpConverter</remarks>
    Public WithEvents Frame5 As VBLibrary.VB6Frame
    ''' <summary>
    ''' Required when converting a VB6 Form
    ''' </summary>
    ''' <remarks>Automatically generated by VB6 UpConverter</remarks>
    Public WithEvents OptOrdem_000 As VBLibrary.VB6OptionButton
    ''' <summary>
    ''' Required when converting a VB6 Form
    ''' </summary>
    ''' <remarks>Automatically generated by VB6 UpConverter</remarks>
    Public WithEvents OptOrdem_001 As VBLibrary.VB6OptionButton
    ''' <summary>
    ''' Required when converting a VB6 Form
    ''' </summary>
    ''' <remarks>Automatically generated by VB6 UpConverter</remarks>
    Public WithEvents Picture1 As VBLibrary.VB6PictureBox
    ''' <summary>
    ''' Required when converting a VB6 Form
    ''' </summary>
    ''' <remarks>Automatically generated by VB6 UpConverter</remarks>
    Public WithEvents Label16 As VBLibrary.VB6Label
    ''' <summary>
    ''' Required when converting a VB6 Form
    ''' </summary>
    ''' <remarks>Automatically generated by VB6 UpConverter</remarks>
    Public WithEvents Label17 As VBLibrary.VB6Label
    ''' <summary>
    ''' Required when converting a VB6 Form
    ''' </summary>
    ''' <remarks>Automatically generated by VB6 UpConverter</remarks>
    Public WithEvents CRTBAR1 As CRToolBar80.CRTBAR
    ''' <summary>
    ''' Required when converting a VB6 Form
    ''' </summary>
    ''' <remarks>Automatically generated by VB6 UpConverter</remarks>
    Public WithEvents fraPlanoContas As VBLibrary.VB6Frame
    ''' <summary>
    ''' Required when converting a VB6 Form
    ''' </summary>
    ''' <remarks>Automatically generated by VB6 UpConverter</remarks>
    Public WithEvents txtCodGrupo_002 As VBLibrary.VB6TextBox
    ''' <summary>
    ''' Required when converting a VB6 Form
    ''' </summary>
    ''' <remarks>Automatically generated by VB6 UpConverter</remarks>
    Public WithEvents cmdPLst_002 As VBLibrary.VB6CommandButton
    ''' <summary>
    ''' Required when converting a VB6 Form
    ''' </summary>
    ''' <remarks>Automatically generated by VB6 UpConverter</remarks>
    Public WithEvents lblDenominacaoGrupo_002 As VBLibrary.VB6Label
    ''' <summary>
    ''' Required when converting a VB6 Form
    ''' </summary>
    ''' <remarks>Automatically generated by VB6 UpConverter</remarks>
    Public WithEvents fraOptQbr As VBLibrary.VB6Frame
    ''' <summary>
    ''' Required when converting a VB6 Form
    ''' </summary>
    ''' <remarks>Automatically generated by VB6 UpConverter</remarks>
    Public WithEvents optQbr_004 As VBLibrary.VB6OptionButton
    ''' <summary>
    ''' Required when converting a VB6 Form
    ''' </summary>
    ''' <remarks>Automatically generated by VB6 UpConverter</remarks>
    Public WithEvents optQbr_003 As VBLibrary.VB6OptionButton
    ''' <summary>
    ''' Required when converting a VB6 Form
    ''' </summary>
    ''' <remarks>Automatically generated by VB6 UpConverter</remarks>
    Public WithEvents optQbr_002 As VBLibrary.VB6OptionButton
    ''' <summary>
    ''' Required when converting a VB6 Form
    ''' </summary>
    ''' <remarks>Automatically generated by VB6 UpConverter</remarks>
    Public WithEvents optQbr_001 As VBLibrary.VB6OptionButton
    ''' <summary>
    ''' Required when converting a VB6 Form
    ''' </summary>
    ''' <remarks>Automatically generated by VB6 UpConverter</remarks>
    Public WithEvents optQbr_000 As VBLibrary.VB6OptionButton
    ''' <summary>
    ''' Required when converting a VB6 Form
    ''' </summary>
    ''' <remarks>Automatically generated by VB6 UpConverter</remarks>
    Public WithEvents CommonDialog1_old As VBLibrary.VB6CommonDialog
    ''' <summary>
    ''' Required when converting a VB6 Form
    ''' </summary>
    ''' <remarks>Automatically generated by VB6 UpConverter</remarks>
    Public WithEvents fraDados_000 As VBLibrary.VB6Frame
    ''' <summary>
    ''' Required when converting a VB6 Form
    ''' </summary>
    ''' <remarks>Automatically generated by VB6 UpConverter</remarks>
    Public WithEvents PL1 As CRPLst80.PL
    ''' <summary>
    ''' Required when converting a VB6 Form
    ''' </summary>
    ''' <remarks>Automatically generated by VB6 UpConverter</remarks>
    Public WithEvents chkHabilitado_000 As VBLibrary.VB6CheckBox
    ''' <summary>
    ''' Required when converting a VB6 Form
    ''' </summary>
    ''' <remarks>Automatically generated by VB6 UpConverter</remarks>
    Public WithEvents fraGrupoRubrica As VBLibrary.VB6Frame
    ''' <summary>
    ''' Required when converting a VB6 Form
    ''' </summary>
    ''' <remarks>Automatically generated by VB6 UpConverter</remarks>
    Public WithEvents cmdPLst_001 As VBLibrary.VB6CommandButton
    ''' <summary>
    ''' Required when converting a VB6 Form
    ''' </summary>
    ''' <remarks>Automatically generated by VB6 UpConverter</remarks>
    Public WithEvents txtCodGrupo_001 As VBLibrary.VB6TextBox
    ''' <summary>
    ''' Required when converting a VB6 Form
    ''' </summary>
    ''' <remarks>Automatically generated by VB6 UpConverter</remarks>
    Public WithEvents lblGrupo_001 As VBLibrary.VB6Label
    ''' <summary>
    ''' Required when converting a VB6 Form
    ''' </summary>
    ''' <remarks>Automatically generated by VB6 UpConverter</remarks>
    Public WithEvents lblDenominacaoGrupo_001 As VBLibrary.VB6Label
    ''' <summary>
    ''' Required when converting a VB6 Form
    ''' </summary>
    ''' <remarks>Automatically generated by VB6 UpConverter</remarks>
    Public WithEvents lstDados_000 As VBLibrary.VB6CheckedListBox
    ''' <summary>
    ''' Required when converting a VB6 Form
    ''' </summary>
    ''' <remarks>Automatically generated by VB6 UpConverter</remarks>
    Public WithEvents cmdTodDes_000 As VBLibrary.VB6CommandButton
    ''' <summary>
    ''' Required when converting a VB6 Form
    ''' </summary>
    ''' <remarks>Automatically generated by VB6 UpConverter</remarks>
    Public WithEvents cmdTodSel_000 As VBLibrary.VB6CommandButton
    ''' <summary>
    ''' Required when converting a VB6 Form
    ''' </summary>
    ''' <remarks>Automatically generated by VB6 UpConverter</remarks>
    Public WithEvents picOk As VBLibrary.VB6PictureBox
    ''' <summary>
    ''' Required when converting a VB6 Form
    ''' </summary>
    ''' <remarks>Automatically generated by VB6 UpConverter</remarks>
    Public WithEvents msfFolha As VBLibrary.VB6MSFlexGrid
    ''' <summary>
    ''' Required when converting a VB6 Form
    ''' </summary>
    ''' <remarks>Automatically generated by VB6 UpConverter</remarks>
    Public WithEvents lblTexto As VBLibrary.VB6Label
    ''' <summary>
    ''' Required when converting a VB6 Form
    ''' </summary>
    ''' <remarks>Automatically generated by VB6 UpConverter</remarks>
    Public WithEvents lblDados_000 As VBLibrary.VB6Label
    ''' <summary>
    ''' Required when converting a VB6 Form
    ''' </summary>
    ''' <remarks>Automatically generated by VB6 UpConverter</remarks>
    Public WithEvents TabStrip1 As VBLibrary.VB6TabStrip
    ''' <summary>
    ''' Required when converting a VB6 Form
    ''' </summary>
    ''' <remarks>Automatically generated by VB6 UpConverter</remarks>
    Public WithEvents TabStrip1_TabPage1 As System.Windows.Forms.TabPage
    ''' <summary>
    ''' Required when converting a VB6 Form
    ''' </summary>
    ''' <remarks>Automatically generated by VB6 UpConverter</remarks>
    Public WithEvents mskCompetencia As VBLibrary.VB6MaskEdBox
    Public WithEvents fraOptRel As VBLibrary.VB6Frame
    ''' <summary>
    ''' Required when converting a VB6 Form
    ''' </summary>
    ''' <remarks>Automatically generated by VB6 UpConverter</remarks>
    Public WithEvents Frame1 As VBLibrary.VB6Frame
    ''' <summary>
    ''' Required when converting a VB6 Form
    ''' </summary>
    ''' <remarks>Automatically generated by VB6 UpConverter</remarks>
    Public WithEvents chkRelPadr As VBLibrary.VB6CheckBox
    ''' <summary>
    ''' Required when converting a VB6 Form
    ''' </summary>
    ''' <remarks>Automatically generated by VB6 UpConverter</remarks>
    Public WithEvents optRel2_000 As VBLibrary.VB6OptionButton
    ''' <summary>
    ''' Required when converting a VB6 Form
    ''' </summary>
    ''' <remarks>Automatically generated by VB6 UpConverter</remarks>
    Public WithEvents optRel2_001 As VBLibrary.VB6OptionButton
    ''' <summary>
    ''' Required when converting a VB6 Form
    ''' </summary>
    ''' <remarks>Automatically generated by VB6 UpConverter</remarks>
    Public WithEvents chkExporta As VBLibrary.VB6CheckBox
    ''' <summary>
    ''' Required when converting a VB6 Form
    ''' </summary>
    ''' <remarks>Automatically generated by VB6 UpConverter</remarks>
    Public WithEvents optRel_001 As VBLibrary.VB6OptionButton
    ''' <summary>
    ''' Required when converting a VB6 Form
    ''' </summary>
    ''' <remarks>Automatically generated by VB6 UpConverter</remarks>
    Public WithEvents optRel_000 As VBLibrary.VB6OptionButton
#End Region

End Class
