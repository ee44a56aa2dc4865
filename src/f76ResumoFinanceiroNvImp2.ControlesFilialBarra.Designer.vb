Partial Class f76ResumoFinanceiroNvImp2
    Inherits VBLibrary.VB6Form

    Public WithEvents opFolPg_001 As VBLibrary.VB6OptionButton
    Public WithEvents cbFilial As VBLibrary.VB6ComboBox
    Public WithEvents PL1 As CRPLst80.PL
    Public WithEvents CRMATR1 As CRSelMat80.CRMATR
    Public WithEvents CRTBAR1 As CRToolBar80.CRTBAR
    Public WithEvents Label22 As VBLibrary.VB6Label
    Public WithEvents Label6 As VBLibrary.VB6Label
    Public WithEvents Label5 As VBLibrary.VB6Label
    Public WithEvents Label1 As VBLibrary.VB6Label
    Public WithEvents Label7 As VBLibrary.VB6Label

End Class
