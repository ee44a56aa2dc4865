Partial Class f76ResumosImpNew3
	Inherits VBLibrary.VB6Form
#Region "Windows Form Designer generated code "
	Public WithEvents chkPaginaNova As VBLibrary.VB6CheckBox
	Public WithEvents Frame2 As VBLibrary.VB6Frame
	Public WithEvents frEstrLot As VBLibrary.VB6Frame
	Public WithEvents txSubDvLot As VBLibrary.VB6TextBox
	Public WithEvents picOk As VBLibrary.VB6PictureBox
	Public WithEvents txNomeLotacao As VBLibrary.VB6TextBox
	Public WithEvents cbFilial As VBLibrary.VB6ComboBox
	Public WithEvents PL1 As CRPLst80.PL
	Public WithEvents grCot As VBLibrary.VB6MSFlexGrid
	Public WithEvents CRTBAR1 As CRToolBar80.CRTBAR
	Public WithEvents lblCCCR As VBLibrary.VB6Label
	Public WithEvents Label12 As VBLibrary.VB6Label
	Public WithEvents Label10 As VBLibrary.VB6Label
	Public WithEvents Label9 As VBLibrary.VB6Label
	Public WithEvents Label2 As VBLibrary.VB6Label
	Public WithEvents Label7 As VBLibrary.VB6Label
#End Region
End Class
