Partial Class f76RubricaEditaESocial30
    Inherits VBLibrary.VB6Form

#Region "Windows Form Designer generated code "
    Public WithEvents chkAss_000 As VBLibrary.VB6CheckBox
    Public WithEvents SSTab1_TabPage2 As System.Windows.Forms.TabPage
    Public WithEvents txESObservacao As VBLibrary.VB6TextBox
	Public WithEvents txOrdEmis As VBLibrary.VB6TextBox
    Public WithEvents frOpImp As VBLibrary.VB6Frame
	Public WithEvents chkImp_000 As VBLibrary.VB6CheckBox
	Public WithEvents chkImp_001 As VBLibrary.VB6CheckBox
	Public WithEvents chkImp_002 As VBLibrary.VB6CheckBox
	Public WithEvents chkImprime As VBLibrary.VB6CheckBox
	Public WithEvents Label24 As VBLibrary.VB6Label
    Public WithEvents lblOrdEmis As VBLibrary.VB6Label
    Public WithEvents SSTab1_TabPage3 As System.Windows.Forms.TabPage
	Public WithEvents Frame17 As VBLibrary.VB6Frame
	Public WithEvents txValMax As VBLibrary.VB6TextBox
	Public WithEvents txValMin As VBLibrary.VB6TextBox
	Public WithEvents txRefMax As VBLibrary.VB6TextBox
	Public WithEvents txRefMin As VBLibrary.VB6TextBox
	Public WithEvents Label16 As VBLibrary.VB6Label
	Public WithEvents Label15 As VBLibrary.VB6Label
	Public WithEvents Label10 As VBLibrary.VB6Label
	Public WithEvents Label9 As VBLibrary.VB6Label
	Public WithEvents Label8 As VBLibrary.VB6Label
	Public WithEvents Label7 As VBLibrary.VB6Label
    Public WithEvents SSTab1_TabPage4 As System.Windows.Forms.TabPage
    Public WithEvents Label19 As VBLibrary.VB6Label
	Public WithEvents Label20 As VBLibrary.VB6Label
	Public WithEvents Label21 As VBLibrary.VB6Label
	Public WithEvents Label22 As VBLibrary.VB6Label
	Public WithEvents Label23 As VBLibrary.VB6Label
    Public WithEvents lblESNatRub As VBLibrary.VB6Label
    Public WithEvents txESCodNatRub As VBLibrary.VB6TextBox
	Public WithEvents cmdPlst_000 As VBLibrary.VB6CommandButton
    Public WithEvents cbESINSS As VBLibrary.VB6ComboBox
	Public WithEvents cbESIRRF As VBLibrary.VB6ComboBox
	Public WithEvents cbESFGTS As VBLibrary.VB6ComboBox
	Public WithEvents cbESContrSind As VBLibrary.VB6ComboBox
    Public WithEvents Frame10 As VBLibrary.VB6Frame
	Public WithEvents chkESRepResc As VBLibrary.VB6CheckBox
	Public WithEvents chkESRepFerias As VBLibrary.VB6CheckBox
	Public WithEvents chkESRep13S As VBLibrary.VB6CheckBox
    Public WithEvents chkESRepDSR As VBLibrary.VB6CheckBox
    Public WithEvents Frame13 As VBLibrary.VB6Frame
	Public WithEvents chkAlimFator As VBLibrary.VB6CheckBox
	Public WithEvents txESFator As VBLibrary.VB6TextBox
	Public WithEvents Label28 As VBLibrary.VB6Label
	Public WithEvents Frame14 As VBLibrary.VB6Frame
	Public WithEvents chkAlimVlUnit As VBLibrary.VB6CheckBox
	Public WithEvents txESVlUnit As VBLibrary.VB6TextBox
	Public WithEvents Label65 As VBLibrary.VB6Label
	Public WithEvents frIntegrEventos As VBLibrary.VB6Frame
    Public WithEvents opCompEvento_001 As VBLibrary.VB6OptionButton
#End Region
End Class
