<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f76RubricaImp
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

    Public WithEvents PL1 As CRPLst80.PL
    Public WithEvents Frame3 As VBLibrary.VB6Frame
    Public WithEvents Label10 As VBLibrary.VB6Label
    Public WithEvents Label8 As VBLibrary.VB6Label
    Public WithEvents Label7 As VBLibrary.VB6Label
    Public WithEvents Label6 As VBLibrary.VB6Label
    Public WithEvents Label5 As VBLibrary.VB6Label
    Public WithEvents Label4 As VBLibrary.VB6Label
    Public WithEvents Label3 As VBLibrary.VB6Label
    Public WithEvents Label2 As VBLibrary.VB6Label
    Public WithEvents Label9 As VBLibrary.VB6Label
    Public WithEvents Picture1 As VBLibrary.VB6PictureBox
    Public WithEvents Label11 As VBLibrary.VB6Label
    Public WithEvents Label12 As VBLibrary.VB6Label
    Public WithEvents Frame2 As VBLibrary.VB6Frame
    Public WithEvents cmdPLst_001 As VBLibrary.VB6CommandButton
    Public WithEvents txDenomGrupoES As VBLibrary.VB6TextBox
    Public WithEvents opRel_006 As VBLibrary.VB6OptionButton
    Public WithEvents txDenomGrupo As VBLibrary.VB6TextBox
    Public WithEvents cmdPLst_000 As VBLibrary.VB6CommandButton
    Public WithEvents opRel_005 As VBLibrary.VB6OptionButton
    Public WithEvents opRel_004 As VBLibrary.VB6OptionButton
    Public WithEvents opRel_003 As VBLibrary.VB6OptionButton
    Public WithEvents opRel_002 As VBLibrary.VB6OptionButton
    Public WithEvents opRel_001 As VBLibrary.VB6OptionButton
    Public WithEvents opRel_000 As VBLibrary.VB6OptionButton
    Public WithEvents Label13 As VBLibrary.VB6Label
    Public WithEvents Label1 As VBLibrary.VB6Label
    Public WithEvents Frame1 As VBLibrary.VB6Frame
    Public WithEvents optOpc_001 As VBLibrary.VB6OptionButton
    Public WithEvents optOpc_000 As VBLibrary.VB6OptionButton
    Public WithEvents CRTBAR1 As CRToolBar80.CRTBAR
    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f76RubricaImp))
        Me.PL1 = New CRPLst80.PL()
        Me.Frame3 = New VBLibrary.VB6Frame()
        Me.Label10 = New VBLibrary.VB6Label()
        Me.Label8 = New VBLibrary.VB6Label()
        Me.Label7 = New VBLibrary.VB6Label()
        Me.Label6 = New VBLibrary.VB6Label()
        Me.Label5 = New VBLibrary.VB6Label()
        Me.Label4 = New VBLibrary.VB6Label()
        Me.Label3 = New VBLibrary.VB6Label()
        Me.Label2 = New VBLibrary.VB6Label()
        Me.Label9 = New VBLibrary.VB6Label()
        Me.Picture1 = New VBLibrary.VB6PictureBox()
        Me.Label11 = New VBLibrary.VB6Label()
        Me.Label12 = New VBLibrary.VB6Label()
        Me.Frame2 = New VBLibrary.VB6Frame()
        Me.cmdPLst_001 = New VBLibrary.VB6CommandButton()
        Me.txDenomGrupoES = New VBLibrary.VB6TextBox()
        Me.opRel_006 = New VBLibrary.VB6OptionButton()
        Me.txDenomGrupo = New VBLibrary.VB6TextBox()
        Me.cmdPLst_000 = New VBLibrary.VB6CommandButton()
        Me.opRel_005 = New VBLibrary.VB6OptionButton()
        Me.opRel_004 = New VBLibrary.VB6OptionButton()
        Me.opRel_003 = New VBLibrary.VB6OptionButton()
        Me.opRel_002 = New VBLibrary.VB6OptionButton()
        Me.opRel_001 = New VBLibrary.VB6OptionButton()
        Me.opRel_000 = New VBLibrary.VB6OptionButton()
        Me.Label13 = New VBLibrary.VB6Label()
        Me.Label1 = New VBLibrary.VB6Label()
        Me.Frame1 = New VBLibrary.VB6Frame()
        Me.optOpc_001 = New VBLibrary.VB6OptionButton()
        Me.optOpc_000 = New VBLibrary.VB6OptionButton()
        Me.CRTBAR1 = New CRToolBar80.CRTBAR()
        CType(Me.PL1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame3.SuspendLayout()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Picture1.SuspendLayout()
        Me.Frame2.SuspendLayout()
        Me.Frame1.SuspendLayout()
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PL1
        '
        Me.PL1.BackColor = System.Drawing.SystemColors.Control
        Me.PL1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PL1.InvisibleAtRuntime = True
        Me.PL1.KeyPreview = True
        Me.PL1.Location = New System.Drawing.Point(300, 128)
        Me.PL1.Name = "PL1"
        Me.PL1.Size = New System.Drawing.Size(22, 22)
        Me.PL1.TabIndex = 0
        '
        'Frame3
        '
        Me.Frame3.BackColor = System.Drawing.SystemColors.Control
        Me.Frame3.Controls.Add(Me.Label10)
        Me.Frame3.Controls.Add(Me.Label8)
        Me.Frame3.Controls.Add(Me.Label7)
        Me.Frame3.Controls.Add(Me.Label6)
        Me.Frame3.Controls.Add(Me.Label5)
        Me.Frame3.Controls.Add(Me.Label4)
        Me.Frame3.Controls.Add(Me.Label3)
        Me.Frame3.Controls.Add(Me.Label2)
        Me.Frame3.Controls.Add(Me.Label9)
        Me.Frame3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame3.Location = New System.Drawing.Point(8, 328)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.Size = New System.Drawing.Size(305, 201)
        Me.Frame3.TabIndex = 15
        Me.Frame3.TabStop = False
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.SystemColors.Control
        Me.Label10.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Blue
        Me.Label10.Location = New System.Drawing.Point(13, 152)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(288, 46)
        Me.Label10.TabIndex = 25
        Me.Label10.Text = "Além dos subgrupos acima vinculados à incidências específicas, podem ser utilizad" & _
    "os os subgrupos de 8 a 15 para necessidades próprias."
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(16, 136)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(120, 13)
        Me.Label8.TabIndex = 24
        Me.Label8.Text = "7 - FGTS  (Rubrica 803)"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(16, 120)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(177, 13)
        Me.Label7.TabIndex = 23
        Me.Label7.Text = "6 - IRRF Part. Lucros  (Rubrica nnn)"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(16, 104)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(171, 13)
        Me.Label6.TabIndex = 22
        Me.Label6.Text = "5 - IRRF 13º Salário  (Rubrica 806)"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(16, 88)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(148, 13)
        Me.Label5.TabIndex = 21
        Me.Label5.Text = "4 - IRRF Férias  (Rubrica 805)"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(16, 72)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(152, 13)
        Me.Label4.TabIndex = 20
        Me.Label4.Text = "3 - IRRF Salário  (Rubrica 802)"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(16, 56)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(171, 13)
        Me.Label3.TabIndex = 19
        Me.Label3.Text = "2 - INSS 13º Salário  (Rubrica 807)"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(16, 40)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(178, 13)
        Me.Label2.TabIndex = 18
        Me.Label2.Text = "1 - INSS Salário (Rubricas 801, 821)"
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.SystemColors.Control
        Me.Label9.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(4, 9)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(297, 28)
        Me.Label9.TabIndex = 16
        Me.Label9.Text = "O grupo de rubricas da opção Incidências Legais deve obedecer à seguinte estrutur" & _
    "ação de subgrupos:"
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
        Me.Picture1.Size = New System.Drawing.Size(321, 49)
        Me.Picture1.TabIndex = 9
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
        Me.Label11.TabIndex = 11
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
        Me.Label12.Size = New System.Drawing.Size(169, 13)
        Me.Label12.TabIndex = 10
        Me.Label12.Text = "Emissão do Cadastro de Rubricas."
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me.cmdPLst_001)
        Me.Frame2.Controls.Add(Me.txDenomGrupoES)
        Me.Frame2.Controls.Add(Me.opRel_006)
        Me.Frame2.Controls.Add(Me.txDenomGrupo)
        Me.Frame2.Controls.Add(Me.cmdPLst_000)
        Me.Frame2.Controls.Add(Me.opRel_005)
        Me.Frame2.Controls.Add(Me.opRel_004)
        Me.Frame2.Controls.Add(Me.opRel_003)
        Me.Frame2.Controls.Add(Me.opRel_002)
        Me.Frame2.Controls.Add(Me.opRel_001)
        Me.Frame2.Controls.Add(Me.opRel_000)
        Me.Frame2.Controls.Add(Me.Label13)
        Me.Frame2.Controls.Add(Me.Label1)
        Me.Frame2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(8, 87)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Size = New System.Drawing.Size(305, 201)
        Me.Frame2.TabIndex = 3
        Me.Frame2.TabStop = False
        Me.Frame2.Text = "Relatório"
        '
        'cmdPLst_001
        '
        Me.cmdPLst_001.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPLst_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPLst_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPLst_001.Location = New System.Drawing.Point(270, 175)
        Me.cmdPLst_001.Name = "cmdPLst_001"
        Me.cmdPLst_001.Picture = CType(resources.GetObject("cmdPLst_001.Picture"), System.Drawing.Image)
        Me.cmdPLst_001.Size = New System.Drawing.Size(24, 22)
        Me.cmdPLst_001.TabIndex = 29
        Me.cmdPLst_001.Text = "..."
        Me.cmdPLst_001.UseVisualStyleBackColor = False
        '
        'txDenomGrupoES
        '
        Me.txDenomGrupoES.Enabled = False
        Me.txDenomGrupoES.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txDenomGrupoES.Location = New System.Drawing.Point(32, 176)
        Me.txDenomGrupoES.MaxLength = 30
        Me.txDenomGrupoES.Name = "txDenomGrupoES"
        Me.txDenomGrupoES.Size = New System.Drawing.Size(235, 20)
        Me.txDenomGrupoES.TabIndex = 28
        Me.txDenomGrupoES.TabStop = False
        Me.txDenomGrupoES.Text = " "
        '
        'opRel_006
        '
        Me.opRel_006.BackColor = System.Drawing.SystemColors.Control
        Me.opRel_006.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opRel_006.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opRel_006.Location = New System.Drawing.Point(16, 158)
        Me.opRel_006.Name = "opRel_006"
        Me.opRel_006.Size = New System.Drawing.Size(117, 16)
        Me.opRel_006.TabIndex = 27
        Me.opRel_006.TabStop = True
        Me.opRel_006.Text = "Incidências eSocial"
        Me.opRel_006.UseVisualStyleBackColor = False
        '
        'txDenomGrupo
        '
        Me.txDenomGrupo.Enabled = False
        Me.txDenomGrupo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txDenomGrupo.Location = New System.Drawing.Point(32, 136)
        Me.txDenomGrupo.MaxLength = 30
        Me.txDenomGrupo.Name = "txDenomGrupo"
        Me.txDenomGrupo.Size = New System.Drawing.Size(235, 20)
        Me.txDenomGrupo.TabIndex = 14
        Me.txDenomGrupo.TabStop = False
        Me.txDenomGrupo.Text = " "
        '
        'cmdPLst_000
        '
        Me.cmdPLst_000.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPLst_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPLst_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPLst_000.Location = New System.Drawing.Point(270, 135)
        Me.cmdPLst_000.Name = "cmdPLst_000"
        Me.cmdPLst_000.Picture = CType(resources.GetObject("cmdPLst_000.Picture"), System.Drawing.Image)
        Me.cmdPLst_000.Size = New System.Drawing.Size(24, 22)
        Me.cmdPLst_000.TabIndex = 13
        Me.cmdPLst_000.Text = "..."
        Me.cmdPLst_000.UseVisualStyleBackColor = False
        '
        'opRel_005
        '
        Me.opRel_005.BackColor = System.Drawing.SystemColors.Control
        Me.opRel_005.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opRel_005.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opRel_005.Location = New System.Drawing.Point(16, 118)
        Me.opRel_005.Name = "opRel_005"
        Me.opRel_005.Size = New System.Drawing.Size(115, 16)
        Me.opRel_005.TabIndex = 12
        Me.opRel_005.TabStop = True
        Me.opRel_005.Text = "Incidências"
        Me.opRel_005.UseVisualStyleBackColor = False
        '
        'opRel_004
        '
        Me.opRel_004.BackColor = System.Drawing.SystemColors.Control
        Me.opRel_004.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opRel_004.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opRel_004.Location = New System.Drawing.Point(16, 98)
        Me.opRel_004.Name = "opRel_004"
        Me.opRel_004.Size = New System.Drawing.Size(233, 16)
        Me.opRel_004.TabIndex = 8
        Me.opRel_004.TabStop = True
        Me.opRel_004.Text = "Cadastro de Rubricas Reduzido"
        Me.opRel_004.UseVisualStyleBackColor = False
        '
        'opRel_003
        '
        Me.opRel_003.BackColor = System.Drawing.SystemColors.Control
        Me.opRel_003.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opRel_003.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opRel_003.Location = New System.Drawing.Point(16, 78)
        Me.opRel_003.Name = "opRel_003"
        Me.opRel_003.Size = New System.Drawing.Size(233, 16)
        Me.opRel_003.TabIndex = 7
        Me.opRel_003.TabStop = True
        Me.opRel_003.Text = "Vinculação de Rubricas com Folhas"
        Me.opRel_003.UseVisualStyleBackColor = False
        '
        'opRel_002
        '
        Me.opRel_002.BackColor = System.Drawing.SystemColors.Control
        Me.opRel_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opRel_002.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opRel_002.Location = New System.Drawing.Point(16, 59)
        Me.opRel_002.Name = "opRel_002"
        Me.opRel_002.Size = New System.Drawing.Size(157, 16)
        Me.opRel_002.TabIndex = 6
        Me.opRel_002.TabStop = True
        Me.opRel_002.Text = "Bases de Incidência"
        Me.opRel_002.UseVisualStyleBackColor = False
        '
        'opRel_001
        '
        Me.opRel_001.BackColor = System.Drawing.SystemColors.Control
        Me.opRel_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opRel_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opRel_001.Location = New System.Drawing.Point(16, 40)
        Me.opRel_001.Name = "opRel_001"
        Me.opRel_001.Size = New System.Drawing.Size(181, 16)
        Me.opRel_001.TabIndex = 5
        Me.opRel_001.TabStop = True
        Me.opRel_001.Text = "Incidências das Rubricas"
        Me.opRel_001.UseVisualStyleBackColor = False
        '
        'opRel_000
        '
        Me.opRel_000.BackColor = System.Drawing.SystemColors.Control
        Me.opRel_000.Checked = True
        Me.opRel_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opRel_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opRel_000.Location = New System.Drawing.Point(16, 20)
        Me.opRel_000.Name = "opRel_000"
        Me.opRel_000.Size = New System.Drawing.Size(165, 16)
        Me.opRel_000.TabIndex = 4
        Me.opRel_000.TabStop = True
        Me.opRel_000.Text = "Cadastro de Rubricas"
        Me.opRel_000.UseVisualStyleBackColor = False
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.SystemColors.Control
        Me.Label13.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Blue
        Me.Label13.Location = New System.Drawing.Point(136, 160)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(147, 13)
        Me.Label13.TabIndex = 30
        Me.Label13.Text = "(Grupo de rubricas inc. legais)"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Blue
        Me.Label1.Location = New System.Drawing.Point(136, 120)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(154, 13)
        Me.Label1.TabIndex = 17
        Me.Label1.Text = "(Selecione o grupo de rubricas)"
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.optOpc_001)
        Me.Frame1.Controls.Add(Me.optOpc_000)
        Me.Frame1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(8, 288)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Size = New System.Drawing.Size(305, 37)
        Me.Frame1.TabIndex = 0
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "Opções"
        '
        'optOpc_001
        '
        Me.optOpc_001.BackColor = System.Drawing.SystemColors.Control
        Me.optOpc_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optOpc_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optOpc_001.Location = New System.Drawing.Point(144, 16)
        Me.optOpc_001.Name = "optOpc_001"
        Me.optOpc_001.Size = New System.Drawing.Size(142, 17)
        Me.optOpc_001.TabIndex = 2
        Me.optOpc_001.TabStop = True
        Me.optOpc_001.Text = "Rubrica Corrente"
        Me.optOpc_001.UseVisualStyleBackColor = False
        '
        'optOpc_000
        '
        Me.optOpc_000.BackColor = System.Drawing.SystemColors.Control
        Me.optOpc_000.Checked = True
        Me.optOpc_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optOpc_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optOpc_000.Location = New System.Drawing.Point(32, 16)
        Me.optOpc_000.Name = "optOpc_000"
        Me.optOpc_000.Size = New System.Drawing.Size(70, 17)
        Me.optOpc_000.TabIndex = 1
        Me.optOpc_000.TabStop = True
        Me.optOpc_000.Text = "Geral"
        Me.optOpc_000.UseVisualStyleBackColor = False
        '
        'CRTBAR1
        '
        Me.CRTBAR1.Align = CType(1, VBLibrary.VBRUN.AlignConstants)
        Me.CRTBAR1.BackColor = System.Drawing.SystemColors.Control
        Me.CRTBAR1.Dock = System.Windows.Forms.DockStyle.Top
        Me.CRTBAR1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CRTBAR1.Location = New System.Drawing.Point(0, 49)
        Me.CRTBAR1.Name = "CRTBAR1"
        Me.CRTBAR1.Size = New System.Drawing.Size(321, 39)
        Me.CRTBAR1.TabIndex = 26
        '
        'f76RubricaImp
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BorderStyle = CType(1, VBLibrary.VBRUN.FormBorderStyleConstants)
        Me.ClientSize = New System.Drawing.Size(321, 537)
        Me.Controls.Add(Me.CRTBAR1)
        Me.Controls.Add(Me.Picture1)
        Me.Controls.Add(Me.PL1)
        Me.Controls.Add(Me.Frame3)
        Me.Controls.Add(Me.Frame2)
        Me.Controls.Add(Me.Frame1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(154, 70)
        Me.MaxButton = False
        Me.MDIChild = True
        Me.MinButton = False
        Me.MinimizeBox = False
        Me.Name = "f76RubricaImp"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Cadastro de Rubricas"
        CType(Me.PL1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame3.ResumeLayout(False)
        Me.Frame3.PerformLayout()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Picture1.ResumeLayout(False)
        Me.Picture1.PerformLayout()
        Me.Frame2.ResumeLayout(False)
        Me.Frame2.PerformLayout()
        Me.Frame1.ResumeLayout(False)
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
