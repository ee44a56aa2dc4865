Partial Class f76ResumosGrupoRubricasImp3
    Inherits VBLibrary.VB6Form

    Public WithEvents PL1 As CRPLst80.PL
    Public WithEvents frMoedaAlt As VBLibrary.VB6Frame
    Public WithEvents cmdPLst_002 As VBLibrary.VB6CommandButton
    Public WithEvents txCodIndic As VBLibrary.VB6TextBox
    Public WithEvents cmdCotacao As VBLibrary.VB6CommandButton
    Public WithEvents txValorCotac As VBLibrary.VB6TextBox
    Public WithEvents txMultiplCotac As VBLibrary.VB6TextBox
    Public WithEvents txDivisCotac As VBLibrary.VB6TextBox
    Public WithEvents txNomeIndic As VBLibrary.VB6TextBox
    Public WithEvents txeDataCotac As VBLibrary.VB6MaskEdBox
    Public WithEvents Label1 As VBLibrary.VB6Label
    Public WithEvents Label3 As VBLibrary.VB6Label
    Public WithEvents Label4 As VBLibrary.VB6Label
    Public WithEvents Label5 As VBLibrary.VB6Label
    Public WithEvents Label6 As VBLibrary.VB6Label
    Public WithEvents Label8 As VBLibrary.VB6Label
    Public WithEvents frEstrLot As VBLibrary.VB6Frame
    Public WithEvents chkSubDiv As VBLibrary.VB6CheckBox
    Public WithEvents cmdPLst_001 As VBLibrary.VB6CommandButton
    Public WithEvents txSubDvLot As VBLibrary.VB6TextBox
    Public WithEvents opEstrLot_001 As VBLibrary.VB6OptionButton
    Public WithEvents opEstrLot_000 As VBLibrary.VB6OptionButton
    Public WithEvents grCot As VBLibrary.VB6MSFlexGrid
    Public WithEvents txNomeLotacao As VBLibrary.VB6TextBox
    Public WithEvents cbFilial As VBLibrary.VB6ComboBox
    Public WithEvents CRTBAR1 As CRToolBar80.CRTBAR
    Public WithEvents Label22 As VBLibrary.VB6Label
    Public WithEvents Label16 As VBLibrary.VB6Label
    Public WithEvents Label15 As VBLibrary.VB6Label
    Public WithEvents Label12 As VBLibrary.VB6Label
    Public WithEvents Shape1 As VBLibrary.VB6Shape
    Public WithEvents Label14 As VBLibrary.VB6Label
    Public WithEvents Label13 As VBLibrary.VB6Label
    Public WithEvents Label10 As VBLibrary.VB6Label
    Public WithEvents Label9 As VBLibrary.VB6Label
    Public WithEvents Label2 As VBLibrary.VB6Label
    Public WithEvents Label7 As VBLibrary.VB6Label
End Class
