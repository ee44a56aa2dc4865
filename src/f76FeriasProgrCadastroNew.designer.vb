<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f76FeriasProgrCadastroNew
    Inherits VBLibrary.VB6Form

    'Form overrides dispose to clean up the component list.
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f76FeriasProgrCadastroNew))
        Me.Frame3 = New VBLibrary.VB6Frame()
        Me.cmdBusca = New VBLibrary.VB6CommandButton()
        Me.Frame2 = New VBLibrary.VB6Frame()
        Me.cmdSelColetiva = New VBLibrary.VB6CommandButton()
        Me.Frame1 = New VBLibrary.VB6Frame()
        Me.cmdExclColet = New VBLibrary.VB6CommandButton()
        Me.txExclColet = New VBLibrary.VB6TextBox()
        Me.cmdPLst_003 = New VBLibrary.VB6CommandButton()
        Me.Label8 = New VBLibrary.VB6Label()
        Me.cmdPLst_002 = New VBLibrary.VB6CommandButton()
        Me.txIdProc = New VBLibrary.VB6TextBox()
        Me.Picture1 = New VBLibrary.VB6PictureBox()
        Me.Label15 = New VBLibrary.VB6Label()
        Me.Label16 = New VBLibrary.VB6Label()
        Me.txeDataCompet = New VBLibrary.VB6MaskEdBox()
        Me.cmdPLst_000 = New VBLibrary.VB6CommandButton()
        Me.txLotacao = New VBLibrary.VB6TextBox()
        Me.cbFilial = New VBLibrary.VB6ComboBox()
        Me.cbTpPes = New VBLibrary.VB6ComboBox()
        Me.TWPFer = New VBLibrary.VB6TreeView()
        Me.PL1 = New CRPLst80.PL()
        Me.CRTBAR1 = New CRToolBar80.CRTBAR()
        Me.CRMATR1 = New CRSelMat80.CRMATR()
        Me.Label7 = New VBLibrary.VB6Label()
        Me.Label6 = New VBLibrary.VB6Label()
        Me.Label4 = New VBLibrary.VB6Label()
        Me.lblLotacao = New VBLibrary.VB6Label()
        Me.Label3 = New VBLibrary.VB6Label()
        Me.Label2 = New VBLibrary.VB6Label()
        Me.Label1 = New VBLibrary.VB6Label()
        Me.Frame3.SuspendLayout
        Me.Frame2.SuspendLayout
        Me.Frame1.SuspendLayout
        CType(Me.Picture1,System.ComponentModel.ISupportInitialize).BeginInit
        Me.Picture1.SuspendLayout
        CType(Me.PL1,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.CRTBAR1,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.CRMATR1,System.ComponentModel.ISupportInitialize).BeginInit
        Me.SuspendLayout
        '
        'Frame3
        '
        Me.Frame3.BackColor = System.Drawing.SystemColors.Control
        Me.Frame3.Controls.Add(Me.cmdBusca)
        Me.Frame3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame3.Location = New System.Drawing.Point(396, 280)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.Size = New System.Drawing.Size(148, 42)
        Me.Frame3.TabIndex = 26
        Me.Frame3.TabStop = false
        '
        'cmdBusca
        '
        Me.cmdBusca.BackColor = System.Drawing.SystemColors.Control
        Me.cmdBusca.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.cmdBusca.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdBusca.Location = New System.Drawing.Point(10, 12)
        Me.cmdBusca.Name = "cmdBusca"
        Me.cmdBusca.Size = New System.Drawing.Size(133, 23)
        Me.cmdBusca.TabIndex = 27
        Me.cmdBusca.Text = "Busca Programação"
        Me.cmdBusca.UseVisualStyleBackColor = false
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me.cmdSelColetiva)
        Me.Frame2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(396, 364)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Size = New System.Drawing.Size(148, 46)
        Me.Frame2.TabIndex = 22
        Me.Frame2.TabStop = false
        '
        'cmdSelColetiva
        '
        Me.cmdSelColetiva.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSelColetiva.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.cmdSelColetiva.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSelColetiva.Location = New System.Drawing.Point(10, 15)
        Me.cmdSelColetiva.Name = "cmdSelColetiva"
        Me.cmdSelColetiva.Size = New System.Drawing.Size(133, 23)
        Me.cmdSelColetiva.TabIndex = 23
        Me.cmdSelColetiva.Text = "Seleção Coletiva"
        Me.cmdSelColetiva.UseVisualStyleBackColor = false
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.cmdExclColet)
        Me.Frame1.Controls.Add(Me.txExclColet)
        Me.Frame1.Controls.Add(Me.cmdPLst_003)
        Me.Frame1.Controls.Add(Me.Label8)
        Me.Frame1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(396, 444)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Size = New System.Drawing.Size(149, 90)
        Me.Frame1.TabIndex = 17
        Me.Frame1.TabStop = false
        Me.Frame1.Text = "Exclusão Coletiva"
        '
        'cmdExclColet
        '
        Me.cmdExclColet.BackColor = System.Drawing.SystemColors.Control
        Me.cmdExclColet.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.cmdExclColet.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdExclColet.Location = New System.Drawing.Point(10, 60)
        Me.cmdExclColet.Name = "cmdExclColet"
        Me.cmdExclColet.Size = New System.Drawing.Size(133, 23)
        Me.cmdExclColet.TabIndex = 20
        Me.cmdExclColet.Text = "Exclusão Coletiva"
        Me.cmdExclColet.UseVisualStyleBackColor = false
        '
        'txExclColet
        '
        Me.txExclColet.Enabled = false
        Me.txExclColet.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txExclColet.Location = New System.Drawing.Point(11, 32)
        Me.txExclColet.MaxLength = 10
        Me.txExclColet.Name = "txExclColet"
        Me.txExclColet.Size = New System.Drawing.Size(105, 20)
        Me.txExclColet.TabIndex = 19
        '
        'cmdPLst_003
        '
        Me.cmdPLst_003.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPLst_003.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.cmdPLst_003.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPLst_003.Location = New System.Drawing.Point(119, 31)
        Me.cmdPLst_003.Name = "cmdPLst_003"
        Me.cmdPLst_003.Picture = CType(resources.GetObject("cmdPLst_003.Picture"),System.Drawing.Image)
        Me.cmdPLst_003.Size = New System.Drawing.Size(24, 23)
        Me.cmdPLst_003.TabIndex = 18
        Me.cmdPLst_003.Text = "..."
        Me.cmdPLst_003.UseVisualStyleBackColor = false
        '
        'Label8
        '
        Me.Label8.AutoSize = true
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(8, 16)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(110, 13)
        Me.Label8.TabIndex = 21
        Me.Label8.Text = "Identificação Seleção"
        '
        'cmdPLst_002
        '
        Me.cmdPLst_002.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPLst_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.cmdPLst_002.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPLst_002.Location = New System.Drawing.Point(521, 103)
        Me.cmdPLst_002.Name = "cmdPLst_002"
        Me.cmdPLst_002.Picture = CType(resources.GetObject("cmdPLst_002.Picture"),System.Drawing.Image)
        Me.cmdPLst_002.Size = New System.Drawing.Size(24, 23)
        Me.cmdPLst_002.TabIndex = 15
        Me.cmdPLst_002.Text = "..."
        Me.cmdPLst_002.UseVisualStyleBackColor = false
        '
        'txIdProc
        '
        Me.txIdProc.Enabled = false
        Me.txIdProc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txIdProc.Location = New System.Drawing.Point(413, 104)
        Me.txIdProc.MaxLength = 10
        Me.txIdProc.Name = "txIdProc"
        Me.txIdProc.Size = New System.Drawing.Size(105, 20)
        Me.txIdProc.TabIndex = 14
        '
        'Picture1
        '
        Me.Picture1.BackColor = System.Drawing.SystemColors.Window
        Me.Picture1.BorderStyle = VBLibrary.VB6BorderStyleConstants.Solid
        Me.Picture1.Controls.Add(Me.Label15)
        Me.Picture1.Controls.Add(Me.Label16)
        Me.Picture1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Picture1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Picture1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Picture1.Location = New System.Drawing.Point(0, 0)
        Me.Picture1.Name = "Picture1"
        Me.Picture1.Size = New System.Drawing.Size(551, 49)
        Me.Picture1.TabIndex = 11
        '
        'Label15
        '
        Me.Label15.AutoSize = true
        Me.Label15.BackColor = System.Drawing.SystemColors.Control
        Me.Label15.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label15.Location = New System.Drawing.Point(12, 8)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(137, 13)
        Me.Label15.TabIndex = 13
        Me.Label15.Text = "Programação de Férias"
        '
        'Label16
        '
        Me.Label16.AutoSize = true
        Me.Label16.BackColor = System.Drawing.SystemColors.Control
        Me.Label16.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label16.Location = New System.Drawing.Point(36, 28)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(238, 13)
        Me.Label16.TabIndex = 12
        Me.Label16.Text = "Programação individual de férias regulamentares."
        '
        'txeDataCompet
        '
        Me.txeDataCompet.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskExcludeLiterals
        Me.txeDataCompet.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txeDataCompet.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txeDataCompet.HidePromptOnLeave = true
        Me.txeDataCompet.Location = New System.Drawing.Point(288, 104)
        Me.txeDataCompet.Mask = "####\/##"
        Me.txeDataCompet.Name = "txeDataCompet"
        Me.txeDataCompet.ResetOnPrompt = false
        Me.txeDataCompet.ResetOnSpace = false
        Me.txeDataCompet.Size = New System.Drawing.Size(69, 20)
        Me.txeDataCompet.TabIndex = 9
        Me.txeDataCompet.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        '
        'cmdPLst_000
        '
        Me.cmdPLst_000.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPLst_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.cmdPLst_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPLst_000.Location = New System.Drawing.Point(188, 159)
        Me.cmdPLst_000.Name = "cmdPLst_000"
        Me.cmdPLst_000.Picture = CType(resources.GetObject("cmdPLst_000.Picture"),System.Drawing.Image)
        Me.cmdPLst_000.Size = New System.Drawing.Size(24, 22)
        Me.cmdPLst_000.TabIndex = 7
        Me.cmdPLst_000.Text = "..."
        Me.cmdPLst_000.UseVisualStyleBackColor = false
        '
        'txLotacao
        '
        Me.txLotacao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txLotacao.Location = New System.Drawing.Point(68, 160)
        Me.txLotacao.MaxLength = 17
        Me.txLotacao.Name = "txLotacao"
        Me.txLotacao.Size = New System.Drawing.Size(117, 20)
        Me.txLotacao.TabIndex = 5
        '
        'cbFilial
        '
        Me.cbFilial.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbFilial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.cbFilial.Location = New System.Drawing.Point(40, 132)
        Me.cbFilial.Name = "cbFilial"
        Me.cbFilial.Size = New System.Drawing.Size(504, 21)
        Me.cbFilial.Style = VBLibrary.VBRUN.ComboBoxConstants.DropDownList
        Me.cbFilial.TabIndex = 2
        '
        'cbTpPes
        '
        Me.cbTpPes.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbTpPes.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.cbTpPes.Location = New System.Drawing.Point(8, 104)
        Me.cbTpPes.Name = "cbTpPes"
        Me.cbTpPes.Size = New System.Drawing.Size(223, 21)
        Me.cbTpPes.Style = VBLibrary.VBRUN.ComboBoxConstants.DropDownList
        Me.cbTpPes.TabIndex = 1
        '
        'TWPFer
        '
        Me.TWPFer.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.TWPFer.Indent = 38
        Me.TWPFer.LabelEdit = VBLibrary.MSComctlLib.LabelEditConstants.tvwAutomatic
        Me.TWPFer.Location = New System.Drawing.Point(8, 260)
        Me.TWPFer.Name = "TWPFer"
        Me.TWPFer.ShowRootLines = false
        Me.TWPFer.Size = New System.Drawing.Size(377, 310)
        Me.TWPFer.TabIndex = 0
        '
        'PL1
        '
        Me.PL1.BackColor = System.Drawing.SystemColors.Control
        Me.PL1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.PL1.InvisibleAtRuntime = true
        Me.PL1.KeyPreview = true
        Me.PL1.Location = New System.Drawing.Point(252, 96)
        Me.PL1.Name = "PL1"
        Me.PL1.Size = New System.Drawing.Size(22, 22)
        Me.PL1.TabIndex = 27
        '
        'CRTBAR1
        '
        Me.CRTBAR1.Align = VBLibrary.VBRUN.AlignConstants.vbAlignTop
        Me.CRTBAR1.BackColor = System.Drawing.SystemColors.Control
        Me.CRTBAR1.Dock = System.Windows.Forms.DockStyle.Top
        Me.CRTBAR1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.CRTBAR1.Location = New System.Drawing.Point(0, 49)
        Me.CRTBAR1.Name = "CRTBAR1"
        Me.CRTBAR1.Size = New System.Drawing.Size(551, 39)
        Me.CRTBAR1.TabIndex = 25
        '
        'CRMATR1
        '
        Me.CRMATR1.BackColor = System.Drawing.SystemColors.Control
        Me.CRMATR1.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.CRMATR1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.CRMATR1.Location = New System.Drawing.Point(3, 180)
        Me.CRMATR1.MaximumSize = New System.Drawing.Size(694, 98)
        Me.CRMATR1.MinimumSize = New System.Drawing.Size(414, 76)
        Me.CRMATR1.Name = "CRMATR1"
        Me.CRMATR1.ScaleMode = VBLibrary.VBRUN.ScaleModeConstants.vbPixels
        Me.CRMATR1.Size = New System.Drawing.Size(542, 76)
        Me.CRMATR1.TabIndex = 28
        '
        'Label7
        '
        Me.Label7.AutoSize = true
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Blue
        Me.Label7.Location = New System.Drawing.Point(8, 573)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(436, 13)
        Me.Label7.TabIndex = 24
        Me.Label7.Text = "A exclusão coletiva eliminará todas as programações da competência havidas na em"& _ 
    "presa."
        '
        'Label6
        '
        Me.Label6.AutoSize = true
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(410, 88)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(110, 13)
        Me.Label6.TabIndex = 16
        Me.Label6.Text = "Identificação Seleção"
        '
        'Label4
        '
        Me.Label4.AutoSize = true
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(285, 88)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(69, 13)
        Me.Label4.TabIndex = 10
        Me.Label4.Text = "Competência"
        '
        'lblLotacao
        '
        Me.lblLotacao.BackColor = System.Drawing.SystemColors.Control
        Me.lblLotacao.BorderStyle = VBLibrary.VB6BorderStyleConstants.Solid
        Me.lblLotacao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.lblLotacao.ForeColor = System.Drawing.Color.Blue
        Me.lblLotacao.Location = New System.Drawing.Point(215, 160)
        Me.lblLotacao.Name = "lblLotacao"
        Me.lblLotacao.Size = New System.Drawing.Size(329, 19)
        Me.lblLotacao.TabIndex = 8
        Me.lblLotacao.Text = "Lotacao"
        '
        'Label3
        '
        Me.Label3.AutoSize = true
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(19, 163)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(46, 13)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "Lotação"
        '
        'Label2
        '
        Me.Label2.AutoSize = true
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(4, 88)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(81, 13)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Tipo de Pessoa"
        '
        'Label1
        '
        Me.Label1.AutoSize = true
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(9, 135)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(27, 13)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Filial"
        '
        'f76FeriasProgrCadastroNew
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoSize = true
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BorderStyle = VBLibrary.VBRUN.FormBorderStyleConstants.FixedSingle
        Me.ClientSize = New System.Drawing.Size(551, 590)
        Me.Controls.Add(Me.CRTBAR1)
        Me.Controls.Add(Me.Picture1)
        Me.Controls.Add(Me.Frame3)
        Me.Controls.Add(Me.Frame2)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.cmdPLst_002)
        Me.Controls.Add(Me.txIdProc)
        Me.Controls.Add(Me.txeDataCompet)
        Me.Controls.Add(Me.cmdPLst_000)
        Me.Controls.Add(Me.txLotacao)
        Me.Controls.Add(Me.cbFilial)
        Me.Controls.Add(Me.cbTpPes)
        Me.Controls.Add(Me.TWPFer)
        Me.Controls.Add(Me.PL1)
        Me.Controls.Add(Me.CRMATR1)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.lblLotacao)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.HelpContextID = 60203200
        Me.Icon = CType(resources.GetObject("$this.Icon"),System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(0, -3)
        Me.MaxButton = false
        Me.MDIChild = true
        Me.Name = "f76FeriasProgrCadastroNew"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Férias"
        Me.Frame3.ResumeLayout(false)
        Me.Frame2.ResumeLayout(false)
        Me.Frame1.ResumeLayout(false)
        Me.Frame1.PerformLayout
        CType(Me.Picture1,System.ComponentModel.ISupportInitialize).EndInit
        Me.Picture1.ResumeLayout(false)
        Me.Picture1.PerformLayout
        CType(Me.PL1,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.CRTBAR1,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.CRMATR1,System.ComponentModel.ISupportInitialize).EndInit
        Me.ResumeLayout(false)
        Me.PerformLayout

End Sub
    Public cmdPLst As VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)
    Public WithEvents Frame3 As VBLibrary.VB6Frame
    Public WithEvents cmdBusca As VBLibrary.VB6CommandButton
    Public WithEvents Frame2 As VBLibrary.VB6Frame
    Public WithEvents cmdSelColetiva As VBLibrary.VB6CommandButton
    Public WithEvents Frame1 As VBLibrary.VB6Frame
    Public WithEvents cmdExclColet As VBLibrary.VB6CommandButton
    Public WithEvents txExclColet As VBLibrary.VB6TextBox
    Public WithEvents cmdPLst_003 As VBLibrary.VB6CommandButton
    Public WithEvents Label8 As VBLibrary.VB6Label
    Public WithEvents cmdPLst_002 As VBLibrary.VB6CommandButton
    Public WithEvents txIdProc As VBLibrary.VB6TextBox
    Public WithEvents Picture1 As VBLibrary.VB6PictureBox
    Public WithEvents Label15 As VBLibrary.VB6Label
    Public WithEvents Label16 As VBLibrary.VB6Label
    Public WithEvents txeDataCompet As VBLibrary.VB6MaskEdBox
    Public WithEvents cmdPLst_000 As VBLibrary.VB6CommandButton
    Public WithEvents txLotacao As VBLibrary.VB6TextBox
    Public WithEvents cbFilial As VBLibrary.VB6ComboBox
    Public WithEvents cbTpPes As VBLibrary.VB6ComboBox
    Public WithEvents TWPFer As VBLibrary.VB6TreeView
    Public WithEvents PL1 As CRPLst80.PL
    Public WithEvents CRTBAR1 As CRToolBar80.CRTBAR
    Public WithEvents CRMATR1 As CRSelMat80.CRMATR
    Public WithEvents Label7 As VBLibrary.VB6Label
    Public WithEvents Label6 As VBLibrary.VB6Label
    Public WithEvents Label4 As VBLibrary.VB6Label
    Public WithEvents lblLotacao As VBLibrary.VB6Label
    Public WithEvents Label3 As VBLibrary.VB6Label
    Public WithEvents Label2 As VBLibrary.VB6Label
    Public WithEvents Label1 As VBLibrary.VB6Label
End Class
