Partial Class f76FeriasProgMassa
	Inherits VBLibrary.VB6Form

	Public WithEvents txeDtPagto As VBLibrary.VB6MaskEdBox
	Public WithEvents txeDtFimUsu As VBLibrary.VB6MaskEdBox
	Public WithEvents txeDtRet As VBLibrary.VB6MaskEdBox
	Public WithEvents txeDtIniUsu As VBLibrary.VB6MaskEdBox
	Public WithEvents SSTab1_TabPage3 As System.Windows.Forms.TabPage
	Public WithEvents chkCalculoFixo As VBLibrary.VB6CheckBox
	Public WithEvents Frame2 As VBLibrary.VB6Frame
	Public WithEvents txIdProc As VBLibrary.VB6TextBox
	Public WithEvents Label16 As VBLibrary.VB6Label
	Public WithEvents Label2 As VBLibrary.VB6Label
	Public WithEvents PL1 As CRPLst80.PL
	Public WithEvents CRTBAR1 As CRToolBar80.CRTBAR
	Public WithEvents Label4 As VBLibrary.VB6Label
	Public WithEvents Label15 As VBLibrary.VB6Label
	Public WithEvents Label3 As VBLibrary.VB6Label
	Public WithEvents lblDirPadrao As VBLibrary.VB6Label
	Public WithEvents frPeriodo As VBLibrary.VB6Frame
	Public WithEvents optPer_002 As VBLibrary.VB6OptionButton
	Public WithEvents optPer_000 As VBLibrary.VB6OptionButton
	Public WithEvents optPer_001 As VBLibrary.VB6OptionButton
End Class
