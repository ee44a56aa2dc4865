Imports VBLibrary

Partial Class f76ResumosGrupoRubricasImp2
    Inherits VB6Form
#Region "Windows Form Designer generated code "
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
    Public WithEvents frEstrLot As VB6Frame
    Public WithEvents chkSubDiv As VB6CheckBox
    Public WithEvents cmdPLst_001 As VB6CommandButton
    Public WithEvents txSubDvLot As VB6TextBox
    Public WithEvents opEstrLot_001 As VB6OptionButton
    Public WithEvents opEstrLot_000 As VB6OptionButton
    Public WithEvents grCot As VB6MSFlexGrid
    Public WithEvents txNomeLotacao As VB6TextBox
    Public WithEvents cbFilial As VB6ComboBox
    Public WithEvents CRTBAR1 As CRToolBar80.CRTBAR
    Public WithEvents Label16 As VB6Label
    Public WithEvents Label15 As VB6Label
    Public WithEvents Label12 As VB6Label
    Public WithEvents Shape1 As VB6Shape
    Public WithEvents Label14 As VB6Label
    Public WithEvents Label13 As VB6Label
    Public WithEvents Label10 As VB6Label
    Public WithEvents Label9 As VB6Label
    Public WithEvents lblLotacaoTime As VB6Label
    Public WithEvents Label7 As VB6Label
    Public WithEvents opCriQbr_003 As VB6OptionButton
    Public WithEvents chkExpAbs As VB6CheckBox
#End Region
End Class
