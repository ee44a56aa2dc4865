Imports VBLibrary
<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f77RubricasFixasGuiaNew
    Inherits VBLibrary.VB6Form

    Private components As System.ComponentModel.IContainer
    Public label2 As VBLibrary.VB6ControlArray(Of VBLibrary.VB6Label)
    Public WithEvents Frame2 As VBLibrary.VB6Frame
    Public WithEvents CRMATR1 As CRSelMat80.CRMATR
    Public WithEvents frRubFixColaborador As VBLibrary.VB6Frame
    Public WithEvents cmdImprime As VBLibrary.VB6CommandButton
    Public WithEvents Frame1 As VBLibrary.VB6Frame
    Public WithEvents Frame3 As VBLibrary.VB6Frame
    Public WithEvents txeDtIniVig As VBLibrary.VB6MaskEdBox
    Public WithEvents txeDtFimVig As VBLibrary.VB6MaskEdBox
    Public WithEvents Label11 As VBLibrary.VB6Label
    Public WithEvents label4 As VBLibrary.VB6Label
    Public WithEvents chkNaoHabilitada As VBLibrary.VB6CheckBox
    Public WithEvents chkHabilitada As VBLibrary.VB6CheckBox
    Public WithEvents cmdPlistOrd As VBLibrary.VB6CommandButton
    Public WithEvents txNomeRub As VBLibrary.VB6TextBox
    Public WithEvents cmdBusca As VBLibrary.VB6CommandButton
    Public WithEvents txOrdem As VBLibrary.VB6TextBox
    Public WithEvents txCodRub As VBLibrary.VB6TextBox
    Public WithEvents label2_000 As VBLibrary.VB6Label
    Public WithEvents Label3 As VBLibrary.VB6Label
    Public WithEvents CRTBAR1 As CRToolBar80.CRTBAR
    Public WithEvents Picture1 As VBLibrary.VB6PictureBox
    Public WithEvents Label9 As VBLibrary.VB6Label
    Public WithEvents Label8 As VBLibrary.VB6Label
    Public WithEvents grRubFx As VBLibrary.VB6MSFlexGrid
    Public WithEvents Label7 As VBLibrary.VB6Label
    Public WithEvents lblTempoTotal As VBLibrary.VB6Label
    Public WithEvents Label1 As VBLibrary.VB6Label
    Public WithEvents Label5 As VBLibrary.VB6Label
    Public WithEvents lblRegistros As VBLibrary.VB6Label
    Public WithEvents lblOrigem As VBLibrary.VB6Label
    Public WithEvents chkAtivos As VBLibrary.VB6CheckBox
    Public WithEvents chkInativos As VBLibrary.VB6CheckBox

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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f77RubricasFixasGuiaNew))
        Me.Frame2 = New VBLibrary.VB6Frame()
        Me.CRMATR1 = New CRSelMat80.CRMATR()
        Me.frRubFixColaborador = New VBLibrary.VB6Frame()
        Me.cmdImprime = New VBLibrary.VB6CommandButton()
        Me.Frame1 = New VBLibrary.VB6Frame()
        Me.chkInativos = New VBLibrary.VB6CheckBox()
        Me.chkAtivos = New VBLibrary.VB6CheckBox()
        Me.Frame3 = New VBLibrary.VB6Frame()
        Me.txeDtIniVig = New VBLibrary.VB6MaskEdBox()
        Me.txeDtFimVig = New VBLibrary.VB6MaskEdBox()
        Me.Label11 = New VBLibrary.VB6Label()
        Me.label4 = New VBLibrary.VB6Label()
        Me.chkNaoHabilitada = New VBLibrary.VB6CheckBox()
        Me.chkHabilitada = New VBLibrary.VB6CheckBox()
        Me.cmdPlistOrd = New VBLibrary.VB6CommandButton()
        Me.txNomeRub = New VBLibrary.VB6TextBox()
        Me.cmdBusca = New VBLibrary.VB6CommandButton()
        Me.txOrdem = New VBLibrary.VB6TextBox()
        Me.txCodRub = New VBLibrary.VB6TextBox()
        Me.label2_000 = New VBLibrary.VB6Label()
        Me.Label3 = New VBLibrary.VB6Label()
        Me.CRTBAR1 = New CRToolBar80.CRTBAR()
        Me.Picture1 = New VBLibrary.VB6PictureBox()
        Me.Label8 = New VBLibrary.VB6Label()
        Me.Label9 = New VBLibrary.VB6Label()
        Me.grRubFx = New VBLibrary.VB6MSFlexGrid()
        Me.Label7 = New VBLibrary.VB6Label()
        Me.lblTempoTotal = New VBLibrary.VB6Label()
        Me.Label1 = New VBLibrary.VB6Label()
        Me.Label5 = New VBLibrary.VB6Label()
        Me.lblRegistros = New VBLibrary.VB6Label()
        Me.lblOrigem = New VBLibrary.VB6Label()
        Me.Frame2.SuspendLayout()
        CType(Me.CRMATR1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frRubFixColaborador.SuspendLayout()
        Me.Frame1.SuspendLayout()
        Me.Frame3.SuspendLayout()
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Picture1.SuspendLayout()
        CType(Me.grRubFx, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me.CRMATR1)
        Me.Frame2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(512, 92)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Size = New System.Drawing.Size(438, 118)
        Me.Frame2.TabIndex = 14
        Me.Frame2.TabStop = False
        Me.Frame2.Text = "Seleção Matrícula (Exibe rubricas cadastradas especificamente e herdadas)"
        '
        'CRMATR1
        '
        Me.CRMATR1.BackColor = System.Drawing.SystemColors.Control
        Me.CRMATR1.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.CRMATR1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CRMATR1.Location = New System.Drawing.Point(5, 12)
        Me.CRMATR1.MaximumSize = New System.Drawing.Size(694, 98)
        Me.CRMATR1.MinimumSize = New System.Drawing.Size(414, 76)
        Me.CRMATR1.Name = "CRMATR1"
        Me.CRMATR1.ScaleMode = VBLibrary.VBRUN.ScaleModeConstants.vbPixels
        Me.CRMATR1.Size = New System.Drawing.Size(414, 98)
        Me.CRMATR1.TabIndex = 15
        '
        'frRubFixColaborador
        '
        Me.frRubFixColaborador.BackColor = System.Drawing.SystemColors.Control
        Me.frRubFixColaborador.Controls.Add(Me.cmdImprime)
        Me.frRubFixColaborador.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frRubFixColaborador.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frRubFixColaborador.Location = New System.Drawing.Point(694, 536)
        Me.frRubFixColaborador.Name = "frRubFixColaborador"
        Me.frRubFixColaborador.Size = New System.Drawing.Size(256, 41)
        Me.frRubFixColaborador.TabIndex = 12
        Me.frRubFixColaborador.TabStop = False
        '
        'cmdImprime
        '
        Me.cmdImprime.BackColor = System.Drawing.SystemColors.Control
        Me.cmdImprime.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdImprime.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdImprime.Location = New System.Drawing.Point(6, 13)
        Me.cmdImprime.Name = "cmdImprime"
        Me.cmdImprime.Size = New System.Drawing.Size(244, 21)
        Me.cmdImprime.TabIndex = 13
        Me.cmdImprime.Text = "Relatório de Rubricas Fixas por Colaborador"
        Me.cmdImprime.UseVisualStyleBackColor = False
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.chkInativos)
        Me.Frame1.Controls.Add(Me.chkAtivos)
        Me.Frame1.Controls.Add(Me.Frame3)
        Me.Frame1.Controls.Add(Me.chkNaoHabilitada)
        Me.Frame1.Controls.Add(Me.chkHabilitada)
        Me.Frame1.Controls.Add(Me.cmdPlistOrd)
        Me.Frame1.Controls.Add(Me.txNomeRub)
        Me.Frame1.Controls.Add(Me.cmdBusca)
        Me.Frame1.Controls.Add(Me.txOrdem)
        Me.Frame1.Controls.Add(Me.txCodRub)
        Me.Frame1.Controls.Add(Me.label2_000)
        Me.Frame1.Controls.Add(Me.Label3)
        Me.Frame1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(8, 92)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Size = New System.Drawing.Size(497, 118)
        Me.Frame1.TabIndex = 2
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "Seleção de Rubrica"
        '
        'chkInativos
        '
        Me.chkInativos.BackColor = System.Drawing.SystemColors.Control
        Me.chkInativos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkInativos.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkInativos.Location = New System.Drawing.Point(391, 59)
        Me.chkInativos.Name = "chkInativos"
        Me.chkInativos.Size = New System.Drawing.Size(100, 15)
        Me.chkInativos.TabIndex = 21
        Me.chkInativos.Text = "Inativos"
        Me.chkInativos.UseVisualStyleBackColor = False
        '
        'chkAtivos
        '
        Me.chkAtivos.BackColor = System.Drawing.SystemColors.Control
        Me.chkAtivos.Checked = True
        Me.chkAtivos.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAtivos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAtivos.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkAtivos.Location = New System.Drawing.Point(308, 59)
        Me.chkAtivos.Name = "chkAtivos"
        Me.chkAtivos.Size = New System.Drawing.Size(80, 15)
        Me.chkAtivos.TabIndex = 20
        Me.chkAtivos.Text = "Ativos"
        Me.chkAtivos.UseVisualStyleBackColor = False
        '
        'Frame3
        '
        Me.Frame3.BackColor = System.Drawing.SystemColors.Control
        Me.Frame3.Controls.Add(Me.txeDtIniVig)
        Me.Frame3.Controls.Add(Me.txeDtFimVig)
        Me.Frame3.Controls.Add(Me.Label11)
        Me.Frame3.Controls.Add(Me.label4)
        Me.Frame3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame3.Location = New System.Drawing.Point(68, 60)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.Size = New System.Drawing.Size(234, 48)
        Me.Frame3.TabIndex = 19
        Me.Frame3.TabStop = False
        Me.Frame3.Text = "Intervalo Início Vigência"
        '
        'txeDtIniVig
        '
        Me.txeDtIniVig.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskExcludeLiterals
        Me.txeDtIniVig.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txeDtIniVig.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txeDtIniVig.HidePromptOnLeave = True
        Me.txeDtIniVig.Location = New System.Drawing.Point(40, 20)
        Me.txeDtIniVig.Mask = "##/##/####"
        Me.txeDtIniVig.Name = "txeDtIniVig"
        Me.txeDtIniVig.ResetOnPrompt = False
        Me.txeDtIniVig.ResetOnSpace = False
        Me.txeDtIniVig.Size = New System.Drawing.Size(77, 20)
        Me.txeDtIniVig.TabIndex = 20
        Me.txeDtIniVig.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'txeDtFimVig
        '
        Me.txeDtFimVig.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskExcludeLiterals
        Me.txeDtFimVig.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txeDtFimVig.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txeDtFimVig.HidePromptOnLeave = True
        Me.txeDtFimVig.Location = New System.Drawing.Point(145, 20)
        Me.txeDtFimVig.Mask = "##/##/####"
        Me.txeDtFimVig.Name = "txeDtFimVig"
        Me.txeDtFimVig.ResetOnPrompt = False
        Me.txeDtFimVig.ResetOnSpace = False
        Me.txeDtFimVig.Size = New System.Drawing.Size(77, 20)
        Me.txeDtFimVig.TabIndex = 22
        Me.txeDtFimVig.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.SystemColors.Control
        Me.Label11.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(119, 23)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(23, 13)
        Me.Label11.TabIndex = 23
        Me.Label11.Text = "Fim"
        '
        'label4
        '
        Me.label4.AutoSize = True
        Me.label4.BackColor = System.Drawing.SystemColors.Control
        Me.label4.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.label4.Location = New System.Drawing.Point(3, 23)
        Me.label4.Name = "label4"
        Me.label4.Size = New System.Drawing.Size(34, 13)
        Me.label4.TabIndex = 21
        Me.label4.Text = "Início"
        '
        'chkNaoHabilitada
        '
        Me.chkNaoHabilitada.BackColor = System.Drawing.SystemColors.Control
        Me.chkNaoHabilitada.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkNaoHabilitada.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkNaoHabilitada.Location = New System.Drawing.Point(391, 76)
        Me.chkNaoHabilitada.Name = "chkNaoHabilitada"
        Me.chkNaoHabilitada.Size = New System.Drawing.Size(100, 15)
        Me.chkNaoHabilitada.TabIndex = 18
        Me.chkNaoHabilitada.Text = "Não Habilitada"
        Me.chkNaoHabilitada.UseVisualStyleBackColor = False
        '
        'chkHabilitada
        '
        Me.chkHabilitada.BackColor = System.Drawing.SystemColors.Control
        Me.chkHabilitada.Checked = True
        Me.chkHabilitada.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkHabilitada.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkHabilitada.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkHabilitada.Location = New System.Drawing.Point(308, 76)
        Me.chkHabilitada.Name = "chkHabilitada"
        Me.chkHabilitada.Size = New System.Drawing.Size(80, 15)
        Me.chkHabilitada.TabIndex = 17
        Me.chkHabilitada.Text = "Habilitada"
        Me.chkHabilitada.UseVisualStyleBackColor = False
        '
        'cmdPlistOrd
        '
        Me.cmdPlistOrd.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPlistOrd.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPlistOrd.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPlistOrd.Location = New System.Drawing.Point(63, 35)
        Me.cmdPlistOrd.Name = "cmdPlistOrd"
        Me.cmdPlistOrd.Picture = CType(resources.GetObject("cmdPlistOrd.Picture"), System.Drawing.Image)
        Me.cmdPlistOrd.Size = New System.Drawing.Size(24, 22)
        Me.cmdPlistOrd.TabIndex = 7
        Me.cmdPlistOrd.Text = "..."
        Me.cmdPlistOrd.UseVisualStyleBackColor = False
        '
        'txNomeRub
        '
        Me.txNomeRub.Enabled = False
        Me.txNomeRub.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txNomeRub.Location = New System.Drawing.Point(90, 36)
        Me.txNomeRub.Name = "txNomeRub"
        Me.txNomeRub.Size = New System.Drawing.Size(400, 20)
        Me.txNomeRub.TabIndex = 6
        '
        'cmdBusca
        '
        Me.cmdBusca.BackColor = System.Drawing.SystemColors.Control
        Me.cmdBusca.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdBusca.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdBusca.Location = New System.Drawing.Point(415, 92)
        Me.cmdBusca.Name = "cmdBusca"
        Me.cmdBusca.Size = New System.Drawing.Size(76, 22)
        Me.cmdBusca.TabIndex = 5
        Me.cmdBusca.Text = "&Mostra"
        Me.cmdBusca.UseVisualStyleBackColor = False
        '
        'txOrdem
        '
        Me.txOrdem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txOrdem.Location = New System.Drawing.Point(12, 86)
        Me.txOrdem.Name = "txOrdem"
        Me.txOrdem.Size = New System.Drawing.Size(41, 20)
        Me.txOrdem.TabIndex = 4
        '
        'txCodRub
        '
        Me.txCodRub.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txCodRub.Location = New System.Drawing.Point(12, 36)
        Me.txCodRub.Name = "txCodRub"
        Me.txCodRub.Size = New System.Drawing.Size(49, 20)
        Me.txCodRub.TabIndex = 3
        '
        'label2_000
        '
        Me.label2_000.AutoSize = True
        Me.label2_000.BackColor = System.Drawing.SystemColors.Control
        Me.label2_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label2_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.label2_000.Location = New System.Drawing.Point(9, 20)
        Me.label2_000.Name = "label2_000"
        Me.label2_000.Size = New System.Drawing.Size(69, 13)
        Me.label2_000.TabIndex = 9
        Me.label2_000.Text = "Cód. Rubrica"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(9, 70)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(38, 13)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "Ordem"
        '
        'CRTBAR1
        '
        Me.CRTBAR1.Align = VBLibrary.VBRUN.AlignConstants.vbAlignTop
        Me.CRTBAR1.BackColor = System.Drawing.SystemColors.Control
        Me.CRTBAR1.Dock = System.Windows.Forms.DockStyle.Top
        Me.CRTBAR1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CRTBAR1.Location = New System.Drawing.Point(0, 49)
        Me.CRTBAR1.Name = "CRTBAR1"
        Me.CRTBAR1.Size = New System.Drawing.Size(959, 39)
        Me.CRTBAR1.TabIndex = 1
        '
        'Picture1
        '
        Me.Picture1.BackColor = System.Drawing.SystemColors.Window
        Me.Picture1.BorderStyle = VBLibrary.VB6BorderStyleConstants.vbFixedSingle
        Me.Picture1.Controls.Add(Me.Label8)
        Me.Picture1.Controls.Add(Me.Label9)
        Me.Picture1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Picture1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Picture1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Picture1.Location = New System.Drawing.Point(0, 0)
        Me.Picture1.Name = "Picture1"
        Me.Picture1.Size = New System.Drawing.Size(959, 49)
        Me.Picture1.TabIndex = 0
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(12, 8)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(90, 13)
        Me.Label8.TabIndex = 10
        Me.Label8.Text = "Rubricas Fixas"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.SystemColors.Control
        Me.Label9.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(36, 24)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(187, 13)
        Me.Label9.TabIndex = 11
        Me.Label9.Text = "Exibe a configuração da Rubrica Fixa "
        '
        'grRubFx
        '
        Me.grRubFx.AllowBigSelection = False
        Me.grRubFx.AllowUserResizing = VBLibrary.MSFlexGridLib.AllowUserResizeSettings.flexResizeColumns
        Me.grRubFx.Appearance = VBLibrary.MSFlexGridLib.AppearanceSettings.flexFlat
        Me.grRubFx.BackColor = System.Drawing.Color.White
        Me.grRubFx.BackColorBkg = System.Drawing.Color.Empty
        Me.grRubFx.BackColorFixed = System.Drawing.Color.Empty
        Me.grRubFx.BackColorSel = System.Drawing.Color.Empty
        Me.grRubFx.BorderStyle = VBLibrary.MSFlexGridLib.BorderStyleSettings.flexBorderNone
        Me.grRubFx.FixedCols = 0
        Me.grRubFx.FocusRect = VBLibrary.MSFlexGridLib.FocusRectSettings.flexFocusNone
        Me.grRubFx.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grRubFx.ForeColorFixed = System.Drawing.Color.Empty
        Me.grRubFx.ForeColorSel = System.Drawing.Color.White
        Me.grRubFx.FormatString = Nothing
        Me.grRubFx.GridColor = System.Drawing.Color.Empty
        Me.grRubFx.GridColorFixed = System.Drawing.Color.Empty
        Me.grRubFx.GridLines = VBLibrary.MSFlexGridLib.GridLineSettings.flexGridNone
        Me.grRubFx.GridLinesFixed = VBLibrary.MSFlexGridLib.GridLineSettings.flexGridNone
        Me.grRubFx.GridLineWidth = CType(0, Short)
        Me.grRubFx.HighLight = VBLibrary.MSFlexGridLib.HighLightSettings.flexHighlightNever
        Me.grRubFx.Location = New System.Drawing.Point(8, 216)
        Me.grRubFx.Name = "grRubFx"
        Me.grRubFx.Redraw = False
        Me.grRubFx.Size = New System.Drawing.Size(942, 320)
        Me.grRubFx.TabIndex = 16
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(166, 560)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(104, 13)
        Me.Label7.TabIndex = 29
        Me.Label7.Text = "Tempo de Pesquisa:"
        Me.Label7.Visible = False
        '
        'lblTempoTotal
        '
        Me.lblTempoTotal.AutoSize = True
        Me.lblTempoTotal.BackColor = System.Drawing.SystemColors.Control
        Me.lblTempoTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTempoTotal.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTempoTotal.Location = New System.Drawing.Point(272, 560)
        Me.lblTempoTotal.Name = "lblTempoTotal"
        Me.lblTempoTotal.Size = New System.Drawing.Size(25, 13)
        Me.lblTempoTotal.TabIndex = 28
        Me.lblTempoTotal.Text = "000"
        Me.ToolTip1.SetToolTip(Me.lblTempoTotal, "Dois Clicks para análise da pesquisa")
        Me.lblTempoTotal.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(307, 560)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(55, 13)
        Me.Label1.TabIndex = 27
        Me.Label1.Text = "Segundos"
        Me.ToolTip1.SetToolTip(Me.Label1, "Dois Clicks para análise da pesquisa")
        Me.Label1.Visible = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(10, 560)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(54, 13)
        Me.Label5.TabIndex = 26
        Me.Label5.Text = "Registros:"
        Me.Label5.Visible = False
        '
        'lblRegistros
        '
        Me.lblRegistros.AutoSize = True
        Me.lblRegistros.BackColor = System.Drawing.SystemColors.Control
        Me.lblRegistros.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRegistros.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblRegistros.Location = New System.Drawing.Point(78, 560)
        Me.lblRegistros.Name = "lblRegistros"
        Me.lblRegistros.Size = New System.Drawing.Size(13, 13)
        Me.lblRegistros.TabIndex = 25
        Me.lblRegistros.Text = "0"
        Me.lblRegistros.Visible = False
        '
        'lblOrigem
        '
        Me.lblOrigem.BackColor = System.Drawing.SystemColors.Control
        Me.lblOrigem.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.lblOrigem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOrigem.ForeColor = System.Drawing.Color.Blue
        Me.lblOrigem.Location = New System.Drawing.Point(8, 539)
        Me.lblOrigem.Name = "lblOrigem"
        Me.lblOrigem.Size = New System.Drawing.Size(188, 13)
        Me.lblOrigem.TabIndex = 24
        Me.lblOrigem.Text = "Origem: (C-Cadastrado  H-Herdado)"
        '
        'f77RubricasFixasGuiaNew
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BorderStyle = VBLibrary.VBRUN.FormBorderStyleConstants.vbFixedSingle
        Me.ClientSize = New System.Drawing.Size(959, 580)
        Me.Controls.Add(Me.CRTBAR1)
        Me.Controls.Add(Me.Picture1)
        Me.Controls.Add(Me.Frame2)
        Me.Controls.Add(Me.frRubFixColaborador)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.grRubFx)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.lblTempoTotal)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.lblRegistros)
        Me.Controls.Add(Me.lblOrigem)
        Me.HelpContextID = 60103000
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(130, 101)
        Me.MaxButton = False
        Me.MDIChild = True
        Me.MinButton = False
        Me.MinimizeBox = False
        Me.Name = "f77RubricasFixasGuiaNew"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Cadastros"
        Me.Frame2.ResumeLayout(False)
        CType(Me.CRMATR1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frRubFixColaborador.ResumeLayout(False)
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        Me.Frame3.ResumeLayout(False)
        Me.Frame3.PerformLayout()
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Picture1.ResumeLayout(False)
        Me.Picture1.PerformLayout()
        CType(Me.grRubFx, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

End Class
