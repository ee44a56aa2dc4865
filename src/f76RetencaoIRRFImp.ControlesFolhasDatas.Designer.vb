Partial Class f76RetencaoIRRFImp
    Inherits VBLibrary.VB6Form
#Region " Código gerado pelo Windows Form Designer "

    Public WithEvents opRegCaixaCompet_001 As VBLibrary.VB6OptionButton
    Public WithEvents opRegCaixaCompet_000 As VBLibrary.VB6OptionButton
    Public WithEvents opGrupoDarf_000 As VBLibrary.VB6OptionButton
    Public WithEvents opGrupoDarf_001 As VBLibrary.VB6OptionButton
    Public WithEvents cmdPLst_006 As VBLibrary.VB6CommandButton
    Public WithEvents txDenomGrupoDarf As VBLibrary.VB6TextBox
    Public WithEvents Frame5 As VBLibrary.VB6Frame
    Public WithEvents lstTpFol As VBLibrary.VB6CheckedListBox
    Public WithEvents cmdSelTodos As VBLibrary.VB6CommandButton
    Public WithEvents cmdDesmTodos As VBLibrary.VB6CommandButton
    Public WithEvents Frame1 As VBLibrary.VB6Frame
    Public WithEvents txeDataInicio As VBLibrary.VB6MaskEdBox
    Public WithEvents txeDataFinal As VBLibrary.VB6MaskEdBox
    Public WithEvents Label1 As VBLibrary.VB6Label
    Public WithEvents Label3 As VBLibrary.VB6Label
    Public WithEvents PL1 As CRPLst80.PL
    Public WithEvents CRTBAR1 As CRToolBar80.CRTBAR
#End Region
End Class
