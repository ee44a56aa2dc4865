<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f76RelRubFixColabImp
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Public chkOpcGera As VBLibrary.VB6ControlArray(Of VBLibrary.VB6CheckBox)

    Public optValor As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)

    Public cmdPLst As VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)

    Public chkOpcaoRel As VBLibrary.VB6ControlArray(Of VBLibrary.VB6CheckBox)

    Public optAbrangencia As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)

    Public OptOrdem As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)

    Public optQbr As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)

    Public optEmissao As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)

    Public WithEvents Frame8 As VBLibrary.VB6Frame

    Public WithEvents chkOpcGera_000 As VBLibrary.VB6CheckBox

    Public WithEvents chkOpcGera_001 As VBLibrary.VB6CheckBox

    Public WithEvents Frame3 As VBLibrary.VB6Frame

    Public WithEvents optValor_000 As VBLibrary.VB6OptionButton

    Public WithEvents optValor_001 As VBLibrary.VB6OptionButton

    Public WithEvents Frame1 As VBLibrary.VB6Frame

    Public WithEvents cmdPLst_000 As VBLibrary.VB6CommandButton

    Public WithEvents txtCodRubFix As VBLibrary.VB6TextBox

    Public WithEvents Label3 As VBLibrary.VB6Label

    Public WithEvents fraOpcaoGeracaoRel As VBLibrary.VB6Frame

    Public WithEvents chkOpcaoRel_001 As VBLibrary.VB6CheckBox

    Public WithEvents chkOpcaoRel_000 As VBLibrary.VB6CheckBox

    Public WithEvents Frame7 As VBLibrary.VB6Frame

    Public WithEvents optAbrangencia_000 As VBLibrary.VB6OptionButton

    Public WithEvents optAbrangencia_001 As VBLibrary.VB6OptionButton

    Public WithEvents Picture1 As VBLibrary.VB6PictureBox

    Public WithEvents Label2 As VBLibrary.VB6Label

    Public WithEvents Label1 As VBLibrary.VB6Label

    Public WithEvents Frame5 As VBLibrary.VB6Frame

    Public WithEvents OptOrdem_001 As VBLibrary.VB6OptionButton

    Public WithEvents OptOrdem_000 As VBLibrary.VB6OptionButton

    Public WithEvents Frame4 As VBLibrary.VB6Frame

    Public WithEvents optQbr_000 As VBLibrary.VB6OptionButton

    Public WithEvents optQbr_002 As VBLibrary.VB6OptionButton

    Public WithEvents optQbr_001 As VBLibrary.VB6OptionButton

    Public WithEvents Frame2 As VBLibrary.VB6Frame

    Public WithEvents cmdPLst_001 As VBLibrary.VB6CommandButton

    Public WithEvents optEmissao_000 As VBLibrary.VB6OptionButton

    Public WithEvents optEmissao_001 As VBLibrary.VB6OptionButton

    Public WithEvents cbFilial As VBLibrary.VB6ComboBox

    Public WithEvents optEmissao_002 As VBLibrary.VB6OptionButton

    Public WithEvents txNomeLotacao As VBLibrary.VB6TextBox

    Public WithEvents PL1 As CRPLst80.PL

    Public WithEvents CRTBAR1 As CRToolBar80.CRTBAR

    Public WithEvents Label10 As VBLibrary.VB6Label

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f76RelRubFixColabImp))
        Me.Frame8 = New VBLibrary.VB6Frame()
        Me.chkOpcGera_000 = New VBLibrary.VB6CheckBox()
        Me.chkOpcGera_001 = New VBLibrary.VB6CheckBox()
        Me.Frame3 = New VBLibrary.VB6Frame()
        Me.optValor_000 = New VBLibrary.VB6OptionButton()
        Me.optValor_001 = New VBLibrary.VB6OptionButton()
        Me.Frame1 = New VBLibrary.VB6Frame()
        Me.cmdPLst_000 = New VBLibrary.VB6CommandButton()
        Me.txtCodRubFix = New VBLibrary.VB6TextBox()
        Me.Label3 = New VBLibrary.VB6Label()
        Me.fraOpcaoGeracaoRel = New VBLibrary.VB6Frame()
        Me.chkOpcaoRel_001 = New VBLibrary.VB6CheckBox()
        Me.chkOpcaoRel_000 = New VBLibrary.VB6CheckBox()
        Me.Frame7 = New VBLibrary.VB6Frame()
        Me.optAbrangencia_000 = New VBLibrary.VB6OptionButton()
        Me.optAbrangencia_001 = New VBLibrary.VB6OptionButton()
        Me.Picture1 = New VBLibrary.VB6PictureBox()
        Me.Label1 = New VBLibrary.VB6Label()
        Me.Label2 = New VBLibrary.VB6Label()
        Me.Frame5 = New VBLibrary.VB6Frame()
        Me.OptOrdem_001 = New VBLibrary.VB6OptionButton()
        Me.OptOrdem_000 = New VBLibrary.VB6OptionButton()
        Me.Frame4 = New VBLibrary.VB6Frame()
        Me.optQbr_000 = New VBLibrary.VB6OptionButton()
        Me.optQbr_002 = New VBLibrary.VB6OptionButton()
        Me.optQbr_001 = New VBLibrary.VB6OptionButton()
        Me.Frame2 = New VBLibrary.VB6Frame()
        Me.cmdPLst_001 = New VBLibrary.VB6CommandButton()
        Me.optEmissao_000 = New VBLibrary.VB6OptionButton()
        Me.optEmissao_001 = New VBLibrary.VB6OptionButton()
        Me.cbFilial = New VBLibrary.VB6ComboBox()
        Me.optEmissao_002 = New VBLibrary.VB6OptionButton()
        Me.txNomeLotacao = New VBLibrary.VB6TextBox()
        Me.PL1 = New CRPLst80.PL()
        Me.CRTBAR1 = New CRToolBar80.CRTBAR()
        Me.Label10 = New VBLibrary.VB6Label()
        Me.Frame8.SuspendLayout()
        Me.Frame3.SuspendLayout()
        Me.Frame1.SuspendLayout()
        Me.fraOpcaoGeracaoRel.SuspendLayout()
        Me.Frame7.SuspendLayout()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Picture1.SuspendLayout()
        Me.Frame5.SuspendLayout()
        Me.Frame4.SuspendLayout()
        Me.Frame2.SuspendLayout()
        CType(Me.PL1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Frame8
        '
        Me.Frame8.BackColor = System.Drawing.SystemColors.Control
        Me.Frame8.Controls.Add(Me.chkOpcGera_000)
        Me.Frame8.Controls.Add(Me.chkOpcGera_001)
        Me.Frame8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame8.Location = New System.Drawing.Point(4, 148)
        Me.Frame8.Name = "Frame8"
        Me.Frame8.Size = New System.Drawing.Size(273, 63)
        Me.Frame8.TabIndex = 32
        Me.Frame8.TabStop = False
        Me.Frame8.Text = "Opções de Filtro"
        '
        'chkOpcGera_000
        '
        Me.chkOpcGera_000.BackColor = System.Drawing.SystemColors.Control
        Me.chkOpcGera_000.Checked = True
        Me.chkOpcGera_000.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkOpcGera_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkOpcGera_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkOpcGera_000.Location = New System.Drawing.Point(12, 20)
        Me.chkOpcGera_000.Name = "chkOpcGera_000"
        Me.chkOpcGera_000.Size = New System.Drawing.Size(224, 17)
        Me.chkOpcGera_000.TabIndex = 34
        Me.chkOpcGera_000.Text = "Não imprimir Demitidos"
        Me.chkOpcGera_000.UseVisualStyleBackColor = False
        '
        'chkOpcGera_001
        '
        Me.chkOpcGera_001.BackColor = System.Drawing.SystemColors.Control
        Me.chkOpcGera_001.Checked = True
        Me.chkOpcGera_001.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkOpcGera_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkOpcGera_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkOpcGera_001.Location = New System.Drawing.Point(12, 40)
        Me.chkOpcGera_001.Name = "chkOpcGera_001"
        Me.chkOpcGera_001.Size = New System.Drawing.Size(231, 17)
        Me.chkOpcGera_001.TabIndex = 33
        Me.chkOpcGera_001.Text = "Imprimir Rubricas Pendentes"
        Me.ToolTip1.SetToolTip(Me.chkOpcGera_001, "Rubricas Pendentes (Número de vezes a Processar <> Número de vezes Processadas)")
        Me.chkOpcGera_001.UseVisualStyleBackColor = False
        '
        'Frame3
        '
        Me.Frame3.BackColor = System.Drawing.SystemColors.Control
        Me.Frame3.Controls.Add(Me.optValor_000)
        Me.Frame3.Controls.Add(Me.optValor_001)
        Me.Frame3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame3.Location = New System.Drawing.Point(282, 148)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.Size = New System.Drawing.Size(143, 63)
        Me.Frame3.TabIndex = 29
        Me.Frame3.TabStop = False
        Me.Frame3.Text = "Metologia de Cálculo"
        '
        'optValor_000
        '
        Me.optValor_000.BackColor = System.Drawing.SystemColors.Control
        Me.optValor_000.Checked = True
        Me.optValor_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optValor_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optValor_000.Location = New System.Drawing.Point(7, 20)
        Me.optValor_000.Name = "optValor_000"
        Me.optValor_000.Size = New System.Drawing.Size(127, 17)
        Me.optValor_000.TabIndex = 31
        Me.optValor_000.TabStop = True
        Me.optValor_000.Text = "Valor por Parcela"
        Me.optValor_000.UseVisualStyleBackColor = False
        '
        'optValor_001
        '
        Me.optValor_001.BackColor = System.Drawing.SystemColors.Control
        Me.optValor_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optValor_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optValor_001.Location = New System.Drawing.Point(7, 40)
        Me.optValor_001.Name = "optValor_001"
        Me.optValor_001.Size = New System.Drawing.Size(129, 17)
        Me.optValor_001.TabIndex = 30
        Me.optValor_001.TabStop = True
        Me.optValor_001.Text = "Valor por Total"
        Me.optValor_001.UseVisualStyleBackColor = False
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.cmdPLst_000)
        Me.Frame1.Controls.Add(Me.txtCodRubFix)
        Me.Frame1.Controls.Add(Me.Label3)
        Me.Frame1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(4, 92)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Size = New System.Drawing.Size(421, 49)
        Me.Frame1.TabIndex = 0
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "Selecione uma Rubrica Fixa"
        '
        'cmdPLst_000
        '
        Me.cmdPLst_000.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPLst_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPLst_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPLst_000.Location = New System.Drawing.Point(64, 19)
        Me.cmdPLst_000.Name = "cmdPLst_000"
        Me.cmdPLst_000.Picture = CType(resources.GetObject("cmdPLst_000.Picture"), System.Drawing.Image)
        Me.cmdPLst_000.Size = New System.Drawing.Size(24, 22)
        Me.cmdPLst_000.TabIndex = 2
        Me.cmdPLst_000.Text = "..."
        Me.cmdPLst_000.UseVisualStyleBackColor = False
        '
        'txtCodRubFix
        '
        Me.txtCodRubFix.Enabled = False
        Me.txtCodRubFix.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodRubFix.Location = New System.Drawing.Point(12, 20)
        Me.txtCodRubFix.Name = "txtCodRubFix"
        Me.txtCodRubFix.ReadOnly = True
        Me.txtCodRubFix.Size = New System.Drawing.Size(48, 20)
        Me.txtCodRubFix.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label3.Location = New System.Drawing.Point(92, 24)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(320, 13)
        Me.Label3.TabIndex = 27
        Me.Label3.Text = "Label3"
        '
        'fraOpcaoGeracaoRel
        '
        Me.fraOpcaoGeracaoRel.BackColor = System.Drawing.SystemColors.Control
        Me.fraOpcaoGeracaoRel.Controls.Add(Me.chkOpcaoRel_001)
        Me.fraOpcaoGeracaoRel.Controls.Add(Me.chkOpcaoRel_000)
        Me.fraOpcaoGeracaoRel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraOpcaoGeracaoRel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraOpcaoGeracaoRel.Location = New System.Drawing.Point(282, 264)
        Me.fraOpcaoGeracaoRel.Name = "fraOpcaoGeracaoRel"
        Me.fraOpcaoGeracaoRel.Size = New System.Drawing.Size(143, 63)
        Me.fraOpcaoGeracaoRel.TabIndex = 17
        Me.fraOpcaoGeracaoRel.TabStop = False
        Me.fraOpcaoGeracaoRel.Text = "Opções do Relatório"
        '
        'chkOpcaoRel_001
        '
        Me.chkOpcaoRel_001.BackColor = System.Drawing.SystemColors.Control
        Me.chkOpcaoRel_001.Enabled = False
        Me.chkOpcaoRel_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkOpcaoRel_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkOpcaoRel_001.Location = New System.Drawing.Point(5, 40)
        Me.chkOpcaoRel_001.Name = "chkOpcaoRel_001"
        Me.chkOpcaoRel_001.Size = New System.Drawing.Size(135, 17)
        Me.chkOpcaoRel_001.TabIndex = 19
        Me.chkOpcaoRel_001.Text = "Nova Pág. p/ Lotação"
        Me.chkOpcaoRel_001.UseVisualStyleBackColor = False
        '
        'chkOpcaoRel_000
        '
        Me.chkOpcaoRel_000.BackColor = System.Drawing.SystemColors.Control
        Me.chkOpcaoRel_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkOpcaoRel_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkOpcaoRel_000.Location = New System.Drawing.Point(5, 20)
        Me.chkOpcaoRel_000.Name = "chkOpcaoRel_000"
        Me.chkOpcaoRel_000.Size = New System.Drawing.Size(128, 17)
        Me.chkOpcaoRel_000.TabIndex = 18
        Me.chkOpcaoRel_000.Text = "Exporta para Arquivo"
        Me.chkOpcaoRel_000.UseVisualStyleBackColor = False
        '
        'Frame7
        '
        Me.Frame7.BackColor = System.Drawing.SystemColors.Control
        Me.Frame7.Controls.Add(Me.optAbrangencia_000)
        Me.Frame7.Controls.Add(Me.optAbrangencia_001)
        Me.Frame7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame7.Location = New System.Drawing.Point(282, 216)
        Me.Frame7.Name = "Frame7"
        Me.Frame7.Size = New System.Drawing.Size(143, 41)
        Me.Frame7.TabIndex = 3
        Me.Frame7.TabStop = False
        Me.Frame7.Text = "Opções de Abrangência"
        '
        'optAbrangencia_000
        '
        Me.optAbrangencia_000.BackColor = System.Drawing.SystemColors.Control
        Me.optAbrangencia_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optAbrangencia_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optAbrangencia_000.Location = New System.Drawing.Point(7, 19)
        Me.optAbrangencia_000.Name = "optAbrangencia_000"
        Me.optAbrangencia_000.Size = New System.Drawing.Size(62, 16)
        Me.optAbrangencia_000.TabIndex = 4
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
        Me.optAbrangencia_001.Location = New System.Drawing.Point(70, 19)
        Me.optAbrangencia_001.Name = "optAbrangencia_001"
        Me.optAbrangencia_001.Size = New System.Drawing.Size(69, 16)
        Me.optAbrangencia_001.TabIndex = 5
        Me.optAbrangencia_001.TabStop = True
        Me.optAbrangencia_001.Text = "Empresa"
        Me.optAbrangencia_001.UseVisualStyleBackColor = False
        '
        'Picture1
        '
        Me.Picture1.BackColor = System.Drawing.SystemColors.Window
        Me.Picture1.BorderStyle = VBLibrary.VB6BorderStyleConstants.vbFixedSingle
        Me.Picture1.Controls.Add(Me.Label1)
        Me.Picture1.Controls.Add(Me.Label2)
        Me.Picture1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Picture1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Picture1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Picture1.Location = New System.Drawing.Point(0, 0)
        Me.Picture1.Name = "Picture1"
        Me.Picture1.Size = New System.Drawing.Size(432, 49)
        Me.Picture1.TabIndex = 23
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(12, 4)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(172, 13)
        Me.Label1.TabIndex = 24
        Me.Label1.Text = "Rubrica Fixa por Colaborador"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(36, 24)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(215, 13)
        Me.Label2.TabIndex = 25
        Me.Label2.Text = "Relação de Rubricas Fixas por Colaborador."
        '
        'Frame5
        '
        Me.Frame5.BackColor = System.Drawing.SystemColors.Control
        Me.Frame5.Controls.Add(Me.OptOrdem_001)
        Me.Frame5.Controls.Add(Me.OptOrdem_000)
        Me.Frame5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame5.Location = New System.Drawing.Point(282, 334)
        Me.Frame5.Name = "Frame5"
        Me.Frame5.Size = New System.Drawing.Size(143, 63)
        Me.Frame5.TabIndex = 20
        Me.Frame5.TabStop = False
        Me.Frame5.Text = "Ordem de Emissão"
        '
        'OptOrdem_001
        '
        Me.OptOrdem_001.BackColor = System.Drawing.SystemColors.Control
        Me.OptOrdem_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OptOrdem_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OptOrdem_001.Location = New System.Drawing.Point(7, 40)
        Me.OptOrdem_001.Name = "OptOrdem_001"
        Me.OptOrdem_001.Size = New System.Drawing.Size(117, 17)
        Me.OptOrdem_001.TabIndex = 22
        Me.OptOrdem_001.TabStop = True
        Me.OptOrdem_001.Text = "Numérica"
        Me.OptOrdem_001.UseVisualStyleBackColor = False
        '
        'OptOrdem_000
        '
        Me.OptOrdem_000.BackColor = System.Drawing.SystemColors.Control
        Me.OptOrdem_000.Checked = True
        Me.OptOrdem_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OptOrdem_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OptOrdem_000.Location = New System.Drawing.Point(7, 20)
        Me.OptOrdem_000.Name = "OptOrdem_000"
        Me.OptOrdem_000.Size = New System.Drawing.Size(117, 17)
        Me.OptOrdem_000.TabIndex = 21
        Me.OptOrdem_000.TabStop = True
        Me.OptOrdem_000.Text = "Alfabética"
        Me.OptOrdem_000.UseVisualStyleBackColor = False
        '
        'Frame4
        '
        Me.Frame4.BackColor = System.Drawing.SystemColors.Control
        Me.Frame4.Controls.Add(Me.optQbr_000)
        Me.Frame4.Controls.Add(Me.optQbr_002)
        Me.Frame4.Controls.Add(Me.optQbr_001)
        Me.Frame4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame4.Location = New System.Drawing.Point(4, 356)
        Me.Frame4.Name = "Frame4"
        Me.Frame4.Size = New System.Drawing.Size(273, 41)
        Me.Frame4.TabIndex = 13
        Me.Frame4.TabStop = False
        Me.Frame4.Text = "Opções de Quebra"
        '
        'optQbr_000
        '
        Me.optQbr_000.BackColor = System.Drawing.SystemColors.Control
        Me.optQbr_000.Checked = True
        Me.optQbr_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optQbr_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optQbr_000.Location = New System.Drawing.Point(12, 18)
        Me.optQbr_000.Name = "optQbr_000"
        Me.optQbr_000.Size = New System.Drawing.Size(77, 17)
        Me.optQbr_000.TabIndex = 14
        Me.optQbr_000.TabStop = True
        Me.optQbr_000.Text = "Empresa"
        Me.optQbr_000.UseVisualStyleBackColor = False
        '
        'optQbr_002
        '
        Me.optQbr_002.BackColor = System.Drawing.SystemColors.Control
        Me.optQbr_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optQbr_002.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optQbr_002.Location = New System.Drawing.Point(199, 18)
        Me.optQbr_002.Name = "optQbr_002"
        Me.optQbr_002.Size = New System.Drawing.Size(69, 17)
        Me.optQbr_002.TabIndex = 16
        Me.optQbr_002.TabStop = True
        Me.optQbr_002.Text = "Lotação"
        Me.optQbr_002.UseVisualStyleBackColor = False
        '
        'optQbr_001
        '
        Me.optQbr_001.BackColor = System.Drawing.SystemColors.Control
        Me.optQbr_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optQbr_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optQbr_001.Location = New System.Drawing.Point(118, 18)
        Me.optQbr_001.Name = "optQbr_001"
        Me.optQbr_001.Size = New System.Drawing.Size(62, 17)
        Me.optQbr_001.TabIndex = 15
        Me.optQbr_001.TabStop = True
        Me.optQbr_001.Text = "Filial"
        Me.optQbr_001.UseVisualStyleBackColor = False
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me.cmdPLst_001)
        Me.Frame2.Controls.Add(Me.optEmissao_000)
        Me.Frame2.Controls.Add(Me.optEmissao_001)
        Me.Frame2.Controls.Add(Me.cbFilial)
        Me.Frame2.Controls.Add(Me.optEmissao_002)
        Me.Frame2.Controls.Add(Me.txNomeLotacao)
        Me.Frame2.Controls.Add(Me.PL1)
        Me.Frame2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(4, 216)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Size = New System.Drawing.Size(273, 133)
        Me.Frame2.TabIndex = 6
        Me.Frame2.TabStop = False
        Me.Frame2.Text = "Opções de Emissão"
        '
        'cmdPLst_001
        '
        Me.cmdPLst_001.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPLst_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPLst_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPLst_001.Location = New System.Drawing.Point(244, 99)
        Me.cmdPLst_001.Name = "cmdPLst_001"
        Me.cmdPLst_001.Picture = CType(resources.GetObject("cmdPLst_001.Picture"), System.Drawing.Image)
        Me.cmdPLst_001.Size = New System.Drawing.Size(24, 22)
        Me.cmdPLst_001.TabIndex = 12
        Me.cmdPLst_001.Text = "..."
        Me.cmdPLst_001.UseVisualStyleBackColor = False
        '
        'optEmissao_000
        '
        Me.optEmissao_000.BackColor = System.Drawing.SystemColors.Control
        Me.optEmissao_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optEmissao_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optEmissao_000.Location = New System.Drawing.Point(12, 18)
        Me.optEmissao_000.Name = "optEmissao_000"
        Me.optEmissao_000.Size = New System.Drawing.Size(95, 17)
        Me.optEmissao_000.TabIndex = 7
        Me.optEmissao_000.TabStop = True
        Me.optEmissao_000.Text = "Empresa"
        Me.optEmissao_000.UseVisualStyleBackColor = False
        '
        'optEmissao_001
        '
        Me.optEmissao_001.BackColor = System.Drawing.SystemColors.Control
        Me.optEmissao_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optEmissao_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optEmissao_001.Location = New System.Drawing.Point(12, 38)
        Me.optEmissao_001.Name = "optEmissao_001"
        Me.optEmissao_001.Size = New System.Drawing.Size(125, 17)
        Me.optEmissao_001.TabIndex = 8
        Me.optEmissao_001.TabStop = True
        Me.optEmissao_001.Text = "Filial Específica"
        Me.optEmissao_001.UseVisualStyleBackColor = False
        '
        'cbFilial
        '
        Me.cbFilial.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbFilial.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbFilial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbFilial.Location = New System.Drawing.Point(28, 58)
        Me.cbFilial.Name = "cbFilial"
        Me.cbFilial.Size = New System.Drawing.Size(237, 21)
        Me.cbFilial.Style = VBLibrary.VBRUN.ComboBoxConstants.vbComboDropdownList
        Me.cbFilial.TabIndex = 9
        '
        'optEmissao_002
        '
        Me.optEmissao_002.BackColor = System.Drawing.SystemColors.Control
        Me.optEmissao_002.Enabled = False
        Me.optEmissao_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optEmissao_002.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optEmissao_002.Location = New System.Drawing.Point(12, 80)
        Me.optEmissao_002.Name = "optEmissao_002"
        Me.optEmissao_002.Size = New System.Drawing.Size(163, 17)
        Me.optEmissao_002.TabIndex = 10
        Me.optEmissao_002.TabStop = True
        Me.optEmissao_002.Text = "Lotação Específica"
        Me.optEmissao_002.UseVisualStyleBackColor = False
        '
        'txNomeLotacao
        '
        Me.txNomeLotacao.Enabled = False
        Me.txNomeLotacao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txNomeLotacao.Location = New System.Drawing.Point(28, 100)
        Me.txNomeLotacao.Name = "txNomeLotacao"
        Me.txNomeLotacao.Size = New System.Drawing.Size(213, 20)
        Me.txNomeLotacao.TabIndex = 11
        '
        'PL1
        '
        Me.PL1.BackColor = System.Drawing.SystemColors.Control
        Me.PL1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PL1.InvisibleAtRuntime = True
        Me.PL1.KeyPreview = True
        Me.PL1.Location = New System.Drawing.Point(244, 12)
        Me.PL1.Name = "PL1"
        Me.PL1.Size = New System.Drawing.Size(22, 22)
        Me.PL1.TabIndex = 13
        '
        'CRTBAR1
        '
        Me.CRTBAR1.Align = VBLibrary.VBRUN.AlignConstants.vbAlignTop
        Me.CRTBAR1.BackColor = System.Drawing.SystemColors.Control
        Me.CRTBAR1.Dock = System.Windows.Forms.DockStyle.Top
        Me.CRTBAR1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CRTBAR1.Location = New System.Drawing.Point(0, 49)
        Me.CRTBAR1.Name = "CRTBAR1"
        Me.CRTBAR1.Size = New System.Drawing.Size(432, 39)
        Me.CRTBAR1.TabIndex = 26
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.SystemColors.Control
        Me.Label10.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Blue
        Me.Label10.Location = New System.Drawing.Point(4, 400)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(421, 38)
        Me.Label10.TabIndex = 28
        Me.Label10.Text = "A opção de exportação gera um arquivo texto com os campos separados por ponto e vírgula no diretório de trabalho apontado no módulo gerenciador do Mitadex."
        '
        'f76RelRubFixColabImp
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BorderStyle = VBLibrary.VBRUN.FormBorderStyleConstants.vbFixedSingle
        Me.ClientSize = New System.Drawing.Size(432, 442)
        Me.Controls.Add(Me.CRTBAR1)
        Me.Controls.Add(Me.Picture1)
        Me.Controls.Add(Me.Frame8)
        Me.Controls.Add(Me.Frame3)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.fraOpcaoGeracaoRel)
        Me.Controls.Add(Me.Frame7)
        Me.Controls.Add(Me.Frame5)
        Me.Controls.Add(Me.Frame4)
        Me.Controls.Add(Me.Frame2)
        Me.Controls.Add(Me.Label10)
        Me.HelpContextID = 60400000
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(32, 61)
        Me.MaxButton = False
        Me.MDIChild = True
        Me.MinButton = False
        Me.MinimizeBox = False
        Me.Name = "f76RelRubFixColabImp"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Imprime"
        Me.Frame8.ResumeLayout(False)
        Me.Frame3.ResumeLayout(False)
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        Me.fraOpcaoGeracaoRel.ResumeLayout(False)
        Me.Frame7.ResumeLayout(False)
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Picture1.ResumeLayout(False)
        Me.Picture1.PerformLayout()
        Me.Frame5.ResumeLayout(False)
        Me.Frame4.ResumeLayout(False)
        Me.Frame2.ResumeLayout(False)
        Me.Frame2.PerformLayout()
        CType(Me.PL1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
