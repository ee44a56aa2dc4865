<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class f76FichaFinancOcorrencia
    Inherits VBLibrary.VB6Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        Try
            If Disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(Disposing)
        End Try
    End Sub

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f76FichaFinancOcorrencia))
        Me.Frame1 = New VBLibrary.VB6Frame
        Me.chkDecimais = New VBLibrary.VB6CheckBox
        Me.chkTpOrdem = New VBLibrary.VB6CheckBox
        Me.CRTBAR1 = New CRToolBar80.CRTBAR
        Me.Picture1 = New VBLibrary.VB6PictureBox
        Me.Label4 = New VBLibrary.VB6Label
        Me.Label5 = New VBLibrary.VB6Label
        Me.PL1 = New CRPLst80.PL
        Me.frEdicao = New VBLibrary.VB6Frame
        Me.chkProcMovIntFin = New VBLibrary.VB6CheckBox
        Me.cmdPlist = New VBLibrary.VB6CommandButton
        Me.cmdExclui = New VBLibrary.VB6CommandButton
        Me.txRub = New VBLibrary.VB6TextBox
        Me.txRef = New VBLibrary.VB6TextBox
        Me.txVal = New VBLibrary.VB6TextBox
        Me.cmdGrava = New VBLibrary.VB6CommandButton
        Me.Label1 = New VBLibrary.VB6Label
        Me.Label2 = New VBLibrary.VB6Label
        Me.Label3 = New VBLibrary.VB6Label
        Me.stBar = New VBLibrary.VB6StatusBar
        Me.stBar_Control = New System.Windows.Forms.StatusStrip
        Me.stBar_Panel1 = New System.Windows.Forms.ToolStripStatusLabel
        Me.stBar_Panel2 = New System.Windows.Forms.ToolStripStatusLabel
        Me.stBar_Panel3 = New System.Windows.Forms.ToolStripStatusLabel
        Me.stBar_Panel4 = New System.Windows.Forms.ToolStripStatusLabel
        Me.stBar_Panel5 = New System.Windows.Forms.ToolStripStatusLabel
        Me.stBar_Panel6 = New System.Windows.Forms.ToolStripStatusLabel
        Me.Grid1 = New VBLibrary.VB6MSFlexGrid
        Me.cmdDadosFunc = New VBLibrary.VB6CommandButton
        Me.CRMATR1 = New CRSelMat80.CRMATR
        Me.Frame1.SuspendLayout()
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Picture1.SuspendLayout()
        CType(Me.PL1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frEdicao.SuspendLayout()
        CType(Me.stBar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.stBar_Control.SuspendLayout()
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CRMATR1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.chkDecimais)
        Me.Frame1.Controls.Add(Me.chkTpOrdem)
        Me.Frame1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(416, 492)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Size = New System.Drawing.Size(193, 57)
        Me.Frame1.TabIndex = 18
        Me.Frame1.TabStop = False
        '
        'chkDecimais
        '
        Me.chkDecimais.BackColor = System.Drawing.SystemColors.Control
        Me.chkDecimais.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDecimais.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDecimais.Location = New System.Drawing.Point(20, 12)
        Me.chkDecimais.Name = "chkDecimais"
        Me.chkDecimais.Size = New System.Drawing.Size(168, 16)
        Me.chkDecimais.TabIndex = 20
        Me.chkDecimais.Text = "Usar quatro  casas decimais"
        Me.chkDecimais.UseVisualStyleBackColor = False
        '
        'chkTpOrdem
        '
        Me.chkTpOrdem.BackColor = System.Drawing.SystemColors.Control
        Me.chkTpOrdem.Checked = True
        Me.chkTpOrdem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkTpOrdem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkTpOrdem.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkTpOrdem.Location = New System.Drawing.Point(20, 36)
        Me.chkTpOrdem.Name = "chkTpOrdem"
        Me.chkTpOrdem.Size = New System.Drawing.Size(168, 16)
        Me.chkTpOrdem.TabIndex = 19
        Me.chkTpOrdem.Text = "Ordenação Tipo e Rubrica"
        Me.ToolTip1.SetToolTip(Me.chkTpOrdem, "A ordenação do conjunto de rubricas pode ser por tipo de rubrica e código de rubr" & _
                "ica ou simplesmente por código de rubrica.")
        Me.chkTpOrdem.UseVisualStyleBackColor = False
        '
        'CRTBAR1
        '
        Me.CRTBAR1.Align = VBLibrary.VBRUN.AlignConstants.vbAlignTop
        Me.CRTBAR1.BackColor = System.Drawing.SystemColors.Control
        Me.CRTBAR1.Dock = System.Windows.Forms.DockStyle.Top
        Me.CRTBAR1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CRTBAR1.Location = New System.Drawing.Point(0, 49)
        Me.CRTBAR1.Name = "CRTBAR1"
        Me.CRTBAR1.Size = New System.Drawing.Size(620, 39)
        Me.CRTBAR1.TabIndex = 14
        '
        'Picture1
        '
        Me.Picture1.AutoSize = True
        Me.Picture1.BackColor = System.Drawing.SystemColors.Window
        Me.Picture1.BorderStyle = VBLibrary.VB6BorderStyleConstants.vbFixedSingle
        Me.Picture1.Controls.Add(Me.Label4)
        Me.Picture1.Controls.Add(Me.Label5)
        Me.Picture1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Picture1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Picture1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Picture1.Location = New System.Drawing.Point(0, 0)
        Me.Picture1.Name = "Picture1"
        Me.Picture1.Size = New System.Drawing.Size(620, 49)
        Me.Picture1.TabIndex = 13
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(12, 8)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(191, 13)
        Me.Label4.TabIndex = 15
        Me.Label4.Text = "Ocorrências da Ficha Financeira"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(36, 24)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(337, 13)
        Me.Label5.TabIndex = 16
        Me.Label5.Text = "Lista as ocorrências da Ficha Financeira e permite a sua manutenção."
        '
        'PL1
        '
        Me.PL1.BackColor = System.Drawing.SystemColors.Control
        Me.PL1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PL1.InvisibleAtRuntime = True
        Me.PL1.KeyPreview = True
        Me.PL1.Location = New System.Drawing.Point(412, 552)
        Me.PL1.Name = "PL1"
        Me.PL1.Size = New System.Drawing.Size(22, 22)
        Me.PL1.TabIndex = 19
        '
        'frEdicao
        '
        Me.frEdicao.BackColor = System.Drawing.SystemColors.Control
        Me.frEdicao.Controls.Add(Me.chkProcMovIntFin)
        Me.frEdicao.Controls.Add(Me.cmdPlist)
        Me.frEdicao.Controls.Add(Me.cmdExclui)
        Me.frEdicao.Controls.Add(Me.txRub)
        Me.frEdicao.Controls.Add(Me.txRef)
        Me.frEdicao.Controls.Add(Me.txVal)
        Me.frEdicao.Controls.Add(Me.cmdGrava)
        Me.frEdicao.Controls.Add(Me.Label1)
        Me.frEdicao.Controls.Add(Me.Label2)
        Me.frEdicao.Controls.Add(Me.Label3)
        Me.frEdicao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frEdicao.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frEdicao.Location = New System.Drawing.Point(4, 112)
        Me.frEdicao.Name = "frEdicao"
        Me.frEdicao.Size = New System.Drawing.Size(609, 61)
        Me.frEdicao.TabIndex = 8
        Me.frEdicao.TabStop = False
        Me.frEdicao.Text = "Entrada/Edição de Dados"
        '
        'chkProcMovIntFin
        '
        Me.chkProcMovIntFin.BackColor = System.Drawing.SystemColors.Control
        Me.chkProcMovIntFin.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkProcMovIntFin.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkProcMovIntFin.Location = New System.Drawing.Point(409, 12)
        Me.chkProcMovIntFin.Name = "chkProcMovIntFin"
        Me.chkProcMovIntFin.Size = New System.Drawing.Size(195, 16)
        Me.chkProcMovIntFin.TabIndex = 21
        Me.chkProcMovIntFin.Text = "Processado Integração Financeira"
        Me.chkProcMovIntFin.UseVisualStyleBackColor = False
        '
        'cmdPlist
        '
        Me.cmdPlist.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPlist.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPlist.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPlist.Location = New System.Drawing.Point(68, 35)
        Me.cmdPlist.Name = "cmdPlist"
        Me.cmdPlist.Picture = CType(resources.GetObject("cmdPlist.Picture"), System.Drawing.Image)
        Me.cmdPlist.Size = New System.Drawing.Size(24, 22)
        Me.cmdPlist.TabIndex = 0
        Me.cmdPlist.Text = "..."
        Me.cmdPlist.UseVisualStyleBackColor = False
        '
        'cmdExclui
        '
        Me.cmdExclui.BackColor = System.Drawing.SystemColors.Control
        Me.cmdExclui.Enabled = False
        Me.cmdExclui.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdExclui.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdExclui.Location = New System.Drawing.Point(520, 32)
        Me.cmdExclui.Name = "cmdExclui"
        Me.cmdExclui.Size = New System.Drawing.Size(73, 22)
        Me.cmdExclui.TabIndex = 9
        Me.cmdExclui.TabStop = False
        Me.cmdExclui.Text = "&Exclui"
        Me.cmdExclui.UseVisualStyleBackColor = False
        '
        'txRub
        '
        Me.txRub.BackColor = System.Drawing.SystemColors.Control
        Me.txRub.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txRub.Location = New System.Drawing.Point(16, 36)
        Me.txRub.Name = "txRub"
        Me.txRub.Size = New System.Drawing.Size(49, 20)
        Me.txRub.TabIndex = 1
        '
        'txRef
        '
        Me.txRef.BackColor = System.Drawing.Color.White
        Me.txRef.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txRef.Location = New System.Drawing.Point(113, 36)
        Me.txRef.MaxLength = 15
        Me.txRef.Multiline = True
        Me.txRef.Name = "txRef"
        Me.txRef.Size = New System.Drawing.Size(121, 19)
        Me.txRef.TabIndex = 2
        Me.txRef.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txVal
        '
        Me.txVal.BackColor = System.Drawing.Color.White
        Me.txVal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txVal.Location = New System.Drawing.Point(252, 36)
        Me.txVal.MaxLength = 18
        Me.txVal.Multiline = True
        Me.txVal.Name = "txVal"
        Me.txVal.Size = New System.Drawing.Size(145, 19)
        Me.txVal.TabIndex = 3
        Me.txVal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cmdGrava
        '
        Me.cmdGrava.BackColor = System.Drawing.SystemColors.Control
        Me.cmdGrava.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdGrava.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdGrava.Location = New System.Drawing.Point(424, 32)
        Me.cmdGrava.Name = "cmdGrava"
        Me.cmdGrava.Size = New System.Drawing.Size(73, 22)
        Me.cmdGrava.TabIndex = 4
        Me.cmdGrava.Text = "&Grava"
        Me.cmdGrava.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.Appearance = VBLibrary.VB6AppearanceConstants.vbFlat
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Label1.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(13, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(44, 13)
        Me.Label1.TabIndex = 12
        Me.Label1.Text = "Rubrica"
        '
        'Label2
        '
        Me.Label2.Appearance = VBLibrary.VB6AppearanceConstants.vbFlat
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.Window
        Me.Label2.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(109, 20)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(59, 13)
        Me.Label2.TabIndex = 11
        Me.Label2.Text = "Referência"
        '
        'Label3
        '
        Me.Label3.Appearance = VBLibrary.VB6AppearanceConstants.vbFlat
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.SystemColors.Window
        Me.Label3.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(249, 20)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(31, 13)
        Me.Label3.TabIndex = 10
        Me.Label3.Text = "Valor"
        '
        'stBar
        '
        Me.stBar.Location = New System.Drawing.Point(0, 88)
        Me.stBar.Name = "stBar"
        Me.stBar.Size = New System.Drawing.Size(2, 2)
        Me.stBar.StatusStrip = Me.stBar_Control
        '
        'stBar_Control
        '
        Me.stBar_Control.BackColor = System.Drawing.SystemColors.Control
        Me.stBar_Control.Dock = System.Windows.Forms.DockStyle.None
        Me.stBar_Control.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.stBar_Control.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.stBar_Panel1, Me.stBar_Panel2, Me.stBar_Panel3, Me.stBar_Panel4, Me.stBar_Panel5, Me.stBar_Panel6})
        Me.stBar_Control.Location = New System.Drawing.Point(0, 88)
        Me.stBar_Control.Name = "stBar_Control"
        Me.stBar_Control.ShowItemToolTips = True
        Me.stBar_Control.Size = New System.Drawing.Size(605, 22)
        Me.stBar_Control.TabIndex = 7
        '
        'stBar_Panel1
        '
        Me.stBar_Panel1.AutoSize = False
        Me.stBar_Panel1.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.All
        Me.stBar_Panel1.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me.stBar_Panel1.DoubleClickEnabled = True
        Me.stBar_Panel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.stBar_Panel1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.stBar_Panel1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.stBar_Panel1.Name = "stBar_Panel1"
        Me.stBar_Panel1.Size = New System.Drawing.Size(98, 17)
        Me.stBar_Panel1.Tag = "MinWidth" & Global.Microsoft.VisualBasic.ChrW(13) & "950" & Global.Microsoft.VisualBasic.ChrW(10)
        Me.stBar_Panel1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.stBar_Panel1.ToolTipText = "Matrícula"
        '
        'stBar_Panel2
        '
        Me.stBar_Panel2.AutoSize = False
        Me.stBar_Panel2.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.All
        Me.stBar_Panel2.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me.stBar_Panel2.DoubleClickEnabled = True
        Me.stBar_Panel2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.stBar_Panel2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.stBar_Panel2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.stBar_Panel2.Name = "stBar_Panel2"
        Me.stBar_Panel2.Size = New System.Drawing.Size(98, 17)
        Me.stBar_Panel2.Tag = "MinWidth" & Global.Microsoft.VisualBasic.ChrW(13) & "3900" & Global.Microsoft.VisualBasic.ChrW(10)
        Me.stBar_Panel2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.stBar_Panel2.ToolTipText = "Nome do Colaborador"
        '
        'stBar_Panel3
        '
        Me.stBar_Panel3.AutoSize = False
        Me.stBar_Panel3.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.All
        Me.stBar_Panel3.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me.stBar_Panel3.DoubleClickEnabled = True
        Me.stBar_Panel3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.stBar_Panel3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.stBar_Panel3.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.stBar_Panel3.Name = "stBar_Panel3"
        Me.stBar_Panel3.Size = New System.Drawing.Size(98, 17)
        Me.stBar_Panel3.Tag = "MinWidth" & Global.Microsoft.VisualBasic.ChrW(13) & "650" & Global.Microsoft.VisualBasic.ChrW(10)
        Me.stBar_Panel3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.stBar_Panel3.ToolTipText = "Número da Filial"
        '
        'stBar_Panel4
        '
        Me.stBar_Panel4.AutoSize = False
        Me.stBar_Panel4.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.All
        Me.stBar_Panel4.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me.stBar_Panel4.DoubleClickEnabled = True
        Me.stBar_Panel4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.stBar_Panel4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.stBar_Panel4.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.stBar_Panel4.Name = "stBar_Panel4"
        Me.stBar_Panel4.Size = New System.Drawing.Size(98, 17)
        Me.stBar_Panel4.Tag = "MinWidth" & Global.Microsoft.VisualBasic.ChrW(13) & "1230" & Global.Microsoft.VisualBasic.ChrW(10)
        Me.stBar_Panel4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.stBar_Panel4.ToolTipText = "Data de Início de Vigência da Folha"
        '
        'stBar_Panel5
        '
        Me.stBar_Panel5.AutoSize = False
        Me.stBar_Panel5.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.All
        Me.stBar_Panel5.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me.stBar_Panel5.DoubleClickEnabled = True
        Me.stBar_Panel5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.stBar_Panel5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.stBar_Panel5.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.stBar_Panel5.Name = "stBar_Panel5"
        Me.stBar_Panel5.Size = New System.Drawing.Size(98, 17)
        Me.stBar_Panel5.Tag = "MinWidth" & Global.Microsoft.VisualBasic.ChrW(13) & "1230" & Global.Microsoft.VisualBasic.ChrW(10)
        Me.stBar_Panel5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.stBar_Panel5.ToolTipText = "Data de Fim de Vigência da Folha"
        '
        'stBar_Panel6
        '
        Me.stBar_Panel6.AutoSize = False
        Me.stBar_Panel6.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.All
        Me.stBar_Panel6.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me.stBar_Panel6.DoubleClickEnabled = True
        Me.stBar_Panel6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.stBar_Panel6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.stBar_Panel6.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.stBar_Panel6.Name = "stBar_Panel6"
        Me.stBar_Panel6.Size = New System.Drawing.Size(98, 17)
        Me.stBar_Panel6.Tag = "MinWidth" & Global.Microsoft.VisualBasic.ChrW(13) & "1230" & Global.Microsoft.VisualBasic.ChrW(10)
        Me.stBar_Panel6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.stBar_Panel6.ToolTipText = "Data de Pagamento da Folha"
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
        Me.Grid1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Grid1.ForeColorFixed = System.Drawing.Color.Empty
        Me.Grid1.ForeColorSel = System.Drawing.Color.White
        Me.Grid1.FormatString = Nothing
        Me.Grid1.GridColor = System.Drawing.Color.Empty
        Me.Grid1.GridColorFixed = System.Drawing.Color.Empty
        Me.Grid1.GridLines = VBLibrary.MSFlexGridLib.GridLineSettings.flexGridNone
        Me.Grid1.GridLinesFixed = VBLibrary.MSFlexGridLib.GridLineSettings.flexGridNone
        Me.Grid1.GridLineWidth = CType(0, Short)
        Me.Grid1.HighLight = VBLibrary.MSFlexGridLib.HighLightSettings.flexHighlightNever
        Me.Grid1.Location = New System.Drawing.Point(4, 176)
        Me.Grid1.Name = "Grid1"
        Me.Grid1.Redraw = False
        Me.Grid1.ScrollBars = VBLibrary.MSFlexGridLib.ScrollBarsSettings.flexScrollBarVertical
        Me.Grid1.Size = New System.Drawing.Size(610, 309)
        Me.Grid1.TabIndex = 6
        '
        'cmdDadosFunc
        '
        Me.cmdDadosFunc.BackColor = System.Drawing.SystemColors.Control
        Me.cmdDadosFunc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDadosFunc.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDadosFunc.Location = New System.Drawing.Point(448, 560)
        Me.cmdDadosFunc.Name = "cmdDadosFunc"
        Me.cmdDadosFunc.Size = New System.Drawing.Size(161, 22)
        Me.cmdDadosFunc.TabIndex = 5
        Me.cmdDadosFunc.Text = "Cabeçalho da Ficha"
        Me.cmdDadosFunc.UseVisualStyleBackColor = False
        '
        'CRMATR1
        '
        Me.CRMATR1.BackColor = System.Drawing.SystemColors.Control
        Me.CRMATR1.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.CRMATR1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CRMATR1.Location = New System.Drawing.Point(1, 492)
        Me.CRMATR1.MaximumSize = New System.Drawing.Size(694, 98)
        Me.CRMATR1.MinimumSize = New System.Drawing.Size(414, 76)
        Me.CRMATR1.Name = "CRMATR1"
        Me.CRMATR1.ScaleMode = VBLibrary.VBRUN.ScaleModeConstants.vbPixels
        Me.CRMATR1.Size = New System.Drawing.Size(414, 98)
        Me.CRMATR1.TabIndex = 17
        '
        'f76FichaFinancOcorrencia
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.ClientSize = New System.Drawing.Size(620, 588)
        Me.Controls.Add(Me.stBar)
        Me.Controls.Add(Me.CRTBAR1)
        Me.Controls.Add(Me.Picture1)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.PL1)
        Me.Controls.Add(Me.frEdicao)
        Me.Controls.Add(Me.Grid1)
        Me.Controls.Add(Me.cmdDadosFunc)
        Me.Controls.Add(Me.CRMATR1)
        Me.Controls.Add(Me.stBar_Control)
        Me.HelpContextID = 60206200
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(19, 59)
        Me.MaxButton = False
        Me.MDIChild = True
        Me.Name = "f76FichaFinancOcorrencia"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Ficha Financeira"
        Me.Frame1.ResumeLayout(False)
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Picture1.ResumeLayout(False)
        Me.Picture1.PerformLayout()
        CType(Me.PL1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frEdicao.ResumeLayout(False)
        Me.frEdicao.PerformLayout()
        CType(Me.stBar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.stBar_Control.ResumeLayout(False)
        Me.stBar_Control.PerformLayout()
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CRMATR1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents Frame1 As VBLibrary.VB6Frame
    Public WithEvents chkDecimais As VBLibrary.VB6CheckBox
    Public WithEvents chkTpOrdem As VBLibrary.VB6CheckBox
    Public WithEvents CRTBAR1 As CRToolBar80.CRTBAR
    Public WithEvents Picture1 As VBLibrary.VB6PictureBox
    Public WithEvents Label5 As VBLibrary.VB6Label
    Public WithEvents Label4 As VBLibrary.VB6Label
    Public WithEvents PL1 As CRPLst80.PL
    Public WithEvents frEdicao As VBLibrary.VB6Frame
    Public WithEvents chkProcMovIntFin As VBLibrary.VB6CheckBox
    Public WithEvents cmdPlist As VBLibrary.VB6CommandButton
    Public WithEvents cmdExclui As VBLibrary.VB6CommandButton
    Public WithEvents txRub As VBLibrary.VB6TextBox
    Public WithEvents txRef As VBLibrary.VB6TextBox
    Public WithEvents txVal As VBLibrary.VB6TextBox
    Public WithEvents cmdGrava As VBLibrary.VB6CommandButton
    Public WithEvents Label1 As VBLibrary.VB6Label
    Public WithEvents Label2 As VBLibrary.VB6Label
    Public WithEvents Label3 As VBLibrary.VB6Label
    Public WithEvents stBar As VBLibrary.VB6StatusBar
    Public WithEvents Grid1 As VBLibrary.VB6MSFlexGrid
    Public WithEvents cmdDadosFunc As VBLibrary.VB6CommandButton
    Public WithEvents CRMATR1 As CRSelMat80.CRMATR
    Public WithEvents stBar_Control As System.Windows.Forms.StatusStrip
    Public WithEvents stBar_Panel1 As System.Windows.Forms.ToolStripStatusLabel
    Public WithEvents stBar_Panel2 As System.Windows.Forms.ToolStripStatusLabel
    Public WithEvents stBar_Panel3 As System.Windows.Forms.ToolStripStatusLabel
    Public WithEvents stBar_Panel4 As System.Windows.Forms.ToolStripStatusLabel
    Public WithEvents stBar_Panel5 As System.Windows.Forms.ToolStripStatusLabel
    Public WithEvents stBar_Panel6 As System.Windows.Forms.ToolStripStatusLabel
End Class
