Partial Class f76SelRescisaoEditaNewDP
	Inherits VBLibrary.VB6Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f76SelRescisaoEditaNewDP))
		Me.frDados = New VBLibrary.VB6FrameNoBorder()
		Me.SSTab1 = New VBLibrary.VB6SSTab()
		Me.SSTab1_TabPage0 = New System.Windows.Forms.TabPage()
		Me.txCausaCAGED = New VBLibrary.VB6TextBox()
		Me.txCausaFGTS = New VBLibrary.VB6TextBox()
		Me.txCausaRAIS = New VBLibrary.VB6TextBox()
		Me.txCausaResc = New VBLibrary.VB6TextBox()
		Me.txMotSaida = New VBLibrary.VB6TextBox()
		Me.cmdPlist_001 = New VBLibrary.VB6CommandButton()
		Me.cmdPlist_002 = New VBLibrary.VB6CommandButton()
		Me.cmdPlist_003 = New VBLibrary.VB6CommandButton()
		Me.cmdPlist_004 = New VBLibrary.VB6CommandButton()
		Me.cmdPlist_005 = New VBLibrary.VB6CommandButton()
		Me.txCausaHomologNet = New VBLibrary.VB6TextBox()
		Me.cmdPlist_006 = New VBLibrary.VB6CommandButton()
		Me.txTipoContrTRCT = New VBLibrary.VB6TextBox()
		Me.cmdPlist_007 = New VBLibrary.VB6CommandButton()
		Me.cmdPlist_008 = New VBLibrary.VB6CommandButton()
		Me.txESCausaESocial = New VBLibrary.VB6TextBox()
		Me.Label25 = New VBLibrary.VB6Label()
		Me.Label24 = New VBLibrary.VB6Label()
		Me.Label23 = New VBLibrary.VB6Label()
		Me.Label22 = New VBLibrary.VB6Label()
		Me.Label19 = New VBLibrary.VB6Label()
		Me.Label20 = New VBLibrary.VB6Label()
		Me.Label15 = New VBLibrary.VB6Label()
		Me.Label14 = New VBLibrary.VB6Label()
		Me.Label21 = New VBLibrary.VB6Label()
		Me.Label18 = New VBLibrary.VB6Label()
		Me.Label26 = New VBLibrary.VB6Label()
		Me.Label42 = New VBLibrary.VB6Label()
		Me.Label43 = New VBLibrary.VB6Label()
		Me.Label44 = New VBLibrary.VB6Label()
		Me.lblTipoContrTRCT = New VBLibrary.VB6Label()
		Me.lblCausaESocial = New VBLibrary.VB6Label()
		Me.Label46 = New VBLibrary.VB6Label()
		Me.SSTab1_TabPage1 = New System.Windows.Forms.TabPage()
		Me.chkAvisoPrevio = New VBLibrary.VB6CheckBox()
		Me.frAvPrevio = New VBLibrary.VB6Frame()
		Me.txDias = New VBLibrary.VB6TextBox()
		Me.chkAvisoInd = New VBLibrary.VB6CheckBox()
		Me.Label9 = New VBLibrary.VB6Label()
		Me.cmdVerifica = New VBLibrary.VB6CommandButton()
		Me.chkRscComplem = New VBLibrary.VB6CheckBox()
		Me.frRecSefip = New VBLibrary.VB6Frame()
		Me.chkIdRecMesAnt = New VBLibrary.VB6CheckBox()
		Me.chkIdRefDissidio = New VBLibrary.VB6CheckBox()
		Me.chkReposVaga = New VBLibrary.VB6CheckBox()
		Me.txCodSaque = New VBLibrary.VB6TextBox()
		Me.chkAvisoIndDesc = New VBLibrary.VB6CheckBox()
		Me.txDtPagto = New VBLibrary.VB6MaskEdBox()
		Me.txDtResc = New VBLibrary.VB6MaskEdBox()
		Me.txDtFimAvi = New VBLibrary.VB6MaskEdBox()
		Me.txDtIniAvi = New VBLibrary.VB6MaskEdBox()
		Me.txeDtHomologacao = New VBLibrary.VB6MaskEdBox()
		Me.Label4 = New VBLibrary.VB6Label()
		Me.Label3 = New VBLibrary.VB6Label()
		Me.Label5 = New VBLibrary.VB6Label()
		Me.Label7 = New VBLibrary.VB6Label()
		Me.lblDiaSemIni = New VBLibrary.VB6Label()
		Me.lblDiaSemFim = New VBLibrary.VB6Label()
		Me.lblDiaSemRes = New VBLibrary.VB6Label()
		Me.lblDiaSemPag = New VBLibrary.VB6Label()
		Me.Label31 = New VBLibrary.VB6Label()
		Me.Label32 = New VBLibrary.VB6Label()
		Me.SSTab1_TabPage2 = New System.Windows.Forms.TabPage()
		Me.chkPartFolEsp = New VBLibrary.VB6CheckBox()
		Me.txeCompetInicial = New VBLibrary.VB6MaskEdBox()
		Me.txeCompetFinal = New VBLibrary.VB6MaskEdBox()
		Me.Label36 = New VBLibrary.VB6Label()
		Me.Label35 = New VBLibrary.VB6Label()
		Me.Label34 = New VBLibrary.VB6Label()
		Me.Label33 = New VBLibrary.VB6Label()
		Me.SSTab1_TabPage3 = New System.Windows.Forms.TabPage()
		Me.SSTab2 = New VBLibrary.VB6SSTab()
		Me.SSTab2_TabPage0 = New System.Windows.Forms.TabPage()
		Me.Frame1 = New VBLibrary.VB6Frame()
		Me.chkJorSemAfastCumpr = New VBLibrary.VB6CheckBox()
		Me.chkJorSabCumprSemAfast = New VBLibrary.VB6CheckBox()
		Me.chkComprovNovoEmpr = New VBLibrary.VB6CheckBox()
		Me.chkDispCumprAvPrevio = New VBLibrary.VB6CheckBox()
		Me.chkContrTempoParcial = New VBLibrary.VB6CheckBox()
		Me.chkTipoTrabUrbanoRural = New VBLibrary.VB6CheckBox()
		Me.chkSalMesAntPago = New VBLibrary.VB6CheckBox()
		Me.SSTab2_TabPage1 = New System.Windows.Forms.TabPage()
		Me.fr13Sal = New VBLibrary.VB6Frame()
		Me.txMaioresMeses13 = New VBLibrary.VB6TextBox()
		Me.txQtdeMeses13 = New VBLibrary.VB6TextBox()
		Me.Frame3 = New VBLibrary.VB6Frame()
		Me.opForApurBase13_001 = New VBLibrary.VB6OptionButton()
		Me.opForApurBase13_000 = New VBLibrary.VB6OptionButton()
		Me.Frame2 = New VBLibrary.VB6Frame()
		Me.opForCalcMed13_001 = New VBLibrary.VB6OptionButton()
		Me.opForCalcMed13_000 = New VBLibrary.VB6OptionButton()
		Me.Label2 = New VBLibrary.VB6Label()
		Me.Label37 = New VBLibrary.VB6Label()
		Me.Frame4 = New VBLibrary.VB6Frame()
		Me.Frame6 = New VBLibrary.VB6Frame()
		Me.opForCalcMedFer_000 = New VBLibrary.VB6OptionButton()
		Me.opForCalcMedFer_001 = New VBLibrary.VB6OptionButton()
		Me.Frame5 = New VBLibrary.VB6Frame()
		Me.opForApurBaseFer_000 = New VBLibrary.VB6OptionButton()
		Me.opForApurBaseFer_001 = New VBLibrary.VB6OptionButton()
		Me.txQtdeMesesFer = New VBLibrary.VB6TextBox()
		Me.txMaioresMesesFer = New VBLibrary.VB6TextBox()
		Me.Label38 = New VBLibrary.VB6Label()
		Me.Label39 = New VBLibrary.VB6Label()
		Me.Frame7 = New VBLibrary.VB6Frame()
		Me.txMaioresMesesAvPrv = New VBLibrary.VB6TextBox()
		Me.txQtdeMesesAvPrv = New VBLibrary.VB6TextBox()
		Me.Frame8 = New VBLibrary.VB6Frame()
		Me.opForCalcMedAvPrv_001 = New VBLibrary.VB6OptionButton()
		Me.opForCalcMedAvPrv_000 = New VBLibrary.VB6OptionButton()
		Me.Label40 = New VBLibrary.VB6Label()
		Me.Label41 = New VBLibrary.VB6Label()
		Me.SSTab1_TabPage4 = New System.Windows.Forms.TabPage()
		Me.cbESCumprParcialAvPrevio = New VBLibrary.VB6ComboBox()
		Me.Label63 = New VBLibrary.VB6Label()
		Me.cbESDiretorNaoEmpregado = New VBLibrary.VB6ComboBox()
		Me.txeESDtFimQuarentena = New VBLibrary.VB6MaskEdBox()
		Me.txeESDtRecebAviso = New VBLibrary.VB6MaskEdBox()
		Me.txESNrAtestadoObito = New VBLibrary.VB6TextBox()
		Me.txESNrProcTrabalhista = New VBLibrary.VB6TextBox()
		Me.txESTpAvisoPrevioObs = New VBLibrary.VB6TextBox()
		Me.cbESTpAvisoPrevio = New VBLibrary.VB6ComboBox()
		Me.Label59 = New VBLibrary.VB6Label()
		Me.Label45 = New VBLibrary.VB6Label()
		Me.Label47 = New VBLibrary.VB6Label()
		Me.Label48 = New VBLibrary.VB6Label()
		Me.Label55 = New VBLibrary.VB6Label()
		Me.Label56 = New VBLibrary.VB6Label()
		Me.Label57 = New VBLibrary.VB6Label()
		Me.txeDtRecebAvisoPrevio = New VBLibrary.VB6MaskEdBox()
		Me.SSTab1_TabPage5 = New System.Windows.Forms.TabPage()
		Me.frCancelamentoAvisoPrevio = New VBLibrary.VB6Frame()
		Me.txESMotivoCancelamentoObs = New VBLibrary.VB6TextBox()
		Me.txeESDtCancelAvisoPrevio = New VBLibrary.VB6MaskEdBox()
		Me.cbESMotivoCancelamento = New VBLibrary.VB6ComboBox()
		Me.Label49 = New VBLibrary.VB6Label()
		Me.Label50 = New VBLibrary.VB6Label()
		Me.Label51 = New VBLibrary.VB6Label()
		Me.frSucessao = New VBLibrary.VB6Frame()
		Me.Label72 = New VBLibrary.VB6Label()
		Me.txeESNrInscricaoCNPJSucessao = New VBLibrary.VB6MaskEdBox()
		Me.Label53 = New VBLibrary.VB6Label()
		Me.SSTab1_TabPage6 = New System.Windows.Forms.TabPage()
		Me.grCot = New VBLibrary.VB6MSFlexGrid()
		Me.Label62 = New VBLibrary.VB6Label()
		Me.SSTab1_TabPage7 = New System.Windows.Forms.TabPage()
		Me.Frame9 = New VBLibrary.VB6Frame()
		Me.txConsNrContr = New VBLibrary.VB6TextBox()
		Me.txConsInsConsig = New VBLibrary.VB6TextBox()
		Me.txConsNrContr1 = New VBLibrary.VB6TextBox()
		Me.txConsInsConsig1 = New VBLibrary.VB6TextBox()
		Me.txConsNrContr2 = New VBLibrary.VB6TextBox()
		Me.txConsInsConsig2 = New VBLibrary.VB6TextBox()
		Me.txConsNrContr3 = New VBLibrary.VB6TextBox()
		Me.txConsInsConsig3 = New VBLibrary.VB6TextBox()
		Me.Label71 = New VBLibrary.VB6Label()
		Me.Label70 = New VBLibrary.VB6Label()
		Me.Label69 = New VBLibrary.VB6Label()
		Me.Label64 = New VBLibrary.VB6Label()
		Me.Label65 = New VBLibrary.VB6Label()
		Me.Label66 = New VBLibrary.VB6Label()
		Me.Label67 = New VBLibrary.VB6Label()
		Me.Label68 = New VBLibrary.VB6Label()
		Me.txAvosNaoApurLP = New VBLibrary.VB6TextBox()
		Me.txAvosApurLP = New VBLibrary.VB6TextBox()
		Me.txAdmis = New VBLibrary.VB6TextBox()
		Me.txIniAqs = New VBLibrary.VB6TextBox()
		Me.txDiasFimCtr = New VBLibrary.VB6TextBox()
		Me.txTServico = New VBLibrary.VB6TextBox()
		Me.txAvosFV = New VBLibrary.VB6TextBox()
		Me.txAvosFP = New VBLibrary.VB6TextBox()
		Me.txAvos13 = New VBLibrary.VB6TextBox()
		Me.txCompetResc = New VBLibrary.VB6TextBox()
		Me.cmdIncProx = New VBLibrary.VB6CommandButton()
		Me.txFaltasFV = New VBLibrary.VB6TextBox()
		Me.txFaltasFP = New VBLibrary.VB6TextBox()
		Me.PL1 = New CRPLst80.PL()
		Me.CRMATR1 = New CRSelMat80.CRMATR()
		Me.Label61 = New VBLibrary.VB6Label()
		Me.Label60 = New VBLibrary.VB6Label()
		Me.Label16 = New VBLibrary.VB6Label()
		Me.Label13 = New VBLibrary.VB6Label()
		Me.Label12 = New VBLibrary.VB6Label()
		Me.Label11 = New VBLibrary.VB6Label()
		Me.Label10 = New VBLibrary.VB6Label()
		Me.Label6 = New VBLibrary.VB6Label()
		Me.Label8 = New VBLibrary.VB6Label()
		Me.Label17 = New VBLibrary.VB6Label()
		Me.Label28 = New VBLibrary.VB6Label()
		Me.Label29 = New VBLibrary.VB6Label()
		Me.Label30 = New VBLibrary.VB6Label()
		Me.Line2 = New VBLibrary.VB6Line()
		Me.Shape1 = New VBLibrary.VB6Shape()
		Me.frNovoSuperv = New VBLibrary.VB6Frame()
		Me.CRMATR2 = New CRSelMat80.CRMATR()
		Me.Label58 = New VBLibrary.VB6Label()
		Me.Picture1 = New VBLibrary.VB6PictureBox()
		Me.Label27 = New VBLibrary.VB6Label()
		Me.Label1 = New VBLibrary.VB6Label()
		Me.CRTBAR1 = New CRToolBar80.CRTBAR()
		Me.frDados.SuspendLayout
		CType(Me.SSTab1,System.ComponentModel.ISupportInitialize).BeginInit
		Me.SSTab1.SuspendLayout
		Me.SSTab1_TabPage0.SuspendLayout
		Me.SSTab1_TabPage1.SuspendLayout
		Me.frAvPrevio.SuspendLayout
		Me.frRecSefip.SuspendLayout
		Me.SSTab1_TabPage2.SuspendLayout
		Me.SSTab1_TabPage3.SuspendLayout
		CType(Me.SSTab2,System.ComponentModel.ISupportInitialize).BeginInit
		Me.SSTab2.SuspendLayout
		Me.SSTab2_TabPage0.SuspendLayout
		Me.Frame1.SuspendLayout
		Me.SSTab2_TabPage1.SuspendLayout
		Me.fr13Sal.SuspendLayout
		Me.Frame3.SuspendLayout
		Me.Frame2.SuspendLayout
		Me.Frame4.SuspendLayout
		Me.Frame6.SuspendLayout
		Me.Frame5.SuspendLayout
		Me.Frame7.SuspendLayout
		Me.Frame8.SuspendLayout
		Me.SSTab1_TabPage4.SuspendLayout
		Me.SSTab1_TabPage5.SuspendLayout
		Me.frCancelamentoAvisoPrevio.SuspendLayout
		Me.frSucessao.SuspendLayout
		Me.SSTab1_TabPage6.SuspendLayout
		CType(Me.grCot,System.ComponentModel.ISupportInitialize).BeginInit
		Me.SSTab1_TabPage7.SuspendLayout
		Me.Frame9.SuspendLayout
		CType(Me.PL1,System.ComponentModel.ISupportInitialize).BeginInit
		CType(Me.CRMATR1,System.ComponentModel.ISupportInitialize).BeginInit
		CType(Me.Line2,System.ComponentModel.ISupportInitialize).BeginInit
		CType(Me.Shape1,System.ComponentModel.ISupportInitialize).BeginInit
		Me.frNovoSuperv.SuspendLayout
		CType(Me.CRMATR2,System.ComponentModel.ISupportInitialize).BeginInit
		CType(Me.Picture1,System.ComponentModel.ISupportInitialize).BeginInit
		Me.Picture1.SuspendLayout
		CType(Me.CRTBAR1,System.ComponentModel.ISupportInitialize).BeginInit
		Me.SuspendLayout
		'
		'frDados
		'
		Me.frDados.BackColor = System.Drawing.SystemColors.Control
		Me.frDados.Controls.Add(Me.SSTab1)
		Me.frDados.Controls.Add(Me.txAvosNaoApurLP)
		Me.frDados.Controls.Add(Me.txAvosApurLP)
		Me.frDados.Controls.Add(Me.txAdmis)
		Me.frDados.Controls.Add(Me.txIniAqs)
		Me.frDados.Controls.Add(Me.txDiasFimCtr)
		Me.frDados.Controls.Add(Me.txTServico)
		Me.frDados.Controls.Add(Me.txAvosFV)
		Me.frDados.Controls.Add(Me.txAvosFP)
		Me.frDados.Controls.Add(Me.txAvos13)
		Me.frDados.Controls.Add(Me.txCompetResc)
		Me.frDados.Controls.Add(Me.cmdIncProx)
		Me.frDados.Controls.Add(Me.txFaltasFV)
		Me.frDados.Controls.Add(Me.txFaltasFP)
		Me.frDados.Controls.Add(Me.PL1)
		Me.frDados.Controls.Add(Me.CRMATR1)
		Me.frDados.Controls.Add(Me.Label61)
		Me.frDados.Controls.Add(Me.Label60)
		Me.frDados.Controls.Add(Me.Label16)
		Me.frDados.Controls.Add(Me.Label13)
		Me.frDados.Controls.Add(Me.Label12)
		Me.frDados.Controls.Add(Me.Label11)
		Me.frDados.Controls.Add(Me.Label10)
		Me.frDados.Controls.Add(Me.Label6)
		Me.frDados.Controls.Add(Me.Label8)
		Me.frDados.Controls.Add(Me.Label17)
		Me.frDados.Controls.Add(Me.Label28)
		Me.frDados.Controls.Add(Me.Label29)
		Me.frDados.Controls.Add(Me.Label30)
		Me.frDados.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.frDados.ForeColor = System.Drawing.SystemColors.ControlText
		Me.frDados.Location = New System.Drawing.Point(0, 88)
		Me.frDados.Name = "frDados"
		Me.frDados.Size = New System.Drawing.Size(593, 521)
		Me.frDados.TabIndex = 7
		Me.frDados.Text = "Frame9"
		'
		'SSTab1
		'
		Me.SSTab1.Controls.Add(Me.SSTab1_TabPage0)
		Me.SSTab1.Controls.Add(Me.SSTab1_TabPage1)
		Me.SSTab1.Controls.Add(Me.SSTab1_TabPage2)
		Me.SSTab1.Controls.Add(Me.SSTab1_TabPage3)
		Me.SSTab1.Controls.Add(Me.SSTab1_TabPage4)
		Me.SSTab1.Controls.Add(Me.SSTab1_TabPage5)
		Me.SSTab1.Controls.Add(Me.SSTab1_TabPage6)
		Me.SSTab1.Controls.Add(Me.SSTab1_TabPage7)
		Me.SSTab1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.SSTab1.ItemSize = New System.Drawing.Size(62, 20)
		Me.SSTab1.Location = New System.Drawing.Point(10, 89)
		Me.SSTab1.Multiline = true
		Me.SSTab1.Name = "SSTab1"
		Me.SSTab1.SelectedIndex = 0
		Me.SSTab1.ShowToolTips = true
		Me.SSTab1.Size = New System.Drawing.Size(573, 249)
		Me.SSTab1.SizeMode = System.Windows.Forms.TabSizeMode.FillToRight
		Me.SSTab1.Tab = 0S
		Me.SSTab1.TabCaptionAlignment = System.Drawing.StringAlignment.Center
		Me.SSTab1.TabIndex = 172
		Me.SSTab1.TabMaxWidth = 0!
		'
		'SSTab1_TabPage0
		'
		Me.SSTab1_TabPage0.BackColor = System.Drawing.SystemColors.Control
		Me.SSTab1_TabPage0.Controls.Add(Me.txCausaCAGED)
		Me.SSTab1_TabPage0.Controls.Add(Me.txCausaFGTS)
		Me.SSTab1_TabPage0.Controls.Add(Me.txCausaRAIS)
		Me.SSTab1_TabPage0.Controls.Add(Me.txCausaResc)
		Me.SSTab1_TabPage0.Controls.Add(Me.txMotSaida)
		Me.SSTab1_TabPage0.Controls.Add(Me.cmdPlist_001)
		Me.SSTab1_TabPage0.Controls.Add(Me.cmdPlist_002)
		Me.SSTab1_TabPage0.Controls.Add(Me.cmdPlist_003)
		Me.SSTab1_TabPage0.Controls.Add(Me.cmdPlist_004)
		Me.SSTab1_TabPage0.Controls.Add(Me.cmdPlist_005)
		Me.SSTab1_TabPage0.Controls.Add(Me.txCausaHomologNet)
		Me.SSTab1_TabPage0.Controls.Add(Me.cmdPlist_006)
		Me.SSTab1_TabPage0.Controls.Add(Me.txTipoContrTRCT)
		Me.SSTab1_TabPage0.Controls.Add(Me.cmdPlist_007)
		Me.SSTab1_TabPage0.Controls.Add(Me.cmdPlist_008)
		Me.SSTab1_TabPage0.Controls.Add(Me.txESCausaESocial)
		Me.SSTab1_TabPage0.Controls.Add(Me.Label25)
		Me.SSTab1_TabPage0.Controls.Add(Me.Label24)
		Me.SSTab1_TabPage0.Controls.Add(Me.Label23)
		Me.SSTab1_TabPage0.Controls.Add(Me.Label22)
		Me.SSTab1_TabPage0.Controls.Add(Me.Label19)
		Me.SSTab1_TabPage0.Controls.Add(Me.Label20)
		Me.SSTab1_TabPage0.Controls.Add(Me.Label15)
		Me.SSTab1_TabPage0.Controls.Add(Me.Label14)
		Me.SSTab1_TabPage0.Controls.Add(Me.Label21)
		Me.SSTab1_TabPage0.Controls.Add(Me.Label18)
		Me.SSTab1_TabPage0.Controls.Add(Me.Label26)
		Me.SSTab1_TabPage0.Controls.Add(Me.Label42)
		Me.SSTab1_TabPage0.Controls.Add(Me.Label43)
		Me.SSTab1_TabPage0.Controls.Add(Me.Label44)
		Me.SSTab1_TabPage0.Controls.Add(Me.lblTipoContrTRCT)
		Me.SSTab1_TabPage0.Controls.Add(Me.lblCausaESocial)
		Me.SSTab1_TabPage0.Controls.Add(Me.Label46)
		Me.SSTab1_TabPage0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.SSTab1_TabPage0.Location = New System.Drawing.Point(4, 24)
		Me.SSTab1_TabPage0.Name = "SSTab1_TabPage0"
		Me.SSTab1_TabPage0.Size = New System.Drawing.Size(565, 221)
		Me.SSTab1_TabPage0.TabIndex = 0
		Me.SSTab1_TabPage0.Text = "Causas"
		'
		'txCausaCAGED
		'
		Me.txCausaCAGED.Enabled = false
		Me.txCausaCAGED.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.txCausaCAGED.Location = New System.Drawing.Point(167, 142)
		Me.txCausaCAGED.Name = "txCausaCAGED"
		Me.txCausaCAGED.Size = New System.Drawing.Size(33, 20)
		Me.txCausaCAGED.TabIndex = 199
		'
		'txCausaFGTS
		'
		Me.txCausaFGTS.Enabled = false
		Me.txCausaFGTS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.txCausaFGTS.Location = New System.Drawing.Point(167, 94)
		Me.txCausaFGTS.Name = "txCausaFGTS"
		Me.txCausaFGTS.Size = New System.Drawing.Size(33, 20)
		Me.txCausaFGTS.TabIndex = 198
		'
		'txCausaRAIS
		'
		Me.txCausaRAIS.Enabled = false
		Me.txCausaRAIS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.txCausaRAIS.Location = New System.Drawing.Point(167, 118)
		Me.txCausaRAIS.Name = "txCausaRAIS"
		Me.txCausaRAIS.Size = New System.Drawing.Size(33, 20)
		Me.txCausaRAIS.TabIndex = 197
		'
		'txCausaResc
		'
		Me.txCausaResc.Enabled = false
		Me.txCausaResc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.txCausaResc.Location = New System.Drawing.Point(167, 10)
		Me.txCausaResc.Name = "txCausaResc"
		Me.txCausaResc.Size = New System.Drawing.Size(33, 20)
		Me.txCausaResc.TabIndex = 196
		'
		'txMotSaida
		'
		Me.txMotSaida.Enabled = false
		Me.txMotSaida.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.txMotSaida.Location = New System.Drawing.Point(167, 34)
		Me.txMotSaida.Name = "txMotSaida"
		Me.txMotSaida.Size = New System.Drawing.Size(33, 20)
		Me.txMotSaida.TabIndex = 195
		'
		'cmdPlist_001
		'
		Me.cmdPlist_001.BackColor = System.Drawing.SystemColors.Control
		Me.cmdPlist_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.cmdPlist_001.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdPlist_001.Location = New System.Drawing.Point(203, 9)
		Me.cmdPlist_001.Name = "cmdPlist_001"
		Me.cmdPlist_001.Picture = CType(resources.GetObject("cmdPlist_001.Picture"),System.Drawing.Image)
		Me.cmdPlist_001.Size = New System.Drawing.Size(24, 22)
		Me.cmdPlist_001.TabIndex = 194
		Me.cmdPlist_001.Text = "..."
		Me.cmdPlist_001.UseVisualStyleBackColor = false
		'
		'cmdPlist_002
		'
		Me.cmdPlist_002.BackColor = System.Drawing.SystemColors.Control
		Me.cmdPlist_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.cmdPlist_002.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdPlist_002.Location = New System.Drawing.Point(203, 33)
		Me.cmdPlist_002.Name = "cmdPlist_002"
		Me.cmdPlist_002.Picture = CType(resources.GetObject("cmdPlist_002.Picture"),System.Drawing.Image)
		Me.cmdPlist_002.Size = New System.Drawing.Size(24, 22)
		Me.cmdPlist_002.TabIndex = 193
		Me.cmdPlist_002.Text = "..."
		Me.cmdPlist_002.UseVisualStyleBackColor = false
		'
		'cmdPlist_003
		'
		Me.cmdPlist_003.BackColor = System.Drawing.SystemColors.Control
		Me.cmdPlist_003.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.cmdPlist_003.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdPlist_003.Location = New System.Drawing.Point(203, 93)
		Me.cmdPlist_003.Name = "cmdPlist_003"
		Me.cmdPlist_003.Picture = CType(resources.GetObject("cmdPlist_003.Picture"),System.Drawing.Image)
		Me.cmdPlist_003.Size = New System.Drawing.Size(24, 22)
		Me.cmdPlist_003.TabIndex = 192
		Me.cmdPlist_003.Text = "..."
		Me.cmdPlist_003.UseVisualStyleBackColor = false
		'
		'cmdPlist_004
		'
		Me.cmdPlist_004.BackColor = System.Drawing.SystemColors.Control
		Me.cmdPlist_004.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.cmdPlist_004.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdPlist_004.Location = New System.Drawing.Point(203, 117)
		Me.cmdPlist_004.Name = "cmdPlist_004"
		Me.cmdPlist_004.Picture = CType(resources.GetObject("cmdPlist_004.Picture"),System.Drawing.Image)
		Me.cmdPlist_004.Size = New System.Drawing.Size(24, 22)
		Me.cmdPlist_004.TabIndex = 191
		Me.cmdPlist_004.Text = "..."
		Me.cmdPlist_004.UseVisualStyleBackColor = false
		'
		'cmdPlist_005
		'
		Me.cmdPlist_005.BackColor = System.Drawing.SystemColors.Control
		Me.cmdPlist_005.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.cmdPlist_005.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdPlist_005.Location = New System.Drawing.Point(203, 141)
		Me.cmdPlist_005.Name = "cmdPlist_005"
		Me.cmdPlist_005.Picture = CType(resources.GetObject("cmdPlist_005.Picture"),System.Drawing.Image)
		Me.cmdPlist_005.Size = New System.Drawing.Size(24, 22)
		Me.cmdPlist_005.TabIndex = 190
		Me.cmdPlist_005.Text = "..."
		Me.cmdPlist_005.UseVisualStyleBackColor = false
		'
		'txCausaHomologNet
		'
		Me.txCausaHomologNet.Enabled = false
		Me.txCausaHomologNet.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.txCausaHomologNet.Location = New System.Drawing.Point(167, 166)
		Me.txCausaHomologNet.Name = "txCausaHomologNet"
		Me.txCausaHomologNet.Size = New System.Drawing.Size(33, 20)
		Me.txCausaHomologNet.TabIndex = 189
		'
		'cmdPlist_006
		'
		Me.cmdPlist_006.BackColor = System.Drawing.SystemColors.Control
		Me.cmdPlist_006.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.cmdPlist_006.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdPlist_006.Location = New System.Drawing.Point(203, 165)
		Me.cmdPlist_006.Name = "cmdPlist_006"
		Me.cmdPlist_006.Picture = CType(resources.GetObject("cmdPlist_006.Picture"),System.Drawing.Image)
		Me.cmdPlist_006.Size = New System.Drawing.Size(24, 22)
		Me.cmdPlist_006.TabIndex = 188
		Me.cmdPlist_006.Text = "..."
		Me.cmdPlist_006.UseVisualStyleBackColor = false
		'
		'txTipoContrTRCT
		'
		Me.txTipoContrTRCT.Enabled = false
		Me.txTipoContrTRCT.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.txTipoContrTRCT.Location = New System.Drawing.Point(167, 58)
		Me.txTipoContrTRCT.Name = "txTipoContrTRCT"
		Me.txTipoContrTRCT.Size = New System.Drawing.Size(33, 20)
		Me.txTipoContrTRCT.TabIndex = 187
		'
		'cmdPlist_007
		'
		Me.cmdPlist_007.BackColor = System.Drawing.SystemColors.Control
		Me.cmdPlist_007.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.cmdPlist_007.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdPlist_007.Location = New System.Drawing.Point(203, 57)
		Me.cmdPlist_007.Name = "cmdPlist_007"
		Me.cmdPlist_007.Picture = CType(resources.GetObject("cmdPlist_007.Picture"),System.Drawing.Image)
		Me.cmdPlist_007.Size = New System.Drawing.Size(24, 22)
		Me.cmdPlist_007.TabIndex = 186
		Me.cmdPlist_007.Text = "..."
		Me.cmdPlist_007.UseVisualStyleBackColor = false
		'
		'cmdPlist_008
		'
		Me.cmdPlist_008.BackColor = System.Drawing.SystemColors.Control
		Me.cmdPlist_008.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.cmdPlist_008.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdPlist_008.Location = New System.Drawing.Point(203, 189)
		Me.cmdPlist_008.Name = "cmdPlist_008"
		Me.cmdPlist_008.Picture = CType(resources.GetObject("cmdPlist_008.Picture"),System.Drawing.Image)
		Me.cmdPlist_008.Size = New System.Drawing.Size(24, 22)
		Me.cmdPlist_008.TabIndex = 185
		Me.cmdPlist_008.Text = "..."
		Me.cmdPlist_008.UseVisualStyleBackColor = false
		'
		'txESCausaESocial
		'
		Me.txESCausaESocial.Enabled = false
		Me.txESCausaESocial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.txESCausaESocial.Location = New System.Drawing.Point(167, 190)
		Me.txESCausaESocial.Name = "txESCausaESocial"
		Me.txESCausaESocial.Size = New System.Drawing.Size(33, 20)
		Me.txESCausaESocial.TabIndex = 184
		'
		'Label25
		'
		Me.Label25.BackColor = System.Drawing.SystemColors.Control
		Me.Label25.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
		Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.Label25.ForeColor = System.Drawing.Color.Blue
		Me.Label25.Location = New System.Drawing.Point(231, 146)
		Me.Label25.Name = "Label25"
		Me.Label25.Size = New System.Drawing.Size(283, 13)
		Me.Label25.TabIndex = 216
		Me.Label25.Text = "aaaaa"
		'
		'Label24
		'
		Me.Label24.AutoSize = true
		Me.Label24.BackColor = System.Drawing.SystemColors.Control
		Me.Label24.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
		Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.Label24.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label24.Location = New System.Drawing.Point(120, 145)
		Me.Label24.Name = "Label24"
		Me.Label24.Size = New System.Drawing.Size(44, 13)
		Me.Label24.TabIndex = 215
		Me.Label24.Text = "CAGED"
		'
		'Label23
		'
		Me.Label23.BackColor = System.Drawing.SystemColors.Control
		Me.Label23.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
		Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.Label23.ForeColor = System.Drawing.Color.Blue
		Me.Label23.Location = New System.Drawing.Point(231, 122)
		Me.Label23.Name = "Label23"
		Me.Label23.Size = New System.Drawing.Size(283, 13)
		Me.Label23.TabIndex = 214
		Me.Label23.Text = "aaaaa"
		'
		'Label22
		'
		Me.Label22.BackColor = System.Drawing.SystemColors.Control
		Me.Label22.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
		Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.Label22.ForeColor = System.Drawing.Color.Blue
		Me.Label22.Location = New System.Drawing.Point(231, 98)
		Me.Label22.Name = "Label22"
		Me.Label22.Size = New System.Drawing.Size(283, 13)
		Me.Label22.TabIndex = 213
		Me.Label22.Text = "aaaaa"
		'
		'Label19
		'
		Me.Label19.AutoSize = true
		Me.Label19.BackColor = System.Drawing.SystemColors.Control
		Me.Label19.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
		Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.Label19.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label19.Location = New System.Drawing.Point(132, 121)
		Me.Label19.Name = "Label19"
		Me.Label19.Size = New System.Drawing.Size(32, 13)
		Me.Label19.TabIndex = 212
		Me.Label19.Text = "RAIS"
		'
		'Label20
		'
		Me.Label20.AutoSize = true
		Me.Label20.BackColor = System.Drawing.SystemColors.Control
		Me.Label20.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
		Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.Label20.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label20.Location = New System.Drawing.Point(129, 97)
		Me.Label20.Name = "Label20"
		Me.Label20.Size = New System.Drawing.Size(35, 13)
		Me.Label20.TabIndex = 211
		Me.Label20.Text = "FGTS"
		'
		'Label15
		'
		Me.Label15.BackColor = System.Drawing.SystemColors.Control
		Me.Label15.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
		Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.Label15.ForeColor = System.Drawing.Color.Blue
		Me.Label15.Location = New System.Drawing.Point(231, 14)
		Me.Label15.Name = "Label15"
		Me.Label15.Size = New System.Drawing.Size(283, 13)
		Me.Label15.TabIndex = 210
		Me.Label15.Text = "aaaaa"
		'
		'Label14
		'
		Me.Label14.AutoSize = true
		Me.Label14.BackColor = System.Drawing.SystemColors.Control
		Me.Label14.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
		Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label14.Location = New System.Drawing.Point(65, 13)
		Me.Label14.Name = "Label14"
		Me.Label14.Size = New System.Drawing.Size(99, 13)
		Me.Label14.TabIndex = 209
		Me.Label14.Text = "Causa da Rescisão"
		'
		'Label21
		'
		Me.Label21.BackColor = System.Drawing.SystemColors.Control
		Me.Label21.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
		Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.Label21.ForeColor = System.Drawing.Color.Blue
		Me.Label21.Location = New System.Drawing.Point(231, 38)
		Me.Label21.Name = "Label21"
		Me.Label21.Size = New System.Drawing.Size(283, 13)
		Me.Label21.TabIndex = 208
		Me.Label21.Text = "aaaaa"
		'
		'Label18
		'
		Me.Label18.AutoSize = true
		Me.Label18.BackColor = System.Drawing.SystemColors.Control
		Me.Label18.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
		Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.Label18.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label18.Location = New System.Drawing.Point(78, 37)
		Me.Label18.Name = "Label18"
		Me.Label18.Size = New System.Drawing.Size(86, 13)
		Me.Label18.TabIndex = 207
		Me.Label18.Text = "Motivo da Saída"
		'
		'Label26
		'
		Me.Label26.BackColor = System.Drawing.SystemColors.Control
		Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.Label26.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label26.Location = New System.Drawing.Point(51, 83)
		Me.Label26.Name = "Label26"
		Me.Label26.Size = New System.Drawing.Size(69, 13)
		Me.Label26.TabIndex = 206
		Me.Label26.Text = "Causas para:"
		'
		'Label42
		'
		Me.Label42.AutoSize = true
		Me.Label42.BackColor = System.Drawing.SystemColors.Control
		Me.Label42.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
		Me.Label42.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.Label42.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label42.Location = New System.Drawing.Point(98, 169)
		Me.Label42.Name = "Label42"
		Me.Label42.Size = New System.Drawing.Size(66, 13)
		Me.Label42.TabIndex = 205
		Me.Label42.Text = "HomologNet"
		'
		'Label43
		'
		Me.Label43.BackColor = System.Drawing.SystemColors.Control
		Me.Label43.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
		Me.Label43.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.Label43.ForeColor = System.Drawing.Color.Blue
		Me.Label43.Location = New System.Drawing.Point(231, 170)
		Me.Label43.Name = "Label43"
		Me.Label43.Size = New System.Drawing.Size(283, 13)
		Me.Label43.TabIndex = 204
		Me.Label43.Text = "aaaaa"
		'
		'Label44
		'
		Me.Label44.AutoSize = true
		Me.Label44.BackColor = System.Drawing.SystemColors.Control
		Me.Label44.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
		Me.Label44.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.Label44.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label44.Location = New System.Drawing.Point(61, 61)
		Me.Label44.Name = "Label44"
		Me.Label44.Size = New System.Drawing.Size(103, 13)
		Me.Label44.TabIndex = 203
		Me.Label44.Text = "Tipo Contrato TRCT"
		'
		'lblTipoContrTRCT
		'
		Me.lblTipoContrTRCT.BackColor = System.Drawing.SystemColors.Control
		Me.lblTipoContrTRCT.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
		Me.lblTipoContrTRCT.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.lblTipoContrTRCT.ForeColor = System.Drawing.Color.Blue
		Me.lblTipoContrTRCT.Location = New System.Drawing.Point(231, 62)
		Me.lblTipoContrTRCT.Name = "lblTipoContrTRCT"
		Me.lblTipoContrTRCT.Size = New System.Drawing.Size(283, 13)
		Me.lblTipoContrTRCT.TabIndex = 202
		Me.lblTipoContrTRCT.Text = "aaaaa"
		'
		'lblCausaESocial
		'
		Me.lblCausaESocial.BackColor = System.Drawing.SystemColors.Control
		Me.lblCausaESocial.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
		Me.lblCausaESocial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.lblCausaESocial.ForeColor = System.Drawing.Color.Blue
		Me.lblCausaESocial.Location = New System.Drawing.Point(231, 194)
		Me.lblCausaESocial.Name = "lblCausaESocial"
		Me.lblCausaESocial.Size = New System.Drawing.Size(283, 13)
		Me.lblCausaESocial.TabIndex = 201
		Me.lblCausaESocial.Text = "aaaaa"
		'
		'Label46
		'
		Me.Label46.AutoSize = true
		Me.Label46.BackColor = System.Drawing.SystemColors.Control
		Me.Label46.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
		Me.Label46.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.Label46.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label46.Location = New System.Drawing.Point(122, 193)
		Me.Label46.Name = "Label46"
		Me.Label46.Size = New System.Drawing.Size(42, 13)
		Me.Label46.TabIndex = 200
		Me.Label46.Text = "eSocial"
		'
		'SSTab1_TabPage1
		'
		Me.SSTab1_TabPage1.BackColor = System.Drawing.SystemColors.Control
		Me.SSTab1_TabPage1.Controls.Add(Me.chkAvisoPrevio)
		Me.SSTab1_TabPage1.Controls.Add(Me.frAvPrevio)
		Me.SSTab1_TabPage1.Controls.Add(Me.cmdVerifica)
		Me.SSTab1_TabPage1.Controls.Add(Me.chkRscComplem)
		Me.SSTab1_TabPage1.Controls.Add(Me.frRecSefip)
		Me.SSTab1_TabPage1.Controls.Add(Me.chkReposVaga)
		Me.SSTab1_TabPage1.Controls.Add(Me.txCodSaque)
		Me.SSTab1_TabPage1.Controls.Add(Me.chkAvisoIndDesc)
		Me.SSTab1_TabPage1.Controls.Add(Me.txDtPagto)
		Me.SSTab1_TabPage1.Controls.Add(Me.txDtResc)
		Me.SSTab1_TabPage1.Controls.Add(Me.txDtFimAvi)
		Me.SSTab1_TabPage1.Controls.Add(Me.txDtIniAvi)
		Me.SSTab1_TabPage1.Controls.Add(Me.txeDtHomologacao)
		Me.SSTab1_TabPage1.Controls.Add(Me.Label4)
		Me.SSTab1_TabPage1.Controls.Add(Me.Label3)
		Me.SSTab1_TabPage1.Controls.Add(Me.Label5)
		Me.SSTab1_TabPage1.Controls.Add(Me.Label7)
		Me.SSTab1_TabPage1.Controls.Add(Me.lblDiaSemIni)
		Me.SSTab1_TabPage1.Controls.Add(Me.lblDiaSemFim)
		Me.SSTab1_TabPage1.Controls.Add(Me.lblDiaSemRes)
		Me.SSTab1_TabPage1.Controls.Add(Me.lblDiaSemPag)
		Me.SSTab1_TabPage1.Controls.Add(Me.Label31)
		Me.SSTab1_TabPage1.Controls.Add(Me.Label32)
		Me.SSTab1_TabPage1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.SSTab1_TabPage1.Location = New System.Drawing.Point(4, 24)
		Me.SSTab1_TabPage1.Name = "SSTab1_TabPage1"
		Me.SSTab1_TabPage1.Size = New System.Drawing.Size(565, 221)
		Me.SSTab1_TabPage1.TabIndex = 1
		Me.SSTab1_TabPage1.Text = "Dados Rescisão"
		'
		'chkAvisoPrevio
		'
		Me.chkAvisoPrevio.BackColor = System.Drawing.SystemColors.Control
		Me.chkAvisoPrevio.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.chkAvisoPrevio.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkAvisoPrevio.Location = New System.Drawing.Point(31, 8)
		Me.chkAvisoPrevio.Name = "chkAvisoPrevio"
		Me.chkAvisoPrevio.Size = New System.Drawing.Size(168, 17)
		Me.chkAvisoPrevio.TabIndex = 173
		Me.chkAvisoPrevio.Text = "Rescisão com Aviso Prévio"
		Me.chkAvisoPrevio.UseVisualStyleBackColor = false
		'
		'frAvPrevio
		'
		Me.frAvPrevio.BackColor = System.Drawing.SystemColors.Control
		Me.frAvPrevio.Controls.Add(Me.txDias)
		Me.frAvPrevio.Controls.Add(Me.chkAvisoInd)
		Me.frAvPrevio.Controls.Add(Me.Label9)
		Me.frAvPrevio.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.frAvPrevio.ForeColor = System.Drawing.SystemColors.ControlText
		Me.frAvPrevio.Location = New System.Drawing.Point(27, 28)
		Me.frAvPrevio.Name = "frAvPrevio"
		Me.frAvPrevio.Size = New System.Drawing.Size(199, 59)
		Me.frAvPrevio.TabIndex = 172
		Me.frAvPrevio.TabStop = false
		Me.frAvPrevio.Text = "Dados do Aviso Prévio"
		'
		'txDias
		'
		Me.txDias.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.txDias.Location = New System.Drawing.Point(92, 16)
		Me.txDias.Name = "txDias"
		Me.txDias.Size = New System.Drawing.Size(33, 20)
		Me.txDias.TabIndex = 60
		'
		'chkAvisoInd
		'
		Me.chkAvisoInd.BackColor = System.Drawing.SystemColors.Control
		Me.chkAvisoInd.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.chkAvisoInd.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkAvisoInd.Location = New System.Drawing.Point(16, 38)
		Me.chkAvisoInd.Name = "chkAvisoInd"
		Me.chkAvisoInd.Size = New System.Drawing.Size(130, 16)
		Me.chkAvisoInd.TabIndex = 59
		Me.chkAvisoInd.Text = " Indenizado"
		Me.chkAvisoInd.UseVisualStyleBackColor = false
		'
		'Label9
		'
		Me.Label9.AutoSize = true
		Me.Label9.BackColor = System.Drawing.SystemColors.Control
		Me.Label9.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
		Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label9.Location = New System.Drawing.Point(16, 19)
		Me.Label9.Name = "Label9"
		Me.Label9.Size = New System.Drawing.Size(72, 13)
		Me.Label9.TabIndex = 61
		Me.Label9.Text = "Dias de Aviso"
		'
		'cmdVerifica
		'
		Me.cmdVerifica.BackColor = System.Drawing.SystemColors.Control
		Me.cmdVerifica.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.cmdVerifica.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdVerifica.Location = New System.Drawing.Point(334, 124)
		Me.cmdVerifica.Name = "cmdVerifica"
		Me.cmdVerifica.Size = New System.Drawing.Size(80, 21)
		Me.cmdVerifica.TabIndex = 168
		Me.cmdVerifica.Text = "&Verifica"
		Me.cmdVerifica.UseVisualStyleBackColor = false
		'
		'chkRscComplem
		'
		Me.chkRscComplem.BackColor = System.Drawing.SystemColors.Control
		Me.chkRscComplem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.chkRscComplem.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkRscComplem.Location = New System.Drawing.Point(25, 192)
		Me.chkRscComplem.Name = "chkRscComplem"
		Me.chkRscComplem.Size = New System.Drawing.Size(184, 16)
		Me.chkRscComplem.TabIndex = 167
		Me.chkRscComplem.Text = "Rescisão Complementar"
		Me.chkRscComplem.UseVisualStyleBackColor = false
		'
		'frRecSefip
		'
		Me.frRecSefip.BackColor = System.Drawing.SystemColors.Control
		Me.frRecSefip.Controls.Add(Me.chkIdRecMesAnt)
		Me.frRecSefip.Controls.Add(Me.chkIdRefDissidio)
		Me.frRecSefip.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.frRecSefip.ForeColor = System.Drawing.SystemColors.ControlText
		Me.frRecSefip.Location = New System.Drawing.Point(27, 92)
		Me.frRecSefip.Name = "frRecSefip"
		Me.frRecSefip.Size = New System.Drawing.Size(199, 57)
		Me.frRecSefip.TabIndex = 166
		Me.frRecSefip.TabStop = false
		Me.frRecSefip.Text = "Recolhimento SEFIP"
		'
		'chkIdRecMesAnt
		'
		Me.chkIdRecMesAnt.BackColor = System.Drawing.SystemColors.Control
		Me.chkIdRecMesAnt.Enabled = false
		Me.chkIdRecMesAnt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.chkIdRecMesAnt.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkIdRecMesAnt.Location = New System.Drawing.Point(4, 35)
		Me.chkIdRecMesAnt.Name = "chkIdRecMesAnt"
		Me.chkIdRecMesAnt.Size = New System.Drawing.Size(188, 17)
		Me.chkIdRecMesAnt.TabIndex = 47
		Me.chkIdRecMesAnt.Text = "Rec. FGTS mês ant. via GRFC"
		Me.chkIdRecMesAnt.UseVisualStyleBackColor = false
		'
		'chkIdRefDissidio
		'
		Me.chkIdRefDissidio.BackColor = System.Drawing.SystemColors.Control
		Me.chkIdRefDissidio.Enabled = false
		Me.chkIdRefDissidio.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.chkIdRefDissidio.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkIdRefDissidio.Location = New System.Drawing.Point(4, 15)
		Me.chkIdRefDissidio.Name = "chkIdRefDissidio"
		Me.chkIdRefDissidio.Size = New System.Drawing.Size(187, 17)
		Me.chkIdRefDissidio.TabIndex = 46
		Me.chkIdRefDissidio.Text = "Remuneração ref. a dissídio"
		Me.chkIdRefDissidio.UseVisualStyleBackColor = false
		'
		'chkReposVaga
		'
		Me.chkReposVaga.BackColor = System.Drawing.SystemColors.Control
		Me.chkReposVaga.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.chkReposVaga.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkReposVaga.Location = New System.Drawing.Point(260, 168)
		Me.chkReposVaga.Name = "chkReposVaga"
		Me.chkReposVaga.Size = New System.Drawing.Size(130, 17)
		Me.chkReposVaga.TabIndex = 165
		Me.chkReposVaga.Text = "Reposição da Vaga"
		Me.ToolTip1.SetToolTip(Me.chkReposVaga, "Assinalar caso a vaga seja reposta.")
		Me.chkReposVaga.UseVisualStyleBackColor = false
		'
		'txCodSaque
		'
		Me.txCodSaque.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.txCodSaque.Location = New System.Drawing.Point(504, 167)
		Me.txCodSaque.MaxLength = 3
		Me.txCodSaque.Name = "txCodSaque"
		Me.txCodSaque.Size = New System.Drawing.Size(33, 20)
		Me.txCodSaque.TabIndex = 164
		'
		'chkAvisoIndDesc
		'
		Me.chkAvisoIndDesc.BackColor = System.Drawing.SystemColors.Control
		Me.chkAvisoIndDesc.Enabled = false
		Me.chkAvisoIndDesc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.chkAvisoIndDesc.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkAvisoIndDesc.Location = New System.Drawing.Point(25, 168)
		Me.chkAvisoIndDesc.Name = "chkAvisoIndDesc"
		Me.chkAvisoIndDesc.Size = New System.Drawing.Size(217, 17)
		Me.chkAvisoIndDesc.TabIndex = 163
		Me.chkAvisoIndDesc.Text = " Descontado Aviso do Colaborador"
		Me.ToolTip1.SetToolTip(Me.chkAvisoIndDesc, "Indicação de desconto do Aviso Prévio para as causas de rescisão "&Global.Microsoft.VisualBasic.ChrW(34)&"03 e "&Global.Microsoft.VisualBasic.ChrW(34)&"04"&Global.Microsoft.VisualBasic.ChrW(34)&", alimenta o registrador R"& _ 
        "I0110.")
		Me.chkAvisoIndDesc.UseVisualStyleBackColor = false
		'
		'txDtPagto
		'
		Me.txDtPagto.ClipMode = VBLibrary.MSMask.ClipModeConstants.ExcludeLiterals
		Me.txDtPagto.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
		Me.txDtPagto.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.txDtPagto.HidePromptOnLeave = true
		Me.txDtPagto.Location = New System.Drawing.Point(330, 96)
		Me.txDtPagto.Mask = "##/##/####"
		Me.txDtPagto.Name = "txDtPagto"
		Me.txDtPagto.ResetOnPrompt = false
		Me.txDtPagto.ResetOnSpace = false
		Me.txDtPagto.Size = New System.Drawing.Size(81, 20)
		Me.txDtPagto.TabIndex = 169
		Me.txDtPagto.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
		'
		'txDtResc
		'
		Me.txDtResc.ClipMode = VBLibrary.MSMask.ClipModeConstants.ExcludeLiterals
		Me.txDtResc.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
		Me.txDtResc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.txDtResc.HidePromptOnLeave = true
		Me.txDtResc.Location = New System.Drawing.Point(330, 68)
		Me.txDtResc.Mask = "##/##/####"
		Me.txDtResc.Name = "txDtResc"
		Me.txDtResc.ResetOnPrompt = false
		Me.txDtResc.ResetOnSpace = false
		Me.txDtResc.Size = New System.Drawing.Size(81, 20)
		Me.txDtResc.TabIndex = 170
		Me.txDtResc.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
		'
		'txDtFimAvi
		'
		Me.txDtFimAvi.ClipMode = VBLibrary.MSMask.ClipModeConstants.ExcludeLiterals
		Me.txDtFimAvi.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
		Me.txDtFimAvi.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.txDtFimAvi.HidePromptOnLeave = true
		Me.txDtFimAvi.Location = New System.Drawing.Point(330, 40)
		Me.txDtFimAvi.Mask = "##/##/####"
		Me.txDtFimAvi.Name = "txDtFimAvi"
		Me.txDtFimAvi.ResetOnPrompt = false
		Me.txDtFimAvi.ResetOnSpace = false
		Me.txDtFimAvi.Size = New System.Drawing.Size(81, 20)
		Me.txDtFimAvi.TabIndex = 171
		Me.txDtFimAvi.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
		'
		'txDtIniAvi
		'
		Me.txDtIniAvi.ClipMode = VBLibrary.MSMask.ClipModeConstants.ExcludeLiterals
		Me.txDtIniAvi.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
		Me.txDtIniAvi.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.txDtIniAvi.HidePromptOnLeave = true
		Me.txDtIniAvi.Location = New System.Drawing.Point(330, 12)
		Me.txDtIniAvi.Mask = "##/##/####"
		Me.txDtIniAvi.Name = "txDtIniAvi"
		Me.txDtIniAvi.ResetOnPrompt = false
		Me.txDtIniAvi.ResetOnSpace = false
		Me.txDtIniAvi.Size = New System.Drawing.Size(81, 20)
		Me.txDtIniAvi.TabIndex = 174
		Me.txDtIniAvi.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
		'
		'txeDtHomologacao
		'
		Me.txeDtHomologacao.ClipMode = VBLibrary.MSMask.ClipModeConstants.ExcludeLiterals
		Me.txeDtHomologacao.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
		Me.txeDtHomologacao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.txeDtHomologacao.HidePromptOnLeave = true
		Me.txeDtHomologacao.Location = New System.Drawing.Point(456, 192)
		Me.txeDtHomologacao.Mask = "##/##/####"
		Me.txeDtHomologacao.Name = "txeDtHomologacao"
		Me.txeDtHomologacao.ResetOnPrompt = false
		Me.txeDtHomologacao.ResetOnSpace = false
		Me.txeDtHomologacao.Size = New System.Drawing.Size(81, 20)
		Me.txeDtHomologacao.TabIndex = 175
		Me.txeDtHomologacao.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
		'
		'Label4
		'
		Me.Label4.Appearance = VBLibrary.VB6AppearanceConstants.flat
		Me.Label4.AutoSize = true
		Me.Label4.BackColor = System.Drawing.SystemColors.Window
		Me.Label4.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
		Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.Label4.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label4.Location = New System.Drawing.Point(260, 43)
		Me.Label4.Name = "Label4"
		Me.Label4.Size = New System.Drawing.Size(67, 13)
		Me.Label4.TabIndex = 185
		Me.Label4.Text = "Fim do Aviso"
		'
		'Label3
		'
		Me.Label3.Appearance = VBLibrary.VB6AppearanceConstants.flat
		Me.Label3.AutoSize = true
		Me.Label3.BackColor = System.Drawing.SystemColors.Window
		Me.Label3.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
		Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.Label3.ForeColor = System.Drawing.Color.Black
		Me.Label3.Location = New System.Drawing.Point(249, 15)
		Me.Label3.Name = "Label3"
		Me.Label3.Size = New System.Drawing.Size(78, 13)
		Me.Label3.TabIndex = 184
		Me.Label3.Text = "Início do Aviso"
		'
		'Label5
		'
		Me.Label5.Appearance = VBLibrary.VB6AppearanceConstants.flat
		Me.Label5.AutoSize = true
		Me.Label5.BackColor = System.Drawing.SystemColors.Window
		Me.Label5.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
		Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.Label5.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label5.Location = New System.Drawing.Point(250, 71)
		Me.Label5.Name = "Label5"
		Me.Label5.Size = New System.Drawing.Size(77, 13)
		Me.Label5.TabIndex = 183
		Me.Label5.Text = "Data Rescisão"
		'
		'Label7
		'
		Me.Label7.Appearance = VBLibrary.VB6AppearanceConstants.flat
		Me.Label7.AutoSize = true
		Me.Label7.BackColor = System.Drawing.SystemColors.Window
		Me.Label7.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
		Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.Label7.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label7.Location = New System.Drawing.Point(263, 99)
		Me.Label7.Name = "Label7"
		Me.Label7.Size = New System.Drawing.Size(64, 13)
		Me.Label7.TabIndex = 182
		Me.Label7.Text = "Data Pagto."
		'
		'lblDiaSemIni
		'
		Me.lblDiaSemIni.BackColor = System.Drawing.SystemColors.Control
		Me.lblDiaSemIni.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.lblDiaSemIni.ForeColor = System.Drawing.Color.Blue
		Me.lblDiaSemIni.Location = New System.Drawing.Point(418, 16)
		Me.lblDiaSemIni.Name = "lblDiaSemIni"
		Me.lblDiaSemIni.Size = New System.Drawing.Size(121, 13)
		Me.lblDiaSemIni.TabIndex = 181
		Me.lblDiaSemIni.Text = "Segunda-feira, feriado"
		'
		'lblDiaSemFim
		'
		Me.lblDiaSemFim.BackColor = System.Drawing.SystemColors.Control
		Me.lblDiaSemFim.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.lblDiaSemFim.ForeColor = System.Drawing.Color.Blue
		Me.lblDiaSemFim.Location = New System.Drawing.Point(418, 44)
		Me.lblDiaSemFim.Name = "lblDiaSemFim"
		Me.lblDiaSemFim.Size = New System.Drawing.Size(121, 13)
		Me.lblDiaSemFim.TabIndex = 180
		Me.lblDiaSemFim.Text = "Label27"
		'
		'lblDiaSemRes
		'
		Me.lblDiaSemRes.BackColor = System.Drawing.SystemColors.Control
		Me.lblDiaSemRes.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.lblDiaSemRes.ForeColor = System.Drawing.Color.Blue
		Me.lblDiaSemRes.Location = New System.Drawing.Point(418, 72)
		Me.lblDiaSemRes.Name = "lblDiaSemRes"
		Me.lblDiaSemRes.Size = New System.Drawing.Size(121, 13)
		Me.lblDiaSemRes.TabIndex = 179
		Me.lblDiaSemRes.Text = "Label28"
		'
		'lblDiaSemPag
		'
		Me.lblDiaSemPag.BackColor = System.Drawing.SystemColors.Control
		Me.lblDiaSemPag.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.lblDiaSemPag.ForeColor = System.Drawing.Color.Blue
		Me.lblDiaSemPag.Location = New System.Drawing.Point(418, 100)
		Me.lblDiaSemPag.Name = "lblDiaSemPag"
		Me.lblDiaSemPag.Size = New System.Drawing.Size(121, 13)
		Me.lblDiaSemPag.TabIndex = 178
		Me.lblDiaSemPag.Text = "Label29"
		'
		'Label31
		'
		Me.Label31.AutoSize = true
		Me.Label31.BackColor = System.Drawing.SystemColors.Control
		Me.Label31.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
		Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.Label31.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label31.Location = New System.Drawing.Point(407, 170)
		Me.Label31.Name = "Label31"
		Me.Label31.Size = New System.Drawing.Size(94, 13)
		Me.Label31.TabIndex = 177
		Me.Label31.Text = "Cód. Saque FGTS"
		'
		'Label32
		'
		Me.Label32.Appearance = VBLibrary.VB6AppearanceConstants.flat
		Me.Label32.AutoSize = true
		Me.Label32.BackColor = System.Drawing.SystemColors.Window
		Me.Label32.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
		Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.Label32.ForeColor = System.Drawing.Color.Black
		Me.Label32.Location = New System.Drawing.Point(254, 195)
		Me.Label32.Name = "Label32"
		Me.Label32.Size = New System.Drawing.Size(196, 13)
		Me.Label32.TabIndex = 176
		Me.Label32.Text = "Data Homologação de Dissídio Coletivo"
		Me.ToolTip1.SetToolTip(Me.Label32, "Informar a data da homologação do dissídio se o recolhimento for referente a diss"& _ 
        "ídio coletivo.")
		'
		'SSTab1_TabPage2
		'
		Me.SSTab1_TabPage2.BackColor = System.Drawing.SystemColors.Control
		Me.SSTab1_TabPage2.Controls.Add(Me.chkPartFolEsp)
		Me.SSTab1_TabPage2.Controls.Add(Me.txeCompetInicial)
		Me.SSTab1_TabPage2.Controls.Add(Me.txeCompetFinal)
		Me.SSTab1_TabPage2.Controls.Add(Me.Label36)
		Me.SSTab1_TabPage2.Controls.Add(Me.Label35)
		Me.SSTab1_TabPage2.Controls.Add(Me.Label34)
		Me.SSTab1_TabPage2.Controls.Add(Me.Label33)
		Me.SSTab1_TabPage2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.SSTab1_TabPage2.Location = New System.Drawing.Point(4, 24)
		Me.SSTab1_TabPage2.Name = "SSTab1_TabPage2"
		Me.SSTab1_TabPage2.Size = New System.Drawing.Size(565, 221)
		Me.SSTab1_TabPage2.TabIndex = 2
		Me.SSTab1_TabPage2.Text = "Proc. Adicionais"
		'
		'chkPartFolEsp
		'
		Me.chkPartFolEsp.BackColor = System.Drawing.SystemColors.Control
		Me.chkPartFolEsp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.chkPartFolEsp.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkPartFolEsp.Location = New System.Drawing.Point(8, 162)
		Me.chkPartFolEsp.Name = "chkPartFolEsp"
		Me.chkPartFolEsp.Size = New System.Drawing.Size(204, 16)
		Me.chkPartFolEsp.TabIndex = 137
		Me.chkPartFolEsp.Text = "Participa de Folhas Especiais"
		Me.chkPartFolEsp.UseVisualStyleBackColor = false
		'
		'txeCompetInicial
		'
		Me.txeCompetInicial.ClipMode = VBLibrary.MSMask.ClipModeConstants.ExcludeLiterals
		Me.txeCompetInicial.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
		Me.txeCompetInicial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.txeCompetInicial.HidePromptOnLeave = true
		Me.txeCompetInicial.Location = New System.Drawing.Point(128, 186)
		Me.txeCompetInicial.Mask = "##/##/####"
		Me.txeCompetInicial.Name = "txeCompetInicial"
		Me.txeCompetInicial.ResetOnPrompt = false
		Me.txeCompetInicial.ResetOnSpace = false
		Me.txeCompetInicial.Size = New System.Drawing.Size(89, 20)
		Me.txeCompetInicial.TabIndex = 138
		Me.txeCompetInicial.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
		'
		'txeCompetFinal
		'
		Me.txeCompetFinal.ClipMode = VBLibrary.MSMask.ClipModeConstants.ExcludeLiterals
		Me.txeCompetFinal.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
		Me.txeCompetFinal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.txeCompetFinal.HidePromptOnLeave = true
		Me.txeCompetFinal.Location = New System.Drawing.Point(344, 186)
		Me.txeCompetFinal.Mask = "##/##/####"
		Me.txeCompetFinal.Name = "txeCompetFinal"
		Me.txeCompetFinal.ResetOnPrompt = false
		Me.txeCompetFinal.ResetOnSpace = false
		Me.txeCompetFinal.Size = New System.Drawing.Size(89, 20)
		Me.txeCompetFinal.TabIndex = 139
		Me.txeCompetFinal.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
		'
		'Label36
		'
		Me.Label36.Appearance = VBLibrary.VB6AppearanceConstants.flat
		Me.Label36.AutoSize = true
		Me.Label36.BackColor = System.Drawing.SystemColors.Window
		Me.Label36.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
		Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.Label36.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label36.Location = New System.Drawing.Point(245, 189)
		Me.Label36.Name = "Label36"
		Me.Label36.Size = New System.Drawing.Size(94, 13)
		Me.Label36.TabIndex = 143
		Me.Label36.Text = "Competência Final"
		'
		'Label35
		'
		Me.Label35.Appearance = VBLibrary.VB6AppearanceConstants.flat
		Me.Label35.AutoSize = true
		Me.Label35.BackColor = System.Drawing.SystemColors.Window
		Me.Label35.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
		Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.Label35.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label35.Location = New System.Drawing.Point(25, 189)
		Me.Label35.Name = "Label35"
		Me.Label35.Size = New System.Drawing.Size(99, 13)
		Me.Label35.TabIndex = 142
		Me.Label35.Text = "Competência Inicial"
		'
		'Label34
		'
		Me.Label34.BackColor = System.Drawing.SystemColors.Control
		Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.Label34.ForeColor = System.Drawing.Color.Blue
		Me.Label34.Location = New System.Drawing.Point(8, 82)
		Me.Label34.Name = "Label34"
		Me.Label34.Size = New System.Drawing.Size(549, 65)
		Me.Label34.TabIndex = 141
		Me.Label34.Text = resources.GetString("Label34.Text")
		'
		'Label33
		'
		Me.Label33.BackColor = System.Drawing.SystemColors.Control
		Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.Label33.ForeColor = System.Drawing.Color.Blue
		Me.Label33.Location = New System.Drawing.Point(8, 14)
		Me.Label33.Name = "Label33"
		Me.Label33.Size = New System.Drawing.Size(549, 53)
		Me.Label33.TabIndex = 140
		Me.Label33.Text = resources.GetString("Label33.Text")
		'
		'SSTab1_TabPage3
		'
		Me.SSTab1_TabPage3.BackColor = System.Drawing.SystemColors.Control
		Me.SSTab1_TabPage3.Controls.Add(Me.SSTab2)
		Me.SSTab1_TabPage3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.SSTab1_TabPage3.Location = New System.Drawing.Point(4, 24)
		Me.SSTab1_TabPage3.Name = "SSTab1_TabPage3"
		Me.SSTab1_TabPage3.Size = New System.Drawing.Size(565, 221)
		Me.SSTab1_TabPage3.TabIndex = 3
		Me.SSTab1_TabPage3.Text = "HomologNet"
		'
		'SSTab2
		'
		Me.SSTab2.Controls.Add(Me.SSTab2_TabPage0)
		Me.SSTab2.Controls.Add(Me.SSTab2_TabPage1)
		Me.SSTab2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.SSTab2.ItemSize = New System.Drawing.Size(62, 20)
		Me.SSTab2.Location = New System.Drawing.Point(41, 2)
		Me.SSTab2.Multiline = true
		Me.SSTab2.Name = "SSTab2"
		Me.SSTab2.SelectedIndex = 0
		Me.SSTab2.ShowToolTips = true
		Me.SSTab2.Size = New System.Drawing.Size(482, 216)
		Me.SSTab2.SizeMode = System.Windows.Forms.TabSizeMode.FillToRight
		Me.SSTab2.Tab = 0S
		Me.SSTab2.TabCaptionAlignment = System.Drawing.StringAlignment.Center
		Me.SSTab2.TabIndex = 74
		Me.SSTab2.TabMaxWidth = 0!
		'
		'SSTab2_TabPage0
		'
		Me.SSTab2_TabPage0.BackColor = System.Drawing.SystemColors.Control
		Me.SSTab2_TabPage0.Controls.Add(Me.Frame1)
		Me.SSTab2_TabPage0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.SSTab2_TabPage0.Location = New System.Drawing.Point(4, 24)
		Me.SSTab2_TabPage0.Name = "SSTab2_TabPage0"
		Me.SSTab2_TabPage0.Size = New System.Drawing.Size(474, 188)
		Me.SSTab2_TabPage0.TabIndex = 0
		Me.SSTab2_TabPage0.Text = "Gerais"
		'
		'Frame1
		'
		Me.Frame1.BackColor = System.Drawing.SystemColors.Control
		Me.Frame1.Controls.Add(Me.chkJorSemAfastCumpr)
		Me.Frame1.Controls.Add(Me.chkJorSabCumprSemAfast)
		Me.Frame1.Controls.Add(Me.chkComprovNovoEmpr)
		Me.Frame1.Controls.Add(Me.chkDispCumprAvPrevio)
		Me.Frame1.Controls.Add(Me.chkContrTempoParcial)
		Me.Frame1.Controls.Add(Me.chkTipoTrabUrbanoRural)
		Me.Frame1.Controls.Add(Me.chkSalMesAntPago)
		Me.Frame1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame1.Location = New System.Drawing.Point(12, 8)
		Me.Frame1.Name = "Frame1"
		Me.Frame1.Size = New System.Drawing.Size(453, 177)
		Me.Frame1.TabIndex = 73
		Me.Frame1.TabStop = false
		'
		'chkJorSemAfastCumpr
		'
		Me.chkJorSemAfastCumpr.BackColor = System.Drawing.SystemColors.Control
		Me.chkJorSemAfastCumpr.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.chkJorSemAfastCumpr.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkJorSemAfastCumpr.Location = New System.Drawing.Point(8, 16)
		Me.chkJorSemAfastCumpr.Name = "chkJorSemAfastCumpr"
		Me.chkJorSemAfastCumpr.Size = New System.Drawing.Size(417, 17)
		Me.chkJorSemAfastCumpr.TabIndex = 80
		Me.chkJorSemAfastCumpr.Text = "Jornada da semana do afastamento foi cumprida integralmente"
		Me.chkJorSemAfastCumpr.UseVisualStyleBackColor = false
		'
		'chkJorSabCumprSemAfast
		'
		Me.chkJorSabCumprSemAfast.BackColor = System.Drawing.SystemColors.Control
		Me.chkJorSabCumprSemAfast.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.chkJorSabCumprSemAfast.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkJorSabCumprSemAfast.Location = New System.Drawing.Point(8, 36)
		Me.chkJorSabCumprSemAfast.Name = "chkJorSabCumprSemAfast"
		Me.chkJorSabCumprSemAfast.Size = New System.Drawing.Size(406, 17)
		Me.chkJorSabCumprSemAfast.TabIndex = 79
		Me.chkJorSabCumprSemAfast.Text = "Jornada do sábado foi compensada na semana do afastamento"
		Me.chkJorSabCumprSemAfast.UseVisualStyleBackColor = false
		'
		'chkComprovNovoEmpr
		'
		Me.chkComprovNovoEmpr.BackColor = System.Drawing.SystemColors.Control
		Me.chkComprovNovoEmpr.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.chkComprovNovoEmpr.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkComprovNovoEmpr.Location = New System.Drawing.Point(8, 56)
		Me.chkComprovNovoEmpr.Name = "chkComprovNovoEmpr"
		Me.chkComprovNovoEmpr.Size = New System.Drawing.Size(442, 17)
		Me.chkComprovNovoEmpr.TabIndex = 78
		Me.chkComprovNovoEmpr.Text = "Empregado comprovou ter novo emprego durante o Aviso Prévio (Causas SJ2 e RA2)"
		Me.chkComprovNovoEmpr.UseVisualStyleBackColor = false
		'
		'chkDispCumprAvPrevio
		'
		Me.chkDispCumprAvPrevio.BackColor = System.Drawing.SystemColors.Control
		Me.chkDispCumprAvPrevio.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.chkDispCumprAvPrevio.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkDispCumprAvPrevio.Location = New System.Drawing.Point(8, 76)
		Me.chkDispCumprAvPrevio.Name = "chkDispCumprAvPrevio"
		Me.chkDispCumprAvPrevio.Size = New System.Drawing.Size(436, 17)
		Me.chkDispCumprAvPrevio.TabIndex = 77
		Me.chkDispCumprAvPrevio.Text = "Empregado foi dispensado do cumprimento do Aviso Prévio (Causas SJ1 e RA1)"
		Me.chkDispCumprAvPrevio.UseVisualStyleBackColor = false
		'
		'chkContrTempoParcial
		'
		Me.chkContrTempoParcial.BackColor = System.Drawing.SystemColors.Control
		Me.chkContrTempoParcial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.chkContrTempoParcial.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkContrTempoParcial.Location = New System.Drawing.Point(8, 96)
		Me.chkContrTempoParcial.Name = "chkContrTempoParcial"
		Me.chkContrTempoParcial.Size = New System.Drawing.Size(397, 17)
		Me.chkContrTempoParcial.TabIndex = 76
		Me.chkContrTempoParcial.Text = "Contrato a tempo parcial (jornada de trabalho)"
		Me.chkContrTempoParcial.UseVisualStyleBackColor = false
		'
		'chkTipoTrabUrbanoRural
		'
		Me.chkTipoTrabUrbanoRural.BackColor = System.Drawing.SystemColors.Control
		Me.chkTipoTrabUrbanoRural.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.chkTipoTrabUrbanoRural.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkTipoTrabUrbanoRural.Location = New System.Drawing.Point(8, 116)
		Me.chkTipoTrabUrbanoRural.Name = "chkTipoTrabUrbanoRural"
		Me.chkTipoTrabUrbanoRural.Size = New System.Drawing.Size(337, 17)
		Me.chkTipoTrabUrbanoRural.TabIndex = 75
		Me.chkTipoTrabUrbanoRural.Text = "Tipo de trabalhador urbano (caso seja rural deixar em branco)"
		Me.chkTipoTrabUrbanoRural.UseVisualStyleBackColor = false
		'
		'chkSalMesAntPago
		'
		Me.chkSalMesAntPago.BackColor = System.Drawing.SystemColors.Control
		Me.chkSalMesAntPago.Checked = true
		Me.chkSalMesAntPago.CheckState = System.Windows.Forms.CheckState.Checked
		Me.chkSalMesAntPago.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.chkSalMesAntPago.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkSalMesAntPago.Location = New System.Drawing.Point(8, 136)
		Me.chkSalMesAntPago.Name = "chkSalMesAntPago"
		Me.chkSalMesAntPago.Size = New System.Drawing.Size(417, 17)
		Me.chkSalMesAntPago.TabIndex = 74
		Me.chkSalMesAntPago.Text = "Salário do mês anterior já foi pago (caso não tenha sido deixar em branco)"
		Me.chkSalMesAntPago.UseVisualStyleBackColor = false
		'
		'SSTab2_TabPage1
		'
		Me.SSTab2_TabPage1.BackColor = System.Drawing.SystemColors.Control
		Me.SSTab2_TabPage1.Controls.Add(Me.fr13Sal)
		Me.SSTab2_TabPage1.Controls.Add(Me.Frame4)
		Me.SSTab2_TabPage1.Controls.Add(Me.Frame7)
		Me.SSTab2_TabPage1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.SSTab2_TabPage1.Location = New System.Drawing.Point(4, 24)
		Me.SSTab2_TabPage1.Name = "SSTab2_TabPage1"
		Me.SSTab2_TabPage1.Size = New System.Drawing.Size(474, 188)
		Me.SSTab2_TabPage1.TabIndex = 1
		Me.SSTab2_TabPage1.Text = "Médias"
		'
		'fr13Sal
		'
		Me.fr13Sal.BackColor = System.Drawing.SystemColors.Control
		Me.fr13Sal.Controls.Add(Me.txMaioresMeses13)
		Me.fr13Sal.Controls.Add(Me.txQtdeMeses13)
		Me.fr13Sal.Controls.Add(Me.Frame3)
		Me.fr13Sal.Controls.Add(Me.Frame2)
		Me.fr13Sal.Controls.Add(Me.Label2)
		Me.fr13Sal.Controls.Add(Me.Label37)
		Me.fr13Sal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.fr13Sal.ForeColor = System.Drawing.SystemColors.ControlText
		Me.fr13Sal.Location = New System.Drawing.Point(8, 4)
		Me.fr13Sal.Name = "fr13Sal"
		Me.fr13Sal.Size = New System.Drawing.Size(149, 177)
		Me.fr13Sal.TabIndex = 100
		Me.fr13Sal.TabStop = false
		Me.fr13Sal.Text = "13º Salário"
		'
		'txMaioresMeses13
		'
		Me.txMaioresMeses13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.txMaioresMeses13.Location = New System.Drawing.Point(88, 152)
		Me.txMaioresMeses13.MaxLength = 3
		Me.txMaioresMeses13.Name = "txMaioresMeses13"
		Me.txMaioresMeses13.Size = New System.Drawing.Size(33, 20)
		Me.txMaioresMeses13.TabIndex = 108
		'
		'txQtdeMeses13
		'
		Me.txQtdeMeses13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.txQtdeMeses13.Location = New System.Drawing.Point(88, 128)
		Me.txQtdeMeses13.MaxLength = 3
		Me.txQtdeMeses13.Name = "txQtdeMeses13"
		Me.txQtdeMeses13.Size = New System.Drawing.Size(33, 20)
		Me.txQtdeMeses13.TabIndex = 107
		'
		'Frame3
		'
		Me.Frame3.BackColor = System.Drawing.SystemColors.Control
		Me.Frame3.Controls.Add(Me.opForApurBase13_001)
		Me.Frame3.Controls.Add(Me.opForApurBase13_000)
		Me.Frame3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame3.Location = New System.Drawing.Point(8, 72)
		Me.Frame3.Name = "Frame3"
		Me.Frame3.Size = New System.Drawing.Size(133, 52)
		Me.Frame3.TabIndex = 104
		Me.Frame3.TabStop = false
		Me.Frame3.Text = "Forma Apuração Base"
		'
		'opForApurBase13_001
		'
		Me.opForApurBase13_001.BackColor = System.Drawing.SystemColors.Control
		Me.opForApurBase13_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.opForApurBase13_001.ForeColor = System.Drawing.SystemColors.ControlText
		Me.opForApurBase13_001.Location = New System.Drawing.Point(8, 32)
		Me.opForApurBase13_001.Name = "opForApurBase13_001"
		Me.opForApurBase13_001.Size = New System.Drawing.Size(112, 16)
		Me.opForApurBase13_001.TabIndex = 106
		Me.opForApurBase13_001.TabStop = true
		Me.opForApurBase13_001.Text = "Ano Corrente"
		Me.opForApurBase13_001.UseVisualStyleBackColor = false
		'
		'opForApurBase13_000
		'
		Me.opForApurBase13_000.BackColor = System.Drawing.SystemColors.Control
		Me.opForApurBase13_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.opForApurBase13_000.ForeColor = System.Drawing.SystemColors.ControlText
		Me.opForApurBase13_000.Location = New System.Drawing.Point(8, 16)
		Me.opForApurBase13_000.Name = "opForApurBase13_000"
		Me.opForApurBase13_000.Size = New System.Drawing.Size(102, 16)
		Me.opForApurBase13_000.TabIndex = 105
		Me.opForApurBase13_000.TabStop = true
		Me.opForApurBase13_000.Text = "Últimos Meses"
		Me.opForApurBase13_000.UseVisualStyleBackColor = false
		'
		'Frame2
		'
		Me.Frame2.BackColor = System.Drawing.SystemColors.Control
		Me.Frame2.Controls.Add(Me.opForCalcMed13_001)
		Me.Frame2.Controls.Add(Me.opForCalcMed13_000)
		Me.Frame2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame2.Location = New System.Drawing.Point(8, 14)
		Me.Frame2.Name = "Frame2"
		Me.Frame2.Size = New System.Drawing.Size(133, 53)
		Me.Frame2.TabIndex = 101
		Me.Frame2.TabStop = false
		Me.Frame2.Text = "Forma Cálculo Médias"
		'
		'opForCalcMed13_001
		'
		Me.opForCalcMed13_001.BackColor = System.Drawing.SystemColors.Control
		Me.opForCalcMed13_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.opForCalcMed13_001.ForeColor = System.Drawing.SystemColors.ControlText
		Me.opForCalcMed13_001.Location = New System.Drawing.Point(8, 32)
		Me.opForCalcMed13_001.Name = "opForCalcMed13_001"
		Me.opForCalcMed13_001.Size = New System.Drawing.Size(109, 16)
		Me.opForCalcMed13_001.TabIndex = 103
		Me.opForCalcMed13_001.TabStop = true
		Me.opForCalcMed13_001.Text = "Convencionado"
		Me.opForCalcMed13_001.UseVisualStyleBackColor = false
		'
		'opForCalcMed13_000
		'
		Me.opForCalcMed13_000.BackColor = System.Drawing.SystemColors.Control
		Me.opForCalcMed13_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.opForCalcMed13_000.ForeColor = System.Drawing.SystemColors.ControlText
		Me.opForCalcMed13_000.Location = New System.Drawing.Point(8, 16)
		Me.opForCalcMed13_000.Name = "opForCalcMed13_000"
		Me.opForCalcMed13_000.Size = New System.Drawing.Size(56, 15)
		Me.opForCalcMed13_000.TabIndex = 102
		Me.opForCalcMed13_000.TabStop = true
		Me.opForCalcMed13_000.Text = "CLT"
		Me.opForCalcMed13_000.UseVisualStyleBackColor = false
		'
		'Label2
		'
		Me.Label2.AutoSize = true
		Me.Label2.BackColor = System.Drawing.SystemColors.Control
		Me.Label2.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
		Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label2.Location = New System.Drawing.Point(3, 155)
		Me.Label2.Name = "Label2"
		Me.Label2.Size = New System.Drawing.Size(82, 13)
		Me.Label2.TabIndex = 110
		Me.Label2.Text = "Maiores Valores"
		'
		'Label37
		'
		Me.Label37.AutoSize = true
		Me.Label37.BackColor = System.Drawing.SystemColors.Control
		Me.Label37.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
		Me.Label37.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.Label37.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label37.Location = New System.Drawing.Point(18, 131)
		Me.Label37.Name = "Label37"
		Me.Label37.Size = New System.Drawing.Size(67, 13)
		Me.Label37.TabIndex = 109
		Me.Label37.Text = "Qtde. Meses"
		'
		'Frame4
		'
		Me.Frame4.BackColor = System.Drawing.SystemColors.Control
		Me.Frame4.Controls.Add(Me.Frame6)
		Me.Frame4.Controls.Add(Me.Frame5)
		Me.Frame4.Controls.Add(Me.txQtdeMesesFer)
		Me.Frame4.Controls.Add(Me.txMaioresMesesFer)
		Me.Frame4.Controls.Add(Me.Label38)
		Me.Frame4.Controls.Add(Me.Label39)
		Me.Frame4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.Frame4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame4.Location = New System.Drawing.Point(168, 4)
		Me.Frame4.Name = "Frame4"
		Me.Frame4.Size = New System.Drawing.Size(145, 177)
		Me.Frame4.TabIndex = 89
		Me.Frame4.TabStop = false
		Me.Frame4.Text = "Férias"
		'
		'Frame6
		'
		Me.Frame6.BackColor = System.Drawing.SystemColors.Control
		Me.Frame6.Controls.Add(Me.opForCalcMedFer_000)
		Me.Frame6.Controls.Add(Me.opForCalcMedFer_001)
		Me.Frame6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.Frame6.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame6.Location = New System.Drawing.Point(8, 14)
		Me.Frame6.Name = "Frame6"
		Me.Frame6.Size = New System.Drawing.Size(129, 54)
		Me.Frame6.TabIndex = 95
		Me.Frame6.TabStop = false
		Me.Frame6.Text = "Forma Cálculo Médias"
		'
		'opForCalcMedFer_000
		'
		Me.opForCalcMedFer_000.BackColor = System.Drawing.SystemColors.Control
		Me.opForCalcMedFer_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.opForCalcMedFer_000.ForeColor = System.Drawing.SystemColors.ControlText
		Me.opForCalcMedFer_000.Location = New System.Drawing.Point(8, 16)
		Me.opForCalcMedFer_000.Name = "opForCalcMedFer_000"
		Me.opForCalcMedFer_000.Size = New System.Drawing.Size(67, 16)
		Me.opForCalcMedFer_000.TabIndex = 97
		Me.opForCalcMedFer_000.TabStop = true
		Me.opForCalcMedFer_000.Text = "CLT"
		Me.opForCalcMedFer_000.UseVisualStyleBackColor = false
		'
		'opForCalcMedFer_001
		'
		Me.opForCalcMedFer_001.BackColor = System.Drawing.SystemColors.Control
		Me.opForCalcMedFer_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.opForCalcMedFer_001.ForeColor = System.Drawing.SystemColors.ControlText
		Me.opForCalcMedFer_001.Location = New System.Drawing.Point(8, 32)
		Me.opForCalcMedFer_001.Name = "opForCalcMedFer_001"
		Me.opForCalcMedFer_001.Size = New System.Drawing.Size(116, 16)
		Me.opForCalcMedFer_001.TabIndex = 96
		Me.opForCalcMedFer_001.TabStop = true
		Me.opForCalcMedFer_001.Text = "Convencionado"
		Me.opForCalcMedFer_001.UseVisualStyleBackColor = false
		'
		'Frame5
		'
		Me.Frame5.BackColor = System.Drawing.SystemColors.Control
		Me.Frame5.Controls.Add(Me.opForApurBaseFer_000)
		Me.Frame5.Controls.Add(Me.opForApurBaseFer_001)
		Me.Frame5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.Frame5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame5.Location = New System.Drawing.Point(8, 72)
		Me.Frame5.Name = "Frame5"
		Me.Frame5.Size = New System.Drawing.Size(129, 53)
		Me.Frame5.TabIndex = 92
		Me.Frame5.TabStop = false
		Me.Frame5.Text = "Forma Apuração Base"
		'
		'opForApurBaseFer_000
		'
		Me.opForApurBaseFer_000.BackColor = System.Drawing.SystemColors.Control
		Me.opForApurBaseFer_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.opForApurBaseFer_000.ForeColor = System.Drawing.SystemColors.ControlText
		Me.opForApurBaseFer_000.Location = New System.Drawing.Point(8, 16)
		Me.opForApurBaseFer_000.Name = "opForApurBaseFer_000"
		Me.opForApurBaseFer_000.Size = New System.Drawing.Size(100, 16)
		Me.opForApurBaseFer_000.TabIndex = 94
		Me.opForApurBaseFer_000.TabStop = true
		Me.opForApurBaseFer_000.Text = "Últimos Meses"
		Me.opForApurBaseFer_000.UseVisualStyleBackColor = false
		'
		'opForApurBaseFer_001
		'
		Me.opForApurBaseFer_001.BackColor = System.Drawing.SystemColors.Control
		Me.opForApurBaseFer_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.opForApurBaseFer_001.ForeColor = System.Drawing.SystemColors.ControlText
		Me.opForApurBaseFer_001.Location = New System.Drawing.Point(8, 33)
		Me.opForApurBaseFer_001.Name = "opForApurBaseFer_001"
		Me.opForApurBaseFer_001.Size = New System.Drawing.Size(100, 16)
		Me.opForApurBaseFer_001.TabIndex = 93
		Me.opForApurBaseFer_001.TabStop = true
		Me.opForApurBaseFer_001.Text = "Per.Aquisitivo"
		Me.opForApurBaseFer_001.UseVisualStyleBackColor = false
		'
		'txQtdeMesesFer
		'
		Me.txQtdeMesesFer.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.txQtdeMesesFer.Location = New System.Drawing.Point(88, 128)
		Me.txQtdeMesesFer.MaxLength = 3
		Me.txQtdeMesesFer.Name = "txQtdeMesesFer"
		Me.txQtdeMesesFer.Size = New System.Drawing.Size(33, 20)
		Me.txQtdeMesesFer.TabIndex = 91
		'
		'txMaioresMesesFer
		'
		Me.txMaioresMesesFer.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.txMaioresMesesFer.Location = New System.Drawing.Point(88, 152)
		Me.txMaioresMesesFer.MaxLength = 3
		Me.txMaioresMesesFer.Name = "txMaioresMesesFer"
		Me.txMaioresMesesFer.Size = New System.Drawing.Size(33, 20)
		Me.txMaioresMesesFer.TabIndex = 90
		'
		'Label38
		'
		Me.Label38.AutoSize = true
		Me.Label38.BackColor = System.Drawing.SystemColors.Control
		Me.Label38.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
		Me.Label38.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.Label38.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label38.Location = New System.Drawing.Point(18, 131)
		Me.Label38.Name = "Label38"
		Me.Label38.Size = New System.Drawing.Size(67, 13)
		Me.Label38.TabIndex = 99
		Me.Label38.Text = "Qtde. Meses"
		'
		'Label39
		'
		Me.Label39.AutoSize = true
		Me.Label39.BackColor = System.Drawing.SystemColors.Control
		Me.Label39.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
		Me.Label39.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.Label39.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label39.Location = New System.Drawing.Point(3, 155)
		Me.Label39.Name = "Label39"
		Me.Label39.Size = New System.Drawing.Size(82, 13)
		Me.Label39.TabIndex = 98
		Me.Label39.Text = "Maiores Valores"
		'
		'Frame7
		'
		Me.Frame7.BackColor = System.Drawing.SystemColors.Control
		Me.Frame7.Controls.Add(Me.txMaioresMesesAvPrv)
		Me.Frame7.Controls.Add(Me.txQtdeMesesAvPrv)
		Me.Frame7.Controls.Add(Me.Frame8)
		Me.Frame7.Controls.Add(Me.Label40)
		Me.Frame7.Controls.Add(Me.Label41)
		Me.Frame7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.Frame7.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame7.Location = New System.Drawing.Point(324, 4)
		Me.Frame7.Name = "Frame7"
		Me.Frame7.Size = New System.Drawing.Size(145, 177)
		Me.Frame7.TabIndex = 81
		Me.Frame7.TabStop = false
		Me.Frame7.Text = "Aviso Prévio"
		'
		'txMaioresMesesAvPrv
		'
		Me.txMaioresMesesAvPrv.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.txMaioresMesesAvPrv.Location = New System.Drawing.Point(88, 100)
		Me.txMaioresMesesAvPrv.MaxLength = 3
		Me.txMaioresMesesAvPrv.Name = "txMaioresMesesAvPrv"
		Me.txMaioresMesesAvPrv.Size = New System.Drawing.Size(33, 20)
		Me.txMaioresMesesAvPrv.TabIndex = 86
		'
		'txQtdeMesesAvPrv
		'
		Me.txQtdeMesesAvPrv.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.txQtdeMesesAvPrv.Location = New System.Drawing.Point(88, 76)
		Me.txQtdeMesesAvPrv.MaxLength = 3
		Me.txQtdeMesesAvPrv.Name = "txQtdeMesesAvPrv"
		Me.txQtdeMesesAvPrv.Size = New System.Drawing.Size(33, 20)
		Me.txQtdeMesesAvPrv.TabIndex = 85
		'
		'Frame8
		'
		Me.Frame8.BackColor = System.Drawing.SystemColors.Control
		Me.Frame8.Controls.Add(Me.opForCalcMedAvPrv_001)
		Me.Frame8.Controls.Add(Me.opForCalcMedAvPrv_000)
		Me.Frame8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.Frame8.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame8.Location = New System.Drawing.Point(8, 14)
		Me.Frame8.Name = "Frame8"
		Me.Frame8.Size = New System.Drawing.Size(129, 53)
		Me.Frame8.TabIndex = 82
		Me.Frame8.TabStop = false
		Me.Frame8.Text = "Forma Cálculo Médias"
		'
		'opForCalcMedAvPrv_001
		'
		Me.opForCalcMedAvPrv_001.BackColor = System.Drawing.SystemColors.Control
		Me.opForCalcMedAvPrv_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.opForCalcMedAvPrv_001.ForeColor = System.Drawing.SystemColors.ControlText
		Me.opForCalcMedAvPrv_001.Location = New System.Drawing.Point(8, 32)
		Me.opForCalcMedAvPrv_001.Name = "opForCalcMedAvPrv_001"
		Me.opForCalcMedAvPrv_001.Size = New System.Drawing.Size(111, 16)
		Me.opForCalcMedAvPrv_001.TabIndex = 84
		Me.opForCalcMedAvPrv_001.TabStop = true
		Me.opForCalcMedAvPrv_001.Text = "Convencionado"
		Me.opForCalcMedAvPrv_001.UseVisualStyleBackColor = false
		'
		'opForCalcMedAvPrv_000
		'
		Me.opForCalcMedAvPrv_000.BackColor = System.Drawing.SystemColors.Control
		Me.opForCalcMedAvPrv_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.opForCalcMedAvPrv_000.ForeColor = System.Drawing.SystemColors.ControlText
		Me.opForCalcMedAvPrv_000.Location = New System.Drawing.Point(8, 16)
		Me.opForCalcMedAvPrv_000.Name = "opForCalcMedAvPrv_000"
		Me.opForCalcMedAvPrv_000.Size = New System.Drawing.Size(59, 15)
		Me.opForCalcMedAvPrv_000.TabIndex = 83
		Me.opForCalcMedAvPrv_000.TabStop = true
		Me.opForCalcMedAvPrv_000.Text = "CLT"
		Me.opForCalcMedAvPrv_000.UseVisualStyleBackColor = false
		'
		'Label40
		'
		Me.Label40.AutoSize = true
		Me.Label40.BackColor = System.Drawing.SystemColors.Control
		Me.Label40.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
		Me.Label40.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.Label40.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label40.Location = New System.Drawing.Point(3, 103)
		Me.Label40.Name = "Label40"
		Me.Label40.Size = New System.Drawing.Size(82, 13)
		Me.Label40.TabIndex = 88
		Me.Label40.Text = "Maiores Valores"
		'
		'Label41
		'
		Me.Label41.AutoSize = true
		Me.Label41.BackColor = System.Drawing.SystemColors.Control
		Me.Label41.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
		Me.Label41.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.Label41.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label41.Location = New System.Drawing.Point(18, 79)
		Me.Label41.Name = "Label41"
		Me.Label41.Size = New System.Drawing.Size(67, 13)
		Me.Label41.TabIndex = 87
		Me.Label41.Text = "Qtde. Meses"
		'
		'SSTab1_TabPage4
		'
		Me.SSTab1_TabPage4.BackColor = System.Drawing.SystemColors.Control
		Me.SSTab1_TabPage4.Controls.Add(Me.cbESCumprParcialAvPrevio)
		Me.SSTab1_TabPage4.Controls.Add(Me.Label63)
		Me.SSTab1_TabPage4.Controls.Add(Me.cbESDiretorNaoEmpregado)
		Me.SSTab1_TabPage4.Controls.Add(Me.txeESDtFimQuarentena)
		Me.SSTab1_TabPage4.Controls.Add(Me.txeESDtRecebAviso)
		Me.SSTab1_TabPage4.Controls.Add(Me.txESNrAtestadoObito)
		Me.SSTab1_TabPage4.Controls.Add(Me.txESNrProcTrabalhista)
		Me.SSTab1_TabPage4.Controls.Add(Me.txESTpAvisoPrevioObs)
		Me.SSTab1_TabPage4.Controls.Add(Me.cbESTpAvisoPrevio)
		Me.SSTab1_TabPage4.Controls.Add(Me.Label59)
		Me.SSTab1_TabPage4.Controls.Add(Me.Label45)
		Me.SSTab1_TabPage4.Controls.Add(Me.Label47)
		Me.SSTab1_TabPage4.Controls.Add(Me.Label48)
		Me.SSTab1_TabPage4.Controls.Add(Me.Label55)
		Me.SSTab1_TabPage4.Controls.Add(Me.Label56)
		Me.SSTab1_TabPage4.Controls.Add(Me.Label57)
		Me.SSTab1_TabPage4.Controls.Add(Me.txeDtRecebAvisoPrevio)
		Me.SSTab1_TabPage4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.SSTab1_TabPage4.Location = New System.Drawing.Point(4, 24)
		Me.SSTab1_TabPage4.Name = "SSTab1_TabPage4"
		Me.SSTab1_TabPage4.Size = New System.Drawing.Size(565, 221)
		Me.SSTab1_TabPage4.TabIndex = 4
		Me.SSTab1_TabPage4.Text = "eSocial 1"
		'
		'cbESCumprParcialAvPrevio
		'
		Me.cbESCumprParcialAvPrevio.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cbESCumprParcialAvPrevio.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.cbESCumprParcialAvPrevio.Location = New System.Drawing.Point(257, 111)
		Me.cbESCumprParcialAvPrevio.Name = "cbESCumprParcialAvPrevio"
		Me.cbESCumprParcialAvPrevio.Size = New System.Drawing.Size(297, 21)
		Me.cbESCumprParcialAvPrevio.Style = VBLibrary.VBRUN.ComboBoxConstants.vbComboDropdownList
		Me.cbESCumprParcialAvPrevio.TabIndex = 212
		'
		'Label63
		'
		Me.Label63.Appearance = VBLibrary.VB6AppearanceConstants.flat
		Me.Label63.AutoSize = true
		Me.Label63.BackColor = System.Drawing.SystemColors.Window
		Me.Label63.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
		Me.Label63.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.Label63.ForeColor = System.Drawing.Color.Black
		Me.Label63.Location = New System.Drawing.Point(254, 95)
		Me.Label63.Name = "Label63"
		Me.Label63.Size = New System.Drawing.Size(307, 13)
		Me.Label63.TabIndex = 213
		Me.Label63.Text = "Indicador de  Cumprimento Parcial do Aviso Prévio - eSocial 2.5"
		Me.ToolTip1.SetToolTip(Me.Label63, "Informar a data da homologação do dissídio se o recolhimento for referente a diss"& _ 
        "ídio coletivo.")
		'
		'cbESDiretorNaoEmpregado
		'
		Me.cbESDiretorNaoEmpregado.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cbESDiretorNaoEmpregado.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.cbESDiretorNaoEmpregado.Location = New System.Drawing.Point(9, 192)
		Me.cbESDiretorNaoEmpregado.Name = "cbESDiretorNaoEmpregado"
		Me.cbESDiretorNaoEmpregado.Size = New System.Drawing.Size(545, 21)
		Me.cbESDiretorNaoEmpregado.Style = VBLibrary.VBRUN.ComboBoxConstants.vbComboDropdownList
		Me.cbESDiretorNaoEmpregado.TabIndex = 196
		'
		'txeESDtFimQuarentena
		'
		Me.txeESDtFimQuarentena.ClipMode = VBLibrary.MSMask.ClipModeConstants.ExcludeLiterals
		Me.txeESDtFimQuarentena.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
		Me.txeESDtFimQuarentena.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.txeESDtFimQuarentena.HidePromptOnLeave = true
		Me.txeESDtFimQuarentena.Location = New System.Drawing.Point(453, 152)
		Me.txeESDtFimQuarentena.Mask = "##/##/####"
		Me.txeESDtFimQuarentena.Name = "txeESDtFimQuarentena"
		Me.txeESDtFimQuarentena.ResetOnPrompt = false
		Me.txeESDtFimQuarentena.ResetOnSpace = false
		Me.txeESDtFimQuarentena.Size = New System.Drawing.Size(101, 20)
		Me.txeESDtFimQuarentena.TabIndex = 210
		Me.txeESDtFimQuarentena.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
		'
		'txeESDtRecebAviso
		'
		Me.txeESDtRecebAviso.ClipMode = VBLibrary.MSMask.ClipModeConstants.ExcludeLiterals
		Me.txeESDtRecebAviso.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
		Me.txeESDtRecebAviso.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.txeESDtRecebAviso.HidePromptOnLeave = true
		Me.txeESDtRecebAviso.Location = New System.Drawing.Point(336, 152)
		Me.txeESDtRecebAviso.Mask = "##/##/####"
		Me.txeESDtRecebAviso.Name = "txeESDtRecebAviso"
		Me.txeESDtRecebAviso.ResetOnPrompt = false
		Me.txeESDtRecebAviso.ResetOnSpace = false
		Me.txeESDtRecebAviso.Size = New System.Drawing.Size(101, 20)
		Me.txeESDtRecebAviso.TabIndex = 202
		Me.txeESDtRecebAviso.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
		Me.ToolTip1.SetToolTip(Me.txeESDtRecebAviso, "Data do recebimento do aviso prévio.")
		'
		'txESNrAtestadoObito
		'
		Me.txESNrAtestadoObito.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.txESNrAtestadoObito.Location = New System.Drawing.Point(9, 152)
		Me.txESNrAtestadoObito.MaxLength = 30
		Me.txESNrAtestadoObito.Name = "txESNrAtestadoObito"
		Me.txESNrAtestadoObito.Size = New System.Drawing.Size(205, 20)
		Me.txESNrAtestadoObito.TabIndex = 197
		'
		'txESNrProcTrabalhista
		'
		Me.txESNrProcTrabalhista.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.txESNrProcTrabalhista.Location = New System.Drawing.Point(9, 111)
		Me.txESNrProcTrabalhista.MaxLength = 20
		Me.txESNrProcTrabalhista.Name = "txESNrProcTrabalhista"
		Me.txESNrProcTrabalhista.Size = New System.Drawing.Size(137, 20)
		Me.txESNrProcTrabalhista.TabIndex = 198
		'
		'txESTpAvisoPrevioObs
		'
		Me.txESTpAvisoPrevioObs.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.txESTpAvisoPrevioObs.Location = New System.Drawing.Point(10, 57)
		Me.txESTpAvisoPrevioObs.MaxLength = 255
		Me.txESTpAvisoPrevioObs.Multiline = true
		Me.txESTpAvisoPrevioObs.Name = "txESTpAvisoPrevioObs"
		Me.txESTpAvisoPrevioObs.Size = New System.Drawing.Size(544, 34)
		Me.txESTpAvisoPrevioObs.TabIndex = 200
		'
		'cbESTpAvisoPrevio
		'
		Me.cbESTpAvisoPrevio.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cbESTpAvisoPrevio.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.cbESTpAvisoPrevio.Location = New System.Drawing.Point(9, 16)
		Me.cbESTpAvisoPrevio.Name = "cbESTpAvisoPrevio"
		Me.cbESTpAvisoPrevio.Size = New System.Drawing.Size(544, 21)
		Me.cbESTpAvisoPrevio.Style = VBLibrary.VBRUN.ComboBoxConstants.vbComboDropdownList
		Me.cbESTpAvisoPrevio.TabIndex = 201
		'
		'Label59
		'
		Me.Label59.Appearance = VBLibrary.VB6AppearanceConstants.flat
		Me.Label59.AutoSize = true
		Me.Label59.BackColor = System.Drawing.SystemColors.Window
		Me.Label59.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
		Me.Label59.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.Label59.ForeColor = System.Drawing.Color.Black
		Me.Label59.Location = New System.Drawing.Point(450, 136)
		Me.Label59.Name = "Label59"
		Me.Label59.Size = New System.Drawing.Size(108, 13)
		Me.Label59.TabIndex = 211
		Me.Label59.Text = "Data Fim Quarentena"
		Me.ToolTip1.SetToolTip(Me.Label59, "Informar a data da homologação do dissídio se o recolhimento for referente a diss"& _ 
        "ídio coletivo.")
		'
		'Label45
		'
		Me.Label45.AutoSize = true
		Me.Label45.BackColor = System.Drawing.SystemColors.Control
		Me.Label45.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
		Me.Label45.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.Label45.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label45.Location = New System.Drawing.Point(6, 0)
		Me.Label45.Name = "Label45"
		Me.Label45.Size = New System.Drawing.Size(270, 13)
		Me.Label45.TabIndex = 209
		Me.Label45.Text = "Tipo de Aviso Prévio (Evento aviso prévio - eSocial 2.5)"
		'
		'Label47
		'
		Me.Label47.AutoSize = true
		Me.Label47.BackColor = System.Drawing.SystemColors.Control
		Me.Label47.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
		Me.Label47.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.Label47.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label47.Location = New System.Drawing.Point(7, 41)
		Me.Label47.Name = "Label47"
		Me.Label47.Size = New System.Drawing.Size(127, 13)
		Me.Label47.TabIndex = 208
		Me.Label47.Text = "Observação - eSocial 2.5"
		'
		'Label48
		'
		Me.Label48.Appearance = VBLibrary.VB6AppearanceConstants.flat
		Me.Label48.AutoSize = true
		Me.Label48.BackColor = System.Drawing.SystemColors.Window
		Me.Label48.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
		Me.Label48.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.Label48.ForeColor = System.Drawing.Color.Black
		Me.Label48.Location = New System.Drawing.Point(333, 136)
		Me.Label48.Name = "Label48"
		Me.Label48.Size = New System.Drawing.Size(103, 13)
		Me.Label48.TabIndex = 207
		Me.Label48.Text = "Dt.Rec.Aviso Prévio"
		Me.ToolTip1.SetToolTip(Me.Label48, "Informar a data da homologação do dissídio se o recolhimento for referente a diss"& _ 
        "ídio coletivo.")
		'
		'Label55
		'
		Me.Label55.AutoSize = true
		Me.Label55.BackColor = System.Drawing.SystemColors.Control
		Me.Label55.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
		Me.Label55.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.Label55.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label55.Location = New System.Drawing.Point(6, 95)
		Me.Label55.Name = "Label55"
		Me.Label55.Size = New System.Drawing.Size(129, 13)
		Me.Label55.TabIndex = 205
		Me.Label55.Text = "Nro. Processo Trabalhista"
		'
		'Label56
		'
		Me.Label56.AutoSize = true
		Me.Label56.BackColor = System.Drawing.SystemColors.Control
		Me.Label56.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
		Me.Label56.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.Label56.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label56.Location = New System.Drawing.Point(6, 136)
		Me.Label56.Name = "Label56"
		Me.Label56.Size = New System.Drawing.Size(246, 13)
		Me.Label56.TabIndex = 204
		Me.Label56.Text = "Nro.do Registro do Atestado de Óbito - eSocial 2.5"
		'
		'Label57
		'
		Me.Label57.AutoSize = true
		Me.Label57.BackColor = System.Drawing.SystemColors.Control
		Me.Label57.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
		Me.Label57.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.Label57.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label57.Location = New System.Drawing.Point(6, 176)
		Me.Label57.Name = "Label57"
		Me.Label57.Size = New System.Drawing.Size(314, 13)
		Me.Label57.TabIndex = 203
		Me.Label57.Text = "Diretor Não Empregado (Preenchido para diretor não empregado)"
		'
		'txeDtRecebAvisoPrevio
		'
		Me.txeDtRecebAvisoPrevio.ClipMode = VBLibrary.MSMask.ClipModeConstants.ExcludeLiterals
		Me.txeDtRecebAvisoPrevio.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
		Me.txeDtRecebAvisoPrevio.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.txeDtRecebAvisoPrevio.HidePromptOnLeave = true
		Me.txeDtRecebAvisoPrevio.Location = New System.Drawing.Point(628, 44)
		Me.txeDtRecebAvisoPrevio.Mask = "##/##/####"
		Me.txeDtRecebAvisoPrevio.Name = "txeDtRecebAvisoPrevio"
		Me.txeDtRecebAvisoPrevio.ResetOnPrompt = false
		Me.txeDtRecebAvisoPrevio.ResetOnSpace = false
		Me.txeDtRecebAvisoPrevio.Size = New System.Drawing.Size(93, 20)
		Me.txeDtRecebAvisoPrevio.TabIndex = 111
		Me.txeDtRecebAvisoPrevio.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
		'
		'SSTab1_TabPage5
		'
		Me.SSTab1_TabPage5.BackColor = System.Drawing.SystemColors.Control
		Me.SSTab1_TabPage5.Controls.Add(Me.frCancelamentoAvisoPrevio)
		Me.SSTab1_TabPage5.Controls.Add(Me.frSucessao)
		Me.SSTab1_TabPage5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.SSTab1_TabPage5.Location = New System.Drawing.Point(4, 24)
		Me.SSTab1_TabPage5.Name = "SSTab1_TabPage5"
		Me.SSTab1_TabPage5.Size = New System.Drawing.Size(565, 221)
		Me.SSTab1_TabPage5.TabIndex = 5
		Me.SSTab1_TabPage5.Text = "eSocial 2"
		'
		'frCancelamentoAvisoPrevio
		'
		Me.frCancelamentoAvisoPrevio.BackColor = System.Drawing.SystemColors.Control
		Me.frCancelamentoAvisoPrevio.Controls.Add(Me.txESMotivoCancelamentoObs)
		Me.frCancelamentoAvisoPrevio.Controls.Add(Me.txeESDtCancelAvisoPrevio)
		Me.frCancelamentoAvisoPrevio.Controls.Add(Me.cbESMotivoCancelamento)
		Me.frCancelamentoAvisoPrevio.Controls.Add(Me.Label49)
		Me.frCancelamentoAvisoPrevio.Controls.Add(Me.Label50)
		Me.frCancelamentoAvisoPrevio.Controls.Add(Me.Label51)
		Me.frCancelamentoAvisoPrevio.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.frCancelamentoAvisoPrevio.ForeColor = System.Drawing.SystemColors.ControlText
		Me.frCancelamentoAvisoPrevio.Location = New System.Drawing.Point(10, 6)
		Me.frCancelamentoAvisoPrevio.Name = "frCancelamentoAvisoPrevio"
		Me.frCancelamentoAvisoPrevio.Size = New System.Drawing.Size(545, 132)
		Me.frCancelamentoAvisoPrevio.TabIndex = 30
		Me.frCancelamentoAvisoPrevio.TabStop = false
		Me.frCancelamentoAvisoPrevio.Text = "Cancelamento Aviso Prévio - eSocial 2.5"
		'
		'txESMotivoCancelamentoObs
		'
		Me.txESMotivoCancelamentoObs.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.txESMotivoCancelamentoObs.Location = New System.Drawing.Point(10, 80)
		Me.txESMotivoCancelamentoObs.MaxLength = 255
		Me.txESMotivoCancelamentoObs.Multiline = true
		Me.txESMotivoCancelamentoObs.Name = "txESMotivoCancelamentoObs"
		Me.txESMotivoCancelamentoObs.Size = New System.Drawing.Size(522, 41)
		Me.txESMotivoCancelamentoObs.TabIndex = 27
		'
		'txeESDtCancelAvisoPrevio
		'
		Me.txeESDtCancelAvisoPrevio.ClipMode = VBLibrary.MSMask.ClipModeConstants.ExcludeLiterals
		Me.txeESDtCancelAvisoPrevio.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
		Me.txeESDtCancelAvisoPrevio.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.txeESDtCancelAvisoPrevio.HidePromptOnLeave = true
		Me.txeESDtCancelAvisoPrevio.Location = New System.Drawing.Point(440, 39)
		Me.txeESDtCancelAvisoPrevio.Mask = "##/##/####"
		Me.txeESDtCancelAvisoPrevio.Name = "txeESDtCancelAvisoPrevio"
		Me.txeESDtCancelAvisoPrevio.ResetOnPrompt = false
		Me.txeESDtCancelAvisoPrevio.ResetOnSpace = false
		Me.txeESDtCancelAvisoPrevio.Size = New System.Drawing.Size(93, 20)
		Me.txeESDtCancelAvisoPrevio.TabIndex = 29
		Me.txeESDtCancelAvisoPrevio.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
		'
		'cbESMotivoCancelamento
		'
		Me.cbESMotivoCancelamento.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cbESMotivoCancelamento.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.cbESMotivoCancelamento.Location = New System.Drawing.Point(12, 39)
		Me.cbESMotivoCancelamento.Name = "cbESMotivoCancelamento"
		Me.cbESMotivoCancelamento.Size = New System.Drawing.Size(422, 21)
		Me.cbESMotivoCancelamento.Style = VBLibrary.VBRUN.ComboBoxConstants.vbComboDropdownList
		Me.cbESMotivoCancelamento.TabIndex = 28
		'
		'Label49
		'
		Me.Label49.Appearance = VBLibrary.VB6AppearanceConstants.flat
		Me.Label49.AutoSize = true
		Me.Label49.BackColor = System.Drawing.SystemColors.Window
		Me.Label49.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
		Me.Label49.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.Label49.ForeColor = System.Drawing.Color.Black
		Me.Label49.Location = New System.Drawing.Point(437, 23)
		Me.Label49.Name = "Label49"
		Me.Label49.Size = New System.Drawing.Size(101, 13)
		Me.Label49.TabIndex = 32
		Me.Label49.Text = "Data Cancelamento"
		Me.ToolTip1.SetToolTip(Me.Label49, "Informar a data da homologação do dissídio se o recolhimento for referente a diss"& _ 
        "ídio coletivo.")
		'
		'Label50
		'
		Me.Label50.Appearance = VBLibrary.VB6AppearanceConstants.flat
		Me.Label50.AutoSize = true
		Me.Label50.BackColor = System.Drawing.SystemColors.Window
		Me.Label50.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
		Me.Label50.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.Label50.ForeColor = System.Drawing.Color.Black
		Me.Label50.Location = New System.Drawing.Point(9, 23)
		Me.Label50.Name = "Label50"
		Me.Label50.Size = New System.Drawing.Size(125, 13)
		Me.Label50.TabIndex = 31
		Me.Label50.Text = "Motivo do Cancelamento"
		Me.ToolTip1.SetToolTip(Me.Label50, "Informar a data da homologação do dissídio se o recolhimento for referente a diss"& _ 
        "ídio coletivo.")
		'
		'Label51
		'
		Me.Label51.AutoSize = true
		Me.Label51.BackColor = System.Drawing.SystemColors.Control
		Me.Label51.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
		Me.Label51.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.Label51.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label51.Location = New System.Drawing.Point(7, 64)
		Me.Label51.Name = "Label51"
		Me.Label51.Size = New System.Drawing.Size(65, 13)
		Me.Label51.TabIndex = 30
		Me.Label51.Text = "Observação"
		'
		'frSucessao
		'
		Me.frSucessao.BackColor = System.Drawing.SystemColors.Control
		Me.frSucessao.Controls.Add(Me.Label72)
		Me.frSucessao.Controls.Add(Me.txeESNrInscricaoCNPJSucessao)
		Me.frSucessao.Controls.Add(Me.Label53)
		Me.frSucessao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.frSucessao.ForeColor = System.Drawing.SystemColors.ControlText
		Me.frSucessao.Location = New System.Drawing.Point(10, 157)
		Me.frSucessao.Name = "frSucessao"
		Me.frSucessao.Size = New System.Drawing.Size(545, 48)
		Me.frSucessao.TabIndex = 29
		Me.frSucessao.TabStop = false
		Me.frSucessao.Text = "Sucessora"
		'
		'Label72
		'
		Me.Label72.BackColor = System.Drawing.SystemColors.Control
		Me.Label72.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.Label72.ForeColor = System.Drawing.Color.Blue
		Me.Label72.Location = New System.Drawing.Point(340, 7)
		Me.Label72.Name = "Label72"
		Me.Label72.Size = New System.Drawing.Size(197, 32)
		Me.Label72.TabIndex = 194
		Me.Label72.Text = "Informe o CNPJ ou CPF conforme o caso, somente números (sem pontos)."
		'
		'txeESNrInscricaoCNPJSucessao
		'
		Me.txeESNrInscricaoCNPJSucessao.ClipMode = VBLibrary.MSMask.ClipModeConstants.ExcludeLiterals
		Me.txeESNrInscricaoCNPJSucessao.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
		Me.txeESNrInscricaoCNPJSucessao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.txeESNrInscricaoCNPJSucessao.HidePromptOnLeave = true
		Me.txeESNrInscricaoCNPJSucessao.Location = New System.Drawing.Point(139, 16)
		Me.txeESNrInscricaoCNPJSucessao.Name = "txeESNrInscricaoCNPJSucessao"
		Me.txeESNrInscricaoCNPJSucessao.ResetOnPrompt = false
		Me.txeESNrInscricaoCNPJSucessao.ResetOnSpace = false
		Me.txeESNrInscricaoCNPJSucessao.Size = New System.Drawing.Size(169, 20)
		Me.txeESNrInscricaoCNPJSucessao.TabIndex = 22
		Me.txeESNrInscricaoCNPJSucessao.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
		'
		'Label53
		'
		Me.Label53.AutoSize = true
		Me.Label53.BackColor = System.Drawing.SystemColors.Control
		Me.Label53.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
		Me.Label53.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.Label53.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label53.Location = New System.Drawing.Point(101, 19)
		Me.Label53.Name = "Label53"
		Me.Label53.Size = New System.Drawing.Size(34, 13)
		Me.Label53.TabIndex = 24
		Me.Label53.Text = "CNPJ"
		'
		'SSTab1_TabPage6
		'
		Me.SSTab1_TabPage6.BackColor = System.Drawing.SystemColors.Control
		Me.SSTab1_TabPage6.Controls.Add(Me.grCot)
		Me.SSTab1_TabPage6.Controls.Add(Me.Label62)
		Me.SSTab1_TabPage6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.SSTab1_TabPage6.Location = New System.Drawing.Point(4, 24)
		Me.SSTab1_TabPage6.Name = "SSTab1_TabPage6"
		Me.SSTab1_TabPage6.Size = New System.Drawing.Size(565, 221)
		Me.SSTab1_TabPage6.TabIndex = 6
		Me.SSTab1_TabPage6.Text = "Lic. Prêmio"
		'
		'grCot
		'
		Me.grCot.AllowBigSelection = false
		Me.grCot.Appearance = VBLibrary.MSFlexGridLib.AppearanceSettings.flat
		Me.grCot.BackColorBkg = System.Drawing.Color.Empty
		Me.grCot.BackColorFixed = System.Drawing.Color.Empty
		Me.grCot.BackColorSel = System.Drawing.Color.Empty
		Me.grCot.BorderStyle = VBLibrary.MSFlexGridLib.BorderStyleSettings.flexBorderNone
		Me.grCot.FixedCols = 0
		Me.grCot.FocusRect = VBLibrary.MSFlexGridLib.FocusRectSettings.flexFocusNone
		Me.grCot.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.grCot.ForeColorFixed = System.Drawing.Color.Empty
		Me.grCot.ForeColorSel = System.Drawing.Color.Empty
		Me.grCot.FormatString = Nothing
		Me.grCot.GridColor = System.Drawing.Color.Empty
		Me.grCot.GridColorFixed = System.Drawing.Color.Empty
		Me.grCot.GridLines = VBLibrary.MSFlexGridLib.GridLineSettings.flexGridNone
		Me.grCot.GridLinesFixed = VBLibrary.MSFlexGridLib.GridLineSettings.flexGridNone
		Me.grCot.GridLineWidth = 0S
		Me.grCot.HighLight = VBLibrary.MSFlexGridLib.HighLightSettings.flexHighlightNever
		Me.grCot.Location = New System.Drawing.Point(6, 24)
		Me.grCot.Name = "grCot"
		Me.grCot.Redraw = false
		Me.grCot.ScrollBars = VBLibrary.MSFlexGridLib.ScrollBarsSettings.flexScrollBarVertical
		Me.grCot.Size = New System.Drawing.Size(555, 191)
		Me.grCot.TabIndex = 176
		'
		'Label62
		'
		Me.Label62.AutoSize = true
		Me.Label62.BackColor = System.Drawing.SystemColors.Control
		Me.Label62.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
		Me.Label62.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.Label62.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label62.Location = New System.Drawing.Point(4, 6)
		Me.Label62.Name = "Label62"
		Me.Label62.Size = New System.Drawing.Size(235, 13)
		Me.Label62.TabIndex = 177
		Me.Label62.Text = "Período Aquisitivo da Licença Prêmio em Aberto"
		'
		'SSTab1_TabPage7
		'
		Me.SSTab1_TabPage7.BackColor = System.Drawing.SystemColors.Control
		Me.SSTab1_TabPage7.Controls.Add(Me.Frame9)
		Me.SSTab1_TabPage7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.SSTab1_TabPage7.Location = New System.Drawing.Point(4, 24)
		Me.SSTab1_TabPage7.Name = "SSTab1_TabPage7"
		Me.SSTab1_TabPage7.Size = New System.Drawing.Size(565, 221)
		Me.SSTab1_TabPage7.TabIndex = 7
		Me.SSTab1_TabPage7.Text = "eSocial 3"
		'
		'Frame9
		'
		Me.Frame9.BackColor = System.Drawing.SystemColors.Control
		Me.Frame9.Controls.Add(Me.txConsNrContr)
		Me.Frame9.Controls.Add(Me.txConsInsConsig)
		Me.Frame9.Controls.Add(Me.txConsNrContr1)
		Me.Frame9.Controls.Add(Me.txConsInsConsig1)
		Me.Frame9.Controls.Add(Me.txConsNrContr2)
		Me.Frame9.Controls.Add(Me.txConsInsConsig2)
		Me.Frame9.Controls.Add(Me.txConsNrContr3)
		Me.Frame9.Controls.Add(Me.txConsInsConsig3)
		Me.Frame9.Controls.Add(Me.Label71)
		Me.Frame9.Controls.Add(Me.Label70)
		Me.Frame9.Controls.Add(Me.Label69)
		Me.Frame9.Controls.Add(Me.Label64)
		Me.Frame9.Controls.Add(Me.Label65)
		Me.Frame9.Controls.Add(Me.Label66)
		Me.Frame9.Controls.Add(Me.Label67)
		Me.Frame9.Controls.Add(Me.Label68)
		Me.Frame9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.Frame9.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame9.Location = New System.Drawing.Point(48, 8)
		Me.Frame9.Name = "Frame9"
		Me.Frame9.Size = New System.Drawing.Size(469, 205)
		Me.Frame9.TabIndex = 177
		Me.Frame9.TabStop = false
		Me.Frame9.Text = "Empréstimos Consignado com Garantia do FGTS"
		'
		'txConsNrContr
		'
		Me.txConsNrContr.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.txConsNrContr.Location = New System.Drawing.Point(196, 40)
		Me.txConsNrContr.MaxLength = 40
		Me.txConsNrContr.Name = "txConsNrContr"
		Me.txConsNrContr.Size = New System.Drawing.Size(261, 20)
		Me.txConsNrContr.TabIndex = 184
		'
		'txConsInsConsig
		'
		Me.txConsInsConsig.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.txConsInsConsig.Location = New System.Drawing.Point(196, 17)
		Me.txConsInsConsig.MaxLength = 5
		Me.txConsInsConsig.Name = "txConsInsConsig"
		Me.txConsInsConsig.Size = New System.Drawing.Size(69, 20)
		Me.txConsInsConsig.TabIndex = 183
		'
		'txConsNrContr1
		'
		Me.txConsNrContr1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.txConsNrContr1.Location = New System.Drawing.Point(196, 88)
		Me.txConsNrContr1.MaxLength = 40
		Me.txConsNrContr1.Name = "txConsNrContr1"
		Me.txConsNrContr1.Size = New System.Drawing.Size(261, 20)
		Me.txConsNrContr1.TabIndex = 182
		'
		'txConsInsConsig1
		'
		Me.txConsInsConsig1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.txConsInsConsig1.Location = New System.Drawing.Point(196, 65)
		Me.txConsInsConsig1.MaxLength = 5
		Me.txConsInsConsig1.Name = "txConsInsConsig1"
		Me.txConsInsConsig1.Size = New System.Drawing.Size(69, 20)
		Me.txConsInsConsig1.TabIndex = 181
		'
		'txConsNrContr2
		'
		Me.txConsNrContr2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.txConsNrContr2.Location = New System.Drawing.Point(196, 136)
		Me.txConsNrContr2.MaxLength = 40
		Me.txConsNrContr2.Name = "txConsNrContr2"
		Me.txConsNrContr2.Size = New System.Drawing.Size(261, 20)
		Me.txConsNrContr2.TabIndex = 180
		'
		'txConsInsConsig2
		'
		Me.txConsInsConsig2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.txConsInsConsig2.Location = New System.Drawing.Point(196, 113)
		Me.txConsInsConsig2.MaxLength = 5
		Me.txConsInsConsig2.Name = "txConsInsConsig2"
		Me.txConsInsConsig2.Size = New System.Drawing.Size(69, 20)
		Me.txConsInsConsig2.TabIndex = 179
		'
		'txConsNrContr3
		'
		Me.txConsNrContr3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.txConsNrContr3.Location = New System.Drawing.Point(196, 180)
		Me.txConsNrContr3.MaxLength = 40
		Me.txConsNrContr3.Name = "txConsNrContr3"
		Me.txConsNrContr3.Size = New System.Drawing.Size(261, 20)
		Me.txConsNrContr3.TabIndex = 178
		'
		'txConsInsConsig3
		'
		Me.txConsInsConsig3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.txConsInsConsig3.Location = New System.Drawing.Point(196, 157)
		Me.txConsInsConsig3.MaxLength = 5
		Me.txConsInsConsig3.Name = "txConsInsConsig3"
		Me.txConsInsConsig3.Size = New System.Drawing.Size(69, 20)
		Me.txConsInsConsig3.TabIndex = 177
		'
		'Label71
		'
		Me.Label71.AutoSize = true
		Me.Label71.BackColor = System.Drawing.SystemColors.Control
		Me.Label71.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
		Me.Label71.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.Label71.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label71.Location = New System.Drawing.Point(8, 42)
		Me.Label71.Name = "Label71"
		Me.Label71.Size = New System.Drawing.Size(174, 13)
		Me.Label71.TabIndex = 192
		Me.Label71.Text = "Número do Contrato do Empréstimo"
		'
		'Label70
		'
		Me.Label70.AutoSize = true
		Me.Label70.BackColor = System.Drawing.SystemColors.Control
		Me.Label70.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
		Me.Label70.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.Label70.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label70.Location = New System.Drawing.Point(8, 20)
		Me.Label70.Name = "Label70"
		Me.Label70.Size = New System.Drawing.Size(185, 13)
		Me.Label70.TabIndex = 191
		Me.Label70.Text = "Matrícula da Instituição Consignatária"
		'
		'Label69
		'
		Me.Label69.AutoSize = true
		Me.Label69.BackColor = System.Drawing.SystemColors.Control
		Me.Label69.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
		Me.Label69.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.Label69.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label69.Location = New System.Drawing.Point(8, 91)
		Me.Label69.Name = "Label69"
		Me.Label69.Size = New System.Drawing.Size(174, 13)
		Me.Label69.TabIndex = 190
		Me.Label69.Text = "Número do Contrato do Empréstimo"
		'
		'Label64
		'
		Me.Label64.AutoSize = true
		Me.Label64.BackColor = System.Drawing.SystemColors.Control
		Me.Label64.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
		Me.Label64.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.Label64.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label64.Location = New System.Drawing.Point(8, 68)
		Me.Label64.Name = "Label64"
		Me.Label64.Size = New System.Drawing.Size(185, 13)
		Me.Label64.TabIndex = 189
		Me.Label64.Text = "Matrícula da Instituição Consignatária"
		'
		'Label65
		'
		Me.Label65.AutoSize = true
		Me.Label65.BackColor = System.Drawing.SystemColors.Control
		Me.Label65.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
		Me.Label65.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.Label65.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label65.Location = New System.Drawing.Point(8, 139)
		Me.Label65.Name = "Label65"
		Me.Label65.Size = New System.Drawing.Size(174, 13)
		Me.Label65.TabIndex = 188
		Me.Label65.Text = "Número do Contrato do Empréstimo"
		'
		'Label66
		'
		Me.Label66.AutoSize = true
		Me.Label66.BackColor = System.Drawing.SystemColors.Control
		Me.Label66.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
		Me.Label66.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.Label66.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label66.Location = New System.Drawing.Point(8, 116)
		Me.Label66.Name = "Label66"
		Me.Label66.Size = New System.Drawing.Size(185, 13)
		Me.Label66.TabIndex = 187
		Me.Label66.Text = "Matrícula da Instituição Consignatária"
		'
		'Label67
		'
		Me.Label67.AutoSize = true
		Me.Label67.BackColor = System.Drawing.SystemColors.Control
		Me.Label67.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
		Me.Label67.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.Label67.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label67.Location = New System.Drawing.Point(8, 183)
		Me.Label67.Name = "Label67"
		Me.Label67.Size = New System.Drawing.Size(174, 13)
		Me.Label67.TabIndex = 186
		Me.Label67.Text = "Número do Contrato do Empréstimo"
		'
		'Label68
		'
		Me.Label68.AutoSize = true
		Me.Label68.BackColor = System.Drawing.SystemColors.Control
		Me.Label68.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
		Me.Label68.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.Label68.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label68.Location = New System.Drawing.Point(8, 160)
		Me.Label68.Name = "Label68"
		Me.Label68.Size = New System.Drawing.Size(185, 13)
		Me.Label68.TabIndex = 185
		Me.Label68.Text = "Matrícula da Instituição Consignatária"
		'
		'txAvosNaoApurLP
		'
		Me.txAvosNaoApurLP.Appearance = VBLibrary.VB6AppearanceConstants.flat
		Me.txAvosNaoApurLP.BorderStyle = VBLibrary.VB6BorderStyleConstants.None
		Me.txAvosNaoApurLP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.txAvosNaoApurLP.ForeColor = System.Drawing.Color.Red
		Me.txAvosNaoApurLP.Location = New System.Drawing.Point(524, 444)
		Me.txAvosNaoApurLP.Name = "txAvosNaoApurLP"
		Me.txAvosNaoApurLP.Size = New System.Drawing.Size(49, 13)
		Me.txAvosNaoApurLP.TabIndex = 170
		'
		'txAvosApurLP
		'
		Me.txAvosApurLP.Appearance = VBLibrary.VB6AppearanceConstants.flat
		Me.txAvosApurLP.BorderStyle = VBLibrary.VB6BorderStyleConstants.None
		Me.txAvosApurLP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.txAvosApurLP.ForeColor = System.Drawing.Color.Red
		Me.txAvosApurLP.Location = New System.Drawing.Point(524, 425)
		Me.txAvosApurLP.Name = "txAvosApurLP"
		Me.txAvosApurLP.Size = New System.Drawing.Size(49, 13)
		Me.txAvosApurLP.TabIndex = 168
		'
		'txAdmis
		'
		Me.txAdmis.Appearance = VBLibrary.VB6AppearanceConstants.flat
		Me.txAdmis.BorderStyle = VBLibrary.VB6BorderStyleConstants.None
		Me.txAdmis.Enabled = false
		Me.txAdmis.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.txAdmis.Location = New System.Drawing.Point(168, 354)
		Me.txAdmis.Name = "txAdmis"
		Me.txAdmis.Size = New System.Drawing.Size(69, 13)
		Me.txAdmis.TabIndex = 153
		'
		'txIniAqs
		'
		Me.txIniAqs.Appearance = VBLibrary.VB6AppearanceConstants.flat
		Me.txIniAqs.BorderStyle = VBLibrary.VB6BorderStyleConstants.None
		Me.txIniAqs.Enabled = false
		Me.txIniAqs.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.txIniAqs.Location = New System.Drawing.Point(168, 372)
		Me.txIniAqs.Name = "txIniAqs"
		Me.txIniAqs.Size = New System.Drawing.Size(69, 13)
		Me.txIniAqs.TabIndex = 152
		'
		'txDiasFimCtr
		'
		Me.txDiasFimCtr.Appearance = VBLibrary.VB6AppearanceConstants.flat
		Me.txDiasFimCtr.BorderStyle = VBLibrary.VB6BorderStyleConstants.None
		Me.txDiasFimCtr.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.txDiasFimCtr.ForeColor = System.Drawing.Color.Red
		Me.txDiasFimCtr.Location = New System.Drawing.Point(188, 408)
		Me.txDiasFimCtr.Name = "txDiasFimCtr"
		Me.txDiasFimCtr.Size = New System.Drawing.Size(49, 13)
		Me.txDiasFimCtr.TabIndex = 151
		'
		'txTServico
		'
		Me.txTServico.Appearance = VBLibrary.VB6AppearanceConstants.flat
		Me.txTServico.BorderStyle = VBLibrary.VB6BorderStyleConstants.None
		Me.txTServico.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.txTServico.ForeColor = System.Drawing.Color.Red
		Me.txTServico.Location = New System.Drawing.Point(188, 390)
		Me.txTServico.Name = "txTServico"
		Me.txTServico.Size = New System.Drawing.Size(49, 13)
		Me.txTServico.TabIndex = 15
		'
		'txAvosFV
		'
		Me.txAvosFV.Appearance = VBLibrary.VB6AppearanceConstants.flat
		Me.txAvosFV.BorderStyle = VBLibrary.VB6BorderStyleConstants.None
		Me.txAvosFV.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.txAvosFV.ForeColor = System.Drawing.Color.Red
		Me.txAvosFV.Location = New System.Drawing.Point(524, 354)
		Me.txAvosFV.Name = "txAvosFV"
		Me.txAvosFV.Size = New System.Drawing.Size(49, 13)
		Me.txAvosFV.TabIndex = 14
		'
		'txAvosFP
		'
		Me.txAvosFP.Appearance = VBLibrary.VB6AppearanceConstants.flat
		Me.txAvosFP.BorderStyle = VBLibrary.VB6BorderStyleConstants.None
		Me.txAvosFP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.txAvosFP.ForeColor = System.Drawing.Color.Red
		Me.txAvosFP.Location = New System.Drawing.Point(524, 390)
		Me.txAvosFP.Name = "txAvosFP"
		Me.txAvosFP.Size = New System.Drawing.Size(49, 13)
		Me.txAvosFP.TabIndex = 13
		'
		'txAvos13
		'
		Me.txAvos13.Appearance = VBLibrary.VB6AppearanceConstants.flat
		Me.txAvos13.BorderStyle = VBLibrary.VB6BorderStyleConstants.None
		Me.txAvos13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.txAvos13.ForeColor = System.Drawing.Color.Red
		Me.txAvos13.Location = New System.Drawing.Point(188, 425)
		Me.txAvos13.Name = "txAvos13"
		Me.txAvos13.Size = New System.Drawing.Size(49, 13)
		Me.txAvos13.TabIndex = 12
		'
		'txCompetResc
		'
		Me.txCompetResc.Appearance = VBLibrary.VB6AppearanceConstants.flat
		Me.txCompetResc.BorderStyle = VBLibrary.VB6BorderStyleConstants.None
		Me.txCompetResc.Enabled = false
		Me.txCompetResc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.txCompetResc.Location = New System.Drawing.Point(168, 444)
		Me.txCompetResc.Name = "txCompetResc"
		Me.txCompetResc.Size = New System.Drawing.Size(69, 13)
		Me.txCompetResc.TabIndex = 11
		'
		'cmdIncProx
		'
		Me.cmdIncProx.BackColor = System.Drawing.SystemColors.Control
		Me.cmdIncProx.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.cmdIncProx.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdIncProx.Location = New System.Drawing.Point(500, 494)
		Me.cmdIncProx.Name = "cmdIncProx"
		Me.cmdIncProx.Size = New System.Drawing.Size(85, 22)
		Me.cmdIncProx.TabIndex = 10
		Me.cmdIncProx.Text = "&Inclui Proxima"
		Me.cmdIncProx.UseVisualStyleBackColor = false
		'
		'txFaltasFV
		'
		Me.txFaltasFV.Appearance = VBLibrary.VB6AppearanceConstants.flat
		Me.txFaltasFV.BorderStyle = VBLibrary.VB6BorderStyleConstants.None
		Me.txFaltasFV.Enabled = false
		Me.txFaltasFV.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.txFaltasFV.ForeColor = System.Drawing.Color.Black
		Me.txFaltasFV.Location = New System.Drawing.Point(524, 372)
		Me.txFaltasFV.Name = "txFaltasFV"
		Me.txFaltasFV.Size = New System.Drawing.Size(49, 13)
		Me.txFaltasFV.TabIndex = 9
		'
		'txFaltasFP
		'
		Me.txFaltasFP.Appearance = VBLibrary.VB6AppearanceConstants.flat
		Me.txFaltasFP.BorderStyle = VBLibrary.VB6BorderStyleConstants.None
		Me.txFaltasFP.Enabled = false
		Me.txFaltasFP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.txFaltasFP.ForeColor = System.Drawing.Color.Black
		Me.txFaltasFP.Location = New System.Drawing.Point(524, 408)
		Me.txFaltasFP.Name = "txFaltasFP"
		Me.txFaltasFP.Size = New System.Drawing.Size(49, 13)
		Me.txFaltasFP.TabIndex = 8
		'
		'PL1
		'
		Me.PL1.BackColor = System.Drawing.SystemColors.Control
		Me.PL1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.PL1.InvisibleAtRuntime = true
		Me.PL1.KeyPreview = true
		Me.PL1.Location = New System.Drawing.Point(24, 496)
		Me.PL1.Name = "PL1"
		Me.PL1.Size = New System.Drawing.Size(22, 22)
		Me.PL1.TabIndex = 171
		'
		'CRMATR1
		'
		Me.CRMATR1.BackColor = System.Drawing.SystemColors.Control
		Me.CRMATR1.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
		Me.CRMATR1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.CRMATR1.Location = New System.Drawing.Point(5, 8)
		Me.CRMATR1.MaximumSize = New System.Drawing.Size(694, 98)
		Me.CRMATR1.MinimumSize = New System.Drawing.Size(414, 76)
		Me.CRMATR1.Name = "CRMATR1"
		Me.CRMATR1.ScaleMode = VBLibrary.VBRUN.ScaleModeConstants.vbPixels
		Me.CRMATR1.Size = New System.Drawing.Size(582, 76)
		Me.CRMATR1.TabIndex = 154
		'
		'Label61
		'
		Me.Label61.Appearance = VBLibrary.VB6AppearanceConstants.flat
		Me.Label61.AutoSize = true
		Me.Label61.BackColor = System.Drawing.SystemColors.Window
		Me.Label61.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
		Me.Label61.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.Label61.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label61.Location = New System.Drawing.Point(317, 444)
		Me.Label61.Name = "Label61"
		Me.Label61.Size = New System.Drawing.Size(196, 13)
		Me.Label61.TabIndex = 171
		Me.Label61.Text = "Avos Não Apurados de Licença Prêmio:"
		'
		'Label60
		'
		Me.Label60.Appearance = VBLibrary.VB6AppearanceConstants.flat
		Me.Label60.AutoSize = true
		Me.Label60.BackColor = System.Drawing.SystemColors.Window
		Me.Label60.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
		Me.Label60.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.Label60.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label60.Location = New System.Drawing.Point(317, 425)
		Me.Label60.Name = "Label60"
		Me.Label60.Size = New System.Drawing.Size(173, 13)
		Me.Label60.TabIndex = 169
		Me.Label60.Text = "Avos Apurados de Licença Prêmio:"
		'
		'Label16
		'
		Me.Label16.Appearance = VBLibrary.VB6AppearanceConstants.flat
		Me.Label16.AutoSize = true
		Me.Label16.BackColor = System.Drawing.SystemColors.Window
		Me.Label16.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
		Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.Label16.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label16.Location = New System.Drawing.Point(20, 442)
		Me.Label16.Name = "Label16"
		Me.Label16.Size = New System.Drawing.Size(72, 13)
		Me.Label16.TabIndex = 165
		Me.Label16.Text = "Competência:"
		'
		'Label13
		'
		Me.Label13.Appearance = VBLibrary.VB6AppearanceConstants.flat
		Me.Label13.AutoSize = true
		Me.Label13.BackColor = System.Drawing.SystemColors.Window
		Me.Label13.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
		Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.Label13.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label13.Location = New System.Drawing.Point(20, 424)
		Me.Label13.Name = "Label13"
		Me.Label13.Size = New System.Drawing.Size(99, 13)
		Me.Label13.TabIndex = 164
		Me.Label13.Text = "Avos de 13 Salário:"
		'
		'Label12
		'
		Me.Label12.Appearance = VBLibrary.VB6AppearanceConstants.flat
		Me.Label12.AutoSize = true
		Me.Label12.BackColor = System.Drawing.SystemColors.Window
		Me.Label12.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
		Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.Label12.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label12.Location = New System.Drawing.Point(317, 390)
		Me.Label12.Name = "Label12"
		Me.Label12.Size = New System.Drawing.Size(123, 13)
		Me.Label12.TabIndex = 163
		Me.Label12.Text = "Avos de Férias Proporc.:"
		'
		'Label11
		'
		Me.Label11.Appearance = VBLibrary.VB6AppearanceConstants.flat
		Me.Label11.AutoSize = true
		Me.Label11.BackColor = System.Drawing.SystemColors.Window
		Me.Label11.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
		Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.Label11.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label11.Location = New System.Drawing.Point(317, 354)
		Me.Label11.Name = "Label11"
		Me.Label11.Size = New System.Drawing.Size(127, 13)
		Me.Label11.TabIndex = 162
		Me.Label11.Text = "Avos de Férias Vencidas:"
		'
		'Label10
		'
		Me.Label10.Appearance = VBLibrary.VB6AppearanceConstants.flat
		Me.Label10.AutoSize = true
		Me.Label10.BackColor = System.Drawing.SystemColors.Window
		Me.Label10.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
		Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.Label10.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label10.Location = New System.Drawing.Point(20, 390)
		Me.Label10.Name = "Label10"
		Me.Label10.Size = New System.Drawing.Size(136, 13)
		Me.Label10.TabIndex = 161
		Me.Label10.Text = "Tempo de Serviço (meses):"
		'
		'Label6
		'
		Me.Label6.Appearance = VBLibrary.VB6AppearanceConstants.flat
		Me.Label6.AutoSize = true
		Me.Label6.BackColor = System.Drawing.SystemColors.Window
		Me.Label6.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
		Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.Label6.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label6.Location = New System.Drawing.Point(20, 354)
		Me.Label6.Name = "Label6"
		Me.Label6.Size = New System.Drawing.Size(95, 13)
		Me.Label6.TabIndex = 160
		Me.Label6.Text = "Data de admissao:"
		'
		'Label8
		'
		Me.Label8.Appearance = VBLibrary.VB6AppearanceConstants.flat
		Me.Label8.AutoSize = true
		Me.Label8.BackColor = System.Drawing.SystemColors.Window
		Me.Label8.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
		Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.Label8.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label8.Location = New System.Drawing.Point(20, 372)
		Me.Label8.Name = "Label8"
		Me.Label8.Size = New System.Drawing.Size(105, 13)
		Me.Label8.TabIndex = 159
		Me.Label8.Text = "Inicio Per. Aquisitivo:"
		'
		'Label17
		'
		Me.Label17.Appearance = VBLibrary.VB6AppearanceConstants.flat
		Me.Label17.AutoSize = true
		Me.Label17.BackColor = System.Drawing.SystemColors.Window
		Me.Label17.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
		Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.Label17.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label17.Location = New System.Drawing.Point(20, 408)
		Me.Label17.Name = "Label17"
		Me.Label17.Size = New System.Drawing.Size(145, 13)
		Me.Label17.TabIndex = 158
		Me.Label17.Text = "Nro. de Dias até fim contrato:"
		'
		'Label28
		'
		Me.Label28.Appearance = VBLibrary.VB6AppearanceConstants.flat
		Me.Label28.AutoSize = true
		Me.Label28.BackColor = System.Drawing.SystemColors.Window
		Me.Label28.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
		Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.Label28.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label28.Location = New System.Drawing.Point(317, 372)
		Me.Label28.Name = "Label28"
		Me.Label28.Size = New System.Drawing.Size(158, 13)
		Me.Label28.TabIndex = 157
		Me.Label28.Text = "Dias Perdidos Período Vencido:"
		'
		'Label29
		'
		Me.Label29.Appearance = VBLibrary.VB6AppearanceConstants.flat
		Me.Label29.AutoSize = true
		Me.Label29.BackColor = System.Drawing.SystemColors.Window
		Me.Label29.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
		Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.Label29.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label29.Location = New System.Drawing.Point(317, 408)
		Me.Label29.Name = "Label29"
		Me.Label29.Size = New System.Drawing.Size(178, 13)
		Me.Label29.TabIndex = 156
		Me.Label29.Text = "Dias Perdidos Período Proporcional:"
		'
		'Label30
		'
		Me.Label30.BackColor = System.Drawing.SystemColors.Control
		Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.Label30.ForeColor = System.Drawing.Color.Blue
		Me.Label30.Location = New System.Drawing.Point(19, 467)
		Me.Label30.Name = "Label30"
		Me.Label30.Size = New System.Drawing.Size(533, 17)
		Me.Label30.TabIndex = 155
		Me.Label30.Text = "As faltas serão reavaliadas e deduzidas do direito por ocasião do cálculo da resci"& _ 
    "são."
		'
		'Line2
		'
		Me.Line2.Container = Me
		Me.Line2.Name = "Line2"
		Me.Line2.Name6 = "Line2"
		Me.Line2.ParentForm = Me
		Me.Line2.X1 = 780!
		Me.Line2.X2 = 780!
		Me.Line2.Y1 = 1564.545!
		Me.Line2.Y2 = 2944.545!
		'
		'Shape1
		'
		Me.Shape1.Container = Me.frDados
		Me.Shape1.Height = 2175!
		Me.Shape1.Left = 180!
		Me.Shape1.Name = "Shape1"
		Me.Shape1.Name6 = "Shape1"
		Me.Shape1.ParentForm = Me
		Me.Shape1.Top = 5160!
		Me.Shape1.Width = 8595!
		'
		'frNovoSuperv
		'
		Me.frNovoSuperv.BackColor = System.Drawing.SystemColors.Control
		Me.frNovoSuperv.Controls.Add(Me.CRMATR2)
		Me.frNovoSuperv.Controls.Add(Me.Label58)
		Me.frNovoSuperv.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.frNovoSuperv.ForeColor = System.Drawing.SystemColors.ControlText
		Me.frNovoSuperv.Location = New System.Drawing.Point(600, 99)
		Me.frNovoSuperv.Name = "frNovoSuperv"
		Me.frNovoSuperv.Size = New System.Drawing.Size(501, 150)
		Me.frNovoSuperv.TabIndex = 4
		Me.frNovoSuperv.TabStop = false
		Me.frNovoSuperv.Text = "<Novo supervisor>"
		Me.frNovoSuperv.Visible = false
		'
		'CRMATR2
		'
		Me.CRMATR2.BackColor = System.Drawing.SystemColors.Control
		Me.CRMATR2.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
		Me.CRMATR2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.CRMATR2.Location = New System.Drawing.Point(5, 56)
		Me.CRMATR2.MaximumSize = New System.Drawing.Size(694, 98)
		Me.CRMATR2.MinimumSize = New System.Drawing.Size(414, 76)
		Me.CRMATR2.Name = "CRMATR2"
		Me.CRMATR2.ScaleMode = VBLibrary.VBRUN.ScaleModeConstants.vbPixels
		Me.CRMATR2.Size = New System.Drawing.Size(486, 76)
		Me.CRMATR2.TabIndex = 5
		'
		'Label58
		'
		Me.Label58.AutoSize = true
		Me.Label58.BackColor = System.Drawing.SystemColors.Control
		Me.Label58.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.Label58.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label58.Location = New System.Drawing.Point(6, 40)
		Me.Label58.Name = "Label58"
		Me.Label58.Size = New System.Drawing.Size(133, 13)
		Me.Label58.TabIndex = 6
		Me.Label58.Text = "Selecione um colaborador:"
		'
		'Picture1
		'
		Me.Picture1.BackColor = System.Drawing.SystemColors.Window
		Me.Picture1.BorderStyle = VBLibrary.VB6BorderStyleConstants.FixedSingle
		Me.Picture1.Controls.Add(Me.Label27)
		Me.Picture1.Controls.Add(Me.Label1)
		Me.Picture1.Dock = System.Windows.Forms.DockStyle.Top
		Me.Picture1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.Picture1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Picture1.Location = New System.Drawing.Point(0, 0)
		Me.Picture1.Name = "Picture1"
		Me.Picture1.Size = New System.Drawing.Size(1112, 49)
		Me.Picture1.TabIndex = 0
		'
		'Label27
		'
		Me.Label27.AutoSize = true
		Me.Label27.BackColor = System.Drawing.SystemColors.Control
		Me.Label27.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
		Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.Label27.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label27.Location = New System.Drawing.Point(12, 8)
		Me.Label27.Name = "Label27"
		Me.Label27.Size = New System.Drawing.Size(219, 13)
		Me.Label27.TabIndex = 2
		Me.Label27.Text = "Manutenção de Seleção de Rescisão"
		'
		'Label1
		'
		Me.Label1.AutoSize = true
		Me.Label1.BackColor = System.Drawing.SystemColors.Control
		Me.Label1.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
		Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.Location = New System.Drawing.Point(36, 28)
		Me.Label1.Name = "Label1"
		Me.Label1.Size = New System.Drawing.Size(386, 13)
		Me.Label1.TabIndex = 1
		Me.Label1.Text = "Inclusão/alteração de da Seleção de Rescisão para o Colaborador selecionado."
		'
		'CRTBAR1
		'
		Me.CRTBAR1.Align = VBLibrary.VBRUN.AlignConstants.vbAlignTop
		Me.CRTBAR1.BackColor = System.Drawing.SystemColors.Control
		Me.CRTBAR1.Dock = System.Windows.Forms.DockStyle.Top
		Me.CRTBAR1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.CRTBAR1.Location = New System.Drawing.Point(0, 49)
		Me.CRTBAR1.Name = "CRTBAR1"
		Me.CRTBAR1.Size = New System.Drawing.Size(1112, 39)
		Me.CRTBAR1.TabIndex = 3
		'
		'f76SelRescisaoEditaNewDP
		'
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
		Me.AutoSize = true
		Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
		Me.BorderStyle = VBLibrary.VBRUN.FormBorderStyleConstants.vbFixedSingle
		Me.ClientSize = New System.Drawing.Size(1112, 624)
		Me.Controls.Add(Me.CRTBAR1)
		Me.Controls.Add(Me.Picture1)
		Me.Controls.Add(Me.frDados)
		Me.Controls.Add(Me.frNovoSuperv)
		Me.HelpContextID = 60204100
		Me.Icon = CType(resources.GetObject("$this.Icon"),System.Drawing.Icon)
		Me.Location = New System.Drawing.Point(56, 43)
		Me.MaxButton = false
		Me.MinButton = false
		Me.MinimizeBox = false
		Me.Name = "f76SelRescisaoEditaNewDP"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
		Me.Text = "Seleção de Rescisão"
		Me.frDados.ResumeLayout(false)
		Me.frDados.PerformLayout
		CType(Me.SSTab1,System.ComponentModel.ISupportInitialize).EndInit
		Me.SSTab1.ResumeLayout(false)
		Me.SSTab1_TabPage0.ResumeLayout(false)
		Me.SSTab1_TabPage0.PerformLayout
		Me.SSTab1_TabPage1.ResumeLayout(false)
		Me.SSTab1_TabPage1.PerformLayout
		Me.frAvPrevio.ResumeLayout(false)
		Me.frAvPrevio.PerformLayout
		Me.frRecSefip.ResumeLayout(false)
		Me.SSTab1_TabPage2.ResumeLayout(false)
		Me.SSTab1_TabPage2.PerformLayout
		Me.SSTab1_TabPage3.ResumeLayout(false)
		CType(Me.SSTab2,System.ComponentModel.ISupportInitialize).EndInit
		Me.SSTab2.ResumeLayout(false)
		Me.SSTab2_TabPage0.ResumeLayout(false)
		Me.Frame1.ResumeLayout(false)
		Me.SSTab2_TabPage1.ResumeLayout(false)
		Me.fr13Sal.ResumeLayout(false)
		Me.fr13Sal.PerformLayout
		Me.Frame3.ResumeLayout(false)
		Me.Frame2.ResumeLayout(false)
		Me.Frame4.ResumeLayout(false)
		Me.Frame4.PerformLayout
		Me.Frame6.ResumeLayout(false)
		Me.Frame5.ResumeLayout(false)
		Me.Frame7.ResumeLayout(false)
		Me.Frame7.PerformLayout
		Me.Frame8.ResumeLayout(false)
		Me.SSTab1_TabPage4.ResumeLayout(false)
		Me.SSTab1_TabPage4.PerformLayout
		Me.SSTab1_TabPage5.ResumeLayout(false)
		Me.frCancelamentoAvisoPrevio.ResumeLayout(false)
		Me.frCancelamentoAvisoPrevio.PerformLayout
		Me.frSucessao.ResumeLayout(false)
		Me.frSucessao.PerformLayout
		Me.SSTab1_TabPage6.ResumeLayout(false)
		Me.SSTab1_TabPage6.PerformLayout
		CType(Me.grCot,System.ComponentModel.ISupportInitialize).EndInit
		Me.SSTab1_TabPage7.ResumeLayout(false)
		Me.Frame9.ResumeLayout(false)
		Me.Frame9.PerformLayout
		CType(Me.PL1,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.CRMATR1,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.Line2,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.Shape1,System.ComponentModel.ISupportInitialize).EndInit
		Me.frNovoSuperv.ResumeLayout(false)
		Me.frNovoSuperv.PerformLayout
		CType(Me.CRMATR2,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.Picture1,System.ComponentModel.ISupportInitialize).EndInit
		Me.Picture1.ResumeLayout(false)
		Me.Picture1.PerformLayout
		CType(Me.CRTBAR1,System.ComponentModel.ISupportInitialize).EndInit
		Me.ResumeLayout(false)
		
	End Sub
#End Region 
End Class
