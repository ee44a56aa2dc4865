<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f77BancoHoras

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        InitializeComponents()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub InitializeComponents()
        Me.ObjectIsInitializing = True
        InitializeComponent()
        cmdPLst = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)(New VBLibrary.VB6CommandButton() {cmdPLst_002, cmdPLst_001})
        optQbr = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {optQbr_002, optQbr_001, optQbr_000})
        fraDados = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6Frame)(New VBLibrary.VB6Frame() {fraDados_000})
        optOrdem = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {optOrdem_000, optOrdem_001})
        chkHabilitado = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6CheckBox)(New VBLibrary.VB6CheckBox() {chkHabilitado_000})
        txtCodGrupo = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6TextBox)(New VBLibrary.VB6TextBox() {txtCodGrupo_001})
        lblGrupo = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6Label)(New VBLibrary.VB6Label() {lblGrupo_001})
        lblDenominacaoGrupo = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6Label)(New VBLibrary.VB6Label() {lblDenominacaoGrupo_001})
        lstDados = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6CheckedListBox)(New VBLibrary.VB6CheckedListBox() {lstDados_000})
        cmdTodDes = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)(New VBLibrary.VB6CommandButton() {cmdTodDes_000})
        cmdTodSel = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)(New VBLibrary.VB6CommandButton() {cmdTodSel_000})
        lblDados = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6Label)(New VBLibrary.VB6Label() {lblDados_000})
        Me.ObjectIsInitializing = False
    End Sub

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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f77BancoHoras))
        Me.Frame1 = New VBLibrary.VB6Frame
        Me.chkGeraRef = New VBLibrary.VB6CheckBox
        Me.Frame3 = New VBLibrary.VB6Frame
        Me.cmdPLst_002 = New VBLibrary.VB6CommandButton
        Me.txSubDvLot = New VBLibrary.VB6TextBox
        Me.chkSubDivisao = New VBLibrary.VB6CheckBox
        Me.chkAgrupLotac = New VBLibrary.VB6CheckBox
        Me.chkPaginaNova = New VBLibrary.VB6CheckBox
        Me.Picture1 = New VBLibrary.VB6PictureBox
        Me.Label16 = New VBLibrary.VB6Label
        Me.Label17 = New VBLibrary.VB6Label
        Me.CRTBAR1 = New CRToolBar80.CRTBAR
        Me.fraOptQbr = New VBLibrary.VB6Frame
        Me.optQbr_002 = New VBLibrary.VB6OptionButton
        Me.optQbr_001 = New VBLibrary.VB6OptionButton
        Me.optQbr_000 = New VBLibrary.VB6OptionButton
        Me.fraDados_000 = New VBLibrary.VB6Frame
        Me.fraOrdemEmissao = New VBLibrary.VB6Frame
        Me.optOrdem_000 = New VBLibrary.VB6OptionButton
        Me.optOrdem_001 = New VBLibrary.VB6OptionButton
        Me.PL1 = New CRPLst80.PL
        Me.chkHabilitado_000 = New VBLibrary.VB6CheckBox
        Me.fraGrupoRubrica = New VBLibrary.VB6Frame
        Me.cmdPLst_001 = New VBLibrary.VB6CommandButton
        Me.txtCodGrupo_001 = New VBLibrary.VB6TextBox
        Me.lblGrupo_001 = New VBLibrary.VB6Label
        Me.lblDenominacaoGrupo_001 = New VBLibrary.VB6Label
        Me.lstDados_000 = New VBLibrary.VB6CheckedListBox
        Me.cmdTodDes_000 = New VBLibrary.VB6CommandButton
        Me.cmdTodSel_000 = New VBLibrary.VB6CommandButton
        Me.picOk = New VBLibrary.VB6PictureBox
        Me.msfFolha = New VBLibrary.VB6MSFlexGrid
        Me.mskCompetencia = New VBLibrary.VB6MaskEdBox
        Me.lblTexto = New VBLibrary.VB6Label
        Me.lblDados_000 = New VBLibrary.VB6Label
        Me.TabStrip1 = New VBLibrary.VB6TabStrip
        Me.TabStrip1_TabPage1 = New System.Windows.Forms.TabPage
        Me.Frame1.SuspendLayout()
        Me.Frame3.SuspendLayout()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Picture1.SuspendLayout()
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraOptQbr.SuspendLayout()
        Me.fraDados_000.SuspendLayout()
        Me.fraOrdemEmissao.SuspendLayout()
        CType(Me.PL1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraGrupoRubrica.SuspendLayout()
        CType(Me.picOk, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.msfFolha, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TabStrip1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.chkGeraRef)
        Me.Frame1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(144, 432)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Size = New System.Drawing.Size(203, 79)
        Me.Frame1.TabIndex = 33
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "Opção de Geração"
        '
        'chkGeraRef
        '
        Me.chkGeraRef.BackColor = System.Drawing.SystemColors.Control
        Me.chkGeraRef.Checked = True
        Me.chkGeraRef.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkGeraRef.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkGeraRef.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkGeraRef.Location = New System.Drawing.Point(16, 24)
        Me.chkGeraRef.Name = "chkGeraRef"
        Me.chkGeraRef.Size = New System.Drawing.Size(176, 37)
        Me.chkGeraRef.TabIndex = 34
        Me.chkGeraRef.Text = "Gera a apuração da 4ª coluna com base na referência."
        Me.chkGeraRef.UseVisualStyleBackColor = False
        '
        'Frame3
        '
        Me.Frame3.BackColor = System.Drawing.SystemColors.Control
        Me.Frame3.Controls.Add(Me.cmdPLst_002)
        Me.Frame3.Controls.Add(Me.txSubDvLot)
        Me.Frame3.Controls.Add(Me.chkSubDivisao)
        Me.Frame3.Controls.Add(Me.chkAgrupLotac)
        Me.Frame3.Controls.Add(Me.chkPaginaNova)
        Me.Frame3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame3.Location = New System.Drawing.Point(358, 432)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.Size = New System.Drawing.Size(317, 79)
        Me.Frame3.TabIndex = 27
        Me.Frame3.TabStop = False
        Me.Frame3.Text = "Opções para Lotação"
        '
        'cmdPLst_002
        '
        Me.cmdPLst_002.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPLst_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPLst_002.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPLst_002.Location = New System.Drawing.Point(287, 16)
        Me.cmdPLst_002.Name = "cmdPLst_002"
        Me.cmdPLst_002.Picture = CType(resources.GetObject("cmdPLst_002.Picture"), System.Drawing.Image)
        Me.cmdPLst_002.Size = New System.Drawing.Size(24, 22)
        Me.cmdPLst_002.TabIndex = 32
        Me.cmdPLst_002.Text = "..."
        Me.cmdPLst_002.UseVisualStyleBackColor = False
        '
        'txSubDvLot
        '
        Me.txSubDvLot.Enabled = False
        Me.txSubDvLot.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txSubDvLot.Location = New System.Drawing.Point(90, 17)
        Me.txSubDvLot.Name = "txSubDvLot"
        Me.txSubDvLot.Size = New System.Drawing.Size(193, 20)
        Me.txSubDvLot.TabIndex = 31
        '
        'chkSubDivisao
        '
        Me.chkSubDivisao.BackColor = System.Drawing.SystemColors.Control
        Me.chkSubDivisao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSubDivisao.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkSubDivisao.Location = New System.Drawing.Point(5, 20)
        Me.chkSubDivisao.Name = "chkSubDivisao"
        Me.chkSubDivisao.Size = New System.Drawing.Size(83, 17)
        Me.chkSubDivisao.TabIndex = 30
        Me.chkSubDivisao.Text = "Sub-divisão"
        Me.chkSubDivisao.UseVisualStyleBackColor = False
        '
        'chkAgrupLotac
        '
        Me.chkAgrupLotac.BackColor = System.Drawing.SystemColors.Control
        Me.chkAgrupLotac.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAgrupLotac.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkAgrupLotac.Location = New System.Drawing.Point(5, 40)
        Me.chkAgrupLotac.Name = "chkAgrupLotac"
        Me.chkAgrupLotac.Size = New System.Drawing.Size(287, 17)
        Me.chkAgrupLotac.TabIndex = 29
        Me.chkAgrupLotac.Text = "Agrupa lotações de mesmo código de filiais diferentes."
        Me.chkAgrupLotac.UseVisualStyleBackColor = False
        '
        'chkPaginaNova
        '
        Me.chkPaginaNova.BackColor = System.Drawing.SystemColors.Control
        Me.chkPaginaNova.Checked = True
        Me.chkPaginaNova.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkPaginaNova.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPaginaNova.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkPaginaNova.Location = New System.Drawing.Point(5, 60)
        Me.chkPaginaNova.Name = "chkPaginaNova"
        Me.chkPaginaNova.Size = New System.Drawing.Size(259, 17)
        Me.chkPaginaNova.TabIndex = 28
        Me.chkPaginaNova.Text = "Página nova a cada quebra."
        Me.chkPaginaNova.UseVisualStyleBackColor = False
        '
        'Picture1
        '
        Me.Picture1.BackColor = System.Drawing.SystemColors.Window
        Me.Picture1.BorderStyle = VBLibrary.VB6BorderStyleConstants.vbFixedSingle
        Me.Picture1.Controls.Add(Me.Label16)
        Me.Picture1.Controls.Add(Me.Label17)
        Me.Picture1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Picture1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Picture1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Picture1.Location = New System.Drawing.Point(0, 0)
        Me.Picture1.Name = "Picture1"
        Me.Picture1.Size = New System.Drawing.Size(686, 49)
        Me.Picture1.TabIndex = 20
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.SystemColors.Control
        Me.Label16.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label16.Location = New System.Drawing.Point(8, 4)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(98, 13)
        Me.Label16.TabIndex = 22
        Me.Label16.Text = "Banco de Horas"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.SystemColors.Control
        Me.Label17.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label17.Location = New System.Drawing.Point(20, 24)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(199, 13)
        Me.Label17.TabIndex = 21
        Me.Label17.Text = "Relatório da posição do banco de horas."
        '
        'CRTBAR1
        '
        Me.CRTBAR1.Align = VBLibrary.VBRUN.AlignConstants.vbAlignTop
        Me.CRTBAR1.BackColor = System.Drawing.SystemColors.Control
        Me.CRTBAR1.Dock = System.Windows.Forms.DockStyle.Top
        Me.CRTBAR1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CRTBAR1.Location = New System.Drawing.Point(0, 49)
        Me.CRTBAR1.Name = "CRTBAR1"
        Me.CRTBAR1.Size = New System.Drawing.Size(686, 39)
        Me.CRTBAR1.TabIndex = 19
        '
        'fraOptQbr
        '
        Me.fraOptQbr.BackColor = System.Drawing.SystemColors.Control
        Me.fraOptQbr.Controls.Add(Me.optQbr_002)
        Me.fraOptQbr.Controls.Add(Me.optQbr_001)
        Me.fraOptQbr.Controls.Add(Me.optQbr_000)
        Me.fraOptQbr.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraOptQbr.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraOptQbr.Location = New System.Drawing.Point(8, 432)
        Me.fraOptQbr.Name = "fraOptQbr"
        Me.fraOptQbr.Size = New System.Drawing.Size(123, 79)
        Me.fraOptQbr.TabIndex = 14
        Me.fraOptQbr.TabStop = False
        Me.fraOptQbr.Text = "Opções de Quebra"
        '
        'optQbr_002
        '
        Me.optQbr_002.BackColor = System.Drawing.SystemColors.Control
        Me.optQbr_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optQbr_002.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optQbr_002.Location = New System.Drawing.Point(24, 58)
        Me.optQbr_002.Name = "optQbr_002"
        Me.optQbr_002.Size = New System.Drawing.Size(83, 17)
        Me.optQbr_002.TabIndex = 17
        Me.optQbr_002.TabStop = True
        Me.optQbr_002.Text = "Lotação"
        Me.optQbr_002.UseVisualStyleBackColor = False
        '
        'optQbr_001
        '
        Me.optQbr_001.BackColor = System.Drawing.SystemColors.Control
        Me.optQbr_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optQbr_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optQbr_001.Location = New System.Drawing.Point(24, 38)
        Me.optQbr_001.Name = "optQbr_001"
        Me.optQbr_001.Size = New System.Drawing.Size(91, 17)
        Me.optQbr_001.TabIndex = 16
        Me.optQbr_001.TabStop = True
        Me.optQbr_001.Text = "Filial"
        Me.optQbr_001.UseVisualStyleBackColor = False
        '
        'optQbr_000
        '
        Me.optQbr_000.BackColor = System.Drawing.SystemColors.Control
        Me.optQbr_000.Checked = True
        Me.optQbr_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optQbr_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optQbr_000.Location = New System.Drawing.Point(24, 18)
        Me.optQbr_000.Name = "optQbr_000"
        Me.optQbr_000.Size = New System.Drawing.Size(91, 17)
        Me.optQbr_000.TabIndex = 15
        Me.optQbr_000.TabStop = True
        Me.optQbr_000.Text = "Empresa"
        Me.optQbr_000.UseVisualStyleBackColor = False
        '
        'fraDados_000
        '
        Me.fraDados_000.BackColor = System.Drawing.SystemColors.Control
        Me.fraDados_000.Controls.Add(Me.fraOrdemEmissao)
        Me.fraDados_000.Controls.Add(Me.PL1)
        Me.fraDados_000.Controls.Add(Me.chkHabilitado_000)
        Me.fraDados_000.Controls.Add(Me.fraGrupoRubrica)
        Me.fraDados_000.Controls.Add(Me.lstDados_000)
        Me.fraDados_000.Controls.Add(Me.cmdTodDes_000)
        Me.fraDados_000.Controls.Add(Me.cmdTodSel_000)
        Me.fraDados_000.Controls.Add(Me.picOk)
        Me.fraDados_000.Controls.Add(Me.msfFolha)
        Me.fraDados_000.Controls.Add(Me.mskCompetencia)
        Me.fraDados_000.Controls.Add(Me.lblTexto)
        Me.fraDados_000.Controls.Add(Me.lblDados_000)
        Me.fraDados_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraDados_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraDados_000.Location = New System.Drawing.Point(16, 132)
        Me.fraDados_000.Name = "fraDados_000"
        Me.fraDados_000.Size = New System.Drawing.Size(645, 275)
        Me.fraDados_000.TabIndex = 1
        Me.fraDados_000.TabStop = False
        Me.fraDados_000.Text = "Frame0"
        Me.fraDados_000.Visible = False
        '
        'fraOrdemEmissao
        '
        Me.fraOrdemEmissao.BackColor = System.Drawing.SystemColors.Control
        Me.fraOrdemEmissao.Controls.Add(Me.optOrdem_000)
        Me.fraOrdemEmissao.Controls.Add(Me.optOrdem_001)
        Me.fraOrdemEmissao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraOrdemEmissao.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraOrdemEmissao.Location = New System.Drawing.Point(368, 184)
        Me.fraOrdemEmissao.Name = "fraOrdemEmissao"
        Me.fraOrdemEmissao.Size = New System.Drawing.Size(187, 38)
        Me.fraOrdemEmissao.TabIndex = 24
        Me.fraOrdemEmissao.TabStop = False
        Me.fraOrdemEmissao.Text = "Ordem de Emissão e Visualização"
        '
        'optOrdem_000
        '
        Me.optOrdem_000.BackColor = System.Drawing.SystemColors.Control
        Me.optOrdem_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optOrdem_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optOrdem_000.Location = New System.Drawing.Point(12, 16)
        Me.optOrdem_000.Name = "optOrdem_000"
        Me.optOrdem_000.Size = New System.Drawing.Size(79, 17)
        Me.optOrdem_000.TabIndex = 26
        Me.optOrdem_000.TabStop = True
        Me.optOrdem_000.Text = "Alfabética"
        Me.optOrdem_000.UseVisualStyleBackColor = False
        '
        'optOrdem_001
        '
        Me.optOrdem_001.BackColor = System.Drawing.SystemColors.Control
        Me.optOrdem_001.Checked = True
        Me.optOrdem_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optOrdem_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optOrdem_001.Location = New System.Drawing.Point(100, 16)
        Me.optOrdem_001.Name = "optOrdem_001"
        Me.optOrdem_001.Size = New System.Drawing.Size(78, 17)
        Me.optOrdem_001.TabIndex = 25
        Me.optOrdem_001.TabStop = True
        Me.optOrdem_001.Text = "Matrícula"
        Me.optOrdem_001.UseVisualStyleBackColor = False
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
        Me.PL1.TabIndex = 25
        '
        'chkHabilitado_000
        '
        Me.chkHabilitado_000.BackColor = System.Drawing.SystemColors.Control
        Me.chkHabilitado_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkHabilitado_000.ForeColor = System.Drawing.Color.Blue
        Me.chkHabilitado_000.Location = New System.Drawing.Point(8, 228)
        Me.chkHabilitado_000.Name = "chkHabilitado_000"
        Me.chkHabilitado_000.Size = New System.Drawing.Size(233, 25)
        Me.chkHabilitado_000.TabIndex = 18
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
        Me.fraGrupoRubrica.Size = New System.Drawing.Size(417, 33)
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
        Me.cmdPLst_001.Size = New System.Drawing.Size(24, 22)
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
        Me.lblGrupo_001.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.lblGrupo_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGrupo_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblGrupo_001.Location = New System.Drawing.Point(7, 12)
        Me.lblGrupo_001.Name = "lblGrupo_001"
        Me.lblGrupo_001.Size = New System.Drawing.Size(81, 13)
        Me.lblGrupo_001.TabIndex = 13
        Me.lblGrupo_001.Text = "Grupo Rubricas"
        '
        'lblDenominacaoGrupo_001
        '
        Me.lblDenominacaoGrupo_001.BackColor = System.Drawing.SystemColors.Control
        Me.lblDenominacaoGrupo_001.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.lblDenominacaoGrupo_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDenominacaoGrupo_001.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblDenominacaoGrupo_001.Location = New System.Drawing.Point(169, 13)
        Me.lblDenominacaoGrupo_001.Name = "lblDenominacaoGrupo_001"
        Me.lblDenominacaoGrupo_001.Size = New System.Drawing.Size(228, 13)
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
        Me.cmdTodDes_000.Size = New System.Drawing.Size(100, 22)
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
        Me.cmdTodSel_000.Size = New System.Drawing.Size(100, 22)
        Me.cmdTodSel_000.TabIndex = 3
        Me.cmdTodSel_000.Text = "&Seleciona Todos"
        Me.cmdTodSel_000.UseVisualStyleBackColor = False
        '
        'picOk
        '
        Me.picOk.BackColor = System.Drawing.SystemColors.Control
        Me.picOk.BackgroundImage = CType(resources.GetObject("picOk.BackgroundImage"), System.Drawing.Image)
        Me.picOk.BorderStyle = VBLibrary.VB6BorderStyleConstants.vbFixedSingle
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
        'mskCompetencia
        '
        Me.mskCompetencia.AllowPromptAsInput = False
        Me.mskCompetencia.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskExcludeLiterals
        Me.mskCompetencia.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.mskCompetencia.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mskCompetencia.HidePromptOnLeave = True
        Me.mskCompetencia.Location = New System.Drawing.Point(131, 16)
        Me.mskCompetencia.Name = "mskCompetencia"
        Me.mskCompetencia.ResetOnPrompt = False
        Me.mskCompetencia.ResetOnSpace = False
        Me.mskCompetencia.Size = New System.Drawing.Size(73, 20)
        Me.mskCompetencia.TabIndex = 7
        Me.mskCompetencia.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        Me.ToolTip1.SetToolTip(Me.mskCompetencia, "Competência")
        '
        'lblTexto
        '
        Me.lblTexto.AutoSize = True
        Me.lblTexto.BackColor = System.Drawing.SystemColors.Control
        Me.lblTexto.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.lblTexto.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTexto.ForeColor = System.Drawing.Color.Blue
        Me.lblTexto.Location = New System.Drawing.Point(5, 252)
        Me.lblTexto.Name = "lblTexto"
        Me.lblTexto.Size = New System.Drawing.Size(405, 13)
        Me.lblTexto.TabIndex = 23
        Me.lblTexto.Text = "Lista de Rubricas associadas ao Grupo de Rubricas Contábil (Somente visualização)"
        '
        'lblDados_000
        '
        Me.lblDados_000.AutoSize = True
        Me.lblDados_000.BackColor = System.Drawing.SystemColors.Control
        Me.lblDados_000.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.lblDados_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDados_000.ForeColor = System.Drawing.Color.Blue
        Me.lblDados_000.Location = New System.Drawing.Point(4, 19)
        Me.lblDados_000.Name = "lblDados_000"
        Me.lblDados_000.Size = New System.Drawing.Size(123, 13)
        Me.lblDados_000.TabIndex = 8
        Me.lblDados_000.Text = "Empresa - Denominação"
        '
        'TabStrip1
        '
        Me.TabStrip1.Controls.Add(Me.TabStrip1_TabPage1)
        Me.TabStrip1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabStrip1.Location = New System.Drawing.Point(8, 96)
        Me.TabStrip1.Name = "TabStrip1"
        Me.TabStrip1.SelectedIndex = 0
        Me.TabStrip1.ShowToolTips = True
        Me.TabStrip1.Size = New System.Drawing.Size(667, 328)
        Me.TabStrip1.SizeMode = System.Windows.Forms.TabSizeMode.FillToRight
        Me.TabStrip1.TabIndex = 0
        '
        'TabStrip1_TabPage1
        '
        Me.TabStrip1_TabPage1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabStrip1_TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabStrip1_TabPage1.Name = "TabStrip1_TabPage1"
        Me.TabStrip1_TabPage1.Size = New System.Drawing.Size(659, 302)
        Me.TabStrip1_TabPage1.TabIndex = 0
        '
        'f77BancoHoras
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BorderStyle = VBLibrary.VBRUN.FormBorderStyleConstants.vbFixedSingle
        Me.ClientSize = New System.Drawing.Size(686, 524)
        Me.Controls.Add(Me.CRTBAR1)
        Me.Controls.Add(Me.Picture1)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.Frame3)
        Me.Controls.Add(Me.fraOptQbr)
        Me.Controls.Add(Me.fraDados_000)
        Me.Controls.Add(Me.TabStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(0, -3)
        Me.MaxButton = False
        Me.MDIChild = True
        Me.MinButton = False
        Me.MinimizeBox = False
        Me.Name = "f77BancoHoras"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Relatórios"
        Me.Frame1.ResumeLayout(False)
        Me.Frame3.ResumeLayout(False)
        Me.Frame3.PerformLayout()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Picture1.ResumeLayout(False)
        Me.Picture1.PerformLayout()
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraOptQbr.ResumeLayout(False)
        Me.fraDados_000.ResumeLayout(False)
        Me.fraDados_000.PerformLayout()
        Me.fraOrdemEmissao.ResumeLayout(False)
        CType(Me.PL1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraGrupoRubrica.ResumeLayout(False)
        Me.fraGrupoRubrica.PerformLayout()
        CType(Me.picOk, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.msfFolha, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TabStrip1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Public cmdPLst As VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)
    Public optQbr As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
    Public fraDados As VBLibrary.VB6ControlArray(Of VBLibrary.VB6Frame)
    Public optOrdem As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
    Public chkHabilitado As VBLibrary.VB6ControlArray(Of VBLibrary.VB6CheckBox)
    Public txtCodGrupo As VBLibrary.VB6ControlArray(Of VBLibrary.VB6TextBox)
    Public lblGrupo As VBLibrary.VB6ControlArray(Of VBLibrary.VB6Label)
    Public lblDenominacaoGrupo As VBLibrary.VB6ControlArray(Of VBLibrary.VB6Label)
    Public lstDados As VBLibrary.VB6ControlArray(Of VBLibrary.VB6CheckedListBox)
    Public cmdTodDes As VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)
    Public cmdTodSel As VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)
    Public lblDados As VBLibrary.VB6ControlArray(Of VBLibrary.VB6Label)
    Public WithEvents Frame1 As VBLibrary.VB6Frame
    Public WithEvents chkGeraRef As VBLibrary.VB6CheckBox
    Public WithEvents Frame3 As VBLibrary.VB6Frame
    Public WithEvents cmdPLst_002 As VBLibrary.VB6CommandButton
    Public WithEvents txSubDvLot As VBLibrary.VB6TextBox
    Public WithEvents chkSubDivisao As VBLibrary.VB6CheckBox
    Public WithEvents chkAgrupLotac As VBLibrary.VB6CheckBox
    Public WithEvents chkPaginaNova As VBLibrary.VB6CheckBox
    Public WithEvents Picture1 As VBLibrary.VB6PictureBox
    Public WithEvents Label16 As VBLibrary.VB6Label
    Public WithEvents Label17 As VBLibrary.VB6Label
    Public WithEvents CRTBAR1 As CRToolBar80.CRTBAR
    Public WithEvents fraOptQbr As VBLibrary.VB6Frame
    Public WithEvents optQbr_002 As VBLibrary.VB6OptionButton
    Public WithEvents optQbr_001 As VBLibrary.VB6OptionButton
    Public WithEvents optQbr_000 As VBLibrary.VB6OptionButton
    Public WithEvents fraDados_000 As VBLibrary.VB6Frame
    Public WithEvents fraOrdemEmissao As VBLibrary.VB6Frame
    Public WithEvents optOrdem_000 As VBLibrary.VB6OptionButton
    Public WithEvents optOrdem_001 As VBLibrary.VB6OptionButton
    Public WithEvents PL1 As CRPLst80.PL
    Public WithEvents chkHabilitado_000 As VBLibrary.VB6CheckBox
    Public WithEvents fraGrupoRubrica As VBLibrary.VB6Frame
    Public WithEvents cmdPLst_001 As VBLibrary.VB6CommandButton
    Public WithEvents txtCodGrupo_001 As VBLibrary.VB6TextBox
    Public WithEvents lblGrupo_001 As VBLibrary.VB6Label
    Public WithEvents lblDenominacaoGrupo_001 As VBLibrary.VB6Label
    Public WithEvents lstDados_000 As VBLibrary.VB6CheckedListBox
    Public WithEvents cmdTodDes_000 As VBLibrary.VB6CommandButton
    Public WithEvents cmdTodSel_000 As VBLibrary.VB6CommandButton
    Public WithEvents picOk As VBLibrary.VB6PictureBox
    Public WithEvents msfFolha As VBLibrary.VB6MSFlexGrid
    Public WithEvents mskCompetencia As VBLibrary.VB6MaskEdBox
    Public WithEvents lblTexto As VBLibrary.VB6Label
    Public WithEvents lblDados_000 As VBLibrary.VB6Label
    Public WithEvents TabStrip1 As VBLibrary.VB6TabStrip
    Public WithEvents TabStrip1_TabPage1 As System.Windows.Forms.TabPage
End Class
