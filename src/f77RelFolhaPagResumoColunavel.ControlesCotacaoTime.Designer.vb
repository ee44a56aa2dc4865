Partial Friend Class f77RelFolhaPagResumoColunavel
    Inherits VBLibrary.VB6Form
#Region "Código gerado pelo Windows Form Designer"
    Public WithEvents frMoedaAlt As VBLibrary.VB6Frame
    Public WithEvents cmdPLst_002 As VBLibrary.VB6CommandButton
    Public WithEvents txCodIndic As VBLibrary.VB6TextBox
    Public WithEvents cmdCotacao As VBLibrary.VB6CommandButton
    Public WithEvents txValorCotac As VBLibrary.VB6TextBox
    Public WithEvents txMultiplCotac As VBLibrary.VB6TextBox
    Public WithEvents txDivisCotac As VBLibrary.VB6TextBox
    Public WithEvents txNomeIndic As VBLibrary.VB6TextBox
    Public WithEvents mskDataCotac As VBLibrary.VB6MaskEdBox
    Public WithEvents Label1 As VBLibrary.VB6Label
    Public WithEvents Label3 As VBLibrary.VB6Label
    Public WithEvents Label4 As VBLibrary.VB6Label
    Public WithEvents Label5 As VBLibrary.VB6Label
    Public WithEvents Label6 As VBLibrary.VB6Label
    Public WithEvents Label8 As VBLibrary.VB6Label
    Public WithEvents PL1 As CRPLst80.PL
    Public WithEvents CRTBAR1 As CRToolBar80.CRTBAR
    Public WithEvents mskCompet As VBLibrary.VB6MaskEdBox
    Friend WithEvents SSTab1_TabPage7 As System.Windows.Forms.TabPage
    Public WithEvents VB6Label1 As VBLibrary.VB6Label
    Public WithEvents lstTime As VBLibrary.VB6CheckedListBox
    Public WithEvents cmdSelTimeTodos As VBLibrary.VB6CommandButton
    Public WithEvents cmdDesmTimeTodos As VBLibrary.VB6CommandButton
    Public WithEvents optQbr_006 As VBLibrary.VB6OptionButton
#End Region
End Class
