Partial Class f76RelBancImpNew
    Inherits VBLibrary.VB6Form
#Region "Windows Form Designer generated code "
    Public WithEvents lstTpPess As VBLibrary.VB6CheckedListBox
    Public WithEvents cmdSelTpPess As VBLibrary.VB6CommandButton
    Public WithEvents cmdDesmTpPess As VBLibrary.VB6CommandButton
    Public WithEvents Picture1 As VBLibrary.VB6PictureBox
    Public WithEvents Label21 As VBLibrary.VB6Label
    Public WithEvents Label20 As VBLibrary.VB6Label
    Public WithEvents frSelec As VBLibrary.VB6Frame
    Public WithEvents opSelDatas_001 As VBLibrary.VB6OptionButton
    Public WithEvents opSelDatas_000 As VBLibrary.VB6OptionButton
    Public WithEvents frDatas As VBLibrary.VB6Frame
    Public WithEvents txeDataInicio As VBLibrary.VB6MaskEdBox
    Public WithEvents txeDataFinal As VBLibrary.VB6MaskEdBox
    Public WithEvents Label1 As VBLibrary.VB6Label
    Public WithEvents Label4 As VBLibrary.VB6Label
    Public WithEvents PL1 As CRPLst80.PL
    Public WithEvents CRTBAR1 As CRToolBar80.CRTBAR
#End Region
End Class
