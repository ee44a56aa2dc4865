<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f76TabFaixas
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
	
	Public cmdOper As VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)
	Public optModo As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
	
	
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f76TabFaixas))
        Me.Frame2 = New VBLibrary.VB6Frame()
        Me.Label15 = New VBLibrary.VB6Label()
        Me.cmdRubricasFixas = New VBLibrary.VB6CommandButton()
        Me.Picture1 = New VBLibrary.VB6PictureBox()
        Me.Label14 = New VBLibrary.VB6Label()
        Me.Label13 = New VBLibrary.VB6Label()
        Me.PL1 = New CRPLst80.PL()
        Me.frFaixas = New VBLibrary.VB6Frame()
        Me.txNomeFaixa = New VBLibrary.VB6TextBox()
        Me.cmdOper_002 = New VBLibrary.VB6CommandButton()
        Me.cmdOper_001 = New VBLibrary.VB6CommandButton()
        Me.txNrofx = New VBLibrary.VB6TextBox()
        Me.txlimSup = New VBLibrary.VB6TextBox()
        Me.txMult = New VBLibrary.VB6TextBox()
        Me.txDiv = New VBLibrary.VB6TextBox()
        Me.txAgreg = New VBLibrary.VB6TextBox()
        Me.txDed = New VBLibrary.VB6TextBox()
        Me.txTeto = New VBLibrary.VB6TextBox()
        Me.cmdOper_003 = New VBLibrary.VB6CommandButton()
        Me.cmdOper_004 = New VBLibrary.VB6CommandButton()
        Me.TWTbFx = New VBLibrary.VB6TreeView()
        Me.Label5 = New VBLibrary.VB6Label()
        Me.Label6 = New VBLibrary.VB6Label()
        Me.Label7 = New VBLibrary.VB6Label()
        Me.Label8 = New VBLibrary.VB6Label()
        Me.Label9 = New VBLibrary.VB6Label()
        Me.Label10 = New VBLibrary.VB6Label()
        Me.Label11 = New VBLibrary.VB6Label()
        Me.Label12 = New VBLibrary.VB6Label()
        Me.Frame1 = New VBLibrary.VB6Frame()
        Me.cmdPlist = New VBLibrary.VB6CommandButton()
        Me.txDenom = New VBLibrary.VB6TextBox()
        Me.txCodTab = New VBLibrary.VB6TextBox()
        Me.cmdBusca = New VBLibrary.VB6CommandButton()
        Me.optModo_001 = New VBLibrary.VB6OptionButton()
        Me.optModo_000 = New VBLibrary.VB6OptionButton()
        Me.txeDtIni = New VBLibrary.VB6MaskEdBox()
        Me.txedtFim = New VBLibrary.VB6MaskEdBox()
        Me.Label2 = New VBLibrary.VB6Label()
        Me.Label1 = New VBLibrary.VB6Label()
        Me.Label3 = New VBLibrary.VB6Label()
        Me.Label4 = New VBLibrary.VB6Label()
        Me.cmdExcTab = New VBLibrary.VB6CommandButton()
        Me.CRTBAR1 = New CRToolBar80.CRTBAR()
        Me.Frame2.SuspendLayout()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Picture1.SuspendLayout()
        CType(Me.PL1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frFaixas.SuspendLayout()
        Me.Frame1.SuspendLayout()
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me.Label15)
        Me.Frame2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(8, 452)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Size = New System.Drawing.Size(469, 73)
        Me.Frame2.TabIndex = 41
        Me.Frame2.TabStop = False
        Me.Frame2.Text = "Rubricas Fixas"
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.SystemColors.Control
        Me.Label15.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Blue
        Me.Label15.Location = New System.Drawing.Point(4, 16)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(465, 54)
        Me.Label15.TabIndex = 42
        Me.Label15.Text = resources.GetString("Label15.Text")
        '
        'cmdRubricasFixas
        '
        Me.cmdRubricasFixas.BackColor = System.Drawing.SystemColors.Control
        Me.cmdRubricasFixas.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRubricasFixas.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdRubricasFixas.Location = New System.Drawing.Point(8, 424)
        Me.cmdRubricasFixas.Name = "cmdRubricasFixas"
        Me.cmdRubricasFixas.Size = New System.Drawing.Size(129, 22)
        Me.cmdRubricasFixas.TabIndex = 40
        Me.cmdRubricasFixas.Text = "&Rubricas Fixas"
        Me.cmdRubricasFixas.UseVisualStyleBackColor = False
        '
        'Picture1
        '
        Me.Picture1.BackColor = System.Drawing.SystemColors.Window
        Me.Picture1.BorderStyle = VBLibrary.VB6BorderStyleConstants.vbFixedSingle
        Me.Picture1.Controls.Add(Me.Label14)
        Me.Picture1.Controls.Add(Me.Label13)
        Me.Picture1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Picture1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Picture1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Picture1.Location = New System.Drawing.Point(0, 0)
        Me.Picture1.Name = "Picture1"
        Me.Picture1.ScaleHeight = 645.1063!
        Me.Picture1.ScaleMode = VBLibrary.VBRUN.ScaleModeConstants.vbUser
        Me.Picture1.ScaleWidth = 7140.743!
        Me.Picture1.Size = New System.Drawing.Size(486, 49)
        Me.Picture1.TabIndex = 36
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.SystemColors.Control
        Me.Label14.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Location = New System.Drawing.Point(12, 8)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(168, 13)
        Me.Label14.TabIndex = 38
        Me.Label14.Text = "Tabela de Faixas de Valores"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.SystemColors.Control
        Me.Label13.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Location = New System.Drawing.Point(36, 28)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(370, 13)
        Me.Label13.TabIndex = 37
        Me.Label13.Text = "Tabela genérica de valores escalonados por faixas. Atende IRRF, INSS, etc."
        '
        'PL1
        '
        Me.PL1.BackColor = System.Drawing.SystemColors.Control
        Me.PL1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PL1.InvisibleAtRuntime = True
        Me.PL1.KeyPreview = True
        Me.PL1.Location = New System.Drawing.Point(316, 424)
        Me.PL1.Name = "PL1"
        Me.PL1.Size = New System.Drawing.Size(22, 22)
        Me.PL1.TabIndex = 42
        '
        'frFaixas
        '
        Me.frFaixas.BackColor = System.Drawing.SystemColors.Control
        Me.frFaixas.Controls.Add(Me.txNomeFaixa)
        Me.frFaixas.Controls.Add(Me.cmdOper_002)
        Me.frFaixas.Controls.Add(Me.cmdOper_001)
        Me.frFaixas.Controls.Add(Me.txNrofx)
        Me.frFaixas.Controls.Add(Me.txlimSup)
        Me.frFaixas.Controls.Add(Me.txMult)
        Me.frFaixas.Controls.Add(Me.txDiv)
        Me.frFaixas.Controls.Add(Me.txAgreg)
        Me.frFaixas.Controls.Add(Me.txDed)
        Me.frFaixas.Controls.Add(Me.txTeto)
        Me.frFaixas.Controls.Add(Me.cmdOper_003)
        Me.frFaixas.Controls.Add(Me.cmdOper_004)
        Me.frFaixas.Controls.Add(Me.TWTbFx)
        Me.frFaixas.Controls.Add(Me.Label5)
        Me.frFaixas.Controls.Add(Me.Label6)
        Me.frFaixas.Controls.Add(Me.Label7)
        Me.frFaixas.Controls.Add(Me.Label8)
        Me.frFaixas.Controls.Add(Me.Label9)
        Me.frFaixas.Controls.Add(Me.Label10)
        Me.frFaixas.Controls.Add(Me.Label11)
        Me.frFaixas.Controls.Add(Me.Label12)
        Me.frFaixas.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frFaixas.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frFaixas.Location = New System.Drawing.Point(8, 172)
        Me.frFaixas.Name = "frFaixas"
        Me.frFaixas.Size = New System.Drawing.Size(469, 245)
        Me.frFaixas.TabIndex = 23
        Me.frFaixas.TabStop = False
        Me.frFaixas.Text = "Faixas de Valor"
        '
        'txNomeFaixa
        '
        Me.txNomeFaixa.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txNomeFaixa.Location = New System.Drawing.Point(264, 40)
        Me.txNomeFaixa.MaxLength = 30
        Me.txNomeFaixa.Multiline = True
        Me.txNomeFaixa.Name = "txNomeFaixa"
        Me.txNomeFaixa.Size = New System.Drawing.Size(193, 19)
        Me.txNomeFaixa.TabIndex = 2
        '
        'cmdOper_002
        '
        Me.cmdOper_002.BackColor = System.Drawing.SystemColors.Control
        Me.cmdOper_002.Enabled = False
        Me.cmdOper_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOper_002.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdOper_002.Location = New System.Drawing.Point(92, 212)
        Me.cmdOper_002.Name = "cmdOper_002"
        Me.cmdOper_002.Size = New System.Drawing.Size(74, 22)
        Me.cmdOper_002.TabIndex = 33
        Me.cmdOper_002.TabStop = False
        Me.cmdOper_002.Text = "&Exclui Faixa"
        Me.cmdOper_002.UseVisualStyleBackColor = False
        '
        'cmdOper_001
        '
        Me.cmdOper_001.BackColor = System.Drawing.SystemColors.Control
        Me.cmdOper_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOper_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdOper_001.Location = New System.Drawing.Point(8, 212)
        Me.cmdOper_001.Name = "cmdOper_001"
        Me.cmdOper_001.Size = New System.Drawing.Size(74, 22)
        Me.cmdOper_001.TabIndex = 32
        Me.cmdOper_001.Text = "&Inclui Faixa"
        Me.cmdOper_001.UseVisualStyleBackColor = False
        '
        'txNrofx
        '
        Me.txNrofx.Enabled = False
        Me.txNrofx.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txNrofx.Location = New System.Drawing.Point(264, 16)
        Me.txNrofx.MaxLength = 2
        Me.txNrofx.Name = "txNrofx"
        Me.txNrofx.Size = New System.Drawing.Size(33, 20)
        Me.txNrofx.TabIndex = 1
        '
        'txlimSup
        '
        Me.txlimSup.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txlimSup.Location = New System.Drawing.Point(264, 64)
        Me.txlimSup.MaxLength = 18
        Me.txlimSup.Multiline = True
        Me.txlimSup.Name = "txlimSup"
        Me.txlimSup.Size = New System.Drawing.Size(153, 19)
        Me.txlimSup.TabIndex = 3
        Me.txlimSup.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txMult
        '
        Me.txMult.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txMult.Location = New System.Drawing.Point(264, 88)
        Me.txMult.MaxLength = 10
        Me.txMult.Multiline = True
        Me.txMult.Name = "txMult"
        Me.txMult.Size = New System.Drawing.Size(113, 19)
        Me.txMult.TabIndex = 4
        Me.txMult.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txDiv
        '
        Me.txDiv.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txDiv.Location = New System.Drawing.Point(264, 112)
        Me.txDiv.MaxLength = 10
        Me.txDiv.Multiline = True
        Me.txDiv.Name = "txDiv"
        Me.txDiv.Size = New System.Drawing.Size(113, 19)
        Me.txDiv.TabIndex = 5
        Me.txDiv.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txAgreg
        '
        Me.txAgreg.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txAgreg.Location = New System.Drawing.Point(264, 136)
        Me.txAgreg.MaxLength = 20
        Me.txAgreg.Multiline = True
        Me.txAgreg.Name = "txAgreg"
        Me.txAgreg.Size = New System.Drawing.Size(153, 19)
        Me.txAgreg.TabIndex = 6
        Me.txAgreg.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txDed
        '
        Me.txDed.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txDed.Location = New System.Drawing.Point(264, 160)
        Me.txDed.MaxLength = 20
        Me.txDed.Multiline = True
        Me.txDed.Name = "txDed"
        Me.txDed.Size = New System.Drawing.Size(153, 19)
        Me.txDed.TabIndex = 7
        Me.txDed.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txTeto
        '
        Me.txTeto.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txTeto.Location = New System.Drawing.Point(264, 184)
        Me.txTeto.MaxLength = 18
        Me.txTeto.Multiline = True
        Me.txTeto.Name = "txTeto"
        Me.txTeto.Size = New System.Drawing.Size(153, 19)
        Me.txTeto.TabIndex = 8
        Me.txTeto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cmdOper_003
        '
        Me.cmdOper_003.BackColor = System.Drawing.SystemColors.Control
        Me.cmdOper_003.Enabled = False
        Me.cmdOper_003.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOper_003.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdOper_003.Location = New System.Drawing.Point(342, 212)
        Me.cmdOper_003.Name = "cmdOper_003"
        Me.cmdOper_003.Size = New System.Drawing.Size(61, 22)
        Me.cmdOper_003.TabIndex = 10
        Me.cmdOper_003.Text = "&Cancela"
        Me.cmdOper_003.UseVisualStyleBackColor = False
        '
        'cmdOper_004
        '
        Me.cmdOper_004.BackColor = System.Drawing.SystemColors.Control
        Me.cmdOper_004.Enabled = False
        Me.cmdOper_004.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOper_004.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdOper_004.Location = New System.Drawing.Point(274, 212)
        Me.cmdOper_004.Name = "cmdOper_004"
        Me.cmdOper_004.Size = New System.Drawing.Size(65, 22)
        Me.cmdOper_004.TabIndex = 9
        Me.cmdOper_004.Text = "Sal&va"
        Me.cmdOper_004.UseVisualStyleBackColor = False
        '
        'TWTbFx
        '
        Me.TWTbFx.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TWTbFx.Indent = 38
        Me.TWTbFx.LabelEdit = VBLibrary.MSComctlLib.LabelEditConstants.tvwAutomatic
        Me.TWTbFx.Location = New System.Drawing.Point(8, 16)
        Me.TWTbFx.Name = "TWTbFx"
        Me.TWTbFx.ShowRootLines = False
        Me.TWTbFx.Size = New System.Drawing.Size(157, 189)
        Me.TWTbFx.TabIndex = 34
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(198, 43)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(63, 13)
        Me.Label5.TabIndex = 35
        Me.Label5.Text = "Nome Faixa"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(174, 19)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(87, 13)
        Me.Label6.TabIndex = 30
        Me.Label6.Text = "Número da Faixa"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(185, 67)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(76, 13)
        Me.Label7.TabIndex = 29
        Me.Label7.Text = "Limite Superior"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(192, 91)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(69, 13)
        Me.Label8.TabIndex = 28
        Me.Label8.Text = "Multiplicador "
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.SystemColors.Control
        Me.Label9.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(222, 115)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(39, 13)
        Me.Label9.TabIndex = 27
        Me.Label9.Text = "Divisor"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.SystemColors.Control
        Me.Label10.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(181, 139)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(80, 13)
        Me.Label10.TabIndex = 26
        Me.Label10.Text = "Valor a Agregar"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.SystemColors.Control
        Me.Label11.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(182, 163)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(79, 13)
        Me.Label11.TabIndex = 25
        Me.Label11.Text = "Valor a Deduzir"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.SystemColors.Control
        Me.Label12.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(232, 187)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(29, 13)
        Me.Label12.TabIndex = 24
        Me.Label12.Text = "Teto"
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.cmdPlist)
        Me.Frame1.Controls.Add(Me.txDenom)
        Me.Frame1.Controls.Add(Me.txCodTab)
        Me.Frame1.Controls.Add(Me.cmdBusca)
        Me.Frame1.Controls.Add(Me.optModo_001)
        Me.Frame1.Controls.Add(Me.optModo_000)
        Me.Frame1.Controls.Add(Me.txeDtIni)
        Me.Frame1.Controls.Add(Me.txedtFim)
        Me.Frame1.Controls.Add(Me.Label2)
        Me.Frame1.Controls.Add(Me.Label1)
        Me.Frame1.Controls.Add(Me.Label3)
        Me.Frame1.Controls.Add(Me.Label4)
        Me.Frame1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(8, 88)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Size = New System.Drawing.Size(469, 81)
        Me.Frame1.TabIndex = 12
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "Identificação"
        '
        'cmdPlist
        '
        Me.cmdPlist.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPlist.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPlist.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPlist.Location = New System.Drawing.Point(148, 31)
        Me.cmdPlist.Name = "cmdPlist"
        Me.cmdPlist.Picture = CType(resources.GetObject("cmdPlist.Picture"), System.Drawing.Image)
        Me.cmdPlist.Size = New System.Drawing.Size(24, 22)
        Me.cmdPlist.TabIndex = 31
        Me.cmdPlist.Text = "..."
        Me.cmdPlist.UseVisualStyleBackColor = False
        '
        'txDenom
        '
        Me.txDenom.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txDenom.Location = New System.Drawing.Point(68, 56)
        Me.txDenom.MaxLength = 30
        Me.txDenom.Name = "txDenom"
        Me.txDenom.Size = New System.Drawing.Size(305, 20)
        Me.txDenom.TabIndex = 0
        '
        'txCodTab
        '
        Me.txCodTab.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txCodTab.Location = New System.Drawing.Point(68, 32)
        Me.txCodTab.MaxLength = 8
        Me.txCodTab.Name = "txCodTab"
        Me.txCodTab.Size = New System.Drawing.Size(77, 20)
        Me.txCodTab.TabIndex = 16
        '
        'cmdBusca
        '
        Me.cmdBusca.BackColor = System.Drawing.SystemColors.Control
        Me.cmdBusca.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdBusca.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdBusca.Location = New System.Drawing.Point(387, 32)
        Me.cmdBusca.Name = "cmdBusca"
        Me.cmdBusca.Size = New System.Drawing.Size(75, 22)
        Me.cmdBusca.TabIndex = 15
        Me.cmdBusca.Text = "&Busca"
        Me.cmdBusca.UseVisualStyleBackColor = False
        '
        'optModo_001
        '
        Me.optModo_001.BackColor = System.Drawing.SystemColors.Control
        Me.optModo_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optModo_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optModo_001.Location = New System.Drawing.Point(8, 35)
        Me.optModo_001.Name = "optModo_001"
        Me.optModo_001.Size = New System.Drawing.Size(57, 16)
        Me.optModo_001.TabIndex = 14
        Me.optModo_001.TabStop = True
        Me.optModo_001.Text = "Local"
        Me.optModo_001.UseVisualStyleBackColor = False
        '
        'optModo_000
        '
        Me.optModo_000.BackColor = System.Drawing.SystemColors.Control
        Me.optModo_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optModo_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optModo_000.Location = New System.Drawing.Point(8, 16)
        Me.optModo_000.Name = "optModo_000"
        Me.optModo_000.Size = New System.Drawing.Size(58, 16)
        Me.optModo_000.TabIndex = 13
        Me.optModo_000.TabStop = True
        Me.optModo_000.Text = "Global"
        Me.optModo_000.UseVisualStyleBackColor = False
        '
        'txeDtIni
        '
        Me.txeDtIni.AllowPromptAsInput = False
        Me.txeDtIni.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskExcludeLiterals
        Me.txeDtIni.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txeDtIni.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txeDtIni.HidePromptOnLeave = True
        Me.txeDtIni.Location = New System.Drawing.Point(180, 32)
        Me.txeDtIni.Name = "txeDtIni"
        Me.txeDtIni.ResetOnPrompt = False
        Me.txeDtIni.ResetOnSpace = False
        Me.txeDtIni.Size = New System.Drawing.Size(82, 20)
        Me.txeDtIni.TabIndex = 20
        Me.txeDtIni.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        '
        'txedtFim
        '
        Me.txedtFim.AllowPromptAsInput = False
        Me.txedtFim.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskExcludeLiterals
        Me.txedtFim.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txedtFim.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txedtFim.HidePromptOnLeave = True
        Me.txedtFim.Location = New System.Drawing.Point(292, 32)
        Me.txedtFim.Name = "txedtFim"
        Me.txedtFim.ResetOnPrompt = False
        Me.txedtFim.ResetOnSpace = False
        Me.txedtFim.Size = New System.Drawing.Size(82, 20)
        Me.txedtFim.TabIndex = 21
        Me.txedtFim.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(30, 59)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(35, 13)
        Me.Label2.TabIndex = 22
        Me.Label2.Text = "Nome"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(65, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(40, 13)
        Me.Label1.TabIndex = 19
        Me.Label1.Text = "Código"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(178, 16)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(78, 13)
        Me.Label3.TabIndex = 18
        Me.Label3.Text = "Início Vigência"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(289, 16)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(67, 13)
        Me.Label4.TabIndex = 17
        Me.Label4.Text = "Fim Vigência"
        '
        'cmdExcTab
        '
        Me.cmdExcTab.BackColor = System.Drawing.SystemColors.Control
        Me.cmdExcTab.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdExcTab.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdExcTab.Location = New System.Drawing.Point(372, 424)
        Me.cmdExcTab.Name = "cmdExcTab"
        Me.cmdExcTab.Size = New System.Drawing.Size(105, 22)
        Me.cmdExcTab.TabIndex = 11
        Me.cmdExcTab.Text = "E&xclui Tabela"
        Me.cmdExcTab.UseVisualStyleBackColor = False
        '
        'CRTBAR1
        '
        Me.CRTBAR1.Align = VBLibrary.VBRUN.AlignConstants.vbAlignTop
        Me.CRTBAR1.BackColor = System.Drawing.SystemColors.Control
        Me.CRTBAR1.Dock = System.Windows.Forms.DockStyle.Top
        Me.CRTBAR1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CRTBAR1.Location = New System.Drawing.Point(0, 49)
        Me.CRTBAR1.Name = "CRTBAR1"
        Me.CRTBAR1.Size = New System.Drawing.Size(486, 39)
        Me.CRTBAR1.TabIndex = 39
        '
        'f76TabFaixas
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BorderStyle = VBLibrary.VBRUN.FormBorderStyleConstants.vbFixedSingle
        Me.ClientSize = New System.Drawing.Size(486, 533)
        Me.Controls.Add(Me.CRTBAR1)
        Me.Controls.Add(Me.Picture1)
        Me.Controls.Add(Me.Frame2)
        Me.Controls.Add(Me.cmdRubricasFixas)
        Me.Controls.Add(Me.PL1)
        Me.Controls.Add(Me.frFaixas)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.cmdExcTab)
        Me.HelpContextID = 60106000
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(82, 65)
        Me.MaxButton = False
        Me.MDIChild = True
        Me.Name = "f76TabFaixas"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Cadastros"
        Me.Frame2.ResumeLayout(False)
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Picture1.ResumeLayout(False)
        Me.Picture1.PerformLayout()
        CType(Me.PL1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frFaixas.ResumeLayout(False)
        Me.frFaixas.PerformLayout()
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
	Public WithEvents Frame2 As VBLibrary.VB6Frame
	Public WithEvents Label15 As VBLibrary.VB6Label
	Public WithEvents cmdRubricasFixas As VBLibrary.VB6CommandButton
	Public WithEvents Picture1 As VBLibrary.VB6PictureBox
	Public WithEvents Label14 As VBLibrary.VB6Label
	Public WithEvents Label13 As VBLibrary.VB6Label
	Public WithEvents PL1 As CRPLst80.PL
	Public WithEvents frFaixas As VBLibrary.VB6Frame
	Public WithEvents txNomeFaixa As VBLibrary.VB6TextBox
	Public WithEvents cmdOper_002 As VBLibrary.VB6CommandButton
	Public WithEvents cmdOper_001 As VBLibrary.VB6CommandButton
	Public WithEvents txNrofx As VBLibrary.VB6TextBox
	Public WithEvents txlimSup As VBLibrary.VB6TextBox
	Public WithEvents txMult As VBLibrary.VB6TextBox
	Public WithEvents txDiv As VBLibrary.VB6TextBox
	Public WithEvents txAgreg As VBLibrary.VB6TextBox
	Public WithEvents txDed As VBLibrary.VB6TextBox
	Public WithEvents txTeto As VBLibrary.VB6TextBox
	Public WithEvents cmdOper_003 As VBLibrary.VB6CommandButton
	Public WithEvents cmdOper_004 As VBLibrary.VB6CommandButton
	Public WithEvents TWTbFx As VBLibrary.VB6TreeView
	Public WithEvents Label5 As VBLibrary.VB6Label
	Public WithEvents Label6 As VBLibrary.VB6Label
	Public WithEvents Label7 As VBLibrary.VB6Label
	Public WithEvents Label8 As VBLibrary.VB6Label
	Public WithEvents Label9 As VBLibrary.VB6Label
	Public WithEvents Label10 As VBLibrary.VB6Label
	Public WithEvents Label11 As VBLibrary.VB6Label
	Public WithEvents Label12 As VBLibrary.VB6Label
	Public WithEvents Frame1 As VBLibrary.VB6Frame
	Public WithEvents cmdPlist As VBLibrary.VB6CommandButton
	Public WithEvents txDenom As VBLibrary.VB6TextBox
	Public WithEvents txCodTab As VBLibrary.VB6TextBox
	Public WithEvents cmdBusca As VBLibrary.VB6CommandButton
	Public WithEvents optModo_001 As VBLibrary.VB6OptionButton
	Public WithEvents optModo_000 As VBLibrary.VB6OptionButton
	Public WithEvents txeDtIni As VBLibrary.VB6MaskEdBox
	Public WithEvents txedtFim As VBLibrary.VB6MaskEdBox
	Public WithEvents Label2 As VBLibrary.VB6Label
	Public WithEvents Label1 As VBLibrary.VB6Label
	Public WithEvents Label3 As VBLibrary.VB6Label
	Public WithEvents Label4 As VBLibrary.VB6Label
	Public WithEvents cmdExcTab As VBLibrary.VB6CommandButton
	Public WithEvents CRTBAR1 As CRToolBar80.CRTBAR
End Class
