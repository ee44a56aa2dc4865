<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f76RubricaCadastro
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> _
	Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponents()

	End Sub
	<System.Diagnostics.DebuggerNonUserCode()> _
	Protected Overrides Sub InitializeComponents()
		Me.ObjectIsInitializing = True
		InitializeComponent()
		optArgum = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {optArgum_000, optArgum_001})
		chkVisual = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6CheckBox)(New VBLibrary.VB6CheckBox() {chkVisual_001, chkVisual_000})
		Me.ObjectIsInitializing = False
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> _
	Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		Try
			If Disposing Then
				If Not components Is Nothing Then
					components.Dispose()
				End If
			End If
		Finally
			MyBase.Dispose(Disposing)
		End Try
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public optArgum As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
	Public chkVisual As VBLibrary.VB6ControlArray(Of VBLibrary.VB6CheckBox)
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()
		components = New System.ComponentModel.Container
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f76RubricaCadastro))
		Me.cmdMapaRegras = New VBLibrary.VB6CommandButton
		Me.Picture1 = New VBLibrary.VB6PictureBox
		Me.Label8 = New VBLibrary.VB6Label
		Me.Label9 = New VBLibrary.VB6Label
		Me.Frame1 = New VBLibrary.VB6Frame
		Me.txQuantas = New VBLibrary.VB6TextBox
		Me.txRubInicial = New VBLibrary.VB6TextBox
		Me.cmdBusca = New VBLibrary.VB6CommandButton
		Me.chkVisual_001 = New VBLibrary.VB6CheckBox
		Me.chkVisual_000 = New VBLibrary.VB6CheckBox
		Me.cbNatRub = New VBLibrary.VB6ComboBox
		Me.cbTpRub = New VBLibrary.VB6ComboBox
		Me.Label2 = New VBLibrary.VB6Label
		Me.Label1 = New VBLibrary.VB6Label
		Me.TWRub = New VBLibrary.VB6TreeView
		Me.CRTBAR1 = New CRToolBar80.CRTBAR
		Me.frBuscaNome = New VBLibrary.VB6Frame
		Me.cmdBuscaNome = New VBLibrary.VB6CommandButton
		Me.txArgumentoNome = New VBLibrary.VB6TextBox
		Me.optArgum_000 = New VBLibrary.VB6OptionButton
		Me.optArgum_001 = New VBLibrary.VB6OptionButton
		Me.Label5 = New VBLibrary.VB6Label
		CType(Me.Picture1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.Picture1.SuspendLayout()
		Me.Frame1.SuspendLayout()
		CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.frBuscaNome.SuspendLayout()
		Me.SuspendLayout()
		'
		'cmdMapaRegras
		'
		Me.cmdMapaRegras.BackColor = System.Drawing.SystemColors.Control
		Me.cmdMapaRegras.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdMapaRegras.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdMapaRegras.Location = New System.Drawing.Point(384, 299)
		Me.cmdMapaRegras.Name = "cmdMapaRegras"
		Me.cmdMapaRegras.Size = New System.Drawing.Size(137, 23)
		Me.cmdMapaRegras.TabIndex = 15
		Me.cmdMapaRegras.Text = "&Mapa de Regras"
		Me.cmdMapaRegras.UseVisualStyleBackColor = False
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
		Me.Picture1.Size = New System.Drawing.Size(623, 49)
		Me.Picture1.TabIndex = 12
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
		Me.Label8.Size = New System.Drawing.Size(57, 13)
		Me.Label8.TabIndex = 14
		Me.Label8.Text = "Rubricas"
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
		Me.Label9.Size = New System.Drawing.Size(196, 13)
		Me.Label9.TabIndex = 13
		Me.Label9.Text = "Cadastros geral de Rubricas do sistema."
		'
		'Frame1
		'
		Me.Frame1.BackColor = System.Drawing.SystemColors.Control
		Me.Frame1.Controls.Add(Me.txQuantas)
		Me.Frame1.Controls.Add(Me.txRubInicial)
		Me.Frame1.Controls.Add(Me.cmdBusca)
		Me.Frame1.Controls.Add(Me.chkVisual_001)
		Me.Frame1.Controls.Add(Me.chkVisual_000)
		Me.Frame1.Controls.Add(Me.cbNatRub)
		Me.Frame1.Controls.Add(Me.cbTpRub)
		Me.Frame1.Controls.Add(Me.Label2)
		Me.Frame1.Controls.Add(Me.Label1)
		Me.Frame1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame1.Location = New System.Drawing.Point(376, 91)
		Me.Frame1.Name = "Frame1"
		Me.Frame1.Size = New System.Drawing.Size(229, 194)
		Me.Frame1.TabIndex = 8
		Me.Frame1.TabStop = False
		Me.Frame1.Text = " Visualização"
		'
		'txQuantas
		'
		Me.txQuantas.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txQuantas.Location = New System.Drawing.Point(100, 135)
		Me.txQuantas.Name = "txQuantas"
		Me.txQuantas.Size = New System.Drawing.Size(109, 20)
		Me.txQuantas.TabIndex = 5
		'
		'txRubInicial
		'
		Me.txRubInicial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txRubInicial.Location = New System.Drawing.Point(88, 110)
		Me.txRubInicial.MaxLength = 4
		Me.txRubInicial.Name = "txRubInicial"
		Me.txRubInicial.Size = New System.Drawing.Size(121, 20)
		Me.txRubInicial.TabIndex = 4
		'
		'cmdBusca
		'
		Me.cmdBusca.BackColor = System.Drawing.SystemColors.Control
		Me.cmdBusca.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdBusca.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdBusca.Location = New System.Drawing.Point(99, 166)
		Me.cmdBusca.Name = "cmdBusca"
		Me.cmdBusca.Size = New System.Drawing.Size(110, 22)
		Me.cmdBusca.TabIndex = 6
		Me.cmdBusca.Text = "&Busca"
		Me.cmdBusca.UseVisualStyleBackColor = False
		'
		'chkVisual_001
		'
		Me.chkVisual_001.BackColor = System.Drawing.SystemColors.Control
		Me.chkVisual_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkVisual_001.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkVisual_001.Location = New System.Drawing.Point(8, 62)
		Me.chkVisual_001.Name = "chkVisual_001"
		Me.chkVisual_001.Size = New System.Drawing.Size(78, 16)
		Me.chkVisual_001.TabIndex = 2
		Me.chkVisual_001.Text = "Natureza"
		Me.chkVisual_001.UseVisualStyleBackColor = False
		'
		'chkVisual_000
		'
		Me.chkVisual_000.BackColor = System.Drawing.SystemColors.Control
		Me.chkVisual_000.Checked = True
		Me.chkVisual_000.CheckState = System.Windows.Forms.CheckState.Checked
		Me.chkVisual_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkVisual_000.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkVisual_000.Location = New System.Drawing.Point(8, 16)
		Me.chkVisual_000.Name = "chkVisual_000"
		Me.chkVisual_000.Size = New System.Drawing.Size(79, 16)
		Me.chkVisual_000.TabIndex = 0
		Me.chkVisual_000.Text = "Tipo"
		Me.chkVisual_000.UseVisualStyleBackColor = False
		'
		'cbNatRub
		'
		Me.cbNatRub.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cbNatRub.Location = New System.Drawing.Point(28, 80)
		Me.cbNatRub.Name = "cbNatRub"
		Me.cbNatRub.Size = New System.Drawing.Size(181, 21)
		Me.cbNatRub.TabIndex = 3
		'
		'cbTpRub
		'
		Me.cbTpRub.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cbTpRub.Location = New System.Drawing.Point(28, 34)
		Me.cbTpRub.Name = "cbTpRub"
		Me.cbTpRub.Size = New System.Drawing.Size(181, 21)
		Me.cbTpRub.TabIndex = 1
		'
		'Label2
		'
		Me.Label2.AutoSize = True
		Me.Label2.BackColor = System.Drawing.SystemColors.Control
		Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label2.Location = New System.Drawing.Point(44, 138)
		Me.Label2.Name = "Label2"
		Me.Label2.Size = New System.Drawing.Size(53, 13)
		Me.Label2.TabIndex = 10
		Me.Label2.Text = "Quantas?"
		'
		'Label1
		'
		Me.Label1.AutoSize = True
		Me.Label1.BackColor = System.Drawing.SystemColors.Control
		Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.Location = New System.Drawing.Point(11, 113)
		Me.Label1.Name = "Label1"
		Me.Label1.Size = New System.Drawing.Size(74, 13)
		Me.Label1.TabIndex = 9
		Me.Label1.Text = "Rubrica Inicial"
		'
		'TWRub
		'
		Me.TWRub.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.TWRub.Indent = 38
		Me.TWRub.LabelEdit = VBLibrary.MSComctlLib.LabelEditConstants.tvwAutomatic
		Me.TWRub.Location = New System.Drawing.Point(4, 96)
		Me.TWRub.Name = "TWRub"
		Me.TWRub.ShowRootLines = False
		Me.TWRub.Size = New System.Drawing.Size(361, 470)
		Me.TWRub.TabIndex = 7
		'
		'CRTBAR1
		'
		Me.CRTBAR1.Align = VBLibrary.VBRUN.AlignConstants.vbAlignTop
		Me.CRTBAR1.BackColor = System.Drawing.SystemColors.Control
		Me.CRTBAR1.Dock = System.Windows.Forms.DockStyle.Top
		Me.CRTBAR1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CRTBAR1.Location = New System.Drawing.Point(0, 49)
		Me.CRTBAR1.Name = "CRTBAR1"
		Me.CRTBAR1.Size = New System.Drawing.Size(623, 39)
		Me.CRTBAR1.TabIndex = 11
		'
		'frBuscaNome
		'
		Me.frBuscaNome.BackColor = System.Drawing.SystemColors.Control
		Me.frBuscaNome.Controls.Add(Me.cmdBuscaNome)
		Me.frBuscaNome.Controls.Add(Me.txArgumentoNome)
		Me.frBuscaNome.Controls.Add(Me.optArgum_000)
		Me.frBuscaNome.Controls.Add(Me.optArgum_001)
		Me.frBuscaNome.Controls.Add(Me.Label5)
		Me.frBuscaNome.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.frBuscaNome.ForeColor = System.Drawing.SystemColors.ControlText
		Me.frBuscaNome.Location = New System.Drawing.Point(376, 341)
		Me.frBuscaNome.Name = "frBuscaNome"
		Me.frBuscaNome.Size = New System.Drawing.Size(229, 109)
		Me.frBuscaNome.TabIndex = 17
		Me.frBuscaNome.TabStop = False
		Me.frBuscaNome.Text = "Busca por Nome"
		'
		'cmdBuscaNome
		'
		Me.cmdBuscaNome.BackColor = System.Drawing.SystemColors.Control
		Me.cmdBuscaNome.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdBuscaNome.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdBuscaNome.Location = New System.Drawing.Point(84, 82)
		Me.cmdBuscaNome.Name = "cmdBuscaNome"
		Me.cmdBuscaNome.Size = New System.Drawing.Size(125, 21)
		Me.cmdBuscaNome.TabIndex = 20
		Me.cmdBuscaNome.Text = "Busca"
		Me.cmdBuscaNome.UseVisualStyleBackColor = False
		'
		'txArgumentoNome
		'
		Me.txArgumentoNome.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txArgumentoNome.Location = New System.Drawing.Point(68, 56)
		Me.txArgumentoNome.MaxLength = 50
		Me.txArgumentoNome.Name = "txArgumentoNome"
		Me.txArgumentoNome.Size = New System.Drawing.Size(141, 20)
		Me.txArgumentoNome.TabIndex = 19
		'
		'optArgum_000
		'
		Me.optArgum_000.BackColor = System.Drawing.SystemColors.Control
		Me.optArgum_000.Checked = True
		Me.optArgum_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optArgum_000.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optArgum_000.Location = New System.Drawing.Point(12, 16)
		Me.optArgum_000.Name = "optArgum_000"
		Me.optArgum_000.Size = New System.Drawing.Size(183, 17)
		Me.optArgum_000.TabIndex = 18
		Me.optArgum_000.TabStop = True
		Me.optArgum_000.Text = "Iniciando pelo Argumento"
		Me.optArgum_000.UseVisualStyleBackColor = False
		'
		'optArgum_001
		'
		Me.optArgum_001.BackColor = System.Drawing.SystemColors.Control
		Me.optArgum_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optArgum_001.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optArgum_001.Location = New System.Drawing.Point(12, 36)
		Me.optArgum_001.Name = "optArgum_001"
		Me.optArgum_001.Size = New System.Drawing.Size(202, 17)
		Me.optArgum_001.TabIndex = 17
		Me.optArgum_001.TabStop = True
		Me.optArgum_001.Text = "Argumento em Qualquer Posição"
		Me.optArgum_001.UseVisualStyleBackColor = False
		'
		'Label5
		'
		Me.Label5.AutoSize = True
		Me.Label5.BackColor = System.Drawing.SystemColors.Control
		Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label5.Location = New System.Drawing.Point(12, 56)
		Me.Label5.Name = "Label5"
		Me.Label5.Size = New System.Drawing.Size(58, 13)
		Me.Label5.TabIndex = 21
		Me.Label5.Text = "Argumento"
		'
		'f76RubricaCadastro
		'
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
		Me.AutoSize = True
		Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
		Me.BorderStyle = VBLibrary.VBRUN.FormBorderStyleConstants.vbFixedSingle
		Me.ClientSize = New System.Drawing.Size(623, 574)
		Me.Controls.Add(Me.frBuscaNome)
		Me.Controls.Add(Me.CRTBAR1)
		Me.Controls.Add(Me.Picture1)
		Me.Controls.Add(Me.cmdMapaRegras)
		Me.Controls.Add(Me.Frame1)
		Me.Controls.Add(Me.TWRub)
		Me.HelpContextID = 60102000
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.Location = New System.Drawing.Point(-21, 169)
		Me.MDIChild = True
		Me.Name = "f76RubricaCadastro"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
		Me.Tag = "6102000"
		Me.Text = "Cadastros"
		CType(Me.Picture1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.Picture1.ResumeLayout(False)
		Me.Picture1.PerformLayout()
		Me.Frame1.ResumeLayout(False)
		Me.Frame1.PerformLayout()
		CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.frBuscaNome.ResumeLayout(False)
		Me.frBuscaNome.PerformLayout()
		Me.ResumeLayout(False)

    End Sub
    Public WithEvents cmdMapaRegras As VBLibrary.VB6CommandButton
    Public WithEvents Picture1 As VBLibrary.VB6PictureBox
    Public WithEvents Label8 As VBLibrary.VB6Label
    Public WithEvents Label9 As VBLibrary.VB6Label
    Public WithEvents Frame1 As VBLibrary.VB6Frame
    Public WithEvents txQuantas As VBLibrary.VB6TextBox
    Public WithEvents txRubInicial As VBLibrary.VB6TextBox
    Public WithEvents cmdBusca As VBLibrary.VB6CommandButton
    Public WithEvents chkVisual_001 As VBLibrary.VB6CheckBox
    Public WithEvents chkVisual_000 As VBLibrary.VB6CheckBox
    Public WithEvents cbNatRub As VBLibrary.VB6ComboBox
    Public WithEvents cbTpRub As VBLibrary.VB6ComboBox
    Public WithEvents Label2 As VBLibrary.VB6Label
    Public WithEvents Label1 As VBLibrary.VB6Label
    Public WithEvents TWRub As VBLibrary.VB6TreeView
    Public WithEvents CRTBAR1 As CRToolBar80.CRTBAR
    Public WithEvents frBuscaNome As VBLibrary.VB6Frame
    Public WithEvents cmdBuscaNome As VBLibrary.VB6CommandButton
    Public WithEvents txArgumentoNome As VBLibrary.VB6TextBox
    Public WithEvents optArgum_000 As VBLibrary.VB6OptionButton
    Public WithEvents optArgum_001 As VBLibrary.VB6OptionButton
    Public WithEvents Label5 As VBLibrary.VB6Label
#End Region
End Class
