<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f76RelSindicalImp
    Inherits VBLibrary.VB6Form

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

    Private components As System.ComponentModel.IContainer

    Public WithEvents Frame4 As VBLibrary.VB6Frame
    Public WithEvents opQuebra_001 As VBLibrary.VB6OptionButton
    Public WithEvents opQuebra_000 As VBLibrary.VB6OptionButton
    Public WithEvents cbFilial As VBLibrary.VB6ComboBox
    Public WithEvents Picture1 As VBLibrary.VB6PictureBox
    Public WithEvents Label4 As VBLibrary.VB6Label
    Public WithEvents Label8 As VBLibrary.VB6Label
    Public WithEvents Frame7 As VBLibrary.VB6Frame
    Public WithEvents optAbrangencia_000 As VBLibrary.VB6OptionButton
    Public WithEvents optAbrangencia_001 As VBLibrary.VB6OptionButton
    Public WithEvents Frame9 As VBLibrary.VB6Frame
    Public WithEvents chkGpsEsp As VBLibrary.VB6CheckBox
    Public WithEvents txCodGRPS As VBLibrary.VB6TextBox
    Public WithEvents cmdPLst_009 As VBLibrary.VB6CommandButton
    Public WithEvents lblGPS As VBLibrary.VB6Label
    Public WithEvents PL1 As CRPLst80.PL
    Public WithEvents Frame3 As VBLibrary.VB6Frame
    Public WithEvents cmdPLst_010 As VBLibrary.VB6CommandButton
    Public WithEvents txLotac As VBLibrary.VB6TextBox
    Public WithEvents optOpc_002 As VBLibrary.VB6OptionButton
    Public WithEvents optOpc_001 As VBLibrary.VB6OptionButton
    Public WithEvents optOpc_000 As VBLibrary.VB6OptionButton
    Public WithEvents lblLotacao As VBLibrary.VB6Label
    Public WithEvents Frame2 As VBLibrary.VB6Frame
    Public WithEvents cmdPLst_000 As VBLibrary.VB6CommandButton
    Public WithEvents txNomeSind As VBLibrary.VB6TextBox
    Public WithEvents opSind_001 As VBLibrary.VB6OptionButton
    Public WithEvents opSind_000 As VBLibrary.VB6OptionButton
    Public WithEvents Frame1 As VBLibrary.VB6Frame
    Public WithEvents cmdPLst_008 As VBLibrary.VB6CommandButton
    Public WithEvents cmdPLst_007 As VBLibrary.VB6CommandButton
    Public WithEvents txRub7 As VBLibrary.VB6TextBox
    Public WithEvents txRub6 As VBLibrary.VB6TextBox
    Public WithEvents txNomeRel As VBLibrary.VB6TextBox
    Public WithEvents opRel_003 As VBLibrary.VB6OptionButton
    Public WithEvents cmdPLst_006 As VBLibrary.VB6CommandButton
    Public WithEvents cmdPLst_005 As VBLibrary.VB6CommandButton
    Public WithEvents cmdPLst_004 As VBLibrary.VB6CommandButton
    Public WithEvents cmdPLst_003 As VBLibrary.VB6CommandButton
    Public WithEvents cmdPLst_002 As VBLibrary.VB6CommandButton
    Public WithEvents cmdPLst_001 As VBLibrary.VB6CommandButton
    Public WithEvents opRel_002 As VBLibrary.VB6OptionButton
    Public WithEvents opRel_001 As VBLibrary.VB6OptionButton
    Public WithEvents opRel_000 As VBLibrary.VB6OptionButton
    Public WithEvents txRub0 As VBLibrary.VB6TextBox
    Public WithEvents txRub1 As VBLibrary.VB6TextBox
    Public WithEvents txRub2 As VBLibrary.VB6TextBox
    Public WithEvents txRub5 As VBLibrary.VB6TextBox
    Public WithEvents txRub4 As VBLibrary.VB6TextBox
    Public WithEvents txRub3 As VBLibrary.VB6TextBox
    Public WithEvents Label1 As VBLibrary.VB6Label
    Public WithEvents Label2 As VBLibrary.VB6Label
    Public WithEvents Label3 As VBLibrary.VB6Label
    Public WithEvents grCot As VBLibrary.VB6MSFlexGrid
    Public WithEvents txeCompet As VBLibrary.VB6MaskEdBox
    Public WithEvents cmdBuscaFolhas As VBLibrary.VB6CommandButton
    Public WithEvents picOk As VBLibrary.VB6PictureBox
    Public WithEvents CRTBAR1 As CRToolBar80.CRTBAR
    Public WithEvents Label5 As VBLibrary.VB6Label
    Public WithEvents Label11 As VBLibrary.VB6Label
    Public WithEvents Label10 As VBLibrary.VB6Label
    Public WithEvents Label9 As VBLibrary.VB6Label

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f76RelSindicalImp))
        Me.Frame4 = New VBLibrary.VB6Frame()
        Me.opQuebra_001 = New VBLibrary.VB6OptionButton()
        Me.opQuebra_000 = New VBLibrary.VB6OptionButton()
        Me.cbFilial = New VBLibrary.VB6ComboBox()
        Me.Picture1 = New VBLibrary.VB6PictureBox()
        Me.Label8 = New VBLibrary.VB6Label()
        Me.Label4 = New VBLibrary.VB6Label()
        Me.Frame7 = New VBLibrary.VB6Frame()
        Me.optAbrangencia_000 = New VBLibrary.VB6OptionButton()
        Me.optAbrangencia_001 = New VBLibrary.VB6OptionButton()
        Me.Frame9 = New VBLibrary.VB6Frame()
        Me.chkGpsEsp = New VBLibrary.VB6CheckBox()
        Me.txCodGRPS = New VBLibrary.VB6TextBox()
        Me.cmdPLst_009 = New VBLibrary.VB6CommandButton()
        Me.lblGPS = New VBLibrary.VB6Label()
        Me.PL1 = New CRPLst80.PL()
        Me.Frame3 = New VBLibrary.VB6Frame()
        Me.cmdPLst_010 = New VBLibrary.VB6CommandButton()
        Me.txLotac = New VBLibrary.VB6TextBox()
        Me.optOpc_002 = New VBLibrary.VB6OptionButton()
        Me.optOpc_001 = New VBLibrary.VB6OptionButton()
        Me.optOpc_000 = New VBLibrary.VB6OptionButton()
        Me.lblLotacao = New VBLibrary.VB6Label()
        Me.Frame2 = New VBLibrary.VB6Frame()
        Me.cmdPLst_000 = New VBLibrary.VB6CommandButton()
        Me.txNomeSind = New VBLibrary.VB6TextBox()
        Me.opSind_001 = New VBLibrary.VB6OptionButton()
        Me.opSind_000 = New VBLibrary.VB6OptionButton()
        Me.Frame1 = New VBLibrary.VB6Frame()
        Me.cmdPLst_008 = New VBLibrary.VB6CommandButton()
        Me.cmdPLst_007 = New VBLibrary.VB6CommandButton()
        Me.txRub7 = New VBLibrary.VB6TextBox()
        Me.txRub6 = New VBLibrary.VB6TextBox()
        Me.txNomeRel = New VBLibrary.VB6TextBox()
        Me.opRel_003 = New VBLibrary.VB6OptionButton()
        Me.cmdPLst_006 = New VBLibrary.VB6CommandButton()
        Me.cmdPLst_005 = New VBLibrary.VB6CommandButton()
        Me.cmdPLst_004 = New VBLibrary.VB6CommandButton()
        Me.cmdPLst_003 = New VBLibrary.VB6CommandButton()
        Me.cmdPLst_002 = New VBLibrary.VB6CommandButton()
        Me.cmdPLst_001 = New VBLibrary.VB6CommandButton()
        Me.opRel_002 = New VBLibrary.VB6OptionButton()
        Me.opRel_001 = New VBLibrary.VB6OptionButton()
        Me.opRel_000 = New VBLibrary.VB6OptionButton()
        Me.txRub0 = New VBLibrary.VB6TextBox()
        Me.txRub1 = New VBLibrary.VB6TextBox()
        Me.txRub2 = New VBLibrary.VB6TextBox()
        Me.txRub5 = New VBLibrary.VB6TextBox()
        Me.txRub4 = New VBLibrary.VB6TextBox()
        Me.txRub3 = New VBLibrary.VB6TextBox()
        Me.Label1 = New VBLibrary.VB6Label()
        Me.Label2 = New VBLibrary.VB6Label()
        Me.Label3 = New VBLibrary.VB6Label()
        Me.grCot = New VBLibrary.VB6MSFlexGrid()
        Me.txeCompet = New VBLibrary.VB6MaskEdBox()
        Me.cmdBuscaFolhas = New VBLibrary.VB6CommandButton()
        Me.picOk = New VBLibrary.VB6PictureBox()
        Me.CRTBAR1 = New CRToolBar80.CRTBAR()
        Me.Label5 = New VBLibrary.VB6Label()
        Me.Label11 = New VBLibrary.VB6Label()
        Me.Label10 = New VBLibrary.VB6Label()
        Me.Label9 = New VBLibrary.VB6Label()
        Me.Frame4.SuspendLayout()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Picture1.SuspendLayout()
        Me.Frame7.SuspendLayout()
        Me.Frame9.SuspendLayout()
        CType(Me.PL1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame3.SuspendLayout()
        Me.Frame2.SuspendLayout()
        Me.Frame1.SuspendLayout()
        CType(Me.grCot, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picOk, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Frame4
        '
        Me.Frame4.BackColor = System.Drawing.SystemColors.Control
        Me.Frame4.Controls.Add(Me.opQuebra_001)
        Me.Frame4.Controls.Add(Me.opQuebra_000)
        Me.Frame4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame4.Location = New System.Drawing.Point(264, 332)
        Me.Frame4.Name = "Frame4"
        Me.Frame4.Size = New System.Drawing.Size(285, 47)
        Me.Frame4.TabIndex = 57
        Me.Frame4.TabStop = False
        Me.Frame4.Text = "Opções de Quebra"
        '
        'opQuebra_001
        '
        Me.opQuebra_001.BackColor = System.Drawing.SystemColors.Control
        Me.opQuebra_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opQuebra_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opQuebra_001.Location = New System.Drawing.Point(164, 21)
        Me.opQuebra_001.Name = "opQuebra_001"
        Me.opQuebra_001.Size = New System.Drawing.Size(112, 17)
        Me.opQuebra_001.TabIndex = 59
        Me.opQuebra_001.TabStop = True
        Me.opQuebra_001.Text = "Lotação"
        Me.opQuebra_001.UseVisualStyleBackColor = False
        '
        'opQuebra_000
        '
        Me.opQuebra_000.BackColor = System.Drawing.SystemColors.Control
        Me.opQuebra_000.Checked = True
        Me.opQuebra_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opQuebra_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opQuebra_000.Location = New System.Drawing.Point(20, 21)
        Me.opQuebra_000.Name = "opQuebra_000"
        Me.opQuebra_000.Size = New System.Drawing.Size(85, 17)
        Me.opQuebra_000.TabIndex = 58
        Me.opQuebra_000.TabStop = True
        Me.opQuebra_000.Text = "Filial"
        Me.opQuebra_000.UseVisualStyleBackColor = False
        '
        'cbFilial
        '
        Me.cbFilial.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbFilial.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbFilial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbFilial.Location = New System.Drawing.Point(8, 250)
        Me.cbFilial.Name = "cbFilial"
        Me.cbFilial.Size = New System.Drawing.Size(253, 21)
        Me.cbFilial.Style = VBLibrary.VBRUN.ComboBoxConstants.vbComboDropdownList
        Me.cbFilial.TabIndex = 52
        '
        'Picture1
        '
        Me.Picture1.BackColor = System.Drawing.SystemColors.Window
        Me.Picture1.BorderStyle = VBLibrary.VB6BorderStyleConstants.vbFixedSingle
        Me.Picture1.Controls.Add(Me.Label8)
        Me.Picture1.Controls.Add(Me.Label4)
        Me.Picture1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Picture1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Picture1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Picture1.Location = New System.Drawing.Point(0, 0)
        Me.Picture1.Name = "Picture1"
        Me.Picture1.Size = New System.Drawing.Size(558, 49)
        Me.Picture1.TabIndex = 48
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(12, 4)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(115, 13)
        Me.Label8.TabIndex = 49
        Me.Label8.Text = "Relações Sindicais"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(36, 24)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(184, 13)
        Me.Label4.TabIndex = 50
        Me.Label4.Text = "Relatório das contribuições sindicais. "
        '
        'Frame7
        '
        Me.Frame7.BackColor = System.Drawing.SystemColors.Control
        Me.Frame7.Controls.Add(Me.optAbrangencia_000)
        Me.Frame7.Controls.Add(Me.optAbrangencia_001)
        Me.Frame7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame7.Location = New System.Drawing.Point(388, 92)
        Me.Frame7.Name = "Frame7"
        Me.Frame7.Size = New System.Drawing.Size(161, 43)
        Me.Frame7.TabIndex = 45
        Me.Frame7.TabStop = False
        Me.Frame7.Text = "Opções de Abrangência"
        '
        'optAbrangencia_000
        '
        Me.optAbrangencia_000.BackColor = System.Drawing.SystemColors.Control
        Me.optAbrangencia_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optAbrangencia_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optAbrangencia_000.Location = New System.Drawing.Point(9, 20)
        Me.optAbrangencia_000.Name = "optAbrangencia_000"
        Me.optAbrangencia_000.Size = New System.Drawing.Size(70, 17)
        Me.optAbrangencia_000.TabIndex = 47
        Me.optAbrangencia_000.TabStop = True
        Me.optAbrangencia_000.Text = "Global"
        Me.optAbrangencia_000.UseVisualStyleBackColor = False
        '
        'optAbrangencia_001
        '
        Me.optAbrangencia_001.BackColor = System.Drawing.SystemColors.Control
        Me.optAbrangencia_001.Checked = True
        Me.optAbrangencia_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optAbrangencia_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optAbrangencia_001.Location = New System.Drawing.Point(86, 20)
        Me.optAbrangencia_001.Name = "optAbrangencia_001"
        Me.optAbrangencia_001.Size = New System.Drawing.Size(70, 17)
        Me.optAbrangencia_001.TabIndex = 46
        Me.optAbrangencia_001.TabStop = True
        Me.optAbrangencia_001.Text = "Empresa"
        Me.optAbrangencia_001.UseVisualStyleBackColor = False
        '
        'Frame9
        '
        Me.Frame9.BackColor = System.Drawing.SystemColors.Control
        Me.Frame9.Controls.Add(Me.chkGpsEsp)
        Me.Frame9.Controls.Add(Me.txCodGRPS)
        Me.Frame9.Controls.Add(Me.cmdPLst_009)
        Me.Frame9.Controls.Add(Me.lblGPS)
        Me.Frame9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame9.Location = New System.Drawing.Point(8, 504)
        Me.Frame9.Name = "Frame9"
        Me.Frame9.Size = New System.Drawing.Size(349, 53)
        Me.Frame9.TabIndex = 40
        Me.Frame9.TabStop = False
        '
        'chkGpsEsp
        '
        Me.chkGpsEsp.BackColor = System.Drawing.SystemColors.Control
        Me.chkGpsEsp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkGpsEsp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkGpsEsp.Location = New System.Drawing.Point(8, 9)
        Me.chkGpsEsp.Name = "chkGpsEsp"
        Me.chkGpsEsp.Size = New System.Drawing.Size(154, 16)
        Me.chkGpsEsp.TabIndex = 43
        Me.chkGpsEsp.Text = "Seleciona GPS Específica"
        Me.chkGpsEsp.UseVisualStyleBackColor = False
        '
        'txCodGRPS
        '
        Me.txCodGRPS.Enabled = False
        Me.txCodGRPS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txCodGRPS.Location = New System.Drawing.Point(8, 28)
        Me.txCodGRPS.MaxLength = 4
        Me.txCodGRPS.Name = "txCodGRPS"
        Me.txCodGRPS.Size = New System.Drawing.Size(49, 20)
        Me.txCodGRPS.TabIndex = 42
        Me.txCodGRPS.TabStop = False
        Me.txCodGRPS.Text = " "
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
        Me.cmdPLst_009.TabIndex = 41
        Me.cmdPLst_009.Text = "..."
        Me.cmdPLst_009.UseVisualStyleBackColor = False
        '
        'lblGPS
        '
        Me.lblGPS.BackColor = System.Drawing.SystemColors.Control
        Me.lblGPS.BorderStyle = VBLibrary.VB6BorderStyleConstants.vbFixedSingle
        Me.lblGPS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGPS.ForeColor = System.Drawing.Color.Blue
        Me.lblGPS.Location = New System.Drawing.Point(86, 30)
        Me.lblGPS.Name = "lblGPS"
        Me.lblGPS.Size = New System.Drawing.Size(257, 17)
        Me.lblGPS.TabIndex = 44
        Me.lblGPS.Text = "GRPS"
        '
        'PL1
        '
        Me.PL1.BackColor = System.Drawing.SystemColors.Control
        Me.PL1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PL1.InvisibleAtRuntime = True
        Me.PL1.KeyPreview = True
        Me.PL1.Location = New System.Drawing.Point(276, 88)
        Me.PL1.Name = "PL1"
        Me.PL1.Size = New System.Drawing.Size(22, 22)
        Me.PL1.TabIndex = 58
        '
        'Frame3
        '
        Me.Frame3.BackColor = System.Drawing.SystemColors.Control
        Me.Frame3.Controls.Add(Me.cmdPLst_010)
        Me.Frame3.Controls.Add(Me.txLotac)
        Me.Frame3.Controls.Add(Me.optOpc_002)
        Me.Frame3.Controls.Add(Me.optOpc_001)
        Me.Frame3.Controls.Add(Me.optOpc_000)
        Me.Frame3.Controls.Add(Me.lblLotacao)
        Me.Frame3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame3.Location = New System.Drawing.Point(8, 272)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.Size = New System.Drawing.Size(253, 107)
        Me.Frame3.TabIndex = 23
        Me.Frame3.TabStop = False
        Me.Frame3.Text = "Opções de Emissão"
        '
        'cmdPLst_010
        '
        Me.cmdPLst_010.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPLst_010.Enabled = False
        Me.cmdPLst_010.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPLst_010.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPLst_010.Location = New System.Drawing.Point(140, 67)
        Me.cmdPLst_010.Name = "cmdPLst_010"
        Me.cmdPLst_010.Picture = CType(resources.GetObject("cmdPLst_010.Picture"), System.Drawing.Image)
        Me.cmdPLst_010.Size = New System.Drawing.Size(24, 22)
        Me.cmdPLst_010.TabIndex = 55
        Me.cmdPLst_010.Text = "..."
        Me.cmdPLst_010.UseVisualStyleBackColor = False
        '
        'txLotac
        '
        Me.txLotac.Enabled = False
        Me.txLotac.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txLotac.Location = New System.Drawing.Point(28, 68)
        Me.txLotac.MaxLength = 17
        Me.txLotac.Name = "txLotac"
        Me.txLotac.Size = New System.Drawing.Size(109, 20)
        Me.txLotac.TabIndex = 54
        '
        'optOpc_002
        '
        Me.optOpc_002.BackColor = System.Drawing.SystemColors.Control
        Me.optOpc_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optOpc_002.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optOpc_002.Location = New System.Drawing.Point(12, 50)
        Me.optOpc_002.Name = "optOpc_002"
        Me.optOpc_002.Size = New System.Drawing.Size(152, 16)
        Me.optOpc_002.TabIndex = 53
        Me.optOpc_002.TabStop = True
        Me.optOpc_002.Text = "Lotação Específica"
        Me.optOpc_002.UseVisualStyleBackColor = False
        '
        'optOpc_001
        '
        Me.optOpc_001.BackColor = System.Drawing.SystemColors.Control
        Me.optOpc_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optOpc_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optOpc_001.Location = New System.Drawing.Point(12, 33)
        Me.optOpc_001.Name = "optOpc_001"
        Me.optOpc_001.Size = New System.Drawing.Size(98, 16)
        Me.optOpc_001.TabIndex = 25
        Me.optOpc_001.TabStop = True
        Me.optOpc_001.Text = "Filial Específica"
        Me.optOpc_001.UseVisualStyleBackColor = False
        '
        'optOpc_000
        '
        Me.optOpc_000.BackColor = System.Drawing.SystemColors.Control
        Me.optOpc_000.Checked = True
        Me.optOpc_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optOpc_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optOpc_000.Location = New System.Drawing.Point(12, 16)
        Me.optOpc_000.Name = "optOpc_000"
        Me.optOpc_000.Size = New System.Drawing.Size(89, 16)
        Me.optOpc_000.TabIndex = 24
        Me.optOpc_000.TabStop = True
        Me.optOpc_000.Text = "Empresa"
        Me.optOpc_000.UseVisualStyleBackColor = False
        '
        'lblLotacao
        '
        Me.lblLotacao.BackColor = System.Drawing.SystemColors.Control
        Me.lblLotacao.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.lblLotacao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLotacao.ForeColor = System.Drawing.Color.Blue
        Me.lblLotacao.Location = New System.Drawing.Point(25, 90)
        Me.lblLotacao.Name = "lblLotacao"
        Me.lblLotacao.Size = New System.Drawing.Size(209, 13)
        Me.lblLotacao.TabIndex = 56
        Me.lblLotacao.Text = "Lotação"
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me.cmdPLst_000)
        Me.Frame2.Controls.Add(Me.txNomeSind)
        Me.Frame2.Controls.Add(Me.opSind_001)
        Me.Frame2.Controls.Add(Me.opSind_000)
        Me.Frame2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(264, 236)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Size = New System.Drawing.Size(285, 89)
        Me.Frame2.TabIndex = 19
        Me.Frame2.TabStop = False
        Me.Frame2.Text = "Sindicato"
        '
        'cmdPLst_000
        '
        Me.cmdPLst_000.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPLst_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPLst_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPLst_000.Location = New System.Drawing.Point(256, 55)
        Me.cmdPLst_000.Name = "cmdPLst_000"
        Me.cmdPLst_000.Picture = CType(resources.GetObject("cmdPLst_000.Picture"), System.Drawing.Image)
        Me.cmdPLst_000.Size = New System.Drawing.Size(24, 22)
        Me.cmdPLst_000.TabIndex = 26
        Me.cmdPLst_000.Text = "..."
        Me.cmdPLst_000.UseVisualStyleBackColor = False
        '
        'txNomeSind
        '
        Me.txNomeSind.Enabled = False
        Me.txNomeSind.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txNomeSind.Location = New System.Drawing.Point(28, 56)
        Me.txNomeSind.Name = "txNomeSind"
        Me.txNomeSind.Size = New System.Drawing.Size(225, 20)
        Me.txNomeSind.TabIndex = 22
        '
        'opSind_001
        '
        Me.opSind_001.BackColor = System.Drawing.SystemColors.Control
        Me.opSind_001.Enabled = False
        Me.opSind_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opSind_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opSind_001.Location = New System.Drawing.Point(12, 37)
        Me.opSind_001.Name = "opSind_001"
        Me.opSind_001.Size = New System.Drawing.Size(97, 16)
        Me.opSind_001.TabIndex = 21
        Me.opSind_001.TabStop = True
        Me.opSind_001.Text = "Específico"
        Me.opSind_001.UseVisualStyleBackColor = False
        '
        'opSind_000
        '
        Me.opSind_000.BackColor = System.Drawing.SystemColors.Control
        Me.opSind_000.Checked = True
        Me.opSind_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opSind_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opSind_000.Location = New System.Drawing.Point(12, 17)
        Me.opSind_000.Name = "opSind_000"
        Me.opSind_000.Size = New System.Drawing.Size(77, 16)
        Me.opSind_000.TabIndex = 20
        Me.opSind_000.TabStop = True
        Me.opSind_000.Text = "Todos"
        Me.opSind_000.UseVisualStyleBackColor = False
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.cmdPLst_008)
        Me.Frame1.Controls.Add(Me.cmdPLst_007)
        Me.Frame1.Controls.Add(Me.txRub7)
        Me.Frame1.Controls.Add(Me.txRub6)
        Me.Frame1.Controls.Add(Me.txNomeRel)
        Me.Frame1.Controls.Add(Me.opRel_003)
        Me.Frame1.Controls.Add(Me.cmdPLst_006)
        Me.Frame1.Controls.Add(Me.cmdPLst_005)
        Me.Frame1.Controls.Add(Me.cmdPLst_004)
        Me.Frame1.Controls.Add(Me.cmdPLst_003)
        Me.Frame1.Controls.Add(Me.cmdPLst_002)
        Me.Frame1.Controls.Add(Me.cmdPLst_001)
        Me.Frame1.Controls.Add(Me.opRel_002)
        Me.Frame1.Controls.Add(Me.opRel_001)
        Me.Frame1.Controls.Add(Me.opRel_000)
        Me.Frame1.Controls.Add(Me.txRub0)
        Me.Frame1.Controls.Add(Me.txRub1)
        Me.Frame1.Controls.Add(Me.txRub2)
        Me.Frame1.Controls.Add(Me.txRub5)
        Me.Frame1.Controls.Add(Me.txRub4)
        Me.Frame1.Controls.Add(Me.txRub3)
        Me.Frame1.Controls.Add(Me.Label1)
        Me.Frame1.Controls.Add(Me.Label2)
        Me.Frame1.Controls.Add(Me.Label3)
        Me.Frame1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(8, 384)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Size = New System.Drawing.Size(541, 121)
        Me.Frame1.TabIndex = 7
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "Relatório"
        '
        'cmdPLst_008
        '
        Me.cmdPLst_008.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPLst_008.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPLst_008.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPLst_008.Location = New System.Drawing.Point(484, 93)
        Me.cmdPLst_008.Name = "cmdPLst_008"
        Me.cmdPLst_008.Picture = CType(resources.GetObject("cmdPLst_008.Picture"), System.Drawing.Image)
        Me.cmdPLst_008.Size = New System.Drawing.Size(24, 22)
        Me.cmdPLst_008.TabIndex = 38
        Me.cmdPLst_008.Text = "..."
        Me.cmdPLst_008.UseVisualStyleBackColor = False
        '
        'cmdPLst_007
        '
        Me.cmdPLst_007.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPLst_007.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPLst_007.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPLst_007.Location = New System.Drawing.Point(352, 93)
        Me.cmdPLst_007.Name = "cmdPLst_007"
        Me.cmdPLst_007.Picture = CType(resources.GetObject("cmdPLst_007.Picture"), System.Drawing.Image)
        Me.cmdPLst_007.Size = New System.Drawing.Size(24, 22)
        Me.cmdPLst_007.TabIndex = 37
        Me.cmdPLst_007.Text = "..."
        Me.cmdPLst_007.UseVisualStyleBackColor = False
        '
        'txRub7
        '
        Me.txRub7.Enabled = False
        Me.txRub7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txRub7.Location = New System.Drawing.Point(424, 94)
        Me.txRub7.Name = "txRub7"
        Me.txRub7.Size = New System.Drawing.Size(57, 20)
        Me.txRub7.TabIndex = 36
        '
        'txRub6
        '
        Me.txRub6.Enabled = False
        Me.txRub6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txRub6.Location = New System.Drawing.Point(292, 94)
        Me.txRub6.Name = "txRub6"
        Me.txRub6.Size = New System.Drawing.Size(57, 20)
        Me.txRub6.TabIndex = 35
        '
        'txNomeRel
        '
        Me.txNomeRel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txNomeRel.Location = New System.Drawing.Point(36, 80)
        Me.txNomeRel.MaxLength = 30
        Me.txNomeRel.Name = "txNomeRel"
        Me.txNomeRel.Size = New System.Drawing.Size(233, 20)
        Me.txNomeRel.TabIndex = 34
        '
        'opRel_003
        '
        Me.opRel_003.BackColor = System.Drawing.SystemColors.Control
        Me.opRel_003.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opRel_003.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opRel_003.Location = New System.Drawing.Point(16, 82)
        Me.opRel_003.Name = "opRel_003"
        Me.opRel_003.Size = New System.Drawing.Size(13, 13)
        Me.opRel_003.TabIndex = 33
        Me.opRel_003.TabStop = True
        Me.opRel_003.UseVisualStyleBackColor = False
        '
        'cmdPLst_006
        '
        Me.cmdPLst_006.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPLst_006.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPLst_006.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPLst_006.Location = New System.Drawing.Point(484, 71)
        Me.cmdPLst_006.Name = "cmdPLst_006"
        Me.cmdPLst_006.Picture = CType(resources.GetObject("cmdPLst_006.Picture"), System.Drawing.Image)
        Me.cmdPLst_006.Size = New System.Drawing.Size(24, 22)
        Me.cmdPLst_006.TabIndex = 32
        Me.cmdPLst_006.Text = "..."
        Me.cmdPLst_006.UseVisualStyleBackColor = False
        '
        'cmdPLst_005
        '
        Me.cmdPLst_005.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPLst_005.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPLst_005.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPLst_005.Location = New System.Drawing.Point(484, 49)
        Me.cmdPLst_005.Name = "cmdPLst_005"
        Me.cmdPLst_005.Picture = CType(resources.GetObject("cmdPLst_005.Picture"), System.Drawing.Image)
        Me.cmdPLst_005.Size = New System.Drawing.Size(24, 22)
        Me.cmdPLst_005.TabIndex = 31
        Me.cmdPLst_005.Text = "..."
        Me.cmdPLst_005.UseVisualStyleBackColor = False
        '
        'cmdPLst_004
        '
        Me.cmdPLst_004.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPLst_004.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPLst_004.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPLst_004.Location = New System.Drawing.Point(484, 27)
        Me.cmdPLst_004.Name = "cmdPLst_004"
        Me.cmdPLst_004.Picture = CType(resources.GetObject("cmdPLst_004.Picture"), System.Drawing.Image)
        Me.cmdPLst_004.Size = New System.Drawing.Size(24, 22)
        Me.cmdPLst_004.TabIndex = 30
        Me.cmdPLst_004.Text = "..."
        Me.cmdPLst_004.UseVisualStyleBackColor = False
        '
        'cmdPLst_003
        '
        Me.cmdPLst_003.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPLst_003.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPLst_003.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPLst_003.Location = New System.Drawing.Point(352, 71)
        Me.cmdPLst_003.Name = "cmdPLst_003"
        Me.cmdPLst_003.Picture = CType(resources.GetObject("cmdPLst_003.Picture"), System.Drawing.Image)
        Me.cmdPLst_003.Size = New System.Drawing.Size(24, 22)
        Me.cmdPLst_003.TabIndex = 29
        Me.cmdPLst_003.Text = "..."
        Me.cmdPLst_003.UseVisualStyleBackColor = False
        '
        'cmdPLst_002
        '
        Me.cmdPLst_002.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPLst_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPLst_002.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPLst_002.Location = New System.Drawing.Point(352, 49)
        Me.cmdPLst_002.Name = "cmdPLst_002"
        Me.cmdPLst_002.Picture = CType(resources.GetObject("cmdPLst_002.Picture"), System.Drawing.Image)
        Me.cmdPLst_002.Size = New System.Drawing.Size(24, 22)
        Me.cmdPLst_002.TabIndex = 28
        Me.cmdPLst_002.Text = "..."
        Me.cmdPLst_002.UseVisualStyleBackColor = False
        '
        'cmdPLst_001
        '
        Me.cmdPLst_001.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPLst_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPLst_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPLst_001.Location = New System.Drawing.Point(352, 27)
        Me.cmdPLst_001.Name = "cmdPLst_001"
        Me.cmdPLst_001.Picture = CType(resources.GetObject("cmdPLst_001.Picture"), System.Drawing.Image)
        Me.cmdPLst_001.Size = New System.Drawing.Size(24, 22)
        Me.cmdPLst_001.TabIndex = 27
        Me.cmdPLst_001.Text = "..."
        Me.cmdPLst_001.UseVisualStyleBackColor = False
        '
        'opRel_002
        '
        Me.opRel_002.BackColor = System.Drawing.SystemColors.Control
        Me.opRel_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opRel_002.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opRel_002.Location = New System.Drawing.Point(16, 60)
        Me.opRel_002.Name = "opRel_002"
        Me.opRel_002.Size = New System.Drawing.Size(174, 16)
        Me.opRel_002.TabIndex = 18
        Me.opRel_002.TabStop = True
        Me.opRel_002.Text = "Contribuição Assistencial"
        Me.opRel_002.UseVisualStyleBackColor = False
        '
        'opRel_001
        '
        Me.opRel_001.BackColor = System.Drawing.SystemColors.Control
        Me.opRel_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opRel_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opRel_001.Location = New System.Drawing.Point(16, 40)
        Me.opRel_001.Name = "opRel_001"
        Me.opRel_001.Size = New System.Drawing.Size(186, 16)
        Me.opRel_001.TabIndex = 17
        Me.opRel_001.TabStop = True
        Me.opRel_001.Text = "Contribuição Confederativa"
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
        Me.opRel_000.Size = New System.Drawing.Size(134, 16)
        Me.opRel_000.TabIndex = 16
        Me.opRel_000.TabStop = True
        Me.opRel_000.Text = "Imposto Sindical"
        Me.opRel_000.UseVisualStyleBackColor = False
        '
        'txRub0
        '
        Me.txRub0.Enabled = False
        Me.txRub0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txRub0.Location = New System.Drawing.Point(292, 28)
        Me.txRub0.Name = "txRub0"
        Me.txRub0.Size = New System.Drawing.Size(57, 20)
        Me.txRub0.TabIndex = 13
        '
        'txRub1
        '
        Me.txRub1.Enabled = False
        Me.txRub1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txRub1.Location = New System.Drawing.Point(292, 50)
        Me.txRub1.Name = "txRub1"
        Me.txRub1.Size = New System.Drawing.Size(57, 20)
        Me.txRub1.TabIndex = 12
        '
        'txRub2
        '
        Me.txRub2.Enabled = False
        Me.txRub2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txRub2.Location = New System.Drawing.Point(292, 72)
        Me.txRub2.Name = "txRub2"
        Me.txRub2.Size = New System.Drawing.Size(57, 20)
        Me.txRub2.TabIndex = 11
        '
        'txRub5
        '
        Me.txRub5.Enabled = False
        Me.txRub5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txRub5.Location = New System.Drawing.Point(424, 72)
        Me.txRub5.Name = "txRub5"
        Me.txRub5.Size = New System.Drawing.Size(57, 20)
        Me.txRub5.TabIndex = 10
        '
        'txRub4
        '
        Me.txRub4.Enabled = False
        Me.txRub4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txRub4.Location = New System.Drawing.Point(424, 50)
        Me.txRub4.Name = "txRub4"
        Me.txRub4.Size = New System.Drawing.Size(57, 20)
        Me.txRub4.TabIndex = 9
        '
        'txRub3
        '
        Me.txRub3.Enabled = False
        Me.txRub3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txRub3.Location = New System.Drawing.Point(424, 28)
        Me.txRub3.Name = "txRub3"
        Me.txRub3.Size = New System.Drawing.Size(57, 20)
        Me.txRub3.TabIndex = 8
        '
        'Label1
        '
        Me.Label1.Appearance = VBLibrary.VB6AppearanceConstants.vbFlat
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Blue
        Me.Label1.Location = New System.Drawing.Point(92, 102)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(108, 13)
        Me.Label1.TabIndex = 39
        Me.Label1.Text = "(Especifique o Título)"
        '
        'Label2
        '
        Me.Label2.Appearance = VBLibrary.VB6AppearanceConstants.vbFlat
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.Window
        Me.Label2.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Blue
        Me.Label2.Location = New System.Drawing.Point(288, 11)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(110, 13)
        Me.Label2.TabIndex = 15
        Me.Label2.Text = "Rub. Base de Cálculo"
        '
        'Label3
        '
        Me.Label3.Appearance = VBLibrary.VB6AppearanceConstants.vbFlat
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.SystemColors.Window
        Me.Label3.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Blue
        Me.Label3.Location = New System.Drawing.Point(420, 11)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(92, 13)
        Me.Label3.TabIndex = 14
        Me.Label3.Text = "Rub. Contribuição"
        '
        'grCot
        '
        Me.grCot.AllowBigSelection = False
        Me.grCot.AllowUserResizing = VBLibrary.MSFlexGridLib.AllowUserResizeSettings.flexResizeColumns
        Me.grCot.Appearance = VBLibrary.MSFlexGridLib.AppearanceSettings.flexFlat
        Me.grCot.BackColor = System.Drawing.Color.White
        Me.grCot.BackColorBkg = System.Drawing.Color.Empty
        Me.grCot.BackColorFixed = System.Drawing.Color.Empty
        Me.grCot.BackColorSel = System.Drawing.Color.Empty
        Me.grCot.BorderStyle = VBLibrary.MSFlexGridLib.BorderStyleSettings.flexBorderNone
        Me.grCot.FixedCols = 0
        Me.grCot.FocusRect = VBLibrary.MSFlexGridLib.FocusRectSettings.flexFocusNone
        Me.grCot.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grCot.ForeColorFixed = System.Drawing.Color.Empty
        Me.grCot.ForeColorSel = System.Drawing.Color.Empty
        Me.grCot.FormatString = Nothing
        Me.grCot.GridColor = System.Drawing.Color.Empty
        Me.grCot.GridColorFixed = System.Drawing.Color.Empty
        Me.grCot.GridLines = VBLibrary.MSFlexGridLib.GridLineSettings.flexGridNone
        Me.grCot.GridLinesFixed = VBLibrary.MSFlexGridLib.GridLineSettings.flexGridNone
        Me.grCot.GridLineWidth = CType(0, Short)
        Me.grCot.HighLight = VBLibrary.MSFlexGridLib.HighLightSettings.flexHighlightNever
        Me.grCot.Location = New System.Drawing.Point(8, 140)
        Me.grCot.Name = "grCot"
        Me.grCot.Redraw = False
        Me.grCot.ScrollBars = VBLibrary.MSFlexGridLib.ScrollBarsSettings.flexScrollBarVertical
        Me.grCot.SelectionMode = VBLibrary.MSFlexGridLib.SelectionModeSettings.flexSelectionByRow
        Me.grCot.Size = New System.Drawing.Size(541, 89)
        Me.grCot.TabIndex = 6
        '
        'txeCompet
        '
        Me.txeCompet.AllowPromptAsInput = False
        Me.txeCompet.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskExcludeLiterals
        Me.txeCompet.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txeCompet.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txeCompet.HidePromptOnLeave = True
        Me.txeCompet.Location = New System.Drawing.Point(8, 101)
        Me.txeCompet.Name = "txeCompet"
        Me.txeCompet.ResetOnPrompt = False
        Me.txeCompet.ResetOnSpace = False
        Me.txeCompet.Size = New System.Drawing.Size(73, 20)
        Me.txeCompet.TabIndex = 0
        Me.txeCompet.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        '
        'cmdBuscaFolhas
        '
        Me.cmdBuscaFolhas.BackColor = System.Drawing.SystemColors.Control
        Me.cmdBuscaFolhas.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdBuscaFolhas.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdBuscaFolhas.Location = New System.Drawing.Point(100, 100)
        Me.cmdBuscaFolhas.Name = "cmdBuscaFolhas"
        Me.cmdBuscaFolhas.Size = New System.Drawing.Size(93, 22)
        Me.cmdBuscaFolhas.TabIndex = 1
        Me.cmdBuscaFolhas.Text = "&Busca Folhas"
        Me.cmdBuscaFolhas.UseVisualStyleBackColor = False
        '
        'picOk
        '
        Me.picOk.Appearance = VBLibrary.VB6AppearanceConstants.vbFlat
        Me.picOk.BackColor = System.Drawing.SystemColors.Window
        Me.picOk.BackgroundImage = CType(resources.GetObject("picOk.BackgroundImage"), System.Drawing.Image)
        Me.picOk.BorderStyle = VBLibrary.VB6BorderStyleConstants.vbFixedSingle
        Me.picOk.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.picOk.ForeColor = System.Drawing.SystemColors.WindowText
        Me.picOk.Location = New System.Drawing.Point(236, 96)
        Me.picOk.Name = "picOk"
        Me.picOk.Size = New System.Drawing.Size(25, 17)
        Me.picOk.TabIndex = 2
        Me.picOk.Visible = False
        '
        'CRTBAR1
        '
        Me.CRTBAR1.Align = VBLibrary.VBRUN.AlignConstants.vbAlignTop
        Me.CRTBAR1.BackColor = System.Drawing.SystemColors.Control
        Me.CRTBAR1.Dock = System.Windows.Forms.DockStyle.Top
        Me.CRTBAR1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CRTBAR1.Location = New System.Drawing.Point(0, 49)
        Me.CRTBAR1.Name = "CRTBAR1"
        Me.CRTBAR1.Size = New System.Drawing.Size(558, 39)
        Me.CRTBAR1.TabIndex = 51
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(5, 233)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(27, 13)
        Me.Label5.TabIndex = 60
        Me.Label5.Text = "Filial"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.SystemColors.Control
        Me.Label11.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(6, 86)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(69, 13)
        Me.Label11.TabIndex = 5
        Me.Label11.Text = "Competência"
        '
        'Label10
        '
        Me.Label10.Appearance = VBLibrary.VB6AppearanceConstants.vbFlat
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.SystemColors.Window
        Me.Label10.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Blue
        Me.Label10.Location = New System.Drawing.Point(104, 124)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(197, 13)
        Me.Label10.TabIndex = 3
        Me.Label10.Text = "(Assinale a folha integrante do Relatório)"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.SystemColors.Control
        Me.Label9.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(5, 124)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(78, 13)
        Me.Label9.TabIndex = 4
        Me.Label9.Text = "Lista de Folhas"
        '
        'f76RelSindicalImp
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BorderStyle = VBLibrary.VBRUN.FormBorderStyleConstants.vbFixedSingle
        Me.ClientSize = New System.Drawing.Size(558, 562)
        Me.Controls.Add(Me.CRTBAR1)
        Me.Controls.Add(Me.Picture1)
        Me.Controls.Add(Me.Frame4)
        Me.Controls.Add(Me.cbFilial)
        Me.Controls.Add(Me.Frame7)
        Me.Controls.Add(Me.Frame9)
        Me.Controls.Add(Me.PL1)
        Me.Controls.Add(Me.Frame3)
        Me.Controls.Add(Me.Frame2)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.grCot)
        Me.Controls.Add(Me.txeCompet)
        Me.Controls.Add(Me.cmdBuscaFolhas)
        Me.Controls.Add(Me.picOk)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.HelpContextID = 60400000
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(44, 65)
        Me.MaxButton = False
        Me.MDIChild = True
        Me.Name = "f76RelSindicalImp"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Relatórios"
        Me.Frame4.ResumeLayout(False)
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Picture1.ResumeLayout(False)
        Me.Picture1.PerformLayout()
        Me.Frame7.ResumeLayout(False)
        Me.Frame9.ResumeLayout(False)
        Me.Frame9.PerformLayout()
        CType(Me.PL1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame3.ResumeLayout(False)
        Me.Frame3.PerformLayout()
        Me.Frame2.ResumeLayout(False)
        Me.Frame2.PerformLayout()
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        CType(Me.grCot, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picOk, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
