Partial Class f76SelRescisaoEditaNew
    Inherits VBLibrary.VB6Form

    'NOTA: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f76SelRescisaoEditaNew))
        Me.frDados = New VBLibrary.VB6FrameNoBorder
        Me.SSTab1 = New VBLibrary.VB6SSTab
        Me.SSTab1_TabPage0 = New System.Windows.Forms.TabPage
        Me.txCausaCAGED = New VBLibrary.VB6TextBox
        Me.Label14 = New VBLibrary.VB6Label
        Me.txCausaFGTS = New VBLibrary.VB6TextBox
        Me.Label46 = New VBLibrary.VB6Label
        Me.txCausaRAIS = New VBLibrary.VB6TextBox
        Me.lblCausaESocial = New VBLibrary.VB6Label
        Me.txCausaResc = New VBLibrary.VB6TextBox
        Me.lblTipoContrTRCT = New VBLibrary.VB6Label
        Me.txMotSaida = New VBLibrary.VB6TextBox
        Me.Label44 = New VBLibrary.VB6Label
        Me.cmdPlist_001 = New VBLibrary.VB6CommandButton
        Me.Label43 = New VBLibrary.VB6Label
        Me.cmdPlist_002 = New VBLibrary.VB6CommandButton
        Me.Label42 = New VBLibrary.VB6Label
        Me.cmdPlist_003 = New VBLibrary.VB6CommandButton
        Me.Label26 = New VBLibrary.VB6Label
        Me.cmdPlist_004 = New VBLibrary.VB6CommandButton
        Me.Label18 = New VBLibrary.VB6Label
        Me.cmdPlist_005 = New VBLibrary.VB6CommandButton
        Me.Label21 = New VBLibrary.VB6Label
        Me.txCausaHomologNet = New VBLibrary.VB6TextBox
        Me.Label15 = New VBLibrary.VB6Label
        Me.cmdPlist_006 = New VBLibrary.VB6CommandButton
        Me.Label20 = New VBLibrary.VB6Label
        Me.txTipoContrTRCT = New VBLibrary.VB6TextBox
        Me.Label19 = New VBLibrary.VB6Label
        Me.cmdPlist_007 = New VBLibrary.VB6CommandButton
        Me.Label22 = New VBLibrary.VB6Label
        Me.cmdPlist_008 = New VBLibrary.VB6CommandButton
        Me.Label23 = New VBLibrary.VB6Label
        Me.txESCausaESocial = New VBLibrary.VB6TextBox
        Me.Label24 = New VBLibrary.VB6Label
        Me.Label25 = New VBLibrary.VB6Label
        Me.SSTab1_TabPage1 = New System.Windows.Forms.TabPage
        Me.chkAvisoPrevio = New VBLibrary.VB6CheckBox
        Me.frAvPrevio = New VBLibrary.VB6Frame
        Me.txDias = New VBLibrary.VB6TextBox
        Me.chkAvisoInd = New VBLibrary.VB6CheckBox
        Me.Label9 = New VBLibrary.VB6Label
        Me.cmdVerifica = New VBLibrary.VB6CommandButton
        Me.chkRscComplem = New VBLibrary.VB6CheckBox
        Me.frRecSefip = New VBLibrary.VB6Frame
        Me.chkIdRecMesAnt = New VBLibrary.VB6CheckBox
        Me.chkIdRefDissidio = New VBLibrary.VB6CheckBox
        Me.chkReposVaga = New VBLibrary.VB6CheckBox
        Me.txCodSaque = New VBLibrary.VB6TextBox
        Me.chkAvisoIndDesc = New VBLibrary.VB6CheckBox
        Me.txDtPagto = New VBLibrary.VB6MaskEdBox
        Me.txDtResc = New VBLibrary.VB6MaskEdBox
        Me.txDtFimAvi = New VBLibrary.VB6MaskEdBox
        Me.txDtIniAvi = New VBLibrary.VB6MaskEdBox
        Me.txeDtHomologacao = New VBLibrary.VB6MaskEdBox
        Me.Label4 = New VBLibrary.VB6Label
        Me.Label3 = New VBLibrary.VB6Label
        Me.Label5 = New VBLibrary.VB6Label
        Me.Label7 = New VBLibrary.VB6Label
        Me.lblDiaSemIni = New VBLibrary.VB6Label
        Me.lblDiaSemFim = New VBLibrary.VB6Label
        Me.lblDiaSemRes = New VBLibrary.VB6Label
        Me.lblDiaSemPag = New VBLibrary.VB6Label
        Me.Label31 = New VBLibrary.VB6Label
        Me.Label32 = New VBLibrary.VB6Label
        Me.SSTab1_TabPage2 = New System.Windows.Forms.TabPage
        Me.Label33 = New VBLibrary.VB6Label
        Me.Label34 = New VBLibrary.VB6Label
        Me.Label35 = New VBLibrary.VB6Label
        Me.Label36 = New VBLibrary.VB6Label
        Me.txeCompetFinal = New VBLibrary.VB6MaskEdBox
        Me.txeCompetInicial = New VBLibrary.VB6MaskEdBox
        Me.chkPartFolEsp = New VBLibrary.VB6CheckBox
        Me.SSTab1_TabPage3 = New System.Windows.Forms.TabPage
        Me.SSTab2 = New VBLibrary.VB6SSTab
        Me.SSTab2_TabPage0 = New System.Windows.Forms.TabPage
        Me.Frame1 = New VBLibrary.VB6Frame
        Me.chkJorSemAfastCumpr = New VBLibrary.VB6CheckBox
        Me.chkJorSabCumprSemAfast = New VBLibrary.VB6CheckBox
        Me.chkComprovNovoEmpr = New VBLibrary.VB6CheckBox
        Me.chkDispCumprAvPrevio = New VBLibrary.VB6CheckBox
        Me.chkContrTempoParcial = New VBLibrary.VB6CheckBox
        Me.chkTipoTrabUrbanoRural = New VBLibrary.VB6CheckBox
        Me.chkSalMesAntPago = New VBLibrary.VB6CheckBox
        Me.SSTab2_TabPage1 = New System.Windows.Forms.TabPage
        Me.fr13Sal = New VBLibrary.VB6Frame
        Me.txMaioresMeses13 = New VBLibrary.VB6TextBox
        Me.txQtdeMeses13 = New VBLibrary.VB6TextBox
        Me.Frame3 = New VBLibrary.VB6Frame
        Me.opForApurBase13_001 = New VBLibrary.VB6OptionButton
        Me.opForApurBase13_000 = New VBLibrary.VB6OptionButton
        Me.Frame2 = New VBLibrary.VB6Frame
        Me.opForCalcMed13_001 = New VBLibrary.VB6OptionButton
        Me.opForCalcMed13_000 = New VBLibrary.VB6OptionButton
        Me.Label2 = New VBLibrary.VB6Label
        Me.Label37 = New VBLibrary.VB6Label
        Me.Frame4 = New VBLibrary.VB6Frame
        Me.Frame6 = New VBLibrary.VB6Frame
        Me.opForCalcMedFer_000 = New VBLibrary.VB6OptionButton
        Me.opForCalcMedFer_001 = New VBLibrary.VB6OptionButton
        Me.Frame5 = New VBLibrary.VB6Frame
        Me.opForApurBaseFer_000 = New VBLibrary.VB6OptionButton
        Me.opForApurBaseFer_001 = New VBLibrary.VB6OptionButton
        Me.txQtdeMesesFer = New VBLibrary.VB6TextBox
        Me.txMaioresMesesFer = New VBLibrary.VB6TextBox
        Me.Label38 = New VBLibrary.VB6Label
        Me.Label39 = New VBLibrary.VB6Label
        Me.Frame7 = New VBLibrary.VB6Frame
        Me.txMaioresMesesAvPrv = New VBLibrary.VB6TextBox
        Me.txQtdeMesesAvPrv = New VBLibrary.VB6TextBox
        Me.Frame8 = New VBLibrary.VB6Frame
        Me.opForCalcMedAvPrv_001 = New VBLibrary.VB6OptionButton
        Me.opForCalcMedAvPrv_000 = New VBLibrary.VB6OptionButton
        Me.Label40 = New VBLibrary.VB6Label
        Me.Label41 = New VBLibrary.VB6Label
        Me.SSTab1_TabPage4 = New System.Windows.Forms.TabPage
        Me.cbESCumprParcialAvPrevio = New VBLibrary.VB6ComboBox
        Me.Label60 = New VBLibrary.VB6Label
        Me.txESTpAvisoPrevioObs = New VBLibrary.VB6TextBox
        Me.cbESTpAvisoPrevio = New VBLibrary.VB6ComboBox
        Me.txESNrProcTrabalhista = New VBLibrary.VB6TextBox
        Me.txESNrAtestadoObito = New VBLibrary.VB6TextBox
        Me.cbESDiretorNaoEmpregado = New VBLibrary.VB6ComboBox
        Me.txeESDtRecebAviso = New VBLibrary.VB6MaskEdBox
        Me.txeESDtFimQuarentena = New VBLibrary.VB6MaskEdBox
        Me.Label59 = New VBLibrary.VB6Label
        Me.Label45 = New VBLibrary.VB6Label
        Me.Label47 = New VBLibrary.VB6Label
        Me.Label48 = New VBLibrary.VB6Label
        Me.Label55 = New VBLibrary.VB6Label
        Me.Label56 = New VBLibrary.VB6Label
        Me.Label57 = New VBLibrary.VB6Label
        Me.SSTab1_TabPage5 = New System.Windows.Forms.TabPage
        Me.frSucessao = New VBLibrary.VB6Frame
        Me.Label69 = New VBLibrary.VB6Label
        Me.txeESNrInscricaoCNPJSucessao = New VBLibrary.VB6MaskEdBox
        Me.Label53 = New VBLibrary.VB6Label
        Me.frCancelamentoAvisoPrevio = New VBLibrary.VB6Frame
        Me.cbESMotivoCancelamento = New VBLibrary.VB6ComboBox
        Me.txESMotivoCancelamentoObs = New VBLibrary.VB6TextBox
        Me.txeESDtCancelAvisoPrevio = New VBLibrary.VB6MaskEdBox
        Me.Label49 = New VBLibrary.VB6Label
        Me.Label50 = New VBLibrary.VB6Label
        Me.Label51 = New VBLibrary.VB6Label
        Me.SSTab1_TabPage6 = New System.Windows.Forms.TabPage
        Me.Frame9 = New VBLibrary.VB6Frame
        Me.txConsInsConsig3 = New VBLibrary.VB6TextBox
        Me.txConsNrContr3 = New VBLibrary.VB6TextBox
        Me.txConsInsConsig2 = New VBLibrary.VB6TextBox
        Me.txConsNrContr2 = New VBLibrary.VB6TextBox
        Me.txConsInsConsig1 = New VBLibrary.VB6TextBox
        Me.txConsNrContr1 = New VBLibrary.VB6TextBox
        Me.txConsInsConsig = New VBLibrary.VB6TextBox
        Me.txConsNrContr = New VBLibrary.VB6TextBox
        Me.Label68 = New VBLibrary.VB6Label
        Me.Label67 = New VBLibrary.VB6Label
        Me.Label66 = New VBLibrary.VB6Label
        Me.Label65 = New VBLibrary.VB6Label
        Me.Label64 = New VBLibrary.VB6Label
        Me.Label63 = New VBLibrary.VB6Label
        Me.Label61 = New VBLibrary.VB6Label
        Me.Label62 = New VBLibrary.VB6Label
        Me.txAdmis = New VBLibrary.VB6TextBox
        Me.txIniAqs = New VBLibrary.VB6TextBox
        Me.txDiasFimCtr = New VBLibrary.VB6TextBox
        Me.txTServico = New VBLibrary.VB6TextBox
        Me.txAvosFV = New VBLibrary.VB6TextBox
        Me.txAvosFP = New VBLibrary.VB6TextBox
        Me.txAvos13 = New VBLibrary.VB6TextBox
        Me.txCompetResc = New VBLibrary.VB6TextBox
        Me.cmdIncProx = New VBLibrary.VB6CommandButton
        Me.txFaltasFV = New VBLibrary.VB6TextBox
        Me.txFaltasFP = New VBLibrary.VB6TextBox
        Me.PL1 = New CRPLst80.PL
        Me.CRMATR1 = New CRSelMat80.CRMATR
        Me.Label16 = New VBLibrary.VB6Label
        Me.Label13 = New VBLibrary.VB6Label
        Me.Label12 = New VBLibrary.VB6Label
        Me.Label11 = New VBLibrary.VB6Label
        Me.Label10 = New VBLibrary.VB6Label
        Me.Label6 = New VBLibrary.VB6Label
        Me.Label8 = New VBLibrary.VB6Label
        Me.Label17 = New VBLibrary.VB6Label
        Me.Label28 = New VBLibrary.VB6Label
        Me.Label29 = New VBLibrary.VB6Label
        Me.Label30 = New VBLibrary.VB6Label
        Me.frNovoSuperv = New VBLibrary.VB6Frame
        Me.CRMATR2 = New CRSelMat80.CRMATR
        Me.Label58 = New VBLibrary.VB6Label
        Me.Picture1 = New VBLibrary.VB6PictureBox
        Me.Label27 = New VBLibrary.VB6Label
        Me.Label1 = New VBLibrary.VB6Label
        Me.CRTBAR1 = New CRToolBar80.CRTBAR
        Me.frDados.SuspendLayout()
        CType(Me.SSTab1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SSTab1.SuspendLayout()
        Me.SSTab1_TabPage0.SuspendLayout()
        Me.SSTab1_TabPage1.SuspendLayout()
        Me.frAvPrevio.SuspendLayout()
        Me.frRecSefip.SuspendLayout()
        Me.SSTab1_TabPage2.SuspendLayout()
        Me.SSTab1_TabPage3.SuspendLayout()
        CType(Me.SSTab2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SSTab2.SuspendLayout()
        Me.SSTab2_TabPage0.SuspendLayout()
        Me.Frame1.SuspendLayout()
        Me.SSTab2_TabPage1.SuspendLayout()
        Me.fr13Sal.SuspendLayout()
        Me.Frame3.SuspendLayout()
        Me.Frame2.SuspendLayout()
        Me.Frame4.SuspendLayout()
        Me.Frame6.SuspendLayout()
        Me.Frame5.SuspendLayout()
        Me.Frame7.SuspendLayout()
        Me.Frame8.SuspendLayout()
        Me.SSTab1_TabPage4.SuspendLayout()
        Me.SSTab1_TabPage5.SuspendLayout()
        Me.frSucessao.SuspendLayout()
        Me.frCancelamentoAvisoPrevio.SuspendLayout()
        Me.SSTab1_TabPage6.SuspendLayout()
        Me.Frame9.SuspendLayout()
        CType(Me.PL1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CRMATR1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frNovoSuperv.SuspendLayout()
        CType(Me.CRMATR2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Picture1.SuspendLayout()
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'frDados
        '
        Me.frDados.BackColor = System.Drawing.SystemColors.Control
        Me.frDados.Controls.Add(Me.SSTab1)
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
        Me.frDados.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frDados.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frDados.Location = New System.Drawing.Point(0, 88)
        Me.frDados.Name = "frDados"
        Me.frDados.Size = New System.Drawing.Size(513, 497)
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
        Me.SSTab1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab1.ItemSize = New System.Drawing.Size(62, 20)
        Me.SSTab1.Location = New System.Drawing.Point(12, 90)
        Me.SSTab1.Multiline = True
        Me.SSTab1.Name = "SSTab1"
        Me.SSTab1.SelectedIndex = 0
        Me.SSTab1.ShowToolTips = True
        Me.SSTab1.Size = New System.Drawing.Size(493, 258)
        Me.SSTab1.SizeMode = System.Windows.Forms.TabSizeMode.FillToRight
        Me.SSTab1.Tab = CType(0, Short)
        Me.SSTab1.TabCaptionAlignment = System.Drawing.StringAlignment.Center
        Me.SSTab1.TabIndex = 17
        Me.SSTab1.TabMaxWidth = 0
        '
        'SSTab1_TabPage0
        '
        Me.SSTab1_TabPage0.BackColor = System.Drawing.SystemColors.Control
        Me.SSTab1_TabPage0.Controls.Add(Me.txCausaCAGED)
        Me.SSTab1_TabPage0.Controls.Add(Me.Label14)
        Me.SSTab1_TabPage0.Controls.Add(Me.txCausaFGTS)
        Me.SSTab1_TabPage0.Controls.Add(Me.Label46)
        Me.SSTab1_TabPage0.Controls.Add(Me.txCausaRAIS)
        Me.SSTab1_TabPage0.Controls.Add(Me.lblCausaESocial)
        Me.SSTab1_TabPage0.Controls.Add(Me.txCausaResc)
        Me.SSTab1_TabPage0.Controls.Add(Me.lblTipoContrTRCT)
        Me.SSTab1_TabPage0.Controls.Add(Me.txMotSaida)
        Me.SSTab1_TabPage0.Controls.Add(Me.Label44)
        Me.SSTab1_TabPage0.Controls.Add(Me.cmdPlist_001)
        Me.SSTab1_TabPage0.Controls.Add(Me.Label43)
        Me.SSTab1_TabPage0.Controls.Add(Me.cmdPlist_002)
        Me.SSTab1_TabPage0.Controls.Add(Me.Label42)
        Me.SSTab1_TabPage0.Controls.Add(Me.cmdPlist_003)
        Me.SSTab1_TabPage0.Controls.Add(Me.Label26)
        Me.SSTab1_TabPage0.Controls.Add(Me.cmdPlist_004)
        Me.SSTab1_TabPage0.Controls.Add(Me.Label18)
        Me.SSTab1_TabPage0.Controls.Add(Me.cmdPlist_005)
        Me.SSTab1_TabPage0.Controls.Add(Me.Label21)
        Me.SSTab1_TabPage0.Controls.Add(Me.txCausaHomologNet)
        Me.SSTab1_TabPage0.Controls.Add(Me.Label15)
        Me.SSTab1_TabPage0.Controls.Add(Me.cmdPlist_006)
        Me.SSTab1_TabPage0.Controls.Add(Me.Label20)
        Me.SSTab1_TabPage0.Controls.Add(Me.txTipoContrTRCT)
        Me.SSTab1_TabPage0.Controls.Add(Me.Label19)
        Me.SSTab1_TabPage0.Controls.Add(Me.cmdPlist_007)
        Me.SSTab1_TabPage0.Controls.Add(Me.Label22)
        Me.SSTab1_TabPage0.Controls.Add(Me.cmdPlist_008)
        Me.SSTab1_TabPage0.Controls.Add(Me.Label23)
        Me.SSTab1_TabPage0.Controls.Add(Me.txESCausaESocial)
        Me.SSTab1_TabPage0.Controls.Add(Me.Label24)
        Me.SSTab1_TabPage0.Controls.Add(Me.Label25)
        Me.SSTab1_TabPage0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab1_TabPage0.Location = New System.Drawing.Point(4, 24)
        Me.SSTab1_TabPage0.Name = "SSTab1_TabPage0"
        Me.SSTab1_TabPage0.Size = New System.Drawing.Size(485, 230)
        Me.SSTab1_TabPage0.TabIndex = 0
        Me.SSTab1_TabPage0.Text = "Causas"
        '
        'txCausaCAGED
        '
        Me.txCausaCAGED.Enabled = False
        Me.txCausaCAGED.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txCausaCAGED.Location = New System.Drawing.Point(121, 142)
        Me.txCausaCAGED.Name = "txCausaCAGED"
        Me.txCausaCAGED.Size = New System.Drawing.Size(33, 20)
        Me.txCausaCAGED.TabIndex = 166
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.SystemColors.Control
        Me.Label14.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Location = New System.Drawing.Point(19, 13)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(99, 13)
        Me.Label14.TabIndex = 176
        Me.Label14.Text = "Causa da Rescisão"
        '
        'txCausaFGTS
        '
        Me.txCausaFGTS.Enabled = False
        Me.txCausaFGTS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txCausaFGTS.Location = New System.Drawing.Point(121, 94)
        Me.txCausaFGTS.Name = "txCausaFGTS"
        Me.txCausaFGTS.Size = New System.Drawing.Size(33, 20)
        Me.txCausaFGTS.TabIndex = 165
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.BackColor = System.Drawing.SystemColors.Control
        Me.Label46.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label46.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label46.Location = New System.Drawing.Point(76, 194)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(42, 13)
        Me.Label46.TabIndex = 167
        Me.Label46.Text = "eSocial"
        '
        'txCausaRAIS
        '
        Me.txCausaRAIS.Enabled = False
        Me.txCausaRAIS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txCausaRAIS.Location = New System.Drawing.Point(121, 118)
        Me.txCausaRAIS.Name = "txCausaRAIS"
        Me.txCausaRAIS.Size = New System.Drawing.Size(33, 20)
        Me.txCausaRAIS.TabIndex = 164
        '
        'lblCausaESocial
        '
        Me.lblCausaESocial.BackColor = System.Drawing.SystemColors.Control
        Me.lblCausaESocial.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.lblCausaESocial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCausaESocial.ForeColor = System.Drawing.Color.Blue
        Me.lblCausaESocial.Location = New System.Drawing.Point(182, 193)
        Me.lblCausaESocial.Name = "lblCausaESocial"
        Me.lblCausaESocial.Size = New System.Drawing.Size(298, 13)
        Me.lblCausaESocial.TabIndex = 168
        Me.lblCausaESocial.Text = "aaaaa"
        '
        'txCausaResc
        '
        Me.txCausaResc.Enabled = False
        Me.txCausaResc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txCausaResc.Location = New System.Drawing.Point(121, 10)
        Me.txCausaResc.Name = "txCausaResc"
        Me.txCausaResc.Size = New System.Drawing.Size(33, 20)
        Me.txCausaResc.TabIndex = 163
        '
        'lblTipoContrTRCT
        '
        Me.lblTipoContrTRCT.BackColor = System.Drawing.SystemColors.Control
        Me.lblTipoContrTRCT.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.lblTipoContrTRCT.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTipoContrTRCT.ForeColor = System.Drawing.Color.Blue
        Me.lblTipoContrTRCT.Location = New System.Drawing.Point(182, 61)
        Me.lblTipoContrTRCT.Name = "lblTipoContrTRCT"
        Me.lblTipoContrTRCT.Size = New System.Drawing.Size(298, 13)
        Me.lblTipoContrTRCT.TabIndex = 169
        Me.lblTipoContrTRCT.Text = "aaaaa"
        '
        'txMotSaida
        '
        Me.txMotSaida.Enabled = False
        Me.txMotSaida.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txMotSaida.Location = New System.Drawing.Point(121, 34)
        Me.txMotSaida.Name = "txMotSaida"
        Me.txMotSaida.Size = New System.Drawing.Size(33, 20)
        Me.txMotSaida.TabIndex = 162
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.BackColor = System.Drawing.SystemColors.Control
        Me.Label44.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label44.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label44.Location = New System.Drawing.Point(15, 61)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(103, 13)
        Me.Label44.TabIndex = 170
        Me.Label44.Text = "Tipo Contrato TRCT"
        '
        'cmdPlist_001
        '
        Me.cmdPlist_001.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPlist_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPlist_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPlist_001.Location = New System.Drawing.Point(157, 9)
        Me.cmdPlist_001.Name = "cmdPlist_001"
        Me.cmdPlist_001.Picture = CType(resources.GetObject("cmdPlist_001.Picture"), System.Drawing.Image)
        Me.cmdPlist_001.Size = New System.Drawing.Size(24, 22)
        Me.cmdPlist_001.TabIndex = 161
        Me.cmdPlist_001.Text = "..."
        Me.cmdPlist_001.UseVisualStyleBackColor = False
        '
        'Label43
        '
        Me.Label43.BackColor = System.Drawing.SystemColors.Control
        Me.Label43.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label43.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.ForeColor = System.Drawing.Color.Blue
        Me.Label43.Location = New System.Drawing.Point(182, 169)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(298, 13)
        Me.Label43.TabIndex = 171
        Me.Label43.Text = "aaaaa"
        '
        'cmdPlist_002
        '
        Me.cmdPlist_002.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPlist_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPlist_002.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPlist_002.Location = New System.Drawing.Point(157, 33)
        Me.cmdPlist_002.Name = "cmdPlist_002"
        Me.cmdPlist_002.Picture = CType(resources.GetObject("cmdPlist_002.Picture"), System.Drawing.Image)
        Me.cmdPlist_002.Size = New System.Drawing.Size(24, 22)
        Me.cmdPlist_002.TabIndex = 160
        Me.cmdPlist_002.Text = "..."
        Me.cmdPlist_002.UseVisualStyleBackColor = False
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.BackColor = System.Drawing.SystemColors.Control
        Me.Label42.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label42.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label42.Location = New System.Drawing.Point(52, 169)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(66, 13)
        Me.Label42.TabIndex = 172
        Me.Label42.Text = "HomologNet"
        '
        'cmdPlist_003
        '
        Me.cmdPlist_003.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPlist_003.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPlist_003.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPlist_003.Location = New System.Drawing.Point(157, 93)
        Me.cmdPlist_003.Name = "cmdPlist_003"
        Me.cmdPlist_003.Picture = CType(resources.GetObject("cmdPlist_003.Picture"), System.Drawing.Image)
        Me.cmdPlist_003.Size = New System.Drawing.Size(24, 22)
        Me.cmdPlist_003.TabIndex = 159
        Me.cmdPlist_003.Text = "..."
        Me.cmdPlist_003.UseVisualStyleBackColor = False
        '
        'Label26
        '
        Me.Label26.BackColor = System.Drawing.SystemColors.Control
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label26.Location = New System.Drawing.Point(5, 80)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(69, 13)
        Me.Label26.TabIndex = 173
        Me.Label26.Text = "Causas para:"
        '
        'cmdPlist_004
        '
        Me.cmdPlist_004.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPlist_004.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPlist_004.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPlist_004.Location = New System.Drawing.Point(157, 117)
        Me.cmdPlist_004.Name = "cmdPlist_004"
        Me.cmdPlist_004.Picture = CType(resources.GetObject("cmdPlist_004.Picture"), System.Drawing.Image)
        Me.cmdPlist_004.Size = New System.Drawing.Size(24, 22)
        Me.cmdPlist_004.TabIndex = 158
        Me.cmdPlist_004.Text = "..."
        Me.cmdPlist_004.UseVisualStyleBackColor = False
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.SystemColors.Control
        Me.Label18.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label18.Location = New System.Drawing.Point(32, 37)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(86, 13)
        Me.Label18.TabIndex = 174
        Me.Label18.Text = "Motivo da Saída"
        '
        'cmdPlist_005
        '
        Me.cmdPlist_005.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPlist_005.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPlist_005.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPlist_005.Location = New System.Drawing.Point(157, 141)
        Me.cmdPlist_005.Name = "cmdPlist_005"
        Me.cmdPlist_005.Picture = CType(resources.GetObject("cmdPlist_005.Picture"), System.Drawing.Image)
        Me.cmdPlist_005.Size = New System.Drawing.Size(24, 22)
        Me.cmdPlist_005.TabIndex = 157
        Me.cmdPlist_005.Text = "..."
        Me.cmdPlist_005.UseVisualStyleBackColor = False
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.SystemColors.Control
        Me.Label21.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.Blue
        Me.Label21.Location = New System.Drawing.Point(182, 37)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(298, 13)
        Me.Label21.TabIndex = 175
        Me.Label21.Text = "aaaaa"
        '
        'txCausaHomologNet
        '
        Me.txCausaHomologNet.Enabled = False
        Me.txCausaHomologNet.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txCausaHomologNet.Location = New System.Drawing.Point(121, 166)
        Me.txCausaHomologNet.Name = "txCausaHomologNet"
        Me.txCausaHomologNet.Size = New System.Drawing.Size(33, 20)
        Me.txCausaHomologNet.TabIndex = 156
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.SystemColors.Control
        Me.Label15.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Blue
        Me.Label15.Location = New System.Drawing.Point(182, 13)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(298, 13)
        Me.Label15.TabIndex = 177
        Me.Label15.Text = "aaaaa"
        '
        'cmdPlist_006
        '
        Me.cmdPlist_006.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPlist_006.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPlist_006.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPlist_006.Location = New System.Drawing.Point(157, 165)
        Me.cmdPlist_006.Name = "cmdPlist_006"
        Me.cmdPlist_006.Picture = CType(resources.GetObject("cmdPlist_006.Picture"), System.Drawing.Image)
        Me.cmdPlist_006.Size = New System.Drawing.Size(24, 22)
        Me.cmdPlist_006.TabIndex = 155
        Me.cmdPlist_006.Text = "..."
        Me.cmdPlist_006.UseVisualStyleBackColor = False
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.SystemColors.Control
        Me.Label20.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label20.Location = New System.Drawing.Point(83, 97)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(35, 13)
        Me.Label20.TabIndex = 178
        Me.Label20.Text = "FGTS"
        '
        'txTipoContrTRCT
        '
        Me.txTipoContrTRCT.Enabled = False
        Me.txTipoContrTRCT.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txTipoContrTRCT.Location = New System.Drawing.Point(121, 58)
        Me.txTipoContrTRCT.Name = "txTipoContrTRCT"
        Me.txTipoContrTRCT.Size = New System.Drawing.Size(33, 20)
        Me.txTipoContrTRCT.TabIndex = 154
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.SystemColors.Control
        Me.Label19.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label19.Location = New System.Drawing.Point(86, 121)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(32, 13)
        Me.Label19.TabIndex = 179
        Me.Label19.Text = "RAIS"
        '
        'cmdPlist_007
        '
        Me.cmdPlist_007.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPlist_007.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPlist_007.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPlist_007.Location = New System.Drawing.Point(157, 57)
        Me.cmdPlist_007.Name = "cmdPlist_007"
        Me.cmdPlist_007.Picture = CType(resources.GetObject("cmdPlist_007.Picture"), System.Drawing.Image)
        Me.cmdPlist_007.Size = New System.Drawing.Size(24, 22)
        Me.cmdPlist_007.TabIndex = 153
        Me.cmdPlist_007.Text = "..."
        Me.cmdPlist_007.UseVisualStyleBackColor = False
        '
        'Label22
        '
        Me.Label22.BackColor = System.Drawing.SystemColors.Control
        Me.Label22.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.Blue
        Me.Label22.Location = New System.Drawing.Point(182, 97)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(298, 13)
        Me.Label22.TabIndex = 180
        Me.Label22.Text = "aaaaa"
        '
        'cmdPlist_008
        '
        Me.cmdPlist_008.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPlist_008.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPlist_008.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPlist_008.Location = New System.Drawing.Point(157, 189)
        Me.cmdPlist_008.Name = "cmdPlist_008"
        Me.cmdPlist_008.Picture = CType(resources.GetObject("cmdPlist_008.Picture"), System.Drawing.Image)
        Me.cmdPlist_008.Size = New System.Drawing.Size(24, 22)
        Me.cmdPlist_008.TabIndex = 152
        Me.cmdPlist_008.Text = "..."
        Me.cmdPlist_008.UseVisualStyleBackColor = False
        '
        'Label23
        '
        Me.Label23.BackColor = System.Drawing.SystemColors.Control
        Me.Label23.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.Blue
        Me.Label23.Location = New System.Drawing.Point(182, 121)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(298, 13)
        Me.Label23.TabIndex = 181
        Me.Label23.Text = "aaaaa"
        '
        'txESCausaESocial
        '
        Me.txESCausaESocial.Enabled = False
        Me.txESCausaESocial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txESCausaESocial.Location = New System.Drawing.Point(121, 190)
        Me.txESCausaESocial.Name = "txESCausaESocial"
        Me.txESCausaESocial.Size = New System.Drawing.Size(33, 20)
        Me.txESCausaESocial.TabIndex = 151
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.BackColor = System.Drawing.SystemColors.Control
        Me.Label24.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label24.Location = New System.Drawing.Point(74, 145)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(44, 13)
        Me.Label24.TabIndex = 182
        Me.Label24.Text = "CAGED"
        '
        'Label25
        '
        Me.Label25.BackColor = System.Drawing.SystemColors.Control
        Me.Label25.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.Blue
        Me.Label25.Location = New System.Drawing.Point(182, 145)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(298, 13)
        Me.Label25.TabIndex = 183
        Me.Label25.Text = "aaaaa"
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
        Me.SSTab1_TabPage1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab1_TabPage1.Location = New System.Drawing.Point(4, 24)
        Me.SSTab1_TabPage1.Name = "SSTab1_TabPage1"
        Me.SSTab1_TabPage1.Size = New System.Drawing.Size(485, 230)
        Me.SSTab1_TabPage1.TabIndex = 1
        Me.SSTab1_TabPage1.Text = "Dados Rescisão"
        '
        'chkAvisoPrevio
        '
        Me.chkAvisoPrevio.BackColor = System.Drawing.SystemColors.Control
        Me.chkAvisoPrevio.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAvisoPrevio.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkAvisoPrevio.Location = New System.Drawing.Point(10, 8)
        Me.chkAvisoPrevio.Name = "chkAvisoPrevio"
        Me.chkAvisoPrevio.Size = New System.Drawing.Size(170, 17)
        Me.chkAvisoPrevio.TabIndex = 173
        Me.chkAvisoPrevio.Text = "Rescisão com Aviso Prévio"
        Me.chkAvisoPrevio.UseVisualStyleBackColor = False
        '
        'frAvPrevio
        '
        Me.frAvPrevio.BackColor = System.Drawing.SystemColors.Control
        Me.frAvPrevio.Controls.Add(Me.txDias)
        Me.frAvPrevio.Controls.Add(Me.chkAvisoInd)
        Me.frAvPrevio.Controls.Add(Me.Label9)
        Me.frAvPrevio.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frAvPrevio.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frAvPrevio.Location = New System.Drawing.Point(6, 28)
        Me.frAvPrevio.Name = "frAvPrevio"
        Me.frAvPrevio.Size = New System.Drawing.Size(187, 55)
        Me.frAvPrevio.TabIndex = 172
        Me.frAvPrevio.TabStop = False
        Me.frAvPrevio.Text = "Dados do Aviso Prévio"
        '
        'txDias
        '
        Me.txDias.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txDias.Location = New System.Drawing.Point(92, 15)
        Me.txDias.Name = "txDias"
        Me.txDias.Size = New System.Drawing.Size(33, 20)
        Me.txDias.TabIndex = 60
        '
        'chkAvisoInd
        '
        Me.chkAvisoInd.BackColor = System.Drawing.SystemColors.Control
        Me.chkAvisoInd.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAvisoInd.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkAvisoInd.Location = New System.Drawing.Point(16, 36)
        Me.chkAvisoInd.Name = "chkAvisoInd"
        Me.chkAvisoInd.Size = New System.Drawing.Size(106, 15)
        Me.chkAvisoInd.TabIndex = 59
        Me.chkAvisoInd.Text = " Indenizado"
        Me.chkAvisoInd.UseVisualStyleBackColor = False
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.SystemColors.Control
        Me.Label9.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(16, 18)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(72, 13)
        Me.Label9.TabIndex = 61
        Me.Label9.Text = "Dias de Aviso"
        '
        'cmdVerifica
        '
        Me.cmdVerifica.BackColor = System.Drawing.SystemColors.Control
        Me.cmdVerifica.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdVerifica.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdVerifica.Location = New System.Drawing.Point(279, 124)
        Me.cmdVerifica.Name = "cmdVerifica"
        Me.cmdVerifica.Size = New System.Drawing.Size(78, 21)
        Me.cmdVerifica.TabIndex = 168
        Me.cmdVerifica.Text = "&Verifica"
        Me.cmdVerifica.UseVisualStyleBackColor = False
        '
        'chkRscComplem
        '
        Me.chkRscComplem.BackColor = System.Drawing.SystemColors.Control
        Me.chkRscComplem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkRscComplem.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkRscComplem.Location = New System.Drawing.Point(6, 192)
        Me.chkRscComplem.Name = "chkRscComplem"
        Me.chkRscComplem.Size = New System.Drawing.Size(145, 16)
        Me.chkRscComplem.TabIndex = 167
        Me.chkRscComplem.Text = "Rescisão Complementar"
        Me.chkRscComplem.UseVisualStyleBackColor = False
        '
        'frRecSefip
        '
        Me.frRecSefip.BackColor = System.Drawing.SystemColors.Control
        Me.frRecSefip.Controls.Add(Me.chkIdRecMesAnt)
        Me.frRecSefip.Controls.Add(Me.chkIdRefDissidio)
        Me.frRecSefip.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frRecSefip.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frRecSefip.Location = New System.Drawing.Point(6, 92)
        Me.frRecSefip.Name = "frRecSefip"
        Me.frRecSefip.Size = New System.Drawing.Size(187, 57)
        Me.frRecSefip.TabIndex = 166
        Me.frRecSefip.TabStop = False
        Me.frRecSefip.Text = "Recolhimento SEFIP"
        '
        'chkIdRecMesAnt
        '
        Me.chkIdRecMesAnt.BackColor = System.Drawing.SystemColors.Control
        Me.chkIdRecMesAnt.Enabled = False
        Me.chkIdRecMesAnt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkIdRecMesAnt.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkIdRecMesAnt.Location = New System.Drawing.Point(8, 36)
        Me.chkIdRecMesAnt.Name = "chkIdRecMesAnt"
        Me.chkIdRecMesAnt.Size = New System.Drawing.Size(176, 17)
        Me.chkIdRecMesAnt.TabIndex = 47
        Me.chkIdRecMesAnt.Text = "Rec. FGTS mês ant. via GRFC"
        Me.chkIdRecMesAnt.UseVisualStyleBackColor = False
        '
        'chkIdRefDissidio
        '
        Me.chkIdRefDissidio.BackColor = System.Drawing.SystemColors.Control
        Me.chkIdRefDissidio.Enabled = False
        Me.chkIdRefDissidio.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkIdRefDissidio.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkIdRefDissidio.Location = New System.Drawing.Point(8, 16)
        Me.chkIdRefDissidio.Name = "chkIdRefDissidio"
        Me.chkIdRefDissidio.Size = New System.Drawing.Size(171, 16)
        Me.chkIdRefDissidio.TabIndex = 46
        Me.chkIdRefDissidio.Text = "Remuneração ref. a dissídio"
        Me.chkIdRefDissidio.UseVisualStyleBackColor = False
        '
        'chkReposVaga
        '
        Me.chkReposVaga.BackColor = System.Drawing.SystemColors.Control
        Me.chkReposVaga.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkReposVaga.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkReposVaga.Location = New System.Drawing.Point(202, 170)
        Me.chkReposVaga.Name = "chkReposVaga"
        Me.chkReposVaga.Size = New System.Drawing.Size(131, 17)
        Me.chkReposVaga.TabIndex = 165
        Me.chkReposVaga.Text = "Reposição da Vaga"
        Me.ToolTip1.SetToolTip(Me.chkReposVaga, "Assinalar caso a vaga seja reposta.")
        Me.chkReposVaga.UseVisualStyleBackColor = False
        '
        'txCodSaque
        '
        Me.txCodSaque.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txCodSaque.Location = New System.Drawing.Point(446, 168)
        Me.txCodSaque.MaxLength = 3
        Me.txCodSaque.Name = "txCodSaque"
        Me.txCodSaque.Size = New System.Drawing.Size(33, 20)
        Me.txCodSaque.TabIndex = 164
        '
        'chkAvisoIndDesc
        '
        Me.chkAvisoIndDesc.BackColor = System.Drawing.SystemColors.Control
        Me.chkAvisoIndDesc.Enabled = False
        Me.chkAvisoIndDesc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAvisoIndDesc.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkAvisoIndDesc.Location = New System.Drawing.Point(6, 169)
        Me.chkAvisoIndDesc.Name = "chkAvisoIndDesc"
        Me.chkAvisoIndDesc.Size = New System.Drawing.Size(193, 16)
        Me.chkAvisoIndDesc.TabIndex = 163
        Me.chkAvisoIndDesc.Text = "Descontado Aviso do Colaborador"
        Me.ToolTip1.SetToolTip(Me.chkAvisoIndDesc, "Indicação de desconto do Aviso Prévio para as causas de rescisão ""03 e ""04"", ali" & _
                "menta o registrador RI0110.")
        Me.chkAvisoIndDesc.UseVisualStyleBackColor = False
        '
        'txDtPagto
        '
        Me.txDtPagto.ClipMode = VBLibrary.MSMask.ClipModeConstants.mkExcludeLiterals
        Me.txDtPagto.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txDtPagto.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txDtPagto.HidePromptOnLeave = True
        Me.txDtPagto.Location = New System.Drawing.Point(275, 96)
        Me.txDtPagto.Mask = "##/##/####"
        Me.txDtPagto.Name = "txDtPagto"
        Me.txDtPagto.ResetOnPrompt = False
        Me.txDtPagto.ResetOnSpace = False
        Me.txDtPagto.Size = New System.Drawing.Size(81, 20)
        Me.txDtPagto.TabIndex = 169
        Me.txDtPagto.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'txDtResc
        '
        Me.txDtResc.ClipMode = VBLibrary.MSMask.ClipModeConstants.mkExcludeLiterals
        Me.txDtResc.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txDtResc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txDtResc.HidePromptOnLeave = True
        Me.txDtResc.Location = New System.Drawing.Point(275, 68)
        Me.txDtResc.Mask = "##/##/####"
        Me.txDtResc.Name = "txDtResc"
        Me.txDtResc.ResetOnPrompt = False
        Me.txDtResc.ResetOnSpace = False
        Me.txDtResc.Size = New System.Drawing.Size(81, 20)
        Me.txDtResc.TabIndex = 170
        Me.txDtResc.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'txDtFimAvi
        '
        Me.txDtFimAvi.ClipMode = VBLibrary.MSMask.ClipModeConstants.mkExcludeLiterals
        Me.txDtFimAvi.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txDtFimAvi.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txDtFimAvi.HidePromptOnLeave = True
        Me.txDtFimAvi.Location = New System.Drawing.Point(275, 40)
        Me.txDtFimAvi.Mask = "##/##/####"
        Me.txDtFimAvi.Name = "txDtFimAvi"
        Me.txDtFimAvi.ResetOnPrompt = False
        Me.txDtFimAvi.ResetOnSpace = False
        Me.txDtFimAvi.Size = New System.Drawing.Size(81, 20)
        Me.txDtFimAvi.TabIndex = 171
        Me.txDtFimAvi.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'txDtIniAvi
        '
        Me.txDtIniAvi.ClipMode = VBLibrary.MSMask.ClipModeConstants.mkExcludeLiterals
        Me.txDtIniAvi.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txDtIniAvi.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txDtIniAvi.HidePromptOnLeave = True
        Me.txDtIniAvi.Location = New System.Drawing.Point(275, 12)
        Me.txDtIniAvi.Mask = "##/##/####"
        Me.txDtIniAvi.Name = "txDtIniAvi"
        Me.txDtIniAvi.ResetOnPrompt = False
        Me.txDtIniAvi.ResetOnSpace = False
        Me.txDtIniAvi.Size = New System.Drawing.Size(81, 20)
        Me.txDtIniAvi.TabIndex = 174
        Me.txDtIniAvi.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'txeDtHomologacao
        '
        Me.txeDtHomologacao.ClipMode = VBLibrary.MSMask.ClipModeConstants.mkExcludeLiterals
        Me.txeDtHomologacao.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txeDtHomologacao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txeDtHomologacao.HidePromptOnLeave = True
        Me.txeDtHomologacao.Location = New System.Drawing.Point(398, 192)
        Me.txeDtHomologacao.Mask = "##/##/####"
        Me.txeDtHomologacao.Name = "txeDtHomologacao"
        Me.txeDtHomologacao.ResetOnPrompt = False
        Me.txeDtHomologacao.ResetOnSpace = False
        Me.txeDtHomologacao.Size = New System.Drawing.Size(81, 20)
        Me.txeDtHomologacao.TabIndex = 175
        Me.txeDtHomologacao.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'Label4
        '
        Me.Label4.Appearance = VBLibrary.VB6AppearanceConstants.vbFlat
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.SystemColors.Window
        Me.Label4.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label4.Location = New System.Drawing.Point(205, 43)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(67, 13)
        Me.Label4.TabIndex = 185
        Me.Label4.Text = "Fim do Aviso"
        '
        'Label3
        '
        Me.Label3.Appearance = VBLibrary.VB6AppearanceConstants.vbFlat
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.SystemColors.Window
        Me.Label3.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(194, 15)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(78, 13)
        Me.Label3.TabIndex = 184
        Me.Label3.Text = "Início do Aviso"
        '
        'Label5
        '
        Me.Label5.Appearance = VBLibrary.VB6AppearanceConstants.vbFlat
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.SystemColors.Window
        Me.Label5.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label5.Location = New System.Drawing.Point(195, 71)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(77, 13)
        Me.Label5.TabIndex = 183
        Me.Label5.Text = "Data Rescisão"
        '
        'Label7
        '
        Me.Label7.Appearance = VBLibrary.VB6AppearanceConstants.vbFlat
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.SystemColors.Window
        Me.Label7.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label7.Location = New System.Drawing.Point(208, 99)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(64, 13)
        Me.Label7.TabIndex = 182
        Me.Label7.Text = "Data Pagto."
        '
        'lblDiaSemIni
        '
        Me.lblDiaSemIni.BackColor = System.Drawing.SystemColors.Control
        Me.lblDiaSemIni.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDiaSemIni.ForeColor = System.Drawing.Color.Blue
        Me.lblDiaSemIni.Location = New System.Drawing.Point(361, 16)
        Me.lblDiaSemIni.Name = "lblDiaSemIni"
        Me.lblDiaSemIni.Size = New System.Drawing.Size(118, 13)
        Me.lblDiaSemIni.TabIndex = 181
        Me.lblDiaSemIni.Text = "Segunda-feira, feriado"
        '
        'lblDiaSemFim
        '
        Me.lblDiaSemFim.BackColor = System.Drawing.SystemColors.Control
        Me.lblDiaSemFim.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDiaSemFim.ForeColor = System.Drawing.Color.Blue
        Me.lblDiaSemFim.Location = New System.Drawing.Point(361, 44)
        Me.lblDiaSemFim.Name = "lblDiaSemFim"
        Me.lblDiaSemFim.Size = New System.Drawing.Size(115, 13)
        Me.lblDiaSemFim.TabIndex = 180
        Me.lblDiaSemFim.Text = "Label27"
        '
        'lblDiaSemRes
        '
        Me.lblDiaSemRes.BackColor = System.Drawing.SystemColors.Control
        Me.lblDiaSemRes.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDiaSemRes.ForeColor = System.Drawing.Color.Blue
        Me.lblDiaSemRes.Location = New System.Drawing.Point(361, 72)
        Me.lblDiaSemRes.Name = "lblDiaSemRes"
        Me.lblDiaSemRes.Size = New System.Drawing.Size(115, 13)
        Me.lblDiaSemRes.TabIndex = 179
        Me.lblDiaSemRes.Text = "Label28"
        '
        'lblDiaSemPag
        '
        Me.lblDiaSemPag.BackColor = System.Drawing.SystemColors.Control
        Me.lblDiaSemPag.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDiaSemPag.ForeColor = System.Drawing.Color.Blue
        Me.lblDiaSemPag.Location = New System.Drawing.Point(361, 100)
        Me.lblDiaSemPag.Name = "lblDiaSemPag"
        Me.lblDiaSemPag.Size = New System.Drawing.Size(115, 13)
        Me.lblDiaSemPag.TabIndex = 178
        Me.lblDiaSemPag.Text = "Label29"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.BackColor = System.Drawing.SystemColors.Control
        Me.Label31.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label31.Location = New System.Drawing.Point(349, 171)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(94, 13)
        Me.Label31.TabIndex = 177
        Me.Label31.Text = "Cód. Saque FGTS"
        '
        'Label32
        '
        Me.Label32.Appearance = VBLibrary.VB6AppearanceConstants.vbFlat
        Me.Label32.AutoSize = True
        Me.Label32.BackColor = System.Drawing.SystemColors.Window
        Me.Label32.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.ForeColor = System.Drawing.Color.Black
        Me.Label32.Location = New System.Drawing.Point(199, 195)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(196, 13)
        Me.Label32.TabIndex = 176
        Me.Label32.Text = "Data Homologação de Dissídio Coletivo"
        Me.ToolTip1.SetToolTip(Me.Label32, "Informar a data da homologação do dissídio se o recolhimento for referente a diss" & _
                "ídio coletivo.")
        '
        'SSTab1_TabPage2
        '
        Me.SSTab1_TabPage2.BackColor = System.Drawing.SystemColors.Control
        Me.SSTab1_TabPage2.Controls.Add(Me.Label33)
        Me.SSTab1_TabPage2.Controls.Add(Me.Label34)
        Me.SSTab1_TabPage2.Controls.Add(Me.Label35)
        Me.SSTab1_TabPage2.Controls.Add(Me.Label36)
        Me.SSTab1_TabPage2.Controls.Add(Me.txeCompetFinal)
        Me.SSTab1_TabPage2.Controls.Add(Me.txeCompetInicial)
        Me.SSTab1_TabPage2.Controls.Add(Me.chkPartFolEsp)
        Me.SSTab1_TabPage2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab1_TabPage2.Location = New System.Drawing.Point(4, 24)
        Me.SSTab1_TabPage2.Name = "SSTab1_TabPage2"
        Me.SSTab1_TabPage2.Size = New System.Drawing.Size(485, 230)
        Me.SSTab1_TabPage2.TabIndex = 2
        Me.SSTab1_TabPage2.Text = "Proc. Adicionais"
        '
        'Label33
        '
        Me.Label33.BackColor = System.Drawing.SystemColors.Control
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.ForeColor = System.Drawing.Color.Blue
        Me.Label33.Location = New System.Drawing.Point(5, 14)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(475, 58)
        Me.Label33.TabIndex = 140
        Me.Label33.Text = resources.GetString("Label33.Text")
        '
        'Label34
        '
        Me.Label34.BackColor = System.Drawing.SystemColors.Control
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.ForeColor = System.Drawing.Color.Blue
        Me.Label34.Location = New System.Drawing.Point(5, 82)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(475, 69)
        Me.Label34.TabIndex = 141
        Me.Label34.Text = resources.GetString("Label34.Text")
        '
        'Label35
        '
        Me.Label35.Appearance = VBLibrary.VB6AppearanceConstants.vbFlat
        Me.Label35.AutoSize = True
        Me.Label35.BackColor = System.Drawing.SystemColors.Window
        Me.Label35.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label35.Location = New System.Drawing.Point(23, 189)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(99, 13)
        Me.Label35.TabIndex = 142
        Me.Label35.Text = "Competência Inicial"
        '
        'Label36
        '
        Me.Label36.Appearance = VBLibrary.VB6AppearanceConstants.vbFlat
        Me.Label36.AutoSize = True
        Me.Label36.BackColor = System.Drawing.SystemColors.Window
        Me.Label36.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label36.Location = New System.Drawing.Point(244, 189)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(94, 13)
        Me.Label36.TabIndex = 143
        Me.Label36.Text = "Competência Final"
        '
        'txeCompetFinal
        '
        Me.txeCompetFinal.ClipMode = VBLibrary.MSMask.ClipModeConstants.mkExcludeLiterals
        Me.txeCompetFinal.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txeCompetFinal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txeCompetFinal.HidePromptOnLeave = True
        Me.txeCompetFinal.Location = New System.Drawing.Point(341, 186)
        Me.txeCompetFinal.Mask = "##/##/####"
        Me.txeCompetFinal.Name = "txeCompetFinal"
        Me.txeCompetFinal.ResetOnPrompt = False
        Me.txeCompetFinal.ResetOnSpace = False
        Me.txeCompetFinal.Size = New System.Drawing.Size(89, 20)
        Me.txeCompetFinal.TabIndex = 139
        Me.txeCompetFinal.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'txeCompetInicial
        '
        Me.txeCompetInicial.ClipMode = VBLibrary.MSMask.ClipModeConstants.mkExcludeLiterals
        Me.txeCompetInicial.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txeCompetInicial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txeCompetInicial.HidePromptOnLeave = True
        Me.txeCompetInicial.Location = New System.Drawing.Point(125, 186)
        Me.txeCompetInicial.Mask = "##/##/####"
        Me.txeCompetInicial.Name = "txeCompetInicial"
        Me.txeCompetInicial.ResetOnPrompt = False
        Me.txeCompetInicial.ResetOnSpace = False
        Me.txeCompetInicial.Size = New System.Drawing.Size(89, 20)
        Me.txeCompetInicial.TabIndex = 138
        Me.txeCompetInicial.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'chkPartFolEsp
        '
        Me.chkPartFolEsp.BackColor = System.Drawing.SystemColors.Control
        Me.chkPartFolEsp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPartFolEsp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkPartFolEsp.Location = New System.Drawing.Point(5, 162)
        Me.chkPartFolEsp.Name = "chkPartFolEsp"
        Me.chkPartFolEsp.Size = New System.Drawing.Size(185, 17)
        Me.chkPartFolEsp.TabIndex = 137
        Me.chkPartFolEsp.Text = "Participa de Folhas Especiais"
        Me.chkPartFolEsp.UseVisualStyleBackColor = False
        '
        'SSTab1_TabPage3
        '
        Me.SSTab1_TabPage3.BackColor = System.Drawing.SystemColors.Control
        Me.SSTab1_TabPage3.Controls.Add(Me.SSTab2)
        Me.SSTab1_TabPage3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab1_TabPage3.Location = New System.Drawing.Point(4, 24)
        Me.SSTab1_TabPage3.Name = "SSTab1_TabPage3"
        Me.SSTab1_TabPage3.Size = New System.Drawing.Size(485, 230)
        Me.SSTab1_TabPage3.TabIndex = 3
        Me.SSTab1_TabPage3.Text = "HomologNet"
        '
        'SSTab2
        '
        Me.SSTab2.Controls.Add(Me.SSTab2_TabPage0)
        Me.SSTab2.Controls.Add(Me.SSTab2_TabPage1)
        Me.SSTab2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab2.ItemSize = New System.Drawing.Size(62, 20)
        Me.SSTab2.Location = New System.Drawing.Point(4, 2)
        Me.SSTab2.Multiline = True
        Me.SSTab2.Name = "SSTab2"
        Me.SSTab2.SelectedIndex = 0
        Me.SSTab2.ShowToolTips = True
        Me.SSTab2.Size = New System.Drawing.Size(477, 216)
        Me.SSTab2.SizeMode = System.Windows.Forms.TabSizeMode.FillToRight
        Me.SSTab2.Tab = CType(0, Short)
        Me.SSTab2.TabCaptionAlignment = System.Drawing.StringAlignment.Center
        Me.SSTab2.TabIndex = 74
        Me.SSTab2.TabMaxWidth = 0
        '
        'SSTab2_TabPage0
        '
        Me.SSTab2_TabPage0.BackColor = System.Drawing.SystemColors.Control
        Me.SSTab2_TabPage0.Controls.Add(Me.Frame1)
        Me.SSTab2_TabPage0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab2_TabPage0.Location = New System.Drawing.Point(4, 24)
        Me.SSTab2_TabPage0.Name = "SSTab2_TabPage0"
        Me.SSTab2_TabPage0.Size = New System.Drawing.Size(469, 188)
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
        Me.Frame1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(12, 8)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Size = New System.Drawing.Size(453, 177)
        Me.Frame1.TabIndex = 73
        Me.Frame1.TabStop = False
        '
        'chkJorSemAfastCumpr
        '
        Me.chkJorSemAfastCumpr.BackColor = System.Drawing.SystemColors.Control
        Me.chkJorSemAfastCumpr.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkJorSemAfastCumpr.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkJorSemAfastCumpr.Location = New System.Drawing.Point(8, 16)
        Me.chkJorSemAfastCumpr.Name = "chkJorSemAfastCumpr"
        Me.chkJorSemAfastCumpr.Size = New System.Drawing.Size(440, 17)
        Me.chkJorSemAfastCumpr.TabIndex = 80
        Me.chkJorSemAfastCumpr.Text = "Jornada da semana do afastamento foi cumprida integralmente"
        Me.chkJorSemAfastCumpr.UseVisualStyleBackColor = False
        '
        'chkJorSabCumprSemAfast
        '
        Me.chkJorSabCumprSemAfast.BackColor = System.Drawing.SystemColors.Control
        Me.chkJorSabCumprSemAfast.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkJorSabCumprSemAfast.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkJorSabCumprSemAfast.Location = New System.Drawing.Point(8, 36)
        Me.chkJorSabCumprSemAfast.Name = "chkJorSabCumprSemAfast"
        Me.chkJorSabCumprSemAfast.Size = New System.Drawing.Size(440, 17)
        Me.chkJorSabCumprSemAfast.TabIndex = 79
        Me.chkJorSabCumprSemAfast.Text = "Jornada do sábado foi compensada na semana do afastamento"
        Me.chkJorSabCumprSemAfast.UseVisualStyleBackColor = False
        '
        'chkComprovNovoEmpr
        '
        Me.chkComprovNovoEmpr.BackColor = System.Drawing.SystemColors.Control
        Me.chkComprovNovoEmpr.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkComprovNovoEmpr.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkComprovNovoEmpr.Location = New System.Drawing.Point(8, 56)
        Me.chkComprovNovoEmpr.Name = "chkComprovNovoEmpr"
        Me.chkComprovNovoEmpr.Size = New System.Drawing.Size(440, 17)
        Me.chkComprovNovoEmpr.TabIndex = 78
        Me.chkComprovNovoEmpr.Text = "Empregado comprovou ter novo emprego durante o Aviso Prévio (Causas SJ2 e RA2)"
        Me.chkComprovNovoEmpr.UseVisualStyleBackColor = False
        '
        'chkDispCumprAvPrevio
        '
        Me.chkDispCumprAvPrevio.BackColor = System.Drawing.SystemColors.Control
        Me.chkDispCumprAvPrevio.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDispCumprAvPrevio.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDispCumprAvPrevio.Location = New System.Drawing.Point(8, 76)
        Me.chkDispCumprAvPrevio.Name = "chkDispCumprAvPrevio"
        Me.chkDispCumprAvPrevio.Size = New System.Drawing.Size(440, 17)
        Me.chkDispCumprAvPrevio.TabIndex = 77
        Me.chkDispCumprAvPrevio.Text = "Empregado foi dispensado do cumprimento do Aviso Prévio (Causas SJ1 e RA1)"
        Me.chkDispCumprAvPrevio.UseVisualStyleBackColor = False
        '
        'chkContrTempoParcial
        '
        Me.chkContrTempoParcial.BackColor = System.Drawing.SystemColors.Control
        Me.chkContrTempoParcial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkContrTempoParcial.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkContrTempoParcial.Location = New System.Drawing.Point(8, 96)
        Me.chkContrTempoParcial.Name = "chkContrTempoParcial"
        Me.chkContrTempoParcial.Size = New System.Drawing.Size(440, 17)
        Me.chkContrTempoParcial.TabIndex = 76
        Me.chkContrTempoParcial.Text = "Contrato a tempo parcial (jornada de trabalho)"
        Me.chkContrTempoParcial.UseVisualStyleBackColor = False
        '
        'chkTipoTrabUrbanoRural
        '
        Me.chkTipoTrabUrbanoRural.BackColor = System.Drawing.SystemColors.Control
        Me.chkTipoTrabUrbanoRural.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkTipoTrabUrbanoRural.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkTipoTrabUrbanoRural.Location = New System.Drawing.Point(8, 116)
        Me.chkTipoTrabUrbanoRural.Name = "chkTipoTrabUrbanoRural"
        Me.chkTipoTrabUrbanoRural.Size = New System.Drawing.Size(440, 17)
        Me.chkTipoTrabUrbanoRural.TabIndex = 75
        Me.chkTipoTrabUrbanoRural.Text = "Tipo de trabalhador urbano (caso seja rural deixar em branco)"
        Me.chkTipoTrabUrbanoRural.UseVisualStyleBackColor = False
        '
        'chkSalMesAntPago
        '
        Me.chkSalMesAntPago.BackColor = System.Drawing.SystemColors.Control
        Me.chkSalMesAntPago.Checked = True
        Me.chkSalMesAntPago.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkSalMesAntPago.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSalMesAntPago.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkSalMesAntPago.Location = New System.Drawing.Point(8, 136)
        Me.chkSalMesAntPago.Name = "chkSalMesAntPago"
        Me.chkSalMesAntPago.Size = New System.Drawing.Size(440, 17)
        Me.chkSalMesAntPago.TabIndex = 74
        Me.chkSalMesAntPago.Text = "Salário do mês anterior já foi pago (caso não tenha sido deixar em branco)"
        Me.chkSalMesAntPago.UseVisualStyleBackColor = False
        '
        'SSTab2_TabPage1
        '
        Me.SSTab2_TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me.SSTab2_TabPage1.Controls.Add(Me.fr13Sal)
        Me.SSTab2_TabPage1.Controls.Add(Me.Frame4)
        Me.SSTab2_TabPage1.Controls.Add(Me.Frame7)
        Me.SSTab2_TabPage1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab2_TabPage1.Location = New System.Drawing.Point(4, 24)
        Me.SSTab2_TabPage1.Name = "SSTab2_TabPage1"
        Me.SSTab2_TabPage1.Size = New System.Drawing.Size(469, 188)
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
        Me.fr13Sal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fr13Sal.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fr13Sal.Location = New System.Drawing.Point(8, 4)
        Me.fr13Sal.Name = "fr13Sal"
        Me.fr13Sal.Size = New System.Drawing.Size(149, 177)
        Me.fr13Sal.TabIndex = 100
        Me.fr13Sal.TabStop = False
        Me.fr13Sal.Text = "13º Salário"
        '
        'txMaioresMeses13
        '
        Me.txMaioresMeses13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txMaioresMeses13.Location = New System.Drawing.Point(88, 148)
        Me.txMaioresMeses13.MaxLength = 3
        Me.txMaioresMeses13.Name = "txMaioresMeses13"
        Me.txMaioresMeses13.Size = New System.Drawing.Size(33, 20)
        Me.txMaioresMeses13.TabIndex = 108
        '
        'txQtdeMeses13
        '
        Me.txQtdeMeses13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txQtdeMeses13.Location = New System.Drawing.Point(88, 124)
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
        Me.Frame3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame3.Location = New System.Drawing.Point(8, 68)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.Size = New System.Drawing.Size(133, 51)
        Me.Frame3.TabIndex = 104
        Me.Frame3.TabStop = False
        Me.Frame3.Text = "Forma Apuração Base"
        '
        'opForApurBase13_001
        '
        Me.opForApurBase13_001.BackColor = System.Drawing.SystemColors.Control
        Me.opForApurBase13_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opForApurBase13_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opForApurBase13_001.Location = New System.Drawing.Point(8, 30)
        Me.opForApurBase13_001.Name = "opForApurBase13_001"
        Me.opForApurBase13_001.Size = New System.Drawing.Size(85, 16)
        Me.opForApurBase13_001.TabIndex = 106
        Me.opForApurBase13_001.TabStop = True
        Me.opForApurBase13_001.Text = "Ano Corrente"
        Me.opForApurBase13_001.UseVisualStyleBackColor = False
        '
        'opForApurBase13_000
        '
        Me.opForApurBase13_000.BackColor = System.Drawing.SystemColors.Control
        Me.opForApurBase13_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opForApurBase13_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opForApurBase13_000.Location = New System.Drawing.Point(8, 14)
        Me.opForApurBase13_000.Name = "opForApurBase13_000"
        Me.opForApurBase13_000.Size = New System.Drawing.Size(93, 15)
        Me.opForApurBase13_000.TabIndex = 105
        Me.opForApurBase13_000.TabStop = True
        Me.opForApurBase13_000.Text = "Últimos Meses"
        Me.opForApurBase13_000.UseVisualStyleBackColor = False
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me.opForCalcMed13_001)
        Me.Frame2.Controls.Add(Me.opForCalcMed13_000)
        Me.Frame2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(8, 16)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Size = New System.Drawing.Size(133, 50)
        Me.Frame2.TabIndex = 101
        Me.Frame2.TabStop = False
        Me.Frame2.Text = "Forma Cálculo Médias"
        '
        'opForCalcMed13_001
        '
        Me.opForCalcMed13_001.BackColor = System.Drawing.SystemColors.Control
        Me.opForCalcMed13_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opForCalcMed13_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opForCalcMed13_001.Location = New System.Drawing.Point(8, 31)
        Me.opForCalcMed13_001.Name = "opForCalcMed13_001"
        Me.opForCalcMed13_001.Size = New System.Drawing.Size(110, 16)
        Me.opForCalcMed13_001.TabIndex = 103
        Me.opForCalcMed13_001.TabStop = True
        Me.opForCalcMed13_001.Text = "Convencionado"
        Me.opForCalcMed13_001.UseVisualStyleBackColor = False
        '
        'opForCalcMed13_000
        '
        Me.opForCalcMed13_000.BackColor = System.Drawing.SystemColors.Control
        Me.opForCalcMed13_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opForCalcMed13_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opForCalcMed13_000.Location = New System.Drawing.Point(8, 15)
        Me.opForCalcMed13_000.Name = "opForCalcMed13_000"
        Me.opForCalcMed13_000.Size = New System.Drawing.Size(55, 16)
        Me.opForCalcMed13_000.TabIndex = 102
        Me.opForCalcMed13_000.TabStop = True
        Me.opForCalcMed13_000.Text = "CLT"
        Me.opForCalcMed13_000.UseVisualStyleBackColor = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(3, 151)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(82, 13)
        Me.Label2.TabIndex = 110
        Me.Label2.Text = "Maiores Valores"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.BackColor = System.Drawing.SystemColors.Control
        Me.Label37.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label37.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label37.Location = New System.Drawing.Point(18, 127)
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
        Me.Frame4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame4.Location = New System.Drawing.Point(168, 4)
        Me.Frame4.Name = "Frame4"
        Me.Frame4.Size = New System.Drawing.Size(145, 177)
        Me.Frame4.TabIndex = 89
        Me.Frame4.TabStop = False
        Me.Frame4.Text = "Férias"
        '
        'Frame6
        '
        Me.Frame6.BackColor = System.Drawing.SystemColors.Control
        Me.Frame6.Controls.Add(Me.opForCalcMedFer_000)
        Me.Frame6.Controls.Add(Me.opForCalcMedFer_001)
        Me.Frame6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame6.Location = New System.Drawing.Point(8, 16)
        Me.Frame6.Name = "Frame6"
        Me.Frame6.Size = New System.Drawing.Size(129, 53)
        Me.Frame6.TabIndex = 95
        Me.Frame6.TabStop = False
        Me.Frame6.Text = "Forma Cálculo Médias"
        '
        'opForCalcMedFer_000
        '
        Me.opForCalcMedFer_000.BackColor = System.Drawing.SystemColors.Control
        Me.opForCalcMedFer_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opForCalcMedFer_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opForCalcMedFer_000.Location = New System.Drawing.Point(8, 15)
        Me.opForCalcMedFer_000.Name = "opForCalcMedFer_000"
        Me.opForCalcMedFer_000.Size = New System.Drawing.Size(59, 17)
        Me.opForCalcMedFer_000.TabIndex = 97
        Me.opForCalcMedFer_000.TabStop = True
        Me.opForCalcMedFer_000.Text = "CLT"
        Me.opForCalcMedFer_000.UseVisualStyleBackColor = False
        '
        'opForCalcMedFer_001
        '
        Me.opForCalcMedFer_001.BackColor = System.Drawing.SystemColors.Control
        Me.opForCalcMedFer_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opForCalcMedFer_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opForCalcMedFer_001.Location = New System.Drawing.Point(8, 31)
        Me.opForCalcMedFer_001.Name = "opForCalcMedFer_001"
        Me.opForCalcMedFer_001.Size = New System.Drawing.Size(111, 17)
        Me.opForCalcMedFer_001.TabIndex = 96
        Me.opForCalcMedFer_001.TabStop = True
        Me.opForCalcMedFer_001.Text = "Convencionado"
        Me.opForCalcMedFer_001.UseVisualStyleBackColor = False
        '
        'Frame5
        '
        Me.Frame5.BackColor = System.Drawing.SystemColors.Control
        Me.Frame5.Controls.Add(Me.opForApurBaseFer_000)
        Me.Frame5.Controls.Add(Me.opForApurBaseFer_001)
        Me.Frame5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame5.Location = New System.Drawing.Point(8, 72)
        Me.Frame5.Name = "Frame5"
        Me.Frame5.Size = New System.Drawing.Size(129, 53)
        Me.Frame5.TabIndex = 92
        Me.Frame5.TabStop = False
        Me.Frame5.Text = "Forma Apuração Base"
        '
        'opForApurBaseFer_000
        '
        Me.opForApurBaseFer_000.BackColor = System.Drawing.SystemColors.Control
        Me.opForApurBaseFer_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opForApurBaseFer_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opForApurBaseFer_000.Location = New System.Drawing.Point(8, 14)
        Me.opForApurBaseFer_000.Name = "opForApurBaseFer_000"
        Me.opForApurBaseFer_000.Size = New System.Drawing.Size(112, 17)
        Me.opForApurBaseFer_000.TabIndex = 94
        Me.opForApurBaseFer_000.TabStop = True
        Me.opForApurBaseFer_000.Text = "Últimos Meses"
        Me.opForApurBaseFer_000.UseVisualStyleBackColor = False
        '
        'opForApurBaseFer_001
        '
        Me.opForApurBaseFer_001.BackColor = System.Drawing.SystemColors.Control
        Me.opForApurBaseFer_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opForApurBaseFer_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opForApurBaseFer_001.Location = New System.Drawing.Point(8, 30)
        Me.opForApurBaseFer_001.Name = "opForApurBaseFer_001"
        Me.opForApurBaseFer_001.Size = New System.Drawing.Size(104, 17)
        Me.opForApurBaseFer_001.TabIndex = 93
        Me.opForApurBaseFer_001.TabStop = True
        Me.opForApurBaseFer_001.Text = "Per.Aquisitivo"
        Me.opForApurBaseFer_001.UseVisualStyleBackColor = False
        '
        'txQtdeMesesFer
        '
        Me.txQtdeMesesFer.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txQtdeMesesFer.Location = New System.Drawing.Point(88, 128)
        Me.txQtdeMesesFer.MaxLength = 3
        Me.txQtdeMesesFer.Name = "txQtdeMesesFer"
        Me.txQtdeMesesFer.Size = New System.Drawing.Size(33, 20)
        Me.txQtdeMesesFer.TabIndex = 91
        '
        'txMaioresMesesFer
        '
        Me.txMaioresMesesFer.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txMaioresMesesFer.Location = New System.Drawing.Point(88, 152)
        Me.txMaioresMesesFer.MaxLength = 3
        Me.txMaioresMesesFer.Name = "txMaioresMesesFer"
        Me.txMaioresMesesFer.Size = New System.Drawing.Size(33, 20)
        Me.txMaioresMesesFer.TabIndex = 90
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.BackColor = System.Drawing.SystemColors.Control
        Me.Label38.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label38.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label38.Location = New System.Drawing.Point(18, 132)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(67, 13)
        Me.Label38.TabIndex = 99
        Me.Label38.Text = "Qtde. Meses"
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.BackColor = System.Drawing.SystemColors.Control
        Me.Label39.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label39.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label39.Location = New System.Drawing.Point(4, 155)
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
        Me.Frame7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame7.Location = New System.Drawing.Point(324, 4)
        Me.Frame7.Name = "Frame7"
        Me.Frame7.Size = New System.Drawing.Size(145, 177)
        Me.Frame7.TabIndex = 81
        Me.Frame7.TabStop = False
        Me.Frame7.Text = "Aviso Prévio"
        '
        'txMaioresMesesAvPrv
        '
        Me.txMaioresMesesAvPrv.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txMaioresMesesAvPrv.Location = New System.Drawing.Point(88, 100)
        Me.txMaioresMesesAvPrv.MaxLength = 3
        Me.txMaioresMesesAvPrv.Name = "txMaioresMesesAvPrv"
        Me.txMaioresMesesAvPrv.Size = New System.Drawing.Size(33, 20)
        Me.txMaioresMesesAvPrv.TabIndex = 86
        '
        'txQtdeMesesAvPrv
        '
        Me.txQtdeMesesAvPrv.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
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
        Me.Frame8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame8.Location = New System.Drawing.Point(8, 16)
        Me.Frame8.Name = "Frame8"
        Me.Frame8.Size = New System.Drawing.Size(129, 53)
        Me.Frame8.TabIndex = 82
        Me.Frame8.TabStop = False
        Me.Frame8.Text = "Forma Cálculo Médias"
        '
        'opForCalcMedAvPrv_001
        '
        Me.opForCalcMedAvPrv_001.BackColor = System.Drawing.SystemColors.Control
        Me.opForCalcMedAvPrv_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opForCalcMedAvPrv_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opForCalcMedAvPrv_001.Location = New System.Drawing.Point(8, 31)
        Me.opForCalcMedAvPrv_001.Name = "opForCalcMedAvPrv_001"
        Me.opForCalcMedAvPrv_001.Size = New System.Drawing.Size(111, 17)
        Me.opForCalcMedAvPrv_001.TabIndex = 84
        Me.opForCalcMedAvPrv_001.TabStop = True
        Me.opForCalcMedAvPrv_001.Text = "Convencionado"
        Me.opForCalcMedAvPrv_001.UseVisualStyleBackColor = False
        '
        'opForCalcMedAvPrv_000
        '
        Me.opForCalcMedAvPrv_000.BackColor = System.Drawing.SystemColors.Control
        Me.opForCalcMedAvPrv_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opForCalcMedAvPrv_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opForCalcMedAvPrv_000.Location = New System.Drawing.Point(8, 15)
        Me.opForCalcMedAvPrv_000.Name = "opForCalcMedAvPrv_000"
        Me.opForCalcMedAvPrv_000.Size = New System.Drawing.Size(57, 17)
        Me.opForCalcMedAvPrv_000.TabIndex = 83
        Me.opForCalcMedAvPrv_000.TabStop = True
        Me.opForCalcMedAvPrv_000.Text = "CLT"
        Me.opForCalcMedAvPrv_000.UseVisualStyleBackColor = False
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.BackColor = System.Drawing.SystemColors.Control
        Me.Label40.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label40.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label40.Location = New System.Drawing.Point(3, 103)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(82, 13)
        Me.Label40.TabIndex = 88
        Me.Label40.Text = "Maiores Valores"
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.BackColor = System.Drawing.SystemColors.Control
        Me.Label41.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label41.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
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
        Me.SSTab1_TabPage4.Controls.Add(Me.Label60)
        Me.SSTab1_TabPage4.Controls.Add(Me.txESTpAvisoPrevioObs)
        Me.SSTab1_TabPage4.Controls.Add(Me.cbESTpAvisoPrevio)
        Me.SSTab1_TabPage4.Controls.Add(Me.txESNrProcTrabalhista)
        Me.SSTab1_TabPage4.Controls.Add(Me.txESNrAtestadoObito)
        Me.SSTab1_TabPage4.Controls.Add(Me.cbESDiretorNaoEmpregado)
        Me.SSTab1_TabPage4.Controls.Add(Me.txeESDtRecebAviso)
        Me.SSTab1_TabPage4.Controls.Add(Me.txeESDtFimQuarentena)
        Me.SSTab1_TabPage4.Controls.Add(Me.Label59)
        Me.SSTab1_TabPage4.Controls.Add(Me.Label45)
        Me.SSTab1_TabPage4.Controls.Add(Me.Label47)
        Me.SSTab1_TabPage4.Controls.Add(Me.Label48)
        Me.SSTab1_TabPage4.Controls.Add(Me.Label55)
        Me.SSTab1_TabPage4.Controls.Add(Me.Label56)
        Me.SSTab1_TabPage4.Controls.Add(Me.Label57)
        Me.SSTab1_TabPage4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab1_TabPage4.Location = New System.Drawing.Point(4, 24)
        Me.SSTab1_TabPage4.Name = "SSTab1_TabPage4"
        Me.SSTab1_TabPage4.Size = New System.Drawing.Size(485, 230)
        Me.SSTab1_TabPage4.TabIndex = 4
        Me.SSTab1_TabPage4.Text = "eSocial 1"
        '
        'cbESCumprParcialAvPrevio
        '
        Me.cbESCumprParcialAvPrevio.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbESCumprParcialAvPrevio.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbESCumprParcialAvPrevio.Location = New System.Drawing.Point(178, 120)
        Me.cbESCumprParcialAvPrevio.Name = "cbESCumprParcialAvPrevio"
        Me.cbESCumprParcialAvPrevio.Size = New System.Drawing.Size(297, 21)
        Me.cbESCumprParcialAvPrevio.Style = VBLibrary.VBRUN.ComboBoxConstants.vbComboDropdownList
        Me.cbESCumprParcialAvPrevio.TabIndex = 206
        '
        'Label60
        '
        Me.Label60.Appearance = VBLibrary.VB6AppearanceConstants.vbFlat
        Me.Label60.AutoSize = True
        Me.Label60.BackColor = System.Drawing.SystemColors.Window
        Me.Label60.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label60.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label60.ForeColor = System.Drawing.Color.Black
        Me.Label60.Location = New System.Drawing.Point(175, 104)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(307, 13)
        Me.Label60.TabIndex = 207
        Me.Label60.Text = "Indicador de  Cumprimento Parcial do Aviso Prévio - eSocial 2.5"
        Me.ToolTip1.SetToolTip(Me.Label60, "Informar a data da homologação do dissídio se o recolhimento for referente a diss" & _
                "ídio coletivo.")
        '
        'txESTpAvisoPrevioObs
        '
        Me.txESTpAvisoPrevioObs.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txESTpAvisoPrevioObs.Location = New System.Drawing.Point(9, 78)
        Me.txESTpAvisoPrevioObs.MaxLength = 255
        Me.txESTpAvisoPrevioObs.Multiline = True
        Me.txESTpAvisoPrevioObs.Name = "txESTpAvisoPrevioObs"
        Me.txESTpAvisoPrevioObs.Size = New System.Drawing.Size(466, 20)
        Me.txESTpAvisoPrevioObs.TabIndex = 194
        '
        'cbESTpAvisoPrevio
        '
        Me.cbESTpAvisoPrevio.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbESTpAvisoPrevio.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbESTpAvisoPrevio.Location = New System.Drawing.Point(9, 32)
        Me.cbESTpAvisoPrevio.Name = "cbESTpAvisoPrevio"
        Me.cbESTpAvisoPrevio.Size = New System.Drawing.Size(465, 21)
        Me.cbESTpAvisoPrevio.Style = VBLibrary.VBRUN.ComboBoxConstants.vbComboDropdownList
        Me.cbESTpAvisoPrevio.TabIndex = 195
        '
        'txESNrProcTrabalhista
        '
        Me.txESNrProcTrabalhista.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txESNrProcTrabalhista.Location = New System.Drawing.Point(9, 120)
        Me.txESNrProcTrabalhista.MaxLength = 20
        Me.txESNrProcTrabalhista.Name = "txESNrProcTrabalhista"
        Me.txESNrProcTrabalhista.Size = New System.Drawing.Size(137, 20)
        Me.txESNrProcTrabalhista.TabIndex = 192
        '
        'txESNrAtestadoObito
        '
        Me.txESNrAtestadoObito.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txESNrAtestadoObito.Location = New System.Drawing.Point(9, 163)
        Me.txESNrAtestadoObito.MaxLength = 30
        Me.txESNrAtestadoObito.Name = "txESNrAtestadoObito"
        Me.txESNrAtestadoObito.Size = New System.Drawing.Size(228, 20)
        Me.txESNrAtestadoObito.TabIndex = 191
        '
        'cbESDiretorNaoEmpregado
        '
        Me.cbESDiretorNaoEmpregado.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbESDiretorNaoEmpregado.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbESDiretorNaoEmpregado.Location = New System.Drawing.Point(9, 204)
        Me.cbESDiretorNaoEmpregado.Name = "cbESDiretorNaoEmpregado"
        Me.cbESDiretorNaoEmpregado.Size = New System.Drawing.Size(466, 21)
        Me.cbESDiretorNaoEmpregado.Style = VBLibrary.VBRUN.ComboBoxConstants.vbComboDropdownList
        Me.cbESDiretorNaoEmpregado.TabIndex = 190
        '
        'txeESDtRecebAviso
        '
        Me.txeESDtRecebAviso.ClipMode = VBLibrary.MSMask.ClipModeConstants.mkExcludeLiterals
        Me.txeESDtRecebAviso.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txeESDtRecebAviso.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txeESDtRecebAviso.HidePromptOnLeave = True
        Me.txeESDtRecebAviso.Location = New System.Drawing.Point(265, 163)
        Me.txeESDtRecebAviso.Mask = "##/##/####"
        Me.txeESDtRecebAviso.Name = "txeESDtRecebAviso"
        Me.txeESDtRecebAviso.ResetOnPrompt = False
        Me.txeESDtRecebAviso.ResetOnSpace = False
        Me.txeESDtRecebAviso.Size = New System.Drawing.Size(101, 20)
        Me.txeESDtRecebAviso.TabIndex = 196
        Me.txeESDtRecebAviso.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.ToolTip1.SetToolTip(Me.txeESDtRecebAviso, "Data do recebimento do aviso prévio.")
        '
        'txeESDtFimQuarentena
        '
        Me.txeESDtFimQuarentena.ClipMode = VBLibrary.MSMask.ClipModeConstants.mkExcludeLiterals
        Me.txeESDtFimQuarentena.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txeESDtFimQuarentena.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txeESDtFimQuarentena.HidePromptOnLeave = True
        Me.txeESDtFimQuarentena.Location = New System.Drawing.Point(374, 163)
        Me.txeESDtFimQuarentena.Mask = "##/##/####"
        Me.txeESDtFimQuarentena.Name = "txeESDtFimQuarentena"
        Me.txeESDtFimQuarentena.ResetOnPrompt = False
        Me.txeESDtFimQuarentena.ResetOnSpace = False
        Me.txeESDtFimQuarentena.Size = New System.Drawing.Size(101, 20)
        Me.txeESDtFimQuarentena.TabIndex = 204
        Me.txeESDtFimQuarentena.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'Label59
        '
        Me.Label59.Appearance = VBLibrary.VB6AppearanceConstants.vbFlat
        Me.Label59.AutoSize = True
        Me.Label59.BackColor = System.Drawing.SystemColors.Window
        Me.Label59.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label59.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label59.ForeColor = System.Drawing.Color.Black
        Me.Label59.Location = New System.Drawing.Point(371, 147)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(108, 13)
        Me.Label59.TabIndex = 205
        Me.Label59.Text = "Data Fim Quarentena"
        Me.ToolTip1.SetToolTip(Me.Label59, "Informar a data da homologação do dissídio se o recolhimento for referente a diss" & _
                "ídio coletivo.")
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.BackColor = System.Drawing.SystemColors.Control
        Me.Label45.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label45.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label45.Location = New System.Drawing.Point(5, 16)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(270, 13)
        Me.Label45.TabIndex = 203
        Me.Label45.Text = "Tipo de Aviso Prévio (Evento aviso prévio - eSocial 2.5)"
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.BackColor = System.Drawing.SystemColors.Control
        Me.Label47.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label47.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label47.Location = New System.Drawing.Point(6, 64)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(127, 13)
        Me.Label47.TabIndex = 202
        Me.Label47.Text = "Observação - eSocial 2.5"
        '
        'Label48
        '
        Me.Label48.Appearance = VBLibrary.VB6AppearanceConstants.vbFlat
        Me.Label48.AutoSize = True
        Me.Label48.BackColor = System.Drawing.SystemColors.Window
        Me.Label48.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label48.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label48.ForeColor = System.Drawing.Color.Black
        Me.Label48.Location = New System.Drawing.Point(262, 147)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(103, 13)
        Me.Label48.TabIndex = 201
        Me.Label48.Text = "Dt.Rec.Aviso Prévio"
        Me.ToolTip1.SetToolTip(Me.Label48, "Informar a data da homologação do dissídio se o recolhimento for referente a diss" & _
                "ídio coletivo.")
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.BackColor = System.Drawing.SystemColors.Control
        Me.Label55.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label55.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label55.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label55.Location = New System.Drawing.Point(6, 104)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(129, 13)
        Me.Label55.TabIndex = 199
        Me.Label55.Text = "Nro. Processo Trabalhista"
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.BackColor = System.Drawing.SystemColors.Control
        Me.Label56.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label56.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label56.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label56.Location = New System.Drawing.Point(6, 147)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(231, 13)
        Me.Label56.TabIndex = 198
        Me.Label56.Text = "Nro.Registro do Atestado de Óbito - eSocial 2.5"
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.BackColor = System.Drawing.SystemColors.Control
        Me.Label57.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label57.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label57.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label57.Location = New System.Drawing.Point(6, 188)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(314, 13)
        Me.Label57.TabIndex = 197
        Me.Label57.Text = "Diretor Não Empregado (Preenchido para diretor não empregado)"
        '
        'SSTab1_TabPage5
        '
        Me.SSTab1_TabPage5.BackColor = System.Drawing.SystemColors.Control
        Me.SSTab1_TabPage5.Controls.Add(Me.frSucessao)
        Me.SSTab1_TabPage5.Controls.Add(Me.frCancelamentoAvisoPrevio)
        Me.SSTab1_TabPage5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab1_TabPage5.Location = New System.Drawing.Point(4, 24)
        Me.SSTab1_TabPage5.Name = "SSTab1_TabPage5"
        Me.SSTab1_TabPage5.Size = New System.Drawing.Size(485, 230)
        Me.SSTab1_TabPage5.TabIndex = 5
        Me.SSTab1_TabPage5.Text = "eSocial 2"
        '
        'frSucessao
        '
        Me.frSucessao.BackColor = System.Drawing.SystemColors.Control
        Me.frSucessao.Controls.Add(Me.Label69)
        Me.frSucessao.Controls.Add(Me.txeESNrInscricaoCNPJSucessao)
        Me.frSucessao.Controls.Add(Me.Label53)
        Me.frSucessao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frSucessao.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frSucessao.Location = New System.Drawing.Point(8, 152)
        Me.frSucessao.Name = "frSucessao"
        Me.frSucessao.Size = New System.Drawing.Size(469, 50)
        Me.frSucessao.TabIndex = 29
        Me.frSucessao.TabStop = False
        Me.frSucessao.Text = "Sucessora"
        '
        'Label69
        '
        Me.Label69.BackColor = System.Drawing.SystemColors.Control
        Me.Label69.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label69.ForeColor = System.Drawing.Color.Blue
        Me.Label69.Location = New System.Drawing.Point(282, 10)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(185, 28)
        Me.Label69.TabIndex = 188
        Me.Label69.Text = "Informe o CNPJ ou CPF conforme o caso, somente números (sem pontos)."
        '
        'txeESNrInscricaoCNPJSucessao
        '
        Me.txeESNrInscricaoCNPJSucessao.ClipMode = VBLibrary.MSMask.ClipModeConstants.mkExcludeLiterals
        Me.txeESNrInscricaoCNPJSucessao.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txeESNrInscricaoCNPJSucessao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txeESNrInscricaoCNPJSucessao.HidePromptOnLeave = True
        Me.txeESNrInscricaoCNPJSucessao.Location = New System.Drawing.Point(134, 16)
        Me.txeESNrInscricaoCNPJSucessao.Name = "txeESNrInscricaoCNPJSucessao"
        Me.txeESNrInscricaoCNPJSucessao.ResetOnPrompt = False
        Me.txeESNrInscricaoCNPJSucessao.ResetOnSpace = False
        Me.txeESNrInscricaoCNPJSucessao.Size = New System.Drawing.Size(148, 20)
        Me.txeESNrInscricaoCNPJSucessao.TabIndex = 22
        Me.txeESNrInscricaoCNPJSucessao.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.BackColor = System.Drawing.SystemColors.Control
        Me.Label53.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label53.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label53.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label53.Location = New System.Drawing.Point(76, 19)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(59, 13)
        Me.Label53.TabIndex = 24
        Me.Label53.Text = "CNPJ/CPF"
        '
        'frCancelamentoAvisoPrevio
        '
        Me.frCancelamentoAvisoPrevio.BackColor = System.Drawing.SystemColors.Control
        Me.frCancelamentoAvisoPrevio.Controls.Add(Me.cbESMotivoCancelamento)
        Me.frCancelamentoAvisoPrevio.Controls.Add(Me.txESMotivoCancelamentoObs)
        Me.frCancelamentoAvisoPrevio.Controls.Add(Me.txeESDtCancelAvisoPrevio)
        Me.frCancelamentoAvisoPrevio.Controls.Add(Me.Label49)
        Me.frCancelamentoAvisoPrevio.Controls.Add(Me.Label50)
        Me.frCancelamentoAvisoPrevio.Controls.Add(Me.Label51)
        Me.frCancelamentoAvisoPrevio.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frCancelamentoAvisoPrevio.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frCancelamentoAvisoPrevio.Location = New System.Drawing.Point(8, 18)
        Me.frCancelamentoAvisoPrevio.Name = "frCancelamentoAvisoPrevio"
        Me.frCancelamentoAvisoPrevio.Size = New System.Drawing.Size(469, 121)
        Me.frCancelamentoAvisoPrevio.TabIndex = 30
        Me.frCancelamentoAvisoPrevio.TabStop = False
        Me.frCancelamentoAvisoPrevio.Text = "Cancelamento Aviso Prévio - eSocial 2.5"
        '
        'cbESMotivoCancelamento
        '
        Me.cbESMotivoCancelamento.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbESMotivoCancelamento.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbESMotivoCancelamento.Location = New System.Drawing.Point(12, 43)
        Me.cbESMotivoCancelamento.Name = "cbESMotivoCancelamento"
        Me.cbESMotivoCancelamento.Size = New System.Drawing.Size(341, 21)
        Me.cbESMotivoCancelamento.Style = VBLibrary.VBRUN.ComboBoxConstants.vbComboDropdownList
        Me.cbESMotivoCancelamento.TabIndex = 28
        '
        'txESMotivoCancelamentoObs
        '
        Me.txESMotivoCancelamentoObs.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txESMotivoCancelamentoObs.Location = New System.Drawing.Point(12, 90)
        Me.txESMotivoCancelamentoObs.MaxLength = 255
        Me.txESMotivoCancelamentoObs.Name = "txESMotivoCancelamentoObs"
        Me.txESMotivoCancelamentoObs.Size = New System.Drawing.Size(449, 20)
        Me.txESMotivoCancelamentoObs.TabIndex = 27
        '
        'txeESDtCancelAvisoPrevio
        '
        Me.txeESDtCancelAvisoPrevio.ClipMode = VBLibrary.MSMask.ClipModeConstants.mkExcludeLiterals
        Me.txeESDtCancelAvisoPrevio.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txeESDtCancelAvisoPrevio.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txeESDtCancelAvisoPrevio.HidePromptOnLeave = True
        Me.txeESDtCancelAvisoPrevio.Location = New System.Drawing.Point(364, 43)
        Me.txeESDtCancelAvisoPrevio.Mask = "##/##/####"
        Me.txeESDtCancelAvisoPrevio.Name = "txeESDtCancelAvisoPrevio"
        Me.txeESDtCancelAvisoPrevio.ResetOnPrompt = False
        Me.txeESDtCancelAvisoPrevio.ResetOnSpace = False
        Me.txeESDtCancelAvisoPrevio.Size = New System.Drawing.Size(93, 20)
        Me.txeESDtCancelAvisoPrevio.TabIndex = 29
        Me.txeESDtCancelAvisoPrevio.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'Label49
        '
        Me.Label49.Appearance = VBLibrary.VB6AppearanceConstants.vbFlat
        Me.Label49.AutoSize = True
        Me.Label49.BackColor = System.Drawing.SystemColors.Window
        Me.Label49.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label49.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label49.ForeColor = System.Drawing.Color.Black
        Me.Label49.Location = New System.Drawing.Point(361, 27)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(101, 13)
        Me.Label49.TabIndex = 32
        Me.Label49.Text = "Data Cancelamento"
        Me.ToolTip1.SetToolTip(Me.Label49, "Informar a data da homologação do dissídio se o recolhimento for referente a diss" & _
                "ídio coletivo.")
        '
        'Label50
        '
        Me.Label50.Appearance = VBLibrary.VB6AppearanceConstants.vbFlat
        Me.Label50.AutoSize = True
        Me.Label50.BackColor = System.Drawing.SystemColors.Window
        Me.Label50.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label50.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label50.ForeColor = System.Drawing.Color.Black
        Me.Label50.Location = New System.Drawing.Point(9, 27)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(125, 13)
        Me.Label50.TabIndex = 31
        Me.Label50.Text = "Motivo do Cancelamento"
        Me.ToolTip1.SetToolTip(Me.Label50, "Informar a data da homologação do dissídio se o recolhimento for referente a diss" & _
                "ídio coletivo.")
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.BackColor = System.Drawing.SystemColors.Control
        Me.Label51.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label51.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label51.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label51.Location = New System.Drawing.Point(9, 74)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(65, 13)
        Me.Label51.TabIndex = 30
        Me.Label51.Text = "Observação"
        '
        'SSTab1_TabPage6
        '
        Me.SSTab1_TabPage6.BackColor = System.Drawing.SystemColors.Control
        Me.SSTab1_TabPage6.Controls.Add(Me.Frame9)
        Me.SSTab1_TabPage6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab1_TabPage6.Location = New System.Drawing.Point(4, 24)
        Me.SSTab1_TabPage6.Name = "SSTab1_TabPage6"
        Me.SSTab1_TabPage6.Size = New System.Drawing.Size(485, 230)
        Me.SSTab1_TabPage6.TabIndex = 6
        Me.SSTab1_TabPage6.Text = "eSocial 3"
        '
        'Frame9
        '
        Me.Frame9.BackColor = System.Drawing.SystemColors.Control
        Me.Frame9.Controls.Add(Me.txConsInsConsig3)
        Me.Frame9.Controls.Add(Me.txConsNrContr3)
        Me.Frame9.Controls.Add(Me.txConsInsConsig2)
        Me.Frame9.Controls.Add(Me.txConsNrContr2)
        Me.Frame9.Controls.Add(Me.txConsInsConsig1)
        Me.Frame9.Controls.Add(Me.txConsNrContr1)
        Me.Frame9.Controls.Add(Me.txConsInsConsig)
        Me.Frame9.Controls.Add(Me.txConsNrContr)
        Me.Frame9.Controls.Add(Me.Label68)
        Me.Frame9.Controls.Add(Me.Label67)
        Me.Frame9.Controls.Add(Me.Label66)
        Me.Frame9.Controls.Add(Me.Label65)
        Me.Frame9.Controls.Add(Me.Label64)
        Me.Frame9.Controls.Add(Me.Label63)
        Me.Frame9.Controls.Add(Me.Label61)
        Me.Frame9.Controls.Add(Me.Label62)
        Me.Frame9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame9.Location = New System.Drawing.Point(8, 8)
        Me.Frame9.Name = "Frame9"
        Me.Frame9.Size = New System.Drawing.Size(469, 205)
        Me.Frame9.TabIndex = 171
        Me.Frame9.TabStop = False
        Me.Frame9.Text = "Empréstimos Consignado com Garantia do FGTS"
        '
        'txConsInsConsig3
        '
        Me.txConsInsConsig3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txConsInsConsig3.Location = New System.Drawing.Point(196, 160)
        Me.txConsInsConsig3.MaxLength = 5
        Me.txConsInsConsig3.Name = "txConsInsConsig3"
        Me.txConsInsConsig3.Size = New System.Drawing.Size(69, 20)
        Me.txConsInsConsig3.TabIndex = 184
        '
        'txConsNrContr3
        '
        Me.txConsNrContr3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txConsNrContr3.Location = New System.Drawing.Point(196, 180)
        Me.txConsNrContr3.MaxLength = 40
        Me.txConsNrContr3.Name = "txConsNrContr3"
        Me.txConsNrContr3.Size = New System.Drawing.Size(261, 20)
        Me.txConsNrContr3.TabIndex = 183
        '
        'txConsInsConsig2
        '
        Me.txConsInsConsig2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txConsInsConsig2.Location = New System.Drawing.Point(196, 116)
        Me.txConsInsConsig2.MaxLength = 5
        Me.txConsInsConsig2.Name = "txConsInsConsig2"
        Me.txConsInsConsig2.Size = New System.Drawing.Size(69, 20)
        Me.txConsInsConsig2.TabIndex = 180
        '
        'txConsNrContr2
        '
        Me.txConsNrContr2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txConsNrContr2.Location = New System.Drawing.Point(196, 136)
        Me.txConsNrContr2.MaxLength = 40
        Me.txConsNrContr2.Name = "txConsNrContr2"
        Me.txConsNrContr2.Size = New System.Drawing.Size(261, 20)
        Me.txConsNrContr2.TabIndex = 179
        '
        'txConsInsConsig1
        '
        Me.txConsInsConsig1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txConsInsConsig1.Location = New System.Drawing.Point(196, 68)
        Me.txConsInsConsig1.MaxLength = 5
        Me.txConsInsConsig1.Name = "txConsInsConsig1"
        Me.txConsInsConsig1.Size = New System.Drawing.Size(69, 20)
        Me.txConsInsConsig1.TabIndex = 176
        '
        'txConsNrContr1
        '
        Me.txConsNrContr1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txConsNrContr1.Location = New System.Drawing.Point(196, 88)
        Me.txConsNrContr1.MaxLength = 40
        Me.txConsNrContr1.Name = "txConsNrContr1"
        Me.txConsNrContr1.Size = New System.Drawing.Size(261, 20)
        Me.txConsNrContr1.TabIndex = 175
        '
        'txConsInsConsig
        '
        Me.txConsInsConsig.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txConsInsConsig.Location = New System.Drawing.Point(196, 20)
        Me.txConsInsConsig.MaxLength = 5
        Me.txConsInsConsig.Name = "txConsInsConsig"
        Me.txConsInsConsig.Size = New System.Drawing.Size(69, 20)
        Me.txConsInsConsig.TabIndex = 172
        '
        'txConsNrContr
        '
        Me.txConsNrContr.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txConsNrContr.Location = New System.Drawing.Point(196, 40)
        Me.txConsNrContr.MaxLength = 40
        Me.txConsNrContr.Name = "txConsNrContr"
        Me.txConsNrContr.Size = New System.Drawing.Size(261, 20)
        Me.txConsNrContr.TabIndex = 171
        '
        'Label68
        '
        Me.Label68.AutoSize = True
        Me.Label68.BackColor = System.Drawing.SystemColors.Control
        Me.Label68.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label68.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label68.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label68.Location = New System.Drawing.Point(8, 160)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(185, 13)
        Me.Label68.TabIndex = 186
        Me.Label68.Text = "Matrícula da Instituição Consignatária"
        '
        'Label67
        '
        Me.Label67.AutoSize = True
        Me.Label67.BackColor = System.Drawing.SystemColors.Control
        Me.Label67.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label67.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label67.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label67.Location = New System.Drawing.Point(8, 176)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(174, 13)
        Me.Label67.TabIndex = 185
        Me.Label67.Text = "Número do Contrato do Empréstimo"
        '
        'Label66
        '
        Me.Label66.AutoSize = True
        Me.Label66.BackColor = System.Drawing.SystemColors.Control
        Me.Label66.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label66.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label66.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label66.Location = New System.Drawing.Point(8, 116)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(185, 13)
        Me.Label66.TabIndex = 182
        Me.Label66.Text = "Matrícula da Instituição Consignatária"
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.BackColor = System.Drawing.SystemColors.Control
        Me.Label65.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label65.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label65.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label65.Location = New System.Drawing.Point(8, 132)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(174, 13)
        Me.Label65.TabIndex = 181
        Me.Label65.Text = "Número do Contrato do Empréstimo"
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.BackColor = System.Drawing.SystemColors.Control
        Me.Label64.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label64.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label64.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label64.Location = New System.Drawing.Point(8, 68)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(185, 13)
        Me.Label64.TabIndex = 178
        Me.Label64.Text = "Matrícula da Instituição Consignatária"
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.BackColor = System.Drawing.SystemColors.Control
        Me.Label63.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label63.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label63.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label63.Location = New System.Drawing.Point(8, 84)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(174, 13)
        Me.Label63.TabIndex = 177
        Me.Label63.Text = "Número do Contrato do Empréstimo"
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.BackColor = System.Drawing.SystemColors.Control
        Me.Label61.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label61.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label61.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label61.Location = New System.Drawing.Point(8, 20)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(185, 13)
        Me.Label61.TabIndex = 174
        Me.Label61.Text = "Matrícula da Instituição Consignatária"
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.BackColor = System.Drawing.SystemColors.Control
        Me.Label62.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label62.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label62.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label62.Location = New System.Drawing.Point(8, 36)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(174, 13)
        Me.Label62.TabIndex = 173
        Me.Label62.Text = "Número do Contrato do Empréstimo"
        '
        'txAdmis
        '
        Me.txAdmis.Appearance = VBLibrary.VB6AppearanceConstants.vbFlat
        Me.txAdmis.BorderStyle = VBLibrary.VB6BorderStyleConstants.vbBSNone
        Me.txAdmis.Enabled = False
        Me.txAdmis.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txAdmis.Location = New System.Drawing.Point(168, 354)
        Me.txAdmis.Name = "txAdmis"
        Me.txAdmis.Size = New System.Drawing.Size(69, 13)
        Me.txAdmis.TabIndex = 153
        '
        'txIniAqs
        '
        Me.txIniAqs.Appearance = VBLibrary.VB6AppearanceConstants.vbFlat
        Me.txIniAqs.BorderStyle = VBLibrary.VB6BorderStyleConstants.vbBSNone
        Me.txIniAqs.Enabled = False
        Me.txIniAqs.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txIniAqs.Location = New System.Drawing.Point(168, 372)
        Me.txIniAqs.Name = "txIniAqs"
        Me.txIniAqs.Size = New System.Drawing.Size(69, 13)
        Me.txIniAqs.TabIndex = 152
        '
        'txDiasFimCtr
        '
        Me.txDiasFimCtr.Appearance = VBLibrary.VB6AppearanceConstants.vbFlat
        Me.txDiasFimCtr.BorderStyle = VBLibrary.VB6BorderStyleConstants.vbBSNone
        Me.txDiasFimCtr.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txDiasFimCtr.ForeColor = System.Drawing.Color.Red
        Me.txDiasFimCtr.Location = New System.Drawing.Point(188, 408)
        Me.txDiasFimCtr.Name = "txDiasFimCtr"
        Me.txDiasFimCtr.Size = New System.Drawing.Size(49, 13)
        Me.txDiasFimCtr.TabIndex = 151
        '
        'txTServico
        '
        Me.txTServico.Appearance = VBLibrary.VB6AppearanceConstants.vbFlat
        Me.txTServico.BorderStyle = VBLibrary.VB6BorderStyleConstants.vbBSNone
        Me.txTServico.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txTServico.ForeColor = System.Drawing.Color.Red
        Me.txTServico.Location = New System.Drawing.Point(188, 390)
        Me.txTServico.Name = "txTServico"
        Me.txTServico.Size = New System.Drawing.Size(49, 13)
        Me.txTServico.TabIndex = 15
        '
        'txAvosFV
        '
        Me.txAvosFV.Appearance = VBLibrary.VB6AppearanceConstants.vbFlat
        Me.txAvosFV.BorderStyle = VBLibrary.VB6BorderStyleConstants.vbBSNone
        Me.txAvosFV.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txAvosFV.ForeColor = System.Drawing.Color.Red
        Me.txAvosFV.Location = New System.Drawing.Point(444, 354)
        Me.txAvosFV.Name = "txAvosFV"
        Me.txAvosFV.Size = New System.Drawing.Size(49, 13)
        Me.txAvosFV.TabIndex = 14
        '
        'txAvosFP
        '
        Me.txAvosFP.Appearance = VBLibrary.VB6AppearanceConstants.vbFlat
        Me.txAvosFP.BorderStyle = VBLibrary.VB6BorderStyleConstants.vbBSNone
        Me.txAvosFP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txAvosFP.ForeColor = System.Drawing.Color.Red
        Me.txAvosFP.Location = New System.Drawing.Point(444, 390)
        Me.txAvosFP.Name = "txAvosFP"
        Me.txAvosFP.Size = New System.Drawing.Size(49, 13)
        Me.txAvosFP.TabIndex = 13
        '
        'txAvos13
        '
        Me.txAvos13.Appearance = VBLibrary.VB6AppearanceConstants.vbFlat
        Me.txAvos13.BorderStyle = VBLibrary.VB6BorderStyleConstants.vbBSNone
        Me.txAvos13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txAvos13.ForeColor = System.Drawing.Color.Red
        Me.txAvos13.Location = New System.Drawing.Point(188, 425)
        Me.txAvos13.Name = "txAvos13"
        Me.txAvos13.Size = New System.Drawing.Size(49, 13)
        Me.txAvos13.TabIndex = 12
        '
        'txCompetResc
        '
        Me.txCompetResc.Appearance = VBLibrary.VB6AppearanceConstants.vbFlat
        Me.txCompetResc.BorderStyle = VBLibrary.VB6BorderStyleConstants.vbBSNone
        Me.txCompetResc.Enabled = False
        Me.txCompetResc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txCompetResc.Location = New System.Drawing.Point(168, 444)
        Me.txCompetResc.Name = "txCompetResc"
        Me.txCompetResc.Size = New System.Drawing.Size(69, 13)
        Me.txCompetResc.TabIndex = 11
        '
        'cmdIncProx
        '
        Me.cmdIncProx.BackColor = System.Drawing.SystemColors.Control
        Me.cmdIncProx.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdIncProx.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdIncProx.Location = New System.Drawing.Point(409, 470)
        Me.cmdIncProx.Name = "cmdIncProx"
        Me.cmdIncProx.Size = New System.Drawing.Size(95, 22)
        Me.cmdIncProx.TabIndex = 10
        Me.cmdIncProx.Text = "&Inclui Proxima"
        Me.cmdIncProx.UseVisualStyleBackColor = False
        '
        'txFaltasFV
        '
        Me.txFaltasFV.Appearance = VBLibrary.VB6AppearanceConstants.vbFlat
        Me.txFaltasFV.BorderStyle = VBLibrary.VB6BorderStyleConstants.vbBSNone
        Me.txFaltasFV.Enabled = False
        Me.txFaltasFV.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txFaltasFV.ForeColor = System.Drawing.Color.Black
        Me.txFaltasFV.Location = New System.Drawing.Point(444, 372)
        Me.txFaltasFV.Name = "txFaltasFV"
        Me.txFaltasFV.Size = New System.Drawing.Size(49, 13)
        Me.txFaltasFV.TabIndex = 9
        '
        'txFaltasFP
        '
        Me.txFaltasFP.Appearance = VBLibrary.VB6AppearanceConstants.vbFlat
        Me.txFaltasFP.BorderStyle = VBLibrary.VB6BorderStyleConstants.vbBSNone
        Me.txFaltasFP.Enabled = False
        Me.txFaltasFP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txFaltasFP.ForeColor = System.Drawing.Color.Black
        Me.txFaltasFP.Location = New System.Drawing.Point(444, 408)
        Me.txFaltasFP.Name = "txFaltasFP"
        Me.txFaltasFP.Size = New System.Drawing.Size(49, 13)
        Me.txFaltasFP.TabIndex = 8
        '
        'PL1
        '
        Me.PL1.BackColor = System.Drawing.SystemColors.Control
        Me.PL1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PL1.InvisibleAtRuntime = True
        Me.PL1.KeyPreview = True
        Me.PL1.Location = New System.Drawing.Point(40, 472)
        Me.PL1.Name = "PL1"
        Me.PL1.Size = New System.Drawing.Size(22, 22)
        Me.PL1.TabIndex = 154
        '
        'CRMATR1
        '
        Me.CRMATR1.BackColor = System.Drawing.SystemColors.Control
        Me.CRMATR1.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.CRMATR1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CRMATR1.Location = New System.Drawing.Point(8, 8)
        Me.CRMATR1.MaximumSize = New System.Drawing.Size(694, 98)
        Me.CRMATR1.MinimumSize = New System.Drawing.Size(414, 76)
        Me.CRMATR1.Name = "CRMATR1"
        Me.CRMATR1.ScaleMode = VBLibrary.VBRUN.ScaleModeConstants.vbPixels
        Me.CRMATR1.Size = New System.Drawing.Size(502, 76)
        Me.CRMATR1.TabIndex = 154
        '
        'Label16
        '
        Me.Label16.Appearance = VBLibrary.VB6AppearanceConstants.vbFlat
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.SystemColors.Window
        Me.Label16.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label16.Location = New System.Drawing.Point(20, 442)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(72, 13)
        Me.Label16.TabIndex = 165
        Me.Label16.Text = "Competência:"
        '
        'Label13
        '
        Me.Label13.Appearance = VBLibrary.VB6AppearanceConstants.vbFlat
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.SystemColors.Window
        Me.Label13.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label13.Location = New System.Drawing.Point(20, 424)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(99, 13)
        Me.Label13.TabIndex = 164
        Me.Label13.Text = "Avos de 13 Salário:"
        '
        'Label12
        '
        Me.Label12.Appearance = VBLibrary.VB6AppearanceConstants.vbFlat
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.SystemColors.Window
        Me.Label12.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label12.Location = New System.Drawing.Point(264, 390)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(123, 13)
        Me.Label12.TabIndex = 163
        Me.Label12.Text = "Avos de Férias Proporc.:"
        '
        'Label11
        '
        Me.Label11.Appearance = VBLibrary.VB6AppearanceConstants.vbFlat
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.SystemColors.Window
        Me.Label11.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label11.Location = New System.Drawing.Point(264, 354)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(127, 13)
        Me.Label11.TabIndex = 162
        Me.Label11.Text = "Avos de Férias Vencidas:"
        '
        'Label10
        '
        Me.Label10.Appearance = VBLibrary.VB6AppearanceConstants.vbFlat
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.SystemColors.Window
        Me.Label10.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label10.Location = New System.Drawing.Point(20, 390)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(136, 13)
        Me.Label10.TabIndex = 161
        Me.Label10.Text = "Tempo de Serviço (meses):"
        '
        'Label6
        '
        Me.Label6.Appearance = VBLibrary.VB6AppearanceConstants.vbFlat
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.SystemColors.Window
        Me.Label6.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label6.Location = New System.Drawing.Point(20, 354)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(95, 13)
        Me.Label6.TabIndex = 160
        Me.Label6.Text = "Data de admissao:"
        '
        'Label8
        '
        Me.Label8.Appearance = VBLibrary.VB6AppearanceConstants.vbFlat
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.SystemColors.Window
        Me.Label8.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label8.Location = New System.Drawing.Point(20, 372)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(105, 13)
        Me.Label8.TabIndex = 159
        Me.Label8.Text = "Inicio Per. Aquisitivo:"
        '
        'Label17
        '
        Me.Label17.Appearance = VBLibrary.VB6AppearanceConstants.vbFlat
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.SystemColors.Window
        Me.Label17.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label17.Location = New System.Drawing.Point(20, 408)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(145, 13)
        Me.Label17.TabIndex = 158
        Me.Label17.Text = "Nro. de Dias até fim contrato:"
        '
        'Label28
        '
        Me.Label28.Appearance = VBLibrary.VB6AppearanceConstants.vbFlat
        Me.Label28.AutoSize = True
        Me.Label28.BackColor = System.Drawing.SystemColors.Window
        Me.Label28.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label28.Location = New System.Drawing.Point(264, 372)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(158, 13)
        Me.Label28.TabIndex = 157
        Me.Label28.Text = "Dias Perdidos Período Vencido:"
        '
        'Label29
        '
        Me.Label29.Appearance = VBLibrary.VB6AppearanceConstants.vbFlat
        Me.Label29.AutoSize = True
        Me.Label29.BackColor = System.Drawing.SystemColors.Window
        Me.Label29.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label29.Location = New System.Drawing.Point(264, 408)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(178, 13)
        Me.Label29.TabIndex = 156
        Me.Label29.Text = "Dias Perdidos Período Proporcional:"
        '
        'Label30
        '
        Me.Label30.BackColor = System.Drawing.SystemColors.Control
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.ForeColor = System.Drawing.Color.Blue
        Me.Label30.Location = New System.Drawing.Point(264, 432)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(233, 33)
        Me.Label30.TabIndex = 155
        Me.Label30.Text = "As faltas serão reavaliadas e deduzidas do direito por ocasião do cálculo da resci" & _
            "são."
        '
        'frNovoSuperv
        '
        Me.frNovoSuperv.BackColor = System.Drawing.SystemColors.Control
        Me.frNovoSuperv.Controls.Add(Me.CRMATR2)
        Me.frNovoSuperv.Controls.Add(Me.Label58)
        Me.frNovoSuperv.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frNovoSuperv.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frNovoSuperv.Location = New System.Drawing.Point(519, 105)
        Me.frNovoSuperv.Name = "frNovoSuperv"
        Me.frNovoSuperv.Size = New System.Drawing.Size(495, 150)
        Me.frNovoSuperv.TabIndex = 4
        Me.frNovoSuperv.TabStop = False
        Me.frNovoSuperv.Text = "<Novo supervisor>"
        Me.frNovoSuperv.Visible = False
        '
        'CRMATR2
        '
        Me.CRMATR2.BackColor = System.Drawing.SystemColors.Control
        Me.CRMATR2.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.CRMATR2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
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
        Me.Label58.AutoSize = True
        Me.Label58.BackColor = System.Drawing.SystemColors.Control
        Me.Label58.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label58.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label58.Location = New System.Drawing.Point(5, 40)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(133, 13)
        Me.Label58.TabIndex = 6
        Me.Label58.Text = "Selecione um colaborador:"
        '
        'Picture1
        '
        Me.Picture1.BackColor = System.Drawing.SystemColors.Window
        Me.Picture1.BorderStyle = VBLibrary.VB6BorderStyleConstants.vbBSSolid
        Me.Picture1.Controls.Add(Me.Label27)
        Me.Picture1.Controls.Add(Me.Label1)
        Me.Picture1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Picture1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Picture1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Picture1.Location = New System.Drawing.Point(0, 0)
        Me.Picture1.Name = "Picture1"
        Me.Picture1.Size = New System.Drawing.Size(1018, 49)
        Me.Picture1.TabIndex = 0
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.BackColor = System.Drawing.SystemColors.Control
        Me.Label27.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label27.Location = New System.Drawing.Point(12, 8)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(219, 13)
        Me.Label27.TabIndex = 2
        Me.Label27.Text = "Manutenção de Seleção de Rescisão"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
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
        Me.CRTBAR1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CRTBAR1.Location = New System.Drawing.Point(0, 49)
        Me.CRTBAR1.Name = "CRTBAR1"
        Me.CRTBAR1.Size = New System.Drawing.Size(1018, 39)
        Me.CRTBAR1.TabIndex = 3
        '
        'f76SelRescisaoEditaNew
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BorderStyle = VBLibrary.VBRUN.FormBorderStyleConstants.vbFixedSingle
        Me.ClientSize = New System.Drawing.Size(1018, 593)
        Me.Controls.Add(Me.CRTBAR1)
        Me.Controls.Add(Me.Picture1)
        Me.Controls.Add(Me.frDados)
        Me.Controls.Add(Me.frNovoSuperv)
        Me.HelpContextID = 60204100
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(56, 43)
        Me.MaxButton = False
        Me.MinButton = False
        Me.MinimizeBox = False
        Me.Name = "f76SelRescisaoEditaNew"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Seleção de Rescisão"
        Me.frDados.ResumeLayout(False)
        Me.frDados.PerformLayout()
        CType(Me.SSTab1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SSTab1.ResumeLayout(False)
        Me.SSTab1_TabPage0.ResumeLayout(False)
        Me.SSTab1_TabPage0.PerformLayout()
        Me.SSTab1_TabPage1.ResumeLayout(False)
        Me.SSTab1_TabPage1.PerformLayout()
        Me.frAvPrevio.ResumeLayout(False)
        Me.frAvPrevio.PerformLayout()
        Me.frRecSefip.ResumeLayout(False)
        Me.SSTab1_TabPage2.ResumeLayout(False)
        Me.SSTab1_TabPage2.PerformLayout()
        Me.SSTab1_TabPage3.ResumeLayout(False)
        CType(Me.SSTab2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SSTab2.ResumeLayout(False)
        Me.SSTab2_TabPage0.ResumeLayout(False)
        Me.Frame1.ResumeLayout(False)
        Me.SSTab2_TabPage1.ResumeLayout(False)
        Me.fr13Sal.ResumeLayout(False)
        Me.fr13Sal.PerformLayout()
        Me.Frame3.ResumeLayout(False)
        Me.Frame2.ResumeLayout(False)
        Me.Frame4.ResumeLayout(False)
        Me.Frame4.PerformLayout()
        Me.Frame6.ResumeLayout(False)
        Me.Frame5.ResumeLayout(False)
        Me.Frame7.ResumeLayout(False)
        Me.Frame7.PerformLayout()
        Me.Frame8.ResumeLayout(False)
        Me.SSTab1_TabPage4.ResumeLayout(False)
        Me.SSTab1_TabPage4.PerformLayout()
        Me.SSTab1_TabPage5.ResumeLayout(False)
        Me.frSucessao.ResumeLayout(False)
        Me.frSucessao.PerformLayout()
        Me.frCancelamentoAvisoPrevio.ResumeLayout(False)
        Me.frCancelamentoAvisoPrevio.PerformLayout()
        Me.SSTab1_TabPage6.ResumeLayout(False)
        Me.Frame9.ResumeLayout(False)
        Me.Frame9.PerformLayout()
        CType(Me.PL1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CRMATR1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frNovoSuperv.ResumeLayout(False)
        Me.frNovoSuperv.PerformLayout()
        CType(Me.CRMATR2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Picture1.ResumeLayout(False)
        Me.Picture1.PerformLayout()
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
