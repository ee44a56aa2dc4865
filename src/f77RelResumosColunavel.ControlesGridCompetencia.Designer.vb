Partial Friend Class f77RelResumosColunavel
    Inherits VBLibrary.VB6Form

    Public WithEvents cmdPLst_001 As VBLibrary.VB6CommandButton
    Public WithEvents txSubDvLot As VBLibrary.VB6TextBox
    Public WithEvents opEstrLot_001 As VBLibrary.VB6OptionButton
    Public WithEvents opEstrLot_000 As VBLibrary.VB6OptionButton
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
    Public WithEvents mskCompetIni As VBLibrary.VB6MaskEdBox
    Public WithEvents mskCompetFim As VBLibrary.VB6MaskEdBox
    Public WithEvents opCriQbr_004 As VBLibrary.VB6OptionButton
End Class
