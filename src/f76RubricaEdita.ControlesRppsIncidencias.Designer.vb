Partial Friend Class f76RubricaEdita
    Inherits VBLibrary.VB6Form
#Region "Windows Form Designer generated code "
    Public WithEvents txESProcRPPS6 As VBLibrary.VB6TextBox
	Public WithEvents cmdPlst_058 As VBLibrary.VB6CommandButton
	Public WithEvents txESProcRPPS5 As VBLibrary.VB6TextBox
	Public WithEvents cmdPlst_057 As VBLibrary.VB6CommandButton
	Public WithEvents txESProcRPPS4 As VBLibrary.VB6TextBox
	Public WithEvents cmdPlst_056 As VBLibrary.VB6CommandButton
	Public WithEvents txESProcRPPS3 As VBLibrary.VB6TextBox
	Public WithEvents cmdPlst_055 As VBLibrary.VB6CommandButton
	Public WithEvents txESProcRPPS2 As VBLibrary.VB6TextBox
	Public WithEvents cmdPlst_054 As VBLibrary.VB6CommandButton
	Public WithEvents txESProcRPPS1 As VBLibrary.VB6TextBox
	Public WithEvents cmdPlst_053 As VBLibrary.VB6CommandButton
	Public WithEvents txESProcRPPS As VBLibrary.VB6TextBox
	Public WithEvents Frame29 As VBLibrary.VB6Frame
	Public WithEvents opESProcRPPSContr_002 As VBLibrary.VB6OptionButton
	Public WithEvents opESProcRPPSContr_001 As VBLibrary.VB6OptionButton
	Public WithEvents opESProcRPPSContr_000 As VBLibrary.VB6OptionButton
	Public WithEvents cmdPlst_052 As VBLibrary.VB6CommandButton
	Public WithEvents Label29_023 As VBLibrary.VB6Label
	Public WithEvents Label29_022 As VBLibrary.VB6Label
	Public WithEvents Label29_021 As VBLibrary.VB6Label
	Public WithEvents Label29_020 As VBLibrary.VB6Label
	Public WithEvents Label29_019 As VBLibrary.VB6Label
	Public WithEvents Label29_018 As VBLibrary.VB6Label
	Public WithEvents Label29_017 As VBLibrary.VB6Label
	Public WithEvents Label29_016 As VBLibrary.VB6Label
	Public WithEvents SSTab2_TabPage5 As System.Windows.Forms.TabPage
	Public WithEvents Frame18 As VBLibrary.VB6Frame
	Public WithEvents cbESContrSindProc As VBLibrary.VB6ComboBox
	Public WithEvents cbESFGTSProc As VBLibrary.VB6ComboBox
	Public WithEvents cbESIRRFProc As VBLibrary.VB6ComboBox
	Public WithEvents cbESINSSProc As VBLibrary.VB6ComboBox
	Public WithEvents cbESContrCPRPProc As VBLibrary.VB6ComboBox
	Public WithEvents Label66 As VBLibrary.VB6Label
	Public WithEvents Label67 As VBLibrary.VB6Label
	Public WithEvents Label68 As VBLibrary.VB6Label
	Public WithEvents Label69 As VBLibrary.VB6Label
	Public WithEvents Label70 As VBLibrary.VB6Label
	Public WithEvents Label79 As VBLibrary.VB6Label
    Public WithEvents opCompEvento_002 As VBLibrary.VB6OptionButton
#End Region 
End Class
