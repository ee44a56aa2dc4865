<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class f76ExpProgFerias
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
    Public WithEvents Frame5 As VBLibrary.VB6Frame
    Public WithEvents mskCompetFinal As VBLibrary.VB6MaskEdBox
    Public WithEvents mskCompet As VBLibrary.VB6MaskEdBox
    Public WithEvents Label1 As VBLibrary.VB6Label
    Public WithEvents Label2 As VBLibrary.VB6Label
    Public WithEvents Picture1 As VBLibrary.VB6PictureBox
    Public WithEvents Label8 As VBLibrary.VB6Label
    Public WithEvents Label5 As VBLibrary.VB6Label
    Public WithEvents SSTab1 As VBLibrary.VB6SSTab
    Public WithEvents SSTab1_TabPage0 As System.Windows.Forms.TabPage
    Public WithEvents SSTab2 As VBLibrary.VB6SSTab
    Public WithEvents SSTab2_TabPage1 As System.Windows.Forms.TabPage
    Public WithEvents cmdDesmEmpTodos As VBLibrary.VB6CommandButton
    Public WithEvents cmdSelEmpTodos As VBLibrary.VB6CommandButton
    Public WithEvents lstEmpresa As VBLibrary.VB6CheckedListBox
    Public WithEvents SSTab1_TabPage1 As System.Windows.Forms.TabPage
    Public WithEvents SSTab1_TabPage2 As System.Windows.Forms.TabPage
    Public WithEvents cmdDesmFilTodos As VBLibrary.VB6CommandButton
    Public WithEvents cmdSelFilTodos As VBLibrary.VB6CommandButton
    Public WithEvents lstFilial As VBLibrary.VB6CheckedListBox
    Public WithEvents Label15 As VBLibrary.VB6Label
    Public WithEvents SSTab1_TabPage3 As System.Windows.Forms.TabPage
    Public WithEvents cmdDesmCrgTodos As VBLibrary.VB6CommandButton
    Public WithEvents cmdSelCrgTodos As VBLibrary.VB6CommandButton
    Public WithEvents lstCargo As VBLibrary.VB6CheckedListBox
    Public WithEvents LblCargos As VBLibrary.VB6Label
    Public WithEvents SSTab1_TabPage4 As System.Windows.Forms.TabPage
    Public WithEvents cmdDesmLotacTodos As VBLibrary.VB6CommandButton
    Public WithEvents cmdSelLotacTodos As VBLibrary.VB6CommandButton
    Public WithEvents lstLotac As VBLibrary.VB6CheckedListBox
    Public WithEvents LblLotacao As VBLibrary.VB6Label
    Public WithEvents SSTab1_TabPage5 As System.Windows.Forms.TabPage
    Public WithEvents lstTpPess As VBLibrary.VB6CheckedListBox
    Public WithEvents cmdDesmTpPess As VBLibrary.VB6CommandButton
    Public WithEvents cmdSelTpPess As VBLibrary.VB6CommandButton
    Public WithEvents cmdGerar_000 As VBLibrary.VB6CommandButton
    Public WithEvents CRTBAR1 As CRToolBar80.CRTBAR
    Public WithEvents VB6Label1 As VBLibrary.VB6Label
    Public WithEvents fraOrdemEmissao As VBLibrary.VB6Frame
    Public WithEvents optOrdem_001 As VBLibrary.VB6OptionButton
    Public WithEvents optOrdem_000 As VBLibrary.VB6OptionButton
    Public WithEvents VB6Frame1 As VBLibrary.VB6Frame
    Public WithEvents optRelat_000 As VBLibrary.VB6OptionButton
    Public WithEvents optRelat_001 As VBLibrary.VB6OptionButton
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f76ExpProgFerias))
        Me.Frame5 = New VBLibrary.VB6Frame()
        Me.mskCompetFinal = New VBLibrary.VB6MaskEdBox()
        Me.mskCompet = New VBLibrary.VB6MaskEdBox()
        Me.Label1 = New VBLibrary.VB6Label()
        Me.Label2 = New VBLibrary.VB6Label()
        Me.Picture1 = New VBLibrary.VB6PictureBox()
        Me.Label8 = New VBLibrary.VB6Label()
        Me.Label5 = New VBLibrary.VB6Label()
        Me.SSTab1 = New VBLibrary.VB6SSTab()
        Me.SSTab1_TabPage0 = New System.Windows.Forms.TabPage()
        Me.SSTab2 = New VBLibrary.VB6SSTab()
        Me.SSTab2_TabPage1 = New System.Windows.Forms.TabPage()
        Me.cmdDesmEmpTodos = New VBLibrary.VB6CommandButton()
        Me.cmdSelEmpTodos = New VBLibrary.VB6CommandButton()
        Me.lstEmpresa = New VBLibrary.VB6CheckedListBox()
        Me.SSTab1_TabPage1 = New System.Windows.Forms.TabPage()
        Me.SSTab1_TabPage2 = New System.Windows.Forms.TabPage()
        Me.cmdDesmFilTodos = New VBLibrary.VB6CommandButton()
        Me.cmdSelFilTodos = New VBLibrary.VB6CommandButton()
        Me.lstFilial = New VBLibrary.VB6CheckedListBox()
        Me.Label15 = New VBLibrary.VB6Label()
        Me.SSTab1_TabPage3 = New System.Windows.Forms.TabPage()
        Me.cmdDesmCrgTodos = New VBLibrary.VB6CommandButton()
        Me.cmdSelCrgTodos = New VBLibrary.VB6CommandButton()
        Me.lstCargo = New VBLibrary.VB6CheckedListBox()
        Me.LblCargos = New VBLibrary.VB6Label()
        Me.SSTab1_TabPage4 = New System.Windows.Forms.TabPage()
        Me.cmdDesmLotacTodos = New VBLibrary.VB6CommandButton()
        Me.cmdSelLotacTodos = New VBLibrary.VB6CommandButton()
        Me.lstLotac = New VBLibrary.VB6CheckedListBox()
        Me.LblLotacao = New VBLibrary.VB6Label()
        Me.SSTab1_TabPage5 = New System.Windows.Forms.TabPage()
        Me.VB6Label1 = New VBLibrary.VB6Label()
        Me.lstTpPess = New VBLibrary.VB6CheckedListBox()
        Me.cmdDesmTpPess = New VBLibrary.VB6CommandButton()
        Me.cmdSelTpPess = New VBLibrary.VB6CommandButton()
        Me.cmdGerar_000 = New VBLibrary.VB6CommandButton()
        Me.CRTBAR1 = New CRToolBar80.CRTBAR()
        Me.fraOrdemEmissao = New VBLibrary.VB6Frame()
        Me.optOrdem_001 = New VBLibrary.VB6OptionButton()
        Me.optOrdem_000 = New VBLibrary.VB6OptionButton()
        Me.VB6Frame1 = New VBLibrary.VB6Frame()
        Me.optRelat_000 = New VBLibrary.VB6OptionButton()
        Me.optRelat_001 = New VBLibrary.VB6OptionButton()
        Me.Frame5.SuspendLayout()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Picture1.SuspendLayout()
        CType(Me.SSTab1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SSTab1.SuspendLayout()
        Me.SSTab1_TabPage0.SuspendLayout()
        CType(Me.SSTab2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SSTab2.SuspendLayout()
        Me.SSTab2_TabPage1.SuspendLayout()
        Me.SSTab1_TabPage2.SuspendLayout()
        Me.SSTab1_TabPage3.SuspendLayout()
        Me.SSTab1_TabPage4.SuspendLayout()
        Me.SSTab1_TabPage5.SuspendLayout()
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraOrdemEmissao.SuspendLayout()
        Me.VB6Frame1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Frame5
        '
        Me.Frame5.BackColor = System.Drawing.SystemColors.Control
        Me.Frame5.Controls.Add(Me.mskCompetFinal)
        Me.Frame5.Controls.Add(Me.mskCompet)
        Me.Frame5.Controls.Add(Me.Label1)
        Me.Frame5.Controls.Add(Me.Label2)
        Me.Frame5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame5.Location = New System.Drawing.Point(8, 96)
        Me.Frame5.Name = "Frame5"
        Me.Frame5.Size = New System.Drawing.Size(205, 59)
        Me.Frame5.TabIndex = 9
        Me.Frame5.TabStop = False
        Me.Frame5.Text = "Competências"
        '
        'mskCompetFinal
        '
        Me.mskCompetFinal.AllowPromptAsInput = False
        Me.mskCompetFinal.AutoTab = True
        Me.mskCompetFinal.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskExcludeLiterals
        Me.mskCompetFinal.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.mskCompetFinal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mskCompetFinal.HidePromptOnLeave = True
        Me.mskCompetFinal.Location = New System.Drawing.Point(116, 32)
        Me.mskCompetFinal.Name = "mskCompetFinal"
        Me.mskCompetFinal.ResetOnPrompt = False
        Me.mskCompetFinal.ResetOnSpace = False
        Me.mskCompetFinal.Size = New System.Drawing.Size(70, 20)
        Me.mskCompetFinal.TabIndex = 1
        Me.mskCompetFinal.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        '
        'mskCompet
        '
        Me.mskCompet.AllowPromptAsInput = False
        Me.mskCompet.AutoTab = True
        Me.mskCompet.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskExcludeLiterals
        Me.mskCompet.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.mskCompet.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mskCompet.HidePromptOnLeave = True
        Me.mskCompet.Location = New System.Drawing.Point(16, 32)
        Me.mskCompet.Name = "mskCompet"
        Me.mskCompet.ResetOnPrompt = False
        Me.mskCompet.ResetOnSpace = False
        Me.mskCompet.Size = New System.Drawing.Size(70, 20)
        Me.mskCompet.TabIndex = 0
        Me.mskCompet.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(13, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(34, 13)
        Me.Label1.TabIndex = 11
        Me.Label1.Text = "Inicial"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(116, 15)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(29, 13)
        Me.Label2.TabIndex = 10
        Me.Label2.Text = "Final"
        '
        'Picture1
        '
        Me.Picture1.BackColor = System.Drawing.SystemColors.Window
        Me.Picture1.BorderStyle = VBLibrary.VB6BorderStyleConstants.FixedSingle
        Me.Picture1.Controls.Add(Me.Label8)
        Me.Picture1.Controls.Add(Me.Label5)
        Me.Picture1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Picture1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Picture1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Picture1.Location = New System.Drawing.Point(0, 0)
        Me.Picture1.Name = "Picture1"
        Me.Picture1.Size = New System.Drawing.Size(544, 56)
        Me.Picture1.TabIndex = 5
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
        Me.Label8.Size = New System.Drawing.Size(223, 13)
        Me.Label8.TabIndex = 7
        Me.Label8.Text = "Exportação da Programação de Férias"
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(40, 25)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(489, 16)
        Me.Label5.TabIndex = 6
        Me.Label5.Text = "Exporta a programação de férias para arquivo em formato texto utilizando uma séri" & _
            "e de filtros."
        '
        'SSTab1
        '
        Me.SSTab1.Controls.Add(Me.SSTab1_TabPage0)
        Me.SSTab1.Controls.Add(Me.SSTab1_TabPage1)
        Me.SSTab1.Controls.Add(Me.SSTab1_TabPage2)
        Me.SSTab1.Controls.Add(Me.SSTab1_TabPage3)
        Me.SSTab1.Controls.Add(Me.SSTab1_TabPage4)
        Me.SSTab1.Controls.Add(Me.SSTab1_TabPage5)
        Me.SSTab1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab1.ItemSize = New System.Drawing.Size(62, 20)
        Me.SSTab1.Location = New System.Drawing.Point(8, 166)
        Me.SSTab1.Multiline = True
        Me.SSTab1.Name = "SSTab1"
        Me.SSTab1.SelectedIndex = 0
        Me.SSTab1.ShowToolTips = True
        Me.SSTab1.Size = New System.Drawing.Size(521, 257)
        Me.SSTab1.SizeMode = System.Windows.Forms.TabSizeMode.FillToRight
        Me.SSTab1.Tab = 0
        Me.SSTab1.TabCaptionAlignment = System.Drawing.StringAlignment.Center
        Me.SSTab1.TabIndex = 4
        Me.SSTab1.TabMaxWidth = 0.0!
        '
        'SSTab1_TabPage0
        '
        Me.SSTab1_TabPage0.BackColor = System.Drawing.SystemColors.Control
        Me.SSTab1_TabPage0.Controls.Add(Me.SSTab2)
        Me.SSTab1_TabPage0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab1_TabPage0.Location = New System.Drawing.Point(4, 24)
        Me.SSTab1_TabPage0.Name = "SSTab1_TabPage0"
        Me.SSTab1_TabPage0.Size = New System.Drawing.Size(513, 229)
        Me.SSTab1_TabPage0.TabIndex = 0
        Me.SSTab1_TabPage0.Text = "Empresa"
        '
        'SSTab2
        '
        Me.SSTab2.Controls.Add(Me.SSTab2_TabPage1)
        Me.SSTab2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab2.ItemSize = New System.Drawing.Size(62, 20)
        Me.SSTab2.Location = New System.Drawing.Point(16, 9)
        Me.SSTab2.Multiline = True
        Me.SSTab2.Name = "SSTab2"
        Me.SSTab2.SelectedIndex = 0
        Me.SSTab2.ShowToolTips = True
        Me.SSTab2.Size = New System.Drawing.Size(473, 204)
        Me.SSTab2.SizeMode = System.Windows.Forms.TabSizeMode.FillToRight
        Me.SSTab2.Tab = 0
        Me.SSTab2.TabCaptionAlignment = System.Drawing.StringAlignment.Center
        Me.SSTab2.TabIndex = 69
        Me.SSTab2.TabMaxWidth = 0.0!
        '
        'SSTab2_TabPage1
        '
        Me.SSTab2_TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me.SSTab2_TabPage1.Controls.Add(Me.cmdDesmEmpTodos)
        Me.SSTab2_TabPage1.Controls.Add(Me.cmdSelEmpTodos)
        Me.SSTab2_TabPage1.Controls.Add(Me.lstEmpresa)
        Me.SSTab2_TabPage1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab2_TabPage1.Location = New System.Drawing.Point(4, 24)
        Me.SSTab2_TabPage1.Name = "SSTab2_TabPage1"
        Me.SSTab2_TabPage1.Size = New System.Drawing.Size(465, 176)
        Me.SSTab2_TabPage1.TabIndex = 1
        Me.SSTab2_TabPage1.Text = "Empresa"
        '
        'cmdDesmEmpTodos
        '
        Me.cmdDesmEmpTodos.BackColor = System.Drawing.SystemColors.Control
        Me.cmdDesmEmpTodos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDesmEmpTodos.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDesmEmpTodos.Location = New System.Drawing.Point(344, 143)
        Me.cmdDesmEmpTodos.Name = "cmdDesmEmpTodos"
        Me.cmdDesmEmpTodos.Size = New System.Drawing.Size(109, 23)
        Me.cmdDesmEmpTodos.TabIndex = 72
        Me.cmdDesmEmpTodos.Text = "&Desmarca Todos"
        Me.cmdDesmEmpTodos.UseVisualStyleBackColor = False
        '
        'cmdSelEmpTodos
        '
        Me.cmdSelEmpTodos.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSelEmpTodos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSelEmpTodos.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSelEmpTodos.Location = New System.Drawing.Point(344, 114)
        Me.cmdSelEmpTodos.Name = "cmdSelEmpTodos"
        Me.cmdSelEmpTodos.Size = New System.Drawing.Size(109, 23)
        Me.cmdSelEmpTodos.TabIndex = 71
        Me.cmdSelEmpTodos.Text = "&Seleciona Todos"
        Me.cmdSelEmpTodos.UseVisualStyleBackColor = False
        '
        'lstEmpresa
        '
        Me.lstEmpresa.CheckOnClick = True
        Me.lstEmpresa.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstEmpresa.ItemDataValues = "lstEmpresa\r0"
        Me.lstEmpresa.Location = New System.Drawing.Point(8, 12)
        Me.lstEmpresa.Name = "lstEmpresa"
        Me.lstEmpresa.Size = New System.Drawing.Size(329, 154)
        Me.lstEmpresa.TabIndex = 70
        '
        'SSTab1_TabPage1
        '
        Me.SSTab1_TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me.SSTab1_TabPage1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab1_TabPage1.Location = New System.Drawing.Point(4, 24)
        Me.SSTab1_TabPage1.Name = "SSTab1_TabPage1"
        Me.SSTab1_TabPage1.Size = New System.Drawing.Size(513, 229)
        Me.SSTab1_TabPage1.TabIndex = 1
        '
        'SSTab1_TabPage2
        '
        Me.SSTab1_TabPage2.BackColor = System.Drawing.SystemColors.Control
        Me.SSTab1_TabPage2.Controls.Add(Me.cmdDesmFilTodos)
        Me.SSTab1_TabPage2.Controls.Add(Me.cmdSelFilTodos)
        Me.SSTab1_TabPage2.Controls.Add(Me.lstFilial)
        Me.SSTab1_TabPage2.Controls.Add(Me.Label15)
        Me.SSTab1_TabPage2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab1_TabPage2.Location = New System.Drawing.Point(4, 24)
        Me.SSTab1_TabPage2.Name = "SSTab1_TabPage2"
        Me.SSTab1_TabPage2.Size = New System.Drawing.Size(513, 229)
        Me.SSTab1_TabPage2.TabIndex = 2
        Me.SSTab1_TabPage2.Text = "Filiais"
        '
        'cmdDesmFilTodos
        '
        Me.cmdDesmFilTodos.BackColor = System.Drawing.SystemColors.Control
        Me.cmdDesmFilTodos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDesmFilTodos.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDesmFilTodos.Location = New System.Drawing.Point(324, 194)
        Me.cmdDesmFilTodos.Name = "cmdDesmFilTodos"
        Me.cmdDesmFilTodos.Size = New System.Drawing.Size(109, 23)
        Me.cmdDesmFilTodos.TabIndex = 36
        Me.cmdDesmFilTodos.Text = "&Desmarca Todos"
        Me.cmdDesmFilTodos.UseVisualStyleBackColor = False
        '
        'cmdSelFilTodos
        '
        Me.cmdSelFilTodos.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSelFilTodos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSelFilTodos.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSelFilTodos.Location = New System.Drawing.Point(324, 165)
        Me.cmdSelFilTodos.Name = "cmdSelFilTodos"
        Me.cmdSelFilTodos.Size = New System.Drawing.Size(109, 23)
        Me.cmdSelFilTodos.TabIndex = 35
        Me.cmdSelFilTodos.Text = "&Seleciona Todos"
        Me.cmdSelFilTodos.UseVisualStyleBackColor = False
        '
        'lstFilial
        '
        Me.lstFilial.CheckOnClick = True
        Me.lstFilial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstFilial.ItemDataValues = "lstFilial\r0"
        Me.lstFilial.Location = New System.Drawing.Point(8, 32)
        Me.lstFilial.Name = "lstFilial"
        Me.lstFilial.Size = New System.Drawing.Size(305, 184)
        Me.lstFilial.TabIndex = 34
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.SystemColors.Control
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label15.Location = New System.Drawing.Point(8, 16)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(185, 17)
        Me.Label15.TabIndex = 66
        Me.Label15.Text = "Empresa - Código - Descrição"
        '
        'SSTab1_TabPage3
        '
        Me.SSTab1_TabPage3.BackColor = System.Drawing.SystemColors.Control
        Me.SSTab1_TabPage3.Controls.Add(Me.cmdDesmCrgTodos)
        Me.SSTab1_TabPage3.Controls.Add(Me.cmdSelCrgTodos)
        Me.SSTab1_TabPage3.Controls.Add(Me.lstCargo)
        Me.SSTab1_TabPage3.Controls.Add(Me.LblCargos)
        Me.SSTab1_TabPage3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab1_TabPage3.Location = New System.Drawing.Point(4, 24)
        Me.SSTab1_TabPage3.Name = "SSTab1_TabPage3"
        Me.SSTab1_TabPage3.Size = New System.Drawing.Size(513, 229)
        Me.SSTab1_TabPage3.TabIndex = 3
        Me.SSTab1_TabPage3.Text = "Cargos"
        '
        'cmdDesmCrgTodos
        '
        Me.cmdDesmCrgTodos.BackColor = System.Drawing.SystemColors.Control
        Me.cmdDesmCrgTodos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDesmCrgTodos.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDesmCrgTodos.Location = New System.Drawing.Point(324, 194)
        Me.cmdDesmCrgTodos.Name = "cmdDesmCrgTodos"
        Me.cmdDesmCrgTodos.Size = New System.Drawing.Size(109, 23)
        Me.cmdDesmCrgTodos.TabIndex = 33
        Me.cmdDesmCrgTodos.Text = "&Desmarca Todos"
        Me.cmdDesmCrgTodos.UseVisualStyleBackColor = False
        '
        'cmdSelCrgTodos
        '
        Me.cmdSelCrgTodos.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSelCrgTodos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSelCrgTodos.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSelCrgTodos.Location = New System.Drawing.Point(324, 165)
        Me.cmdSelCrgTodos.Name = "cmdSelCrgTodos"
        Me.cmdSelCrgTodos.Size = New System.Drawing.Size(109, 23)
        Me.cmdSelCrgTodos.TabIndex = 32
        Me.cmdSelCrgTodos.Text = "&Seleciona Todos"
        Me.cmdSelCrgTodos.UseVisualStyleBackColor = False
        '
        'lstCargo
        '
        Me.lstCargo.CheckOnClick = True
        Me.lstCargo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstCargo.ItemDataValues = "lstCargo\r0"
        Me.lstCargo.Location = New System.Drawing.Point(8, 32)
        Me.lstCargo.Name = "lstCargo"
        Me.lstCargo.Size = New System.Drawing.Size(305, 184)
        Me.lstCargo.TabIndex = 31
        '
        'LblCargos
        '
        Me.LblCargos.BackColor = System.Drawing.SystemColors.Control
        Me.LblCargos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblCargos.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblCargos.Location = New System.Drawing.Point(8, 16)
        Me.LblCargos.Name = "LblCargos"
        Me.LblCargos.Size = New System.Drawing.Size(177, 17)
        Me.LblCargos.TabIndex = 67
        Me.LblCargos.Text = "Empresa - Código - Descrição"
        '
        'SSTab1_TabPage4
        '
        Me.SSTab1_TabPage4.BackColor = System.Drawing.SystemColors.Control
        Me.SSTab1_TabPage4.Controls.Add(Me.cmdDesmLotacTodos)
        Me.SSTab1_TabPage4.Controls.Add(Me.cmdSelLotacTodos)
        Me.SSTab1_TabPage4.Controls.Add(Me.lstLotac)
        Me.SSTab1_TabPage4.Controls.Add(Me.LblLotacao)
        Me.SSTab1_TabPage4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab1_TabPage4.Location = New System.Drawing.Point(4, 24)
        Me.SSTab1_TabPage4.Name = "SSTab1_TabPage4"
        Me.SSTab1_TabPage4.Size = New System.Drawing.Size(513, 229)
        Me.SSTab1_TabPage4.TabIndex = 4
        Me.SSTab1_TabPage4.Text = "Lotações"
        '
        'cmdDesmLotacTodos
        '
        Me.cmdDesmLotacTodos.BackColor = System.Drawing.SystemColors.Control
        Me.cmdDesmLotacTodos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDesmLotacTodos.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDesmLotacTodos.Location = New System.Drawing.Point(324, 194)
        Me.cmdDesmLotacTodos.Name = "cmdDesmLotacTodos"
        Me.cmdDesmLotacTodos.Size = New System.Drawing.Size(109, 23)
        Me.cmdDesmLotacTodos.TabIndex = 30
        Me.cmdDesmLotacTodos.Text = "&Desmarca Todos"
        Me.cmdDesmLotacTodos.UseVisualStyleBackColor = False
        '
        'cmdSelLotacTodos
        '
        Me.cmdSelLotacTodos.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSelLotacTodos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSelLotacTodos.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSelLotacTodos.Location = New System.Drawing.Point(324, 165)
        Me.cmdSelLotacTodos.Name = "cmdSelLotacTodos"
        Me.cmdSelLotacTodos.Size = New System.Drawing.Size(109, 23)
        Me.cmdSelLotacTodos.TabIndex = 29
        Me.cmdSelLotacTodos.Text = "&Seleciona Todos"
        Me.cmdSelLotacTodos.UseVisualStyleBackColor = False
        '
        'lstLotac
        '
        Me.lstLotac.CheckOnClick = True
        Me.lstLotac.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstLotac.ItemDataValues = "lstLotac\r0"
        Me.lstLotac.Location = New System.Drawing.Point(8, 32)
        Me.lstLotac.Name = "lstLotac"
        Me.lstLotac.Size = New System.Drawing.Size(305, 184)
        Me.lstLotac.TabIndex = 28
        '
        'LblLotacao
        '
        Me.LblLotacao.BackColor = System.Drawing.SystemColors.Control
        Me.LblLotacao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblLotacao.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblLotacao.Location = New System.Drawing.Point(8, 16)
        Me.LblLotacao.Name = "LblLotacao"
        Me.LblLotacao.Size = New System.Drawing.Size(177, 17)
        Me.LblLotacao.TabIndex = 68
        Me.LblLotacao.Text = "Empresa - Código - Descrição"
        '
        'SSTab1_TabPage5
        '
        Me.SSTab1_TabPage5.BackColor = System.Drawing.SystemColors.Control
        Me.SSTab1_TabPage5.Controls.Add(Me.VB6Label1)
        Me.SSTab1_TabPage5.Controls.Add(Me.lstTpPess)
        Me.SSTab1_TabPage5.Controls.Add(Me.cmdDesmTpPess)
        Me.SSTab1_TabPage5.Controls.Add(Me.cmdSelTpPess)
        Me.SSTab1_TabPage5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab1_TabPage5.Location = New System.Drawing.Point(4, 24)
        Me.SSTab1_TabPage5.Name = "SSTab1_TabPage5"
        Me.SSTab1_TabPage5.Size = New System.Drawing.Size(513, 229)
        Me.SSTab1_TabPage5.TabIndex = 5
        Me.SSTab1_TabPage5.Text = "Tipos de Pessoa"
        '
        'VB6Label1
        '
        Me.VB6Label1.BackColor = System.Drawing.SystemColors.Control
        Me.VB6Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VB6Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.VB6Label1.Location = New System.Drawing.Point(7, 16)
        Me.VB6Label1.Name = "VB6Label1"
        Me.VB6Label1.Size = New System.Drawing.Size(177, 13)
        Me.VB6Label1.TabIndex = 69
        Me.VB6Label1.Text = "Código - Descrição"
        '
        'lstTpPess
        '
        Me.lstTpPess.CheckOnClick = True
        Me.lstTpPess.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstTpPess.ItemDataValues = "lstTpPess\r0"
        Me.lstTpPess.Location = New System.Drawing.Point(8, 32)
        Me.lstTpPess.Name = "lstTpPess"
        Me.lstTpPess.Size = New System.Drawing.Size(305, 184)
        Me.lstTpPess.TabIndex = 27
        '
        'cmdDesmTpPess
        '
        Me.cmdDesmTpPess.BackColor = System.Drawing.SystemColors.Control
        Me.cmdDesmTpPess.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDesmTpPess.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDesmTpPess.Location = New System.Drawing.Point(324, 194)
        Me.cmdDesmTpPess.Name = "cmdDesmTpPess"
        Me.cmdDesmTpPess.Size = New System.Drawing.Size(109, 23)
        Me.cmdDesmTpPess.TabIndex = 26
        Me.cmdDesmTpPess.Text = "&Desmarca Todos"
        Me.cmdDesmTpPess.UseVisualStyleBackColor = False
        '
        'cmdSelTpPess
        '
        Me.cmdSelTpPess.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSelTpPess.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSelTpPess.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSelTpPess.Location = New System.Drawing.Point(324, 165)
        Me.cmdSelTpPess.Name = "cmdSelTpPess"
        Me.cmdSelTpPess.Size = New System.Drawing.Size(109, 23)
        Me.cmdSelTpPess.TabIndex = 25
        Me.cmdSelTpPess.Text = "&Seleciona Todos"
        Me.cmdSelTpPess.UseVisualStyleBackColor = False
        '
        'cmdGerar_000
        '
        Me.cmdGerar_000.BackColor = System.Drawing.SystemColors.Control
        Me.cmdGerar_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdGerar_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdGerar_000.Location = New System.Drawing.Point(326, 430)
        Me.cmdGerar_000.Name = "cmdGerar_000"
        Me.cmdGerar_000.Size = New System.Drawing.Size(200, 23)
        Me.cmdGerar_000.TabIndex = 3
        Me.cmdGerar_000.Text = "Exporta Programação de Férias"
        Me.cmdGerar_000.UseVisualStyleBackColor = False
        '
        'CRTBAR1
        '
        Me.CRTBAR1.Align = VBLibrary.VBRUN.AlignConstants.vbAlignTop
        Me.CRTBAR1.BackColor = System.Drawing.SystemColors.Control
        Me.CRTBAR1.Dock = System.Windows.Forms.DockStyle.Top
        Me.CRTBAR1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CRTBAR1.Location = New System.Drawing.Point(0, 56)
        Me.CRTBAR1.Name = "CRTBAR1"
        Me.CRTBAR1.Size = New System.Drawing.Size(544, 39)
        Me.CRTBAR1.TabIndex = 8
        '
        'fraOrdemEmissao
        '
        Me.fraOrdemEmissao.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.fraOrdemEmissao.BackColor = System.Drawing.SystemColors.Control
        Me.fraOrdemEmissao.Controls.Add(Me.optOrdem_001)
        Me.fraOrdemEmissao.Controls.Add(Me.optOrdem_000)
        Me.fraOrdemEmissao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraOrdemEmissao.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraOrdemEmissao.Location = New System.Drawing.Point(14, 423)
        Me.fraOrdemEmissao.Name = "fraOrdemEmissao"
        Me.fraOrdemEmissao.Size = New System.Drawing.Size(216, 33)
        Me.fraOrdemEmissao.TabIndex = 52
        Me.fraOrdemEmissao.TabStop = False
        Me.fraOrdemEmissao.Text = "Ordem de Emissão"
        '
        'optOrdem_001
        '
        Me.optOrdem_001.BackColor = System.Drawing.SystemColors.Control
        Me.optOrdem_001.Checked = True
        Me.optOrdem_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optOrdem_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optOrdem_001.Location = New System.Drawing.Point(128, 14)
        Me.optOrdem_001.Name = "optOrdem_001"
        Me.optOrdem_001.Size = New System.Drawing.Size(73, 16)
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
        Me.optOrdem_000.Location = New System.Drawing.Point(32, 14)
        Me.optOrdem_000.Name = "optOrdem_000"
        Me.optOrdem_000.Size = New System.Drawing.Size(83, 16)
        Me.optOrdem_000.TabIndex = 52
        Me.optOrdem_000.TabStop = True
        Me.optOrdem_000.Text = "Alfabética"
        Me.optOrdem_000.UseVisualStyleBackColor = False
        '
        'VB6Frame1
        '
        Me.VB6Frame1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.VB6Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.VB6Frame1.Controls.Add(Me.optRelat_000)
        Me.VB6Frame1.Controls.Add(Me.optRelat_001)
        Me.VB6Frame1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VB6Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.VB6Frame1.Location = New System.Drawing.Point(231, 97)
        Me.VB6Frame1.Name = "VB6Frame1"
        Me.VB6Frame1.Size = New System.Drawing.Size(294, 58)
        Me.VB6Frame1.TabIndex = 53
        Me.VB6Frame1.TabStop = False
        Me.VB6Frame1.Text = "Filtro"
        '
        'optRelat_000
        '
        Me.optRelat_000.BackColor = System.Drawing.SystemColors.Control
        Me.optRelat_000.Checked = True
        Me.optRelat_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optRelat_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optRelat_000.Location = New System.Drawing.Point(21, 28)
        Me.optRelat_000.Name = "optRelat_000"
        Me.optRelat_000.Size = New System.Drawing.Size(112, 20)
        Me.optRelat_000.TabIndex = 53
        Me.optRelat_000.TabStop = True
        Me.optRelat_000.Text = "Período Aquisitivo"
        Me.optRelat_000.UseVisualStyleBackColor = False
        '
        'optRelat_001
        '
        Me.optRelat_001.BackColor = System.Drawing.SystemColors.Control
        Me.optRelat_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optRelat_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optRelat_001.Location = New System.Drawing.Point(147, 28)
        Me.optRelat_001.Name = "optRelat_001"
        Me.optRelat_001.Size = New System.Drawing.Size(135, 19)
        Me.optRelat_001.TabIndex = 52
        Me.optRelat_001.TabStop = True
        Me.optRelat_001.Text = "Programação de Férias"
        Me.optRelat_001.UseVisualStyleBackColor = False
        '
        'f76ExpProgFerias
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BorderStyle = VBLibrary.VBRUN.FormBorderStyleConstants.vbFixedDouble
        Me.ClientSize = New System.Drawing.Size(544, 462)
        Me.Controls.Add(Me.VB6Frame1)
        Me.Controls.Add(Me.fraOrdemEmissao)
        Me.Controls.Add(Me.CRTBAR1)
        Me.Controls.Add(Me.Picture1)
        Me.Controls.Add(Me.Frame5)
        Me.Controls.Add(Me.SSTab1)
        Me.Controls.Add(Me.cmdGerar_000)
        Me.HelpContextID = 60400000
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaxButton = False
        Me.MDIChild = True
        Me.MinButton = False
        Me.MinimizeBox = False
        Me.Name = "f76ExpProgFerias"
        Me.ScaleMode = VBLibrary.VBRUN.ScaleModeConstants.vbPixels
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Exportação da Programação de Férias"
        Me.Frame5.ResumeLayout(False)
        Me.Frame5.PerformLayout()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Picture1.ResumeLayout(False)
        Me.Picture1.PerformLayout()
        CType(Me.SSTab1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SSTab1.ResumeLayout(False)
        Me.SSTab1_TabPage0.ResumeLayout(False)
        CType(Me.SSTab2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SSTab2.ResumeLayout(False)
        Me.SSTab2_TabPage1.ResumeLayout(False)
        Me.SSTab1_TabPage2.ResumeLayout(False)
        Me.SSTab1_TabPage3.ResumeLayout(False)
        Me.SSTab1_TabPage4.ResumeLayout(False)
        Me.SSTab1_TabPage5.ResumeLayout(False)
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraOrdemEmissao.ResumeLayout(False)
        Me.VB6Frame1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
