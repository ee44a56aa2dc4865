Imports VBLibrary

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f76MovImportacao
#Region "Windows Form Designer generated code "
	'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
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

    Public opIdentCol As VB6ControlArray(Of VB6OptionButton)
    Public optRefHr As VB6ControlArray(Of VB6OptionButton)

	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f76MovImportacao))
        Me.chkSepVirgula = New VBLibrary.VB6CheckBox()
        Me.chkAfastados = New VBLibrary.VB6CheckBox()
        Me.Picture1 = New VBLibrary.VB6PictureBox()
        Me.Label11 = New VBLibrary.VB6Label()
        Me.Label12 = New VBLibrary.VB6Label()
        Me.chkRescindidos = New VBLibrary.VB6CheckBox()
        Me.SSTab1 = New VBLibrary.VB6SSTab()
        Me.SSTab1_TabPage0 = New System.Windows.Forms.TabPage()
        Me.lblMensTpPess = New VBLibrary.VB6Label()
        Me.lblAgrupMatr = New VBLibrary.VB6Label()
        Me.Label6 = New VBLibrary.VB6Label()
        Me.Label10 = New VBLibrary.VB6Label()
        Me.SSTab1_TabPage1 = New System.Windows.Forms.TabPage()
        Me.frErroFatal = New VBLibrary.VB6Frame()
        Me.chkCompet = New VBLibrary.VB6CheckBox()
        Me.chkCodFolha = New VBLibrary.VB6CheckBox()
        Me.chkInterrompe = New VBLibrary.VB6CheckBox()
        Me.SSTab1_TabPage2 = New System.Windows.Forms.TabPage()
        Me.Label13 = New VBLibrary.VB6Label()
        Me.Frame2 = New VBLibrary.VB6Frame()
        Me.opIdentCol_000 = New VBLibrary.VB6OptionButton()
        Me.opIdentCol_001 = New VBLibrary.VB6OptionButton()
        Me.Frame1 = New VBLibrary.VB6Frame()
        Me.optRefHr_001 = New VBLibrary.VB6OptionButton()
        Me.optRefHr_000 = New VBLibrary.VB6OptionButton()
        Me.Label9 = New VBLibrary.VB6Label()
        Me.chkSomaMov = New VBLibrary.VB6CheckBox()
        Me.cmdPList = New VBLibrary.VB6CommandButton()
        Me.CMDialog1_old = New VBLibrary.VB6CommonDialog()
        Me.txeTpFol = New VBLibrary.VB6MaskEdBox()
        Me.txeCompet = New VBLibrary.VB6MaskEdBox()
        Me.cmdDesfaz = New VBLibrary.VB6CommandButton()
        Me.txIdProc = New VBLibrary.VB6TextBox()
        Me.txDtFimVig = New VBLibrary.VB6TextBox()
        Me.txDtIniVig = New VBLibrary.VB6TextBox()
        Me.txNomeFol = New VBLibrary.VB6TextBox()
        Me.cmdProcessa = New VBLibrary.VB6CommandButton()
        Me.cmdAbre = New VBLibrary.VB6CommandButton()
        Me.txArqMov = New VBLibrary.VB6TextBox()
        Me.CRTBAR1 = New CRToolBar80.CRTBAR()
        Me.Label15 = New VBLibrary.VB6Label()
        Me.Label14 = New VBLibrary.VB6Label()
        Me.Label5 = New VBLibrary.VB6Label()
        Me.Label2 = New VBLibrary.VB6Label()
        Me.Shape2 = New VBLibrary.VB6Shape()
        Me.Label8 = New VBLibrary.VB6Label()
        Me.Label7 = New VBLibrary.VB6Label()
        Me.Label3 = New VBLibrary.VB6Label()
        Me.Label4 = New VBLibrary.VB6Label()
        Me.Label1 = New VBLibrary.VB6Label()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Picture1.SuspendLayout()
        CType(Me.SSTab1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SSTab1.SuspendLayout()
        Me.SSTab1_TabPage0.SuspendLayout()
        Me.SSTab1_TabPage1.SuspendLayout()
        Me.frErroFatal.SuspendLayout()
        Me.SSTab1_TabPage2.SuspendLayout()
        Me.Frame2.SuspendLayout()
        Me.Frame1.SuspendLayout()
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Shape2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'chkSepVirgula
        '
        Me.chkSepVirgula.BackColor = System.Drawing.SystemColors.Control
        Me.chkSepVirgula.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSepVirgula.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkSepVirgula.Location = New System.Drawing.Point(8, 446)
        Me.chkSepVirgula.Name = "chkSepVirgula"
        Me.chkSepVirgula.Size = New System.Drawing.Size(238, 17)
        Me.chkSepVirgula.TabIndex = 41
        Me.chkSepVirgula.Text = "Campos Separados por Ponto e Vírgula"
        Me.chkSepVirgula.UseVisualStyleBackColor = False
        '
        'chkAfastados
        '
        Me.chkAfastados.BackColor = System.Drawing.SystemColors.Control
        Me.chkAfastados.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAfastados.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkAfastados.Location = New System.Drawing.Point(228, 288)
        Me.chkAfastados.Name = "chkAfastados"
        Me.chkAfastados.Size = New System.Drawing.Size(207, 17)
        Me.chkAfastados.TabIndex = 32
        Me.chkAfastados.Text = "Importa Lançamentos para Afastados"
        Me.chkAfastados.UseVisualStyleBackColor = False
        '
        'Picture1
        '
        Me.Picture1.BackColor = System.Drawing.SystemColors.Window
        Me.Picture1.BorderStyle = VBLibrary.VB6BorderStyleConstants.vb6FixedSingle
        Me.Picture1.Controls.Add(Me.Label11)
        Me.Picture1.Controls.Add(Me.Label12)
        Me.Picture1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Picture1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Picture1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Picture1.Location = New System.Drawing.Point(0, 0)
        Me.Picture1.Name = "Picture1"
        Me.Picture1.Size = New System.Drawing.Size(436, 49)
        Me.Picture1.TabIndex = 33
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.SystemColors.Control
        Me.Label11.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(8, 4)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(159, 13)
        Me.Label11.TabIndex = 34
        Me.Label11.Text = "Importação de Movimentos"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.SystemColors.Control
        Me.Label12.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(36, 24)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(349, 13)
        Me.Label12.TabIndex = 35
        Me.Label12.Text = "Importa lançamentos de um arquivo texto (ASCII) p/ a folha selecionada."
        '
        'chkRescindidos
        '
        Me.chkRescindidos.BackColor = System.Drawing.SystemColors.Control
        Me.chkRescindidos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkRescindidos.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkRescindidos.Location = New System.Drawing.Point(8, 288)
        Me.chkRescindidos.Name = "chkRescindidos"
        Me.chkRescindidos.Size = New System.Drawing.Size(219, 16)
        Me.chkRescindidos.TabIndex = 31
        Me.chkRescindidos.Text = "Importa Lançamentos para Rescindidos"
        Me.chkRescindidos.UseVisualStyleBackColor = False
        '
        'SSTab1
        '
        Me.SSTab1.Controls.Add(Me.SSTab1_TabPage0)
        Me.SSTab1.Controls.Add(Me.SSTab1_TabPage1)
        Me.SSTab1.Controls.Add(Me.SSTab1_TabPage2)
        Me.SSTab1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab1.ItemSize = New System.Drawing.Size(62, 20)
        Me.SSTab1.Location = New System.Drawing.Point(8, 308)
        Me.SSTab1.Multiline = True
        Me.SSTab1.Name = "SSTab1"
        Me.SSTab1.SelectedIndex = 0
        Me.SSTab1.ShowToolTips = True
        Me.SSTab1.Size = New System.Drawing.Size(424, 105)
        Me.SSTab1.SizeMode = System.Windows.Forms.TabSizeMode.FillToRight
        Me.SSTab1.Tab = 0
        Me.SSTab1.TabCaptionAlignment = System.Drawing.StringAlignment.Center
        Me.SSTab1.TabIndex = 23
        Me.SSTab1.TabMaxWidth = 0.0!
        '
        'SSTab1_TabPage0
        '
        Me.SSTab1_TabPage0.BackColor = System.Drawing.SystemColors.Control
        Me.SSTab1_TabPage0.Controls.Add(Me.lblMensTpPess)
        Me.SSTab1_TabPage0.Controls.Add(Me.lblAgrupMatr)
        Me.SSTab1_TabPage0.Controls.Add(Me.Label6)
        Me.SSTab1_TabPage0.Controls.Add(Me.Label10)
        Me.SSTab1_TabPage0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab1_TabPage0.Location = New System.Drawing.Point(4, 24)
        Me.SSTab1_TabPage0.Name = "SSTab1_TabPage0"
        Me.SSTab1_TabPage0.Size = New System.Drawing.Size(416, 77)
        Me.SSTab1_TabPage0.TabIndex = 0
        Me.SSTab1_TabPage0.Text = "Tipo de Pessoa"
        '
        'lblMensTpPess
        '
        Me.lblMensTpPess.BackColor = System.Drawing.SystemColors.Control
        Me.lblMensTpPess.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
        Me.lblMensTpPess.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMensTpPess.ForeColor = System.Drawing.Color.Red
        Me.lblMensTpPess.Location = New System.Drawing.Point(11, 34)
        Me.lblMensTpPess.Name = "lblMensTpPess"
        Me.lblMensTpPess.Size = New System.Drawing.Size(398, 41)
        Me.lblMensTpPess.TabIndex = 43
        Me.lblMensTpPess.Text = "Caso não seja informado o tipo de pessoa e a matrícula informada seja única, o la" & _
            "nçamento será atribuído a esta matrícula, se a matrícula se repetir na empresa o" & _
            " lançamento será rejeitado."
        '
        'lblAgrupMatr
        '
        Me.lblAgrupMatr.BackColor = System.Drawing.SystemColors.Control
        Me.lblAgrupMatr.BorderStyle = VBLibrary.VB6BorderStyleConstants.vb6FixedSingle
        Me.lblAgrupMatr.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAgrupMatr.ForeColor = System.Drawing.Color.Red
        Me.lblAgrupMatr.Location = New System.Drawing.Point(153, 4)
        Me.lblAgrupMatr.Name = "lblAgrupMatr"
        Me.lblAgrupMatr.Size = New System.Drawing.Size(69, 17)
        Me.lblAgrupMatr.TabIndex = 26
        Me.lblAgrupMatr.Text = "MÚLTIPLO"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(11, 4)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(138, 13)
        Me.Label6.TabIndex = 25
        Me.Label6.Text = "Agrupamento de Matrículas"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.SystemColors.Control
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Blue
        Me.Label10.Location = New System.Drawing.Point(10, 20)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(349, 13)
        Me.Label10.TabIndex = 24
        Me.Label10.Text = "Se não informado no arquivo, assume o Tipo de Pessoa  do Colaborador"
        '
        'SSTab1_TabPage1
        '
        Me.SSTab1_TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me.SSTab1_TabPage1.Controls.Add(Me.frErroFatal)
        Me.SSTab1_TabPage1.Controls.Add(Me.chkInterrompe)
        Me.SSTab1_TabPage1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab1_TabPage1.Location = New System.Drawing.Point(4, 24)
        Me.SSTab1_TabPage1.Name = "SSTab1_TabPage1"
        Me.SSTab1_TabPage1.Size = New System.Drawing.Size(416, 77)
        Me.SSTab1_TabPage1.TabIndex = 1
        Me.SSTab1_TabPage1.Text = "Tratamento de Erros"
        '
        'frErroFatal
        '
        Me.frErroFatal.BackColor = System.Drawing.SystemColors.Control
        Me.frErroFatal.Controls.Add(Me.chkCompet)
        Me.frErroFatal.Controls.Add(Me.chkCodFolha)
        Me.frErroFatal.Enabled = False
        Me.frErroFatal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frErroFatal.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frErroFatal.Location = New System.Drawing.Point(32, 24)
        Me.frErroFatal.Name = "frErroFatal"
        Me.frErroFatal.Size = New System.Drawing.Size(237, 46)
        Me.frErroFatal.TabIndex = 28
        Me.frErroFatal.TabStop = False
        Me.frErroFatal.Text = "Trata como erro Fatal"
        '
        'chkCompet
        '
        Me.chkCompet.BackColor = System.Drawing.SystemColors.Control
        Me.chkCompet.Enabled = False
        Me.chkCompet.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkCompet.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkCompet.Location = New System.Drawing.Point(126, 24)
        Me.chkCompet.Name = "chkCompet"
        Me.chkCompet.Size = New System.Drawing.Size(102, 17)
        Me.chkCompet.TabIndex = 30
        Me.chkCompet.Text = "Competência"
        Me.chkCompet.UseVisualStyleBackColor = False
        '
        'chkCodFolha
        '
        Me.chkCodFolha.BackColor = System.Drawing.SystemColors.Control
        Me.chkCodFolha.Enabled = False
        Me.chkCodFolha.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkCodFolha.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkCodFolha.Location = New System.Drawing.Point(12, 24)
        Me.chkCodFolha.Name = "chkCodFolha"
        Me.chkCodFolha.Size = New System.Drawing.Size(110, 16)
        Me.chkCodFolha.TabIndex = 29
        Me.chkCodFolha.Text = "Código da Folha"
        Me.chkCodFolha.UseVisualStyleBackColor = False
        '
        'chkInterrompe
        '
        Me.chkInterrompe.BackColor = System.Drawing.SystemColors.Control
        Me.chkInterrompe.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkInterrompe.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkInterrompe.Location = New System.Drawing.Point(12, 8)
        Me.chkInterrompe.Name = "chkInterrompe"
        Me.chkInterrompe.Size = New System.Drawing.Size(385, 16)
        Me.chkInterrompe.TabIndex = 27
        Me.chkInterrompe.Text = "Interrompe o processamento em caso de erro"
        Me.chkInterrompe.UseVisualStyleBackColor = False
        '
        'SSTab1_TabPage2
        '
        Me.SSTab1_TabPage2.BackColor = System.Drawing.SystemColors.Control
        Me.SSTab1_TabPage2.Controls.Add(Me.Label13)
        Me.SSTab1_TabPage2.Controls.Add(Me.Frame2)
        Me.SSTab1_TabPage2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab1_TabPage2.Location = New System.Drawing.Point(4, 24)
        Me.SSTab1_TabPage2.Name = "SSTab1_TabPage2"
        Me.SSTab1_TabPage2.Size = New System.Drawing.Size(416, 77)
        Me.SSTab1_TabPage2.TabIndex = 2
        Me.SSTab1_TabPage2.Text = "Identificação do Colaborador"
        '
        'Label13
        '
        Me.Label13.Appearance = VBLibrary.VB6AppearanceConstants.vb6TwoD
        Me.Label13.BackColor = System.Drawing.SystemColors.Window
        Me.Label13.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Blue
        Me.Label13.Location = New System.Drawing.Point(12, 46)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(401, 28)
        Me.Label13.TabIndex = 39
        Me.Label13.Text = "Informe se no arquivo de movimento o colaborador vem identificado através da matr" & _
            "ícula ou através do código interno do Mitadex."
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me.opIdentCol_000)
        Me.Frame2.Controls.Add(Me.opIdentCol_001)
        Me.Frame2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(12, 5)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Size = New System.Drawing.Size(289, 41)
        Me.Frame2.TabIndex = 36
        Me.Frame2.TabStop = False
        Me.Frame2.Text = "Identificação do colaborador no arquivo de movimento"
        '
        'opIdentCol_000
        '
        Me.opIdentCol_000.BackColor = System.Drawing.SystemColors.Control
        Me.opIdentCol_000.Checked = True
        Me.opIdentCol_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opIdentCol_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opIdentCol_000.Location = New System.Drawing.Point(20, 18)
        Me.opIdentCol_000.Name = "opIdentCol_000"
        Me.opIdentCol_000.Size = New System.Drawing.Size(105, 17)
        Me.opIdentCol_000.TabIndex = 38
        Me.opIdentCol_000.TabStop = True
        Me.opIdentCol_000.Text = "Matrícula"
        Me.opIdentCol_000.UseVisualStyleBackColor = False
        '
        'opIdentCol_001
        '
        Me.opIdentCol_001.BackColor = System.Drawing.SystemColors.Control
        Me.opIdentCol_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opIdentCol_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opIdentCol_001.Location = New System.Drawing.Point(136, 18)
        Me.opIdentCol_001.Name = "opIdentCol_001"
        Me.opIdentCol_001.Size = New System.Drawing.Size(117, 17)
        Me.opIdentCol_001.TabIndex = 37
        Me.opIdentCol_001.TabStop = True
        Me.opIdentCol_001.Text = "Código Interno"
        Me.opIdentCol_001.UseVisualStyleBackColor = False
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.optRefHr_001)
        Me.Frame1.Controls.Add(Me.optRefHr_000)
        Me.Frame1.Controls.Add(Me.Label9)
        Me.Frame1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(8, 216)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Size = New System.Drawing.Size(421, 41)
        Me.Frame1.TabIndex = 19
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "Ref. horas expressa em"
        '
        'optRefHr_001
        '
        Me.optRefHr_001.BackColor = System.Drawing.SystemColors.Control
        Me.optRefHr_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optRefHr_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optRefHr_001.Location = New System.Drawing.Point(93, 18)
        Me.optRefHr_001.Name = "optRefHr_001"
        Me.optRefHr_001.Size = New System.Drawing.Size(63, 16)
        Me.optRefHr_001.TabIndex = 21
        Me.optRefHr_001.TabStop = True
        Me.optRefHr_001.Text = "Minutos"
        Me.optRefHr_001.UseVisualStyleBackColor = False
        '
        'optRefHr_000
        '
        Me.optRefHr_000.BackColor = System.Drawing.SystemColors.Control
        Me.optRefHr_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optRefHr_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optRefHr_000.Location = New System.Drawing.Point(8, 18)
        Me.optRefHr_000.Name = "optRefHr_000"
        Me.optRefHr_000.Size = New System.Drawing.Size(79, 16)
        Me.optRefHr_000.TabIndex = 20
        Me.optRefHr_000.TabStop = True
        Me.optRefHr_000.Text = "Centésimos"
        Me.optRefHr_000.UseVisualStyleBackColor = False
        '
        'Label9
        '
        Me.Label9.Appearance = VBLibrary.VB6AppearanceConstants.vb6TwoD
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.SystemColors.Control
        Me.Label9.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Blue
        Me.Label9.Location = New System.Drawing.Point(166, 20)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(225, 13)
        Me.Label9.TabIndex = 22
        Me.Label9.Text = "Converte para Centesimos durante importação"
        '
        'chkSomaMov
        '
        Me.chkSomaMov.BackColor = System.Drawing.SystemColors.Control
        Me.chkSomaMov.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSomaMov.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkSomaMov.Location = New System.Drawing.Point(8, 268)
        Me.chkSomaMov.Name = "chkSomaMov"
        Me.chkSomaMov.Size = New System.Drawing.Size(245, 15)
        Me.chkSomaMov.TabIndex = 18
        Me.chkSomaMov.Text = "Substitui Lançamento"
        Me.chkSomaMov.UseVisualStyleBackColor = False
        '
        'cmdPList
        '
        Me.cmdPList.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPList.DisabledPicture = CType(resources.GetObject("cmdPList.DisabledPicture"), System.Drawing.Image)
        Me.cmdPList.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPList.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPList.Location = New System.Drawing.Point(86, 107)
        Me.cmdPList.Name = "cmdPList"
        Me.cmdPList.Picture = CType(resources.GetObject("cmdPList.Picture"), System.Drawing.Image)
        Me.cmdPList.Size = New System.Drawing.Size(24, 22)
        Me.cmdPList.TabIndex = 17
        Me.cmdPList.Text = "..."
        Me.cmdPList.UseVisualStyleBackColor = False
        '
        'CMDialog1_old
        '
        Me.CMDialog1_old.ColorDialog = Nothing
        Me.CMDialog1_old.FontDialog = Nothing
        Me.CMDialog1_old.FontSize = 8.0!
        Me.CMDialog1_old.Name = "CMDialog1"
        Me.CMDialog1_old.Name6 = "CMDialog1"
        Me.CMDialog1_old.OpenFileDialog = Nothing
        Me.CMDialog1_old.ParentForm = Me
        Me.CMDialog1_old.PrintDialog = Nothing
        Me.CMDialog1_old.SaveFileDialog = Nothing
        '
        'txeTpFol
        '
        Me.txeTpFol.AllowPromptAsInput = False
        Me.txeTpFol.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskExcludePromptAndLiterals
        Me.txeTpFol.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txeTpFol.Enabled = False
        Me.txeTpFol.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txeTpFol.HidePromptOnLeave = True
        Me.txeTpFol.Location = New System.Drawing.Point(117, 108)
        Me.txeTpFol.Name = "txeTpFol"
        Me.txeTpFol.ResetOnPrompt = False
        Me.txeTpFol.ResetOnSpace = False
        Me.txeTpFol.Size = New System.Drawing.Size(49, 20)
        Me.txeTpFol.TabIndex = 16
        Me.txeTpFol.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        '
        'txeCompet
        '
        Me.txeCompet.AllowPromptAsInput = False
        Me.txeCompet.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskExcludePromptAndLiterals
        Me.txeCompet.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txeCompet.Enabled = False
        Me.txeCompet.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txeCompet.HidePromptOnLeave = True
        Me.txeCompet.Location = New System.Drawing.Point(13, 108)
        Me.txeCompet.Name = "txeCompet"
        Me.txeCompet.ResetOnPrompt = False
        Me.txeCompet.ResetOnSpace = False
        Me.txeCompet.Size = New System.Drawing.Size(70, 20)
        Me.txeCompet.TabIndex = 15
        Me.txeCompet.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        '
        'cmdDesfaz
        '
        Me.cmdDesfaz.BackColor = System.Drawing.SystemColors.Control
        Me.cmdDesfaz.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDesfaz.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDesfaz.HelpContextID = 632110
        Me.cmdDesfaz.Location = New System.Drawing.Point(350, 417)
        Me.cmdDesfaz.Name = "cmdDesfaz"
        Me.cmdDesfaz.Size = New System.Drawing.Size(79, 22)
        Me.cmdDesfaz.TabIndex = 14
        Me.cmdDesfaz.Text = "&Desfaz"
        Me.cmdDesfaz.UseVisualStyleBackColor = False
        '
        'txIdProc
        '
        Me.txIdProc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txIdProc.Location = New System.Drawing.Point(328, 264)
        Me.txIdProc.MaxLength = 10
        Me.txIdProc.Name = "txIdProc"
        Me.txIdProc.Size = New System.Drawing.Size(101, 20)
        Me.txIdProc.TabIndex = 13
        '
        'txDtFimVig
        '
        Me.txDtFimVig.Enabled = False
        Me.txDtFimVig.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txDtFimVig.Location = New System.Drawing.Point(341, 132)
        Me.txDtFimVig.Name = "txDtFimVig"
        Me.txDtFimVig.Size = New System.Drawing.Size(82, 20)
        Me.txDtFimVig.TabIndex = 5
        Me.txDtFimVig.TabStop = False
        '
        'txDtIniVig
        '
        Me.txDtIniVig.Enabled = False
        Me.txDtIniVig.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txDtIniVig.Location = New System.Drawing.Point(219, 132)
        Me.txDtIniVig.Name = "txDtIniVig"
        Me.txDtIniVig.Size = New System.Drawing.Size(81, 20)
        Me.txDtIniVig.TabIndex = 4
        Me.txDtIniVig.TabStop = False
        '
        'txNomeFol
        '
        Me.txNomeFol.Enabled = False
        Me.txNomeFol.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txNomeFol.Location = New System.Drawing.Point(170, 108)
        Me.txNomeFol.Name = "txNomeFol"
        Me.txNomeFol.Size = New System.Drawing.Size(253, 20)
        Me.txNomeFol.TabIndex = 7
        Me.txNomeFol.TabStop = False
        '
        'cmdProcessa
        '
        Me.cmdProcessa.BackColor = System.Drawing.SystemColors.Control
        Me.cmdProcessa.Enabled = False
        Me.cmdProcessa.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdProcessa.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdProcessa.Location = New System.Drawing.Point(265, 417)
        Me.cmdProcessa.Name = "cmdProcessa"
        Me.cmdProcessa.Size = New System.Drawing.Size(79, 22)
        Me.cmdProcessa.TabIndex = 3
        Me.cmdProcessa.Text = "&Processa"
        Me.cmdProcessa.UseVisualStyleBackColor = False
        '
        'cmdAbre
        '
        Me.cmdAbre.BackColor = System.Drawing.SystemColors.Control
        Me.cmdAbre.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAbre.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdAbre.Location = New System.Drawing.Point(356, 192)
        Me.cmdAbre.Name = "cmdAbre"
        Me.cmdAbre.Size = New System.Drawing.Size(73, 22)
        Me.cmdAbre.TabIndex = 2
        Me.cmdAbre.Text = "&Abre"
        Me.cmdAbre.UseVisualStyleBackColor = False
        '
        'txArqMov
        '
        Me.txArqMov.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txArqMov.Location = New System.Drawing.Point(8, 192)
        Me.txArqMov.Name = "txArqMov"
        Me.txArqMov.Size = New System.Drawing.Size(344, 20)
        Me.txArqMov.TabIndex = 1
        '
        'CRTBAR1
        '
        Me.CRTBAR1.Align = VBLibrary.VBRUN.AlignConstants.vbAlignTop
        Me.CRTBAR1.BackColor = System.Drawing.SystemColors.Control
        Me.CRTBAR1.Dock = System.Windows.Forms.DockStyle.Top
        Me.CRTBAR1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CRTBAR1.Location = New System.Drawing.Point(0, 49)
        Me.CRTBAR1.Name = "CRTBAR1"
        Me.CRTBAR1.Size = New System.Drawing.Size(436, 39)
        Me.CRTBAR1.TabIndex = 44
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.SystemColors.Control
        Me.Label15.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Red
        Me.Label15.Location = New System.Drawing.Point(252, 448)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(72, 13)
        Me.Label15.TabIndex = 42
        Me.Label15.Text = "LEIA ABAIXO"
        '
        'Label14
        '
        Me.Label14.Appearance = VBLibrary.VB6AppearanceConstants.vb6TwoD
        Me.Label14.BackColor = System.Drawing.SystemColors.Window
        Me.Label14.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Blue
        Me.Label14.Location = New System.Drawing.Point(8, 464)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(425, 83)
        Me.Label14.TabIndex = 40
        Me.Label14.Text = resources.GetString("Label14.Text")
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(257, 267)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(68, 13)
        Me.Label5.TabIndex = 12
        Me.Label5.Text = "Identificação"
        '
        'Label2
        '
        Me.Label2.Appearance = VBLibrary.VB6AppearanceConstants.vb6TwoD
        Me.Label2.BackColor = System.Drawing.SystemColors.Window
        Me.Label2.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Blue
        Me.Label2.Location = New System.Drawing.Point(8, 160)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(420, 17)
        Me.Label2.TabIndex = 11
        Me.Label2.Text = "Os Movimentos serão importados para a Competência e Folha acima identificados"
        '
        'Shape2
        '
        Me.Shape2.Container = Me
        Me.Shape2.Height = 1035.0!
        Me.Shape2.Left = 120.0!
        Me.Shape2.Name = "Shape2"
        Me.Shape2.Name6 = "Shape2"
        Me.Shape2.ParentForm = Me
        Me.Shape2.Top = 1320.0!
        Me.Shape2.Width = 6315.0!
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(315, 135)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(23, 13)
        Me.Label8.TabIndex = 6
        Me.Label8.Text = "Fim"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(182, 135)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(34, 13)
        Me.Label7.TabIndex = 9
        Me.Label7.Text = "Início"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(114, 92)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(112, 13)
        Me.Label3.TabIndex = 10
        Me.Label3.Text = "Identificação da Folha"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(10, 92)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(69, 13)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "Competência"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(5, 176)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(112, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Arquivo de movimento"
        '
        'f76MovImportacao
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BorderStyle = VBLibrary.VBRUN.FormBorderStyleConstants.vbFixedSingle
        Me.ClientSize = New System.Drawing.Size(436, 550)
        Me.Controls.Add(Me.CRTBAR1)
        Me.Controls.Add(Me.Picture1)
        Me.Controls.Add(Me.chkSepVirgula)
        Me.Controls.Add(Me.chkAfastados)
        Me.Controls.Add(Me.chkRescindidos)
        Me.Controls.Add(Me.SSTab1)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.chkSomaMov)
        Me.Controls.Add(Me.cmdPList)
        Me.Controls.Add(Me.txeTpFol)
        Me.Controls.Add(Me.txeCompet)
        Me.Controls.Add(Me.cmdDesfaz)
        Me.Controls.Add(Me.txIdProc)
        Me.Controls.Add(Me.txDtFimVig)
        Me.Controls.Add(Me.txDtIniVig)
        Me.Controls.Add(Me.txNomeFol)
        Me.Controls.Add(Me.cmdProcessa)
        Me.Controls.Add(Me.cmdAbre)
        Me.Controls.Add(Me.txArqMov)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label1)
        Me.HelpContextID = 60202100
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(117, 73)
        Me.MaxButton = False
        Me.MDIChild = True
        Me.MinButton = False
        Me.MinimizeBox = False
        Me.Name = "f76MovImportacao"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Tag = "6202100"
        Me.Text = "Movimentos"
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Picture1.ResumeLayout(False)
        Me.Picture1.PerformLayout()
        CType(Me.SSTab1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SSTab1.ResumeLayout(False)
        Me.SSTab1_TabPage0.ResumeLayout(False)
        Me.SSTab1_TabPage0.PerformLayout()
        Me.SSTab1_TabPage1.ResumeLayout(False)
        Me.frErroFatal.ResumeLayout(False)
        Me.SSTab1_TabPage2.ResumeLayout(False)
        Me.Frame2.ResumeLayout(False)
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Shape2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents chkSepVirgula As VB6CheckBox
    Public WithEvents chkAfastados As VB6CheckBox
    Public WithEvents Picture1 As VB6PictureBox
    Public WithEvents Label12 As VB6Label
    Public WithEvents Label11 As VB6Label
    Public WithEvents chkRescindidos As VB6CheckBox
    Public WithEvents SSTab1 As VB6SSTab
    Public WithEvents SSTab1_TabPage0 As System.Windows.Forms.TabPage
    Public WithEvents lblMensTpPess As VB6Label
    Public WithEvents lblAgrupMatr As VB6Label
    Public WithEvents Label6 As VB6Label
    Public WithEvents Label10 As VB6Label
    Public WithEvents SSTab1_TabPage1 As System.Windows.Forms.TabPage
    Public WithEvents frErroFatal As VB6Frame
    Public WithEvents chkCompet As VB6CheckBox
    Public WithEvents chkCodFolha As VB6CheckBox
    Public WithEvents chkInterrompe As VB6CheckBox
    Public WithEvents SSTab1_TabPage2 As System.Windows.Forms.TabPage
    Public WithEvents Label13 As VB6Label
    Public WithEvents Frame2 As VB6Frame
    Public WithEvents opIdentCol_000 As VB6OptionButton
    Public WithEvents opIdentCol_001 As VB6OptionButton
    Public WithEvents Frame1 As VB6Frame
    Public WithEvents optRefHr_001 As VB6OptionButton
    Public WithEvents optRefHr_000 As VB6OptionButton
    Public WithEvents Label9 As VB6Label
    Public WithEvents chkSomaMov As VB6CheckBox
    Public WithEvents cmdPList As VB6CommandButton
    Public WithEvents CMDialog1_old As VB6CommonDialog
    Public WithEvents txeTpFol As VB6MaskEdBox
    Public WithEvents txeCompet As VB6MaskEdBox
    Public WithEvents cmdDesfaz As VB6CommandButton
    Public WithEvents txIdProc As VB6TextBox
    Public WithEvents txDtFimVig As VB6TextBox
    Public WithEvents txDtIniVig As VB6TextBox
    Public WithEvents txNomeFol As VB6TextBox
    Public WithEvents cmdProcessa As VB6CommandButton
    Public WithEvents cmdAbre As VB6CommandButton
    Public WithEvents txArqMov As VB6TextBox
    Public WithEvents CRTBAR1 As CRToolBar80.CRTBAR
    Public WithEvents Label15 As VB6Label
    Public WithEvents Label14 As VB6Label
    Public WithEvents Label5 As VB6Label
    Public WithEvents Label2 As VB6Label
    Public WithEvents Shape2 As VB6Shape
    Public WithEvents Label8 As VB6Label
    Public WithEvents Label7 As VB6Label
    Public WithEvents Label3 As VB6Label
    Public WithEvents Label4 As VB6Label
    Public WithEvents Label1 As VB6Label
#End Region 
End Class
