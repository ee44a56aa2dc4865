Imports VBLibrary

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class f76RelRubricaColaborador2
    Inherits VB6Form

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()>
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

    Public opEstrCC As VB6ControlArray(Of VB6OptionButton)
    Public cmdPLst As VB6ControlArray(Of VB6CommandButton)
    Public optAbrangencia As VB6ControlArray(Of VB6OptionButton)
    Public OptOrdem As VB6ControlArray(Of VB6OptionButton)
    Public opRelat As VB6ControlArray(Of VB6OptionButton)
    Public opEstrLot As VB6ControlArray(Of VB6OptionButton)
    Public opRes As VB6ControlArray(Of VB6OptionButton)
    Public optOpc As VB6ControlArray(Of VB6OptionButton)
    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f76RelRubricaColaborador2))
        Me.Frame8 = New VB6Frame()
        Me.chkControleRubZerada = New VB6CheckBox()
        Me.Frame6 = New VB6Frame()
        Me.opEstrCC_000 = New VB6OptionButton()
        Me.opEstrCC_001 = New VB6OptionButton()
        Me.txSubDvCC = New VB6TextBox()
        Me.cmdPLst_004 = New VB6CommandButton()
        Me.txNomeCentroCusto = New VB6TextBox()
        Me.cmdPLst_003 = New VB6CommandButton()
        Me.chkSelCCusto = New VB6CheckBox()
        Me.Picture1 = New VB6PictureBox()
        Me.Label8 = New VB6Label()
        Me.Label1 = New VB6Label()
        Me.CRTBAR1 = New CRToolBar80.CRTBAR()
        Me.txNomeLotacao = New VB6TextBox()
        Me.cmdPLst_001 = New VB6CommandButton()
        Me.chkSelLotac = New VB6CheckBox()
        Me.Frame7 = New VB6Frame()
        Me.optAbrangencia_001 = New VB6OptionButton()
        Me.optAbrangencia_000 = New VB6OptionButton()
        Me.Frame9 = New VB6Frame()
        Me.cmdPLst_000 = New VB6CommandButton()
        Me.txCodGRPS = New VB6TextBox()
        Me.chkGpsEsp = New VB6CheckBox()
        Me.lblGPS = New VB6Label()
        Me.Frame5 = New VB6Frame()
        Me.OptOrdem_001 = New VB6OptionButton()
        Me.OptOrdem_000 = New VB6OptionButton()
        Me.Frame4 = New VB6Frame()
        Me.opRelat_002 = New VB6OptionButton()
        Me.opRelat_001 = New VB6OptionButton()
        Me.opRelat_000 = New VB6OptionButton()
        Me.frEstrLot = New VB6Frame()
        Me.opEstrLot_000 = New VB6OptionButton()
        Me.opEstrLot_001 = New VB6OptionButton()
        Me.txSubDvLot = New VB6TextBox()
        Me.cmdPLst_002 = New VB6CommandButton()
        Me.Frame3 = New VB6Frame()
        Me.CmdDesmSit = New VB6CommandButton()
        Me.lstRubricas = New VB6ListBox()
        Me.PL1 = New CRPLst80.PL()
        Me.Frame1 = New VB6Frame()
        Me.ChkDesprezaFilial = New VB6CheckBox()
        Me.opRes_002 = New VB6OptionButton()
        Me.opRes_001 = New VB6OptionButton()
        Me.opRes_000 = New VB6OptionButton()
        Me.Frame2 = New VB6Frame()
        Me.optOpc_000 = New VB6OptionButton()
        Me.optOpc_003 = New VB6OptionButton()
        Me.optOpc_001 = New VB6OptionButton()
        Me.cbFilial = New VB6ComboBox()
        Me.optOpc_002 = New VB6OptionButton()
        Me.grCot = New VB6MSFlexGrid()
        Me.txeCompet = New VB6MaskEdBox()
        Me.cmdBuscaFolhas = New VB6CommandButton()
        Me.picOk = New VB6PictureBox()
        Me.Label6 = New VB6Label()
        Me.Label5 = New VB6Label()
        Me.Label4 = New VB6Label()
        Me.Label3 = New VB6Label()
        Me.Label2 = New VB6Label()
        Me.Label11 = New VB6Label()
        Me.Label10 = New VB6Label()
        Me.Label9 = New VB6Label()
        Me.Frame8.SuspendLayout
        Me.Frame6.SuspendLayout
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).BeginInit
        Me.Picture1.SuspendLayout
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).BeginInit
        Me.Frame7.SuspendLayout
        Me.Frame9.SuspendLayout
        Me.Frame5.SuspendLayout
        Me.Frame4.SuspendLayout
        Me.frEstrLot.SuspendLayout
        Me.Frame3.SuspendLayout
        CType(Me.PL1, System.ComponentModel.ISupportInitialize).BeginInit
        Me.Frame1.SuspendLayout
        Me.Frame2.SuspendLayout
        CType(Me.grCot, System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.picOk, System.ComponentModel.ISupportInitialize).BeginInit
        Me.SuspendLayout
        '
        'Frame8
        '
        Me.Frame8.BackColor = System.Drawing.SystemColors.Control
        Me.Frame8.Controls.Add(Me.chkControleRubZerada)
        Me.Frame8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Frame8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame8.Location = New System.Drawing.Point(184, 572)
        Me.Frame8.Name = "Frame8"
        Me.Frame8.Size = New System.Drawing.Size(401, 33)
        Me.Frame8.TabIndex = 61
        Me.Frame8.TabStop = false
        '
        'chkControleRubZerada
        '
        Me.chkControleRubZerada.BackColor = System.Drawing.SystemColors.Control
        Me.chkControleRubZerada.Enabled = false
        Me.chkControleRubZerada.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.chkControleRubZerada.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkControleRubZerada.Location = New System.Drawing.Point(12, 12)
        Me.chkControleRubZerada.Name = "chkControleRubZerada"
        Me.chkControleRubZerada.Size = New System.Drawing.Size(332, 17)
        Me.chkControleRubZerada.TabIndex = 62
        Me.chkControleRubZerada.Text = "Rubrica com Valor Zerado é Considerada Ausente"
        Me.chkControleRubZerada.UseVisualStyleBackColor = false
        '
        'Frame6
        '
        Me.Frame6.BackColor = System.Drawing.SystemColors.Control
        Me.Frame6.Controls.Add(Me.opEstrCC_000)
        Me.Frame6.Controls.Add(Me.opEstrCC_001)
        Me.Frame6.Controls.Add(Me.txSubDvCC)
        Me.Frame6.Controls.Add(Me.cmdPLst_004)
        Me.Frame6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Frame6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame6.Location = New System.Drawing.Point(312, 468)
        Me.Frame6.Name = "Frame6"
        Me.Frame6.Size = New System.Drawing.Size(273, 41)
        Me.Frame6.TabIndex = 54
        Me.Frame6.TabStop = false
        Me.Frame6.Text = "Código do Centro de Custo"
        '
        'opEstrCC_000
        '
        Me.opEstrCC_000.BackColor = System.Drawing.SystemColors.Control
        Me.opEstrCC_000.Checked = true
        Me.opEstrCC_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.opEstrCC_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opEstrCC_000.Location = New System.Drawing.Point(4, 19)
        Me.opEstrCC_000.Name = "opEstrCC_000"
        Me.opEstrCC_000.Size = New System.Drawing.Size(57, 16)
        Me.opEstrCC_000.TabIndex = 58
        Me.opEstrCC_000.TabStop = true
        Me.opEstrCC_000.Text = "Inteiro"
        Me.opEstrCC_000.UseVisualStyleBackColor = false
        '
        'opEstrCC_001
        '
        Me.opEstrCC_001.BackColor = System.Drawing.SystemColors.Control
        Me.opEstrCC_001.Enabled = false
        Me.opEstrCC_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.opEstrCC_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opEstrCC_001.Location = New System.Drawing.Point(61, 19)
        Me.opEstrCC_001.Name = "opEstrCC_001"
        Me.opEstrCC_001.Size = New System.Drawing.Size(81, 16)
        Me.opEstrCC_001.TabIndex = 57
        Me.opEstrCC_001.TabStop = true
        Me.opEstrCC_001.Text = "Sub-divisão"
        Me.opEstrCC_001.UseVisualStyleBackColor = false
        '
        'txSubDvCC
        '
        Me.txSubDvCC.Enabled = false
        Me.txSubDvCC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txSubDvCC.Location = New System.Drawing.Point(144, 16)
        Me.txSubDvCC.Name = "txSubDvCC"
        Me.txSubDvCC.Size = New System.Drawing.Size(100, 20)
        Me.txSubDvCC.TabIndex = 56
        '
        'cmdPLst_004
        '
        Me.cmdPLst_004.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPLst_004.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.cmdPLst_004.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPLst_004.Location = New System.Drawing.Point(247, 15)
        Me.cmdPLst_004.Name = "cmdPLst_004"
        Me.cmdPLst_004.Size = New System.Drawing.Size(24, 22)
        Me.cmdPLst_004.TabIndex = 55
        Me.cmdPLst_004.Text = "..."
        Me.cmdPLst_004.UseVisualStyleBackColor = false
        '
        'txNomeCentroCusto
        '
        Me.txNomeCentroCusto.Enabled = false
        Me.txNomeCentroCusto.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txNomeCentroCusto.Location = New System.Drawing.Point(340, 256)
        Me.txNomeCentroCusto.Name = "txNomeCentroCusto"
        Me.txNomeCentroCusto.Size = New System.Drawing.Size(217, 20)
        Me.txNomeCentroCusto.TabIndex = 53
        '
        'cmdPLst_003
        '
        Me.cmdPLst_003.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPLst_003.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.cmdPLst_003.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPLst_003.Location = New System.Drawing.Point(562, 255)
        Me.cmdPLst_003.Name = "cmdPLst_003"
        Me.cmdPLst_003.Size = New System.Drawing.Size(24, 22)
        Me.cmdPLst_003.TabIndex = 52
        Me.cmdPLst_003.Text = "..."
        Me.cmdPLst_003.UseVisualStyleBackColor = false
        '
        'chkSelCCusto
        '
        Me.chkSelCCusto.BackColor = System.Drawing.SystemColors.Control
        Me.chkSelCCusto.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.chkSelCCusto.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkSelCCusto.Location = New System.Drawing.Point(466, 239)
        Me.chkSelCCusto.Name = "chkSelCCusto"
        Me.chkSelCCusto.Size = New System.Drawing.Size(114, 17)
        Me.chkSelCCusto.TabIndex = 51
        Me.chkSelCCusto.Text = "Acumula Seleção"
        Me.ToolTip1.SetToolTip(Me.chkSelCCusto, "Ao clicar esta opção as seleções específicas de lotação passam a ser acumulativas" & _ 
        ", ou seja, todas as seleções são impressas.")
        Me.chkSelCCusto.UseVisualStyleBackColor = false
        '
        'Picture1
        '
        Me.Picture1.BackColor = System.Drawing.SystemColors.Window
        Me.Picture1.BorderStyle = VB6BorderStyleConstants.FixedSingle
        Me.Picture1.Controls.Add(Me.Label8)
        Me.Picture1.Controls.Add(Me.Label1)
        Me.Picture1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Picture1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Picture1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Picture1.Location = New System.Drawing.Point(0, 0)
        Me.Picture1.Name = "Picture1"
        Me.Picture1.Size = New System.Drawing.Size(593, 49)
        Me.Picture1.TabIndex = 27
        '
        'Label8
        '
        Me.Label8.AutoSize = true
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.BackStyle = VB6BackStyleConstants.Transparent
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(12, 4)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(151, 13)
        Me.Label8.TabIndex = 28
        Me.Label8.Text = "Rubricas por Colaborador"
        '
        'Label1
        '
        Me.Label1.AutoSize = true
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.BackStyle = VB6BackStyleConstants.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(36, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(188, 13)
        Me.Label1.TabIndex = 29
        Me.Label1.Text = "Relação de Rubricas por Colaborador."
        '
        'CRTBAR1
        '
        Me.CRTBAR1.Align = VBRUN.AlignConstants.vbAlignTop
        Me.CRTBAR1.BackColor = System.Drawing.SystemColors.Control
        Me.CRTBAR1.Dock = System.Windows.Forms.DockStyle.Top
        Me.CRTBAR1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.CRTBAR1.Location = New System.Drawing.Point(0, 49)
        Me.CRTBAR1.Name = "CRTBAR1"
        Me.CRTBAR1.Size = New System.Drawing.Size(593, 39)
        Me.CRTBAR1.TabIndex = 30
        '
        'txNomeLotacao
        '
        Me.txNomeLotacao.Enabled = false
        Me.txNomeLotacao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txNomeLotacao.Location = New System.Drawing.Point(8, 256)
        Me.txNomeLotacao.Name = "txNomeLotacao"
        Me.txNomeLotacao.Size = New System.Drawing.Size(213, 20)
        Me.txNomeLotacao.TabIndex = 45
        '
        'cmdPLst_001
        '
        Me.cmdPLst_001.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPLst_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.cmdPLst_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPLst_001.Location = New System.Drawing.Point(226, 255)
        Me.cmdPLst_001.Name = "cmdPLst_001"
        Me.cmdPLst_001.Picture = CType(resources.GetObject("cmdPLst_001.Picture"),System.Drawing.Image)
        Me.cmdPLst_001.Size = New System.Drawing.Size(24, 22)
        Me.cmdPLst_001.TabIndex = 44
        Me.cmdPLst_001.Text = "..."
        Me.cmdPLst_001.UseVisualStyleBackColor = false
        '
        'chkSelLotac
        '
        Me.chkSelLotac.BackColor = System.Drawing.SystemColors.Control
        Me.chkSelLotac.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.chkSelLotac.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkSelLotac.Location = New System.Drawing.Point(140, 239)
        Me.chkSelLotac.Name = "chkSelLotac"
        Me.chkSelLotac.Size = New System.Drawing.Size(124, 16)
        Me.chkSelLotac.TabIndex = 43
        Me.chkSelLotac.Text = "Acumula Seleção"
        Me.ToolTip1.SetToolTip(Me.chkSelLotac, "Ao clicar esta opção as seleções específicas de lotação passam a ser acumulativas" & _ 
        ", ou seja, todas as seleções são impressas.")
        Me.chkSelLotac.UseVisualStyleBackColor = false
        '
        'Frame7
        '
        Me.Frame7.BackColor = System.Drawing.SystemColors.Control
        Me.Frame7.Controls.Add(Me.optAbrangencia_001)
        Me.Frame7.Controls.Add(Me.optAbrangencia_000)
        Me.Frame7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Frame7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame7.Location = New System.Drawing.Point(312, 280)
        Me.Frame7.Name = "Frame7"
        Me.Frame7.Size = New System.Drawing.Size(273, 37)
        Me.Frame7.TabIndex = 38
        Me.Frame7.TabStop = false
        Me.Frame7.Text = "Opções de Abrangência"
        '
        'optAbrangencia_001
        '
        Me.optAbrangencia_001.BackColor = System.Drawing.SystemColors.Control
        Me.optAbrangencia_001.Checked = true
        Me.optAbrangencia_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.optAbrangencia_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optAbrangencia_001.Location = New System.Drawing.Point(147, 16)
        Me.optAbrangencia_001.Name = "optAbrangencia_001"
        Me.optAbrangencia_001.Size = New System.Drawing.Size(95, 16)
        Me.optAbrangencia_001.TabIndex = 40
        Me.optAbrangencia_001.TabStop = true
        Me.optAbrangencia_001.Text = "Empresa"
        Me.optAbrangencia_001.UseVisualStyleBackColor = false
        '
        'optAbrangencia_000
        '
        Me.optAbrangencia_000.BackColor = System.Drawing.SystemColors.Control
        Me.optAbrangencia_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.optAbrangencia_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optAbrangencia_000.Location = New System.Drawing.Point(12, 16)
        Me.optAbrangencia_000.Name = "optAbrangencia_000"
        Me.optAbrangencia_000.Size = New System.Drawing.Size(95, 16)
        Me.optAbrangencia_000.TabIndex = 39
        Me.optAbrangencia_000.TabStop = true
        Me.optAbrangencia_000.Text = "Global"
        Me.optAbrangencia_000.UseVisualStyleBackColor = false
        '
        'Frame9
        '
        Me.Frame9.BackColor = System.Drawing.SystemColors.Control
        Me.Frame9.Controls.Add(Me.cmdPLst_000)
        Me.Frame9.Controls.Add(Me.txCodGRPS)
        Me.Frame9.Controls.Add(Me.chkGpsEsp)
        Me.Frame9.Controls.Add(Me.lblGPS)
        Me.Frame9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Frame9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame9.Location = New System.Drawing.Point(304, 92)
        Me.Frame9.Name = "Frame9"
        Me.Frame9.Size = New System.Drawing.Size(281, 54)
        Me.Frame9.TabIndex = 32
        Me.Frame9.TabStop = false
        '
        'cmdPLst_000
        '
        Me.cmdPLst_000.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPLst_000.DisabledPicture = CType(resources.GetObject("cmdPLst_000.DisabledPicture"),System.Drawing.Image)
        Me.cmdPLst_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.cmdPLst_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPLst_000.Location = New System.Drawing.Point(60, 27)
        Me.cmdPLst_000.Name = "cmdPLst_000"
        Me.cmdPLst_000.Picture = CType(resources.GetObject("cmdPLst_000.Picture"),System.Drawing.Image)
        Me.cmdPLst_000.Size = New System.Drawing.Size(24, 22)
        Me.cmdPLst_000.TabIndex = 35
        Me.cmdPLst_000.Text = "..."
        Me.cmdPLst_000.UseVisualStyleBackColor = false
        '
        'txCodGRPS
        '
        Me.txCodGRPS.Enabled = false
        Me.txCodGRPS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txCodGRPS.Location = New System.Drawing.Point(8, 28)
        Me.txCodGRPS.MaxLength = 4
        Me.txCodGRPS.Name = "txCodGRPS"
        Me.txCodGRPS.Size = New System.Drawing.Size(49, 20)
        Me.txCodGRPS.TabIndex = 34
        Me.txCodGRPS.TabStop = false
        Me.txCodGRPS.Text = " "
        '
        'chkGpsEsp
        '
        Me.chkGpsEsp.BackColor = System.Drawing.SystemColors.Control
        Me.chkGpsEsp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.chkGpsEsp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkGpsEsp.Location = New System.Drawing.Point(8, 9)
        Me.chkGpsEsp.Name = "chkGpsEsp"
        Me.chkGpsEsp.Size = New System.Drawing.Size(183, 16)
        Me.chkGpsEsp.TabIndex = 33
        Me.chkGpsEsp.Text = "Seleciona GPS Específica"
        Me.chkGpsEsp.UseVisualStyleBackColor = false
        '
        'lblGPS
        '
        Me.lblGPS.BackColor = System.Drawing.SystemColors.Control
        Me.lblGPS.BorderStyle = VB6BorderStyleConstants.FixedSingle
        Me.lblGPS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.lblGPS.ForeColor = System.Drawing.Color.Blue
        Me.lblGPS.Location = New System.Drawing.Point(86, 30)
        Me.lblGPS.Name = "lblGPS"
        Me.lblGPS.Size = New System.Drawing.Size(189, 17)
        Me.lblGPS.TabIndex = 36
        Me.lblGPS.Text = "GRPS"
        '
        'Frame5
        '
        Me.Frame5.BackColor = System.Drawing.SystemColors.Control
        Me.Frame5.Controls.Add(Me.OptOrdem_001)
        Me.Frame5.Controls.Add(Me.OptOrdem_000)
        Me.Frame5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Frame5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame5.Location = New System.Drawing.Point(184, 512)
        Me.Frame5.Name = "Frame5"
        Me.Frame5.Size = New System.Drawing.Size(121, 57)
        Me.Frame5.TabIndex = 24
        Me.Frame5.TabStop = false
        Me.Frame5.Text = "Ordem de Emissão"
        '
        'OptOrdem_001
        '
        Me.OptOrdem_001.BackColor = System.Drawing.SystemColors.Control
        Me.OptOrdem_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.OptOrdem_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OptOrdem_001.Location = New System.Drawing.Point(12, 36)
        Me.OptOrdem_001.Name = "OptOrdem_001"
        Me.OptOrdem_001.Size = New System.Drawing.Size(88, 16)
        Me.OptOrdem_001.TabIndex = 26
        Me.OptOrdem_001.TabStop = true
        Me.OptOrdem_001.Text = "Numérica"
        Me.OptOrdem_001.UseVisualStyleBackColor = false
        '
        'OptOrdem_000
        '
        Me.OptOrdem_000.BackColor = System.Drawing.SystemColors.Control
        Me.OptOrdem_000.Checked = true
        Me.OptOrdem_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.OptOrdem_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OptOrdem_000.Location = New System.Drawing.Point(12, 16)
        Me.OptOrdem_000.Name = "OptOrdem_000"
        Me.OptOrdem_000.Size = New System.Drawing.Size(88, 16)
        Me.OptOrdem_000.TabIndex = 25
        Me.OptOrdem_000.TabStop = true
        Me.OptOrdem_000.Text = "Alfabética"
        Me.OptOrdem_000.UseVisualStyleBackColor = false
        '
        'Frame4
        '
        Me.Frame4.BackColor = System.Drawing.SystemColors.Control
        Me.Frame4.Controls.Add(Me.opRelat_002)
        Me.Frame4.Controls.Add(Me.opRelat_001)
        Me.Frame4.Controls.Add(Me.opRelat_000)
        Me.Frame4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Frame4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame4.Location = New System.Drawing.Point(8, 512)
        Me.Frame4.Name = "Frame4"
        Me.Frame4.Size = New System.Drawing.Size(169, 93)
        Me.Frame4.TabIndex = 21
        Me.Frame4.TabStop = false
        Me.Frame4.Text = "Relatórios"
        '
        'opRelat_002
        '
        Me.opRelat_002.BackColor = System.Drawing.SystemColors.Control
        Me.opRelat_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.opRelat_002.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opRelat_002.Location = New System.Drawing.Point(6, 68)
        Me.opRelat_002.Name = "opRelat_002"
        Me.opRelat_002.Size = New System.Drawing.Size(161, 18)
        Me.opRelat_002.TabIndex = 60
        Me.opRelat_002.TabStop = true
        Me.opRelat_002.Text = "Colaborador sem Rubricas"
        Me.ToolTip1.SetToolTip(Me.opRelat_002, "Lista os colaboradores que não possuem nenhuma das rubricas selecionadas.")
        Me.opRelat_002.UseVisualStyleBackColor = false
        '
        'opRelat_001
        '
        Me.opRelat_001.BackColor = System.Drawing.SystemColors.Control
        Me.opRelat_001.Checked = true
        Me.opRelat_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.opRelat_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opRelat_001.Location = New System.Drawing.Point(6, 44)
        Me.opRelat_001.Name = "opRelat_001"
        Me.opRelat_001.Size = New System.Drawing.Size(157, 18)
        Me.opRelat_001.TabIndex = 23
        Me.opRelat_001.TabStop = true
        Me.opRelat_001.Text = "Colaborador por Rubricas"
        Me.opRelat_001.UseVisualStyleBackColor = false
        '
        'opRelat_000
        '
        Me.opRelat_000.BackColor = System.Drawing.SystemColors.Control
        Me.opRelat_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.opRelat_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opRelat_000.Location = New System.Drawing.Point(6, 20)
        Me.opRelat_000.Name = "opRelat_000"
        Me.opRelat_000.Size = New System.Drawing.Size(157, 18)
        Me.opRelat_000.TabIndex = 22
        Me.opRelat_000.TabStop = true
        Me.opRelat_000.Text = "Rubricas por Colaborador"
        Me.opRelat_000.UseVisualStyleBackColor = false
        '
        'frEstrLot
        '
        Me.frEstrLot.BackColor = System.Drawing.SystemColors.Control
        Me.frEstrLot.Controls.Add(Me.opEstrLot_000)
        Me.frEstrLot.Controls.Add(Me.opEstrLot_001)
        Me.frEstrLot.Controls.Add(Me.txSubDvLot)
        Me.frEstrLot.Controls.Add(Me.cmdPLst_002)
        Me.frEstrLot.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.frEstrLot.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frEstrLot.Location = New System.Drawing.Point(312, 423)
        Me.frEstrLot.Name = "frEstrLot"
        Me.frEstrLot.Size = New System.Drawing.Size(273, 41)
        Me.frEstrLot.TabIndex = 16
        Me.frEstrLot.TabStop = false
        Me.frEstrLot.Text = "Código da Lotação"
        '
        'opEstrLot_000
        '
        Me.opEstrLot_000.BackColor = System.Drawing.SystemColors.Control
        Me.opEstrLot_000.Checked = true
        Me.opEstrLot_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.opEstrLot_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opEstrLot_000.Location = New System.Drawing.Point(4, 19)
        Me.opEstrLot_000.Name = "opEstrLot_000"
        Me.opEstrLot_000.Size = New System.Drawing.Size(56, 16)
        Me.opEstrLot_000.TabIndex = 20
        Me.opEstrLot_000.TabStop = true
        Me.opEstrLot_000.Text = "Inteiro"
        Me.opEstrLot_000.UseVisualStyleBackColor = false
        '
        'opEstrLot_001
        '
        Me.opEstrLot_001.BackColor = System.Drawing.SystemColors.Control
        Me.opEstrLot_001.Enabled = false
        Me.opEstrLot_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.opEstrLot_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opEstrLot_001.Location = New System.Drawing.Point(60, 19)
        Me.opEstrLot_001.Name = "opEstrLot_001"
        Me.opEstrLot_001.Size = New System.Drawing.Size(82, 16)
        Me.opEstrLot_001.TabIndex = 19
        Me.opEstrLot_001.TabStop = true
        Me.opEstrLot_001.Text = "Sub-divisão"
        Me.opEstrLot_001.UseVisualStyleBackColor = false
        '
        'txSubDvLot
        '
        Me.txSubDvLot.Enabled = false
        Me.txSubDvLot.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txSubDvLot.Location = New System.Drawing.Point(144, 16)
        Me.txSubDvLot.Name = "txSubDvLot"
        Me.txSubDvLot.Size = New System.Drawing.Size(100, 20)
        Me.txSubDvLot.TabIndex = 18
        '
        'cmdPLst_002
        '
        Me.cmdPLst_002.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPLst_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.cmdPLst_002.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPLst_002.Location = New System.Drawing.Point(247, 15)
        Me.cmdPLst_002.Name = "cmdPLst_002"
        Me.cmdPLst_002.Picture = CType(resources.GetObject("cmdPLst_002.Picture"),System.Drawing.Image)
        Me.cmdPLst_002.Size = New System.Drawing.Size(24, 22)
        Me.cmdPLst_002.TabIndex = 17
        Me.cmdPLst_002.Text = "..."
        Me.cmdPLst_002.UseVisualStyleBackColor = false
        '
        'Frame3
        '
        Me.Frame3.BackColor = System.Drawing.SystemColors.Control
        Me.Frame3.Controls.Add(Me.CmdDesmSit)
        Me.Frame3.Controls.Add(Me.lstRubricas)
        Me.Frame3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame3.Location = New System.Drawing.Point(8, 280)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.Size = New System.Drawing.Size(297, 229)
        Me.Frame3.TabIndex = 14
        Me.Frame3.TabStop = false
        Me.Frame3.Text = "Selecione as rubricas as serem impressas:"
        '
        'CmdDesmSit
        '
        Me.CmdDesmSit.BackColor = System.Drawing.SystemColors.Control
        Me.CmdDesmSit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.CmdDesmSit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdDesmSit.Location = New System.Drawing.Point(180, 197)
        Me.CmdDesmSit.Name = "CmdDesmSit"
        Me.CmdDesmSit.Size = New System.Drawing.Size(109, 23)
        Me.CmdDesmSit.TabIndex = 37
        Me.CmdDesmSit.Text = "&Desmarca Todas"
        Me.CmdDesmSit.UseVisualStyleBackColor = false
        '
        'lstRubricas
        '
        Me.lstRubricas.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.lstRubricas.ItemDataValues = "lstRubricas\r0"
        Me.lstRubricas.Location = New System.Drawing.Point(8, 16)
        Me.lstRubricas.Name = "lstRubricas"
        Me.lstRubricas.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
        Me.lstRubricas.Size = New System.Drawing.Size(279, 173)
        Me.lstRubricas.Sorted = true
        Me.lstRubricas.TabIndex = 15
        '
        'PL1
        '
        Me.PL1.BackColor = System.Drawing.SystemColors.Control
        Me.PL1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.PL1.InvisibleAtRuntime = true
        Me.PL1.KeyPreview = true
        Me.PL1.Location = New System.Drawing.Point(272, 108)
        Me.PL1.Name = "PL1"
        Me.PL1.Size = New System.Drawing.Size(22, 22)
        Me.PL1.TabIndex = 62
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.ChkDesprezaFilial)
        Me.Frame1.Controls.Add(Me.opRes_002)
        Me.Frame1.Controls.Add(Me.opRes_001)
        Me.Frame1.Controls.Add(Me.opRes_000)
        Me.Frame1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(312, 512)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Size = New System.Drawing.Size(273, 57)
        Me.Frame1.TabIndex = 11
        Me.Frame1.TabStop = false
        Me.Frame1.Text = "Opções de Quebra"
        '
        'ChkDesprezaFilial
        '
        Me.ChkDesprezaFilial.BackColor = System.Drawing.SystemColors.Control
        Me.ChkDesprezaFilial.Enabled = false
        Me.ChkDesprezaFilial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.ChkDesprezaFilial.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChkDesprezaFilial.Location = New System.Drawing.Point(64, 35)
        Me.ChkDesprezaFilial.Name = "ChkDesprezaFilial"
        Me.ChkDesprezaFilial.Size = New System.Drawing.Size(177, 16)
        Me.ChkDesprezaFilial.TabIndex = 41
        Me.ChkDesprezaFilial.Text = "Despreza Filial na Quebra"
        Me.ChkDesprezaFilial.UseVisualStyleBackColor = false
        '
        'opRes_002
        '
        Me.opRes_002.BackColor = System.Drawing.SystemColors.Control
        Me.opRes_002.Checked = true
        Me.opRes_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.opRes_002.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opRes_002.Location = New System.Drawing.Point(16, 18)
        Me.opRes_002.Name = "opRes_002"
        Me.opRes_002.Size = New System.Drawing.Size(71, 16)
        Me.opRes_002.TabIndex = 31
        Me.opRes_002.TabStop = true
        Me.opRes_002.Text = "Empresa"
        Me.opRes_002.UseVisualStyleBackColor = false
        '
        'opRes_001
        '
        Me.opRes_001.BackColor = System.Drawing.SystemColors.Control
        Me.opRes_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.opRes_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opRes_001.Location = New System.Drawing.Point(184, 18)
        Me.opRes_001.Name = "opRes_001"
        Me.opRes_001.Size = New System.Drawing.Size(79, 16)
        Me.opRes_001.TabIndex = 13
        Me.opRes_001.TabStop = true
        Me.opRes_001.Text = "Lotação"
        Me.opRes_001.UseVisualStyleBackColor = false
        '
        'opRes_000
        '
        Me.opRes_000.BackColor = System.Drawing.SystemColors.Control
        Me.opRes_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.opRes_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opRes_000.Location = New System.Drawing.Point(108, 18)
        Me.opRes_000.Name = "opRes_000"
        Me.opRes_000.Size = New System.Drawing.Size(55, 16)
        Me.opRes_000.TabIndex = 12
        Me.opRes_000.TabStop = true
        Me.opRes_000.Text = "Filial"
        Me.opRes_000.UseVisualStyleBackColor = false
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me.optOpc_000)
        Me.Frame2.Controls.Add(Me.optOpc_003)
        Me.Frame2.Controls.Add(Me.optOpc_001)
        Me.Frame2.Controls.Add(Me.cbFilial)
        Me.Frame2.Controls.Add(Me.optOpc_002)
        Me.Frame2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(312, 321)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Size = New System.Drawing.Size(273, 97)
        Me.Frame2.TabIndex = 7
        Me.Frame2.TabStop = false
        Me.Frame2.Text = "Opções de Emissão"
        '
        'optOpc_000
        '
        Me.optOpc_000.BackColor = System.Drawing.SystemColors.Control
        Me.optOpc_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.optOpc_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optOpc_000.Location = New System.Drawing.Point(4, 16)
        Me.optOpc_000.Name = "optOpc_000"
        Me.optOpc_000.Size = New System.Drawing.Size(82, 15)
        Me.optOpc_000.TabIndex = 59
        Me.optOpc_000.TabStop = true
        Me.optOpc_000.Text = "Empresa"
        Me.optOpc_000.UseVisualStyleBackColor = false
        '
        'optOpc_003
        '
        Me.optOpc_003.BackColor = System.Drawing.SystemColors.Control
        Me.optOpc_003.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.optOpc_003.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optOpc_003.Location = New System.Drawing.Point(4, 77)
        Me.optOpc_003.Name = "optOpc_003"
        Me.optOpc_003.Size = New System.Drawing.Size(122, 15)
        Me.optOpc_003.TabIndex = 42
        Me.optOpc_003.TabStop = true
        Me.optOpc_003.Text = "Centro de Custo"
        Me.optOpc_003.UseVisualStyleBackColor = false
        '
        'optOpc_001
        '
        Me.optOpc_001.BackColor = System.Drawing.SystemColors.Control
        Me.optOpc_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.optOpc_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optOpc_001.Location = New System.Drawing.Point(4, 36)
        Me.optOpc_001.Name = "optOpc_001"
        Me.optOpc_001.Size = New System.Drawing.Size(59, 15)
        Me.optOpc_001.TabIndex = 10
        Me.optOpc_001.TabStop = true
        Me.optOpc_001.Text = "Filial"
        Me.optOpc_001.UseVisualStyleBackColor = false
        '
        'cbFilial
        '
        Me.cbFilial.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbFilial.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbFilial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.cbFilial.Location = New System.Drawing.Point(68, 33)
        Me.cbFilial.Name = "cbFilial"
        Me.cbFilial.Size = New System.Drawing.Size(197, 21)
        Me.cbFilial.Style = VBRUN.ComboBoxConstants.vbComboDropdownList
        Me.cbFilial.TabIndex = 9
        '
        'optOpc_002
        '
        Me.optOpc_002.BackColor = System.Drawing.SystemColors.Control
        Me.optOpc_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.optOpc_002.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optOpc_002.Location = New System.Drawing.Point(4, 56)
        Me.optOpc_002.Name = "optOpc_002"
        Me.optOpc_002.Size = New System.Drawing.Size(130, 15)
        Me.optOpc_002.TabIndex = 8
        Me.optOpc_002.TabStop = true
        Me.optOpc_002.Text = "Lotação"
        Me.optOpc_002.UseVisualStyleBackColor = false
        '
        'grCot
        '
        Me.grCot.AllowBigSelection = false
        Me.grCot.AllowUserResizing = MSFlexGridLib.AllowUserResizeSettings.flexResizeColumns
        Me.grCot.Appearance = MSFlexGridLib.AppearanceSettings.flexFlat
        Me.grCot.BackColor = System.Drawing.Color.White
        Me.grCot.BackColorBkg = System.Drawing.Color.Empty
        Me.grCot.BackColorFixed = System.Drawing.Color.Empty
        Me.grCot.BackColorSel = System.Drawing.Color.Empty
        Me.grCot.BorderStyle = MSFlexGridLib.BorderStyleSettings.flexBorderNone
        Me.grCot.FixedCols = 0
        Me.grCot.FocusRect = MSFlexGridLib.FocusRectSettings.flexFocusNone
        Me.grCot.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.grCot.ForeColorFixed = System.Drawing.Color.Empty
        Me.grCot.ForeColorSel = System.Drawing.Color.Red
        Me.grCot.FormatString = Nothing
        Me.grCot.GridColor = System.Drawing.Color.Empty
        Me.grCot.GridColorFixed = System.Drawing.Color.Empty
        Me.grCot.GridLines = MSFlexGridLib.GridLineSettings.flexGridNone
        Me.grCot.GridLinesFixed = MSFlexGridLib.GridLineSettings.flexGridNone
        Me.grCot.GridLineWidth = 0
        Me.grCot.HighLight = MSFlexGridLib.HighLightSettings.flexHighlightNever
        Me.grCot.Location = New System.Drawing.Point(8, 152)
        Me.grCot.Name = "grCot"
        Me.grCot.Redraw = false
        Me.grCot.ScrollBars = MSFlexGridLib.ScrollBarsSettings.flexScrollBarVertical
        Me.grCot.SelectionMode = MSFlexGridLib.SelectionModeSettings.flexSelectionByRow
        Me.grCot.Size = New System.Drawing.Size(577, 85)
        Me.grCot.TabIndex = 6
        '
        'txeCompet
        '
        Me.txeCompet.ClipMode = MSMask.ClipModeConstants.mskExcludeLiterals
        Me.txeCompet.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txeCompet.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txeCompet.HidePromptOnLeave = true
        Me.txeCompet.Location = New System.Drawing.Point(84, 100)
        Me.txeCompet.Mask = "####\/##"
        Me.txeCompet.Name = "txeCompet"
        Me.txeCompet.ResetOnPrompt = false
        Me.txeCompet.ResetOnSpace = false
        Me.txeCompet.Size = New System.Drawing.Size(77, 20)
        Me.txeCompet.TabIndex = 0
        Me.txeCompet.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'cmdBuscaFolhas
        '
        Me.cmdBuscaFolhas.BackColor = System.Drawing.SystemColors.Control
        Me.cmdBuscaFolhas.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.cmdBuscaFolhas.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdBuscaFolhas.Location = New System.Drawing.Point(168, 99)
        Me.cmdBuscaFolhas.Name = "cmdBuscaFolhas"
        Me.cmdBuscaFolhas.Size = New System.Drawing.Size(93, 22)
        Me.cmdBuscaFolhas.TabIndex = 1
        Me.cmdBuscaFolhas.Text = "&Busca Folhas"
        Me.cmdBuscaFolhas.UseVisualStyleBackColor = false
        '
        'picOk
        '
        Me.picOk.Appearance = VB6AppearanceConstants.Flat
        Me.picOk.BackColor = System.Drawing.SystemColors.Window
        Me.picOk.BackgroundImage = CType(resources.GetObject("picOk.BackgroundImage"),System.Drawing.Image)
        Me.picOk.BorderStyle = VB6BorderStyleConstants.FixedSingle
        Me.picOk.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.picOk.ForeColor = System.Drawing.SystemColors.WindowText
        Me.picOk.Location = New System.Drawing.Point(264, 100)
        Me.picOk.Name = "picOk"
        Me.picOk.Size = New System.Drawing.Size(25, 17)
        Me.picOk.TabIndex = 2
        Me.picOk.Visible = false
        '
        'Label6
        '
        Me.Label6.AutoSize = true
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.BackStyle = VB6BackStyleConstants.Transparent
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(40, 8)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(46, 13)
        Me.Label6.TabIndex = 48
        Me.Label6.Text = "Lotação"
        '
        'Label5
        '
        Me.Label5.AutoSize = true
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.BackStyle = VB6BackStyleConstants.Transparent
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(184, 8)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(83, 13)
        Me.Label5.TabIndex = 50
        Me.Label5.Text = "Centro de Custo"
        '
        'Label4
        '
        Me.Label4.AutoSize = true
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.BackStyle = VB6BackStyleConstants.Transparent
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(0, 8)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(46, 13)
        Me.Label4.TabIndex = 49
        Me.Label4.Text = "Lotação"
        '
        'Label3
        '
        Me.Label3.AutoSize = true
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(337, 240)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(83, 13)
        Me.Label3.TabIndex = 47
        Me.Label3.Text = "Centro de Custo"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(5, 240)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(81, 17)
        Me.Label2.TabIndex = 46
        Me.Label2.Text = "Lotação"
        '
        'Label11
        '
        Me.Label11.AutoSize = true
        Me.Label11.BackColor = System.Drawing.SystemColors.Control
        Me.Label11.BackStyle = VB6BackStyleConstants.Transparent
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(12, 103)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(69, 13)
        Me.Label11.TabIndex = 5
        Me.Label11.Text = "Competência"
        '
        'Label10
        '
        Me.Label10.Appearance = VB6AppearanceConstants.Flat
        Me.Label10.AutoSize = true
        Me.Label10.BackColor = System.Drawing.SystemColors.Window
        Me.Label10.BackStyle = VB6BackStyleConstants.Transparent
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Blue
        Me.Label10.Location = New System.Drawing.Point(95, 136)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(195, 13)
        Me.Label10.TabIndex = 3
        Me.Label10.Text = "(Assinale a folha integrante da Relação)"
        '
        'Label9
        '
        Me.Label9.AutoSize = true
        Me.Label9.BackColor = System.Drawing.SystemColors.Control
        Me.Label9.BackStyle = VB6BackStyleConstants.Transparent
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(5, 136)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(78, 13)
        Me.Label9.TabIndex = 4
        Me.Label9.Text = "Lista de Folhas"
        '
        'f76RelRubricaColaborador2
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoSize = true
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BorderStyle = VBRUN.FormBorderStyleConstants.vbFixedSingle
        Me.ClientSize = New System.Drawing.Size(593, 609)
        Me.Controls.Add(Me.CRTBAR1)
        Me.Controls.Add(Me.Picture1)
        Me.Controls.Add(Me.Frame8)
        Me.Controls.Add(Me.Frame6)
        Me.Controls.Add(Me.txNomeCentroCusto)
        Me.Controls.Add(Me.cmdPLst_003)
        Me.Controls.Add(Me.chkSelCCusto)
        Me.Controls.Add(Me.txNomeLotacao)
        Me.Controls.Add(Me.cmdPLst_001)
        Me.Controls.Add(Me.chkSelLotac)
        Me.Controls.Add(Me.Frame7)
        Me.Controls.Add(Me.Frame9)
        Me.Controls.Add(Me.Frame5)
        Me.Controls.Add(Me.Frame4)
        Me.Controls.Add(Me.frEstrLot)
        Me.Controls.Add(Me.Frame3)
        Me.Controls.Add(Me.PL1)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.Frame2)
        Me.Controls.Add(Me.grCot)
        Me.Controls.Add(Me.txeCompet)
        Me.Controls.Add(Me.cmdBuscaFolhas)
        Me.Controls.Add(Me.picOk)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.HelpContextID = 60400000
        Me.Icon = CType(resources.GetObject("$this.Icon"),System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(32, 61)
        Me.MaxButton = false
        Me.MDIChild = true
        Me.Name = "f76RelRubricaColaborador2"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Relatórios"
        Me.Frame8.ResumeLayout(false)
        Me.Frame6.ResumeLayout(false)
        Me.Frame6.PerformLayout
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).EndInit
        Me.Picture1.ResumeLayout(false)
        Me.Picture1.PerformLayout
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).EndInit
        Me.Frame7.ResumeLayout(false)
        Me.Frame9.ResumeLayout(false)
        Me.Frame9.PerformLayout
        Me.Frame5.ResumeLayout(false)
        Me.Frame4.ResumeLayout(false)
        Me.frEstrLot.ResumeLayout(false)
        Me.frEstrLot.PerformLayout
        Me.Frame3.ResumeLayout(false)
        CType(Me.PL1, System.ComponentModel.ISupportInitialize).EndInit
        Me.Frame1.ResumeLayout(false)
        Me.Frame2.ResumeLayout(false)
        CType(Me.grCot, System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.picOk, System.ComponentModel.ISupportInitialize).EndInit
        Me.ResumeLayout(false)
        Me.PerformLayout

End Sub
    Public WithEvents Frame8 As VB6Frame
    Public WithEvents chkControleRubZerada As VB6CheckBox
    Public WithEvents Frame6 As VB6Frame
    Public WithEvents opEstrCC_000 As VB6OptionButton
    Public WithEvents opEstrCC_001 As VB6OptionButton
    Public WithEvents txSubDvCC As VB6TextBox
    Public WithEvents cmdPLst_004 As VB6CommandButton
    Public WithEvents txNomeCentroCusto As VB6TextBox
    Public WithEvents cmdPLst_003 As VB6CommandButton
    Public WithEvents chkSelCCusto As VB6CheckBox
    Public WithEvents Picture1 As VB6PictureBox
    Public WithEvents Label1 As VB6Label
    Public WithEvents Label8 As VB6Label
    Public WithEvents CRTBAR1 As CRToolBar80.CRTBAR
    Public WithEvents txNomeLotacao As VB6TextBox
    Public WithEvents cmdPLst_001 As VB6CommandButton
    Public WithEvents chkSelLotac As VB6CheckBox
    Public WithEvents Frame7 As VB6Frame
    Public WithEvents optAbrangencia_001 As VB6OptionButton
    Public WithEvents optAbrangencia_000 As VB6OptionButton
    Public WithEvents Frame9 As VB6Frame
    Public WithEvents cmdPLst_000 As VB6CommandButton
    Public WithEvents txCodGRPS As VB6TextBox
    Public WithEvents chkGpsEsp As VB6CheckBox
    Public WithEvents lblGPS As VB6Label
    Public WithEvents Frame5 As VB6Frame
    Public WithEvents OptOrdem_001 As VB6OptionButton
    Public WithEvents OptOrdem_000 As VB6OptionButton
    Public WithEvents Frame4 As VB6Frame
    Public WithEvents opRelat_002 As VB6OptionButton
    Public WithEvents opRelat_001 As VB6OptionButton
    Public WithEvents opRelat_000 As VB6OptionButton
    Public WithEvents frEstrLot As VB6Frame
    Public WithEvents opEstrLot_000 As VB6OptionButton
    Public WithEvents opEstrLot_001 As VB6OptionButton
    Public WithEvents txSubDvLot As VB6TextBox
    Public WithEvents cmdPLst_002 As VB6CommandButton
    Public WithEvents Frame3 As VB6Frame
    Public WithEvents CmdDesmSit As VB6CommandButton
    Public WithEvents lstRubricas As VB6ListBox
    Public WithEvents PL1 As CRPLst80.PL
    Public WithEvents Frame1 As VB6Frame
    Public WithEvents ChkDesprezaFilial As VB6CheckBox
    Public WithEvents opRes_002 As VB6OptionButton
    Public WithEvents opRes_001 As VB6OptionButton
    Public WithEvents opRes_000 As VB6OptionButton
    Public WithEvents Frame2 As VB6Frame
    Public WithEvents optOpc_000 As VB6OptionButton
    Public WithEvents optOpc_003 As VB6OptionButton
    Public WithEvents optOpc_001 As VB6OptionButton
    Public WithEvents cbFilial As VB6ComboBox
    Public WithEvents optOpc_002 As VB6OptionButton
    Public WithEvents grCot As VB6MSFlexGrid
    Public WithEvents txeCompet As VB6MaskEdBox
    Public WithEvents cmdBuscaFolhas As VB6CommandButton
    Public WithEvents picOk As VB6PictureBox
    Public WithEvents Label6 As VB6Label
    Public WithEvents Label5 As VB6Label
    Public WithEvents Label4 As VB6Label
    Public WithEvents Label3 As VB6Label
    Public WithEvents Label2 As VB6Label
    Public WithEvents Label11 As VB6Label
    Public WithEvents Label10 As VB6Label
    Public WithEvents Label9 As VB6Label
End Class
