<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f76RelacaoProgFerias
    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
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
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f76RelacaoProgFerias))
        Me.Frame3 = New VBLibrary.VB6Frame()
        Me.txeCompet = New VBLibrary.VB6MaskEdBox()
        Me.Label6 = New VBLibrary.VB6Label()
        Me.SSTab1 = New VBLibrary.VB6SSTab()
        Me.SSTab1_TabPage0 = New System.Windows.Forms.TabPage()
        Me.cmdDesmTodos = New VBLibrary.VB6CommandButton()
        Me.cmdSelTodos = New VBLibrary.VB6CommandButton()
        Me.lstTpPes = New VBLibrary.VB6CheckedListBox()
        Me.PL1 = New CRPLst80.PL()
        Me.SSTab1_TabPage1 = New System.Windows.Forms.TabPage()
        Me.lstFilial = New VBLibrary.VB6CheckedListBox()
        Me.cmdSelTodosFil = New VBLibrary.VB6CommandButton()
        Me.cmdDesmTodosFil = New VBLibrary.VB6CommandButton()
        Me.SSTab1_TabPage2 = New System.Windows.Forms.TabPage()
        Me.cmdDesmTodosLot = New VBLibrary.VB6CommandButton()
        Me.cmdSelTodosLot = New VBLibrary.VB6CommandButton()
        Me.ChkHabilitado_000 = New VBLibrary.VB6CheckBox()
        Me.lstLotac = New VBLibrary.VB6CheckedListBox()
        Me.Frame4 = New VBLibrary.VB6Frame()
        Me.txDiasLimite = New VBLibrary.VB6TextBox()
        Me.Label3 = New VBLibrary.VB6Label()
        Me.Label4_000 = New VBLibrary.VB6Label()
        Me.Frame9 = New VBLibrary.VB6Frame()
        Me.cmdPLst_009 = New VBLibrary.VB6CommandButton()
        Me.txCodGRPS = New VBLibrary.VB6TextBox()
        Me.chkGpsEsp = New VBLibrary.VB6CheckBox()
        Me.lblGPS = New VBLibrary.VB6Label()
        Me.Picture1 = New VBLibrary.VB6PictureBox()
        Me.Label11 = New VBLibrary.VB6Label()
        Me.Label12 = New VBLibrary.VB6Label()
        Me.Frame1 = New VBLibrary.VB6Frame()
        Me.txMesesDir = New VBLibrary.VB6TextBox()
        Me.chkLimPA = New VBLibrary.VB6CheckBox()
        Me.Label1 = New VBLibrary.VB6Label()
        Me.Label2 = New VBLibrary.VB6Label()
        Me.CRTBAR1 = New CRToolBar80.CRTBAR()
        Me.frExpProgFerias = New VBLibrary.VB6Frame()
        Me.cmdExpProgFerias = New VBLibrary.VB6CommandButton()
        Me.Frame3.SuspendLayout()
        CType(Me.SSTab1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SSTab1.SuspendLayout()
        Me.SSTab1_TabPage0.SuspendLayout()
        CType(Me.PL1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SSTab1_TabPage1.SuspendLayout()
        Me.SSTab1_TabPage2.SuspendLayout()
        Me.Frame4.SuspendLayout()
        Me.Frame9.SuspendLayout()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Picture1.SuspendLayout()
        Me.Frame1.SuspendLayout()
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frExpProgFerias.SuspendLayout()
        Me.SuspendLayout()
        '
        'Frame3
        '
        Me.Frame3.BackColor = System.Drawing.SystemColors.Control
        Me.Frame3.Controls.Add(Me.txeCompet)
        Me.Frame3.Controls.Add(Me.Label6)
        Me.Frame3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame3.Location = New System.Drawing.Point(9, 79)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.Size = New System.Drawing.Size(162, 44)
        Me.Frame3.TabIndex = 20
        Me.Frame3.TabStop = False
        '
        'txeCompet
        '
        Me.txeCompet.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskExcludeLiterals
        Me.txeCompet.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txeCompet.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txeCompet.HidePromptOnLeave = True
        Me.txeCompet.Location = New System.Drawing.Point(80, 16)
        Me.txeCompet.Mask = "####\/##"
        Me.txeCompet.Name = "txeCompet"
        Me.txeCompet.ResetOnPrompt = False
        Me.txeCompet.ResetOnSpace = False
        Me.txeCompet.Size = New System.Drawing.Size(61, 20)
        Me.txeCompet.TabIndex = 0
        Me.txeCompet.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'Label6
        '
        Me.Label6.Appearance = VBLibrary.VB6AppearanceConstants.VB6Flat
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.SystemColors.Window
        Me.Label6.BackStyle = VBLibrary.VB6BackStyleConstants.VB6Transparent
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label6.Location = New System.Drawing.Point(8, 19)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(69, 13)
        Me.Label6.TabIndex = 21
        Me.Label6.Text = "Competência"
        '
        'SSTab1
        '
        Me.SSTab1.Controls.Add(Me.SSTab1_TabPage0)
        Me.SSTab1.Controls.Add(Me.SSTab1_TabPage1)
        Me.SSTab1.Controls.Add(Me.SSTab1_TabPage2)
        Me.SSTab1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab1.ItemSize = New System.Drawing.Size(62, 20)
        Me.SSTab1.Location = New System.Drawing.Point(8, 128)
        Me.SSTab1.Multiline = True
        Me.SSTab1.Name = "SSTab1"
        Me.SSTab1.SelectedIndex = 0
        Me.SSTab1.ShowToolTips = True
        Me.SSTab1.Size = New System.Drawing.Size(390, 215)
        Me.SSTab1.SizeMode = System.Windows.Forms.TabSizeMode.FillToRight
        Me.SSTab1.Tab = 0
        Me.SSTab1.TabCaptionAlignment = System.Drawing.StringAlignment.Center
        Me.SSTab1.TabIndex = 19
        Me.SSTab1.TabMaxWidth = 0.0!
        '
        'SSTab1_TabPage0
        '
        Me.SSTab1_TabPage0.BackColor = System.Drawing.SystemColors.Control
        Me.SSTab1_TabPage0.Controls.Add(Me.cmdDesmTodos)
        Me.SSTab1_TabPage0.Controls.Add(Me.cmdSelTodos)
        Me.SSTab1_TabPage0.Controls.Add(Me.lstTpPes)
        Me.SSTab1_TabPage0.Controls.Add(Me.PL1)
        Me.SSTab1_TabPage0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab1_TabPage0.Location = New System.Drawing.Point(4, 24)
        Me.SSTab1_TabPage0.Name = "SSTab1_TabPage0"
        Me.SSTab1_TabPage0.Size = New System.Drawing.Size(382, 187)
        Me.SSTab1_TabPage0.TabIndex = 0
        Me.SSTab1_TabPage0.Text = "Tipos de Pessoa"
        '
        'cmdDesmTodos
        '
        Me.cmdDesmTodos.BackColor = System.Drawing.SystemColors.Control
        Me.cmdDesmTodos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDesmTodos.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDesmTodos.Location = New System.Drawing.Point(260, 160)
        Me.cmdDesmTodos.Name = "cmdDesmTodos"
        Me.cmdDesmTodos.Size = New System.Drawing.Size(97, 21)
        Me.cmdDesmTodos.TabIndex = 31
        Me.cmdDesmTodos.Text = "&Desmarca Todos"
        Me.cmdDesmTodos.UseVisualStyleBackColor = False
        '
        'cmdSelTodos
        '
        Me.cmdSelTodos.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSelTodos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSelTodos.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSelTodos.Location = New System.Drawing.Point(156, 160)
        Me.cmdSelTodos.Name = "cmdSelTodos"
        Me.cmdSelTodos.Size = New System.Drawing.Size(97, 21)
        Me.cmdSelTodos.TabIndex = 30
        Me.cmdSelTodos.Text = "&Seleciona Todos"
        Me.cmdSelTodos.UseVisualStyleBackColor = False
        '
        'lstTpPes
        '
        Me.lstTpPes.CheckOnClick = True
        Me.lstTpPes.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstTpPes.Location = New System.Drawing.Point(12, 12)
        Me.lstTpPes.Name = "lstTpPes"
        Me.lstTpPes.Size = New System.Drawing.Size(345, 139)
        Me.lstTpPes.Sorted = True
        Me.lstTpPes.TabIndex = 29
        '
        'PL1
        '
        Me.PL1.BackColor = System.Drawing.SystemColors.Control
        Me.PL1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PL1.InvisibleAtRuntime = True
        Me.PL1.KeyPreview = True
        Me.PL1.Location = New System.Drawing.Point(31, 148)
        Me.PL1.Name = "PL1"
        Me.PL1.Size = New System.Drawing.Size(22, 22)
        Me.PL1.TabIndex = 21
        '
        'SSTab1_TabPage1
        '
        Me.SSTab1_TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me.SSTab1_TabPage1.Controls.Add(Me.lstFilial)
        Me.SSTab1_TabPage1.Controls.Add(Me.cmdSelTodosFil)
        Me.SSTab1_TabPage1.Controls.Add(Me.cmdDesmTodosFil)
        Me.SSTab1_TabPage1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab1_TabPage1.Location = New System.Drawing.Point(4, 24)
        Me.SSTab1_TabPage1.Name = "SSTab1_TabPage1"
        Me.SSTab1_TabPage1.Size = New System.Drawing.Size(382, 187)
        Me.SSTab1_TabPage1.TabIndex = 1
        Me.SSTab1_TabPage1.Text = "Filiais"
        '
        'lstFilial
        '
        Me.lstFilial.CheckOnClick = True
        Me.lstFilial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstFilial.Location = New System.Drawing.Point(12, 12)
        Me.lstFilial.Name = "lstFilial"
        Me.lstFilial.Size = New System.Drawing.Size(345, 139)
        Me.lstFilial.TabIndex = 26
        '
        'cmdSelTodosFil
        '
        Me.cmdSelTodosFil.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSelTodosFil.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSelTodosFil.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSelTodosFil.Location = New System.Drawing.Point(156, 160)
        Me.cmdSelTodosFil.Name = "cmdSelTodosFil"
        Me.cmdSelTodosFil.Size = New System.Drawing.Size(97, 21)
        Me.cmdSelTodosFil.TabIndex = 27
        Me.cmdSelTodosFil.Text = "&Seleciona Todos"
        Me.cmdSelTodosFil.UseVisualStyleBackColor = False
        '
        'cmdDesmTodosFil
        '
        Me.cmdDesmTodosFil.BackColor = System.Drawing.SystemColors.Control
        Me.cmdDesmTodosFil.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDesmTodosFil.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDesmTodosFil.Location = New System.Drawing.Point(260, 160)
        Me.cmdDesmTodosFil.Name = "cmdDesmTodosFil"
        Me.cmdDesmTodosFil.Size = New System.Drawing.Size(97, 21)
        Me.cmdDesmTodosFil.TabIndex = 28
        Me.cmdDesmTodosFil.Text = "&Desmarca Todos"
        Me.cmdDesmTodosFil.UseVisualStyleBackColor = False
        '
        'SSTab1_TabPage2
        '
        Me.SSTab1_TabPage2.BackColor = System.Drawing.SystemColors.Control
        Me.SSTab1_TabPage2.Controls.Add(Me.cmdDesmTodosLot)
        Me.SSTab1_TabPage2.Controls.Add(Me.cmdSelTodosLot)
        Me.SSTab1_TabPage2.Controls.Add(Me.ChkHabilitado_000)
        Me.SSTab1_TabPage2.Controls.Add(Me.lstLotac)
        Me.SSTab1_TabPage2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab1_TabPage2.Location = New System.Drawing.Point(4, 24)
        Me.SSTab1_TabPage2.Name = "SSTab1_TabPage2"
        Me.SSTab1_TabPage2.Size = New System.Drawing.Size(382, 187)
        Me.SSTab1_TabPage2.TabIndex = 2
        Me.SSTab1_TabPage2.Text = "Lotações"
        '
        'cmdDesmTodosLot
        '
        Me.cmdDesmTodosLot.BackColor = System.Drawing.SystemColors.Control
        Me.cmdDesmTodosLot.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDesmTodosLot.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDesmTodosLot.Location = New System.Drawing.Point(260, 160)
        Me.cmdDesmTodosLot.Name = "cmdDesmTodosLot"
        Me.cmdDesmTodosLot.Size = New System.Drawing.Size(97, 21)
        Me.cmdDesmTodosLot.TabIndex = 25
        Me.cmdDesmTodosLot.Text = "&Desmarca Todos"
        Me.cmdDesmTodosLot.UseVisualStyleBackColor = False
        '
        'cmdSelTodosLot
        '
        Me.cmdSelTodosLot.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSelTodosLot.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSelTodosLot.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSelTodosLot.Location = New System.Drawing.Point(156, 160)
        Me.cmdSelTodosLot.Name = "cmdSelTodosLot"
        Me.cmdSelTodosLot.Size = New System.Drawing.Size(97, 21)
        Me.cmdSelTodosLot.TabIndex = 24
        Me.cmdSelTodosLot.Text = "&Seleciona Todos"
        Me.cmdSelTodosLot.UseVisualStyleBackColor = False
        '
        'ChkHabilitado_000
        '
        Me.ChkHabilitado_000.BackColor = System.Drawing.SystemColors.Control
        Me.ChkHabilitado_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkHabilitado_000.ForeColor = System.Drawing.Color.Blue
        Me.ChkHabilitado_000.Location = New System.Drawing.Point(12, 162)
        Me.ChkHabilitado_000.Name = "ChkHabilitado_000"
        Me.ChkHabilitado_000.Size = New System.Drawing.Size(144, 17)
        Me.ChkHabilitado_000.TabIndex = 23
        Me.ChkHabilitado_000.Text = "Lotações Desabilitadas"
        Me.ChkHabilitado_000.UseVisualStyleBackColor = False
        '
        'lstLotac
        '
        Me.lstLotac.CheckOnClick = True
        Me.lstLotac.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstLotac.Location = New System.Drawing.Point(12, 12)
        Me.lstLotac.Name = "lstLotac"
        Me.lstLotac.Size = New System.Drawing.Size(345, 139)
        Me.lstLotac.TabIndex = 22
        '
        'Frame4
        '
        Me.Frame4.BackColor = System.Drawing.SystemColors.Control
        Me.Frame4.Controls.Add(Me.txDiasLimite)
        Me.Frame4.Controls.Add(Me.Label3)
        Me.Frame4.Controls.Add(Me.Label4_000)
        Me.Frame4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame4.Location = New System.Drawing.Point(8, 428)
        Me.Frame4.Name = "Frame4"
        Me.Frame4.Size = New System.Drawing.Size(389, 66)
        Me.Frame4.TabIndex = 13
        Me.Frame4.TabStop = False
        '
        'txDiasLimite
        '
        Me.txDiasLimite.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txDiasLimite.Location = New System.Drawing.Point(242, 12)
        Me.txDiasLimite.MaxLength = 2
        Me.txDiasLimite.Name = "txDiasLimite"
        Me.txDiasLimite.Size = New System.Drawing.Size(29, 20)
        Me.txDiasLimite.TabIndex = 14
        '
        'Label3
        '
        Me.Label3.Appearance = VBLibrary.VB6AppearanceConstants.VB6Flat
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.SystemColors.Window
        Me.Label3.BackStyle = VBLibrary.VB6BackStyleConstants.VB6Transparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(8, 15)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(226, 13)
        Me.Label3.TabIndex = 16
        Me.Label3.Text = "Número de dias limite para a fruição das férias:"
        '
        'Label4_000
        '
        Me.Label4_000.Appearance = VBLibrary.VB6AppearanceConstants.VB6Flat
        Me.Label4_000.BackColor = System.Drawing.SystemColors.Control
        Me.Label4_000.BackStyle = VBLibrary.VB6BackStyleConstants.VB6Transparent
        Me.Label4_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4_000.ForeColor = System.Drawing.Color.Blue
        Me.Label4_000.Location = New System.Drawing.Point(8, 33)
        Me.Label4_000.Name = "Label4_000"
        Me.Label4_000.Size = New System.Drawing.Size(373, 29)
        Me.Label4_000.TabIndex = 15
        Me.Label4_000.Text = "Informe o número de dias mínimos antes do vencimento do segundo período para a fru" & _
            "ição das férias."
        '
        'Frame9
        '
        Me.Frame9.BackColor = System.Drawing.SystemColors.Control
        Me.Frame9.Controls.Add(Me.cmdPLst_009)
        Me.Frame9.Controls.Add(Me.txCodGRPS)
        Me.Frame9.Controls.Add(Me.chkGpsEsp)
        Me.Frame9.Controls.Add(Me.lblGPS)
        Me.Frame9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame9.Location = New System.Drawing.Point(8, 493)
        Me.Frame9.Name = "Frame9"
        Me.Frame9.Size = New System.Drawing.Size(389, 54)
        Me.Frame9.TabIndex = 8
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
        Me.cmdPLst_009.TabIndex = 11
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
        Me.txCodGRPS.TabIndex = 10
        Me.txCodGRPS.TabStop = False
        Me.txCodGRPS.Text = " "
        '
        'chkGpsEsp
        '
        Me.chkGpsEsp.BackColor = System.Drawing.SystemColors.Control
        Me.chkGpsEsp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkGpsEsp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkGpsEsp.Location = New System.Drawing.Point(8, 10)
        Me.chkGpsEsp.Name = "chkGpsEsp"
        Me.chkGpsEsp.Size = New System.Drawing.Size(183, 16)
        Me.chkGpsEsp.TabIndex = 9
        Me.chkGpsEsp.Text = "Seleciona GPS Específica"
        Me.chkGpsEsp.UseVisualStyleBackColor = False
        '
        'lblGPS
        '
        Me.lblGPS.BackColor = System.Drawing.SystemColors.Control
        Me.lblGPS.BorderStyle = VBLibrary.VB6BorderStyleConstants.VB6FixedSingle
        Me.lblGPS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGPS.ForeColor = System.Drawing.Color.Blue
        Me.lblGPS.Location = New System.Drawing.Point(86, 29)
        Me.lblGPS.Name = "lblGPS"
        Me.lblGPS.Size = New System.Drawing.Size(292, 19)
        Me.lblGPS.TabIndex = 12
        Me.lblGPS.Text = "GRPS"
        '
        'Picture1
        '
        Me.Picture1.BackColor = System.Drawing.SystemColors.Window
        Me.Picture1.BorderStyle = VBLibrary.VB6BorderStyleConstants.VB6FixedSingle
        Me.Picture1.Controls.Add(Me.Label11)
        Me.Picture1.Controls.Add(Me.Label12)
        Me.Picture1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Picture1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Picture1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Picture1.Location = New System.Drawing.Point(0, 0)
        Me.Picture1.Name = "Picture1"
        Me.Picture1.Size = New System.Drawing.Size(406, 41)
        Me.Picture1.TabIndex = 5
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.SystemColors.Control
        Me.Label11.BackStyle = VBLibrary.VB6BackStyleConstants.VB6Transparent
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(8, 4)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(64, 13)
        Me.Label11.TabIndex = 7
        Me.Label11.Text = "Impressão"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.SystemColors.Control
        Me.Label12.BackStyle = VBLibrary.VB6BackStyleConstants.VB6Transparent
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(20, 20)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(213, 13)
        Me.Label12.TabIndex = 6
        Me.Label12.Text = "Emissão da Programação Mensal de Férias."
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.txMesesDir)
        Me.Frame1.Controls.Add(Me.chkLimPA)
        Me.Frame1.Controls.Add(Me.Label1)
        Me.Frame1.Controls.Add(Me.Label2)
        Me.Frame1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(8, 344)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Size = New System.Drawing.Size(389, 84)
        Me.Frame1.TabIndex = 1
        Me.Frame1.TabStop = False
        '
        'txMesesDir
        '
        Me.txMesesDir.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txMesesDir.Location = New System.Drawing.Point(190, 9)
        Me.txMesesDir.MaxLength = 2
        Me.txMesesDir.Name = "txMesesDir"
        Me.txMesesDir.Size = New System.Drawing.Size(25, 20)
        Me.txMesesDir.TabIndex = 2
        '
        'chkLimPA
        '
        Me.chkLimPA.BackColor = System.Drawing.SystemColors.Control
        Me.chkLimPA.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkLimPA.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkLimPA.Location = New System.Drawing.Point(4, 62)
        Me.chkLimPA.Name = "chkLimPA"
        Me.chkLimPA.Size = New System.Drawing.Size(379, 16)
        Me.chkLimPA.TabIndex = 18
        Me.chkLimPA.Text = "Aplica a mesma regra para os períodos aquisitivos seguintes ao primeiro."
        Me.ToolTip1.SetToolTip(Me.chkLimPA, "Os períodos aquisitivos posteriores ao primeiro somente são impressos se o direit" & _
                "o atingir o número de meses especificado.")
        Me.chkLimPA.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.Appearance = VBLibrary.VB6AppearanceConstants.VB6Flat
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Window
        Me.Label1.BackStyle = VBLibrary.VB6BackStyleConstants.VB6Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(2, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(178, 13)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Número de meses de direito à férias:"
        '
        'Label2
        '
        Me.Label2.Appearance = VBLibrary.VB6AppearanceConstants.VB6Flat
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.BackStyle = VBLibrary.VB6BackStyleConstants.VB6Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Blue
        Me.Label2.Location = New System.Drawing.Point(4, 30)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(375, 30)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Informe o número de meses de direito à férias a partir do qual o colaborador deve" & _
            " ser relacionado."
        '
        'CRTBAR1
        '
        Me.CRTBAR1.Align = VBLibrary.VBRUN.AlignConstants.vbAlignTop
        Me.CRTBAR1.BackColor = System.Drawing.SystemColors.Control
        Me.CRTBAR1.Dock = System.Windows.Forms.DockStyle.Top
        Me.CRTBAR1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CRTBAR1.Location = New System.Drawing.Point(0, 41)
        Me.CRTBAR1.Name = "CRTBAR1"
        Me.CRTBAR1.Size = New System.Drawing.Size(406, 39)
        Me.CRTBAR1.TabIndex = 17
        '
        'frExpProgFerias
        '
        Me.frExpProgFerias.BackColor = System.Drawing.SystemColors.Control
        Me.frExpProgFerias.Controls.Add(Me.cmdExpProgFerias)
        Me.frExpProgFerias.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frExpProgFerias.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frExpProgFerias.Location = New System.Drawing.Point(222, 81)
        Me.frExpProgFerias.Name = "frExpProgFerias"
        Me.frExpProgFerias.Size = New System.Drawing.Size(173, 56)
        Me.frExpProgFerias.TabIndex = 21
        Me.frExpProgFerias.TabStop = False
        '
        'cmdExpProgFerias
        '
        Me.cmdExpProgFerias.BackColor = System.Drawing.SystemColors.Control
        Me.cmdExpProgFerias.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdExpProgFerias.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdExpProgFerias.Location = New System.Drawing.Point(8, 12)
        Me.cmdExpProgFerias.Name = "cmdExpProgFerias"
        Me.cmdExpProgFerias.Size = New System.Drawing.Size(157, 37)
        Me.cmdExpProgFerias.TabIndex = 23
        Me.cmdExpProgFerias.Text = "Rotina de Exportação da Programação de Férias"
        Me.cmdExpProgFerias.UseVisualStyleBackColor = False
        '
        'f76RelacaoProgFerias
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BorderStyle = VBLibrary.VBRUN.FormBorderStyleConstants.FixedSingle
        Me.ClientSize = New System.Drawing.Size(406, 553)
        Me.Controls.Add(Me.frExpProgFerias)
        Me.Controls.Add(Me.CRTBAR1)
        Me.Controls.Add(Me.Picture1)
        Me.Controls.Add(Me.Frame3)
        Me.Controls.Add(Me.SSTab1)
        Me.Controls.Add(Me.Frame4)
        Me.Controls.Add(Me.Frame9)
        Me.Controls.Add(Me.Frame1)
        Me.HelpContextID = 60203400
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(173, 97)
        Me.MaxButton = False
        Me.MDIChild = True
        Me.Name = "f76RelacaoProgFerias"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Programação Mensal de Férias"
        Me.Frame3.ResumeLayout(False)
        Me.Frame3.PerformLayout()
        CType(Me.SSTab1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SSTab1.ResumeLayout(False)
        Me.SSTab1_TabPage0.ResumeLayout(False)
        CType(Me.PL1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SSTab1_TabPage1.ResumeLayout(False)
        Me.SSTab1_TabPage2.ResumeLayout(False)
        Me.Frame4.ResumeLayout(False)
        Me.Frame4.PerformLayout()
        Me.Frame9.ResumeLayout(False)
        Me.Frame9.PerformLayout()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Picture1.ResumeLayout(False)
        Me.Picture1.PerformLayout()
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frExpProgFerias.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents Frame3 As VBLibrary.VB6Frame
    Public WithEvents txeCompet As VBLibrary.VB6MaskEdBox
    Public WithEvents Label6 As VBLibrary.VB6Label
    Public WithEvents SSTab1 As VBLibrary.VB6SSTab
    Public WithEvents SSTab1_TabPage0 As System.Windows.Forms.TabPage
    Public WithEvents cmdDesmTodos As VBLibrary.VB6CommandButton
    Public WithEvents cmdSelTodos As VBLibrary.VB6CommandButton
    Public WithEvents lstTpPes As VBLibrary.VB6CheckedListBox
    Public WithEvents SSTab1_TabPage1 As System.Windows.Forms.TabPage
    Public WithEvents lstFilial As VBLibrary.VB6CheckedListBox
    Public WithEvents cmdSelTodosFil As VBLibrary.VB6CommandButton
    Public WithEvents cmdDesmTodosFil As VBLibrary.VB6CommandButton
    Public WithEvents SSTab1_TabPage2 As System.Windows.Forms.TabPage
    Public WithEvents cmdDesmTodosLot As VBLibrary.VB6CommandButton
    Public WithEvents cmdSelTodosLot As VBLibrary.VB6CommandButton
    Public ChkHabilitado As VBLibrary.VB6ControlArray(Of VBLibrary.VB6CheckBox)
    Public WithEvents ChkHabilitado_000 As VBLibrary.VB6CheckBox
    Public WithEvents lstLotac As VBLibrary.VB6CheckedListBox
    Public Label4 As VBLibrary.VB6ControlArray(Of VBLibrary.VB6Label)
    Public WithEvents Frame4 As VBLibrary.VB6Frame
    Public WithEvents txDiasLimite As VBLibrary.VB6TextBox
    Public WithEvents Label3 As VBLibrary.VB6Label
    Public WithEvents Label4_000 As VBLibrary.VB6Label
    Public WithEvents Frame9 As VBLibrary.VB6Frame
    Public cmdPLst As VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)
    Public WithEvents cmdPLst_009 As VBLibrary.VB6CommandButton
    Public WithEvents txCodGRPS As VBLibrary.VB6TextBox
    Public WithEvents chkGpsEsp As VBLibrary.VB6CheckBox
    Public WithEvents lblGPS As VBLibrary.VB6Label
    Public WithEvents Picture1 As VBLibrary.VB6PictureBox
    Public WithEvents Label11 As VBLibrary.VB6Label
    Public WithEvents Label12 As VBLibrary.VB6Label
    Public WithEvents Frame1 As VBLibrary.VB6Frame
    Public WithEvents chkLimPA As VBLibrary.VB6CheckBox
    Public WithEvents txMesesDir As VBLibrary.VB6TextBox
    Public WithEvents Label2 As VBLibrary.VB6Label
    Public WithEvents Label1 As VBLibrary.VB6Label
    Public WithEvents PL1 As CRPLst80.PL
    Public WithEvents CRTBAR1 As CRToolBar80.CRTBAR
    Public WithEvents frExpProgFerias As VBLibrary.VB6Frame
    Public WithEvents cmdExpProgFerias As VBLibrary.VB6CommandButton
End Class
