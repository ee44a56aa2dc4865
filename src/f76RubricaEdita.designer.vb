Partial Class f76RubricaEdita
    Inherits VBLibrary.VB6Form

#Region "Windows Form Designer generated code "
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f76RubricaEdita))
        Me.cmdPlst_005 = New VBLibrary.VB6CommandButton()
        Me.cmdGrupoRubricas = New VBLibrary.VB6CommandButton()
        Me.Picture1 = New VBLibrary.VB6PictureBox()
        Me.Label13 = New VBLibrary.VB6Label()
        Me.Label18 = New VBLibrary.VB6Label()
        Me.cmdIncidencias = New VBLibrary.VB6CommandButton()
        Me.cmdFolhas = New VBLibrary.VB6CommandButton()
        Me.cmdBases = New VBLibrary.VB6CommandButton()
        Me.PL1 = New CRPLst80.PL()
        Me.SSTab1 = New VBLibrary.VB6SSTab()
        Me.SSTab1_TabPage0 = New System.Windows.Forms.TabPage()
        Me.Frame16 = New VBLibrary.VB6Frame()
        Me.frAdmPublica = New VBLibrary.VB6Frame()
        Me.Frame38 = New VBLibrary.VB6Frame()
        Me.opTetoLantalia_002 = New VBLibrary.VB6OptionButton()
        Me.opTetoLantalia_001 = New VBLibrary.VB6OptionButton()
        Me.opTetoLantalia_000 = New VBLibrary.VB6OptionButton()
        Me.VB6Label1 = New VBLibrary.VB6Label()
        Me.frDivCHDia = New VBLibrary.VB6Frame()
        Me.chkDivCHDia = New VBLibrary.VB6CheckBox()
        Me.txVincul = New VBLibrary.VB6TextBox()
        Me.txCodReg = New VBLibrary.VB6TextBox()
        Me.cbNatRub = New VBLibrary.VB6ComboBox()
        Me.cbTpRub = New VBLibrary.VB6ComboBox()
        Me.txTpRef = New VBLibrary.VB6TextBox()
        Me.txNomeRed = New VBLibrary.VB6TextBox()
        Me.cmdAjustePrior = New VBLibrary.VB6CommandButton()
        Me.txPrior = New VBLibrary.VB6TextBox()
        Me.cmdPlst_001 = New VBLibrary.VB6CommandButton()
        Me.cmdPlst_002 = New VBLibrary.VB6CommandButton()
        Me.cmdPlst_003 = New VBLibrary.VB6CommandButton()
        Me.frESInformativa = New VBLibrary.VB6Frame()
        Me.opESInformativa_000 = New VBLibrary.VB6OptionButton()
        Me.opESInformativa_001 = New VBLibrary.VB6OptionButton()
        Me.Label3 = New VBLibrary.VB6Label()
        Me.Label5 = New VBLibrary.VB6Label()
        Me.Label17 = New VBLibrary.VB6Label()
        Me.Label12 = New VBLibrary.VB6Label()
        Me.Label6 = New VBLibrary.VB6Label()
        Me.Label4 = New VBLibrary.VB6Label()
        Me.Label14 = New VBLibrary.VB6Label()
        Me.SSTab1_TabPage1 = New System.Windows.Forms.TabPage()
        Me.frEnqRFx = New VBLibrary.VB6Frame()
        Me.opVigRFx_002 = New VBLibrary.VB6OptionButton()
        Me.opVigRFx_001 = New VBLibrary.VB6OptionButton()
        Me.opVigRFx_000 = New VBLibrary.VB6OptionButton()
        Me.chkHabil = New VBLibrary.VB6CheckBox()
        Me.frRateio = New VBLibrary.VB6Frame()
        Me.opRateio_007 = New VBLibrary.VB6OptionButton()
        Me.opRateio_006 = New VBLibrary.VB6OptionButton()
        Me.opRateio_005 = New VBLibrary.VB6OptionButton()
        Me.opRateio_004 = New VBLibrary.VB6OptionButton()
        Me.opRateio_003 = New VBLibrary.VB6OptionButton()
        Me.opRateio_002 = New VBLibrary.VB6OptionButton()
        Me.cmdPlst_004 = New VBLibrary.VB6CommandButton()
        Me.txRubrBase = New VBLibrary.VB6TextBox()
        Me.opRateio_001 = New VBLibrary.VB6OptionButton()
        Me.opRateio_000 = New VBLibrary.VB6OptionButton()
        Me.Label11 = New VBLibrary.VB6Label()
        Me.chkAss_002 = New VBLibrary.VB6CheckBox()
        Me.chkAss_001 = New VBLibrary.VB6CheckBox()
        Me.chkAss_000 = New VBLibrary.VB6CheckBox()
        Me.SSTab1_TabPage2 = New System.Windows.Forms.TabPage()
        Me.txESObservacao = New VBLibrary.VB6TextBox()
        Me.txOrdEmis = New VBLibrary.VB6TextBox()
        Me.frOpImp = New VBLibrary.VB6Frame()
        Me.chkImp_000 = New VBLibrary.VB6CheckBox()
        Me.chkImp_001 = New VBLibrary.VB6CheckBox()
        Me.chkImp_002 = New VBLibrary.VB6CheckBox()
        Me.chkImprime = New VBLibrary.VB6CheckBox()
        Me.Label24 = New VBLibrary.VB6Label()
        Me.lblOrdEmis = New VBLibrary.VB6Label()
        Me.SSTab1_TabPage3 = New System.Windows.Forms.TabPage()
        Me.Frame17 = New VBLibrary.VB6Frame()
        Me.txValMax = New VBLibrary.VB6TextBox()
        Me.txValMin = New VBLibrary.VB6TextBox()
        Me.txRefMax = New VBLibrary.VB6TextBox()
        Me.txRefMin = New VBLibrary.VB6TextBox()
        Me.Label16 = New VBLibrary.VB6Label()
        Me.Label15 = New VBLibrary.VB6Label()
        Me.Label10 = New VBLibrary.VB6Label()
        Me.Label9 = New VBLibrary.VB6Label()
        Me.Label8 = New VBLibrary.VB6Label()
        Me.Label7 = New VBLibrary.VB6Label()
        Me.SSTab1_TabPage4 = New System.Windows.Forms.TabPage()
        Me.cbESContrCPRP = New VBLibrary.VB6ComboBox()
        Me.Label80 = New VBLibrary.VB6Label()
        Me.Label19 = New VBLibrary.VB6Label()
        Me.Label20 = New VBLibrary.VB6Label()
        Me.Label21 = New VBLibrary.VB6Label()
        Me.Label22 = New VBLibrary.VB6Label()
        Me.Label23 = New VBLibrary.VB6Label()
        Me.lblESNatRub = New VBLibrary.VB6Label()
        Me.txESCodNatRub = New VBLibrary.VB6TextBox()
        Me.cmdPlst_000 = New VBLibrary.VB6CommandButton()
        Me.cbESINSS = New VBLibrary.VB6ComboBox()
        Me.cbESIRRF = New VBLibrary.VB6ComboBox()
        Me.cbESFGTS = New VBLibrary.VB6ComboBox()
        Me.cbESContrSind = New VBLibrary.VB6ComboBox()
        Me.Frame10 = New VBLibrary.VB6Frame()
        Me.chkESRepResc = New VBLibrary.VB6CheckBox()
        Me.chkESRepFerias = New VBLibrary.VB6CheckBox()
        Me.chkESRep13S = New VBLibrary.VB6CheckBox()
        Me.chkESRepDSR = New VBLibrary.VB6CheckBox()
        Me.Frame13 = New VBLibrary.VB6Frame()
        Me.chkAlimFator = New VBLibrary.VB6CheckBox()
        Me.txESFator = New VBLibrary.VB6TextBox()
        Me.Label28 = New VBLibrary.VB6Label()
        Me.Frame14 = New VBLibrary.VB6Frame()
        Me.chkAlimVlUnit = New VBLibrary.VB6CheckBox()
        Me.txESVlUnit = New VBLibrary.VB6TextBox()
        Me.Label65 = New VBLibrary.VB6Label()
        Me.Frame15 = New VBLibrary.VB6Frame()
        Me.opCompEvento_002 = New VBLibrary.VB6OptionButton()
        Me.opCompEvento_001 = New VBLibrary.VB6OptionButton()
        Me.opCompEvento_000 = New VBLibrary.VB6OptionButton()
        Me.SSTab1_TabPage5 = New System.Windows.Forms.TabPage()
        Me.SSTab2 = New VBLibrary.VB6SSTab()
        Me.SSTab2_TabPage0 = New System.Windows.Forms.TabPage()
        Me.SSTab3 = New VBLibrary.VB6SSTab()
        Me.SSTab3_TabPage0 = New System.Windows.Forms.TabPage()
        Me.Frame1 = New VBLibrary.VB6Frame()
        Me.cmdPlst_007 = New VBLibrary.VB6CommandButton()
        Me.frESProcINSSContr = New VBLibrary.VB6Frame()
        Me.opESProcINSSContr_001 = New VBLibrary.VB6OptionButton()
        Me.opESProcINSSContr_000 = New VBLibrary.VB6OptionButton()
        Me.txESProcINSS = New VBLibrary.VB6TextBox()
        Me.cmdPlst_037 = New VBLibrary.VB6CommandButton()
        Me.Frame2 = New VBLibrary.VB6Frame()
        Me.opESProc1INSSContr_000 = New VBLibrary.VB6OptionButton()
        Me.opESProc1INSSContr_001 = New VBLibrary.VB6OptionButton()
        Me.txESProcINSS1 = New VBLibrary.VB6TextBox()
        Me.cmdPlst_038 = New VBLibrary.VB6CommandButton()
        Me.Frame3 = New VBLibrary.VB6Frame()
        Me.opESProc2INSSContr_001 = New VBLibrary.VB6OptionButton()
        Me.opESProc2INSSContr_000 = New VBLibrary.VB6OptionButton()
        Me.txESProcINSS2 = New VBLibrary.VB6TextBox()
        Me.cmdPlst_039 = New VBLibrary.VB6CommandButton()
        Me.Frame5 = New VBLibrary.VB6Frame()
        Me.opESProc3INSSContr_000 = New VBLibrary.VB6OptionButton()
        Me.opESProc3INSSContr_001 = New VBLibrary.VB6OptionButton()
        Me.txESProcINSS3 = New VBLibrary.VB6TextBox()
        Me.cmdPlst_040 = New VBLibrary.VB6CommandButton()
        Me.Frame7 = New VBLibrary.VB6Frame()
        Me.opESProc4INSSContr_000 = New VBLibrary.VB6OptionButton()
        Me.opESProc4INSSContr_001 = New VBLibrary.VB6OptionButton()
        Me.txESProcINSS4 = New VBLibrary.VB6TextBox()
        Me.cmdPlst_041 = New VBLibrary.VB6CommandButton()
        Me.Frame9 = New VBLibrary.VB6Frame()
        Me.opESProc5INSSContr_000 = New VBLibrary.VB6OptionButton()
        Me.opESProc5INSSContr_001 = New VBLibrary.VB6OptionButton()
        Me.txESProcINSS5 = New VBLibrary.VB6TextBox()
        Me.cmdPlst_042 = New VBLibrary.VB6CommandButton()
        Me.Frame11 = New VBLibrary.VB6Frame()
        Me.opESProc6INSSContr_000 = New VBLibrary.VB6OptionButton()
        Me.opESProc6INSSContr_001 = New VBLibrary.VB6OptionButton()
        Me.txESProcINSS6 = New VBLibrary.VB6TextBox()
        Me.cmdPlst_043 = New VBLibrary.VB6CommandButton()
        Me.Frame12 = New VBLibrary.VB6Frame()
        Me.opESProc7INSSContr_000 = New VBLibrary.VB6OptionButton()
        Me.opESProc7INSSContr_001 = New VBLibrary.VB6OptionButton()
        Me.txESProcINSS7 = New VBLibrary.VB6TextBox()
        Me.Label29_000 = New VBLibrary.VB6Label()
        Me.Label29_001 = New VBLibrary.VB6Label()
        Me.Label29_002 = New VBLibrary.VB6Label()
        Me.Label29_003 = New VBLibrary.VB6Label()
        Me.Label29_004 = New VBLibrary.VB6Label()
        Me.Label29_005 = New VBLibrary.VB6Label()
        Me.Label29_006 = New VBLibrary.VB6Label()
        Me.Label29_007 = New VBLibrary.VB6Label()
        Me.SSTab3_TabPage1 = New System.Windows.Forms.TabPage()
        Me.Frame19 = New VBLibrary.VB6Frame()
        Me.txESProcINSS15 = New VBLibrary.VB6TextBox()
        Me.Frame27 = New VBLibrary.VB6Frame()
        Me.opESProc15INSSContr_001 = New VBLibrary.VB6OptionButton()
        Me.opESProc15INSSContr_000 = New VBLibrary.VB6OptionButton()
        Me.cmdPlst_051 = New VBLibrary.VB6CommandButton()
        Me.txESProcINSS14 = New VBLibrary.VB6TextBox()
        Me.Frame26 = New VBLibrary.VB6Frame()
        Me.opESProc14INSSContr_001 = New VBLibrary.VB6OptionButton()
        Me.opESProc14INSSContr_000 = New VBLibrary.VB6OptionButton()
        Me.cmdPlst_050 = New VBLibrary.VB6CommandButton()
        Me.txESProcINSS13 = New VBLibrary.VB6TextBox()
        Me.Frame25 = New VBLibrary.VB6Frame()
        Me.opESProc13INSSContr_001 = New VBLibrary.VB6OptionButton()
        Me.opESProc13INSSContr_000 = New VBLibrary.VB6OptionButton()
        Me.cmdPlst_049 = New VBLibrary.VB6CommandButton()
        Me.txESProcINSS12 = New VBLibrary.VB6TextBox()
        Me.Frame24 = New VBLibrary.VB6Frame()
        Me.opESProc12INSSContr_001 = New VBLibrary.VB6OptionButton()
        Me.opESProc12INSSContr_000 = New VBLibrary.VB6OptionButton()
        Me.cmdPlst_048 = New VBLibrary.VB6CommandButton()
        Me.txESProcINSS11 = New VBLibrary.VB6TextBox()
        Me.Frame23 = New VBLibrary.VB6Frame()
        Me.opESProc11INSSContr_001 = New VBLibrary.VB6OptionButton()
        Me.opESProc11INSSContr_000 = New VBLibrary.VB6OptionButton()
        Me.cmdPlst_047 = New VBLibrary.VB6CommandButton()
        Me.txESProcINSS10 = New VBLibrary.VB6TextBox()
        Me.Frame22 = New VBLibrary.VB6Frame()
        Me.opESProc10INSSContr_000 = New VBLibrary.VB6OptionButton()
        Me.opESProc10INSSContr_001 = New VBLibrary.VB6OptionButton()
        Me.cmdPlst_046 = New VBLibrary.VB6CommandButton()
        Me.txESProcINSS9 = New VBLibrary.VB6TextBox()
        Me.Frame21 = New VBLibrary.VB6Frame()
        Me.opESProc9INSSContr_001 = New VBLibrary.VB6OptionButton()
        Me.opESProc9INSSContr_000 = New VBLibrary.VB6OptionButton()
        Me.cmdPlst_045 = New VBLibrary.VB6CommandButton()
        Me.txESProcINSS8 = New VBLibrary.VB6TextBox()
        Me.Frame20 = New VBLibrary.VB6Frame()
        Me.opESProc8INSSContr_000 = New VBLibrary.VB6OptionButton()
        Me.opESProc8INSSContr_001 = New VBLibrary.VB6OptionButton()
        Me.cmdPlst_044 = New VBLibrary.VB6CommandButton()
        Me.Label29_015 = New VBLibrary.VB6Label()
        Me.Label29_014 = New VBLibrary.VB6Label()
        Me.Label29_013 = New VBLibrary.VB6Label()
        Me.Label29_012 = New VBLibrary.VB6Label()
        Me.Label29_011 = New VBLibrary.VB6Label()
        Me.Label29_010 = New VBLibrary.VB6Label()
        Me.Label29_009 = New VBLibrary.VB6Label()
        Me.Label29_008 = New VBLibrary.VB6Label()
        Me.SSTab2_TabPage1 = New System.Windows.Forms.TabPage()
        Me.Frame4 = New VBLibrary.VB6Frame()
        Me.txESProcIRRF9 = New VBLibrary.VB6TextBox()
        Me.cmdPlst_018 = New VBLibrary.VB6CommandButton()
        Me.txESProcIRRF8 = New VBLibrary.VB6TextBox()
        Me.cmdPlst_017 = New VBLibrary.VB6CommandButton()
        Me.txESProcIRRF7 = New VBLibrary.VB6TextBox()
        Me.cmdPlst_016 = New VBLibrary.VB6CommandButton()
        Me.txESProcIRRF6 = New VBLibrary.VB6TextBox()
        Me.cmdPlst_015 = New VBLibrary.VB6CommandButton()
        Me.txESProcIRRF5 = New VBLibrary.VB6TextBox()
        Me.cmdPlst_014 = New VBLibrary.VB6CommandButton()
        Me.txESProcIRRF4 = New VBLibrary.VB6TextBox()
        Me.cmdPlst_013 = New VBLibrary.VB6CommandButton()
        Me.txESProcIRRF3 = New VBLibrary.VB6TextBox()
        Me.cmdPlst_012 = New VBLibrary.VB6CommandButton()
        Me.txESProcIRRF2 = New VBLibrary.VB6TextBox()
        Me.cmdPlst_011 = New VBLibrary.VB6CommandButton()
        Me.txESProcIRRF1 = New VBLibrary.VB6TextBox()
        Me.cmdPlst_010 = New VBLibrary.VB6CommandButton()
        Me.txESProcIRRF = New VBLibrary.VB6TextBox()
        Me.cmdPlst_006 = New VBLibrary.VB6CommandButton()
        Me.Label30_009 = New VBLibrary.VB6Label()
        Me.Label30_008 = New VBLibrary.VB6Label()
        Me.Label30_007 = New VBLibrary.VB6Label()
        Me.Label30_006 = New VBLibrary.VB6Label()
        Me.Label30_005 = New VBLibrary.VB6Label()
        Me.Label30_004 = New VBLibrary.VB6Label()
        Me.Label30_003 = New VBLibrary.VB6Label()
        Me.Label30_002 = New VBLibrary.VB6Label()
        Me.Label30_001 = New VBLibrary.VB6Label()
        Me.Label30_000 = New VBLibrary.VB6Label()
        Me.SSTab2_TabPage2 = New System.Windows.Forms.TabPage()
        Me.Frame6 = New VBLibrary.VB6Frame()
        Me.txESProcFGTS9 = New VBLibrary.VB6TextBox()
        Me.cmdPlst_027 = New VBLibrary.VB6CommandButton()
        Me.txESProcFGTS8 = New VBLibrary.VB6TextBox()
        Me.cmdPlst_026 = New VBLibrary.VB6CommandButton()
        Me.txESProcFGTS7 = New VBLibrary.VB6TextBox()
        Me.cmdPlst_025 = New VBLibrary.VB6CommandButton()
        Me.txESProcFGTS6 = New VBLibrary.VB6TextBox()
        Me.cmdPlst_024 = New VBLibrary.VB6CommandButton()
        Me.txESProcFGTS5 = New VBLibrary.VB6TextBox()
        Me.cmdPlst_023 = New VBLibrary.VB6CommandButton()
        Me.txESProcFGTS4 = New VBLibrary.VB6TextBox()
        Me.cmdPlst_022 = New VBLibrary.VB6CommandButton()
        Me.txESProcFGTS3 = New VBLibrary.VB6TextBox()
        Me.cmdPlst_021 = New VBLibrary.VB6CommandButton()
        Me.txESProcFGTS2 = New VBLibrary.VB6TextBox()
        Me.cmdPlst_020 = New VBLibrary.VB6CommandButton()
        Me.txESProcFGTS1 = New VBLibrary.VB6TextBox()
        Me.cmdPlst_019 = New VBLibrary.VB6CommandButton()
        Me.txESProcFGTS = New VBLibrary.VB6TextBox()
        Me.cmdPlst_008 = New VBLibrary.VB6CommandButton()
        Me.Label31_009 = New VBLibrary.VB6Label()
        Me.Label31_008 = New VBLibrary.VB6Label()
        Me.Label31_007 = New VBLibrary.VB6Label()
        Me.Label31_006 = New VBLibrary.VB6Label()
        Me.Label31_005 = New VBLibrary.VB6Label()
        Me.Label31_004 = New VBLibrary.VB6Label()
        Me.Label31_003 = New VBLibrary.VB6Label()
        Me.Label31_002 = New VBLibrary.VB6Label()
        Me.Label31_001 = New VBLibrary.VB6Label()
        Me.Label31_000 = New VBLibrary.VB6Label()
        Me.SSTab2_TabPage3 = New System.Windows.Forms.TabPage()
        Me.Frame8 = New VBLibrary.VB6Frame()
        Me.txESProcContrSind1 = New VBLibrary.VB6TextBox()
        Me.txESProcContrSind9 = New VBLibrary.VB6TextBox()
        Me.cmdPlst_036 = New VBLibrary.VB6CommandButton()
        Me.txESProcContrSind8 = New VBLibrary.VB6TextBox()
        Me.cmdPlst_035 = New VBLibrary.VB6CommandButton()
        Me.txESProcContrSind7 = New VBLibrary.VB6TextBox()
        Me.cmdPlst_034 = New VBLibrary.VB6CommandButton()
        Me.txESProcContrSind6 = New VBLibrary.VB6TextBox()
        Me.cmdPlst_033 = New VBLibrary.VB6CommandButton()
        Me.txESProcContrSind5 = New VBLibrary.VB6TextBox()
        Me.cmdPlst_032 = New VBLibrary.VB6CommandButton()
        Me.txESProcContrSind4 = New VBLibrary.VB6TextBox()
        Me.cmdPlst_031 = New VBLibrary.VB6CommandButton()
        Me.txESProcContrSind3 = New VBLibrary.VB6TextBox()
        Me.cmdPlst_030 = New VBLibrary.VB6CommandButton()
        Me.txESProcContrSind2 = New VBLibrary.VB6TextBox()
        Me.cmdPlst_029 = New VBLibrary.VB6CommandButton()
        Me.cmdPlst_028 = New VBLibrary.VB6CommandButton()
        Me.txESProcContrSind = New VBLibrary.VB6TextBox()
        Me.cmdPlst_009 = New VBLibrary.VB6CommandButton()
        Me.Label57 = New VBLibrary.VB6Label()
        Me.Label56 = New VBLibrary.VB6Label()
        Me.Label55 = New VBLibrary.VB6Label()
        Me.Label54 = New VBLibrary.VB6Label()
        Me.Label53 = New VBLibrary.VB6Label()
        Me.Label52 = New VBLibrary.VB6Label()
        Me.Label51 = New VBLibrary.VB6Label()
        Me.Label50 = New VBLibrary.VB6Label()
        Me.Label49 = New VBLibrary.VB6Label()
        Me.Label32 = New VBLibrary.VB6Label()
        Me.SSTab2_TabPage4 = New System.Windows.Forms.TabPage()
        Me.Frame28 = New VBLibrary.VB6Frame()
        Me.Frame36 = New VBLibrary.VB6Frame()
        Me.opESProc7RPPSContr_000 = New VBLibrary.VB6OptionButton()
        Me.opESProc7RPPSContr_001 = New VBLibrary.VB6OptionButton()
        Me.opESProc7RPPSContr_002 = New VBLibrary.VB6OptionButton()
        Me.Frame35 = New VBLibrary.VB6Frame()
        Me.opESProc6RPPSContr_002 = New VBLibrary.VB6OptionButton()
        Me.opESProc6RPPSContr_001 = New VBLibrary.VB6OptionButton()
        Me.opESProc6RPPSContr_000 = New VBLibrary.VB6OptionButton()
        Me.Frame34 = New VBLibrary.VB6Frame()
        Me.opESProc5RPPSContr_000 = New VBLibrary.VB6OptionButton()
        Me.opESProc5RPPSContr_001 = New VBLibrary.VB6OptionButton()
        Me.opESProc5RPPSContr_002 = New VBLibrary.VB6OptionButton()
        Me.Frame33 = New VBLibrary.VB6Frame()
        Me.opESProc4RPPSContr_002 = New VBLibrary.VB6OptionButton()
        Me.opESProc4RPPSContr_001 = New VBLibrary.VB6OptionButton()
        Me.opESProc4RPPSContr_000 = New VBLibrary.VB6OptionButton()
        Me.Frame32 = New VBLibrary.VB6Frame()
        Me.opESProc3RPPSContr_000 = New VBLibrary.VB6OptionButton()
        Me.opESProc3RPPSContr_001 = New VBLibrary.VB6OptionButton()
        Me.opESProc3RPPSContr_002 = New VBLibrary.VB6OptionButton()
        Me.Frame31 = New VBLibrary.VB6Frame()
        Me.opESProc2RPPSContr_002 = New VBLibrary.VB6OptionButton()
        Me.opESProc2RPPSContr_001 = New VBLibrary.VB6OptionButton()
        Me.opESProc2RPPSContr_000 = New VBLibrary.VB6OptionButton()
        Me.Frame30 = New VBLibrary.VB6Frame()
        Me.opESProc1RPPSContr_000 = New VBLibrary.VB6OptionButton()
        Me.opESProc1RPPSContr_001 = New VBLibrary.VB6OptionButton()
        Me.opESProc1RPPSContr_002 = New VBLibrary.VB6OptionButton()
        Me.txESProcRPPS7 = New VBLibrary.VB6TextBox()
        Me.cmdPlst_059 = New VBLibrary.VB6CommandButton()
        Me.txESProcRPPS6 = New VBLibrary.VB6TextBox()
        Me.cmdPlst_058 = New VBLibrary.VB6CommandButton()
        Me.txESProcRPPS5 = New VBLibrary.VB6TextBox()
        Me.cmdPlst_057 = New VBLibrary.VB6CommandButton()
        Me.txESProcRPPS4 = New VBLibrary.VB6TextBox()
        Me.cmdPlst_056 = New VBLibrary.VB6CommandButton()
        Me.txESProcRPPS3 = New VBLibrary.VB6TextBox()
        Me.cmdPlst_055 = New VBLibrary.VB6CommandButton()
        Me.txESProcRPPS2 = New VBLibrary.VB6TextBox()
        Me.cmdPlst_054 = New VBLibrary.VB6CommandButton()
        Me.txESProcRPPS1 = New VBLibrary.VB6TextBox()
        Me.cmdPlst_053 = New VBLibrary.VB6CommandButton()
        Me.txESProcRPPS = New VBLibrary.VB6TextBox()
        Me.Frame29 = New VBLibrary.VB6Frame()
        Me.opESProcRPPSContr_002 = New VBLibrary.VB6OptionButton()
        Me.opESProcRPPSContr_001 = New VBLibrary.VB6OptionButton()
        Me.opESProcRPPSContr_000 = New VBLibrary.VB6OptionButton()
        Me.cmdPlst_052 = New VBLibrary.VB6CommandButton()
        Me.Label29_023 = New VBLibrary.VB6Label()
        Me.Label29_022 = New VBLibrary.VB6Label()
        Me.Label29_021 = New VBLibrary.VB6Label()
        Me.Label29_020 = New VBLibrary.VB6Label()
        Me.Label29_019 = New VBLibrary.VB6Label()
        Me.Label29_018 = New VBLibrary.VB6Label()
        Me.Label29_017 = New VBLibrary.VB6Label()
        Me.Label29_016 = New VBLibrary.VB6Label()
        Me.SSTab2_TabPage5 = New System.Windows.Forms.TabPage()
        Me.Frame18 = New VBLibrary.VB6Frame()
        Me.cbESContrSindProc = New VBLibrary.VB6ComboBox()
        Me.cbESFGTSProc = New VBLibrary.VB6ComboBox()
        Me.cbESIRRFProc = New VBLibrary.VB6ComboBox()
        Me.cbESINSSProc = New VBLibrary.VB6ComboBox()
        Me.cbESContrCPRPProc = New VBLibrary.VB6ComboBox()
        Me.Label66 = New VBLibrary.VB6Label()
        Me.Label67 = New VBLibrary.VB6Label()
        Me.Label68 = New VBLibrary.VB6Label()
        Me.Label69 = New VBLibrary.VB6Label()
        Me.Label70 = New VBLibrary.VB6Label()
        Me.Label79 = New VBLibrary.VB6Label()
        Me.cbFilial = New VBLibrary.VB6ComboBox()
        Me.Label34 = New VBLibrary.VB6Label()
        Me.Shape2 = New VBLibrary.VB6Shape()
        Me.txDenom = New VBLibrary.VB6TextBox()
        Me.txCodRub = New VBLibrary.VB6TextBox()
        Me.CRTBAR1 = New CRToolBar80.CRTBAR()
        Me.Label2 = New VBLibrary.VB6Label()
        Me.Label1 = New VBLibrary.VB6Label()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Picture1.SuspendLayout()
        CType(Me.PL1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SSTab1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SSTab1.SuspendLayout()
        Me.SSTab1_TabPage0.SuspendLayout()
        Me.Frame16.SuspendLayout()
        Me.frAdmPublica.SuspendLayout()
        Me.Frame38.SuspendLayout()
        Me.frDivCHDia.SuspendLayout()
        Me.frESInformativa.SuspendLayout()
        Me.SSTab1_TabPage1.SuspendLayout()
        Me.frEnqRFx.SuspendLayout()
        Me.frRateio.SuspendLayout()
        Me.SSTab1_TabPage2.SuspendLayout()
        Me.frOpImp.SuspendLayout()
        Me.SSTab1_TabPage3.SuspendLayout()
        Me.Frame17.SuspendLayout()
        Me.SSTab1_TabPage4.SuspendLayout()
        Me.Frame10.SuspendLayout()
        Me.Frame13.SuspendLayout()
        Me.Frame14.SuspendLayout()
        Me.Frame15.SuspendLayout()
        Me.SSTab1_TabPage5.SuspendLayout()
        CType(Me.SSTab2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SSTab2.SuspendLayout()
        Me.SSTab2_TabPage0.SuspendLayout()
        CType(Me.SSTab3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SSTab3.SuspendLayout()
        Me.SSTab3_TabPage0.SuspendLayout()
        Me.Frame1.SuspendLayout()
        Me.frESProcINSSContr.SuspendLayout()
        Me.Frame2.SuspendLayout()
        Me.Frame3.SuspendLayout()
        Me.Frame5.SuspendLayout()
        Me.Frame7.SuspendLayout()
        Me.Frame9.SuspendLayout()
        Me.Frame11.SuspendLayout()
        Me.Frame12.SuspendLayout()
        Me.SSTab3_TabPage1.SuspendLayout()
        Me.Frame19.SuspendLayout()
        Me.Frame27.SuspendLayout()
        Me.Frame26.SuspendLayout()
        Me.Frame25.SuspendLayout()
        Me.Frame24.SuspendLayout()
        Me.Frame23.SuspendLayout()
        Me.Frame22.SuspendLayout()
        Me.Frame21.SuspendLayout()
        Me.Frame20.SuspendLayout()
        Me.SSTab2_TabPage1.SuspendLayout()
        Me.Frame4.SuspendLayout()
        Me.SSTab2_TabPage2.SuspendLayout()
        Me.Frame6.SuspendLayout()
        Me.SSTab2_TabPage3.SuspendLayout()
        Me.Frame8.SuspendLayout()
        Me.SSTab2_TabPage4.SuspendLayout()
        Me.Frame28.SuspendLayout()
        Me.Frame36.SuspendLayout()
        Me.Frame35.SuspendLayout()
        Me.Frame34.SuspendLayout()
        Me.Frame33.SuspendLayout()
        Me.Frame32.SuspendLayout()
        Me.Frame31.SuspendLayout()
        Me.Frame30.SuspendLayout()
        Me.Frame29.SuspendLayout()
        Me.SSTab2_TabPage5.SuspendLayout()
        Me.Frame18.SuspendLayout()
        CType(Me.Shape2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdPlst_005
        '
        Me.cmdPlst_005.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPlst_005.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPlst_005.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPlst_005.Location = New System.Drawing.Point(166, 95)
        Me.cmdPlst_005.Name = "cmdPlst_005"
        Me.cmdPlst_005.Picture = CType(resources.GetObject("cmdPlst_005.Picture"), System.Drawing.Image)
        Me.cmdPlst_005.Size = New System.Drawing.Size(24, 22)
        Me.cmdPlst_005.TabIndex = 40
        Me.cmdPlst_005.Text = "..."
        Me.cmdPlst_005.UseVisualStyleBackColor = False
        '
        'cmdGrupoRubricas
        '
        Me.cmdGrupoRubricas.BackColor = System.Drawing.SystemColors.Control
        Me.cmdGrupoRubricas.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdGrupoRubricas.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdGrupoRubricas.Location = New System.Drawing.Point(125, 536)
        Me.cmdGrupoRubricas.Name = "cmdGrupoRubricas"
        Me.cmdGrupoRubricas.Size = New System.Drawing.Size(134, 22)
        Me.cmdGrupoRubricas.TabIndex = 39
        Me.cmdGrupoRubricas.Text = "&Grupos de Rubricas"
        Me.cmdGrupoRubricas.UseVisualStyleBackColor = False
        '
        'Picture1
        '
        Me.Picture1.BackColor = System.Drawing.SystemColors.Window
        Me.Picture1.BorderStyle = VBLibrary.VB6BorderStyleConstants.FixedSingle
        Me.Picture1.Controls.Add(Me.Label13)
        Me.Picture1.Controls.Add(Me.Label18)
        Me.Picture1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Picture1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Picture1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Picture1.Location = New System.Drawing.Point(0, 0)
        Me.Picture1.Name = "Picture1"
        Me.Picture1.Size = New System.Drawing.Size(528, 49)
        Me.Picture1.TabIndex = 30
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.SystemColors.Control
        Me.Label13.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Location = New System.Drawing.Point(12, 4)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(131, 13)
        Me.Label13.TabIndex = 31
        Me.Label13.Text = "Manutenção Rubricas"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.SystemColors.Control
        Me.Label18.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label18.Location = New System.Drawing.Point(36, 24)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(282, 13)
        Me.Label18.TabIndex = 32
        Me.Label18.Text = "Permite incluir e alterar as especificações de uma Rubrica."
        '
        'cmdIncidencias
        '
        Me.cmdIncidencias.BackColor = System.Drawing.SystemColors.Control
        Me.cmdIncidencias.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdIncidencias.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdIncidencias.Location = New System.Drawing.Point(415, 536)
        Me.cmdIncidencias.Name = "cmdIncidencias"
        Me.cmdIncidencias.Size = New System.Drawing.Size(78, 22)
        Me.cmdIncidencias.TabIndex = 20
        Me.cmdIncidencias.Text = "I&ncidências"
        Me.cmdIncidencias.UseVisualStyleBackColor = False
        '
        'cmdFolhas
        '
        Me.cmdFolhas.BackColor = System.Drawing.SystemColors.Control
        Me.cmdFolhas.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdFolhas.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdFolhas.Location = New System.Drawing.Point(263, 536)
        Me.cmdFolhas.Name = "cmdFolhas"
        Me.cmdFolhas.Size = New System.Drawing.Size(73, 22)
        Me.cmdFolhas.TabIndex = 17
        Me.cmdFolhas.Text = "&Folhas"
        Me.cmdFolhas.UseVisualStyleBackColor = False
        '
        'cmdBases
        '
        Me.cmdBases.BackColor = System.Drawing.SystemColors.Control
        Me.cmdBases.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdBases.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdBases.Location = New System.Drawing.Point(339, 536)
        Me.cmdBases.Name = "cmdBases"
        Me.cmdBases.Size = New System.Drawing.Size(73, 22)
        Me.cmdBases.TabIndex = 16
        Me.cmdBases.Text = "&Bases"
        Me.cmdBases.UseVisualStyleBackColor = False
        '
        'PL1
        '
        Me.PL1.AutoRedraw = True
        Me.PL1.BackColor = System.Drawing.SystemColors.Control
        Me.PL1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PL1.InvisibleAtRuntime = True
        Me.PL1.KeyPreview = True
        Me.PL1.Location = New System.Drawing.Point(4, 536)
        Me.PL1.Name = "PL1"
        Me.PL1.Size = New System.Drawing.Size(22, 22)
        Me.PL1.TabIndex = 41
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
        Me.SSTab1.Location = New System.Drawing.Point(8, 140)
        Me.SSTab1.Multiline = True
        Me.SSTab1.Name = "SSTab1"
        Me.SSTab1.SelectedIndex = 0
        Me.SSTab1.ShowToolTips = True
        Me.SSTab1.Size = New System.Drawing.Size(514, 385)
        Me.SSTab1.SizeMode = System.Windows.Forms.TabSizeMode.FillToRight
        Me.SSTab1.Tab = 0
        Me.SSTab1.TabCaptionAlignment = System.Drawing.StringAlignment.Center
        Me.SSTab1.TabIndex = 21
        Me.SSTab1.TabMaxWidth = 0!
        '
        'SSTab1_TabPage0
        '
        Me.SSTab1_TabPage0.BackColor = System.Drawing.SystemColors.Control
        Me.SSTab1_TabPage0.Controls.Add(Me.Frame16)
        Me.SSTab1_TabPage0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab1_TabPage0.Location = New System.Drawing.Point(4, 24)
        Me.SSTab1_TabPage0.Name = "SSTab1_TabPage0"
        Me.SSTab1_TabPage0.Size = New System.Drawing.Size(506, 357)
        Me.SSTab1_TabPage0.TabIndex = 0
        Me.SSTab1_TabPage0.Text = "Geral"
        '
        'Frame16
        '
        Me.Frame16.BackColor = System.Drawing.SystemColors.Control
        Me.Frame16.Controls.Add(Me.frAdmPublica)
        Me.Frame16.Controls.Add(Me.frDivCHDia)
        Me.Frame16.Controls.Add(Me.txVincul)
        Me.Frame16.Controls.Add(Me.txCodReg)
        Me.Frame16.Controls.Add(Me.cbNatRub)
        Me.Frame16.Controls.Add(Me.cbTpRub)
        Me.Frame16.Controls.Add(Me.txTpRef)
        Me.Frame16.Controls.Add(Me.txNomeRed)
        Me.Frame16.Controls.Add(Me.cmdAjustePrior)
        Me.Frame16.Controls.Add(Me.txPrior)
        Me.Frame16.Controls.Add(Me.cmdPlst_001)
        Me.Frame16.Controls.Add(Me.cmdPlst_002)
        Me.Frame16.Controls.Add(Me.cmdPlst_003)
        Me.Frame16.Controls.Add(Me.frESInformativa)
        Me.Frame16.Controls.Add(Me.Label3)
        Me.Frame16.Controls.Add(Me.Label5)
        Me.Frame16.Controls.Add(Me.Label17)
        Me.Frame16.Controls.Add(Me.Label12)
        Me.Frame16.Controls.Add(Me.Label6)
        Me.Frame16.Controls.Add(Me.Label4)
        Me.Frame16.Controls.Add(Me.Label14)
        Me.Frame16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame16.Location = New System.Drawing.Point(12, 19)
        Me.Frame16.Name = "Frame16"
        Me.Frame16.Size = New System.Drawing.Size(483, 314)
        Me.Frame16.TabIndex = 163
        Me.Frame16.TabStop = False
        '
        'frAdmPublica
        '
        Me.frAdmPublica.BackColor = System.Drawing.SystemColors.Control
        Me.frAdmPublica.Controls.Add(Me.Frame38)
        Me.frAdmPublica.Controls.Add(Me.VB6Label1)
        Me.frAdmPublica.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frAdmPublica.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frAdmPublica.Location = New System.Drawing.Point(15, 243)
        Me.frAdmPublica.Name = "frAdmPublica"
        Me.frAdmPublica.Size = New System.Drawing.Size(445, 61)
        Me.frAdmPublica.TabIndex = 303
        Me.frAdmPublica.TabStop = False
        Me.frAdmPublica.Text = "eSocial (Informação prestada por declarante da Administração Pública)"
        '
        'Frame38
        '
        Me.Frame38.BackColor = System.Drawing.SystemColors.Control
        Me.Frame38.Controls.Add(Me.opTetoLantalia_002)
        Me.Frame38.Controls.Add(Me.opTetoLantalia_001)
        Me.Frame38.Controls.Add(Me.opTetoLantalia_000)
        Me.Frame38.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame38.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame38.Location = New System.Drawing.Point(8, 13)
        Me.Frame38.Name = "Frame38"
        Me.Frame38.Size = New System.Drawing.Size(161, 41)
        Me.Frame38.TabIndex = 373
        Me.Frame38.TabStop = False
        '
        'opTetoLantalia_002
        '
        Me.opTetoLantalia_002.BackColor = System.Drawing.SystemColors.Control
        Me.opTetoLantalia_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opTetoLantalia_002.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opTetoLantalia_002.Location = New System.Drawing.Point(104, 16)
        Me.opTetoLantalia_002.Name = "opTetoLantalia_002"
        Me.opTetoLantalia_002.Size = New System.Drawing.Size(54, 17)
        Me.opTetoLantalia_002.TabIndex = 376
        Me.opTetoLantalia_002.TabStop = True
        Me.opTetoLantalia_002.Text = "Não"
        Me.opTetoLantalia_002.UseVisualStyleBackColor = False
        '
        'opTetoLantalia_001
        '
        Me.opTetoLantalia_001.BackColor = System.Drawing.SystemColors.Control
        Me.opTetoLantalia_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opTetoLantalia_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opTetoLantalia_001.Location = New System.Drawing.Point(60, 16)
        Me.opTetoLantalia_001.Name = "opTetoLantalia_001"
        Me.opTetoLantalia_001.Size = New System.Drawing.Size(45, 17)
        Me.opTetoLantalia_001.TabIndex = 375
        Me.opTetoLantalia_001.TabStop = True
        Me.opTetoLantalia_001.Text = "Sim"
        Me.opTetoLantalia_001.UseVisualStyleBackColor = False
        '
        'opTetoLantalia_000
        '
        Me.opTetoLantalia_000.BackColor = System.Drawing.SystemColors.Control
        Me.opTetoLantalia_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opTetoLantalia_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opTetoLantalia_000.Location = New System.Drawing.Point(8, 16)
        Me.opTetoLantalia_000.Name = "opTetoLantalia_000"
        Me.opTetoLantalia_000.Size = New System.Drawing.Size(52, 17)
        Me.opTetoLantalia_000.TabIndex = 374
        Me.opTetoLantalia_000.TabStop = True
        Me.opTetoLantalia_000.Text = "NA"
        Me.ToolTip1.SetToolTip(Me.opTetoLantalia_000, "Não se Aplica")
        Me.opTetoLantalia_000.UseVisualStyleBackColor = False
        '
        'VB6Label1
        '
        Me.VB6Label1.BackColor = System.Drawing.SystemColors.Control
        Me.VB6Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VB6Label1.ForeColor = System.Drawing.Color.Blue
        Me.VB6Label1.Location = New System.Drawing.Point(192, 28)
        Me.VB6Label1.Name = "VB6Label1"
        Me.VB6Label1.Size = New System.Drawing.Size(237, 25)
        Me.VB6Label1.TabIndex = 377
        Me.VB6Label1.Text = "Rubrica Compõe Teto Remuneratório Específico (art. 37, XI da CF/1988)"
        '
        'frDivCHDia
        '
        Me.frDivCHDia.BackColor = System.Drawing.SystemColors.Control
        Me.frDivCHDia.Controls.Add(Me.chkDivCHDia)
        Me.frDivCHDia.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frDivCHDia.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frDivCHDia.Location = New System.Drawing.Point(196, 111)
        Me.frDivCHDia.Name = "frDivCHDia"
        Me.frDivCHDia.Size = New System.Drawing.Size(273, 35)
        Me.frDivCHDia.TabIndex = 196
        Me.frDivCHDia.TabStop = False
        Me.frDivCHDia.Text = "eSocial"
        '
        'chkDivCHDia
        '
        Me.chkDivCHDia.BackColor = System.Drawing.SystemColors.Control
        Me.chkDivCHDia.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDivCHDia.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDivCHDia.Location = New System.Drawing.Point(8, 15)
        Me.chkDivCHDia.Name = "chkDivCHDia"
        Me.chkDivCHDia.Size = New System.Drawing.Size(256, 17)
        Me.chkDivCHDia.TabIndex = 197
        Me.chkDivCHDia.Text = "Divisão da Referência pela Carga Horária Dia"
        Me.ToolTip1.SetToolTip(Me.chkDivCHDia, "Na geração dos eventos de remuneração a referência da rubrica do Mitadex é dividid" &
        "a pela carga horária dia para a geração do campo referência do eSocial.")
        Me.chkDivCHDia.UseVisualStyleBackColor = False
        '
        'txVincul
        '
        Me.txVincul.Enabled = False
        Me.txVincul.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txVincul.Location = New System.Drawing.Point(104, 176)
        Me.txVincul.Name = "txVincul"
        Me.txVincul.Size = New System.Drawing.Size(65, 20)
        Me.txVincul.TabIndex = 177
        '
        'txCodReg
        '
        Me.txCodReg.Enabled = False
        Me.txCodReg.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txCodReg.Location = New System.Drawing.Point(104, 148)
        Me.txCodReg.Name = "txCodReg"
        Me.txCodReg.Size = New System.Drawing.Size(65, 20)
        Me.txCodReg.TabIndex = 176
        '
        'cbNatRub
        '
        Me.cbNatRub.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbNatRub.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbNatRub.Location = New System.Drawing.Point(104, 89)
        Me.cbNatRub.Name = "cbNatRub"
        Me.cbNatRub.Size = New System.Drawing.Size(125, 21)
        Me.cbNatRub.Style = VBLibrary.VBRUN.ComboBoxConstants.vbComboDropdownList
        Me.cbNatRub.TabIndex = 175
        '
        'cbTpRub
        '
        Me.cbTpRub.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbTpRub.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbTpRub.Location = New System.Drawing.Point(104, 57)
        Me.cbTpRub.Name = "cbTpRub"
        Me.cbTpRub.Size = New System.Drawing.Size(125, 21)
        Me.cbTpRub.Style = VBLibrary.VBRUN.ComboBoxConstants.vbComboDropdownList
        Me.cbTpRub.TabIndex = 174
        '
        'txTpRef
        '
        Me.txTpRef.BackColor = System.Drawing.Color.White
        Me.txTpRef.Enabled = False
        Me.txTpRef.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txTpRef.Location = New System.Drawing.Point(104, 120)
        Me.txTpRef.MaxLength = 2
        Me.txTpRef.Name = "txTpRef"
        Me.txTpRef.Size = New System.Drawing.Size(37, 20)
        Me.txTpRef.TabIndex = 173
        Me.txTpRef.TabStop = False
        '
        'txNomeRed
        '
        Me.txNomeRed.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txNomeRed.Location = New System.Drawing.Point(104, 28)
        Me.txNomeRed.MaxLength = 20
        Me.txNomeRed.Name = "txNomeRed"
        Me.txNomeRed.Size = New System.Drawing.Size(365, 20)
        Me.txNomeRed.TabIndex = 172
        '
        'cmdAjustePrior
        '
        Me.cmdAjustePrior.BackColor = System.Drawing.Color.Silver
        Me.cmdAjustePrior.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAjustePrior.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdAjustePrior.Location = New System.Drawing.Point(136, 215)
        Me.cmdAjustePrior.Name = "cmdAjustePrior"
        Me.cmdAjustePrior.Size = New System.Drawing.Size(60, 22)
        Me.cmdAjustePrior.TabIndex = 171
        Me.cmdAjustePrior.Text = "Ajuste"
        Me.cmdAjustePrior.UseVisualStyleBackColor = False
        '
        'txPrior
        '
        Me.txPrior.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txPrior.Location = New System.Drawing.Point(96, 216)
        Me.txPrior.MaxLength = 2
        Me.txPrior.Name = "txPrior"
        Me.txPrior.Size = New System.Drawing.Size(33, 20)
        Me.txPrior.TabIndex = 170
        '
        'cmdPlst_001
        '
        Me.cmdPlst_001.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPlst_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPlst_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPlst_001.Location = New System.Drawing.Point(172, 147)
        Me.cmdPlst_001.Name = "cmdPlst_001"
        Me.cmdPlst_001.Picture = CType(resources.GetObject("cmdPlst_001.Picture"), System.Drawing.Image)
        Me.cmdPlst_001.Size = New System.Drawing.Size(24, 22)
        Me.cmdPlst_001.TabIndex = 169
        Me.cmdPlst_001.Text = "..."
        Me.cmdPlst_001.UseVisualStyleBackColor = False
        '
        'cmdPlst_002
        '
        Me.cmdPlst_002.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPlst_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPlst_002.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPlst_002.Location = New System.Drawing.Point(172, 175)
        Me.cmdPlst_002.Name = "cmdPlst_002"
        Me.cmdPlst_002.Picture = CType(resources.GetObject("cmdPlst_002.Picture"), System.Drawing.Image)
        Me.cmdPlst_002.Size = New System.Drawing.Size(24, 22)
        Me.cmdPlst_002.TabIndex = 168
        Me.cmdPlst_002.Text = "..."
        Me.cmdPlst_002.UseVisualStyleBackColor = False
        '
        'cmdPlst_003
        '
        Me.cmdPlst_003.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPlst_003.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPlst_003.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPlst_003.Location = New System.Drawing.Point(144, 119)
        Me.cmdPlst_003.Name = "cmdPlst_003"
        Me.cmdPlst_003.Picture = CType(resources.GetObject("cmdPlst_003.Picture"), System.Drawing.Image)
        Me.cmdPlst_003.Size = New System.Drawing.Size(24, 22)
        Me.cmdPlst_003.TabIndex = 167
        Me.cmdPlst_003.Text = "..."
        Me.cmdPlst_003.UseVisualStyleBackColor = False
        '
        'frESInformativa
        '
        Me.frESInformativa.BackColor = System.Drawing.SystemColors.Control
        Me.frESInformativa.Controls.Add(Me.opESInformativa_000)
        Me.frESInformativa.Controls.Add(Me.opESInformativa_001)
        Me.frESInformativa.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frESInformativa.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frESInformativa.Location = New System.Drawing.Point(240, 48)
        Me.frESInformativa.Name = "frESInformativa"
        Me.frESInformativa.Size = New System.Drawing.Size(229, 36)
        Me.frESInformativa.TabIndex = 164
        Me.frESInformativa.TabStop = False
        Me.frESInformativa.Text = "eSocial"
        '
        'opESInformativa_000
        '
        Me.opESInformativa_000.BackColor = System.Drawing.SystemColors.Control
        Me.opESInformativa_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opESInformativa_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opESInformativa_000.Location = New System.Drawing.Point(13, 14)
        Me.opESInformativa_000.Name = "opESInformativa_000"
        Me.opESInformativa_000.Size = New System.Drawing.Size(79, 17)
        Me.opESInformativa_000.TabIndex = 166
        Me.opESInformativa_000.TabStop = True
        Me.opESInformativa_000.Text = "Informativa"
        Me.opESInformativa_000.UseVisualStyleBackColor = False
        '
        'opESInformativa_001
        '
        Me.opESInformativa_001.BackColor = System.Drawing.SystemColors.Control
        Me.opESInformativa_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opESInformativa_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opESInformativa_001.Location = New System.Drawing.Point(95, 14)
        Me.opESInformativa_001.Name = "opESInformativa_001"
        Me.opESInformativa_001.Size = New System.Drawing.Size(126, 17)
        Me.opESInformativa_001.TabIndex = 165
        Me.opESInformativa_001.TabStop = True
        Me.opESInformativa_001.Text = "Informativa Dedutora"
        Me.opESInformativa_001.UseVisualStyleBackColor = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.InitializeComponentPart2()
        Me.InitializeComponentPart3()
        Me.InitializeComponentPart4()
        Me.InitializeComponentPart5()
        Me.InitializeComponentPart6()
        Me.InitializeComponentPart7()
    End Sub
#End Region

End Class
