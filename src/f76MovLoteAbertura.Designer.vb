<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f76MovLoteAbertura
#Region "Windows Form Designer generated code "
    <System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponents()
        AddHandler chkSomaMov.Click, AddressOf chkSomaMov_Click
    End Sub
    <System.Diagnostics.DebuggerNonUserCode()> Protected Overrides Sub InitializeComponents()
        Me.ObjectIsInitializing = True
        InitializeComponent()
        cmdPlst = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)(New VBLibrary.VB6CommandButton() {cmdPlst_001, cmdPlst_000, cmdPlst_004, cmdPlst_003, cmdPlst_002})
        chkCmp = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6CheckBox)(New VBLibrary.VB6CheckBox() {chkCmp_005, chkCmp_004, chkCmp_003, chkCmp_002, chkCmp_001, chkCmp_000})
        Me.ObjectIsInitializing = False
    End Sub
    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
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
    Public cmdPlst As VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)
    Public chkCmp As VBLibrary.VB6ControlArray(Of VBLibrary.VB6CheckBox)
    Public WithEvents Picture1 As VBLibrary.VB6PictureBox
    Public WithEvents Label6 As VBLibrary.VB6Label
    Public WithEvents Label22 As VBLibrary.VB6Label
    Public WithEvents cmdPlst_001 As VBLibrary.VB6CommandButton
    Public WithEvents cmdPlst_000 As VBLibrary.VB6CommandButton
    Public WithEvents PL1 As CRPLst80.PL
    Public WithEvents chkSomaMov As VBLibrary.VB6CheckBox
    Public WithEvents frDigLanc As VBLibrary.VB6Frame
    Public WithEvents chkCmp_005 As VBLibrary.VB6CheckBox
    Public WithEvents chkCmp_004 As VBLibrary.VB6CheckBox
    Public WithEvents cmdPlst_004 As VBLibrary.VB6CommandButton
    Public WithEvents cmdPlst_003 As VBLibrary.VB6CommandButton
    Public WithEvents cmdPlst_002 As VBLibrary.VB6CommandButton
    Public WithEvents chkCmp_003 As VBLibrary.VB6CheckBox
    Public WithEvents chkCmp_002 As VBLibrary.VB6CheckBox
    Public WithEvents chkCmp_001 As VBLibrary.VB6CheckBox
    Public WithEvents chkCmp_000 As VBLibrary.VB6CheckBox
    Public WithEvents cmdLancam As VBLibrary.VB6CommandButton
    Public WithEvents cmdGrava As VBLibrary.VB6CommandButton
    Public WithEvents txVal As VBLibrary.VB6TextBox
    Public WithEvents txRef As VBLibrary.VB6TextBox
    Public WithEvents txCodRub As VBLibrary.VB6TextBox
    Public WithEvents txLotac As VBLibrary.VB6TextBox
    Public WithEvents txMatric As VBLibrary.VB6TextBox
    Public WithEvents cmdEncLote As VBLibrary.VB6CommandButton
    Public WithEvents txeDtLanc As VBLibrary.VB6MaskEdBox
    Public WithEvents Label17 As VBLibrary.VB6Label
    Public WithEvents Label16 As VBLibrary.VB6Label
    Public WithEvents Label10 As VBLibrary.VB6Label
    Public WithEvents Label5 As VBLibrary.VB6Label
    Public WithEvents Label14 As VBLibrary.VB6Label
    Public WithEvents Label11 As VBLibrary.VB6Label
    Public WithEvents Label3 As VBLibrary.VB6Label
    Public WithEvents cmdOKLanc As VBLibrary.VB6CommandButton
    Public WithEvents cmdSalva As VBLibrary.VB6CommandButton
    Public WithEvents txQtdeLancamento As VBLibrary.VB6TextBox
    Public WithEvents txTotalLote As VBLibrary.VB6TextBox
    Public WithEvents cmdIncLote As VBLibrary.VB6CommandButton
    Public WithEvents cmdCancel As VBLibrary.VB6CommandButton
    Public WithEvents cmdExcl As VBLibrary.VB6CommandButton
    Public WithEvents txDenomLote As VBLibrary.VB6TextBox
    Public WithEvents txCodLote As VBLibrary.VB6TextBox
    Public WithEvents Frame1 As VBLibrary.VB6Frame
    Public WithEvents txDtFimVig As VBLibrary.VB6TextBox
    Public WithEvents txDtIniVig As VBLibrary.VB6TextBox
    Public WithEvents Label8 As VBLibrary.VB6Label
    Public WithEvents Label7 As VBLibrary.VB6Label
    Public WithEvents txeTpFol As VBLibrary.VB6MaskEdBox
    Public WithEvents txeCompet As VBLibrary.VB6MaskEdBox
    Public WithEvents cbFilial As VBLibrary.VB6ComboBox
    Public WithEvents cbTpPess As VBLibrary.VB6ComboBox
    Public WithEvents txNomeFol As VBLibrary.VB6TextBox
    Public WithEvents CRTBAR1 As CRToolBar80.CRTBAR
    Public WithEvents Label18 As VBLibrary.VB6Label
    Public WithEvents Label19 As VBLibrary.VB6Label
    Public WithEvents Label20 As VBLibrary.VB6Label
    Public WithEvents Label27 As VBLibrary.VB6Label
    Public WithEvents Label28 As VBLibrary.VB6Label
    Public WithEvents Label30 As VBLibrary.VB6Label
    Public WithEvents Label29 As VBLibrary.VB6Label
    Public WithEvents Shape1 As VBLibrary.VB6Shape
    Public WithEvents Label1 As VBLibrary.VB6Label
    Public WithEvents Label2 As VBLibrary.VB6Label
    Public WithEvents Label4 As VBLibrary.VB6Label
    Public WithEvents Label12 As VBLibrary.VB6Label
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f76MovLoteAbertura))
        Me.Picture1 = New VBLibrary.VB6PictureBox
        Me.Label22 = New VBLibrary.VB6Label
        Me.Label6 = New VBLibrary.VB6Label
        Me.cmdPlst_001 = New VBLibrary.VB6CommandButton
        Me.cmdPlst_000 = New VBLibrary.VB6CommandButton
        Me.PL1 = New CRPLst80.PL
        Me.chkSomaMov = New VBLibrary.VB6CheckBox
        Me.frDigLanc = New VBLibrary.VB6Frame
        Me.txCodRub = New VBLibrary.VB6TextBox
        Me.chkCmp_005 = New VBLibrary.VB6CheckBox
        Me.chkCmp_004 = New VBLibrary.VB6CheckBox
        Me.cmdPlst_004 = New VBLibrary.VB6CommandButton
        Me.cmdPlst_003 = New VBLibrary.VB6CommandButton
        Me.cmdPlst_002 = New VBLibrary.VB6CommandButton
        Me.chkCmp_003 = New VBLibrary.VB6CheckBox
        Me.chkCmp_002 = New VBLibrary.VB6CheckBox
        Me.chkCmp_001 = New VBLibrary.VB6CheckBox
        Me.chkCmp_000 = New VBLibrary.VB6CheckBox
        Me.cmdLancam = New VBLibrary.VB6CommandButton
        Me.cmdGrava = New VBLibrary.VB6CommandButton
        Me.txVal = New VBLibrary.VB6TextBox
        Me.txRef = New VBLibrary.VB6TextBox
        Me.txLotac = New VBLibrary.VB6TextBox
        Me.txMatric = New VBLibrary.VB6TextBox
        Me.cmdEncLote = New VBLibrary.VB6CommandButton
        Me.txeDtLanc = New VBLibrary.VB6MaskEdBox
        Me.Label17 = New VBLibrary.VB6Label
        Me.Label16 = New VBLibrary.VB6Label
        Me.Label10 = New VBLibrary.VB6Label
        Me.Label5 = New VBLibrary.VB6Label
        Me.Label14 = New VBLibrary.VB6Label
        Me.Label11 = New VBLibrary.VB6Label
        Me.Label3 = New VBLibrary.VB6Label
        Me.cmdOKLanc = New VBLibrary.VB6CommandButton
        Me.cmdSalva = New VBLibrary.VB6CommandButton
        Me.txQtdeLancamento = New VBLibrary.VB6TextBox
        Me.txTotalLote = New VBLibrary.VB6TextBox
        Me.cmdIncLote = New VBLibrary.VB6CommandButton
        Me.cmdCancel = New VBLibrary.VB6CommandButton
        Me.cmdExcl = New VBLibrary.VB6CommandButton
        Me.txDenomLote = New VBLibrary.VB6TextBox
        Me.txCodLote = New VBLibrary.VB6TextBox
        Me.Frame1 = New VBLibrary.VB6Frame
        Me.txDtFimVig = New VBLibrary.VB6TextBox
        Me.txDtIniVig = New VBLibrary.VB6TextBox
        Me.Label8 = New VBLibrary.VB6Label
        Me.Label7 = New VBLibrary.VB6Label
        Me.txeTpFol = New VBLibrary.VB6MaskEdBox
        Me.txeCompet = New VBLibrary.VB6MaskEdBox
        Me.cbFilial = New VBLibrary.VB6ComboBox
        Me.cbTpPess = New VBLibrary.VB6ComboBox
        Me.txNomeFol = New VBLibrary.VB6TextBox
        Me.CRTBAR1 = New CRToolBar80.CRTBAR
        Me.Label18 = New VBLibrary.VB6Label
        Me.Label19 = New VBLibrary.VB6Label
        Me.Label20 = New VBLibrary.VB6Label
        Me.Label27 = New VBLibrary.VB6Label
        Me.Label28 = New VBLibrary.VB6Label
        Me.Label30 = New VBLibrary.VB6Label
        Me.Label29 = New VBLibrary.VB6Label
        Me.Shape1 = New VBLibrary.VB6Shape
        Me.Label1 = New VBLibrary.VB6Label
        Me.Label2 = New VBLibrary.VB6Label
        Me.Label4 = New VBLibrary.VB6Label
        Me.Label12 = New VBLibrary.VB6Label
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Picture1.SuspendLayout()
        CType(Me.PL1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frDigLanc.SuspendLayout()
        Me.Frame1.SuspendLayout()
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Shape1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Picture1
        '
        Me.Picture1.BackColor = System.Drawing.SystemColors.Window
        Me.Picture1.BorderStyle = VBLibrary.VB6BorderStyleConstants.vbFixedSingle
        Me.Picture1.Controls.Add(Me.Label22)
        Me.Picture1.Controls.Add(Me.Label6)
        Me.Picture1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Picture1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Picture1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Picture1.Location = New System.Drawing.Point(0, 0)
        Me.Picture1.Name = "Picture1"
        Me.Picture1.Size = New System.Drawing.Size(609, 49)
        Me.Picture1.TabIndex = 59
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.BackColor = System.Drawing.SystemColors.Control
        Me.Label22.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label22.Location = New System.Drawing.Point(8, 4)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(199, 13)
        Me.Label22.TabIndex = 60
        Me.Label22.Text = "Entrada de Movimento - por Lotes"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(36, 24)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(439, 13)
        Me.Label6.TabIndex = 61
        Me.Label6.Text = "Entrada para digitação dos lançamentos por lotes para  a Folha correntemente sele" & _
            "cionada."
        '
        'cmdPlst_001
        '
        Me.cmdPlst_001.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPlst_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPlst_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPlst_001.Location = New System.Drawing.Point(112, 195)
        Me.cmdPlst_001.Name = "cmdPlst_001"
        Me.cmdPlst_001.Picture = CType(resources.GetObject("cmdPlst_001.Picture"), System.Drawing.Image)
        Me.cmdPlst_001.Size = New System.Drawing.Size(24, 22)
        Me.cmdPlst_001.TabIndex = 55
        Me.cmdPlst_001.Text = "..."
        Me.cmdPlst_001.UseVisualStyleBackColor = False
        '
        'cmdPlst_000
        '
        Me.cmdPlst_000.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPlst_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPlst_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPlst_000.Location = New System.Drawing.Point(84, 105)
        Me.cmdPlst_000.Name = "cmdPlst_000"
        Me.cmdPlst_000.Picture = CType(resources.GetObject("cmdPlst_000.Picture"), System.Drawing.Image)
        Me.cmdPlst_000.Size = New System.Drawing.Size(24, 22)
        Me.cmdPlst_000.TabIndex = 54
        Me.cmdPlst_000.Text = "..."
        Me.cmdPlst_000.UseVisualStyleBackColor = False
        '
        'PL1
        '
        Me.PL1.BackColor = System.Drawing.SystemColors.Control
        Me.PL1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PL1.InvisibleAtRuntime = True
        Me.PL1.KeyPreview = True
        Me.PL1.Location = New System.Drawing.Point(260, 428)
        Me.PL1.Name = "PL1"
        Me.PL1.Size = New System.Drawing.Size(22, 22)
        Me.PL1.TabIndex = 60
        '
        'chkSomaMov
        '
        Me.chkSomaMov.BackColor = System.Drawing.SystemColors.Control
        Me.chkSomaMov.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSomaMov.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkSomaMov.Location = New System.Drawing.Point(316, 432)
        Me.chkSomaMov.Name = "chkSomaMov"
        Me.chkSomaMov.Size = New System.Drawing.Size(233, 17)
        Me.chkSomaMov.TabIndex = 53
        Me.chkSomaMov.Text = "Substitui lançamento"
        Me.chkSomaMov.UseVisualStyleBackColor = False
        '
        'frDigLanc
        '
        Me.frDigLanc.BackColor = System.Drawing.SystemColors.Control
        Me.frDigLanc.Controls.Add(Me.txCodRub)
        Me.frDigLanc.Controls.Add(Me.chkCmp_005)
        Me.frDigLanc.Controls.Add(Me.chkCmp_004)
        Me.frDigLanc.Controls.Add(Me.cmdPlst_004)
        Me.frDigLanc.Controls.Add(Me.cmdPlst_003)
        Me.frDigLanc.Controls.Add(Me.cmdPlst_002)
        Me.frDigLanc.Controls.Add(Me.chkCmp_003)
        Me.frDigLanc.Controls.Add(Me.chkCmp_002)
        Me.frDigLanc.Controls.Add(Me.chkCmp_001)
        Me.frDigLanc.Controls.Add(Me.chkCmp_000)
        Me.frDigLanc.Controls.Add(Me.cmdLancam)
        Me.frDigLanc.Controls.Add(Me.cmdGrava)
        Me.frDigLanc.Controls.Add(Me.txVal)
        Me.frDigLanc.Controls.Add(Me.txRef)
        Me.frDigLanc.Controls.Add(Me.txLotac)
        Me.frDigLanc.Controls.Add(Me.txMatric)
        Me.frDigLanc.Controls.Add(Me.cmdEncLote)
        Me.frDigLanc.Controls.Add(Me.txeDtLanc)
        Me.frDigLanc.Controls.Add(Me.Label17)
        Me.frDigLanc.Controls.Add(Me.Label16)
        Me.frDigLanc.Controls.Add(Me.Label10)
        Me.frDigLanc.Controls.Add(Me.Label5)
        Me.frDigLanc.Controls.Add(Me.Label14)
        Me.frDigLanc.Controls.Add(Me.Label11)
        Me.frDigLanc.Controls.Add(Me.Label3)
        Me.frDigLanc.Enabled = False
        Me.frDigLanc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frDigLanc.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frDigLanc.Location = New System.Drawing.Point(8, 276)
        Me.frDigLanc.Name = "frDigLanc"
        Me.frDigLanc.Size = New System.Drawing.Size(593, 149)
        Me.frDigLanc.TabIndex = 39
        Me.frDigLanc.TabStop = False
        '
        'txCodRub
        '
        Me.txCodRub.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txCodRub.Location = New System.Drawing.Point(180, 88)
        Me.txCodRub.MaxLength = 4
        Me.txCodRub.Name = "txCodRub"
        Me.txCodRub.Size = New System.Drawing.Size(61, 20)
        Me.txCodRub.TabIndex = 10
        '
        'chkCmp_005
        '
        Me.chkCmp_005.BackColor = System.Drawing.SystemColors.Control
        Me.chkCmp_005.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkCmp_005.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkCmp_005.Location = New System.Drawing.Point(132, 103)
        Me.chkCmp_005.Name = "chkCmp_005"
        Me.chkCmp_005.Size = New System.Drawing.Size(52, 16)
        Me.chkCmp_005.TabIndex = 52
        Me.chkCmp_005.Text = "Valor"
        Me.chkCmp_005.UseVisualStyleBackColor = False
        '
        'chkCmp_004
        '
        Me.chkCmp_004.BackColor = System.Drawing.SystemColors.Control
        Me.chkCmp_004.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkCmp_004.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkCmp_004.Location = New System.Drawing.Point(8, 103)
        Me.chkCmp_004.Name = "chkCmp_004"
        Me.chkCmp_004.Size = New System.Drawing.Size(85, 15)
        Me.chkCmp_004.TabIndex = 51
        Me.chkCmp_004.Text = "Referência"
        Me.chkCmp_004.UseVisualStyleBackColor = False
        '
        'cmdPlst_004
        '
        Me.cmdPlst_004.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPlst_004.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPlst_004.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPlst_004.Location = New System.Drawing.Point(244, 87)
        Me.cmdPlst_004.Name = "cmdPlst_004"
        Me.cmdPlst_004.Picture = CType(resources.GetObject("cmdPlst_004.Picture"), System.Drawing.Image)
        Me.cmdPlst_004.Size = New System.Drawing.Size(24, 22)
        Me.cmdPlst_004.TabIndex = 58
        Me.cmdPlst_004.Text = "..."
        Me.cmdPlst_004.UseVisualStyleBackColor = False
        '
        'cmdPlst_003
        '
        Me.cmdPlst_003.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPlst_003.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPlst_003.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPlst_003.Location = New System.Drawing.Point(280, 63)
        Me.cmdPlst_003.Name = "cmdPlst_003"
        Me.cmdPlst_003.Picture = CType(resources.GetObject("cmdPlst_003.Picture"), System.Drawing.Image)
        Me.cmdPlst_003.Size = New System.Drawing.Size(24, 22)
        Me.cmdPlst_003.TabIndex = 57
        Me.cmdPlst_003.Text = "..."
        Me.cmdPlst_003.UseVisualStyleBackColor = False
        '
        'cmdPlst_002
        '
        Me.cmdPlst_002.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPlst_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPlst_002.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPlst_002.Location = New System.Drawing.Point(328, 39)
        Me.cmdPlst_002.Name = "cmdPlst_002"
        Me.cmdPlst_002.Picture = CType(resources.GetObject("cmdPlst_002.Picture"), System.Drawing.Image)
        Me.cmdPlst_002.Size = New System.Drawing.Size(24, 22)
        Me.cmdPlst_002.TabIndex = 56
        Me.cmdPlst_002.Text = "..."
        Me.cmdPlst_002.UseVisualStyleBackColor = False
        '
        'chkCmp_003
        '
        Me.chkCmp_003.BackColor = System.Drawing.SystemColors.Control
        Me.chkCmp_003.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkCmp_003.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkCmp_003.Location = New System.Drawing.Point(28, 84)
        Me.chkCmp_003.Name = "chkCmp_003"
        Me.chkCmp_003.Size = New System.Drawing.Size(139, 16)
        Me.chkCmp_003.TabIndex = 50
        Me.chkCmp_003.Text = "Rubrica"
        Me.chkCmp_003.UseVisualStyleBackColor = False
        '
        'chkCmp_002
        '
        Me.chkCmp_002.BackColor = System.Drawing.SystemColors.Control
        Me.chkCmp_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkCmp_002.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkCmp_002.Location = New System.Drawing.Point(28, 60)
        Me.chkCmp_002.Name = "chkCmp_002"
        Me.chkCmp_002.Size = New System.Drawing.Size(135, 20)
        Me.chkCmp_002.TabIndex = 49
        Me.chkCmp_002.Text = "Matrícula"
        Me.chkCmp_002.UseVisualStyleBackColor = False
        '
        'chkCmp_001
        '
        Me.chkCmp_001.BackColor = System.Drawing.SystemColors.Control
        Me.chkCmp_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkCmp_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkCmp_001.Location = New System.Drawing.Point(28, 36)
        Me.chkCmp_001.Name = "chkCmp_001"
        Me.chkCmp_001.Size = New System.Drawing.Size(83, 20)
        Me.chkCmp_001.TabIndex = 48
        Me.chkCmp_001.Text = "Lotação"
        Me.chkCmp_001.UseVisualStyleBackColor = False
        '
        'chkCmp_000
        '
        Me.chkCmp_000.BackColor = System.Drawing.SystemColors.Control
        Me.chkCmp_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkCmp_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkCmp_000.Location = New System.Drawing.Point(28, 16)
        Me.chkCmp_000.Name = "chkCmp_000"
        Me.chkCmp_000.Size = New System.Drawing.Size(147, 17)
        Me.chkCmp_000.TabIndex = 47
        Me.chkCmp_000.Text = "Data de Lançamento"
        Me.chkCmp_000.UseVisualStyleBackColor = False
        '
        'cmdLancam
        '
        Me.cmdLancam.BackColor = System.Drawing.SystemColors.Control
        Me.cmdLancam.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdLancam.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdLancam.Location = New System.Drawing.Point(484, 116)
        Me.cmdLancam.Name = "cmdLancam"
        Me.cmdLancam.Size = New System.Drawing.Size(97, 21)
        Me.cmdLancam.TabIndex = 15
        Me.cmdLancam.Text = "&Lançamentos"
        Me.cmdLancam.UseVisualStyleBackColor = False
        '
        'cmdGrava
        '
        Me.cmdGrava.BackColor = System.Drawing.SystemColors.Control
        Me.cmdGrava.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdGrava.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdGrava.Location = New System.Drawing.Point(304, 116)
        Me.cmdGrava.Name = "cmdGrava"
        Me.cmdGrava.Size = New System.Drawing.Size(85, 21)
        Me.cmdGrava.TabIndex = 13
        Me.cmdGrava.Text = "&Grava"
        Me.cmdGrava.UseVisualStyleBackColor = False
        '
        'txVal
        '
        Me.txVal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txVal.Location = New System.Drawing.Point(132, 121)
        Me.txVal.Multiline = True
        Me.txVal.Name = "txVal"
        Me.txVal.Size = New System.Drawing.Size(125, 19)
        Me.txVal.TabIndex = 12
        Me.txVal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txRef
        '
        Me.txRef.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txRef.Location = New System.Drawing.Point(8, 120)
        Me.txRef.Multiline = True
        Me.txRef.Name = "txRef"
        Me.txRef.Size = New System.Drawing.Size(113, 19)
        Me.txRef.TabIndex = 11
        Me.txRef.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txLotac
        '
        Me.txLotac.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txLotac.Location = New System.Drawing.Point(180, 40)
        Me.txLotac.Name = "txLotac"
        Me.txLotac.Size = New System.Drawing.Size(145, 20)
        Me.txLotac.TabIndex = 8
        '
        'txMatric
        '
        Me.txMatric.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txMatric.Location = New System.Drawing.Point(180, 64)
        Me.txMatric.Name = "txMatric"
        Me.txMatric.Size = New System.Drawing.Size(97, 20)
        Me.txMatric.TabIndex = 9
        '
        'cmdEncLote
        '
        Me.cmdEncLote.BackColor = System.Drawing.SystemColors.Control
        Me.cmdEncLote.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdEncLote.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdEncLote.Location = New System.Drawing.Point(392, 116)
        Me.cmdEncLote.Name = "cmdEncLote"
        Me.cmdEncLote.Size = New System.Drawing.Size(89, 21)
        Me.cmdEncLote.TabIndex = 14
        Me.cmdEncLote.Text = "&Encerra Lote"
        Me.cmdEncLote.UseVisualStyleBackColor = False
        '
        'txeDtLanc
        '
        Me.txeDtLanc.AllowPromptAsInput = False
        Me.txeDtLanc.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskExcludeLiterals
        Me.txeDtLanc.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txeDtLanc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txeDtLanc.HidePromptOnLeave = True
        Me.txeDtLanc.Location = New System.Drawing.Point(180, 16)
        Me.txeDtLanc.Name = "txeDtLanc"
        Me.txeDtLanc.ResetOnPrompt = False
        Me.txeDtLanc.ResetOnSpace = False
        Me.txeDtLanc.Size = New System.Drawing.Size(81, 20)
        Me.txeDtLanc.TabIndex = 7
        Me.txeDtLanc.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        '
        'Label17
        '
        Me.Label17.Appearance = VBLibrary.VB6AppearanceConstants.vbAppearFlat
        Me.Label17.BackColor = System.Drawing.SystemColors.Control
        Me.Label17.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label17.BorderStyle = VBLibrary.VB6BorderStyleConstants.vbFixedSingle
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Blue
        Me.Label17.Location = New System.Drawing.Point(271, 89)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(309, 19)
        Me.Label17.TabIndex = 46
        Me.Label17.Text = "aa"
        '
        'Label16
        '
        Me.Label16.Appearance = VBLibrary.VB6AppearanceConstants.vbAppearFlat
        Me.Label16.BackColor = System.Drawing.SystemColors.Window
        Me.Label16.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label16.BorderStyle = VBLibrary.VB6BorderStyleConstants.vbFixedSingle
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Blue
        Me.Label16.Location = New System.Drawing.Point(307, 65)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(273, 19)
        Me.Label16.TabIndex = 45
        Me.Label16.Text = "aa"
        '
        'Label10
        '
        Me.Label10.Appearance = VBLibrary.VB6AppearanceConstants.vbAppearFlat
        Me.Label10.BackColor = System.Drawing.SystemColors.Window
        Me.Label10.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label10.BorderStyle = VBLibrary.VB6BorderStyleConstants.vbFixedSingle
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Blue
        Me.Label10.Location = New System.Drawing.Point(356, 41)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(224, 19)
        Me.Label10.TabIndex = 44
        Me.Label10.Text = "aa"
        '
        'Label5
        '
        Me.Label5.Appearance = VBLibrary.VB6AppearanceConstants.vbAppearFlat
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.SystemColors.Window
        Me.Label5.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Blue
        Me.Label5.Location = New System.Drawing.Point(6, 81)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(19, 20)
        Me.Label5.TabIndex = 43
        Me.Label5.Text = "4"
        '
        'Label14
        '
        Me.Label14.Appearance = VBLibrary.VB6AppearanceConstants.vbAppearFlat
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.SystemColors.Window
        Me.Label14.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Blue
        Me.Label14.Location = New System.Drawing.Point(6, 60)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(19, 20)
        Me.Label14.TabIndex = 42
        Me.Label14.Text = "3"
        '
        'Label11
        '
        Me.Label11.Appearance = VBLibrary.VB6AppearanceConstants.vbAppearFlat
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.SystemColors.Window
        Me.Label11.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Blue
        Me.Label11.Location = New System.Drawing.Point(6, 36)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(19, 20)
        Me.Label11.TabIndex = 41
        Me.Label11.Text = "2"
        '
        'Label3
        '
        Me.Label3.Appearance = VBLibrary.VB6AppearanceConstants.vbAppearFlat
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.SystemColors.Window
        Me.Label3.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Blue
        Me.Label3.Location = New System.Drawing.Point(6, 14)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(19, 20)
        Me.Label3.TabIndex = 40
        Me.Label3.Text = "1"
        '
        'cmdOKLanc
        '
        Me.cmdOKLanc.BackColor = System.Drawing.SystemColors.Control
        Me.cmdOKLanc.Enabled = False
        Me.cmdOKLanc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOKLanc.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdOKLanc.Location = New System.Drawing.Point(447, 254)
        Me.cmdOKLanc.Name = "cmdOKLanc"
        Me.cmdOKLanc.Size = New System.Drawing.Size(153, 22)
        Me.cmdOKLanc.TabIndex = 6
        Me.cmdOKLanc.Text = "Lançamentos"
        Me.cmdOKLanc.UseVisualStyleBackColor = False
        '
        'cmdSalva
        '
        Me.cmdSalva.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSalva.Enabled = False
        Me.cmdSalva.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSalva.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSalva.Location = New System.Drawing.Point(527, 195)
        Me.cmdSalva.Name = "cmdSalva"
        Me.cmdSalva.Size = New System.Drawing.Size(73, 22)
        Me.cmdSalva.TabIndex = 4
        Me.cmdSalva.Text = "Salva"
        Me.cmdSalva.UseVisualStyleBackColor = False
        '
        'txQtdeLancamento
        '
        Me.txQtdeLancamento.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txQtdeLancamento.Location = New System.Drawing.Point(86, 228)
        Me.txQtdeLancamento.MaxLength = 10
        Me.txQtdeLancamento.Multiline = True
        Me.txQtdeLancamento.Name = "txQtdeLancamento"
        Me.txQtdeLancamento.Size = New System.Drawing.Size(93, 19)
        Me.txQtdeLancamento.TabIndex = 2
        Me.txQtdeLancamento.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txTotalLote
        '
        Me.txTotalLote.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txTotalLote.Location = New System.Drawing.Point(300, 228)
        Me.txTotalLote.MaxLength = 16
        Me.txTotalLote.Multiline = True
        Me.txTotalLote.Name = "txTotalLote"
        Me.txTotalLote.Size = New System.Drawing.Size(141, 19)
        Me.txTotalLote.TabIndex = 3
        Me.txTotalLote.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cmdIncLote
        '
        Me.cmdIncLote.BackColor = System.Drawing.SystemColors.Control
        Me.cmdIncLote.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdIncLote.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdIncLote.Location = New System.Drawing.Point(447, 195)
        Me.cmdIncLote.Name = "cmdIncLote"
        Me.cmdIncLote.Size = New System.Drawing.Size(73, 22)
        Me.cmdIncLote.TabIndex = 35
        Me.cmdIncLote.Text = "Inclui"
        Me.cmdIncLote.UseVisualStyleBackColor = False
        '
        'cmdCancel
        '
        Me.cmdCancel.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCancel.Enabled = False
        Me.cmdCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCancel.Location = New System.Drawing.Point(527, 227)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(73, 22)
        Me.cmdCancel.TabIndex = 5
        Me.cmdCancel.Text = "Cancela"
        Me.cmdCancel.UseVisualStyleBackColor = False
        '
        'cmdExcl
        '
        Me.cmdExcl.BackColor = System.Drawing.SystemColors.Control
        Me.cmdExcl.Enabled = False
        Me.cmdExcl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdExcl.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdExcl.Location = New System.Drawing.Point(447, 227)
        Me.cmdExcl.Name = "cmdExcl"
        Me.cmdExcl.Size = New System.Drawing.Size(73, 22)
        Me.cmdExcl.TabIndex = 34
        Me.cmdExcl.Text = "Exclui"
        Me.cmdExcl.UseVisualStyleBackColor = False
        '
        'txDenomLote
        '
        Me.txDenomLote.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txDenomLote.Location = New System.Drawing.Point(148, 196)
        Me.txDenomLote.MaxLength = 30
        Me.txDenomLote.Name = "txDenomLote"
        Me.txDenomLote.Size = New System.Drawing.Size(293, 20)
        Me.txDenomLote.TabIndex = 1
        '
        'txCodLote
        '
        Me.txCodLote.Enabled = False
        Me.txCodLote.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txCodLote.Location = New System.Drawing.Point(8, 196)
        Me.txCodLote.MaxLength = 10
        Me.txCodLote.Name = "txCodLote"
        Me.txCodLote.Size = New System.Drawing.Size(100, 20)
        Me.txCodLote.TabIndex = 0
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.txDtFimVig)
        Me.Frame1.Controls.Add(Me.txDtIniVig)
        Me.Frame1.Controls.Add(Me.Label8)
        Me.Frame1.Controls.Add(Me.Label7)
        Me.Frame1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(449, 89)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Size = New System.Drawing.Size(145, 82)
        Me.Frame1.TabIndex = 27
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "Vigência"
        '
        'txDtFimVig
        '
        Me.txDtFimVig.Enabled = False
        Me.txDtFimVig.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txDtFimVig.Location = New System.Drawing.Point(52, 49)
        Me.txDtFimVig.Name = "txDtFimVig"
        Me.txDtFimVig.Size = New System.Drawing.Size(81, 20)
        Me.txDtFimVig.TabIndex = 29
        Me.txDtFimVig.TabStop = False
        '
        'txDtIniVig
        '
        Me.txDtIniVig.Enabled = False
        Me.txDtIniVig.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txDtIniVig.Location = New System.Drawing.Point(52, 21)
        Me.txDtIniVig.Name = "txDtIniVig"
        Me.txDtIniVig.Size = New System.Drawing.Size(81, 20)
        Me.txDtIniVig.TabIndex = 28
        Me.txDtIniVig.TabStop = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(26, 52)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(23, 13)
        Me.Label8.TabIndex = 31
        Me.Label8.Text = "Fim"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(15, 24)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(34, 13)
        Me.Label7.TabIndex = 30
        Me.Label7.Text = "Início"
        '
        'txeTpFol
        '
        Me.txeTpFol.AllowPromptAsInput = False
        Me.txeTpFol.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskExcludeLiterals
        Me.txeTpFol.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txeTpFol.Enabled = False
        Me.txeTpFol.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txeTpFol.HidePromptOnLeave = True
        Me.txeTpFol.Location = New System.Drawing.Point(114, 106)
        Me.txeTpFol.Name = "txeTpFol"
        Me.txeTpFol.ResetOnPrompt = False
        Me.txeTpFol.ResetOnSpace = False
        Me.txeTpFol.Size = New System.Drawing.Size(49, 20)
        Me.txeTpFol.TabIndex = 26
        Me.txeTpFol.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        '
        'txeCompet
        '
        Me.txeCompet.AllowPromptAsInput = False
        Me.txeCompet.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskExcludeLiterals
        Me.txeCompet.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txeCompet.Enabled = False
        Me.txeCompet.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txeCompet.Format = "####\/0#"
        Me.txeCompet.HidePromptOnLeave = True
        Me.txeCompet.Location = New System.Drawing.Point(5, 106)
        Me.txeCompet.Name = "txeCompet"
        Me.txeCompet.ResetOnPrompt = False
        Me.txeCompet.ResetOnSpace = False
        Me.txeCompet.Size = New System.Drawing.Size(73, 20)
        Me.txeCompet.TabIndex = 25
        Me.txeCompet.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        '
        'cbFilial
        '
        Me.cbFilial.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbFilial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbFilial.Location = New System.Drawing.Point(5, 149)
        Me.cbFilial.Name = "cbFilial"
        Me.cbFilial.Size = New System.Drawing.Size(269, 21)
        Me.cbFilial.Style = VBLibrary.VBRUN.ComboBoxConstants.vbComboDropdownList
        Me.cbFilial.TabIndex = 18
        Me.cbFilial.TabStop = False
        '
        'cbTpPess
        '
        Me.cbTpPess.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbTpPess.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbTpPess.Location = New System.Drawing.Point(282, 149)
        Me.cbTpPess.Name = "cbTpPess"
        Me.cbTpPess.Size = New System.Drawing.Size(157, 21)
        Me.cbTpPess.Style = VBLibrary.VBRUN.ComboBoxConstants.vbComboDropdownList
        Me.cbTpPess.TabIndex = 17
        Me.cbTpPess.TabStop = False
        '
        'txNomeFol
        '
        Me.txNomeFol.Enabled = False
        Me.txNomeFol.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txNomeFol.Location = New System.Drawing.Point(170, 106)
        Me.txNomeFol.Name = "txNomeFol"
        Me.txNomeFol.Size = New System.Drawing.Size(269, 20)
        Me.txNomeFol.TabIndex = 16
        Me.txNomeFol.TabStop = False
        '
        'CRTBAR1
        '
        Me.CRTBAR1.Align = VBLibrary.VBRUN.AlignConstants.vbAlignTop
        Me.CRTBAR1.BackColor = System.Drawing.SystemColors.Control
        Me.CRTBAR1.Dock = System.Windows.Forms.DockStyle.Top
        Me.CRTBAR1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CRTBAR1.Location = New System.Drawing.Point(0, 49)
        Me.CRTBAR1.Name = "CRTBAR1"
        Me.CRTBAR1.Size = New System.Drawing.Size(609, 39)
        Me.CRTBAR1.TabIndex = 62
        '
        'Label18
        '
        Me.Label18.Appearance = VBLibrary.VB6AppearanceConstants.vbAppearFlat
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.SystemColors.Window
        Me.Label18.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Blue
        Me.Label18.Location = New System.Drawing.Point(5, 264)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(196, 13)
        Me.Label18.TabIndex = 38
        Me.Label18.Text = "Marque o campo que deseja manter fixo"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.SystemColors.Control
        Me.Label19.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label19.Location = New System.Drawing.Point(5, 231)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(77, 13)
        Me.Label19.TabIndex = 37
        Me.Label19.Text = "Qtde. Lançam."
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.SystemColors.Control
        Me.Label20.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label20.Location = New System.Drawing.Point(242, 231)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(55, 13)
        Me.Label20.TabIndex = 36
        Me.Label20.Text = "Valor Lote"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.BackColor = System.Drawing.SystemColors.Control
        Me.Label27.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label27.Location = New System.Drawing.Point(145, 180)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(73, 13)
        Me.Label27.TabIndex = 33
        Me.Label27.Text = "Denominação"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.BackColor = System.Drawing.SystemColors.Control
        Me.Label28.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label28.Location = New System.Drawing.Point(5, 180)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(53, 13)
        Me.Label28.TabIndex = 32
        Me.Label28.Text = "Cód. Lote"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.BackColor = System.Drawing.SystemColors.Control
        Me.Label30.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label30.Location = New System.Drawing.Point(5, 432)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(162, 13)
        Me.Label30.TabIndex = 24
        Me.Label30.Text = "Tratam. da Referência em horas:"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.BackColor = System.Drawing.SystemColors.Control
        Me.Label29.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.ForeColor = System.Drawing.Color.Blue
        Me.Label29.Location = New System.Drawing.Point(172, 432)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(61, 13)
        Me.Label29.TabIndex = 23
        Me.Label29.Text = "Centesimos"
        '
        'Shape1
        '
        Me.Shape1.Container = Me
        Me.Shape1.Height = 1275.0!
        Me.Shape1.Left = 120.0!
        Me.Shape1.Name = "Shape1"
        Me.Shape1.Name6 = "Shape1"
        Me.Shape1.ParentForm = Me
        Me.Shape1.Top = 1320.0!
        Me.Shape1.Width = 8895.0!
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(5, 133)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(27, 13)
        Me.Label1.TabIndex = 22
        Me.Label1.Text = "Filial"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(282, 133)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(81, 13)
        Me.Label2.TabIndex = 21
        Me.Label2.Text = "Tipo de Pessoa"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(5, 90)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(69, 13)
        Me.Label4.TabIndex = 20
        Me.Label4.Text = "Competência"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.SystemColors.Control
        Me.Label12.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(111, 90)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(60, 13)
        Me.Label12.TabIndex = 19
        Me.Label12.Text = "Folha Atual"
        '
        'f76MovLoteAbertura
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BorderStyle = VBLibrary.VBRUN.FormBorderStyleConstants.vbFixedSingle
        Me.ClientSize = New System.Drawing.Size(609, 456)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.CRTBAR1)
        Me.Controls.Add(Me.Picture1)
        Me.Controls.Add(Me.cmdPlst_001)
        Me.Controls.Add(Me.cmdPlst_000)
        Me.Controls.Add(Me.PL1)
        Me.Controls.Add(Me.chkSomaMov)
        Me.Controls.Add(Me.frDigLanc)
        Me.Controls.Add(Me.cmdOKLanc)
        Me.Controls.Add(Me.cmdSalva)
        Me.Controls.Add(Me.txQtdeLancamento)
        Me.Controls.Add(Me.txTotalLote)
        Me.Controls.Add(Me.cmdIncLote)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdExcl)
        Me.Controls.Add(Me.txDenomLote)
        Me.Controls.Add(Me.txCodLote)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.txeTpFol)
        Me.Controls.Add(Me.txeCompet)
        Me.Controls.Add(Me.cbFilial)
        Me.Controls.Add(Me.cbTpPess)
        Me.Controls.Add(Me.txNomeFol)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.Label27)
        Me.Controls.Add(Me.Label28)
        Me.Controls.Add(Me.Label30)
        Me.Controls.Add(Me.Label29)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label12)
        Me.HelpContextID = 60202300
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(10, 53)
        Me.MaxButton = False
        Me.MDIChild = True
        Me.Name = "f76MovLoteAbertura"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Tag = "6202000"
        Me.Text = "Movimentos"
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Picture1.ResumeLayout(False)
        Me.Picture1.PerformLayout()
        CType(Me.PL1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frDigLanc.ResumeLayout(False)
        Me.frDigLanc.PerformLayout()
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Shape1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region
End Class
