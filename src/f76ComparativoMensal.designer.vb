<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f76ComparativoMensal
#Region "Windows Form Designer generated code "
    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        Try
            If Disposing AndAlso Not components Is Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(Disposing)
        End Try
    End Sub
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Public opSinteticoAnalitico As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
    Public cmdPLst As VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)
    Public opRelat As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
    Public opEstrLot As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
    Public opRes As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
    Public optOpc As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f76ComparativoMensal))
        Me.frAnaliticoDiferenca = New VBLibrary.VB6Frame
        Me.chkAnaliticoDiferenca = New VBLibrary.VB6CheckBox
        Me.Frame8 = New VBLibrary.VB6Frame
        Me.opSinteticoAnalitico_001 = New VBLibrary.VB6OptionButton
        Me.opSinteticoAnalitico_000 = New VBLibrary.VB6OptionButton
        Me.Frame9 = New VBLibrary.VB6Frame
        Me.chkGpsEsp = New VBLibrary.VB6CheckBox
        Me.txCodGRPS = New VBLibrary.VB6TextBox
        Me.cmdPLst_003 = New VBLibrary.VB6CommandButton
        Me.lblGPS = New VBLibrary.VB6Label
        Me.Frame5 = New VBLibrary.VB6Frame
        Me.chkQbrCargo = New VBLibrary.VB6CheckBox
        Me.txDenomGrupo = New VBLibrary.VB6TextBox
        Me.cmdPLst_000 = New VBLibrary.VB6CommandButton
        Me.Frame6 = New VBLibrary.VB6Frame
        Me.cmdBuscaFolhas = New VBLibrary.VB6CommandButton
        Me.txeCompet1 = New VBLibrary.VB6MaskEdBox
        Me.txeCompet2 = New VBLibrary.VB6MaskEdBox
        Me.Label2 = New VBLibrary.VB6Label
        Me.Label11 = New VBLibrary.VB6Label
        Me.Picture1 = New VBLibrary.VB6PictureBox
        Me.Label8 = New VBLibrary.VB6Label
        Me.Label1 = New VBLibrary.VB6Label
        Me.Frame4 = New VBLibrary.VB6Frame
        Me.opRelat_001 = New VBLibrary.VB6OptionButton
        Me.opRelat_000 = New VBLibrary.VB6OptionButton
        Me.frEstrLot = New VBLibrary.VB6Frame
        Me.opEstrLot_000 = New VBLibrary.VB6OptionButton
        Me.opEstrLot_001 = New VBLibrary.VB6OptionButton
        Me.txSubDvLot = New VBLibrary.VB6TextBox
        Me.cmdPLst_002 = New VBLibrary.VB6CommandButton
        Me.Frame3 = New VBLibrary.VB6Frame
        Me.lstRubricas = New VBLibrary.VB6ListBox
        Me.PL1 = New CRPLst80.PL
        Me.Frame1 = New VBLibrary.VB6Frame
        Me.opRes_003 = New VBLibrary.VB6OptionButton
        Me.opRes_000 = New VBLibrary.VB6OptionButton
        Me.opRes_002 = New VBLibrary.VB6OptionButton
        Me.opRes_001 = New VBLibrary.VB6OptionButton
        Me.Frame2 = New VBLibrary.VB6Frame
        Me.optOpc_003 = New VBLibrary.VB6OptionButton
        Me.cmdPLst_001 = New VBLibrary.VB6CommandButton
        Me.optOpc_000 = New VBLibrary.VB6OptionButton
        Me.optOpc_001 = New VBLibrary.VB6OptionButton
        Me.cbFilial = New VBLibrary.VB6ComboBox
        Me.optOpc_002 = New VBLibrary.VB6OptionButton
        Me.txNomeLotacao = New VBLibrary.VB6TextBox
        Me.grCot = New VBLibrary.VB6MSFlexGrid
        Me.picOk = New VBLibrary.VB6PictureBox
        Me.CRTBAR1 = New CRToolBar80.CRTBAR
        Me.Label13 = New VBLibrary.VB6Label
        Me.Label10 = New VBLibrary.VB6Label
        Me.Label9 = New VBLibrary.VB6Label
        Me.frAnaliticoDiferenca.SuspendLayout()
        Me.Frame8.SuspendLayout()
        Me.Frame9.SuspendLayout()
        Me.Frame5.SuspendLayout()
        Me.Frame6.SuspendLayout()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Picture1.SuspendLayout()
        Me.Frame4.SuspendLayout()
        Me.frEstrLot.SuspendLayout()
        Me.Frame3.SuspendLayout()
        CType(Me.PL1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame1.SuspendLayout()
        Me.Frame2.SuspendLayout()
        CType(Me.grCot, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picOk, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'frAnaliticoDiferenca
        '
        Me.frAnaliticoDiferenca.BackColor = System.Drawing.SystemColors.Control
        Me.frAnaliticoDiferenca.Controls.Add(Me.chkAnaliticoDiferenca)
        Me.frAnaliticoDiferenca.Enabled = False
        Me.frAnaliticoDiferenca.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frAnaliticoDiferenca.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frAnaliticoDiferenca.Location = New System.Drawing.Point(224, 552)
        Me.frAnaliticoDiferenca.Name = "frAnaliticoDiferenca"
        Me.frAnaliticoDiferenca.Size = New System.Drawing.Size(361, 30)
        Me.frAnaliticoDiferenca.TabIndex = 49
        Me.frAnaliticoDiferenca.TabStop = False
        '
        'chkAnaliticoDiferenca
        '
        Me.chkAnaliticoDiferenca.BackColor = System.Drawing.SystemColors.Control
        Me.chkAnaliticoDiferenca.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAnaliticoDiferenca.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkAnaliticoDiferenca.Location = New System.Drawing.Point(8, 10)
        Me.chkAnaliticoDiferenca.Name = "chkAnaliticoDiferenca"
        Me.chkAnaliticoDiferenca.Size = New System.Drawing.Size(342, 16)
        Me.chkAnaliticoDiferenca.TabIndex = 50
        Me.chkAnaliticoDiferenca.Text = "Relaciona somente as rubricas com diferença no comparativo."
        Me.chkAnaliticoDiferenca.UseVisualStyleBackColor = False
        '
        'Frame8
        '
        Me.Frame8.BackColor = System.Drawing.SystemColors.Control
        Me.Frame8.Controls.Add(Me.opSinteticoAnalitico_001)
        Me.Frame8.Controls.Add(Me.opSinteticoAnalitico_000)
        Me.Frame8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame8.Location = New System.Drawing.Point(8, 552)
        Me.Frame8.Name = "Frame8"
        Me.Frame8.Size = New System.Drawing.Size(205, 30)
        Me.Frame8.TabIndex = 46
        Me.Frame8.TabStop = False
        '
        'opSinteticoAnalitico_001
        '
        Me.opSinteticoAnalitico_001.BackColor = System.Drawing.SystemColors.Control
        Me.opSinteticoAnalitico_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opSinteticoAnalitico_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opSinteticoAnalitico_001.Location = New System.Drawing.Point(108, 10)
        Me.opSinteticoAnalitico_001.Name = "opSinteticoAnalitico_001"
        Me.opSinteticoAnalitico_001.Size = New System.Drawing.Size(92, 16)
        Me.opSinteticoAnalitico_001.TabIndex = 48
        Me.opSinteticoAnalitico_001.TabStop = True
        Me.opSinteticoAnalitico_001.Text = "Analítico"
        Me.opSinteticoAnalitico_001.UseVisualStyleBackColor = False
        '
        'opSinteticoAnalitico_000
        '
        Me.opSinteticoAnalitico_000.BackColor = System.Drawing.SystemColors.Control
        Me.opSinteticoAnalitico_000.Checked = True
        Me.opSinteticoAnalitico_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opSinteticoAnalitico_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opSinteticoAnalitico_000.Location = New System.Drawing.Point(12, 10)
        Me.opSinteticoAnalitico_000.Name = "opSinteticoAnalitico_000"
        Me.opSinteticoAnalitico_000.Size = New System.Drawing.Size(84, 16)
        Me.opSinteticoAnalitico_000.TabIndex = 47
        Me.opSinteticoAnalitico_000.TabStop = True
        Me.opSinteticoAnalitico_000.Text = "Sintético"
        Me.opSinteticoAnalitico_000.UseVisualStyleBackColor = False
        '
        'Frame9
        '
        Me.Frame9.BackColor = System.Drawing.SystemColors.Control
        Me.Frame9.Controls.Add(Me.chkGpsEsp)
        Me.Frame9.Controls.Add(Me.txCodGRPS)
        Me.Frame9.Controls.Add(Me.cmdPLst_003)
        Me.Frame9.Controls.Add(Me.lblGPS)
        Me.Frame9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame9.Location = New System.Drawing.Point(148, 496)
        Me.Frame9.Name = "Frame9"
        Me.Frame9.Size = New System.Drawing.Size(437, 53)
        Me.Frame9.TabIndex = 41
        Me.Frame9.TabStop = False
        '
        'chkGpsEsp
        '
        Me.chkGpsEsp.BackColor = System.Drawing.SystemColors.Control
        Me.chkGpsEsp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkGpsEsp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkGpsEsp.Location = New System.Drawing.Point(8, 10)
        Me.chkGpsEsp.Name = "chkGpsEsp"
        Me.chkGpsEsp.Size = New System.Drawing.Size(203, 15)
        Me.chkGpsEsp.TabIndex = 44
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
        Me.txCodGRPS.TabIndex = 43
        Me.txCodGRPS.TabStop = False
        Me.txCodGRPS.Text = " "
        '
        'cmdPLst_003
        '
        Me.cmdPLst_003.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPLst_003.DisabledPicture = CType(resources.GetObject("cmdPLst_003.DisabledPicture"), System.Drawing.Image)
        Me.cmdPLst_003.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPLst_003.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPLst_003.Location = New System.Drawing.Point(59, 27)
        Me.cmdPLst_003.Name = "cmdPLst_003"
        Me.cmdPLst_003.Picture = CType(resources.GetObject("cmdPLst_003.Picture"), System.Drawing.Image)
        Me.cmdPLst_003.Size = New System.Drawing.Size(24, 22)
        Me.cmdPLst_003.TabIndex = 42
        Me.cmdPLst_003.Text = "..."
        Me.cmdPLst_003.UseVisualStyleBackColor = False
        '
        'lblGPS
        '
        Me.lblGPS.BackColor = System.Drawing.SystemColors.Control
        Me.lblGPS.BorderStyle = VBLibrary.VB6BorderStyleConstants.[Single]
        Me.lblGPS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGPS.ForeColor = System.Drawing.Color.Blue
        Me.lblGPS.Location = New System.Drawing.Point(87, 30)
        Me.lblGPS.Name = "lblGPS"
        Me.lblGPS.Size = New System.Drawing.Size(341, 17)
        Me.lblGPS.TabIndex = 45
        Me.lblGPS.Text = "GRPS"
        '
        'Frame5
        '
        Me.Frame5.BackColor = System.Drawing.SystemColors.Control
        Me.Frame5.Controls.Add(Me.chkQbrCargo)
        Me.Frame5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame5.Location = New System.Drawing.Point(8, 516)
        Me.Frame5.Name = "Frame5"
        Me.Frame5.Size = New System.Drawing.Size(133, 33)
        Me.Frame5.TabIndex = 39
        Me.Frame5.TabStop = False
        '
        'chkQbrCargo
        '
        Me.chkQbrCargo.BackColor = System.Drawing.SystemColors.Control
        Me.chkQbrCargo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkQbrCargo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkQbrCargo.Location = New System.Drawing.Point(7, 12)
        Me.chkQbrCargo.Name = "chkQbrCargo"
        Me.chkQbrCargo.Size = New System.Drawing.Size(119, 17)
        Me.chkQbrCargo.TabIndex = 40
        Me.chkQbrCargo.Text = "Quebra por Cargo"
        Me.chkQbrCargo.UseVisualStyleBackColor = False
        '
        'txDenomGrupo
        '
        Me.txDenomGrupo.Enabled = False
        Me.txDenomGrupo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txDenomGrupo.Location = New System.Drawing.Point(312, 276)
        Me.txDenomGrupo.MaxLength = 50
        Me.txDenomGrupo.Name = "txDenomGrupo"
        Me.txDenomGrupo.Size = New System.Drawing.Size(246, 20)
        Me.txDenomGrupo.TabIndex = 35
        Me.txDenomGrupo.TabStop = False
        Me.txDenomGrupo.Text = " "
        '
        'cmdPLst_000
        '
        Me.cmdPLst_000.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPLst_000.DisabledPicture = CType(resources.GetObject("cmdPLst_000.DisabledPicture"), System.Drawing.Image)
        Me.cmdPLst_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPLst_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPLst_000.Location = New System.Drawing.Point(562, 275)
        Me.cmdPLst_000.Name = "cmdPLst_000"
        Me.cmdPLst_000.Picture = CType(resources.GetObject("cmdPLst_000.Picture"), System.Drawing.Image)
        Me.cmdPLst_000.Size = New System.Drawing.Size(24, 22)
        Me.cmdPLst_000.TabIndex = 34
        Me.cmdPLst_000.Text = "..."
        Me.cmdPLst_000.UseVisualStyleBackColor = False
        '
        'Frame6
        '
        Me.Frame6.BackColor = System.Drawing.SystemColors.Control
        Me.Frame6.Controls.Add(Me.cmdBuscaFolhas)
        Me.Frame6.Controls.Add(Me.txeCompet1)
        Me.Frame6.Controls.Add(Me.txeCompet2)
        Me.Frame6.Controls.Add(Me.Label2)
        Me.Frame6.Controls.Add(Me.Label11)
        Me.Frame6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame6.Location = New System.Drawing.Point(8, 96)
        Me.Frame6.Name = "Frame6"
        Me.Frame6.Size = New System.Drawing.Size(577, 49)
        Me.Frame6.TabIndex = 31
        Me.Frame6.TabStop = False
        Me.Frame6.Text = "Competências a serem comparadas"
        '
        'cmdBuscaFolhas
        '
        Me.cmdBuscaFolhas.BackColor = System.Drawing.SystemColors.Control
        Me.cmdBuscaFolhas.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdBuscaFolhas.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdBuscaFolhas.Location = New System.Drawing.Point(460, 18)
        Me.cmdBuscaFolhas.Name = "cmdBuscaFolhas"
        Me.cmdBuscaFolhas.Size = New System.Drawing.Size(93, 22)
        Me.cmdBuscaFolhas.TabIndex = 2
        Me.cmdBuscaFolhas.Text = "&Busca Folhas"
        Me.cmdBuscaFolhas.UseVisualStyleBackColor = False
        '
        'txeCompet1
        '
        Me.txeCompet1.ClipMode = VBLibrary.MSMask.ClipModeConstants.ExcludeLiterals
        Me.txeCompet1.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txeCompet1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txeCompet1.HidePromptOnLeave = True
        Me.txeCompet1.Location = New System.Drawing.Point(92, 20)
        Me.txeCompet1.Mask = "####\/##"
        Me.txeCompet1.Name = "txeCompet1"
        Me.txeCompet1.ResetOnPrompt = False
        Me.txeCompet1.ResetOnSpace = False
        Me.txeCompet1.Size = New System.Drawing.Size(77, 20)
        Me.txeCompet1.TabIndex = 0
        Me.txeCompet1.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'txeCompet2
        '
        Me.txeCompet2.ClipMode = VBLibrary.MSMask.ClipModeConstants.ExcludeLiterals
        Me.txeCompet2.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txeCompet2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txeCompet2.HidePromptOnLeave = True
        Me.txeCompet2.Location = New System.Drawing.Point(304, 20)
        Me.txeCompet2.Mask = "####\/##"
        Me.txeCompet2.Name = "txeCompet2"
        Me.txeCompet2.ResetOnPrompt = False
        Me.txeCompet2.ResetOnSpace = False
        Me.txeCompet2.Size = New System.Drawing.Size(77, 20)
        Me.txeCompet2.TabIndex = 1
        Me.txeCompet2.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(223, 23)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(78, 13)
        Me.Label2.TabIndex = 33
        Me.Label2.Text = "Competência 2"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.SystemColors.Control
        Me.Label11.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(11, 23)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(78, 13)
        Me.Label11.TabIndex = 32
        Me.Label11.Text = "Competência 1"
        '
        'Picture1
        '
        Me.Picture1.BackColor = System.Drawing.SystemColors.Window
        Me.Picture1.BorderStyle = VBLibrary.VB6BorderStyleConstants.[Single]
        Me.Picture1.Controls.Add(Me.Label8)
        Me.Picture1.Controls.Add(Me.Label1)
        Me.Picture1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Picture1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Picture1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Picture1.Location = New System.Drawing.Point(0, 0)
        Me.Picture1.Name = "Picture1"
        Me.Picture1.Size = New System.Drawing.Size(593, 57)
        Me.Picture1.TabIndex = 27
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(12, 4)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(170, 13)
        Me.Label8.TabIndex = 28
        Me.Label8.Text = "Resumo Comparativo Mensal"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(36, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(548, 32)
        Me.Label1.TabIndex = 29
        Me.Label1.Text = "Resumo comparativo entre duas competências apontando a diferença e variação perce" & _
            "ntual. Utiliza seleção específica de rubricas ou grupo de rubricas."
        '
        'Frame4
        '
        Me.Frame4.BackColor = System.Drawing.SystemColors.Control
        Me.Frame4.Controls.Add(Me.opRelat_001)
        Me.Frame4.Controls.Add(Me.opRelat_000)
        Me.Frame4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame4.Location = New System.Drawing.Point(148, 432)
        Me.Frame4.Name = "Frame4"
        Me.Frame4.Size = New System.Drawing.Size(157, 63)
        Me.Frame4.TabIndex = 24
        Me.Frame4.TabStop = False
        Me.Frame4.Text = "Relatório Utiliza"
        '
        'opRelat_001
        '
        Me.opRelat_001.BackColor = System.Drawing.SystemColors.Control
        Me.opRelat_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opRelat_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opRelat_001.Location = New System.Drawing.Point(12, 40)
        Me.opRelat_001.Name = "opRelat_001"
        Me.opRelat_001.Size = New System.Drawing.Size(133, 17)
        Me.opRelat_001.TabIndex = 26
        Me.opRelat_001.TabStop = True
        Me.opRelat_001.Text = "Grupo de Rubricas"
        Me.opRelat_001.UseVisualStyleBackColor = False
        '
        'opRelat_000
        '
        Me.opRelat_000.BackColor = System.Drawing.SystemColors.Control
        Me.opRelat_000.Checked = True
        Me.opRelat_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opRelat_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opRelat_000.Location = New System.Drawing.Point(12, 20)
        Me.opRelat_000.Name = "opRelat_000"
        Me.opRelat_000.Size = New System.Drawing.Size(139, 17)
        Me.opRelat_000.TabIndex = 25
        Me.opRelat_000.TabStop = True
        Me.opRelat_000.Text = "Rubricas Selecionadas"
        Me.opRelat_000.UseVisualStyleBackColor = False
        '
        'frEstrLot
        '
        Me.frEstrLot.BackColor = System.Drawing.SystemColors.Control
        Me.frEstrLot.Controls.Add(Me.opEstrLot_000)
        Me.frEstrLot.Controls.Add(Me.opEstrLot_001)
        Me.frEstrLot.Controls.Add(Me.txSubDvLot)
        Me.frEstrLot.Controls.Add(Me.cmdPLst_002)
        Me.frEstrLot.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frEstrLot.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frEstrLot.Location = New System.Drawing.Point(312, 432)
        Me.frEstrLot.Name = "frEstrLot"
        Me.frEstrLot.Size = New System.Drawing.Size(273, 63)
        Me.frEstrLot.TabIndex = 19
        Me.frEstrLot.TabStop = False
        Me.frEstrLot.Text = "Código da Lotação"
        '
        'opEstrLot_000
        '
        Me.opEstrLot_000.BackColor = System.Drawing.SystemColors.Control
        Me.opEstrLot_000.Checked = True
        Me.opEstrLot_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opEstrLot_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opEstrLot_000.Location = New System.Drawing.Point(6, 19)
        Me.opEstrLot_000.Name = "opEstrLot_000"
        Me.opEstrLot_000.Size = New System.Drawing.Size(64, 16)
        Me.opEstrLot_000.TabIndex = 23
        Me.opEstrLot_000.TabStop = True
        Me.opEstrLot_000.Text = "Inteiro"
        Me.opEstrLot_000.UseVisualStyleBackColor = False
        '
        'opEstrLot_001
        '
        Me.opEstrLot_001.BackColor = System.Drawing.SystemColors.Control
        Me.opEstrLot_001.Enabled = False
        Me.opEstrLot_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opEstrLot_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opEstrLot_001.Location = New System.Drawing.Point(6, 39)
        Me.opEstrLot_001.Name = "opEstrLot_001"
        Me.opEstrLot_001.Size = New System.Drawing.Size(84, 16)
        Me.opEstrLot_001.TabIndex = 22
        Me.opEstrLot_001.TabStop = True
        Me.opEstrLot_001.Text = "Sub-divisão"
        Me.opEstrLot_001.UseVisualStyleBackColor = False
        '
        'txSubDvLot
        '
        Me.txSubDvLot.Enabled = False
        Me.txSubDvLot.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txSubDvLot.Location = New System.Drawing.Point(92, 36)
        Me.txSubDvLot.Name = "txSubDvLot"
        Me.txSubDvLot.Size = New System.Drawing.Size(149, 20)
        Me.txSubDvLot.TabIndex = 21
        '
        'cmdPLst_002
        '
        Me.cmdPLst_002.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPLst_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPLst_002.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPLst_002.Location = New System.Drawing.Point(244, 35)
        Me.cmdPLst_002.Name = "cmdPLst_002"
        Me.cmdPLst_002.Picture = CType(resources.GetObject("cmdPLst_002.Picture"), System.Drawing.Image)
        Me.cmdPLst_002.Size = New System.Drawing.Size(24, 22)
        Me.cmdPLst_002.TabIndex = 20
        Me.cmdPLst_002.Text = "..."
        Me.cmdPLst_002.UseVisualStyleBackColor = False
        '
        'Frame3
        '
        Me.Frame3.BackColor = System.Drawing.SystemColors.Control
        Me.Frame3.Controls.Add(Me.lstRubricas)
        Me.Frame3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame3.Location = New System.Drawing.Point(8, 256)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.Size = New System.Drawing.Size(297, 173)
        Me.Frame3.TabIndex = 17
        Me.Frame3.TabStop = False
        Me.Frame3.Text = "Rubricas (Selecione até 15, nenhuma seleciona todas)"
        '
        'lstRubricas
        '
        Me.lstRubricas.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstRubricas.ItemDataValues = "lstRubricas\r0"
        Me.lstRubricas.Location = New System.Drawing.Point(8, 16)
        Me.lstRubricas.Name = "lstRubricas"
        Me.lstRubricas.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
        Me.lstRubricas.Size = New System.Drawing.Size(279, 147)
        Me.lstRubricas.Sorted = True
        Me.lstRubricas.TabIndex = 18
        '
        'PL1
        '
        Me.PL1.BackColor = System.Drawing.SystemColors.Control
        Me.PL1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PL1.InvisibleAtRuntime = True
        Me.PL1.KeyPreview = True
        Me.PL1.Location = New System.Drawing.Point(460, 140)
        Me.PL1.Name = "PL1"
        Me.PL1.Size = New System.Drawing.Size(22, 22)
        Me.PL1.TabIndex = 50
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.opRes_003)
        Me.Frame1.Controls.Add(Me.opRes_000)
        Me.Frame1.Controls.Add(Me.opRes_002)
        Me.Frame1.Controls.Add(Me.opRes_001)
        Me.Frame1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(8, 432)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Size = New System.Drawing.Size(133, 81)
        Me.Frame1.TabIndex = 13
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "Opções de Quebra"
        '
        'opRes_003
        '
        Me.opRes_003.BackColor = System.Drawing.SystemColors.Control
        Me.opRes_003.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opRes_003.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opRes_003.Location = New System.Drawing.Point(81, 55)
        Me.opRes_003.Name = "opRes_003"
        Me.opRes_003.Size = New System.Drawing.Size(49, 17)
        Me.opRes_003.TabIndex = 39
        Me.opRes_003.TabStop = True
        Me.opRes_003.Text = "Time"
        Me.opRes_003.UseVisualStyleBackColor = False
        '
        'opRes_000
        '
        Me.opRes_000.BackColor = System.Drawing.SystemColors.Control
        Me.opRes_000.Checked = True
        Me.opRes_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opRes_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opRes_000.Location = New System.Drawing.Point(11, 27)
        Me.opRes_000.Name = "opRes_000"
        Me.opRes_000.Size = New System.Drawing.Size(67, 17)
        Me.opRes_000.TabIndex = 38
        Me.opRes_000.TabStop = True
        Me.opRes_000.Text = "Empresa"
        Me.opRes_000.UseVisualStyleBackColor = False
        '
        'opRes_002
        '
        Me.opRes_002.BackColor = System.Drawing.SystemColors.Control
        Me.opRes_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opRes_002.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opRes_002.Location = New System.Drawing.Point(12, 55)
        Me.opRes_002.Name = "opRes_002"
        Me.opRes_002.Size = New System.Drawing.Size(66, 17)
        Me.opRes_002.TabIndex = 15
        Me.opRes_002.TabStop = True
        Me.opRes_002.Text = "Lotação"
        Me.opRes_002.UseVisualStyleBackColor = False
        '
        'opRes_001
        '
        Me.opRes_001.BackColor = System.Drawing.SystemColors.Control
        Me.opRes_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opRes_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opRes_001.Location = New System.Drawing.Point(81, 27)
        Me.opRes_001.Name = "opRes_001"
        Me.opRes_001.Size = New System.Drawing.Size(46, 17)
        Me.opRes_001.TabIndex = 14
        Me.opRes_001.TabStop = True
        Me.opRes_001.Text = "Filial"
        Me.opRes_001.UseVisualStyleBackColor = False
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me.optOpc_003)
        Me.Frame2.Controls.Add(Me.cmdPLst_001)
        Me.Frame2.Controls.Add(Me.optOpc_000)
        Me.Frame2.Controls.Add(Me.optOpc_001)
        Me.Frame2.Controls.Add(Me.cbFilial)
        Me.Frame2.Controls.Add(Me.optOpc_002)
        Me.Frame2.Controls.Add(Me.txNomeLotacao)
        Me.Frame2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(312, 304)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Size = New System.Drawing.Size(273, 125)
        Me.Frame2.TabIndex = 7
        Me.Frame2.TabStop = False
        Me.Frame2.Text = "Opções de Emissão"
        '
        'optOpc_003
        '
        Me.optOpc_003.BackColor = System.Drawing.SystemColors.Control
        Me.optOpc_003.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optOpc_003.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optOpc_003.Location = New System.Drawing.Point(9, 18)
        Me.optOpc_003.Name = "optOpc_003"
        Me.optOpc_003.Size = New System.Drawing.Size(86, 16)
        Me.optOpc_003.TabIndex = 37
        Me.optOpc_003.TabStop = True
        Me.optOpc_003.Text = "Geral"
        Me.optOpc_003.UseVisualStyleBackColor = False
        '
        'cmdPLst_001
        '
        Me.cmdPLst_001.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPLst_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPLst_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPLst_001.Location = New System.Drawing.Point(244, 95)
        Me.cmdPLst_001.Name = "cmdPLst_001"
        Me.cmdPLst_001.Picture = CType(resources.GetObject("cmdPLst_001.Picture"), System.Drawing.Image)
        Me.cmdPLst_001.Size = New System.Drawing.Size(24, 22)
        Me.cmdPLst_001.TabIndex = 16
        Me.cmdPLst_001.Text = "..."
        Me.cmdPLst_001.UseVisualStyleBackColor = False
        '
        'optOpc_000
        '
        Me.optOpc_000.BackColor = System.Drawing.SystemColors.Control
        Me.optOpc_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optOpc_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optOpc_000.Location = New System.Drawing.Point(9, 37)
        Me.optOpc_000.Name = "optOpc_000"
        Me.optOpc_000.Size = New System.Drawing.Size(90, 16)
        Me.optOpc_000.TabIndex = 12
        Me.optOpc_000.TabStop = True
        Me.optOpc_000.Text = "Empresa"
        Me.optOpc_000.UseVisualStyleBackColor = False
        '
        'optOpc_001
        '
        Me.optOpc_001.BackColor = System.Drawing.SystemColors.Control
        Me.optOpc_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optOpc_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optOpc_001.Location = New System.Drawing.Point(9, 58)
        Me.optOpc_001.Name = "optOpc_001"
        Me.optOpc_001.Size = New System.Drawing.Size(48, 15)
        Me.optOpc_001.TabIndex = 11
        Me.optOpc_001.TabStop = True
        Me.optOpc_001.Text = "Filial"
        Me.optOpc_001.UseVisualStyleBackColor = False
        '
        'cbFilial
        '
        Me.cbFilial.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbFilial.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbFilial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbFilial.Location = New System.Drawing.Point(60, 56)
        Me.cbFilial.Name = "cbFilial"
        Me.cbFilial.Size = New System.Drawing.Size(205, 21)
        Me.cbFilial.Style = VBLibrary.VBRUN.ComboBoxConstants.vbComboDropDownList
        Me.cbFilial.TabIndex = 10
        '
        'optOpc_002
        '
        Me.optOpc_002.BackColor = System.Drawing.SystemColors.Control
        Me.optOpc_002.Enabled = False
        Me.optOpc_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optOpc_002.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optOpc_002.Location = New System.Drawing.Point(9, 80)
        Me.optOpc_002.Name = "optOpc_002"
        Me.optOpc_002.Size = New System.Drawing.Size(113, 15)
        Me.optOpc_002.TabIndex = 9
        Me.optOpc_002.TabStop = True
        Me.optOpc_002.Text = "Lotação Específica"
        Me.optOpc_002.UseVisualStyleBackColor = False
        '
        'txNomeLotacao
        '
        Me.txNomeLotacao.Enabled = False
        Me.txNomeLotacao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txNomeLotacao.Location = New System.Drawing.Point(28, 96)
        Me.txNomeLotacao.Name = "txNomeLotacao"
        Me.txNomeLotacao.Size = New System.Drawing.Size(213, 20)
        Me.txNomeLotacao.TabIndex = 8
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
        Me.grCot.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grCot.ForeColorFixed = System.Drawing.Color.Empty
        Me.grCot.ForeColorSel = System.Drawing.Color.Red
        Me.grCot.FormatString = Nothing
        Me.grCot.GridColor = System.Drawing.Color.Empty
        Me.grCot.GridColorFixed = System.Drawing.Color.Empty
        Me.grCot.GridLines = VBLibrary.MSFlexGridLib.GridLineSettings.flexGridNone
        Me.grCot.GridLinesFixed = VBLibrary.MSFlexGridLib.GridLineSettings.flexGridNone
        Me.grCot.GridLineWidth = 0
        Me.grCot.HighLight = VBLibrary.MSFlexGridLib.HighLightSettings.flexHighlightNever
        Me.grCot.Location = New System.Drawing.Point(8, 164)
        Me.grCot.Name = "grCot"
        Me.grCot.Redraw = False
        Me.grCot.ScrollBars = VBLibrary.MSFlexGridLib.ScrollBarsSettings.flexScrollVertical
        Me.grCot.SelectionMode = VBLibrary.MSFlexGridLib.SelectionModeSettings.flexSelectionByRow
        Me.grCot.Size = New System.Drawing.Size(577, 85)
        Me.grCot.TabIndex = 6
        '
        'picOk
        '
        Me.picOk.Appearance = VBLibrary.VB6AppearanceConstants.vb0Flat
        Me.picOk.BackColor = System.Drawing.SystemColors.Window
        Me.picOk.BackgroundImage = CType(resources.GetObject("picOk.BackgroundImage"), System.Drawing.Image)
        Me.picOk.BorderStyle = VBLibrary.VB6BorderStyleConstants.[Single]
        Me.picOk.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.picOk.ForeColor = System.Drawing.SystemColors.WindowText
        Me.picOk.Location = New System.Drawing.Point(416, 144)
        Me.picOk.Name = "picOk"
        Me.picOk.Size = New System.Drawing.Size(25, 17)
        Me.picOk.TabIndex = 3
        Me.picOk.Visible = False
        '
        'CRTBAR1
        '
        Me.CRTBAR1.Align = VBLibrary.VBRUN.AlignConstants.vbAlignTop
        Me.CRTBAR1.BackColor = System.Drawing.SystemColors.Control
        Me.CRTBAR1.Dock = System.Windows.Forms.DockStyle.Top
        Me.CRTBAR1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CRTBAR1.Location = New System.Drawing.Point(0, 57)
        Me.CRTBAR1.Name = "CRTBAR1"
        Me.CRTBAR1.Size = New System.Drawing.Size(593, 39)
        Me.CRTBAR1.TabIndex = 30
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.SystemColors.Control
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Location = New System.Drawing.Point(309, 260)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(96, 13)
        Me.Label13.TabIndex = 36
        Me.Label13.Text = "Grupo de Rubricas"
        '
        'Label10
        '
        Me.Label10.Appearance = VBLibrary.VB6AppearanceConstants.vb0Flat
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.SystemColors.Window
        Me.Label10.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Blue
        Me.Label10.Location = New System.Drawing.Point(96, 148)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(195, 13)
        Me.Label10.TabIndex = 4
        Me.Label10.Text = "(Assinale a folha integrante da Relação)"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.SystemColors.Control
        Me.Label9.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(5, 148)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(78, 13)
        Me.Label9.TabIndex = 5
        Me.Label9.Text = "Lista de Folhas"
        '
        'f76ComparativoMensal
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BorderStyle = VBLibrary.VBRUN.FormBorderStyleConstants.FixedSingle
        Me.ClientSize = New System.Drawing.Size(593, 588)
        Me.Controls.Add(Me.CRTBAR1)
        Me.Controls.Add(Me.Picture1)
        Me.Controls.Add(Me.frAnaliticoDiferenca)
        Me.Controls.Add(Me.Frame8)
        Me.Controls.Add(Me.Frame9)
        Me.Controls.Add(Me.Frame5)
        Me.Controls.Add(Me.txDenomGrupo)
        Me.Controls.Add(Me.cmdPLst_000)
        Me.Controls.Add(Me.Frame6)
        Me.Controls.Add(Me.Frame4)
        Me.Controls.Add(Me.frEstrLot)
        Me.Controls.Add(Me.Frame3)
        Me.Controls.Add(Me.PL1)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.Frame2)
        Me.Controls.Add(Me.grCot)
        Me.Controls.Add(Me.picOk)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.HelpContextID = 60400000
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(32, 61)
        Me.MaxButton = False
        Me.MDIChild = True
        Me.Name = "f76ComparativoMensal"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Relatórios"
        Me.frAnaliticoDiferenca.ResumeLayout(False)
        Me.Frame8.ResumeLayout(False)
        Me.Frame9.ResumeLayout(False)
        Me.Frame9.PerformLayout()
        Me.Frame5.ResumeLayout(False)
        Me.Frame6.ResumeLayout(False)
        Me.Frame6.PerformLayout()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Picture1.ResumeLayout(False)
        Me.Picture1.PerformLayout()
        Me.Frame4.ResumeLayout(False)
        Me.frEstrLot.ResumeLayout(False)
        Me.frEstrLot.PerformLayout()
        Me.Frame3.ResumeLayout(False)
        CType(Me.PL1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame1.ResumeLayout(False)
        Me.Frame2.ResumeLayout(False)
        Me.Frame2.PerformLayout()
        CType(Me.grCot, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picOk, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents frAnaliticoDiferenca As VBLibrary.VB6Frame
    Public WithEvents chkAnaliticoDiferenca As VBLibrary.VB6CheckBox
    Public WithEvents Frame8 As VBLibrary.VB6Frame
    Public WithEvents opSinteticoAnalitico_001 As VBLibrary.VB6OptionButton
    Public WithEvents opSinteticoAnalitico_000 As VBLibrary.VB6OptionButton
    Public WithEvents Frame9 As VBLibrary.VB6Frame
    Public WithEvents chkGpsEsp As VBLibrary.VB6CheckBox
    Public WithEvents txCodGRPS As VBLibrary.VB6TextBox
    Public WithEvents cmdPLst_003 As VBLibrary.VB6CommandButton
    Public WithEvents lblGPS As VBLibrary.VB6Label
    Public WithEvents Frame5 As VBLibrary.VB6Frame
    Public WithEvents chkQbrCargo As VBLibrary.VB6CheckBox
    Public WithEvents txDenomGrupo As VBLibrary.VB6TextBox
    Public WithEvents cmdPLst_000 As VBLibrary.VB6CommandButton
    Public WithEvents Frame6 As VBLibrary.VB6Frame
    Public WithEvents cmdBuscaFolhas As VBLibrary.VB6CommandButton
    Public WithEvents txeCompet1 As VBLibrary.VB6MaskEdBox
    Public WithEvents txeCompet2 As VBLibrary.VB6MaskEdBox
    Public WithEvents Label2 As VBLibrary.VB6Label
    Public WithEvents Label11 As VBLibrary.VB6Label
    Public WithEvents Picture1 As VBLibrary.VB6PictureBox
    Public WithEvents Label1 As VBLibrary.VB6Label
    Public WithEvents Label8 As VBLibrary.VB6Label
    Public WithEvents Frame4 As VBLibrary.VB6Frame
    Public WithEvents opRelat_001 As VBLibrary.VB6OptionButton
    Public WithEvents opRelat_000 As VBLibrary.VB6OptionButton
    Public WithEvents frEstrLot As VBLibrary.VB6Frame
    Public WithEvents opEstrLot_000 As VBLibrary.VB6OptionButton
    Public WithEvents opEstrLot_001 As VBLibrary.VB6OptionButton
    Public WithEvents txSubDvLot As VBLibrary.VB6TextBox
    Public WithEvents cmdPLst_002 As VBLibrary.VB6CommandButton
    Public WithEvents Frame3 As VBLibrary.VB6Frame
    Public WithEvents lstRubricas As VBLibrary.VB6ListBox
    Public WithEvents PL1 As CRPLst80.PL
    Public WithEvents Frame1 As VBLibrary.VB6Frame
    Public WithEvents opRes_000 As VBLibrary.VB6OptionButton
    Public WithEvents opRes_002 As VBLibrary.VB6OptionButton
    Public WithEvents opRes_001 As VBLibrary.VB6OptionButton
    Public WithEvents Frame2 As VBLibrary.VB6Frame
    Public WithEvents optOpc_003 As VBLibrary.VB6OptionButton
    Public WithEvents cmdPLst_001 As VBLibrary.VB6CommandButton
    Public WithEvents optOpc_000 As VBLibrary.VB6OptionButton
    Public WithEvents optOpc_001 As VBLibrary.VB6OptionButton
    Public WithEvents cbFilial As VBLibrary.VB6ComboBox
    Public WithEvents optOpc_002 As VBLibrary.VB6OptionButton
    Public WithEvents txNomeLotacao As VBLibrary.VB6TextBox
    Public WithEvents grCot As VBLibrary.VB6MSFlexGrid
    Public WithEvents picOk As VBLibrary.VB6PictureBox
    Public WithEvents CRTBAR1 As CRToolBar80.CRTBAR
    Public WithEvents Label13 As VBLibrary.VB6Label
    Public WithEvents Label10 As VBLibrary.VB6Label
    Public WithEvents Label9 As VBLibrary.VB6Label
    Public WithEvents opRes_003 As VBLibrary.VB6OptionButton
#End Region

End Class
