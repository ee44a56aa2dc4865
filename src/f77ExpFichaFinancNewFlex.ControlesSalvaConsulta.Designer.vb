Partial Class f77ExpFichaFinancNewFlex
    Inherits VBLibrary.VB6Form
#Region "Código gerado pelo Windows Form Designer"

    Public WithEvents FrameSalvaCons As VBLibrary.VB6Frame
    Public WithEvents TxNome As VBLibrary.VB6TextBox
    Public WithEvents TxCodigo As VBLibrary.VB6TextBox
    Public WithEvents Grid As VBLibrary.VB6MSFlexGrid
    Public WithEvents CRTBAR2 As CRToolBar80.CRTBAR
    Public WithEvents Label17 As VBLibrary.VB6Label
    Public WithEvents Label16 As VBLibrary.VB6Label
    Public WithEvents Label10 As VBLibrary.VB6Label
    Public WithEvents mskDtInicial As VBLibrary.VB6MaskEdBox
    Public WithEvents Frame12 As VBLibrary.VB6Frame
    Public WithEvents chkQuebraEFT As VBLibrary.VB6CheckBox
    Public WithEvents chkConsolidado As VBLibrary.VB6CheckBox
    Public WithEvents chkRubrGeral As VBLibrary.VB6CheckBox
#End Region
End Class
