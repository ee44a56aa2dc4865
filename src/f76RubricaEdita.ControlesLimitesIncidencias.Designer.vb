Imports VBLibrary

Partial Friend Class f76RubricaEdita
    Inherits VBLibrary.VB6Form
#Region "Windows Form Designer generated code "
    Public WithEvents txOrdEmis As VB6TextBox
	Public WithEvents frOpImp As VB6Frame
	Public WithEvents chkImp_000 As VB6CheckBox
	Public WithEvents chkImp_001 As VB6CheckBox
	Public WithEvents chkImp_002 As VB6CheckBox
	Public WithEvents chkImprime As VB6CheckBox
	Public WithEvents Label24 As VB6Label
	Public WithEvents lblOrdEmis As VB6Label
	Public WithEvents SSTab1_TabPage3 As System.Windows.Forms.TabPage
	Public WithEvents Frame17 As VB6Frame
	Public WithEvents txValMax As VB6TextBox
	Public WithEvents txValMin As VB6TextBox
	Public WithEvents txRefMax As VB6TextBox
	Public WithEvents txRefMin As VB6TextBox
	Public WithEvents Label16 As VB6Label
	Public WithEvents Label15 As VB6Label
	Public WithEvents Label10 As VB6Label
	Public WithEvents Label9 As VB6Label
	Public WithEvents Label8 As VB6Label
	Public WithEvents Label7 As VB6Label
	Public WithEvents SSTab1_TabPage4 As System.Windows.Forms.TabPage
	Public WithEvents Label19 As VB6Label
	Public WithEvents Label20 As VB6Label
	Public WithEvents Label21 As VB6Label
	Public WithEvents Label22 As VB6Label
	Public WithEvents Label23 As VB6Label
	Public WithEvents lblESNatRub As VB6Label
	Public WithEvents txESCodNatRub As VB6TextBox
	Public WithEvents cmdPlst_000 As VB6CommandButton
	Public WithEvents cbESINSS As VB6ComboBox
	Public WithEvents cbESIRRF As VB6ComboBox
	Public WithEvents cbESFGTS As VB6ComboBox
	Public WithEvents cbESContrSind As VB6ComboBox
	Public WithEvents Frame10 As VB6Frame
	Public WithEvents chkESRepResc As VB6CheckBox
	Public WithEvents chkESRepFerias As VB6CheckBox
	Public WithEvents chkESRep13S As VB6CheckBox
	Public WithEvents chkESRepDSR As VB6CheckBox
	Public WithEvents Frame13 As VB6Frame
	Public WithEvents chkAlimFator As VB6CheckBox
	Public WithEvents txESFator As VB6TextBox
	Public WithEvents Label28 As VB6Label
	Public WithEvents Frame14 As VB6Frame
	Public WithEvents chkAlimVlUnit As VB6CheckBox
	Public WithEvents txESVlUnit As VB6TextBox
	Public WithEvents Label65 As VB6Label
	Public WithEvents Frame15 As VB6Frame
	Public WithEvents opCompEvento_001 As VB6OptionButton
	Public WithEvents opCompEvento_000 As VB6OptionButton
	Public WithEvents SSTab1_TabPage5 As System.Windows.Forms.TabPage
	Public WithEvents cbFilial As VB6ComboBox
#End Region 
End Class
