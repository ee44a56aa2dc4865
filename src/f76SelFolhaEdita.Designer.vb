Partial Friend Class f76SelFolhaEdita
	Inherits VBLibrary.VB6Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f76SelFolhaEdita))
		Me.Picture1 = New VBLibrary.VB6PictureBox()
		Me.Label5 = New VBLibrary.VB6Label()
		Me.Label9 = New VBLibrary.VB6Label()
		Me.PL1 = New CRPLst80.PL()
		Me.txeCompet = New VBLibrary.VB6MaskEdBox()
		Me.CRTBAR1 = New CRToolBar80.CRTBAR()
		Me.SSTab1 = New VBLibrary.VB6SSTab()
		Me.SSTab1_TabPage0 = New System.Windows.Forms.TabPage()
		Me.SSTab4 = New VBLibrary.VB6SSTab()
		Me.SSTab4_TabPage0 = New System.Windows.Forms.TabPage()
		Me.Frame25 = New VBLibrary.VB6Frame()
		Me.Frame26 = New VBLibrary.VB6Frame()
		Me.Frame27 = New VBLibrary.VB6Frame()
		Me.txeDtIniVigOrig = New VBLibrary.VB6MaskEdBox()
		Me.Label6 = New VBLibrary.VB6Label()
		Me.SSTab4_TabPage1 = New System.Windows.Forms.TabPage()
		Me.SSTab2 = New VBLibrary.VB6SSTab()
		Me.SSTab2_TabPage0 = New System.Windows.Forms.TabPage()
		Me.txCodSind = New VBLibrary.VB6TextBox()
		Me.cmdPList_004 = New VBLibrary.VB6CommandButton()
		Me.Frame3 = New VBLibrary.VB6Frame()
		Me.cmdPList_001 = New VBLibrary.VB6CommandButton()
		Me.txFolConsolidFolCompl = New VBLibrary.VB6TextBox()
		Me.lblFolConsolidFolCompl = New VBLibrary.VB6Label()
		Me.lblNomeSind = New VBLibrary.VB6Label()
		Me.Label55 = New VBLibrary.VB6Label()
		Me.SSTab2_TabPage1 = New System.Windows.Forms.TabPage()
		Me.frComplRGPS = New VBLibrary.VB6Frame()
		Me.SSTab3 = New VBLibrary.VB6SSTab()
		Me.SSTab3_TabPage0 = New System.Windows.Forms.TabPage()
		Me.frLantaliaSuc = New VBLibrary.VB6Frame()
		Me.chkESremunSuc = New VBLibrary.VB6CheckBox()
		Me.cbTpAcordoConv = New VBLibrary.VB6ComboBox()
		Me.SSTab3_TabPage1 = New System.Windows.Forms.TabPage()
		Me.Frame4 = New VBLibrary.VB6Frame()
		Me.txeDtAcordo = New VBLibrary.VB6MaskEdBox()
		Me.txeESDtEfAcConv = New VBLibrary.VB6MaskEdBox()
		Me.txeEScompAcConv = New VBLibrary.VB6MaskEdBox()
		Me.Label19 = New VBLibrary.VB6Label()
		Me.Label17 = New VBLibrary.VB6Label()
		Me.Label18 = New VBLibrary.VB6Label()
		Me.SSTab3_TabPage2 = New System.Windows.Forms.TabPage()
		Me.txDescrSitGeradora = New VBLibrary.VB6TextBox()
		Me.SSTab2_TabPage2 = New System.Windows.Forms.TabPage()
		Me.frComplRPPS = New VBLibrary.VB6Frame()
		Me.txESNrLei = New VBLibrary.VB6TextBox()
		Me.txeESDtLei = New VBLibrary.VB6MaskEdBox()
		Me.txeESDtEfLei = New VBLibrary.VB6MaskEdBox()
		Me.Label13 = New VBLibrary.VB6Label()
		Me.Label12 = New VBLibrary.VB6Label()
		Me.Label11 = New VBLibrary.VB6Label()
		Me.SSTab4_TabPage2 = New System.Windows.Forms.TabPage()
		Me.SSTab5 = New VBLibrary.VB6SSTab()
		Me.SSTab5_TabPage0 = New System.Windows.Forms.TabPage()
		Me.cmdPList_005 = New VBLibrary.VB6CommandButton()
		Me.txCodSind1 = New VBLibrary.VB6TextBox()
		Me.Frame7 = New VBLibrary.VB6Frame()
		Me.cmdPList_002 = New VBLibrary.VB6CommandButton()
		Me.txFolConsolidFolCompl1 = New VBLibrary.VB6TextBox()
		Me.lblFolConsolidFolCompl1 = New VBLibrary.VB6Label()
		Me.lblNomeSind1 = New VBLibrary.VB6Label()
		Me.Label56 = New VBLibrary.VB6Label()
		Me.SSTab5_TabPage1 = New System.Windows.Forms.TabPage()
		Me.Frame11 = New VBLibrary.VB6Frame()
		Me.SSTab7 = New VBLibrary.VB6SSTab()
		Me.SSTab7_TabPage0 = New System.Windows.Forms.TabPage()
		Me.Frame6 = New VBLibrary.VB6Frame()
		Me.chkESremunSuc1 = New VBLibrary.VB6CheckBox()
		Me.cbTpAcordoConv1 = New VBLibrary.VB6ComboBox()
		Me.Frame12 = New VBLibrary.VB6Frame()
		Me.Check2 = New VBLibrary.VB6CheckBox()
		Me.SSTab7_TabPage1 = New System.Windows.Forms.TabPage()
		Me.Frame28 = New VBLibrary.VB6Frame()
		Me.txeDtAcordo1 = New VBLibrary.VB6MaskEdBox()
		Me.txeESDtEfAcConv1 = New VBLibrary.VB6MaskEdBox()
		Me.txeEScompAcConv1 = New VBLibrary.VB6MaskEdBox()
		Me.Label48 = New VBLibrary.VB6Label()
		Me.Label47 = New VBLibrary.VB6Label()
		Me.Label46 = New VBLibrary.VB6Label()
		Me.SSTab7_TabPage2 = New System.Windows.Forms.TabPage()
		Me.txDescrSitGeradora1 = New VBLibrary.VB6TextBox()
		Me.SSTab5_TabPage2 = New System.Windows.Forms.TabPage()
		Me.Frame14 = New VBLibrary.VB6Frame()
		Me.txESNrLei1 = New VBLibrary.VB6TextBox()
		Me.txeESDtLei1 = New VBLibrary.VB6MaskEdBox()
		Me.txeESDtEfLei1 = New VBLibrary.VB6MaskEdBox()
		Me.Label32 = New VBLibrary.VB6Label()
		Me.Label31 = New VBLibrary.VB6Label()
		Me.Label30 = New VBLibrary.VB6Label()
		Me.SSTab4_TabPage3 = New System.Windows.Forms.TabPage()
		Me.SSTab8 = New VBLibrary.VB6SSTab()
		Me.SSTab8_TabPage0 = New System.Windows.Forms.TabPage()
		Me.cmdPList_006 = New VBLibrary.VB6CommandButton()
		Me.txCodSind2 = New VBLibrary.VB6TextBox()
		Me.Frame17 = New VBLibrary.VB6Frame()
		Me.cmdPList_003 = New VBLibrary.VB6CommandButton()
		Me.txFolConsolidFolCompl2 = New VBLibrary.VB6TextBox()
		Me.lblFolConsolidFolCompl2 = New VBLibrary.VB6Label()
		Me.lblNomeSind2 = New VBLibrary.VB6Label()
		Me.Label58 = New VBLibrary.VB6Label()
		Me.SSTab8_TabPage1 = New System.Windows.Forms.TabPage()
		Me.Frame21 = New VBLibrary.VB6Frame()
		Me.SSTab10 = New VBLibrary.VB6SSTab()
		Me.SSTab10_TabPage0 = New System.Windows.Forms.TabPage()
		Me.Frame16 = New VBLibrary.VB6Frame()
		Me.chkESremunSuc2 = New VBLibrary.VB6CheckBox()
		Me.cbTpAcordoConv2 = New VBLibrary.VB6ComboBox()
		Me.SSTab10_TabPage1 = New System.Windows.Forms.TabPage()
		Me.Frame29 = New VBLibrary.VB6Frame()
		Me.txeDtAcordo2 = New VBLibrary.VB6MaskEdBox()
		Me.txeESDtEfAcConv2 = New VBLibrary.VB6MaskEdBox()
		Me.txeEScompAcConv2 = New VBLibrary.VB6MaskEdBox()
		Me.Label51 = New VBLibrary.VB6Label()
		Me.Label50 = New VBLibrary.VB6Label()
		Me.Label49 = New VBLibrary.VB6Label()
		Me.SSTab10_TabPage2 = New System.Windows.Forms.TabPage()
		Me.txDescrSitGeradora2 = New VBLibrary.VB6TextBox()
		Me.SSTab8_TabPage2 = New System.Windows.Forms.TabPage()
		Me.Frame24 = New VBLibrary.VB6Frame()
		Me.txESNrLei2 = New VBLibrary.VB6TextBox()
		Me.txeESDtLei2 = New VBLibrary.VB6MaskEdBox()
		Me.txeESDtEfLei2 = New VBLibrary.VB6MaskEdBox()
		Me.Label45 = New VBLibrary.VB6Label()
		Me.Label44 = New VBLibrary.VB6Label()
		Me.Label43 = New VBLibrary.VB6Label()
		Me.frVig = New VBLibrary.VB6Frame()
		Me.txeDtIniVig = New VBLibrary.VB6MaskEdBox()
		Me.txeDtFimVig = New VBLibrary.VB6MaskEdBox()
		Me.txeDtPag = New VBLibrary.VB6MaskEdBox()
		Me.lblDtPag = New VBLibrary.VB6Label()
		Me.Label8 = New VBLibrary.VB6Label()
		Me.Label7 = New VBLibrary.VB6Label()
		Me.Frame1 = New VBLibrary.VB6Frame()
		Me.cmdAprop = New VBLibrary.VB6CommandButton()
		Me.txNomeFol = New VBLibrary.VB6TextBox()
		Me.cmdPlist_000 = New VBLibrary.VB6CommandButton()
		Me.txeTpFolha = New VBLibrary.VB6MaskEdBox()
		Me.Label2 = New VBLibrary.VB6Label()
		Me.cmdSetaParam = New VBLibrary.VB6CommandButton()
		Me.frEncerramento = New VBLibrary.VB6Frame()
		Me.optEncerra_000 = New VBLibrary.VB6OptionButton()
		Me.optEncerra_001 = New VBLibrary.VB6OptionButton()
		Me.cmdEncerram = New VBLibrary.VB6CommandButton()
		Me.frVigFer = New VBLibrary.VB6Frame()
		Me.Label4 = New VBLibrary.VB6Label()
		Me.frNormal = New VBLibrary.VB6Frame()
		Me.chkComplem = New VBLibrary.VB6CheckBox()
		Me.frFerias = New VBLibrary.VB6Frame()
		Me.optFerias_000 = New VBLibrary.VB6OptionButton()
		Me.optFerias_001 = New VBLibrary.VB6OptionButton()
		Me.txeEntrega = New VBLibrary.VB6MaskEdBox()
		Me.txeCredito = New VBLibrary.VB6MaskEdBox()
		Me.Label16 = New VBLibrary.VB6Label()
		Me.Label15 = New VBLibrary.VB6Label()
		Me.Label14 = New VBLibrary.VB6Label()
		Me.SSTab1_TabPage1 = New System.Windows.Forms.TabPage()
		Me.Frame2 = New VBLibrary.VB6Frame()
		Me.CmdDesmarca = New VBLibrary.VB6CommandButton()
		Me.CmdSeleciona = New VBLibrary.VB6CommandButton()
		Me.LstEmpresas = New VBLibrary.VB6CheckedListBox()
		Me.Label10 = New VBLibrary.VB6Label()
		Me.lblStatus = New VBLibrary.VB6Label()
		Me.Label3 = New VBLibrary.VB6Label()
		Me.Label1 = New VBLibrary.VB6Label()
		CType(Me.Picture1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.Picture1.SuspendLayout()
		CType(Me.PL1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.SSTab1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SSTab1.SuspendLayout()
		Me.SSTab1_TabPage0.SuspendLayout()
		CType(Me.SSTab4, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SSTab4.SuspendLayout()
		Me.SSTab4_TabPage0.SuspendLayout()
		Me.Frame25.SuspendLayout()
		Me.Frame26.SuspendLayout()
		Me.Frame27.SuspendLayout()
		Me.SSTab4_TabPage1.SuspendLayout()
		CType(Me.SSTab2, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SSTab2.SuspendLayout()
		Me.SSTab2_TabPage0.SuspendLayout()
		Me.Frame3.SuspendLayout()
		Me.SSTab2_TabPage1.SuspendLayout()
		Me.frComplRGPS.SuspendLayout()
		CType(Me.SSTab3, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SSTab3.SuspendLayout()
		Me.SSTab3_TabPage0.SuspendLayout()
		Me.frLantaliaSuc.SuspendLayout()
		Me.SSTab3_TabPage1.SuspendLayout()
		Me.Frame4.SuspendLayout()
		Me.SSTab3_TabPage2.SuspendLayout()
		Me.SSTab2_TabPage2.SuspendLayout()
		Me.frComplRPPS.SuspendLayout()
		Me.SSTab4_TabPage2.SuspendLayout()
		CType(Me.SSTab5, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SSTab5.SuspendLayout()
		Me.SSTab5_TabPage0.SuspendLayout()
		Me.Frame7.SuspendLayout()
		Me.SSTab5_TabPage1.SuspendLayout()
		Me.Frame11.SuspendLayout()
		CType(Me.SSTab7, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SSTab7.SuspendLayout()
		Me.SSTab7_TabPage0.SuspendLayout()
		Me.Frame6.SuspendLayout()
		Me.Frame12.SuspendLayout()
		Me.SSTab7_TabPage1.SuspendLayout()
		Me.Frame28.SuspendLayout()
		Me.SSTab7_TabPage2.SuspendLayout()
		Me.SSTab5_TabPage2.SuspendLayout()
		Me.Frame14.SuspendLayout()
		Me.SSTab4_TabPage3.SuspendLayout()
		CType(Me.SSTab8, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SSTab8.SuspendLayout()
		Me.SSTab8_TabPage0.SuspendLayout()
		Me.Frame17.SuspendLayout()
		Me.SSTab8_TabPage1.SuspendLayout()
		Me.Frame21.SuspendLayout()
		CType(Me.SSTab10, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SSTab10.SuspendLayout()
		Me.SSTab10_TabPage0.SuspendLayout()
		Me.Frame16.SuspendLayout()
		Me.SSTab10_TabPage1.SuspendLayout()
		Me.Frame29.SuspendLayout()
		Me.SSTab10_TabPage2.SuspendLayout()
		Me.SSTab8_TabPage2.SuspendLayout()
		Me.Frame24.SuspendLayout()
		Me.frVig.SuspendLayout()
		Me.Frame1.SuspendLayout()
		Me.frEncerramento.SuspendLayout()
		Me.frVigFer.SuspendLayout()
		Me.frNormal.SuspendLayout()
		Me.frFerias.SuspendLayout()
		Me.SSTab1_TabPage1.SuspendLayout()
		Me.Frame2.SuspendLayout()
		Me.SuspendLayout()
		'
		'Picture1
		'
		Me.Picture1.BackColor = System.Drawing.SystemColors.Window
		Me.Picture1.BorderStyle = VBLibrary.VB6BorderStyleConstants.FixedSingle
		Me.Picture1.Controls.Add(Me.Label5)
		Me.Picture1.Controls.Add(Me.Label9)
		Me.Picture1.Dock = System.Windows.Forms.DockStyle.Top
		Me.Picture1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Picture1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Picture1.Location = New System.Drawing.Point(0, 0)
		Me.Picture1.Name = "Picture1"
		Me.Picture1.Size = New System.Drawing.Size(568, 49)
		Me.Picture1.TabIndex = 4
		'
		'Label5
		'
		Me.Label5.AutoSize = True
		Me.Label5.BackColor = System.Drawing.SystemColors.Control
		Me.Label5.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
		Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label5.Location = New System.Drawing.Point(12, 8)
		Me.Label5.Name = "Label5"
		Me.Label5.Size = New System.Drawing.Size(167, 13)
		Me.Label5.TabIndex = 6
		Me.Label5.Text = "Seleção de Folha a Calcular"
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
		Me.Label9.Size = New System.Drawing.Size(291, 13)
		Me.Label9.TabIndex = 5
		Me.Label9.Text = "Manutenção dos dados da Competência. Seleção de Folha."
		'
		'PL1
		'
		Me.PL1.BackColor = System.Drawing.SystemColors.Control
		Me.PL1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.PL1.InvisibleAtRuntime = True
		Me.PL1.KeyPreview = True
		Me.PL1.Location = New System.Drawing.Point(180, 92)
		Me.PL1.Name = "PL1"
		Me.PL1.Size = New System.Drawing.Size(22, 22)
		Me.PL1.TabIndex = 5
		'
		'txeCompet
		'
		Me.txeCompet.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskExcludeLiterals
		Me.txeCompet.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
		Me.txeCompet.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txeCompet.HidePromptOnLeave = True
		Me.txeCompet.Location = New System.Drawing.Point(80, 96)
		Me.txeCompet.Mask = "####\/##"
		Me.txeCompet.Name = "txeCompet"
		Me.txeCompet.ResetOnPrompt = False
		Me.txeCompet.ResetOnSpace = False
		Me.txeCompet.Size = New System.Drawing.Size(65, 20)
		Me.txeCompet.TabIndex = 0
		Me.txeCompet.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
		'
		'CRTBAR1
		'
		Me.CRTBAR1.Align = VBLibrary.VBRUN.AlignConstants.vbAlignTop
		Me.CRTBAR1.BackColor = System.Drawing.SystemColors.Control
		Me.CRTBAR1.Dock = System.Windows.Forms.DockStyle.Top
		Me.CRTBAR1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CRTBAR1.Location = New System.Drawing.Point(0, 49)
		Me.CRTBAR1.Name = "CRTBAR1"
		Me.CRTBAR1.Size = New System.Drawing.Size(568, 39)
		Me.CRTBAR1.TabIndex = 7
		'
		'SSTab1
		'
		Me.SSTab1.Controls.Add(Me.SSTab1_TabPage0)
		Me.SSTab1.Controls.Add(Me.SSTab1_TabPage1)
		Me.SSTab1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.SSTab1.ItemSize = New System.Drawing.Size(62, 20)
		Me.SSTab1.Location = New System.Drawing.Point(8, 120)
		Me.SSTab1.Multiline = True
		Me.SSTab1.Name = "SSTab1"
		Me.SSTab1.SelectedIndex = 0
		Me.SSTab1.ShowToolTips = True
		Me.SSTab1.Size = New System.Drawing.Size(551, 387)
		Me.SSTab1.SizeMode = System.Windows.Forms.TabSizeMode.FillToRight
		Me.SSTab1.Tab = 0
		Me.SSTab1.TabCaptionAlignment = System.Drawing.StringAlignment.Center
		Me.SSTab1.TabIndex = 8
		Me.SSTab1.TabMaxWidth = 0!
		'
		'SSTab1_TabPage0
		'
		Me.SSTab1_TabPage0.BackColor = System.Drawing.SystemColors.Control
		Me.SSTab1_TabPage0.Controls.Add(Me.SSTab4)
		Me.SSTab1_TabPage0.Controls.Add(Me.frVig)
		Me.SSTab1_TabPage0.Controls.Add(Me.Frame1)
		Me.SSTab1_TabPage0.Controls.Add(Me.cmdSetaParam)
		Me.SSTab1_TabPage0.Controls.Add(Me.frEncerramento)
		Me.SSTab1_TabPage0.Controls.Add(Me.frVigFer)
		Me.SSTab1_TabPage0.Controls.Add(Me.frNormal)
		Me.SSTab1_TabPage0.Controls.Add(Me.frFerias)
		Me.SSTab1_TabPage0.Controls.Add(Me.txeEntrega)
		Me.SSTab1_TabPage0.Controls.Add(Me.txeCredito)
		Me.SSTab1_TabPage0.Controls.Add(Me.Label16)
		Me.SSTab1_TabPage0.Controls.Add(Me.Label15)
		Me.SSTab1_TabPage0.Controls.Add(Me.Label14)
		Me.SSTab1_TabPage0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.SSTab1_TabPage0.Location = New System.Drawing.Point(4, 24)
		Me.SSTab1_TabPage0.Name = "SSTab1_TabPage0"
		Me.SSTab1_TabPage0.Size = New System.Drawing.Size(543, 359)
		Me.SSTab1_TabPage0.TabIndex = 0
		Me.SSTab1_TabPage0.Text = "Folha"
		'
		'SSTab4
		'
		Me.SSTab4.Controls.Add(Me.SSTab4_TabPage0)
		Me.SSTab4.Controls.Add(Me.SSTab4_TabPage1)
		Me.SSTab4.Controls.Add(Me.SSTab4_TabPage2)
		Me.SSTab4.Controls.Add(Me.SSTab4_TabPage3)
		Me.SSTab4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.SSTab4.ItemSize = New System.Drawing.Size(62, 20)
		Me.SSTab4.Location = New System.Drawing.Point(12, 139)
		Me.SSTab4.Multiline = True
		Me.SSTab4.Name = "SSTab4"
		Me.SSTab4.SelectedIndex = 0
		Me.SSTab4.ShowToolTips = True
		Me.SSTab4.Size = New System.Drawing.Size(525, 172)
		Me.SSTab4.SizeMode = System.Windows.Forms.TabSizeMode.FillToRight
		Me.SSTab4.Tab = 0
		Me.SSTab4.TabCaptionAlignment = System.Drawing.StringAlignment.Center
		Me.SSTab4.TabIndex = 50
		Me.SSTab4.TabMaxWidth = 0!
		'
		'SSTab4_TabPage0
		'
		Me.SSTab4_TabPage0.BackColor = System.Drawing.SystemColors.Control
		Me.SSTab4_TabPage0.Controls.Add(Me.Frame25)
		Me.SSTab4_TabPage0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.SSTab4_TabPage0.Location = New System.Drawing.Point(4, 24)
		Me.SSTab4_TabPage0.Name = "SSTab4_TabPage0"
		Me.SSTab4_TabPage0.Size = New System.Drawing.Size(517, 144)
		Me.SSTab4_TabPage0.TabIndex = 0
		Me.SSTab4_TabPage0.Text = "Complementar - Geral"
		'
		'Frame25
		'
		Me.Frame25.BackColor = System.Drawing.SystemColors.Control
		Me.Frame25.Controls.Add(Me.Frame26)
		Me.Frame25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame25.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame25.Location = New System.Drawing.Point(20, 8)
		Me.Frame25.Name = "Frame25"
		Me.Frame25.Size = New System.Drawing.Size(485, 125)
		Me.Frame25.TabIndex = 148
		Me.Frame25.TabStop = False
		'
		'Frame26
		'
		Me.Frame26.BackColor = System.Drawing.SystemColors.Control
		Me.Frame26.Controls.Add(Me.Frame27)
		Me.Frame26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame26.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame26.Location = New System.Drawing.Point(20, 20)
		Me.Frame26.Name = "Frame26"
		Me.Frame26.Size = New System.Drawing.Size(445, 89)
		Me.Frame26.TabIndex = 149
		Me.Frame26.TabStop = False
		'
		'Frame27
		'
		Me.Frame27.BackColor = System.Drawing.SystemColors.Control
		Me.Frame27.Controls.Add(Me.txeDtIniVigOrig)
		Me.Frame27.Controls.Add(Me.Label6)
		Me.Frame27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame27.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame27.Location = New System.Drawing.Point(20, 20)
		Me.Frame27.Name = "Frame27"
		Me.Frame27.Size = New System.Drawing.Size(405, 53)
		Me.Frame27.TabIndex = 150
		Me.Frame27.TabStop = False
		'
		'txeDtIniVigOrig
		'
		Me.txeDtIniVigOrig.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txeDtIniVigOrig.HidePromptOnLeave = True
		Me.txeDtIniVigOrig.Location = New System.Drawing.Point(243, 22)
		Me.txeDtIniVigOrig.Mask = "##/##/####"
		Me.txeDtIniVigOrig.Name = "txeDtIniVigOrig"
		Me.txeDtIniVigOrig.ResetOnPrompt = False
		Me.txeDtIniVigOrig.ResetOnSpace = False
		Me.txeDtIniVigOrig.Size = New System.Drawing.Size(83, 20)
		Me.txeDtIniVigOrig.TabIndex = 151
		Me.txeDtIniVigOrig.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
		'
		'Label6
		'
		Me.Label6.Appearance = VBLibrary.VB6AppearanceConstants.Flat
		Me.Label6.AutoSize = True
		Me.Label6.BackColor = System.Drawing.SystemColors.Window
		Me.Label6.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
		Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label6.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label6.Location = New System.Drawing.Point(56, 24)
		Me.Label6.Name = "Label6"
		Me.Label6.Size = New System.Drawing.Size(175, 13)
		Me.Label6.TabIndex = 152
		Me.Label6.Text = "Início de Vigência da Folha Original"
		'
		'SSTab4_TabPage1
		'
		Me.SSTab4_TabPage1.BackColor = System.Drawing.SystemColors.Control
		Me.SSTab4_TabPage1.Controls.Add(Me.SSTab2)
		Me.SSTab4_TabPage1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.SSTab4_TabPage1.Location = New System.Drawing.Point(4, 24)
		Me.SSTab4_TabPage1.Name = "SSTab4_TabPage1"
		Me.SSTab4_TabPage1.Size = New System.Drawing.Size(517, 144)
		Me.SSTab4_TabPage1.TabIndex = 1
		Me.SSTab4_TabPage1.Text = "Compl. Sindicato 1"
		'
		'SSTab2
		'
		Me.SSTab2.Controls.Add(Me.SSTab2_TabPage0)
		Me.SSTab2.Controls.Add(Me.SSTab2_TabPage1)
		Me.SSTab2.Controls.Add(Me.SSTab2_TabPage2)
		Me.SSTab2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.SSTab2.ItemSize = New System.Drawing.Size(62, 20)
		Me.SSTab2.Location = New System.Drawing.Point(3, 2)
		Me.SSTab2.Multiline = True
		Me.SSTab2.Name = "SSTab2"
		Me.SSTab2.SelectedIndex = 0
		Me.SSTab2.ShowToolTips = True
		Me.SSTab2.Size = New System.Drawing.Size(511, 139)
		Me.SSTab2.SizeMode = System.Windows.Forms.TabSizeMode.FillToRight
		Me.SSTab2.Tab = 0
		Me.SSTab2.TabCaptionAlignment = System.Drawing.StringAlignment.Center
		Me.SSTab2.TabIndex = 45
		Me.SSTab2.TabMaxWidth = 0!
		'
		'SSTab2_TabPage0
		'
		Me.SSTab2_TabPage0.BackColor = System.Drawing.SystemColors.Control
		Me.SSTab2_TabPage0.Controls.Add(Me.txCodSind)
		Me.SSTab2_TabPage0.Controls.Add(Me.cmdPList_004)
		Me.SSTab2_TabPage0.Controls.Add(Me.Frame3)
		Me.SSTab2_TabPage0.Controls.Add(Me.lblNomeSind)
		Me.SSTab2_TabPage0.Controls.Add(Me.Label55)
		Me.SSTab2_TabPage0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.SSTab2_TabPage0.Location = New System.Drawing.Point(4, 24)
		Me.SSTab2_TabPage0.Name = "SSTab2_TabPage0"
		Me.SSTab2_TabPage0.Size = New System.Drawing.Size(503, 111)
		Me.SSTab2_TabPage0.TabIndex = 0
		Me.SSTab2_TabPage0.Text = "Compl. - Consolidadora"
		'
		'txCodSind
		'
		Me.txCodSind.Enabled = False
		Me.txCodSind.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txCodSind.Location = New System.Drawing.Point(16, 76)
		Me.txCodSind.Name = "txCodSind"
		Me.txCodSind.Size = New System.Drawing.Size(73, 20)
		Me.txCodSind.TabIndex = 180
		'
		'cmdPList_004
		'
		Me.cmdPList_004.BackColor = System.Drawing.SystemColors.Control
		Me.cmdPList_004.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdPList_004.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdPList_004.Location = New System.Drawing.Point(90, 75)
		Me.cmdPList_004.Name = "cmdPList_004"
		Me.cmdPList_004.Picture = CType(resources.GetObject("cmdPList_004.Picture"), System.Drawing.Image)
		Me.cmdPList_004.Size = New System.Drawing.Size(24, 22)
		Me.cmdPList_004.TabIndex = 179
		Me.cmdPList_004.Text = "..."
		Me.cmdPList_004.UseVisualStyleBackColor = False
		'
		'Frame3
		'
		Me.Frame3.BackColor = System.Drawing.SystemColors.Control
		Me.Frame3.Controls.Add(Me.cmdPList_001)
		Me.Frame3.Controls.Add(Me.txFolConsolidFolCompl)
		Me.Frame3.Controls.Add(Me.lblFolConsolidFolCompl)
		Me.Frame3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame3.Location = New System.Drawing.Point(16, 8)
		Me.Frame3.Name = "Frame3"
		Me.Frame3.Size = New System.Drawing.Size(469, 49)
		Me.Frame3.TabIndex = 167
		Me.Frame3.TabStop = False
		Me.Frame3.Text = "Folha Consolidadora das Folhas Complementares (eSocial)"
		'
		'cmdPList_001
		'
		Me.cmdPList_001.BackColor = System.Drawing.SystemColors.Control
		Me.cmdPList_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdPList_001.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdPList_001.Location = New System.Drawing.Point(72, 19)
		Me.cmdPList_001.Name = "cmdPList_001"
		Me.cmdPList_001.Picture = CType(resources.GetObject("cmdPList_001.Picture"), System.Drawing.Image)
		Me.cmdPList_001.Size = New System.Drawing.Size(24, 22)
		Me.cmdPList_001.TabIndex = 169
		Me.cmdPList_001.Text = "..."
		Me.cmdPList_001.UseVisualStyleBackColor = False
		'
		'txFolConsolidFolCompl
		'
		Me.txFolConsolidFolCompl.Enabled = False
		Me.txFolConsolidFolCompl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txFolConsolidFolCompl.Location = New System.Drawing.Point(12, 20)
		Me.txFolConsolidFolCompl.Name = "txFolConsolidFolCompl"
		Me.txFolConsolidFolCompl.Size = New System.Drawing.Size(57, 20)
		Me.txFolConsolidFolCompl.TabIndex = 168
		'
		'lblFolConsolidFolCompl
		'
		Me.lblFolConsolidFolCompl.BackColor = System.Drawing.SystemColors.Control
		Me.lblFolConsolidFolCompl.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
		Me.lblFolConsolidFolCompl.BorderStyle = VBLibrary.VB6BorderStyleConstants.FixedSingle
		Me.lblFolConsolidFolCompl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblFolConsolidFolCompl.ForeColor = System.Drawing.Color.Blue
		Me.lblFolConsolidFolCompl.Location = New System.Drawing.Point(98, 21)
		Me.lblFolConsolidFolCompl.Name = "lblFolConsolidFolCompl"
		Me.lblFolConsolidFolCompl.Size = New System.Drawing.Size(356, 17)
		Me.lblFolConsolidFolCompl.TabIndex = 170
		Me.lblFolConsolidFolCompl.Text = "lblFolConsolidFolCompl"
		'
		'lblNomeSind
		'
		Me.lblNomeSind.BackColor = System.Drawing.SystemColors.Control
		Me.lblNomeSind.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
		Me.lblNomeSind.BorderStyle = VBLibrary.VB6BorderStyleConstants.FixedSingle
		Me.lblNomeSind.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblNomeSind.ForeColor = System.Drawing.Color.Blue
		Me.lblNomeSind.Location = New System.Drawing.Point(118, 77)
		Me.lblNomeSind.Name = "lblNomeSind"
		Me.lblNomeSind.Size = New System.Drawing.Size(368, 17)
		Me.lblNomeSind.TabIndex = 182
		Me.lblNomeSind.Text = "lblNomeSind"
		'
		'Label55
		'
		Me.Label55.AutoSize = True
		Me.Label55.BackColor = System.Drawing.SystemColors.Control
		Me.Label55.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
		Me.Label55.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label55.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label55.Location = New System.Drawing.Point(16, 60)
		Me.Label55.Name = "Label55"
		Me.Label55.Size = New System.Drawing.Size(101, 13)
		Me.Label55.TabIndex = 181
		Me.Label55.Text = "Sindicato Vinculado"
		'
		'SSTab2_TabPage1
		'
		Me.SSTab2_TabPage1.BackColor = System.Drawing.SystemColors.Control
		Me.SSTab2_TabPage1.Controls.Add(Me.frComplRGPS)
		Me.SSTab2_TabPage1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.SSTab2_TabPage1.Location = New System.Drawing.Point(4, 24)
		Me.SSTab2_TabPage1.Name = "SSTab2_TabPage1"
		Me.SSTab2_TabPage1.Size = New System.Drawing.Size(503, 111)
		Me.SSTab2_TabPage1.TabIndex = 1
		Me.SSTab2_TabPage1.Text = "Complementar - RGPS/RPPS"
		'
		'frComplRGPS
		'
		Me.frComplRGPS.BackColor = System.Drawing.SystemColors.Control
		Me.frComplRGPS.Controls.Add(Me.SSTab3)
		Me.frComplRGPS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.frComplRGPS.ForeColor = System.Drawing.SystemColors.ControlText
		Me.frComplRGPS.Location = New System.Drawing.Point(5, 5)
		Me.frComplRGPS.Name = "frComplRGPS"
		Me.frComplRGPS.Size = New System.Drawing.Size(493, 101)
		Me.frComplRGPS.TabIndex = 46
		Me.frComplRGPS.TabStop = False
		Me.frComplRGPS.Text = "Complementar RGPS/RPPS (eSocial)"
		'
		'SSTab3
		'
		Me.SSTab3.Controls.Add(Me.SSTab3_TabPage0)
		Me.SSTab3.Controls.Add(Me.SSTab3_TabPage1)
		Me.SSTab3.Controls.Add(Me.SSTab3_TabPage2)
		Me.SSTab3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.SSTab3.ItemSize = New System.Drawing.Size(62, 20)
		Me.SSTab3.Location = New System.Drawing.Point(5, 16)
		Me.SSTab3.Multiline = True
		Me.SSTab3.Name = "SSTab3"
		Me.SSTab3.SelectedIndex = 0
		Me.SSTab3.ShowToolTips = True
		Me.SSTab3.Size = New System.Drawing.Size(485, 80)
		Me.SSTab3.SizeMode = System.Windows.Forms.TabSizeMode.FillToRight
		Me.SSTab3.Tab = 0
		Me.SSTab3.TabCaptionAlignment = System.Drawing.StringAlignment.Center
		Me.SSTab3.TabIndex = 47
		Me.SSTab3.TabMaxWidth = 0!
		'
		'SSTab3_TabPage0
		'
		Me.SSTab3_TabPage0.BackColor = System.Drawing.SystemColors.Control
		Me.SSTab3_TabPage0.Controls.Add(Me.frLantaliaSuc)
		Me.SSTab3_TabPage0.Controls.Add(Me.cbTpAcordoConv)
		Me.SSTab3_TabPage0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.SSTab3_TabPage0.Location = New System.Drawing.Point(4, 24)
		Me.SSTab3_TabPage0.Name = "SSTab3_TabPage0"
		Me.SSTab3_TabPage0.Size = New System.Drawing.Size(477, 52)
		Me.SSTab3_TabPage0.TabIndex = 0
		Me.SSTab3_TabPage0.Text = "Tipo de Acordo/Convênio"
		'
		'frLantaliaSuc
		'
		Me.frLantaliaSuc.BackColor = System.Drawing.SystemColors.Control
		Me.frLantaliaSuc.Controls.Add(Me.chkESremunSuc)
		Me.frLantaliaSuc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.frLantaliaSuc.ForeColor = System.Drawing.SystemColors.ControlText
		Me.frLantaliaSuc.Location = New System.Drawing.Point(292, 4)
		Me.frLantaliaSuc.Name = "frLantaliaSuc"
		Me.frLantaliaSuc.Size = New System.Drawing.Size(149, 33)
		Me.frLantaliaSuc.TabIndex = 57
		Me.frLantaliaSuc.TabStop = False
		'
		'chkESremunSuc
		'
		Me.chkESremunSuc.BackColor = System.Drawing.SystemColors.Control
		Me.chkESremunSuc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkESremunSuc.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkESremunSuc.Location = New System.Drawing.Point(5, 12)
		Me.chkESremunSuc.Name = "chkESremunSuc"
		Me.chkESremunSuc.Size = New System.Drawing.Size(143, 16)
		Me.chkESremunSuc.TabIndex = 58
		Me.chkESremunSuc.Text = "Remuneração Sucedida"
		Me.ToolTip1.SetToolTip(Me.chkESremunSuc, "Indicar se a remuneração é relativa a verbas de natureza salarial ou não salarial," & _
		" devidas pela empresa sucessora a empregados desligados ainda na sucedida.")
		Me.chkESremunSuc.UseVisualStyleBackColor = False
		'
		'cbTpAcordoConv
		'
		Me.cbTpAcordoConv.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cbTpAcordoConv.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cbTpAcordoConv.Location = New System.Drawing.Point(12, 12)
		Me.cbTpAcordoConv.Name = "cbTpAcordoConv"
		Me.cbTpAcordoConv.Size = New System.Drawing.Size(269, 21)
		Me.cbTpAcordoConv.Style = VBLibrary.VBRUN.ComboBoxConstants.vbComboDropdownList
		Me.cbTpAcordoConv.TabIndex = 56
		'
		'SSTab3_TabPage1
		'
		Me.SSTab3_TabPage1.BackColor = System.Drawing.SystemColors.Control
		Me.SSTab3_TabPage1.Controls.Add(Me.Frame4)
		Me.SSTab3_TabPage1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.SSTab3_TabPage1.Location = New System.Drawing.Point(4, 24)
		Me.SSTab3_TabPage1.Name = "SSTab3_TabPage1"
		Me.SSTab3_TabPage1.Size = New System.Drawing.Size(477, 52)
		Me.SSTab3_TabPage1.TabIndex = 1
		Me.SSTab3_TabPage1.Text = "Datas Acordo/Efeito"
		'
		'Frame4
		'
		Me.Frame4.BackColor = System.Drawing.SystemColors.Control
		Me.Frame4.Controls.Add(Me.txeDtAcordo)
		Me.Frame4.Controls.Add(Me.txeESDtEfAcConv)
		Me.Frame4.Controls.Add(Me.txeEScompAcConv)
		Me.Frame4.Controls.Add(Me.Label19)
		Me.Frame4.Controls.Add(Me.Label17)
		Me.Frame4.Controls.Add(Me.Label18)
		Me.Frame4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame4.Location = New System.Drawing.Point(12, 4)
		Me.Frame4.Name = "Frame4"
		Me.Frame4.Size = New System.Drawing.Size(456, 41)
		Me.Frame4.TabIndex = 49
		Me.Frame4.TabStop = False
		'
		'txeDtAcordo
		'
		Me.txeDtAcordo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txeDtAcordo.HidePromptOnLeave = True
		Me.txeDtAcordo.Location = New System.Drawing.Point(72, 14)
		Me.txeDtAcordo.Mask = "##/##/####"
		Me.txeDtAcordo.Name = "txeDtAcordo"
		Me.txeDtAcordo.ResetOnPrompt = False
		Me.txeDtAcordo.ResetOnSpace = False
		Me.txeDtAcordo.Size = New System.Drawing.Size(78, 20)
		Me.txeDtAcordo.TabIndex = 50
		Me.txeDtAcordo.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
		'
		'txeESDtEfAcConv
		'
		Me.txeESDtEfAcConv.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txeESDtEfAcConv.HidePromptOnLeave = True
		Me.txeESDtEfAcConv.Location = New System.Drawing.Point(216, 15)
		Me.txeESDtEfAcConv.Mask = "##/##/####"
		Me.txeESDtEfAcConv.Name = "txeESDtEfAcConv"
		Me.txeESDtEfAcConv.ResetOnPrompt = False
		Me.txeESDtEfAcConv.ResetOnSpace = False
		Me.txeESDtEfAcConv.Size = New System.Drawing.Size(78, 20)
		Me.txeESDtEfAcConv.TabIndex = 51
		Me.txeESDtEfAcConv.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
		'
		'txeEScompAcConv
		'
		Me.txeEScompAcConv.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txeEScompAcConv.HidePromptOnLeave = True
		Me.txeEScompAcConv.Location = New System.Drawing.Point(390, 13)
		Me.txeEScompAcConv.Mask = "####\-##"
		Me.txeEScompAcConv.Name = "txeEScompAcConv"
		Me.txeEScompAcConv.ResetOnPrompt = False
		Me.txeEScompAcConv.ResetOnSpace = False
		Me.txeEScompAcConv.Size = New System.Drawing.Size(60, 20)
		Me.txeEScompAcConv.TabIndex = 52
		Me.txeEScompAcConv.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
		Me.ToolTip1.SetToolTip(Me.txeEScompAcConv, "Competência em que é devida a obrigação de pagar os efeitos remuneratórios.")
		'
		'Label19
		'
		Me.Label19.Appearance = VBLibrary.VB6AppearanceConstants.Flat
		Me.Label19.BackColor = System.Drawing.SystemColors.Window
		Me.Label19.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
		Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label19.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label19.Location = New System.Drawing.Point(303, 16)
		Me.Label19.Name = "Label19"
		Me.Label19.Size = New System.Drawing.Size(85, 16)
		Me.Label19.TabIndex = 55
		Me.Label19.Text = "Compet. Devida"
		'
		'Label17
		'
		Me.Label17.Appearance = VBLibrary.VB6AppearanceConstants.Flat
		Me.Label17.AutoSize = True
		Me.Label17.BackColor = System.Drawing.SystemColors.Window
		Me.Label17.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
		Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label17.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label17.Location = New System.Drawing.Point(6, 17)
		Me.Label17.Name = "Label17"
		Me.Label17.Size = New System.Drawing.Size(67, 13)
		Me.Label17.TabIndex = 54
		Me.Label17.Text = "Data Acordo"
		'
		'Label18
		'
		Me.Label18.Appearance = VBLibrary.VB6AppearanceConstants.Flat
		Me.Label18.AutoSize = True
		Me.Label18.BackColor = System.Drawing.SystemColors.Window
		Me.Label18.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
		Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label18.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label18.Location = New System.Drawing.Point(156, 18)
		Me.Label18.Name = "Label18"
		Me.Label18.Size = New System.Drawing.Size(60, 13)
		Me.Label18.TabIndex = 53
		Me.Label18.Text = "Data Efeito"
		'
		'SSTab3_TabPage2
		'
		Me.SSTab3_TabPage2.BackColor = System.Drawing.SystemColors.Control
		Me.SSTab3_TabPage2.Controls.Add(Me.txDescrSitGeradora)
		Me.SSTab3_TabPage2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.SSTab3_TabPage2.Location = New System.Drawing.Point(4, 24)
		Me.SSTab3_TabPage2.Name = "SSTab3_TabPage2"
		Me.SSTab3_TabPage2.Size = New System.Drawing.Size(477, 52)
		Me.SSTab3_TabPage2.TabIndex = 2
		Me.SSTab3_TabPage2.Text = "Descrição Situação Geradora"
		'
		'txDescrSitGeradora
		'
		Me.txDescrSitGeradora.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txDescrSitGeradora.Location = New System.Drawing.Point(12, 8)
		Me.txDescrSitGeradora.MaxLength = 255
		Me.txDescrSitGeradora.Multiline = True
		Me.txDescrSitGeradora.Name = "txDescrSitGeradora"
		Me.txDescrSitGeradora.Size = New System.Drawing.Size(429, 35)
		Me.txDescrSitGeradora.TabIndex = 48
		Me.txDescrSitGeradora.TabStop = False
		'
		'SSTab2_TabPage2
		'
		Me.SSTab2_TabPage2.BackColor = System.Drawing.SystemColors.Control
		Me.SSTab2_TabPage2.Controls.Add(Me.frComplRPPS)
		Me.SSTab2_TabPage2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.SSTab2_TabPage2.Location = New System.Drawing.Point(4, 24)
		Me.SSTab2_TabPage2.Name = "SSTab2_TabPage2"
		Me.SSTab2_TabPage2.Size = New System.Drawing.Size(503, 111)
		Me.SSTab2_TabPage2.TabIndex = 2
		Me.SSTab2_TabPage2.Text = "Complementar - RPPS"
		'
		'frComplRPPS
		'
		Me.frComplRPPS.BackColor = System.Drawing.SystemColors.Control
		Me.frComplRPPS.Controls.Add(Me.txESNrLei)
		Me.frComplRPPS.Controls.Add(Me.txeESDtLei)
		Me.frComplRPPS.Controls.Add(Me.txeESDtEfLei)
		Me.frComplRPPS.Controls.Add(Me.Label13)
		Me.frComplRPPS.Controls.Add(Me.Label12)
		Me.frComplRPPS.Controls.Add(Me.Label11)
		Me.frComplRPPS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.frComplRPPS.ForeColor = System.Drawing.SystemColors.ControlText
		Me.frComplRPPS.Location = New System.Drawing.Point(24, 12)
		Me.frComplRPPS.Name = "frComplRPPS"
		Me.frComplRPPS.Size = New System.Drawing.Size(457, 77)
		Me.frComplRPPS.TabIndex = 59
		Me.frComplRPPS.TabStop = False
		Me.frComplRPPS.Text = "Complementar RPPS (eSocial)"
		'
		'txESNrLei
		'
		Me.txESNrLei.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txESNrLei.Location = New System.Drawing.Point(128, 40)
		Me.txESNrLei.MaxLength = 12
		Me.txESNrLei.Name = "txESNrLei"
		Me.txESNrLei.Size = New System.Drawing.Size(197, 20)
		Me.txESNrLei.TabIndex = 60
		Me.txESNrLei.TabStop = False
		'
		'txeESDtLei
		'
		Me.txeESDtLei.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txeESDtLei.HidePromptOnLeave = True
		Me.txeESDtLei.Location = New System.Drawing.Point(20, 40)
		Me.txeESDtLei.Mask = "##/##/####"
		Me.txeESDtLei.Name = "txeESDtLei"
		Me.txeESDtLei.ResetOnPrompt = False
		Me.txeESDtLei.ResetOnSpace = False
		Me.txeESDtLei.Size = New System.Drawing.Size(82, 20)
		Me.txeESDtLei.TabIndex = 61
		Me.txeESDtLei.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
		'
		'txeESDtEfLei
		'
		Me.txeESDtEfLei.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txeESDtEfLei.HidePromptOnLeave = True
		Me.txeESDtEfLei.Location = New System.Drawing.Point(352, 40)
		Me.txeESDtEfLei.Mask = "##/##/####"
		Me.txeESDtEfLei.Name = "txeESDtEfLei"
		Me.txeESDtEfLei.ResetOnPrompt = False
		Me.txeESDtEfLei.ResetOnSpace = False
		Me.txeESDtEfLei.Size = New System.Drawing.Size(90, 20)
		Me.txeESDtEfLei.TabIndex = 62
		Me.txeESDtEfLei.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
		'
		'Label13
		'
		Me.Label13.Appearance = VBLibrary.VB6AppearanceConstants.Flat
		Me.Label13.AutoSize = True
		Me.Label13.BackColor = System.Drawing.SystemColors.Window
		Me.Label13.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
		Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label13.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label13.Location = New System.Drawing.Point(352, 24)
		Me.Label13.Name = "Label13"
		Me.Label13.Size = New System.Drawing.Size(95, 13)
		Me.Label13.TabIndex = 65
		Me.Label13.Text = "Data  Efeito da Lei"
		'
		'Label12
		'
		Me.Label12.Appearance = VBLibrary.VB6AppearanceConstants.Flat
		Me.Label12.AutoSize = True
		Me.Label12.BackColor = System.Drawing.SystemColors.Window
		Me.Label12.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
		Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label12.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label12.Location = New System.Drawing.Point(128, 24)
		Me.Label12.Name = "Label12"
		Me.Label12.Size = New System.Drawing.Size(79, 13)
		Me.Label12.TabIndex = 64
		Me.Label12.Text = "Número  da Lei"
		'
		'Label11
		'
		Me.Label11.Appearance = VBLibrary.VB6AppearanceConstants.Flat
		Me.Label11.AutoSize = True
		Me.Label11.BackColor = System.Drawing.SystemColors.Window
		Me.Label11.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
		Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label11.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label11.Location = New System.Drawing.Point(20, 24)
		Me.Label11.Name = "Label11"
		Me.Label11.Size = New System.Drawing.Size(65, 13)
		Me.Label11.TabIndex = 63
		Me.Label11.Text = "Data  da Lei"
		'
		'SSTab4_TabPage2
		'
		Me.SSTab4_TabPage2.BackColor = System.Drawing.SystemColors.Control
		Me.SSTab4_TabPage2.Controls.Add(Me.SSTab5)
		Me.SSTab4_TabPage2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.SSTab4_TabPage2.Location = New System.Drawing.Point(4, 24)
		Me.SSTab4_TabPage2.Name = "SSTab4_TabPage2"
		Me.SSTab4_TabPage2.Size = New System.Drawing.Size(517, 144)
		Me.SSTab4_TabPage2.TabIndex = 2
		Me.SSTab4_TabPage2.Text = "Compl. Sindicato 2"
		'
		'SSTab5
		'
		Me.SSTab5.Controls.Add(Me.SSTab5_TabPage0)
		Me.SSTab5.Controls.Add(Me.SSTab5_TabPage1)
		Me.SSTab5.Controls.Add(Me.SSTab5_TabPage2)
		Me.SSTab5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.SSTab5.ItemSize = New System.Drawing.Size(62, 20)
		Me.SSTab5.Location = New System.Drawing.Point(4, 5)
		Me.SSTab5.Multiline = True
		Me.SSTab5.Name = "SSTab5"
		Me.SSTab5.SelectedIndex = 0
		Me.SSTab5.ShowToolTips = True
		Me.SSTab5.Size = New System.Drawing.Size(509, 135)
		Me.SSTab5.SizeMode = System.Windows.Forms.TabSizeMode.FillToRight
		Me.SSTab5.Tab = 0
		Me.SSTab5.TabCaptionAlignment = System.Drawing.StringAlignment.Center
		Me.SSTab5.TabIndex = 66
		Me.SSTab5.TabMaxWidth = 0!
		'
		'SSTab5_TabPage0
		'
		Me.SSTab5_TabPage0.BackColor = System.Drawing.SystemColors.Control
		Me.SSTab5_TabPage0.Controls.Add(Me.cmdPList_005)
		Me.SSTab5_TabPage0.Controls.Add(Me.txCodSind1)
		Me.SSTab5_TabPage0.Controls.Add(Me.Frame7)
		Me.SSTab5_TabPage0.Controls.Add(Me.lblNomeSind1)
		Me.SSTab5_TabPage0.Controls.Add(Me.Label56)
		Me.SSTab5_TabPage0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.SSTab5_TabPage0.Location = New System.Drawing.Point(4, 24)
		Me.SSTab5_TabPage0.Name = "SSTab5_TabPage0"
		Me.SSTab5_TabPage0.Size = New System.Drawing.Size(501, 107)
		Me.SSTab5_TabPage0.TabIndex = 0
		Me.SSTab5_TabPage0.Text = "Compl. - Consolidadora"
		'
		'cmdPList_005
		'
		Me.cmdPList_005.BackColor = System.Drawing.SystemColors.Control
		Me.cmdPList_005.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdPList_005.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdPList_005.Location = New System.Drawing.Point(90, 75)
		Me.cmdPList_005.Name = "cmdPList_005"
		Me.cmdPList_005.Picture = CType(resources.GetObject("cmdPList_005.Picture"), System.Drawing.Image)
		Me.cmdPList_005.Size = New System.Drawing.Size(24, 22)
		Me.cmdPList_005.TabIndex = 189
		Me.cmdPList_005.Text = "..."
		Me.cmdPList_005.UseVisualStyleBackColor = False
		'
		'txCodSind1
		'
		Me.txCodSind1.Enabled = False
		Me.txCodSind1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txCodSind1.Location = New System.Drawing.Point(16, 76)
		Me.txCodSind1.Name = "txCodSind1"
		Me.txCodSind1.Size = New System.Drawing.Size(73, 20)
		Me.txCodSind1.TabIndex = 183
		'
		'Frame7
		'
		Me.Frame7.BackColor = System.Drawing.SystemColors.Control
		Me.Frame7.Controls.Add(Me.cmdPList_002)
		Me.Frame7.Controls.Add(Me.txFolConsolidFolCompl1)
		Me.Frame7.Controls.Add(Me.lblFolConsolidFolCompl1)
		Me.Frame7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame7.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame7.Location = New System.Drawing.Point(16, 8)
		Me.Frame7.Name = "Frame7"
		Me.Frame7.Size = New System.Drawing.Size(469, 49)
		Me.Frame7.TabIndex = 171
		Me.Frame7.TabStop = False
		Me.Frame7.Text = "Folha Consolidadora das Folhas Complementares (eSocial)"
		'
		'cmdPList_002
		'
		Me.cmdPList_002.BackColor = System.Drawing.SystemColors.Control
		Me.cmdPList_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdPList_002.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdPList_002.Location = New System.Drawing.Point(70, 19)
		Me.cmdPList_002.Name = "cmdPList_002"
		Me.cmdPList_002.Picture = CType(resources.GetObject("cmdPList_002.Picture"), System.Drawing.Image)
		Me.cmdPList_002.Size = New System.Drawing.Size(24, 22)
		Me.cmdPList_002.TabIndex = 173
		Me.cmdPList_002.Text = "..."
		Me.cmdPList_002.UseVisualStyleBackColor = False
		'
		'txFolConsolidFolCompl1
		'
		Me.txFolConsolidFolCompl1.Enabled = False
		Me.txFolConsolidFolCompl1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txFolConsolidFolCompl1.Location = New System.Drawing.Point(12, 20)
		Me.txFolConsolidFolCompl1.Name = "txFolConsolidFolCompl1"
		Me.txFolConsolidFolCompl1.Size = New System.Drawing.Size(57, 20)
		Me.txFolConsolidFolCompl1.TabIndex = 172
		'
		'lblFolConsolidFolCompl1
		'
		Me.lblFolConsolidFolCompl1.BackColor = System.Drawing.SystemColors.Control
		Me.lblFolConsolidFolCompl1.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
		Me.lblFolConsolidFolCompl1.BorderStyle = VBLibrary.VB6BorderStyleConstants.FixedSingle
		Me.lblFolConsolidFolCompl1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblFolConsolidFolCompl1.ForeColor = System.Drawing.Color.Blue
		Me.lblFolConsolidFolCompl1.Location = New System.Drawing.Point(96, 20)
		Me.lblFolConsolidFolCompl1.Name = "lblFolConsolidFolCompl1"
		Me.lblFolConsolidFolCompl1.Size = New System.Drawing.Size(356, 17)
		Me.lblFolConsolidFolCompl1.TabIndex = 174
		Me.lblFolConsolidFolCompl1.Text = "lblFolConsolidFolCompl1"
		'
		'lblNomeSind1
		'
		Me.lblNomeSind1.BackColor = System.Drawing.SystemColors.Control
		Me.lblNomeSind1.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
		Me.lblNomeSind1.BorderStyle = VBLibrary.VB6BorderStyleConstants.FixedSingle
		Me.lblNomeSind1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblNomeSind1.ForeColor = System.Drawing.Color.Blue
		Me.lblNomeSind1.Location = New System.Drawing.Point(116, 76)
		Me.lblNomeSind1.Name = "lblNomeSind1"
		Me.lblNomeSind1.Size = New System.Drawing.Size(368, 17)
		Me.lblNomeSind1.TabIndex = 185
		Me.lblNomeSind1.Text = "lblNomeSind1"
		'
		'Label56
		'
		Me.Label56.AutoSize = True
		Me.Label56.BackColor = System.Drawing.SystemColors.Control
		Me.Label56.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
		Me.Label56.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label56.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label56.Location = New System.Drawing.Point(16, 60)
		Me.Label56.Name = "Label56"
		Me.Label56.Size = New System.Drawing.Size(101, 13)
		Me.Label56.TabIndex = 184
		Me.Label56.Text = "Sindicato Vinculado"
		'
		'SSTab5_TabPage1
		'
		Me.SSTab5_TabPage1.BackColor = System.Drawing.SystemColors.Control
		Me.SSTab5_TabPage1.Controls.Add(Me.Frame11)
		Me.SSTab5_TabPage1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.SSTab5_TabPage1.Location = New System.Drawing.Point(4, 24)
		Me.SSTab5_TabPage1.Name = "SSTab5_TabPage1"
		Me.SSTab5_TabPage1.Size = New System.Drawing.Size(501, 107)
		Me.SSTab5_TabPage1.TabIndex = 1
		Me.SSTab5_TabPage1.Text = "Complementar - RGPS/RPPS"
		'
		'Frame11
		'
		Me.Frame11.BackColor = System.Drawing.SystemColors.Control
		Me.Frame11.Controls.Add(Me.SSTab7)
		Me.Frame11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame11.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame11.Location = New System.Drawing.Point(6, 4)
		Me.Frame11.Name = "Frame11"
		Me.Frame11.Size = New System.Drawing.Size(488, 97)
		Me.Frame11.TabIndex = 87
		Me.Frame11.TabStop = False
		Me.Frame11.Text = "Complementar RGPS/RPPS (eSocial)"
		'
		'SSTab7
		'
		Me.SSTab7.Controls.Add(Me.SSTab7_TabPage0)
		Me.SSTab7.Controls.Add(Me.SSTab7_TabPage1)
		Me.SSTab7.Controls.Add(Me.SSTab7_TabPage2)
		Me.SSTab7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.SSTab7.ItemSize = New System.Drawing.Size(62, 20)
		Me.SSTab7.Location = New System.Drawing.Point(7, 16)
		Me.SSTab7.Multiline = True
		Me.SSTab7.Name = "SSTab7"
		Me.SSTab7.SelectedIndex = 0
		Me.SSTab7.ShowToolTips = True
		Me.SSTab7.Size = New System.Drawing.Size(479, 78)
		Me.SSTab7.SizeMode = System.Windows.Forms.TabSizeMode.FillToRight
		Me.SSTab7.Tab = 0
		Me.SSTab7.TabCaptionAlignment = System.Drawing.StringAlignment.Center
		Me.SSTab7.TabIndex = 88
		Me.SSTab7.TabMaxWidth = 0!
		'
		'SSTab7_TabPage0
		'
		Me.SSTab7_TabPage0.BackColor = System.Drawing.SystemColors.Control
		Me.SSTab7_TabPage0.Controls.Add(Me.Frame6)
		Me.SSTab7_TabPage0.Controls.Add(Me.cbTpAcordoConv1)
		Me.SSTab7_TabPage0.Controls.Add(Me.Frame12)
		Me.SSTab7_TabPage0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.SSTab7_TabPage0.Location = New System.Drawing.Point(4, 24)
		Me.SSTab7_TabPage0.Name = "SSTab7_TabPage0"
		Me.SSTab7_TabPage0.Size = New System.Drawing.Size(471, 50)
		Me.SSTab7_TabPage0.TabIndex = 0
		Me.SSTab7_TabPage0.Text = "Tipo de Acordo/Convênio"
		'
		'Frame6
		'
		Me.Frame6.BackColor = System.Drawing.SystemColors.Control
		Me.Frame6.Controls.Add(Me.chkESremunSuc1)
		Me.Frame6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame6.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame6.Location = New System.Drawing.Point(292, 4)
		Me.Frame6.Name = "Frame6"
		Me.Frame6.Size = New System.Drawing.Size(149, 33)
		Me.Frame6.TabIndex = 192
		Me.Frame6.TabStop = False
		'
		'chkESremunSuc1
		'
		Me.chkESremunSuc1.BackColor = System.Drawing.SystemColors.Control
		Me.chkESremunSuc1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkESremunSuc1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkESremunSuc1.Location = New System.Drawing.Point(8, 12)
		Me.chkESremunSuc1.Name = "chkESremunSuc1"
		Me.chkESremunSuc1.Size = New System.Drawing.Size(142, 17)
		Me.chkESremunSuc1.TabIndex = 193
		Me.chkESremunSuc1.Text = "Remuneração Sucedida"
		Me.ToolTip1.SetToolTip(Me.chkESremunSuc1, "Indicar se a remuneração é relativa a verbas de natureza salarial ou não salarial," & _
		" devidas pela empresa sucessora a empregados desligados ainda na sucedida.")
		Me.chkESremunSuc1.UseVisualStyleBackColor = False
		'
		'cbTpAcordoConv1
		'
		Me.cbTpAcordoConv1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cbTpAcordoConv1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cbTpAcordoConv1.Location = New System.Drawing.Point(12, 12)
		Me.cbTpAcordoConv1.Name = "cbTpAcordoConv1"
		Me.cbTpAcordoConv1.Size = New System.Drawing.Size(269, 21)
		Me.cbTpAcordoConv1.Style = VBLibrary.VBRUN.ComboBoxConstants.vbComboDropdownList
		Me.cbTpAcordoConv1.TabIndex = 191
		'
		'Frame12
		'
		Me.Frame12.BackColor = System.Drawing.SystemColors.Control
		Me.Frame12.Controls.Add(Me.Check2)
		Me.Frame12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame12.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame12.Location = New System.Drawing.Point(304, 4)
		Me.Frame12.Name = "Frame12"
		Me.Frame12.Size = New System.Drawing.Size(153, 33)
		Me.Frame12.TabIndex = 89
		Me.Frame12.TabStop = False
		'
		'Check2
		'
		Me.Check2.BackColor = System.Drawing.SystemColors.Control
		Me.Check2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Check2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Check2.Location = New System.Drawing.Point(8, 13)
		Me.Check2.Name = "Check2"
		Me.Check2.Size = New System.Drawing.Size(137, 13)
		Me.Check2.TabIndex = 90
		Me.Check2.Text = "Remuneração Sucedida"
		Me.ToolTip1.SetToolTip(Me.Check2, "Indicar se a remuneração é relativa a verbas de natureza salarial ou não salarial," & _
		" devidas pela empresa sucessora a empregados desligados ainda na sucedida.")
		Me.Check2.UseVisualStyleBackColor = False
		'
		'SSTab7_TabPage1
		'
		Me.SSTab7_TabPage1.BackColor = System.Drawing.SystemColors.Control
		Me.SSTab7_TabPage1.Controls.Add(Me.Frame28)
		Me.SSTab7_TabPage1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.SSTab7_TabPage1.Location = New System.Drawing.Point(4, 24)
		Me.SSTab7_TabPage1.Name = "SSTab7_TabPage1"
		Me.SSTab7_TabPage1.Size = New System.Drawing.Size(471, 50)
		Me.SSTab7_TabPage1.TabIndex = 1
		Me.SSTab7_TabPage1.Text = "Datas Acordo/Efeito"
		'
		'Frame28
		'
		Me.Frame28.BackColor = System.Drawing.SystemColors.Control
		Me.Frame28.Controls.Add(Me.txeDtAcordo1)
		Me.Frame28.Controls.Add(Me.txeESDtEfAcConv1)
		Me.Frame28.Controls.Add(Me.txeEScompAcConv1)
		Me.Frame28.Controls.Add(Me.Label48)
		Me.Frame28.Controls.Add(Me.Label47)
		Me.Frame28.Controls.Add(Me.Label46)
		Me.Frame28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame28.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame28.Location = New System.Drawing.Point(6, 3)
		Me.Frame28.Name = "Frame28"
		Me.Frame28.Size = New System.Drawing.Size(460, 41)
		Me.Frame28.TabIndex = 153
		Me.Frame28.TabStop = False
		'
		'txeDtAcordo1
		'
		Me.txeDtAcordo1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txeDtAcordo1.HidePromptOnLeave = True
		Me.txeDtAcordo1.Location = New System.Drawing.Point(71, 13)
		Me.txeDtAcordo1.Mask = "##/##/####"
		Me.txeDtAcordo1.Name = "txeDtAcordo1"
		Me.txeDtAcordo1.ResetOnPrompt = False
		Me.txeDtAcordo1.ResetOnSpace = False
		Me.txeDtAcordo1.Size = New System.Drawing.Size(78, 20)
		Me.txeDtAcordo1.TabIndex = 154
		Me.txeDtAcordo1.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
		'
		'txeESDtEfAcConv1
		'
		Me.txeESDtEfAcConv1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txeESDtEfAcConv1.HidePromptOnLeave = True
		Me.txeESDtEfAcConv1.Location = New System.Drawing.Point(212, 13)
		Me.txeESDtEfAcConv1.Mask = "##/##/####"
		Me.txeESDtEfAcConv1.Name = "txeESDtEfAcConv1"
		Me.txeESDtEfAcConv1.ResetOnPrompt = False
		Me.txeESDtEfAcConv1.ResetOnSpace = False
		Me.txeESDtEfAcConv1.Size = New System.Drawing.Size(78, 20)
		Me.txeESDtEfAcConv1.TabIndex = 155
		Me.txeESDtEfAcConv1.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
		'
		'txeEScompAcConv1
		'
		Me.txeEScompAcConv1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txeEScompAcConv1.HidePromptOnLeave = True
		Me.txeEScompAcConv1.Location = New System.Drawing.Point(391, 13)
		Me.txeEScompAcConv1.Mask = "####\-##"
		Me.txeEScompAcConv1.Name = "txeEScompAcConv1"
		Me.txeEScompAcConv1.ResetOnPrompt = False
		Me.txeEScompAcConv1.ResetOnSpace = False
		Me.txeEScompAcConv1.Size = New System.Drawing.Size(65, 20)
		Me.txeEScompAcConv1.TabIndex = 156
		Me.txeEScompAcConv1.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
		Me.ToolTip1.SetToolTip(Me.txeEScompAcConv1, "Competência em que é devida a obrigação de pagar os efeitos remuneratórios.")
		'
		'Label48
		'
		Me.Label48.Appearance = VBLibrary.VB6AppearanceConstants.Flat
		Me.Label48.AutoSize = True
		Me.Label48.BackColor = System.Drawing.SystemColors.Window
		Me.Label48.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
		Me.Label48.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label48.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label48.Location = New System.Drawing.Point(152, 16)
		Me.Label48.Name = "Label48"
		Me.Label48.Size = New System.Drawing.Size(60, 13)
		Me.Label48.TabIndex = 159
		Me.Label48.Text = "Data Efeito"
		'
		'Label47
		'
		Me.Label47.Appearance = VBLibrary.VB6AppearanceConstants.Flat
		Me.Label47.AutoSize = True
		Me.Label47.BackColor = System.Drawing.SystemColors.Window
		Me.Label47.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
		Me.Label47.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label47.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label47.Location = New System.Drawing.Point(7, 16)
		Me.Label47.Name = "Label47"
		Me.Label47.Size = New System.Drawing.Size(67, 13)
		Me.Label47.TabIndex = 158
		Me.Label47.Text = "Data Acordo"
		'
		'Label46
		'
		Me.Label46.Appearance = VBLibrary.VB6AppearanceConstants.Flat
		Me.Label46.BackColor = System.Drawing.SystemColors.Window
		Me.Label46.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
		Me.Label46.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label46.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label46.Location = New System.Drawing.Point(307, 14)
		Me.Label46.Name = "Label46"
		Me.Label46.Size = New System.Drawing.Size(84, 15)
		Me.Label46.TabIndex = 157
		Me.Label46.Text = "Compet. Devida"
		'
		'SSTab7_TabPage2
		'
		Me.SSTab7_TabPage2.BackColor = System.Drawing.SystemColors.Control
		Me.SSTab7_TabPage2.Controls.Add(Me.txDescrSitGeradora1)
		Me.SSTab7_TabPage2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.SSTab7_TabPage2.Location = New System.Drawing.Point(4, 24)
		Me.SSTab7_TabPage2.Name = "SSTab7_TabPage2"
		Me.SSTab7_TabPage2.Size = New System.Drawing.Size(471, 50)
		Me.SSTab7_TabPage2.TabIndex = 2
		Me.SSTab7_TabPage2.Text = "Descrição Situação Geradora"
		'
		'txDescrSitGeradora1
		'
		Me.txDescrSitGeradora1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txDescrSitGeradora1.Location = New System.Drawing.Point(6, 6)
		Me.txDescrSitGeradora1.MaxLength = 255
		Me.txDescrSitGeradora1.Multiline = True
		Me.txDescrSitGeradora1.Name = "txDescrSitGeradora1"
		Me.txDescrSitGeradora1.Size = New System.Drawing.Size(459, 38)
		Me.txDescrSitGeradora1.TabIndex = 99
		Me.txDescrSitGeradora1.TabStop = False
		'
		'SSTab5_TabPage2
		'
		Me.SSTab5_TabPage2.BackColor = System.Drawing.SystemColors.Control
		Me.SSTab5_TabPage2.Controls.Add(Me.Frame14)
		Me.SSTab5_TabPage2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.SSTab5_TabPage2.Location = New System.Drawing.Point(4, 24)
		Me.SSTab5_TabPage2.Name = "SSTab5_TabPage2"
		Me.SSTab5_TabPage2.Size = New System.Drawing.Size(501, 107)
		Me.SSTab5_TabPage2.TabIndex = 2
		Me.SSTab5_TabPage2.Text = "Complementar - RPPS"
		'
		'Frame14
		'
		Me.Frame14.BackColor = System.Drawing.SystemColors.Control
		Me.Frame14.Controls.Add(Me.txESNrLei1)
		Me.Frame14.Controls.Add(Me.txeESDtLei1)
		Me.Frame14.Controls.Add(Me.txeESDtEfLei1)
		Me.Frame14.Controls.Add(Me.Label32)
		Me.Frame14.Controls.Add(Me.Label31)
		Me.Frame14.Controls.Add(Me.Label30)
		Me.Frame14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame14.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame14.Location = New System.Drawing.Point(24, 12)
		Me.Frame14.Name = "Frame14"
		Me.Frame14.Size = New System.Drawing.Size(457, 77)
		Me.Frame14.TabIndex = 100
		Me.Frame14.TabStop = False
		Me.Frame14.Text = "Complementar RPPS (eSocial)"
		'
		'txESNrLei1
		'
		Me.txESNrLei1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txESNrLei1.Location = New System.Drawing.Point(128, 40)
		Me.txESNrLei1.MaxLength = 12
		Me.txESNrLei1.Name = "txESNrLei1"
		Me.txESNrLei1.Size = New System.Drawing.Size(197, 20)
		Me.txESNrLei1.TabIndex = 101
		Me.txESNrLei1.TabStop = False
		'
		'txeESDtLei1
		'
		Me.txeESDtLei1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txeESDtLei1.HidePromptOnLeave = True
		Me.txeESDtLei1.Location = New System.Drawing.Point(20, 40)
		Me.txeESDtLei1.Mask = "##/##/####"
		Me.txeESDtLei1.Name = "txeESDtLei1"
		Me.txeESDtLei1.ResetOnPrompt = False
		Me.txeESDtLei1.ResetOnSpace = False
		Me.txeESDtLei1.Size = New System.Drawing.Size(82, 20)
		Me.txeESDtLei1.TabIndex = 102
		Me.txeESDtLei1.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
		'
		'txeESDtEfLei1
		'
		Me.txeESDtEfLei1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txeESDtEfLei1.HidePromptOnLeave = True
		Me.txeESDtEfLei1.Location = New System.Drawing.Point(352, 40)
		Me.txeESDtEfLei1.Mask = "##/##/####"
		Me.txeESDtEfLei1.Name = "txeESDtEfLei1"
		Me.txeESDtEfLei1.ResetOnPrompt = False
		Me.txeESDtEfLei1.ResetOnSpace = False
		Me.txeESDtEfLei1.Size = New System.Drawing.Size(90, 20)
		Me.txeESDtEfLei1.TabIndex = 103
		Me.txeESDtEfLei1.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
		'
		'Label32
		'
		Me.Label32.Appearance = VBLibrary.VB6AppearanceConstants.Flat
		Me.Label32.AutoSize = True
		Me.Label32.BackColor = System.Drawing.SystemColors.Window
		Me.Label32.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
		Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label32.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label32.Location = New System.Drawing.Point(20, 24)
		Me.Label32.Name = "Label32"
		Me.Label32.Size = New System.Drawing.Size(65, 13)
		Me.Label32.TabIndex = 106
		Me.Label32.Text = "Data  da Lei"
		'
		'Label31
		'
		Me.Label31.Appearance = VBLibrary.VB6AppearanceConstants.Flat
		Me.Label31.AutoSize = True
		Me.Label31.BackColor = System.Drawing.SystemColors.Window
		Me.Label31.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
		Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label31.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label31.Location = New System.Drawing.Point(128, 24)
		Me.Label31.Name = "Label31"
		Me.Label31.Size = New System.Drawing.Size(79, 13)
		Me.Label31.TabIndex = 105
		Me.Label31.Text = "Número  da Lei"
		'
		'Label30
		'
		Me.Label30.Appearance = VBLibrary.VB6AppearanceConstants.Flat
		Me.Label30.AutoSize = True
		Me.Label30.BackColor = System.Drawing.SystemColors.Window
		Me.Label30.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
		Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label30.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label30.Location = New System.Drawing.Point(352, 24)
		Me.Label30.Name = "Label30"
		Me.Label30.Size = New System.Drawing.Size(95, 13)
		Me.Label30.TabIndex = 104
		Me.Label30.Text = "Data  Efeito da Lei"
		'
		'SSTab4_TabPage3
		'
		Me.SSTab4_TabPage3.BackColor = System.Drawing.SystemColors.Control
		Me.SSTab4_TabPage3.Controls.Add(Me.SSTab8)
		Me.SSTab4_TabPage3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.SSTab4_TabPage3.Location = New System.Drawing.Point(4, 24)
		Me.SSTab4_TabPage3.Name = "SSTab4_TabPage3"
		Me.SSTab4_TabPage3.Size = New System.Drawing.Size(517, 144)
		Me.SSTab4_TabPage3.TabIndex = 3
		Me.SSTab4_TabPage3.Text = "Compl. Sindicato 3"
		'
		'SSTab8
		'
		Me.SSTab8.Controls.Add(Me.SSTab8_TabPage0)
		Me.SSTab8.Controls.Add(Me.SSTab8_TabPage1)
		Me.SSTab8.Controls.Add(Me.SSTab8_TabPage2)
		Me.SSTab8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.SSTab8.ItemSize = New System.Drawing.Size(62, 20)
		Me.SSTab8.Location = New System.Drawing.Point(12, 8)
		Me.SSTab8.Multiline = True
		Me.SSTab8.Name = "SSTab8"
		Me.SSTab8.SelectedIndex = 0
		Me.SSTab8.ShowToolTips = True
		Me.SSTab8.Size = New System.Drawing.Size(501, 129)
		Me.SSTab8.SizeMode = System.Windows.Forms.TabSizeMode.FillToRight
		Me.SSTab8.Tab = 0
		Me.SSTab8.TabCaptionAlignment = System.Drawing.StringAlignment.Center
		Me.SSTab8.TabIndex = 107
		Me.SSTab8.TabMaxWidth = 0!
		'
		'SSTab8_TabPage0
		'
		Me.SSTab8_TabPage0.BackColor = System.Drawing.SystemColors.Control
		Me.SSTab8_TabPage0.Controls.Add(Me.cmdPList_006)
		Me.SSTab8_TabPage0.Controls.Add(Me.txCodSind2)
		Me.SSTab8_TabPage0.Controls.Add(Me.Frame17)
		Me.SSTab8_TabPage0.Controls.Add(Me.lblNomeSind2)
		Me.SSTab8_TabPage0.Controls.Add(Me.Label58)
		Me.SSTab8_TabPage0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.SSTab8_TabPage0.Location = New System.Drawing.Point(4, 24)
		Me.SSTab8_TabPage0.Name = "SSTab8_TabPage0"
		Me.SSTab8_TabPage0.Size = New System.Drawing.Size(493, 101)
		Me.SSTab8_TabPage0.TabIndex = 0
		Me.SSTab8_TabPage0.Text = "Compl. - Consolidadora"
		'
		'cmdPList_006
		'
		Me.cmdPList_006.BackColor = System.Drawing.SystemColors.Control
		Me.cmdPList_006.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdPList_006.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdPList_006.Location = New System.Drawing.Point(85, 74)
		Me.cmdPList_006.Name = "cmdPList_006"
		Me.cmdPList_006.Picture = CType(resources.GetObject("cmdPList_006.Picture"), System.Drawing.Image)
		Me.cmdPList_006.Size = New System.Drawing.Size(24, 22)
		Me.cmdPList_006.TabIndex = 190
		Me.cmdPList_006.Text = "..."
		Me.cmdPList_006.UseVisualStyleBackColor = False
		'
		'txCodSind2
		'
		Me.txCodSind2.Enabled = False
		Me.txCodSind2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txCodSind2.Location = New System.Drawing.Point(10, 75)
		Me.txCodSind2.Name = "txCodSind2"
		Me.txCodSind2.Size = New System.Drawing.Size(73, 20)
		Me.txCodSind2.TabIndex = 186
		'
		'Frame17
		'
		Me.Frame17.BackColor = System.Drawing.SystemColors.Control
		Me.Frame17.Controls.Add(Me.cmdPList_003)
		Me.Frame17.Controls.Add(Me.txFolConsolidFolCompl2)
		Me.Frame17.Controls.Add(Me.lblFolConsolidFolCompl2)
		Me.Frame17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame17.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame17.Location = New System.Drawing.Point(6, 3)
		Me.Frame17.Name = "Frame17"
		Me.Frame17.Size = New System.Drawing.Size(480, 49)
		Me.Frame17.TabIndex = 175
		Me.Frame17.TabStop = False
		Me.Frame17.Text = "Folha Consolidadora das Folhas Complementares (eSocial)"
		'
		'cmdPList_003
		'
		Me.cmdPList_003.BackColor = System.Drawing.SystemColors.Control
		Me.cmdPList_003.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdPList_003.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdPList_003.Location = New System.Drawing.Point(71, 19)
		Me.cmdPList_003.Name = "cmdPList_003"
		Me.cmdPList_003.Picture = CType(resources.GetObject("cmdPList_003.Picture"), System.Drawing.Image)
		Me.cmdPList_003.Size = New System.Drawing.Size(24, 22)
		Me.cmdPList_003.TabIndex = 177
		Me.cmdPList_003.Text = "..."
		Me.cmdPList_003.UseVisualStyleBackColor = False
		'
		'txFolConsolidFolCompl2
		'
		Me.txFolConsolidFolCompl2.Enabled = False
		Me.txFolConsolidFolCompl2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txFolConsolidFolCompl2.Location = New System.Drawing.Point(12, 20)
		Me.txFolConsolidFolCompl2.Name = "txFolConsolidFolCompl2"
		Me.txFolConsolidFolCompl2.Size = New System.Drawing.Size(57, 20)
		Me.txFolConsolidFolCompl2.TabIndex = 176
		'
		'lblFolConsolidFolCompl2
		'
		Me.lblFolConsolidFolCompl2.BackColor = System.Drawing.SystemColors.Control
		Me.lblFolConsolidFolCompl2.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
		Me.lblFolConsolidFolCompl2.BorderStyle = VBLibrary.VB6BorderStyleConstants.FixedSingle
		Me.lblFolConsolidFolCompl2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblFolConsolidFolCompl2.ForeColor = System.Drawing.Color.Blue
		Me.lblFolConsolidFolCompl2.Location = New System.Drawing.Point(96, 20)
		Me.lblFolConsolidFolCompl2.Name = "lblFolConsolidFolCompl2"
		Me.lblFolConsolidFolCompl2.Size = New System.Drawing.Size(356, 17)
		Me.lblFolConsolidFolCompl2.TabIndex = 178
		Me.lblFolConsolidFolCompl2.Text = "lblFolConsolidFolCompl2"
		'
		'lblNomeSind2
		'
		Me.lblNomeSind2.BackColor = System.Drawing.SystemColors.Control
		Me.lblNomeSind2.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
		Me.lblNomeSind2.BorderStyle = VBLibrary.VB6BorderStyleConstants.FixedSingle
		Me.lblNomeSind2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblNomeSind2.ForeColor = System.Drawing.Color.Blue
		Me.lblNomeSind2.Location = New System.Drawing.Point(110, 75)
		Me.lblNomeSind2.Name = "lblNomeSind2"
		Me.lblNomeSind2.Size = New System.Drawing.Size(368, 17)
		Me.lblNomeSind2.TabIndex = 188
		Me.lblNomeSind2.Text = "lblNomeSind2"
		'
		'Label58
		'
		Me.Label58.AutoSize = True
		Me.Label58.BackColor = System.Drawing.SystemColors.Control
		Me.Label58.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
		Me.Label58.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label58.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label58.Location = New System.Drawing.Point(10, 59)
		Me.Label58.Name = "Label58"
		Me.Label58.Size = New System.Drawing.Size(101, 13)
		Me.Label58.TabIndex = 187
		Me.Label58.Text = "Sindicato Vinculado"
		'
		'SSTab8_TabPage1
		'
		Me.SSTab8_TabPage1.BackColor = System.Drawing.SystemColors.Control
		Me.SSTab8_TabPage1.Controls.Add(Me.Frame21)
		Me.SSTab8_TabPage1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.SSTab8_TabPage1.Location = New System.Drawing.Point(4, 24)
		Me.SSTab8_TabPage1.Name = "SSTab8_TabPage1"
		Me.SSTab8_TabPage1.Size = New System.Drawing.Size(493, 101)
		Me.SSTab8_TabPage1.TabIndex = 1
		Me.SSTab8_TabPage1.Text = "Complementar - RGPS/RPPS"
		'
		'Frame21
		'
		Me.Frame21.BackColor = System.Drawing.SystemColors.Control
		Me.Frame21.Controls.Add(Me.SSTab10)
		Me.Frame21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame21.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame21.Location = New System.Drawing.Point(7, 4)
		Me.Frame21.Name = "Frame21"
		Me.Frame21.Size = New System.Drawing.Size(480, 93)
		Me.Frame21.TabIndex = 128
		Me.Frame21.TabStop = False
		Me.Frame21.Text = "Complementar RGPS/RPPS (eSocial)"
		'
		'SSTab10
		'
		Me.SSTab10.Controls.Add(Me.SSTab10_TabPage0)
		Me.SSTab10.Controls.Add(Me.SSTab10_TabPage1)
		Me.SSTab10.Controls.Add(Me.SSTab10_TabPage2)
		Me.SSTab10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.SSTab10.ItemSize = New System.Drawing.Size(62, 20)
		Me.SSTab10.Location = New System.Drawing.Point(5, 15)
		Me.SSTab10.Multiline = True
		Me.SSTab10.Name = "SSTab10"
		Me.SSTab10.SelectedIndex = 0
		Me.SSTab10.ShowToolTips = True
		Me.SSTab10.Size = New System.Drawing.Size(468, 72)
		Me.SSTab10.SizeMode = System.Windows.Forms.TabSizeMode.FillToRight
		Me.SSTab10.Tab = 0
		Me.SSTab10.TabCaptionAlignment = System.Drawing.StringAlignment.Center
		Me.SSTab10.TabIndex = 129
		Me.SSTab10.TabMaxWidth = 0!
		'
		'SSTab10_TabPage0
		'
		Me.SSTab10_TabPage0.BackColor = System.Drawing.SystemColors.Control
		Me.SSTab10_TabPage0.Controls.Add(Me.Frame16)
		Me.SSTab10_TabPage0.Controls.Add(Me.cbTpAcordoConv2)
		Me.SSTab10_TabPage0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.SSTab10_TabPage0.Location = New System.Drawing.Point(4, 24)
		Me.SSTab10_TabPage0.Name = "SSTab10_TabPage0"
		Me.SSTab10_TabPage0.Size = New System.Drawing.Size(460, 44)
		Me.SSTab10_TabPage0.TabIndex = 0
		Me.SSTab10_TabPage0.Text = "Tipo de Acordo/Convênio"
		'
		'Frame16
		'
		Me.Frame16.BackColor = System.Drawing.SystemColors.Control
		Me.Frame16.Controls.Add(Me.chkESremunSuc2)
		Me.Frame16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame16.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame16.Location = New System.Drawing.Point(282, 2)
		Me.Frame16.Name = "Frame16"
		Me.Frame16.Size = New System.Drawing.Size(154, 33)
		Me.Frame16.TabIndex = 195
		Me.Frame16.TabStop = False
		'
		'chkESremunSuc2
		'
		Me.chkESremunSuc2.BackColor = System.Drawing.SystemColors.Control
		Me.chkESremunSuc2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkESremunSuc2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkESremunSuc2.Location = New System.Drawing.Point(8, 11)
		Me.chkESremunSuc2.Name = "chkESremunSuc2"
		Me.chkESremunSuc2.Size = New System.Drawing.Size(144, 18)
		Me.chkESremunSuc2.TabIndex = 196
		Me.chkESremunSuc2.Text = "Remuneração Sucedida"
		Me.ToolTip1.SetToolTip(Me.chkESremunSuc2, "Indicar se a remuneração é relativa a verbas de natureza salarial ou não salarial," & _
		" devidas pela empresa sucessora a empregados desligados ainda na sucedida.")
		Me.chkESremunSuc2.UseVisualStyleBackColor = False
		'
		'cbTpAcordoConv2
		'
		Me.cbTpAcordoConv2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cbTpAcordoConv2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cbTpAcordoConv2.Location = New System.Drawing.Point(7, 11)
		Me.cbTpAcordoConv2.Name = "cbTpAcordoConv2"
		Me.cbTpAcordoConv2.Size = New System.Drawing.Size(269, 21)
		Me.cbTpAcordoConv2.Style = VBLibrary.VBRUN.ComboBoxConstants.vbComboDropdownList
		Me.cbTpAcordoConv2.TabIndex = 194
		'
		'SSTab10_TabPage1
		'
		Me.SSTab10_TabPage1.BackColor = System.Drawing.SystemColors.Control
		Me.SSTab10_TabPage1.Controls.Add(Me.Frame29)
		Me.SSTab10_TabPage1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.SSTab10_TabPage1.Location = New System.Drawing.Point(4, 24)
		Me.SSTab10_TabPage1.Name = "SSTab10_TabPage1"
		Me.SSTab10_TabPage1.Size = New System.Drawing.Size(460, 44)
		Me.SSTab10_TabPage1.TabIndex = 1
		Me.SSTab10_TabPage1.Text = "Datas Acordo/Efeito"
		'
		'Frame29
		'
		Me.Frame29.BackColor = System.Drawing.SystemColors.Control
		Me.Frame29.Controls.Add(Me.txeDtAcordo2)
		Me.Frame29.Controls.Add(Me.txeESDtEfAcConv2)
		Me.Frame29.Controls.Add(Me.txeEScompAcConv2)
		Me.Frame29.Controls.Add(Me.Label51)
		Me.Frame29.Controls.Add(Me.Label50)
		Me.Frame29.Controls.Add(Me.Label49)
		Me.Frame29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame29.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame29.Location = New System.Drawing.Point(6, 1)
		Me.Frame29.Name = "Frame29"
		Me.Frame29.Size = New System.Drawing.Size(448, 37)
		Me.Frame29.TabIndex = 160
		Me.Frame29.TabStop = False
		'
		'txeDtAcordo2
		'
		Me.txeDtAcordo2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txeDtAcordo2.HidePromptOnLeave = True
		Me.txeDtAcordo2.Location = New System.Drawing.Point(72, 11)
		Me.txeDtAcordo2.Mask = "##/##/####"
		Me.txeDtAcordo2.Name = "txeDtAcordo2"
		Me.txeDtAcordo2.ResetOnPrompt = False
		Me.txeDtAcordo2.ResetOnSpace = False
		Me.txeDtAcordo2.Size = New System.Drawing.Size(78, 20)
		Me.txeDtAcordo2.TabIndex = 161
		Me.txeDtAcordo2.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
		'
		'txeESDtEfAcConv2
		'
		Me.txeESDtEfAcConv2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txeESDtEfAcConv2.HidePromptOnLeave = True
		Me.txeESDtEfAcConv2.Location = New System.Drawing.Point(216, 11)
		Me.txeESDtEfAcConv2.Mask = "##/##/####"
		Me.txeESDtEfAcConv2.Name = "txeESDtEfAcConv2"
		Me.txeESDtEfAcConv2.ResetOnPrompt = False
		Me.txeESDtEfAcConv2.ResetOnSpace = False
		Me.txeESDtEfAcConv2.Size = New System.Drawing.Size(78, 20)
		Me.txeESDtEfAcConv2.TabIndex = 162
		Me.txeESDtEfAcConv2.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
		'
		'txeEScompAcConv2
		'
		Me.txeEScompAcConv2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txeEScompAcConv2.HidePromptOnLeave = True
		Me.txeEScompAcConv2.Location = New System.Drawing.Point(378, 11)
		Me.txeEScompAcConv2.Mask = "####\-##"
		Me.txeEScompAcConv2.Name = "txeEScompAcConv2"
		Me.txeEScompAcConv2.ResetOnPrompt = False
		Me.txeEScompAcConv2.ResetOnSpace = False
		Me.txeEScompAcConv2.Size = New System.Drawing.Size(65, 20)
		Me.txeEScompAcConv2.TabIndex = 163
		Me.txeEScompAcConv2.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
		Me.ToolTip1.SetToolTip(Me.txeEScompAcConv2, "Competência em que é devida a obrigação de pagar os efeitos remuneratórios.")
		'
		'Label51
		'
		Me.Label51.Appearance = VBLibrary.VB6AppearanceConstants.Flat
		Me.Label51.AutoSize = True
		Me.Label51.BackColor = System.Drawing.SystemColors.Window
		Me.Label51.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
		Me.Label51.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label51.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label51.Location = New System.Drawing.Point(156, 14)
		Me.Label51.Name = "Label51"
		Me.Label51.Size = New System.Drawing.Size(60, 13)
		Me.Label51.TabIndex = 166
		Me.Label51.Text = "Data Efeito"
		'
		'Label50
		'
		Me.Label50.Appearance = VBLibrary.VB6AppearanceConstants.Flat
		Me.Label50.AutoSize = True
		Me.Label50.BackColor = System.Drawing.SystemColors.Window
		Me.Label50.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
		Me.Label50.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label50.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label50.Location = New System.Drawing.Point(8, 14)
		Me.Label50.Name = "Label50"
		Me.Label50.Size = New System.Drawing.Size(67, 13)
		Me.Label50.TabIndex = 165
		Me.Label50.Text = "Data Acordo"
		'
		'Label49
		'
		Me.Label49.Appearance = VBLibrary.VB6AppearanceConstants.Flat
		Me.Label49.BackColor = System.Drawing.SystemColors.Window
		Me.Label49.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
		Me.Label49.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label49.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label49.Location = New System.Drawing.Point(296, 13)
		Me.Label49.Name = "Label49"
		Me.Label49.Size = New System.Drawing.Size(87, 15)
		Me.Label49.TabIndex = 164
		Me.Label49.Text = "Compet. Devida"
		'
		'SSTab10_TabPage2
		'
		Me.SSTab10_TabPage2.BackColor = System.Drawing.SystemColors.Control
		Me.SSTab10_TabPage2.Controls.Add(Me.txDescrSitGeradora2)
		Me.SSTab10_TabPage2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.SSTab10_TabPage2.Location = New System.Drawing.Point(4, 24)
		Me.SSTab10_TabPage2.Name = "SSTab10_TabPage2"
		Me.SSTab10_TabPage2.Size = New System.Drawing.Size(460, 44)
		Me.SSTab10_TabPage2.TabIndex = 2
		Me.SSTab10_TabPage2.Text = "Descrição Situação Geradora"
		'
		'txDescrSitGeradora2
		'
		Me.txDescrSitGeradora2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txDescrSitGeradora2.Location = New System.Drawing.Point(12, 5)
		Me.txDescrSitGeradora2.MaxLength = 255
		Me.txDescrSitGeradora2.Multiline = True
		Me.txDescrSitGeradora2.Name = "txDescrSitGeradora2"
		Me.txDescrSitGeradora2.Size = New System.Drawing.Size(429, 35)
		Me.txDescrSitGeradora2.TabIndex = 130
		Me.txDescrSitGeradora2.TabStop = False
		'
		'SSTab8_TabPage2
		'
		Me.SSTab8_TabPage2.BackColor = System.Drawing.SystemColors.Control
		Me.SSTab8_TabPage2.Controls.Add(Me.Frame24)
		Me.SSTab8_TabPage2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.SSTab8_TabPage2.Location = New System.Drawing.Point(4, 24)
		Me.SSTab8_TabPage2.Name = "SSTab8_TabPage2"
		Me.SSTab8_TabPage2.Size = New System.Drawing.Size(493, 101)
		Me.SSTab8_TabPage2.TabIndex = 2
		Me.SSTab8_TabPage2.Text = "Complementar - RPPS"
		'
		'Frame24
		'
		Me.Frame24.BackColor = System.Drawing.SystemColors.Control
		Me.Frame24.Controls.Add(Me.txESNrLei2)
		Me.Frame24.Controls.Add(Me.txeESDtLei2)
		Me.Frame24.Controls.Add(Me.txeESDtEfLei2)
		Me.Frame24.Controls.Add(Me.Label45)
		Me.Frame24.Controls.Add(Me.Label44)
		Me.Frame24.Controls.Add(Me.Label43)
		Me.Frame24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame24.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame24.Location = New System.Drawing.Point(24, 12)
		Me.Frame24.Name = "Frame24"
		Me.Frame24.Size = New System.Drawing.Size(457, 77)
		Me.Frame24.TabIndex = 141
		Me.Frame24.TabStop = False
		Me.Frame24.Text = "Complementar RPPS (eSocial)"
		'
		'txESNrLei2
		'
		Me.txESNrLei2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txESNrLei2.Location = New System.Drawing.Point(128, 40)
		Me.txESNrLei2.MaxLength = 12
		Me.txESNrLei2.Name = "txESNrLei2"
		Me.txESNrLei2.Size = New System.Drawing.Size(197, 20)
		Me.txESNrLei2.TabIndex = 142
		Me.txESNrLei2.TabStop = False
		'
		'txeESDtLei2
		'
		Me.txeESDtLei2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txeESDtLei2.HidePromptOnLeave = True
		Me.txeESDtLei2.Location = New System.Drawing.Point(20, 40)
		Me.txeESDtLei2.Mask = "##/##/####"
		Me.txeESDtLei2.Name = "txeESDtLei2"
		Me.txeESDtLei2.ResetOnPrompt = False
		Me.txeESDtLei2.ResetOnSpace = False
		Me.txeESDtLei2.Size = New System.Drawing.Size(82, 20)
		Me.txeESDtLei2.TabIndex = 143
		Me.txeESDtLei2.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
		'
		'txeESDtEfLei2
		'
		Me.txeESDtEfLei2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txeESDtEfLei2.HidePromptOnLeave = True
		Me.txeESDtEfLei2.Location = New System.Drawing.Point(352, 40)
		Me.txeESDtEfLei2.Mask = "##/##/####"
		Me.txeESDtEfLei2.Name = "txeESDtEfLei2"
		Me.txeESDtEfLei2.ResetOnPrompt = False
		Me.txeESDtEfLei2.ResetOnSpace = False
		Me.txeESDtEfLei2.Size = New System.Drawing.Size(90, 20)
		Me.txeESDtEfLei2.TabIndex = 144
		Me.txeESDtEfLei2.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
		'
		'Label45
		'
		Me.Label45.Appearance = VBLibrary.VB6AppearanceConstants.Flat
		Me.Label45.AutoSize = True
		Me.Label45.BackColor = System.Drawing.SystemColors.Window
		Me.Label45.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
		Me.Label45.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label45.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label45.Location = New System.Drawing.Point(20, 24)
		Me.Label45.Name = "Label45"
		Me.Label45.Size = New System.Drawing.Size(65, 13)
		Me.Label45.TabIndex = 147
		Me.Label45.Text = "Data  da Lei"
		'
		'Label44
		'
		Me.Label44.Appearance = VBLibrary.VB6AppearanceConstants.Flat
		Me.Label44.AutoSize = True
		Me.Label44.BackColor = System.Drawing.SystemColors.Window
		Me.Label44.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
		Me.Label44.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label44.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label44.Location = New System.Drawing.Point(128, 24)
		Me.Label44.Name = "Label44"
		Me.Label44.Size = New System.Drawing.Size(79, 13)
		Me.Label44.TabIndex = 146
		Me.Label44.Text = "Número  da Lei"
		'
		'Label43
		'
		Me.Label43.Appearance = VBLibrary.VB6AppearanceConstants.Flat
		Me.Label43.AutoSize = True
		Me.Label43.BackColor = System.Drawing.SystemColors.Window
		Me.Label43.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
		Me.Label43.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label43.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label43.Location = New System.Drawing.Point(352, 24)
		Me.Label43.Name = "Label43"
		Me.Label43.Size = New System.Drawing.Size(95, 13)
		Me.Label43.TabIndex = 145
		Me.Label43.Text = "Data  Efeito da Lei"
		'
		'frVig
		'
		Me.frVig.BackColor = System.Drawing.SystemColors.Control
		Me.frVig.Controls.Add(Me.txeDtIniVig)
		Me.frVig.Controls.Add(Me.txeDtFimVig)
		Me.frVig.Controls.Add(Me.txeDtPag)
		Me.frVig.Controls.Add(Me.lblDtPag)
		Me.frVig.Controls.Add(Me.Label8)
		Me.frVig.Controls.Add(Me.Label7)
		Me.frVig.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.frVig.ForeColor = System.Drawing.SystemColors.ControlText
		Me.frVig.Location = New System.Drawing.Point(12, 76)
		Me.frVig.Name = "frVig"
		Me.frVig.Size = New System.Drawing.Size(385, 61)
		Me.frVig.TabIndex = 29
		Me.frVig.TabStop = False
		Me.frVig.Text = "Datas"
		'
		'txeDtIniVig
		'
		Me.txeDtIniVig.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskExcludeLiterals
		Me.txeDtIniVig.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
		Me.txeDtIniVig.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txeDtIniVig.HidePromptOnLeave = True
		Me.txeDtIniVig.Location = New System.Drawing.Point(12, 32)
		Me.txeDtIniVig.Mask = "##/##/####"
		Me.txeDtIniVig.Name = "txeDtIniVig"
		Me.txeDtIniVig.ResetOnPrompt = False
		Me.txeDtIniVig.ResetOnSpace = False
		Me.txeDtIniVig.Size = New System.Drawing.Size(82, 20)
		Me.txeDtIniVig.TabIndex = 30
		Me.txeDtIniVig.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
		'
		'txeDtFimVig
		'
		Me.txeDtFimVig.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskExcludeLiterals
		Me.txeDtFimVig.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
		Me.txeDtFimVig.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txeDtFimVig.HidePromptOnLeave = True
		Me.txeDtFimVig.Location = New System.Drawing.Point(136, 32)
		Me.txeDtFimVig.Mask = "##/##/####"
		Me.txeDtFimVig.Name = "txeDtFimVig"
		Me.txeDtFimVig.ResetOnPrompt = False
		Me.txeDtFimVig.ResetOnSpace = False
		Me.txeDtFimVig.Size = New System.Drawing.Size(82, 20)
		Me.txeDtFimVig.TabIndex = 31
		Me.txeDtFimVig.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
		'
		'txeDtPag
		'
		Me.txeDtPag.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskExcludeLiterals
		Me.txeDtPag.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
		Me.txeDtPag.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txeDtPag.HidePromptOnLeave = True
		Me.txeDtPag.Location = New System.Drawing.Point(260, 32)
		Me.txeDtPag.Mask = "##/##/####"
		Me.txeDtPag.Name = "txeDtPag"
		Me.txeDtPag.ResetOnPrompt = False
		Me.txeDtPag.ResetOnSpace = False
		Me.txeDtPag.Size = New System.Drawing.Size(82, 20)
		Me.txeDtPag.TabIndex = 32
		Me.txeDtPag.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
		'
		'lblDtPag
		'
		Me.lblDtPag.Appearance = VBLibrary.VB6AppearanceConstants.Flat
		Me.lblDtPag.AutoSize = True
		Me.lblDtPag.BackColor = System.Drawing.SystemColors.Window
		Me.lblDtPag.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
		Me.lblDtPag.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblDtPag.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblDtPag.Location = New System.Drawing.Point(257, 16)
		Me.lblDtPag.Name = "lblDtPag"
		Me.lblDtPag.Size = New System.Drawing.Size(61, 13)
		Me.lblDtPag.TabIndex = 35
		Me.lblDtPag.Text = "Pagamento"
		'
		'Label8
		'
		Me.Label8.Appearance = VBLibrary.VB6AppearanceConstants.Flat
		Me.Label8.AutoSize = True
		Me.Label8.BackColor = System.Drawing.SystemColors.Window
		Me.Label8.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
		Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label8.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label8.Location = New System.Drawing.Point(133, 16)
		Me.Label8.Name = "Label8"
		Me.Label8.Size = New System.Drawing.Size(23, 13)
		Me.Label8.TabIndex = 34
		Me.Label8.Text = "Fim"
		'
		'Label7
		'
		Me.Label7.Appearance = VBLibrary.VB6AppearanceConstants.Flat
		Me.Label7.AutoSize = True
		Me.Label7.BackColor = System.Drawing.SystemColors.Window
		Me.Label7.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
		Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label7.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label7.Location = New System.Drawing.Point(9, 16)
		Me.Label7.Name = "Label7"
		Me.Label7.Size = New System.Drawing.Size(34, 13)
		Me.Label7.TabIndex = 33
		Me.Label7.Text = "Início"
		'
		'Frame1
		'
		Me.Frame1.BackColor = System.Drawing.SystemColors.Control
		Me.Frame1.Controls.Add(Me.cmdAprop)
		Me.Frame1.Controls.Add(Me.txNomeFol)
		Me.Frame1.Controls.Add(Me.cmdPlist_000)
		Me.Frame1.Controls.Add(Me.txeTpFolha)
		Me.Frame1.Controls.Add(Me.Label2)
		Me.Frame1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame1.Location = New System.Drawing.Point(12, 12)
		Me.Frame1.Name = "Frame1"
		Me.Frame1.Size = New System.Drawing.Size(525, 61)
		Me.Frame1.TabIndex = 23
		Me.Frame1.TabStop = False
		Me.Frame1.Text = "Especificação da Folha"
		'
		'cmdAprop
		'
		Me.cmdAprop.BackColor = System.Drawing.SystemColors.Control
		Me.cmdAprop.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdAprop.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdAprop.Location = New System.Drawing.Point(436, 31)
		Me.cmdAprop.Name = "cmdAprop"
		Me.cmdAprop.Size = New System.Drawing.Size(73, 22)
		Me.cmdAprop.TabIndex = 26
		Me.cmdAprop.Text = "Apropria"
		Me.cmdAprop.UseVisualStyleBackColor = False
		'
		'txNomeFol
		'
		Me.txNomeFol.Enabled = False
		Me.txNomeFol.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txNomeFol.Location = New System.Drawing.Point(96, 32)
		Me.txNomeFol.Name = "txNomeFol"
		Me.txNomeFol.Size = New System.Drawing.Size(325, 20)
		Me.txNomeFol.TabIndex = 25
		Me.txNomeFol.TabStop = False
		'
		'cmdPlist_000
		'
		Me.cmdPlist_000.BackColor = System.Drawing.SystemColors.Control
		Me.cmdPlist_000.Enabled = False
		Me.cmdPlist_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdPlist_000.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdPlist_000.Location = New System.Drawing.Point(64, 31)
		Me.cmdPlist_000.Name = "cmdPlist_000"
		Me.cmdPlist_000.Picture = CType(resources.GetObject("cmdPlist_000.Picture"), System.Drawing.Image)
		Me.cmdPlist_000.Size = New System.Drawing.Size(24, 22)
		Me.cmdPlist_000.TabIndex = 24
		Me.cmdPlist_000.Text = "..."
		Me.cmdPlist_000.UseVisualStyleBackColor = False
		'
		'txeTpFolha
		'
		Me.txeTpFolha.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskExcludeLiterals
		Me.txeTpFolha.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
		Me.txeTpFolha.Enabled = False
		Me.txeTpFolha.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txeTpFolha.HidePromptOnLeave = True
		Me.txeTpFolha.Location = New System.Drawing.Point(12, 32)
		Me.txeTpFolha.Mask = "##\.##"
		Me.txeTpFolha.Name = "txeTpFolha"
		Me.txeTpFolha.ResetOnPrompt = False
		Me.txeTpFolha.ResetOnSpace = False
		Me.txeTpFolha.Size = New System.Drawing.Size(49, 20)
		Me.txeTpFolha.TabIndex = 27
		Me.txeTpFolha.TabStop = False
		Me.txeTpFolha.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
		'
		'Label2
		'
		Me.Label2.AutoSize = True
		Me.Label2.BackColor = System.Drawing.SystemColors.Control
		Me.Label2.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
		Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label2.Location = New System.Drawing.Point(9, 16)
		Me.Label2.Name = "Label2"
		Me.Label2.Size = New System.Drawing.Size(40, 13)
		Me.Label2.TabIndex = 28
		Me.Label2.Text = "Código"
		'
		'cmdSetaParam
		'
		Me.cmdSetaParam.BackColor = System.Drawing.SystemColors.Control
		Me.cmdSetaParam.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdSetaParam.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdSetaParam.Location = New System.Drawing.Point(384, 328)
		Me.cmdSetaParam.Name = "cmdSetaParam"
		Me.cmdSetaParam.Size = New System.Drawing.Size(121, 21)
		Me.cmdSetaParam.TabIndex = 22
		Me.cmdSetaParam.Text = "&Seleciona"
		Me.cmdSetaParam.UseVisualStyleBackColor = False
		'
		'frEncerramento
		'
		Me.frEncerramento.BackColor = System.Drawing.SystemColors.Control
		Me.frEncerramento.Controls.Add(Me.optEncerra_000)
		Me.frEncerramento.Controls.Add(Me.optEncerra_001)
		Me.frEncerramento.Controls.Add(Me.cmdEncerram)
		Me.frEncerramento.Enabled = False
		Me.frEncerramento.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.frEncerramento.ForeColor = System.Drawing.SystemColors.ControlText
		Me.frEncerramento.Location = New System.Drawing.Point(12, 312)
		Me.frEncerramento.Name = "frEncerramento"
		Me.frEncerramento.Size = New System.Drawing.Size(305, 45)
		Me.frEncerramento.TabIndex = 18
		Me.frEncerramento.TabStop = False
		Me.frEncerramento.Text = "Encerramento"
		'
		'optEncerra_000
		'
		Me.optEncerra_000.BackColor = System.Drawing.SystemColors.Control
		Me.optEncerra_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optEncerra_000.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optEncerra_000.Location = New System.Drawing.Point(8, 20)
		Me.optEncerra_000.Name = "optEncerra_000"
		Me.optEncerra_000.Size = New System.Drawing.Size(73, 17)
		Me.optEncerra_000.TabIndex = 21
		Me.optEncerra_000.TabStop = True
		Me.optEncerra_000.Text = "Encerrar"
		Me.optEncerra_000.UseVisualStyleBackColor = False
		'
		'optEncerra_001
		'
		Me.optEncerra_001.BackColor = System.Drawing.SystemColors.Control
		Me.optEncerra_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optEncerra_001.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optEncerra_001.Location = New System.Drawing.Point(92, 20)
		Me.optEncerra_001.Name = "optEncerra_001"
		Me.optEncerra_001.Size = New System.Drawing.Size(57, 17)
		Me.optEncerra_001.TabIndex = 20
		Me.optEncerra_001.TabStop = True
		Me.optEncerra_001.Text = "Abrir"
		Me.optEncerra_001.UseVisualStyleBackColor = False
		'
		'cmdEncerram
		'
		Me.cmdEncerram.BackColor = System.Drawing.SystemColors.Control
		Me.cmdEncerram.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdEncerram.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdEncerram.Location = New System.Drawing.Point(212, 16)
		Me.cmdEncerram.Name = "cmdEncerram"
		Me.cmdEncerram.Size = New System.Drawing.Size(85, 21)
		Me.cmdEncerram.TabIndex = 19
		Me.cmdEncerram.Text = "Processa"
		Me.cmdEncerram.UseVisualStyleBackColor = False
		'
		'frVigFer
		'
		Me.frVigFer.BackColor = System.Drawing.SystemColors.Control
		Me.frVigFer.Controls.Add(Me.Label4)
		Me.frVigFer.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.frVigFer.ForeColor = System.Drawing.SystemColors.ControlText
		Me.frVigFer.Location = New System.Drawing.Point(16, 76)
		Me.frVigFer.Name = "frVigFer"
		Me.frVigFer.Size = New System.Drawing.Size(305, 61)
		Me.frVigFer.TabIndex = 36
		Me.frVigFer.TabStop = False
		Me.frVigFer.Text = "Férias Normais"
		'
		'Label4
		'
		Me.Label4.Appearance = VBLibrary.VB6AppearanceConstants.Flat
		Me.Label4.BackColor = System.Drawing.SystemColors.Window
		Me.Label4.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
		Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label4.ForeColor = System.Drawing.Color.Blue
		Me.Label4.Location = New System.Drawing.Point(16, 20)
		Me.Label4.Name = "Label4"
		Me.Label4.Size = New System.Drawing.Size(257, 33)
		Me.Label4.TabIndex = 37
		Me.Label4.Text = "As datas de início, fim e pagamento de férias normais estão na Programação de Fér" & _
		"ias"
		'
		'frNormal
		'
		Me.frNormal.BackColor = System.Drawing.SystemColors.Control
		Me.frNormal.Controls.Add(Me.chkComplem)
		Me.frNormal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.frNormal.ForeColor = System.Drawing.SystemColors.ControlText
		Me.frNormal.Location = New System.Drawing.Point(416, 76)
		Me.frNormal.Name = "frNormal"
		Me.frNormal.Size = New System.Drawing.Size(121, 61)
		Me.frNormal.TabIndex = 38
		Me.frNormal.TabStop = False
		Me.frNormal.Text = "Normais/Rescisão"
		'
		'chkComplem
		'
		Me.chkComplem.BackColor = System.Drawing.SystemColors.Control
		Me.chkComplem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkComplem.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkComplem.Location = New System.Drawing.Point(12, 28)
		Me.chkComplem.Name = "chkComplem"
		Me.chkComplem.Size = New System.Drawing.Size(101, 17)
		Me.chkComplem.TabIndex = 39
		Me.chkComplem.Text = "Complementar"
		Me.chkComplem.UseVisualStyleBackColor = False
		'
		'frFerias
		'
		Me.frFerias.BackColor = System.Drawing.SystemColors.Control
		Me.frFerias.Controls.Add(Me.optFerias_000)
		Me.frFerias.Controls.Add(Me.optFerias_001)
		Me.frFerias.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.frFerias.ForeColor = System.Drawing.SystemColors.ControlText
		Me.frFerias.Location = New System.Drawing.Point(416, 76)
		Me.frFerias.Name = "frFerias"
		Me.frFerias.Size = New System.Drawing.Size(121, 61)
		Me.frFerias.TabIndex = 40
		Me.frFerias.TabStop = False
		Me.frFerias.Text = "Férias"
		'
		'optFerias_000
		'
		Me.optFerias_000.BackColor = System.Drawing.SystemColors.Control
		Me.optFerias_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optFerias_000.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optFerias_000.Location = New System.Drawing.Point(7, 20)
		Me.optFerias_000.Name = "optFerias_000"
		Me.optFerias_000.Size = New System.Drawing.Size(107, 16)
		Me.optFerias_000.TabIndex = 42
		Me.optFerias_000.TabStop = True
		Me.optFerias_000.Text = "Férias Normais"
		Me.optFerias_000.UseVisualStyleBackColor = False
		'
		'optFerias_001
		'
		Me.optFerias_001.BackColor = System.Drawing.SystemColors.Control
		Me.optFerias_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optFerias_001.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optFerias_001.Location = New System.Drawing.Point(7, 40)
		Me.optFerias_001.Name = "optFerias_001"
		Me.optFerias_001.Size = New System.Drawing.Size(108, 16)
		Me.optFerias_001.TabIndex = 41
		Me.optFerias_001.TabStop = True
		Me.optFerias_001.Text = "Férias Coletivas"
		Me.optFerias_001.UseVisualStyleBackColor = False
		'
		'txeEntrega
		'
		Me.txeEntrega.AllowPromptAsInput = False
		Me.txeEntrega.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txeEntrega.HidePromptOnLeave = True
		Me.txeEntrega.Location = New System.Drawing.Point(15, 166)
		Me.txeEntrega.Name = "txeEntrega"
		Me.txeEntrega.ResetOnPrompt = False
		Me.txeEntrega.ResetOnSpace = False
		Me.txeEntrega.Size = New System.Drawing.Size(89, 20)
		Me.txeEntrega.TabIndex = 45
		Me.txeEntrega.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
		Me.ToolTip1.SetToolTip(Me.txeEntrega, "Data da Entrega de Vales")
		'
		'txeCredito
		'
		Me.txeCredito.AllowPromptAsInput = False
		Me.txeCredito.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txeCredito.HidePromptOnLeave = True
		Me.txeCredito.Location = New System.Drawing.Point(115, 166)
		Me.txeCredito.Name = "txeCredito"
		Me.txeCredito.ResetOnPrompt = False
		Me.txeCredito.ResetOnSpace = False
		Me.txeCredito.Size = New System.Drawing.Size(89, 20)
		Me.txeCredito.TabIndex = 46
		Me.txeCredito.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
		Me.ToolTip1.SetToolTip(Me.txeCredito, "Data para crédito no cartão")
		'
		'Label16
		'
		Me.Label16.BackColor = System.Drawing.SystemColors.Control
		Me.Label16.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
		Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label16.Location = New System.Drawing.Point(115, 152)
		Me.Label16.Name = "Label16"
		Me.Label16.Size = New System.Drawing.Size(89, 17)
		Me.Label16.TabIndex = 49
		Me.Label16.Text = "Data para Crédito"
		'
		'Label15
		'
		Me.Label15.BackColor = System.Drawing.SystemColors.Control
		Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label15.Location = New System.Drawing.Point(215, 152)
		Me.Label15.Name = "Label15"
		Me.Label15.Size = New System.Drawing.Size(220, 17)
		Me.Label15.TabIndex = 48
		Me.Label15.Text = "Tipo de Pedido"
		'
		'Label14
		'
		Me.Label14.BackColor = System.Drawing.SystemColors.Control
		Me.Label14.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
		Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label14.Location = New System.Drawing.Point(15, 152)
		Me.Label14.Name = "Label14"
		Me.Label14.Size = New System.Drawing.Size(89, 17)
		Me.Label14.TabIndex = 47
		Me.Label14.Text = "Data Entrega"
		'
		'SSTab1_TabPage1
		'
		Me.SSTab1_TabPage1.BackColor = System.Drawing.SystemColors.Control
		Me.SSTab1_TabPage1.Controls.Add(Me.Frame2)
		Me.SSTab1_TabPage1.Controls.Add(Me.Label10)
		Me.SSTab1_TabPage1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.SSTab1_TabPage1.Location = New System.Drawing.Point(4, 24)
		Me.SSTab1_TabPage1.Name = "SSTab1_TabPage1"
		Me.SSTab1_TabPage1.Size = New System.Drawing.Size(543, 359)
		Me.SSTab1_TabPage1.TabIndex = 1
		Me.SSTab1_TabPage1.Text = "Empresas"
		'
		'Frame2
		'
		Me.Frame2.BackColor = System.Drawing.SystemColors.Control
		Me.Frame2.Controls.Add(Me.CmdDesmarca)
		Me.Frame2.Controls.Add(Me.CmdSeleciona)
		Me.Frame2.Controls.Add(Me.LstEmpresas)
		Me.Frame2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame2.Location = New System.Drawing.Point(16, 12)
		Me.Frame2.Name = "Frame2"
		Me.Frame2.Size = New System.Drawing.Size(462, 293)
		Me.Frame2.TabIndex = 14
		Me.Frame2.TabStop = False
		'
		'CmdDesmarca
		'
		Me.CmdDesmarca.BackColor = System.Drawing.SystemColors.Control
		Me.CmdDesmarca.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CmdDesmarca.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CmdDesmarca.Location = New System.Drawing.Point(353, 256)
		Me.CmdDesmarca.Name = "CmdDesmarca"
		Me.CmdDesmarca.Size = New System.Drawing.Size(102, 21)
		Me.CmdDesmarca.TabIndex = 17
		Me.CmdDesmarca.Text = "&Desmarca Todos"
		Me.CmdDesmarca.UseVisualStyleBackColor = False
		'
		'CmdSeleciona
		'
		Me.CmdSeleciona.BackColor = System.Drawing.SystemColors.Control
		Me.CmdSeleciona.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CmdSeleciona.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CmdSeleciona.Location = New System.Drawing.Point(353, 228)
		Me.CmdSeleciona.Name = "CmdSeleciona"
		Me.CmdSeleciona.Size = New System.Drawing.Size(102, 21)
		Me.CmdSeleciona.TabIndex = 16
		Me.CmdSeleciona.Text = "&Seleciona Todos"
		Me.CmdSeleciona.UseVisualStyleBackColor = False
		'
		'LstEmpresas
		'
		Me.LstEmpresas.CheckOnClick = True
		Me.LstEmpresas.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LstEmpresas.Location = New System.Drawing.Point(13, 19)
		Me.LstEmpresas.Name = "LstEmpresas"
		Me.LstEmpresas.Size = New System.Drawing.Size(328, 259)
		Me.LstEmpresas.TabIndex = 15
		'
		'Label10
		'
		Me.Label10.Appearance = VBLibrary.VB6AppearanceConstants.Flat
		Me.Label10.BackColor = System.Drawing.SystemColors.Window
		Me.Label10.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
		Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label10.ForeColor = System.Drawing.Color.Blue
		Me.Label10.Location = New System.Drawing.Point(8, 320)
		Me.Label10.Name = "Label10"
		Me.Label10.Size = New System.Drawing.Size(473, 25)
		Me.Label10.TabIndex = 43
		Me.Label10.Text = "Através da seleção de empresas acima é possível atribuir a folha que correntement" & _
		"e está sendo criada ou encerrada para as empresas selecionadas."
		'
		'lblStatus
		'
		Me.lblStatus.BackColor = System.Drawing.SystemColors.Control
		Me.lblStatus.BorderStyle = VBLibrary.VB6BorderStyleConstants.FixedSingle
		Me.lblStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblStatus.ForeColor = System.Drawing.Color.Red
		Me.lblStatus.Location = New System.Drawing.Point(348, 96)
		Me.lblStatus.Name = "lblStatus"
		Me.lblStatus.Size = New System.Drawing.Size(97, 17)
		Me.lblStatus.TabIndex = 3
		Me.lblStatus.Text = "ENCERRADA"
		'
		'Label3
		'
		Me.Label3.AutoSize = True
		Me.Label3.BackColor = System.Drawing.SystemColors.Control
		Me.Label3.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
		Me.Label3.BorderStyle = VBLibrary.VB6BorderStyleConstants.FixedSingle
		Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label3.ForeColor = System.Drawing.Color.Red
		Me.Label3.Location = New System.Drawing.Point(448, 96)
		Me.Label3.Name = "Label3"
		Me.Label3.Size = New System.Drawing.Size(97, 15)
		Me.Label3.TabIndex = 2
		Me.Label3.Text = "FOLHA  ATUAL"
		'
		'Label1
		'
		Me.Label1.Appearance = VBLibrary.VB6AppearanceConstants.Flat
		Me.Label1.AutoSize = True
		Me.Label1.BackColor = System.Drawing.SystemColors.Window
		Me.Label1.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
		Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label1.Location = New System.Drawing.Point(8, 99)
		Me.Label1.Name = "Label1"
		Me.Label1.Size = New System.Drawing.Size(69, 13)
		Me.Label1.TabIndex = 1
		Me.Label1.Text = "Competência"
		'
		'f76SelFolhaEdita
		'
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
		Me.AutoSize = True
		Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
		Me.BorderStyle = VBLibrary.VBRUN.FormBorderStyleConstants.FixedSingle
		Me.ClientSize = New System.Drawing.Size(568, 516)
		Me.Controls.Add(Me.CRTBAR1)
		Me.Controls.Add(Me.Picture1)
		Me.Controls.Add(Me.PL1)
		Me.Controls.Add(Me.txeCompet)
		Me.Controls.Add(Me.SSTab1)
		Me.Controls.Add(Me.lblStatus)
		Me.Controls.Add(Me.Label3)
		Me.Controls.Add(Me.Label1)
		Me.HelpContextID = 60201100
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.Location = New System.Drawing.Point(91, 68)
		Me.MaxButton = False
		Me.MinButton = False
		Me.MinimizeBox = False
		Me.Name = "f76SelFolhaEdita"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
		Me.Text = "Seleção de Folha"
		CType(Me.Picture1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.Picture1.ResumeLayout(False)
		Me.Picture1.PerformLayout()
		CType(Me.PL1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.SSTab1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.SSTab1.ResumeLayout(False)
		Me.SSTab1_TabPage0.ResumeLayout(False)
		Me.SSTab1_TabPage0.PerformLayout()
		CType(Me.SSTab4, System.ComponentModel.ISupportInitialize).EndInit()
		Me.SSTab4.ResumeLayout(False)
		Me.SSTab4_TabPage0.ResumeLayout(False)
		Me.Frame25.ResumeLayout(False)
		Me.Frame26.ResumeLayout(False)
		Me.Frame27.ResumeLayout(False)
		Me.Frame27.PerformLayout()
		Me.SSTab4_TabPage1.ResumeLayout(False)
		CType(Me.SSTab2, System.ComponentModel.ISupportInitialize).EndInit()
		Me.SSTab2.ResumeLayout(False)
		Me.SSTab2_TabPage0.ResumeLayout(False)
		Me.SSTab2_TabPage0.PerformLayout()
		Me.Frame3.ResumeLayout(False)
		Me.Frame3.PerformLayout()
		Me.SSTab2_TabPage1.ResumeLayout(False)
		Me.frComplRGPS.ResumeLayout(False)
		CType(Me.SSTab3, System.ComponentModel.ISupportInitialize).EndInit()
		Me.SSTab3.ResumeLayout(False)
		Me.SSTab3_TabPage0.ResumeLayout(False)
		Me.frLantaliaSuc.ResumeLayout(False)
		Me.SSTab3_TabPage1.ResumeLayout(False)
		Me.Frame4.ResumeLayout(False)
		Me.Frame4.PerformLayout()
		Me.SSTab3_TabPage2.ResumeLayout(False)
		Me.SSTab3_TabPage2.PerformLayout()
		Me.SSTab2_TabPage2.ResumeLayout(False)
		Me.frComplRPPS.ResumeLayout(False)
		Me.frComplRPPS.PerformLayout()
		Me.SSTab4_TabPage2.ResumeLayout(False)
		CType(Me.SSTab5, System.ComponentModel.ISupportInitialize).EndInit()
		Me.SSTab5.ResumeLayout(False)
		Me.SSTab5_TabPage0.ResumeLayout(False)
		Me.SSTab5_TabPage0.PerformLayout()
		Me.Frame7.ResumeLayout(False)
		Me.Frame7.PerformLayout()
		Me.SSTab5_TabPage1.ResumeLayout(False)
		Me.Frame11.ResumeLayout(False)
		CType(Me.SSTab7, System.ComponentModel.ISupportInitialize).EndInit()
		Me.SSTab7.ResumeLayout(False)
		Me.SSTab7_TabPage0.ResumeLayout(False)
		Me.Frame6.ResumeLayout(False)
		Me.Frame12.ResumeLayout(False)
		Me.SSTab7_TabPage1.ResumeLayout(False)
		Me.Frame28.ResumeLayout(False)
		Me.Frame28.PerformLayout()
		Me.SSTab7_TabPage2.ResumeLayout(False)
		Me.SSTab7_TabPage2.PerformLayout()
		Me.SSTab5_TabPage2.ResumeLayout(False)
		Me.Frame14.ResumeLayout(False)
		Me.Frame14.PerformLayout()
		Me.SSTab4_TabPage3.ResumeLayout(False)
		CType(Me.SSTab8, System.ComponentModel.ISupportInitialize).EndInit()
		Me.SSTab8.ResumeLayout(False)
		Me.SSTab8_TabPage0.ResumeLayout(False)
		Me.SSTab8_TabPage0.PerformLayout()
		Me.Frame17.ResumeLayout(False)
		Me.Frame17.PerformLayout()
		Me.SSTab8_TabPage1.ResumeLayout(False)
		Me.Frame21.ResumeLayout(False)
		CType(Me.SSTab10, System.ComponentModel.ISupportInitialize).EndInit()
		Me.SSTab10.ResumeLayout(False)
		Me.SSTab10_TabPage0.ResumeLayout(False)
		Me.Frame16.ResumeLayout(False)
		Me.SSTab10_TabPage1.ResumeLayout(False)
		Me.Frame29.ResumeLayout(False)
		Me.Frame29.PerformLayout()
		Me.SSTab10_TabPage2.ResumeLayout(False)
		Me.SSTab10_TabPage2.PerformLayout()
		Me.SSTab8_TabPage2.ResumeLayout(False)
		Me.Frame24.ResumeLayout(False)
		Me.Frame24.PerformLayout()
		Me.frVig.ResumeLayout(False)
		Me.frVig.PerformLayout()
		Me.Frame1.ResumeLayout(False)
		Me.Frame1.PerformLayout()
		Me.frEncerramento.ResumeLayout(False)
		Me.frVigFer.ResumeLayout(False)
		Me.frNormal.ResumeLayout(False)
		Me.frFerias.ResumeLayout(False)
		Me.SSTab1_TabPage1.ResumeLayout(False)
		Me.Frame2.ResumeLayout(False)
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
#End Region
End Class
