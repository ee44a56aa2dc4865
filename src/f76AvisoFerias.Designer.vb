<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f76AvisoFerias
    Inherits VBLibrary.VB6Form 'System.Windows.Forms.Form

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
    public WithEvents txArea As VBLibrary.VB6TextBox
    Public WithEvents cmdPLst_001 As VBLibrary.VB6CommandButton
    Public WithEvents Frame1 As VBLibrary.VB6Frame
    Public WithEvents txNroDias As VBLibrary.VB6TextBox
    Public WithEvents optAbrang_000 As VBLibrary.VB6OptionButton
    Public WithEvents optAbrang_001 As VBLibrary.VB6OptionButton
    Public WithEvents optAbrang_002 As VBLibrary.VB6OptionButton
    Public WithEvents txeDataIni As VBLibrary.VB6MaskEdBox
    Public WithEvents txeCompet As VBLibrary.VB6MaskEdBox
    Public WithEvents txeDataInicio As VBLibrary.VB6MaskEdBox
    Public WithEvents txeDataFinal As VBLibrary.VB6MaskEdBox
    Public WithEvents Label1 As VBLibrary.VB6Label
    Public WithEvents Label2 As VBLibrary.VB6Label
    Public WithEvents Frame9 As VBLibrary.VB6Frame
    Public WithEvents cmdPLst_009 As VBLibrary.VB6CommandButton
    Public WithEvents txCodGRPS As VBLibrary.VB6TextBox
    Public WithEvents chkGpsEsp As VBLibrary.VB6CheckBox
    Public WithEvents lblGPS As VBLibrary.VB6Label
    Public WithEvents Frame2 As VBLibrary.VB6Frame
    Public WithEvents optOpc_004 As VBLibrary.VB6OptionButton
    Public WithEvents optOpc_000 As VBLibrary.VB6OptionButton
    Public WithEvents optOpc_002 As VBLibrary.VB6OptionButton
    Public WithEvents optOpc_003 As VBLibrary.VB6OptionButton
    Public WithEvents optOpc_001 As VBLibrary.VB6OptionButton
    Public WithEvents cmdPLst_000 As VBLibrary.VB6CommandButton
    Public WithEvents txLotac As VBLibrary.VB6TextBox
    Public WithEvents cbFilial As VBLibrary.VB6ComboBox
    Public WithEvents Picture1 As VBLibrary.VB6PictureBox
    Public WithEvents Label11 As VBLibrary.VB6Label
    Public WithEvents Label12 As VBLibrary.VB6Label
    Public WithEvents CRMATR1 As CRSelMat80.CRMATR
    Public WithEvents txeDataEmis As VBLibrary.VB6MaskEdBox
    Public WithEvents PL1 As CRPLst80.PL
    Public WithEvents CRTBAR1 As CRToolBar80.CRTBAR
    Public WithEvents lblArea As VBLibrary.VB6Label
    Public WithEvents Label6 As VBLibrary.VB6Label
    Public WithEvents Label5 As VBLibrary.VB6Label
    Public WithEvents lblLotacao As VBLibrary.VB6Label
    Public WithEvents Label4 As VBLibrary.VB6Label
    Public WithEvents Label3 As VBLibrary.VB6Label
    Public WithEvents optOpc_005 As VBLibrary.VB6OptionButton
    Public WithEvents lblTime As VBLibrary.VB6Label
    Public WithEvents cmdPLst_002 As VBLibrary.VB6CommandButton
    Public WithEvents txTime As VBLibrary.VB6TextBox
    Public WithEvents VB6Label1 As VBLibrary.VB6Label
    'NOTA: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
    Me.components = New System.ComponentModel.Container()
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f76AvisoFerias))
    Me.txArea = New VBLibrary.VB6TextBox()
    Me.cmdPLst_001 = New VBLibrary.VB6CommandButton()
    Me.Frame1 = New VBLibrary.VB6Frame()
    Me.txNroDias = New VBLibrary.VB6TextBox()
    Me.optAbrang_000 = New VBLibrary.VB6OptionButton()
    Me.optAbrang_001 = New VBLibrary.VB6OptionButton()
    Me.optAbrang_002 = New VBLibrary.VB6OptionButton()
    Me.txeDataIni = New VBLibrary.VB6MaskEdBox()
    Me.txeCompet = New VBLibrary.VB6MaskEdBox()
    Me.txeDataInicio = New VBLibrary.VB6MaskEdBox()
    Me.txeDataFinal = New VBLibrary.VB6MaskEdBox()
    Me.Label1 = New VBLibrary.VB6Label()
    Me.Label2 = New VBLibrary.VB6Label()
    Me.Frame9 = New VBLibrary.VB6Frame()
    Me.cmdPLst_009 = New VBLibrary.VB6CommandButton()
    Me.txCodGRPS = New VBLibrary.VB6TextBox()
    Me.chkGpsEsp = New VBLibrary.VB6CheckBox()
    Me.lblGPS = New VBLibrary.VB6Label()
    Me.Frame2 = New VBLibrary.VB6Frame()
    Me.optOpc_005 = New VBLibrary.VB6OptionButton()
    Me.optOpc_004 = New VBLibrary.VB6OptionButton()
    Me.optOpc_000 = New VBLibrary.VB6OptionButton()
    Me.optOpc_002 = New VBLibrary.VB6OptionButton()
    Me.optOpc_003 = New VBLibrary.VB6OptionButton()
    Me.optOpc_001 = New VBLibrary.VB6OptionButton()
    Me.cmdPLst_000 = New VBLibrary.VB6CommandButton()
    Me.txLotac = New VBLibrary.VB6TextBox()
    Me.cbFilial = New VBLibrary.VB6ComboBox()
    Me.Picture1 = New VBLibrary.VB6PictureBox()
    Me.Label11 = New VBLibrary.VB6Label()
    Me.Label12 = New VBLibrary.VB6Label()
    Me.CRMATR1 = New CRSelMat80.CRMATR()
    Me.txeDataEmis = New VBLibrary.VB6MaskEdBox()
    Me.PL1 = New CRPLst80.PL()
    Me.CRTBAR1 = New CRToolBar80.CRTBAR()
    Me.lblArea = New VBLibrary.VB6Label()
    Me.Label6 = New VBLibrary.VB6Label()
    Me.Label5 = New VBLibrary.VB6Label()
    Me.lblLotacao = New VBLibrary.VB6Label()
    Me.Label4 = New VBLibrary.VB6Label()
    Me.Label3 = New VBLibrary.VB6Label()
    Me.lblTime = New VBLibrary.VB6Label()
    Me.cmdPLst_002 = New VBLibrary.VB6CommandButton()
    Me.txTime = New VBLibrary.VB6TextBox()
    Me.VB6Label1 = New VBLibrary.VB6Label()
    Me.Frame1.SuspendLayout()
    Me.Frame9.SuspendLayout()
    Me.Frame2.SuspendLayout()
    CType(Me.Picture1, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.Picture1.SuspendLayout()
    CType(Me.CRMATR1, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.PL1, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SuspendLayout()
    '
    'txArea
    '
    Me.txArea.Enabled = False
    Me.txArea.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txArea.Location = New System.Drawing.Point(8, 265)
    Me.txArea.MaxLength = 17
    Me.txArea.Name = "txArea"
    Me.txArea.Size = New System.Drawing.Size(133, 20)
    Me.txArea.TabIndex = 35
    '
    'cmdPLst_001
    '
    Me.cmdPLst_001.BackColor = System.Drawing.SystemColors.Control
    Me.cmdPLst_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cmdPLst_001.ForeColor = System.Drawing.SystemColors.ControlText
    Me.cmdPLst_001.Location = New System.Drawing.Point(144, 264)
    Me.cmdPLst_001.Name = "cmdPLst_001"
    Me.cmdPLst_001.Picture = CType(resources.GetObject("cmdPLst_001.Picture"), System.Drawing.Image)
    Me.cmdPLst_001.Size = New System.Drawing.Size(24, 22)
    Me.cmdPLst_001.TabIndex = 34
    Me.cmdPLst_001.Text = "..."
    Me.cmdPLst_001.UseVisualStyleBackColor = False
    '
    'Frame1
    '
    Me.Frame1.BackColor = System.Drawing.SystemColors.Control
    Me.Frame1.Controls.Add(Me.txNroDias)
    Me.Frame1.Controls.Add(Me.optAbrang_000)
    Me.Frame1.Controls.Add(Me.optAbrang_001)
    Me.Frame1.Controls.Add(Me.optAbrang_002)
    Me.Frame1.Controls.Add(Me.txeDataIni)
    Me.Frame1.Controls.Add(Me.txeCompet)
    Me.Frame1.Controls.Add(Me.txeDataInicio)
    Me.Frame1.Controls.Add(Me.txeDataFinal)
    Me.Frame1.Controls.Add(Me.Label1)
    Me.Frame1.Controls.Add(Me.Label2)
    Me.Frame1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
    Me.Frame1.Location = New System.Drawing.Point(8, 84)
    Me.Frame1.Name = "Frame1"
    Me.Frame1.Size = New System.Drawing.Size(401, 84)
    Me.Frame1.TabIndex = 22
    Me.Frame1.TabStop = False
    '
    'txNroDias
    '
    Me.txNroDias.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txNroDias.Location = New System.Drawing.Point(157, 34)
    Me.txNroDias.Name = "txNroDias"
    Me.txNroDias.Size = New System.Drawing.Size(37, 20)
    Me.txNroDias.TabIndex = 28
    '
    'optAbrang_000
    '
    Me.optAbrang_000.BackColor = System.Drawing.SystemColors.Control
    Me.optAbrang_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.optAbrang_000.ForeColor = System.Drawing.SystemColors.ControlText
    Me.optAbrang_000.Location = New System.Drawing.Point(10, 13)
    Me.optAbrang_000.Name = "optAbrang_000"
    Me.optAbrang_000.Size = New System.Drawing.Size(142, 17)
    Me.optAbrang_000.TabIndex = 25
    Me.optAbrang_000.TabStop = True
    Me.optAbrang_000.Text = "Para a competência de"
    Me.optAbrang_000.UseVisualStyleBackColor = False
    '
    'optAbrang_001
    '
    Me.optAbrang_001.BackColor = System.Drawing.SystemColors.Control
    Me.optAbrang_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.optAbrang_001.ForeColor = System.Drawing.SystemColors.ControlText
    Me.optAbrang_001.Location = New System.Drawing.Point(10, 36)
    Me.optAbrang_001.Name = "optAbrang_001"
    Me.optAbrang_001.Size = New System.Drawing.Size(142, 17)
    Me.optAbrang_001.TabIndex = 24
    Me.optAbrang_001.TabStop = True
    Me.optAbrang_001.Text = "Com antecedência de"
    Me.optAbrang_001.UseVisualStyleBackColor = False
    '
    'optAbrang_002
    '
    Me.optAbrang_002.BackColor = System.Drawing.SystemColors.Control
    Me.optAbrang_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.optAbrang_002.ForeColor = System.Drawing.SystemColors.ControlText
    Me.optAbrang_002.Location = New System.Drawing.Point(10, 58)
    Me.optAbrang_002.Name = "optAbrang_002"
    Me.optAbrang_002.Size = New System.Drawing.Size(142, 17)
    Me.optAbrang_002.TabIndex = 23
    Me.optAbrang_002.TabStop = True
    Me.optAbrang_002.Text = "Para o intervalo de"
    Me.optAbrang_002.UseVisualStyleBackColor = False
    '
    'txeDataIni
    '
    Me.txeDataIni.ClipMode = VBLibrary.MSMask.ClipModeConstants.VB6ClipLiterals
    Me.txeDataIni.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
    Me.txeDataIni.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txeDataIni.HidePromptOnLeave = True
    Me.txeDataIni.Location = New System.Drawing.Point(286, 34)
    Me.txeDataIni.Mask = "##/##/####"
    Me.txeDataIni.Name = "txeDataIni"
    Me.txeDataIni.ResetOnPrompt = False
    Me.txeDataIni.ResetOnSpace = False
    Me.txeDataIni.Size = New System.Drawing.Size(81, 20)
    Me.txeDataIni.TabIndex = 26
    Me.txeDataIni.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
    '
    'txeCompet
    '
    Me.txeCompet.ClipMode = VBLibrary.MSMask.ClipModeConstants.VB6ClipLiterals
    Me.txeCompet.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
    Me.txeCompet.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txeCompet.HidePromptOnLeave = True
    Me.txeCompet.Location = New System.Drawing.Point(157, 11)
    Me.txeCompet.Mask = "####\/##"
    Me.txeCompet.Name = "txeCompet"
    Me.txeCompet.ResetOnPrompt = False
    Me.txeCompet.ResetOnSpace = False
    Me.txeCompet.Size = New System.Drawing.Size(57, 20)
    Me.txeCompet.TabIndex = 27
    Me.txeCompet.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
    '
    'txeDataInicio
    '
    Me.txeDataInicio.ClipMode = VBLibrary.MSMask.ClipModeConstants.VB6ClipLiterals
    Me.txeDataInicio.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
    Me.txeDataInicio.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txeDataInicio.HidePromptOnLeave = True
    Me.txeDataInicio.Location = New System.Drawing.Point(157, 57)
    Me.txeDataInicio.Mask = "##/##/####"
    Me.txeDataInicio.Name = "txeDataInicio"
    Me.txeDataInicio.ResetOnPrompt = False
    Me.txeDataInicio.ResetOnSpace = False
    Me.txeDataInicio.Size = New System.Drawing.Size(81, 20)
    Me.txeDataInicio.TabIndex = 29
    Me.txeDataInicio.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
    '
    'txeDataFinal
    '
    Me.txeDataFinal.ClipMode = VBLibrary.MSMask.ClipModeConstants.VB6ClipLiterals
    Me.txeDataFinal.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
    Me.txeDataFinal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txeDataFinal.HidePromptOnLeave = True
    Me.txeDataFinal.Location = New System.Drawing.Point(286, 57)
    Me.txeDataFinal.Mask = "##/##/####"
    Me.txeDataFinal.Name = "txeDataFinal"
    Me.txeDataFinal.ResetOnPrompt = False
    Me.txeDataFinal.ResetOnSpace = False
    Me.txeDataFinal.Size = New System.Drawing.Size(81, 20)
    Me.txeDataFinal.TabIndex = 30
    Me.txeDataFinal.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
    '
    'Label1
    '
    Me.Label1.AutoSize = True
    Me.Label1.BackColor = System.Drawing.SystemColors.Control
    Me.Label1.BackStyle = VBLibrary.VB6BackStyleConstants.VB6Transparent
    Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
    Me.Label1.Location = New System.Drawing.Point(199, 38)
    Me.Label1.Name = "Label1"
    Me.Label1.Size = New System.Drawing.Size(82, 13)
    Me.Label1.TabIndex = 32
    Me.Label1.Text = "dias, a partir de "
    '
    'Label2
    '
    Me.Label2.Appearance = VBLibrary.VB6AppearanceConstants.VB6Flat
    Me.Label2.AutoSize = True
    Me.Label2.BackColor = System.Drawing.SystemColors.Control
    Me.Label2.BackStyle = VBLibrary.VB6BackStyleConstants.VB6Transparent
    Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label2.ForeColor = System.Drawing.SystemColors.WindowText
    Me.Label2.Location = New System.Drawing.Point(253, 61)
    Me.Label2.Name = "Label2"
    Me.Label2.Size = New System.Drawing.Size(22, 13)
    Me.Label2.TabIndex = 31
    Me.Label2.Text = "até"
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
    Me.Frame9.Location = New System.Drawing.Point(183, 420)
    Me.Frame9.Name = "Frame9"
    Me.Frame9.Size = New System.Drawing.Size(229, 81)
    Me.Frame9.TabIndex = 17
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
    Me.cmdPLst_009.TabIndex = 20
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
    Me.txCodGRPS.TabIndex = 19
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
    Me.chkGpsEsp.Size = New System.Drawing.Size(184, 15)
    Me.chkGpsEsp.TabIndex = 18
    Me.chkGpsEsp.Text = "Seleciona GPS Específica"
    Me.chkGpsEsp.UseVisualStyleBackColor = False
    '
    'lblGPS
    '
    Me.lblGPS.BackColor = System.Drawing.SystemColors.Control
    Me.lblGPS.BorderStyle = VBLibrary.VB6BorderStyleConstants.VB6FixedSingle
    Me.lblGPS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblGPS.ForeColor = System.Drawing.Color.Blue
    Me.lblGPS.Location = New System.Drawing.Point(8, 56)
    Me.lblGPS.Name = "lblGPS"
    Me.lblGPS.Size = New System.Drawing.Size(213, 17)
    Me.lblGPS.TabIndex = 21
    Me.lblGPS.Text = "GRPS"
    '
    'Frame2
    '
    Me.Frame2.BackColor = System.Drawing.SystemColors.Control
    Me.Frame2.Controls.Add(Me.optOpc_005)
    Me.Frame2.Controls.Add(Me.optOpc_004)
    Me.Frame2.Controls.Add(Me.optOpc_000)
    Me.Frame2.Controls.Add(Me.optOpc_002)
    Me.Frame2.Controls.Add(Me.optOpc_003)
    Me.Frame2.Controls.Add(Me.optOpc_001)
    Me.Frame2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
    Me.Frame2.Location = New System.Drawing.Point(8, 420)
    Me.Frame2.Name = "Frame2"
    Me.Frame2.Size = New System.Drawing.Size(165, 132)
    Me.Frame2.TabIndex = 12
    Me.Frame2.TabStop = False
    Me.Frame2.Text = "Opções"
    '
    'optOpc_005
    '
    Me.optOpc_005.BackColor = System.Drawing.SystemColors.Control
    Me.optOpc_005.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.optOpc_005.ForeColor = System.Drawing.SystemColors.ControlText
    Me.optOpc_005.Location = New System.Drawing.Point(12, 91)
    Me.optOpc_005.Name = "optOpc_005"
    Me.optOpc_005.Size = New System.Drawing.Size(122, 17)
    Me.optOpc_005.TabIndex = 39
    Me.optOpc_005.TabStop = True
    Me.optOpc_005.Text = "Time Selecionado"
    Me.optOpc_005.UseVisualStyleBackColor = False
    '
    'optOpc_004
    '
    Me.optOpc_004.BackColor = System.Drawing.SystemColors.Control
    Me.optOpc_004.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.optOpc_004.ForeColor = System.Drawing.SystemColors.ControlText
    Me.optOpc_004.Location = New System.Drawing.Point(12, 72)
    Me.optOpc_004.Name = "optOpc_004"
    Me.optOpc_004.Size = New System.Drawing.Size(135, 17)
    Me.optOpc_004.TabIndex = 38
    Me.optOpc_004.TabStop = True
    Me.optOpc_004.Text = "Área Selecionada"
    Me.optOpc_004.UseVisualStyleBackColor = False
    '
    'optOpc_000
    '
    Me.optOpc_000.BackColor = System.Drawing.SystemColors.Control
    Me.optOpc_000.Checked = True
    Me.optOpc_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.optOpc_000.ForeColor = System.Drawing.SystemColors.ControlText
    Me.optOpc_000.Location = New System.Drawing.Point(12, 17)
    Me.optOpc_000.Name = "optOpc_000"
    Me.optOpc_000.Size = New System.Drawing.Size(69, 17)
    Me.optOpc_000.TabIndex = 16
    Me.optOpc_000.TabStop = True
    Me.optOpc_000.Text = "Empresa"
    Me.optOpc_000.UseVisualStyleBackColor = False
    '
    'optOpc_002
    '
    Me.optOpc_002.BackColor = System.Drawing.SystemColors.Control
    Me.optOpc_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.optOpc_002.ForeColor = System.Drawing.SystemColors.ControlText
    Me.optOpc_002.Location = New System.Drawing.Point(12, 54)
    Me.optOpc_002.Name = "optOpc_002"
    Me.optOpc_002.Size = New System.Drawing.Size(140, 17)
    Me.optOpc_002.TabIndex = 15
    Me.optOpc_002.TabStop = True
    Me.optOpc_002.Text = "Lotação Selecionada"
    Me.optOpc_002.UseVisualStyleBackColor = False
    '
    'optOpc_003
    '
    Me.optOpc_003.BackColor = System.Drawing.SystemColors.Control
    Me.optOpc_003.Enabled = False
    Me.optOpc_003.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.optOpc_003.ForeColor = System.Drawing.SystemColors.ControlText
    Me.optOpc_003.Location = New System.Drawing.Point(12, 110)
    Me.optOpc_003.Name = "optOpc_003"
    Me.optOpc_003.Size = New System.Drawing.Size(149, 17)
    Me.optOpc_003.TabIndex = 14
    Me.optOpc_003.TabStop = True
    Me.optOpc_003.Text = "Colaborador selecionado"
    Me.optOpc_003.UseVisualStyleBackColor = False
    '
    'optOpc_001
    '
    Me.optOpc_001.BackColor = System.Drawing.SystemColors.Control
    Me.optOpc_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.optOpc_001.ForeColor = System.Drawing.SystemColors.ControlText
    Me.optOpc_001.Location = New System.Drawing.Point(12, 35)
    Me.optOpc_001.Name = "optOpc_001"
    Me.optOpc_001.Size = New System.Drawing.Size(130, 17)
    Me.optOpc_001.TabIndex = 13
    Me.optOpc_001.TabStop = True
    Me.optOpc_001.Text = "Filial Selecionada"
    Me.optOpc_001.UseVisualStyleBackColor = False
    '
    'cmdPLst_000
    '
    Me.cmdPLst_000.BackColor = System.Drawing.SystemColors.Control
    Me.cmdPLst_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cmdPLst_000.ForeColor = System.Drawing.SystemColors.ControlText
    Me.cmdPLst_000.Location = New System.Drawing.Point(144, 225)
    Me.cmdPLst_000.Name = "cmdPLst_000"
    Me.cmdPLst_000.Picture = CType(resources.GetObject("cmdPLst_000.Picture"), System.Drawing.Image)
    Me.cmdPLst_000.Size = New System.Drawing.Size(24, 22)
    Me.cmdPLst_000.TabIndex = 9
    Me.cmdPLst_000.Text = "..."
    Me.cmdPLst_000.UseVisualStyleBackColor = False
    '
    'txLotac
    '
    Me.txLotac.Enabled = False
    Me.txLotac.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txLotac.Location = New System.Drawing.Point(8, 226)
    Me.txLotac.MaxLength = 17
    Me.txLotac.Name = "txLotac"
    Me.txLotac.Size = New System.Drawing.Size(133, 20)
    Me.txLotac.TabIndex = 8
    '
    'cbFilial
    '
    Me.cbFilial.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.cbFilial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cbFilial.Location = New System.Drawing.Point(8, 186)
    Me.cbFilial.Name = "cbFilial"
    Me.cbFilial.Size = New System.Drawing.Size(349, 21)
    Me.cbFilial.Style = VBLibrary.VBRUN.ComboBoxConstants.vbComboDropDownList
    Me.cbFilial.TabIndex = 6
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
    Me.Picture1.Size = New System.Drawing.Size(420, 45)
    Me.Picture1.TabIndex = 3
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
    Me.Label11.TabIndex = 5
    Me.Label11.Text = "Impressão"
    '
    'Label12
    '
    Me.Label12.AutoSize = True
    Me.Label12.BackColor = System.Drawing.SystemColors.Control
    Me.Label12.BackStyle = VBLibrary.VB6BackStyleConstants.VB6Transparent
    Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
    Me.Label12.Location = New System.Drawing.Point(20, 24)
    Me.Label12.Name = "Label12"
    Me.Label12.Size = New System.Drawing.Size(313, 13)
    Me.Label12.TabIndex = 4
    Me.Label12.Text = "Emissão dos Avisos de Férias conforme a programação de férias."
    '
    'CRMATR1
    '
    Me.CRMATR1.BackColor = System.Drawing.SystemColors.Control
    Me.CRMATR1.BackStyle = VBLibrary.VB6BackStyleConstants.VB6Transparent
    Me.CRMATR1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.CRMATR1.Location = New System.Drawing.Point(3, 328)
    Me.CRMATR1.MaximumSize = New System.Drawing.Size(694, 98)
    Me.CRMATR1.MinimumSize = New System.Drawing.Size(414, 76)
    Me.CRMATR1.Name = "CRMATR1"
    Me.CRMATR1.ScaleMode = VBLibrary.VBRUN.ScaleModeConstants.vbPixels
    Me.CRMATR1.Size = New System.Drawing.Size(414, 98)
    Me.CRMATR1.TabIndex = 2
    '
    'txeDataEmis
    '
    Me.txeDataEmis.ClipMode = VBLibrary.MSMask.ClipModeConstants.VB6ClipLiterals
    Me.txeDataEmis.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
    Me.txeDataEmis.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txeDataEmis.HidePromptOnLeave = True
    Me.txeDataEmis.Location = New System.Drawing.Point(307, 519)
    Me.txeDataEmis.Mask = "##/##/####"
    Me.txeDataEmis.Name = "txeDataEmis"
    Me.txeDataEmis.ResetOnPrompt = False
    Me.txeDataEmis.ResetOnSpace = False
    Me.txeDataEmis.Size = New System.Drawing.Size(77, 20)
    Me.txeDataEmis.TabIndex = 1
    Me.txeDataEmis.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
    '
    'PL1
    '
    Me.PL1.BackColor = System.Drawing.SystemColors.Control
    Me.PL1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.PL1.InvisibleAtRuntime = True
    Me.PL1.KeyPreview = True
    Me.PL1.Location = New System.Drawing.Point(368, 188)
    Me.PL1.Name = "PL1"
    Me.PL1.Size = New System.Drawing.Size(22, 22)
    Me.PL1.TabIndex = 36
    '
    'CRTBAR1
    '
    Me.CRTBAR1.Align = VBLibrary.VBRUN.AlignConstants.vbAlignTop
    Me.CRTBAR1.BackColor = System.Drawing.SystemColors.Control
    Me.CRTBAR1.Dock = System.Windows.Forms.DockStyle.Top
    Me.CRTBAR1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.CRTBAR1.Location = New System.Drawing.Point(0, 45)
    Me.CRTBAR1.Name = "CRTBAR1"
    Me.CRTBAR1.Size = New System.Drawing.Size(420, 39)
    Me.CRTBAR1.TabIndex = 33
    '
    'lblArea
    '
    Me.lblArea.BackColor = System.Drawing.SystemColors.Control
    Me.lblArea.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblArea.ForeColor = System.Drawing.Color.Blue
    Me.lblArea.Location = New System.Drawing.Point(172, 269)
    Me.lblArea.Name = "lblArea"
    Me.lblArea.Size = New System.Drawing.Size(233, 13)
    Me.lblArea.TabIndex = 37
    Me.lblArea.Text = "lblArea"
    '
    'Label6
    '
    Me.Label6.AutoSize = True
    Me.Label6.BackColor = System.Drawing.SystemColors.Control
    Me.Label6.BackStyle = VBLibrary.VB6BackStyleConstants.VB6Transparent
    Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
    Me.Label6.Location = New System.Drawing.Point(5, 250)
    Me.Label6.Name = "Label6"
    Me.Label6.Size = New System.Drawing.Size(88, 13)
    Me.Label6.TabIndex = 36
    Me.Label6.Text = "Área da Empresa"
    '
    'Label5
    '
    Me.Label5.BackColor = System.Drawing.SystemColors.Control
    Me.Label5.BackStyle = VBLibrary.VB6BackStyleConstants.VB6Transparent
    Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
    Me.Label5.Location = New System.Drawing.Point(5, 211)
    Me.Label5.Name = "Label5"
    Me.Label5.Size = New System.Drawing.Size(57, 13)
    Me.Label5.TabIndex = 11
    Me.Label5.Text = "Lotação"
    '
    'lblLotacao
    '
    Me.lblLotacao.BackColor = System.Drawing.SystemColors.Control
    Me.lblLotacao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblLotacao.ForeColor = System.Drawing.Color.Blue
    Me.lblLotacao.Location = New System.Drawing.Point(170, 230)
    Me.lblLotacao.Name = "lblLotacao"
    Me.lblLotacao.Size = New System.Drawing.Size(233, 13)
    Me.lblLotacao.TabIndex = 10
    Me.lblLotacao.Text = "Lotacao"
    '
    'Label4
    '
    Me.Label4.BackColor = System.Drawing.SystemColors.Control
    Me.Label4.BackStyle = VBLibrary.VB6BackStyleConstants.VB6Transparent
    Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
    Me.Label4.Location = New System.Drawing.Point(5, 171)
    Me.Label4.Name = "Label4"
    Me.Label4.Size = New System.Drawing.Size(33, 13)
    Me.Label4.TabIndex = 7
    Me.Label4.Text = "Filiais"
    '
    'Label3
    '
    Me.Label3.AutoSize = True
    Me.Label3.BackColor = System.Drawing.SystemColors.Control
    Me.Label3.BackStyle = VBLibrary.VB6BackStyleConstants.VB6Transparent
    Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
    Me.Label3.Location = New System.Drawing.Point(217, 522)
    Me.Label3.Name = "Label3"
    Me.Label3.Size = New System.Drawing.Size(87, 13)
    Me.Label3.TabIndex = 0
    Me.Label3.Text = "Data de Emissão"
    '
    'lblTime
    '
    Me.lblTime.BackColor = System.Drawing.SystemColors.Control
    Me.lblTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblTime.ForeColor = System.Drawing.Color.Blue
    Me.lblTime.Location = New System.Drawing.Point(168, 309)
    Me.lblTime.Name = "lblTime"
    Me.lblTime.Size = New System.Drawing.Size(181, 13)
    Me.lblTime.TabIndex = 40
    Me.lblTime.Text = "Time"
    '
    'cmdPLst_002
    '
    Me.cmdPLst_002.BackColor = System.Drawing.SystemColors.Control
    Me.cmdPLst_002.Enabled = False
    Me.cmdPLst_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cmdPLst_002.ForeColor = System.Drawing.SystemColors.ControlText
    Me.cmdPLst_002.Location = New System.Drawing.Point(143, 302)
    Me.cmdPLst_002.Name = "cmdPLst_002"
    Me.cmdPLst_002.Picture = CType(resources.GetObject("cmdPLst_002.Picture"), System.Drawing.Image)
    Me.cmdPLst_002.Size = New System.Drawing.Size(24, 22)
    Me.cmdPLst_002.TabIndex = 39
    Me.cmdPLst_002.Text = "..."
    Me.cmdPLst_002.UseVisualStyleBackColor = False
    '
    'txTime
    '
    Me.txTime.Enabled = False
    Me.txTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txTime.Location = New System.Drawing.Point(8, 304)
    Me.txTime.MaxLength = 17
    Me.txTime.Name = "txTime"
    Me.txTime.Size = New System.Drawing.Size(133, 20)
    Me.txTime.TabIndex = 38
    '
    'VB6Label1
    '
    Me.VB6Label1.AutoSize = True
    Me.VB6Label1.BackColor = System.Drawing.SystemColors.Control
    Me.VB6Label1.BackStyle = VBLibrary.VB6BackStyleConstants.VB6Transparent
    Me.VB6Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.VB6Label1.ForeColor = System.Drawing.SystemColors.ControlText
    Me.VB6Label1.Location = New System.Drawing.Point(4, 288)
    Me.VB6Label1.Name = "VB6Label1"
    Me.VB6Label1.Size = New System.Drawing.Size(89, 13)
    Me.VB6Label1.TabIndex = 41
    Me.VB6Label1.Text = "Time da Empresa"
    '
    'f76AvisoFerias
    '
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
    Me.AutoSize = True
    Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
    Me.BorderStyle = VBLibrary.VBRUN.FormBorderStyleConstants.vbFixedSingle
    Me.ClientSize = New System.Drawing.Size(420, 557)
    Me.Controls.Add(Me.txTime)
    Me.Controls.Add(Me.VB6Label1)
    Me.Controls.Add(Me.lblTime)
    Me.Controls.Add(Me.cmdPLst_002)
    Me.Controls.Add(Me.CRTBAR1)
    Me.Controls.Add(Me.Picture1)
    Me.Controls.Add(Me.txArea)
    Me.Controls.Add(Me.cmdPLst_001)
    Me.Controls.Add(Me.Frame1)
    Me.Controls.Add(Me.Frame9)
    Me.Controls.Add(Me.Frame2)
    Me.Controls.Add(Me.cmdPLst_000)
    Me.Controls.Add(Me.txLotac)
    Me.Controls.Add(Me.cbFilial)
    Me.Controls.Add(Me.CRMATR1)
    Me.Controls.Add(Me.txeDataEmis)
    Me.Controls.Add(Me.PL1)
    Me.Controls.Add(Me.lblArea)
    Me.Controls.Add(Me.Label6)
    Me.Controls.Add(Me.Label5)
    Me.Controls.Add(Me.lblLotacao)
    Me.Controls.Add(Me.Label4)
    Me.Controls.Add(Me.Label3)
    Me.HelpContextID = 60203230
    Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
    Me.Location = New System.Drawing.Point(110, 116)
    Me.MaxButton = False
    Me.MDIChild = True
    Me.Name = "f76AvisoFerias"
    Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
    Me.Text = "Emissão de Avisos de Férias"
    Me.Frame1.ResumeLayout(False)
    Me.Frame1.PerformLayout()
    Me.Frame9.ResumeLayout(False)
    Me.Frame9.PerformLayout()
    Me.Frame2.ResumeLayout(False)
    CType(Me.Picture1, System.ComponentModel.ISupportInitialize).EndInit()
    Me.Picture1.ResumeLayout(False)
    Me.Picture1.PerformLayout()
    CType(Me.CRMATR1, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.PL1, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)
    Me.PerformLayout()

End Sub
End Class
