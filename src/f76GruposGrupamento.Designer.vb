<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class f76GruposGrupamento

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

  'Required by the Windows Form Designer
  Private components As System.ComponentModel.IContainer

  Public cmdPlst As VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)
  'NOTE: The following procedure is required by the Windows Form Designer
  'It can be modified using the Windows Form Designer.  
  'Do not modify it using the code editor.
  <System.Diagnostics.DebuggerStepThrough()> _
  Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f76GruposGrupamento))
        Me.frEdicao = New VBLibrary.VB6Frame
        Me.cmdPlst_001 = New VBLibrary.VB6CommandButton
        Me.frIncid = New VBLibrary.VB6Frame
        Me.chkAvPrevio = New VBLibrary.VB6CheckBox
        Me.chk13Sal = New VBLibrary.VB6CheckBox
        Me.chkFerias = New VBLibrary.VB6CheckBox
        Me.chkIrrf = New VBLibrary.VB6CheckBox
        Me.chkInss = New VBLibrary.VB6CheckBox
        Me.chkFgts = New VBLibrary.VB6CheckBox
        Me.txFormula = New VBLibrary.VB6TextBox
        Me.txDenominacao = New VBLibrary.VB6TextBox
        Me.txCodSubGrupo = New VBLibrary.VB6TextBox
        Me.txAgrupamento = New VBLibrary.VB6TextBox
        Me.lblAviso = New VBLibrary.VB6Label
        Me.lblExprMat = New VBLibrary.VB6Label
        Me.Label2 = New VBLibrary.VB6Label
        Me.Label1 = New VBLibrary.VB6Label
        Me.Label3 = New VBLibrary.VB6Label
        Me.Picture1 = New VBLibrary.VB6PictureBox
        Me.Label8 = New VBLibrary.VB6Label
        Me.Label9 = New VBLibrary.VB6Label
        Me.Grid1 = New VBLibrary.VB6MSFlexGrid
        Me.cmdRubricas = New VBLibrary.VB6CommandButton
        Me.stBar = New VBLibrary.VB6StatusBar
        Me.stBar_Control = New System.Windows.Forms.StatusStrip
        Me.stBar_Panel1 = New System.Windows.Forms.ToolStripStatusLabel
        Me.stBar_Panel2 = New System.Windows.Forms.ToolStripStatusLabel
        Me.CRTBAR1 = New CRToolBar80.CRTBAR
        Me.PL1 = New CRPLst80.PL
        Me.lblMens2 = New VBLibrary.VB6Label
        Me.lblMens1 = New VBLibrary.VB6Label
        Me.frEdicao.SuspendLayout()
        Me.frIncid.SuspendLayout()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Picture1.SuspendLayout()
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.stBar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.stBar_Control.SuspendLayout()
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PL1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'frEdicao
        '
        Me.frEdicao.BackColor = System.Drawing.SystemColors.Control
        Me.frEdicao.Controls.Add(Me.cmdPlst_001)
        Me.frEdicao.Controls.Add(Me.frIncid)
        Me.frEdicao.Controls.Add(Me.txFormula)
        Me.frEdicao.Controls.Add(Me.txDenominacao)
        Me.frEdicao.Controls.Add(Me.txCodSubGrupo)
        Me.frEdicao.Controls.Add(Me.txAgrupamento)
        Me.frEdicao.Controls.Add(Me.lblAviso)
        Me.frEdicao.Controls.Add(Me.lblExprMat)
        Me.frEdicao.Controls.Add(Me.Label2)
        Me.frEdicao.Controls.Add(Me.Label1)
        Me.frEdicao.Controls.Add(Me.Label3)
        Me.frEdicao.Enabled = False
        Me.frEdicao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frEdicao.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frEdicao.Location = New System.Drawing.Point(8, 276)
        Me.frEdicao.Name = "frEdicao"
        Me.frEdicao.Size = New System.Drawing.Size(509, 121)
        Me.frEdicao.TabIndex = 11
        Me.frEdicao.TabStop = False
        Me.frEdicao.Text = "<>"
        '
        'cmdPlst_001
        '
        Me.cmdPlst_001.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPlst_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPlst_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPlst_001.Location = New System.Drawing.Point(460, 43)
        Me.cmdPlst_001.Name = "cmdPlst_001"
        Me.cmdPlst_001.Picture = CType(resources.GetObject("cmdPlst_001.Picture"), System.Drawing.Image)
        Me.cmdPlst_001.Size = New System.Drawing.Size(24, 22)
        Me.cmdPlst_001.TabIndex = 26
        Me.cmdPlst_001.Text = "..."
        Me.cmdPlst_001.UseVisualStyleBackColor = False
        Me.cmdPlst_001.Visible = False
        '
        'frIncid
        '
        Me.frIncid.BackColor = System.Drawing.SystemColors.Control
        Me.frIncid.Controls.Add(Me.chkAvPrevio)
        Me.frIncid.Controls.Add(Me.chk13Sal)
        Me.frIncid.Controls.Add(Me.chkFerias)
        Me.frIncid.Controls.Add(Me.chkIrrf)
        Me.frIncid.Controls.Add(Me.chkInss)
        Me.frIncid.Controls.Add(Me.chkFgts)
        Me.frIncid.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frIncid.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frIncid.Location = New System.Drawing.Point(124, 88)
        Me.frIncid.Name = "frIncid"
        Me.frIncid.Size = New System.Drawing.Size(382, 29)
        Me.frIncid.TabIndex = 19
        Me.frIncid.TabStop = False
        Me.frIncid.Visible = False
        '
        'chkAvPrevio
        '
        Me.chkAvPrevio.BackColor = System.Drawing.SystemColors.Control
        Me.chkAvPrevio.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAvPrevio.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkAvPrevio.Location = New System.Drawing.Point(304, 10)
        Me.chkAvPrevio.Name = "chkAvPrevio"
        Me.chkAvPrevio.Size = New System.Drawing.Size(76, 16)
        Me.chkAvPrevio.TabIndex = 25
        Me.chkAvPrevio.Text = "Av. Prévio"
        Me.ToolTip1.SetToolTip(Me.chkAvPrevio, "Incide Aviso Prévio")
        Me.chkAvPrevio.UseVisualStyleBackColor = False
        '
        'chk13Sal
        '
        Me.chk13Sal.BackColor = System.Drawing.SystemColors.Control
        Me.chk13Sal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk13Sal.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk13Sal.Location = New System.Drawing.Point(228, 11)
        Me.chk13Sal.Name = "chk13Sal"
        Me.chk13Sal.Size = New System.Drawing.Size(75, 15)
        Me.chk13Sal.TabIndex = 24
        Me.chk13Sal.Text = "13.Salário"
        Me.ToolTip1.SetToolTip(Me.chk13Sal, "Incide 13. Salário")
        Me.chk13Sal.UseVisualStyleBackColor = False
        '
        'chkFerias
        '
        Me.chkFerias.BackColor = System.Drawing.SystemColors.Control
        Me.chkFerias.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkFerias.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkFerias.Location = New System.Drawing.Point(172, 10)
        Me.chkFerias.Name = "chkFerias"
        Me.chkFerias.Size = New System.Drawing.Size(56, 16)
        Me.chkFerias.TabIndex = 23
        Me.chkFerias.Text = "Férias"
        Me.ToolTip1.SetToolTip(Me.chkFerias, "Incide Férias")
        Me.chkFerias.UseVisualStyleBackColor = False
        '
        'chkIrrf
        '
        Me.chkIrrf.BackColor = System.Drawing.SystemColors.Control
        Me.chkIrrf.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkIrrf.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkIrrf.Location = New System.Drawing.Point(115, 10)
        Me.chkIrrf.Name = "chkIrrf"
        Me.chkIrrf.Size = New System.Drawing.Size(54, 15)
        Me.chkIrrf.TabIndex = 22
        Me.chkIrrf.Text = "IRRF"
        Me.ToolTip1.SetToolTip(Me.chkIrrf, "Incide IRRF")
        Me.chkIrrf.UseVisualStyleBackColor = False
        '
        'chkInss
        '
        Me.chkInss.BackColor = System.Drawing.SystemColors.Control
        Me.chkInss.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkInss.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkInss.Location = New System.Drawing.Point(61, 10)
        Me.chkInss.Name = "chkInss"
        Me.chkInss.Size = New System.Drawing.Size(53, 15)
        Me.chkInss.TabIndex = 21
        Me.chkInss.Text = "INSS"
        Me.ToolTip1.SetToolTip(Me.chkInss, "Incide INSS")
        Me.chkInss.UseVisualStyleBackColor = False
        '
        'chkFgts
        '
        Me.chkFgts.BackColor = System.Drawing.SystemColors.Control
        Me.chkFgts.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkFgts.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkFgts.Location = New System.Drawing.Point(3, 10)
        Me.chkFgts.Name = "chkFgts"
        Me.chkFgts.Size = New System.Drawing.Size(56, 15)
        Me.chkFgts.TabIndex = 20
        Me.chkFgts.Text = "FGTS"
        Me.ToolTip1.SetToolTip(Me.chkFgts, "Incide FGTS")
        Me.chkFgts.UseVisualStyleBackColor = False
        '
        'txFormula
        '
        Me.txFormula.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txFormula.Location = New System.Drawing.Point(124, 92)
        Me.txFormula.MaxLength = 240
        Me.txFormula.Name = "txFormula"
        Me.txFormula.Size = New System.Drawing.Size(333, 20)
        Me.txFormula.TabIndex = 3
        '
        'txDenominacao
        '
        Me.txDenominacao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txDenominacao.Location = New System.Drawing.Point(124, 44)
        Me.txDenominacao.MaxLength = 50
        Me.txDenominacao.Name = "txDenominacao"
        Me.txDenominacao.Size = New System.Drawing.Size(333, 20)
        Me.txDenominacao.TabIndex = 1
        '
        'txCodSubGrupo
        '
        Me.txCodSubGrupo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txCodSubGrupo.Location = New System.Drawing.Point(124, 20)
        Me.txCodSubGrupo.MaxLength = 4
        Me.txCodSubGrupo.Name = "txCodSubGrupo"
        Me.txCodSubGrupo.Size = New System.Drawing.Size(41, 20)
        Me.txCodSubGrupo.TabIndex = 0
        '
        'txAgrupamento
        '
        Me.txAgrupamento.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txAgrupamento.Location = New System.Drawing.Point(124, 68)
        Me.txAgrupamento.MaxLength = 10
        Me.txAgrupamento.Name = "txAgrupamento"
        Me.txAgrupamento.Size = New System.Drawing.Size(121, 20)
        Me.txAgrupamento.TabIndex = 2
        '
        'lblAviso
        '
        Me.lblAviso.AutoSize = True
        Me.lblAviso.BackColor = System.Drawing.SystemColors.Control
        Me.lblAviso.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAviso.ForeColor = System.Drawing.Color.Blue
        Me.lblAviso.Location = New System.Drawing.Point(260, 72)
        Me.lblAviso.Name = "lblAviso"
        Me.lblAviso.Size = New System.Drawing.Size(162, 13)
        Me.lblAviso.TabIndex = 17
        Me.lblAviso.Text = "(<Enter> salva automaticamente)"
        '
        'lblExprMat
        '
        Me.lblExprMat.AutoSize = True
        Me.lblExprMat.BackColor = System.Drawing.SystemColors.Control
        Me.lblExprMat.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.lblExprMat.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblExprMat.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblExprMat.Location = New System.Drawing.Point(7, 97)
        Me.lblExprMat.Name = "lblExprMat"
        Me.lblExprMat.Size = New System.Drawing.Size(114, 13)
        Me.lblExprMat.TabIndex = 15
        Me.lblExprMat.Text = "Expressão Matemática"
        Me.lblExprMat.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(48, 47)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(73, 13)
        Me.Label2.TabIndex = 14
        Me.Label2.Text = "Denominação"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(17, 23)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(104, 13)
        Me.Label1.TabIndex = 13
        Me.Label1.Text = "Código do Subgrupo"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(0, 71)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(121, 13)
        Me.Label3.TabIndex = 12
        Me.Label3.Text = "Código de Agrupamento"
        '
        'Picture1
        '
        Me.Picture1.BackColor = System.Drawing.SystemColors.Window
        Me.Picture1.BorderStyle = VBLibrary.VB6BorderStyleConstants.FixedSingle
        Me.Picture1.Controls.Add(Me.Label8)
        Me.Picture1.Controls.Add(Me.Label9)
        Me.Picture1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Picture1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Picture1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Picture1.Location = New System.Drawing.Point(0, 0)
        Me.Picture1.Name = "Picture1"
        Me.Picture1.Size = New System.Drawing.Size(526, 49)
        Me.Picture1.TabIndex = 8
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(12, 8)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(215, 13)
        Me.Label8.TabIndex = 10
        Me.Label8.Text = "Grupamento Secundário (Subgrupos)"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.SystemColors.Control
        Me.Label9.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(36, 28)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(344, 13)
        Me.Label9.TabIndex = 9
        Me.Label9.Text = "Tabela de Subgrupos de Rubricas do Grupos de Rubricas selecionado."
        '
        'Grid1
        '
        Me.Grid1.AllowBigSelection = False
        Me.Grid1.AllowUserResizing = VBLibrary.MSFlexGridLib.AllowUserResizeSettings.flexResizeColumns
        Me.Grid1.Appearance = VBLibrary.MSFlexGridLib.AppearanceSettings.flexFlat
        Me.Grid1.BackColor = System.Drawing.Color.White
        Me.Grid1.BackColorBkg = System.Drawing.Color.Empty
        Me.Grid1.BackColorFixed = System.Drawing.Color.Empty
        Me.Grid1.BackColorSel = System.Drawing.Color.Empty
        Me.Grid1.BorderStyle = VBLibrary.MSFlexGridLib.BorderStyleSettings.flexBorderNone
        Me.Grid1.FixedCols = 0
        Me.Grid1.FocusRect = VBLibrary.MSFlexGridLib.FocusRectSettings.flexFocusNone
        Me.Grid1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Grid1.ForeColorFixed = System.Drawing.Color.Empty
        Me.Grid1.ForeColorSel = System.Drawing.Color.Red
        Me.Grid1.FormatString = Nothing
        Me.Grid1.GridColor = System.Drawing.Color.Empty
        Me.Grid1.GridColorFixed = System.Drawing.Color.Empty
        Me.Grid1.GridLines = VBLibrary.MSFlexGridLib.GridLineSettings.flexGridNone
        Me.Grid1.GridLinesFixed = VBLibrary.MSFlexGridLib.GridLineSettings.flexGridNone
        Me.Grid1.GridLineWidth = CType(0, Short)
        Me.Grid1.HelpContextID = 624106
        Me.Grid1.HighLight = VBLibrary.MSFlexGridLib.HighLightSettings.flexHighlightNever
        Me.Grid1.Location = New System.Drawing.Point(8, 112)
        Me.Grid1.Name = "Grid1"
        Me.Grid1.Redraw = False
        Me.Grid1.ScrollBars = VBLibrary.MSFlexGridLib.ScrollBarsSettings.flexScrollBarVertical
        Me.Grid1.SelectionMode = VBLibrary.MSFlexGridLib.SelectionModeSettings.flexSelectionByRow
        Me.Grid1.Size = New System.Drawing.Size(509, 161)
        Me.Grid1.TabIndex = 7
        '
        'cmdRubricas
        '
        Me.cmdRubricas.BackColor = System.Drawing.SystemColors.Control
        Me.cmdRubricas.Enabled = False
        Me.cmdRubricas.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRubricas.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdRubricas.HelpContextID = 624115
        Me.cmdRubricas.Location = New System.Drawing.Point(444, 484)
        Me.cmdRubricas.Name = "cmdRubricas"
        Me.cmdRubricas.Size = New System.Drawing.Size(73, 22)
        Me.cmdRubricas.TabIndex = 5
        Me.cmdRubricas.Text = "Rubricas"
        Me.cmdRubricas.UseVisualStyleBackColor = False
        '
        'stBar
        '
        Me.stBar.Location = New System.Drawing.Point(0, 87)
        Me.stBar.Name = "stBar"
        Me.stBar.Size = New System.Drawing.Size(2, 2)
        Me.stBar.StatusStrip = Me.stBar_Control
        '
        'stBar_Control
        '
        Me.stBar_Control.BackColor = System.Drawing.SystemColors.Control
        Me.stBar_Control.Dock = System.Windows.Forms.DockStyle.None
        Me.stBar_Control.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.stBar_Control.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.stBar_Panel1, Me.stBar_Panel2})
        Me.stBar_Control.Location = New System.Drawing.Point(0, 87)
        Me.stBar_Control.Name = "stBar_Control"
        Me.stBar_Control.ShowItemToolTips = True
        Me.stBar_Control.Size = New System.Drawing.Size(213, 22)
        Me.stBar_Control.TabIndex = 6
        '
        'stBar_Panel1
        '
        Me.stBar_Panel1.AutoSize = False
        Me.stBar_Panel1.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.stBar_Panel1.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me.stBar_Panel1.DoubleClickEnabled = True
        Me.stBar_Panel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.stBar_Panel1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.stBar_Panel1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.stBar_Panel1.Name = "stBar_Panel1"
        Me.stBar_Panel1.Size = New System.Drawing.Size(98, 17)
        Me.stBar_Panel1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.stBar_Panel1.ToolTipText = "Código da Rubrica"
        '
        'stBar_Panel2
        '
        Me.stBar_Panel2.AutoSize = False
        Me.stBar_Panel2.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.stBar_Panel2.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me.stBar_Panel2.DoubleClickEnabled = True
        Me.stBar_Panel2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.stBar_Panel2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.stBar_Panel2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.stBar_Panel2.Name = "stBar_Panel2"
        Me.stBar_Panel2.Size = New System.Drawing.Size(98, 17)
        Me.stBar_Panel2.Tag = "AutoSize" & Global.Microsoft.VisualBasic.ChrW(13) & "1" & Global.Microsoft.VisualBasic.ChrW(10) & "MinWidth" & Global.Microsoft.VisualBasic.ChrW(13) & "4000" & Global.Microsoft.VisualBasic.ChrW(10)
        Me.stBar_Panel2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.stBar_Panel2.ToolTipText = "Denominação da Rubrica"
        '
        'CRTBAR1
        '
        Me.CRTBAR1.Align = VBLibrary.VBRUN.AlignConstants.vbAlignTop
        Me.CRTBAR1.AutoRedraw = True
        Me.CRTBAR1.BackColor = System.Drawing.SystemColors.Control
        Me.CRTBAR1.Dock = System.Windows.Forms.DockStyle.Top
        Me.CRTBAR1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CRTBAR1.Location = New System.Drawing.Point(0, 49)
        Me.CRTBAR1.Name = "CRTBAR1"
        Me.CRTBAR1.Size = New System.Drawing.Size(526, 39)
        Me.CRTBAR1.TabIndex = 4
        '
        'PL1
        '
        Me.PL1.AutoRedraw = True
        Me.PL1.BackColor = System.Drawing.SystemColors.Control
        Me.PL1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PL1.InvisibleAtRuntime = True
        Me.PL1.KeyPreview = True
        Me.PL1.Location = New System.Drawing.Point(408, 480)
        Me.PL1.Name = "PL1"
        Me.PL1.Size = New System.Drawing.Size(22, 22)
        Me.PL1.TabIndex = 13
        '
        'lblMens2
        '
        Me.lblMens2.AutoSize = True
        Me.lblMens2.BackColor = System.Drawing.SystemColors.Control
        Me.lblMens2.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.lblMens2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMens2.ForeColor = System.Drawing.Color.Blue
        Me.lblMens2.Location = New System.Drawing.Point(8, 480)
        Me.lblMens2.Name = "lblMens2"
        Me.lblMens2.Size = New System.Drawing.Size(400, 13)
        Me.lblMens2.TabIndex = 18
        Me.lblMens2.Text = "Códigos de agrupamento válidos: R-Referência V-Valor TC-Total de Colaboradores."
        '
        'lblMens1
        '
        Me.lblMens1.BackColor = System.Drawing.SystemColors.Control
        Me.lblMens1.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.lblMens1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMens1.ForeColor = System.Drawing.Color.Blue
        Me.lblMens1.Location = New System.Drawing.Point(7, 408)
        Me.lblMens1.Name = "lblMens1"
        Me.lblMens1.Size = New System.Drawing.Size(516, 70)
        Me.lblMens1.TabIndex = 16
        Me.lblMens1.Text = resources.GetString("lblMens1.Text")
        '
        'f76GruposGrupamento
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BorderStyle = VBLibrary.VBRUN.FormBorderStyleConstants.FixedSingle
        Me.ClientSize = New System.Drawing.Size(526, 513)
        Me.Controls.Add(Me.stBar)
        Me.Controls.Add(Me.CRTBAR1)
        Me.Controls.Add(Me.Picture1)
        Me.Controls.Add(Me.frEdicao)
        Me.Controls.Add(Me.Grid1)
        Me.Controls.Add(Me.cmdRubricas)
        Me.Controls.Add(Me.PL1)
        Me.Controls.Add(Me.lblMens2)
        Me.Controls.Add(Me.lblMens1)
        Me.Controls.Add(Me.stBar_Control)
        Me.HelpContextID = 60104100
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(44, 95)
        Me.MaxButton = False
        Me.MDIChild = True
        Me.Name = "f76GruposGrupamento"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Grupos de Rubricas"
        Me.frEdicao.ResumeLayout(False)
        Me.frEdicao.PerformLayout()
        Me.frIncid.ResumeLayout(False)
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Picture1.ResumeLayout(False)
        Me.Picture1.PerformLayout()
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.stBar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.stBar_Control.ResumeLayout(False)
        Me.stBar_Control.PerformLayout()
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PL1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

  End Sub
    Public WithEvents frEdicao As VBLibrary.VB6Frame
    Public WithEvents cmdPlst_001 As VBLibrary.VB6CommandButton
    Public WithEvents frIncid As VBLibrary.VB6Frame
    Public WithEvents chkAvPrevio As VBLibrary.VB6CheckBox
    Public WithEvents chk13Sal As VBLibrary.VB6CheckBox
    Public WithEvents chkFerias As VBLibrary.VB6CheckBox
    Public WithEvents chkIrrf As VBLibrary.VB6CheckBox
    Public WithEvents chkInss As VBLibrary.VB6CheckBox
    Public WithEvents chkFgts As VBLibrary.VB6CheckBox
    Public WithEvents txFormula As VBLibrary.VB6TextBox
    Public WithEvents txDenominacao As VBLibrary.VB6TextBox
    Public WithEvents txCodSubGrupo As VBLibrary.VB6TextBox
    Public WithEvents txAgrupamento As VBLibrary.VB6TextBox
    Public WithEvents lblAviso As VBLibrary.VB6Label
    Public WithEvents lblExprMat As VBLibrary.VB6Label
    Public WithEvents Label2 As VBLibrary.VB6Label
    Public WithEvents Label1 As VBLibrary.VB6Label
    Public WithEvents Label3 As VBLibrary.VB6Label
    Public WithEvents Picture1 As VBLibrary.VB6PictureBox
    Public WithEvents Label8 As VBLibrary.VB6Label
    Public WithEvents Label9 As VBLibrary.VB6Label
    Public WithEvents Grid1 As VBLibrary.VB6MSFlexGrid
    Public WithEvents cmdRubricas As VBLibrary.VB6CommandButton
    Public WithEvents stBar As VBLibrary.VB6StatusBar
    Public WithEvents CRTBAR1 As CRToolBar80.CRTBAR
    Public WithEvents PL1 As CRPLst80.PL
    Public WithEvents lblMens2 As VBLibrary.VB6Label
    Public WithEvents lblMens1 As VBLibrary.VB6Label
    Public WithEvents stBar_Control As System.Windows.Forms.StatusStrip
    Public WithEvents stBar_Panel1 As System.Windows.Forms.ToolStripStatusLabel
    Public WithEvents stBar_Panel2 As System.Windows.Forms.ToolStripStatusLabel
End Class
