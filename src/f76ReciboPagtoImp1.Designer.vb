<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class f76ReciboPagtoImp1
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

    Private components As System.ComponentModel.IContainer
    Public WithEvents CMDialog1_old As VBLibrary.VB6CommonDialog
    Public WithEvents PL1 As CRPLst80.PL
    Public WithEvents SSTab As VBLibrary.VB6SSTab
    Public WithEvents SSTab_TabPage0 As System.Windows.Forms.TabPage
    Public WithEvents fraOrdemEmissao As VBLibrary.VB6Frame
    Public WithEvents optOrdem_001 As VBLibrary.VB6OptionButton
    Public WithEvents optOrdem_000 As VBLibrary.VB6OptionButton
    Public WithEvents Frame3 As VBLibrary.VB6Frame
    Public WithEvents txMens1 As VBLibrary.VB6TextBox
    Public WithEvents txMens2 As VBLibrary.VB6TextBox
    Public WithEvents FramePDF As VBLibrary.VB6Frame
    Public WithEvents ChkExpPDF As VBLibrary.VB6CheckBox
    Public WithEvents cmdLimpaColab As VBLibrary.VB6CommandButton
    Public WithEvents txColabs As VBLibrary.VB6TextBox
    Public WithEvents cbFilial As VBLibrary.VB6ComboBox
    Public WithEvents Frame2 As VBLibrary.VB6Frame
    Public WithEvents optOpc_006 As VBLibrary.VB6OptionButton
    Public WithEvents optOpc_000 As VBLibrary.VB6OptionButton
    Public WithEvents optOpc_001 As VBLibrary.VB6OptionButton
    Public WithEvents optOpc_003 As VBLibrary.VB6OptionButton
    Public WithEvents optOpc_004 As VBLibrary.VB6OptionButton
    Public WithEvents optOpc_002 As VBLibrary.VB6OptionButton
    Public WithEvents optOpc_005 As VBLibrary.VB6OptionButton
    Public WithEvents Frame1 As VBLibrary.VB6Frame
    Public WithEvents txNmRel As VBLibrary.VB6TextBox
    Public WithEvents cmdPLst_001 As VBLibrary.VB6CommandButton
    Public WithEvents Label24 As VBLibrary.VB6Label
    Public WithEvents txLotac As VBLibrary.VB6TextBox
    Public WithEvents cmdPLst_000 As VBLibrary.VB6CommandButton
    Public WithEvents Frame7 As VBLibrary.VB6Frame
    Public WithEvents opEstrLot_000 As VBLibrary.VB6OptionButton
    Public WithEvents txSubDvLot As VBLibrary.VB6TextBox
    Public WithEvents cmdPLst_005 As VBLibrary.VB6CommandButton
    Public WithEvents opEstrLot_001 As VBLibrary.VB6OptionButton
    Public WithEvents cmdPLst_003 As VBLibrary.VB6CommandButton
    Public WithEvents txCodGRPS As VBLibrary.VB6TextBox
    Public WithEvents Label4 As VBLibrary.VB6Label
    Public WithEvents Label2 As VBLibrary.VB6Label
    Public WithEvents lblLotacao As VBLibrary.VB6Label
    Public WithEvents Label1 As VBLibrary.VB6Label
    Public WithEvents lblGPS As VBLibrary.VB6Label
    Public WithEvents Label3 As VBLibrary.VB6Label
    Public WithEvents SSTab_TabPage1 As System.Windows.Forms.TabPage
    Public WithEvents Frame5 As VBLibrary.VB6Frame
    Public WithEvents lstTpFol As VBLibrary.VB6ListBox
    Public WithEvents cmdSelTodos As VBLibrary.VB6CommandButton
    Public WithEvents cmdDesmTodos As VBLibrary.VB6CommandButton
    Public WithEvents Frame4 As VBLibrary.VB6Frame
    Public WithEvents txeCompet_000 As VBLibrary.VB6MaskEdBox
    Public WithEvents txeCompet_001 As VBLibrary.VB6MaskEdBox
    Public WithEvents Label18 As VBLibrary.VB6Label
    Public WithEvents Label17 As VBLibrary.VB6Label
    Public WithEvents Picture1 As VBLibrary.VB6PictureBox
    Public WithEvents Label12 As VBLibrary.VB6Label
    Public WithEvents Label11 As VBLibrary.VB6Label
    Public WithEvents CRMATR1 As CRSelMat80.CRMATR
    Public WithEvents CRTBAR1 As CRToolBar80.CRTBAR
    Public WithEvents Label7 As VBLibrary.VB6Label
    Public WithEvents txTime As VBLibrary.VB6TextBox
    Public WithEvents lblTime As VBLibrary.VB6Label
    Public WithEvents Label5 As VBLibrary.VB6Label
    Public WithEvents optOpc_007 As VBLibrary.VB6OptionButton

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f76ReciboPagtoImp1))
        Me.CMDialog1_old = New VBLibrary.VB6CommonDialog()
        Me.PL1 = New CRPLst80.PL()
        Me.SSTab = New VBLibrary.VB6SSTab()
        Me.SSTab_TabPage0 = New System.Windows.Forms.TabPage()
        Me.fraOrdemEmissao = New VBLibrary.VB6Frame()
        Me.optOrdem_001 = New VBLibrary.VB6OptionButton()
        Me.optOrdem_000 = New VBLibrary.VB6OptionButton()
        Me.Frame3 = New VBLibrary.VB6Frame()
        Me.txMens1 = New VBLibrary.VB6TextBox()
        Me.txMens2 = New VBLibrary.VB6TextBox()
        Me.FramePDF = New VBLibrary.VB6Frame()
        Me.ChkExpPDF = New VBLibrary.VB6CheckBox()
        Me.cmdLimpaColab = New VBLibrary.VB6CommandButton()
        Me.txColabs = New VBLibrary.VB6TextBox()
        Me.cbFilial = New VBLibrary.VB6ComboBox()
        Me.Frame2 = New VBLibrary.VB6Frame()
        Me.optOpc_007 = New VBLibrary.VB6OptionButton()
        Me.optOpc_006 = New VBLibrary.VB6OptionButton()
        Me.optOpc_000 = New VBLibrary.VB6OptionButton()
        Me.optOpc_001 = New VBLibrary.VB6OptionButton()
        Me.optOpc_003 = New VBLibrary.VB6OptionButton()
        Me.optOpc_004 = New VBLibrary.VB6OptionButton()
        Me.optOpc_002 = New VBLibrary.VB6OptionButton()
        Me.optOpc_005 = New VBLibrary.VB6OptionButton()
        Me.Frame1 = New VBLibrary.VB6Frame()
        Me.txNmRel = New VBLibrary.VB6TextBox()
        Me.cmdPLst_001 = New VBLibrary.VB6CommandButton()
        Me.Label24 = New VBLibrary.VB6Label()
        Me.txLotac = New VBLibrary.VB6TextBox()
        Me.cmdPLst_000 = New VBLibrary.VB6CommandButton()
        Me.Frame7 = New VBLibrary.VB6Frame()
        Me.opEstrLot_000 = New VBLibrary.VB6OptionButton()
        Me.txSubDvLot = New VBLibrary.VB6TextBox()
        Me.cmdPLst_005 = New VBLibrary.VB6CommandButton()
        Me.opEstrLot_001 = New VBLibrary.VB6OptionButton()
        Me.cmdPLst_003 = New VBLibrary.VB6CommandButton()
        Me.txCodGRPS = New VBLibrary.VB6TextBox()
        Me.Label4 = New VBLibrary.VB6Label()
        Me.Label2 = New VBLibrary.VB6Label()
        Me.lblLotacao = New VBLibrary.VB6Label()
        Me.Label1 = New VBLibrary.VB6Label()
        Me.lblGPS = New VBLibrary.VB6Label()
        Me.Label3 = New VBLibrary.VB6Label()
        Me.SSTab_TabPage1 = New System.Windows.Forms.TabPage()
        Me.Frame5 = New VBLibrary.VB6Frame()
        Me.lstTpFol = New VBLibrary.VB6ListBox()
        Me.cmdSelTodos = New VBLibrary.VB6CommandButton()
        Me.cmdDesmTodos = New VBLibrary.VB6CommandButton()
        Me.Frame4 = New VBLibrary.VB6Frame()
        Me.txeCompet_000 = New VBLibrary.VB6MaskEdBox()
        Me.txeCompet_001 = New VBLibrary.VB6MaskEdBox()
        Me.Label18 = New VBLibrary.VB6Label()
        Me.Label17 = New VBLibrary.VB6Label()
        Me.Picture1 = New VBLibrary.VB6PictureBox()
        Me.Label11 = New VBLibrary.VB6Label()
        Me.Label12 = New VBLibrary.VB6Label()
        Me.CRMATR1 = New CRSelMat80.CRMATR()
        Me.CRTBAR1 = New CRToolBar80.CRTBAR()
        Me.Label7 = New VBLibrary.VB6Label()
        Me.txTime = New VBLibrary.VB6TextBox()
        Me.lblTime = New VBLibrary.VB6Label()
        Me.Label5 = New VBLibrary.VB6Label()
        CType(Me.PL1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SSTab, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SSTab.SuspendLayout()
        Me.SSTab_TabPage0.SuspendLayout()
        Me.fraOrdemEmissao.SuspendLayout()
        Me.Frame3.SuspendLayout()
        Me.FramePDF.SuspendLayout()
        Me.Frame2.SuspendLayout()
        Me.Frame1.SuspendLayout()
        Me.Frame7.SuspendLayout()
        Me.SSTab_TabPage1.SuspendLayout()
        Me.Frame5.SuspendLayout()
        Me.Frame4.SuspendLayout()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Picture1.SuspendLayout()
        CType(Me.CRMATR1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CMDialog1_old
        '
        Me.CMDialog1_old.ColorDialog = Nothing
        Me.CMDialog1_old.FontDialog = Nothing
        Me.CMDialog1_old.FontSize = 8.0!
        Me.CMDialog1_old.Name = "CMDialog1"
        Me.CMDialog1_old.Name6 = "CMDialog1"
        Me.CMDialog1_old.OpenFileDialog = Nothing
        Me.CMDialog1_old.ParentForm = Me
        Me.CMDialog1_old.PrintDialog = Nothing
        Me.CMDialog1_old.SaveFileDialog = Nothing
        '
        'PL1
        '
        Me.PL1.BackColor = System.Drawing.SystemColors.Control
        Me.PL1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PL1.InvisibleAtRuntime = True
        Me.PL1.KeyPreview = True
        Me.PL1.Location = New System.Drawing.Point(456, 120)
        Me.PL1.Name = "PL1"
        Me.PL1.Size = New System.Drawing.Size(22, 22)
        Me.PL1.TabIndex = 0
        '
        'SSTab
        '
        Me.SSTab.Controls.Add(Me.SSTab_TabPage0)
        Me.SSTab.Controls.Add(Me.SSTab_TabPage1)
        Me.SSTab.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab.ItemSize = New System.Drawing.Size(62, 20)
        Me.SSTab.Location = New System.Drawing.Point(8, 168)
        Me.SSTab.Multiline = True
        Me.SSTab.Name = "SSTab"
        Me.SSTab.SelectedIndex = 0
        Me.SSTab.ShowToolTips = True
        Me.SSTab.Size = New System.Drawing.Size(477, 433)
        Me.SSTab.SizeMode = System.Windows.Forms.TabSizeMode.FillToRight
        Me.SSTab.Tab = 0
        Me.SSTab.TabCaptionAlignment = System.Drawing.StringAlignment.Center
        Me.SSTab.TabIndex = 6
        Me.SSTab.TabMaxWidth = 0.0!
        '
        'SSTab_TabPage0
        '
        Me.SSTab_TabPage0.BackColor = System.Drawing.SystemColors.Control
        Me.SSTab_TabPage0.Controls.Add(Me.fraOrdemEmissao)
        Me.SSTab_TabPage0.Controls.Add(Me.Frame3)
        Me.SSTab_TabPage0.Controls.Add(Me.FramePDF)
        Me.SSTab_TabPage0.Controls.Add(Me.cmdLimpaColab)
        Me.SSTab_TabPage0.Controls.Add(Me.txColabs)
        Me.SSTab_TabPage0.Controls.Add(Me.cbFilial)
        Me.SSTab_TabPage0.Controls.Add(Me.Frame2)
        Me.SSTab_TabPage0.Controls.Add(Me.Frame1)
        Me.SSTab_TabPage0.Controls.Add(Me.txLotac)
        Me.SSTab_TabPage0.Controls.Add(Me.cmdPLst_000)
        Me.SSTab_TabPage0.Controls.Add(Me.Frame7)
        Me.SSTab_TabPage0.Controls.Add(Me.cmdPLst_003)
        Me.SSTab_TabPage0.Controls.Add(Me.txCodGRPS)
        Me.SSTab_TabPage0.Controls.Add(Me.Label4)
        Me.SSTab_TabPage0.Controls.Add(Me.Label2)
        Me.SSTab_TabPage0.Controls.Add(Me.lblLotacao)
        Me.SSTab_TabPage0.Controls.Add(Me.Label1)
        Me.SSTab_TabPage0.Controls.Add(Me.lblGPS)
        Me.SSTab_TabPage0.Controls.Add(Me.Label3)
        Me.SSTab_TabPage0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab_TabPage0.Location = New System.Drawing.Point(4, 24)
        Me.SSTab_TabPage0.Name = "SSTab_TabPage0"
        Me.SSTab_TabPage0.Size = New System.Drawing.Size(469, 405)
        Me.SSTab_TabPage0.TabIndex = 0
        Me.SSTab_TabPage0.Text = "Conforme Folha Selecionada"
        '
        'fraOrdemEmissao
        '
        Me.fraOrdemEmissao.BackColor = System.Drawing.SystemColors.Control
        Me.fraOrdemEmissao.Controls.Add(Me.optOrdem_001)
        Me.fraOrdemEmissao.Controls.Add(Me.optOrdem_000)
        Me.fraOrdemEmissao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraOrdemEmissao.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraOrdemEmissao.Location = New System.Drawing.Point(8, 363)
        Me.fraOrdemEmissao.Name = "fraOrdemEmissao"
        Me.fraOrdemEmissao.Size = New System.Drawing.Size(187, 37)
        Me.fraOrdemEmissao.TabIndex = 51
        Me.fraOrdemEmissao.TabStop = False
        Me.fraOrdemEmissao.Text = "Ordem de Emissão"
        '
        'optOrdem_001
        '
        Me.optOrdem_001.BackColor = System.Drawing.SystemColors.Control
        Me.optOrdem_001.Checked = True
        Me.optOrdem_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optOrdem_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optOrdem_001.Location = New System.Drawing.Point(100, 16)
        Me.optOrdem_001.Name = "optOrdem_001"
        Me.optOrdem_001.Size = New System.Drawing.Size(79, 16)
        Me.optOrdem_001.TabIndex = 53
        Me.optOrdem_001.TabStop = True
        Me.optOrdem_001.Text = "Matrícula"
        Me.optOrdem_001.UseVisualStyleBackColor = False
        '
        'optOrdem_000
        '
        Me.optOrdem_000.BackColor = System.Drawing.SystemColors.Control
        Me.optOrdem_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optOrdem_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optOrdem_000.Location = New System.Drawing.Point(12, 16)
        Me.optOrdem_000.Name = "optOrdem_000"
        Me.optOrdem_000.Size = New System.Drawing.Size(79, 16)
        Me.optOrdem_000.TabIndex = 52
        Me.optOrdem_000.TabStop = True
        Me.optOrdem_000.Text = "Alfabética"
        Me.optOrdem_000.UseVisualStyleBackColor = False
        '
        'Frame3
        '
        Me.Frame3.BackColor = System.Drawing.SystemColors.Control
        Me.Frame3.Controls.Add(Me.txMens1)
        Me.Frame3.Controls.Add(Me.txMens2)
        Me.Frame3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame3.Location = New System.Drawing.Point(8, 248)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.Size = New System.Drawing.Size(315, 66)
        Me.Frame3.TabIndex = 48
        Me.Frame3.TabStop = False
        Me.Frame3.Text = "Mensagens"
        '
        'txMens1
        '
        Me.txMens1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txMens1.Location = New System.Drawing.Point(12, 16)
        Me.txMens1.Name = "txMens1"
        Me.txMens1.Size = New System.Drawing.Size(289, 20)
        Me.txMens1.TabIndex = 50
        '
        'txMens2
        '
        Me.txMens2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txMens2.Location = New System.Drawing.Point(12, 40)
        Me.txMens2.Name = "txMens2"
        Me.txMens2.Size = New System.Drawing.Size(289, 20)
        Me.txMens2.TabIndex = 49
        '
        'FramePDF
        '
        Me.FramePDF.BackColor = System.Drawing.SystemColors.Control
        Me.FramePDF.Controls.Add(Me.ChkExpPDF)
        Me.FramePDF.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FramePDF.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FramePDF.Location = New System.Drawing.Point(8, 321)
        Me.FramePDF.Name = "FramePDF"
        Me.FramePDF.Size = New System.Drawing.Size(453, 41)
        Me.FramePDF.TabIndex = 46
        Me.FramePDF.TabStop = False
        Me.FramePDF.Text = "Exporta"
        '
        'ChkExpPDF
        '
        Me.ChkExpPDF.BackColor = System.Drawing.SystemColors.Control
        Me.ChkExpPDF.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkExpPDF.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChkExpPDF.Location = New System.Drawing.Point(5, 16)
        Me.ChkExpPDF.Name = "ChkExpPDF"
        Me.ChkExpPDF.Size = New System.Drawing.Size(447, 18)
        Me.ChkExpPDF.TabIndex = 47
        Me.ChkExpPDF.Text = "Exporta para PDF, Gerando um Arquivo para cada GPS com os Colaboradores da GPS"
        Me.ChkExpPDF.UseVisualStyleBackColor = False
        '
        'cmdLimpaColab
        '
        Me.cmdLimpaColab.BackColor = System.Drawing.SystemColors.Control
        Me.cmdLimpaColab.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdLimpaColab.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdLimpaColab.Location = New System.Drawing.Point(408, 99)
        Me.cmdLimpaColab.Name = "cmdLimpaColab"
        Me.cmdLimpaColab.Size = New System.Drawing.Size(54, 23)
        Me.cmdLimpaColab.TabIndex = 45
        Me.cmdLimpaColab.Text = "Limpa"
        Me.ToolTip1.SetToolTip(Me.cmdLimpaColab, "Limpa Colaboradores")
        Me.cmdLimpaColab.UseVisualStyleBackColor = False
        '
        'txColabs
        '
        Me.txColabs.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txColabs.Location = New System.Drawing.Point(116, 100)
        Me.txColabs.Name = "txColabs"
        Me.txColabs.ReadOnly = True
        Me.txColabs.Size = New System.Drawing.Size(289, 20)
        Me.txColabs.TabIndex = 44
        '
        'cbFilial
        '
        Me.cbFilial.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbFilial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbFilial.Location = New System.Drawing.Point(56, 12)
        Me.cbFilial.Name = "cbFilial"
        Me.cbFilial.Size = New System.Drawing.Size(405, 21)
        Me.cbFilial.Style = VBLibrary.VBRUN.ComboBoxConstants.vbComboDropdownList
        Me.cbFilial.TabIndex = 27
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me.optOpc_007)
        Me.Frame2.Controls.Add(Me.optOpc_006)
        Me.Frame2.Controls.Add(Me.optOpc_000)
        Me.Frame2.Controls.Add(Me.optOpc_001)
        Me.Frame2.Controls.Add(Me.optOpc_003)
        Me.Frame2.Controls.Add(Me.optOpc_004)
        Me.Frame2.Controls.Add(Me.optOpc_002)
        Me.Frame2.Controls.Add(Me.optOpc_005)
        Me.Frame2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(328, 124)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Size = New System.Drawing.Size(133, 198)
        Me.Frame2.TabIndex = 20
        Me.Frame2.TabStop = False
        Me.Frame2.Text = "Opções"
        '
        'optOpc_007
        '
        Me.optOpc_007.BackColor = System.Drawing.SystemColors.Control
        Me.optOpc_007.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optOpc_007.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optOpc_007.Location = New System.Drawing.Point(7, 173)
        Me.optOpc_007.Name = "optOpc_007"
        Me.optOpc_007.Size = New System.Drawing.Size(112, 16)
        Me.optOpc_007.TabIndex = 43
        Me.optOpc_007.TabStop = True
        Me.optOpc_007.Text = "Time Específico"
        Me.optOpc_007.UseVisualStyleBackColor = False
        '
        'optOpc_006
        '
        Me.optOpc_006.BackColor = System.Drawing.SystemColors.Control
        Me.optOpc_006.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optOpc_006.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optOpc_006.Location = New System.Drawing.Point(7, 138)
        Me.optOpc_006.Name = "optOpc_006"
        Me.optOpc_006.Size = New System.Drawing.Size(122, 31)
        Me.optOpc_006.TabIndex = 42
        Me.optOpc_006.TabStop = True
        Me.optOpc_006.Text = "Colaboradores Selecionados"
        Me.optOpc_006.UseVisualStyleBackColor = False
        '
        'optOpc_000
        '
        Me.optOpc_000.BackColor = System.Drawing.SystemColors.Control
        Me.optOpc_000.Checked = True
        Me.optOpc_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optOpc_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optOpc_000.Location = New System.Drawing.Point(7, 36)
        Me.optOpc_000.Name = "optOpc_000"
        Me.optOpc_000.Size = New System.Drawing.Size(121, 17)
        Me.optOpc_000.TabIndex = 26
        Me.optOpc_000.TabStop = True
        Me.optOpc_000.Text = "Empresa"
        Me.optOpc_000.UseVisualStyleBackColor = False
        '
        'optOpc_001
        '
        Me.optOpc_001.BackColor = System.Drawing.SystemColors.Control
        Me.optOpc_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optOpc_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optOpc_001.Location = New System.Drawing.Point(7, 57)
        Me.optOpc_001.Name = "optOpc_001"
        Me.optOpc_001.Size = New System.Drawing.Size(121, 17)
        Me.optOpc_001.TabIndex = 25
        Me.optOpc_001.TabStop = True
        Me.optOpc_001.Text = "Filial Específica"
        Me.optOpc_001.UseVisualStyleBackColor = False
        '
        'optOpc_003
        '
        Me.optOpc_003.BackColor = System.Drawing.SystemColors.Control
        Me.optOpc_003.Enabled = False
        Me.optOpc_003.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optOpc_003.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optOpc_003.Location = New System.Drawing.Point(7, 120)
        Me.optOpc_003.Name = "optOpc_003"
        Me.optOpc_003.Size = New System.Drawing.Size(121, 17)
        Me.optOpc_003.TabIndex = 24
        Me.optOpc_003.TabStop = True
        Me.optOpc_003.Text = "Colaborador"
        Me.optOpc_003.UseVisualStyleBackColor = False
        '
        'optOpc_004
        '
        Me.optOpc_004.BackColor = System.Drawing.SystemColors.Control
        Me.optOpc_004.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optOpc_004.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optOpc_004.Location = New System.Drawing.Point(7, 15)
        Me.optOpc_004.Name = "optOpc_004"
        Me.optOpc_004.Size = New System.Drawing.Size(121, 17)
        Me.optOpc_004.TabIndex = 23
        Me.optOpc_004.TabStop = True
        Me.optOpc_004.Text = "Geral"
        Me.ToolTip1.SetToolTip(Me.optOpc_004, "Esta opção emite os recibos para todas as empresas cujos parâmetros de cálculo coincidirem com a empresa corrente.")
        Me.optOpc_004.UseVisualStyleBackColor = False
        '
        'optOpc_002
        '
        Me.optOpc_002.BackColor = System.Drawing.SystemColors.Control
        Me.optOpc_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optOpc_002.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optOpc_002.Location = New System.Drawing.Point(7, 78)
        Me.optOpc_002.Name = "optOpc_002"
        Me.optOpc_002.Size = New System.Drawing.Size(121, 17)
        Me.optOpc_002.TabIndex = 22
        Me.optOpc_002.TabStop = True
        Me.optOpc_002.Text = "Lotação Específica"
        Me.optOpc_002.UseVisualStyleBackColor = False
        '
        'optOpc_005
        '
        Me.optOpc_005.BackColor = System.Drawing.SystemColors.Control
        Me.optOpc_005.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optOpc_005.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optOpc_005.Location = New System.Drawing.Point(7, 99)
        Me.optOpc_005.Name = "optOpc_005"
        Me.optOpc_005.Size = New System.Drawing.Size(121, 17)
        Me.optOpc_005.TabIndex = 21
        Me.optOpc_005.TabStop = True
        Me.optOpc_005.Text = "GPS Específica"
        Me.optOpc_005.UseVisualStyleBackColor = False
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.txNmRel)
        Me.Frame1.Controls.Add(Me.cmdPLst_001)
        Me.Frame1.Controls.Add(Me.Label24)
        Me.Frame1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(8, 188)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Size = New System.Drawing.Size(315, 58)
        Me.Frame1.TabIndex = 16
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "Modelos de Recibos de Pagamento"
        '
        'txNmRel
        '
        Me.txNmRel.Enabled = False
        Me.txNmRel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txNmRel.Location = New System.Drawing.Point(12, 32)
        Me.txNmRel.MaxLength = 30
        Me.txNmRel.Name = "txNmRel"
        Me.txNmRel.Size = New System.Drawing.Size(273, 20)
        Me.txNmRel.TabIndex = 18
        Me.txNmRel.TabStop = False
        '
        'cmdPLst_001
        '
        Me.cmdPLst_001.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPLst_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPLst_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPLst_001.Location = New System.Drawing.Point(288, 31)
        Me.cmdPLst_001.Name = "cmdPLst_001"
        Me.cmdPLst_001.Picture = CType(resources.GetObject("cmdPLst_001.Picture"), System.Drawing.Image)
        Me.cmdPLst_001.Size = New System.Drawing.Size(24, 22)
        Me.cmdPLst_001.TabIndex = 17
        Me.cmdPLst_001.Text = "..."
        Me.cmdPLst_001.UseVisualStyleBackColor = False
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.BackColor = System.Drawing.SystemColors.Control
        Me.Label24.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label24.Location = New System.Drawing.Point(12, 16)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(140, 13)
        Me.Label24.TabIndex = 19
        Me.Label24.Text = "Escolha o Modelo Desejado"
        '
        'txLotac
        '
        Me.txLotac.Enabled = False
        Me.txLotac.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txLotac.Location = New System.Drawing.Point(56, 44)
        Me.txLotac.MaxLength = 17
        Me.txLotac.Name = "txLotac"
        Me.txLotac.Size = New System.Drawing.Size(133, 20)
        Me.txLotac.TabIndex = 15
        '
        'cmdPLst_000
        '
        Me.cmdPLst_000.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPLst_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPLst_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPLst_000.Location = New System.Drawing.Point(192, 43)
        Me.cmdPLst_000.Name = "cmdPLst_000"
        Me.cmdPLst_000.Picture = CType(resources.GetObject("cmdPLst_000.Picture"), System.Drawing.Image)
        Me.cmdPLst_000.Size = New System.Drawing.Size(24, 22)
        Me.cmdPLst_000.TabIndex = 14
        Me.cmdPLst_000.Text = "..."
        Me.cmdPLst_000.UseVisualStyleBackColor = False
        '
        'Frame7
        '
        Me.Frame7.BackColor = System.Drawing.SystemColors.Control
        Me.Frame7.Controls.Add(Me.opEstrLot_000)
        Me.Frame7.Controls.Add(Me.txSubDvLot)
        Me.Frame7.Controls.Add(Me.cmdPLst_005)
        Me.Frame7.Controls.Add(Me.opEstrLot_001)
        Me.Frame7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame7.Location = New System.Drawing.Point(8, 124)
        Me.Frame7.Name = "Frame7"
        Me.Frame7.Size = New System.Drawing.Size(315, 62)
        Me.Frame7.TabIndex = 9
        Me.Frame7.TabStop = False
        Me.Frame7.Text = "Código da Lotação"
        '
        'opEstrLot_000
        '
        Me.opEstrLot_000.BackColor = System.Drawing.SystemColors.Control
        Me.opEstrLot_000.Checked = True
        Me.opEstrLot_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opEstrLot_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opEstrLot_000.Location = New System.Drawing.Point(5, 18)
        Me.opEstrLot_000.Name = "opEstrLot_000"
        Me.opEstrLot_000.Size = New System.Drawing.Size(67, 16)
        Me.opEstrLot_000.TabIndex = 13
        Me.opEstrLot_000.TabStop = True
        Me.opEstrLot_000.Text = "Inteiro"
        Me.opEstrLot_000.UseVisualStyleBackColor = False
        '
        'txSubDvLot
        '
        Me.txSubDvLot.Enabled = False
        Me.txSubDvLot.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txSubDvLot.Location = New System.Drawing.Point(88, 36)
        Me.txSubDvLot.Name = "txSubDvLot"
        Me.txSubDvLot.Size = New System.Drawing.Size(197, 20)
        Me.txSubDvLot.TabIndex = 11
        '
        'cmdPLst_005
        '
        Me.cmdPLst_005.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPLst_005.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPLst_005.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPLst_005.Location = New System.Drawing.Point(288, 35)
        Me.cmdPLst_005.Name = "cmdPLst_005"
        Me.cmdPLst_005.Picture = CType(resources.GetObject("cmdPLst_005.Picture"), System.Drawing.Image)
        Me.cmdPLst_005.Size = New System.Drawing.Size(24, 22)
        Me.cmdPLst_005.TabIndex = 10
        Me.cmdPLst_005.Text = "..."
        Me.cmdPLst_005.UseVisualStyleBackColor = False
        '
        'opEstrLot_001
        '
        Me.opEstrLot_001.BackColor = System.Drawing.SystemColors.Control
        Me.opEstrLot_001.Enabled = False
        Me.opEstrLot_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opEstrLot_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opEstrLot_001.Location = New System.Drawing.Point(5, 39)
        Me.opEstrLot_001.Name = "opEstrLot_001"
        Me.opEstrLot_001.Size = New System.Drawing.Size(83, 16)
        Me.opEstrLot_001.TabIndex = 12
        Me.opEstrLot_001.TabStop = True
        Me.opEstrLot_001.Text = "Sub-divisão"
        Me.opEstrLot_001.UseVisualStyleBackColor = False
        '
        'cmdPLst_003
        '
        Me.cmdPLst_003.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPLst_003.DisabledPicture = CType(resources.GetObject("cmdPLst_003.DisabledPicture"), System.Drawing.Image)
        Me.cmdPLst_003.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPLst_003.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPLst_003.Location = New System.Drawing.Point(108, 71)
        Me.cmdPLst_003.Name = "cmdPLst_003"
        Me.cmdPLst_003.Picture = CType(resources.GetObject("cmdPLst_003.Picture"), System.Drawing.Image)
        Me.cmdPLst_003.Size = New System.Drawing.Size(24, 22)
        Me.cmdPLst_003.TabIndex = 8
        Me.cmdPLst_003.Text = "..."
        Me.cmdPLst_003.UseVisualStyleBackColor = False
        '
        'txCodGRPS
        '
        Me.txCodGRPS.Enabled = False
        Me.txCodGRPS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txCodGRPS.Location = New System.Drawing.Point(56, 72)
        Me.txCodGRPS.MaxLength = 4
        Me.txCodGRPS.Name = "txCodGRPS"
        Me.txCodGRPS.Size = New System.Drawing.Size(49, 20)
        Me.txCodGRPS.TabIndex = 7
        Me.txCodGRPS.TabStop = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(8, 103)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(104, 13)
        Me.Label4.TabIndex = 43
        Me.Label4.Text = "Colab. Selecionados"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(7, 47)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(46, 13)
        Me.Label2.TabIndex = 32
        Me.Label2.Text = "Lotação"
        '
        'lblLotacao
        '
        Me.lblLotacao.BackColor = System.Drawing.SystemColors.Control
        Me.lblLotacao.BorderStyle = VBLibrary.VB6BorderStyleConstants.vbFixedSingle
        Me.lblLotacao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLotacao.ForeColor = System.Drawing.Color.Blue
        Me.lblLotacao.Location = New System.Drawing.Point(219, 45)
        Me.lblLotacao.Name = "lblLotacao"
        Me.lblLotacao.Size = New System.Drawing.Size(242, 19)
        Me.lblLotacao.TabIndex = 31
        Me.lblLotacao.Text = "lotacao"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(26, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(27, 13)
        Me.Label1.TabIndex = 30
        Me.Label1.Text = "Filial"
        '
        'lblGPS
        '
        Me.lblGPS.BackColor = System.Drawing.SystemColors.Control
        Me.lblGPS.BorderStyle = VBLibrary.VB6BorderStyleConstants.vbFixedSingle
        Me.lblGPS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGPS.ForeColor = System.Drawing.Color.Blue
        Me.lblGPS.Location = New System.Drawing.Point(135, 73)
        Me.lblGPS.Name = "lblGPS"
        Me.lblGPS.Size = New System.Drawing.Size(326, 17)
        Me.lblGPS.TabIndex = 29
        Me.lblGPS.Text = "GRPS"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(24, 75)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(29, 13)
        Me.Label3.TabIndex = 28
        Me.Label3.Text = "GPS"
        '
        'SSTab_TabPage1
        '
        Me.SSTab_TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me.SSTab_TabPage1.Controls.Add(Me.Frame5)
        Me.SSTab_TabPage1.Controls.Add(Me.Frame4)
        Me.SSTab_TabPage1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab_TabPage1.Location = New System.Drawing.Point(4, 24)
        Me.SSTab_TabPage1.Name = "SSTab_TabPage1"
        Me.SSTab_TabPage1.Size = New System.Drawing.Size(469, 405)
        Me.SSTab_TabPage1.TabIndex = 1
        Me.SSTab_TabPage1.Text = "Intervalo de Seleção"
        '
        'Frame5
        '
        Me.Frame5.BackColor = System.Drawing.SystemColors.Control
        Me.Frame5.Controls.Add(Me.lstTpFol)
        Me.Frame5.Controls.Add(Me.cmdSelTodos)
        Me.Frame5.Controls.Add(Me.cmdDesmTodos)
        Me.Frame5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame5.Location = New System.Drawing.Point(16, 84)
        Me.Frame5.Name = "Frame5"
        Me.Frame5.Size = New System.Drawing.Size(441, 265)
        Me.Frame5.TabIndex = 33
        Me.Frame5.TabStop = False
        Me.Frame5.Text = "Seleção de Tipos de Folha de Pagamento"
        '
        'lstTpFol
        '
        Me.lstTpFol.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstTpFol.Location = New System.Drawing.Point(8, 24)
        Me.lstTpFol.Name = "lstTpFol"
        Me.lstTpFol.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
        Me.lstTpFol.Size = New System.Drawing.Size(301, 225)
        Me.lstTpFol.Sorted = True
        Me.lstTpFol.TabIndex = 36
        '
        'cmdSelTodos
        '
        Me.cmdSelTodos.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSelTodos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSelTodos.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSelTodos.Location = New System.Drawing.Point(320, 200)
        Me.cmdSelTodos.Name = "cmdSelTodos"
        Me.cmdSelTodos.Size = New System.Drawing.Size(109, 22)
        Me.cmdSelTodos.TabIndex = 35
        Me.cmdSelTodos.Text = "&Seleciona Todos"
        Me.cmdSelTodos.UseVisualStyleBackColor = False
        '
        'cmdDesmTodos
        '
        Me.cmdDesmTodos.BackColor = System.Drawing.SystemColors.Control
        Me.cmdDesmTodos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDesmTodos.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDesmTodos.Location = New System.Drawing.Point(320, 227)
        Me.cmdDesmTodos.Name = "cmdDesmTodos"
        Me.cmdDesmTodos.Size = New System.Drawing.Size(109, 22)
        Me.cmdDesmTodos.TabIndex = 34
        Me.cmdDesmTodos.Text = "&Desmarca Todos"
        Me.cmdDesmTodos.UseVisualStyleBackColor = False
        '
        'Frame4
        '
        Me.Frame4.BackColor = System.Drawing.SystemColors.Control
        Me.Frame4.Controls.Add(Me.txeCompet_000)
        Me.Frame4.Controls.Add(Me.txeCompet_001)
        Me.Frame4.Controls.Add(Me.Label18)
        Me.Frame4.Controls.Add(Me.Label17)
        Me.Frame4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame4.Location = New System.Drawing.Point(16, 20)
        Me.Frame4.Name = "Frame4"
        Me.Frame4.Size = New System.Drawing.Size(281, 57)
        Me.Frame4.TabIndex = 37
        Me.Frame4.TabStop = False
        Me.Frame4.Text = "Intervalo de Seleção"
        '
        'txeCompet_000
        '
        Me.txeCompet_000.AllowPromptAsInput = False
        Me.txeCompet_000.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskExcludeLiterals
        Me.txeCompet_000.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txeCompet_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txeCompet_000.HidePromptOnLeave = True
        Me.txeCompet_000.Location = New System.Drawing.Point(69, 24)
        Me.txeCompet_000.Name = "txeCompet_000"
        Me.txeCompet_000.ResetOnPrompt = False
        Me.txeCompet_000.ResetOnSpace = False
        Me.txeCompet_000.Size = New System.Drawing.Size(73, 20)
        Me.txeCompet_000.TabIndex = 38
        Me.txeCompet_000.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        '
        'txeCompet_001
        '
        Me.txeCompet_001.AllowPromptAsInput = False
        Me.txeCompet_001.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskExcludeLiterals
        Me.txeCompet_001.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txeCompet_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txeCompet_001.HidePromptOnLeave = True
        Me.txeCompet_001.Location = New System.Drawing.Point(188, 24)
        Me.txeCompet_001.Name = "txeCompet_001"
        Me.txeCompet_001.ResetOnPrompt = False
        Me.txeCompet_001.ResetOnSpace = False
        Me.txeCompet_001.Size = New System.Drawing.Size(73, 20)
        Me.txeCompet_001.TabIndex = 39
        Me.txeCompet_001.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.SystemColors.Control
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label18.Location = New System.Drawing.Point(156, 27)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(29, 13)
        Me.Label18.TabIndex = 41
        Me.Label18.Text = "Final"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.SystemColors.Control
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label17.Location = New System.Drawing.Point(32, 27)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(34, 13)
        Me.Label17.TabIndex = 40
        Me.Label17.Text = "Inicial"
        '
        'Picture1
        '
        Me.Picture1.BackColor = System.Drawing.SystemColors.Window
        Me.Picture1.BorderStyle = VBLibrary.VB6BorderStyleConstants.vbFixedSingle
        Me.Picture1.Controls.Add(Me.Label11)
        Me.Picture1.Controls.Add(Me.Label12)
        Me.Picture1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Picture1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Picture1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Picture1.Location = New System.Drawing.Point(0, 0)
        Me.Picture1.Name = "Picture1"
        Me.Picture1.Size = New System.Drawing.Size(489, 49)
        Me.Picture1.TabIndex = 2
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.SystemColors.Control
        Me.Label11.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(8, 4)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(64, 13)
        Me.Label11.TabIndex = 3
        Me.Label11.Text = "Impressão"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.SystemColors.Control
        Me.Label12.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(20, 24)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(339, 13)
        Me.Label12.TabIndex = 4
        Me.Label12.Text = "Emissão dos Recibos de Pagamento referentes à folha de pagamento."
        '
        'CRMATR1
        '
        Me.CRMATR1.BackColor = System.Drawing.SystemColors.Control
        Me.CRMATR1.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.CRMATR1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CRMATR1.Location = New System.Drawing.Point(4, 88)
        Me.CRMATR1.MaximumSize = New System.Drawing.Size(694, 98)
        Me.CRMATR1.MinimumSize = New System.Drawing.Size(414, 76)
        Me.CRMATR1.Name = "CRMATR1"
        Me.CRMATR1.ScaleMode = VBLibrary.VBRUN.ScaleModeConstants.vbPixels
        Me.CRMATR1.Size = New System.Drawing.Size(478, 76)
        Me.CRMATR1.TabIndex = 1
        '
        'CRTBAR1
        '
        Me.CRTBAR1.Align = VBLibrary.VBRUN.AlignConstants.vbAlignTop
        Me.CRTBAR1.BackColor = System.Drawing.SystemColors.Control
        Me.CRTBAR1.Dock = System.Windows.Forms.DockStyle.Top
        Me.CRTBAR1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CRTBAR1.Location = New System.Drawing.Point(0, 49)
        Me.CRTBAR1.Name = "CRTBAR1"
        Me.CRTBAR1.Size = New System.Drawing.Size(489, 39)
        Me.CRTBAR1.TabIndex = 5
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(12, 116)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(27, 13)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "Filial"
        '
        'txTime
        '
        Me.txTime.Enabled = False
        Me.txTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txTime.Location = New System.Drawing.Point(32, 701)
        Me.txTime.MaxLength = 4
        Me.txTime.Name = "txTime"
        Me.txTime.Size = New System.Drawing.Size(49, 20)
        Me.txTime.TabIndex = 57
        Me.txTime.TabStop = False
        '
        'lblTime
        '
        Me.lblTime.BackColor = System.Drawing.SystemColors.Control
        Me.lblTime.BorderStyle = VBLibrary.VB6BorderStyleConstants.vbFixedSingle
        Me.lblTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTime.ForeColor = System.Drawing.Color.Blue
        Me.lblTime.Location = New System.Drawing.Point(96, 701)
        Me.lblTime.Name = "lblTime"
        Me.lblTime.Size = New System.Drawing.Size(209, 17)
        Me.lblTime.TabIndex = 59
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(1, 705)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(30, 13)
        Me.Label5.TabIndex = 60
        Me.Label5.Text = "Time"
        '
        'f76ReciboPagtoImp1
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BorderStyle = VBLibrary.VBRUN.FormBorderStyleConstants.vbFixedSingle
        Me.ClientSize = New System.Drawing.Size(489, 605)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.lblTime)
        Me.Controls.Add(Me.txTime)
        Me.Controls.Add(Me.CRTBAR1)
        Me.Controls.Add(Me.Picture1)
        Me.Controls.Add(Me.PL1)
        Me.Controls.Add(Me.SSTab)
        Me.Controls.Add(Me.CRMATR1)
        Me.Controls.Add(Me.Label7)
        Me.HelpContextID = 60206300
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(146, 72)
        Me.MaxButton = False
        Me.MDIChild = True
        Me.Name = "f76ReciboPagtoImp1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Emissão Recibos de Pagamento"
        CType(Me.PL1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SSTab, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SSTab.ResumeLayout(False)
        Me.SSTab_TabPage0.ResumeLayout(False)
        Me.SSTab_TabPage0.PerformLayout()
        Me.fraOrdemEmissao.ResumeLayout(False)
        Me.Frame3.ResumeLayout(False)
        Me.Frame3.PerformLayout()
        Me.FramePDF.ResumeLayout(False)
        Me.Frame2.ResumeLayout(False)
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        Me.Frame7.ResumeLayout(False)
        Me.Frame7.PerformLayout()
        Me.SSTab_TabPage1.ResumeLayout(False)
        Me.Frame5.ResumeLayout(False)
        Me.Frame4.ResumeLayout(False)
        Me.Frame4.PerformLayout()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Picture1.ResumeLayout(False)
        Me.Picture1.PerformLayout()
        CType(Me.CRMATR1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

End Class
