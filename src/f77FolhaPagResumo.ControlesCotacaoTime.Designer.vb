Imports VBLibrary

Partial Friend Class f77FolhaPagResumo
	Inherits VBLibrary.VB6Form
#Region "Windows Form Designer generated code "
	Public WithEvents frMoedaAlt As VB6Frame
	Public WithEvents cmdPLst_002 As VB6CommandButton
	Public WithEvents txCodIndic As VB6TextBox
	Public WithEvents cmdCotacao As VB6CommandButton
	Public WithEvents txValorCotac As VB6TextBox
	Public WithEvents txMultiplCotac As VB6TextBox
	Public WithEvents txDivisCotac As VB6TextBox
	Public WithEvents txNomeIndic As VB6TextBox
	Public WithEvents txeDataCotac As VB6MaskEdBox
	Public WithEvents Label1 As VB6Label
	Public WithEvents Label3 As VB6Label
	Public WithEvents Label4 As VB6Label
	Public WithEvents Label5 As VB6Label
	Public WithEvents Label6 As VB6Label
	Public WithEvents Label8 As VB6Label
	Public WithEvents PL1 As CRPLst80.PL
	Public WithEvents CRTBAR1 As CRToolBar80.CRTBAR
	Public WithEvents txeCompet2 As VB6MaskEdBox
	Public WithEvents opRes_004 As VB6OptionButton
	Friend WithEvents SSTab1_TabPage7 As TabPage
	Public WithEvents cmdSelTimeTodos As VB6CommandButton
	Public WithEvents cmdDesmTimeTodos As VB6CommandButton
	Public WithEvents lstTime As VB6CheckedListBox
	Public WithEvents VB6Label1 As VB6Label
#End Region 
End Class
