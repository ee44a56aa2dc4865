<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class F77AtivExecuta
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(F77AtivExecuta))
        Me.Frame = New VBLibrary.VB6Frame()
        Me.cmdOper_001 = New VBLibrary.VB6CommandButton()
        Me.Frame2 = New VBLibrary.VB6Frame()
        Me.cmdPlist = New VBLibrary.VB6CommandButton()
        Me.txcodAtividadeReal = New VBLibrary.VB6TextBox()
        Me.ChkAtivRealizada = New VBLibrary.VB6CheckBox()
        Me.TxDataPrevista = New VBLibrary.VB6MaskEdBox()
        Me.txDataRealizacao = New VBLibrary.VB6MaskEdBox()
        Me.TxCompetencia = New VBLibrary.VB6MaskEdBox()
        Me.Label1 = New VBLibrary.VB6Label()
        Me.Label2 = New VBLibrary.VB6Label()
        Me.Label10 = New VBLibrary.VB6Label()
        Me.Label4 = New VBLibrary.VB6Label()
        Me.lblAtividade = New VBLibrary.VB6Label()
        Me.cmdSp1Esq = New VBLibrary.VB6CommandButton()
        Me.cmdSP1Dir = New VBLibrary.VB6CommandButton()
        Me.PL1 = New CRPLst80.PL()
        Me.grGrid = New VBLibrary.VB6MSFlexGrid()
        Me.grGrid2 = New VBLibrary.VB6MSFlexGrid()
        Me.txeCompet = New VBLibrary.VB6MaskEdBox()
        Me.Label8 = New VBLibrary.VB6Label()
        Me.Shape = New VBLibrary.VB6Shape()
        Me.picTitulo = New VBLibrary.VB6PictureBox()
        Me.lblTitulo = New VBLibrary.VB6Label()
        Me.lblSubtitulo = New VBLibrary.VB6Label()
        Me.CRTBAR1 = New CRToolBar80.CRTBAR()
        Me.Frame.SuspendLayout()
        Me.Frame2.SuspendLayout()
        CType(Me.PL1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grGrid2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Shape, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picTitulo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.picTitulo.SuspendLayout()
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Frame
        '
        Me.Frame.BackColor = System.Drawing.SystemColors.Control
        Me.Frame.Controls.Add(Me.cmdOper_001)
        Me.Frame.Controls.Add(Me.Frame2)
        Me.Frame.Controls.Add(Me.cmdSp1Esq)
        Me.Frame.Controls.Add(Me.cmdSP1Dir)
        Me.Frame.Controls.Add(Me.PL1)
        Me.Frame.Controls.Add(Me.grGrid)
        Me.Frame.Controls.Add(Me.grGrid2)
        Me.Frame.Controls.Add(Me.txeCompet)
        Me.Frame.Controls.Add(Me.Label8)
        Me.Frame.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame.Location = New System.Drawing.Point(2, 86)
        Me.Frame.Name = "Frame"
        Me.Frame.Size = New System.Drawing.Size(787, 495)
        Me.Frame.TabIndex = 12
        Me.Frame.TabStop = False
        Me.Frame.Text = "Atividades"
        '
        'cmdOper_001
        '
        Me.cmdOper_001.BackColor = System.Drawing.SystemColors.Control
        Me.cmdOper_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOper_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdOper_001.Location = New System.Drawing.Point(580, 20)
        Me.cmdOper_001.Name = "cmdOper_001"
        Me.cmdOper_001.Size = New System.Drawing.Size(199, 22)
        Me.cmdOper_001.TabIndex = 22
        Me.cmdOper_001.Text = "Gerar Atividades da Competência"
        Me.cmdOper_001.UseVisualStyleBackColor = False
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me.cmdPlist)
        Me.Frame2.Controls.Add(Me.txcodAtividadeReal)
        Me.Frame2.Controls.Add(Me.ChkAtivRealizada)
        Me.Frame2.Controls.Add(Me.TxDataPrevista)
        Me.Frame2.Controls.Add(Me.txDataRealizacao)
        Me.Frame2.Controls.Add(Me.TxCompetencia)
        Me.Frame2.Controls.Add(Me.Label1)
        Me.Frame2.Controls.Add(Me.Label2)
        Me.Frame2.Controls.Add(Me.Label10)
        Me.Frame2.Controls.Add(Me.Label4)
        Me.Frame2.Controls.Add(Me.lblAtividade)
        Me.Frame2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(242, 88)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Size = New System.Drawing.Size(379, 209)
        Me.Frame2.TabIndex = 16
        Me.Frame2.TabStop = False
        Me.Frame2.Visible = False
        '
        'cmdPlist
        '
        Me.cmdPlist.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPlist.Enabled = False
        Me.cmdPlist.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPlist.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPlist.Location = New System.Drawing.Point(158, 47)
        Me.cmdPlist.Name = "cmdPlist"
        Me.cmdPlist.Size = New System.Drawing.Size(24, 22)
        Me.cmdPlist.TabIndex = 2
        Me.cmdPlist.Text = "..."
        Me.cmdPlist.UseVisualStyleBackColor = False
        '
        'txcodAtividadeReal
        '
        Me.txcodAtividadeReal.Enabled = False
        Me.txcodAtividadeReal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txcodAtividadeReal.Location = New System.Drawing.Point(96, 48)
        Me.txcodAtividadeReal.MaxLength = 5
        Me.txcodAtividadeReal.Name = "txcodAtividadeReal"
        Me.txcodAtividadeReal.Size = New System.Drawing.Size(58, 20)
        Me.txcodAtividadeReal.TabIndex = 6
        Me.txcodAtividadeReal.TabStop = False
        '
        'ChkAtivRealizada
        '
        Me.ChkAtivRealizada.BackColor = System.Drawing.SystemColors.Control
        Me.ChkAtivRealizada.Enabled = False
        Me.ChkAtivRealizada.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkAtivRealizada.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChkAtivRealizada.Location = New System.Drawing.Point(12, 126)
        Me.ChkAtivRealizada.Name = "ChkAtivRealizada"
        Me.ChkAtivRealizada.Size = New System.Drawing.Size(148, 19)
        Me.ChkAtivRealizada.TabIndex = 4
        Me.ChkAtivRealizada.Text = "Atividade Realizada"
        Me.ChkAtivRealizada.UseVisualStyleBackColor = False
        '
        'TxDataPrevista
        '
        Me.TxDataPrevista.AllowPromptAsInput = False
        Me.TxDataPrevista.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskExcludeLiterals
        Me.TxDataPrevista.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.TxDataPrevista.Enabled = False
        Me.TxDataPrevista.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxDataPrevista.HidePromptOnLeave = True
        Me.TxDataPrevista.Location = New System.Drawing.Point(96, 76)
        Me.TxDataPrevista.Mask = "##/##/####"
        Me.TxDataPrevista.Name = "TxDataPrevista"
        Me.TxDataPrevista.ResetOnPrompt = False
        Me.TxDataPrevista.ResetOnSpace = False
        Me.TxDataPrevista.Size = New System.Drawing.Size(85, 20)
        Me.TxDataPrevista.TabIndex = 3
        Me.TxDataPrevista.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'txDataRealizacao
        '
        Me.txDataRealizacao.AllowPromptAsInput = False
        Me.txDataRealizacao.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskExcludeLiterals
        Me.txDataRealizacao.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txDataRealizacao.Enabled = False
        Me.txDataRealizacao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txDataRealizacao.HidePromptOnLeave = True
        Me.txDataRealizacao.Location = New System.Drawing.Point(136, 162)
        Me.txDataRealizacao.Mask = "##/##/####"
        Me.txDataRealizacao.Name = "txDataRealizacao"
        Me.txDataRealizacao.ResetOnPrompt = False
        Me.txDataRealizacao.ResetOnSpace = False
        Me.txDataRealizacao.Size = New System.Drawing.Size(85, 20)
        Me.txDataRealizacao.TabIndex = 5
        Me.txDataRealizacao.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'TxCompetencia
        '
        Me.TxCompetencia.AllowPromptAsInput = False
        Me.TxCompetencia.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskExcludeLiterals
        Me.TxCompetencia.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.TxCompetencia.Enabled = False
        Me.TxCompetencia.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxCompetencia.HidePromptOnLeave = True
        Me.TxCompetencia.Location = New System.Drawing.Point(96, 18)
        Me.TxCompetencia.Mask = "####\/##"
        Me.TxCompetencia.Name = "TxCompetencia"
        Me.TxCompetencia.ResetOnPrompt = False
        Me.TxCompetencia.ResetOnSpace = False
        Me.TxCompetencia.Size = New System.Drawing.Size(85, 20)
        Me.TxCompetencia.TabIndex = 1
        Me.TxCompetencia.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(10, 80)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(71, 13)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "Data Prevista"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(47, 165)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(86, 13)
        Me.Label2.TabIndex = 21
        Me.Label2.Text = "Data Realização"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.SystemColors.Control
        Me.Label10.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(10, 52)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(78, 13)
        Me.Label10.TabIndex = 20
        Me.Label10.Text = "Ativ. Realizada"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(10, 21)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(69, 13)
        Me.Label4.TabIndex = 19
        Me.Label4.Text = "Competência"
        '
        'lblAtividade
        '
        Me.lblAtividade.BackColor = System.Drawing.SystemColors.Control
        Me.lblAtividade.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAtividade.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblAtividade.Location = New System.Drawing.Point(185, 52)
        Me.lblAtividade.Name = "lblAtividade"
        Me.lblAtividade.Size = New System.Drawing.Size(186, 13)
        Me.lblAtividade.TabIndex = 17
        Me.lblAtividade.Text = "Atividade realizada"
        '
        'cmdSp1Esq
        '
        Me.cmdSp1Esq.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSp1Esq.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSp1Esq.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSp1Esq.Location = New System.Drawing.Point(146, 21)
        Me.cmdSp1Esq.Name = "cmdSp1Esq"
        Me.cmdSp1Esq.Size = New System.Drawing.Size(17, 22)
        Me.cmdSp1Esq.TabIndex = 14
        Me.cmdSp1Esq.Text = "<"
        Me.cmdSp1Esq.UseVisualStyleBackColor = False
        '
        'cmdSP1Dir
        '
        Me.cmdSP1Dir.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSP1Dir.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSP1Dir.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSP1Dir.Location = New System.Drawing.Point(166, 21)
        Me.cmdSP1Dir.Name = "cmdSP1Dir"
        Me.cmdSP1Dir.Size = New System.Drawing.Size(17, 22)
        Me.cmdSP1Dir.TabIndex = 13
        Me.cmdSP1Dir.Text = ">"
        Me.cmdSP1Dir.UseVisualStyleBackColor = False
        '
        'PL1
        '
        Me.PL1.AutoRedraw = True
        Me.PL1.BackColor = System.Drawing.SystemColors.Control
        Me.PL1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PL1.InvisibleAtRuntime = True
        Me.PL1.KeyPreview = True
        Me.PL1.Location = New System.Drawing.Point(150, 72)
        Me.PL1.Name = "PL1"
        Me.PL1.Size = New System.Drawing.Size(22, 22)
        Me.PL1.TabIndex = 23
        '
        'grGrid
        '
        Me.grGrid.AllowBigSelection = False
        Me.grGrid.AllowUserResizing = VBLibrary.MSFlexGridLib.AllowUserResizeSettings.flexResizeColumns
        Me.grGrid.Appearance = VBLibrary.MSFlexGridLib.AppearanceSettings.flexFlat
        Me.grGrid.BackColorBkg = System.Drawing.Color.Empty
        Me.grGrid.BackColorFixed = System.Drawing.Color.Empty
        Me.grGrid.BackColorSel = System.Drawing.Color.Empty
        Me.grGrid.BorderStyle = VBLibrary.MSFlexGridLib.BorderStyleSettings.flexBorderNone
        Me.grGrid.FixedCols = 0
        Me.grGrid.FocusRect = VBLibrary.MSFlexGridLib.FocusRectSettings.flexFocusNone
        Me.grGrid.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grGrid.ForeColorFixed = System.Drawing.Color.Empty
        Me.grGrid.ForeColorSel = System.Drawing.Color.Empty
        Me.grGrid.FormatString = Nothing
        Me.grGrid.GridColor = System.Drawing.Color.Empty
        Me.grGrid.GridColorFixed = System.Drawing.Color.Empty
        Me.grGrid.GridLines = VBLibrary.MSFlexGridLib.GridLineSettings.flexGridNone
        Me.grGrid.GridLinesFixed = VBLibrary.MSFlexGridLib.GridLineSettings.flexGridNone
        Me.grGrid.GridLineWidth = CType(0, Short)
        Me.grGrid.HighLight = VBLibrary.MSFlexGridLib.HighLightSettings.flexHighlightNever
        Me.grGrid.Location = New System.Drawing.Point(12, 48)
        Me.grGrid.Name = "grGrid"
        Me.grGrid.Redraw = False
        Me.grGrid.SelectionMode = VBLibrary.MSFlexGridLib.SelectionModeSettings.flexSelectionByRow
        Me.grGrid.Size = New System.Drawing.Size(767, 173)
        Me.grGrid.TabIndex = 0
        '
        'grGrid2
        '
        Me.grGrid2.AllowBigSelection = False
        Me.grGrid2.AllowUserResizing = VBLibrary.MSFlexGridLib.AllowUserResizeSettings.flexResizeColumns
        Me.grGrid2.Appearance = VBLibrary.MSFlexGridLib.AppearanceSettings.flexFlat
        Me.grGrid2.BackColorBkg = System.Drawing.Color.Empty
        Me.grGrid2.BackColorFixed = System.Drawing.Color.Empty
        Me.grGrid2.BackColorSel = System.Drawing.Color.Empty
        Me.grGrid2.BorderStyle = VBLibrary.MSFlexGridLib.BorderStyleSettings.flexBorderNone
        Me.grGrid2.Enabled = False
        Me.grGrid2.FixedCols = 0
        Me.grGrid2.FocusRect = VBLibrary.MSFlexGridLib.FocusRectSettings.flexFocusNone
        Me.grGrid2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grGrid2.ForeColorFixed = System.Drawing.Color.Empty
        Me.grGrid2.ForeColorSel = System.Drawing.Color.Empty
        Me.grGrid2.FormatString = Nothing
        Me.grGrid2.GridColor = System.Drawing.Color.Empty
        Me.grGrid2.GridColorFixed = System.Drawing.Color.Empty
        Me.grGrid2.GridLines = VBLibrary.MSFlexGridLib.GridLineSettings.flexGridNone
        Me.grGrid2.GridLinesFixed = VBLibrary.MSFlexGridLib.GridLineSettings.flexGridNone
        Me.grGrid2.GridLineWidth = CType(0, Short)
        Me.grGrid2.HighLight = VBLibrary.MSFlexGridLib.HighLightSettings.flexHighlightNever
        Me.grGrid2.Location = New System.Drawing.Point(10, 228)
        Me.grGrid2.Name = "grGrid2"
        Me.grGrid2.Redraw = False
        Me.grGrid2.SelectionMode = VBLibrary.MSFlexGridLib.SelectionModeSettings.flexSelectionByRow
        Me.grGrid2.Size = New System.Drawing.Size(767, 249)
        Me.grGrid2.TabIndex = 18
        '
        'txeCompet
        '
        Me.txeCompet.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskExcludeLiterals
        Me.txeCompet.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txeCompet.Enabled = False
        Me.txeCompet.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txeCompet.HidePromptOnLeave = True
        Me.txeCompet.Location = New System.Drawing.Point(82, 22)
        Me.txeCompet.Mask = "####\/##"
        Me.txeCompet.Name = "txeCompet"
        Me.txeCompet.ResetOnPrompt = False
        Me.txeCompet.ResetOnSpace = False
        Me.txeCompet.Size = New System.Drawing.Size(61, 20)
        Me.txeCompet.TabIndex = 23
        Me.txeCompet.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(14, 25)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(69, 13)
        Me.Label8.TabIndex = 15
        Me.Label8.Text = "Competência"
        '
        'Shape
        '
        Me.Shape.BorderColor = System.Drawing.SystemColors.ControlDark
        Me.Shape.Container = Me.Frame2
        Me.Shape.FillColor = System.Drawing.SystemColors.Control
        Me.Shape.Height = 1005.0!
        Me.Shape.Left = 60.0!
        Me.Shape.Name = "Shape"
        Me.Shape.Name6 = "Shape"
        Me.Shape.ParentForm = Me
        Me.Shape.Top = 2040.0!
        Me.Shape.Width = 5535.0!
        '
        'picTitulo
        '
        Me.picTitulo.BackColor = System.Drawing.SystemColors.HighlightText
        Me.picTitulo.BorderStyle = VBLibrary.VB6BorderStyleConstants.vbFixedSingle
        Me.picTitulo.Controls.Add(Me.lblTitulo)
        Me.picTitulo.Controls.Add(Me.lblSubtitulo)
        Me.picTitulo.Dock = System.Windows.Forms.DockStyle.Top
        Me.picTitulo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.picTitulo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.picTitulo.Location = New System.Drawing.Point(0, 0)
        Me.picTitulo.Name = "picTitulo"
        Me.picTitulo.Size = New System.Drawing.Size(788, 49)
        Me.picTitulo.TabIndex = 9
        '
        'lblTitulo
        '
        Me.lblTitulo.AutoSize = True
        Me.lblTitulo.BackColor = System.Drawing.SystemColors.Control
        Me.lblTitulo.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.lblTitulo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitulo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTitulo.Location = New System.Drawing.Point(12, 8)
        Me.lblTitulo.Name = "lblTitulo"
        Me.lblTitulo.Size = New System.Drawing.Size(66, 13)
        Me.lblTitulo.TabIndex = 10
        Me.lblTitulo.Text = "Atividades"
        '
        'lblSubtitulo
        '
        Me.lblSubtitulo.AutoSize = True
        Me.lblSubtitulo.BackColor = System.Drawing.SystemColors.Control
        Me.lblSubtitulo.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.lblSubtitulo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSubtitulo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSubtitulo.Location = New System.Drawing.Point(28, 28)
        Me.lblSubtitulo.Name = "lblSubtitulo"
        Me.lblSubtitulo.Size = New System.Drawing.Size(185, 13)
        Me.lblSubtitulo.TabIndex = 11
        Me.lblSubtitulo.Text = "Cadastro das Atividades dos Usuários"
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
        Me.CRTBAR1.Size = New System.Drawing.Size(788, 39)
        Me.CRTBAR1.TabIndex = 8
        '
        'F77AtivExecuta
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BorderStyle = VBLibrary.VBRUN.FormBorderStyleConstants.vbFixedSingle
        Me.ClientSize = New System.Drawing.Size(788, 586)
        Me.Controls.Add(Me.CRTBAR1)
        Me.Controls.Add(Me.picTitulo)
        Me.Controls.Add(Me.Frame)
        Me.HelpContextID = 170203000
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(0, 4)
        Me.MaxButton = False
        Me.MDIChild = True
        Me.MinButton = False
        Me.MinimizeBox = False
        Me.Name = "F77AtivExecuta"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Cadastros"
        Me.Frame.ResumeLayout(False)
        Me.Frame.PerformLayout()
        Me.Frame2.ResumeLayout(False)
        Me.Frame2.PerformLayout()
        CType(Me.PL1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grGrid2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Shape, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picTitulo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.picTitulo.ResumeLayout(False)
        Me.picTitulo.PerformLayout()
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Public cmdOper As VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)
    Public WithEvents Frame As VBLibrary.VB6Frame
    Public WithEvents cmdOper_001 As VBLibrary.VB6CommandButton
    Public WithEvents Frame2 As VBLibrary.VB6Frame
    Public WithEvents cmdPlist As VBLibrary.VB6CommandButton
    Public WithEvents txcodAtividadeReal As VBLibrary.VB6TextBox
    Public WithEvents ChkAtivRealizada As VBLibrary.VB6CheckBox
    Public WithEvents TxDataPrevista As VBLibrary.VB6MaskEdBox
    Public WithEvents txDataRealizacao As VBLibrary.VB6MaskEdBox
    Public WithEvents TxCompetencia As VBLibrary.VB6MaskEdBox
    Public WithEvents Shape As VBLibrary.VB6Shape
    Public WithEvents Label1 As VBLibrary.VB6Label
    Public WithEvents Label2 As VBLibrary.VB6Label
    Public WithEvents Label10 As VBLibrary.VB6Label
    Public WithEvents Label4 As VBLibrary.VB6Label
    Public WithEvents lblAtividade As VBLibrary.VB6Label
    Public WithEvents cmdSp1Esq As VBLibrary.VB6CommandButton
    Public WithEvents cmdSP1Dir As VBLibrary.VB6CommandButton
    Public WithEvents PL1 As CRPLst80.PL
    Public WithEvents grGrid As VBLibrary.VB6MSFlexGrid
    Public WithEvents grGrid2 As VBLibrary.VB6MSFlexGrid
    Public WithEvents txeCompet As VBLibrary.VB6MaskEdBox
    Public WithEvents Label8 As VBLibrary.VB6Label
    Public WithEvents picTitulo As VBLibrary.VB6PictureBox
    Public WithEvents lblSubtitulo As VBLibrary.VB6Label
    Public WithEvents lblTitulo As VBLibrary.VB6Label
    Public WithEvents CRTBAR1 As CRToolBar80.CRTBAR
End Class
